Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Builds one SELECT that starts from the article row (t1) and left-joins families,
    ''' subfamilies, tax type, brand, three price rows and many multicam rows. Each multicam join
    ''' matches on the trimmed code plus a fixed campo tag and skips blank values. Because every
    ''' join is a left join, the article row comes back even when the extras are missing, and
    ''' coalesce fills in defaults. Prices come from three tariffs: pvp from the configured
    ''' TarifaTienda, pvpr from tariff a, and precioreserva from tariff b.
    ''' </summary>
    Function getERP_getArticuloDetails(CodigoArticulo, a, b) As SqlClient.SqlDataReader
        Dim strQ As String
        ' The name takes the multicam #A3 value if one exists, then nombre, then 'Varios'. The
        ' family and subfamily fallbacks are the first LongitudCodigoFamilia and
        ' LongitudCodigoSubFamilia characters of PrefijoFamiliasSubfamiliasMarcas. The Tiene*
        ' flags change the column list, so callers must read columns by name. Each optional
        ' fragment starts with a comma: with only TieneAnchoArticulo set, the list ends in
        ' "Additional_Shipping_Cost ,t1.ancho   from". Both sides of the code match are
        ' right-trimmed, so stored trailing spaces do not block it. If two rows match the same
        ' tag, the article row is repeated.
        strQ = "select t1.codigo,rtrim(coalesce(t19.valor,coalesce(t1.nombre,'Varios'))) as nombre,coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "') as familia,coalesce(t3.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "') as subfamilia,t1.marca,t1.peso,coalesce(t6.pvp,0) as pvp,coalesce(t12.pvp,0) as pvpr,coalesce(t17.pvp,0) as precioreserva,t1.tipo_iva,coalesce(t7.iva,0) as iva,t1.imagen,t1.observacio,coalesce(t1.StockUltimo,0) as StockUltimo,t1.Barras,t1.id_tax,t1.id_category,t1.name_category,t1.id_manufacturer,t1.name_manufactur,t1.PesoCat,upper(coalesce(t8.valor,'')) as destacado,coalesce(t9.valor,'') as TextoDisponible,coalesce(t10.valor,'') as TextoNoDisponible," & IIf(TieneTipo_PVPArticulo, "t1.tipo_pvp", "1") & " as tipo_pvp,t1.unicaja,t1.fechaalta,t1.carac as caracEW,t1.cost_ult1,coalesce(t13.valor,'') as pesoprestashop,coalesce(t14.valor,'') as meta_titulo,coalesce(t15.valor,'') as meta_keywords,coalesce(t16.valor,'') as meta_descripcion,upper(coalesce(t18.valor,'')) as No_Boton_Venta,t1.lcolor," & IIf(TieneActuaColo, "t1.actua_colo", "0 as actua_colo") & ",coalesce(t1.puntos,0) as puntos,convert(varchar(250)," & IIf(TieneNombre2Articulo = False, "t1.definicion2", "t1.nombre2") & ") as ampliaciondefinicion,coalesce(t1.pverde,0) as pverde,coalesce(t1.p_importe,0) as p_importe,coalesce(t20.valor,'') as Additional_Shipping_Cost " & IIf(TieneAnchoArticulo, ",t1.ancho ", " ") & IIf(TieneAltoArticulo, ",t1.alto ", " ") & IIf(TieneFondoArticulo, ",t1.fondo ", " ") & "from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='###' and not rtrim(t5.valor)='' left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo and t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo left join [" & Gestion & "].dbo.multicam t8 on rtrim(t1.codigo)=rtrim(t8.codigo) and t8.campo='@#@' and not rtrim(t8.valor)='' left join [" & Gestion & "].dbo.multicam t9 on rtrim(t1.codigo)=rtrim(t9.codigo) and t9.campo='#@#' and not rtrim(t9.valor)='' left join [" & Gestion & "].dbo.multicam t10 on rtrim(t1.codigo)=rtrim(t10.codigo) and t10.campo='##@' and not rtrim(t10.valor)='' left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo left join [" & Gestion & "].dbo.pvp t12 on t1.codigo=t12.articulo and t12.tarifa='" & a & "' left join [" & Gestion & "].dbo.multicam t13 on rtrim(t1.codigo)=rtrim(t13.codigo) and t13.campo='#@@' and not rtrim(t13.valor)='' left join [" & Gestion & "].dbo.multicam t14 on rtrim(t1.codigo)=rtrim(t14.codigo) and t14.campo='#A0' and not rtrim(t14.valor)='' left join [" & Gestion & "].dbo.multicam t15 on rtrim(t1.codigo)=rtrim(t15.codigo) and t15.campo='#A1' and not rtrim(t15.valor)='' left join [" & Gestion & "].dbo.multicam t16 on rtrim(t1.codigo)=rtrim(t16.codigo) and t16.campo='#A2' and not rtrim(t16.valor)='' left join [" & Gestion & "].dbo.pvp t17 on t1.codigo=t17.articulo and t17.tarifa='" & b & "' left join [" & Gestion & "].dbo.multicam t18 on rtrim(t1.codigo)=rtrim(t18.codigo) and t18.campo='##$' and not rtrim(t18.valor)='' left join [" & Gestion & "].dbo.multicam t19 on rtrim(t1.codigo)=rtrim(t19.codigo) and t19.campo='#A3' and not rtrim(t19.valor)='' left join [" & Gestion & "].dbo.multicam t20 on rtrim(t1.codigo)=rtrim(t20.codigo) and t20.campo='#A4' and not rtrim(t20.valor)='' where rtrim(t1.codigo)='" & CodigoArticulo.Trim & "'"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloEAN(CodigoArticulo) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Returns the article's non-blank barcodes with every space stripped in the output column.
        ' Only CodigoArticulo is trimmed; the articulo column is compared as stored.
        strQ = "select articulo,replace(barras,' ','') as barras from [" & Gestion & "].[dbo].[barras] where articulo='" & Trim(CodigoArticulo) & "' and not rtrim(barras)='' "
        ' The configuration string is converted to Boolean here. When it is true, only 12- or
        ' 13-character values that SQL Server's isnumeric accepts are kept. For example, a
        ' 13-digit code passes, but "ABC123" is dropped.
        If RecuperarValoresConfiguracion("ComprobarEAN", False).ToString Then strQ += " and len(rtrim(barras))>=12 and len(rtrim(barras))<=13 and isnumeric(rtrim(barras))=1 "
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloPvp(CodigoArticulo) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Uses two independent left joins to pvpcol, one for the shop tariff and one for the PVPR
        ' tariff. These can multiply rows, but MAX is unaffected by that. GROUP BY gives exactly
        ' one row when the article exists, with 0 where no price row matches, and no row at all
        ' for an unknown code.
        strQ = "select coalesce(max(t3.pvp),0) as pvp,coalesce(max(t4.pvp),0) as pvpr from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.codigo='" & CodigoArticulo & "' group by t1.codigo"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloTarifaPredet() As SqlClient.SqlDataReader
        Dim strQ As String
        ' Returns every column of the configured shop tariff row.
        strQ = "select * from [" & Gestion & "].dbo.tarifas where codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'"
        Return getERPdata(strQ, 0)
    End Function
    Function getERP_getArticuloTarifasPvpR() As SqlClient.SqlDataReader
        Dim strQ As String
        ' Returns only the code and iva_inc of the PVPR tariff.
        strQ = "select codigo,iva_inc from [" & Gestion & "].[dbo].[tarifas] where codigo='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloMultipleImagen(codigo As String) As SqlClient.SqlDataReader
        Dim strQ As String
        strQ = "select imagen from [" & Gestion & "].dbo.art_foto where articulo='" & Trim(codigo) & "' and replace(lower(left(imagen,7)),' ','')='http://'"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloMultipleImagen2(codigo As String, a As Boolean) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Keeps rows with orden 0 whose trimmed image ends in JPG or JPEG, ignoring case, sorted
        ' by linea. When a is False, linea 100 is left out; that is the row
        ' update_ArticleGenerarQR writes.
        strQ = "select * from [" & Gestion & "].dbo.art_foto where orden=0 and (upper(right(rtrim(imagen),3))='JPG' or upper(right(rtrim(imagen),4))='JPEG') and articulo='" & Trim(codigo) & "' " & IIf(a = False, " and not linea=100", "") & " order by linea"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloVideosYoutube(codigo As String) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Matches 'youtube.com' anywhere in the image text, ignoring case, and keeps the art_foto
        ' line order.
        strQ = "SELECT * FROM [" & Gestion & "].DBO.ART_FOTO WHERE CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Trim(codigo) & "' order by linea"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloPRoveedordDet(codigo As String) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Returns dias_ent for each supplier marked predet=1 for this article. That can be no
        ' rows, or several if more than one default exists.
        strQ = "select dias_ent from [" & Gestion & "].dbo.proveed where codigo in (select proveedor from [" & Gestion & "].dbo.referpro where predet=1 and articulo='" & Trim(codigo) & "')"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticuloMarca(codigo As String) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Each single quote becomes '+char(39)+', so the literal turns into a SQL concatenation
        ' that rebuilds the quote. For example, O'B becomes 'O'+char(39)+'B'. Trim runs after the
        ' replacement.
        strQ = "select * from [" & Gestion & "].dbo.marcas where codigo='" & codigo.Replace("'", "'+char(39)+'").Trim & "'"
        Return getERPdata(strQ, 0)
    End Function

    Function getERP_getArticleTipoIva(tipo_iva) As SqlClient.SqlDataReader
        Dim strQ As String
        ' tipo_iva is untyped, so .Replace and .Trim are late-bound and need a String at runtime.
        ' The quote handling is the same as in getERP_getArticuloMarca.
        strQ = "select * from [" & Gestion & "].dbo.tipo_iva where codigo='" & tipo_iva.Replace("'", "'+char(39)+'").Trim & "'"
        Return getERPdata(strQ, 0)
    End Function

    ''' <summary>
    ''' The flag picks the price source. The pvpcol branch takes the maximum and returns one row,
    ''' with 0 when no price exists, as long as the article exists. The pvp branch returns the
    ''' tariff's price row or nothing.
    ''' </summary>
    Function getERP_getArticleTallaPvp(codigo, tarifa, ArticuloPrecioTallaColor) As SqlClient.SqlDataReader
        Dim strQ As String
        If ArticuloPrecioTallaColor = True Then
            strQ = "select coalesce(max(t3.pvp),0) as pvp from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & Trim(tarifa) & "' where t1.codigo='" & Trim(codigo) & "' group by t1.codigo"
        Else
            strQ = "select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & Trim(codigo) & "' and t1.tarifa='" & Trim(tarifa.ToString) & "'"
        End If
        Return getERPdata(strQ, 0)
    End Function

    ''' <summary>
    ''' Runs the same two queries as getERP_getArticleTallaPvp but returns a single value through
    ''' getERPSingleValue. Keep both methods in step when changing either query.
    ''' </summary>
    Function getERP_getArticlePvp(codigo, tarifa, ArticuloPrecioTallaColor) As String
        Dim strQ As String
        If ArticuloPrecioTallaColor = True Then
            strQ = "select coalesce(max(t3.pvp),0) as pvp from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 on t1.codigo=t3.articulo and t3.tarifa='" & Trim(tarifa) & "' where t1.codigo='" & Trim(codigo) & "' group by t1.codigo"
        Else
            strQ = "select t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & Trim(codigo) & "' and t1.tarifa='" & Trim(tarifa.ToString) & "'"
        End If
        Return getERPSingleValue(strQ)
    End Function

    Function getERP_getArticleOfertas(codigo, tarifas) As SqlClient.SqlDataReader
        Dim strQ As String
        ' Today is formatted as yyyyMMdd with zero padding: month 3 gives "03" and month 12 gives
        ' "12". An offer applies when fecha_in is on or before today and fecha_fin is on or after
        ' it. Unless Es_EW_Electrodomesticos is set, only offers with blank talla and color are
        ' kept. With OfertasConCampoTarifa, offers for the given tariffs or a blank tariff qualify
        ' if pvp+descuento>0. Sorting by tarifa descending puts tariff-specific offers ahead of
        ' blank-tariff ones, then lower desde first, then the newest start.
        strQ = "select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & codigo & "' " & IIf(Es_EW_Electrodomesticos, "", " and t1.talla='' and t1.color='' ") & " and t1.fecha_in<='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' " & IIf(OfertasConCampoTarifa = True, "and rtrim(t1.tarifa) in ('" & Trim(tarifas) & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc")
        Return getERPdata(strQ, 0)
    End Function

    Sub update_ArticleGenerarQR(codigo)
        Dim strQ As String
        ' Upserts the art_foto row at linea 100 for this article. It inserts the row when missing
        ' and otherwise rewrites its image. The path is Servidor\IMAGENES\QR plus the normalized
        ' code plus .JPG, all uppercased. With orden 0 and a .JPG ending,
        ' getERP_getArticuloMultipleImagen2 returns this row unless its a argument is False.
        strQ = "if not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo='" & Trim(codigo) & "' and linea=100) insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) values ('" & Trim(codigo) & "',100,'" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(Trim(codigo)) & ".JPG") & "',0,0) " &
            "else update [" & Gestion & "].dbo.art_foto set imagen='" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(Trim(codigo)) & ".JPG") & "' where articulo='" & Trim(codigo) & "' and linea=100 "
        execERP(strQ, 4)
    End Sub

    Sub update_ArticleMulticamEurowin(codigo, ValorMulticam)
        Dim strQ As String
        ' Inserts or updates the ARTICULO multicam value under tag '###', keyed on codigo, fichero
        ' and campo. Both the code and the value are quote-escaped the same way as in
        ' getERP_getArticuloMarca.
        strQ = "if not exists (select codigo from [" & Gestion & "].dbo.multicam where codigo='" & codigo.Replace("'", "'+char(39)+'") & "' and [fichero]='ARTICULO' and campo='###' ) " &
            "insert into [" & Gestion & "].dbo.multicam ([codigo],[fichero],[campo],[valor]) values " &
                "('" & codigo.Replace("'", "'+char(39)+'") & "','ARTICULO','###','" & ValorMulticam.Replace("'", "'+char(39)+'") & "' ) " &
            " else update [" & Gestion & "].dbo.multicam set valor='" & ValorMulticam.Replace("'", "'+char(39)+'") & "' where codigo='" & codigo.Replace("'", "'+char(39)+'") & "' and [fichero]='ARTICULO' and campo='###' "

        execERP(strQ, 4)
    End Sub

    Sub updateNombreMarca(nombre, foto, internet, codigo)
        ' Updates an existing brand only; an unknown code changes nothing and nothing is inserted.
        ' Text fields are trimmed and quote-escaped, and internet is stored as 1 or 0.
        execERP("update [" & Gestion & "].dbo.marcas set nombre='" & Replace(Trim(nombre), "'", "'+char(39)+'") & "',foto='" & Replace(Trim(foto), "'", "'+char(39)+'") & "',internet=" & IIf(internet = True, 1, 0) & " where codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "'", 4)
    End Sub

    Function getERP_productoReservas(ref As String) As SqlClient.SqlDataReader

        ' Returns the article's price in the configured TarifaReserva tariff only when it is above
        ' zero, so an empty reader means there is no positive reserve price.
        Return getERPdata("select t1.articulo,t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & ref & "' and t1.tarifa='" & RecuperarValoresConfiguracion("TarifaReserva", False).ToString & "' and t1.pvp>0", 0)

    End Function

End Class
