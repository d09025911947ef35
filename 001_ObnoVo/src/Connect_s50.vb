Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Builds the ERP connection through the base class and also opens a second connection with the
    ''' same server, table, user, password and flag, stored in the shared module field myEU, so
    ''' creating this object replaces whatever myEU held before.
    ''' </summary>
    Public Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)
        MyBase.New(server, tabla, user, pwd, i)
        Module_CommonFunctions.myEU = New ObnoVo.connect_Obnovo_Database(server, tabla, user, pwd, i)
    End Sub

    Sub reset_Article_categories()
        ' Has no where clause, so every article in the Gestion database loses its category id,
        ' name and depth; it is meant to run before categories are assigned again.
        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.articulo set id_category=0,name_category='',level_depth=0", 4)
    End Sub

    ''' <summary>
    ''' Neither flag filters the rows; both only decide the ordering. With soloActivos True and
    ''' soloStock False the warehouses come back sorted by codigo, and the other three combinations
    ''' return the same two columns unsorted.
    ''' </summary>
    Function getERP_almacenes(Optional soloActivos As Boolean = True, Optional soloStock As Boolean = False) As SqlClient.SqlDataReader

        If soloActivos = True And soloStock = False Then
            Return getERPdata("select codigo,nombre from [" & Module_CommonFunctions.Gestion & "].dbo.almacen order by codigo", 0)
        ElseIf soloActivos = True And soloStock = True Then
            Return getERPdata("select codigo,nombre from [" & Module_CommonFunctions.Gestion & "].dbo.almacen", 0)
        ElseIf soloActivos = False And soloStock = False Then
            Return getERPdata("select codigo,nombre from [" & Module_CommonFunctions.Gestion & "].dbo.almacen", 0)
        ElseIf soloActivos = False And soloStock = True Then
            Return getERPdata("select codigo,nombre from [" & Module_CommonFunctions.Gestion & "].dbo.almacen", 0)
        Else
            Return getERPdata("select codigo,nombre from [" & Module_CommonFunctions.Gestion & "].dbo.almacen order by codigo", 0)
        End If

    End Function
    Sub reset_Article_Marcas()
        ' Clears the manufacturer on every article before update_Article_Marcas writes it again
        ' brand by brand.
        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.articulo set id_manufacturer=0,name_manufactur=''", 4)
    End Sub
    ''' <summary>
    ''' item must expose id_manufacturer, name and codigoew. Every article whose marca equals the
    ''' trimmed codigoew gets that id and name. Each single quote becomes '+char(39)+' so the
    ''' literal is rebuilt by concatenation inside SQL: O'Neil gives 'O'+char(39)+'Neil'.
    ''' </summary>
    Sub update_Article_Marcas(item)
        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.articulo set id_manufacturer='" & Replace(Convert.ToString(item("id_manufacturer")), "'", "'+char(39)+'") & "',name_manufactur='" & Replace(item("name"), "'", "'+char(39)+'") & "' where marca='" & Replace(Trim(item("codigoew").ToString()), "'", "'+char(39)+'") & "' ", 4)
    End Sub

    ''' <summary>
    ''' Upserts one price row for the store tariff read from the TarifaTienda setting, writing the
    ''' same value to pvp and pvpiva. Str always uses a period as decimal separator whatever the
    ''' culture, so 12,5 is sent as 12.5.
    ''' </summary>
    Sub update_ArticlePVPEurowin(codigo, precio)
        Dim sql = "if not exists (select articulo from [" & Module_CommonFunctions.Gestion & "].dbo.pvp where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and tarifa='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' ) " &
                            "insert into [" & Module_CommonFunctions.Gestion & "].dbo.pvp ([articulo],[tarifa],[pvp],[pvpiva]) values " &
                            "('" & codigo.Replace("'", "'+char(39)+'") & "','" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'," & Str(precio) & "," & Str(precio) & " ) " &
                            " else update [" & Module_CommonFunctions.Gestion & "].dbo.pvp set pvp=" & Str(precio) &
                            ",pvpiva=" & Str(precio) & "  where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and tarifa='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' "
        execERP(sql, 4)
    End Sub
    ''' <summary>
    ''' Only inserts the article and barcode pair with unidades 1 when it is missing; an existing
    ''' pair is left as it is.
    ''' </summary>
    Sub update_ArticleBarrasEurowin(codigo, Ean13)
        Dim sql = "if not exists (select articulo from [" & Module_CommonFunctions.Gestion & "].dbo.barras where articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and barras='" & Ean13.Replace("'", "'+char(39)+'") & "' ) " &
                           "insert into [" & Module_CommonFunctions.Gestion & "].dbo.barras ([articulo],[barras],[unidades]) values " &
                           "('" & codigo.Replace("'", "'+char(39)+'") & "','" & Ean13.Replace("'", "'+char(39)+'") & "',1 ) "
        execERP(sql, 4)
    End Sub
    ''' <summary>
    ''' An empty result from the lookup means the article does not exist and it is inserted. The
    ''' update branch leaves familia, subfamilia and imagen untouched, while the insert sets familia
    ''' and blanks subfamilia, carac and imagen. orden comes from Val(id_product), so "42abc" gives
    ''' 42 and a non-numeric id gives 0.
    ''' </summary>
    Sub update_ArticleEurowin(codigo, nombrearticulo, tipo_iva, familia, marca, peso, observacion, wholesale_price, id_product)
        Dim sql As String
        If getERPSingleValue("select t1.codigo from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1 where t1.codigo='" & codigo.Replace("'", "'+char(39)+'") & "'") <> "" Then
            sql = "update [" & Module_CommonFunctions.Gestion & "].dbo.articulo set codigo='" & codigo.Replace("'", "'+char(39)+'") & "'," &
                                   "nombre='" & nombrearticulo.Replace("'", "'+char(39)+'") & "'," &
                                   "tipo_iva='" & Replace(Convert.ToString(tipo_iva), "'", "'+char(39)+'") & "'," &
                                   "marca='" & marca.Replace("'", "'+char(39)+'") & "'," &
                                   "carac='',peso='" & Str(peso) & "'," &
                                   "observacio='" & observacion.Replace("'", "'+char(39)+'") & "'," &
                                   "cost_ult1=" & Str(wholesale_price) & "," &
                                   "orden=" & Str(Val(id_product)) & " where codigo='" & codigo.Replace("'", "'+char(39)+'") & "'"
        Else
            sql = "insert into [" & Module_CommonFunctions.Gestion & "].dbo.articulo ([codigo],[Nombre],[tipo_iva],[Familia],[SubFamilia],[Marca],[Carac],[imagen],[Peso],[observacio],[cost_ult1],orden) values " &
       "('" & codigo.Replace("'", "'+char(39)+'") & "','" & nombrearticulo.Replace("'", "'+char(39)+'") & "','" & Replace(Convert.ToString(tipo_iva), "'", "'+char(39)+'") & "','" & Replace(Convert.ToString(familia), "'", "'+char(39)+'") & "','','" & marca.Replace("'", "'+char(39)+'") & "','',''," &
       Str(peso) & ",'" & observacion.Replace("'", "'+char(39)+'") & "'," & Str(wholesale_price) & "," & Str(Val(id_product)) & ")"
        End If
        execERP(sql, 4)
    End Sub

    ''' <summary>
    ''' Fills pvp with zero-price rows for every article and tariff pair that has none. The left
    ''' join on 1=1 pairs each article with each tariff, and t3 stays null only where no price row
    ''' exists. With 3 articles, 2 tariffs and 1 existing price, one pass inserts 5 rows, and the
    ''' next select finds none and ends the loop.
    ''' </summary>
    Sub update_LineaTarifaInexistente()
        Dim sql = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1 left join [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Module_CommonFunctions.Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
        Dim data = getERPdata(sql, 0)
        While data.Read
            ' The reader is only used to test whether any missing pair remains, so it is closed
            ' before the batch insert and reopened with the same query after it.
            data.Close()
            ' Each pass inserts at most 5000 rows, and the loop repeats until the check query
            ' comes back empty.
            sql = "insert into [" & Module_CommonFunctions.Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select top 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1 left join [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Module_CommonFunctions.Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
            execERP(sql, 4)
            sql = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1 left join [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Module_CommonFunctions.Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
            data = getERPdata(sql, 0)
        End While
        data.Close()
    End Sub

    ''' <summary>
    ''' Returns an unfilled adapter that the caller fills. With a True and b False it lists every
    ''' tariff whose code is not in c with predet 0, plus the store tariff with predet 1. c is
    ''' pasted into the in clause as is, so the caller must pass quoted, comma-separated codes. In
    ''' every other case only the store tariff is listed.
    ''' </summary>
    Function getERP_getTarifasDatalist(a, b, c) As SqlClient.SqlDataAdapter
        Dim sql As String
        If a = True And b = False Then
            ' UNION only drops identical rows, so the store tariff appears twice, once with predet
            ' 0 and once with 1, unless c excludes it.
            sql = "select 0 as predet,t1.codigo,t1.nombre,t1.iva_inc from [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t1 " &
                  IIf(Trim(c) <> "", "where t1.codigo not in (" & Trim(c) & ")", "") &
                  " union select 1 as predet,t2.codigo,t2.nombre,t2.iva_inc from [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t2 where t2.codigo='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        Else
            sql = "select 1 as predet,t2.codigo,t2.nombre,t2.iva_inc from [" & Module_CommonFunctions.Gestion & "].dbo.tarifas t2 where t2.codigo='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        End If
        Return New SqlClient.SqlDataAdapter(sql, getConexioLliure(0))

    End Function

    Function getERP_getarticulosDatalist() As SqlClient.SqlDataAdapter
        Dim sql As String
        ' Left joins keep articles without a family, subfamily or brand and show '' for them.
        ' seleccionado always starts at 0 for every row.
        sql = "select 0 as seleccionado,t1.codigo as articulo,t1.nombre,COALESCE(t2.nombre,'') as familia,COALESCE(t3.nombre,'') as subfamilia,COALESCE(t4.nombre,'') as marca from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1 left join [" & Module_CommonFunctions.Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Module_CommonFunctions.Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Module_CommonFunctions.Gestion & "].dbo.marcas t4 on t1.marca=t4.codigo order by t1.codigo"
        Return New SqlClient.SqlDataAdapter(sql, getConexioLliure(0))
    End Function


    ''' <summary>
    ''' Ignores its arguments, logs an error and returns a reader over a single row holding 0, so
    ''' callers still receive an open reader.
    ''' </summary>
    Function getERP_getArticuloDetails(CodigoArticulo, a, b) As SqlClient.SqlDataReader
        Module_CommonFunctions.myLog("ERROR: Llamada a getERP_getArticuloDetails. Esta funcion esta deprecated.", True, True)

        Return getERPdata("select 0", 0)

    End Function


    Function getERP_getArticuloEAN(CodigoArticulo) As SqlClient.SqlDataReader
        Dim sql As String
        ' Spaces are stripped from the returned barcode, and rows with a blank barcode are
        ' skipped.
        sql = "select articulo,replace(barras,' ','') as barras from [" & Module_CommonFunctions.Gestion & "].[dbo].[barras] where articulo='" & Replace(Trim(CodigoArticulo), "'", "'+char(39)+'") & "' and not rtrim(barras)='' "
        ' The ComprobarEAN setting is read as text and converted implicitly to Boolean. When it is
        ' true, only numeric barcodes of 12 or 13 characters are kept.
        If Module_CommonFunctions.RecuperarValoresConfiguracion("ComprobarEAN", False).ToString Then
            sql &= " and len(rtrim(barras))>=12 and len(rtrim(barras))<=13 and isnumeric(rtrim(barras))=1 "
        End If
        Return getERPdata(sql, 0)
    End Function

    Function getERP_getArticuloPvp(CodigoArticulo) As SqlClient.SqlDataReader
        ' pvpcol may hold several rows per article, so max picks the highest price for the store
        ' tariff (pvp) and for the TarifaPVPR tariff (pvpr). A missing tariff row gives 0, and an
        ' unknown article code gives no row at all because of the group by.
        Dim sql As String = "select coalesce(max(t3.pvp),0) as pvp,coalesce(max(t4.pvp),0) as pvpr from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1" &
                " left join [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" &
                Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'" &
                " left join [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" &
                Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'" &
                " where t1.codigo='" & Replace(Convert.ToString(CodigoArticulo), "'", "'+char(39)+'") & "' group by t1.codigo"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticuloTarifaPredet() As SqlClient.SqlDataReader
        Dim sql As String
        sql = "select * from [" & Module_CommonFunctions.Gestion & "].dbo.tarifas where codigo='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticuloTarifasPvpR() As SqlClient.SqlDataReader
        Dim sql As String
        sql = "select codigo,iva_inc from [" & Module_CommonFunctions.Gestion & "].[dbo].[tarifas] where codigo='" & Module_CommonFunctions.RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'"
        Return getERPdata(sql, 0)
    End Function

    Function getERP_getArticuloMultipleImagen(codigo As String) As SqlClient.SqlDataReader
        Dim sql As String = "select imagen from [" & Module_CommonFunctions.Gestion & "].dbo.art_foto where articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' and replace(lower(left(imagen,7)),' ','')='http://'"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticuloMultipleImagen2(codigo As String, a As Boolean) As SqlClient.SqlDataReader
        ' Returns only rows with orden 0 and a JPG or JPEG extension, in linea order. When a is
        ' False the row with linea 100 is left out.
        Dim sql As String = "select * from [" & Module_CommonFunctions.Gestion & "].dbo.art_foto where orden=0 and (upper(right(rtrim(imagen),3))='JPG' or upper(right(rtrim(imagen),4))='JPEG') and articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' " &
                            IIf(a = False, " and not linea=100", "") &
                            " order by linea"
        Return getERPdata(sql, 0)
    End Function

    Function getERP_getArticuloVideosYoutube(codigo As String) As SqlClient.SqlDataReader
        ' Matches any image entry whose lowercased text contains youtube.com, anywhere in the
        ' string.
        Dim sql As String = "SELECT * FROM [" & Module_CommonFunctions.Gestion & "].DBO.ART_FOTO WHERE " &
                            "CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' order by linea"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticuloPRoveedordDet(codigo As String) As SqlClient.SqlDataReader
        ' Reads the delivery days of the article's default suppliers (predet=1). Several default
        ' suppliers give several rows.
        Dim sql As String = "select dias_ent from [" & Module_CommonFunctions.Gestion & "].dbo.proveed where codigo in (select proveedor from [" & Module_CommonFunctions.Gestion & "].dbo.referpro where predet=1 and articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "')"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticuloMarca(codigo As String) As SqlClient.SqlDataReader
        Dim sql As String
        sql = "select * from [" & Module_CommonFunctions.Gestion & "].dbo.marcas where codigo='" & codigo.Replace("'", "'+char(39)+'").Trim & "'"
        Return getERPdata(sql, 0)
    End Function
    Function getERP_getArticleTipoIva(tipo_iva) As SqlClient.SqlDataReader
        Dim sql = "select * from [" & Module_CommonFunctions.Gestion & "].dbo.tipo_iva where codigo='" & tipo_iva.Replace("'", "'+char(39)+'").Trim & "'"
        Return getERPdata(sql, 0)
    End Function
    ''' <summary>
    ''' With size and color pricing the highest pvpcol price for the given tariff is returned, or 0
    ''' when there is none. Otherwise the plain pvp row is read, and a missing row gives an empty
    ''' reader.
    ''' </summary>
    Function getERP_getArticleTallaPvp(codigo, tarifa, ArticuloPrecioTallaColor) As SqlClient.SqlDataReader
        Dim sql As String
        If ArticuloPrecioTallaColor = True Then
            sql = "select coalesce(max(t3.pvp),0) as pvp from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1" &
                " left join [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" &
                Replace(Trim(tarifa), "'", "'+char(39)+'") &
                "' where t1.codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' group by t1.codigo"
        Else
            sql = "select t1.pvp from [" & Module_CommonFunctions.Gestion & "].dbo.pvp t1 where t1.articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") &
                "' and t1.tarifa='" & Replace(Trim(tarifa.ToString()), "'", "'+char(39)+'") & "'"
        End If
        Return getERPdata(sql, 0)
    End Function
    ''' <summary>
    ''' Runs the same two queries as getERP_getArticleTallaPvp but returns the first value as text
    ''' through getERPSingleValue instead of a reader.
    ''' </summary>
    Function getERP_getArticlePvp(codigo, tarifa, ArticuloPrecioTallaColor) As String
        Dim sql As String
        If ArticuloPrecioTallaColor = True Then
            sql = "select coalesce(max(t3.pvp),0) as pvp from [" & Module_CommonFunctions.Gestion & "].dbo.articulo t1" &
                " left join [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" &
                Replace(Trim(tarifa), "'", "'+char(39)+'") & "'" &
                " where t1.codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' group by t1.codigo"
        Else
            sql = "select t1.pvp from [" & Module_CommonFunctions.Gestion & "].dbo.pvp t1 where t1.articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") &
                  "' and t1.tarifa='" & Replace(Trim(tarifa.ToString()), "'", "'+char(39)+'") & "'"
        End If
        Return getERPSingleValue(sql)
    End Function

End Class
