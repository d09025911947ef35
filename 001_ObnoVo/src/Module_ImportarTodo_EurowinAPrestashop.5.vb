Imports ObnoVo.Module_CommonFunctions
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Module Module_ImportarTodo_EurowinAPrestashop

    ''' <summary>
    ''' Downloads pending shop orders into the ERP and then pushes ERP progress back to the shop.
    ''' Each order's lines are written first, then shipping, discount, surcharge, address and notes
    ''' rows, and finally the header. The order is marked as downloaded in the shop only if no line
    ''' failed. A second pass compares each pending shop order with the ERP and adds cancelled,
    ''' in-preparation and invoiced states to the shop's history, emailing the customer when
    ''' configured. Hooks 8 run before the download and hooks 7 run after it.
    ''' </summary>
    Public Sub miDescargaPedidos()
        EjecutarCrons(8)
        EjecutarListados(8)

        Dim StrUrlprestashopsql As String = Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString)
        Dim Websql As String = ""
        Try
            StrUrlprestashopsql = Replace(LCase(StrUrlprestashopsql), "http://", "", 1, -1)
            ' Websql takes everything after the last dot, which still includes any path, so the
            ' slash check below cuts it back to the bare top-level part.
            Websql = Microsoft.VisualBasic.Right(StrUrlprestashopsql, Len(StrUrlprestashopsql) - StrUrlprestashopsql.LastIndexOf(".") - 1)
            If Websql.IndexOf("/") > 0 Then
                Websql = Microsoft.VisualBasic.Left(Websql, Websql.IndexOf("/"))
            End If
            StrUrlprestashopsql = Microsoft.VisualBasic.Left(StrUrlprestashopsql, StrUrlprestashopsql.LastIndexOf("."))
            StrUrlprestashopsql = Microsoft.VisualBasic.Right(StrUrlprestashopsql, Len(StrUrlprestashopsql) - StrUrlprestashopsql.LastIndexOf(".") - 1)
            StrUrlprestashopsql = StrUrlprestashopsql & "." & Websql 'esto sirve para añadir el dominio principal en tiendas con dominios como .com.es o similares
        Catch ex As Exception
            myLog("Descargapedidos: excepcion linea 4938 " & ex.Message, True, True)
        End Try
        Dim Asuntoekomi As String = "[" & StrUrlprestashopsql & "] [Ekomi-Prestashop] " & StrUrlprestashopsql
        Dim Nombreekomi As String = ""
        Dim EnvioEekomi As Boolean = False
        Dim cuerpoemail As String
        Dim FileLocation As String
        Dim empresaAlbaran As String
        Dim invoicenum As String
        Dim invoiceletter As String

        ' Loads the HTML email template once for the whole run; the status pass below fills its
        ' #PEDIDO#, #CLIENTE#, #ESTADO# and #URL_TIENDA# placeholders per email. This read is
        ' outside every Try, so a missing file ends the routine with an exception before any
        ' database work.
        FileLocation = Application.StartupPath & "\email.htm"
        Dim StreamReaderObject As System.IO.StreamReader
        StreamReaderObject = New System.IO.StreamReader(FileLocation)
        cuerpoemail = StreamReaderObject.ReadToEnd()
        StreamReaderObject.Close()

        Dim myCommand_ped_cab As New MySqlCommand()
        Dim myCommand As New MySqlCommand()

        Dim ConnectionstrEurowin As String
        Dim campopediveprestashop As String = ""
        Dim campoletrapediveprestashop As String = ""
        Dim resulterp As String = ""

        ' Chooses the target ERP tables: orders go to c_pedive (header) and d_pedive (lines)
        ' unless DescargaPresup is "True", in which case the same data goes to the quote tables
        ' c_presuv and d_presuv. Every later insert and update receives one of these two names.
        If RecuperarValoresConfiguracion("DescargaPresup", False).ToString() = "False" Then
            campopediveprestashop = "c_pedive"
            campoletrapediveprestashop = "d_pedive"
        Else
            campopediveprestashop = "c_presuv"
            campoletrapediveprestashop = "d_presuv"
        End If
        ' Receives the line table name chosen above, so it acts on the quote or order line table
        ' matching the current mode.
        myERP.create_libre1_pedive(campoletrapediveprestashop)

        Dim vendedorbase As String = ""
        Dim vendedorbasePedido As String = ""
        Dim myData_cabecera_ped As MySqlDataReader
        Dim myData As MySqlDataReader
        Dim myData2 As SqlDataReader
        Dim textlog As String
        Dim Ejerciciobase As String
        Dim Nlinea As Integer = 0
        Dim Nlinea_i As Integer = 0
        Dim txtingls As String = ""
        Dim txtingls_j As String = ""
        Dim strListadoEntrada As String = ""
        Dim strListadoEntradaEmail As String = ""
        Dim fechaPedido As String = ""
        Dim FechaEntrega As String = ""
        Dim fechaPedidoDia As String = ""
        Dim idcliente As String = ""
        Dim FechaEntregacliente As String = ""
        Dim DiasEntrega As Integer = 0
        Dim idoferta As String = ""
        Dim nombreTelefono As String = ""
        Dim refTelefono As String = ""
        Dim Sqlm As String = ""
        Dim referencia As String = ""
        Dim talla As String = ""
        Dim color As String = ""
        Dim Nombrefabricante_art As String = ""
        Dim cantidadTelefono As String = "0"
        Dim iva_art As String = "0"
        Dim descuento_linea As String = "0"
        Dim dto1 As String = "0"
        Dim dto2 As String = "0"
        Dim precio_ori As String = "0"
        Dim precio_des As String = "0"
        Dim precio_ori_iva As String = "0"
        Dim precio_des_iva As String = "0"
        Dim ecotax As String = "0"
        Dim Iva_incluido As String = ""
        Dim Iva_incluidoCliente As String
        Dim id_albaran As String = ""
        Dim cta_venta As String = ""
        Dim familia As String = ""
        Dim peso As String = "0"
        Dim cost_ult1_ldv As String = "0"
        Dim cta_cliente As String = ""
        Dim messagemsg As String = ""
        Dim nombrecliente As String = ""
        Dim apellidocliente As String = ""
        Dim servidor As String = ""
        Dim basedatos As String = ""
        Dim user As String = ""
        Dim passwordDB As String = ""
        Dim idiomacliente As String = ""
        Dim agentecliente As String = ""
        Dim campolibrepedive As String = ""
        Dim resultcampolibrepedive As String = ""
        Dim resultcampolibrepediveidioma As String = ""
        Dim pronto As String = "0"
        Dim fpagos As String = ""
        Dim campos_direccion_contado As String = ""

        Dim strsql_direc_cli_envio As String = ""
        Dim whereingls As String = ""

        Dim ing_email As String = ""
        Dim ing_alias As String = ""
        Dim ing_nombre As String = ""
        Dim ing_contacto As String = ""
        Dim ing_direc As String = ""
        Dim ing_direc2 As String = ""
        Dim ing_direc3 As String = ""
        Dim ing_poblacion As String = ""
        Dim ing_codpos As String = ""
        Dim ing_provincia As String = ""
        Dim ing_pais As String = ""
        Dim ing_codigopaiserp As String = ""
        Dim ing_telefono1 As String = ""
        Dim ing_telefono2 As String = ""
        Dim ing_observaciones As String = ""
        Dim ing_agente As String = ""

        Dim num_codpos As Integer = 0

        Dim lista_telefono_y_mobile As String = ""
        Dim ing_cif As String = ""
        Dim vendedorRecargo As String = ""
        Dim ing_EstadoPais As String = ""
        Dim ing_codpais As String = ""
        Dim Iva_incluidoAddecuo As String = ""
        Dim amazon_order_id As String = ""

        Dim observaciones As String = ""
        Dim num_observaciones As Integer
        Dim stradicionalesalbaran As String
        Dim numlineaadicionalalbaran As String
        Dim codconceptoadicionalalbaran As String
        Dim descripcionadicionalalbaran As String

        Dim local_line As Integer = 0
        Dim local_order As Integer = 0
        Dim strlastInsertedOrder As String = ""
        '----------------------------------------------------------------------------
        '      Este proceso descarga los pedidos de la web
        '----------------------------------------------------------------------------

        Dim aliasfacturacion As String = ""
        Dim nombrefacturacion As String = ""
        Dim empresafacturacion As String = ""
        Dim direccionfacturacion As String = ""
        Dim codpostfacturacion As String = ""
        Dim ciudadfacturacion As String = ""
        Dim provinciafacturacion As String = ""
        Dim paisfacturacion As String = ""
        Dim telefonofacturacion As String = ""
        Dim mobilfacturacion As String = ""
        Dim otrosfacturacion As String = ""
        Dim ClienteKaPedidosAlbaranValue As String = "0"
        Try

            Dim ConnectionstrPrestashop As String

            ' Opens two connections with the same connection string; the second is attached to
            ' myCommand_ped_cab, which the outer error handler checks and closes. Both are closed
            ' explicitly near the end of the main block.
            ConnectionstrPrestashop = recuperarBBDDMysqlPrestashop(False)
            Dim Connectionsql As New MySqlConnection(ConnectionstrPrestashop)
            Connectionsql.Open()
            myCommand.Connection = Connectionsql
            myLog("Pedidos.Conexión con servidor MYSQL correcta", True, True)

            Dim Connectionsql2 As New MySqlConnection(ConnectionstrPrestashop)
            Connectionsql2.Open()
            myCommand_ped_cab.Connection = Connectionsql2

            DisplayAndLog_listbox4(Now() & " " & Connectionsql2.ToString)
            Id_lang_Principal = myeShop.getLangDefault()
            ' Selects every language row except the shop default, so the list below starts from
            ' the secondary languages only.
            RowsIdiomas = TablaIdiomas.Select("id_lang_tabla>0 and id_lang_tabla<>" & Id_lang_Principal)
            'hay que sacar todos los demás idiomas menos el idioma por defecto
            Dim listadoidiomas As String = "0"
            ' Builds a comma list of secondary language ids, seeded with "0". With default
            ' language 1 and others 2 and 3, the result is "0,2,3". Because the seed is never
            ' empty, IIf always adds the comma.
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                Dim CountRowsLanguage As Integer = RowsIdiomas.Count - 1
                For a As Integer = 0 To CountRowsLanguage Step +1
                    If Not RowsIdiomas(a)("id_lang_tabla") = Id_lang_Principal Then
                        listadoidiomas += IIf(listadoidiomas = "", "", ",") & RowsIdiomas(a)("id_lang_tabla").ToString
                    End If
                Next
            End If

            '***********************************************************************************************************
            DisplayAndLog_listbox4("Preparando datos y tablas para descarga")

            '***********************************************************************************************************
            myeShop.prepareDescargaPedidos()
            DisplayAndLog_listbox4("DescargaPedidos: Estableciendo variables")
            Ejerciciobase = myERP.getErp_TablagestionPedidos(Ejercicio)

            ' Each required parameter below aborts the whole download when it is blank. Exit Sub
            ' leaves from inside the main Try, so the connections opened above stay open and the
            ' final block that re-enables the form button and sends the summary email is skipped.
            vendedorbase = RecuperarValoresConfiguracion("vendedorbase", False).ToString.Trim
            If vendedorbase = "" Then
                myLog("CONFIG MISSING: No se pueden descargar pedidos, falta configurar el parametro [vendedorbase]. Configure el valor en la pestaña configuracion # Parametros, en la lista de parametros y vuelva a descargar pedidos. ", True, True)
                Exit Sub
            End If

            Dim almacenbase As String = RecuperarValoresConfiguracion("almacenbase", False).ToString.Trim
            If almacenbase = "" Then
                myLog("CONFIG MISSING: No se pueden descargar pedidos, falta configurar el parametro [almacenbase]. Configure el valor en la pestaña configuracion # Parametros, en la lista de parametros y vuelva a descargar pedidos.", True, True)
                Exit Sub
            End If
            Dim letra_pedidos As String = RecuperarValoresConfiguracion("LetraPedidos", False).ToString
            If letra_pedidos = "" Then
                myLog("CONFIG MISSING: No se pueden descargar pedidos, falta configurar el parametro [LetraPedidos]. Configure el valor en la pestaña configuracion # Parametros, en la lista de parametros y vuelva a descargar pedidos.", True, True)
                Exit Sub
            End If
            Dim operario_pedidos As String = RecuperarValoresConfiguracion("OperarioPedidos", False).ToString
            If operario_pedidos = "" Then
                myLog("CONFIG MISSING: No se pueden descargar pedidos, falta configurar el parametro [OperarioPedidos]. Configure el 'Operario para pedidos' en configuracion # Configuración y vuelva a descargar pedidos.", True, True)
                Exit Sub
            End If
            Dim empresaPedido As String = RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
            If empresaPedido = "" Then
                myLog("CONFIG MISSING: No se pueden descargar pedidos, falta configurar el parametro [EmpresaDocumentos]. Configure el valor en la pestaña configuracion # Parametros, en la lista de parametros y vuelva a descargar pedidos.", True, True)
                Exit Sub
            End If

            ' Picks the name of the per-line price column for foreign currency, including tax,
            ' according to which column flags exist. When both flags are true, the later
            ' assignment wins, so "prediviva" takes priority over "preciodiviva".
            Dim sqlfield_prediviva_det As String = "prediviva"
            If Module_CommonFunctions.ExistePrecioDivIva = True Then sqlfield_prediviva_det = "preciodiviva"
            If Module_CommonFunctions.ExistePredivIva = True Then sqlfield_prediviva_det = "prediviva"

            ' Same rule for the amount column: "impdiviva" wins over "importediviva" when both
            ' flags are set.
            Dim sqlfield_impdiviva_det As String = "impdiviva"
            If Module_CommonFunctions.ExisteImportedivIva = True Then sqlfield_impdiviva_det = "importediviva"
            If Module_CommonFunctions.ExisteImpdivIva = True Then sqlfield_impdiviva_det = "impdiviva"


            ' Only emptiness is checked here; the value is read again per order. 0 means no
            ' shipping, 2 means the shipping table, and any other value means an extra article
            ' line.
            If RecuperarValoresConfiguracion("AccionInsertarPortes", False) = "" Then
                myLog("CONFIG MISSING: el parametro [AccionInsertarPortes] no se ha configurado. Si no se desean bajar portes poner el valor a 0. Si se desean bajar portes como un articulo poner valor a 1 y si se desea usar la gestion de portes de S50 poner valor a 2.", True, True)
                Exit Sub
            End If

            myLog("Descargapedidos: Obtenemos el código del cliente contado y los días de entrega", True, True)
            ' The customer defaults to the counter customer of the document company. When
            ' ClientePedido is configured, that fixed customer replaces it and its own delivery
            ' days are used. If the fixed customer cannot be found, nothing is downloaded.
            idcliente = myERP.getErp_clienteContado(empresaPedido)
            DiasEntrega = myERP.getErp_diasEntrega2(empresaPedido)
            DisplayAndLog_listbox4("Descargapedidos: ClientePedido=" & idcliente)
            If Not RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim = "" Then
                DisplayAndLog_listbox4("Descargapedidos: Obtenemos el código del cliente de descarga y los días de entrega")
                idcliente = myERP.getErp_clienteFijo(empresaPedido)
                If idcliente = "" Then
                    DisplayAndLog_listbox4(Now() & " " & "**********************************************************************************************")
                    DisplayAndLog_listbox4(Now() & " " & "Se aborta descarga de pedidos porque no se ha encontrado el cliente configurado en [ClientePedido] en el ERP.  Cliente: " & RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim)
                    DisplayAndLog_listbox4(Now() & " " & "**********************************************************************************************")
                    Exit Sub
                End If
                DiasEntrega = myERP.getErp_diasEntrega3(empresaPedido)

            End If

            '***********************************************************************************************************
            DisplayAndLog_listbox4(Now() & " " & "Listando los pedidos pendientes de recibir.")
            Dim nPedidosLeidosBucle As Integer
            ' Counts the orders first only to size the progress bars; the counter is then reset
            ' and reused as the loop index over the reader returned by getOrders.
            nPedidosLeidosBucle = myeShop.getNumberofOrders()
            myLog("Descargapedidos: Se han encontrado " & nPedidosLeidosBucle & " pedidos a descargar", True, True)

            DisplayAndLog_listbox4("Marcar clientes.")
            If Not modoConsola Then Form1.ProgressBar5.Maximum = nPedidosLeidosBucle
            If Not modoConsola Then Form1.SyncProgressBar.Maximum = nPedidosLeidosBucle
            If Not modoConsola Then Form1.SyncActionLabel.Text = "Pedidos"
            If Not modoConsola Then Form1.SyncProgressBar.Value = 0
            nPedidosLeidosBucle = 0
            myData_cabecera_ped = myeShop.getOrders()

            ' One pass per order header. idcliente, Nlinea and the price variables are declared
            ' outside this loop and are not reset per order, so a customer matched for one order
            ' stays in idcliente for the following orders unless a later match replaces it.
            Do While myData_cabecera_ped.Read
                nPedidosLeidosBucle = nPedidosLeidosBucle + 1
                Try
                    ' Progress bar errors are ignored, for example when more rows arrive than were
                    ' counted and the value exceeds Maximum.
                    If Not modoConsola Then Form1.ProgressBar5.Value = nPedidosLeidosBucle
                    If Not modoConsola Then Form1.SyncProgressBar.Value = nPedidosLeidosBucle
                Catch

                End Try

                ' The Amazon id is assigned only when the flag is "True"; otherwise it keeps its
                ' initial empty value, and the observations and header update below depend on it
                ' being non-empty.
                If RecuperarValoresConfiguracion("DescargaCodigoAmazon", False).ToString = "True" Then amazon_order_id = myeShop.getAmazonOrderId(myData_cabecera_ped("id_order").ToString)

                If RecuperarValoresConfiguracion("AltaCliente", False).ToString = "True" Then
                    DisplayAndLog_listbox4("Dar de alta cliente." & myData_cabecera_ped("id_customer").ToString)
                    ImportarCliente(myData_cabecera_ped("id_customer").ToString)
                    DisplayAndLog_listbox4("Importado cliente " & myData_cabecera_ped("id_customer").ToString)
                End If

                Dim asociado_temp As String = myData_cabecera_ped("idclienteerp").ToString
                ' A blank or whitespace ERP customer link is turned into Nothing so the customer
                ' lookup below receives no code instead of an empty string.
                If String.IsNullOrEmpty(asociado_temp) Or String.IsNullOrWhiteSpace(asociado_temp) Then asociado_temp = Nothing

                'forma de pago
                Dim Env_Cli As Integer = 0
                Dim ClientesFpag As String = ""
                Dim ClientesDtoPP As String = 0
                Dim ClienteKaPedidosValue As String
                ' With AsociarCliente on, the ERP customer is looked up by uppercased email plus
                ' the value returned for that email, together with the linked ERP id. Its payment
                ' method and prompt-payment discount are taken from that customer. A non-empty
                ' code replaces idcliente, and the customer is imported again.
                If RecuperarValoresConfiguracion("AsociarCliente", False).ToString = "True" Then
                    Dim datosClientefiscales As String = GetPrestashopClientsList_ByCIF(UCase(Trim(myData_cabecera_ped("email").ToString())))

                    DisplayAndLog_listbox4("Relacionar cliente. email=" & myData_cabecera_ped("email").ToString.Trim & ",CIF=" & datosClientefiscales)
                    Dim DatosComplClienteS50 As DatosClienteGestion = myERP.ObtenerClienteGestion(UCase(Trim(myData_cabecera_ped("email").ToString())), datosClientefiscales, asociado_temp)

                    ClienteKaPedidosValue = DatosComplClienteS50.Codigocliente
                    ClientesFpag = DatosComplClienteS50.FpagEw
                    ClientesDtoPP = DatosComplClienteS50.DtoPP
                    If Not ClienteKaPedidosValue = "" Then
                        idcliente = ClienteKaPedidosValue
                        ImportarCliente(myData_cabecera_ped("id_customer").ToString)
                    End If
                End If

                DisplayAndLog_listbox4("Marcar clientes formas pago.")

                ' A configured fixed customer overrides the payment method and prompt-payment
                ' discount found above. Single quotes in the code are replaced by '+char(39)+' so
                ' the value can sit inside a quoted SQL Server literal.
                If Not RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim = "" Then
                    ClientesFpag = myERP.getErp_clienteValor(RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim.Replace("'", "'+char(39)+'"), "fpag")
                    ClientesDtoPP = Val(myERP.getErp_clienteValor(RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim.Replace("'", "'+char(39)+'"), "pronto"))
                End If

                If IsNothing(Parametres.prefijoPedidos) Then Parametres.prefijoPedidos = ""
                ' Builds the 10-character ERP document number by padding between the prefix and
                ' the shop order id. With prefix "W", id 123 and filler "0", the padding length is
                ' 10-1-3=6, giving "W000000123". With an empty filler a space is used. When prefix
                ' plus id already reach 10 characters, no padding is added and the number can be
                ' longer.
                Dim longitud As Integer = 10 - Parametres.prefijoPedidos.Trim.Length - myData_cabecera_ped("id_order").ToString.Trim.Length
                Dim fillerChar As String = Parametres.prefijoPedidosFillerChar
                If fillerChar = "" Then fillerChar = " "
                If longitud > 0 Then
                    idoferta = Parametres.prefijoPedidos.Trim & StrDup(longitud, fillerChar) & myData_cabecera_ped("id_order").ToString.Trim
                Else
                    idoferta = Parametres.prefijoPedidos.Trim & myData_cabecera_ped("id_order").ToString.Trim
                End If
                myLog("Pedido nuevo: " & idoferta, True, True)

                '*******************************************************************************
                'SI EXISTE EL PEDIDO NO SE VUELVE A INSERTAR
                '*******************************************************************************
                If myERP.existePedido(campopediveprestashop, idoferta, letra_pedidos, empresaPedido) Then
                    myLog(String.Format("Pedido {0} ya existe en el ERP. Borrarlo manualmente antes de intentar volver a entrar el mismo pedido", idoferta), True, True)
                    myeShop.updateOrderAsDownloaded(myData_cabecera_ped("id_order").ToString)
                    Continue Do
                End If

                '*************************************************************************************************
                '*************************************************************************************************

                If Not modoConsola Then Form1.SyncStatusLabel.Text = "Fecha: " & myData_cabecera_ped("date_add")
                myLog("Fecha: " & myData_cabecera_ped("date_add"), True, True)

                ' Order timestamp as year, two-digit month, two-digit day, a space, then
                ' hour:minute:second without zero padding, so 9:05:07 becomes "9:5:7". The status
                ' pass below uses a fully padded format instead.
                fechaPedido = Year(CDate(myData_cabecera_ped("date_add"))) & Microsoft.VisualBasic.Right("0" & Month(CDate(myData_cabecera_ped("date_add"))), 2) & Microsoft.VisualBasic.Right("0" & Day(CDate(myData_cabecera_ped("date_add"))), 2) & " " & Hour(CDate(myData_cabecera_ped("date_add"))) & ":" & Minute(CDate(myData_cabecera_ped("date_add"))) & ":" & Second(CDate(myData_cabecera_ped("date_add")))
                ' Same calendar day at midnight; this day-only value is the document date passed
                ' to every line and header insert.
                fechaPedidoDia = Year(CDate(myData_cabecera_ped("date_add"))) & Microsoft.VisualBasic.Right("0" & Month(CDate(myData_cabecera_ped("date_add"))), 2) & Microsoft.VisualBasic.Right("0" & Day(CDate(myData_cabecera_ped("date_add"))), 2) & " 00:00:00"

                myLog("Fecha pedido: " & fechaPedido, True, True)

                If Not modoConsola Then Form1.SyncStatusLabel.Text = "Fecha entrega "
                'vemos si hay unos días de entrega configurados
                If Not RecuperarValoresConfiguracion("DiasEntrega", False).ToString = "" Then
                    DiasEntrega = Val(RecuperarValoresConfiguracion("DiasEntrega", False))
                End If
                ' Delivery date is the order timestamp plus DiasEntrega days. With 3 days, an
                ' order placed at 18:30 gets a delivery value three days later at 18:30, and the
                ' customer version below is the same day at midnight.
                FechaEntrega = Year(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))) & Microsoft.VisualBasic.Right("0" & Month(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))), 2) & Microsoft.VisualBasic.Right("0" & Day(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))), 2) & " " & Hour(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))) & ":" & Minute(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))) & ":" & Second(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add"))))
                FechaEntregacliente = Year(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))) & Microsoft.VisualBasic.Right("0" & Month(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))), 2) & Microsoft.VisualBasic.Right("0" & Day(DateAdd(DateInterval.Day, DiasEntrega, CDate(myData_cabecera_ped("date_add")))), 2) & " 00:00:00"
                myLog("Fecha entrega segun días de entrega de eurowin (" & DiasEntrega & "): " & FechaEntrega, True, True)

                '***********************************************************************************************************
                '***********************************************************************************************************
                'con el id_order sacamos las lineas del pedido de la web
                myData = myeShop.getOrderLines(myData_cabecera_ped("id_order").ToString)
                Dim lastinsertedorder As String = ""
                Dim lineaConError As Boolean = False
                Do While myData.Read
                    Try
                        lastinsertedorder = myData("id_order").ToString
                        myLog("Descargando lineas del pedido: " & lastinsertedorder, True, True)

                        Dim locref_array() As String
                        ' Product references carry variant data separated by "·#·". When
                        ' product_reference starts with the 15-character marker "·COMBINATION·#·",
                        ' the plain reference column is split instead.
                        If Microsoft.VisualBasic.Left(Trim(myData("product_reference").ToString()), 15) <> "·COMBINATION·#·" Then
                            locref_array = Split(Trim(myData("product_reference").ToString()), "·#·")
                        Else
                            locref_array = Split(Trim(myData("reference").ToString()), "·#·")
                        End If

                        ' Example: "REF1·#·ROJO·#·M" gives reference REF1, color ROJO and size M.
                        ' "REF1·#·ROJO" has no size, so the color is also cleared below. A size is
                        ' required for either value to be kept.
                        referencia = Trim(locref_array(0))

                        If UBound(locref_array) > 0 Then
                            color = Trim(locref_array(1))
                        Else
                            color = ""
                        End If

                        If UBound(locref_array) > 1 Then
                            talla = Trim(locref_array(2))
                        Else
                            talla = ""
                        End If
                        If talla = "" Then
                            color = ""
                        End If

                        ' Commas are stripped from the product name before it is logged and passed
                        ' to the ERP inserts.
                        nombreTelefono = Trim(myData("product_name").ToString()).Replace(",", "")
                        myLog("detalle linea: " & nombreTelefono, True, True)

                        ' Str$ renders numbers with a "." decimal separator and a leading space
                        ' for non-negative values, so quantities and rates keep a
                        ' culture-independent form. The CDbl calls below then parse them again.
                        cantidadTelefono = Str$(myData("product_quantity").ToString)
                        iva_art = Str$(myData("tax_rate").ToString.Trim)

                        '***************************************************************************************************************************************
                        descuento_linea = myData("reduction_percent").ToString
                        refTelefono = myData("ean13").ToString
                        ' A zero tax rate is logged and forced to 21 so the prices with tax below
                        ' are not computed at 0%.
                        If iva_art = 0 Then myLog("Producto " & referencia & " con el iva a 0. Se re-setea a 21%. Revisar producto en prestashop", True, True) : iva_art = 21

                        ' Prices exclude ecotax. precio_ori is the unit price, while precio_des is
                        ' the line total after quantity and discount, rounded to 6 decimals. For
                        ' price 10, ecotax 0, quantity 2, discount 10% and tax 21%, the values are
                        ' 10, 18, 12.1 and 21.78.
                        precio_ori = Str$(CDbl(myData("product_price").ToString()) - CDbl(myData("ecotax").ToString()))
                        precio_des = Str$(Math.Round(CDbl(cantidadTelefono) * (CDbl(myData("product_price").ToString()) - CDbl(myData("ecotax").ToString())) * (1 - CDbl(descuento_linea) / 100), 6))
                        precio_ori_iva = Str$((CDbl(myData("product_price").ToString()) - CDbl(myData("ecotax").ToString())) * (1 + CDbl(iva_art) / 100))
                        precio_des_iva = Str$(Math.Round(CDbl(cantidadTelefono) * (CDbl(myData("product_price").ToString()) - CDbl(myData("ecotax").ToString())) * (1 + CDbl(iva_art) / 100) * (1 - CDbl(descuento_linea) / 100), 6))

                        ' Ecotax for the whole line is the unit ecotax times the quantity.
                        ecotax = Str$(CDbl(myData("ecotax").ToString()) * CDbl(cantidadTelefono))
                        peso = Str$(myData("ecotax_tax_rate").ToString)

                        '******************************************************************

                        Dim refarticulo As String = referencia
                        ' The reference is replaced by the value the ERP returns for this
                        ' reference and EAN, and every later lookup and insert for the line uses
                        ' the returned value.
                        referencia = myERP.createArticuloEAN(referencia, refTelefono)
                        myData2 = myERP.getErp_art_Familia_cuenta(referencia)

                        ' Family, sales account and last cost come from the ERP article. When it
                        ' is not found, they fall back to empty strings and a cost of "0".
                        If myData2.Read Then
                            familia = myData2.Item("familia")
                            cta_venta = myData2.Item("cta_venta")
                            cost_ult1_ldv = Str$(myData2.Item("cost_ult1"))
                        Else
                            familia = ""
                            cta_venta = ""
                            cost_ult1_ldv = "0"
                        End If
                        myData2.Close()

                        ' Line weight is the shop product weight only when ImportarPeso is "True";
                        ' otherwise it is "0".
                        If RecuperarValoresConfiguracion("ImportarPeso", False).ToString = "True" Then
                            peso = Str$(myData("product_weight").ToString)
                        Else
                            peso = "0"
                        End If

                        Dim marca_art As String = ""
                        myData2 = myERP.getErp_art_Iva(referencia)
                        ' An existing article supplies its brand and tax type. For a missing
                        ' article, the brand is the start of the configured prefix, the article is
                        ' created with the default tax from Iva_defecto, and with no default the
                        ' whole download stops at this line.
                        If myData2.Read Then
                            marca_art = myData2.Item("marca").ToString.Trim
                            Iva_incluido = myData2.Item("tipo_iva").ToString.Trim
                            Iva_incluidoCliente = myData2.Item("iva_inc").ToString.Trim
                            myData2.Close()
                        Else
                            'si no está creado el artículo lo creamos 
                            marca_art = Microsoft.VisualBasic.Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca)
                            myData2.Close()
                            If Not RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim = "" Then
                                myLog("Se detecta que se crear nuevo articulo " & referencia & ". Usando IVA por defecto. " & RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim, True, True)
                                Iva_incluido = RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim
                            Else
                                myLog("CONFIG INFO. IVA por defecto no esta establecido. No existe el articulo vendido y no hay datos de como crearlo. No se puede continuar. Importacion de pedidos detenida. Establecer un IVA por defecto en tab Tarifas o parametro [Iva_defecto] y re-iniciar descarga.", True, True)
                                Exit Sub
                            End If
                            myERP.crear_Articulo(referencia, nombreTelefono, Iva_incluido)
                        End If

                        ' Variant records are created only when both color and size survived the
                        ' split above.
                        If Not color = "" And Not talla = "" Then
                            myLog("crear Articulo talla color", True, True)
                            myERP.crear_Articulo_talla_color(referencia, color, talla, empresaPedido)

                        End If

                        '******************************************************************
                        'soporte para descuento desglosado
                        dto2 = "0"
                        dto1 = Str$(descuento_linea).Replace(",", ".")
                        If CDbl(dto1) > 0 And RecuperarValoresConfiguracion("DesgloseDtoEnDto1yDto2", False).ToString = "True" Then
                            'buscamos en el desglose del descuento para ver si esta partido en dto1 y dto2, si es así ignoramos los descuentos que vienen del pedido y usamos el desglose del cliente
                            myLog(String.Format("[DesgloseDtoEnDto1yDto2]=true. Calculando descuento 1 y 2 del articulo por si pueden ser descuentos separados: Cliente={0} Articulo={1} ", idcliente, referencia), True, True)
                            Try

                                Using dtDtoFixed As New DataTable
                                    myERP.DescuentosClienteGeneral(idcliente).fill(dtDtoFixed)

                                    If dtDtoFixed.Rows.Count > 0 Then
                                        For Each dr As DataRow In dtDtoFixed.Rows
                                            ' Two stacked discounts combine as
                                            ' 1-(1-a/100)(1-b/100). For descu1=10 and descu2=5,
                                            ' this gives (1-0.9×0.95)×100 = 14.5, so a line
                                            ' discount of exactly 14.5 is split into 10 and 5. The
                                            ' first matching row wins.
                                            If (1 - (1 - dr.Item("descu1") / 100) * (1 - dr.Item("descu2") / 100)) * 100 = descuento_linea Then
                                                dto2 = Str$(Val(dr.Item("descu2"))).Replace(",", ".")
                                                dto1 = Str$(Val(dr.Item("descu1"))).Replace(",", ".")
                                                myLog(String.Format("Encontrado descuento general cliente equivalente a {0}. Dto1 ={1} Dto2 ={2}. Se aplica el descuento partido para que en la factura salga de acuerdo con el formato de S50", descuento_linea, dto1, dto2), True, True)
                                                Exit For
                                            End If
                                        Next

                                    End If
                                End Using


                                ' Article-specific customer discounts are searched only when the
                                ' general search left dto2 at "0"; the matching formula is the
                                ' same.
                                If dto2 = "0" Then
                                    Using dtDtoFixedLin As New DataTable
                                        myERP.DescuentosClienteLin_desc(idcliente, referencia).fill(dtDtoFixedLin)

                                        If dtDtoFixedLin.Rows.Count > 0 Then
                                            For Each dr As DataRow In dtDtoFixedLin.Rows
                                                If (1 - (1 - dr.Item("dto1") / 100) * (1 - dr.Item("dto2") / 100)) * 100 = descuento_linea Then
                                                    dto1 = Str$(Val(dr.Item("dto1"))).Replace(",", ".")
                                                    dto2 = Str$(Val(dr.Item("dto2"))).Replace(",", ".")

                                                    myLog(String.Format("Encontrado descuento linea cliente equivalente a {0}. Dto1 ={1} Dto2 ={2}. Se aplica el descuento partido para que en la factura salga de acuerdo con el formato de S50", descuento_linea, dto1, dto2), True, True)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End Using
                                End If


                            Catch ex As Exception
                                myLog("Error en buscar descuento desglosado", True, True)
                                dto2 = "0"
                                dto1 = Str$(descuento_linea).Replace(",", ".")
                            End Try
                        End If

                        '******************************************************************
                        Dim ArraycodigocombinacionmontajeSQL As String = "'" & Trim(myData("CodigoCombinacionMontaje").ToString).Replace("'", "''").Replace("·#·", "','") & "'"

                        ' Four mutually exclusive ways to write the line are tried in this order:
                        ' a marker reference, then a non-empty assembly code (both exploded into
                        ' components), then a shop pack, then a normal line. Any failure only sets
                        ' lineaConError, so the remaining lines and the header are still written.
                        If Microsoft.VisualBasic.Left(Trim(myData("product_reference").ToString()), 15) = "·COMBINATION·#·" Then
                            Try
                                myLog("Insertar articulo con escandallos por ·COMBINATION·#· en product_reference", True, True)
                                myERP.InsertarArticuloConEscandallo(True, myData("product_quantity"), campoletrapediveprestashop, sqlfield_prediviva_det, sqlfield_impdiviva_det, referencia, ArraycodigocombinacionmontajeSQL, nombreTelefono,
                                                                    empresaPedido, letra_pedidos, idoferta,
                                                                    color, talla, cantidadTelefono, dto1, dto2, precio_ori, precio_des, Iva_incluido, precio_ori_iva, precio_des_iva, idcliente,
                                                                    cta_venta, familia, peso, fechaPedidoDia, ecotax, cost_ult1_ldv)
                            Catch ex As Exception
                                myLog("Error Insertar_lineaPedido con escandallos ·COMBINATION·#· : " & ex.ToString, True, True)
                                lineaConError = True
                            End Try

                        ElseIf Not Trim(myData("CodigoCombinacionMontaje").ToString) = "" Then
                            'Buscamos si es producto que se reemplaza por componentes
                            'lo insertamos por lo que aparezca en escandallos aqui stockeados en prestashop
                            Try
                                myLog("Insertar articulo con escandallos por codigocombinacionmontaje", True, True)
                                myERP.InsertarArticuloConEscandallo(True, myData("product_quantity"), campoletrapediveprestashop, sqlfield_prediviva_det, sqlfield_impdiviva_det, referencia, ArraycodigocombinacionmontajeSQL, nombreTelefono,
                                                                    empresaPedido, letra_pedidos, idoferta,
                                                                    color, talla, cantidadTelefono, dto1, dto2, precio_ori, precio_des, Iva_incluido, precio_ori_iva, precio_des_iva, idcliente,
                                                                    cta_venta, familia, peso, fechaPedidoDia, ecotax, cost_ult1_ldv)

                            Catch ex As Exception
                                myLog("Error Insertar_lineaPedido con escandallos codigocombinacionmontaje : " & ex.ToString, True, True)
                                lineaConError = True
                            End Try

                        ElseIf myeShop.isProductPack(Trim(myData("product_reference").ToString)) > 0 Then
                            'si el parametro pack_stock_type=0 hay que insertar el pack y un listado de referencias explotado
                            Try
                                myLog("Insertar articulo con   pack_stock_type", True, True)
                                myLog("Insertar linea pedido normal con precio ", True, True)
                                ' A pack is written as a normal priced line first, then its
                                ' components are added as informational lines.
                                myERP.Insertar_linea_Pedido(campoletrapediveprestashop, sqlfield_prediviva_det, sqlfield_impdiviva_det, referencia, nombreTelefono,
                                                        empresaPedido, letra_pedidos, idoferta, color, talla, cantidadTelefono,
                                                        dto1, dto2,
                                                        precio_ori, precio_des, Iva_incluido, precio_ori_iva, precio_des_iva, idcliente,
                                                        cta_venta, familia, peso, fechaPedidoDia, ecotax, cost_ult1_ldv, marca_art)
                                myLog("Insertar linea pedido informativa con elementos del pack ", True, True)
                                myERP.InsertarArticuloConPack(True, myData("product_quantity"), campoletrapediveprestashop, sqlfield_prediviva_det, sqlfield_impdiviva_det, referencia, ArraycodigocombinacionmontajeSQL, nombreTelefono,
                                                                    empresaPedido, letra_pedidos, idoferta,
                                                                    color, talla, cantidadTelefono, dto1, dto2, precio_ori, precio_des, Iva_incluido, precio_ori_iva, precio_des_iva, idcliente,
                                                                    cta_venta, familia, peso, fechaPedidoDia, ecotax, cost_ult1_ldv)
                            Catch ex As Exception
                                myLog("Error Insertar_lineaPedido con  pack_stock_type : " & ex.ToString, True, True)
                                lineaConError = True
                            End Try
                        Else

                            Try
                                myLog("Insertar linea pedido normal  ", True, True)

                                myERP.Insertar_linea_Pedido(campoletrapediveprestashop, sqlfield_prediviva_det, sqlfield_impdiviva_det, referencia, nombreTelefono,
                                                        empresaPedido, letra_pedidos, idoferta, color, talla, cantidadTelefono, dto1, dto2,
                                                        precio_ori, precio_des, Iva_incluido, precio_ori_iva, precio_des_iva, idcliente,
                                                        cta_venta, familia, peso, fechaPedidoDia, ecotax, cost_ult1_ldv, marca_art)


                            Catch ex As Exception

                                myLog("Error Insertar_lineaPedido: " & ex.ToString, True, True)
                                lineaConError = True
                            End Try

                        End If

                        ' Val keeps the leading digits of the shop order id, giving 0 when there
                        ' are none.
                        Nlinea_i = Val(lastinsertedorder)

                    Catch ex As Exception
                        ' Nlinea in this message is the counter advanced only when customer notes
                        ' are inserted, not the position of the failing line.
                        myLog("Error descargando pedido: " & lastinsertedorder & " Linea " & Nlinea & " " & ex.ToString, True, True)
                        lineaConError = True
                    End Try

                Loop

                myData.Close()
                myLog("End del loop del detalle de los pedidos", True, True)
                '******************************************************************
                'gestion de portes
                Try
                    ' Shipping mode is read from AccionInsertarPortes for each order; 0 inserts
                    ' nothing.
                    If Val(RecuperarValoresConfiguracion("AccionInsertarPortes", False)) = 0 Then
                        myLog("NO insertamos portes porque el parametro [AccionInsertarPortes] tiene valor 0. ", True, True)

                    ElseIf Val(RecuperarValoresConfiguracion("AccionInsertarPortes", False)) = 2 Then
                        myLog("Insertamos portes en tabla portes_pdv porque el parametro [AccionInsertarPortes] tiene valor 2. ", True, True)

                        'gestion de portes
                        precio_ori = myData_cabecera_ped("total_shipping_tax_excl")
                        If CDbl(precio_ori) = 0 Then
                            precio_ori = Trim(Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString()) / (1 + CDbl(myData_cabecera_ped("carrier_tax_rate").ToString()) / 100))))
                        End If

                        If CDbl(precio_ori) > 0 Then
                            Dim Iva_incluido_env As String = RecuperarValoresConfiguracion("TipoIvaPortesPedidos", False)
                            Dim albaran_recargo As String = "0"
                            Dim carrier_reference As Integer = Val(RecuperarValoresConfiguracion("TipoPortes_pedidos", False))
                            myERP.insertarPortesPedidoVenta(idcliente, Iva_incluido_env, precio_ori, albaran_recargo, carrier_reference, empresaPedido, letra_pedidos, idoferta)
                        Else
                            myLog("NO se insertan portes para este pedido porque total_shipping_tax_excl = 0", True, True)
                        End If

                    Else

                        ' Any mode other than 0 or 2 adds shipping as an article line, using
                        ' ArtPortes or "PORTES". Cost and both net prices are the gross shipping
                        ' divided by 1 plus the carrier rate, and the prices with tax are the
                        ' gross amount itself.
                        referencia = Trim(RecuperarValoresConfiguracion("ArtPortes", False).ToString)
                        If referencia = "" Then referencia = "PORTES"
                        myLog(String.Format("insertamos portes como una linea adicional al final del pedido usando el articulo {0} ", referencia), True, True)
                        cost_ult1_ldv = Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString()) / (1 + CDbl(myData_cabecera_ped("carrier_tax_rate").ToString()) / 100)))
                        precio_ori = Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString()) / (1 + CDbl(myData_cabecera_ped("carrier_tax_rate").ToString()) / 100)))

                        precio_ori_iva = Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString())))
                        precio_des = Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString()) / (1 + CDbl(myData_cabecera_ped("carrier_tax_rate").ToString()) / 100)))
                        precio_des_iva = Str$(0 + (CDbl(myData_cabecera_ped("total_shipping").ToString())))

                        ' The carrier delay text becomes the line description, cut to the article
                        ' name length, with a fixed Spanish label when it is blank.
                        If Not myData_cabecera_ped("delay").ToString.Trim = "" Then
                            nombreTelefono = Microsoft.VisualBasic.Left(myData_cabecera_ped("delay").ToString.Trim, LongitudNombreArticulo)
                        Else
                            nombreTelefono = "Gastos de envío"
                        End If

                        myERP.insertarArticuloPortes(sqlfield_prediviva_det, sqlfield_impdiviva_det, idcliente, fechaPedidoDia, myData_cabecera_ped("carrier_tax_rate").ToString(), referencia, nombreTelefono, cost_ult1_ldv, precio_ori, precio_ori_iva, precio_des, precio_des_iva, "0", "", "", campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta)
                    End If
                Catch ex As Exception
                    myLog("Error general insertando portes" & ex.ToString, True, True)
                End Try

                'gestion de descuentos totales
                If Not myData_cabecera_ped("total_discounts") = 0 Then

                    myERP.getERP_insertarDescuentoTotalPedido(idcliente, campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta, sqlfield_prediviva_det, sqlfield_impdiviva_det, fechaPedidoDia)
                End If

                'gestion de cargos adicionales
                If Not modoConsola Then Form1.SyncStatusLabel.Text = "Definiendo recargos"
                ' Gift wrapping cost or a gift message adds a surcharge row; only the first 75
                ' characters of the message are used.
                If Not myData_cabecera_ped("total_wrapping").ToString() = 0 Or Not Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("gift_message").ToString()), 75) = "" Then
                    myERP.getERP_insertarRecargoPedido(Str(myData_cabecera_ped("total_wrapping")), Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("gift_message").ToString()), 75), campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta, sqlfield_prediviva_det, sqlfield_impdiviva_det, idcliente, fechaPedidoDia)
                End If

                'actualizar forma de pago
                If ClientesFpag = "" Then
                    ClientesFpag = myERP.updateFpag(Microsoft.VisualBasic.Left(UCase(Replace(Trim(myData_cabecera_ped("payment").ToString()), "'", "'+char(39)+'")), 30))

                    myLog("Forma de pago definida", True, True)
                End If
                '*******************************************************************************

                If myData_cabecera_ped("price_display_method") = 1 Then
                    TarifaIvaIncPedidos = False
                Else
                    TarifaIvaIncPedidos = True
                End If

                ' Shipping fields are truncated to ERP lengths and then quote-escaped. The limits
                ' apply to the raw text, so escaping a quote can make the stored string longer
                ' than the limit.
                ing_email = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("email").ToString()), 60), "'", "'+char(39)+'")
                ing_alias = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("alias").ToString()), 50), "'", "'+char(39)+'")

                ing_nombre = Replace(Microsoft.VisualBasic.Left(myData_cabecera_ped("nombre").ToString(), 50), "'", "'+char(39)+'")
                ' An address name of only ". ." is replaced by the customer account name.
                If Trim(ing_nombre) = ". ." Then ing_nombre = Replace(Microsoft.VisualBasic.Left(myData_cabecera_ped("nombrecustomer").ToString(), 50), "'", "'+char(39)+'")

                ing_direc = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("direccion1").ToString()), LongitudDireccion), "'", "'+char(39)+'")
                ing_direc = Replace(ing_direc, ".", "")

                ing_direc2 = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("direccion2").ToString()), LongitudDireccion), "'", "'+char(39)+'")
                ing_direc2 = Replace(ing_direc2, ".", "")
                If Trim(myData_cabecera_ped("direccion2").ToString()) = "" Then
                    ing_direc3 = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("direccion1").ToString()), LongitudDireccion), "'", "'+char(39)+'")
                Else
                    ing_direc3 = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("direccion1").ToString()) & ", " & Trim(myData_cabecera_ped("direccion2").ToString()), LongitudDireccion), "'", "'+char(39)+'")
                End If

                ing_poblacion = Replace(Microsoft.VisualBasic.Left(myData_cabecera_ped("city").ToString(), 30), "'", "'+char(39)+'")

                ing_codpos = Trim(Replace(Microsoft.VisualBasic.Left(myData_cabecera_ped("postcode").ToString(), 20), "'", "'+char(39)+'"))
                ' The state or province falls back to the country when empty. ing_provincia always
                ' has the form province(country), for example "Madrid(España)".
                ing_EstadoPais = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("provincia").ToString()), LongitudProvincia), "'", "'+char(39)+'")
                If ing_EstadoPais = "" Then
                    ing_EstadoPais = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("pais").ToString()), LongitudProvincia), "'", "'+char(39)+'")
                End If
                ing_provincia = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("provincia").ToString()) & "(" & Trim(Trim(myData_cabecera_ped("pais").ToString()) & ")"), LongitudProvincia), "'", "'+char(39)+'")
                ing_pais = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("pais").ToString()), 30), "'", "'+char(39)+'")
                ing_codpais = Replace(Microsoft.VisualBasic.Left(Trim(myData_cabecera_ped("iso_code").ToString()), 3), "'", "'+char(39)+'")
                ing_cif = Replace(Microsoft.VisualBasic.Left(myData_cabecera_ped("dni").ToString(), 15), "'", "'+char(39)+'")
                ing_telefono1 = Replace(Microsoft.VisualBasic.Left(Replace(Trim(myData_cabecera_ped("phone").ToString()), " ", ""), 20), "'", "'+char(39)+'")
                ing_telefono2 = Replace(Microsoft.VisualBasic.Left(Replace(Trim(myData_cabecera_ped("phone_mobile").ToString()), " ", ""), 20), "'", "'+char(39)+'")
                ing_observaciones = Replace(Trim(myData_cabecera_ped("other").ToString()), "'", "'+char(39)+'")
                ing_agente = vendedorbasePedido

                ' The ERP country code is resolved from the country name and ISO code before the
                ' address rows are written.
                ing_codigopaiserp = myERP.getCodigoPais(ing_pais, ing_codpais)
                myERP.insertarDireccionClienteContado(ing_nombre, ing_cif, ing_direc3, campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta, sqlfield_prediviva_det, sqlfield_impdiviva_det, idcliente, fechaPedidoDia, ing_alias, ing_telefono1, ing_codpos, ing_poblacion, ing_EstadoPais, ing_codigopaiserp, ing_telefono2, ing_email)
                'si es un pedido gesyce o electro tpv hay que guardar la dirección del cliente en la tabla clientes_direc
                If Not RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim = "" Then
                    myERP.insertarDireccionClienteElectroTPV(ing_nombre, ing_cif, ing_direc3, campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta, sqlfield_prediviva_det, sqlfield_impdiviva_det, idcliente, fechaPedidoDia, ing_alias, ing_telefono1, ing_codpos, ing_poblacion, ing_EstadoPais, ing_codigopaiserp, ing_telefono2, ing_email)
                End If

                myLog("Establecemos direccion actual del envio", True, True)
                ' Returns the delivery address number for this customer and address data, which is
                ' stored in the header below.
                Env_Cli = myERP.getERP_getEnv_Cli(idcliente, ing_alias, ing_nombre, ing_direc3, ing_direc, ing_poblacion, ing_codpos, ing_EstadoPais, ing_provincia)

                myLog("encontrado Env_Cli=" & Env_Cli, True, True)

                If Not modoConsola Then Form1.SyncStatusLabel.Text = "Definiendo observación"
                ' The observation text gathers email, optional Amazon id, payment, gift data,
                ' company, shipping block, billing block, order history and shop messages, in that
                ' order.
                observaciones = "Email: " & Trim(myData_cabecera_ped("email").ToString())
                If Not amazon_order_id = "" Then
                    observaciones += vbCrLf & "ID PEDIDO AMAZON: " & amazon_order_id.Trim
                End If
                observaciones += vbCrLf & "Forma de pago: " & Trim(myData_cabecera_ped("payment").ToString())
                If Not myData_cabecera_ped("total_wrapping").ToString() = 0 Or Not Trim(myData_cabecera_ped("gift_message").ToString()) = "" Then observaciones += vbCrLf & Trim(myData_cabecera_ped("gift_message").ToString()) & ": " & myData_cabecera_ped("total_wrapping").ToString()
                observaciones += vbCrLf & "Empresa cliente: " & Trim(myData_cabecera_ped("company").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("other").ToString())

                observaciones &= vbCrLf & "***Datos de envio***"
                observaciones += vbCrLf & "Alias: " & Trim(ing_alias)
                observaciones += vbCrLf & "Empresa dirección: " & Trim(myData_cabecera_ped("companydireccion").ToString())
                observaciones += vbCrLf & Trim(ing_nombre)
                observaciones += vbCrLf & Trim(ing_direc3)
                observaciones += vbCrLf & Trim(ing_codpos)
                observaciones += vbCrLf & Trim(ing_poblacion)
                ' ing_provincia already ends with ")", so this block prints a second closing
                ' parenthesis after it.
                observaciones += vbCrLf & Trim(ing_provincia) & ")"
                observaciones += vbCrLf & Trim(ing_telefono1)
                If Not Trim(ing_telefono2) = "" Then observaciones += vbCrLf & Trim(ing_telefono2)
                If Not Trim(ing_observaciones) = "" Then observaciones += vbCrLf & Trim(ing_observaciones)

                observaciones += vbCrLf & ""
                observaciones &= vbCrLf & "***Datos de facturacion si son diferentes***"
                observaciones += vbCrLf & "Alias: " & Trim(myData_cabecera_ped("aliasfacturacion").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("nombrefacturacion").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("dni").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("direccionfacturacion").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("codpostfacturacion").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("ciudadfacturacion").ToString())
                observaciones += vbCrLf & Trim(myData_cabecera_ped("provinciafacturacion").ToString()) & " (" _
                            & Trim(myData_cabecera_ped("paisfacturacion").ToString()) & ")"
                observaciones += vbCrLf & Trim(myData_cabecera_ped("telefonofacturacion").ToString())
                If Not Trim(myData_cabecera_ped("mobilfacturacion").ToString()) = "" Then observaciones += vbCrLf & Trim(myData_cabecera_ped("mobilfacturacion").ToString())
                If Not Trim(myData_cabecera_ped("otrosfacturacion").ToString()) = "" Then observaciones += vbCrLf & Trim(myData_cabecera_ped("otrosfacturacion").ToString())

                observaciones += vbCrLf & ""
                observaciones &= vbCrLf & "***Historial del pedido***"

                Try
                    ' Status history is added as lines of date and state name. On failure, the
                    ' current reader is closed only if still open, since it may be the one already
                    ' closed above.
                    myData = myeShop.getOrderHistory(myData_cabecera_ped("id_order").ToString)
                    Do While myData.Read
                        observaciones &= vbCrLf & myData("date_add").ToString & " - " & Trim(myData("name").ToString)
                    Loop
                    myData.Close()
                Catch ex As Exception
                    myLog("Error en conseguir el historial del pedido." & ex.ToString, True, True)
                    If Not myData.IsClosed Then myData.Close()
                End Try

                ' On a Windows-1252 code page these are the typographic single and double quotes;
                ' they become plain apostrophes so the escape pass below treats them like any
                ' other quote.
                observaciones = observaciones.Replace(Chr(145), "'")
                observaciones = observaciones.Replace(Chr(146), "'")
                observaciones = observaciones.Replace(Chr(147), "'")
                observaciones = observaciones.Replace(Chr(148), "'")
                ' The shipping data (ing_*) come escaped already: undone first, so every quote is escaped once.
                observaciones = observaciones.Replace("'+char(39)+'", "'").Replace("'", "'+char(39)+'")

                observaciones &= vbCrLf & vbCrLf & "***Mensajes del pedido***"
                Try
                    myData = myeShop.getOrderMessages(myData_cabecera_ped("id_order").ToString)
                    Do While myData.Read
                        ' Messages are appended after the global escape pass, so each one is
                        ' escaped here on its own to keep exactly one escape per quote.
                        observaciones &= vbCrLf & String.Format("[{0}]  {1} ", myData("date_add").ToString, Trim(myData("message").ToString)).Replace("'", "'+char(39)+'")
                    Loop
                    myData.Close()
                Catch ex As Exception
                    myLog("Error en conseguir los mensajes del pedido." & ex.ToString, True, True)
                    If Not myData.IsClosed Then myData.Close()
                End Try

                Dim Borradores As Integer = 0
                ' An order in state 6 is written with the Borradores flag set to 1, which the log
                ' reports as inserting the order as cancelled.
                If myData_cabecera_ped("current_state") = 6 Then
                    myLog("Se detecta que el current_state es " & myData_cabecera_ped("current_state") & " por lo que el pedido se inserta en estado cancelado", True, True)
                    Borradores = 1
                End If

                'insertamos la cabecera del pedido
                campolibrepedive = Str$(0 + myData_cabecera_ped("total_shipping") / (1 + CDbl(myData_cabecera_ped("carrier_tax_rate").ToString()) / 100) + myData_cabecera_ped("total_products") + myData_cabecera_ped("total_wrapping"))

                ' The header is written after all its lines and extra rows. The following updates
                ' set operator, seller, warehouse and rate on the header just created, so they
                ' must come after the insert.
                myERP.getERP_insertPedive(empresaPedido, letra_pedidos, idoferta, idcliente, fechaPedidoDia, FechaEntregacliente, campolibrepedive, peso, observaciones, ClientesFpag, Env_Cli, ClientesDtoPP, ing_agente, Borradores)
                myERP.getERP_actualizarCampoPedido(campopediveprestashop, "operario", operario_pedidos, empresaPedido, letra_pedidos, idoferta)
                myERP.getERP_actualizarCampoPedido(campopediveprestashop, "vendedor", vendedorbase, empresaPedido, letra_pedidos, idoferta)
                myERP.getERP_actualizarCampoPedido(campopediveprestashop, "almacen", almacenbase, empresaPedido, letra_pedidos, idoferta)
                myERP.getERP_actualizarCampoPedido(campopediveprestashop, "tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString, empresaPedido, letra_pedidos, idoferta)

                'actualizar cabecera con el numbero de pedidos de amazon
                If Not amazon_order_id = "" Then
                    myERP.getERP_actualizarNumPedidoAmazon(campopediveprestashop, amazon_order_id, empresaPedido, letra_pedidos, idoferta)
                End If

                ' Stores the full order timestamp, with time, on the header; the insert above used
                ' only the day.
                myERP.getERP_actualizarHoraCabecera(campopediveprestashop, fechaPedido, empresaPedido, letra_pedidos, idoferta)

                'actualizamos en la linea del pedido la fecha de entrega del cliente obtenida de la web
                myERP.getERP_actualizarEntregaLinea(campoletrapediveprestashop, FechaEntregacliente, empresaPedido, letra_pedidos, idoferta)

                'actualizamos en prestahop el link para que sepa que el pedido ha sido importado, salvo si alguna linea no ha entrado: asi sigue pendiente de descargar
                If Not lineaConError Then myeShop.updateOrderAsDownloaded(myData_cabecera_ped("id_order").ToString)
                'actualizamos el log de pedidos bajados
                strlastInsertedOrder = strlastInsertedOrder & "letra='" & letra_pedidos & "' - numero='" & idoferta & "'" & vbCrLf

                Try
                    ' Customer notes are inserted as a comment line numbered by Nlinea. Nlinea is
                    ' never reset, so the numbering keeps rising across every order in the run.
                    Dim customer_message As String = myeShop.getOrderNotes(myData_cabecera_ped("id_order").ToString.Trim)
                    If Not customer_message.Trim = "" Then
                        DisplayAndLog_listbox4(Now() & " " & "Añadiendo comentarios al pedido...")
                        myLog("Añadiendo comentarios al pedido...", True, True)
                        Nlinea = Nlinea + 1
                        myERP.getERP_insertarComentarios(campoletrapediveprestashop, empresaPedido, letra_pedidos, idoferta, Nlinea, customer_message, fechaPedidoDia)
                    End If

                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

            Loop
            If Not myData_cabecera_ped.IsClosed Then myData_cabecera_ped.Close()

            ' The status pass runs unless NoEstados is "True".
            If Not RecuperarValoresConfiguracion("NoEstados", False).ToString = "True" Then
                '***********************************************************************************************************
                'Es obligatorio sincronizar los estados de los pedidos e enviar correos a los clientes que así lo quieran
                myLog("Exportando estados de los pedidos", True, True)

                Dim idestadoalbaranado As Integer = myeShop.EstadoAlbaranado
                Dim idestadoCancelado As Integer = myeShop.EstadoCancelado
                Dim idestadoEnviado As Integer = myeShop.EstadoFacturadoEnviado()
                Dim TextCuerpo As String = ""

                ' The shop's history table is loaded once before the loop and is not reloaded. It
                ' is used to avoid adding a state the order already has. Rows inserted during this
                ' pass are not added to it, so each state is checked only once per order.
                myeShop.repareOrderDates()
                Dim orderstatetable As New DataTable
                myeShop.getEstadosPedidos.Fill(orderstatetable)

                Dim filaestadosprestashop() As DataRow
                Dim pedidostable As New DataTable
                Dim data_ordersstate As SqlDataReader

                myeShop.getPedidosPendientes.Fill(pedidostable)
                If Not modoConsola Then Form1.SyncActionLabel.Text = "Descarga Ped."
                If Not modoConsola Then Form1.SyncProgressBar.Maximum = pedidostable.Rows.Count
                myLog("recorremos todos los pedidos pendientes de la tienda y comprobamos en eurowin", True, True)
                For X = 0 To pedidostable.Rows.Count - 1
                    If Not modoConsola Then Form1.SyncProgressBar.Value = X
                    myLog("Pedido  nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & "   comprobamos cancelado:", True, True)
                    If Not modoConsola Then Form1.SyncStatusLabel.Text = "Pedido  nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString)
                    ' An order the ERP reports as cancelled, and whose history has no cancelled
                    ' state yet, gets an optional email and a cancelled history row dated from the
                    ' ERP.
                    data_ordersstate = myERP.getERP_comprobarPedidoCancelado(Trim(pedidostable.Rows(X).Item("id_order").ToString))
                    If data_ordersstate.Read Then
                        filaestadosprestashop = orderstatetable.Select("id_order=" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " and id_order_state=" & idestadoCancelado)
                        If filaestadosprestashop.Count = 0 Then
                            DisplayAndLog_listbox4(Now() & " " & "Pedido Nº " & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " cancelado")
                            If RecuperarValoresConfiguracion("EmailEnviar", False).ToString = "True" Then
                                TextCuerpo = Replace(cuerpoemail, "#PEDIDO#", Trim(pedidostable.Rows(X).Item("id_order").ToString), 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#CLIENTE#", Trim(pedidostable.Rows(X).Item("nombre").ToString), 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#ESTADO#", "Le informamos que su pedido nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " ha sido cancelado", 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#URL_TIENDA#", Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString), 1, -1)
                                EnvioEmail(Trim(pedidostable.Rows(X).Item("email").ToString), "Su pedido nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " ha sido cancelado", TextCuerpo, "", Trim(RecuperarValoresConfiguracion("EmailRespuesta", False).ToString))
                            End If

                            ' Unlike the download timestamp, this one pads every part to two
                            ' digits, giving a 14-digit yyyyMMddHHmmss value.
                            fechaPedido = Year(CDate(data_ordersstate("fecha").ToString)) & Microsoft.VisualBasic.Right("0" & Month(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Day(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Hour(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Minute(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Second(CDate(data_ordersstate("fecha").ToString)), 2)

                            myeShop.insertOrderHistory(0, Trim(pedidostable.Rows(X).Item("id_order").ToString), idestadoCancelado, fechaPedido)
                        End If
                    End If
                    data_ordersstate.Close()


                    myLog("Comprobamos si tiene estado de albaranado o en preparacion y si es así, si esta facturado para lanzar el estado de enviado", True, True)
                    ' A delivery-note record from the ERP supplies company, number and letter for
                    ' the Ekomi flag, and adds the in-preparation state when it is missing. A
                    ' non-empty invoice field then also adds the invoiced-and-shipped state.
                    data_ordersstate = myERP.getERP_comprobarPedidoEstado(Trim(pedidostable.Rows(X).Item("id_order").ToString))
                    If data_ordersstate.Read Then
                        empresaAlbaran = data_ordersstate("empresa").ToString
                        invoicenum = data_ordersstate("numero").ToString
                        invoiceletter = data_ordersstate("letra").ToString
                        EnvioEekomi = False
                        filaestadosprestashop = orderstatetable.Select("id_order=" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " and id_order_state=" & idestadoalbaranado)
                        If filaestadosprestashop.Count = 0 Then
                            DisplayAndLog_listbox4(Now() & " " & "Pedido Nº " & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " albaranado, en preparación")
                            If RecuperarValoresConfiguracion("EmailEnviar", False).ToString = "True" Then
                                TextCuerpo = Replace(cuerpoemail, "#PEDIDO#", Trim(pedidostable.Rows(X).Item("id_order").ToString), 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#CLIENTE#", Trim(pedidostable.Rows(X).Item("nombre").ToString), 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#ESTADO#", "Le informamos que su pedido nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " ha salido con fecha " & Microsoft.VisualBasic.Left(data_ordersstate("fecha").ToString, 10) & " de nuestro almacén para que se le entregue en las próximas 48 horas laborables", 1, -1)
                                TextCuerpo = Replace(TextCuerpo, "#URL_TIENDA#", Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString), 1, -1)
                                EnvioEmail(Trim(pedidostable.Rows(X).Item("email").ToString), "Su pedido nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " está en preparación", TextCuerpo, "", Trim(RecuperarValoresConfiguracion("EmailRespuesta", False).ToString))
                            End If

                            fechaPedido = Year(CDate(data_ordersstate("fecha").ToString)) & Microsoft.VisualBasic.Right("0" & Month(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Day(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Hour(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Minute(CDate(data_ordersstate("fecha").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Second(CDate(data_ordersstate("fecha").ToString)), 2)

                            myeShop.insertOrderHistory(0, Trim(pedidostable.Rows(X).Item("id_order").ToString), idestadoalbaranado, fechaPedido)
                        End If

                        If Not Trim(data_ordersstate("factura").ToString) = "" Then
                            filaestadosprestashop = orderstatetable.Select("id_order=" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " and id_order_state=" & idestadoEnviado)
                            If filaestadosprestashop.Count = 0 Then

                                DisplayAndLog_listbox4(Now() & " " & "Pedido Nº " & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " facturado y enviado")
                                If RecuperarValoresConfiguracion("EmailEnviar", False).ToString = "True" Then
                                    TextCuerpo = Replace(cuerpoemail, "#PEDIDO#", Trim(pedidostable.Rows(X).Item("id_order").ToString), 1, -1)
                                    TextCuerpo = Replace(TextCuerpo, "#CLIENTE#", Trim(pedidostable.Rows(X).Item("nombre").ToString), 1, -1)
                                    ' The state text itself contains #URL_TIENDA#, so this
                                    ' replacement must come before the URL replacement on the next
                                    ' line.
                                    TextCuerpo = Replace(TextCuerpo, "#ESTADO#", "Se ha procedido a realizar el envío de la factura correspondiente a su compra en #URL_TIENDA#.</br>Recordarle que esta factura enviada le será útil como garantía del artículo", 1, -1)
                                    TextCuerpo = Replace(TextCuerpo, "#URL_TIENDA#", Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString), 1, -1)
                                    EnvioEmail(Trim(pedidostable.Rows(X).Item("email").ToString), "Su pedido nº" & Trim(pedidostable.Rows(X).Item("id_order").ToString) & " está facturado y enviado", TextCuerpo, "", Trim(RecuperarValoresConfiguracion("EmailRespuesta", False).ToString))
                                End If

                                'Verificamos si esta activo el envio de mails a EKOMI
                                If RecuperarValoresConfiguracion("EkomiActEmail", False).ToString = "True" Then
                                    If Not Trim(RecuperarValoresConfiguracion("EkomiDestEmail", False).ToString) = "" Then
                                        Nombreekomi = Trim(data_ordersstate("nombre").ToString) & " " & Trim(pedidostable.Rows(X).Item("email").ToString) & " " & Trim(pedidostable.Rows(X).Item("id_order").ToString)
                                        EnvioEekomi = EnvioEmailEkomi(Trim(RecuperarValoresConfiguracion("EkomiDestEmail", False).ToString), Asuntoekomi, Nombreekomi)
                                    End If
                                End If


                                ' The invoiced state is dated with the invoice date, not the
                                ' delivery-note date used for the preparation state.
                                fechaPedido = Year(CDate(data_ordersstate("fecha_fac").ToString)) & Microsoft.VisualBasic.Right("0" & Month(CDate(data_ordersstate("fecha_fac").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Day(CDate(data_ordersstate("fecha_fac").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Hour(CDate(data_ordersstate("fecha_fac").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Minute(CDate(data_ordersstate("fecha_fac").ToString)), 2) & Microsoft.VisualBasic.Right("0" & Second(CDate(data_ordersstate("fecha_fac").ToString)), 2)

                                myeShop.insertOrderHistory(0, Trim(pedidostable.Rows(X).Item("id_order").ToString), idestadoEnviado, fechaPedido)

                            End If
                        End If

                        data_ordersstate.Close()

                        If RecuperarValoresConfiguracion("EkomiActEmail", False).ToString = "True" Then
                            'Marcamos el albaran como exportado
                            myERP.guardarEmailEnviadoEnAlbaran(EnvioEekomi, empresaAlbaran, invoiceletter, invoicenum)
                        End If
                    Else
                        data_ordersstate.Close()
                    End If
                Next
            End If

            ' Both connections are closed only on this success path; the error handler below
            ' closes just the second one.
            Connectionsql.Close()
            Connectionsql2.Close()

            If Not modoConsola Then Form1.SyncActionLabel.Text = "Ready"
            If Not modoConsola Then Form1.SyncProgressBar.Value = 0
            If Not modoConsola Then Form1.SyncStatusLabel.Text = ""

            Try
                myLog("ejecutando tareas cron despues de descarga pedidos", True, True)
                ' Post-download hooks 7 run here, and their failure is only logged.
                EjecutarCrons(7)
                EjecutarListados(7)

            Catch ex As Exception
                myLog("Error en ejecutar crons o listados despues de una descarga de pedidos", True, True)
            End Try

            If Not modoConsola Then
                Form1.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                ' The balloon lists the orders from the summary string, or a fixed message when
                ' none were processed; 300000 ms is the display time requested.
                If strlastInsertedOrder = "" Then Form1.NotifyIcon1.BalloonTipText = "No se han encontrado pedidos" Else Form1.NotifyIcon1.BalloonTipText = "Se han descargado los siguientes pedidos:" & vbCrLf & strlastInsertedOrder
                Form1.NotifyIcon1.ShowBalloonTip(300000)
            End If

            DisplayAndLog_listbox4("****************************************")
            DisplayAndLog_listbox4("Descarga de pedidos finalizada")
            DisplayAndLog_listbox4("****************************************")

        Catch ex As Exception

            ' The stack trace gives the source line of the top frame, which is added to the error
            ' message when debug information is available.
            Dim st As New StackTrace(ex, True)
            DisplayAndLog_listbox4("****************************************")
            DisplayAndLog_listbox4("ERROR en la descarga de pedidos" & ex.ToString & vbCrLf & "Line number:" & st.GetFrame(0).GetFileLineNumber.ToString)
            DisplayAndLog_listbox4("****************************************")
            If Not IsNothing(myCommand_ped_cab.Connection) AndAlso myCommand_ped_cab.Connection.State = ConnectionState.Open Then
                myCommand_ped_cab.Connection.Close()
            End If

        End Try
        ' Runs after the main block whether it finished or caught an error, but not after an
        ' earlier Exit Sub. It restores the form controls and, when EmailDescargaPed is "True",
        ' emails the run summary to EmailConfirm.
        Try
            If Not modoConsola Then
                Form1.DescargaPedidos.Enabled = True
                Form1.SyncProgressBar.Value = 0
                Form1.ToolStripProgressBar_clients.Value = 0
                Form1.ToolStripStatusLabel_clients.Text = "Ready"
                Form1.StatusStrip_clients.Text = ""
            End If

            If RecuperarValoresConfiguracion("EmailDescargaPed", False).ToString = "True" Then
                Dim cuerpoemaildescarga As String = "Se ha finalizado correctamente a las " & Now() & " la descarga de pedidos de la web: " & RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString.Trim & vbCrLf & " Pedidos " & vbCrLf & strlastInsertedOrder
                myLog("Se ha finalizado correctamente a las " & Now() & " la descarga de pedidos de la web: " & RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString.Trim, True, True)
                EnvioEmail(RecuperarValoresConfiguracion("EmailConfirm", False).ToString.Trim, "descarga de pedidos de " & RecuperarValoresConfiguracion("NombreTienda" & Tienda_activa, False).ToString, cuerpoemaildescarga, "", "")
            End If
        Catch ex As Exception
            myLog("Error enviando email final descarga pedidos", True, True)
        End Try

    End Sub


End Module
