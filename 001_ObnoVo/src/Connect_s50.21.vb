Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Pedidos de la tienda en el ERP"

    ''' <summary>
    ''' Numero del pedido alineado a la derecha con espacios hasta LongitudCodigoPedido, como lo
    ''' guardan las demas lineas del pedido.
    ''' </summary>
    Private Shared Function numeroPedidoERP(NumeroPedido As String) As String
        ' Turns a Nothing number into an empty string so that .Length below cannot fail. Every
        ' header, line, contado and clientes_direc write in this class passes the number through
        ' here, so all rows of one order share the same key.
        NumeroPedido = NumeroPedido & ""
        ' Pads on the left with spaces and never truncates. With LongitudCodigoPedido = 10, "123"
        ' becomes seven spaces followed by "123". A number already 10 or more characters long is
        ' returned unchanged.
        If LongitudCodigoPedido > NumeroPedido.Length Then NumeroPedido = Space(LongitudCodigoPedido - NumeroPedido.Length) & NumeroPedido
        Return NumeroPedido
    End Function

    ''' <summary>
    ''' Width used to split long descriptions into order lines. It is shared by product lines,
    ''' component lines, pack lines and note lines.
    ''' </summary>
    Private Shared Function longitudLineaPedido() As Integer
        ' Val gives 0 when LongMaxLinPedido is missing or not numeric.
        Dim longitud As Double = Val(RecuperarValoresConfiguracion("LongMaxLinPedido", False))
        ' Any setting below 20, including that 0, falls back to 50. For example, a setting of 15
        ' becomes 50, while 35 is kept. The Double is rounded when it is returned as an Integer.
        If longitud < 20 Then longitud = 50
        Return longitud
    End Function

    ''' <summary>
    ''' Crea el campo libre1 en las lineas de los pedidos (o presupuestos) si no lo tienen.
    ''' </summary>
    Public Sub create_libre1_pedive(ByVal NombreTablaLineas As String)
        ' Only adds the column when it is missing, so calling this before every download does
        ' nothing after the first time. The table name is put into the statement as given, so it
        ' must be a bare table name in the Gestion database.
        If Not existeColumna(NombreTablaLineas, "libre1") Then
            execERP("alter table [" & Gestion & "].dbo." & NombreTablaLineas & " add libre1 varchar(100) default '' null", 4)
        End If
    End Sub

    ''' <summary>
    ''' Dias de entrega de la empresa de los pedidos cuando se descargan al cliente fijo
    ''' (ClientePedido); "" si el cliente no existe.
    ''' </summary>
    Public Function getErp_diasEntrega3(ByVal EmpresaPedidos As String) As String
        ' The join condition does not relate the two tables; it only requires the configured
        ' client code to exist. With no such client the join yields no row, which produces the ""
        ' result. The client code is trimmed before it is sent.
        Return getERPSingleValueParametros("select t1.dias_entre from [" & Gestion & "].dbo.factucnf t1 inner join [" & Gestion & "].dbo.clientes t2 on t2.codigo=@cliente where t1.empresa=@empresa",
                                  "@cliente", RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim, "@empresa", EmpresaPedidos & "")
    End Function

    ''' <summary>
    ''' Reads from the gestionPedido database, where orders are written, not from Gestion. The code
    ''' is trimmed so that padded codes from the shop still match.
    ''' </summary>
    Public Function getErp_art_Iva(articulo As String) As SqlDataReader
        Return getERPdataParametros("select tipo_iva,iva_inc,codigo,marca from [" & gestionPedido & "].dbo.articulo where codigo=@articulo", "@articulo", Trim(articulo))
    End Function

    ''' <summary>
    ''' Da de alta el articulo vendido que no existe, en la familia y marca por defecto.
    ''' </summary>
    Public Sub crear_Articulo(articulo As String, definicion As String, tipo_IVA As String)
        ' No existence check is made here. The name is cut to LongitudNombreArticulo. Family and
        ' brand are both the configured prefix, cut to the family and brand code lengths, which
        ' matches the default brand given to articles without one in
        ' GetERP_AsignamosCategoriaProd.
        execERPParametros("insert into [" & gestionPedido & "].dbo.articulo (codigo,nombre,familia,marca,tipo_iva) values (@codigo,@nombre,@familia,@marca,@tipo_iva)",
                          "@codigo", Trim(articulo), "@nombre", Left(definicion & "", LongitudNombreArticulo), "@familia", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia),
                          "@marca", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca), "@tipo_iva", Trim(tipo_IVA))
    End Sub

    ''' <summary>
    ''' Escribe una linea al final del pedido (numero de linea = ultima + 1).
    ''' </summary>
    Private Sub insertarLineaPedidoERP(NombreTablaLineas As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, usuario As String, articulo As String, definicion As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, talla As String, color As String, unidades As Double,
                                       dto1 As Double, dto2 As Double, precio As Double, importe As Double, tipo_iva As String, precioiva As Double, importeiva As Double, clientepedido As String, cuenta As String, familia As String, peso As Double, FechaPedidoSinHora As String, Coste As Double)
        execERPParametros("insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,dto2,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso,fecha,entrega,coste) " &
                          "select @usuario,@empresa,@letra,@numero,coalesce(max(linia),0)+1,@articulo,@talla,@color,@definicion,@unidades,@precio,@precio,@dto1,@dto2,@importe,@importe,@tipo_iva,@precioiva,@precioiva,@importeiva,@importeiva,@cliente,@cuenta,@familia,@peso,@fecha,@fecha,@coste " &
                          "from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa=@empresa and letra=@letra and numero=@numero",
                          "@usuario", usuario, "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido), "@articulo", Trim(articulo), "@talla", Trim(talla), "@color", Trim(color),
                          "@definicion", definicion, "@unidades", unidades, "@precio", precio, "@dto1", dto1, "@dto2", dto2, "@importe", importe, "@tipo_iva", Trim(tipo_iva), "@precioiva", precioiva, "@importeiva", importeiva,
                          "@cliente", clientepedido & "", "@cuenta", cuenta & "", "@familia", familia & "", "@peso", peso, "@fecha", fechaERP(FechaPedidoSinHora), "@coste", Coste)
    End Sub

    ''' <summary>
    ''' Lineas de nota (sin articulo ni importes) con un texto, troceado al largo de las lineas.
    ''' </summary>
    Private Sub insertarNotasPedidoERP(NombreTablaLineas As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, clientepedido As String, texto As String, FechaPedidoSinHora As String)
        ' Chunk size for note lines, which follows the same limit as product lines.
        Dim largo As Integer = longitudLineaPedido()
        ' An empty or Nothing text gives no note lines at all.
        texto = Trim(texto & "")
        ' Each pass writes one note line: user PRESTASHOP, no article, no talla or color, all
        ' amounts zero.
        Do While texto <> ""
            ' Takes the first largo characters as the definition. With largo 50, a 120-character
            ' text gives lines of 50, 50 and 20 characters, or fewer when the trimming below
            ' removes spaces at the cut points.
            insertarLineaPedidoERP(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, "PRESTASHOP", "", Left(texto, largo), EmpresaPedidos, SeriePedidos, NumeroPedido, "", "", 0, 0, 0, 0, 0, "", 0, 0, clientepedido, "", "", 0, FechaPedidoSinHora, 0)
            ' Trimming after Mid drops spaces at the cut, so the next note never starts blank. The
            ' loop ends when nothing but spaces is left.
            texto = Trim(Mid(texto, largo + 1))
        Loop
    End Sub

    ''' <summary>
    ''' Linea del pedido con el articulo vendido. Lo que no cabe en la definicion va en lineas de
    ''' nota, salvo con Desc1Linea.
    ''' </summary>
    Public Sub Insertar_linea_Pedido(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String, ByVal marca As String)
        ' Uses the same width as the note lines, so the text continues without gaps.
        Dim largo As Integer = longitudLineaPedido()
        ' Turns Nothing into an empty string for Left, Len and Mid.
        definicion = definicion & ""
        ' Every numeric argument goes through Val. Val ignores the culture and stops at the first
        ' invalid character, so "12.5" gives 12.5, "12,5" gives 12, and an empty string gives 0.
        insertarLineaPedidoERP(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, "PRESTASHOP", articulo, Left(definicion, largo), EmpresaPedidos, SeriePedidos, NumeroPedido, talla, color, Val(unidades),
                               Val(dto1), Val(dto2), Val(precio), Val(importe), tipo_iva, Val(precioiva), Val(importeiva), clientepedido, cuenta, familia, Val(peso), FechaPedidoSinHora, Val(Coste))
        ' With largo 50, a 70-character definition puts 50 characters on the product line and 20
        ' on a note line. When Desc1Linea is "True" those extra 20 characters are dropped. Both
        ' conditions are evaluated because And does not short-circuit, but both are side-effect
        ' free.
        If Len(definicion) > largo And RecuperarValoresConfiguracion("Desc1Linea", False).ToString <> "True" Then
            insertarNotasPedidoERP(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, EmpresaPedidos, SeriePedidos, NumeroPedido, clientepedido, Mid(definicion, largo + 1), FechaPedidoSinHora)
        End If
    End Sub

    ''' <summary>
    ''' Articulo con escandallo: su linea con el precio y, debajo, una linea sin precio por cada
    ''' componente (los de la combinacion de montaje escogida, o todos los del escandallo), con las
    ''' unidades del escandallo por las vendidas y su coste.
    ''' </summary>
    Public Sub InsertarArticuloConEscandallo(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        ' The parent line carries the sale price with cost "0". The cost goes on the component
        ' lines below, so it is not counted twice.
        Insertar_linea_Pedido(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, articulo, definicion, EmpresaPedidos, SeriePedidos, NumeroPedido, talla, color, unidades, dto1, dto2, precio, importe, tipo_iva, precioiva, importeiva, clientepedido, cuenta, familia, peso, FechaPedidoSinHora, PVerdeEcotax, "0", "")

        ' La combinacion llega como lista SQL: 'A1','B2'.
        Dim escogidos As New List(Of String)
        ' Captures each single-quoted item and allows '' inside it. For example, "'A1','B''2'"
        ' yields A1 and B'2. A Nothing or empty combination yields no items, which means all
        ' components.
        For Each codigo As Match In Regex.Matches(CodigoCombinacionMontaje & "", "'((?:[^']|'')*)'")
            ' Blank items are skipped, and doubled quotes are turned back into single ones before
            ' the item is stored trimmed.
            If Trim(codigo.Groups(1).Value) <> "" Then escogidos.Add(Trim(Replace(codigo.Groups(1).Value, "''", "'")))
        Next

        ' Columns follow the select order below: componente, unidades, nombre, coste, tipo_iva,
        ' familia. The Rows.Add call depends on that order.
        Dim componentes As New DataTable
        ' The left join keeps components that have no article record, with an empty name and zero
        ' cost. A null quantity counts as 1.
        getERPdataAdapterParametros("select t1.componente,coalesce(t1.unidades,1) as unidades,coalesce(t2.nombre,'') as nombre,coalesce(t2.cost_ult1,0) as coste,coalesce(t2.tipo_iva,'') as tipo_iva,coalesce(t2.familia,'') as familia " &
                     "from [" & gestionPedido & "].dbo.escandal t1 left join [" & gestionPedido & "].dbo.articulo t2 on t1.componente=t2.codigo where t1.articulo=@articulo order by t1.componente", "@articulo", Trim(articulo)).Fill(componentes)
        ' Chosen components that are not in the escandallo are still added, so the customer's
        ' choice is always written.
        For Each codigo As String In escogidos
            ' Quotes are doubled because DataTable.Select parses its filter as an expression.
            If componentes.Select("componente='" & codigo.Replace("'", "''") & "'").Length = 0 Then
                Dim nombre As String = getERPSingleValueParametros("select nombre from [" & gestionPedido & "].dbo.articulo where codigo=@codigo", "@codigo", codigo)
                ' Values follow the column order, giving quantity 1, cost 0 and an empty IVA type
                ' and family.
                componentes.Rows.Add(codigo, 1, nombre, 0, "", "")
            End If
        Next
        ' Components come in code order, followed by any added chosen codes.
        For Each componente As DataRow In componentes.Rows
            ' With a choice made, only chosen components are written. The comparison uses the
            ' trimmed code because items in the list are trimmed.
            If escogidos.Count > 0 And Not escogidos.Contains(Trim(componente("componente").ToString)) Then Continue For
            ' Selling 3 units of an article whose escandallo holds 2 units of a component gives 6.
            Dim unidadesComponente As Double = Val(unidades) * Val(componente("unidades").ToString)
            ' The name is indented by four spaces so it reads as part of the line above, then cut
            ' to the line width. Price and amounts are zero, and the cost is the component's last
            ' cost times the units, so 6 units at 1.5 gives 9.
            insertarLineaPedidoERP(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, "PRESTASHOP", componente("componente").ToString, Left("    " & Trim(componente("nombre").ToString), longitudLineaPedido()),
                                   EmpresaPedidos, SeriePedidos, NumeroPedido, "", "", unidadesComponente, 0, 0, 0, 0, componente("tipo_iva").ToString, 0, 0, clientepedido, cuenta, componente("familia").ToString, 0, FechaPedidoSinHora,
                                   Val(componente("coste").ToString) * unidadesComponente)
        Next
    End Sub

    ''' <summary>
    ''' Pack de la tienda: tras su linea, una linea informativa sin precio por cada producto del
    ''' pack con las unidades del pack por las vendidas.
    ''' </summary>
    Public Sub InsertarArticuloConPack(product_reference As Boolean, product_quantity As Integer, NombreTablaLineas As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, articulo As String, CodigoCombinacionMontaje As String, definicion As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, talla As String, color As String, unidades As String _
                                , dto1 As String, dto2 As String, precio As String, importe As String, tipo_iva As String, precioiva As String, importeiva As String, clientepedido As String, cuenta As String, familia As String, peso As String, FechaPedidoSinHora As String, PVerdeEcotax As String,
                                Coste As String)
        ' Pack contents come from the shop database through myeShop, not from the ERP escandallo.
        Dim dtpack As New DataTable
        ' Each row names a shop product (id_product_item) and its quantity in the pack (unitPack).
        myeShop.listPacks(articulo).Fill(dtpack)
        For i As Integer = 0 To dtpack.Rows.Count - 1
            ' The id is trimmed before the lookup. A product the shop does not return is skipped
            ' without a line.
            Dim drProdPack As MySqlDataReader = myeShop.getProductDetails(dtpack.Rows(i)("id_product_item").ToString.Trim)
            ' A failure on one item is logged and the loop moves on to the next item, so one bad
            ' item does not stop the order.
            Try
                If drProdPack.Read Then
                    ' Val on unitPack, rounded into an Integer. An empty value gives 0, which
                    ' gives a line with 0 units.
                    Dim cantidad As Integer = Val(dtpack.Rows(i)("unitPack").ToString)
                    ' Uses the shop reference as the article code. The quantity is shown in the
                    ' text, for example "    Name [x 3]", and the units are sold times per-pack,
                    ' so 2 packs of 3 give 6. The pack's talla and color are repeated on each
                    ' item.
                    insertarLineaPedidoERP(NombreTablaLineas, NombreCampoPredivIva, NombreCampoImpdivIva, "PRESTASHOP", drProdPack("reference").ToString,
                                           Left("    " & drProdPack("name").ToString.Trim & String.Format(" [x {0}]", cantidad), longitudLineaPedido()),
                                           EmpresaPedidos, SeriePedidos, NumeroPedido, talla, color, Val(unidades) * cantidad, 0, 0, 0, 0, "", 0, 0, clientepedido, cuenta, familia, 0, FechaPedidoSinHora, 0)
                End If
            Catch ex As Exception
                ' Errors are only logged.
                myLog(" ERROR entrando producto individual del pack. " & ex.ToString, True, True)
            End Try
            ' The reader is closed after every item, whether or not a row was read, so the next
            ' item's lookup does not find it still open.
            If Not drProdPack.IsClosed Then drProdPack.Close()
        Next
    End Sub

    ''' <summary>
    ''' Datos de envio del cliente de contado del pedido (tabla contado, por documento). Un pedido
    ''' de un cliente con ficha no los necesita.
    ''' </summary>
    Public Sub insertarDireccionClienteContado(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String, ByVal AliasDireccion As String, ByVal Telefono As String, ByVal CodPost As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal CodigoPais As String, ByVal Mobil As String, ByVal EmailCliente As String)
        ' Only orders booked to the company's cash client get contado data. Both codes are trimmed
        ' before they are compared, and every other client exits here without writing.
        If Trim(ClientePedido) <> Trim(getErp_clienteContado(EmpresaPedidos)) Then Exit Sub
        ' Pairs alternate between name and value. The phone falls back to the mobile number when
        ' it is blank. Only the address is cut here, to LongitudDireccion.
        Dim pares() As Object = {"@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido), "@codigo", Trim(ClientePedido), "@nombre", Trim(textoParametro(Nombre)),
                                 "@cif", Trim(textoParametro(cif)), "@direccion", Left(Trim(textoParametro(DireccionTotal)), LongitudDireccion), "@codpost", Trim(textoParametro(CodPost)), "@poblacion", Trim(textoParametro(Poblacion)),
                                 "@provincia", Trim(textoParametro(Provincia)), "@pais", Trim(CodigoPais), "@telefono", Trim(textoParametro(IIf(Trim(Telefono) = "", Mobil, Telefono))), "@email", Trim(textoParametro(EmailCliente))}
        ' Keyed by company, series and padded number, so downloading the same order again updates
        ' its contado row instead of adding a second one.
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo.contado where empresa=@empresa and letra=@letra and numero=@numero) " &
                          "insert into [" & gestionPedido & "].dbo.contado (empresa,letra,numero,codigo,nombre,cif,direccion,codpost,poblacion,provincia,pais,telefono,email) values (@empresa,@letra,@numero,@codigo,@nombre,@cif,@direccion,@codpost,@poblacion,@provincia,@pais,@telefono,@email) " &
                          "else update [" & gestionPedido & "].dbo.contado set codigo=@codigo,nombre=@nombre,cif=@cif,direccion=@direccion,codpost=@codpost,poblacion=@poblacion,provincia=@provincia,pais=@pais,telefono=@telefono,email=@email where empresa=@empresa and letra=@letra and numero=@numero", pares)
    End Sub

    ''' <summary>
    ''' Con un cliente fijo de pedidos (ClientePedido) la direccion del cliente final de cada pedido
    ''' se guarda en clientes_direc, por documento; la tabla se crea si falta.
    ''' </summary>
    Public Sub insertarDireccionClienteElectroTpv(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String, ByVal AliasDireccion As String, ByVal Telefono As String, ByVal CodPost As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal CodigoPais As String, ByVal Mobil As String, ByVal EmailCliente As String)
        ' Creates the table only when INFORMATION_SCHEMA does not list it. The address column is
        ' at least 80 characters wide, so a LongitudDireccion of 60 still gives char(80), while
        ' 120 gives char(120).
        execERP("if not exists (select table_name from [" & gestionPedido & "].Information_Schema.tables where table_name='clientes_direc') CREATE TABLE [" & gestionPedido & "].dbo.clientes_direc ([empresa] [char](2) NOT NULL,[letra] [char](2) NOT NULL,[numero] [char](10) NOT NULL,[cliente] [char](10) default '' null,[alias] [char](50) default '' null,[nombre] [char](80) default '' null,[cif] [char](15) default '' null,[direccion] [char](" & Math.Max(LongitudDireccion, 80) & ") default '' null,[codpost] [char](10) default '' null,[poblacion] [char](30) default '' null,[provincia] [char](30) default '' null,[pais] [char](3) default '' null,[telefono] [char](20) default '' null,[movil] [char](20) default '' null,[email] [char](100) default '' null,[fecha] [datetime] null)", 4)
        ' Unlike insertarDireccionClienteContado there is no client check, so every call writes.
        ' Each value is cut to the width of its column in the CREATE TABLE above, and the address
        ' is sent whole.
        Dim pares() As Object = {"@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido), "@cliente", Trim(ClientePedido), "@alias", Left(Trim(textoParametro(AliasDireccion)), 50),
                                 "@nombre", Left(Trim(textoParametro(Nombre)), 80), "@cif", Left(Trim(textoParametro(cif)), 15), "@direccion", Trim(textoParametro(DireccionTotal)), "@codpost", Left(Trim(textoParametro(CodPost)), 10),
                                 "@poblacion", Left(Trim(textoParametro(Poblacion)), 30), "@provincia", Left(Trim(textoParametro(Provincia)), 30), "@pais", Left(Trim(CodigoPais), 3), "@telefono", Left(Trim(textoParametro(Telefono)), 20),
                                 "@movil", Left(Trim(textoParametro(Mobil)), 20), "@email", Left(Trim(textoParametro(EmailCliente)), 100), "@fecha", fechaERP(FechaPedidoSinHora)}
        ' The same insert-or-update pattern keyed by company, series and padded number, with the
        ' order date stored as well.
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo.clientes_direc where empresa=@empresa and letra=@letra and numero=@numero) " &
                          "insert into [" & gestionPedido & "].dbo.clientes_direc (empresa,letra,numero,cliente,alias,nombre,cif,direccion,codpost,poblacion,provincia,pais,telefono,movil,email,fecha) values (@empresa,@letra,@numero,@cliente,@alias,@nombre,@cif,@direccion,@codpost,@poblacion,@provincia,@pais,@telefono,@movil,@email,@fecha) " &
                          "else update [" & gestionPedido & "].dbo.clientes_direc set cliente=@cliente,alias=@alias,nombre=@nombre,cif=@cif,direccion=@direccion,codpost=@codpost,poblacion=@poblacion,provincia=@provincia,pais=@pais,telefono=@telefono,movil=@movil,email=@email,fecha=@fecha where empresa=@empresa and letra=@letra and numero=@numero", pares)
    End Sub

    ''' <summary>
    ''' Linea de la direccion de envio del pedido entre las del cliente (env_cli); si no la tiene
    ''' se le anade. Devuelve el numero de linea.
    ''' </summary>
    Public Function getERP_getEnv_Cli(ClientePedido As String, AliasDireccion As String, Nombre As String, DireccionTotal As String, Direccion1 As String, Poblacion As String, CodPost As String, Provincia As String, ProvinciaPais As String) As Integer
        ' The same pairs serve the search below. The full address and the first address line are
        ' both candidates.
        Dim pares() As Object = {"@cliente", Trim(ClientePedido), "@total", Trim(textoParametro(DireccionTotal)), "@direccion1", Trim(textoParametro(Direccion1)), "@poblacion", Trim(textoParametro(Poblacion)), "@codpos", Trim(textoParametro(CodPost))}
        ' Matches ignore case and trailing spaces in address and town, but the postcode must match
        ' exactly. min picks the lowest line when several match. No match gives an empty result,
        ' and Val turns that into 0.
        Dim linea As Integer = Val(getERPSingleValueParametros("select min(linea) from [" & gestionPedido & "].dbo.env_cli where cliente=@cliente and upper(rtrim(direccion)) in (upper(@total),upper(@direccion1)) and upper(rtrim(poblacion))=upper(@poblacion) and rtrim(codpos)=@codpos", pares))
        ' An existing address is reused, so repeat orders to the same place do not grow the
        ' client's address list.
        If linea > 0 Then Return linea

        linea = Val(getERPSingleValueParametros("select coalesce(max(linea),0)+1 from [" & gestionPedido & "].dbo.env_cli where cliente=@cliente", "@cliente", Trim(ClientePedido)))
        Dim nombreEnvio As String = Trim(textoParametro(Nombre))
        ' With an alias the stored name becomes "Alias: Name", then it is cut to 80 characters.
        If Trim(AliasDireccion) <> "" Then nombreEnvio = Trim(textoParametro(AliasDireccion)) & ": " & nombreEnvio
        execERPParametros("insert into [" & gestionPedido & "].dbo.env_cli (cliente,linea,nombre,direccion,codpos,poblacion,provincia) values (@cliente,@linea,@nombre,@direccion,@codpos,@poblacion,@provincia)",
                          "@cliente", Trim(ClientePedido), "@linea", linea, "@nombre", Left(nombreEnvio, 80), "@direccion", Left(Trim(textoParametro(DireccionTotal)), LongitudDireccion), "@codpos", Trim(textoParametro(CodPost)),
                          "@poblacion", Left(Trim(textoParametro(Poblacion)), LongitudPoblacion), "@provincia", Left(Trim(textoParametro(Provincia)), LongitudProvincia))
        ' The caller can pass this number as Env_Cli to getERP_insertPedive.
        Return linea
    End Function

    ''' <summary>
    ''' Cabecera del pedido (o presupuesto, con DescargaPresup). Si ya existe no se toca.
    ''' </summary>
    Sub getERP_insertPedive(ByVal EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, ClientePedido As String, FechaPedidoSinHora As String, FechaEntregaSinHora As String, TotalBasePedidoConPortes As String, Peso As String, Observacio As String, Fpag As String, Env_Cli As String, DtoPP As String, Nota As String, Cancelado As String)
        ' Only the exact value "False" selects c_pedive; any other value, including an empty one,
        ' writes quotes to c_presuv.
        Dim cabeceras As String = IIf(RecuperarValoresConfiguracion("DescargaPresup", False).ToString = "False", "c_pedive", "c_presuv")
        ' Insert-only, so a header downloaded before keeps its values. The total fills both
        ' importe and totaldoc, Nota goes into vendedor, any nonzero Cancelado becomes 1, and
        ' traspasado starts at 0.
        execERPParametros("if not exists (select numero from [" & gestionPedido & "].dbo." & cabeceras & " where empresa=@empresa and letra=@letra and numero=@numero) " &
                          "insert into [" & gestionPedido & "].dbo." & cabeceras & " (empresa,letra,numero,cliente,fecha,entrega,importe,totaldoc,peso,observacio,fpag,env_cli,pronto,vendedor,cancelado,traspasado) " &
                          "values (@empresa,@letra,@numero,@cliente,@fecha,@entrega,@importe,@importe,@peso,@observacio,@fpag,@env_cli,@pronto,@vendedor,@cancelado,0)",
                          "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido), "@cliente", Trim(ClientePedido), "@fecha", fechaERP(FechaPedidoSinHora),
                          "@entrega", fechaERP(FechaEntregaSinHora), "@importe", Val(TotalBasePedidoConPortes), "@peso", Val(Peso), "@observacio", textoParametro(Observacio), "@fpag", Trim(Fpag),
                          "@env_cli", Val(Env_Cli), "@pronto", Val(DtoPP), "@vendedor", Trim(Nota), "@cancelado", IIf(Val(Cancelado) <> 0, 1, 0))
    End Sub

    ''' <summary>
    ''' Cambia un campo de la cabecera del pedido (operario, vendedor, almacen, tarifa...).
    ''' </summary>
    Sub getERP_actualizarCampoPedido(NombreTablaCabeceras As String, campo As String, valor As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        ' The column name is placed in brackets with any "]" removed, so it stays one identifier.
        ' The value is trimmed and sent as a parameter. It changes only the header whose key
        ' matches the padded number.
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaCabeceras & " set [" & Replace(Trim(campo), "]", "") & "]=@valor where empresa=@empresa and letra=@letra and numero=@numero",
                          "@valor", Trim(valor), "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido))
    End Sub

    ''' <summary>
    ''' El numero del pedido en Amazon queda como referencia del pedido del cliente.
    ''' </summary>
    Sub getERP_actualizarNumPedidoAmazon(NombreTablaCabeceras As String, mp_order_id As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        ' The Amazon order id is trimmed and cut to 30 characters before it is stored in the
        ' pedido column.
        getERP_actualizarCampoPedido(NombreTablaCabeceras, "pedido", Left(Trim(mp_order_id), 30), EmpresaPedidos, SeriePedidos, NumeroPedido)
    End Sub

    ''' <summary>
    ''' Hora del pedido de la tienda (FechaPedido "yyyymmdd h:m:s") en la cabecera, como hh:mm:ss.
    ''' </summary>
    Sub getERP_actualizarHoraCabecera(NombreTablaCabeceras As String, FechaPedido As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        ' fechaERP can return DBNull, for instance when the text is not a usable date.
        Dim fecha As Object = fechaERP(FechaPedido)
        ' In that case the header's hora is left as it was.
        If IsDBNull(fecha) Then Exit Sub
        ' Uses the 24-hour format, so 2:05:09 in the afternoon is stored as "14:05:09".
        getERP_actualizarCampoPedido(NombreTablaCabeceras, "hora", CDate(fecha).ToString("HH:mm:ss"), EmpresaPedidos, SeriePedidos, NumeroPedido)
    End Sub

    ''' <summary>
    ''' Fecha de entrega de la tienda en todas las lineas del pedido.
    ''' </summary>
    Sub getERP_actualizarEntregaLinea(NombreTablaLineas As String, FechaEntregaSinHora As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        ' Overwrites the delivery date on every line of the order, including notes and component
        ' lines, replacing the order date written at insert time.
        execERPParametros("update [" & gestionPedido & "].dbo." & NombreTablaLineas & " set entrega=@entrega where empresa=@empresa and letra=@letra and numero=@numero",
                          "@entrega", fechaERP(FechaEntregaSinHora), "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido))
    End Sub

    ''' <summary>
    ''' El comentario del cliente en la tienda, en lineas de nota al final del pedido.
    ''' </summary>
    Sub getERP_insertarComentarios(NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, linea As String, sMensaje As String, FechaPedidoSinHora As String)
        ' preciodiviva is used only when it exists and prediviva does not; otherwise the name is
        ' prediviva.
        Dim campoPredivIva As String = IIf(ExistePrecioDivIva And Not ExistePredivIva, "preciodiviva", "prediviva")
        ' The same rule applies to the amount column.
        Dim campoImpdivIva As String = IIf(ExisteImportedivIva And Not ExisteImpdivIva, "importediviva", "impdiviva")
        ' The header table is the line table with its first "d_" changed to "c_", so d_pedive
        ' becomes c_pedive. The note lines then carry the header's client.
        Dim cliente As String = getERPSingleValueParametros("select cliente from [" & gestionPedido & "].dbo." & Replace(NombreTablaLineas, "d_", "c_", 1, 1) & " where empresa=@empresa and letra=@letra and numero=@numero",
                                                   "@empresa", EmpresaPedidos & "", "@letra", SeriePedidos & "", "@numero", numeroPedidoERP(NumeroPedido))
        ' CR and LF each become a space, so a CRLF leaves two spaces. The text is then split into
        ' lines of the configured width.
        insertarNotasPedidoERP(NombreTablaLineas, campoPredivIva, campoImpdivIva, EmpresaPedidos, SeriePedidos, NumeroPedido, cliente, Replace(Replace(sMensaje & "", vbCr, " "), vbLf, " "), FechaPedidoSinHora)
    End Sub

    ''' <summary>
    ''' Marca en el albaran si se envio el correo de Ekomi (campo EmailEnviado, que se crea si
    ''' falta).
    ''' </summary>
    Sub guardarEmailEnviadoEnAlbaran(ByVal MensajeEkomiEnviado As Boolean, ByVal EmpresaAlbaran As String, ByVal LetraAlbaran As String, ByVal NumeroAlbaran As String)
        ' The column is added to c_albven in gestionPedido only when it is missing.
        If Not existeColumna("c_albven", "EmailEnviado", gestionPedido) Then execERP("alter table [" & gestionPedido & "].dbo.c_albven add EmailEnviado bit default 0 null", 4)
        ' The delivery note number is used exactly as passed, without numeroPedidoERP padding, so
        ' the caller must give it in its stored form.
        execERPParametros("update [" & gestionPedido & "].dbo.c_albven set EmailEnviado=@enviado where empresa=@empresa and letra=@letra and numero=@numero",
                          "@enviado", IIf(MensajeEkomiEnviado, 1, 0), "@empresa", EmpresaAlbaran & "", "@letra", LetraAlbaran & "", "@numero", NumeroAlbaran & "")
    End Sub

#End Region

End Class
