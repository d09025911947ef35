#Region "Imports"

Imports System

Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports MetroFramework
Imports System.Drawing
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util


Imports System.Security.Cryptography


Imports WinSCP
Imports Newtonsoft.Json
#End Region

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Writes a product's name, description, SEO fields, friendly URL and availability texts for
    ''' the main language and current shop. It updates the row when one exists and inserts it
    ''' otherwise. Errors from the final write are logged and not rethrown.
    ''' </summary>
    Sub updateProductLang(IdArticulo, ByVal Nombre, ByVal Meta_Keywords, ByVal Observacion, ByVal Meta_Titulo, ByVal Meta_Descripcion, ByVal UrlAmigable, ByVal TextoDisponible, ByVal TextoNoDisponible)
        myLog("updateProductLang: articulo=" & IdArticulo & " nombre=" & Nombre, True, True)
        Dim mysql As String = ""
        ' This only logs. The method carries on with product 0.
        If IdArticulo = 0 Then myLog("ERROR updateProductLang: el ID Articulo es 0. no se actualiza nombre en el sitio correcto. ", True, True)
        ' Every text field is escaped once, here, before it is concatenated into the statement.
        ' Later steps reuse these escaped values.
        Meta_Keywords = MySqlHelper.EscapeString(Meta_Keywords)
        Meta_Descripcion = MySqlHelper.EscapeString(Meta_Descripcion)
        Observacion = MySqlHelper.EscapeString(Observacion)
        Nombre = MySqlHelper.EscapeString(Nombre)
        Meta_Titulo = MySqlHelper.EscapeString(Meta_Titulo)
        TextoDisponible = MySqlHelper.EscapeString(TextoDisponible)
        TextoNoDisponible = MySqlHelper.EscapeString(TextoNoDisponible)
        UrlAmigable = MySqlHelper.EscapeString(UrlAmigable)
        ' Val of an empty result is 0. So when no row exists, a normal id such as 57 compares as 0
        ' = 57 and takes the insert branch. With id 0 the comparison is 0 = 0, and it takes the
        ' update branch.
        If Val(geteShopSingleValue("select id_product from " & PrefijoTablasBBDD & "product_lang where id_product=" & IdArticulo & " and id_shop=" & id_shop & " and id_lang=" & Id_lang_Principal & "")) = IdArticulo Then

            ' When the DesactivarSEO setting reads "False", the SEO fields meta_title,
            ' meta_keywords and meta_description are written. Otherwise they are left out.
            If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "False" Then
                myLog(Now() & "Update SEO False ", True, True)
                ' The description is overwritten only while NoActObserv reads "False". The WHERE
                ' clause filters by product and language only, not by shop. The availability texts
                ' are trimmed here but not in the insert branches.
                mysql = "update " & PrefijoTablasBBDD & "product_lang set name='" & Nombre & "'" & IIf(RecuperarValoresConfiguracion("NoActObserv", False).ToString = "False", ",description='" & Observacion & "'", "") & ",meta_title='" & Meta_Titulo & "',meta_keywords='" & Meta_Keywords & "',meta_description='" & Meta_Descripcion & "',link_rewrite='" & UrlAmigable & "',available_now='" & Trim(TextoDisponible) & "',available_later='" & Trim(TextoNoDisponible) & "' where id_product='" & IdArticulo & "' and id_lang='" & Id_lang_Principal & "' "

            Else
                myLog(Now() & "Update SEO True ", True, True)
                mysql = "update " & PrefijoTablasBBDD & "product_lang set name='" & Nombre & "'" & IIf(RecuperarValoresConfiguracion("NoActObserv", False).ToString = "False", ",description='" & Observacion & "'", "") & ",link_rewrite='" & UrlAmigable & "',available_now='" & Trim(TextoDisponible) & "',available_later='" & Trim(TextoNoDisponible) & "' where id_product='" & IdArticulo & "' and id_lang='" & Id_lang_Principal & "' "
            End If
        Else
            If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "False" Then
                myLog(Now() & "Insert SEO False ", True, True)
                ' New rows always receive the description, whatever NoActObserv says. id_shop is
                ' set from the current shop.
                mysql = "insert into " & PrefijoTablasBBDD & "product_lang (id_product,id_shop,description,id_lang,name,meta_title,meta_keywords,meta_description,available_now,available_later,link_rewrite) "
                mysql &= "values (" & IdArticulo & "," & id_shop & ",'" & Observacion & "'," & Id_lang_Principal & ",'" & Nombre & "','" & Meta_Titulo & "','" & Meta_Keywords & "','" & Meta_Descripcion & "','" & TextoDisponible & "','" & TextoNoDisponible & "','" & UrlAmigable & "')"
            Else
                myLog(Now() & "Insert SEO True ", True, True)
                mysql = "insert into " & PrefijoTablasBBDD & "product_lang (id_product,id_shop,description,id_lang,name,available_now,available_later,link_rewrite) "
                mysql &= "values (" & IdArticulo & "," & id_shop & ",'" & Observacion & "'," & Id_lang_Principal & ",'" & Nombre & "','" & TextoDisponible & "','" & TextoNoDisponible & "','" & UrlAmigable & "')"

            End If
        End If

        ' Only this final write is guarded. The existence check and the configuration reads above
        ' can still throw to the caller.
        Try
            execeShop(mysql, 8)
        Catch ex As Exception
            myLog(Now() & "ERR updateProductLang: " & ex.ToString, True, True)
        End Try
    End Sub
    ''' <summary>
    ''' Links a product to a category at a given position, inserting the link or moving an existing
    ''' one. Ids of 0 or below are ignored.
    ''' </summary>
    Sub updateProductCategory(ByVal id_category, ByVal IdArticulo, position)
        If IdArticulo <= 0 Then Exit Sub
        Dim mysql As String
        ' Any returned value counts as existing. Only an empty result leads to an insert.
        If geteShopSingleValue("select * from " & PrefijoTablasBBDD & "category_product where id_category=" & id_category & " and id_product='" & IdArticulo & "'") = "" Then
            mysql = "insert into " & PrefijoTablasBBDD & "category_product (id_category,id_product,position) values (" & id_category & ",'" & IdArticulo & "'," & position & ") "
        Else
            mysql = "update " & PrefijoTablasBBDD & "category_product set position=" & position & " where id_category=" & id_category & " and id_product='" & IdArticulo & "'"
        End If
        execeShop(mysql, 8)

    End Sub
    ''' <summary>
    ''' Empty strings act as wildcards. Category only removes every product from that category,
    ''' product only removes it from every category, and both remove one link.
    ''' </summary>
    Sub deleteProductCategory(ByVal id_category As String, Optional ByVal IdArticulo As String = "")
        myLog("deleteProductCategory(" & id_category & "," & IdArticulo & ") ", True, True)
        ' With both values empty the method does nothing, so it never runs an unfiltered delete.
        If IdArticulo = "" And id_category = "" Then Exit Sub
        If IdArticulo = "" Then
            execeShop("delete from " & PrefijoTablasBBDD & "category_product where id_category='" & id_category & "' ", 8)
            Exit Sub
        End If
        If id_category = "" Then
            execeShop("delete from " & PrefijoTablasBBDD & "category_product where  id_product='" & IdArticulo & "'", 8)
            Exit Sub
        End If
        execeShop("delete from " & PrefijoTablasBBDD & "category_product where id_category='" & id_category & "' and id_product='" & IdArticulo & "'", 8)

    End Sub
    ''' <summary>
    ''' Removes one specific-price row by its id.
    ''' </summary>
    Sub deleteProductSpecificPrice(ByVal id_specific_price)
        Dim mysql As String = "delete from  " & PrefijoTablasBBDD & "specific_price where id_specific_price=" & id_specific_price
        execeShop(mysql, 8)
    End Sub
    Sub cleanupProductSpecificPrice()
        ' Because of the OR, any row tied to a customer is removed regardless of its group.
        Dim mysql As String = "delete from  " & PrefijoTablasBBDD & "specific_price where not id_customer=0 or (id_group between 2000000 and 2999999)" ' buida les de clients o grups de clients 2 milions
        execeShop(mysql, 8)
    End Sub
    ''' <summary>
    ''' Removes every specific price of the product, for all attributes, groups and customers.
    ''' </summary>
    Sub cleanupProductSpecificPrice2(ByVal IdArticulo)
        myLog("Public Sub cleanupProductSpecificPrice2", True, True)
        Dim mysql As String = "delete from  " & PrefijoTablasBBDD & "specific_price where id_product=" & IdArticulo
        execeShop(mysql, 8)
    End Sub
    ''' <summary>
    ''' Sets price, reduction amount and reduction type on one existing specific-price row.
    ''' </summary>
    Sub updateProductSpecificPrice(ByVal id_specific_price, PVP_Oferta, DTO_Oferta, TipoDescuento)
        myLog("Public Sub updateProductSpecificPrice", True, True)
        Try
            ' An infinite discount becomes 0. A value that cannot be tested as a Double also ends
            ' in the Catch and becomes 0.
            If Double.IsInfinity(DTO_Oferta) Then DTO_Oferta = 0
        Catch ex As Exception
            DTO_Oferta = 0
        End Try
        Dim mysql As String
        ' Str always uses a period as decimal separator whatever the culture, and it prefixes
        ' positive numbers with a space. For example, 12.5 becomes " 12.5", which the SQL still
        ' accepts as a number.
        mysql = "update " & PrefijoTablasBBDD & "specific_price set price=" & Str(PVP_Oferta) & " ,reduction=" & Str(DTO_Oferta) & ", reduction_type='" & TipoDescuento & "' where id_specific_price=" & id_specific_price
        execeShop(mysql, 8)
    End Sub
    ''' <summary>
    ''' Writes the value into the combination's price column, formatted with Str as above.
    ''' </summary>
    Sub updateProductAtribute(ByVal id_product_attribute, ByVal DiferenciaPrecioAtributo)
        Dim mysql As String = "update " & PrefijoTablasBBDD & "product_attribute set price=" & Str(DiferenciaPrecioAtributo) & " where id_product_attribute=" & id_product_attribute
        execeShop(mysql, 8)
    End Sub
    ''' <summary>
    ''' Ensures a fixed-amount specific price exists for the product, combination and group, then
    ''' sets its price. The group defaults to "0". Errors are logged, not rethrown.
    ''' </summary>
    Sub insertProducteAttributeSpecialPrice(IdArticulo, IdProductoAtributo, xPVP, Optional ByVal xgrupo = "0")
        Try
            myLog(" FUNCTION insertProducteAttributeSpecialPrice", True, True)
            Dim mysql As String
            ' Only rows with reduction_type 'amount' are matched, so percentage rules for the same
            ' combination are left alone.
            Dim IdExistentEspecific As String = geteShopSingleValue("select id_specific_price from " & PrefijoTablasBBDD & "specific_price WHERE id_product=" & IdArticulo & " and id_product_attribute='" & IdProductoAtributo & "' and id_group='" & xgrupo & "'  and reduction_type='amount' ")
            If IdExistentEspecific <> "" Then 'si ja existeix especific, actualiza preu i listo
                mysql = "update " & PrefijoTablasBBDD & "specific_price set price='" & Str(xPVP) & "'   where id_specific_price=" & IdExistentEspecific & " "
                execeShop(mysql, 8)
            Else ' v1.0.07 si no existeix preu especific, cal crear-ho
                ' The next id is computed as the table maximum plus one, or 1 on an empty table.
                ' It is not reserved, so two concurrent inserts could compute the same value.
                IdExistentEspecific = Val(geteShopSingleValue("select coalesce(max(id_specific_price),0)+1 as id_specific_price from `" & PrefijoTablasBBDD & "specific_price` "))
                mysql = "INSERT INTO `" & PrefijoTablasBBDD & "specific_price` (`id_specific_price`, `id_specific_price_rule`, `id_cart`, `id_product`, `id_shop`,`id_shop_group`, `id_currency`, `id_country`,"
                mysql += " `id_group`, `id_customer`, `id_product_attribute`, `price`, `from_quantity`, `reduction`, `reduction_tax`, `reduction_type`, `from`, `to`) "
                mysql &= "VALUES ('" & IdExistentEspecific & "', '0', '0', '" & IdArticulo & "', '" & id_shop & "', '" & id_shop_group & "', '0', '0',"
                ' The new row applies from quantity 1 with no reduction, for customer 0 and all
                ' currencies and countries. Its from and to dates are fixed literals.
                mysql &= " '" & xgrupo & "', '0', '" & IdProductoAtributo & "', '" & xPVP & "', '1', '0', '0', 'amount', '2020-01-01 00:00:00', '2099-01-01 00:00:00')"
                execeShop(mysql, 8)
            End If
        Catch ex As Exception
            myLog("Error insertant preu especial. " & ex.ToString, True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Updates the price on every specific-price row that matches the combination and group. The
    ''' reduction type and product are not checked.
    ''' </summary>
    Sub updateProductAttributeSpecificPrice(IdProductAttibuteMontaje, IdGrupoTarifa, PVP_Oferta)
        Dim mysql As String
        mysql = "update " & PrefijoTablasBBDD & "specific_price set price=" & Str(PVP_Oferta) & " where id_product_attribute=" & IdProductAttibuteMontaje & " and id_group=" & IdGrupoTarifa

        execeShop(mysql, 8)

    End Sub


End Class
