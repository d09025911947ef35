' Reads orders with their lines, history and messages from the shop's MySQL tables, and also
' deletes orphaned feature, group and attribute rows. Every statement is built as text from
' PrefijoTablasBBDD, Id_lang_Principal and the CampoTablaPedidos column, and is sent through the
' inherited execeShop, geteShopdata and geteShopSingleValue helpers. CampoTablaPedidos links the
' order methods: getOrders only returns orders where that column is null, and
' updateOrderAsDownloaded sets it to now(). An order that is not marked therefore comes back on
' the next getOrders call. The cleanup methods share no state with the order methods and run their
' deletes in a fixed order.
Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Builds an adapter over every order, newest first, for listing. Creating a MySqlDataAdapter
    ''' does not run the query; it runs only when the caller fills it.
    ''' </summary>
    Public Function getOrders2() As MySqlDataAdapter
        Dim sqldataadapter As MySqlDataAdapter
        ' coalesce turns a null sync date into an empty string, so unsynced orders show a blank
        ' FechaSincronizacion. The left joins keep orders that have no customer, address or state,
        ' and leave those columns null.
        Dim mySQLcommand As String = "SELECT t1.id_order as numero,t2.email,concat(TRIM(t3.firstname),' ',t3.lastname) as nombrecliente,concat(t3.address1,t3.address2) as direccionpedido,concat(t3.postcode,' ',t3.city) as poblacionpedido,t4.name as provinciapedido,t1.date_add as fechapedido,coalesce(" & CampoTablaPedidos & ",'') as FechaSincronizacion,t1.valid,0 as sel " &
            "FROM " & PrefijoTablasBBDD & "orders t1 left join " & PrefijoTablasBBDD & "customer t2 on t1.id_customer=t2.id_customer left join " & PrefijoTablasBBDD & "address t3 on t1.id_address_delivery=t3.id_address left join " & PrefijoTablasBBDD & "state t4 on t3.id_state=t4.id_state " &
            "  order by t1.id_order desc"

        sqldataadapter = New MySqlDataAdapter(mySQLcommand, geteShopConexioLliure(0))

        getOrders2 = sqldataadapter
    End Function

    ''' <summary>
    ''' Fixes unusable order dates, then returns a reader over the orders not yet marked as
    ''' downloaded.
    ''' </summary>
    Public Function getOrders() As MySqlDataReader
        Dim sqldataadapter As MySqlDataAdapter
        ' Orders whose date_add is not a usable date take date_upd when that value is usable. The
        ' next update gives any that remain the current time, so this copy must run before that
        ' fallback.
        Dim mySQLcommand As String = "update " & PrefijoTablasBBDD & "orders set date_add=date_upd where not date(date_add) and date(date_upd)"
        execeShop(mySQLcommand, 8)

        mySQLcommand = "update " & PrefijoTablasBBDD & "orders set date_add=now() where not date(date_add)"
        execeShop(mySQLcommand, 8)

        ' The delivery address (t3) and the invoice address (t5) are joined separately, each with
        ' its own state, country and country_lang, with names in the main language. coalesce
        ' supplies 0 or '' for shipping, price display method, carrier delay and company. The
        ' filter keeps only unsynced orders that have at least one order_detail row, so an order
        ' with no lines is skipped and stays unsynced.
        mySQLcommand = "SELECT t1.id_customer,t2.idclienteerp as idclienteerp,concat(TRIM(t2.firstname),' ',t2.lastname) as nombrecustomer,t1.id_order,t1.id_address_delivery,t3.alias,concat(TRIM(t3.firstname),' ',t3.lastname) as nombre,
t2.email,t3.dni,t3.address1 as direccion1,t3.address2 as direccion2,t3.postcode,t3.city,t7.name as provincia,t4.name as pais,t10.iso_code,t3.phone,t3.phone_mobile,t3.other,t1.date_add,
coalesce(t1.total_shipping,0) as total_shipping,coalesce(t1.carrier_tax_rate,0) as carrier_tax_rate,
coalesce(t1.total_shipping_tax_excl,0) as total_shipping_tax_excl,
t1.total_products,t1.total_products_wt,t1.total_discounts,t5.alias as aliasfacturacion,concat(t5.firstname,' ',t5.lastname) as nombrefacturacion,concat(t5.address1,t5.address2) as direccionfacturacion,t5.postcode as codpostfacturacion,
t5.city as ciudadfacturacion,t8.name as provinciafacturacion,t6.name as paisfacturacion,t11.iso_code as iso_codefacturacion,t5.phone as telefonofacturacion,t5.phone_mobile as mobilfacturacion,t5.other as otrosfacturacion,t1.payment,
t1.total_wrapping,t1.gift_message,coalesce(t9.price_display_method,0) as price_display_method,t1.valid,coalesce(t13.delay,'') as delay,coalesce(t2.company,'') as company,coalesce(t3.company,'') as companydireccion, t1.current_state 
FROM " & PrefijoTablasBBDD & "orders t1 left join " & PrefijoTablasBBDD & "customer t2 on t1.id_customer=t2.id_customer 
left join " & PrefijoTablasBBDD & "address t3 on t1.id_address_delivery=t3.id_address 
left join " & PrefijoTablasBBDD & "country_lang t4 on t3.id_country=t4.id_country and t4.id_lang=" & Id_lang_Principal & " 
left join " & PrefijoTablasBBDD & "address t5 on t1.id_address_invoice=t5.id_address 
left join " & PrefijoTablasBBDD & "country_lang t6 on t5.id_country=t6.id_country and t6.id_lang=" & Id_lang_Principal & " 
left join " & PrefijoTablasBBDD & "state t7 on t3.id_state=t7.id_state 
left join " & PrefijoTablasBBDD & "state t8 on t5.id_state=t8.id_state 
left join " & PrefijoTablasBBDD & "group t9 on t2.id_default_group=t9.id_group 
left join " & PrefijoTablasBBDD & "country t10 on t3.id_country=t10.id_country 
left join " & PrefijoTablasBBDD & "country t11 on t5.id_country=t11.id_country 
left join " & PrefijoTablasBBDD & "carrier_lang t13 on t1.id_carrier=t13.id_carrier and t13.id_lang=" & Id_lang_Principal & " where isnull(" & CampoTablaPedidos & ") and t1.id_order in (select id_order from " & PrefijoTablasBBDD & "order_detail)"
        ' Writes the full SQL text to the log before the query runs.
        myLog("Recoger pedidos: " & mySQLcommand, True, True)

        Return (geteShopdata(mySQLcommand, 0))
    End Function

    ''' <summary>
    ''' Returns one order's lines, joined to product, product name in the main language and tax
    ''' rate. The order, name and shop must match through id_shop.
    ''' </summary>
    Public Function getOrderLines(id_order As Object) As MySqlDataReader
        Dim sqldataadapter As MySqlDataAdapter
        ' product_price is unit_price_tax_excl when reduction_percent is 0, and otherwise
        ' original_product_price. A line with a 10 percent reduction therefore returns the price
        ' before the reduction, next to reduction_percent 10. tax_rate falls back to 0 when the
        ' line has no tax row.
        Dim mySQLcommand As String = "SELECT t1.id_order,t2.date_add,t2.date_upd,t2.invoice_date,t2.delivery_date,t1.product_reference,t33.reference,t1.product_name,t1.product_quantity,t1.reduction_percent,t1.reduction_amount,if(t1.reduction_percent=0,t1.unit_price_tax_excl,t1.original_product_price) as product_price,product_weight,coalesce(t5.rate,0) as tax_rate,t1.product_attribute_id,t3.name,t1.ecotax,t1.ecotax_tax_rate,coalesce(t1.CodigoCombinacionMontaje,'') as CodigoCombinacionMontaje,coalesce(t33.Ean13,'') as ean13
FROM " & PrefijoTablasBBDD & "order_detail t1 left join " & PrefijoTablasBBDD & "orders t2 on t1.id_order=t2.id_order and t1.id_shop=t2.id_shop
left join " & PrefijoTablasBBDD & "product t33 on t1.product_id=t33.id_product 
left join " & PrefijoTablasBBDD & "product_lang t3 on t1.product_id=t3.id_product and t3.id_lang=" & Id_lang_Principal & " and t1.id_shop=t3.id_shop
left join " & PrefijoTablasBBDD & "order_detail_tax t4 on t1.id_order_detail=t4.id_order_detail 
left join " & PrefijoTablasBBDD & "tax t5 on t4.id_tax=t5.id_tax where t1.id_order='" & MySqlHelper.EscapeString(Convert.ToString(id_order).Trim) & "'"

        Return (geteShopdata(mySQLcommand, 0))
    End Function

    ''' <summary>
    ''' Returns the order's state changes, oldest first, with each state's name in the main
    ''' language. The name is null when that language has no translation.
    ''' </summary>
    Public Function getOrderHistory(OrderId As String) As MySqlDataReader
        Dim mySQLcommand As String = "SELECT t1.id_order,t1.id_order_state,t1.date_add,t2.name FROM " & PrefijoTablasBBDD & "order_history t1 left join " & PrefijoTablasBBDD & "order_state_lang t2 on t1.id_order_state=t2.id_order_state and t2.id_lang=" & Id_lang_Principal & " where t1.id_order='" & MySqlHelper.EscapeString(OrderId.Trim) & "' order by t1.date_add"

        Return (geteShopdata(mySQLcommand, 0))
    End Function

    ''' <summary>
    ''' Returns every message for the order, including the private flag, in chronological order.
    ''' </summary>
    Public Function getOrderMessages(OrderId As String) As MySqlDataReader
        Dim mySQLcommand As String = "SELECT message,private,date_add FROM " & PrefijoTablasBBDD & "message  where id_order='" & MySqlHelper.EscapeString(OrderId.Trim) & "' order by date_add"

        Return (geteShopdata(mySQLcommand, 0))
    End Function

    ''' <summary>
    ''' A blank id returns without touching the database. Otherwise the sync column is stamped with
    ''' now(), which removes the order from later getOrders results.
    ''' </summary>
    Public Sub updateOrderAsDownloaded(OrderId As String)
        If OrderId.Trim = "" Then Exit Sub

        Dim mySQLcommand As String = "update  " & PrefijoTablasBBDD & "orders set " & CampoTablaPedidos & "=now() where id_order='" & MySqlHelper.EscapeString(OrderId.Trim) & "'"
        execeShop(mySQLcommand, 8)
    End Sub

    ''' <summary>
    ''' Unlike getOrderMessages, this asks the helper for one value only, and the query has no
    ''' ordering.
    ''' </summary>
    Public Function getOrderNotes(OrderId As String) As String
        Dim mySQLcommand As String

        mySQLcommand = "select message from  " & PrefijoTablasBBDD & "message where id_order = '" & MySqlHelper.EscapeString(OrderId.Trim) & "'"
        Return geteShopSingleValue(mySQLcommand)
    End Function

    ''' <summary>
    ''' Stores FechaParaSQL unchanged, after escaping, as the image date of the manufacturer
    ''' matching IdMarca.
    ''' </summary>
    Sub updateImageDate(IdMarca As String, FechaParaSQL As String)
        Dim mySQLcommand As String
        mySQLcommand = "update " & PrefijoTablasBBDD & "manufacturer set fechaimagen='" & MySqlHelper.EscapeString(Convert.ToString(FechaParaSQL)) & "' where id_manufacturer='" & MySqlHelper.EscapeString(Convert.ToString(IdMarca).Trim) & "'"

        execeShop(mySQLcommand, 8)
    End Sub

    ''' <summary>
    ''' The argument is late-bound and must expose Rows with id_feature, id_lang and Existe columns.
    ''' Every row is logged. Only rows where Existe is 0 have their feature_lang entry deleted.
    ''' </summary>
    Public Sub borrarIdiomasObsoletos(DtTablaIdiomasfeature As Object)
        Dim i As Integer, mySQLcommand As String
        For i = 0 To DtTablaIdiomasfeature.Rows.Count - 1
            myLog("Borrando tipo de característica:" & DtTablaIdiomasfeature.rows(i).Item("id_feature") & " e id_lang=" & DtTablaIdiomasfeature.rows(i).Item("id_lang"), True, True)
            If DtTablaIdiomasfeature.rows(i).Item("Existe") = 0 Then
                mySQLcommand = "delete from " & PrefijoTablasBBDD & "feature_lang where id_feature='" & MySqlHelper.EscapeString(Convert.ToString(DtTablaIdiomasfeature.rows(i).Item("id_feature"))) & "' and id_lang='" & MySqlHelper.EscapeString(Convert.ToString(DtTablaIdiomasfeature.rows(i).Item("id_lang"))) & "'"
                execeShop(mySQLcommand, 8)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the same Existe = 0 delete of feature_lang rows as borrarIdiomasObsoletos; only the log
    ''' text differs, and it carries a timestamp.
    ''' </summary>
    Public Sub borrarCaracteristicasObsoletas(DtCaracteristicas As Object)
        Dim i As Integer, mySQLcommand As String
        For i = 0 To DtCaracteristicas.Rows.Count - 1
            myLog(Now() & " Comprobando tipo de característica por si se debe borrar: " & DtCaracteristicas.rows(i).Item("id_feature"), True, True)
            If DtCaracteristicas.rows(i).Item("Existe") = 0 Then
                mySQLcommand = "delete from " & PrefijoTablasBBDD & "feature_lang where id_feature='" & MySqlHelper.EscapeString(Convert.ToString(DtCaracteristicas.rows(i).Item("id_feature"))) & "' and id_lang='" & MySqlHelper.EscapeString(Convert.ToString(DtCaracteristicas.rows(i).Item("id_lang"))) & "'"
                execeShop(mySQLcommand, 8)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restores missing parent feature rows, then prunes the pf_show_features table if it exists.
    ''' Errors are logged and not rethrown, so callers continue either way.
    ''' </summary>
    Sub redoFeatureTable()
        Dim mySQLcommand As String

        Try
            ' Example: if feature_lang holds id_feature 7 for the main language and the feature
            ' table has no 7, a feature row with id 7 is inserted.
            mySQLcommand = String.Format("insert into {0}feature (id_feature) select id_feature from {1}feature_lang where id_lang={2}  and id_feature not in (select f.id_feature from {3}feature f) ", PrefijoTablasBBDD, PrefijoTablasBBDD, Id_lang_Principal, PrefijoTablasBBDD)
            execeShop(mySQLcommand, 8)

            ' information_schema returns no row when the table is absent, and the section is then
            ' skipped.
            If geteShopSingleValue("SELECT table_name FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = '" & PrefijoTablasBBDD & "pf_show_features'") <> "" Then

                Dim RstAux As MySqlDataReader = Nothing
                Try
                    ' Selects the pf_show_features entries that point to a feature id that no
                    ' longer exists; each one is deleted while the reader is walked.
                    RstAux = geteShopdata("select feature_id from " & PrefijoTablasBBDD & "pf_show_features where feature_id not in (select id_feature from " & PrefijoTablasBBDD & "feature) ", 0)

                    If Not IsNothing(RstAux) Then
                        While RstAux.Read()
                            execeShop("delete from " & PrefijoTablasBBDD & "pf_show_features where feature_id = '" & MySqlHelper.EscapeString(Convert.ToString(RstAux("feature_id"))) & "'  ", 8)
                        End While
                    End If
                Catch ex As Exception
                    myLog("Error en redoFeatureTable " & ex.ToString, True, True)
                Finally
                    ' Closes the reader in Finally, so it is released even when a delete fails.
                    If Not IsNothing(RstAux) Then RstAux.Close()
                End Try
            End If
        Catch ex As Exception
            myLog("Error en redoFeatureTable " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' After both deletes, every remaining translation has its feature_value, and every remaining
    ''' feature_value has at least one translation.
    ''' </summary>
    Public Sub cleanupLangTables()
        Dim mySQLcommand As String

        mySQLcommand = "delete from " & PrefijoTablasBBDD & "feature_value_lang where id_feature_value not in (select id_feature_value from " & PrefijoTablasBBDD & "feature_value)"
        execeShop(mySQLcommand, 8)

        mySQLcommand = "delete from " & PrefijoTablasBBDD & "feature_value where id_feature_value not in (select id_feature_value from " & PrefijoTablasBBDD & "feature_value_lang)"
        execeShop(mySQLcommand, 8)
    End Sub

    ''' <summary>
    ''' Deletes customer groups above id 10 whose date_upd differs from FechaUpdTarifa, so groups 1
    ''' to 10 are always kept. Example: group 12 with an older date is deleted, and group 5 stays.
    ''' </summary>
    Sub cleanupTarifasGrupos(FechaUpdTarifa As String)
        Dim mySQLcommand As String
        Dim CadenaIdiomas As String = leerTextoIdiomas()
        mySQLcommand = "delete from " & PrefijoTablasBBDD & "group where id_group>10 and not date_upd='" & MySqlHelper.EscapeString(Convert.ToString(FechaUpdTarifa)) & "'"
        execeShop(mySQLcommand, 8)

        ' Removes translations left behind by the group delete, so it must run after it.
        mySQLcommand = "delete from " & PrefijoTablasBBDD & "group_lang where id_group>10 and id_group not in (select id_group from " & PrefijoTablasBBDD & "group)"
        execeShop(mySQLcommand, 8)

        ' Compares the first three characters of VersionBBDD as text. For example, "1.7.6" gives
        ' "1.7", which is not below "1.5", so the group_shop steps run.
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then
            myLog(Now & " Cargamos tabla de grupos por tienda", True, True)
            ' Links each group to the current id_shop when it is not linked yet. The next delete
            ' removes group_shop rows whose group was deleted above.
            mySQLcommand = "insert into " & PrefijoTablasBBDD & "group_shop (id_group,id_shop) select id_group," & id_shop & " as id_shop from " & PrefijoTablasBBDD & "group where id_group not in (select id_group from " & PrefijoTablasBBDD & "group_shop where id_shop=" & id_shop & ")"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)

            mySQLcommand = "delete from " & PrefijoTablasBBDD & "group_shop where id_group not in (select id_group from " & PrefijoTablasBBDD & "group)"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)
        End If

        ' Because the two tests are joined with Or, attribute deletion is skipped only when both
        ' settings equal "True". With just one set, it still runs.
        If (Not RecuperarValoresConfiguracion("NoBorrarAtributosObsoletos", False) = "True" Or Not RecuperarValoresConfiguracion("NoBorrarAtributos", False) = "True") Then
            ' Keeps attribute groups 1, 2 and 3, and every group with id 1000 or higher.
            mySQLcommand = "delete from " & PrefijoTablasBBDD & "attribute_group where id_attribute_group not in (1,2,3) and id_attribute_group<1000"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)

            ' Also drops translations in any language other than the main one and those listed by
            ' leerTextoIdiomas. Example: main 1 and list "2,3" keep id_lang 1, 2 and 3. A blank
            ' list keeps only the main language.
            mySQLcommand = "delete from " & PrefijoTablasBBDD & "attribute_group_lang where (id_attribute_group not in (1,2,3) and id_attribute_group<1000) or not id_lang in (" & Id_lang_Principal & IIf(Trim(CadenaIdiomas) = "", "", "," & CadenaIdiomas) & ")"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)

            ' Uses the same id rule as the attribute_group delete above.
            mySQLcommand = "delete from " & PrefijoTablasBBDD & "attribute where id_attribute_group not in (1,2,3) and id_attribute_group<1000"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)


            ' Must follow the attribute delete, because it removes the translations that delete
            ' leaves without a parent.
            mySQLcommand = "delete from " & PrefijoTablasBBDD & "attribute_lang where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute)"
            myLog(mySQLcommand, True, True)
            execeShop(mySQLcommand, 8)
        End If
    End Sub

End Class
