Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Doubles any single quotes in id so it stays inside its quoted literal. It then sets menu on
    ''' the matching EWPrestaShopCategorias row in the Comunes database to 1 for True and 0 for
    ''' False. An id that matches no row changes nothing.
    ''' </summary>
    Public Sub UpdateCategoryMenu(id As String, newVal As Boolean)

        If InStr(id, "'") > 0 Then id = id.Replace("'", "''")
        execERP("update [" & Comunes & String.Format("].dbo.EWPrestaShopCategorias set menu = {0} where id='{1}'", IIf(newVal, 1, 0), id), 4)

    End Sub


    ''' <summary>
    ''' Marks the article with lcolor=1 in gestionPedido and makes sure the size and color codes
    ''' exist in Comunes. Unless Es_EW_Electrodomesticos is set, it also links the size and color to
    ''' the article. It then runs up to three optional inserts built from configuration templates.
    ''' Quotes are doubled before any value is trimmed.
    ''' </summary>
    Public Sub crear_Articulo_talla_color(articulo As String, talla As String, color As String, empresapedidos As String)

        If InStr(articulo, "'") > 0 Then articulo = articulo.Replace("'", "''")
        If InStr(talla, "'") > 0 Then talla = talla.Replace("'", "''")
        If InStr(color, "'") > 0 Then color = color.Replace("'", "''")
        If InStr(empresapedidos, "'") > 0 Then empresapedidos = empresapedidos.Replace("'", "''")

        execERP("update [" & gestionPedido & "].dbo.articulo set lcolor=1 where codigo='" & Trim(articulo) & "'", 4)
        ' Each new size or color uses its trimmed code as both codigo and nombre. The "if not
        ' exists" guard lets repeated calls with the same size or color add no duplicate rows.
        execERP("if not exists (select codigo from [" & Comunes & "].dbo.tallas where codigo='" & Trim(talla) & "') insert into [" & Comunes & "].dbo.tallas (codigo,nombre) values ('" & Trim(talla) & "','" & Trim(talla) & "')", 4)
        execERP("if not exists (select codigo from [" & Comunes & "].dbo.colores where codigo='" & Trim(color) & "') insert into [" & Comunes & "].dbo.colores (codigo,nombre) values ('" & Trim(color) & "','" & Trim(color) & "')", 4)
        ' With Es_EW_Electrodomesticos set, only the shared tallas and colores tables are touched,
        ' and no art_tall or art_colo link is created.
        If Not Es_EW_Electrodomesticos Then
            execERP("if not exists (select articulo from [" & Comunes & "].dbo.art_tall where articulo='" & Trim(articulo) & "' and talla='" & Trim(talla) & "') insert into [" & Comunes & "].dbo.art_tall (articulo,talla) values ('" & Trim(articulo) & "','" & Trim(talla) & "')", 4)
            execERP("if not exists (select articulo from [" & Comunes & "].dbo.art_colo where articulo='" & Trim(articulo) & "' and color='" & Trim(color) & "') insert into [" & Comunes & "].dbo.art_colo (articulo,color) values ('" & Trim(articulo) & "','" & Trim(color) & "')", 4)

        End If

        Dim SQL As String
        If RecuperarValoresConfiguracion("EW_Campoadicional_multicam", False).ToString.Trim <> "" Then
            Try
                ' The configuration value is a String.Format template whose {0} becomes the
                ' trimmed article code. The result must be a full value list for the five columns.
                ' For example, template "'ARTICULO','{0}','C1','V','1'" with article A1 yields
                ' VALUES ('ARTICULO','A1','C1','V','1').
                Dim Valor As String = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multicam", False).ToString.Trim, Trim(articulo))
                SQL = "insert into [" & gestionPedido & "].dbo.multicam  "
                SQL += "([FICHERO],[CODIGO],[CAMPO],[VALOR],[VISTA])"
                SQL += "VALUES (" & Valor & ")"
                execERP(SQL, 4)
            Catch ex As Exception
                ' Failures are logged and swallowed, so the multica2 and multica3 steps and the
                ' caller still run.
                myLog("Error en añadir campo adicional EW_Campoadicional_multicam: " & ex.ToString, True, True)
            End Try
        End If

        If RecuperarValoresConfiguracion("EW_Campoadicional_multica2", False).ToString.Trim <> "" Then
            Try

                ' Follows the multicam pattern, but {0} is filled with empresapedidos, which is
                ' not trimmed. The seven-column insert runs through execEWSQL rather than execERP.
                Dim Valor As String = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multica2", False).ToString.Trim, empresapedidos)
                SQL = "insert into [" & gestionPedido & "].dbo.multica2  "
                SQL += "([EMPRESA],[NUMERO],[FICHERO],[CAMPO],[VALOR],[VISTA],[LETRA])"
                SQL += "VALUES (" & Valor & ")"
                execEWSQL(SQL)
            Catch ex As Exception
                myLog("Error en añadir campo adicional EW_Campoadicional_multica2: " & ex.ToString, True, True)
            End Try
        End If

        If RecuperarValoresConfiguracion("EW_Campoadicional_multica3", False).ToString.Trim <> "" Then
            Try
                ' Same as multica2 except the last column is PROVEEDOR instead of LETRA.
                Dim Valor As String = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multica3", False).ToString.Trim, empresapedidos)
                SQL = "insert into [" & gestionPedido & "].dbo.multica3  "
                SQL += "([EMPRESA],[NUMERO],[FICHERO],[CAMPO],[VALOR],[VISTA],[PROVEEDOR])"
                SQL += "VALUES (" & Valor & ")"
                execEWSQL(SQL)
            Catch ex As Exception
                myLog("Error en añadir campo adicional EW_Campoadicional_multica3: " & ex.ToString, True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the values stored for one campo in Gestion's multicam. GROUP BY collapses repeats
    ''' and the list is sorted by valor.
    ''' </summary>
    Public Function getERP_multicamListaValores(campo As String) As SqlClient.SqlDataReader
        Dim sql As String
        If InStr(campo, "'") > 0 Then campo = campo.Replace("'", "''")
        sql = "select valor from [" & Gestion & "].[dbo].multicam where campo='" & Trim(campo) & "' group by valor order by valor"

        Return getERPdata(sql, 0)
    End Function

    ''' <summary>
    ''' Lists every mcampos field flagged articulo=1, together with this article's value for it from
    ''' multicam rows with fichero ARTICULO. The value is null where none is stored. The correlated
    ''' subquery must find at most one row per field, or SQL Server raises an error. familia is
    ''' always an empty literal, and the full SQL text is logged before it runs.
    ''' </summary>
    Public Function getERP_multicam(codigo As String) As SqlClient.SqlDataReader
        Dim sql As String
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        sql = "SELECT t2.codigo as campo ,t2.nombre as nombre, "
        sql += " (select valor from [" & Gestion & "].[dbo].multicam t1 where t1.campo=t2.codigo and t1.codigo = '" & codigo & "' and t1.fichero='ARTICULO' ) as valor, "
        sql += " t2.tipo,t2.longitud,   '' as familia  FROM [" & Gestion & "].dbo.mcampos t2 where articulo=1 "
        myLog("SQL: " & sql, True, True)
        Return getERPdata(sql, 0)

    End Function

    ''' <summary>
    ''' Upserts one article field value. The lookup and both branches use the same key (codigo,
    ''' campo, vista '1', fichero 'ARTICULO'), so after the first insert later calls update that
    ''' row. An empty lookup result leads to an insert; otherwise the matching rows are updated.
    ''' </summary>
    Public Sub updateERP_multicam(ByVal valor As String, ByVal codigo As String, ByVal campo As String)

        If InStr(valor, "'") > 0 Then valor = valor.Replace("'", "''")
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        If InStr(campo, "'") > 0 Then campo = campo.Replace("'", "''")
        If getERPSingleValue("Select codigo from [" & Gestion & "].dbo.multicam   WHERE codigo='" & codigo & "' and campo='" & campo & "' and vista='1' and fichero='ARTICULO'   ") = "" Then
            execERP("INSERT INTO [" & Gestion & "].dbo.multicam (valor,codigo,campo,vista,fichero) VALUES ('" & valor & "','" & codigo & "','" & campo & "','1','ARTICULO')  ", 4)
        Else
            execERP("UPDATE [" & Gestion & "].dbo.multicam  SET valor = '" & valor & "'  WHERE codigo='" & codigo & "' and campo='" & campo & "' and vista='1' and fichero='ARTICULO'  ", 4)
        End If
    End Sub
    Public Function getERP_GetTarifasTallayColor(codigo As String) As SqlClient.SqlDataReader
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        ' Yields one row per matching article. iva defaults to 21 when the article has no tipo_iva
        ' match. pvp and pvpr come from the TarifaTienda and TarifaPVPR tariffs and are 0 when no
        ' price row exists. Without TieneActuaColo, actua_colo is a constant 0, so readers can
        ' always read that column.
        Return getERPdata("select coalesce(t2.iva,21) as iva,coalesce(t3.pvp,0) as pvp,coalesce(t4.pvp,0) as pvpr,t1.lcolor," & IIf(TieneActuaColo, "t1.actua_colo", "0 as actua_colo") & " from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tipo_iva t2 on t1.tipo_iva=t2.codigo left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.pvp t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.codigo='" & codigo.Trim & "'", 0)
    End Function

    ''' <summary>
    ''' Takes the highest pvpcol price per tariff across the article's size and color rows. For
    ''' example, TarifaTienda prices 10 and 12 with no TarifaPVPR rows give pvp 12 and pvpr 0. GROUP
    ''' BY returns no row at all when the article code does not exist.
    ''' </summary>
    Public Function getERP_GetPrecioMaxTallayColor(codigo As String) As SqlClient.SqlDataReader
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        Return getERPdata("select coalesce(max(t3.pvp),0) as pvp,coalesce(max(t4.pvp),0) as pvpr from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.codigo='" & codigo.Trim & "' group by t1.codigo", 0)
    End Function

    ''' <summary>
    ''' Reads the code and iva_inc flag of the tariff configured as TarifaPVPR.
    ''' </summary>
    Public Function getERP_tarifaPVPRWeb() As SqlClient.SqlDataReader
        Dim sql As String
        sql = "select codigo,iva_inc from [" & Gestion & "].[dbo].[tarifas] where codigo='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'"
        Return getERPdata(sql, 0)
    End Function

    Public Function getERP_getTarifaWeb(codigo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlClient.SqlDataReader
        Dim sql As String
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        If InStr(tarifa, "'") > 0 Then tarifa = tarifa.Replace("'", "''")

        ' Size and color pricing returns the maximum pvpcol price, or 0 if there is none, but only
        ' when the article exists. The plain branch returns the pvp row itself and can return no
        ' rows.
        If ArticuloPrecioTallaColor Then
            sql = "select coalesce(max(t3.pvp),0) as pvp from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & Trim(tarifa) & "' where t1.codigo='" & Trim(codigo) & "' group by t1.codigo"
        Else
            sql = "select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & Trim(codigo) & "' and t1.tarifa='" & Trim(tarifa) & "'"
        End If
        Return getERPdata(sql, 0)
    End Function

    Public Function getERP_destacados() As SqlClient.SqlDataReader
        Dim sql, filtrosBase As String
        ' First part: articles whose multicam field '@#@' holds a true-like marker. Matching trims
        ' the value and upper-cases it, so "t", " True " and ".t." all match.
        sql = "select rtrim(codigo) as codigo,upper(valor) as destacado from [" & Gestion & "].dbo.multicam where campo='@#@' and upper(rtrim(ltrim(valor))) in ('TRUE','.T.','1','T') "
        ' Filter text from myEU.EncontrarFiltrados for CategoriaDestacados and Tienda_activa. Any
        ' article it matches is added through UNION, which also drops duplicate codigo and marker
        ' pairs.
        filtrosBase = myEU.EncontrarFiltrados(CategoriaDestacados, Tienda_activa)
        If filtrosBase <> "" Then
            sql += " union "
            ' A leading "or" or "and" is stripped so the fragment can follow WHERE directly. Both
            ' checks run in turn, so "or and x" is reduced to " x". " and t1.marca='M'" becomes "
            ' t1.marca='M'".
            If Left(Trim(filtrosBase), 2) = "or" Then filtrosBase = Right(Trim(filtrosBase), Len(Trim(filtrosBase)) - 2)
            If Left(Trim(filtrosBase), 3) = "and" Then filtrosBase = Right(Trim(filtrosBase), Len(Trim(filtrosBase)) - 3)
            ' The literal marker is 'True' only when the SAGE50 setting reads exactly "True", and
            ' '.T.' otherwise. Both spellings are among those the first part accepts.
            If RecuperarValoresConfiguracion("SAGE50", False).ToString = "True" Then
                sql += " select rtrim(codigo) as codigo,'True' as destacado from [" & Gestion & "].dbo.articulo t1 where " & filtrosBase
            Else
                sql += " select rtrim(codigo) as codigo,'.T.' as destacado from [" & Gestion & "].dbo.articulo t1 where " & filtrosBase
            End If
        End If

        Return getERPdata(sql, 0)
    End Function

    Public Function getErp_Ofertas(codigo As String) As SqlClient.SqlDataReader
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        ' Returns every offer for the article, with the tariff name taken through a left join, so
        ' the name is null for an unknown tariff. Unlike the other lookups here, the code is not
        ' trimmed.
        Return getERPdata("select t1.articulo,t1.tarifa,t2.nombre,t1.FECHA_IN,t1.FECHA_FIN,desde,hasta,pvp,descuento from [" & Gestion & "].dbo.ofertas t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo where t1.articulo='" & codigo & "'", 0)
    End Function

    Public Function getErp_Descuentos(codigo As String) As SqlClient.SqlDataAdapter
        Dim sql As String
        If InStr(codigo, "'") > 0 Then codigo = codigo.Replace("'", "''")
        ' Combines four discount sources, tagged by tipo: oferta from descuen, dtocliente from
        ' lin_desc, and dtofamilia and dtomarca from the article's family and brand. The last two
        ' appear only when the article's descuen is above 0. Literal blanks and zeros pad every
        ' part to the same sixteen columns, as UNION requires, and UNION also removes identical
        ' rows.
        sql = "select 'oferta' as tipo, cliente, articulo, familia,dto1,dto2,fecha_in,fecha_fin,pvp,subfamilia, marca,talla, color, uni_min, uni_max, dto3    from [" & Gestion & "].dbo.descuen  where  articulo='" & Trim(codigo) & "' " & vbNewLine
        sql += " UNION " & vbNewLine
        sql += " select 'dtocliente' as tipo, '' as cliente, articulo, familia,dto1,dto2,fecha_in,fecha_fin,pvp,subfamilia, marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3   from [" & Gestion & "].dbo.lin_desc   where  articulo='" & Trim(codigo) & "' " & vbNewLine
        sql += " UNION " & vbNewLine
        sql += " select 'dtofamilia' as tipo, '' as cliente, '' as articulo, nombre as familia,descuen as dto1, 0 dto2, '' as fecha_in,'' as fecha_fin,0 as pvp, ''as subfamilia, '' as marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3   FROM  [" & Gestion & "].dbo.familias  WHERE  codigo in (select familia from [" & Gestion & "].dbo.articulo where descuen>0 and codigo='" & Trim(codigo) & "' )  " & vbNewLine
        sql += " UNION " & vbNewLine
        sql += " Select 'dtomarca' as tipo, '' as cliente, '' as articulo, '' as familia,descuen as dto1, 0 dto2, '' as fecha_in,'' as fecha_fin,0 as pvp, '' as subfamilia, nombre as marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3   from [" & Gestion & "].dbo.marcas  WHERE codigo in (select marca from [" & Gestion & "].dbo.articulo where  descuen>0 and codigo='" & Trim(codigo) & "' )  " & vbNewLine
        Return getERPdataAdapter(sql, Nothing)
    End Function

End Class
