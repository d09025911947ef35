Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports MetroFramework

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD



    ''' <summary>
    ''' Writes a product's texts for the principal language into product_lang, updating the row when
    ''' one exists and inserting it otherwise. Each text goes into concat('...') with every
    ''' apostrophe turned into ',char(39),' and every backslash into ',char(92),'. For example,
    ''' O'Neil becomes concat('O',char(39),'Neil'), so the quote is rebuilt by MySQL rather than
    ''' typed inside the literal.
    ''' </summary>
    Sub idiomaPrincipalArticulos(IdArticulo, Nombre, Observacion, Meta_Titulo, Meta_Keywords, Meta_Descripcion, UrlAmigable, TextoDisponible, TextoNoDisponible)


        ' A non-empty result means a row already exists for this product and principal language,
        ' so the update branch runs. An empty result leads to the insert.
        If Me.geteShopSingleValue("select id_product from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_lang where id_product=" & IdArticulo & " and id_lang=" & Module_CommonFunctions.Id_lang_Principal & "") <> "" Then ' ACTUALIZO
            Try

                ' The "+" and "|" rewrites in Meta_Keywords run before the quote and backslash
                ' replacement. That later step therefore leaves the inserted ",Char(43)," and
                ' ",Char(124)," text as it is.
                Meta_Keywords = Replace(Meta_Keywords, "+", ",Char(43),")
                Meta_Keywords = Replace(Meta_Keywords, "|", ",Char(124),")

                ' Apostrophes in Nombre become an acute accent, so the stored name never holds a
                ' char(39) split.
                Nombre = Replace(Nombre, "'", "´")

                ' Both settings are compared as the text "True". With DesactivarSEO on,
                ' meta_title, meta_keywords and meta_description are left untouched. With
                ' NoActObserv on, description is also left out.
                If Module_CommonFunctions.RecuperarValoresConfiguracion("DesactivarSEO", False).ToString <> "True" Then
                    ' The update trims TextoDisponible and TextoNoDisponible. The insert branch
                    ' writes them untrimmed.
                    Me.execeShop("update " & Module_CommonFunctions.PrefijoTablasBBDD & "product_lang set name=concat('" & Replace(Replace(Nombre, "'", "',char(39),'"), "\", "',char(92),'") & "')" & IIf(Module_CommonFunctions.RecuperarValoresConfiguracion("NoActObserv", False).ToString = "True", "", ",description=concat('" & Replace(Replace(Observacion, "'", "',char(39),'"), "\", "',char(92),'") & "')") & ",meta_title=concat('" & Replace(Replace(Meta_Titulo, "'", "',char(39),'"), "\", "',char(92),'") & "'),meta_keywords=concat('" & Replace(Replace(Meta_Keywords, "'", "',char(39),'"), "\", "',char(92),'") & "'),meta_description=concat('" & Replace(Replace(Meta_Descripcion, "'", "',char(39),'"), "\", "',char(92),'") & "'),link_rewrite=concat('" & Replace(Replace(UrlAmigable, "'", "',char(39),'"), "\", "',char(92),'") & "'),available_now=concat('" & Replace(Replace(Trim(TextoDisponible), "'", "',Char(39),'"), "\", "',char(92),'") & "'),available_later=concat('" & Replace(Replace(Trim(TextoNoDisponible), "'", "',Char(39),'"), "\", "',char(92),'") & "') where id_product=" & IdArticulo & " and id_lang=" & Module_CommonFunctions.Id_lang_Principal & "", 8)
                Else
                    ' This branch matches the line above but leaves out the three meta columns.
                    Me.execeShop("update " & Module_CommonFunctions.PrefijoTablasBBDD & "product_lang set name=concat('" & Replace(Replace(Nombre, "'", "',char(39),'"), "\", "',char(92),'") & "')" & IIf(Module_CommonFunctions.RecuperarValoresConfiguracion("NoActObserv", False).ToString = "True", "", ",description=concat('" & Replace(Replace(Observacion, "'", "',char(39),'"), "\", "',char(92),'") & "')") & ",link_rewrite=concat('" & Replace(Replace(UrlAmigable, "'", "',char(39),'"), "\", "',char(92),'") & "'),available_now=concat('" & Replace(Replace(Trim(TextoDisponible), "'", "',Char(39),'"), "\", "',char(92),'") & "'),available_later=concat('" & Replace(Replace(Trim(TextoNoDisponible), "'", "',Char(39),'"), "\", "',char(92),'") & "') where id_product=" & IdArticulo & " and id_lang=" & Module_CommonFunctions.Id_lang_Principal & "", 8)
                End If


            Catch ex As Exception

            End Try
        Else ' INSERTO
            ' The insert always writes description and all meta fields, whatever DesactivarSEO or
            ' NoActObserv say. Any exception in either branch is swallowed, so the caller gets no
            ' sign of failure.
            Try

                Meta_Keywords = Replace(Meta_Keywords, "+", ",Char(43),")
                Meta_Keywords = Replace(Meta_Keywords, "|", ",Char(124),")

                Nombre = Replace(Nombre, "'", "´")

                Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "product_lang (id_product,description,id_lang,name,meta_title,meta_keywords,meta_description,available_now,available_later,link_rewrite) values (" & IdArticulo & ",concat('" & Replace(Replace(Observacion, "'", "',char(39),'"), "\", "',char(92),'") & "')," & Module_CommonFunctions.Id_lang_Principal & ",concat('" & Replace(Replace(Nombre, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(Meta_Titulo, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(Meta_Keywords, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(Meta_Descripcion, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(TextoDisponible, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(TextoNoDisponible, "'", "',char(39),'"), "\", "',char(92),'") & "')," & "concat('" & Replace(Replace(UrlAmigable, "'", "',char(39),'"), "\", "',char(92),'") & "'))", 8)

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Links the product to the category only when that exact pair is not already present. A
    ''' repeated call is therefore a no-op, and new links always get position 0.
    ''' </summary>
    Sub updateProductCategory(IdCategoria, IdArticulo)
        ' IdArticulo is quoted here and in the insert below, unlike the other methods, which write
        ' it unquoted.
        If Me.geteShopSingleValue("select * from " & Module_CommonFunctions.PrefijoTablasBBDD & "category_product where id_category=" & IdCategoria & " and id_product='" & IdArticulo & "' ") = "" Then
            Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "category_product (id_category,id_product,position) values (" & IdCategoria & ",'" & IdArticulo & "',0)", 8)
        End If
    End Sub

    ''' <summary>
    ''' Returns an open reader over every image row of the product.
    ''' </summary>
    Function getImages(idArticulo) As MySql.Data.MySqlClient.MySqlDataReader
        getImages = Me.geteShopdata("select * from " & Module_CommonFunctions.PrefijoTablasBBDD & "image where id_product=" & idArticulo, 0)
    End Function

    ''' <summary>
    ''' Adds one image to the image, image_shop and image_lang tables and returns its new id_image.
    ''' </summary>
    Function insertImage(NombreImagen, cover, IdArticulo, position, FechaParaSQL) As Integer

        Dim id_image As Integer

        ' The new id is the current maximum plus one, and an empty table gives 1. For example, a
        ' maximum of 41 yields 42.
        id_image = CInt(Val(Me.geteShopSingleValue("select coalesce(max(id_image),0)+1 as id_image from " & Module_CommonFunctions.PrefijoTablasBBDD & "image")))

        ' When cover is not 1, the cover column is left out and the table's default applies.
        If cover <> 1 Then
            Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image (id_image,id_product,position,fecha) values (" & id_image & "," & IdArticulo & "," & position & ",'" & FechaParaSQL & "') ", 8)
        Else
            Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image (id_image,id_product,position,cover,fecha) values (" & id_image & "," & IdArticulo & "," & position & "," & cover & ",'" & FechaParaSQL & "') ", 8)
        End If

        Try
            If Left(Trim(Module_CommonFunctions.VersionBBDD), 7) >= "1.6.1.0" Then
                If cover <> 1 Then
                    Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image_shop (id_product,id_image,id_shop) values (" & IdArticulo & "," & id_image & "," & Module_CommonFunctions.id_shop & ") ", 8)
                Else
                    Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image_shop (id_product,id_image,id_shop,cover) values (" & IdArticulo & "," & id_image & "," & Module_CommonFunctions.id_shop & "," & cover & ") ", 8)
                End If
            Else
                ' The older layout has no id_product and always writes the cover value.
                Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image_shop (id_image,id_shop,cover) values (" & id_image & "," & Module_CommonFunctions.id_shop & "," & cover & ") ", 8)
            End If
        Catch ex As Exception
            ' A failed image_shop insert is only logged. The image_lang row below is still
            ' written.
            myLog(Now & " WAR " & ex.ToString, True, True)
        End Try

        ' The legend is stored in the principal language only, using the same concat quoting as
        ' above.
        Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "image_lang (id_image,id_lang,legend) values (" & id_image & "," & Module_CommonFunctions.Id_lang_Principal & ",concat('" & Replace(Replace(NombreImagen, "'", "',char(39),'"), "\", "',char(92),'") & "'))", 8)

        ' The caller gets the computed id even if the image_shop insert failed.
        Return id_image

    End Function

    ''' <summary>
    ''' Rebuilds the product's product_shop rows from its product row, stamped with the current
    ''' id_shop.
    ''' </summary>
    Sub redoProductShop(IdArticulo)
        ' The delete runs first, so the insert cannot duplicate a row.
        Me.execeShop("delete from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_shop where id_product=" & IdArticulo, 8)

        ' Rows come back only when the product's id_shop_default equals the current id_shop.
        ' Otherwise the product is left with no product_shop row. `condition` is backquoted
        ' because CONDITION is a MySQL reserved word.
        Me.execeShop("insert into " & Module_CommonFunctions.PrefijoTablasBBDD & "product_shop (id_product,id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd) select id_product," & Module_CommonFunctions.id_shop & " as id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd from " & Module_CommonFunctions.PrefijoTablasBBDD & "product where id_shop_default='" & Module_CommonFunctions.id_shop & "' and id_product=" & IdArticulo, 8)
    End Sub

    ''' <summary>
    ''' Returns an adapter listing stock per product, sorted by reference. Products whose default
    ''' category is CategoriaDescatalogadosDefault are skipped. CantidadEW and activo come back as 0
    ''' in every row.
    ''' </summary>
    Function getSubirStock() As MySql.Data.MySqlClient.MySqlDataAdapter

        ' The version check is a text comparison of the first three characters against "1.5".
        If Left(Trim(Module_CommonFunctions.VersionBBDD), 3) >= "1.5" Then
            ' Quantity comes from stock_available for this shop's product-level row,
            ' id_product_attribute=0. A product with no such row gets 0. max() collapses each
            ' id_product and reference group to one row.
            getSubirStock = getDataAdapter("select t1.id_product ,t1.reference,max(coalesce(t2.quantity,0)) as quantity,0 as CantidadEW,max(available_for_order) as available_for_order ,max(active) as active,0 as activo from " & Module_CommonFunctions.PrefijoTablasBBDD & "product t1 left join " & Module_CommonFunctions.PrefijoTablasBBDD & "stock_available t2 on t2.id_shop=" & Module_CommonFunctions.id_shop & " and t1.id_product=t2.id_product and t2.id_product_attribute=0 where not t1.id_category_default=" & Module_CommonFunctions.CategoriaDescatalogadosDefault & " group by t1.reference, t1.id_product  order by t1.reference", 0)
        Else
            ' Here quantity is read straight from the product table.
            getSubirStock = getDataAdapter("select t1.id_product,t1.reference,t1.quantity,0 as CantidadEW,available_for_order,active,0 as activo from " & Module_CommonFunctions.PrefijoTablasBBDD & "product t1 where not t1.id_category_default=" & Module_CommonFunctions.CategoriaDescatalogadosDefault & " group by t1.reference order by t1.reference", 0)
        End If

    End Function

    ''' <summary>
    ''' Same as getSubirStock, but per product combination. Only combinations with at least one
    ''' attribute in attribute group 1 or 2 are listed. Each row carries the parent product's
    ''' reference as ReferenceArticulo.
    ''' </summary>
    Function getSubirStockTallasColores() As MySql.Data.MySqlClient.MySqlDataAdapter

        If Left(Trim(Module_CommonFunctions.VersionBBDD), 3) >= "1.5" Then
            ' Quantities from stock_available for this shop are summed per combination, and a
            ' missing stock row counts as 0.
            getSubirStockTallasColores = getDataAdapter("select t1.id_product_attribute  ,t2.reference as ReferenceArticulo,t1.reference,sum(coalesce(t3.quantity,0)) as quantity,0 as CantidadEW,0 as activo from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_attribute t1 inner join " & Module_CommonFunctions.PrefijoTablasBBDD & "product t2 on t1.id_product=t2.id_product left join " & Module_CommonFunctions.PrefijoTablasBBDD & "stock_available t3 on t3.id_shop=" & Module_CommonFunctions.id_shop & " and t1.id_product=t3.id_product and t1.id_product_attribute=t3.id_product_attribute where not t2.id_category_default=" & Module_CommonFunctions.CategoriaDescatalogadosDefault & " and t1.id_product_attribute in (select t10.id_product_attribute from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_attribute_combination t10 left join " & Module_CommonFunctions.PrefijoTablasBBDD & "attribute t11" & " on t10.id_attribute=t11.id_attribute where t11.id_attribute_group=1 or t11.id_attribute_group=2) group by t2.reference,t1.reference,t1.id_product_attribute order by t2.reference", 0)
        Else
            getSubirStockTallasColores = getDataAdapter("select t1.id_product_attribute,t2.reference as ReferenceArticulo,t1.reference,t1.quantity,0 as CantidadEW,0 as activo from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_attribute t1 inner join " & Module_CommonFunctions.PrefijoTablasBBDD & "product t2 on t1.id_product=t2.id_product where not t2.id_category_default=" & Module_CommonFunctions.CategoriaDescatalogadosDefault & " and t1.id_product_attribute in (select t10.id_product_attribute from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_attribute_combination t10 left join " & Module_CommonFunctions.PrefijoTablasBBDD & "attribute t11 on t10.id_attribute=t11.id_attribute where t11.id_attribute_group=1 or t11.id_attribute_group=2) group by t2.reference,t1.reference order by t2.reference", 0)
        End If

    End Function

    ''' <summary>
    ''' Sums ordered units per product reference. It counts only order lines whose order has
    ''' CampoTablaPedidos null or empty, and skips lines with an empty reference.
    ''' </summary>
    Function getOrderDetails() As MySql.Data.MySqlClient.MySqlDataReader
        ' Because of the left join, a line with no matching order also counts, since the coalesce
        ' turns the missing field into ''.
        getOrderDetails = geteShopdata("select t1.product_reference,sum(t1.product_quantity) as unidadespedidosventa from " & Module_CommonFunctions.PrefijoTablasBBDD & "order_detail t1 left join " & Module_CommonFunctions.PrefijoTablasBBDD & "orders t2 on t1.id_order=t2.id_order where coalesce(t2." & Module_CommonFunctions.CampoTablaPedidos & ",'')='' and not coalesce(t1.product_reference,'')='' group by t1.product_reference", 0)
    End Function

    ''' <summary>
    ''' Sets the product table's quantity column directly. stock_available is not changed here.
    ''' </summary>
    Sub updateProductQty(id_product, CantidadEW)
        execeShop("update " & Module_CommonFunctions.PrefijoTablasBBDD & "product set quantity=" & CantidadEW & " where id_product=" & id_product, 8)
    End Sub

End Class
