' Reads the shop's MySQL catalogue into MySqlDataAdapters, readers and DataTables for products,
' combinations, specific prices, manufacturers, images, translations and search words, building
' each SQL string from the shared table prefix, id_shop, Id_lang_Principal and
' CategoriaDescatalogadosDefault. Several readers first run UPDATE or DELETE statements that
' repair invalid dates, blank barcodes or remove duplicates, so reading has side effects.
' Manufacturers follow a fixed sequence: getMarcas lists them, updateMarca stamps each synced
' brand with FechaActualizacion, and cleanupMarcas then deletes or deactivates every row of the
' passed table whose date_upd differs from that stamp. Rows still holding the empty date_upd that
' getMarcas returns will therefore be removed.
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient
Imports System.Deployment.Internal.CodeSigning
Imports System.Linq
Imports ThoughtWorks.QRCode.Codec
Imports System.Data.Odbc
Imports System.Environment
Imports System.ServiceProcess

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Runs the repair statements inside a Try whose errors are only logged, so the product query
    ''' below still runs when cleanup fails.
    ''' </summary>
    Public Function getProducts() As MySqlDataAdapter
        Try
            ' When the NoMostrarBarras setting is True, every non-blank ean13 is cleared, so no
            ' barcode reaches the data read below.
            If RecuperarValoresConfiguracion("NoMostrarBarras", False).ToString = "True" Then
                execeShop("update " & PrefijoTablasBBDD & "product set ean13='' where not trim(ean13)=''", 8)
            End If
            execeShop("update " & PrefijoTablasBBDD & "product set date_add=now() where not date(date_add)", 8)
            ' Coalescing NULL to '20000101' lets a single test catch both missing dates and that
            ' placeholder, and each such row gets its date_add value.
            execeShop("update " & PrefijoTablasBBDD & "product set available_date=date_add where not date(available_date) or coalesce(available_date,'20000101')='20000101'", 8)
            Dim Reader As MySqlDataReader
            ' The subquery returns every reference used by two or more products, and the outer
            ' query returns every copy, not just the extras. For example, two products sharing
            ' reference A12 are both deleted.
            Reader = geteShopdata("select id_product from " & PrefijoTablasBBDD & "product where reference in ( select reference from " & PrefijoTablasBBDD & "product group by reference having count(id_product  )>=2) ", 0)
            Do While Reader.Read
                myLog(" borrando duplicados. item " & Reader("id_product") & " ", True, True)
                ' The version test compares the first three characters as text: "1.7" is not below
                ' "1.5", so product_shop rows are deleted too, while "1.4" skips that table.
                If Not Left(Trim(VersionBBDD), 3) < "1.5" Then execeShop("delete from " & PrefijoTablasBBDD & "product_shop where id_product = '" & Reader("id_product") & "' ", 8)
                execeShop("delete from " & PrefijoTablasBBDD & "product where id_product = '" & Reader("id_product") & "' ", 8)
                execeShop("delete from " & PrefijoTablasBBDD & "product_lang where id_product = '" & Reader("id_product") & "' ", 8)
            Loop
            Reader.Close()
        Catch ex As Exception
            myLog("Error en limpieza de getProducts" & ex.ToString, True, True)
        End Try
        Dim Adaptador As New MySqlDataAdapter
        Dim sSql As String
        ' Price comes from product_shop for id_shop and becomes 0 when no row exists. The tax join
        ' matches id_tax_rules_group against id_tax to expose codigoew as tipo_iva. Names come
        ' only from the main language, and id_image is the cover at position 1, or 0 when there is
        ' none.
        sSql = "SELECT t1.id_product,t1.reference,t1.date_add,'' as date_upd,t1.id_category_default as id_category,t1.id_manufacturer,t3.codigoew as tipo_iva,t1.ean13,t1.supplier_reference,t1.quantity,coalesce(t8.price,0) as price,coalesce(t1.pvpr,0) as pvpr,t1.out_of_stock,t1.active,t1.indexed,t1.visibility,t1.width,t1.height,t1.depth,t1.weight,t5.name,t5.link_rewrite,t5.description,t5.description_short,coalesce(t7.id_image,0) as id_image,t1.minimal_quantity,t5.available_now,t5.available_later,t1.available_for_order,t1.wholesale_price,t1.youtube_videos,t1.puntos,t5.meta_description,t5.meta_keywords,t5.meta_title,t1.ecotax,t1.show_price,t1.Additional_Shipping_Cost,t1.location,t1.available_date " &
            "FROM " & PrefijoTablasBBDD & "product t1 left join " & PrefijoTablasBBDD & "manufacturer t2 on t1.id_manufacturer=t2.id_manufacturer left join " & PrefijoTablasBBDD & "tax t3 on t1.id_tax_rules_group=t3.id_tax " &
            "left join " & PrefijoTablasBBDD & "category t4 on t1.id_category_default=t4.id_category " &
            "left join " & PrefijoTablasBBDD & "product_lang t5 on t1.id_product=t5.id_product and t5.id_shop=" & id_shop & " and t5.id_lang=" & Id_lang_Principal & " " &
            "left join " & PrefijoTablasBBDD & "category t6 on t4.id_parent=t6.id_category " &
            "left join " & PrefijoTablasBBDD & "image t7 on t1.id_product=t7.id_product and t7.position=1 and t7.cover=1 " &
            "left join " & PrefijoTablasBBDD & "product_shop t8 on t8.id_shop=" & id_shop & " and t1.id_product=t8.id_product "
        ' Every selected column is listed in the GROUP BY, so identical rows produced by the joins
        ' collapse into one. Rows are sorted by reference and then id.
        sSql &= " GROUP BY t1.reference, t1.id_product,t1.date_add, t1.id_category_default ,t1.id_manufacturer,t3.codigoew  ," &
            "t1.ean13,t1.supplier_reference,t1.quantity, t8.price,t1.pvpr,t1.out_of_stock,t1.active,t1.indexed," &
            "t1.visibility,t1.width,t1.height,t1.depth,t1.weight,t5.name,t5.link_rewrite,t5.description,t5.description_short," &
            "t7.id_image,t1.minimal_quantity,t5.available_now,t5.available_later,t1.available_for_order,t1.wholesale_price," &
            "t1.youtube_videos,t1.puntos,t5.meta_description,t5.meta_keywords,t5.meta_title,t1.ecotax,t1.show_price,t1.Additional_Shipping_Cost,t1.location,t1.available_date " &
            "ORDER BY t1.reference,t1.id_product"
        Adaptador = getDataAdapter(sSql, 0)
        Return Adaptador
    End Function


    ''' <summary>
    ''' Lists combinations with their specific prices for this shop and customer 0, excluding groups
    ''' 2000000–2999999. It skips products in the discontinued category and references ending in the
    ''' 9-character '·#·COMPRA' or the 10-character '·#·RESERVA'. Because of the left join, a
    ''' combination with no specific price still appears, with NULL id_group and specific_price. The
    ''' existe column always starts at 0.
    ''' </summary>
    Public Function getSubirPrecioTallasColores() As MySqlDataAdapter
        Dim sSql As String
        sSql = "select t1.id_product_attribute,t1.reference,t3.id_group,t1.price,t3.price as specific_price,t3.reduction_type,0 as existe from " & PrefijoTablasBBDD & "product_attribute t1 inner join " & PrefijoTablasBBDD & "product t2 on t1.id_product=t2.id_product left join " & PrefijoTablasBBDD & "specific_price t3 on t3.id_shop=" & id_shop & " and id_customer=0 and not (t3.id_group between 2000000 and 2999999) and t1.id_product=t3.id_product and t1.id_product_attribute=t3.id_product_attribute where not t2.id_category_default=" & CategoriaDescatalogadosDefault & " and not right(trim(t1.reference),9)='·#·COMPRA' and not right(trim(t1.reference),10)='·#·RESERVA' order by t2.reference"
        Return getDataAdapter(sSql, 0)
    End Function

    ''' <summary>
    ''' Returns every product translation except the main language, opening the adapter directly on
    ''' geteShopConexioLliure(0) instead of through getDataAdapter.
    ''' </summary>
    Public Function getIdiomasArticulos() As MySqlDataAdapter
        Return New MySqlDataAdapter("select t1.id_product,t1.id_lang,t1.name,t1.description,t1.description_short,t1.link_rewrite,t1.meta_title,t1.meta_keywords,t1.meta_description,t1.available_now,t1.available_later,0 as existe from " & PrefijoTablasBBDD & "product_lang t1 where not t1.id_lang=" & Id_lang_Principal & "", geteShopConexioLliure(0))
    End Function

    ''' <summary>
    ''' Same filters as getSubirPrecioTallasColores, but it keeps only combinations that use an
    ''' attribute from groups 1 or 2 and applies no reference-suffix filter.
    ''' </summary>
    Public Function getSubirPrecioTallasColores2() As MySqlDataAdapter
        Dim sSql As String
        sSql = "select t1.id_product_attribute,t1.reference,t3.id_group,t1.price,t3.price as specific_price,t3.reduction_type,0 as existe from " & PrefijoTablasBBDD & "product_attribute t1 inner join " & PrefijoTablasBBDD & "product t2 on t1.id_product=t2.id_product left join " & PrefijoTablasBBDD & "specific_price t3 on t3.id_shop=" & id_shop & " and t3.id_customer=0 and not (t3.id_group between 2000000 and 2999999) and t1.id_product=t3.id_product and t1.id_product_attribute=t3.id_product_attribute where not t2.id_category_default=" & CategoriaDescatalogadosDefault & " and t1.id_product_attribute in (select t1.id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination t1 left join " & PrefijoTablasBBDD & "attribute t2 on t1.id_attribute=t2.id_attribute where t2.id_attribute_group in (1,2)) order by t2.reference"
        Return getDataAdapter(sSql, 0)
    End Function


    ''' <summary>
    ''' A blank reference returns 0 without a query. Val also turns an empty result into 0, so 0
    ''' means "not found". Both sides are trimmed before comparing.
    ''' </summary>
    Public Function getProductId(productReference) As Integer
        productReference = Trim(productReference)
        If productReference = "" Then Return 0
        Return Val(geteShopSingleValue(String.Format("select id_product as IdArticulo from {0}product  where trim(reference)='", PrefijoTablasBBDD) & MySqlHelper.EscapeString(productReference) & "' "))
    End Function

    ''' <summary>
    ''' The parameter is matched against P.id_product, not the reference. The WHERE on L's language
    ''' and shop drops products with no translation for that pair, despite the left join.
    ''' </summary>
    Public Function getProductDetails(productReference) As MySqlDataReader
        Dim sCodigo As String = String.Format("select * from {0}product P left join {1}product_lang L on P.id_product=L.id_product  where L.id_lang='{2}' and L.id_shop='{3}' and P.id_product='", PrefijoTablasBBDD, PrefijoTablasBBDD, Id_lang_Principal, id_shop) & MySqlHelper.EscapeString(productReference.ToString.Trim) & "' "
        Return geteShopdata(sCodigo, 0)
    End Function

    ''' <summary>
    ''' Same query as getProductDetails, returned as an adapter rather than an open reader.
    ''' </summary>
    Public Function getProductDetailsA(productReference) As MySqlDataAdapter
        Dim sCodigo As String = String.Format("select * from {0}product P left join {1}product_lang L on P.id_product=L.id_product  where L.id_lang='{2}' and L.id_shop='{3}' and P.id_product='", PrefijoTablasBBDD, PrefijoTablasBBDD, Id_lang_Principal, id_shop) & MySqlHelper.EscapeString(productReference.ToString.Trim) & "' "
        Return getDataAdapter(sCodigo, 0)
    End Function

    ''' <summary>
    ''' Matches the value as either an id_product or a trimmed reference and returns pack_stock_type
    ''' through Val, so a missing product gives 0.
    ''' </summary>
    Public Function isProductPack(productReference) As Integer
        Return Val(geteShopSingleValue(String.Format("select pack_stock_type from {0}product  where id_product='", PrefijoTablasBBDD) & MySqlHelper.EscapeString(productReference & "") & "' or trim(reference)='" & MySqlHelper.EscapeString(productReference & "") & "' "))
    End Function

    ''' <summary>
    ''' Lists products with a non-blank reference outside the discontinued category, with shop price
    ''' and pvpr defaulting to 0.
    ''' </summary>
    Public Function getArticulosWeb() As MySqlDataAdapter
        Dim Adaptador As MySqlDataAdapter
        Adaptador = getDataAdapter("select t1.id_product as IdArticulo,trim(t1.reference) as codigo,coalesce(t2.price,0) as price,coalesce(t1.pvpr,0) as pvpr from " & PrefijoTablasBBDD & "product t1 left join " & PrefijoTablasBBDD & "product_shop t2 on t2.id_shop=" & id_shop & " and t1.id_product=t2.id_product where trim(t1.reference)<>'' and not t1.id_category_default=" & CategoriaDescatalogadosDefault & " order by t1.reference", 0)
        Return Adaptador
    End Function


    Public Function getOfertasArticulos() As MySqlDataAdapter
        ' The id_customer and group filter is added only when the first three characters of
        ' VersionBBDD compare as text at or above "1.5".
        Return getDataAdapter("select *,0 as existe from " & PrefijoTablasBBDD & "specific_price " & IIf(Left(Trim(VersionBBDD), 3) >= "1.5", " where id_customer=0 and not (id_group between 2000000 and 2999999) ", "") & "", 0)
    End Function

    Public Function getOfertasArticulos2() As MySqlDataAdapter
        ' Invalid `from` dates become 2020-01-01 and invalid `to` dates become 2099-01-01
        ' 23:59:59, so every offer read afterwards has a usable range.
        execeShop("update " & PrefijoTablasBBDD & "specific_price set `from`='2020-01-01' where not date(`from`)", 8)
        execeShop("update " & PrefijoTablasBBDD & "specific_price set `to`='2099-01-01 23:59:59' where  not date(`to`)", 8)
        Return getDataAdapter("select *,0 as existe from " & PrefijoTablasBBDD & "specific_price where  id_customer=0 and not (id_group between 2000000 and 2999999) and  id_product in (select id_product from " & PrefijoTablasBBDD & "product where not id_category_default=" & CategoriaDescatalogadosDefault & ")", 0)
    End Function

    Public Function getIdTax() As MySqlDataAdapter
        Return getDataAdapter("SELECT id_tax,codigoew FROM " & PrefijoTablasBBDD & "tax ", 0)
    End Function

    Public Function getMarcas() As MySqlDataAdapter
        ' The repair UPDATE runs only when the probe for an invalid fechaimagen returns a
        ' non-empty value. Rows are then read with date_upd returned as an empty string.
        If geteShopSingleValue("select * from " & PrefijoTablasBBDD & "manufacturer where not date(fechaimagen)  ") <> "" Then
            execeShop("update " & PrefijoTablasBBDD & "manufacturer set fechaimagen='20190101' where not date(fechaimagen)  ", 8)
        End If
        Return getDataAdapter("select coalesce(t1.fechaimagen,now()) as fechaimagen,t1.id_manufacturer,t1.codigoew,t1.name,'' as date_upd,active from " & PrefijoTablasBBDD & "manufacturer t1", 0)
    End Function

    ''' <summary>
    ''' Looks up the brand by trimmed codigoew and either updates its name or inserts it. An
    ''' internet value of 1 sets active to 0, and any other value sets it to 1. Both paths stamp
    ''' date_upd with FechaActualizacion.
    ''' </summary>
    Public Sub updateMarca(nombre, marca, internet)
        Dim Reader As MySqlDataReader
        Dim IdTarget As Integer = 1
        Dim sSql As String = ""
        Dim sNombre As String = MySqlHelper.EscapeString(nombre & "")
        Dim sMarca As String = MySqlHelper.EscapeString(marca & "")
        Reader = geteShopdata("select id_manufacturer from " & PrefijoTablasBBDD & "manufacturer where trim(codigoew)='" & sMarca & "'", 0)
        If Reader.Read Then
            Reader.Close()
            execeShop("update " & PrefijoTablasBBDD & "manufacturer set name=concat('" & sNombre & "'),date_upd='" & FechaActualizacion & "',active=" & IIf(internet = 1, 0, 1) & " where trim(codigoew)='" & sMarca & "'", 8)
        Else
            Reader.Close()
            ' An aggregate without GROUP BY always yields one row, and the coalesce turns an empty
            ' table into 0. The new id is that value plus 1: 41 gives 42, and an empty table gives
            ' 1. The string from CStr is converted to a number by the addition.
            Reader = geteShopdata("select coalesce(max(id_manufacturer),0) as ultimoid from " & PrefijoTablasBBDD & "manufacturer", 0)
            If Reader.Read Then
                IdTarget = CStr(Reader("ultimoid").ToString) + 1
            Else
                IdTarget = 2
            End If
            Reader.Close()

            sSql = "insert into " & PrefijoTablasBBDD & "manufacturer (id_manufacturer,name,date_add,date_upd,codigoew,active) values (" & IdTarget & ",'" & sNombre & "','" & FechaActualizacion & "','" & FechaActualizacion & "','" & sMarca & "'," & IIf(internet = 1, 0, 1) & ")"
            execeShop(sSql, 8)
            Reader.Close()
            ' The translation row carries only the id and the main language, so the name lives
            ' only in the manufacturer table.
            sSql = "insert into " & PrefijoTablasBBDD & "manufacturer_lang (id_manufacturer,id_lang) values (" & IdTarget & "," & Id_lang_Principal & ")"
            execeShop(sSql, 8)
        End If
    End Sub

    ''' <summary>
    ''' Any row of DtMarcas whose date_upd is not FechaActualizacion is deleted, or deactivated when
    ''' NoBorrarMarcas is not "False". The shop-link and translation tables are then brought into
    ''' line.
    ''' </summary>
    Public Sub cleanupMarcas(DtMarcas)
        Dim I As Integer
        For I = 0 To DtMarcas.Rows.Count - 1
            If Not DtMarcas.Rows(I)("date_upd") = FechaActualizacion Then
                If RecuperarValoresConfiguracion("NoBorrarMarcas", False).ToString = "False" Then
                    execeShop("delete from " & PrefijoTablasBBDD & "manufacturer where id_manufacturer=" & DtMarcas.Rows(I)("id_manufacturer"), 8)
                Else
                    execeShop("update " & PrefijoTablasBBDD & "manufacturer set active=0 where id_manufacturer=" & DtMarcas.Rows(I)("id_manufacturer"), 8)
                End If
            End If
        Next
        ' Runs after the loop so translation rows of manufacturers deleted above are removed as
        ' well.
        execeShop("delete from " & PrefijoTablasBBDD & "manufacturer_lang where id_manufacturer not in (select id_manufacturer from " & PrefijoTablasBBDD & "manufacturer)", 8)
        If Not Left(Trim(VersionBBDD), 3) < "1.5" Then
            myLog("Cargamos tabla de marcas por tienda", True, True)
            ' Links every manufacturer that has no manufacturer_shop row for id_shop, then drops
            ' links whose manufacturer no longer exists.
            execeShop("insert into " & PrefijoTablasBBDD & "manufacturer_shop (id_manufacturer,id_shop) select id_manufacturer," & id_shop & " as id_shop from " & PrefijoTablasBBDD & "manufacturer where id_manufacturer not in (select id_manufacturer from " & PrefijoTablasBBDD & "manufacturer_shop where id_shop=" & id_shop & ")", 8)
            execeShop("delete from " & PrefijoTablasBBDD & "manufacturer_shop where id_manufacturer not in (select id_manufacturer from " & PrefijoTablasBBDD & "manufacturer)", 8)
        End If
    End Sub

    Public Sub cleanupImatges()
        ' Image rows are removed first, because the image_lang delete that follows decides orphans
        ' by looking in the image table.
        execeShop("delete from " & PrefijoTablasBBDD & "image where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "image_lang where id_image not in (select id_image from " & PrefijoTablasBBDD & "image)", 8)

    End Sub

    ''' <summary>
    ''' The translation and shop rows are deleted before the image rows, because their subqueries
    ''' find the product's images through the image table.
    ''' </summary>
    Public Sub cleanupImatge(IdArticulo)
        execeShop("delete from " & PrefijoTablasBBDD & "image_lang where id_image in (select id_image from " & PrefijoTablasBBDD & "image where id_product=" & IdArticulo & ")", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "image_shop where id_image in (select id_image from " & PrefijoTablasBBDD & "image where id_product=" & IdArticulo & ")", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "image where id_product=" & IdArticulo, 8)

    End Sub

    Public Function getTablaImagenesMysql() As MySqlDataAdapter
        ' Invalid fecha values are reset to 20010101 before reading. The exact SELECT is logged
        ' and then run with position defaulting to 0 and the legend in the main language.
        If geteShopSingleValue("select id_image from " & PrefijoTablasBBDD & "image   where not date(fecha)") <> "" Then
            execeShop("update " & PrefijoTablasBBDD & "image set fecha='20010101' where not date(fecha)", 8)
        End If
        myLog("select t1.id_image,id_product,coalesce(t1.position,0) as position,t1.cover,coalesce(t1.fecha,now()) as fecha,t2.legend,0 as existe from " & PrefijoTablasBBDD & "image t1 left join " & PrefijoTablasBBDD & "image_lang t2 on t1.id_image=t2.id_image and t2.id_lang=" & Id_lang_Principal, True, True)
        Return New MySqlDataAdapter("select t1.id_image,id_product,coalesce(t1.position,0) as position,t1.cover,coalesce(t1.fecha,now()) as fecha,t2.legend,0 as existe from " & PrefijoTablasBBDD & "image t1 left join " & PrefijoTablasBBDD & "image_lang t2 on t1.id_image=t2.id_image and t2.id_lang=" & Id_lang_Principal & "", geteShopConexioLliure(0))
    End Function

    ''' <summary>
    ''' The text from leerTextoIdiomas is pasted directly into the IN list, so it must be a
    ''' comma-separated list of language ids.
    ''' </summary>
    Public Function getTablaIdiomasImagenesMysql() As MySqlDataAdapter
        Dim Idiomas
        Idiomas = leerTextoIdiomas()
        Return New MySqlDataAdapter("select t1.id_image,t1.id_lang,t1.legend,t2.id_product,0 as existe from " & PrefijoTablasBBDD & "image_lang t1 left join " & PrefijoTablasBBDD & "image t2 on t1.id_image=t2.id_image where t1.id_lang in (" & Idiomas & ")", geteShopConexioLliure(0))
    End Function
    ''' <summary>
    ''' The table is made case-insensitive, each word is rewritten through ToString, and
    ''' AcceptChanges is called so those rewrites do not count as pending changes.
    ''' </summary>
    Public Function getPalabras() As System.Data.DataTable
        Dim res As New System.Data.DataTable
        res.CaseSensitive = False
        Dim Adaptador As MySqlDataAdapter
        Dim I As Integer
        Adaptador = New MySqlDataAdapter("Select t1.id_word, t1.id_lang, t1.word,'' as date_upd from " & PrefijoTablasBBDD & "search_word t1", geteShopConexioLliure(0))
        Adaptador.Fill(res)
        For I = 0 To res.Rows.Count - 1
            res.Rows(I).Item("word") = res.Rows(I).Item("word").ToString
        Next
        res.AcceptChanges()
        Return res
    End Function
    ''' <summary>
    ''' Grouping by product and word leaves one row per pair, with weight and id_lang taken from one
    ''' of the grouped rows.
    ''' </summary>
    Public Function getPalabrasAsignadas() As MySqlDataAdapter
        Return New MySqlDataAdapter("select t1.id_product,t1.id_word,t1.weight,t2.id_lang,'' as date_upd from " & PrefijoTablasBBDD & "search_index t1 left join " & PrefijoTablasBBDD & "search_word t2 on t1.id_word=t2.id_word group by t1.id_product,t1.id_word", geteShopConexioLliure(0))
    End Function

End Class
