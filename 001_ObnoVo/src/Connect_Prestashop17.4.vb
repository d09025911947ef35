Imports System.IO

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD
    ''' <summary>
    ''' Creates or refreshes the reservation combination of a product. When isnew is 0 it allocates
    ''' the next id_product_attribute, links it to the AtributoReservar attribute and inserts a
    ''' non-default row whose reference ends in ·#·RESERVA. Otherwise it only rewrites the row when
    ''' the stored price or weight differs.
    ''' </summary>
    Public Sub insertarProductAtributeReserva(isnew, IdProductoAtributo, IdArticulo, codigo, Stock, DiferenciaPrecioReserva, Peso, mPrice, mWeight)
        If isnew = 0 Then
            myLog(Now & " Insertando atributo reserva", True, True)
            Dim strSQL As String
            ' Takes the highest id_product_attribute plus one. On an empty table coalesce turns
            ' the missing maximum into 0, so the first id is 1.
            Dim Myinsertar2 = geteShopdata("select coalesce(max(id_product_attribute),0)+1 as id_product_attribute from " & PrefijoTablasBBDD & "product_attribute", 0)
            If Myinsertar2.Read Then
                IdProductoAtributo = Myinsertar2("id_product_attribute")
            Else
                IdProductoAtributo = 1
            End If
            ' The reader is closed before the inserts below issue their own commands.
            Myinsertar2.Close()

            ' The combination row is written before its product_attribute row exists. Both use the
            ' id computed above.
            execeShop("insert into " & PrefijoTablasBBDD & "product_attribute_combination (id_product_attribute,id_attribute) values (" & IdProductoAtributo & "," & AtributoReservar & ")", 8)

            ' Str formats numbers with a period as the decimal separator whatever the culture, so
            ' the values are valid SQL literals. The weight is stored negated, so Peso 2.5 becomes
            ' -2.5, and the wholesale price is fixed at 0.
            strSQL = "insert into " & PrefijoTablasBBDD & "product_attribute (id_product_attribute,id_product,reference,wholesale_price,price,quantity,weight,default_on) values (" & IdProductoAtributo & "," & IdArticulo & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(codigo & "") & "·#·RESERVA'" & ",0," & Str(DiferenciaPrecioReserva) & "," & Str(Stock) & "," & Str(Peso * -1) & ",0)"
            execeShop(strSQL, 8)

        Else
            ' mWeight is compared with the negated Peso because that is the form written to the
            ' table. When price and weight both match, quantity is not updated either.
            If Not (mPrice = DiferenciaPrecioReserva) Or Not (mWeight = (Peso * -1)) Then
                execeShop("update " & PrefijoTablasBBDD & "product_attribute set price=" & Str(DiferenciaPrecioReserva) & ",weight=" & Str(Peso * -1) & ",quantity=" & Str(Stock) & " where id_product_attribute=" & IdProductoAtributo, 8)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the next free id_product_attribute as max plus one. Val of a non-numeric or empty
    ''' result gives 0, and any value of 0 or below falls back to 1.
    ''' </summary>
    Function getProductAttributeID() As Integer
        Dim IdProductoAtributo As Integer = CInt(Val(geteShopSingleValue("select coalesce(max(id_product_attribute),0)+1 as id_product_attribute from " & PrefijoTablasBBDD & "product_attribute")))

        If IdProductoAtributo <= 0 Then IdProductoAtributo = 1
        Return IdProductoAtributo
    End Function
    ''' <summary>
    ''' Removes every attribute link of the combination. The quoted id relies on MySQL converting
    ''' the string to a number in the comparison.
    ''' </summary>
    Sub cleanupProductAttribute(IdProductoAtributo)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute='" & IdProductoAtributo & "'", 8)
    End Sub
    ''' <summary>
    ''' Writes one size/colour combination with reference codigo·#·talla·#·colour, the same price as
    ''' both price and wholesale price, and weight 0. It then links the size and colour attributes
    ''' and registers the combination for id_shop.
    ''' </summary>
    Sub insertProductAttribute(IdProductoAtributo, IdArticulo, xcodigo, xtalla, xcolor, myprice, xStockUltimo, default_on)
        Dim strSQL As String

        ' If the id already exists, only quantity and the two prices are refreshed. Reference and
        ' default_on keep their stored values.
        strSQL = "insert into " & PrefijoTablasBBDD & "product_attribute (id_product_attribute,id_product,reference,wholesale_price,price,quantity,weight,default_on) values (" & IdProductoAtributo & "," & IdArticulo & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(xcodigo & "") & "·#·" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(xtalla & "") & "·#·" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(xcolor & "") & "','" & myprice & "','" & myprice & "','" & xStockUltimo & "','0','" & default_on & "' ) " &
                    " ON DUPLICATE KEY UPDATE quantity = " & xStockUltimo & ",price = " & myprice & ",wholesale_price=" & myprice

        execeShop(strSQL, 8)

        myLog(Now & " >> Insertamos Product_attribute_combination talla", True, True)


        ' The size attribute id is the trimmed CalcularIdAtributo result prefixed with 1, so a
        ' result of 15 gives id_attribute 115.
        Dim mfila = CalcularIdAtributo(xtalla)
        mfila = "1" & Trim(mfila)
        ' The combination inserts have no duplicate-key handling. cleanupProductAttribute is the
        ' method that removes an id's existing links.
        execeShop("insert into " & PrefijoTablasBBDD & "product_attribute_combination (id_attribute,id_product_attribute) values (" & mfila & "," & IdProductoAtributo & ")", 8)

        ' Colour attributes use the prefix 2, so the same result of 15 gives 215 and cannot
        ' collide with a size id.
        mfila = CalcularIdAtributo(xcolor)
        mfila = "2" & Trim(mfila)
        myLog(Now & " >> Insertamos Product_attribute_combination color", True, True)
        execeShop("insert into " & PrefijoTablasBBDD & "product_attribute_combination (id_attribute,id_product_attribute) values (" & mfila & "," & IdProductoAtributo & ")", 8)
        myLog(Now & " >> Insertamos Product_attribute_shop color", True, True)

        ' INSERT IGNORE keeps an existing shop row for this product, combination and shop
        ' untouched.
        execeShop("insert IGNORE into " & PrefijoTablasBBDD & "product_attribute_shop (id_product,id_product_attribute,id_shop) values ('" & IdArticulo & "','" & IdProductoAtributo & "','" & id_shop & "')   ", 8)

    End Sub
    ''' <summary>
    ''' Values are concatenated unquoted and unformatted, so the caller must pass them already in
    ''' SQL numeric form.
    ''' </summary>
    Sub updateProductAttribute(id_product_attribute, default_on, xStockUltimo, myprice)
        execeShop("update " & PrefijoTablasBBDD & "product_attribute set default_on=" & default_on & ", quantity=" & xStockUltimo & ",price = " & myprice & ",wholesale_price=" & myprice & " WHERE id_product_attribute=" & id_product_attribute, 8)
    End Sub
    ''' <summary>
    ''' Unlike the reservation row, the weight is written exactly as given, not negated.
    ''' </summary>
    Sub updateProductAttribute2(IdProductAttibuteMontaje, Stock, Peso)
        execeShop("update " & PrefijoTablasBBDD & "product_attribute set quantity=" & Str(Stock) & " ,weight=" & Str(Peso) & " where id_product_attribute=" & IdProductAttibuteMontaje, 8)
    End Sub
    ''' <summary>
    ''' Registers an attachment under the next free id_attachment and gives it a name for the main
    ''' language. Names are also added for every configured language when IdiomasSubir is enabled.
    ''' Returns the new id.
    ''' </summary>
    Function createImageFile(CodigoMD5, NombreArchivo, MimeType) As Integer
        Dim strSQL As String
        Dim IdImage As Integer = 1
        IdImage = CInt(Val(geteShopSingleValue("select coalesce(max(id_attachment),0)+1 as id_attachment from " & PrefijoTablasBBDD & "attachment")))
        If Strings.Left(Trim(VersionBBDD), 3) = "1.6" Then
            strSQL = "insert into " & PrefijoTablasBBDD & "attachment (id_attachment,file,file_name,file_size,mime) values (" & IdImage & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CodigoMD5 & "") & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(NombreArchivo & "") & "',457,'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(MimeType & "") & "')"
        Else
            strSQL = "insert into " & PrefijoTablasBBDD & "attachment (id_attachment,file,file_name,mime) values (" & IdImage & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CodigoMD5 & "") & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(NombreArchivo & "") & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(MimeType & "") & "')"
        End If
        execeShop(strSQL, 8)
        strSQL = "insert into " & PrefijoTablasBBDD & "attachment_lang (id_attachment,id_lang,name,description) "
        ' The display name is cut to its first 32 characters. The duplicate-key clause renames an
        ' existing row instead of failing.
        strSQL = strSQL & " values (" & IdImage & "," & Id_lang_Principal & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Left(NombreArchivo, 32)) & "','')"
        strSQL = strSQL & " ON DUPLICATE KEY UPDATE name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Left(NombreArchivo, 32)) & "' "
        execeShop(strSQL, 8)
        ' Ahora lo hacemos para multiidioma 
        If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
            ' This loop can revisit the main language; the duplicate-key clause then just rewrites
            ' the same name.
            For i As Integer = 0 To RowsIdiomas.Count - 1
                strSQL = "insert into " & PrefijoTablasBBDD & "attachment_lang (id_attachment,id_lang,name,description) "
                strSQL = strSQL & " values (" & IdImage & "," & RowsIdiomas(i)("id_lang_tabla").ToString & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Left(NombreArchivo, 32)) & "','')"
                strSQL = strSQL & " ON DUPLICATE KEY UPDATE name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Left(NombreArchivo, 32)) & "' "
                execeShop(strSQL, 8)
            Next i
        End If

        Return IdImage
    End Function

    Sub updateProductAttachment(IdArticulo, IdAttachment)

        ' Plain insert linking product and attachment, with no duplicate handling.
        execeShop("insert into " & PrefijoTablasBBDD & "product_attachment (id_product,id_attachment) values (" & IdArticulo & "," & IdAttachment & ")", 8)
    End Sub

    Sub updateProductShortDescription(IdArticulo, ObservacionCorta, Id_lang)
        ' The description is escaped before being placed between quotes. The ids are quoted and
        ' compared as strings converted by MySQL.
        ObservacionCorta = MySql.Data.MySqlClient.MySqlHelper.EscapeString(ObservacionCorta)
        execeShop("update " & PrefijoTablasBBDD & "product_lang set description_short='" & ObservacionCorta & "' where id_product='" & IdArticulo & "' and id_lang='" & Id_lang & "' ", 8)
    End Sub
    ''' <summary>
    ''' Ensures a feature value row and its main-language text exist, and returns the id used. An id
    ''' of 0 means allocate the next one as max plus one.
    ''' </summary>
    Function insertFeatureValue(feature_id, ValorCaracteristica, imagen, Optional ByVal Nuevo_id_feature_value = 0, Optional custom = 0) As Integer
        ValorCaracteristica = MySql.Data.MySqlClient.MySqlHelper.EscapeString(ValorCaracteristica & "")
        If Nuevo_id_feature_value = 0 Then
            Nuevo_id_feature_value = Val(geteShopSingleValue("select coalesce(max(id_feature_value),0)+1 as Nuevo_id_feature_value from " & PrefijoTablasBBDD & "feature_value"))
        End If
        ' The custom column is always written as 0 here; setFeatureValueCustom changes it
        ' afterwards. On an existing id only id_feature is reassigned.
        execeShop("insert into " & PrefijoTablasBBDD & "feature_value (id_feature_value,id_feature,custom) values (" & Nuevo_id_feature_value & "," & Trim(feature_id) & ",0) on duplicate key update id_feature='" & Trim(feature_id) & "' ", 8)


        Dim strSQL As String = "insert into " & PrefijoTablasBBDD & "feature_value_lang (id_feature_value,id_lang,value,extension_imagen) "
        ' extension_imagen keeps the last three characters of the trimmed image name, so
        ' "foto.jpg" yields "jpg".
        strSQL &= " values (" & Nuevo_id_feature_value & "," & Id_lang_Principal & ",'" & ValorCaracteristica & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Right(Trim(imagen), 3)) & "') "
        strSQL &= $" on duplicate key update value='{ValorCaracteristica}',extension_imagen='{MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Right(Trim(imagen), 3))}' "
        execeShop(strSQL, 8)


        Return Nuevo_id_feature_value
    End Function
    Sub updateFeatureValueLang(Nuevo_id_feature_value, ValorCaracteristica, Id_lang)
        ValorCaracteristica = MySql.Data.MySqlClient.MySqlHelper.EscapeString(ValorCaracteristica & "")
        ' Only updates an existing language row. If none exists nothing is written, and
        ' insertFeatureValueLang is the call that creates one.
        execeShop("update " & PrefijoTablasBBDD & "feature_value_lang Set value='" & ValorCaracteristica & "' where id_lang=" & Id_lang & " and id_feature_value=" & Nuevo_id_feature_value, 8)
    End Sub
    Sub insertFeatureValueLang(Nuevo_id_feature_value, id_lang_tabla, ValorCaracteristicaIdioma)
        ValorCaracteristicaIdioma = MySql.Data.MySqlClient.MySqlHelper.EscapeString(ValorCaracteristicaIdioma & "")

        ' Plain insert without extension_imagen, so it fails on an existing id and language pair
        ' rather than updating it.
        execeShop("insert into " & PrefijoTablasBBDD & "feature_value_lang (id_feature_value,id_lang,value) " &
                   "values (" & Nuevo_id_feature_value & "," & id_lang_tabla & ",'" & ValorCaracteristicaIdioma & "' )", 8)
    End Sub
    Sub setFeatureValueCustom(Nuevo_id_feature_value, custom)
        execeShop("update " & PrefijoTablasBBDD & "feature_value set custom='" & custom & "' where id_feature_value=" & Nuevo_id_feature_value, 8)
    End Sub
    ''' <summary>
    ''' Points a product's feature at the given value. A value id of 0 is first replaced by the next
    ''' free id_feature_value.
    ''' </summary>
    Sub updateFeatureValue(Nuevo_id_feature_value, feature_id, IdArticulo)
        If Nuevo_id_feature_value = 0 Then Nuevo_id_feature_value = Val(geteShopSingleValue("select coalesce(max(id_feature_value),0)+1 as Nuevo_id_feature_value from " & PrefijoTablasBBDD & "feature_value"))

        Dim strSQL = ""
        Dim mNuevo_id_feature_value As Double ' El que tiene ese artículo con esa característica y ese valor
        ' Reads the value currently linked for this feature and product. Val turns an empty or
        ' non-numeric result into 0, which is treated as no link.
        mNuevo_id_feature_value = Val(geteShopSingleValue("select coalesce(id_feature_value,0) from " & PrefijoTablasBBDD & $"feature_product where id_feature='{feature_id}' and id_product='{IdArticulo}' "))
        ' With no link the row is inserted, and a duplicate key is still resolved by updating.
        ' With a different link it is updated. When the link already matches, strSQL stays empty
        ' and that empty string is what reaches execeShop.
        If mNuevo_id_feature_value = 0 Then
            strSQL = "insert into " & PrefijoTablasBBDD & "feature_product (id_feature,id_product,id_feature_value) "
            strSQL &= "values (" & feature_id & "," & IdArticulo & "," & Nuevo_id_feature_value & ") "
            strSQL &= "on duplicate key update id_feature_value=" & Nuevo_id_feature_value & " "
        ElseIf mNuevo_id_feature_value <> Nuevo_id_feature_value Then
            strSQL = "update " & PrefijoTablasBBDD & $"feature_product set id_feature_value='{Nuevo_id_feature_value}' where  id_feature='{feature_id}' and id_product='{IdArticulo}' "
        End If

        execeShop(strSQL, 8)
    End Sub


End Class
