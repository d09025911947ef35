' Writes product data into a PrestaShop-style MySQL schema: per-language product text, attributes,
' attribute combinations and purchase combinations. Each method builds SQL text with table names
' prefixed by PrefijoTablasBBDD and runs it through execeShop or geteShopSingleValue. Text values
' are escaped with MySqlHelper.EscapeString and quoted, while ids and quantities are concatenated
' unquoted. New ids are computed as the current maximum plus one just before inserting, so each id
' depends on the rows already written. createProductAttribute returns its new id, which can then
' be passed to createProductAttributeCombination.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Upserts one product_lang row for a product and language; if the key already exists, all nine
    ''' text columns are overwritten with the new values.
    ''' </summary>
    Public Sub insertIdiomasArticulos(IdArticulo, NameIdiProd, DescriptionIdiProd, Description_ShortIdiProd, id_lang_tabla, meta_titleIdiProd, meta_keywordsIdiProd, meta_descriptionIdiProd, Available_nowIdiProd, Available_laterIdiProd, link_rewriteIdiProd)

        Dim sSQL As String

        sSQL = "insert into " & PrefijoTablasBBDD & "product_lang (id_product,description,description_short,id_lang,name,meta_title,meta_keywords,meta_description,available_now,available_later,link_rewrite) "
        ' IdArticulo and id_lang_tabla go into the SQL without quotes, so they must already be
        ' numeric text.
        sSQL = sSQL & "values (" & IdArticulo & ",concat('" & MySqlHelper.EscapeString(CStr(DescriptionIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(Description_ShortIdiProd)) & "'),"
        sSQL = sSQL & id_lang_tabla & ",concat('" & MySqlHelper.EscapeString(CStr(NameIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(meta_titleIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(meta_keywordsIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(meta_descriptionIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(Available_nowIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(Available_laterIdiProd)) & "'),concat('" & MySqlHelper.EscapeString(CStr(link_rewriteIdiProd)) & "')) "

        sSQL = sSQL & "ON DUPLICATE KEY UPDATE name=concat('" & MySqlHelper.EscapeString(CStr(NameIdiProd)) & "')," &
            "description=concat('" & MySqlHelper.EscapeString(CStr(DescriptionIdiProd)) & "')," &
            "description_short=concat('" & MySqlHelper.EscapeString(CStr(Description_ShortIdiProd)) & "')," &
            "link_rewrite=concat('" & MySqlHelper.EscapeString(CStr(link_rewriteIdiProd)) & "')," &
            "meta_title=concat('" & MySqlHelper.EscapeString(CStr(meta_titleIdiProd)) & "')," &
            "meta_keywords=concat('" & MySqlHelper.EscapeString(CStr(meta_keywordsIdiProd)) & "')," &
            "meta_description=concat('" & MySqlHelper.EscapeString(CStr(meta_descriptionIdiProd)) & "')," &
            "Available_now=concat('" & MySqlHelper.EscapeString(CStr(Available_nowIdiProd)) & "')," &
            "Available_later=concat('" & MySqlHelper.EscapeString(CStr(Available_laterIdiProd)) & "') "

        execeShop(sSQL, 8)

    End Sub


    Public Function createProductAttribute(IdGrupoMontaje, nombre, codigo) As Integer

        Dim id_attribute As Integer

        ' Attribute ids created here are kept within 4000000–4999999. With no rows in that range,
        ' coalesce yields 4000000, so the first id is 4000001; if the max is 4000123, the next id
        ' is 4000124.
        id_attribute = Val(geteShopSingleValue("select coalesce(max(id_attribute),4000000) as id_attribute from " + PrefijoTablasBBDD + "attribute where id_attribute>=4000000 And id_attribute<=4999999")) + 1
        ' Val returns 0 for an empty or non-numeric result, which would give 1, so the id is
        ' raised to the start of the range.
        If id_attribute < 4000000 Then id_attribute = 4000000

        'ponemos nombre montaje
        execeShop("insert into " + PrefijoTablasBBDD + "attribute_lang (id_attribute,id_lang,name) values (" + CStr(id_attribute) + "," + CStr(Id_lang_Principal) + ",'" & MySqlHelper.EscapeString(CStr(nombre)) & "')", 8)
        ' The codigo value is stored in the color column. The name is written only for
        ' Id_lang_Principal, in the insert above.
        execeShop("insert into " + PrefijoTablasBBDD + "attribute (id_attribute,id_attribute_group,color,position) values (" + CStr(id_attribute) + "," & IdGrupoMontaje & ",'" & MySqlHelper.EscapeString(CStr(codigo)) & "',0)", 8)

        Return id_attribute

    End Function

    ''' <summary>
    ''' Links an existing product_attribute row to an attribute; both ids are inserted unquoted.
    ''' </summary>
    Public Sub createProductAttributeCombination(IdProductAttibuteMontaje, IdAtributoMontaje)

        execeShop("insert into " + PrefijoTablasBBDD + "product_attribute_combination (id_product_attribute,id_attribute) values (" & IdProductAttibuteMontaje & "," & IdAtributoMontaje & ")", 8)

    End Sub


    Public Sub insertProductAttribute(IdProductAttibuteMontaje, IdArticulo, Codigo, Stock, Peso)

        Dim sSQL As String


        ' The passed-in value is replaced by a fresh id. With an empty table, coalesce gives 1, so
        ' the first id is 2; a max of 57 gives 58.
        IdProductAttibuteMontaje = Val(geteShopSingleValue("select coalesce(max(id_product_attribute),1) as id_product_attribute from " + PrefijoTablasBBDD + "product_attribute")) + 1

        ' Reference becomes '·COMBINATION·#·' plus the id, for example '·COMBINATION·#·58'. Str
        ' always formats numbers with a period as the decimal separator, so Stock and Peso stay
        ' valid SQL numbers whatever the culture.
        sSQL = "insert into " + PrefijoTablasBBDD + "product_attribute (id_product_attribute,id_product,reference,supplier_reference,location,ean13,upc,wholesale_price,price,ecotax,quantity,weight,unit_price_impact,default_on,minimal_quantity,CodigoCombinacionMontaje)  values (" & IdProductAttibuteMontaje & "," & IdArticulo & ",'·COMBINATION·#·" & IdProductAttibuteMontaje & "','','','','',0,0,0," & Str(Stock) & "," & Str(Peso) & ",0,0,1,'" & MySqlHelper.EscapeString(CStr(Codigo).Trim) & "')"
        execeShop(sSQL, 8)

    End Sub

    ''' <summary>
    ''' Blank tariffs map to "0". Otherwise this returns the first group whose name starts with the
    ''' tariff followed by a hyphen, for example "A" matches "A-Retail".
    ''' </summary>
    Public Function getGrupodeTarifa(xtarifa) As String

        xtarifa = Trim(xtarifa)

        If xtarifa = "" Then
            Return "0"
        Else
            Return geteShopSingleValue("select id_group from `" + PrefijoTablasBBDD + "group_lang` WHERE name like '" & MySqlHelper.EscapeString(CStr(xtarifa)) & "-%' limit 1 ")
        End If

    End Function

    Public Sub insertarProductAtributeCompra(isnew, id_product_attribute, IdArticulo, codigo, Stock)

        Dim sSQL As String

        ' When isnew is 0, a new purchase combination is created; any other value only refreshes
        ' the stock of id_product_attribute.
        If isnew = 0 Then

            myLog(Now() & " Insertando atributo compra", True, True)

            Dim rProduct As MySqlDataReader
            Dim id_atrCompra As Integer

            ' coalesce(...,0)+1 makes the first id 1 on an empty table.
            rProduct = geteShopdata("select coalesce(max(id_product_attribute),0)+1 as id_product_attribute from " + PrefijoTablasBBDD + "product_attribute", 0)
            If rProduct.Read Then
                id_atrCompra = rProduct("id_product_attribute")
            Else
                id_atrCompra = 1
            End If
            rProduct.Close()

            execeShop("insert into " + PrefijoTablasBBDD + "product_attribute_combination (id_product_attribute,id_attribute) values (" + CStr(id_atrCompra) + "," & AtributoComprar & ")", 8)

            ' The reference is the trimmed-free codigo plus "·#·COMPRA"; this row is marked
            ' default_on=1 with price and weight 0.
            sSQL = "insert into " & PrefijoTablasBBDD & "product_attribute (id_product_attribute,id_product,reference,wholesale_price,price,quantity,weight,default_on) values (" + CStr(id_atrCompra) + "," & IdArticulo & ",'" & MySqlHelper.EscapeString(CStr(codigo)) & "·#·COMPRA'" & ",0,0," & Str(Stock) & ",0,1)"
            execeShop(sSQL, 8)

        Else

            ' Price and weight are reset to 0 along with the new quantity.
            execeShop("update " & PrefijoTablasBBDD & "product_attribute set price=0,weight=0,quantity=" + Str(Stock) + " where id_product_attribute=" & id_product_attribute, 8)

        End If

    End Sub


End Class
