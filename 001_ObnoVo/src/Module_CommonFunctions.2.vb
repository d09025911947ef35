' Calculates stock per article and per size/colour combination from the ERP and writes it to the
' ERP's last-stock fields, the web shop, or both, as the two flags select. The web's product and
' combination stock are first loaded into two DataTables, and each ERP reader pass then updates
' their CantidadEW column. The passes run in a fixed order: base stock set with "=", then serial
' numbers, lots and locations, sales orders, purchase orders, minimum stock, and web order lines,
' most of which add or subtract. Only web rows whose quantity differs from CantidadEW are then
' pushed. Throughout, PararProcesoStock is checked to stop early, and modoConsola decides whether
' the form controls are touched.
Option Strict Off
Imports System.Math
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json

Partial Public Module Module_CommonFunctions

    ''' <summary>
    ''' 1: Calcula el stock total a subir a la web teniendo en cuenta lo que hay en ew en la tabla de tallas y colores, resta lo que hay en lotes si no se ha configurado que no se haga, y actualiza la lista temporal del stock.
    ''' 2: Si está configurado actualiza el stock de tallas y colores en la web.
    ''' 3: Obtiene los pedidos de venta, si está configurado, y los resta sobre el stock a enviar a la web.
    ''' 4: Obtiene los pedidos de compra, si está configurado, y los suma sobre el stock a enviar a la web.
    ''' 5: Si está configurado restamos stock de seguridad de unidades o diferentes por cada talla y color.
    ''' 4: Actualiza el stock total sobre la web
    ''' 5: Actualiza el stock actual en EW una vez calculado el stockdefinitivo en la web y lo que hay más las reservas que no han sido descontadas de stock en ew
    ''' </summary>
    ''' <param name="ActualizarEnEW">Indica si la subida de stock a la web tiene que actualizar las tablas de EW o no. En el modo de carga inicial,
    ''' el campo quantity de la tabla de productos y el campo StockUltimo serían iguales. Sin embargo, en la subida o actualización de stock recurrente,
    ''' no es así,el campo stockultimo es lo que hay en tienda actualmente quitando los pedidos pendiente que no se han reservado en EW. Esto ultimo hay
    ''' que dejarlo para que lo calcule RXaB se las reservas.
    ''' </param>
    ''' <param name="ActualizarEnWeb">Indica si se actualiza en la web o no. Si lo dejamos a False y ActualizarEnEW=True, es igual a lo que hace subirnos
    ''' el stock de forma inicial.</param>
    Public Sub CalcularSubirStock(ActualizarEnEW As Boolean, ActualizarEnWeb As Boolean)
        ' The stop flag is checked both before and after the cron and listing hooks, so a stop
        ' requested while they run still prevents any stock work.
        If PararProcesoStock Then
            Exit Sub
        End If

        EjecutarCrons(4)
        EjecutarListados(4)

        If PararProcesoStock Then
            Exit Sub
        End If

        ' In console mode there is no form, so every UI access in this method is guarded by this
        ' flag.
        If modoConsola = False Then
            Form1.ListBox1.Items.Clear()
        End If

        Dim PRecuperarBBDMysql As String = recuperarBBDDMysqlPrestashop(False)
        Try
            myLog("Obtenemos idioma principal", True, True)
            ' primero recupera el idioma principal
            Id_lang_Principal = myeShop.getLangDefault
            ' Recupera el resto de idiomas. tabla de idiomas la recupera durante el inicio del programa
            rowsIdiomas = TablaIdiomas.Select("id_lang_tabla>0 and id_lang_tabla<>" & Id_lang_Principal)
            ' El resto de idiomas
            Dim cadenaIdiomas As String = "0"

            ' cadenaIdiomas starts as "0", so the IIf always adds a comma: with secondary
            ' languages 2 and 3 the result is "0,2,3", and it stays "0" when the setting is not
            ' "True".
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                For i As Integer = 0 To rowsIdiomas.Count - 1
                    If Not rowsIdiomas(i)("id_lang_tabla") = Id_lang_Principal Then
                        cadenaIdiomas += IIf(cadenaIdiomas = "", "", ",") & rowsIdiomas(i)("id_lang_tabla").ToString()
                    End If
                Next
            End If

            ' One reader variable is reused by every ERP pass, and each pass closes it before the
            ' next query is assigned to it.
            Dim reader As SqlClient.SqlDataReader
            Dim reader2 As SqlClient.SqlDataReader


            Dim productoWeb As DataRow
            Dim DtProductosEnWebReal As New DataTable With {.CaseSensitive = False}
            Dim DtProductosePrestaShop_TallasYColores As New DataTable With {.CaseSensitive = False}

            ' Both web tables are filled only when the web is updated. Otherwise they stay empty
            ' and every web branch below is skipped by the same flag.
            If ActualizarEnWeb Then
                'Tenemos datos en la base de datos separadas por tabla separada de tallas y colores
                myeShop.getSubirStock().Fill(DtProductosEnWebReal)
                myeShop.getSubirStockTallasColores().Fill(DtProductosePrestaShop_TallasYColores)
            End If

            ' Rows.Find needs a primary key. The combination table is keyed on the article plus a
            ' Reference built as article·#·size·#·colour. Duplicate references make the key
            ' assignment throw, and that error is only logged here.
            Try
                Dim pk(0) As DataColumn
                pk(0) = DtProductosEnWebReal.Columns("Reference")
                DtProductosEnWebReal.PrimaryKey = pk
                Dim pk2(1) As DataColumn
                pk2(0) = DtProductosePrestaShop_TallasYColores.Columns("ReferenceArticulo")
                pk2(1) = DtProductosePrestaShop_TallasYColores.Columns("Reference")
                DtProductosePrestaShop_TallasYColores.PrimaryKey = pk2
            Catch ex As Exception
                myLog("ERROR en cargar tablas de productos. Hay productos duplicados en la base de datos? " & ex.ToString, True, True)
            End Try


            ' A failure in PrepareERP or in empty_StockValues is logged and the calculation
            ' carries on with whatever state the ERP was left in.
            Try
                myERP.PrepareERP()
            Catch ex As Exception
                myLog("ERROR en CalcularSubirStock. no se pudo ejecutar PrepareErp " & ex.ToString, True, True)
            End Try

            Application.DoEvents()


            Try
                myERP.empty_StockValues()
            Catch ex As Exception
                myLog("ERROR en CalcularSubirStock. no se pudo poner stock a 0 " & ex.ToString, True, True)
            End Try

            DisplayAndLog_listbox2("Cargando tablas de stock")

            myLog("calculamos stock teniendo en cuenta tallas y colores", True, True)


            ' The row count sizes the progress bar. Later passes without a count grow Maximum
            ' whenever cont goes past it.
            Dim numRegs As Integer = myERP.getERP_StockTallaColores_Count()
            If modoConsola = False Then
                Form1.SyncActionLabel.Text = "Stock"
                Form1.SyncProgressBar.Maximum = numRegs
            End If
            reader = myERP.getERP_StockTallaColores()
            Dim cont As Integer = 0
            ' The first pass sets base stock with the "=" operator. Every later pass builds on the
            ' values written here, so this pass must run first.
            Do While reader.Read()

                cont += 1
                If PararProcesoStock Then
                    Exit Do
                End If
                If modoConsola = False Then
                    Form1.SyncProgressBar.Value = cont
                End If
                ' A row with both size and colour blank is article-level stock, matched by article
                ' code. Any other row is a combination, matched on the composite reference.
                If Trim(reader("talla").ToString) = "" And Trim(reader("color").ToString) = "" Then
                    ' Str puts a leading space before non-negative numbers, and Trim removes it:
                    ' 12 becomes " 12" and then "12".
                    If ActualizarEnEW Then myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("stock")).Trim, "=")
                    If ActualizarEnWeb Then
                        'Recuperamos el producto 
                        productoWeb = DtProductosEnWebReal.Rows.Find(Trim(reader("articulo")))
                        If Not IsNothing(productoWeb) Then
                            productoWeb.Item("CantidadEW") = reader("stock")
                        End If
                    End If
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Stock(" & cont & "/" & numRegs & "): " & Trim(reader("articulo"))
                    End If
                Else
                    If ActualizarEnEW Then myERP.update_pvpcol_stockultimo(reader("articulo"), reader("talla"), reader("color"), Str(reader("stock")), "=")
                    If ActualizarEnWeb Then
                        'Recuperamos el producto 
                        Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select("ReferenceArticulo='" + Trim(reader("articulo")) + "' and Reference='" + Trim(reader("articulo")) & "·#·" & Trim(reader("talla").ToString) & "·#·" & Trim(reader("color").ToString) + "'")
                        If productosWeb.Count > 0 Then
                            productosWeb(0).Item("CantidadEW") = reader("stock")
                        End If

                    End If
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Stock: " & Trim(reader("articulo")) & ", talla='" & reader("talla") & "', color='" & reader("color") & "'"
                    End If
                End If
                If modoConsola = False Then
                    Application.DoEvents()
                End If

            Loop
            reader.Close()
            ' obtenemos ahora los numeros de serie en stock y los restamos del stok total.
            myLog("Stock de numeros de series", True, True)
            ' In the serial-number pass, the ERP calls get no operator argument. On the web side,
            ' the serial stock replaces CantidadEW for the matching rows instead of adjusting it.
            reader = myERP.getERP_StockNumerosSerie()

            cont = 0
            Do While reader.Read()

                cont += 1
                If PararProcesoStock Then
                    Exit Do
                End If
                If modoConsola = False Then
                    If cont > Form1.SyncProgressBar.Maximum Then Form1.SyncProgressBar.Maximum = cont
                    Form1.SyncProgressBar.Value = cont
                End If
                If PararProcesoStock Then
                    Exit Do
                End If
                ' The same split into article-level and combination rows as in the first pass.
                ' Only the source reader and the labels differ.
                If Trim(reader("talla").ToString) = "" And Trim(reader("color").ToString) = "" Then
                    If ActualizarEnEW Then myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("stock")))
                    If ActualizarEnWeb Then
                        productoWeb = DtProductosEnWebReal.Rows.Find(reader("articulo"))
                        If Not IsNothing(productoWeb) Then
                            productoWeb.Item("CantidadEW") = reader("stock")
                        End If
                    End If

                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Stock Series: " & Trim(reader("articulo"))
                    End If
                Else
                    If ActualizarEnEW Then myERP.update_pvpcol_stockultimo(reader("articulo"), reader("talla"), reader("color"), Str(reader("stock")))
                    If ActualizarEnWeb Then
                        'Recuperamos el producto 
                        Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select("ReferenceArticulo='" & reader("articulo") & "' and Reference='" & Trim(reader("articulo")) & "·#·" & Trim(reader("talla").ToString) & "·#·" & Trim(reader("color").ToString) & "'")
                        If productosWeb.Count > 0 Then
                            productosWeb(0).Item("CantidadEW") = reader("stock")
                        End If

                    End If
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Stock Series: " & Trim(reader("articulo")) & ", talla='" & reader("talla") & "', color='" & reader("color") & "'"
                    End If
                End If
                Application.DoEvents()

            Loop
            reader.Close()

            ' Tenemos el salso individual por talla y color. Ahora lo pasamos a la web
            ' Seguimos ahora con el resto de stocks de una misma referencia pero diferente talla y color: lotes

            myLog("Hay stock de lotes-ubicaciones?", True, True)
            ' The lots and locations pass runs only when Lotes is non-empty. initStockTable
            ' prepares the temporary table that getStockLotesUbica fills row by row.
            If Lotes <> "" Then
                DisplayAndLog_listbox2("Se procesa Stock de Lotes-Ubicaciones")
                If modoConsola = False Then
                    Form1.SyncStatusLabel.Text = "Stock: Lotes-Ubicaciones"
                End If
                myERP.initStockTable()
                reader = myERP.getERP_articulo_lotes()
                Dim strAlmacen As String, strArticuloLote As String, strTallaLote As String, strColorLote As String, strubica As String, strlote As String, strunidades As String, strFecha As String, strPrimerafecha As String
                cont = 0
                Do While reader.Read()
                    cont += 1
                    If PararProcesoStock Then
                        Exit Do
                    End If
                    If modoConsola = False Then
                        If cont > Form1.SyncProgressBar.Maximum Then Form1.SyncProgressBar.Maximum = cont
                        Form1.SyncProgressBar.Value = cont
                    End If
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Calculando: " & Trim(reader.Item("ARTICULO"))
                    End If
                    Application.DoEvents()
                    ' Rows with a blank article code are skipped entirely and feed nothing into
                    ' the temporary table.
                    If Trim(reader("articulo")) <> "" Then
                        If Not IsDBNull(reader("almacen")) Then
                            strAlmacen = Trim(reader("almacen"))
                        Else
                            strAlmacen = ""
                        End If

                        If Not IsDBNull(reader("fecha")) Then
                            ' Dates are built as year, month, day with two-digit padding:
                            ' Right("0" & 3, 2) gives "03", and Right("0" & 12, 2) gives "12". A
                            ' null date falls back to the fixed default.
                            strFecha = Year(CDate(reader("fecha"))) & Right("0" & Month(CDate(reader("fecha"))), 2) & Right("0" & Day(CDate(reader("fecha"))), 2)
                        Else
                            strFecha = "20000101"
                        End If
                        ' When there is no first date, the row's own formatted date is used, so
                        ' strPrimerafecha is never empty.
                        If Not IsDBNull(reader("primera_fecha")) Then
                            strPrimerafecha = Year(CDate(reader("primera_fecha"))) & Right("0" & Month(CDate(reader("primera_fecha"))), 2) & Right("0" & Day(CDate(reader("primera_fecha"))), 2)
                        Else
                            strPrimerafecha = strFecha
                        End If


                        If Not IsDBNull(reader("articulo")) Then
                            strArticuloLote = Trim(reader("articulo"))
                        Else
                            strArticuloLote = ""
                        End If

                        If Not IsDBNull(reader("talla")) Then
                            strTallaLote = Trim(reader("talla"))
                        Else
                            strTallaLote = ""
                        End If

                        If Not IsDBNull(reader("color")) Then
                            strColorLote = Trim(reader("color"))
                        Else
                            strColorLote = ""
                        End If

                        If Not IsDBNull(reader("ubica")) Then
                            strubica = Trim(reader("ubica"))
                        Else
                            strubica = ""
                        End If

                        If Not IsDBNull(reader("lote")) Then
                            strlote = Trim(reader("lote"))
                        Else
                            strlote = ""
                        End If

                        ' pasar las unidades con cero igual que x100 y enviar despues la unidad que ha sido haciendo split
                        If Not IsDBNull(reader("unidades")) Then
                            ' Units fall back to unidadeslinea when unidades is null. A "0" is
                            ' prefixed to the trimmed Str text, so 5 becomes "05".
                            strunidades = "0" & Trim(Str(reader("unidades")))
                        Else
                            strunidades = "0" & Trim(Str(reader("unidadeslinea")))
                        End If


                        ' Each lot or location row is handed to the ERP with its raw tipo value.
                        ' The per-row totals are built there, not in this loop.
                        myERP.getStockLotesUbica(strAlmacen, strArticuloLote, strTallaLote, strColorLote, strubica, strlote, strunidades, strFecha, strPrimerafecha, reader("tipo"))

                    Else
                    End If
                    Application.DoEvents()
                Loop

                If modoConsola = False Then
                    Form1.SyncStatusLabel.Text = "Borramos ceros de la tabla temporal"
                End If
                myLog("Borramos ceros de la tabla temporal", True, True)
                ' The cleanup runs after every lot row has been fed in and before the summed table
                ' is read back, so the next reader sees the cleaned rows.
                myERP.cleanUpStockLotesUbica()

                reader.Close()


                'Sacamos la suma de las unidades de lote por talla y color en la cadena piped y separada por |
                reader = myERP.getStockLotesUbica()

                cont = 0
                ' The summed lot stock is applied like the serial pass: no operator argument for
                ' the ERP, and CantidadEW is overwritten on the web side.
                Do While reader.Read()
                    cont += 1
                    If PararProcesoStock Then
                        Exit Do
                    End If
                    If modoConsola = False Then
                        Form1.SyncProgressBar.Value = cont
                    End If
                    If Trim(reader("talla").ToString) = "" And Trim(reader("color").ToString) = "" Then
                        If ActualizarEnEW Then myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("stock")))
                        If ActualizarEnWeb Then
                            productoWeb = DtProductosEnWebReal.Rows.Find(reader("articulo"))
                            If Not IsNothing(productoWeb) Then
                                productoWeb.Item("CantidadEW") = reader("stock")
                            End If
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Stock Lotes: " & Trim(reader("articulo"))
                        End If
                    Else
                        If ActualizarEnEW Then myERP.update_pvpcol_stockultimo(reader("articulo"), reader("talla"), reader("color"), Str(reader("stock")))
                        If ActualizarEnWeb Then
                            'Recuperamos el producto 
                            Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select(("ReferenceArticulo='" & reader("articulo") & "' and Reference='" & Trim(reader("articulo")) & "·#·" & Trim(reader("talla").ToString) & "·#·" & Trim(reader("color").ToString) & "'"))
                            If productosWeb.Count > 0 Then
                                productosWeb(0).Item("CantidadEW") = reader("stock")
                            End If
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Stock Lotes: " & Trim(reader("articulo")) & ", talla='" & reader("talla") & "', color='" & reader("color") & "'"
                        End If
                    End If
                    ' para flush y tener la barra y la pantalla  refrescada
                    Application.DoEvents()

                Loop
                reader.Close()

            End If

            myLog("Cargamos stock virtual si no se omitió por el usuario", True, True)
            ' que no reste el stock virtual hasta el momento que se haga un pedido, por lo tanto no es stock real.
            If RecuperarValoresConfiguracion("NoRestarPedive", False).ToString = "False" Then


                DisplayAndLog_listbox2(Now() & " Restando pedidos de venta al stock")
                reader = myERP.getERP_RestarPedive()
                Do While reader.Read()
                    If PararProcesoStock Then
                        Exit Do
                    End If
                    ' Sales-order units are subtracted with "-" both in the ERP and from
                    ' CantidadEW. For example, a web row at 10 with 3 units on order becomes 7.
                    If Trim(reader("talla").ToString) = "" And Trim(reader("color").ToString) = "" Then

                        If ActualizarEnEW Then
                            myLog("  UPDATE articulo codigo='" & reader("articulo") & "'", True, True)
                            myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("unidadespedidosventa")), "-")
                        End If
                        If ActualizarEnWeb Then
                            productoWeb = DtProductosEnWebReal.Rows.Find(reader("articulo"))
                            If Not IsNothing(productoWeb) Then
                                productoWeb.Item("CantidadEW") -= reader("unidadespedidosventa")
                            End If
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Pedidos venta: " & Trim(reader("articulo"))
                        End If
                    Else
                        If ActualizarEnEW Then
                            myLog("UPDATE PVPCOL codigo='" & reader("articulo") & "'", True, True)
                            Try
                                ' Only the combination update is wrapped. A failure is logged with
                                ' the row values and the pass continues, while an article-level
                                ' failure reaches the outer handler.
                                myERP.update_pvpcol_stockultimo(reader("articulo"), reader("talla"), reader("color"), reader("unidadespedidosventa"), "-")
                            Catch exc As Exception
                                myLog("Error en ejecutar update_pvpcol_stockultimo con valores: " & reader("articulo") & " " & reader("talla") & " " & reader("color") & " " & reader("unidadespedidosventa") & " -", True, True)
                            End Try


                        End If
                        If ActualizarEnWeb Then
                            'Recuperamos el producto 
                            Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select(("ReferenceArticulo='" & reader("articulo") & "' and Reference='" & Trim(reader("articulo")) & "·#·" & Trim(reader("talla").ToString) & "·#·" & Trim(reader("color").ToString) & "'"))
                            If productosWeb.Count > 0 Then
                                productosWeb(0).Item("CantidadEW") = productosWeb(0).Item("CantidadEW") - reader("unidadespedidosventa")
                            End If
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Pedidos venta: " & Trim(reader("articulo")) & ", talla='" & reader("talla") & "', color='" & reader("color") & "'"
                        End If

                    End If
                    Application.DoEvents()
                Loop
            End If

            ' This Close sits outside the If, so it closes whichever reader was assigned last,
            ' including when the sales-order pass was skipped.
            reader.Close()

            ' que no sume el pedico hasta el momento que sube al eroki
            myLog("pedidos de compra", True, True)
            ' Purchase-order units are added with "+", and only when the setting reads exactly
            ' "False".
            If RecuperarValoresConfiguracion("NoSumarPedico", False).ToString = "False" Then
                DisplayAndLog_listbox2(Now() & " Sumando pedidos de compra al stock")

                reader = myERP.getERP_sumarPediCo()
                Do While reader.Read()
                    ' Each purchase-order row has its own Try, so one bad row is logged and the
                    ' loop moves to the next row.
                    Try
                        If PararProcesoStock Then
                            Exit Do
                        End If
                        If Trim(reader("talla").ToString) = "" And Trim(reader("color").ToString) = "" Then
                            If ActualizarEnEW Then myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("unidadespedidoscompra")), "+")
                            If ActualizarEnWeb Then
                                productoWeb = DtProductosEnWebReal.Rows.Find(reader("articulo"))
                                If Not IsNothing(productoWeb) Then
                                    productoWeb.Item("CantidadEW") += reader("unidadespedidoscompra")
                                End If
                            End If

                            If modoConsola = False Then
                                Form1.SyncStatusLabel.Text = "Pedidos compra: " & Trim(reader("articulo"))
                            End If
                        Else
                            If ActualizarEnEW Then myERP.update_pvpcol_stockultimo(reader("articulo"), reader("talla"), reader("color"), reader("unidadespedidoscompra"), "+")
                            If ActualizarEnWeb Then
                                'Recuperamos el producto 
                                Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select(("ReferenceArticulo='" & reader("articulo") & "' and Reference='" & Trim(reader("articulo")) & "·#·" & Trim(reader("talla").ToString) & "·#·" & Trim(reader("color").ToString) & "'"))
                                If productosWeb.Count > 0 Then
                                    productosWeb(0).Item("CantidadEW") += reader("unidadespedidoscompra")
                                End If
                            End If

                            If modoConsola = False Then
                                Form1.SyncStatusLabel.Text = "Pedidos compra: " & Trim(reader("articulo")) & ", talla='" & reader("talla") & "', color='" & reader("color") & "'"
                            End If
                        End If
                        Application.DoEvents()
                    Catch ex As Exception
                        myLog("Error en sumar pedido de compra al stock. " & ex.ToString, True, True)
                    End Try
                Loop


            End If
            reader.Close()

            ' Stock minimo
            myLog("Stock minimo", True, True)
            ' Minimum stock is subtracted only when the setting reads exactly "True". Its separate
            ' count resets the progress bar for this pass.
            If RecuperarValoresConfiguracion("RestarStockMin", False).ToString = "True" Then
                DisplayAndLog_listbox2(Now() & " Restando stock mínimo.")
                ' SYNC
                numRegs = myERP.getERP_RestarStockMin_count()
                cont = 0
                If modoConsola = False Then
                    Form1.SyncProgressBar.Maximum = numRegs
                End If
                reader = myERP.getERP_RestarStockMin()
                Do While reader.Read
                    Try
                        cont += 1
                        If PararProcesoStock Then
                            Exit Do
                        End If
                        If modoConsola = False Then
                            Form1.SyncProgressBar.Value = cont
                        End If
                        If PararProcesoStock Then
                            Exit Do
                        End If
                        ' An lcolor of 0 or False treats the article as having no sizes or
                        ' colours. Otherwise the ERP gets "%" for both size and colour, and every
                        ' web combination of the article is reduced.
                        If reader("lcolor") = 0 Or reader("lcolor") = False Then
                            If ActualizarEnEW Then myERP.update_articulo_stockultimo(reader("articulo"), Str(reader("minimo")), "-")
                            If ActualizarEnWeb Then
                                productoWeb = DtProductosEnWebReal.Rows.Find(reader("articulo"))
                                If Not IsNothing(productoWeb) Then
                                    productoWeb.Item("CantidadEW") = productoWeb.Item("CantidadEW") - reader("minimo")
                                End If
                            End If
                        Else
                            If ActualizarEnEW Then myERP.update_pvpcol_stockultimo(reader("articulo"), "%", "%", Str(reader("minimo")), "-")
                            If ActualizarEnWeb Then
                                Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select("ReferenceArticulo='" & reader("articulo") & "'")
                                If productosWeb.Count > 0 Then
                                    ' Each combination loses the full minimum. With a minimum of
                                    ' 2, combinations at 5 and 1 become 3 and -1.
                                    For i = 0 To productosWeb.Count - 1
                                        productosWeb(i).Item("CantidadEW") = productosWeb(i).Item("CantidadEW") - reader("minimo")
                                    Next
                                End If
                            End If
                        End If
                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Stock mínimo(" & cont & "/" & numRegs & "): " & Trim(reader("articulo")) & ""
                        End If
                    Catch ex As Exception
                        ' The per-row catch logs the item counter and the article, and the loop
                        ' carries on with the next row.
                        myLog("ERROR en calcularsubirStock, stock minimo. item:[" & cont & "] " & Trim(reader("articulo")) & vbCrLf & ex.ToString, True, True)
                    End Try
                Loop
            End If
            reader.Close()

            ' ahora descargamos info de lso pedidos de venta web para ir restado al stock
            myLog("descarga info de pedidos de venta en web", True, True)
            ' Order lines are read from the web shop's MySQL database, not from the ERP. Their
            ' units are subtracted like ERP sales orders.
            Dim detallesdedorden As MySqlDataReader = myeShop.getOrderDetails()
            Dim tablicadividida() As String
            Dim strArticulo As String = ""
            Dim strTalla As String = ""
            Dim strColor As String = ""

            While detallesdedorden.Read()
                If PararProcesoStock Then
                    Exit While
                End If
                ' The web reference is split on "·#·". "A1·#·M·#·RED" gives A1, M and RED, while
                ' "A1" alone gives A1 with a blank size and colour.
                tablicadividida = Split(Trim(detallesdedorden("product_reference").ToString), "·#·")
                strArticulo = Trim(tablicadividida(0))
                If UBound(tablicadividida) > 0 Then strTalla = Trim(tablicadividida(1)) Else strTalla = ""
                If UBound(tablicadividida) > 1 Then strColor = Trim(tablicadividida(2)) Else strColor = ""
                ' And binds tighter than Or, so a COMPRA size is cleared whatever the colour, and
                ' a RESERVA size only when the colour is blank. With both blank, the line counts
                ' against the article.
                If strTalla = "COMPRA" Or strTalla = "RESERVA" And strColor = "" Then strTalla = ""
                If Trim(strTalla) = "" And Trim(strColor) = "" Then
                    If ActualizarEnEW Then
                        myERP.update_articulo_stockultimo(strArticulo, Str(detallesdedorden("unidadespedidosventa")), "-")
                        DisplayAndLog_listbox4("Debug Articulo PEndientes REstar Stock EW: codigo='" & strArticulo & "'")
                    End If

                    If ActualizarEnWeb Then
                        productoWeb = DtProductosEnWebReal.Rows.Find(strArticulo)
                        If Not IsNothing(productoWeb) Then
                            productoWeb.Item("CantidadEW") -= detallesdedorden("unidadespedidosventa")
                        End If
                    End If

                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Pedidos web artículo: " & strArticulo
                    End If
                Else
                    If ActualizarEnEW Then
                        myERP.update_pvpcol_stockultimo(strArticulo, strTalla, strColor, Str(detallesdedorden("unidadespedidosventa")), "-")
                        DisplayAndLog_listbox4("Debug PVPCOL PEndientes REstar Stock EW: codigo='" & strArticulo & "'")
                    End If
                    If ActualizarEnWeb Then
                        ' This lookup filters on Reference alone. The earlier passes filter on
                        ' ReferenceArticulo as well.
                        Dim productosWeb = DtProductosePrestaShop_TallasYColores.Select("Reference='" & strArticulo & "·#·" & strTalla & "·#·" & strColor & "'")
                        If productosWeb.Count > 0 Then
                            productosWeb(0).Item("CantidadEW") -= detallesdedorden("unidadespedidosventa")
                        End If
                    End If

                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Pedidos web artículo: " & strArticulo & ", talla='" & strTalla & "', color='" & strColor & "'"
                    End If
                End If
                Application.DoEvents()

            End While
            detallesdedorden.Close()

            'con toda la informacion para actualizar el stock creada lo cargamos sobre la tabla definitiva del almacen y cargamos los valores definitivos.
            If ActualizarEnEW Then
                If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                    myERP.update_stockdesdeTallasyColores()
                End If


            End If

            myLog("Se actualizan; si esta activo, en la web", True, True)
            If ActualizarEnWeb Then

                ' Only products whose web quantity differs from the calculated CantidadEW are
                ' sent. A product at 4 on the web and 7 calculated is updated to 7, and one
                ' already at 7 is skipped.
                Dim productosEnWebDesfasados = DtProductosEnWebReal.Select("quantity<>CantidadEW")
                DisplayAndLog_listbox2(Now() & " Actualizando stock de la web: " & productosEnWebDesfasados.Count & " productos")
                Dim j As Integer = productosEnWebDesfasados.Count - 1
                ' X is not declared in this method. Its value is reset before each web loop and is
                ' left at the row count when the loop ends.
                X = 0

                While X <= j
                    If PararProcesoStock Then
                        Exit While
                    End If

                    DisplayAndLog_listbox2(Now() & " Act. stock en la web(" & X & " de " & productosEnWebDesfasados.Count & "): " & productosEnWebDesfasados(X).Item("reference") & " qty:" & productosEnWebDesfasados(X).Item("CantidadEW"))

                    If Not modoConsola Then
                        Form1.SyncStatusLabel.Text = "Act. stock en la web(" & X & " de " & productosEnWebDesfasados.Count & "): " & productosEnWebDesfasados(X).Item("reference")
                    End If
                    ' Each product is updated by id_product with the calculated quantity. A
                    ' failure here is not caught locally, so it ends the calculation through the
                    ' outer handler.
                    myeShop.updateProductQty(productosEnWebDesfasados(X).Item("id_product"), productosEnWebDesfasados(X).Item("CantidadEW"))


                    ' actualizamos el stock de los productos de la web que son a su vez producto de reserva si es que esta activado el meta campo de tarifaReserva en el pS.

                    If Not Trim(RecuperarValoresConfiguracion("TarifaReserva", False).ToString) = "" Then
                        Dim drReserva As DataRow
                        Try
                            drReserva = productosEnWebDesfasados(X)
                            reader2 = myERP.getERP_productoReservas(drReserva("reference"))
                            If reader2 IsNot Nothing Then reader2.Close()
                            myeShop.updateProductQtyRef(drReserva("reference").ToString, drReserva("CantidadEW"))
                        Catch ex As Exception
                            myLog("Error en calcular stock para producto " & productosEnWebDesfasados(X)("reference") & " donde no se puede mirar los productos de reservas" & ex.ToString, True, True)
                        End Try
                    End If

                    X = X + 1
                End While

                ' Combinations are pushed separately by id_product_attribute, using the same
                ' differs-from-web filter as the products.
                Dim productosWebConTallas = DtProductosePrestaShop_TallasYColores.Select("quantity<>CantidadEW")
                DisplayAndLog_listbox2(Now() & " Actualizando stock de tallas-colores de la web: " & productosWebConTallas.Count & " productos+talla+color")
                j = productosWebConTallas.Count - 1
                X = 0
                While X <= j
                    If PararProcesoStock Then
                        Exit While
                    End If
                    DisplayAndLog_listbox2(Now() & " Act. stock en la web (" & X & " de " & productosWebConTallas.Count & ": " & productosWebConTallas(X).Item("reference"))
                    If Not modoConsola Then
                        Form1.SyncStatusLabel.Text = "Act. stock en la web (" & X & " de " & productosWebConTallas.Count & ": " & productosWebConTallas(X).Item("reference")
                    End If
                    myeShop.updateProductStockAttribute(productosWebConTallas(X).Item("id_product_attribute"), productosWebConTallas(X).Item("CantidadEW"))
                    X = X + 1
                End While

                ' This cleanup runs only after both web loops, and only when the web was updated.
                myeShop.cleanupPostCalcularSubirStock()
            End If
            DisplayAndLog_listbox2("***********************************" & vbCrLf & "Stock actualizado." & vbCrLf & "***********************************")
        Catch ex As Exception
            ' Any uncaught error ends the calculation here. The log includes the line number of
            ' the first stack frame, which is available only when debug symbols are present.
            Dim st As New StackTrace(ex, True)
            DisplayAndLog_listbox2("***********************************" & vbCrLf & "Error actualizando Stock. PROGRAMA PARADO" & vbCrLf & ex.ToString & vbCrLf & "Line number:" & st.GetFrame(0).GetFileLineNumber().ToString() & vbCrLf & "***********************************")
        End Try


        ' The closing cron and listing hooks run after the Try block, so they follow both the
        ' successful path and the error path.
        EjecutarCrons(3)
        EjecutarListados(3)

        ' The confirmation email is also sent after the Try block. It goes to the configured
        ' address, naming the active shop and the web's start URL.
        If RecuperarValoresConfiguracion("EmailSubidaStock", False).ToString = "True" Then
            Dim strBody As String = "Se ha finalizado correctamente a las " & Now() & " la subida de stock a la web: " & RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString.Trim
            EnvioEmail(RecuperarValoresConfiguracion("EmailConfirm", False).ToString.Trim, "Subida de stock a " & Tienda_activa, strBody, "", "")
        End If

    End Sub

End Module
