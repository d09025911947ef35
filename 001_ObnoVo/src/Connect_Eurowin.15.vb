' Builds SQL text by concatenation and runs it through the inherited helpers execERP, execEWSQL,
' getERPSingleValue, getERPdata and getERPdataAdapter, which read and write size and color data,
' additional field values, tariff prices, featured articles, offers and discounts. Database names
' come from the inherited Gestion, gestionPedido and Comunes fields, placed in brackets. Most
' values from callers are trimmed, and their single quotes are doubled by DuplicarComillas before
' they go inside quoted literals. Tariff codes and optional insert lists are read from
' configuration with RecuperarValoresConfiguracion. Query methods return a reader or adapter to
' the caller.
Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin

    Inherits Connect_ERP_BBDD

#Region "Tallas y colores"
    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a SQL string literal, for example d'or
    ''' becomes d''or. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function DuplicarComillas(texto As String) As String
        If texto Is Nothing Then Return texto
        Return texto.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Sets the article's lcolor flag to 1 and adds the size and color codes to tallas and colores,
    ''' using each code as its own nombre. It then links both codes to the article, and finally runs
    ''' up to three optional inserts whose VALUES lists come from configuration. Because each insert
    ''' is wrapped in "if not exists", repeating a call with the same codes adds no duplicate rows.
    ''' </summary>
    Public Sub crear_Articulo_talla_color(articulo As String, talla As String, color As String, ByVal empresapedidos As String)
        Dim sArticulo As String = DuplicarComillas(Trim(articulo))
        Dim sTalla As String = DuplicarComillas(Trim(talla))
        Dim sColor As String = DuplicarComillas(Trim(color))
        execERP("update [" & gestionPedido & "].dbo.articulo set lcolor=1 where codigo='" & sArticulo & "'", 4)
        execERP("if not exists (select codigo from [" & Comunes & "].dbo.tallas where codigo='" & sTalla & "') insert into [" & Comunes & "].dbo.tallas (codigo,nombre) values ('" & sTalla & "','" & sTalla & "')", 4)
        execERP("if not exists (select codigo from [" & Comunes & "].dbo.colores where codigo='" & sColor & "') insert into [" & Comunes & "].dbo.colores (codigo,nombre) values ('" & sColor & "','" & sColor & "')", 4)
        ' When Es_EW_Electrodomesticos is true, only the shared size and color lists are filled
        ' and no art_tall or art_colo link is written.
        If Not Es_EW_Electrodomesticos Then
            execERP("if not exists (select articulo from [" & Comunes & "].dbo.art_tall where articulo='" & sArticulo & "' and talla='" & sTalla & "') insert into [" & Comunes & "].dbo.art_tall (articulo,talla) values ('" & sArticulo & "','" & sTalla & "')", 4)
            execERP("if not exists (select articulo from [" & Comunes & "].dbo.art_colo where articulo='" & sArticulo & "' and color='" & sColor & "') insert into [" & Comunes & "].dbo.art_colo (articulo,color) values ('" & sArticulo & "','" & sColor & "')", 4)
        End If
        Dim strSql As String
        'Caracteristicas de la puntilla y galoneria derivadas de una talla o un color (multicam)
        If RecuperarValoresConfiguracion("EW_Campoadicional_multicam", False).ToString().Trim() <> "" Then
            Try
                ' The configured text is the whole VALUES list. Here {0} in it is replaced by
                ' the article code.
                Dim sCampos = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multicam", False).ToString().Trim(), sArticulo)
                strSql = "insert into [" & gestionPedido & "].dbo.multicam  "
                strSql = strSql + "([FICHERO],[CODIGO],[CAMPO],[VALOR],[VISTA])"
                strSql = strSql + "VALUES (" + sCampos + ")"
                execERP(strSql, 4)
            Catch ex As Exception
                myLog("Error en añadir campo adicional EW_Campoadicional_multicam: " & ex.ToString, True, True)
            End Try
        End If
        'el de la galonería
        If RecuperarValoresConfiguracion("EW_Campoadicional_multica2", False).ToString().Trim() <> "" Then
            Try
                ' Here {0} is replaced by empresapedidos, not the article code, and the statement
                ' goes through execEWSQL instead of execERP. For example, a configured '{0}',...
                ' with empresapedidos 01 becomes '01',... . A stray brace in the setting makes
                ' String.Format throw, and the Catch below logs it.
                Dim sCampos = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multica2", False).ToString().Trim(), empresapedidos)
                strSql = "insert into [" & gestionPedido & "].dbo.multica2  "
                strSql = strSql + "([EMPRESA],[NUMERO],[FICHERO],[CAMPO],[VALOR],[VISTA],[LETRA])"
                strSql = strSql + "VALUES (" + sCampos + ")"
                execEWSQL(strSql)
            Catch ex As Exception
                myLog("Error en añadir campo adicional EW_Campoadicional_multica2: " & ex.ToString, True, True)
            End Try
        End If
        'el del proveedor
        If RecuperarValoresConfiguracion("EW_Campoadicional_multica3", False).ToString().Trim() <> "" Then
            Try
                ' Works like the previous block but targets multica3. The configured list must
                ' supply seven values in the order of the column list, ending with PROVEEDOR.
                Dim sCampos = String.Format(RecuperarValoresConfiguracion("EW_Campoadicional_multica3", False).ToString().Trim(), empresapedidos)
                strSql = "insert into [" & gestionPedido & "].dbo.multica3  "
                strSql = strSql + "([EMPRESA],[NUMERO],[FICHERO],[CAMPO],[VALOR],[VISTA],[PROVEEDOR])"
                strSql = strSql + "VALUES (" + sCampos + ")"
                execEWSQL(strSql)
            Catch ex As Exception
                myLog("Error en añadir campo adicional EW_Campoadicional_multica3: " & ex.ToString, True, True)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lists the distinct values stored for one campo across all codes, sorted. The GROUP BY
    ''' collapses repeated values into one row.
    ''' </summary>
    Public Function getERP_multicamListaValores(campo As String) As SqlDataReader
        Dim strSql As String = "select valor from [" & Gestion & "].[dbo].multicam where campo='" & DuplicarComillas(Trim(campo)) & "' group by valor order by valor"
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Returns one row for each mcampos definition with articulo=1. A correlated subquery fills
    ''' valor with this article's ARTICULO value, or NULL when none is stored. If several ARTICULO
    ''' rows share the same campo and codigo, SQL Server rejects the subquery. familia is always an
    ''' empty string, and the full SQL is logged before it runs.
    ''' </summary>
    Public Function getERP_multicam(codigo As String) As SqlDataReader
        Dim strSql As String = "SELECT t2.codigo as campo ,t2.nombre as nombre, "
        strSql = strSql & " (select valor from [" & Gestion & "].[dbo].multicam t1 where t1.campo=t2.codigo and t1.codigo = '" & DuplicarComillas(codigo) & "' and t1.fichero='ARTICULO' ) as valor, "
        strSql = strSql & " t2.tipo,t2.longitud, '' as familia FROM [" & Gestion & "].dbo.mcampos t2 where articulo=1"
        myLog("SQL: " & strSql, True, True)
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Uses getERPSingleValue to look for a row with vista '1' and fichero 'ARTICULO'. An empty
    ''' result means none exists, so it inserts; otherwise it updates valor in place. If valor is
    ''' Nothing, InStr returns 0 and concatenation writes an empty string.
    ''' </summary>
    Public Sub updateERP_multicam(valor As String, codigo As String, campo As String)
        If InStr(valor, "'") > 0 Then
            valor = valor.Replace("'", "''")
        End If
        codigo = DuplicarComillas(codigo)
        campo = DuplicarComillas(campo)

        If getERPSingleValue("Select codigo from [" & Gestion & "].dbo.multicam  " & _
                                     " WHERE codigo='" & codigo & "' and campo='" & campo & "' and vista='1' and fichero='ARTICULO'  " & _
                                 " ") = "" Then
            execERP("INSERT INTO [" & Gestion & "].dbo.multicam (valor,codigo,campo,vista,fichero) VALUES ('" & valor & "','" & codigo & "','" & campo & "','1','ARTICULO')  ", 4)
        Else

            execERP("UPDATE [" & Gestion & "].dbo.multicam  SET valor = '" & valor & "'  " & _
                        "WHERE codigo='" & codigo & "' and campo='" & campo & "' and vista='1' and fichero='ARTICULO'  ", 4)
        End If
    End Sub
#End Region

#Region "Precios"
    ''' <summary>
    ''' Returns the VAT rate, the store tariff price, the recommended tariff price, lcolor and
    ''' actua_colo for one article. coalesce sets iva to 21 when no tipo_iva row matches, and each
    ''' price to 0 when the tariff has no pvp row. When TieneActuaColo is false, a constant 0 column
    ''' keeps the same result shape.
    ''' </summary>
    Public Function getERP_GetTarifasTallayColor(codigo As String) As SqlDataReader
        Dim strSql As String
        strSql = "select coalesce(t2.iva,21) as iva,coalesce(t3.pvp,0) as pvp,coalesce(t4.pvp,0) as pvpr,t1.lcolor," & IIf(TieneActuaColo, "t1.actua_colo", "0 as actua_colo") &
            " from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tipo_iva t2 on t1.tipo_iva=t2.codigo" &
            " left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString() & "'" &
            " left join [" & Gestion & "].dbo.pvp t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString() & "'" &
            " where t1.codigo='" & DuplicarComillas(codigo.Trim()) & "'"
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Reads the same two tariffs from pvpcol and keeps the highest price for each. For example,
    ''' store-tariff rows of 10 and 12 give pvp 12. Joining both tariffs multiplies rows, but max is
    ''' unaffected. Grouping by the article returns one row, or none if the article does not exist.
    ''' </summary>
    Public Function getERP_GetPrecioMaxTallayColor(codigo As String) As SqlDataReader
        Dim strSql As String
        strSql = "select coalesce(max(t3.pvp),0) as pvp,coalesce(max(t4.pvp),0) as pvpr" &
            " from [" & Gestion & "].dbo.articulo t1" &
            " left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString() & "'" &
            " left join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString() & "'" &
            " where t1.codigo='" & DuplicarComillas(codigo.Trim()) & "' group by t1.codigo"
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Returns the code and iva_inc flag of the tariff configured as TarifaPVPR, or no row if that
    ''' tariff is missing.
    ''' </summary>
    Public Function getERP_tarifaPVPRWeb() As SqlDataReader
        Dim strSql As String = "select codigo,iva_inc from [" & Gestion & "].[dbo].[tarifas] where codigo='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString() & "'"
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' When ArticuloPrecioTallaColor is true, returns the highest pvpcol price, which is 0 when
    ''' there is no price and no row when the article is missing. When false, returns the plain pvp
    ''' row, which is absent when no price exists.
    ''' </summary>
    Public Function getERP_getTarifaWeb(codigo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlDataReader
        Dim strSql As String
        If ArticuloPrecioTallaColor Then
            strSql = "select coalesce(max(t3.pvp),0) as pvp" &
                " from [" & Gestion & "].dbo.articulo t1" &
                " left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & DuplicarComillas(Trim(tarifa)) & "'" &
                " where t1.codigo='" & DuplicarComillas(Trim(codigo)) & "' group by t1.codigo"
        Else
            strSql = "select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & DuplicarComillas(Trim(codigo)) & "' and t1.tarifa='" & DuplicarComillas(Trim(tarifa)) & "'"
        End If
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Collects multicam rows with campo '@#@' whose trimmed, uppercased value is TRUE, .T., 1 or
    ''' T. It adds articles matched by the filter that EncontrarFiltrados returns for
    ''' CategoriaDestacados and Tienda_activa. UNION removes a duplicate only when codigo and
    ''' destacado both match, so an article found both ways with different markers appears twice.
    ''' </summary>
    Public Function getERP_destacados() As SqlDataReader

        Dim strSql As String = "select rtrim(codigo) as codigo,upper(valor) as destacado from [" & Gestion & "].dbo.multicam where campo='@#@' and upper(rtrim(ltrim(valor))) in ('TRUE','.T.','1','T') "

        Dim Filtro As String = myEU.EncontrarFiltrados(CategoriaDestacados, Tienda_activa)
        'añadir los filtrados
        If Filtro <> "" Then
            strsql += " union "
            ' Strips a leading "or" or "and" so the fragment can follow "where" directly. For
            ' example, " or t1.familia='X'" becomes " t1.familia='X'".
            If Left(Trim(Filtro), 2) = "or" Then
                Filtro = Right(Trim(Filtro), Len(Trim(Filtro)) - 2)
            End If
            If Left(Trim(Filtro), 3) = "and" Then
                Filtro = Right(Trim(Filtro), Len(Trim(Filtro)) - 3)
            End If
            ' Filtered rows are marked 'True' only when the setting is exactly "True", and '.T.'
            ' otherwise.
            If RecuperarValoresConfiguracion("SAGE50", False).ToString() = "True" Then
                strsql = strsql + " select rtrim(codigo) as codigo,'True' as destacado from [" & Gestion & "].dbo.articulo t1 where " + Filtro
            Else
                strsql = strsql + " select rtrim(codigo) as codigo,'.T.' as destacado from [" & Gestion & "].dbo.articulo t1 where " + Filtro
            End If
        End If

        Return getERPdata(strSql, 0)

    End Function

    ''' <summary>
    ''' Lists every offer row for the article with its tariff name. nombre is NULL when the tariff
    ''' code has no tarifas row.
    ''' </summary>
    Public Function getErp_Ofertas(ByVal codigo As String) As SqlDataReader
        Dim strSql As String = "select t1.articulo,t1.tarifa,t2.nombre,t1.FECHA_IN,t1.FECHA_FIN,desde,hasta,pvp,descuento from [" & Gestion & "].dbo.ofertas t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo where t1.articulo='" & DuplicarComillas(codigo) & "'"
        Return getERPdata(strSql, 0)
    End Function
    ''' <summary>
    ''' Returns an adapter over the union of four sources, each tagged in tipo. Each branch pads its
    ''' missing columns with constants so all four keep the same column count and order. A new
    ''' column must therefore be added to every branch. UNION also drops fully identical rows.
    ''' </summary>
    Public Function getErp_Descuentos(ByVal codigo As String) As SqlDataAdapter

        Dim strSql As String
        codigo = DuplicarComillas(codigo)
        'En el orden de prioridad
        strSql = "select 'oferta' as tipo, cliente, articulo, familia,dto1,dto2,fecha_in,fecha_fin,pvp,subfamilia, marca,talla, color, uni_min, uni_max, dto3 " & _
                    "   from [" & Gestion & "].dbo.descuen " & _
                    " where  articulo='" & Trim(codigo) & "' " & vbCrLf
        strSql += " UNION " & vbCrLf
        strSql += " select 'dtocliente' as tipo, '' as cliente, articulo, familia,dto1,dto2,fecha_in,fecha_fin,pvp,subfamilia, marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3 " & _
                    "  from [" & Gestion & "].dbo.lin_desc  " & _
                    " where  articulo='" & Trim(codigo) & "' " & vbCrLf
        strSql += " UNION " & vbCrLf
        ' Family and brand rows appear only when the article's own descuen is above zero. dto1
        ' then carries the family or brand descuen, and familia or marca carries its nombre rather
        ' than its code.
        strSql += " select 'dtofamilia' as tipo, '' as cliente, '' as articulo, nombre as familia,descuen as dto1, 0 dto2, '' as fecha_in,'' as fecha_fin,0 as pvp, ''as subfamilia, '' as marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3  " & _
                    " FROM  [" & Gestion & "].dbo.familias " & _
                    " WHERE  codigo in (select familia from [" & Gestion & "].dbo.articulo where descuen>0 and codigo='" & Trim(codigo) & "' )  " & vbCrLf
        strSql += " UNION " & vbCrLf
        strSql += " Select 'dtomarca' as tipo, '' as cliente, '' as articulo, '' as familia,descuen as dto1, 0 dto2, '' as fecha_in,'' as fecha_fin,0 as pvp, '' as subfamilia, nombre as marca,'' as talla, '' as color,  0 as uni_min,  0 as uni_max, 0 as dto3  " & _
                    " from [" & Gestion & "].dbo.marcas " & _
                    " WHERE codigo in (select marca from [" & Gestion & "].dbo.articulo where  descuen>0 and codigo='" & Trim(codigo) & "' )  " & vbCrLf
        Return getERPdataAdapter(strSql, Nothing)
    End Function
#End Region
End Class
