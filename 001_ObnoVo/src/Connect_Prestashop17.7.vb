Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Looks up the specific_price row for this product, attribute and group, and returns its id or
    ''' a newly allocated one. When a row is found, only its price is rewritten, so its reduction,
    ''' reduction type, quantity and dates stay as they were. Otherwise a full row is inserted with
    ''' the reduction and the date range.
    ''' </summary>
    Function insertProductAttributeSpecificPrice(IdProductAttibuteMontaje, ByVal IdArticulo, IdGrupoTarifa, PVP_Oferta, ByVal OfertaDesde, DTO_Oferta, TipoDescuento, Oferta_Fecha_in, Oferta_Fecha_fin) As String
        Dim SQL As String = ""

        Dim id_specific_price As String
        Try
            ' Double.IsInfinity throws on a value that cannot become a Double, and the Catch then
            ' also resets it to 0. A discount from a division by zero, which is Infinity, is
            ' stored as 0.
            If Double.IsInfinity(DTO_Oferta) = True Then DTO_Oferta = 0
        Catch ex As Exception
            DTO_Oferta = 0
        End Try
        ' A percentage discount with no offer price is stored with price -1 instead of 0. For
        ' example, PVP_Oferta "0" with type "percentage" becomes "-1", while an "amount" type
        ' keeps 0.
        If Val(PVP_Oferta) = 0 And TipoDescuento = "percentage" Then PVP_Oferta = "-1"
        myLog("FUNCTION insertProductAttributeSpecificPrice(" & IdProductAttibuteMontaje & ", " & IdArticulo, True, True)

        ' The match key is product, attribute and group only. from_quantity and the dates do not
        ' take part, so one row per group is reused for each attribute.
        id_specific_price = geteShopSingleValue("select id_specific_price from " & PrefijoTablasBBDD & "specific_price WHERE id_product='" & IdArticulo & "' and id_product_attribute='" & IdProductAttibuteMontaje & "' and id_group='" & IdGrupoTarifa & "' ")



        If id_specific_price <> "" Then
            SQL = "update " & PrefijoTablasBBDD & "specific_price set price='" & Str(PVP_Oferta) & "' where id_specific_price=" & id_specific_price & " "
            execeShop(SQL, 8)
        Else


            ' The new id is the current maximum plus one, and coalesce makes it 1 on an empty
            ' table. A maximum of 41 gives 42.
            id_specific_price = geteShopSingleValue("select coalesce(max(id_specific_price),0)+1 as newid from " & PrefijoTablasBBDD & "specific_price ")
            ' Dates become yyyymmdd, with Right("0" & …, 2) padding month 3 to "03" and leaving 12
            ' as "12". The end date gets 235959 appended, so the offer lasts through the whole
            ' final day. Str writes numbers with a period decimal separator whatever the regional
            ' settings are.
            SQL = "insert into " & PrefijoTablasBBDD & "specific_price (id_specific_price,id_product_attribute,id_product,id_shop,id_currency,id_country,id_group,price,from_quantity,reduction,reduction_type,`from`,`to`)  " & _
"VALUES(" & id_specific_price & "," & IdProductAttibuteMontaje & "," & IdArticulo & "," & id_shop & ",0,0,'" & IdGrupoTarifa & "','" & Str(PVP_Oferta) & "','" & OfertaDesde & "','" & Str(DTO_Oferta) & "','" & TipoDescuento & "','" & Year(Oferta_Fecha_in) & Right("0" & Month(Oferta_Fecha_in), 2) & Right("0" & Day(Oferta_Fecha_in), 2) & "','" & Year(Oferta_Fecha_fin) & Right("0" & Month(Oferta_Fecha_fin), 2) & Right("0" & Day(Oferta_Fecha_fin), 2) & "235959' )"
            execeShop(SQL, 8)
        End If
        Return id_specific_price
    End Function


    ''' <summary>
    ''' Manages the product-level row, which has attribute 0 and is keyed also by from_quantity, so
    ''' each quantity tier per group gets its own row. Unlike the attribute version, an existing row
    ''' has its price, reduction, type and dates all rewritten. Any exception is logged, and the id
    ''' reached so far is returned, which is "" if the lookup had not yet produced one.
    ''' </summary>
    Function insertProductSpecificPrice(ByVal PVP_Oferta, DTO_Oferta, ByVal TipoDescuento, ByVal IdArticulo, ByVal IdGrupoTarifa, ByVal OfertaDesde, ByVal Oferta_Fecha_in, Oferta_Fecha_fin) As String

        Dim SQL As String = ""
        Dim id_specific_price As String = ""
        Try
            Dim FromTo As String
            Dim ToTo As String

            Try
                If Double.IsInfinity(DTO_Oferta) = True Then DTO_Oferta = 0
            Catch ex As Exception
                DTO_Oferta = 0
            End Try

            If Val(PVP_Oferta) = 0 And TipoDescuento = "percentage" Then PVP_Oferta = "-1"
            myLog("FUNCTION insertProductSpecificPrice(" & PVP_Oferta & ", " & DTO_Oferta & ", " & TipoDescuento & ", " & IdArticulo & ", " & IdGrupoTarifa & String.Format(", {0}, {1}, {2}) ", OfertaDesde, Oferta_Fecha_in, Oferta_Fecha_fin), True, True)


            FromTo = Year(Oferta_Fecha_in) & Right("0" & Month(Oferta_Fecha_in), 2) & Right("0" & Day(Oferta_Fecha_in), 2)
            ToTo = Year(Oferta_Fecha_fin) & Right("0" & Month(Oferta_Fecha_fin), 2) & Right("0" & Day(Oferta_Fecha_fin), 2) & "235959"

            ' Including from_quantity in the key lets, for example, a tier from 1 unit and a tier
            ' from 10 units coexist for the same group.
            id_specific_price = geteShopSingleValue("select id_specific_price from " & PrefijoTablasBBDD & "specific_price WHERE id_product='" & IdArticulo & "' and id_product_attribute='0' and from_quantity = '" & OfertaDesde & "'  and id_group='" & IdGrupoTarifa & "'  ")
            If id_specific_price <> "" Then


                ' Trim removes the leading space that Str puts before non-negative numbers, so "
                ' 12.5" is stored as "12.5".
                SQL = "update " & PrefijoTablasBBDD & "specific_price set price='" & Str(PVP_Oferta).Trim & "',reduction='" & Str(DTO_Oferta).Trim & "',reduction_type = '" & TipoDescuento & "' ,`from`='" & FromTo & "' ,`to`='" & ToTo & "'   where id_specific_price=" & id_specific_price & " "
                execeShop(SQL, 8)

            Else
                id_specific_price = geteShopSingleValue("select coalesce(max(id_specific_price),0)+1 as newid from " & PrefijoTablasBBDD & "specific_price ")

                ' Cart, customer, rule, attribute, currency and country are set to 0. Shop and
                ' shop group come from the class's id_shop and id_shop_group.
                SQL = "insert into " & PrefijoTablasBBDD & "specific_price (id_specific_price,id_specific_price_rule,id_cart,id_product,id_shop,id_shop_group,id_customer,id_product_attribute,id_currency,id_country,id_group,price,from_quantity,reduction,reduction_type,`from`,`to`)  " & _
                "VALUES (" & id_specific_price & ",0,0," & IdArticulo & "," & id_shop & "," & id_shop_group & ",0,0,0,0,'" & IdGrupoTarifa & "'" _
                    & ",'" & Str(PVP_Oferta).Trim _
                    & "','" & OfertaDesde _
                    & "','" & Str(DTO_Oferta).Trim _
                    & "','" & TipoDescuento _
                    & "','" & FromTo _
                    & "','" & ToTo _
                    & "' )"
                execeShop(SQL, 8)
            End If


        Catch ex As Exception
            myLog("Error in insertProductSpecificPrice. " & ex.ToString, True, True)
        End Try

        Return id_specific_price
    End Function

    ''' <summary>
    ''' The caller decides between update and insert through isnew and id_specific_price, instead of
    ''' this method looking the row up. Nothing is returned, and errors are only logged. The
    ''' optional arguments default to an amount reduction of 0 for any customer and no rule.
    ''' </summary>
    Sub insertarProductSpecificPrice(ByVal isnew As Integer, ByVal price As String, ByVal id_specific_price As Long, ByVal IdArticulo As String, ByVal PrecioReserva As String, ByVal IdProductoAtributo As String, ByVal IdGrupoTarifaReserva As String, ByVal OfertaDesde As String, ByVal Oferta_Fecha_in As String, ByVal Oferta_Fecha_fin As String, Optional ByVal DTO_Oferta As Double = 0, Optional ByVal TipoDescuento As String = "amount", Optional id_customer As Long = 0, Optional id_specific_price_rule As Long = 0)
        Try

            ' This exits when there is nothing to apply. Val("") is 0, so price "0", an empty
            ' PrecioReserva and DTO_Oferta 0 exit here without touching the table.
            If Val(price) = 0 And Val(PrecioReserva) = 0 And DTO_Oferta = 0 Then
                myLog("Saliendo sin actualizar. todos los valores de descuento son 0", True, True)
                Exit Sub
            End If


            Dim SQL As String
            Dim FromTo As String
            Dim ToTo As String

            Try
                If Double.IsInfinity(DTO_Oferta) = True Then DTO_Oferta = 0
            Catch ex As Exception
                DTO_Oferta = 0
            End Try


            ' Here the -1 price for a percentage reduction is keyed on PrecioReserva, the value
            ' that is actually written as price, not on price.
            If Val(PrecioReserva) = 0 And TipoDescuento = "percentage" Then PrecioReserva = "-1"
            FromTo = Year(Oferta_Fecha_in) & Right("0" & Month(Oferta_Fecha_in), 2) & Right("0" & Day(Oferta_Fecha_in), 2)
            ToTo = Year(Oferta_Fecha_fin) & Right("0" & Month(Oferta_Fecha_fin), 2) & Right("0" & Day(Oferta_Fecha_fin), 2) & "235959"

            ' Each value is turned into a SQL literal text with a period as decimal separator and
            ' no surrounding spaces, and the same text is used in both the update and the insert.
            Dim precioRes As String = Trim(Str(PrecioReserva).Replace(",", "."))
            Dim price1 As String = Trim(Str(price).Replace(",", "."))
            Dim DTO_Oferta1 As String = Str(DTO_Oferta).Replace(",", ".")
            Dim OfertaDesde1 As String = Str(OfertaDesde).Replace(",", ".")
            myLog("Public Sub insertarProductSpecificPrice(" & isnew & ", '" & price1 & "', " & id_specific_price & ", " & IdArticulo & ", '" & PrecioReserva & "', " & IdProductoAtributo & ", " & IdGrupoTarifaReserva & ", " & OfertaDesde & ", " & Oferta_Fecha_in & ", " & Oferta_Fecha_fin & ", " & DTO_Oferta1 & ", " & TipoDescuento & ", " & id_customer, True, True)

            ' A positive isnew or a positive id sends the call to the update by id. Only when both
            ' are 0 or less is a row inserted.
            If isnew > 0 Or id_specific_price > 0 Then
                ' The update is skipped when price equals PrecioReserva. This is a string
                ' comparison, so "10" and "10.0" count as different and are written.
                If price <> PrecioReserva Then
                    SQL = "update " & PrefijoTablasBBDD & "specific_price set price='" & precioRes & "' ,from_quantity='" & OfertaDesde1 & "' ,reduction='" & Str(DTO_Oferta1) & "', reduction_type='" & TipoDescuento & "' ,`from`='" & FromTo & "' ,`to`='" & ToTo & "' where id_specific_price=" & id_specific_price

                    execeShop(SQL, 8)
                End If

            Else

                Dim newid As Integer = 1
                Try
                    ' If the query throws, newid keeps its starting value of 1 and the error is
                    ' logged.
                    newid = Val(geteShopSingleValue("select  max(id_specific_price)+1 from  " & PrefijoTablasBBDD & "specific_price "))
                Catch ex As Exception
                    myLog("Error en insertarProductSpecificPrice en getting newid" & ex.ToString, True, True)
                End Try

                SQL = "insert into " & PrefijoTablasBBDD & "specific_price (id_specific_price,id_product,id_product_attribute,id_shop,id_currency,id_country,id_group,price,from_quantity,reduction,reduction_type,`from`,`to`,id_customer,id_specific_price_rule,id_cart,id_shop_group) VALUES ("
                SQL &= newid.ToString & "  ," & IdArticulo & "," & IdProductoAtributo & "," & id_shop & ",0,0," & IdGrupoTarifaReserva & ",'" & precioRes & "','" & OfertaDesde1 & "','" & DTO_Oferta1 & "','" & TipoDescuento & "','" & FromTo & "','" & ToTo & "','" & id_customer & "','" & id_specific_price_rule & "',0,0 ) "

                ' If newid collides with an existing key, that row is updated in place with the
                ' same values, including customer and rule, instead of the insert failing.
                SQL &= " ON DUPLICATE KEY UPDATE price=" & precioRes & " ,from_quantity='" & OfertaDesde1 & "' ,reduction='" & DTO_Oferta1 & "', reduction_type='" & TipoDescuento & "' ,`from`='" & FromTo & "' ,`to`='" & ToTo & "' ,id_customer='" & id_customer & "',id_specific_price_rule='" & id_specific_price_rule & "' "
                Dim retorno As Boolean = execeShop(SQL, 8)

            End If

        Catch ex As Exception
            myLog("Error general en insertarProductSpecificPrice  " & ex.ToString, True, True)

        End Try
    End Sub

    ''' <summary>
    ''' The combination rows are deleted before the attribute row and before the sweep. That order
    ''' lets the sweep treat the removed attribute as orphaned and drop its specific_price rows. The
    ''' version check compares strings, so "1.6" passes and "1.4" does not.
    ''' </summary>
    Sub cleanupProductAtributeCompra(id_product_attribute)
        execeShop("delete from  " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute='" & id_product_attribute & "'", 8)
        execeShop("delete from  " & PrefijoTablasBBDD & "product_attribute where id_product_attribute=" & id_product_attribute, 8)
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then execeShop("delete from " & PrefijoTablasBBDD & "specific_price where id_product_attribute>0 and id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)
    End Sub
    ''' <summary>
    ''' This does the same work as cleanupProductAtributeCompra, except that the attribute id is
    ''' quoted in both deletes.
    ''' </summary>
    Sub cleanupProductAtributeReserva(id_product_attribute)
        execeShop("delete from  " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute='" & id_product_attribute & "'", 8)
        execeShop("delete from  " & PrefijoTablasBBDD & "product_attribute where id_product_attribute='" & id_product_attribute & "'", 8)
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then execeShop("delete from " & PrefijoTablasBBDD & "specific_price where id_product_attribute>0 and id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)
    End Sub

    ''' <summary>
    ''' Leaving onSale at its default of 0 clears the flag, while passing 1 sets it.
    ''' </summary>
    Sub updateProductOnSale(ByVal IdArticulo As String, Optional ByVal onSale As Integer = 0)
        execeShop("update " & PrefijoTablasBBDD & "product set on_sale=" & onSale & " where id_product='" & IdArticulo & "' ", 8)
    End Sub

    ''' <summary>
    ''' The product is placed at position 0 of the CategoriaDestacados category. On a repeat call
    ''' the duplicate key resets the position to 0 instead of failing.
    ''' </summary>
    Sub updateCategoryDestacados(IdArticulo)
        myLog(String.Format("Public Sub updateCategoryDestacados({0})", IdArticulo), True, True)
        Dim SQL As String = "insert into " & PrefijoTablasBBDD & "category_product (id_category,id_product,position) values (" & CategoriaDestacados & ",'" & IdArticulo & "',0)"

        SQL &= " ON DUPLICATE KEY UPDATE position=0   "
        execeShop(SQL, 8)

    End Sub


    ''' <summary>
    ''' This is an upsert of the price group. A new group gets reduction 0, with date_add and
    ''' date_upd both set to FechaUpdTarifa. An existing group changes only its display method and
    ''' date_upd, so its reduction and date_add are kept.
    ''' </summary>
    Sub updateTarifa(IdGrupoTarifa, FechaUpdTarifa)
        Dim SQL As String

        SQL = "insert into " & PrefijoTablasBBDD & "group (id_group,reduction,price_display_method,date_add,date_upd) values (" & IdGrupoTarifa & ",0," & TarifaIvaInc & ",'" & FechaUpdTarifa & "','" & FechaUpdTarifa & "') "
        SQL &= "on duplicate key update   price_display_method=" & TarifaIvaInc & ",date_upd='" & FechaUpdTarifa & "'"
        myLog("InsertSQL Tarifa: " & SQL, True, True)
        execeShop(SQL, 8)


    End Sub

    ''' <summary>
    ''' Unlike updateTarifa, this never inserts, so nothing changes if the group id is not already
    ''' present.
    ''' </summary>
    Sub updateTarifaPredeterminada(IdGrupoTarifa, FechaUpdTarifa)
        Dim SQL As String
        SQL = "update " & PrefijoTablasBBDD & "group set price_display_method=" & TarifaIvaInc & ",date_upd='" & FechaUpdTarifa & "' where id_group=" & IdGrupoTarifa
        execeShop(SQL, 8)
    End Sub

End Class
