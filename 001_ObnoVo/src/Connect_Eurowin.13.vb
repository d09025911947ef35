' Reads stock and customer data from SQL Server databases whose names come from the inherited
' fields Gestion, Comunes and Lotes, building SQL text around those names. ComprobarStock keeps
' one connection and one command for all its queries, and the parameters added at the start are
' reused by each of them. Its stages run in a fixed order, and a stage that produces a value
' replaces the value from the one before. The customer functions read through getERPdata or return
' an unfilled SqlDataAdapter. ObtenerClienteGestion can fall back to a CIF lookup, and its list
' must first pass EsListaLiteralesSql.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Returns a stock quantity for one article, optionally narrowed by Talla and Color. It covers
    ''' one Almacen or, when Almacen is "##", every almacen except those in the AlmacenesExcluir
    ''' setting. Three stages run in order: a row count from compras for articles with venserie=1, a
    ''' sum over the latest stocks rows, and, when Lotes is set, a replay of lot movements. Returns
    ''' 0 when no stage yields a row.
    ''' </summary>
    Public Function ComprobarStock(Articulo As String, Talla As String, Color As String, Almacen As String) As Single

        Dim cn As SqlConnection
        Dim cm As SqlCommand
        Dim dr As SqlDataReader
        Dim cadena As String

        ComprobarStock = 0

        cn = New SqlConnection
        ' The connection opens on the Comunes catalog with SQL authentication; queries on Gestion
        ' and Lotes reach those databases through three-part names.
        cn.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes &
                              ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
        cn.Open()
        ' The Finally closes the connection even when a query throws. Each reader is closed before
        ' the next ExecuteReader because a connection without multiple active result sets allows
        ' only one open reader.
        Try

        cm = New SqlCommand
        cm.Connection = cn
        cm.CommandTimeout = 1200000
        ' The five parameters are added once and shared by every CommandText set below, and SQL
        ' Server ignores declared parameters a statement does not use. Articulo and Almacen go
        ' through If so that a Nothing argument is sent as an empty string; @ArticuloTrim serves
        ' the articulo and compras lookups.
        cm.Parameters.AddWithValue("@Articulo", If(Articulo, ""))
        cm.Parameters.AddWithValue("@ArticuloTrim", Trim(Articulo))
        cm.Parameters.AddWithValue("@Talla", Trim(Talla))
        cm.Parameters.AddWithValue("@Color", Trim(Color))
        cm.Parameters.AddWithValue("@Almacen", If(Almacen, ""))

        cadena = ""

        ' A row here means the article has venserie=1; only then is the compras count run.
        cm.CommandText = "select codigo from [" & Gestion & "].dbo.articulo where CODIGO=@ArticuloTrim and venserie=1"
        dr = cm.ExecuteReader


        myLog(Now() & " Stock series-Mostrar Producto", True, True)

        If dr.Read = True Then
            'Articulo Con Series
            dr.Close()
            cadena = ""

            ' Filters are appended only for the dimensions that were given, and "##" adds no
            ' almacen filter to this count.
            If Almacen <> "##" Then cadena = cadena & " and Almacen=@Almacen "
            If Talla <> "" Then cadena = cadena & " and Talla=@Talla"
            If Color <> "" Then cadena = cadena & " and Color=@Color"

            ' The number of compras rows not marked baja='S' becomes the result for these
            ' articles; the string read back is converted to Single on assignment.
            cm.CommandText = "select count(*) as cantidad from [" & Comunes & "].dbo.compras where articulo=@ArticuloTrim and not baja='S' " & cadena


            Try
                dr = cm.ExecuteReader
            Catch ex As Exception
                myLog(Now() & " WAR1: " & cm.CommandText, True, True)
                Throw
            End Try

            If dr.Read = True Then
                'Articulo Con Series
                ComprobarStock = dr.Item("cantidad").ToString()
            End If
            dr.Close()
        End If
        ' Closing a reader that is already closed has no effect, so this also covers the branch
        ' where the article had no venserie flag.
        dr.Close()
        'Aqui calculamos las unidades teoricas
        If Es_EW_Electrodomesticos = True And Es_EW_STD = False Then
            ' The subquery keeps, per group, only the stocks row with the latest fecha. The date
            ' is written as year plus zero-padded month and day, so month 3 becomes '03' and
            ' string MAX follows date order. This branch groups by empresa, almacen and articulo
            ' only and is chosen when Es_EW_Electrodomesticos is set and Es_EW_STD is not. "where
            ' 1=1" lets every later filter start with "and".
            cm.CommandText = "select coalesce(sum(t2.final),0) as stock from [" & Gestion &
                             "].dbo.almacen t1 left join [" & Gestion & "].dbo.stocks " &
                             "t2 on t2.almacen=t1.codigo and t2.articulo=@Articulo and " &
                             "t2.empresa+t2.almacen+t2.articulo+rtrim(str(year(t2.fecha)))+right('0'+ltrim(str(month(t2.fecha))),2)+" &
                             "right('0'+ltrim(str(day(t2.fecha))),2) In (Select empresa+almacen+articulo+max(rtrim(str(year(fecha)))+right('0'+ltrim(str(month(fecha))),2)+" &
                             "right('0'+ltrim(str(day(fecha))),2)) from [" & Gestion & "].dbo.stocks " &
                             "where articulo=@Articulo and empresa='" & EmpresaStock &
                             "' group by empresa+almacen+articulo) where 1=1 "
        Else
            ' Same latest-row rule, but talla and color are part of the grouping key, so each
            ' talla and color combination adds its own latest final to the sum.
            cm.CommandText = "select coalesce(sum(t2.final),0) as stock from [" & Gestion &
                             "].dbo.almacen t1 left join [" & Gestion & "].dbo.stocks " &
                             "t2 on t2.almacen=t1.codigo and t2.articulo=@Articulo and " &
                             "t2.empresa+t2.almacen+t2.articulo+t2.talla+t2.color+rtrim(str(year(t2.fecha)))+right('0'+ltrim(str(month(t2.fecha))),2)+" &
                             "right('0'+ltrim(str(day(t2.fecha))),2) in (select empresa+almacen+articulo+talla+color+max(rtrim(str(year(fecha)))+right('0'+ltrim(str(month(fecha))),2)+" &
                             "right('0'+ltrim(str(day(fecha))),2)) from [" & Gestion & "].dbo.stocks " &
                             "where articulo=@Articulo and empresa='" & EmpresaStock &
                             "' group by empresa+almacen+articulo+talla+color) where 1=1 "
        End If

        ' cadena is rebuilt with t1-qualified copies of the filters appended to the stock query.
        ' It is kept for the lot query, whose branches rewrite t1.almacen to their own column.
        cadena = ""
        If Almacen = "##" Then
            ' A blank AlmacenesExcluir becomes '' so NOT IN stays valid SQL and leaves out only an
            ' empty almacen code. Any other setting text is inserted as written, so it must
            ' already be a comma-separated SQL list.
            cm.CommandText = cm.CommandText & "and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) & ") "
            cadena = cadena & "and t1.almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) & ") "
        Else
            cm.CommandText = cm.CommandText & "and almacen=@Almacen "
            cadena = cadena & "and t1.almacen=@Almacen "
        End If
        ' Talla and Color filters apply only when the argument is non-blank after trimming.
        If Trim(Talla) <> "" Then
            cm.CommandText = cm.CommandText & "and talla=@Talla "
            cadena = cadena & "and t1.talla=@Talla "
        End If
        If Trim(Color) <> "" Then
            cm.CommandText = cm.CommandText & "and color=@Color "
            cadena = cadena & "and t1.color=@Color "
        End If
        ' A failing query is logged with its full text and rethrown, so the caller still receives
        ' the exception after Finally closes the connection.
        Try
            dr = cm.ExecuteReader()
            myLog(Now() & " DEBUG QUERY: " + cm.CommandText, True, True)
        Catch ex As Exception
            myLog(Now() & " WAR2: " & cm.CommandText, True, True)
            Throw
        End Try

        ' SUM without GROUP BY returns one row even when nothing matches, and COALESCE turns an
        ' empty sum into 0. A successful query therefore replaces the compras count set above.
        If dr.Read = True Then
            ComprobarStock = dr.Item("stock")
        End If

        dr.Close()

        ' With Lotes set, stock is recomputed from lot movements. Each union branch is tagged with
        ' a tipo whose leading digit, with ORDER BY articulo, fecha, tipo, fixes the replay order
        ' on the same fecha. Outgoing branches negate unidades, so accumulating is plain addition.
        If Lotes <> "" Then
            myLog(Now() & " " & cadena, True, True)
            Dim EmpresaDocumentos = RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString()
            ' Each branch gets cadena with t1.almacen rewritten to the column holding its almacen:
            ' t3.almacen, t2.almacen, t3.almorig, t3.almdest, or t1.almacen unchanged. Talla and
            ' color filters stay on t1, the line table in every branch. The d_albven and d_albcom
            ' branches also require t2.periodo to equal the current year.
            cm.CommandText = "select '7-REG' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,t1.documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica," &
                             "t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.regulari t1 inner join [" & Lotes & "].dbo.ltregul t2 on t1.almacen=t2.almacen" _
                             & " and t1.fecha=t2.fecha and t1.documento=t2.documento and t1.linia=t2.linia where " _
                             & "t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & Replace(cadena, "t1.almacen", "t1.almacen") _
                             & " union select '4-VEN' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,t1.cliente+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia," _
                             & "t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades*(-1) as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.d_albven t1 inner join [" & Lotes & "].dbo.ltalbve t2 on t1.empresa=t2.empresa" _
                             & " and t1.letra=t2.letra and t1.numero=t2.numero and t1.linia=t2.linia and t2.periodo=year(GETDATE())" _
                             & " left join [" & Gestion & "].dbo.c_albven t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.letra=t3.letra where" _
                             & " t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & "" & Replace(cadena, "t1.almacen", "t3.almacen") _
                             & " union select '5-ALR' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia," _
                             & "t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.d_albare t1 inner join [" & Lotes & "].dbo.ltalbre t2 on t1.empresa=t2.empresa" _
                             & " and t1.numero=t2.numero and t1.linia=t2.linia " _
                             & " left join [" & Gestion & "].dbo.c_albare t3 on t1.empresa=t3.empresa and t1.numero=t3.numero where" _
                             & " t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & "" & Replace(cadena, "t1.almacen", "t3.almacen") _
                             & " union select '6-INI' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,'Inicial EuroWin' as documento,t1.linia,t1.articulo,t1.talla,t1.color," _
                             & "t2.lote,t2.ubica,t2.unidades,t1.pmcom,t1.unidades as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.stockini t1 inner join [" & Lotes & "].dbo.ltstini t2 on t1.empresa=t2.empresa" _
                             & " and t1.fecha=t2.fecha and t1.almacen=t2.almacen and t1.linia=t2.linia where" _
                             & " t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & Replace(cadena, "t1.almacen", "t1.almacen") _
                             & " union select '1-COM' as tipo,t2.caducidad as primera_fecha,t3.fecha,t2.almacen,t1.proveedor+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia," _
                             & "t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.coste,t1.unidades as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.d_albcom t1 inner join [" & Lotes & "].dbo.ltalbco t2 on t1.empresa=t2.empresa" _
                             & " and t1.numero=t2.numero and t1.linia=t2.linia and t1.proveedor=t2.proveedor and t2.periodo=year(GETDATE()) " _
                             & "left join [" & Gestion & "].dbo.c_albcom t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
                             & "and t1.proveedor=t3.proveedor where t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & "" & Replace(cadena, "t1.almacen", "t2.almacen") _
                             & " union select '2-TR-' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almorig as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia," _
                             & "t1.articulo,t1.talla,t1.color,t2.lote,t2.ubiorig as ubica,t2.unidades*(-1) as unidades,t1.pmcom as coste,t1.unidades*(-1) as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa" _
                             & " and t1.numero=t2.numero and t1.linia=t2.linia " _
                             & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero where" _
                             & " t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & "" & Replace(cadena, "t1.almacen", "t3.almorig") _
                             & " union select '3-TR+' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almdest as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia," _
                             & "t1.articulo,t1.talla,t1.color,t2.lote,t2.ubidest as ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from " _
                             & "[" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa" _
                             & " and t1.numero=t2.numero and t1.linia=t2.linia" _
                             & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
                             & " where t1.articulo=@Articulo and t1.empresa='" & EmpresaDocumentos & "' " _
                             & "" & Replace(cadena, "t1.almacen", "t3.almdest") _
                             & " order by articulo,fecha,tipo"


            dr = cm.ExecuteReader
            ' Without rows the snapshot sum from the previous stage stays as the result. Otherwise
            ' rows are folded into a DataTable keyed by Almacen, Articulo, Talla, Color, Ubica and
            ' Lote. Values are added as strings and converted to each column's type, so Unidades
            ' is held as Double.
            If dr.HasRows Then
                Dim dt As New DataTable
                dt.Columns.Add("Almacen", Type.GetType("System.String"))
                dt.Columns.Add("Articulo", Type.GetType("System.String"))
                dt.Columns.Add("Talla", Type.GetType("System.String"))
                dt.Columns.Add("Color", Type.GetType("System.String"))
                dt.Columns.Add("Ubica", Type.GetType("System.String"))
                dt.Columns.Add("Lote", Type.GetType("System.String"))
                dt.Columns.Add("Unidades", Type.GetType("System.Double"))

                dt.Rows.Clear()

                cadena = ""
                While dr.Read()
                    ' The filter is a DataTable expression, so single quotes in each value are
                    ' doubled to keep it parseable.
                    cadena = cadena & "Almacen='" & Trim(dr.Item("almacen").ToString()).Replace("'", "''") & "'"
                    cadena = cadena & " and Articulo='" & Trim(dr.Item("articulo").ToString()).Replace("'", "''") & "'"
                    cadena = cadena & " and Talla='" & Trim(dr.Item("talla").ToString()).Replace("'", "''") & "'"
                    cadena = cadena & " and Color='" & Trim(dr.Item("color").ToString()).Replace("'", "''") & "'"
                    cadena = cadena & " and Ubica='" & Trim(dr.Item("Ubica").ToString()).Replace("'", "''") & "'"
                    cadena = cadena & " and Lote='" & Trim(dr.Item("Lote").ToString()).Replace("'", "''") & "'"

                    ' cadena is cleared right after Select so the next reader row starts a new
                    ' filter.
                    Dim drArr As DataRow() = dt.Select(cadena)
                    cadena = ""
                    ' The first row for a key seeds its units, whatever its tipo.
                    If drArr.Count = 0 Then
                        dt.Rows.Add({dr.Item("almacen").ToString, dr.Item("articulo").ToString, dr.Item("Talla").ToString, dr.Item("Color").ToString, dr.Item("Ubica").ToString, dr.Item("Lote").ToString, dr.Item("Unidades").ToString})
                    Else
                        Try
                            ' Most tipos add to the running total, while 6-INI and 7-REG set it to
                            ' their own units, and movements on later fecha values build on that
                            ' figure. For one lot, 1-COM of 10 gives 10, then 4-VEN of -3 gives 7,
                            ' then 7-REG of 5 sets 5, then 4-VEN of -1 leaves 4.
                            Select Case dr.Item("tipo").ToString()
                                Case "1-COM"
                                    drArr(0).Item("Unidades") = (drArr(0).Item("Unidades") + dr.Item("Unidades")).ToString()
                                Case "2-TR-"
                                    drArr(0).Item("Unidades") = (drArr(0).Item("Unidades") + dr.Item("Unidades")).ToString()
                                Case "3-TR+"
                                    drArr(0).Item("Unidades") = (drArr(0).Item("Unidades") + dr.Item("Unidades")).ToString()
                                Case "4-VEN"
                                    drArr(0).Item("Unidades") = (drArr(0).Item("Unidades") + dr.Item("Unidades")).ToString()
                                Case "5-ALR"
                                    drArr(0).Item("Unidades") = (drArr(0).Item("Unidades") + dr.Item("Unidades")).ToString()
                                Case "6-INI"
                                    drArr(0).Item("Unidades") = dr.Item("Unidades").ToString()
                                Case "7-REG"
                                    drArr(0).Item("Unidades") = dr.Item("Unidades").ToString()
                            End Select


                            myLog(Now() & " WAR3.0: " & dr.Item("tipo").ToString() & " " & dr.Item("articulo").ToString(), True, True)
                            myLog(Now() & " WAR3.0 Lote: " & dr.Item("Lote").ToString(), True, True)
                            myLog(Now() & " WAR3.1 Unidades: " & drArr(0).Item("Unidades").ToString(), True, True)
                            myLog(Now() & " WAR3.2: " & dr.Item("Unidades").ToString(), True, True)
                            myLog(Now() & " WAR3.3: -----------------------------", True, True)
                        Catch ex As Exception
                            ' A failed update is only logged; that row's units are dropped and the
                            ' loop continues with the next row.
                            myLog(Now() & " WAR3.0: " & dr.Item("tipo").ToString(), True, True)
                            myLog(Now() & " WAR3.0: " & dr.Item("articulo").ToString(), True, True)
                            myLog(Now() & " WAR3.0: " & dr.Item("Lote").ToString(), True, True)
                            myLog(Now() & " WAR3.1: " & drArr(0).Item("Unidades").ToString(), True, True)
                            myLog(Now() & " WAR3.2: " & dr.Item("Unidades").ToString(), True, True)

                        End Try

                    End If


                End While
                dr.Close()
                ' The result is the sum over keys matching the trimmed article and, when given,
                ' Almacen, Talla and Color. With "##" no Almacen condition is added, because
                ' excluded almacen codes were already filtered out in the SQL.
                cadena = "Articulo='" & Trim(Articulo).Replace("'", "''") & "'"
                If Almacen <> "##" Then cadena = cadena & " and Almacen='" & Replace(Almacen, "'", "''") & "'"
                If Talla <> "" Then cadena = cadena & " and Talla='" & Trim(Talla).Replace("'", "''") & "'"
                If Color <> "" Then cadena = cadena & " and Color='" & Trim(Color).Replace("'", "''") & "'"

                ' Reset first so the lot total replaces the snapshot value instead of adding to
                ' it.
                ComprobarStock = 0
                Dim drArr2 As DataRow() = dt.Select(cadena)
                For X = 0 To drArr2.Count - 1
                    ' Each value passes through ToString and is converted back to a number for the
                    ' Single addition.
                    ComprobarStock += drArr2(X).Item("unidades").ToString()
                Next
                myLog(Now() & " WAR4.0 Stock: " & ComprobarStock.ToString(), True, True)
            End If
            dr.Close()
        End If


        ' Closes any reader still open before Finally closes the connection.
        If Not (dr.IsClosed) Then
            dr.Close()

        End If

        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds, without running, a query for every client whose fecha_baj is null or in the future.
    ''' Both email columns are trimmed and lowercased and cif is uppercased. The left join to
    ''' cont_cli gives one row per matching contact row, or one row with a null email2 when there is
    ''' none.
    ''' </summary>
    Public Function obtenerTodosClientesGestion() As SqlDataAdapter


        Dim cmdstr As String
        ' ahora tambien hay que tomar el campo email de la tabla cont_cli
        cmdstr = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew" & (",t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as" & " " & "lineaew" & "," & "t1.pronto") &
                 ",lower(rtrim(ltrim(t1.email))) as email1,lower(rtrim(ltrim(t3.email))) as email2,upper(rtrim(ltrim(t1.cif))) as cif from [" & Gestion &
                 "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion &
                 "].dbo.cont_cli t3 on t1.codigo=t3.cliente WHERE (fecha_baj is  null or fecha_baj > getdate()) "
        myLog("New dataAdapter INFO: " & cmdstr, True, True)
        ' The adapter takes its connection from getConexioLliure(0); SqlDataAdapter.Fill opens a
        ' closed connection itself and closes it again afterwards.
        Return New SqlDataAdapter(cmdstr, getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Finds one active client and returns its codigo, tarifa, fpag, lin_des and pronto values.
    ''' Without idclienteerp the match is by email; with it, by trimmed codigo. Only the first row
    ''' read is used. When nothing matches, every text field is empty and DtoPP is 0, and the empty
    ''' Codigocliente is what allows the CIF fallback.
    ''' </summary>
    Public Function ObtenerClienteGestion(EmailCliente As String, ListadoCifsCliente As String,
                                          Optional idclienteerp As String = Nothing) _
        As DatosClienteGestion
        Dim dr As SqlDataReader
        Dim cmdstr As String
        Dim datosCliente As New DatosClienteGestion

        cmdstr = ""
        If idclienteerp Is Nothing Then
            ' The email is compared case-insensitively against t1.email and any cont_cli email,
            ' trimmed on the database side. Quotes in the input are doubled because the value is
            ' placed in the SQL text.
            cmdstr = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew" _
                     & ",t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto" _
                     & " from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo" _
                     & " left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente" _
                     & " where (upper(rtrim(ltrim(t1.email)))='" & UCase(Replace(EmailCliente, "'", "''")) & "' or upper(rtrim(ltrim(t3.email)))='" & UCase(Replace(EmailCliente, "'", "''")) & "') AND (t1.fecha_baj is  null or t1.fecha_baj > getdate()) "
        Else
            cmdstr = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew" _
                     & ",t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto" _
                     & " from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo " _
                     & " left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente " _
                     & " where rtrim(ltrim(t1.codigo))='" & Replace(idclienteerp, "'", "''") & "'  AND (t1.fecha_baj is  null or t1.fecha_baj > getdate()) "
        End If
        ' getERPdata returns a reader that is closed right after its single Read.
        dr = getERPdata(cmdstr, 0)
        If dr.Read = True Then
            With datosCliente
                .Codigocliente = dr.Item("codigo").ToString.Trim
                .TarifaEw = dr.Item("codigotarifaew").ToString
                .FpagEw = dr.Item("fpag").ToString
                .TarifaConNombreEW = dr.Item("tarifaew").ToString
                .LineaEw = dr.Item("lineaew").ToString
                .DtoPP = dr.Item("pronto").ToString
            End With
        Else
            With datosCliente
                .Codigocliente = ""
                .TarifaEw = ""
                .FpagEw = ""
                .TarifaConNombreEW = ""
                .LineaEw = ""
                .DtoPP = 0
            End With
        End If
        dr.Close()

        ' The CIF fallback runs only when AsociarCif reads exactly "True" and the earlier lookup
        ' found no client. The list goes raw into IN (...), so it must pass EsListaLiteralesSql;
        ' an empty or rejected list keeps the blank result. This query has no fecha_baj condition.
        If RecuperarValoresConfiguracion("AsociarCif", False).ToString = "True" And datosCliente.Codigocliente = "" Then
            If ListadoCifsCliente <> "" AndAlso EsListaLiteralesSql(ListadoCifsCliente) Then
                cmdstr = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew" _
                         & ",t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto" _
                         & " from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo" _
                         & " where upper(rtrim(ltrim(t1.cif))) in (" & UCase(ListadoCifsCliente) & ")"
                dr = getERPdata(cmdstr, 0)
                If dr.Read = True Then
                    With datosCliente
                        .Codigocliente = dr.Item("codigo").ToString.Trim
                        .TarifaEw = dr.Item("codigotarifaew").ToString
                        .FpagEw = dr.Item("fpag").ToString
                        .TarifaConNombreEW = dr.Item("tarifaew").ToString
                        .LineaEw = dr.Item("lineaew").ToString
                        .DtoPP = dr.Item("pronto").ToString
                    End With
                Else
                    With datosCliente
                        .Codigocliente = ""
                        .TarifaEw = ""
                        .FpagEw = ""
                        .TarifaConNombreEW = ""
                        .LineaEw = ""
                        .DtoPP = 0
                    End With
                End If
                dr.Close()
            End If
        End If

        Return datosCliente
    End Function

    ' Comprueba que la lista contiene solo literales de texto SQL entre comillas simples separados por comas
    Private Shared Function EsListaLiteralesSql(lista As String) As Boolean
        ' Each literal may carry an N or n prefix, and whitespace may surround items and commas.
        ' Inside a literal any character but a quote is allowed, and a quote counts only when
        ' doubled. \A and \z make the pattern cover the whole string. "'B12', N'AB''C'" matches,
        ' "'B12',C34" fails on its unquoted second item, and an empty string fails because at
        ' least one literal is required.
        Return Regex.IsMatch(lista, "\A\s*[Nn]?'(?:[^']|'')*'\s*(?:,\s*[Nn]?'(?:[^']|'')*'\s*)*\z")
    End Function

End Class
