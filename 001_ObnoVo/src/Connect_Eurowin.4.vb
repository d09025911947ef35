' Builds T-SQL text against the ERP databases named by Gestion, gestionPedido and MultiIdi, shapes
' it from configuration switches read through RecuperarValoresConfiguracion, and hands it to
' getERPdata, getERPSingleValue or execERP. Most methods cover one part of the catalogue or order
' data: brands, pending articles, prices, size/colour variants, offers, images, documents, videos,
' translations, kits and order state. Text inputs such as article codes, tariffs and order ids
' have each single quote doubled before being placed inside quoted literals. generarCodigoQR
' writes an image file and the art_foto row at linea 100. getERP_multiImagen and
' getERP_docAsociados leave that row out unless SubirQR is not "False".
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' Returns one row per brand of the articles that pass the publishing filters; the GROUP BY on
    ''' the brand columns collapses the article rows. Articles with no brand get a code cut from
    ''' PrefijoFamiliasSubfamiliasMarcas to LongitudCodigoMarca characters and the name 'Varios'.
    ''' Names are recased as first letter upper and the rest lower after right-trimming, so 'ACME  '
    ''' becomes 'Acme'.
    ''' </summary>
    Public Function getERP_codigosMarca() As SqlDataReader
        Dim cadena As String
        ' The query is picked by the SAGE50 setting, compared as the text "True".
        If RecuperarValoresConfiguracion("SAGE50", False).ToString = "True" Then
            ' The publish test uses the article's multicam '###' value, or its internet flag as
            ' one character when that value is absent. PorDefectoNoPublicar "True" keeps values in
            ' the true-like list, anything else keeps values outside it. When SubirPreciosCero is
            ' "False", a price above zero is required. With TieneActuaColo, articles with lcolor=1
            ' and actua_colo=2 need a pvpcol price above zero, others a pvp row above zero in
            ' TarifaTienda. SubirSinStock "False" needs stock on the article or on a variant.
            ' NoSinImagen "True" needs a non-blank imagen.
            cadena = "select coalesce(t11.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "') as marca,upper(left(coalesce(t11.nombre,'Varios'),1))+lower(right(rtrim(coalesce(t11.nombre,'Varios')),len(rtrim(coalesce(t11.nombre,'Varios')))-1)) as nombre,coalesce(t11.internet,0) as internet from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='###' left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo and t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo left join [" & Gestion & "].dbo.multicam t8 on rtrim(t1.codigo)=rtrim(t8.codigo) and t8.campo='@#@' left join [" & Gestion & "].dbo.multicam t9 on rtrim(t1.codigo)=rtrim(t9.codigo) and t9.campo='#@#' left join [" & Gestion & "].dbo.multicam t10 on rtrim(t1.codigo)=rtrim(t10.codigo) and t10.campo='##@' left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo where not t1.baja=1 and not id_category=0 and upper(rtrim(coalesce(t5.valor,convert(varchar(1),t1.internet))))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " in ", " not in ") & "('TRUE','.T.','1','T') " & IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo = True, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select articulo from [" & Gestion & "].dbo.pvpcol where pvp>0 group by articulo) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") & IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" & Gestion & "].dbo.articulo t90 left join [" & Gestion & "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") & IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") & "group by t11.codigo,t11.nombre,t11.internet order by t11.nombre"
        Else
            cadena = "select coalesce(t11.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "') as marca,upper(left(coalesce(t11.nombre,'Varios'),1))+lower(right(rtrim(coalesce(t11.nombre,'Varios')),len(rtrim(coalesce(t11.nombre,'Varios')))-1)) as nombre,coalesce(t11.internet,0) as internet from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='###' left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo and t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo left join [" & Gestion & "].dbo.multicam t8 on rtrim(t1.codigo)=rtrim(t8.codigo) and t8.campo='@#@' left join [" & Gestion & "].dbo.multicam t9 on rtrim(t1.codigo)=rtrim(t9.codigo) and t9.campo='#@#' left join [" & Gestion & "].dbo.multicam t10 on rtrim(t1.codigo)=rtrim(t10.codigo) and t10.campo='##@' left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo where not t1.baja=1 and not id_category=0 and upper(rtrim(coalesce(t5.valor,convert(varchar(1),t1.internet))))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " in ", " not in ") & "('TRUE','.T.','1','T') " & IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo = True, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select articulo from [" & Gestion & "].dbo.pvpcol where pvp>0 group by articulo) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") & IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" & Gestion & "].dbo.articulo t90 left join [" & Gestion & "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") & IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") & "group by t11.codigo,t11.nombre,t11.internet order by t11.nombre"
        End If

        Return getERPdata(cadena, 0)
    End Function
    ''' <summary>
    ''' Reads the pending-article table, whose name is TempPresta followed by Tienda_activa.
    ''' </summary>
    Public Function getERP_ArticulosASubir(Optional ByVal articulo As String = "") As SqlDataReader
        Dim cadena As String
        ' An empty code returns every row, newest fechaalta first. Otherwise only that code is
        ' returned, with quotes doubled, so O'Neil is matched as O''Neil.
        If articulo = "" Then
            cadena = "select * from [" + Gestion + "].dbo.TempPresta" & Tienda_activa & " order by fechaalta desc"
        Else
            cadena = "select * from [" + Gestion + "].dbo.TempPresta" & Tienda_activa & String.Format(" WHERE codigo='{0}' ", Replace(articulo, "'", "''"))
        End If
        Return getERPdata(cadena, 0)
    End Function


    Public Function getERP_TarifaPVPR() As SqlDataReader
        ' Yields one row if the TarifaPVPR tariff exists, giving its iva_inc flag; none otherwise.
        Return getERPdata("select codigo,iva_inc from [" & Gestion & "].[dbo].[tarifas] where codigo='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'", 0)
    End Function

    Public Function getERP_imagen(ByVal articulo As String) As SqlDataReader
        Return getERPdata("select imagen from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and replace(lower(left(imagen,7)),' ','')='http://'", 0)
    End Function
    Public Function getERP_multiImagen(ByVal articulo As String) As SqlDataReader
        ' Takes only orden 0 pictures ending in JPG or JPEG in any case, ignoring trailing blanks,
        ' in linea order.
        Return getERPdata("select * from [" & Gestion & "].dbo.art_foto where orden=0 and (upper(right(rtrim(imagen),3))='JPG' or upper(right(rtrim(imagen),4))='JPEG') and articulo='" & Replace(articulo, "'", "''") & "' " & IIf(RecuperarValoresConfiguracion("SubirQR", False).ToString = "False", " and not linea=100", "") & " order by linea", 0)
    End Function

    Public Function getERP_escandallos() As SqlDataReader
        ' The blank-component test on the left-joined escandal row drops articles with no
        ' components, so each row is one article/component pair from an article with id_category
        ' other than 0 and desglose 1 to 4.
        Return getERPdata("select t1.codigo as articulo,t2.componente,t2.unidades from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.escandal t2 on t1.codigo=t2.articulo where t1.id_category<>0 and desglose IN (1,2,3,4) and rtrim(t1.codigo)<>'' and rtrim(t2.componente)<>''", 0)
    End Function
    Public Function getERP_escandallos_count() As Integer
        ' Uses the same FROM and WHERE as getERP_escandallos, so the count matches its rows; both
        ' must be edited together. Val turns the returned text into a number, giving 0 if it is
        ' not numeric.
        Return Val(getERPSingleValue("select count(*) as val from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.escandal t2 on t1.codigo=t2.articulo where t1.id_category<>0 and desglose IN (1,2,3,4) and rtrim(t1.codigo)<>'' and rtrim(t2.componente)<>''"))
    End Function
    Public Function getERP_videosYoutube(ByVal articulo As String) As SqlDataReader
        ' Picks art_foto rows whose imagen contains 'youtube.com' in any case.
        Return getERPdata("SELECT * FROM [" & Gestion & "].DBO.ART_FOTO WHERE CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Replace(articulo, "'", "''") & "' order by linea", 0)
    End Function
    Public Function getERP_pvp_pvpr(ByVal articulo As String) As SqlDataReader
        ' MAX over the pvpcol rows of the shop tariff (TarifaShop) and of TarifaPVPR gives the
        ' highest variant price for each; COALESCE makes either 0 when none exists. An unknown
        ' article code returns no row.
        Return getERPdata("Select coalesce(max(t3.pvp),0) As pvp,coalesce(max(t4.pvp),0) As pvpr from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvpcol t3 On t1.codigo=t3.articulo And t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' left join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.codigo='" & Replace(articulo, "'", "''") & "' group by t1.codigo", 0)
    End Function

    Public Function getERP_comprobarPedidoCancelado(ByVal id_order As String) As SqlDataReader
        ' The order key is id_order followed by the trimmed LetraPedidos setting, matched against
        ' trimmed numero+letra. For example id_order 123 with letter W matches numero 123, letra
        ' W. Only cancelled orders in the EmpresaDocumentos company are returned.
        Return getERPdata("select cliente,fecha from [" & Gestion & "].dbo.c_pedive where cancelado=1 and empresa='" & Trim(RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString) & "' and rtrim(ltrim(numero+letra))='" & Replace(id_order, "'", "''") & Trim(RecuperarValoresConfiguracion("LetraPedidos", False).ToString) & "'", 0)
    End Function
    Public Function getERP_comprobarPedidoEstado(ByVal id_order As String) As SqlDataReader
        ' Reads delivery notes from gestionPedido, not Gestion, whose pedido field equals the same
        ' id plus letter key as above. Customer name and label code fall back to ''. GROUP BY
        ' folds duplicate rows coming from the ENVIOETI join.
        Return getERPdata("select coalesce(t3.nombre,'') as nombre,T1.cliente,T1.fecha,T1.factura,T1.fecha_fac,COALESCE(T2.CODIGOCLI,'') AS CODIGOCLI,t1.empresa,t1.letra,t1.numero from [" & gestionPedido & "].dbo.c_albven T1 LEFT JOIN [" & gestionPedido & "].dbo.ENVIOETI T2 ON T1.EMPRESA=T2.EMPRESA AND T1.LETRA=T2.LETRA AND T1.NUMERO=T2.NUMERO LEFT JOIN [" & gestionPedido & "].dbo.clientes t3 on t1.cliente=t3.codigo where T1.empresa='" & Trim(RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString) & "' and rtrim(ltrim(T1.pedido))='" & Replace(id_order, "'", "''") & Trim(RecuperarValoresConfiguracion("LetraPedidos", False).ToString) & "' GROUP BY t3.nombre,T1.cliente,T1.fecha,T1.factura,T1.fecha_fac,T2.CODIGOCLI,t1.empresa,t1.letra,t1.numero ", 0)
    End Function
    Public Function getERP_pvp_pvpr_montaje(ByVal articulo As String, ByVal tarifa As String) As SqlDataReader
        ' Returns the article's price in the given tariff with that tariff's iva_inc flag and the
        ' VAT rate of the article's tipo_iva.
        Return getERPdata("select t1.pvp,t2.iva_inc,t4.iva from [" & Gestion & "].dbo.pvp t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion & "].dbo.articulo t3 on t1.articulo=t3.codigo left join [" & Gestion & "].dbo.tipo_iva t4 on t3.tipo_iva=t4.codigo where t1.tarifa='" & Replace(tarifa, "'", "''") & "' and t1.articulo='" & Replace(articulo, "'", "''") & "'", 0)
    End Function
    Public Function getERP_preciostallasycolores(ByVal articulo As String, ByVal tarifa As String) As SqlDataReader
        ' Lists variant prices for one tariff, skipping rows with blank size or colour. reference
        ' joins trimmed article, size and colour with '·#·', so A1, M, RED gives 'A1·#·M·#·RED'.
        ' pvpr is the same variant's TarifaPVPR price, or 0 if absent.
        Return getERPdata("select t1.articulo,t1.talla,t1.color,rtrim(ltrim(t1.articulo))+'·#·'+rtrim(ltrim(t1.talla))+'·#·'+rtrim(ltrim(t1.color)) as reference,coalesce(t1.pvp,0) as pvp,coalesce(t2.pvp,0) as pvpr, t1.tarifa from [" & Gestion & "].dbo.pvpcol t1 left join [" & Gestion & "].dbo.pvpcol t2 on t1.articulo=t2.articulo and t1.talla=t2.talla and t1.color=t2.color and t2.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'  where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.tarifa='" & Replace(tarifa, "'", "''") & "' and not rtrim(t1.talla)='' and not rtrim(t1.color)=''", 0)
    End Function
    Public Function getERP_tieneReservas() As SqlDataReader
        ' Yields a row only when the TarifaReserva tariff exists.
        Return getERPdata("select t1.codigo,t1.iva_inc from [" & Gestion & "].[dbo].[tarifas] t1 where t1.codigo='" & RecuperarValoresConfiguracion("TarifaReserva", False).ToString & "'", 0)
    End Function
    Public Function getERP_docAsociados(ByVal articulo As String) As SqlDataReader
        ' Returns non-blank art_foto entries whose name does not end in '.JPG' (any case),
        ' treating them as associated documents, in linea order.
        Return getERPdata("select articulo,imagen,linea,orden from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and not upper(right(rtrim(imagen),4))='.JPG' and not rtrim(imagen)='' " & IIf(RecuperarValoresConfiguracion("SubirQR", False).ToString = "False", " and not linea=100", "") & " order by linea", 0)
    End Function
    Public Function getERP_multiIdiomas(ByVal articulo As String, ByVal idioma As String) As SqlDataReader
        Dim cadena As String
        ' With a MultiIdi database configured, long text, notes and meta fields come from its
        ' articulo table keyed by code and language. Otherwise they come from idi_art. The name
        ' always comes from idi_art.definicion. Both branches give the same columns, with the
        ' availability texts blank.
        If MultiIdi.Trim <> "" Then
            cadena = "select t1.definicion as nombre,coalesce(t2.amplia,'') as amplia,coalesce(t2.observa,'') as observa,coalesce(t2.MetaTitulo,'') as MetaTitulo,coalesce(t2.MetaKeywords,'') as MetaKeywords,coalesce(t2.Metadescription,'') as meta_descripcion,'' as TextoDisponible,'' as TextoNoDisponible from [" & Gestion & "].dbo.idi_art t1 left join [" & MultiIdi & "].dbo.articulo t2 on t1.articulo=t2.codigo and t1.idioma=t2.idioma where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.idioma='" & Replace(idioma, "'", "''") & "'"
        Else
            cadena = "select t1.definicion as nombre,coalesce(t1.amplia,'') as amplia,coalesce(t1.observa,'') as observa,coalesce(t1.MetaTitulo,'') as MetaTitulo,coalesce(t1.MetaKeywords,'') as MetaKeywords,coalesce(t1.Metadescription,'') as meta_descripcion,'' as TextoDisponible,'' as TextoNoDisponible from [" & Gestion & "].dbo.idi_art t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.idioma='" & Replace(idioma, "'", "''") & "'"
        End If

        Return getERPdata(cadena, 0)
    End Function

    Public Function getERP_ofertasVigentes(ByVal articulo As String, ByVal tarifa As String) As SqlDataReader
        ' Today is written as yyyymmdd with a zero-padded month and day, for example month 3 as
        ' 03, and the offer must span it. Unless Es_EW_Electrodomesticos, only offers with blank
        ' size and colour count. With OfertasConCampoTarifa, offers for the given tariff or a
        ' blank tariff with pvp+descuento above 0 are kept. Sorting tarifa descending places
        ' tariff-specific offers before blank ones, then lowest desde first.
        Dim cadena As String = "select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' " & IIf(Es_EW_Electrodomesticos = True, "", " and t1.talla='' and t1.color='' ") & " and t1.fecha_in<='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' " & IIf(OfertasConCampoTarifa = True, "and rtrim(t1.tarifa) in ('" & Replace(tarifa, "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc")
        Return getERPdata(cadena, 0)
    End Function
    Public Function getERP_subirOfertasTallasyColores(ByVal articulo As String, ByVal tarifa As String) As SqlDataReader
        ' Same variant query as getERP_preciostallasycolores without the tarifa column.
        Dim cadena As String = "select t1.articulo,t1.talla,t1.color,rtrim(ltrim(t1.articulo))+'·#·'+rtrim(ltrim(t1.talla))+'·#·'+rtrim(ltrim(t1.color)) as reference,coalesce(t1.pvp,0) as pvp,coalesce(t2.pvp,0) as pvpr from [" & Gestion & "].dbo.pvpcol t1 left join [" & Gestion & "].dbo.pvpcol t2 on t1.articulo=t2.articulo and t1.talla=t2.talla and t1.color=t2.color and t2.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.tarifa='" & Replace(tarifa, "'", "''") & "' and not rtrim(t1.talla)='' and not rtrim(t1.color)=''"
        Return getERPdata(cadena, 0)
    End Function

    Public Function getERP_comprobarOfertasVigentesTallasyColores(ByVal articulo As String, ByVal talla As String, ByVal color As String, ByVal tarifas As String) As SqlDataReader
        ' TOP 1 picks the single offer in force today for one exact size and colour. The tariff
        ' text is trimmed before matching. Under OfertasConCampoTarifa a tariff-specific offer
        ' wins over a blank one, then the latest fecha_in.
        Dim cadena As String = "select top 1 t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.talla='" & talla.Replace("'", "''") & "' and t1.color='" & color.Replace("'", "''") & "' and t1.fecha_in<='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' " & IIf(OfertasConCampoTarifa = True, "and rtrim(t1.tarifa) in ('" & Replace(Trim(tarifas), "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,fecha_in desc", " order by fecha_in desc")
        Return getERPdata(cadena, 0)
    End Function
    Public Sub generarCodigoQR(ByVal articulo As String, ByVal codigo As String)
        ' An existing QR file ends the call, so neither the image nor the art_foto row is
        ' rewritten. The path is the upper-cased Servidor\IMAGENES\QR plus the Normalizar result
        ' for the article, plus .JPG.
        If File.Exists(UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG")) = True Then
            Exit Sub
        End If
        ' GenerarQR encodes codigo, not articulo, into the file named after the article.
        GenerarQR(codigo, UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG"))

        ' Inserts the art_foto row for linea 100 with orden 0 and vista 0, or updates its imagen
        ' if it already exists. Each article therefore keeps one QR row, which the image and
        ' document queries filter by linea=100.
        Dim mi_sql As String = "if Not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and linea=100) insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) values ('" & Replace(articulo, "'", "''") & "',100,'" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG") & "',0,0) " +
            "else update [" & Gestion & "].dbo.art_foto set imagen='" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG") & "' where articulo='" & Replace(articulo, "'", "''") & "' and linea=100 "

        execERP(mi_sql, 4)
    End Sub
End Class
