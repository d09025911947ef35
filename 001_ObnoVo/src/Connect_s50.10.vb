' Prepares the ERP database once per instance and writes web order data into it. PrepareERP cleans
' article names and weights, drops a per-store work table, fills in missing size and colour price
' rows, fills blank families and names, and adds StockUltimo columns, then sets a flag so later
' calls only log. The order helpers build T-SQL against the database named in the gestionPedido
' field, which getErp_TablagestionPedidos assigns. Text values are quoted with EscaparLiteralSql
' or a char(39) replace before being embedded; reads go through getERPSingleValue or getERPdata
' and writes through execERP.
Imports System.Data.SqlClient
Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Preparacion del Enterno
    ''' </summary>
    Public Sub PrepareERP()

        'Modificacion para evitar que se ejecute mas de una vez
        If prepareERPejecutado Then
            ' The flag is set only at the end of the Else branch. Each step below catches and logs
            ' its own errors, so the flag is set even when some steps failed. Only a failure while
            ' opening the connection, which is outside any Try, leaves it False and allows a
            ' retry.
            myLog("PrepareERP. Salimos porque se ha detectado ya una ejecucion en este entorno. No hace falta repetir", True, True)
        Else
            myLog(Now & " Reparamos articulos en Eurowin", True, True)
            ' Connection slot 0 is reused. The connection string is only rebuilt when the
            ' connection is closed, so an already open connection keeps its settings. Every
            ' statement below names its database explicitly, as [Gestion] or [Comunes].
            If ConexionERPDDBB(0).State = ConnectionState.Closed Then
                ConexionERPDDBB(0).ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
                ConexionERPDDBB(0).Open()
            End If
            Dim CommandErp As New SqlCommand
            ' CommandTimeout is in seconds, so 120000 is about 33 hours. The same command object
            ' runs every statement in this method; only CommandText changes.
            CommandErp.CommandTimeout() = 120000
            CommandErp.Connection = ConexionERPDDBB(0)

            Try

                ' CR becomes ", " and LF becomes " ". For example, "A" CR LF "B" becomes "A, " LF
                ' "B" and then "A,  B", which leaves a double space for the passes below.
                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,char(13),', ')"
                CommandErp.ExecuteNonQuery()

                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,char(10),' ')"
                CommandErp.ExecuteNonQuery()

                ' Each pass turns a run of n spaces into ceil(n/2) spaces, because replace works
                ' left to right without overlaps. Three passes take runs of up to 8 spaces down to
                ' one (8→4→2→1), while 9 spaces end as 2 (9→5→3→2).
                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
                CommandErp.ExecuteNonQuery()

                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
                CommandErp.ExecuteNonQuery()

                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
                CommandErp.ExecuteNonQuery()

                'Para corregir el problema de eurowin. No acepta comas 
                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set peso=replace(peso,',','') where charindex(',',peso)>0 and charindex('.',peso)>0 "
                CommandErp.ExecuteNonQuery()
                ' multicam.valor is converted to varchar(255) before replace and charindex, and
                ' only rows with campo '#@@' are touched. It receives the same two passes as
                ' articulo.peso.
                CommandErp.CommandText = "update [" & Gestion & "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','') where campo='#@@' and charindex('.',convert(varchar(255),valor))>0 "
                CommandErp.ExecuteNonQuery()
                ' This runs after the comma-removal pass above. Values holding both separators
                ' first lose their commas, as in "1,234.5" → "1234.5". Any comma left is then a
                ' decimal comma and becomes a dot, as in "2,5" → "2.5". In the reverse order,
                ' "1,234.5" would become "1.234.5".
                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set peso=replace(peso,',','.') where charindex(',',peso)>0 "
                CommandErp.ExecuteNonQuery()
                CommandErp.CommandText = "update [" & Gestion & "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','.') where campo='#@@' and charindex(',',convert(varchar(255),valor))>0 "
                CommandErp.ExecuteNonQuery()

            Catch ex As Exception
                ' The first failing statement skips the rest of this block. Its text is logged
                ' with the exception.
                myLog(CommandErp.CommandText.ToString & " " & ex.ToString, True, True)
            End Try

            Try
                ' This drops TempPresta<Tienda_activa> in Gestion only if it exists as a user
                ' table (type U). It has its own Try so a failure does not skip the later steps.
                CommandErp.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.objects WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]') AND type in (N'U')) DROP TABLE [" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]"
                CommandErp.ExecuteNonQuery()
            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            Try

                ' This runs only when the configuration value reads exactly "True". For each
                ' article with lcolor=1, every size is combined with every colour from Comunes and
                ' with every tariff; the full join on 1=1 acts as a cross product. The left join
                ' keeps only combinations missing from pvpcol, and the isnull checks drop null
                ' keys. Example: 2 sizes × 3 colours × 2 tariffs gives 12 combinations; if 5
                ' already exist, 7 rows are inserted at price 0.
                If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                    CommandErp.CommandText = "insert into [" & Gestion & "].dbo.pvpcol (articulo,color, pvp,pvpiva,talla,tarifa) " & _
                    "select t1.codigo as articulo,t3.color,0 as pvp,0 as pvpiva,t2.talla,t4.codigo as tarifa " & _
                    "from [" & Gestion & "].dbo.articulo t1 inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo " & _
                    "full join [" & Gestion & "].dbo.tarifas t4 on 1=1 " & _
                    "left join [" & Gestion & "].dbo.pvpcol t5 on t1.codigo=t5.articulo and t2.talla=t5.talla and t3.color=t5.color and t4.codigo=t5.tarifa " & _
                    "where t1.lcolor=1 and isnull(t1.codigo,'#||#')<>'#||#' and isnull(t2.talla,'#||#')<>'#||#' and isnull(t3.color,'#||#')<>'#||#' and isnull(t4.codigo,'#||#')<>'#||#' and isnull(t5.articulo,'#||#')='#||#'"
                    CommandErp.ExecuteNonQuery()

                End If

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try
            'Hay que preparar las familias. Cogemos un código fijo desde configuracion
            'que ademas es el del primer producto sincronizado
            'en caso de tenerlo, si no no hacemos nada
            Try
                myLog("Preparamos familias de Eurowin", True, True)
                ' Blank codes get the first LongitudCodigoFamilia or LongitudCodigoSubFamilia
                ' characters of the prefix. rtrim(x)='' matches empty or all-space values but not
                ' NULL.
                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set familia='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "' where rtrim(familia)=''"
                CommandErp.ExecuteNonQuery()

                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set subfamilia='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "' where rtrim(subfamilia)=''"
                CommandErp.ExecuteNonQuery()
                CommandErp.CommandText = "update [" & Gestion & "].dbo.familias  set nombre='Sin definir' where rtrim(nombre)=''"
                CommandErp.ExecuteNonQuery()


                CommandErp.CommandText = "update [" & Gestion & "].dbo.subfam  set nombre='Sin definir' where rtrim(nombre)=''"
                CommandErp.ExecuteNonQuery()


                CommandErp.CommandText = "update [" & Gestion & "].dbo.articulo set nombre='Sin definir' where rtrim(nombre)=''"
                CommandErp.ExecuteNonQuery()

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try
            ' Se crean las Columnas para almacenar el stock
            Try
                ' The Information_Schema check makes this repeatable, so the column is added only
                ' once. It is numeric(15,6), nullable, with default 0.
                CommandErp.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='StockUltimo') alter table [" & Gestion & "].[dbo].articulo add StockUltimo numeric(15, 6) default 0 null"
                CommandErp.ExecuteNonQuery()

                CommandErp.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='pvpcol' and column_name='StockUltimo') alter table [" & Gestion & "].[dbo].pvpcol add StockUltimo numeric(15, 6) default 0 null"
                CommandErp.ExecuteNonQuery()

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try


            ' Later calls in this instance only log and return.
            prepareERPejecutado = True

        End If
    End Sub

    ''' <summary>
    ''' When Ean13 is not blank, the barcode is looked up first. Ordering by baja ascending and then
    ''' by newest fechaalta picks the preferred existing article, and a non-blank match replaces the
    ''' articulo argument. The barras insert then runs in every case, including a blank Ean13, and
    ''' only when the article/barcode pair is not already stored. The article code actually used is
    ''' returned.
    ''' </summary>
    Public Function createArticuloEAN(articulo As String, Ean13 As String) As String
        Dim Sql As String
        If Trim(Ean13) <> "" Then
            'si se ha dado de baja no debemos crearlo de nuevo o activarlo otra vez (de ahi el condicionante)
            Sql = "select t1.articulo from [" & gestionPedido & "].dbo.barras t1 left join [" & gestionPedido & "].dbo.articulo t2 on t1.articulo=t2.codigo where ltrim(rtrim(t1.barras))='" & Replace(Trim(Ean13), "'", "'+char(39)+'") & "' order by t2.baja,t2.fechaalta desc"
            Dim oReader As SqlDataReader = getERPdata(Sql, 0)
            If oReader.Read Then
                If Trim(oReader("articulo").ToString()) <> "" Then
                    articulo = oReader("articulo").ToString()
                End If
            End If
            ' The reader is closed before execERP runs.
            oReader.Close()
        End If
        Sql = "if not exists (select articulo from [" & gestionPedido & "].dbo.barras where articulo='" & EscaparLiteralSql(Trim(articulo)) & "' and barras='" & Replace(Trim(Ean13), "'", "'+char(39)+'") & "') insert into [" & gestionPedido & "].dbo.barras (articulo,barras,unidades) values ('" & EscaparLiteralSql(Trim(articulo)) & "','" & Replace(Trim(Ean13), "'", "'+char(39)+'") & "',1)"
        execERP(Sql, 4)
        Return articulo
    End Function

    ''' <summary>
    ''' Outside console mode, the name is Ejercicio plus the last two characters of the trimmed
    ''' Gestion; for example, "15" and " EMP07 " give "1507". In console mode it is Gestion trimmed.
    ''' The local variable shadows the field, so Me is needed to store the result for the other
    ''' methods.
    ''' </summary>
    Public Function getErp_TablagestionPedidos(Ejercicio As String) As String
        Dim gestionPedido As String
        If Not modoConsola Then
            gestionPedido = Ejercicio & Right(Trim(Gestion), 2)
        Else
            gestionPedido = Gestion.Trim
        End If
        Me.gestionPedido = gestionPedido
        Return gestionPedido
    End Function

    Public Sub insertarArticuloPortes(NombreCampoPredivIva As String, NombreCampoImpdivIva As String, clientePedido As String, fechaPedidoSinHora As String, IvaPrestashop As String, Articulo As String, Definicion As String, Coste As String, Precio As String, PrecioIva As String, Importe As String, ImporteIva As String, Dto1 As String, cuenta As String, familia As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        Dim TipoIvaLinea As String = getERPSingleValue("select tipo_iva from [" & gestionPedido & "].[dbo].articulo where codigo = rtrim('" + EscaparLiteralSql(Articulo) + "')")

        'formatear bien el pedido
        If LongitudCodigoPedido > NumeroPedido.Length Then NumeroPedido = Space(LongitudCodigoPedido - NumeroPedido.Length) & NumeroPedido
        Dim NumeroLineaPedido As String
        Try
            'comprobar IVA es el mismo que en producto que en prestashop
            Dim nuevoiva As String = getERPSingleValue("select iva  from [" & gestionPedido & "].dbo.tipo_iva where codigo = (select TIPO_IVA as codigo from [" & gestionPedido & "].[dbo].articulo where codigo = rtrim('" & EscaparLiteralSql(Articulo) & " '))")

            If IvaPrestashop <> nuevoiva Then
                myLog("ERROR IVA en ficha producto " & Articulo & ". El producto tiene tipo iva " & TipoIvaLinea & "y da un porcentaje de iva " & nuevoiva & " que difiere del aplicado en prestashop " & IvaPrestashop, True, True)
                'Si IVA configurado el IVA por defecto, asumimos que el fichero de producto se ha creado a martillazos y lo arreglamos
                If RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim <> "" Then
                    myLog("Se detecta que el tipo IVa en producto es 0. Asumimos un producto sin datos, se usa el IVA por defecto " & RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim, True, True)
                    TipoIvaLinea = RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim
                Else
                    'info importante. Se debe saber en que pedido se ha detectado el problema
                    myLog("************** \nERROR de configuracion. IVA por defecto no esta establecido. IVA de producto difiere del establecido en prestashop. No puede continuar. Importacion de pedidos detenida", True, True)
                    Return
                End If
            End If
        Catch ex As Exception
            myLog("ERROR insertarArticuloPortes : " & ex.ToString, True, True)
        End Try


        ' portamos el articulo si creado
        If Articulo <> "" Then

            ' An empty name, whether from a missing article or a blank nombre, leads to an insert
            ' using Definicion, the family and brand prefixes and the line's VAT type. Otherwise
            ' the ERP's name replaces Definicion for the order line.
            Dim definiciondelgestor As String = getERPSingleValue("select nombre from [" & gestionPedido & "].dbo.articulo where codigo='" & EscaparLiteralSql(Articulo) & "'")

            'crear el articulo en gestion
            If definiciondelgestor = "" Then
                execERP("insert into [" & gestionPedido & "].dbo.articulo (codigo,nombre,familia,marca,tipo_iva) values ('" & EscaparLiteralSql(Trim(Articulo)) & "','" & Replace(Definicion, "'", "'+char(39)+'") & "',left('" & PrefijoFamiliasSubfamiliasMarcas & "'," & LongitudCodigoFamilia & "),left('" & PrefijoFamiliasSubfamiliasMarcas & "'," & LongitudCodigoMarca & "),'" & EscaparLiteralSql(Trim(TipoIvaLinea)) & "')", 4)
            Else
                Definicion = definiciondelgestor
            End If
        End If

        ' The line number is the current maximum plus 1, or 1 for an order that has no lines yet.
        NumeroLineaPedido = getERPSingleValue("select COALESCE(max(linia),0) + 1 as linia from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EscaparLiteralSql(EmpresaPedidos) & "' and letra='" & EscaparLiteralSql(SeriePedidos) & "' and numero='" & EscaparLiteralSql(NumeroPedido) & "'")
        ' The insert is guarded by the fixed usuario marker it writes, so repeated calls add at
        ' most one shipping line per order. Precio, PrecioIva, Importe and ImporteIva each fill
        ' both the base and the currency column. The currency VAT column names come from the two
        ' NombreCampo parameters. Unidades is fixed at 1, peso at 0, talla and color are blank,
        ' and entrega takes the order date.
        execERP("if not exists (select numero from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & EscaparLiteralSql(EmpresaPedidos) & "' and letra='" & EscaparLiteralSql(SeriePedidos) & "' and numero='" & EscaparLiteralSql(NumeroPedido) & "' and usuario='PRESTASHOP-PORTES') insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso,entrega) values ('PRESTASHOP-PORTES','" & EscaparLiteralSql(EmpresaPedidos) & "','" & EscaparLiteralSql(SeriePedidos) & "','" & EscaparLiteralSql(NumeroPedido) & "'," & NumeroLineaPedido & ",'" & EscaparLiteralSql(Articulo) & "','','','" & Replace(Definicion, "'", "'+char(39)+'") & "',1,'" & EscaparLiteralSql(Precio) & "','" & EscaparLiteralSql(Precio) & "','" & EscaparLiteralSql(Dto1) & "','" & EscaparLiteralSql(Importe) & "','" & EscaparLiteralSql(Importe) & "','" & EscaparLiteralSql(TipoIvaLinea) & "','" & EscaparLiteralSql(PrecioIva) & "','" & EscaparLiteralSql(PrecioIva) & "','" & EscaparLiteralSql(ImporteIva) & "','" & EscaparLiteralSql(ImporteIva) & "','" & EscaparLiteralSql(clientePedido) & "','" & EscaparLiteralSql(cuenta) & "','" & EscaparLiteralSql(familia) & "',0,'" & EscaparLiteralSql(fechaPedidoSinHora) & "')", 4)
    End Sub
    Public Function existePedido(NombreTablaPedidos, NumeroPedido, SeriePedidos, EmpresaPedidos) As Boolean
        ' The order counts as existing when the lookup returns a non-empty numero for that
        ' empresa, letra and numero.
        If getERPSingleValue("select numero from [" & gestionPedido & "].dbo." & NombreTablaPedidos & " where empresa='" & EscaparLiteralSql(EmpresaPedidos) & "' and letra='" & EscaparLiteralSql(SeriePedidos) & "' and numero='" & EscaparLiteralSql(NumeroPedido) & "' ") = "" Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Insertar Portes en Pedido de venta 
    ''' </summary>
    Public Sub insertarPortesPedidoVenta(Cliente, TipoIvaPortesPedidos, Importe, Iva_Inc, TipoPortes_pedidos, EmpresaPedidos, SeriePedidos, NumeroPedido)
        Dim Sql As String = ""
        ' Any shipping type outside 1–2 falls back to 1.
        If TipoPortes_pedidos < 1 Or TipoPortes_pedidos > 2 Then TipoPortes_pedidos = 1
        ' A decimal comma becomes a dot, as in " 4,95" → "4.95".
        Importe = Importe.replace(",", ".").trim
        ' creacion del portes
        If getERPSingleValue("select numero from [" & gestionPedido & "].dbo.portes_pdv where empresa='" & EscaparLiteralSql(EmpresaPedidos) & "' and letra='" & EscaparLiteralSql(SeriePedidos) & "' and numero='" & EscaparLiteralSql(NumeroPedido) & "' ") = "" Then
            Sql = "insert into [" & gestionPedido & "].dbo.portes_pdv (empresa,letra,numero,cliente,importe,importediv, tipo_porte,tipo_iva,iva_inc,inc_pp,inc_fra,manual,agencia,c_ent) values "
            Sql = Sql & String.Format("('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}',0,1,1,0,'','') ", EscaparLiteralSql(EmpresaPedidos), EscaparLiteralSql(SeriePedidos), EscaparLiteralSql(NumeroPedido), EscaparLiteralSql(Cliente), EscaparLiteralSql(Importe), EscaparLiteralSql(Importe), EscaparLiteralSql(TipoPortes_pedidos), EscaparLiteralSql(TipoIvaPortesPedidos))
        Else
            Sql = "update  [" & gestionPedido & String.Format("].dbo.portes_pdv set cliente='{0}', importe='{1}', importediv='{2}',tipo_porte='{3}',tipo_iva='{4}' where empresa='", EscaparLiteralSql(Cliente), EscaparLiteralSql(Importe), EscaparLiteralSql(Importe), EscaparLiteralSql(TipoPortes_pedidos), EscaparLiteralSql(TipoIvaPortesPedidos)) & EscaparLiteralSql(EmpresaPedidos) & "' and letra='" & EscaparLiteralSql(SeriePedidos) & "' and numero='" & EscaparLiteralSql(NumeroPedido) & "' "
        End If
        execERP(Sql, 4)
    End Sub

    Private Shared Function EscaparLiteralSql(valor As Object) As String
        ' Single quotes are doubled, so O'Neil becomes O''Neil. Nothing converts to an empty
        ' string.
        Return Replace(Convert.ToString(valor), "'", "''")
    End Function
End Class
