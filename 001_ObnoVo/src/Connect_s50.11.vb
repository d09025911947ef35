' Reads stock levels and client records from the ERP databases. ComprobarStock opens its own
' connection to the Comunes catalog and runs parameterised queries in a fixed order. It checks
' whether the article is serial-tracked, sums the latest stock snapshot, and, when a lots catalog
' is set, recomputes stock by replaying lot movements in an in-memory table. The client methods
' query the Gestion catalog: obtenerTodosClientesGestion hands back an unfilled adapter, and
' ObtenerClienteGestion reads one row through getERPdata, with a CIF fallback that
' EsListaLiteralesSql guards. Catalog names, credentials and flags come from class members such as
' Gestion, Comunes and Lotes.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Devuelve el stock actual de un articulo
    ''' </summary>
    Public Function ComprobarStock(Articulo As String, Talla As String, Color As String, Almacen As String) As Single
        ' SQL authentication on the Comunes catalog; other catalogs are reached through three-part
        ' names such as [Gestion].dbo.stocks, so one connection serves every query in the method.
        Dim sqlconexion As New System.Data.SqlClient.SqlConnection
        sqlconexion.ConnectionString = "data source=" & Instancia & "; initial catalog=" &
                                    Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
        Dim sqlconn As SqlConnection = sqlconexion
        sqlconn.Open()
        ' The Finally disposes the connection on every exit, including the rethrows in the logging
        ' Catch blocks below.
        Try

        Dim sqlcmd As New SqlClient.SqlCommand
        sqlcmd.Connection = sqlconn
        ' CommandTimeout is in seconds, so the long queries below are given ample time.
        sqlcmd.CommandTimeout = 1200000
        ' All parameters are added once and shared by every CommandText set later. @Articulo keeps
        ' the raw article for the stocks and movement tables, while @ArticuloTrim serves
        ' articulo.codigo and compras. VB's Trim turns Nothing into an empty string.
        sqlcmd.Parameters.AddWithValue("@Articulo", If(Articulo, ""))
        sqlcmd.Parameters.AddWithValue("@ArticuloTrim", Trim(Articulo))
        sqlcmd.Parameters.AddWithValue("@Talla", Trim(Talla))
        sqlcmd.Parameters.AddWithValue("@Color", Trim(Color))
        sqlcmd.Parameters.AddWithValue("@Almacen", If(Almacen, ""))
        sqlcmd.Parameters.AddWithValue("@EmpresaStock", If(EmpresaStock, ""))

        Dim WS As String = ""
        Dim resultado As Single = 0

        ' Only articles flagged venserie=1 take the series branch; any other article skips
        ' straight to the snapshot query.
        sqlcmd.CommandText = "select codigo from [" & Gestion & "].dbo.articulo where CODIGO=@ArticuloTrim and venserie=1"
        Dim sqlreader As SqlDataReader
        sqlreader = sqlcmd.ExecuteReader
        myLog(Now & " Stock series-Mostrar Producto", True, True)
        If sqlreader.Read = True Then
            sqlreader.Close()
            WS = ""
            ' "##" means all warehouses, and an empty Talla or Color means no filter. In VB a
            ' Nothing string compares equal to "", so Nothing behaves as empty here.
            If Almacen <> "##" Then WS = WS + " and Almacen=@Almacen "
            If Talla <> "" Then WS = WS + " and Talla=@Talla"
            If Color <> "" Then WS = WS + " and Color=@Color"
            ' Counts the article's compras rows not marked baja='S', narrowed by the same optional
            ' filters.
            sqlcmd.CommandText = "select count(*) as cantidad from [" & Comunes & "].dbo.compras where articulo=@ArticuloTrim and not baja='S' " & WS
            Try
                sqlreader = sqlcmd.ExecuteReader
            Catch ex As Exception
                myLog(Now & " WAR1: " & sqlcmd.CommandText, True, True)
                Throw
            End Try

            If sqlreader.Read Then
                resultado = sqlreader("cantidad").ToString
            End If
            sqlreader.Close()
        End If
        sqlreader.Close()

        ' Both variants sum stocks.final over the newest snapshot per group. The first groups by
        ' empresa+almacen+articulo and the second also by talla+color.
        If (Es_EW_Electrodomesticos And Es_EW_STD = False) Then
            ' The date key is the fixed-width year text followed by a two-digit month and day (7
            ' May gives '05' then '07'), so the max string is the latest date per group. Only rows
            ' whose key equals that max are joined.
            sqlcmd.CommandText = "select coalesce(sum(t2.final),0) as stock from [" & Gestion & "].dbo.almacen t1 left join [" & Gestion & "].dbo.stocks t2 on t2.almacen=t1.codigo and t2.articulo=@Articulo and t2.empresa+t2.almacen+t2.articulo+rtrim(str(year(t2.fecha)))+right('0'+ltrim(str(month(t2.fecha))),2)+right('0'+ltrim(str(day(t2.fecha))),2) In (Select empresa+almacen+articulo+max(rtrim(str(year(fecha)))+right('0'+ltrim(str(month(fecha))),2)+right('0'+ltrim(str(day(fecha))),2)) from [" & Gestion & "].dbo.stocks where articulo=@Articulo and empresa=@EmpresaStock group by empresa+almacen+articulo) where 1=1 "
        Else
            sqlcmd.CommandText = "select coalesce(sum(t2.final),0) as stock from [" & Gestion & "].dbo.almacen t1 left join [" & Gestion & "].dbo.stocks t2 on t2.almacen=t1.codigo and t2.articulo=@Articulo and t2.empresa+t2.almacen+t2.articulo+t2.talla+t2.color+rtrim(str(year(t2.fecha)))+right('0'+ltrim(str(month(t2.fecha))),2)+right('0'+ltrim(str(day(t2.fecha))),2) in (select empresa+almacen+articulo+talla+color+max(rtrim(str(year(fecha)))+right('0'+ltrim(str(month(fecha))),2)+right('0'+ltrim(str(day(fecha))),2)) from [" & Gestion & "].dbo.stocks where articulo=@Articulo and empresa=@EmpresaStock group by empresa+almacen+articulo+talla+color) where 1=1 "
        End If

        ' WS gathers the same filters prefixed with t1 for the lots query, where each union branch
        ' swaps in its own alias.
        WS = ""
        If Almacen = "##" Then
            ' An empty AlmacenesExcluir setting yields not in (''), which keeps the list syntax
            ' valid. A non-empty value is inserted into the SQL as it stands.
            sqlcmd.CommandText = sqlcmd.CommandText & "and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") "
            WS = WS & "and t1.almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") "
        Else
            sqlcmd.CommandText = sqlcmd.CommandText & "and almacen=@Almacen "
            WS = WS & "and t1.almacen=@Almacen "
        End If
        If Trim(Talla) <> "" Then
            sqlcmd.CommandText = sqlcmd.CommandText & "and talla=@Talla "
            WS = WS & "and t1.talla=@Talla "
        End If
        If Trim(Color) <> "" Then
            sqlcmd.CommandText = sqlcmd.CommandText & "and color=@Color "
            WS = WS & "and t1.color=@Color "
        End If
        Try
            ' The aggregate has no GROUP BY and coalesce turns an empty sum into 0, so this query
            ' returns one row.
            sqlreader = sqlcmd.ExecuteReader
            myLog(Now & " DEBUG QUERY: " & sqlcmd.CommandText, True, True)
        Catch ex As Exception
            myLog(Now & " WAR2: " & sqlcmd.CommandText, True, True)
            Throw
        End Try

        If sqlreader.Read Then
            ' The snapshot sum is the returned stock unless the lots block below recomputes it.
            resultado = sqlreader("stock")
        End If
        sqlreader.Close()

        ' Lots handling runs only when a lots catalog name is set.
        If Lotes <> "" Then
            'si gestiono con lotes, me miro los movimientos de stocks 
            'miramos teoricamente los movimientos de stock restando los albaranes de venta y sumando los de compra en cada unico stock...
            myLog(Now & " " & WS, True, True)
            ' Movement lines are filtered by the EmpresaDocumentos company, not by @EmpresaStock.
            Dim modulo As String = RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
            sqlcmd.Parameters.AddWithValue("@Empresa", modulo)
            ' Each branch yields signed lot units. Purchases, incoming transfers, initial stock
            ' and regularizations are positive, while sales, outgoing transfers and 5-ALR lines
            ' are negated. Sorting by fecha then tipo processes same-day lines in prefix order, so
            ' 6-INI and 7-REG come last that day. Sales and purchase lot lines are limited to
            ' periodo=year(GETDATE()).
            sqlcmd.CommandText = "select '7-REG' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,t1.documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.regulari t1 inner join [" & Lotes & "].dbo.ltregul t2 on t1.almacen=t2.almacen and t1.fecha=t2.fecha and t1.documento=t2.documento and t1.linia=t2.linia where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t1.almacen") & " union select '4-VEN' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,t1.cliente+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albven t1 inner join [" & Lotes & "].dbo.ltalbve t2 on t1.empresa=t2.empresa and t1.letra=t2.letra and t1.numero=t2.numero and t1.linia=t2.linia and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albven t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.letra=t3.letra where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t3.almacen") & " union select '5-ALR' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albare t1 inner join [" & Lotes & "].dbo.ltalbre t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia  left join [" & Gestion & "].dbo.c_albare t3 on t1.empresa=t3.empresa and t1.numero=t3.numero where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t3.almacen") & " union select '6-INI' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,'Inicial EuroWin' as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.stockini t1 inner join [" & Lotes & "].dbo.ltstini t2 on t1.empresa=t2.empresa and t1.fecha=t2.fecha and t1.almacen=t2.almacen and t1.linia=t2.linia where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t1.almacen") & " union select '1-COM' as tipo,t2.caducidad as primera_fecha,t3.fecha,t2.almacen,t1.proveedor+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albcom t1 inner join [" & Lotes & "].dbo.ltalbco t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia and t1.proveedor=t2.proveedor and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albcom t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.proveedor=t3.proveedor where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t2.almacen") & " union select '2-TR-' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almorig as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubiorig as ubica,t2.unidades*(-1) as unidades,t1.pmcom as coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia  left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t3.almorig") & " union select '3-TR+' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almdest as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubidest as ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero  where t1.articulo=@Articulo and t1.empresa=@Empresa " & Replace(WS, "t1.almacen", "t3.almdest") & " order by articulo,fecha,tipo"
            sqlreader = sqlcmd.ExecuteReader
            ' With no movement rows, the snapshot result from above is kept.
            If sqlreader.HasRows Then ' si HAY alguna linia s'ha de fer el calcul.
                ' Each row of dt is one almacen/articulo/talla/color/ubica/lote key with its
                ' running unit total.
                Dim dt As New Data.DataTable
                dt.Columns.Add("Almacen", Type.GetType("System.String"))
                dt.Columns.Add("Articulo", Type.GetType("System.String"))
                dt.Columns.Add("Talla", Type.GetType("System.String"))
                dt.Columns.Add("Color", Type.GetType("System.String"))
                dt.Columns.Add("Ubica", Type.GetType("System.String"))
                dt.Columns.Add("Lote", Type.GetType("System.String"))
                dt.Columns.Add("Unidades", Type.GetType("System.Double"))
                dt.Rows.Clear()
                WS = ""
                Dim drow As DataRow()
                Do While sqlreader.Read
                    ' DataTable.Select expression for the current reader row; quotes are doubled
                    ' so values containing ' stay valid filter literals.
                    WS = WS & "Almacen='" & Trim(sqlreader("almacen").ToString).Replace("'", "''") & "'"
                    WS = WS & " and Articulo='" & Trim(sqlreader("articulo").ToString).Replace("'", "''") & "'"
                    WS = WS & " and Talla='" & Trim(sqlreader("talla").ToString).Replace("'", "''") & "'"
                    WS = WS & " and Color='" & Trim(sqlreader("color").ToString).Replace("'", "''") & "'"
                    WS = WS & " and Ubica='" & Trim(sqlreader("Ubica").ToString).Replace("'", "''") & "'"
                    WS = WS & " and Lote='" & Trim(sqlreader("Lote").ToString).Replace("'", "''") & "'"
                    drow = dt.Select(WS)
                    WS = ""
                    ' The first line seen for a key sets its starting quantity, whatever its type.
                    If drow.Count = 0 Then
                        dt.Rows.Add(sqlreader("almacen").ToString, sqlreader("articulo").ToString, sqlreader("Talla").ToString, sqlreader("Color").ToString, sqlreader("Ubica").ToString, sqlreader("Lote").ToString, sqlreader("Unidades").ToString)
                    Else
                        Try
                            ' Movement types add their already-signed units, while 6-INI and 7-REG
                            ' replace the quantity outright. Example: 1-COM +10 gives 10, then
                            ' 4-VEN -3 gives 7, a later 7-REG of 5 gives 5, and a following 4-VEN
                            ' -1 gives 4.
                            Select Case sqlreader("tipo").ToString
                                Case "1-COM"
                                    drow(0).Item("Unidades") = (drow(0).Item("Unidades") + sqlreader("Unidades")).ToString
                                Case "2-TR-"
                                    drow(0).Item("Unidades") = (drow(0).Item("Unidades") + sqlreader("Unidades")).ToString
                                Case "3-TR+"
                                    drow(0).Item("Unidades") = (drow(0).Item("Unidades") + sqlreader("Unidades")).ToString
                                Case "4-VEN"
                                    drow(0).Item("Unidades") = (drow(0).Item("Unidades") + sqlreader("Unidades")).ToString
                                Case "5-ALR"
                                    drow(0).Item("Unidades") = (drow(0).Item("Unidades") + sqlreader("Unidades")).ToString
                                Case "6-INI"
                                    drow(0).Item("Unidades") = sqlreader("Unidades").ToString
                                Case "7-REG"
                                    drow(0).Item("Unidades") = sqlreader("Unidades").ToString
                            End Select
                            myLog(Now & " WAR3.0: " & sqlreader("tipo").ToString & " " & sqlreader("articulo").ToString, True, True)
                            myLog(Now & " WAR3.0 Lote: " & sqlreader("Lote").ToString, True, True)
                            myLog(Now & " WAR3.1 Unidades: " & drow(0).Item("Unidades").ToString, True, True)
                            myLog(Now & " WAR3.2: " & sqlreader("Unidades").ToString, True, True)
                            myLog(Now & " WAR3.3: -----------------------------", True, True)
                        Catch ex As Exception
                            myLog(Now & " WAR3.0: " & sqlreader("tipo").ToString, True, True)
                            myLog(Now & " WAR3.0: " & sqlreader("articulo").ToString, True, True)
                            myLog(Now & " WAR3.0: " & sqlreader("Lote").ToString, True, True)
                            myLog(Now & " WAR3.1: " & drow(0).Item("Unidades").ToString, True, True)
                            myLog(Now & " WAR3.2: " & sqlreader("Unidades").ToString, True, True)
                        End Try
                    End If
                Loop
                sqlreader.Close()

                ' The requested filters are rebuilt against dt. With "##" no warehouse filter is
                ' added, because excluded warehouses were already removed in SQL.
                WS = "Articulo='" & Trim(Articulo).Replace("'", "''") & "'"
                If Almacen <> "##" Then WS = WS + " and Almacen='" & Replace(Almacen, "'", "''") & "'"
                If Talla <> "" Then WS = WS + " and Talla='" & Trim(Talla).Replace("'", "''") & "'"
                If Color <> "" Then WS = WS + " and Color='" & Trim(Color).Replace("'", "''") & "'"

                ' The lots total replaces the snapshot value. It is summed across every matching
                ' location and lot, converted through Double and stored in a Single.
                resultado = 0
                drow = dt.Select(WS)
                For X = 0 To drow.Count - 1
                    resultado = resultado + CDbl(drow(X).Item("unidades").ToString)
                Next
                myLog(Now & " WAR4.0 Stock: " & resultado.ToString, True, True)
            End If
            sqlreader.Close()
        End If
        ' Closes the reader if any path left it open before the connection is closed and the
        ' result returned.
        If sqlreader.IsClosed = False Then
            sqlreader.Close()
        End If
        sqlconn.Close()
        Return resultado
        Finally
            sqlconn.Dispose()
        End Try
    End Function

 
    Public Function obtenerTodosClientesGestion() As SqlClient.SqlDataAdapter
        Dim consulta As String

        ' Active clients are those with no fecha_baj or one in the future. The left join on
        ' cont_cli gives one row per contact, so a client with several contacts appears several
        ' times. A client with no contacts gets a null email2.
        consulta = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew,t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto,lower(rtrim(ltrim(t1.email))) as email1,lower(rtrim(ltrim(t3.email))) as email2,upper(rtrim(ltrim(t1.cif))) as cif from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente WHERE (fecha_baj is  null or fecha_baj > getdate()) "
        myLog("New dataAdapter INFO: " & consulta, True, True)
        ' The adapter is returned unfilled on the connection from getConexioLliure(0); the caller
        ' runs Fill.
        Dim da As New System.Data.SqlClient.SqlDataAdapter(consulta, getConexioLliure(0))
        Return da
    End Function

    ''' <summary>
    ''' Obtiene un cliente de gestion a traves de uno de sus emails
    ''' </summary>
    ''' <param name="EmailCliente">String con el email del cliente a buscar en gestion</param>
    Public Function ObtenerClienteGestion(EmailCliente As String, ListadoCifsCliente As String, Optional idclienteerp As String = Nothing) As Module_CommonFunctions.DatosClienteGestion
        Dim row As SqlDataReader
        Dim clienteg As New Module_CommonFunctions.DatosClienteGestion
        Dim query As String = ""
        ' Only Nothing selects the email lookup; an empty idclienteerp still takes the code lookup
        ' and matches the trimmed codigo against "".
        If IsNothing(idclienteerp) Then
            ' The comparison is case-insensitive on the trimmed client email or any contact email.
            ' EmailCliente itself is not trimmed, and its quotes are doubled before concatenation.
            query = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew,t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente where (upper(rtrim(ltrim(t1.email)))='" & UCase(Replace(EmailCliente, "'", "''")) & "' or upper(rtrim(ltrim(t3.email)))='" & UCase(Replace(EmailCliente, "'", "''")) & "') AND (t1.fecha_baj is  null or t1.fecha_baj > getdate()) "
        Else
            query = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew,t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo  left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente  where rtrim(ltrim(t1.codigo))='" & Replace(idclienteerp, "'", "''") & "'  AND (t1.fecha_baj is  null or t1.fecha_baj > getdate()) "
        End If

        ' Only the first row the reader returns is used, even if several clients share the email.
        row = getERPdata(query, 0)

        'si tenemos resultados en la consulta...
        If row.Read Then
            clienteg.Codigocliente = row("codigo").ToString
            clienteg.TarifaEw = row("codigotarifaew").ToString
            clienteg.FpagEw = row("fpag").ToString
            clienteg.TarifaConNombreEW = row("tarifaew").ToString
            clienteg.LineaEw = row("lineaew").ToString
            clienteg.DtoPP = CDbl(row("pronto").ToString)
        Else
            ' A miss leaves empty strings and a zero discount, and the CIF fallback tests that
            ' empty Codigocliente.
            clienteg.Codigocliente = ""
            clienteg.TarifaEw = ""
            clienteg.FpagEw = ""
            clienteg.TarifaConNombreEW = ""
            clienteg.LineaEw = ""
            clienteg.DtoPP = 0
        End If
        row.Close()

        'esto solo se ejecuta si la variable de configuración para asociar cliente con nif está en activa y no hemos encontrado al cliente por email
        If (RecuperarValoresConfiguracion("AsociarCif", False).ToString = "True" And clienteg.Codigocliente = "") Then
            ' The CIF list goes into IN (...) verbatim, so it must first parse as a
            ' comma-separated list of quoted SQL literals.
            If (ListadoCifsCliente <> "" AndAlso EsListaLiteralesSql(ListadoCifsCliente)) Then
                ' UCase applies to the whole list, matching the upper-cased, trimmed cif column.
                query = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew,t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo where upper(rtrim(ltrim(t1.cif))) in (" & UCase(ListadoCifsCliente) & ")"
                row = getERPdata(query, 0)
                If row.Read Then
                    clienteg.Codigocliente = row("codigo").ToString
                    clienteg.TarifaEw = row("codigotarifaew").ToString
                    clienteg.FpagEw = row("fpag").ToString
                    clienteg.TarifaConNombreEW = row("tarifaew").ToString
                    clienteg.LineaEw = row("lineaew").ToString
                    clienteg.DtoPP = CDbl(row("pronto").ToString)
                Else
                    clienteg.Codigocliente = ""
                    clienteg.TarifaEw = ""
                    clienteg.FpagEw = ""
                    clienteg.TarifaConNombreEW = ""
                    clienteg.LineaEw = ""
                    clienteg.DtoPP = 0
                End If
                row.Close()
            End If
        End If
        ' Either lookup that misses returns the empty defaults, never Nothing.
        Return clienteg
    End Function

    ''' <summary>
    ''' Indica si el texto es una lista de literales de texto SQL separados por comas ('a','b',...)
    ''' </summary>
    Private Shared Function EsListaLiteralesSql(lista As String) As Boolean
        ' Accepts one or more single-quoted literals with an optional N or n prefix, inner quotes
        ' written as '', separated by commas with optional spaces. "'B1', N'O''K'" matches, while
        ' "'a',b" and an empty string do not.
        Return Regex.IsMatch(lista, "^\s*N?'(?:[^']|'')*'(?:\s*,\s*N?'(?:[^']|'')*')*\s*$", RegexOptions.IgnoreCase)
    End Function

End Class
