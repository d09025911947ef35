Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Finds or creates the delivery address for a client and keeps related records in step. It
    ''' matches first on the address fields in env_cli, then on the name and alias. It refreshes the
    ''' phone on any match, fills an empty main address on clientes, and creates a new env_cli row
    ''' with phone rows in telf_cli when nothing matches. Finally it makes sure the client has the
    ''' '@@' activity and the FNA field set to FechaNacimiento.
    ''' </summary>
    Public Sub actualizarClienteDireccion(Cliente As String, DireccionClienteTotal As String, PoblacionCliente As String, CodpostCliente As String, ProvinciaCliente As String, CodigoPaisCliente As String, DireccionCliente1 As String, ProvinciaPaisCliente As String, TelefonoCliente As String, NombreDireccionCliente As String, AliasDireccionCliente As String, mobilCliente As String, NumeroLinea As String, FechaNacimiento As String)
        Dim dr2 As System.Data.SqlClient.SqlDataReader
        ' A value of 0 means no existing env_cli row matched. Every later step uses this to decide
        ' between updating and creating, and it is also the value written to clientes.env_cli
        ' before a new row exists.
        Dim linea_direc As Integer = 0
        'comprobar que la dirección no exista

        dr2 = getERPdata("select * from [" & Gestion & "].dbo.env_cli where cliente='" & textoSql(Cliente) & "' and upper(direccion) in ('" & textoSql(UCase(DireccionClienteTotal)) & "','" & textoSql(UCase(DireccionCliente1)) & "') and upper(poblacion)='" & textoSql(UCase(PoblacionCliente)) & "'  and upper(provincia) in ('" & textoSql(UCase(ProvinciaCliente)) & "','" & textoSql(UCase(ProvinciaPaisCliente)) & "') and upper(pais) in ('','" & textoSql(UCase(CodigoPaisCliente)) & "')", 0)

        ' Only the first matching row is used. The stored direccion may equal either the full
        ' address or the first line, provincia may equal either province value, and a stored pais
        ' that is empty also counts as a match.
        If dr2.Read() Then
            ' linea comes back as text and is converted to Integer by the assignment.
            linea_direc = dr2("linea").ToString
            ' Case is ignored, and only the first 15 characters of the incoming phone are
            ' compared. A longer incoming number whose first 15 characters equal the stored value
            ' therefore causes no update, while a real difference writes the full number.
            If UCase(dr2("telefono").ToString) <> UCase(Left(TelefonoCliente, 15)) Then
                ' In every branch the reader is closed before any further command is issued on the
                ' ERP.
                dr2.Close()

                ' When the address matches, the name is overwritten too, so the stored nombre
                ' follows the latest incoming name for that address.
                execERP("update [" & Gestion & "].dbo.env_cli set nombre='" & textoSql(NombreDireccionCliente) & "', telefono='" & textoSql(TelefonoCliente) & "' where cliente='" & textoSql(Cliente) & "' and linea=" & linea_direc & "", 4)

            Else
                dr2.Close()
            End If
        Else
            dr2.Close()
            'Aqui si no existe, pero puede tener un NOMBRE de env_cli que se corresponda
            'El segundo campo nombre lo vamos tomar como un alias del cliente direccion !!
            'Lo diferenciamos con el delimitador ": "
            'ej.: Hotel Melia: Juanito Perez
            ' AliasDireccioncliente = Hotel Melia
            'NombreDireccioncliente = Juanito Perez
            '
            'Los pedidos creados desde el ERP respetaran este aspecto
        End If


        ' This lookup is reached only when no address matched. The third candidate joins alias and
        ' name with ": ", the same format that the nombre field is expected to hold.
        If linea_direc = 0 Then
            'Aqui comprobarmos la dirección por el aliasDireccioncliente y por NombreDireccioncliente (ej.: Hotel Melia: Juanito Perez]
            'No demasiado importante en el campo telefono, puede variar
            dr2 = getERPdata("select * from [" & Gestion & "].dbo.env_cli where cliente='" & textoSql(Cliente) & "' and upper(nombre) in ('" & textoSql(UCase(AliasDireccionCliente)) & "','" & textoSql(UCase(NombreDireccionCliente)) & "','" & textoSql(UCase(AliasDireccionCliente & ": " & NombreDireccionCliente)) & "')", 0)

            If dr2.Read() Then
                linea_direc = dr2("linea").ToString
                ' Here the row was found by its name, so only the phone is refreshed.
                If UCase(dr2("telefono").ToString) <> UCase(Left(TelefonoCliente, 15)) Then  'Telefono
                    dr2.Close()

                    execERP("update [" & Gestion & "].dbo.env_cli set telefono='" & textoSql(TelefonoCliente) & "' where cliente='" & textoSql(Cliente) & "' and linea=" & linea_direc & "", 4)

                Else
                    dr2.Close()
                End If
            Else
                dr2.Close()
            End If
        End If

        'Aquí la cuestión abierta es:
        'Le seguimos capando el teléfono directamente al campo [telefono] de [env_cli] propiamente dicho
        'O lo insertamos a la [telf_cli] como los otros teléfonos
        'La administración utilizará el mantenimiento de clientes para cambiar/revisar estos campos peculiares
        'Mantendré los dos para luego cribar en el ERP, del que sobre power_query nos llevamos los datos

        'El pedido debe tener una dirección de envío

        If DireccionClienteTotal <> "" Then
            'Actualizar datos cliente (eliminamos datos erroneos)
            execERP("update [" & Gestion & "].dbo.clientes set direccion='" & textoSql(DireccionClienteTotal) & "',poblacion='" & textoSql(PoblacionCliente) & "',codpost='" & textoSql(CodpostCliente) & "',provincia='" & textoSql(ProvinciaCliente) & "',pais='" & textoSql(CodigoPaisCliente) & "',env_cli=" & linea_direc & " where codigo='" & textoSql(Cliente) & "' and rtrim(direccion)=''", 4)
        End If


        'Crear la dirección
        If linea_direc = 0 Then

            'Calculamos el ultimo  y ponemos el siguiente
            linea_direc = getERPSingleValue("select coalesce(max(linea),0)+1 as linea from [" & Gestion & "].dbo.env_cli where cliente='" & textoSql(Cliente) & "'")

            ' This runs before the insert and only touches clients whose env_cli is null or 0.
            ' When the address is new, the clientes update above has just written env_cli=0, and
            ' this step then points it at the new line.
            execERP("update [" & Gestion & "].dbo.clientes set env_cli=" & linea_direc & " where codigo='" & textoSql(Cliente) & "' and coalesce(env_cli,0)=0", 4)
            ' CodpostCliente goes into the codpos column, and the full address text goes into
            ' direccion.
            execERP("insert into [" & Gestion & "].dbo.env_cli (cliente,linea,nombre,direccion,poblacion,codpos,provincia,pais,telefono) values ('" & textoSql(Cliente) & "'," & linea_direc & ",'" & textoSql(NombreDireccionCliente) & "','" & textoSql(DireccionClienteTotal) & "','" & textoSql(PoblacionCliente) & "','" & textoSql(CodpostCliente) & "','" & textoSql(ProvinciaCliente) & "','" & textoSql(CodigoPaisCliente) & "','" & textoSql(TelefonoCliente) & "')", 4)

            ' This holds the telf_cli line number. It is reset before the mobile is handled so
            ' that the two numbers are worked out independently.
            Dim nlinea_telf_cli As Integer = 0
            ' A blank phone adds no telf_cli row. Otherwise a row is added only when the same
            ' exact phone text is not already stored for the client.
            If Trim(TelefonoCliente) <> "" Then
                dr2 = getERPdata("select * from [" & Gestion & "].dbo.telf_cli where cliente='" & textoSql(Cliente) & "' and telefono='" & textoSql(TelefonoCliente) & "'", 0)
                If Not dr2.Read() Then
                    dr2.Close()
                    ' The next line is max+1 for this client, and coalesce gives 1 when the client
                    ' has no phone rows yet. The Else branch below covers a query that returns no
                    ' row at all.
                    dr2 = getERPdata("select coalesce(max(linea),0)+1 as linea from [" & Gestion & "].dbo.telf_cli where cliente='" & textoSql(Cliente) & "'", 0)
                    If dr2.Read() Then
                        nlinea_telf_cli = dr2("linea").ToString
                    Else
                        nlinea_telf_cli = 1
                    End If
                    dr2.Close()

                    ' orden becomes 1 only when NumeroLinea compares equal to the number 1, such
                    ' as "1". Every other value gives 0, and vista is always 1.
                    execERP("insert into [" & Gestion & "].dbo.telf_cli (cliente,linea,telefono,texto,orden,vista) values ('" & textoSql(Cliente) & "'," & nlinea_telf_cli & ",'" & textoSql(TelefonoCliente) & "','TELEFONO'," & IIf(NumeroLinea = 1, "1", "0") & ",1)", 4)

                Else
                    dr2.Close()
                End If

            End If

            ' This writes a progress entry, stamped with the current time, to the display and log.
            DisplayAndLog_listbox4(Now & " Dar alta cliente.11")

            If Trim(mobilCliente) <> "" Then
                dr2 = getERPdata("select * from [" & Gestion & "].dbo.telf_cli where cliente='" & textoSql(Cliente) & "' and telefono='" & textoSql(mobilCliente) & "'", 0)
                'buscar el siguiente numero de linea del telf_cli
                nlinea_telf_cli = 0
                If Not dr2.Read() Then
                    dr2.Close()
                    dr2 = getERPdata("select coalesce(max(linea),0)+1 as linea from [" & Gestion & "].dbo.telf_cli where cliente='" & textoSql(Cliente) & "'", 0)
                    If dr2.Read() Then
                        nlinea_telf_cli = dr2("linea").ToString
                    Else
                        nlinea_telf_cli = 1
                    End If
                    dr2.Close()
                    execERP("insert into [" & Gestion & "].dbo.telf_cli (cliente,linea,telefono,texto,orden,vista) values ('" & textoSql(Cliente) & "'," & nlinea_telf_cli & ",'" & textoSql(mobilCliente) & "','MOBIL'," & IIf(NumeroLinea = 1, "1", "0") & ",1)", 4)
                Else
                    dr2.Close()
                End If
            End If
        End If

        ' Each of the last two steps has its own Try, so a failure is logged and the next step
        ' still runs.
        Try
            ' The IF NOT EXISTS guard keeps a single '@@' activity row per client when the method
            ' is called repeatedly. The '@@' code itself is registered in activi by
            ' mantenimientoPostCrearCliente.
            execERP("if not exists (select cliente from [" & Gestion & "].dbo.acti_cli where cliente='" & textoSql(Cliente) & "' and actividad='@@' ) insert into [" & Gestion & "].dbo.acti_cli (cliente,actividad) values ('" & textoSql(Cliente) & "','@@')", 4)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        ' This is an upsert on the FNA field. It inserts the birth date when the client has no FNA
        ' row and otherwise overwrites the stored valor, so an empty FechaNacimiento clears it.
        Try
            'campo personalizado fecha nacimiento
            execERP("if not exists (select codigo from [" & Gestion & "].dbo.multicam where codigo='" & textoSql(Cliente) & "' and fichero='CLIENTES' AND campo='FNA' ) insert into [" & Gestion & "].dbo.multicam (codigo,fichero,campo,valor) values ('" & textoSql(Cliente) & "','CLIENTES','FNA','" & textoSql(FechaNacimiento) & "')  else update [" & Gestion & "].dbo.multicam set valor='" & textoSql(FechaNacimiento) & "' where codigo='" & textoSql(Cliente) & "' and fichero='CLIENTES' AND campo='FNA'", 4)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try


    End Sub

    ''' <summary>
    ''' Prepares the ERP-wide records that the client methods rely on: the '@@' activity in activi,
    ''' the FNA field definition in MCAMPOS (client only, type 'D', length 50), and a blank FNA
    ''' multicam row for every client without one. Each step is in its own Try, so one failure does
    ''' not block the others.
    ''' </summary>
    Sub mantenimientoPostCrearCliente()
        Try
            execERP("if not exists (select codigo from [" & Gestion & "].dbo.activi where codigo='@@' ) insert into [" & Gestion & "].dbo.activi (codigo,nombre) values ('@@','Cliente Internet')", 4)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
        Try
            'campo personalizado fecha nacimiento
            execERP("if not exists (select codigo from [" & Gestion & "].dbo.MCAMPOS where codigo='FNA' ) insert into [" & Gestion & "].dbo.MCAMPOS (codigo,nombre,cliente,proveedor,articulo,tipo,longitud,preguntar) values ('FNA','Fecha Nacimiento',1,0,0,'D',50,0)", 4)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
        Try
            ' The left join with the '####' placeholder keeps only clients with no FNA row, and
            ' rtrim on both sides lets codes that differ only by trailing spaces match. Running it
            ' again inserts nothing for clients already covered.
            execERP("insert into [" & Gestion & "].dbo.multicam (codigo,fichero,campo,valor) select t1.codigo,'CLIENTES' as fichero,'FNA' as campo,'' as valor from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.multicam t2 on rtrim(t1.codigo)=rtrim(t2.codigo) and t2.fichero='CLIENTES' AND t2.campo='FNA' where coalesce(t2.campo,'####')='####'", 4)
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' OpcionNewsletter 1 makes sure the client has a cont_cli contact with cargo NEWSLETTER
    ''' holding the current email and name. It updates an existing contact or inserts one on the
    ''' next free line. Any other value deletes every NEWSLETTER contact of the client.
    ''' </summary>
    Public Sub actualizarClienteERPNewsletter(ByVal OpcionNewsletter As Integer, ByVal cliente As String, ByVal NombreCliente As String, ByVal EmailCliente As String)
        Dim dr2 As System.Data.SqlClient.SqlDataReader
        Dim nlinea_cont_cli As Integer

        If OpcionNewsletter = 1 Then
            dr2 = getERPdata("select * from [" & Gestion & "].dbo.cont_cli where cliente='" & textoSql(Trim(cliente)) & "' and cargo='NEWSLETTER'", 0)

            If dr2.Read() Then
                'verificar si el cliente tiene la newsletter marcada
                If Trim(dr2("email").ToString) <> Trim(EmailCliente) Or Trim(dr2("persona").ToString) <> Left(NombreCliente, 30) Then
                    dr2.Close()
                    ' Quotes are escaped by splicing in char(39), so O'Neil is sent as
                    ' 'O'+char(39)+'Neil', which SQL Server concatenates back to O'Neil.
                    execERP("update [" & Gestion & "].dbo.cont_cli set email='" & Replace(Trim(EmailCliente), "'", "'+char(39)+'") & "',persona='" & Replace(Left(Trim(NombreCliente), 30), "'", "'+char(39)+'") & "' where cliente='" & textoSql(Trim(cliente)) & "' and cargo='NEWSLETTER'", 4)

                Else
                    dr2.Close()
                End If
            Else
                dr2.Close()

                ' The new line number is max+1 over all of the client's contacts, or 1 when the
                ' client has none.
                dr2 = getERPdata("select coalesce(max(linea),0)+1 as nuevalinea from [" & Gestion & "].dbo.cont_cli where cliente='" & textoSql(Trim(cliente)) & "'", 0)

                If dr2.Read() Then
                    nlinea_cont_cli = dr2("nuevalinea").ToString
                Else
                    nlinea_cont_cli = 1
                End If
                dr2.Close()

                ' The contact is stored with orden 0 and vista 0, and the name is trimmed and cut
                ' to 30 characters as in the comparison above.
                execERP("insert into [" & Gestion & "].dbo.cont_cli (cliente,persona,cargo,email,linea,orden,vista) values ('" & textoSql(Trim(cliente)) & "','" & Replace(Left(Trim(NombreCliente), 30), "'", "'+char(39)+'") & "','NEWSLETTER','" & Replace(Trim(EmailCliente), "'", "'+char(39)+'") & "'," & nlinea_cont_cli & ",0,0)", 4)
                'nuevo que se suscribe al newsletter.... 


            End If
        Else
            'opción newsletter desactivada
            execERP("delete from [" & Gestion & "].dbo.cont_cli where cliente='" & textoSql(Trim(cliente)) & "' and cargo='NEWSLETTER'", 4)

        End If

    End Sub


    ''' <summary>
    ''' Creates a client under a new numeric code beginning with 43, adds the matching cuentas row
    ''' with an empty cif, and returns the code. The parameters and the return value are untyped, so
    ''' they are handled as Object.
    ''' </summary>
    Public Function crearClienteERP(ByVal NombreCliente, ByVal EmailCliente)
        Dim newcodigo As String
        Dim strSql = ""

        ' With the setting "True", the code is max+1, so codes 4301, 4302 and 4305 give 4306.
        ' Otherwise the query takes the first code, in codigo order, whose successor is unused, so
        ' the same codes give 4303 and fill the gap.
        If RecuperarValoresConfiguracion("NoReusarIdClientes", False) = "True" Then
            strSql = "Select  cast(max(codigo) As bigint) + 1 As newcodigo  FROM [" & Gestion & "].[dbo].[clientes] where isnumeric(codigo) = 1 And codigo Like '43%'"
        Else
            strSql = "Select  top 1 cast(codigo as bigint) + 1 As newcodigo  FROM [" & Gestion & "].[dbo].[clientes] where isnumeric(codigo) = 1 And codigo Like '43%' And cast(cast(codigo As bigint) + 1 As varchar(10)) Not In (Select codigo from [" & Gestion & "].[dbo].[clientes])  order by codigo asc"
        End If
        newcodigo = getERPSingleValue(strSql)

        ' New clients start with portes 'DEBIDOS'.
        execERP("insert into [" & Gestion & "].dbo.clientes (codigo,nombre,email,portes)  values ('" & textoSql(newcodigo) & "','" & textoSql(NombreCliente) & "','" & textoSql(EmailCliente) & "','DEBIDOS')", 4)
        execERP("insert into [" & Gestion & "].dbo.cuentas (codigo,nombre,cif)  values ('" & textoSql(newcodigo) & "','" & textoSql(NombreCliente) & "','" & "" & "')", 4)

        Return newcodigo
    End Function

    ''' <summary>
    ''' Adds one order line carrying a surcharge. total_wrapping fills every price and amount
    ''' column, with 1 unit, tipo_iva "00" and an empty articulo. The line table and the names of
    ''' the two currency IVA columns are supplied by the caller. The insert happens only if the
    ''' order has no line marked with this usuario yet, so repeated calls add at most one such line.
    ''' </summary>
    Sub getERP_insertarRecargoPedido(ByVal total_wrapping As String, ByVal Definicion As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, ClientePedido As String, FechaPedidoSinHora As String)

        'Hacer  sin Iva

        Dim preciodiv As String
        ' total_wrapping is placed into the SQL without quotes, so it must already be a SQL
        ' numeric literal using a dot as the decimal separator.
        preciodiv = total_wrapping
        Dim precio As String
        precio = total_wrapping
        Dim precioiva As String
        precioiva = total_wrapping

        Dim importediv As String
        importediv = total_wrapping
        Dim importeiva As String
        importeiva = total_wrapping

        Dim dto1 As Integer = 0
        Dim tipo_iva As String = "00"
        Dim cuenta As String = ""
        Dim familia As String = ""

        Dim linea_pedido As String
        Dim articulo As String = ""

        ' The order number is padded with leading spaces to LongitudCodigoPedido. For example, a
        ' length of 8 turns "123" into five spaces followed by 123, which is the form used in the
        ' numero filter.
        If LongitudCodigoPedido > NumeroPedido.Length Then
            NumeroPedido = Space(LongitudCodigoPedido - NumeroPedido.Length) & NumeroPedido
        End If
        ' The next linia is max+1 within this order, or 1 when the order has no lines. Order lines
        ' live in the gestionPedido database, not in Gestion.
        linea_pedido = getERPSingleValue("select COALESCE(max(linia),0)+1 as linia from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EmpresaPedidos & "' and letra='" & SeriePedidos & "' and numero='" & NumeroPedido & "'")
        Try
            'No usar las series de facturacion de ordenes prestashop, 1R es para los pedidos exportados asi guardaremos el numero de order original
            execERP("if not exists (select numero from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EmpresaPedidos & "' and letra='" & SeriePedidos & "' and numero='" & NumeroPedido & "' and usuario='PRESTASHOP-RECARG') insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso,entrega) values ('PRESTASHOP-RECARG','" & EmpresaPedidos & "','" & SeriePedidos & "','" & NumeroPedido & "'," & linea_pedido & ",'" & articulo & "','','','" & textoSql(Definicion) & "',1," & precio & "," & precio & "," & dto1 & "," & importediv & "," & importediv & ",'" & tipo_iva & "'," & precioiva & "," & precioiva & "," & importeiva & "," & importeiva & ",'" & textoSql(ClientePedido) & "','" & cuenta & "','" & familia & "',0,'" & FechaPedidoSinHora & "')", 4)
        Catch ex As Exception
            myLog("Error insertando recargo " & ex.ToString, True, True)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the payment method code for a name and creates the payment method when none matches.
    ''' The stored name is uppercased and right-trimmed before comparing, so NombreFpag matches only
    ''' when it is given in uppercase without trailing spaces.
    ''' </summary>
    Public Function updateFpag(ByVal NombreFpag As String) As String
        'Devuelve el codigo de la forma de pago en eStock
        Dim codigoFpag As String = getERPSingleValue("select codigo from [" & Gestion & "].dbo.fpag where upper(rtrim(nombre))='" & textoSql(NombreFpag) & "'")
        ' An empty result is treated as meaning no payment method has this name.
        If codigoFpag = "" Then
            ' The new code is a numeric code whose successor is free. For example, codes 1, 2, 3
            ' and 7 give 4. The query has no ORDER BY, so when there are several gaps the server
            ' decides which one is filled.
            codigoFpag = getERPSingleValue(" Select top 1 [CODIGO]+1  FROM [" & Gestion & "].[dbo].[fpag]   where isnumeric(codigo)=1 And codigo+1 Not In (Select codigo from [" & Gestion & "].[dbo].[fpag]  where isnumeric(codigo)=1 )")
            execERP("insert into [" & Gestion & "].dbo.fpag (codigo,nombre) values ('" & textoSql(codigoFpag) & "','" & textoSql(NombreFpag) & "')", 4)
        End If
        Return codigoFpag
    End Function

    ''' <summary>
    ''' Adds an information-only line to the order saying that discount vouchers were applied.
    ''' Units, prices and amounts are all 0 and tipo_iva is empty. Like the surcharge line, it uses
    ''' the next linia and is skipped when a line with its usuario marker already exists for the
    ''' order.
    ''' </summary>
    Sub getERP_insertarDescuentoTotalPedido(ClientePedido As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, FechaPedidoSinHora As String)

        Dim articulo As String = ""

        Dim Definicion As String = "El pedido incorpora vales en descuento "

        Dim unidades As Integer = 0
        Dim precio As Integer = 0
        Dim precioiva As Integer = 0

        Dim importe As Integer = 0

        Dim dto1 As Integer = 0
        Dim tipo_iva As String = ""

        Dim importeiva As Integer = 0

        Dim linea_pedido As String

        Dim cuenta As String = ""
        Dim familia As String = ""

        ' The padding works as in getERP_insertarRecargoPedido, so numero matches the stored form.
        If LongitudCodigoPedido > NumeroPedido.Length Then
            NumeroPedido = Space(LongitudCodigoPedido - NumeroPedido.Length) & NumeroPedido
        End If

        linea_pedido = getERPSingleValue("select COALESCE(max(linia),0)+1 as linia from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EmpresaPedidos & "' and letra='" & SeriePedidos & "' and numero='" & NumeroPedido & "'")

        Try
            'No usar las series de facturacion de ordenes prestashop, 1R es para los pedidos exportados asi guardaremos el numero de order original
            execERP("if not exists (select numero from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EmpresaPedidos & "' and letra='" & SeriePedidos & "' and numero='" & NumeroPedido & "' and usuario='PRESTASHOP-DESCUENTO') insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso,entrega) values ('PRESTASHOP-DESCUENTO','" & EmpresaPedidos & "','" & SeriePedidos & "','" & NumeroPedido & "'," & linea_pedido & ",'" & articulo & "','','','" & Replace(Definicion, "'", "'+char(39)+'") & "'," & unidades & "," & precio & "," & precio & "," & dto1 & "," & importe & "," & importe & ",'" & tipo_iva & "'," & precioiva & "," & precioiva & "," & importeiva & "," & importeiva & ",'" & textoSql(ClientePedido) & "','" & cuenta & "','" & familia & "',0,'" & FechaPedidoSinHora & "')", 4)
        Catch ex As Exception
            myLog("Error insertar descuento" & ex.ToString, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil. Every quoted client field in these statements passes through this
    ''' function.
    ''' </summary>
    Private Shared Function textoSql(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

End Class
