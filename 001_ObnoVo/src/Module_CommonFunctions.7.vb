' Pushes prices from the ERP to the web shop database in one long routine, SubirOfertas, which
' runs a chain of passes over module-level state: the stop flags PararProcesoPrecios and
' jumpCurrentLoop, modoConsola, and the myERP and myeShop data gateways. The main pass walks the
' web products. For each one it recomputes the net base price and recommended price, then rebuilds
' the specific prices, offers and size/colour price impacts for every ERP tariff. Each web
' specific price or attribute that is matched gets existe set to 1. Later passes rely on those
' marks: unmarked attributes are reset to price 0 and unmarked specific prices are deleted.
' Optional passes, each switched on by a configuration value, then sync customer groups, customer
' and discount-line prices, general customer discounts and line discounts, before featured
' products are rebuilt and the closing crons, listings and notification email run.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports MetroFramework
Imports System.Net.NetworkInformation
Imports WinSCP
Imports System.ComponentModel
Imports Gestion_Hoteles
Imports ObnoVo.Module_EurowinStock
Imports System.Management
Imports System.Security.Permissions

Partial Public Module Module_CommonFunctions


    ''' <summary>
    ''' Runs the whole price upload. PararProcesoPrecios is tested at several checkpoints. Some of
    ''' them leave with Exit Sub and so skip the closing crons, listings, email and status reset;
    ''' others only leave the current loop and let the later passes run. Errors inside a product,
    ''' tariff or client step are logged and the run moves on. Anything that escapes those handlers
    ''' reaches the broad handler near the end, which logs it and then falls through to the closing
    ''' steps.
    ''' </summary>
    Public Sub SubirOfertas()
        Dim idArticulo As String = ""
        Dim myReader As SqlClient.SqlDataReader
        Dim myReader2 As SqlClient.SqlDataReader
        ' Pvp and pvpr hold the current product's base and recommended prices. They are read from
        ' the ERP and divided down to net values when the tariff they come from includes VAT,
        ' before being compared with the web or used as reference prices in the tariff loop.
        Dim Pvp As Double = 0
        Dim pvpr As Double = 0
        Dim Precio As Double = 0
        Dim iva As Double = 0
        Dim DTO_Oferta As Double = 0
        Dim OfertaDesde As Double = 0
        Dim PvpOferta_tarifa As Double = 0
        Dim PvpOferta_tarifa_recomendado As Double = 0
        Dim Descuento As Double = 0
        Dim ofertaFecha_fin As DateTime
        Dim ofertaFecha_in As DateTime
        Dim tipoDescuento As String = ""
        Dim PrecioNetoVariacion As Double = 0
        Dim ActualizarPrecioPrincipal As Boolean
        ' Recomputed for each product. When True, the base prices come from the highest
        ' size/colour price and the per-variation price pass runs inside every tariff iteration.
        Dim TallaColorPrecio As Boolean = False

        ' Checked before the opening crons so that a stop already requested ends the run with
        ' nothing executed.
        If PararProcesoPrecios = True Then
            Exit Sub
        End If

        Try
            ' The opening crons and listings receive 6 and the closing ones at the end receive 5.
            ' A failure here is only logged and the price work still goes ahead.
            myLog("Ejecutando los crons de inicio de SubirOfertas. Momento=6", True, True)
            'EJECUTAR CRONS
            EjecutarCrons(6)

            If PararProcesoPrecios = True Then
                Exit Sub
            End If

            myLog("Ejecutando los listados de inicio de SubirOfertas. Momento=6", True, True)
            'EJECUTAR LISTADOS
            EjecutarListados(6)
        Catch ex As Exception
            myLog("Error en ejecutar los crons de inidio de SubirOfertas. Momento=6", True, True)
        End Try


        If PararProcesoPrecios = True Then
            Exit Sub
        End If
        ' Form updates are guarded by modoConsola so the routine can run headless. Here the
        ' progress bar and both labels are reset for the price pass.
        If modoConsola = False Then
            Form1.SyncProgressBar.Value = 0
        End If
        If modoConsola = False Then
            Form1.SyncActionLabel.Text = "Precios"
        End If
        If modoConsola = False Then
            Form1.SyncStatusLabel.Text = ""
        End If


        Try
            DisplayAndLog_listbox3(Now & " Obtenemos idioma principal")
            '**************************************************************************************************
            ' NUEVA VERSION V.2.2.2 - CONSIDERACION ENTRE OFERTAS DE ARTICULOS CON VARIACIONES Y TARIFA ESPECIFICA
            '**************************************************************************************************
            ' 1.- SE CARGA LA TABLA CON LAS VARIACIONES DE TALLA Y COLOR EXISTENTES EN LA WEB
            ' 2.- SE CARGA LA TABLA DE OFERTAS (PREDETERMINADAS) EXISTENTES EN LA WEB
            ' 3.- SE RELACIONA LAS TABLAS CON LOS ARTICULOS VIGENTES DE OFERTA EN EURO
            ' 4.- SE CARGA LA TABLA DE PRECIOS ESPECIFICOS POR LINEA DE DESCUENTO Y CLIENTE EXISTENTES EN LA WEB
            ' 5.- SE UTILIZA LA RELACION ESTABLECIDA ENTRE TABLAS PARA COMPROBAR LAS OFERTAS ESTABLECIDAS
            ' 6.- SE ESTABLECEN TODAS LAS OFERTAS VIGENTES EN EURO AL ARTICULO SI HAY TARIFA, PUDIENDO HABER PLU O VARIACIONES DE TALLA/COLOR
            '**************************************************************************************************

            Id_lang_Principal = myeShop.getLangDefault
            ' Selects every language row except the main one. The filter is built by text
            ' concatenation, so Id_lang_Principal is inserted as a bare number.
            RowsIdiomas = TablaIdiomas.Select("id_lang_tabla>0 and id_lang_tabla<>" & Id_lang_Principal)
            ' idiomasSubir starts as "0". When IdiomasSubir is True, each other language id is
            ' appended after a comma, so ids 2 and 3 give "0,2,3".
            Dim idiomasSubir As String = "0"

            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                For i As Integer = 0 To RowsIdiomas.Count - 1
                    If Not RowsIdiomas(i)("id_lang_tabla") = Id_lang_Principal Then
                        idiomasSubir += IIf(idiomasSubir = "", "", ",") & RowsIdiomas(i)("id_lang_tabla").ToString
                    End If
                Next
            End If
            '*************************************************************************************
            'obtenemos el IVA y pvp y pvpr de las tarifas de los articulos eshop y comprobamos si el precio es el mismo que el de la tarifa principal del articulo en la web
            '*************************************************************************************
            'Descargamos las tarifas
            Dim myConnectionTarifas As SqlClient.SqlDataAdapter = myERP.getERP_tarifasDatatable
            Dim TablaTarifasERP As New DataTable
            ' TablaTarifasERP is read once and reused for every product. It supplies the shop
            ' tariff's VAT flag and acts as the outer list of the per-tariff loop.
            myConnectionTarifas.Fill(TablaTarifasERP)

            Dim rowscount As Integer = 0

            DisplayAndLog_listbox3(Now & " Descargando tarifas-ofertas")


            'Hacemos una copia de los specific prices que hay en la web para posteriormente borrarlos si es necesario
            Dim tablaSpecificPrices As New DataTable
            Dim myconnectionTablaSpecificPrices As MySql.Data.MySqlClient.MySqlDataAdapter = myeShop.getOfertasArticulos2
            ' Snapshot of the web specific prices, taken before any change. The reconcile step
            ' sets existe to 1 on each row it matches, and the cleanup pass after the product loop
            ' deletes rows still without that mark, so the query has to return an existe column
            ' whose starting value is not 1.
            myconnectionTablaSpecificPrices.Fill(tablaSpecificPrices)

            'Descargamos tabla de articulos web para comparar si hay diferencias de precio
            Dim tablaArticulos As New DataTable
            Dim myconnectionArticulos As MySql.Data.MySqlClient.MySqlDataAdapter = myeShop.getArticulosWeb
            ' tablaArticulos drives the main loop. Its price and pvpr columns are compared with
            ' the freshly computed Pvp and pvpr to decide whether the base price is rewritten.
            myconnectionArticulos.Fill(tablaArticulos)

            'Descargamos tabla de articulos eshop de atributos (colores y tallas) para actualizar el precio especial de colores y tallas
            Dim tablaPrecioAtributos As New DataTable
            ' Case-insensitive matching lets the reference lookup in the size/colour pass find a
            ' web attribute whose reference differs from the ERP one only in letter case.
            tablaPrecioAtributos.CaseSensitive = False
            Dim myConnectionTablaPrecioAtributos As MySql.Data.MySqlClient.MySqlDataAdapter = myeShop.getSubirPrecioTallasColores2
            ' Its existe column works like the one in tablaSpecificPrices: the variation pass sets
            ' it to 1 and the reset pass after the loop zeroes the price of every attribute left
            ' unmarked.
            myConnectionTablaPrecioAtributos.Fill(tablaPrecioAtributos)

            Dim rowsTarifaERP() As DataRow
            Dim DtoliGroupe As Integer
            Dim x As Integer
            ' Start time for the throughput estimate shown in the status label.
            Dim startTime As DateTime = Now
            Dim angle As Double
            Dim totalSecondsProcess As Double

            If modoConsola = False Then
                Form1.SyncProgressBar.Maximum = tablaArticulos.Rows.Count
            End If
            If modoConsola = False Then
                Form1.ToolStripSplitButton1.Enabled = True
            End If
            If modoConsola = False Then
                Form1.ToolStripSplitButton1.Visible = True
            End If

            myLog("Tenemos un total de " & tablaArticulos.Rows.Count & " elementos a sincronizar", True, True)

            ' One iteration per web product. The order is: read the ERP base prices, update the
            ' product's own price, then for each ERP tariff build candidate rows, reconcile them
            ' with the web specific prices and, when size/colour pricing applies, adjust the
            ' variation price impacts.
            For i As Integer = 0 To tablaArticulos.Rows.Count - 1

                Try
                    Try
                        ' angle is products per second. For example, 120 products after 60 elapsed
                        ' seconds give 120/60.1, about 2.0 per second. With 1000 products the
                        ' remaining time is (1000-120)/60/2.0, about 7.3 minutes. At i = 0 angle
                        ' is 0 and the Double division yields infinity instead of throwing.
                        angle = i / (DateDiff(DateInterval.Second, startTime, Now) + 0.1) ' no dividir entre 0
                        totalSecondsProcess = (tablaArticulos.Rows.Count - i) / 60 / angle
                        If modoConsola = False Then
                            Form1.SyncProgressBar.Value = i
                        End If

                    Catch ex As Exception
                        myLog("Error calculant temps promig per article" & ex.ToString, True, True)
                    End Try

                    Try

                        ' Both flags end the product loop, but the cleanup passes still run.
                        ' jumpCurrentLoop stays set, so the attribute reset and the specific-price
                        ' cleanup also stop at their first row and the price-0 deactivation is
                        ' skipped.
                        If PararProcesoPrecios = True Then
                            Exit For
                        End If

                        If jumpCurrentLoop = True Then
                            myLog("JUMP", True, True)
                            Exit For
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Precios de producto(" & i & " de " & tablaArticulos.Rows.Count & ") : Quedan " & totalSecondsProcess.ToString("F1") & " min (" & angle.ToString("F1") & "art/s) :: " & tablaArticulos.Rows(i)("codigo") & " "
                        End If
                        idArticulo = tablaArticulos.Rows(i)("IdArticulo")

                        DisplayAndLog_listbox3("Tarifas del producto:[" & idArticulo & "] " & tablaArticulos.Rows(i)("codigo"))
                        ' Lets pending UI events run between products, so the form stays
                        ' responsive during the long loop.
                        Application.DoEvents()
                    Catch ex As Exception
                        myLog("Error A - " & i & " - " & ex.ToString, True, True)
                    End Try

                    '******************************************************************************
                    ' 2.- CARGAMOS LA TABLA ROWS CON LAS DIFERENTES TARIFAS
                    '******************************************************************************
                    '****************************************
                    'Obtencion de PVP prerender iva trucnate resolud=6 decimales y revisar si paÑoan el descuento
                    '****************************************
                    'Description: Cargamos el IVA y PVP de la tarifa principal pedida
                    Try
                        ' Reads iva, pvp, pvpr, lcolor and actua_colo for the product code. When
                        ' no row comes back the reader is simply closed and none of those values
                        ' are read.
                        myReader = myERP.getERP_GetTarifasTallayColor(tablaArticulos.Rows(i)("codigo"))
                        'obtenemos el iva
                        If myReader.Read = True Then
                            ' Size/colour pricing needs all three conditions: the TallaColorPrecio
                            ' setting is True, lcolor is true and actua_colo equals 2.
                            If RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString = "True" And myReader("lcolor").ToString = True And myReader("actua_colo").ToString = 2 Then
                                TallaColorPrecio = True
                            Else
                                TallaColorPrecio = False
                            End If
                            ' iva is a percentage. A value of 21 makes every net conversion below
                            ' divide by 1.21.
                            iva = myReader("iva").ToString
                            '*****************************************
                            '*****************************************
                            ' CALCULO DE PRECIO PRESTASHOP
                            '*****************************************
                            '*****************************************
                            Pvp = myReader("pvp").ToString
                            pvpr = myReader("pvpr").ToString
                            myReader.Close()
                            ' With size/colour pricing the base prices are replaced by the highest
                            ' variation price. The variation pass later stores each variation as a
                            ' difference from the tariff price Precio.
                            If TallaColorPrecio = True Then
                                myReader = myERP.getERP_GetPrecioMaxTallayColor(tablaArticulos.Rows(i)("codigo"))
                                If myReader.Read Then
                                    Pvp = myReader("pvp").ToString
                                    pvpr = myReader("pvpr").ToString
                                End If
                                myReader.Close()
                            End If
                            ' Finds the configured shop tariff by its code. Only when that tariff
                            ' includes VAT is Pvp converted to net.
                            rowsTarifaERP = TablaTarifasERP.Select("codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'")
                            If rowsTarifaERP.Count > 0 Then
                                If rowsTarifaERP(0)("iva_inc") = True Then
                                    ' Removes VAT and keeps six decimals. For example, 121 at 21%
                                    ' gives 121 / 1.21 = 100.
                                    Pvp = Math.Round(Pvp / (1 + iva / 100), 6)
                                    DisplayAndLog_listbox3(" PVP Tarifa principal= " & Pvp.ToString)
                                End If
                            End If
                            'obtenemos el pvpr (en caso que se haya incluido la tarifa del PVPR en la configuracion)
                            If Trim(RecuperarValoresConfiguracion("TarifaPVPR", False).ToString) <> "" Then
                                myReader = myERP.getERP_tarifaPVPRWeb
                                If myReader.Read = True Then
                                    If myReader("iva_inc") = True Then
                                        pvpr = Math.Round(pvpr / (1 + iva / 100), 6)
                                        DisplayAndLog_listbox3("Tarifa PVPR = " & pvpr.ToString)
                                    End If
                                End If
                                myReader.Close()
                            End If
                        Else
                            myReader.Close()
                        End If

                    Catch ex As Exception
                        myLog("ERROR actualizando GetTarifasTallayColor. " & ex.ToString, True, True)
                    End Try

                    '*******************************************************************************
                    ' 3.- ACTUALIZACION DEL PRECIO BASE PS_PRODUCT
                    '*******************************************************************************

                    Try
                        ActualizarPrecioPrincipal = False
                        ' VB converts the web's string value to Double for the comparison. A
                        ' difference in either price makes a single updateProductPrice call that
                        ' writes both Pvp and pvpr.
                        If Not tablaArticulos.Rows(i)("price").ToString = Pvp Then
                            ActualizarPrecioPrincipal = True
                            DisplayAndLog_listbox3(String.Format("->Modificado precio principal del producto {0} ", idArticulo) & tablaArticulos.Rows(i)("codigo"))
                        End If
                        'Comparamos si el pvpr de Euro coincide con el rrp del eshop y si es diferente se cambia
                        If Not tablaArticulos.Rows(i)("pvpr").ToString = pvpr Then
                            ActualizarPrecioPrincipal = True
                            DisplayAndLog_listbox3(String.Format("->Modificado precio recomendado del producto {0} ", idArticulo) & tablaArticulos.Rows(i)("codigo"))
                        End If
                        If ActualizarPrecioPrincipal = False Then
                            DisplayAndLog_listbox3(String.Format(" No se detectan modificaciones en el pvp p pvpr del producto {0} ", idArticulo) & tablaArticulos.Rows(i)("codigo"))
                        Else
                            myeShop.updateProductPrice(idArticulo, Pvp, pvpr)
                        End If
                    Catch ex As Exception
                        myLog("ERROR actualizando precio principal. " & ex.ToString, True, True)
                    End Try

                    '*******************************************************************************
                    ' 4.- ACTUALIZACION DEL PRECIO SI EXISTEN VARIACIONES POR TARIFA ESPECIFICA A LA PRINCIPAL DEL PRODUCTO
                    '*******************************************************************************
                    Try
                        ' Every ERP tariff is processed for every product, so the ERP calls inside
                        ' grow with products times tariffs. An error in one tariff is logged and
                        ' the next tariff still runs.
                        For TarifaWebId As Integer = 0 To TablaTarifasERP.Rows.Count - 1
                            Try

                                myLog(String.Format("** tarifa {0}::  predeterminada={1}", Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString), TablaTarifasERP.Rows(TarifaWebId)("predet")), True, True)
                                If PararProcesoPrecios = True Then
                                    Exit For
                                End If

                                If TablaTarifasERP.Rows(TarifaWebId)("predet") = 0 Then
                                    ' A non-default tariff maps to a group id made of "1" followed
                                    ' by the 3-digit character codes of its first and last
                                    ' character. For example, code "A1" gives "1" & "065" & "049"
                                    ' = 1065049.
                                    DtoliGroupe = "1" & Right("0" & Asc(Left(Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString), 1)), 3) & Right("0" & Asc(Right(Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString), 1)), 3)
                                Else
                                    ' Default tariffs all share group 0, the key checked later to
                                    ' decide whether the product's on-sale flag is updated.
                                    DtoliGroupe = "0"
                                End If
                                'Sino existe la clave de tarifa sumint , coexistiran idénticos descuentos para una misma clave. Esto es correcto en prestashop
                                'mas, facilita mucho las cosas desde el punto de vista algiritmico
                                'Description: Obtenemos el pvp de la tarifa que se iterá, si no existe = 0 
                                myReader = myERP.getERP_getTarifaWeb(tablaArticulos.Rows(i)("codigo").ToString, TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString, TallaColorPrecio)
                                ' Precio is this tariff's net price for the product. A row with
                                ' pvp 0 falls back to Pvp, and a missing row gives 0. When the
                                ' tariff includes VAT the price is converted, e.g. 60.5 at 21%
                                ' gives 50.
                                If myReader.Read = True Then
                                    'Description: Si existe la tarifa, si el precio no es cero hay que ajustar el precio sin iva
                                    If Not myReader("pvp").ToString = 0 Then
                                        Precio = myReader("pvp").ToString
                                        If TablaTarifasERP.Rows(TarifaWebId)("iva_inc") = True Then
                                            Precio = Math.Round((Precio) / (1 + iva / 100), 6)
                                        End If
                                    Else
                                        Precio = Pvp
                                    End If
                                Else
                                    Precio = 0
                                End If

                                ' The reader is closed before the next ERP query opens one,
                                ' because myReader is reused for every query in this loop.
                                myReader.Close()

                                '*******************************************************************************
                                ' 4.- CREACION DE TABLA ROWS PARA PROCESAR POSTERIORMENTE EN LA POSICION 5
                                '*******************************************************************************

                                Dim rows As New DataTable
                                'Description: Creamos la tabla de diferentes precios
                                rows.Columns.Add("IdGrupoTarifa", GetType(Integer))
                                ' Rows.Add calls below pass values by position, so they must
                                ' follow this column order: group, price, end date, start date,
                                ' minimum quantity, reduction, type.
                                rows.Columns.Add("PVP_Oferta", GetType(Double))
                                rows.Columns.Add("Oferta_Fecha_fin", GetType(DateTime))
                                rows.Columns.Add("Oferta_Fecha_in", GetType(DateTime))
                                rows.Columns.Add("OfertaDesde", GetType(Integer))
                                rows.Columns.Add("DTO_Oferta", GetType(Double))
                                rows.Columns.Add("TipoDescuento", GetType(String))

                                'Si es una tarifa predeterminada, en la primera pasada se añade el precio sin ofertas
                                ' Si se sabe que tiene ofertas a la vista y visible por API por variacion, no se mete, pues se cargaria el precio con ellas ya diferentes. Ya se cargan las ofertas en cada tarifa
                                If TablaTarifasERP.Rows(TarifaWebId)("predet") = 0 And Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo")) <> Trim(RecuperarValoresConfiguracion("TarifaTienda", False)) And Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo")) <> Trim(RecuperarValoresConfiguracion("TarifaPVPR", False)) Then
                                    ' The baseline has a fixed date span, minimum quantity 0 and
                                    ' amount type with reduction 0.
                                    ofertaFecha_in = "01/01/2021"
                                    ofertaFecha_fin = "01/01/2045"
                                    OfertaDesde = 0
                                    DTO_Oferta = 0
                                    tipoDescuento = "amount"

                                    rows.Rows.Add(DtoliGroupe, Precio, ofertaFecha_fin, ofertaFecha_in, OfertaDesde, DTO_Oferta, tipoDescuento)
                                    myLog(String.Format("Add en lista TablaPreciosEspecificos tarifa {0} Precio:{1}", DtoliGroupe, Precio), True, True)

                                Else 'si es la tarifa de la tienda o la predeterminada pero contiene descuentos propios (Ejm. Black Friday Friday) Hemos de comprobar si las hay para insertarlas

                                    myLog("no se añade en lista TablaPreciosEspecificos por ser tarifa predeterminada", True, True)

                                End If

                                ' The discount reader is opened before the PVPR block because its
                                ' HasRows decides whether the simulated offer row is added.
                                ' HasRows does not advance the reader, so the While loop below
                                ' still reads every discount.
                                myReader = myERP.getERP_tieneDescuentos(tablaArticulos.Rows(i)("codigo"), TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString)

                                If myReader.HasRows Then myLog("Descuentos encontrados para " & tablaArticulos.Rows(i)("codigo"), True, True)

                                'si el pvpr es mayor que la tarifa simulamos la oferta entre pvpr y la tarifa
                                If pvpr > Precio Then
                                    ' The NoSimularOferta setting turns this simulated offer off
                                    ' entirely. The case is only logged.
                                    If RecuperarValoresConfiguracion("NoSimularOferta", False).ToString = "True" Then
                                        myLog("Detectado PVPR > PVP_Tarifa para " & idArticulo & " pero no se inserta por estar NoSimularOferta activado", True, True)
                                    Else
                                        DisplayAndLog_listbox3(Now & " Tarifa PVPR del producto " & tablaArticulos.Rows(i)("codigo") & ": PvpR= " & pvpr & " ,Pvp tarifa=" & PvpOferta_tarifa)
                                        'calculamos el descuento
                                        Try
                                            Descuento = (pvpr - Precio) / pvpr
                                        Catch ex As Exception
                                            DisplayAndLog_listbox3(Now & ex.ToString)
                                        End Try
                                        PvpOferta_tarifa = pvpr
                                        ' The simulated offer runs from the first of January of
                                        ' the current year to the thirty-first of December five
                                        ' years later. The + inside the concatenation adds 5 to
                                        ' the year before it is joined to the text.
                                        ofertaFecha_fin = "31/12/" & Year(Now) + 5
                                        ofertaFecha_in = "01/01/" & Year(Now)
                                        OfertaDesde = 1
                                        DTO_Oferta = Math.Round(Descuento, 6)
                                        ' A zero discount is stored as an amount so that the
                                        ' zero-reduction check in the reconcile step can remove
                                        ' it. Any other value is a percentage.
                                        If DTO_Oferta = 0 Then tipoDescuento = "amount" Else tipoDescuento = "percentage"
                                        'Si no hay ofertas se añade el precio con el PVPR
                                        If Not myReader.HasRows Then
                                            ' Added only when the ERP has no discounts of its own
                                            ' for this tariff, so real discounts take precedence
                                            ' over the simulated one.
                                            rows.Rows.Add(DtoliGroupe, PvpOferta_tarifa, ofertaFecha_fin, ofertaFecha_in, OfertaDesde, DTO_Oferta, tipoDescuento)
                                        End If
                                    End If
                                End If
                                ' Each ERP discount becomes one candidate row. Its price is made
                                ' net when the tariff includes VAT.
                                While myReader.Read
                                    PvpOferta_tarifa = myReader("pvp").ToString
                                    'Si el iva esta incluido se quita el iva del precio
                                    If TablaTarifasERP.Rows(TarifaWebId)("iva_inc") = True Then
                                        PvpOferta_tarifa = Math.Round(PvpOferta_tarifa / (1 + iva / 100), 6)
                                    End If
                                    'descuento generico
                                    If myReader("descuento").ToString = 0 Then 'si no es oferta normal si no oferta_desde
                                        If PvpOferta_tarifa < Precio Then
                                            Try
                                                DTO_Oferta = Math.Round((Precio - PvpOferta_tarifa) * (1 + iva / 100), 6)
                                            Catch ex As Exception

                                            End Try
                                            PvpOferta_tarifa = Precio
                                        Else
                                            DTO_Oferta = 0
                                        End If
                                        ofertaFecha_fin = myReader("fecha_fin").ToString
                                        ofertaFecha_in = myReader("fecha_in").ToString
                                        OfertaDesde = myReader("desde").ToString
                                        tipoDescuento = "amount"
                                    Else 'si es un Dto en % 
                                        ' A percentage discount with no offer price uses the
                                        ' tariff price. For example, descuento 15 becomes
                                        ' reduction 0.15 on Precio.
                                        If PvpOferta_tarifa = 0 Then
                                            PvpOferta_tarifa = Precio
                                        End If
                                        ofertaFecha_fin = myReader("fecha_fin").ToString
                                        ofertaFecha_in = myReader("fecha_in").ToString
                                        OfertaDesde = myReader("desde").ToString
                                        DTO_Oferta = 0
                                        Try
                                            DTO_Oferta = Math.Round(myReader("descuento").ToString / 100, 6)
                                        Catch ex As Exception
                                        End Try
                                        tipoDescuento = "percentage"
                                    End If
                                    ' A minimum quantity of 0 becomes 1, so every ERP discount row
                                    ' is keyed with a minimum quantity of at least 1.
                                    If OfertaDesde = 0 Then OfertaDesde = 1
                                    rows.Rows.Add(DtoliGroupe, PvpOferta_tarifa, ofertaFecha_fin, ofertaFecha_in, OfertaDesde, DTO_Oferta, tipoDescuento)

                                    myLog(String.Format("Descuento encontrado: PVP_Oferta:{0} Oferta_Fecha_in:{1} Oferta_Fecha_fin:{2} OfertaDesde:{3} DTO_Oferta:{4} TipoDescuento:{5} ", PvpOferta_tarifa, ofertaFecha_in, ofertaFecha_fin, OfertaDesde, DTO_Oferta, tipoDescuento), True, True)

                                End While
                                myReader.Close()

                                '****************************************
                                '****************************************
                                '6.- BUCLE PARA CREAR LA TABLA DE OFERTAS (dTO % O CANTIDAD)
                                '****************************************
                                '****************************************
                                'Description: Recorremos el rows
                                For x = 0 To rows.Rows.Count - 1
                                    ' Replays each candidate row into the shared variables. The
                                    ' rest of this loop then works with them exactly as with the
                                    ' values from the ERP readers.
                                    PvpOferta_tarifa = rows.Rows(x)("PVP_Oferta").ToString
                                    DTO_Oferta = rows.Rows(x)("DTO_Oferta").ToString
                                    ofertaFecha_fin = rows.Rows(x)("Oferta_Fecha_fin").ToString
                                    ofertaFecha_in = rows.Rows(x)("Oferta_Fecha_in").ToString
                                    OfertaDesde = rows.Rows(x)("OfertaDesde").ToString
                                    tipoDescuento = rows.Rows(x)("TipoDescuento").ToString

                                    'Description: Buscamos si hay precio específico igual
                                    Dim RowsPreciosEspecificos() As DataRow
                                    'Buscamos si la clave DtoliGroupe del row correspondiente existe en la tabla de precios especificos de la web
                                    Dim instring As String = "id_product=" & idArticulo & " and id_group=" & DtoliGroupe & " and from_quantity=" & Str(OfertaDesde) & " and from=#" & Month(ofertaFecha_in) & "/" & Day(ofertaFecha_in) & "/" & Year(ofertaFecha_in) & "# and to=#" & Month(ofertaFecha_fin) & "/" & Day(ofertaFecha_fin) & "/" & Year(ofertaFecha_fin) & " 23:59:59#"

                                    ' From 1.5 up, the match is limited to product-level rows
                                    ' (id_product_attribute 0). The version is compared as text,
                                    ' so "1.6" passes and "1.4" does not.
                                    If Left(Trim(VersionBBDD), 3) >= "1.5" Then
                                        instring += " and id_product_attribute=0"
                                    End If
                                    ' Matches on product, group, minimum quantity and the exact
                                    ' date span. Dates are written as #month/day/year# literals,
                                    ' and the end date carries 23:59:59, so the web end value has
                                    ' to fall on that second of the offer's last day.
                                    RowsPreciosEspecificos = tablaSpecificPrices.Select(instring)

                                    ' Only the first match is marked, which is enough to keep it
                                    ' out of the later cleanup. Extra matches are handled as
                                    ' duplicates below.
                                    If RowsPreciosEspecificos.Count > 0 Then RowsPreciosEspecificos(0)("existe") = 1

                                    ' A row equal to the base price with no reduction adds
                                    ' nothing, so any matching web prices are deleted here instead
                                    ' of being updated.
                                    If PvpOferta_tarifa = Pvp And DTO_Oferta = 0 Then
                                        'Si el precio de la tarifa actual y el de la oferta son iguales es que la oferta ha sido eliminada o está no activada (pq empieza más adelante)
                                        'además el DTO_Oferta será cero ya que en ERP el precio con oferta se calcula y el DTO_Oferta no se graba
                                        If RowsPreciosEspecificos.Count > 0 Then
                                            'Si existe un precio de oferta en la web que coincide con el de la tarifa o es 0
                                            For j = 0 To RowsPreciosEspecificos.Count - 1
                                                'Se debe de eliminar el precio especifico de la web
                                                myeShop.deleteProductSpecificPrice(RowsPreciosEspecificos(j)("id_specific_price"))
                                            Next
                                        End If
                                    Else 'Si no es oferta
                                        'Si el precio especifico no existe, se inserta. Sino, se modifica si ha habido modificación de precio o se ha borrado el precio de la oferta
                                        If RowsPreciosEspecificos.Count > 0 Then ' Si existe la oferta en la web
                                            ' Updates only when the price, reduction or reduction
                                            ' type differs. The strings from the web are compared
                                            ' with Val results, so VB compares them as numbers.
                                            If Not RowsPreciosEspecificos(0)("price").ToString = Val(PvpOferta_tarifa) Or Not RowsPreciosEspecificos(0)("reduction").ToString = Val(DTO_Oferta) Or Not RowsPreciosEspecificos(0)("reduction_type").ToString = tipoDescuento Then
                                                'si el preu de la oferta es diferente del que hay en la web se actualiza
                                                DisplayAndLog_listbox3(Now & " Actualizamos tarifa-oferta tarifa: " & Trim(TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString) & ". Clave: " & RowsPreciosEspecificos(0)("price").ToString & "|" & Val(PvpOferta_tarifa) & "|" & RowsPreciosEspecificos(0)("from_quantity").ToString & "|" & Val(OfertaDesde) & "|" & RowsPreciosEspecificos(0)("reduction").ToString & "|" & Val(DTO_Oferta) & "|" & RowsPreciosEspecificos(0)("reduction_type").ToString & "|" & tipoDescuento & "|" & Year(CDate(RowsPreciosEspecificos(0)("from").ToString)) & "|" & Year(ofertaFecha_in) & "|" & Month(CDate(RowsPreciosEspecificos(0)("from").ToString)) & "|" & Month(ofertaFecha_in) & "|" & Day(CDate(RowsPreciosEspecificos(0)("from").ToString)) & "|" & Day(ofertaFecha_in) & "|" & Year(CDate(RowsPreciosEspecificos(0)("to").ToString)) & "|" & Year(ofertaFecha_fin) & "|" & Month(CDate(RowsPreciosEspecificos(0)("to").ToString)) & "|" & Month(ofertaFecha_fin) & "|" & Day(CDate(RowsPreciosEspecificos(0)("to").ToString)) & "|" & Day(ofertaFecha_fin))
                                                Application.DoEvents()

                                                'Description: Comprobamos si el pvp de euro es mayor que el precio con el descuento aplicado (aunque se haya introducido manualmente por el cliente).
                                                'En ese caso habra que aplicar el producto ONSALE, aunque no tenga una oferta en EURO
                                                If DtoliGroupe = "0" Then
                                                    If Math.Round(Pvp, 6) > Math.Round(PvpOferta_tarifa * (1 - DTO_Oferta), 6) Then
                                                        myeShop.updateProductOnSale(idArticulo, 1)
                                                    Else
                                                        myeShop.updateProductOnSale(idArticulo, 0)
                                                    End If
                                                End If
                                                myeShop.updateProductSpecificPrice(RowsPreciosEspecificos(0)("id_specific_price"), PvpOferta_tarifa, DTO_Oferta, tipoDescuento)
                                            End If
                                            'Borramos los precios especificos duplicados
                                            If RowsPreciosEspecificos.Count > 1 Then
                                                myLog("Borramos precios especificos duplicados", True, True)
                                                For j = 1 To RowsPreciosEspecificos.Count - 1
                                                    myeShop.deleteProductSpecificPrice(RowsPreciosEspecificos(j)("id_specific_price"))
                                                Next
                                            End If
                                        Else

                                            'Inserto oferta para la tarifa actual del bucle sin la cantidad.
                                            'Buscamos la id de grupo customer en funcion de la tarifa del descuento

                                            DisplayAndLog_listbox3("Insertamos tarifa-oferta tarifa: " & TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString)
                                            Application.DoEvents()

                                            ' The same on-sale rule applies when inserting, again
                                            ' only for the default group.
                                            If DtoliGroupe = "0" Then 'unicamente para la oferta, si es el precio de la oferta anterior no se cambia pues lo acaba de hacer 
                                                If Pvp > PvpOferta_tarifa * (1 - DTO_Oferta) Then
                                                    myeShop.updateProductOnSale(idArticulo, 1)
                                                Else
                                                    myeShop.updateProductOnSale(idArticulo, 0)
                                                End If
                                            End If
                                            ' Inserts a new web specific price for this product,
                                            ' group, minimum quantity and date span with the
                                            ' computed price and reduction.
                                            myeShop.insertProductSpecificPrice(PvpOferta_tarifa, DTO_Oferta, tipoDescuento, idArticulo, DtoliGroupe, OfertaDesde, ofertaFecha_in, ofertaFecha_fin)
                                        End If
                                    End If
                                Next

                                '*******************************************************************************************
                                ' Variaciones de color o talla por tarifa
                                '*******************************************************************************************
                                If TallaColorPrecio = True Then
                                    ' Runs once per tariff. Each ERP variation row for the product
                                    ' and tariff is turned into a price impact on the matching web
                                    ' attribute.
                                    myReader = myERP.getERP_subirOfertasTallasyColores(tablaArticulos.Rows(i)("codigo"), TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString)
                                    While myReader.Read
                                        PvpOferta_tarifa_recomendado = myReader("pvp").ToString
                                        Dim rowsPrecioTallaColor As DataRow()
                                        ' Looks up the web attribute by the variation reference.
                                        ' Apostrophes are doubled so the quoted filter stays
                                        ' valid.
                                        rowsPrecioTallaColor = tablaPrecioAtributos.Select("reference='" & myReader("reference").ToString.Replace("'", "''") & "'")
                                        If rowsPrecioTallaColor.Count > 0 Then
                                            ' Marks the attribute as priced so the reset pass
                                            ' after the loop leaves it alone.
                                            rowsPrecioTallaColor(0)("existe") = 1
                                            'si el precio es 0 se cargara la ofeta general sin variacion de precio sobre el precio del articulo
                                            myReader2 = myERP.getERP_comprobarOfertasVigentesTallasyColores(tablaArticulos.Rows(i)("codigo"), myReader("talla").ToString, myReader("color").ToString, TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString)
                                            If myReader2.Read Then
                                                ' A current offer with pvp 0 is a percentage on the
                                                ' variation price: 60 with descuento 10 gives 54.
                                                ' Otherwise the offer's own price is reduced, so 58
                                                ' with descuento 0 stays 58.
                                                If myReader2("pvp").ToString = 0 Then 'Oferta descuento
                                                    PvpOferta_tarifa_recomendado = PvpOferta_tarifa_recomendado * (1 - myReader2("descuento").ToString / 100)
                                                Else 'Oferta de precio fijo
                                                    PvpOferta_tarifa_recomendado = myReader2("pvp").ToString * (1 - myReader2("descuento").ToString / 100)
                                                End If
                                            End If
                                            myReader2.Close()
                                            'Si iva incl. es true le quitamos el iva para sacar el pvp base de la oferta
                                            If TablaTarifasERP.Rows(TarifaWebId)("iva_inc") = True Then
                                                ' The variation price is made net with this tariff's
                                                ' VAT flag before it is compared with Precio.
                                                PvpOferta_tarifa_recomendado = Math.Round(PvpOferta_tarifa_recomendado / (1 + iva / 100), 6)
                                            End If
                                            'Si el precio neto de la variacion difiere del que tiene el atributo en prestashop se actualiza


                                            PrecioNetoVariacion = Math.Round(PvpOferta_tarifa_recomendado - Precio, 6)
                                            If rowsPrecioTallaColor(0)("price").ToString <> PrecioNetoVariacion Then
                                                myeShop.updateProductAtribute(rowsPrecioTallaColor(0)("id_product_attribute").ToString, PrecioNetoVariacion)
                                            End If

                                        End If
                                    End While
                                    myReader.Close()
                                End If

                                Application.DoEvents()


                            Catch ex As Exception
                                myLog("ERROR en actualizando precios. Articulo: " & TablaTarifasERP.Rows(TarifaWebId)("codigo").ToString & ex.ToString, True, True)
                                ' Closes a reader left open by the failure, so the next tariff can
                                ' open its own reader.
                                If myReader IsNot Nothing AndAlso Not myReader.IsClosed Then myReader.Close()
                            End Try
                        Next
                    Catch ex As Exception
                        myLog("ERROR general en actualizando bucle de distintos precios. " & ex.ToString, True, True)
                    End Try

                Catch ex As Exception
                    myLog("ERROR  actualizando producte. IdArticulo: " & idArticulo & " " & ex.ToString, True, True)
                End Try

            Next

            Application.DoEvents()
            '*******************************************************************************************
            ' ATRIBUTOS SIN OFERTAS, RESET AL PRECIO DEL ARTICULO
            ' Atributos existentes en la web que no han sido tocados por que no tienen oferta vigente. El price esomehor a 0 y han de ser puestos a 0 de precio
            '*******************************************************************************************

            DisplayAndLog_listbox3(Now & " Proceso de limpieza de precios de atributos de tallas y colores")
            Form1.SyncProgressBar.Maximum = tablaPrecioAtributos.Rows.Count
            ' Web attributes that were never matched in the product loop, and so have no current
            ' variation price, get their impact reset to 0. Here, unlike most of the routine, the
            ' progress bar is used without the modoConsola check.
            For x = 0 To tablaPrecioAtributos.Rows.Count - 1
                If jumpCurrentLoop = True Then
                    myLog("JUMP", True, True)
                    Exit For
                End If
                Form1.SyncProgressBar.Value = x
                ' Only nonzero impacts are written, so attributes already at 0 cost no update
                ' call.
                If tablaPrecioAtributos.Rows(x)("existe") = 0 And tablaPrecioAtributos.Rows(x)("price") <> 0 Then
                    myeShop.updateProductAtribute(tablaPrecioAtributos.Rows(x)("id_product_attribute").ToString, 0)
                End If
            Next

            '*******************************************************************************************
            '*******************************************************************************************
            ' COMPROBACION PRODUCTO EN TIENDA ACTIVO y con EXISTENCIAS
            '*******************************************************************************************
            '*******************************************************************************************

            If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False" And jumpCurrentLoop = False Then
                Dim listproductos As String
                listproductos = myeShop.deactivateProductsPrice0()
                If Not listproductos = "" Then
                    myLog("Productos desactivados por precio 0:" & listproductos, True, True)
                    If modoConsola = False Then
                        Form10.TextBox1.Text = listproductos
                    End If
                    If modoConsola = False Then
                        Form10.Show()
                    End If
                End If
            End If
            '*******************************************************************************************
            ' COMPROBACION PRODUCTO MOSTRAR PRECIO
            '*******************************************************************************************
            myeShop.updateMostarPrecio()
            myLog("Cargamos tabla de productos por tienda del producto", True, True)
            ' Runs after the product and attribute passes and before the cleanup of specific
            ' prices, regardless of any configuration flag.
            myeShop.cargarTablasIdShop()

            myLog("Comprobando si se deben de borrar precios especificos", True, True)

            Application.DoEvents()

            'Description: Borraremos los elementos de la tabla de ofertas que no existan en la tabla de offers EURO
            If modoConsola = False Then
                Form1.SyncProgressBar.Maximum = tablaSpecificPrices.Rows.Count
            End If
            ' Second half of the mark-and-sweep over tablaSpecificPrices: every web specific price
            ' not marked in the product loop is a deletion candidate.
            For x = 0 To tablaSpecificPrices.Rows.Count - 1
                If jumpCurrentLoop = True Then
                    myLog("JUMP", True, True)
                    ' This is where the routine clears jumpCurrentLoop, so a jump request ends
                    ' every loop before and including this one, but not the later ones.
                    jumpCurrentLoop = False
                    Exit For
                End If
                If modoConsola = False Then
                    Form1.SyncProgressBar.Value = x
                End If
                If modoConsola = False Then
                    Form1.SyncStatusLabel.Text = "Comprobando precio especifico: " & tablaSpecificPrices.Rows(x)("id_specific_price").ToString
                End If

                'Description: Si el precio no se ha marcado como actualizado (valor 1) en la primera pasada se borra
                Application.DoEvents()
                If Not tablaSpecificPrices.Rows(x)("existe") = 1 Then
                    ' From 1.5 up, only product-level rows (attribute 0) are deleted. Before 1.5,
                    ' every unmarked row is deleted.
                    If Not Left(Trim(VersionBBDD), 3) < "1.5" Then  'en caso de ser la versión 1.5 de prestashop solo se borra a 0 cuando está a 0
                        'Description: Borramos los precios de oferta que no tenga actualización en la primera pasada, es decir, aquellos que ya no esten vigentes en EURO
                        If tablaSpecificPrices.Rows(x)("id_product_attribute") = 0 Then 'solo borramos los precios específicos que al ser 0 (creados en la sincro) no están vigentes

                            myeShop.deleteProductSpecificPrice(tablaSpecificPrices.Rows(x)("id_specific_price").ToString)
                        End If
                    Else 'si el precio ya no está vigente sea ésta una tarifa o una oferta de la tarifa prestashop se marca para ser borrado
                        myeShop.deleteProductSpecificPrice(tablaSpecificPrices.Rows(x)("id_specific_price").ToString)
                    End If
                End If
            Next

            ' Runs after all specific-price changes, so the final on-sale state is based on the
            ' prices left on the web.
            myeShop.setOnSaleSubirOfertas()

            If modoConsola = False Then
                Form1.SyncStatusLabel.Text = "..."
            End If

            If modoConsola = False Then
                Form1.ToolStripSplitButton1.Enabled = False
            End If
            If modoConsola = False Then
                Form1.ToolStripSplitButton1.Visible = False
            End If
            '#######################################################
            '######################################################
            'COMPROBAMOS SI HAY OFERTAS DE DESCUENTO PARA LOS USUARIOS REGISTRADOS O EN GRUPOS
            '#######################################################
            '######################################################
            If RecuperarValoresConfiguracion("SubirDescuenCli", False).ToString = "True" Then

                ' Customer-specific pricing runs in three steps: link web customers to ERP
                ' customers, sync their discount-line groups, then rebuild and upload the specific
                ' prices per customer and per line.
                DisplayAndLog_listbox3(Now & " Subimos precios especificos de clientes. SubirDescuenCli=TRUE")

                ' 1º CARGA DE TODOS LOS CLIENTES DE LA TIENDA ONLINE

                DisplayAndLog_listbox3(Now & " Cargando clientes de la web y relacionando con clientes de Eurowin")
                'Description: Creamos tabla con clientes de prestashop
                Dim tablaClientes As New DataTable
                Dim myclientes As MySqlDataAdapter

                myclientes = myeShop.getMysqlClientesPrecios
                ' The list starts with an empty quoted code ('') so it is never empty in the ERP
                ' query. Each matched code is appended after a comma.
                Dim filtroClientes As String = "''"
                myclientes.Fill(tablaClientes)

                If modoConsola = False Then
                    Form1.SyncProgressBar.Maximum = tablaClientes.Rows.Count
                End If

                Dim Datos_Cliente_Ps As DatosClienteGestion

                For i As Integer = 0 To tablaClientes.Rows.Count - 1

                    If modoConsola = False Then
                        Form1.SyncProgressBar.Value = i
                    End If

                    ' The ERP customer is resolved from the web email together with the list
                    ' returned by GetPrestashopClientsList_ByCIF for that email.
                    Datos_Cliente_Ps = myERP.ObtenerClienteGestion(tablaClientes.Rows(i)("email").ToString, GetPrestashopClientsList_ByCIF(tablaClientes.Rows(i)("email").ToString))


                    ' These three columns have to exist in the result of getMysqlClientesPrecios;
                    ' this code only fills them in.
                    tablaClientes.Rows(i)("CodigoClienteEW") = Datos_Cliente_Ps.Codigocliente
                    tablaClientes.Rows(i)("TarifaEW") = Datos_Cliente_Ps.TarifaEw
                    tablaClientes.Rows(i)("LineaEW") = Datos_Cliente_Ps.LineaEw

                    If Not Trim(Datos_Cliente_Ps.Codigocliente) = "" Then
                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Listando cliente: " & Trim(Datos_Cliente_Ps.Codigocliente)
                        End If
                        If Not filtroClientes = "" Then
                            filtroClientes += ","
                        End If
                        ' Each apostrophe is replaced with '+char(39)+' so the quoted code can go
                        ' into the ERP query text. For example, O'Neil becomes
                        ' 'O'+char(39)+'Neil'.
                        filtroClientes += "'" & Replace(Trim(Datos_Cliente_Ps.Codigocliente), "'", "'+char(39)+'") & "'"

                    End If

                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = Trim(tablaClientes.Rows(i)("email").ToString) & "-" & Datos_Cliente_Ps.Codigocliente
                    End If

                    Application.DoEvents()

                Next
                tablaClientes.AcceptChanges()

                Dim Rows_cli_no_authentificat() As DataRow

                ' Web customers with no ERP code are dropped before grouping, so only linked
                ' customers get groups or prices.
                Rows_cli_no_authentificat = tablaClientes.Select("CodigoClienteEW=''")

                For i = 0 To Rows_cli_no_authentificat.Count - 1
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Borrando cliente sin asociar: " & Trim(Rows_cli_no_authentificat(i)("email").ToString)
                    End If
                    Application.DoEvents()
                    Rows_cli_no_authentificat(i).Delete()
                Next
                tablaClientes.AcceptChanges()

                ' 2º SUBIMOS LOS GRUPOS DE AMBAS APLICACIONES

                DisplayAndLog_listbox3(Now & " Subiendo relación de clientes con grupos de descuento.")
                Application.DoEvents()

                Dim RowsDescuentosCustomerGroup() As DataRow
                Dim Id_Ps_Customer As Integer
                Dim Id_Group As Integer

                ' Tabla CUSTOMER GROUP

                Dim Ps_customer_groupTable As New DataTable

                'Description: Configuramos la tabla mysql de la consulta
                Dim Ps_customer_groupDataTableAdapter As MySql.Data.MySqlClient.MySqlDataAdapter

                'Copiamos todos los datos de la tabla.

                Ps_customer_groupDataTableAdapter = myeShop.getCustomerGroup()
                Ps_customer_groupDataTableAdapter.Fill(Ps_customer_groupTable)

                If modoConsola = False Then
                    Form1.SyncProgressBar.Maximum = tablaClientes.Rows.Count

                End If

                For i = 0 To tablaClientes.Rows.Count - 1

                    If modoConsola = False Then
                        Form1.SyncProgressBar.Value = i
                    End If

                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Cliente grupo descuento: " & Trim(tablaClientes.Rows(i)("CodigoClienteEW").ToString)
                    End If
                    Application.DoEvents()

                    'Description: Obtenemos el valor de id_customer para Prestashop

                    If Not tablaClientes.Rows(i)("lineaEW").ToString.Trim = "" Then

                        ' A discount line maps to a group id made of "2" followed by the 3-digit
                        ' character codes of its first and last character. For example, "AB" gives
                        ' 2065066. The leading 2 keeps these ids apart from the tariff ids, which
                        ' start with 1.
                        Id_Group = "2" & Right("0" & Asc(Left(tablaClientes.Rows(i)("lineaEW").ToString.Trim, 1)), 3) & Right("0" & Asc(Right(tablaClientes.Rows(i)("lineaEW").ToString.Trim, 1)), 3)
                        Id_Ps_Customer = tablaClientes.Rows(i)("id_customer").ToString

                        'Buscamos los precios de customergroup con el Id_Ps_Customer el mismo que el Id_Group
                        'Si no existe se añade, si existe se marca con 1
                        RowsDescuentosCustomerGroup = Ps_customer_groupTable.Select("id_customer=" & Id_Ps_Customer & " and id_group=" & Id_Group)
                        ' An existing customer-group link is marked as kept. A missing one is
                        ' inserted.
                        If RowsDescuentosCustomerGroup.Count > 0 Then
                            'Descuento encontrado, se procede a su actualización
                            RowsDescuentosCustomerGroup(0)("existe") = 1
                        Else
                            'Descuento no encontrado, por tanto se inserta
                            'Buscamos la id de grupo customer en funcion de la tarifa del descuento

                            myeShop.insertCustomerGroup(Id_Ps_Customer, Id_Group)
                        End If
                    End If
                Next

                ' Every fetched customer-group link that was not marked is removed, so the web
                ' links follow the ERP discount lines.
                For i = 0 To Ps_customer_groupTable.Rows.Count - 1
                    If Ps_customer_groupTable.Rows(i)("existe") = 0 Then
                        myeShop.delCustomerGroup(Ps_customer_groupTable.Rows(i)("id_customer"), Ps_customer_groupTable.Rows(i)("id_group"))
                    End If
                Next

                ' 3º - CARGA DE AMBAS TABLAS DE DESCUENTOS: ERP - WEB

                DisplayAndLog_listbox3(Now & " Descargando id de productos de la web")

                Dim ProductosTable As New DataTable
                Dim Productos As MySql.Data.MySqlClient.MySqlDataAdapter

                Productos = myeShop.getProductosPrecios
                ' Built the same way as filtroClientes, starting with '' and quoting each web
                ' reference. It limits the ERP discount query to products that exist on the web.
                Dim Filtroreferences As String = "''"
                Productos.Fill(ProductosTable)

                For i = 0 To ProductosTable.Rows.Count - 1
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Listando Producto: " & Trim(ProductosTable.Rows(i)("reference").ToString)
                    End If
                    If Not Filtroreferences = "" Then
                        Filtroreferences += ","
                    End If
                    Filtroreferences += "'" & Replace(Trim(ProductosTable.Rows(i)("reference").ToString), "'", "'+char(39)+'") & "'"
                    Application.DoEvents()
                Next

                DisplayAndLog_listbox3(Now & " Descargando id de atributos de productos de la web")

                Dim ProductosAtributosTable As New DataTable
                Dim ProductosAtributos As MySql.Data.MySqlClient.MySqlDataAdapter

                ProductosAtributos = myeShop.getProductosAtributos
                ' Attribute rows are used later to turn an article, size and colour into the web's
                ' id_product_attribute.
                ProductosAtributos.Fill(ProductosAtributosTable)

                DisplayAndLog_listbox3("Creando tabla de descuentos de los productos y clientes contenidos en el ERP")

                'De nuevo se cargan los datos para asociar la id del cliente en la tabla de prestashop
                Dim tablaDescuentos As DataTable
                ' One ERP row per discount line or customer and article. It carries prices from
                ' the customer's tariff, the default tariff and the discount, together with the
                ' VAT flags, dates and minimum units.
                tablaDescuentos = myERP.getERP_tablaDescuentosCliente(filtroClientes, Filtroreferences)

                Dim RowsDtos() As DataRow

                ' Rows whose discount price equals the customer tariff price and that have no
                ' percentage change nothing, so they are dropped.
                RowsDtos = tablaDescuentos.Select("Precio_Tarifa_cliente=Precio_Descuento and dto=0")


                For i = RowsDtos.Count - 1 To 0 Step -1
                    myLog("Borrando precios idénticos según tarifa cliente de : " & Trim(RowsDtos(i)("linea").ToString) & "+" & Trim(RowsDtos(i)("cliente").ToString) & "+" & Trim(RowsDtos(i)("articulo").ToString), True, True)
                    RowsDtos(i).Delete()
                Next
                tablaDescuentos.AcceptChanges()

                ' Likewise dropped when there is no customer tariff price and the discount price
                ' equals the default tariff price with no percentage.
                RowsDtos = tablaDescuentos.Select("Precio_Tarifa_predeterminada=Precio_Descuento and Precio_Tarifa_cliente=0 and dto=0")

                For i = RowsDtos.Count - 1 To 0 Step -1
                    myLog("Borrando precios idénticos según tarifa predeterminada de : " & Trim(RowsDtos(i)("linea").ToString) & "+" & Trim(RowsDtos(i)("cliente").ToString) & "+" & Trim(RowsDtos(i)("articulo").ToString), True, True)
                    RowsDtos(i).Delete()
                Next
                tablaDescuentos.AcceptChanges()

                If RecuperarValoresConfiguracion("NoDescuentosClientes", False) = "True" Then
                    ' With NoDescuentosClientes set to True, every row tied to a specific customer
                    ' is removed and only discount-line rows remain.
                    RowsDtos = tablaDescuentos.Select("not cliente=''")

                    For i = RowsDtos.Count - 1 To 0 Step -1
                        myLog("Borrando precios asignados a un cliente  : " & Trim(RowsDtos(i)("linea").ToString) & "+" & Trim(RowsDtos(i)("cliente").ToString) & "+" & Trim(RowsDtos(i)("articulo").ToString), True, True)
                        RowsDtos(i).Delete()
                    Next
                    tablaDescuentos.AcceptChanges()

                End If

                myLog("Relacionando productos de ERP con Id_product", True, True)
                Application.DoEvents()

                Dim ds As New DataSet
                ds.Tables.Add(ProductosTable)
                ds.Tables.Add(tablaDescuentos)

                ' The relation creates a unique constraint on reference and a foreign-key
                ' constraint on articulo. Duplicate web references, or an articulo missing from
                ' the web products, make Add throw, and the broad handler catches it.
                ds.Relations.Add("RelacionArticulos", ds.Tables(0).Columns("reference"), ds.Tables(1).Columns("articulo"))


                'Description: Tabla con la estructura de los usuarios a actualizar PRICES
                Dim tablaPreciosEspecificos As New DataTable
                ' Rows.Add calls below fill these columns by position. id_specific_price starts at
                ' 0 and is set only for rows that will update an existing web price.
                tablaPreciosEspecificos.Columns.Add("id_customer", GetType(UInt32))
                tablaPreciosEspecificos.Columns.Add("id_product", GetType(UInt32))
                tablaPreciosEspecificos.Columns.Add("from", GetType(DateTime))
                tablaPreciosEspecificos.Columns.Add("to", GetType(DateTime))
                tablaPreciosEspecificos.Columns.Add("from_quantity", GetType(UInt32))
                tablaPreciosEspecificos.Columns.Add("price", GetType(Decimal))
                tablaPreciosEspecificos.Columns.Add("reduction", GetType(Decimal))
                tablaPreciosEspecificos.Columns.Add("reduction_type", GetType(String))
                tablaPreciosEspecificos.Columns.Add("id_group", GetType(UInt32))
                tablaPreciosEspecificos.Columns.Add("id_product_attribute", GetType(UInt32))
                tablaPreciosEspecificos.Columns.Add("id_specific_price", GetType(UInt32))

                myLog("Montando toda la informacion en tabla maestra y calculando precios", True, True)

                Dim Cliente As String = ""
                Dim Linea As String = ""
                Dim PVPDtosTmp As Double
                Dim ofertaTmp As Double
                Dim id_customer As Integer
                Dim id_linea As Integer
                Dim Id_Product_Tmp As Integer
                Dim id_product_attribute As Integer
                Dim Fecha_in As DateTime
                Dim Fecha_fin As DateTime
                Dim Cantidad_min As Double
                Dim articuloTmp As String
                Dim TallaArticuloTmp As String
                Dim ColorArticuloTmp As String
                Dim NewRowsArticulos As DataRow()
                Dim reduction_type_tmp As String
                Dim Row As DataRow


                For i = 0 To tablaDescuentos.Rows.Count - 1

                    ' Each discount row copies the Id_product of its parent web product through
                    ' the relation.
                    Id_Product_Tmp = tablaDescuentos.Rows(i).GetParentRows("RelacionArticulos")(0)("Id_product")
                    tablaDescuentos.Rows(i)("Id_product") = Id_Product_Tmp

                Next
                ' The sort puts discount-line rows first and then groups customer rows by customer
                ' code. Consecutive rows for the same customer can therefore reuse the customer
                ' lookup below.
                tablaDescuentos.DefaultView.Sort = "linea desc,Cliente"

                Dim lineasTotales As Integer = tablaDescuentos.DefaultView.Count
                Dim lineasActualizadas As Integer = 0

                If modoConsola = False Then
                    Form1.SyncProgressBar.Maximum = lineasTotales
                End If
                myLog("Tenemos un total de " & lineasTotales & " lineas de descuento", True, True)

                For i = 0 To lineasTotales - 1


                    If modoConsola = False Then
                        Form1.SyncProgressBar.Value = i
                    End If

                    If PararProcesoPrecios = True Then
                        Exit For
                    End If

                    ' With no discount price, the net price comes from the default tariff or the
                    ' customer tariff. Otherwise the discount price is used. In both cases the
                    ' matching VAT flag decides the conversion, e.g. 24.2 at 21% gives 20.
                    If Val(tablaDescuentos.DefaultView(i)("Precio_descuento").ToString) = 0 Then 'Nos invogma pues en el bucle siguiente se recarga la oferta
                        If Trim(tablaDescuentos.DefaultView(i)("Tarifa").ToString) = "" Then 'Sin tarifa especifica ---> Tarifa PRedeterminada
                            If CBool(tablaDescuentos.DefaultView(i)("iva_inc_tarifa_predeterminada").ToString) Then ' si tarifa predeterminada incluye iva
                                Try
                                    PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_Tarifa_Predeterminada") / (1 + tablaDescuentos.DefaultView(i)("iva") / 100), 6)
                                Catch ex As Exception
                                    DisplayAndLog_listbox3(Now & ex.ToString)
                                    ' Rows whose price cannot be computed are skipped entirely.
                                    Continue For
                                End Try
                            Else
                                PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_Tarifa_Predeterminada"), 6)
                            End If
                        Else ' Con tarifa especial para el cliente o linea de descuento
                            If CBool(tablaDescuentos.DefaultView(i)("iva_inc_tarifa_cliente").ToString) Then ' y ésta incluye iva
                                Try
                                    PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_Tarifa_cliente") / (1 + tablaDescuentos.DefaultView(i)("iva") / 100), 6)
                                Catch ex As Exception
                                    DisplayAndLog_listbox3(Now & ex.ToString)
                                    Continue For
                                End Try
                            Else '  sin iva
                                PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_Tarifa_cliente"), 6)
                            End If
                        End If
                    Else

                        If Trim(tablaDescuentos.DefaultView(i)("Tarifa").ToString) = "" Then ' Sin tarifa especifica --> PVP de la Tarifa predeterminada
                            If CBool(tablaDescuentos.DefaultView(i)("iva_inc_tarifa_predeterminada").ToString) Then
                                Try
                                    PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_descuento") / (1 + tablaDescuentos.DefaultView(i)("iva") / 100), 6)
                                Catch ex As Exception
                                    DisplayAndLog_listbox3(Now & ex.ToString)
                                    Continue For
                                End Try
                            Else
                                PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_descuento"), 6)
                            End If
                        Else ' pvp de la tarifa del cliente o linea de descuento
                            If CBool(tablaDescuentos.DefaultView(i)("iva_inc_tarifa_cliente").ToString) Then
                                Try
                                    PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_descuento") / (1 + tablaDescuentos.DefaultView(i)("iva") / 100), 6)
                                Catch ex As Exception
                                    DisplayAndLog_listbox3(Now & ex.ToString)
                                    Continue For
                                End Try
                            Else
                                PVPDtosTmp = Math.Round(tablaDescuentos.DefaultView(i)("Precio_descuento"), 6)
                            End If
                        End If
                    End If

                    'Tipo de descuento Euro, porcentaje o importe fijo
                    If tablaDescuentos.DefaultView(i)("Dto").ToString > 0 Then
                        reduction_type_tmp = "percentage"
                        ofertaTmp = Math.Round(tablaDescuentos.DefaultView(i)("Dto"), 6)
                    Else
                        reduction_type_tmp = "amount"
                        ofertaTmp = 0
                    End If

                    'Calculo de fecha inicio, fin, cantidad min y oferta
                    Fecha_in = tablaDescuentos.DefaultView(i)("Fecha_in")
                    Fecha_fin = tablaDescuentos.DefaultView(i)("Fecha_fin")
                    Cantidad_min = tablaDescuentos.DefaultView(i)("Uni_Min")
                    ' The reduction is set from Dto as it is, overwriting the rounded value
                    ' assigned above, so rows with Dto 0 end with reduction 0.
                    ofertaTmp = tablaDescuentos.DefaultView(i)("Dto")

                    'asignamos el id_product
                    Id_Product_Tmp = tablaDescuentos.DefaultView(i)("Id_product")
                    id_product_attribute = 0

                    articuloTmp = tablaDescuentos.DefaultView(i)("articulo").ToString.Trim
                    TallaArticuloTmp = tablaDescuentos.DefaultView(i)("talla").ToString.Trim
                    ColorArticuloTmp = tablaDescuentos.DefaultView(i)("color").ToString.Trim

                    ' A row with both size and colour is matched to a web attribute whose
                    ' reference is article, size and colour joined by "·#·", e.g. "X·#·M·#·RED".
                    ' With no match the price stays at product level (attribute 0).
                    If TallaArticuloTmp <> "" And ColorArticuloTmp <> "" Then
                        NewRowsArticulos = ProductosAtributosTable.Select("id_product=" & Id_Product_Tmp & " and Reference='" & articuloTmp.Replace("'", "''") & "·#·" & TallaArticuloTmp.Replace("'", "''") & "·#·" & ColorArticuloTmp.Replace("'", "''") & "'")
                        If NewRowsArticulos.Count > 0 Then

                            id_product_attribute = NewRowsArticulos(0)("Id_Product_Attribute")
                        End If

                    End If
                    lineasActualizadas = lineasActualizadas + 1
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = "Calculando precio especifico: " & lineasActualizadas & " de " & lineasTotales & ". "
                    End If


                    myLog("Calculando Dto Linea para insertar precio especifico: " & lineasActualizadas & " de " & lineasTotales & ".Linea descuento:" & tablaDescuentos.DefaultView(i)("linea").ToString.Trim & "-Cliente: " & tablaDescuentos.DefaultView(i)("cliente").ToString.Trim & "-Articulo: " & tablaDescuentos.DefaultView(i)("articulo").ToString.Trim & " reduction: " & ofertaTmp & " reductionType: " & reduction_type_tmp & " id_product: " & Id_Product_Tmp, True, True)
                    Application.DoEvents()

                    ' Rows with a reduction of 0 produce no specific price.
                    If Not ofertaTmp = 0 Then

                        If Not tablaDescuentos.DefaultView(i)("linea").ToString.Trim = "" Then
                            ' A discount-line row becomes one group price with id_customer 0. The
                            ' group id is built the same way as in the customer-group step.
                            id_linea = "2" & Right("0" & Asc(Left(tablaDescuentos.DefaultView(i)("linea").ToString.Trim, 1)), 3) & Right("0" & Asc(Right(tablaDescuentos.DefaultView(i)("linea").ToString.Trim, 1)), 3)
                            id_customer = 0
                            tablaPreciosEspecificos.Rows.Add(id_customer, Id_Product_Tmp, Fecha_in, Fecha_fin, Cantidad_min, PVPDtosTmp, ofertaTmp, reduction_type_tmp, id_linea, id_product_attribute, 0)
                        Else
                            id_linea = 0
                            ' The web customers are looked up again only when the customer code
                            ' changes. Each web customer linked to the same ERP code gets its own
                            ' row.
                            If Not Cliente = tablaDescuentos.DefaultView(i)("cliente").ToString.Trim Then
                                Rows_cli_no_authentificat = tablaClientes.Select("CodigoClienteEW='" & tablaDescuentos.DefaultView(i)("cliente").ToString.Trim.Replace("'", "''") & "'")
                                Cliente = tablaDescuentos.DefaultView(i)("cliente").ToString.Trim
                            End If
                            For z = 0 To Rows_cli_no_authentificat.Count - 1
                                id_customer = Rows_cli_no_authentificat(z)("Id_Customer")
                                tablaPreciosEspecificos.Rows.Add(id_customer, Id_Product_Tmp, Fecha_in, Fecha_fin, Cantidad_min, PVPDtosTmp, ofertaTmp, reduction_type_tmp, id_linea, id_product_attribute, 0)
                            Next
                        End If
                    Else
                        myLog("Linea descuento:" & tablaDescuentos.DefaultView(i)("linea").ToString.Trim & " no se considera por tener reduccion de precio 0 ", True, True)
                    End If


                    Linea = tablaDescuentos.DefaultView(i)("linea").ToString.Trim
                Next


                myLog("Comparamos las diferencias de precios de la web con ERP", True, True)

                'Rellenamos la tabla con los descuentos actuales en la web
                Dim TablaDescuentosActuales As New DataTable
                Dim DescuentosActualesRS As MySql.Data.MySqlClient.MySqlDataAdapter

                DescuentosActualesRS = myeShop.getPreciosClientesActualWeb
                DescuentosActualesRS.Fill(TablaDescuentosActuales)


                ' The eight-column primary key identifies a web specific price. If the web data
                ' has duplicate keys, setting it throws and the broad handler catches it.
                Dim pk(7) As DataColumn
                pk(0) = TablaDescuentosActuales.Columns("Id_Customer")
                pk(1) = TablaDescuentosActuales.Columns("Id_Group")
                pk(2) = TablaDescuentosActuales.Columns("id_shop")
                pk(3) = TablaDescuentosActuales.Columns("Id_product")
                pk(4) = TablaDescuentosActuales.Columns("Id_Product_Attribute")
                pk(5) = TablaDescuentosActuales.Columns("from")
                pk(6) = TablaDescuentosActuales.Columns("to")
                pk(7) = TablaDescuentosActuales.Columns("from_quantity")
                TablaDescuentosActuales.PrimaryKey = pk

                Dim iValues(7) As String

                If modoConsola = False Then
                    Form1.SyncProgressBar.Maximum = tablaPreciosEspecificos.Rows.Count + 1
                End If
                myLog("Calculando lineas de descuento. Total de lineas:" & tablaPreciosEspecificos.Rows.Count, True, True)
                If tablaPreciosEspecificos.Rows.Count > 0 Then
                    ' Runs backwards because RemoveAt shifts later rows down. Going forward would
                    ' skip the row after each removal.
                    For i = tablaPreciosEspecificos.Rows.Count - 1 To 0 Step -1
                        Try
                            If modoConsola = False Then
                                Form1.SyncProgressBar.Value = tablaPreciosEspecificos.Rows.Count - i
                            End If
                            If modoConsola = False Then
                                Form1.SyncStatusLabel.Text = "Comprobando tabla de precios específicos actuales: " & i
                            End If
                            Application.DoEvents()

                            If PararProcesoPrecios = True Then
                                ' Exit Sub here leaves without the closing crons, listings, email
                                ' or status reset.
                                Exit Sub
                            End If

                            id_customer = tablaPreciosEspecificos.Rows(i)("Id_Customer").ToString
                            id_linea = tablaPreciosEspecificos.Rows(i)("Id_Group").ToString
                            Id_Product_Tmp = tablaPreciosEspecificos.Rows(i)("Id_product").ToString
                            id_product_attribute = tablaPreciosEspecificos.Rows(i)("Id_Product_Attribute").ToString
                            ofertaFecha_in = tablaPreciosEspecificos.Rows(i)("from").ToString
                            ofertaFecha_fin = tablaPreciosEspecificos.Rows(i)("to").ToString
                            OfertaDesde = tablaPreciosEspecificos.Rows(i)("from_quantity").ToString

                            PvpOferta_tarifa = tablaPreciosEspecificos.Rows(i)("price").ToString
                            tipoDescuento = tablaPreciosEspecificos.Rows(i)("reduction_type").ToString
                            DTO_Oferta = tablaPreciosEspecificos.Rows(i)("reduction").ToString

                            iValues(0) = id_customer
                            iValues(1) = id_linea
                            iValues(2) = id_shop
                            iValues(3) = Id_Product_Tmp
                            iValues(4) = id_product_attribute
                            iValues(5) = ofertaFecha_in
                            iValues(6) = ofertaFecha_fin
                            iValues(7) = OfertaDesde

                            ' Find matches all eight key values, passed as strings and converted
                            ' to each column's type. id_shop comes from module state.
                            Row = TablaDescuentosActuales.Rows.Find(iValues)

                            If Row IsNot Nothing Then

                                ' A web row with the same price, type and reduction needs no
                                ' write, so the row is dropped. Otherwise it keeps the web id so
                                ' the upload updates that row instead of inserting a new one.
                                If Row("price") = PvpOferta_tarifa And Row("reduction_type") = tipoDescuento And Row("reduction") = DTO_Oferta Then
                                    'si el precio de la oferta es identico al de la que hay en la web, se borra la fila por dejar el Id_specific_price de la web
                                    tablaPreciosEspecificos.Rows.RemoveAt(i)
                                Else
                                    tablaPreciosEspecificos.Rows(i)("id_specific_price") = Row("id_specific_price")
                                End If
                                ' The matched web row is removed from the comparison table, so no
                                ' other computed row can match it again.
                                Row.Delete()
                            End If
                        Catch ex As Exception
                            myLog("Error en calcular linea descuento " & i & " " & ex.ToString, True, True)
                        End Try

                    Next
                End If

                tablaPreciosEspecificos.AcceptChanges()
                TablaDescuentosActuales.AcceptChanges()

                'Subimos la nueva lista
                If tablaPreciosEspecificos.Rows.Count > 0 Then

                    DisplayAndLog_listbox3(Now & " Subiendo o actualizando descuentos")
                    Application.DoEvents()

                    lineasTotales = tablaPreciosEspecificos.Rows.Count
                    lineasActualizadas = 0
                    If modoConsola = False Then
                        Form1.SyncProgressBar.Maximum = lineasTotales + 1
                    End If

                    ' Each remaining row is either new, with id_specific_price 0, or a changed
                    ' price that carries the web id to update.
                    For Each Fila As DataRow In tablaPreciosEspecificos.Rows

                        If PararProcesoPrecios = True Then
                            Exit For
                        End If

                        If modoConsola = False Then
                            Form1.SyncStatusLabel.Text = "Actualizando o insertando precio específico: " & lineasActualizadas & " de " & lineasTotales
                        End If
                        myLog("Actualizando o insertando precio específico: " & lineasActualizadas & " de " & lineasTotales & ". Id_Group: " & Fila("Id_Group").ToString & "-Id_Customer: " & Fila("Id_Customer").ToString & "-Id_Product: " & Fila("Id_Product").ToString.Trim, True, True)
                        Application.DoEvents()
                        lineasActualizadas = lineasActualizadas + 1
                        If modoConsola = False Then
                            Form1.SyncProgressBar.Value = lineasActualizadas
                        End If
                        id_customer = Fila("Id_Customer").ToString
                        id_linea = Fila("Id_Group").ToString
                        Id_Product_Tmp = Fila("Id_product").ToString
                        id_product_attribute = Fila("Id_Product_Attribute").ToString
                        ofertaFecha_in = Fila("from").ToString
                        ofertaFecha_fin = Fila("to").ToString
                        OfertaDesde = Fila("from_quantity").ToString

                        PvpOferta_tarifa = Fila("price").ToString
                        tipoDescuento = Fila("reduction_type").ToString
                        DTO_Oferta = Fila("reduction").ToString

                        myeShop.insertarProductSpecificPrice(Val(Fila("id_specific_price")), PVPDtosTmp, Fila("id_specific_price").ToString, Id_Product_Tmp, PvpOferta_tarifa, id_product_attribute, id_linea, OfertaDesde, ofertaFecha_in, ofertaFecha_fin, DTO_Oferta, tipoDescuento, id_customer, 0)

                    Next
                End If

                If modoConsola = False Then
                    Form1.SyncStatusLabel.Text = "Finalizados descuentos de cliente"
                End If
                Application.DoEvents()

                If modoConsola = False Then
                    Form1.SyncStatusLabel.Text = "..."
                End If
            Else
                myLog("No esta marcado subir precios especificos de clientes. Marcar SubirDescuenCli=True para subir descuentos aplicados a clientes", True, True)
                ' Without customer pricing, on 1.5 and later, stale specific prices are removed by
                ' cleanupProductSpecificPrice instead.
                If Left(Trim(VersionBBDD), 3) >= "1.5" Then

                    'Description: Borramos los precios de oferta que no tenga actualización en la primera pasada, es decir, aquellos que ya no esten vigentes en EURO
                    myeShop.cleanupProductSpecificPrice()

                End If

            End If

            myLog("Limpiamos descuentos de clientes", True, True)

            ' Runs whether or not the customer pass ran, and before the general and line discounts
            ' below are inserted.
            myeShop.delDescuentosClientes()

            'SOLO SI SE HA ESPECIFICADO EN A CONFIGURACION 
            Dim idClientePs As String = ""


            'Subirdescuentos a eshop por dto general de cliente cliente


            If RecuperarValoresConfiguracion("SubirDtoGeneralCliente", False).ToString = "True" Then

                'Subiria descuento general de cliente
                'Este descuento no tiene porqué haberse definido en euro ciudad sino que debe ser un parámetro que formará nuestra gestión

                Try
                    Dim dtoClienteGeneral As New DataTable
                    Dim cuentaclientegeneral As Int64 = 0

                    Try

                        ' Rows whose ERP code has no web customer id are marked deleted during the
                        ' For Each. Filled rows start unchanged, so Delete only marks them and the
                        ' enumeration is not disturbed. AcceptChanges then removes them.
                        myERP.DescuentosClienteGeneral().fill(dtoClienteGeneral)


                        For Each rowcliente As DataRow In dtoClienteGeneral.Rows
                            idClientePs = myeShop.getEshopClientID(rowcliente("codigo"))
                            If idClientePs = "" Then
                                rowcliente.Delete()
                            Else
                                rowcliente("id_cliente") = idClientePs
                            End If
                        Next

                        dtoClienteGeneral.AcceptChanges()
                        cuentaclientegeneral = dtoClienteGeneral.Rows.Count

                    Catch ex As Exception
                        myLog("Error dtoClienteGeneral." & ex.ToString, True, True)
                    End Try

                    If cuentaclientegeneral > 0 Then
                        ' Every web product gets one insert per customer, so 200 products and 5
                        ' customers make 1000 calls.
                        Using dtoArticulosWeb As New DataTable
                            'Carga productos disponibles a la vista del eshop
                            myeShop.getProductosPrecios.Fill(dtoArticulosWeb)
                            If modoConsola = False Then
                                Form1.SyncProgressBar.Maximum = dtoArticulosWeb.Rows.Count + 1
                            End If
                            For i = 0 To dtoArticulosWeb.Rows.Count - 1
                                Try
                                    If modoConsola = False Then
                                        Form1.SyncStatusLabel.Text = String.Format("Descuentos general de cliente para Producto[{0} de {1}]: ", i, dtoArticulosWeb.Rows.Count) & Trim(dtoArticulosWeb.Rows(i)("id_product").ToString)
                                    End If
                                    If modoConsola = False Then
                                        Form1.SyncProgressBar.Value = i
                                    End If

                                    myLog(String.Format("Entrando {0} descuentos generales de cliente para Producto: ", cuentaclientegeneral) & Trim(dtoArticulosWeb.Rows(i)("id_product").ToString) & "::" & Trim(dtoArticulosWeb.Rows(i)("reference").ToString), True, True)
                                    For Each rowcliente As DataRow In dtoClienteGeneral.Rows
                                        If modoConsola = False Then
                                            Form1.SyncStatusLabel.Text = String.Format("Entrando descuentos generales de cliente para Producto [{0} de {1}]: ", i, dtoArticulosWeb.Rows.Count) & Trim(dtoArticulosWeb.Rows(i)("reference").ToString) & "::" & rowcliente("id_cliente")
                                        End If
                                        If PararProcesoPrecios = True Then
                                            Exit Sub
                                        End If

                                        ' General discounts are percentage prices with id 0 and a
                                        ' fixed date span, applied to every product for the
                                        ' customer.
                                        myeShop.insertarProductSpecificPrice(0, 0, 0, Trim(dtoArticulosWeb.Rows(i)("id_product").ToString), 0, 0, 0, 0, "01/01/2021", "01/01/2099", rowcliente("dto"), "percentage", rowcliente("id_cliente"), 0)
                                    Next
                                Catch ex As Exception
                                    myLog("Error descuentos cliente general." & ex.ToString, True, True)
                                End Try

                            Next
                        End Using
                    End If
                Catch ex As Exception
                    myLog("Error descuentos cliente general." & ex.ToString, True, True)
                End Try

            Else
                myLog("NO se procesan los descuentos generales de cliente porque el parametro SubirDtoGeneralCliente = False", True, True)
            End If


            'Subir descuento clientes por linea de descuento
            If RecuperarValoresConfiguracion("SubirClienteLin_Dto", False).ToString = "True" Then

                'Subiria descuento general de cliente
                'Este descuento solo debe enviarse a eshop y posteriormente seria una pvp para el cliente por esta linea de descuento a su relación de prestashop
                Try
                    Dim dtoClienteLinea As New DataTable

                    'construye relacion de clientes instertados en tabla temporal y su relacion con ERP
                    myeShop.getEshopClienttoERP.Fill(dtoClienteLinea)
                    ' The web customer and product lists are copied into ERP tables first, because
                    ' DescuentosClienteLin_desc reads its result from those tables.
                    myERP.bulkUpdateData(dtoClienteLinea, "EW_temp_ClientIDtoERPID")

                    Dim dtoClienteLineaFinal As New DataTable
                    Dim cuentaclientegeneral As Int64 = 0

                    Using dtoArticulosWeb As New DataTable
                        Try
                            'construye relacion de productos instertados en tabla temporal y su relacion con ERP
                            myeShop.getProductosPrecios.Fill(dtoArticulosWeb)
                            myERP.bulkUpdateData(dtoArticulosWeb, "EW_temp_ProductIDtoERPID")

                            'Carga con la relacion id_product--id_linea_descuanto--id_cliente=0--pvp
                            myERP.DescuentosClienteLin_desc().fill(dtoClienteLineaFinal)

                            'lee la lista dtoClienteLineaFinal mira la relacion id_producto-id_cliente--id_linea_des para insertarla en las tablas de clientes

                            Dim contador As Integer = 0
                            ' Counts the rows before filtering. The count is taken again after
                            ' AcceptChanges, and the insert loop below uses that second value.
                            cuentaclientegeneral = dtoClienteLineaFinal.Rows.Count

                            For Each rowcliente As DataRow In dtoClienteLineaFinal.Rows
                                If PararProcesoPrecios = True Then
                                    Exit For
                                End If
                                contador += 1
                                If modoConsola = False Then
                                    Form1.SyncStatusLabel.Text = String.Format("Preparando tabla de descuentos [{0} de {1}] itm= {2}-{3} ", contador, cuentaclientegeneral, rowcliente("codigo"), rowcliente("lin_des"))
                                End If

                                ' Only rows with no customer id are resolved. They are dropped
                                ' when the customer code or the article is not on the web;
                                ' otherwise the web id is looked up by code.
                                If rowcliente("id_cliente") = "" Then
                                    myLog("cargados" & rowcliente("codigo"), True, True)
                                    ' The filter quotes codigo and doubles its apostrophes.
                                    Dim rowbusquedaCliente() As DataRow = dtoClienteLinea.Select("codigo='" & rowcliente("codigo").ToString.Replace("'", "''") & "'")
                                    Dim rowbusquedaArticulo() As DataRow = dtoArticulosWeb.Select(String.Format("reference = '{0}'", Trim(rowcliente("articulo")).Replace("'", "''")))

                                    If (rowbusquedaCliente.Length = 0 Or rowbusquedaArticulo.Length = 0) Then
                                        myLog(String.Format("borrado itm={0} por no tener producto o cliente relacionado en eshop", rowcliente("lin_des")), True, True)
                                        rowcliente.Delete()
                                    Else
                                        rowcliente("id_cliente") = myeShop.getEshopClientID(rowcliente("codigo"))
                                        myLog(String.Format("ok  itm={0}  cli={1} ", rowcliente("lin_des"), rowcliente("id_cliente")), True, True)
                                    End If
                                End If
                            Next
                            dtoClienteLineaFinal.AcceptChanges()
                            cuentaclientegeneral = dtoClienteLineaFinal.Rows.Count
                        Catch ex As Exception
                            myLog("Error dtoClienteLin_des." & ex.ToString, True, True)
                        End Try


                        If cuentaclientegeneral > 0 Then
                            myLog("cargados 2", True, True)
                            If modoConsola = False Then
                                Form1.SyncProgressBar.Maximum = cuentaclientegeneral + 1
                            End If
                            ' Walks the filtered rows by index. Each needs a web product by
                            ' reference and a web customer id before its unit price, minimum
                            ' units, dates and percentage are inserted.
                            For i = 0 To cuentaclientegeneral - 1
                                If PararProcesoPrecios = True Then
                                    Exit Sub
                                End If
                                Try
                                    If modoConsola = False Then
                                        Form1.SyncProgressBar.Value = i
                                    End If
                                    Dim rowbusquedaArticulo() As DataRow = dtoArticulosWeb.Select(String.Format("reference = '{0}'", Trim(dtoClienteLineaFinal.Rows(i)("articulo"))))
                                    If rowbusquedaArticulo.Length > 0 Then
                                        Dim rowbusquedaLinDes As DataRow = rowbusquedaArticulo(0)
                                        idClientePs = dtoClienteLineaFinal.Rows(i)("id_cliente")

                                        If Not idClientePs = "" Then
                                            myLog(String.Format("Entrando descuentos lin_desc cliente {0} para Producto: ", idClientePs) & Trim(rowbusquedaLinDes("id_product").ToString) & "::" & Trim(rowbusquedaLinDes("reference").ToString), True, True)
                                            If modoConsola = False Then
                                                Form1.SyncStatusLabel.Text = String.Format("Entrando descuentos lin_desc [{0} de {1}]. Cliente {2} para Producto: ", i, cuentaclientegeneral, idClientePs) & Trim(rowbusquedaLinDes("id_product").ToString) & "::" & Trim(rowbusquedaLinDes("reference").ToString)
                                            End If
                                            myeShop.insertarProductSpecificPrice(0, dtoClienteLineaFinal.Rows(i)("pvp"), 0, Trim(rowbusquedaLinDes("id_product").ToString), 0, 0, 0, dtoClienteLineaFinal.Rows(i)("uni_ini"), dtoClienteLineaFinal.Rows(i)("fecha_in"), dtoClienteLineaFinal.Rows(i)("fecha_fin"), dtoClienteLineaFinal.Rows(i)("dto"), "percentage", idClientePs, 0)
                                        Else
                                            myLog(String.Format("Cliente {0} no encontrado en eShop. se ignorara esta linea de descuento", idClientePs), True, True)
                                        End If
                                    Else
                                        myLog(String.Format("Articulo {0} no encontrado en eShop. se ignorara esta linea de descuento", Trim(dtoClienteLineaFinal.Rows(i)("articulo"))), True, True)
                                    End If

                                Catch ex As Exception
                                    myLog("Error descuentos Lin_cliente ." & ex.ToString, True, True)
                                End Try

                            Next
                        End If
                    End Using

                Catch ex As Exception
                    myLog("Error descuentos cliente SubirClienteLin_Dto." & ex.ToString, True, True)
                End Try

            Else
                myLog("NO se procesan los descuentos cliente por linea descuento porque el parametro SubirClienteLin_Dto = False", True, True)
            End If


            If modoConsola = False Then
                Form1.SyncStatusLabel.Text = "..."
            End If

            myLog("Marcamos productos destacados", True, True)
            If modoConsola = False Then
                Form1.SyncStatusLabel.Text = "Identificando productos destacados"
            End If
            Application.DoEvents()

            'Description: Borramos la categoria

            If Not Left(Trim(VersionBBDD), 3) < "1.5" Then
                ' The featured category is 2 from 1.5 up and 1 before. The version is compared as
                ' text, as elsewhere.
                CategoriaDestacados = 2
            Else
                CategoriaDestacados = 1
            End If

            ' The category is emptied first and then refilled from the ERP featured list, so
            ' products no longer featured drop out.
            myeShop.deleteProductCategory(CategoriaDestacados, "")

            'Lo primero es activar los destacados
            Dim idProducto As String

            myReader = myERP.getERP_destacados()
            ' A product whose lookup or update fails is logged and the loop continues with the
            ' next code.
            While myReader.Read

                Try
                    'Description: Obtenemos el código de producto
                    idProducto = myeShop.getProductId(myReader("codigo"))

                    myLog(String.Format("Articulo destacado: [{0}]", idProducto) & Trim(myReader("codigo")), True, True)
                    If modoConsola = False Then
                        Form1.SyncStatusLabel.Text = String.Format("Articulo destacado: [{0}]", idProducto) & Trim(myReader("codigo"))
                    End If
                    'Description: Asignamos el producto a la categoria de destacados
                    myeShop.updateProductCategory(CategoriaDestacados, idProducto, 0)
                    Application.DoEvents()


                Catch ex As Exception
                    myLog(String.Format("Error in productosdestacados loop. codigo {0} :", Trim(myReader("codigo"))) & ex.ToString, True, True)
                End Try

            End While
            myReader.Close()


        Catch ex As Exception
            ' The line number is only available when debug symbols are present; without them
            ' GetFileLineNumber returns 0.
            Dim st As StackTrace = New StackTrace(ex, True)

            DisplayAndLog_listbox3("***********************************")
            DisplayAndLog_listbox3("Error actualizando PVP y destacados " & ex.ToString)
            DisplayAndLog_listbox3("Line number:" & st.GetFrame(0).GetFileLineNumber().ToString())
            DisplayAndLog_listbox3("***********************************")
            Application.DoEvents()

        End Try

        ' The status controls are reset even after an error, because the broad handler does not
        ' leave the routine.
        If modoConsola = False Then
            Form1.SyncStatusLabel.Text = ""
        End If
        If modoConsola = False Then
            Form1.SyncProgressBar.Value = 0
        End If
        If modoConsola = False Then
            Form1.SyncActionLabel.Text = "Ready"
        End If
        Try
            ' The closing crons and listings run after the reset. A stop request here skips the
            ' listings and the email.
            myLog("Ejecutando los crons de fin de SubirOfertas. Momento=5", True, True)
            'EJECUTAR CRONS
            EjecutarCrons(5)


            If PararProcesoPrecios = True Then
                Exit Sub
            End If

            myLog("Ejecutando los listados de fin de SubirOfertas. Momento=5", True, True)
            'EJECUTAR LISTADOS
            EjecutarListados(5)
        Catch ex As Exception
            myLog("Error en ejecutar tareas,crons,listados de fin de SubirOfertas. Momento=5", True, True)
        End Try

        '******************************************************************
        ' CAMPO DE EMAIL CONFIRMACION SUBIDA DE PRECIOS
        '******************************************************************

        If RecuperarValoresConfiguracion("EmailSubidaPVP", False).ToString = "True" Then
            ' Sent only when EmailSubidaPVP is True. The text names the configured shop URL and
            ' the finishing time, and a send failure is only logged.
            myLog("Enviando email de notificacion de la subida de precios", True, True)
            Try
                Dim strBody As String

                strBody = "Se ha finalizado correctamente a las " & Now & " la subida de precios a la web: " & RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString.Trim
                EnvioEmail(RecuperarValoresConfiguracion("EmailConfirm", False).ToString.Trim, "Subida de precios a Tienda=" & Tienda_activa, strBody, "", "")
            Catch ex As Exception
                myLog("Error en enviar email", True, True)
            End Try
        End If


        ' Logged whenever the routine reaches its end, including after an error caught by the
        ' broad handler.
        DisplayAndLog_listbox3("***********************************")
        DisplayAndLog_listbox3("PVP y destacados actualizados.")
        DisplayAndLog_listbox3("***********************************")

    End Sub


End Module
