Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Forwards the same server, database, credentials and flag to the base constructor, then
    ''' builds myEU from those same values so both share one connection target.
    ''' </summary>
    Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)
        MyBase.New(server, tabla, user, pwd, i)
        myEU = New connect_Obnovo_Database(server, tabla, user, pwd, i)
    End Sub

    Public Sub reset_Article_categories()
        ' There is no WHERE clause, so every row of articulo loses its category id, name and depth
        ' in a single statement.
        execERP("update [" & Gestion & "].dbo.articulo set id_category=0,name_category='',level_depth=0", 4)
    End Sub


    ''' <summary>
    ''' The flags do not filter rows: every branch returns codigo and nombre from almacen. Only
    ''' soloActivos True with soloStock False sorts by codigo; the other three combinations run the
    ''' same query without ORDER BY.
    ''' </summary>
    Public Function getERP_almacenes(Optional soloActivos As Boolean = True, Optional soloStock As Boolean = False) As SqlDataReader
        If soloActivos = True And soloStock = False Then
            Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.almacen order by codigo", 0)
        Else
            If soloActivos = True And soloStock = True Then
                Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.almacen", 0)
            Else
                If soloActivos = False And soloStock = False Then
                    Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.almacen", 0)
                Else
                    If soloActivos = False And soloStock = True Then
                        Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.almacen", 0)
                    Else
                        Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.almacen order by codigo", 0)
                    End If
                End If
            End If
        End If
    End Function

    Sub reset_Article_Marcas()
        ' Clears manufacturer id and name on every article row at once, with no filter.
        execERP("update [" & Gestion & "].dbo.articulo set id_manufacturer=0,name_manufactur=''", 4)
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string, then each quote becomes
    ''' '+char(39)+' so the value can sit inside a T-SQL literal; O'Neil ends up as
    ''' 'O'+char(39)+'Neil', which SQL Server concatenates back to O'Neil.
    ''' </summary>
    Private Shared Function textoSql(valor As Object) As String
        Return Replace(Convert.ToString(valor), "'", "'+char(39)+'")
    End Function

    Sub update_Article_Marcas(item As Object)
        ' item must be indexable by the keys id_manufacturer, name and codigoew; every article
        ' whose marca equals the trimmed codigoew gets that manufacturer id and name.
        execERP("update [" & Gestion & "].dbo.articulo set id_manufacturer='" & textoSql(item("id_manufacturer")) & "',name_manufactur='" & Replace(item("name"), "'", "'+char(39)+'") & "' where marca='" & textoSql(Trim(item("codigoew").ToString)) & "' ", 4)
    End Sub


    Sub update_ArticlePVPEurowin(codigo As Object, precio As Object)
        ' Upsert on the article and the TarifaTienda setting: it inserts a pvp row if none exists,
        ' otherwise updates it. pvp and pvpiva both receive the same price. Str writes a period as
        ' decimal separator and a leading space for non-negative values, e.g. 12.5 becomes "
        ' 12.5". codigo must be a String at run time for the late-bound Replace.
        Dim sentenciaerp As String = "if not exists (select articulo from [" & Gestion & "].dbo.pvp where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' ) " &
                "insert into [" & Gestion & "].dbo.pvp ([articulo],[tarifa],[pvp],[pvpiva]) values " &
                 "('" & codigo.Replace("'", "'+char(39)+'") & "','" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'," & Str(precio) & "," & Str(precio) & " ) " &
                " else update [" & Gestion & "].dbo.pvp set pvp=" & Str(precio) & ",pvpiva=" & Str(precio) & "  where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' "

        execERP(sentenciaerp, 4)

    End Sub

    Sub update_ArticleBarrasEurowin(codigo As Object, Ean13 As Object)
        ' The row is inserted only when this article and barcode pair is absent, with unidades
        ' fixed at 1; an existing pair is left as it is.
        Dim sentenciaerp As String = "if not exists (select articulo from [" & Gestion & "].dbo.barras where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and barras='" & textoSql(Ean13) & "' ) " &
                "insert into [" & Gestion & "].dbo.barras ([articulo],[barras],[unidades]) values " &
                 "('" & codigo.Replace("'", "'+char(39)+'") & "','" & Ean13.Replace("'", "'+char(39)+'") & "',1 ) "
        execERP(sentenciaerp, 4)

    End Sub

    Sub update_ArticleEurowin(codigo As Object, nombrearticulo As Object, tipo_iva As Object, familia As Object, marca As Object, peso As Object, observacion As Object, wholesale_price As Object, id_product As Object)
        Dim sentenciaerp As String
        ' A non-empty result from the code lookup means the article exists, so it is updated;
        ' otherwise it is inserted.
        If getERPSingleValue("select t1.codigo from [" & Gestion & "].dbo.articulo t1 where t1.codigo='" & codigo.Replace("'", "'+char(39)+'") & "'") <> "" Then
            ' The update rewrites name, VAT type, brand, weight, notes, last cost and orden, and
            ' blanks carac; familia is left unchanged.
            sentenciaerp = "update [" & Gestion & "].dbo.articulo set codigo='" & codigo.Replace("'", "'+char(39)+'") & "',nombre='" & nombrearticulo.Replace("'", "'+char(39)+'") & "',tipo_iva='" & textoSql(tipo_iva) & "',marca='" & marca.Replace("'", "'+char(39)+'") & "',carac='',peso='" & Str(peso) & "',observacio='" & observacion.Replace("'", "'+char(39)+'") & "',cost_ult1=" & Str(wholesale_price) & ",orden=" & CLng(id_product) & " where codigo='" & codigo.Replace("'", "'+char(39)+'") & "'"
        Else
            ' The insert also sets familia and leaves subfamilia, carac and imagen empty; orden
            ' takes CLng(id_product).
            sentenciaerp = "insert into [" & Gestion & "].dbo.articulo ([codigo],[Nombre],[tipo_iva],[Familia],[SubFamilia],[Marca],[Carac],[imagen],[Peso],[observacio],[cost_ult1],orden) values ('" & codigo.Replace("'", "'+char(39)+'") & "','" & nombrearticulo.Replace("'", "'+char(39)+'") & "','" & textoSql(tipo_iva) & "','" & textoSql(familia) & "','','" & marca.Replace("'", "'+char(39)+'") & "','',''," &
                           Str(peso) & ",'" & observacion.Replace("'", "'+char(39)+'") & "'," & Str(wholesale_price) & "," & CLng(id_product) & ")"
        End If


        execERP(sentenciaerp, 4)
    End Sub

    Sub update_LineaTarifaInexistente()
        ' The join on 1=1 pairs every article with every tariff, and the left join on pvp keeps
        ' only pairs with no price row. TOP 5000 caps each batch.
        Dim sentencia As String = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
        Dim dt As SqlDataReader = getERPdata(sentencia, 0)
        ' Each pass closes the current reader, inserts up to 5000 zero-priced missing pairs, and
        ' then queries again. The loop stops once the query returns no rows. For example, 12000
        ' missing pairs take three inserts.
        Do While dt.Read
            dt.Close()
            sentencia = "insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select top 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
            execERP(sentencia, 4)
            dt = getERPdata("select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''", 0)
        Loop
        ' Closes the reader from the last query, which returned no rows.
        dt.Close()

    End Sub

    ''' <summary>
    ''' c is concatenated raw into NOT IN, so it must already be a list of quoted codes such as
    ''' 'T1','T2'.
    ''' </summary>
    Function getERP_getTarifasDatalist(a As Object, b As Object, c As Object) As SqlDataAdapter
        Dim sentencia As String
        ' With a True and b False, every tariff not listed in c is returned with predet 0. It is
        ' unioned with the store tariff marked predet 1, which therefore appears twice if c does
        ' not exclude it. Any other a and b combination returns only the store tariff.
        If a = True And b = False Then
            sentencia = "select 0 as predet,t1.codigo,t1.nombre,t1.iva_inc from [" & Gestion & "].dbo.tarifas t1 " & IIf(Trim(c) <> "", "where t1.codigo not in (" & Trim(c) & ")", "") & " union select 1 as predet,t2.codigo,t2.nombre,t2.iva_inc from [" & Gestion & "].dbo.tarifas t2 where t2.codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        Else
            sentencia = "select 1 as predet,t2.codigo,t2.nombre,t2.iva_inc from [" & Gestion & "].dbo.tarifas t2 where t2.codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        End If
        ' The adapter only holds the query and the connection from getConexioLliure(0); rows are
        ' read when the caller fills it.
        Return New SqlDataAdapter(sentencia, getConexioLliure(0))
    End Function

    Function getERP_getarticulosDatalist() As SqlDataAdapter
        ' Returns every article with a seleccionado column starting at 0. Family, subfamily and
        ' brand names come from left joins, so an article with an unmatched code gets an empty
        ' string rather than being dropped.
        Return New SqlDataAdapter("select 0 as seleccionado,t1.codigo as articulo,t1.nombre,COALESCE(t2.nombre,'') as familia,COALESCE(t3.nombre,'') as subfamilia,COALESCE(t4.nombre,'') as marca from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Gestion & "].dbo.marcas t4 on t1.marca=t4.codigo order by t1.codigo", getConexioLliure(0))
    End Function
End Class
