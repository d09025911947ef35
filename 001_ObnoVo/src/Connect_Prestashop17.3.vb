Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Creates or updates one product row and returns its id. A zero id is first resolved by
    ''' reference. If no id is found, a new row is inserted under the next free id. Otherwise the
    ''' existing row is overwritten. The caller receives the id through the return value.
    ''' </summary>
    Public Function updateProduct(codigo, IdArticulo, IdCategoria, IdMarca, ID_Tax, FechaAltaProducto, PVP, PVPR, Opc_Fuera_Stock, Stock, CodigoBarras, CodigoBarrasBusqueda, Peso, AnchoArticulo, AltoArticulo, FondoArticulo, Unicaja, No_Boton_Venta, cost_ult1, TextoVideosYouTube, PuntosProducto, PverdeImporte, Show_Price, Additional_Shipping_Cost, ubicacion, FechaDisponibilidad)
        ' Val turns a non-numeric or empty PVPR into 0, so PVPR falls back to PVP in that case
        ' too. For example, PVPR "" with PVP 10 stores 10 in both columns.
        If Val(PVPR) <= 0 Then PVPR = PVP
        Dim Sql As String
        'los valores de ubicacion no pueden contener comillas simples
        Dim ubicacion_sin_comillas As String = escapeMySql(ubicacion)
        ' Only values that end up inside quotes get an escaped copy. Numeric values are written
        ' through Str or as they are, without escaping.
        Dim codigo_sin_comillas As String = escapeMySql(codigo)
        Dim CodigoBarras_sin_comillas As String = escapeMySql(CodigoBarras)
        Dim CodigoBarrasBusqueda_sin_comillas As String = escapeMySql(CodigoBarrasBusqueda)
        Dim TextoVideosYouTube_sin_comillas As String = escapeMySql(TextoVideosYouTube)
        Dim FechaAltaProducto_sin_comillas As String = escapeMySql(FechaAltaProducto)
        Dim FechaDisponibilidad_sin_comillas As String = escapeMySql(FechaDisponibilidad)
        ' A zero id means the caller does not know the row yet, so the code looks it up by the
        ' reference code. A lookup that yields nothing numeric becomes 0 through Val, which sends
        ' control to the insert branch.
        If IdArticulo = 0 Then
            sql = "Select id_product from " + PrefijoTablasBBDD + "product where reference = '" & codigo_sin_comillas & "'"
            IdArticulo = Val(geteShopSingleValue(sql))

        End If
        ' This test catches both zero and negative ids, so either one leads to an insert.
        If Not IdArticulo > 0 Then
        ' The new id is the highest existing id plus one. Coalesce makes it 1 when the table is
        ' empty. If the highest id is 41, the product gets 42.
        IdArticulo = Val(geteShopSingleValue("select coalesce(max(id_product),0)+1 as ultimoid from " + PrefijoTablasBBDD + "product"))
        myLog("Inserto nuevo articulo en prestashop " & codigo & "con ID=" & IdArticulo, True, True)
            ' Str always uses a period as the decimal separator, whatever the locale, so decimals
            ' stay valid SQL. For example, 12.5 becomes " 12.5". The width, height and depth flags
            ' add both a column and its value at the same position, so the column list and value
            ' list must stay aligned. available_for_order is stored as 0 only when No_Boton_Venta
            ' is 1, and as 1 otherwise.
            sql = "insert into " & PrefijoTablasBBDD & "product (reference,id_product,id_category_default,id_manufacturer,id_tax_rules_group,date_add,date_upd,active,indexed,visibility,price,pvpr,out_of_stock,quantity,ean13,supplier_reference,weight" & IIf(TieneAnchoArticulo, ",width", "") & IIf(TieneAltoArticulo, ",height", "") & IIf(TieneFondoArticulo, ",depth", "") & ",minimal_quantity,available_for_order,wholesale_price,youtube_videos,puntos,ecotax,show_price,additional_shipping_cost,location,available_date) values " & "('" & codigo_sin_comillas & "'," & IdArticulo & "," & IdCategoria & "," & IdMarca & "," & ID_Tax & ",'" & FechaAltaProducto_sin_comillas & "','" & FechaActualizacion & "',1,1,'both'" & "," & Str(PVP) & "," & Str(PVPR) & "," & Opc_Fuera_Stock & "," & Str(Stock) & ",'" & CodigoBarras_sin_comillas & "','" & CodigoBarrasBusqueda_sin_comillas & "'," & Str(Peso) & IIf(TieneAnchoArticulo, "," & Str(AnchoArticulo), "") & IIf(TieneAltoArticulo, "," & Str(AltoArticulo), "") & IIf(TieneFondoArticulo, "," & Str(FondoArticulo), "") & "," & Str(Unicaja) & "," & IIf(No_Boton_Venta = 1, 0, 1) & "," & Str(Val(cost_ult1)) & ",'" & TextoVideosYouTube_sin_comillas & "'," & Str(PuntosProducto) & "," & Str(PverdeImporte) & "," & Show_Price & "," & Str(Additional_Shipping_Cost) & ",'" & ubicacion_sin_comillas & "','" & FechaDisponibilidad_sin_comillas & "')"
            execeShop(sql, 8)
            'insertamos en product_shop
            If Not (Left(Trim(VersionBBDD), 3) < "1.5") Then
                ' This runs only when the first three characters of VersionBBDD are not below
                ' "1.5" in string order. For example, "1.7.6" runs it and "1.4" skips it. IGNORE
                ' leaves an existing shop row untouched instead of failing.
                sql = "insert IGNORE into " + PrefijoTablasBBDD + "product_shop (id_product,id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd)"
                ' The shop row copies its values from the product row inserted just above, so this
                ' statement must run after that insert.
                sql = sql + " select id_product," & id_shop & " as id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd from " + PrefijoTablasBBDD + "product where id_product='" & IdArticulo & "' "
                execeShop(sql, 8)
            End If
        Else
            myLog("Actualizo datos del articulo en prestashop para " & IdArticulo, True, True)
            ' The flag is compared as the text "True". When it is set, minimal_quantity is left
            ' out so the shop keeps its own value. The two UPDATE strings are otherwise identical
            ' and must be changed together.
            If RecuperarValoresConfiguracion("NoUpdtMinQty", False) = "True" Then
                ' date_add is rewritten only when FechaEurowin is "True". Versions starting with
                ' "1.3" name the tax column id_tax instead of id_tax_rules_group.
                sql = " UPDATE " + PrefijoTablasBBDD + "product SET  price=" + Str(PVP) + ",pvpr=" + Str(PVPR) + ",wholesale_price=" & Str(Val(cost_ult1)) & ",reference='" & codigo_sin_comillas & "',id_category_default=" & IdCategoria & ",id_manufacturer=" & IdMarca & IIf(RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True", ",date_add='" & FechaAltaProducto_sin_comillas & "'", "") & ",date_upd='" & FechaActualizacion & "',active=1,indexed=1,visibility='both',out_of_stock=" & Opc_Fuera_Stock & ",quantity=" + Str(Stock) + ",ean13='" & CodigoBarras_sin_comillas & "',supplier_reference='" & CodigoBarrasBusqueda_sin_comillas & "',weight=" & Str(Peso) & IIf(TieneAnchoArticulo, ",width=" + Str(AnchoArticulo), "") & IIf(TieneAltoArticulo, ",height=" + Str(AltoArticulo), "") & IIf(TieneFondoArticulo, ",depth=" + Str(FondoArticulo), "") & "," & IIf(Left(Trim(VersionBBDD), 3) = "1.3", "id_tax", "id_tax_rules_group") & "=" & ID_Tax & ",available_for_order=" & IIf(No_Boton_Venta = 1, 0, 1) & ",youtube_videos='" & TextoVideosYouTube_sin_comillas & "',puntos=" & Str(PuntosProducto) & ",ecotax=" & Str(PverdeImporte) & ",show_price=" & Show_Price & ",additional_shipping_cost=" & Str(Additional_Shipping_Cost) & ",location='" & ubicacion_sin_comillas & "',available_date='" & FechaDisponibilidad_sin_comillas & "' where id_product=" & IdArticulo
            Else

            ' This variant also sets minimal_quantity from Unicaja.
            sql = " UPDATE " + PrefijoTablasBBDD + "product SET  price=" + Str(PVP) + ",pvpr=" + Str(PVPR) + ",wholesale_price=" & Str(Val(cost_ult1)) & ",reference='" & codigo_sin_comillas & "',id_category_default=" & IdCategoria & ",id_manufacturer=" & IdMarca & IIf(RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True", ",date_add='" & FechaAltaProducto_sin_comillas & "'", "") & ",date_upd='" & FechaActualizacion & "',active=1,indexed=1,visibility='both',out_of_stock=" & Opc_Fuera_Stock & ",quantity=" + Str(Stock) + ",ean13='" & CodigoBarras_sin_comillas & "',supplier_reference='" & CodigoBarrasBusqueda_sin_comillas & "',weight=" & Str(Peso) & IIf(TieneAnchoArticulo, ",width=" + Str(AnchoArticulo), "") & IIf(TieneAltoArticulo, ",height=" + Str(AltoArticulo), "") & IIf(TieneFondoArticulo, ",depth=" + Str(FondoArticulo), "") & "," & IIf(Left(Trim(VersionBBDD), 3) = "1.3", "id_tax", "id_tax_rules_group") & "=" & ID_Tax & ",minimal_quantity=" & Str(Unicaja) & ",available_for_order=" & IIf(No_Boton_Venta = 1, 0, 1) & ",youtube_videos='" & TextoVideosYouTube_sin_comillas & "',puntos=" & Str(PuntosProducto) & ",ecotax=" & Str(PverdeImporte) & ",show_price=" & Show_Price & ",additional_shipping_cost=" & Str(Additional_Shipping_Cost) & ",location='" & ubicacion_sin_comillas & "',available_date='" & FechaDisponibilidad_sin_comillas & "' where id_product=" & IdArticulo
            End If
            ' Whichever UPDATE string was built above is executed here.
            execeShop(sql, 8)


        End If

        ' The return value is the id found by reference, the one passed in, or the newly assigned
        ' one. This lets the caller store it and skip the reference lookup next time.
        Return IdArticulo
    End Function

End Class
