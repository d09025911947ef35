Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' A command with its values as parameters, on a free connection as geteShopConexioLliure gives
    ''' them: reads from slot 0, writes from slot 8.
    ''' </summary>
    Private Function ComandoeShop(theSql As String, connectionId As Integer, ParamArray parametros() As MySqlParameter) As MySqlCommand
        If My.Settings.EU_LogSQLActivado Then
            myLog("ComandoeShop INFO: " & theSql, True, True)
        End If
        Dim comando As New MySqlCommand(theSql, geteShopConexioLliure(connectionId))
        comando.CommandTimeout = 5000
        comando.Parameters.AddRange(parametros)
        Return comando
    End Function

    Private Function execeShopParametros(theSql As String, ParamArray parametros() As MySqlParameter) As Boolean
        Try
            ComandoeShop(theSql, 8, parametros).ExecuteNonQuery()
            Return True
        Catch ex As Exception
            myLog("ERROR execeShopParametros:" & theSql & vbCrLf & ex.ToString(), True, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The image size in the shop's image file names (/img/c/12-name.jpg): the largest one kept for
    ''' products, categories and brands alike, else the largest one kept for products.
    ''' </summary>
    Public Function getNombreImagen() As String
        Dim nombre As String = geteShopSingleValue("select name from " & PrefijoTablasBBDD & "image_type where products=1 and categories=1 and manufacturers=1 order by height desc limit 1")
        If nombre.Trim = "" Then
            nombre = geteShopSingleValue("select name from " & PrefijoTablasBBDD & "image_type where products=1 order by height desc limit 1")
        End If
        Return nombre.Trim
    End Function

    ''' <summary>
    ''' Every category with its main-language texts, parents before children (by nleft), in the
    ''' columns importarCategorias writes into EWPrestaShopCategorias.
    ''' </summary>
    Public Function categoriesList() As MySqlDataAdapter
        Dim SQL As String = "select t1.id_category,t1.id_parent,t1.level_depth,coalesce(t1.position,0) as position,t1.nleft,t1.nright,t1.active,coalesce(t2.name,'') as name,coalesce(t2.description,'') as description,coalesce(t2.meta_title,'') as meta_title,coalesce(t2.meta_keywords,'') as meta_keywords,coalesce(t2.meta_description,'') as meta_description" _
            & " from " & PrefijoTablasBBDD & "category t1" _
            & " left join " & PrefijoTablasBBDD & "category_lang t2 on t1.id_category=t2.id_category and t2.id_lang=@id_lang and t2.id_shop=@id_shop" _
            & " order by t1.nleft,t1.id_category"
        Return New MySqlDataAdapter(ComandoeShop(SQL, 0, New MySqlParameter("@id_lang", Id_lang_Principal), New MySqlParameter("@id_shop", id_shop)))
    End Function

    Public Function manufacturerList() As MySqlDataAdapter
        Return getDataAdapter("select t1.id_manufacturer,t1.name,coalesce(t1.codigoew,'') as codigoew,t1.active from " & PrefijoTablasBBDD & "manufacturer t1 order by t1.id_manufacturer", 0)
    End Function

    ''' <summary>
    ''' The images of every product, each product's cover first.
    ''' </summary>
    Public Function ImagenProducto() As MySqlDataAdapter
        Return getDataAdapter("select t1.id_image,t1.id_product,t1.position,coalesce(t1.cover,0) as cover from " & PrefijoTablasBBDD & "image t1 order by t1.id_product,coalesce(t1.cover,0) desc,t1.position", 0)
    End Function

    ''' <summary>
    ''' Every product for the import into the ERP: main-language texts, brand name, the shop's price
    ''' and the tax rate of its tax rules group in the shop's default country.
    ''' </summary>
    Public Function products2() As MySqlDataAdapter
        Dim SQL As String = "select t1.id_product,t1.reference,t1.ean13,t1.upc,t1.supplier_reference,coalesce(t8.price,t1.price) as price,t1.wholesale_price,t1.weight,t1.active,coalesce(t5.name,'') as name,coalesce(t5.description,'') as description,coalesce(t5.description_short,'') as description_short,coalesce(t2.name,'') as nombremarca," _
            & "coalesce((select t4.rate from " & PrefijoTablasBBDD & "tax_rule t3 inner join " & PrefijoTablasBBDD & "tax t4 on t3.id_tax=t4.id_tax where t3.id_tax_rules_group=t1.id_tax_rules_group and t3.id_country=@id_country order by t3.id_state limit 1),0) as rate" _
            & " from " & PrefijoTablasBBDD & "product t1" _
            & " left join " & PrefijoTablasBBDD & "manufacturer t2 on t1.id_manufacturer=t2.id_manufacturer" _
            & " left join " & PrefijoTablasBBDD & "product_lang t5 on t1.id_product=t5.id_product and t5.id_lang=@id_lang and t5.id_shop=@id_shop" _
            & " left join " & PrefijoTablasBBDD & "product_shop t8 on t1.id_product=t8.id_product and t8.id_shop=@id_shop" _
            & " order by t1.id_product"
        Return New MySqlDataAdapter(ComandoeShop(SQL, 0, New MySqlParameter("@id_country", getCountryDefault()), New MySqlParameter("@id_lang", Id_lang_Principal), New MySqlParameter("@id_shop", id_shop)))
    End Function

    ''' <summary>
    ''' Reference, barcode, stock of the shop and main-language name of every product. The caller
    ''' must close the reader.
    ''' </summary>
    Public Function getProductStocksList() As MySqlDataReader
        Dim SQL As String = "select t1.reference,t1.ean13,coalesce(t3.quantity,t1.quantity) as quantity,coalesce(t5.name,'') as name" _
            & " from " & PrefijoTablasBBDD & "product t1" _
            & " left join " & PrefijoTablasBBDD & "stock_available t3 on t1.id_product=t3.id_product and t3.id_product_attribute=0 and t3.id_shop=@id_shop" _
            & " left join " & PrefijoTablasBBDD & "product_lang t5 on t1.id_product=t5.id_product and t5.id_lang=@id_lang and t5.id_shop=@id_shop" _
            & " order by t1.reference,t1.id_product"
        Return ComandoeShop(SQL, 0, New MySqlParameter("@id_shop", id_shop), New MySqlParameter("@id_lang", Id_lang_Principal)).ExecuteReader()
    End Function

    ''' <summary>
    ''' Sets the order's download mark (CampoTablaPedidos): "NOW()" marks it as downloaded now,
    ''' "null" clears the mark so that getOrders takes the order again; any other value is stored.
    ''' </summary>
    Public Sub setOrderDownloaded(pedido As String, valor As String)
        If Trim(pedido) = "" Then Exit Sub
        Dim marca As String = "@valor"
        If UCase(Trim(valor)) = "NOW()" Then marca = "now()"
        execeShopParametros("update " & PrefijoTablasBBDD & "orders set " & CampoTablaPedidos & "=" & marca & " where id_order=@id_order",
                            New MySqlParameter("@valor", IIf(UCase(Trim(valor)) = "NULL", DBNull.Value, valor)), New MySqlParameter("@id_order", Trim(pedido)))
    End Sub

    Public Sub updateManufacturer(idManufacturer As String, codigoew As String)
        execeShopParametros("update " & PrefijoTablasBBDD & "manufacturer set codigoew=@codigoew where id_manufacturer=@id_manufacturer",
                            New MySqlParameter("@codigoew", codigoew), New MySqlParameter("@id_manufacturer", idManufacturer))
    End Sub

    Public Sub updateWebRef(ref As String, idArticulo As Integer)
        execeShopParametros("update " & PrefijoTablasBBDD & "product set reference=@reference where id_product=@id_product",
                            New MySqlParameter("@reference", ref), New MySqlParameter("@id_product", idArticulo))
    End Sub

    ''' <summary>
    ''' Drops the index rows of products that no longer exist, then the words no product uses.
    ''' </summary>
    Public Sub clearObsoleteSearchWords()
        execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "search_word where id_word not in (select id_word from " & PrefijoTablasBBDD & "search_index)", 8)
    End Sub

    ''' <summary>
    ''' The shop's id of the brand with this ERP code, or "" when there is none. The callers write
    ''' quotes in the ',char(39),' form of concat; the value is compared as plain text.
    ''' </summary>
    Public Function getProductBrand(marca As String) As String
        Dim lector As MySqlDataReader = ComandoeShop("select id_manufacturer from " & PrefijoTablasBBDD & "manufacturer where trim(codigoew)=@codigoew order by id_manufacturer limit 1", 0,
                                                     New MySqlParameter("@codigoew", Trim(Replace(marca, "',char(39),'", "'")))).ExecuteReader()
        Dim id As String = ""
        If lector.Read Then id = lector("id_manufacturer").ToString
        lector.Close()
        Return id
    End Function

    ''' <summary>
    ''' Adds an active brand with the next id (max + 1), its ERP code and its main-language and shop
    ''' rows, dated FechaActualizacion as updateMarca does, and returns the id.
    ''' </summary>
    Public Function insertNewProductBrand(nombre As String, marca As String) As Integer
        Dim IdTarget As Integer = Val(geteShopSingleValue("select coalesce(max(id_manufacturer),0)+1 as ultimoid from " & PrefijoTablasBBDD & "manufacturer"))
        If IdTarget = 0 Then IdTarget = 1
        execeShopParametros("insert into " & PrefijoTablasBBDD & "manufacturer (id_manufacturer,name,date_add,date_upd,codigoew,active) values (@id,@name,@fecha,@fecha,@codigoew,1)",
                            New MySqlParameter("@id", IdTarget), New MySqlParameter("@name", Replace(nombre, "',char(39),'", "'")),
                            New MySqlParameter("@fecha", FechaActualizacion), New MySqlParameter("@codigoew", Trim(Replace(marca, "',char(39),'", "'"))))
        execeShopParametros("insert ignore into " & PrefijoTablasBBDD & "manufacturer_lang (id_manufacturer,id_lang) values (@id,@id_lang)",
                            New MySqlParameter("@id", IdTarget), New MySqlParameter("@id_lang", Id_lang_Principal))
        If Not Left(Trim(VersionBBDD), 3) < "1.5" Then
            execeShopParametros("insert ignore into " & PrefijoTablasBBDD & "manufacturer_shop (id_manufacturer,id_shop) values (@id,@id_shop)",
                                New MySqlParameter("@id", IdTarget), New MySqlParameter("@id_shop", id_shop))
        End If
        Return IdTarget
    End Function

    ''' <summary>
    ''' The shop's id of the tax with this ERP VAT type; a missing one is made first by insertTax
    ''' (tax, rules group and rule with the same id, rate iva) and named by setTaxIDLang.
    ''' </summary>
    Public Function getTaxID(tipoIva As String, iva As String) As Integer
        Dim consulta As String = "select id_tax from " & PrefijoTablasBBDD & "tax where trim(codigoew)=@codigoew order by id_tax limit 1"
        Dim id As Object = ComandoeShop(consulta, 0, New MySqlParameter("@codigoew", Trim(tipoIva))).ExecuteScalar()
        If IsNothing(id) OrElse IsDBNull(id) Then
            insertTax(Trim(tipoIva), Trim(tipoIva), iva)
            id = ComandoeShop(consulta, 0, New MySqlParameter("@codigoew", Trim(tipoIva))).ExecuteScalar()
        End If
        If IsNothing(id) OrElse IsDBNull(id) Then Return 0
        Return CInt(id)
    End Function

    ''' <summary>
    ''' Names the tax in the main language (adding its row if missing) and in every other language
    ''' it has.
    ''' </summary>
    Public Sub setTaxIDLang(idTax As Integer, nombre As String)
        execeShopParametros("insert into " & PrefijoTablasBBDD & "tax_lang (id_tax,id_lang,name) values (@id_tax,@id_lang,@name) on duplicate key update name=@name",
                            New MySqlParameter("@id_tax", idTax), New MySqlParameter("@id_lang", Id_lang_Principal), New MySqlParameter("@name", Trim(nombre)))
        execeShopParametros("update " & PrefijoTablasBBDD & "tax_lang set name=@name where id_tax=@id_tax",
                            New MySqlParameter("@id_tax", idTax), New MySqlParameter("@name", Trim(nombre)))
    End Sub

End Class
