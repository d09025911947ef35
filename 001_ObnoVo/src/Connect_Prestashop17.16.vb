Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Writes one article into the shop's product table and returns that product's id, either by
    ''' updating the existing row or by inserting a new one. It first looks for the row by
    ''' reference. If found, it issues one of two UPDATE statements, which differ only in whether
    ''' minimal_quantity is written. Otherwise it takes the next free id and INSERTs. Both paths
    ''' read class state: the PrefijoTablasBBDD table prefix, VersionBBDD for the tax column name,
    ''' the TieneAnchoArticulo/TieneAltoArticulo/TieneFondoArticulo flags for the optional
    ''' dimensions, and FechaActualizacion for date_upd.
    ''' </summary>
    Public Function insertProduct(CodigoArticulo, codigo, PVP, PVPR, cost_ult, IdCategoria, IdMarca, Id_Tax, _
                                  FechaAltaProducto, Opc_Fuera_Stock, Stock, CodigoBarras, CodigoBarrasBusqueda, Peso, AnchoArticulo, AltoArticulo, FondoArticulo, _
                                  Unicaja, No_Boton_Venta, TextoVideosYouTube, PuntosProducto, PverdeImporte, Show_Price, Additional_Shipping_Cost) As Integer


        ' Val yields 0 for empty or non-numeric text as well as for zero, so all of these fall
        ' back to the selling price; e.g. PVPR "" with PVP 12.5 stores pvpr 12.5.
        If Val(PVPR) <= 0 Then
            PVPR = PVP
        End If


        ' The lookup compares upper-cased references and trims CodigoArticulo, but both the update
        ' and the insert store codigo as the reference. A later call therefore only finds the row
        ' if its CodigoArticulo matches the stored codigo regardless of case.
        Dim Id_product As String = geteShopSingleValue("select id_product from " & PrefijoTablasBBDD & "product where upper(reference)=upper('" & MySqlHelper.EscapeString(Convert.ToString(CodigoArticulo).Trim) & "')")
        ' Only the insert path fills SQLString; the update paths pass their SQL straight to
        ' execeShop.
        Dim SQLString As String = ""

        ' The code treats an empty lookup result as "no such product". Both update variants force
        ' active=1, indexed=1 and visibility='both' and write date_add only when the FechaEurowin
        ' setting is "True". Numbers go through Str, which always uses a dot as the decimal
        ' separator, so 12.5 is written as " 12.5" whatever the regional settings. This branch
        ' leaves minimal_quantity untouched.
        If Id_product <> "" Then 'Existe el producto en la tabla de productos
            'De momento al existir el producto - envio actualizacion, estos campos no los recuperaremos, en el futuro pensar otras manera
            If RecuperarValoresConfiguracion("NoUpdtMinQty", False) = "True" Then
                'This field does not want to update it.
                execeShop("update " & PrefijoTablasBBDD & "product set " &
                              "price=" & Str(PVP) & "," &
                              "pvpr=" & Str(PVPR) & "," &
                              "wholesale_price=" & cost_ult & "," &
                              "reference='" & MySqlHelper.EscapeString(Convert.ToString(codigo)) & "'," &
                              "id_category_default=" & IdCategoria & "," &
                              "id_manufacturer=" & IdMarca & IIf((RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True"), ",date_add='" & FechaAltaProducto & "'", "") & "," &
                              "date_upd='" & FechaActualizacion & "'," &
                              "active=1," &
                              "indexed=1," &
                              "visibility='both'," &
                              "out_of_stock=" & Opc_Fuera_Stock & "," &
                              "quantity=" & Str(Stock) & "," &
                              "ean13='" & MySqlHelper.EscapeString(Convert.ToString(CodigoBarras)) & "'," &
                              "supplier_reference='" & MySqlHelper.EscapeString(Convert.ToString(CodigoBarrasBusqueda)) & "'" & "," &
                             "weight=" & Str(Peso) &
                              IIf((TieneAnchoArticulo), ",width=" & Str(AnchoArticulo), "") &
                              IIf((TieneAltoArticulo), ",height=" & Str(AltoArticulo), "") &
                              IIf((TieneFondoArticulo), ",depth=" & Str(FondoArticulo), "") & "," &
                              IIf((Strings.Left(Trim(VersionBBDD), 3) = "1.3"), "id_tax", "id_tax_rules_group") & "=" & Id_Tax & ",available_for_order=" & IIf(No_Boton_Venta = 1, 0, 1) & "," &
                              "youtube_videos='" & MySqlHelper.EscapeString(Convert.ToString(TextoVideosYouTube)) & "'," &
                              "puntos=" & Str(PuntosProducto) & "," &
                              "ecotax=" & Str(PverdeImporte) & "," &
                              "show_price=" & Show_Price & "," &
                              "additional_shipping_cost=" & Str(Additional_Shipping_Cost) &
                              " where id_product=" & Id_product, 8)
            Else

                ' Same statement as above plus minimal_quantity=Unicaja. The tax column is id_tax
                ' when VersionBBDD starts with "1.3" and id_tax_rules_group otherwise.
                ' available_for_order is 0 only when No_Boton_Venta equals 1.
                execeShop("update " & PrefijoTablasBBDD & "product set " &
                               "price=" & Str(PVP) & "," &
                               "pvpr=" & Str(PVPR) & "," &
                               "wholesale_price=" & cost_ult & "," &
                               "reference='" & MySqlHelper.EscapeString(Convert.ToString(codigo)) & "'," &
                               "id_category_default=" & IdCategoria & "," &
                               "id_manufacturer=" & IdMarca & IIf((RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True"), ",date_add='" & FechaAltaProducto & "'", "") & "," &
                               "date_upd='" & FechaActualizacion & "'," &
                               "active=1," &
                               "indexed=1," &
                               "visibility='both'," &
                               "out_of_stock=" & Opc_Fuera_Stock & "," &
                               "quantity=" & Str(Stock) & "," &
                               "ean13='" & MySqlHelper.EscapeString(Convert.ToString(CodigoBarras)) & "'," &
                               "supplier_reference='" & MySqlHelper.EscapeString(Convert.ToString(CodigoBarrasBusqueda)) & "'" & "," &
                              "weight=" & Str(Peso) &
                               IIf((TieneAnchoArticulo), ",width=" & Str(AnchoArticulo), "") &
                               IIf((TieneAltoArticulo), ",height=" & Str(AltoArticulo), "") &
                               IIf((TieneFondoArticulo), ",depth=" & Str(FondoArticulo), "") & "," &
                               IIf((Strings.Left(Trim(VersionBBDD), 3) = "1.3"), "id_tax", "id_tax_rules_group") & "=" & Id_Tax & ",minimal_quantity=" & Str(Unicaja) & ",available_for_order=" & IIf(No_Boton_Venta = 1, 0, 1) & "," &
                               "youtube_videos='" & MySqlHelper.EscapeString(Convert.ToString(TextoVideosYouTube)) & "'," &
                               "puntos=" & Str(PuntosProducto) & "," &
                               "ecotax=" & Str(PverdeImporte) & "," &
                               "show_price=" & Show_Price & "," &
                               "additional_shipping_cost=" & Str(Additional_Shipping_Cost) &
                               " where id_product=" & Id_product, 8)
            End If

        Else
            'No existe el producto base, lo generamos.

            Id_product = geteShopSingleValue("select coalesce(max(id_product),0)+1 as ultimoid from " & PrefijoTablasBBDD & "product")

            ' The column list and the values list are built in parallel. Each optional column
            ' (width, height, depth, minimal_quantity) has a matching IIf on the same condition in
            ' the values part, so adding or reordering a column requires the same change on both
            ' sides. On insert, date_add is always FechaAltaProducto, and minimal_quantity is left
            ' out for 1.3 databases. The id comes from max+1, with coalesce giving 1 for an empty
            ' table, e.g. a maximum of 41 yields 42.
            SQLString = "insert into " & PrefijoTablasBBDD & "product (reference,id_product,id_category_default,id_manufacturer," &
                       IIf((Strings.Left(Trim(VersionBBDD), 3) = "1.3"), "id_tax", "id_tax_rules_group") & ",date_add,date_upd,active,indexed,visibility,price,pvpr,out_of_stock,quantity," &
                       "ean13,supplier_reference,weight" &
                       IIf((TieneAnchoArticulo), ",width", "") &
                       IIf((TieneAltoArticulo), ",height", "") &
                       IIf((TieneFondoArticulo), ",depth", "") &
                       IIf((Strings.Left(Trim(VersionBBDD), 3) = "1.3"), "", ",minimal_quantity") &
                       ",available_for_order,wholesale_price,youtube_videos,puntos,ecotax,show_price,additional_shipping_cost" &
                       ") values " &
                       "('" & MySqlHelper.EscapeString(Convert.ToString(codigo)) & "'," & Id_product & "," & IdCategoria & "," & IdMarca & "," & Id_Tax & ",'" & FechaAltaProducto & "','" & FechaActualizacion & "',1,1,'both'," & Str(PVP) & "," & Str(PVPR) & "," & Opc_Fuera_Stock & "," & Str(Stock) & ",'" &
                       MySqlHelper.EscapeString(Convert.ToString(CodigoBarras)) & "','" & MySqlHelper.EscapeString(Convert.ToString(CodigoBarrasBusqueda)) & "'," & Str(Peso) &
                       IIf((TieneAnchoArticulo), "," & Str(AnchoArticulo), "") &
                       IIf((TieneAltoArticulo), "," & Str(AltoArticulo), "") &
                       IIf((TieneFondoArticulo), "," & Str(FondoArticulo), "") &
                       IIf((Strings.Left(Trim(VersionBBDD), 3) = "1.3"), "", "," & Str(Unicaja)) &
                        "," & IIf(No_Boton_Venta = 1, 0, 1) & "," & cost_ult & ",'" & MySqlHelper.EscapeString(Convert.ToString(TextoVideosYouTube)) & "'," & Str(PuntosProducto) & "," & Str(PverdeImporte) & "," & Show_Price & "," & Str(Additional_Shipping_Cost) & ")"

            ' The id is only computed, not reserved, so the row exists only once this statement
            ' runs.
            execeShop(SQLString, 8)
            ' The log records the id that was just computed, without checking the insert's
            ' outcome.
            myLog("Nuevo articulo insertado,  id=" & Id_product, True, True)

        End If
        ' Id_product is the found id or the newly computed one, held as text. Val turns it into a
        ' number for the Integer return, and any non-numeric text gives 0.
        Return Val(Id_product)
    End Function

End Class
