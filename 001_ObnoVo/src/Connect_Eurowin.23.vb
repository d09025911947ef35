Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Pedidos"

    ''' <summary>
    ''' The order lines keep in libre1 the brand of the article sold; the column is added to the
    ''' lines table (d_pedive or d_presuv) when it lacks it.
    ''' </summary>
    Public Sub create_libre1_pedive(ByVal NombreTablaLineas As String)
        ' The download calls this before it knows the orders' database, which is then the company's.
        Dim baseLineas As String = IIf(Trim(gestionPedido & "") = "", Gestion, gestionPedido)
        If Not existeColumna(baseLineas, NombreTablaLineas, "libre1") Then
            execERP("alter table [" & baseLineas & "].dbo." & NombreTablaLineas & " add libre1 char(50) default '' null", 4)
        End If
    End Sub

    ''' <summary>
    ''' Delivery days of the documents' company when the orders go to a fixed customer
    ''' (ClientePedido), "" when that customer does not exist.
    ''' </summary>
    Public Function getErp_diasEntrega3(ByVal EmpresaPedidos As String) As String
        Return getERPSingleValueParametros("select t1.dias_entre from [" & Gestion & "].dbo.factucnf t1 inner join [" & Gestion & "].dbo.clientes t2 on t2.codigo=@cliente where t1.empresa=@empresa", "@cliente", RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim, "@empresa", EmpresaPedidos & "")
    End Function

    ''' <summary>
    ''' Inserts an order line after the last one: units, prices and amounts as the order download
    ''' computes them, the brand in libre1, and the rest of a long description as note lines.
    ''' </summary>
    Public Sub Insertar_linea_Pedido(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String,
                                     ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String,
                                     ByVal Coste As String, ByVal marca As String)
        Dim MaxDesc1Linea As Double = Val(RecuperarValoresConfiguracion("LongMaxLinPedido", False))
        If MaxDesc1Linea < 20 Then MaxDesc1Linea = 50

        execERPParametros("insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,dto2,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso" & IIf(Es_EW_Electrodomesticos = False, ",fecha", "") & ",coste,libre1) " &
            "select 'PRESTASHOP',@empresa,@letra,@numero,coalesce(max(linia),0)+1,@articulo,@talla,@color,@definicion,@unidades,@precio,@precio,@dto1,@dto2,@importe,@importe,@tipo_iva,@precioiva,@precioiva,@importeiva,@importeiva,@cliente,@cuenta,@familia,@peso" & IIf(Es_EW_Electrodomesticos = False, ",@fecha", "") & ",@coste,@marca from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa=@empresa and letra=@letra and numero=@numero",
            "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@articulo", Trim(articulo & ""), "@talla", Trim(talla & ""), "@color", Trim(color & ""),
            "@definicion", Left(definicion & "", MaxDesc1Linea), "@unidades", Val(unidades), "@precio", Val(precio), "@dto1", Val(dto1), "@dto2", Val(dto2), "@importe", Val(importe), "@tipo_iva", Trim(tipo_iva & ""),
            "@precioiva", Val(precioiva), "@importeiva", Val(importeiva), "@cliente", clientepedido & "", "@cuenta", cuenta & "", "@familia", familia & "", "@peso", Val(peso), "@fecha", fechaParametro(FechaPedidoSinHora),
            "@coste", Val(Coste), "@marca", Trim(marca & ""))

        If Len(definicion) > MaxDesc1Linea And Not RecuperarValoresConfiguracion("Desc1Linea", False) = "True" Then
            InsertarNotaPedido(NombreTablaLineas, EmpresaPedidos, SeriePedidos, NumeroPedido, clientepedido, NombreCampoPredivIva, NombreCampoImpdivIva, Mid(definicion, MaxDesc1Linea + 1), 0)
        End If
    End Sub

    ''' <summary>
    ''' An assembly article sold in the shop: its line with the price and no cost, followed by a line
    ''' for each component of its bill of materials (escandal) with the units of the order and the
    ''' component's cost. CodigoCombinacionMontaje is the list of the components chosen in the shop
    ''' ('A','B'); when it is empty every component goes.
    ''' </summary>
    Public Sub InsertarArticuloConEscandallo(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String,
                                             ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String,
                                             ByVal Coste As String)
        Insertar_linea_Pedido_Escandallos(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, articulo, definicion, EmpresaPedidos, SeriePedidos, NumeroPedido, talla, color, unidades, dto1, dto2, precio, importe, tipo_iva, precioiva, importeiva, clientepedido, cuenta, familia, peso, FechaPedidoSinHora, PVerdeEcotax, Coste)
        resetEscandallos(NombreTablaLineas, articulo, EmpresaPedidos, SeriePedidos, NumeroPedido)

        Dim pares As New List(Of Object) From {"@articulo", Trim(articulo & "")}
        Dim elegidos As String = parametrosLista(CodigoCombinacionMontaje, "@componente", pares)
        Dim componentes As New DataTable
        getERPdataAdapterParametros("select t1.componente,t1.unidades,rtrim(coalesce(t2.nombre,'')) as nombre,coalesce(t2.tipo_iva,'') as tipo_iva,coalesce(t2.familia,'') as familia,coalesce(t2.cost_ult1,0) as cost_ult1 from [" & gestionPedido & "].dbo.escandal t1 left join [" & gestionPedido & "].dbo.articulo t2 on t1.componente=t2.codigo where t1.articulo=@articulo" &
                                    IIf(elegidos = "''", "", " and t1.componente in (" & elegidos & ")") & " order by t1.componente", pares.ToArray).Fill(componentes)
        For Each componente As DataRow In componentes.Rows
            Dim cantidad As Double = Val(componente("unidades").ToString)
            If cantidad = 0 Then cantidad = 1
            Insertar_linea_Pedido_Escandallos(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, Trim(componente("componente").ToString), "    " & componente("nombre").ToString & String.Format(" [x {0}]", cantidad), EmpresaPedidos, SeriePedidos, NumeroPedido, "", "", Str(Val(unidades) * cantidad).Trim,
                                              "0", "0", "0", "0", Trim(componente("tipo_iva").ToString), "0", "0", clientepedido, cuenta, Trim(componente("familia").ToString), "0", FechaPedidoSinHora, "0", Str(componente("cost_ult1")).Trim)
        Next
    End Sub

    ''' <summary>
    ''' The shipping of the order in Eurowin's portes_pdv (one row per order, updated when it is
    ''' there already). The shipping type is 1 or 2; anything else counts as 1.
    ''' </summary>
    Public Sub insertarPortesPedidoVenta(Cliente, TipoIvaPortesPedidos, Importe, Iva_Inc, TipoPortes_pedidos, EmpresaPedidos, SeriePedidos, NumeroPedido)
        If Val(TipoPortes_pedidos) < 1 Or Val(TipoPortes_pedidos) > 2 Then TipoPortes_pedidos = 1
        Dim valores As Object() = {"@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@cliente", Cliente & "", "@importe", Val(Replace(Importe & "", ",", ".")), "@tipo_porte", Val(TipoPortes_pedidos), "@tipo_iva", Trim(TipoIvaPortesPedidos & "")}
        If getERPSingleValueParametros("select numero from [" & gestionPedido & "].dbo.portes_pdv where empresa=@empresa and letra=@letra and numero=@numero", valores) = "" Then
            execERPParametros("insert into [" & gestionPedido & "].dbo.portes_pdv (empresa,letra,numero,cliente,importe,importediv,tipo_porte,tipo_iva,iva_inc,inc_pp,inc_fra,manual,agencia,c_ent) values (@empresa,@letra,@numero,@cliente,@importe,@importe,@tipo_porte,@tipo_iva,0,1,1,0,'','')", valores)
        Else
            execERPParametros("update [" & gestionPedido & "].dbo.portes_pdv set cliente=@cliente,importe=@importe,importediv=@importe,tipo_porte=@tipo_porte,tipo_iva=@tipo_iva where empresa=@empresa and letra=@letra and numero=@numero", valores)
        End If
    End Sub

    ''' <summary>
    ''' An informative line, once per order, telling that the order used discount vouchers.
    ''' </summary>
    Public Sub getERP_insertarDescuentoTotalPedido(ClientePedido As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, FechaPedidoSinHora As String)
        insertarLineaAdicional("PRESTASHOP-DESCUENTO", "El pedido incorpora vales en descuento ", 0, 0, "", ClientePedido, NombreTablaLineas, EmpresaPedidos, SeriePedidos, NumeroPedido, NombreCampoPredivIva, NombreCampoImpdivIva, FechaPedidoSinHora)
    End Sub

    ''' <summary>
    ''' The gift wrapping of the order as one line (one unit at the wrapping price, VAT type 00) with
    ''' the gift message as its description, once per order.
    ''' </summary>
    Public Sub getERP_insertarRecargoPedido(ByVal total_wrapping As String, ByVal Definicion As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, ClientePedido As String, FechaPedidoSinHora As String)
        insertarLineaAdicional("PRESTASHOP-RECARG", Definicion, 1, Val(total_wrapping), "00", ClientePedido, NombreTablaLineas, EmpresaPedidos, SeriePedidos, NumeroPedido, NombreCampoPredivIva, NombreCampoImpdivIva, FechaPedidoSinHora)
    End Sub

    Private Sub insertarLineaAdicional(usuario As String, definicion As String, unidades As Double, precio As Double, tipo_iva As String, ClientePedido As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, FechaPedidoSinHora As String)
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa=@empresa and letra=@letra and numero=@numero and usuario=@usuario) " &
            "insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso" & IIf(Es_EW_Electrodomesticos = False, ",fecha", "") & ") " &
            "select @usuario,@empresa,@letra,@numero,coalesce(max(linia),0)+1,'','','',@definicion,@unidades,@precio,@precio,0,@importe,@importe,@tipo_iva,@precio,@precio,@importe,@importe,@cliente,'','',0" & IIf(Es_EW_Electrodomesticos = False, ",@fecha", "") & " from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa=@empresa and letra=@letra and numero=@numero",
            "@usuario", usuario, "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@definicion", Trim(definicion & ""), "@unidades", unidades, "@precio", precio, "@importe", unidades * precio,
            "@tipo_iva", tipo_iva, "@cliente", ClientePedido & "", "@fecha", fechaParametro(FechaPedidoSinHora))
    End Sub

    ''' <summary>
    ''' The code of the payment method named as the shop's payment module; a method not yet in fpag
    ''' is created with the first free number.
    ''' </summary>
    Public Function updateFpag(ByVal NombreFpag As String) As String
        Dim nombre As String = Trim(textoParametro(NombreFpag))
        Dim codigoFpag As String = getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.fpag where upper(rtrim(nombre))=upper(@nombre)", "@nombre", nombre)
        If codigoFpag = "" Then
            Dim ultimo As Integer = Val(getERPSingleValue("select coalesce(max(cast(codigo as bigint)),0) from [" & Gestion & "].dbo.fpag where isnumeric(codigo)=1"))
            codigoFpag = Right("00" & (ultimo + 1), Math.Max(2, Len(CStr(ultimo + 1))))
            execERPParametros("insert into [" & Gestion & "].dbo.fpag (codigo,nombre) values (@codigo,@nombre)", "@codigo", codigoFpag, "@nombre", Left(nombre, 30))
        End If
        Return codigoFpag.Trim
    End Function

    ''' <summary>
    ''' When the order goes to the cash customer of the company (codcom.clivarios), the buyer's name,
    ''' tax id and address are kept in contado for the order's documents.
    ''' </summary>
    Public Sub insertarDireccionClienteContado(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String,
                                               ByVal AliasDireccion As String, ByVal Telefono1 As String, ByVal Codpos As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal Pais As String, ByVal Telefono2 As String, ByVal Email As String)
        If Trim(ClientePedido & "") = "" Or Trim(ClientePedido & "") <> Trim(getErp_clienteContado(EmpresaPedidos)) Then Exit Sub
        Dim valores As Object() = {"@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@codigo", ClientePedido & "", "@nombre", Left(textoParametro(Nombre), 80), "@cif", Left(textoParametro(cif), 15), "@direccion", textoParametro(DireccionTotal),
                                   "@poblacion", textoParametro(Poblacion), "@provincia", textoParametro(Provincia), "@codpost", textoParametro(Codpos), "@pais", Pais & "", "@telefono", textoParametro(Telefono1), "@email", textoParametro(Email)}
        If getERPSingleValueParametros("select numero from [" & gestionPedido & "].dbo.contado where empresa=@empresa and letra=@letra and numero=@numero", valores) = "" Then
            execERPParametros("insert into [" & gestionPedido & "].dbo.contado (empresa,letra,numero,codigo,nombre,cif,direccion,poblacion,provincia,codpost,pais,telefono,email) values (@empresa,@letra,@numero,@codigo,@nombre,@cif,@direccion,@poblacion,@provincia,@codpost,@pais,@telefono,@email)", valores)
        Else
            execERPParametros("update [" & gestionPedido & "].dbo.contado set codigo=@codigo,nombre=@nombre,cif=@cif,direccion=@direccion,poblacion=@poblacion,provincia=@provincia,codpost=@codpost,pais=@pais,telefono=@telefono,email=@email where empresa=@empresa and letra=@letra and numero=@numero", valores)
        End If
    End Sub

    ''' <summary>
    ''' Orders of a fixed customer (ClientePedido, as a till program's) keep the buyer's address in
    ''' clientes_direc when the database has that table.
    ''' </summary>
    Public Sub insertarDireccionClienteElectroTPV(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String,
                                                  ByVal AliasDireccion As String, ByVal Telefono1 As String, ByVal Codpos As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal Pais As String, ByVal Telefono2 As String, ByVal Email As String)
        If getERPSingleValueParametros("Select table_name from [" & gestionPedido & "].Information_Schema.tables where table_name=@tabla", "@tabla", "clientes_direc") = "" Then
            myLog("insertarDireccionClienteElectroTPV: no existe la tabla clientes_direc en " & gestionPedido, True, True)
            Exit Sub
        End If
        Dim valores As Object() = {"@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@cliente", ClientePedido & "", "@alias", Left(textoParametro(AliasDireccion), 50), "@nombre", Left(textoParametro(Nombre), 80), "@cif", Left(textoParametro(cif), 15),
                                   "@direccion", textoParametro(DireccionTotal), "@codpos", textoParametro(Codpos), "@poblacion", textoParametro(Poblacion), "@provincia", textoParametro(Provincia), "@pais", Pais & "", "@telefono", textoParametro(Telefono1), "@telefono2", textoParametro(Telefono2), "@email", textoParametro(Email)}
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo.clientes_direc where empresa=@empresa and letra=@letra and numero=@numero) " &
                          "insert into [" & gestionPedido & "].dbo.clientes_direc (empresa,letra,numero,cliente,alias,nombre,cif,direccion,codpos,poblacion,provincia,pais,telefono,telefono2,email) values (@empresa,@letra,@numero,@cliente,@alias,@nombre,@cif,@direccion,@codpos,@poblacion,@provincia,@pais,@telefono,@telefono2,@email)", valores)
    End Sub

    ''' <summary>
    ''' The delivery address (env_cli line) of the customer the order is shipped to: the line with
    ''' the same address and town, or a new line after the last one. 0 when there is no customer.
    ''' </summary>
    Public Function getERP_getEnv_Cli(ClientePedido As String, AliasDireccion As String, Nombre As String, DireccionTotal As String, Direccion1 As String, Poblacion As String, CodPos As String, EstadoPais As String, Provincia As String) As Integer
        If Trim(ClientePedido & "") = "" Then Return 0
        Dim valores As Object() = {"@cliente", ClientePedido & "", "@direccion", textoParametro(DireccionTotal), "@direccion1", textoParametro(Direccion1), "@poblacion", textoParametro(Poblacion),
                                   "@nombre", Left(Trim(textoParametro(AliasDireccion) & ": " & textoParametro(Nombre)), 80), "@codpos", textoParametro(CodPos), "@provincia", textoParametro(EstadoPais)}
        Dim linea As String = getERPSingleValueParametros("select min(linea) from [" & Gestion & "].dbo.env_cli where cliente=@cliente and upper(rtrim(direccion)) in (upper(@direccion),upper(@direccion1)) and upper(rtrim(poblacion))=upper(@poblacion)", valores)
        If linea <> "" Then Return Val(linea)
        linea = getERPSingleValueParametros("select coalesce(max(linea),0)+1 from [" & Gestion & "].dbo.env_cli where cliente=@cliente", valores)
        execERPParametros("insert into [" & Gestion & "].dbo.env_cli (cliente,linea,nombre,direccion,codpos,poblacion,provincia) values (@cliente,@linea,@nombre,@direccion,@codpos,@poblacion,@provincia)", valores.Concat({"@linea", Val(linea)}).ToArray)
        Return Val(linea)
    End Function

    ''' <summary>
    ''' The order header (c_pedive, or c_presuv with DescargaPresup): customer, dates, payment
    ''' method, delivery address, prompt payment discount, agent, the order's total before taxes
    ''' and weight, and the observations with the shop's data. Borradores 1 makes it a cancelled
    ''' order.
    ''' </summary>
    Public Sub getERP_insertPedive(ByVal EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, ClientePedido As String, FechaPedidoSinHora As String, FechaEntrega As String, TotalPedido As String, Peso As String, Observaciones As String, Fpag As String, Env_Cli As Integer, DtoPP As String, Agente As String, Borradores As Integer)
        Dim cabeceras As String = IIf(RecuperarValoresConfiguracion("DescargaPresup", False).ToString = "False", "c_pedive", "c_presuv")
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo." & cabeceras & " where empresa=@empresa and letra=@letra and numero=@numero) " &
            "insert into [" & gestionPedido & "].dbo." & cabeceras & " (usuario,empresa,letra,numero,cliente,fecha,entrega,importe,peso,observacio,fpag,env_cli,pronto,vendedor,cancelado,traspasado) values ('PRESTASHOP',@empresa,@letra,@numero,@cliente,@fecha,@entrega,@importe,@peso,@observacio,@fpag,@env_cli,@pronto,@vendedor,@cancelado,0)",
            "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@cliente", ClientePedido & "", "@fecha", fechaParametro(FechaPedidoSinHora), "@entrega", fechaParametro(FechaEntrega),
            "@importe", Val(TotalPedido), "@peso", Val(Peso), "@observacio", textoParametro(Observaciones), "@fpag", Trim(Fpag & ""), "@env_cli", Val(Env_Cli), "@pronto", Val(DtoPP), "@vendedor", Trim(Agente & ""), "@cancelado", IIf(Val(Borradores) = 1, 1, 0))
    End Sub

    ''' <summary>
    ''' Sets one field (operario, vendedor, almacen, tarifa...) of the order header.
    ''' </summary>
    Public Sub getERP_actualizarCampoPedido(NombreTablaCabeceras As String, campo As String, valor As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        If Not System.Text.RegularExpressions.Regex.IsMatch(campo & "", "^[A-Za-z_][A-Za-z0-9_]*$") Then
            myLog("getERP_actualizarCampoPedido: campo no valido " & campo, True, True)
            Exit Sub
        End If
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaCabeceras & " set [" & campo & "]=@valor where empresa=@empresa and letra=@letra and numero=@numero", "@valor", valor & "", "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "")
    End Sub

    ''' <summary>
    ''' The Amazon order id goes in the header's order reference (pedido).
    ''' </summary>
    Public Sub getERP_actualizarNumPedidoAmazon(NombreTablaCabeceras As String, mp_order_id As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaCabeceras & " set pedido=@pedido where empresa=@empresa and letra=@letra and numero=@numero", "@pedido", Left(Trim(mp_order_id & ""), 30), "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "")
    End Sub

    ''' <summary>
    ''' The time the order was placed (yyyyMMdd H:m:s) as hh:mm:ss in the header's hora.
    ''' </summary>
    Public Sub getERP_actualizarHoraCabecera(ByVal NombreTablaCabeceras As String, ByVal FechaPedido As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        Dim fecha As Object = fechaParametro(FechaPedido)
        If IsDBNull(fecha) Then Exit Sub
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaCabeceras & " set hora=@hora where empresa=@empresa and letra=@letra and numero=@numero", "@hora", CDate(fecha).ToString("HH:mm:ss"), "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "")
    End Sub

    ''' <summary>
    ''' The delivery date the customer was given goes on every line of the order.
    ''' </summary>
    Public Sub getERP_actualizarEntregaLinea(ByVal NombreTablaLineas As String, ByVal FechaEntregaSinHora As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaLineas & " set entrega=@entrega where empresa=@empresa and letra=@letra and numero=@numero", "@entrega", fechaParametro(FechaEntregaSinHora), "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "")
    End Sub

    ''' <summary>
    ''' The customer's message of the order as note lines at its end (no article, no amounts), each
    ''' holding up to LongMaxLinPedido characters.
    ''' </summary>
    Public Sub getERP_insertarComentarios(ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal Nlinea As Integer, ByVal Comentario As String, ByVal FechaPedidoSinHora As String)
        Dim MaxDesc1Linea As Integer = Val(RecuperarValoresConfiguracion("LongMaxLinPedido", False))
        If MaxDesc1Linea < 20 Then MaxDesc1Linea = 50
        Dim texto As String = Replace(Replace(Trim(Comentario & ""), vbCr, " "), vbLf, " ")
        Do While texto <> ""
            execERPParametros("insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,importe,cliente" & IIf(Es_EW_Electrodomesticos = False, ",fecha", "") & ") " &
                "select 'PRESTASHOP',@empresa,@letra,@numero,coalesce(max(linia),0)+1,'','','',@definicion,0,0,0,coalesce(max(cliente),'')" & IIf(Es_EW_Electrodomesticos = False, ",@fecha", "") & " from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa=@empresa and letra=@letra and numero=@numero",
                "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", NumeroPedido & "", "@definicion", Left(texto, MaxDesc1Linea), "@fecha", fechaParametro(FechaPedidoSinHora))
            texto = Mid(texto, MaxDesc1Linea + 1)
        Loop
    End Sub

    ''' <summary>
    ''' Marks the delivery note whose review request was sent (or not) to eKomi, in the ekomi field
    ''' the note table gets the first time.
    ''' </summary>
    Public Sub guardarEmailEnviadoEnAlbaran(ByVal MensajeEkomiEnviado As Boolean, ByVal EmpresaAlbaran As String, ByVal LetraAlbaran As String, ByVal NumeroAlbaran As String)
        If Not existeColumna(gestionPedido, "c_albven", "ekomi") Then
            execERP("alter table [" & gestionPedido & "].dbo.c_albven add ekomi bit default 0 null", 4)
        End If
        execERPParametros("update [" & gestionPedido & "].dbo.c_albven set ekomi=@enviado where empresa=@empresa and letra=@letra and numero=@numero", "@enviado", IIf(MensajeEkomiEnviado, 1, 0), "@empresa", EmpresaAlbaran & "", "@letra", LetraAlbaran & "", "@numero", NumeroAlbaran & "")
    End Sub

    ''' <summary>
    ''' The discount lines (lin_desc) of the customer's discount line that apply to the article,
    ''' given for it or for its family, so that an order discount can be split into dto1 and dto2.
    ''' </summary>
    Function DescuentosClienteLin_desc(ByVal client As String, ByVal articulo As String) As SqlClient.SqlDataAdapter
        Return getERPdataAdapterParametros("select t2.codigo,t1.lin_des,t2.articulo,coalesce(t2.dto1,0) as dto1,coalesce(t2.dto2,0) as dto2,1-(1-coalesce(t2.dto1,0)/100)*(1-coalesce(t2.dto2,0)/100) as dto,t2.fecha_in,t2.fecha_fin,t2.uni_ini,t2.uni_fin,t1.codigo as id_cliente from [" & Gestion & "].dbo.clientes t1 inner join [" & Gestion & "].dbo.lin_desc t2 on t2.codigo=t1.lin_des left join [" & Gestion & "].dbo.articulo t3 on t3.codigo=@articulo where t1.codigo=@cliente and (t2.articulo=@articulo or (rtrim(t2.articulo)='' and t2.familia=t3.familia))",
                                           "@cliente", Trim(client & ""), "@articulo", Trim(articulo & ""))
    End Function

#End Region

End Class
