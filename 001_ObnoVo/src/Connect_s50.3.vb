' Builds SQL text against the ERP databases named by Gestion, gestionPedido and MultiIdi and
' passes it to getERPdata, getERPSingleValue or execERP, so nearly every method returns a reader
' over one query. Many filters depend on configuration read through RecuperarValoresConfiguracion,
' whose value is compared as text to "True" or "False", so any other stored value takes the other
' branch. Article codes, tariffs and order ids are embedded after doubling their single quotes.
' The data covered is brands, articles pending upload, tariffs, prices per size and colour,
' images, documents, kits, offers, translations and order status. generarCodigoQR creates a QR
' image and registers it in art_foto at linea 100, and the image and document queries leave that
' row out while SubirQR is "False".
Imports ObnoVo.Module_CommonFunctions
Imports System.IO

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' Returns one row per brand among publishable articles. Articles with no brand fall into a
    ''' code made of the first LongitudCodigoMarca characters of PrefijoFamiliasSubfamiliasMarcas,
    ''' named 'Varios'. Names come back with only the first letter upper-case, so 'ACME SL' becomes
    ''' 'Acme sl'.
    ''' </summary>
    Public Function getERP_codigosMarca() As SqlClient.SqlDataReader
        Dim consulta As String
        ' Only the exact text "True" selects the first query; a missing or differently written
        ' value selects the second.
        If RecuperarValoresConfiguracion("SAGE50", False).ToString = "True" Then
            ' Rows with baja=1 or id_category=0 are dropped. The publish flag is the multicam
            ' value for campo '###' when one exists, otherwise t1.internet. With
            ' PorDefectoNoPublicar "True" the flag must be one of TRUE, .T., 1, T; otherwise it
            ' must be none of them. If both are null the comparison is unknown, so the row is
            ' dropped either way.
            consulta = "select coalesce(t11.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "') as marca," &
                    "upper(left(coalesce(t11.nombre,'Varios'),1))+lower(right(rtrim(coalesce(t11.nombre,'Varios')),len(rtrim(coalesce(t11.nombre,'Varios')))-1)) as nombre," &
                    "coalesce(t11.internet,0) as internet " &
                    "from [" & Gestion & "].dbo.articulo t1 " &
                    "left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo " &
                    "left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo " &
                    "left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='###' " &
                    "left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo and t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' " &
                    "left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo " &
                    "left join [" & Gestion & "].dbo.multicam t8 on rtrim(t1.codigo)=rtrim(t8.codigo) and t8.campo='@#@' " &
                    "left join [" & Gestion & "].dbo.multicam t9 on rtrim(t1.codigo)=rtrim(t9.codigo) and t9.campo='#@#' " &
                    "left join [" & Gestion & "].dbo.multicam t10 on rtrim(t1.codigo)=rtrim(t10.codigo) and t10.campo='##@' " &
                    "left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo " &
                    "where not t1.baja=1 and not id_category=0 " &
                    "and upper(rtrim(coalesce(t5.valor,convert(varchar(1),t1.internet))))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " in ", " not in ") & "('TRUE','.T.','1','T') " &
                    IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select articulo from [" & Gestion & "].dbo.pvpcol where pvp>0 group by articulo) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") &
                    IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" & Gestion & "].dbo.articulo t90 left join [" & Gestion & "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") &
                    IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") &
                    "group by t11.codigo,t11.nombre,t11.internet order by t11.nombre"
        Else
            ' With SubirPreciosCero "False", a price above zero is required. Under TieneActuaColo,
            ' articles with lcolor=1 and actua_colo=2 need a positive pvpcol price under any
            ' tariff, and the rest need a positive pvp under TarifaTienda; an article with no pvp
            ' row fails the test. SubirSinStock "False" keeps only articles with positive
            ' StockUltimo on the article or on any of its pvpcol rows. NoSinImagen "True" drops
            ' articles whose imagen is blank.
            consulta = "select coalesce(t11.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "') as marca," &
                    "upper(left(coalesce(t11.nombre,'Varios'),1))+lower(right(rtrim(coalesce(t11.nombre,'Varios')),len(rtrim(coalesce(t11.nombre,'Varios')))-1)) as nombre," &
                    "coalesce(t11.internet,0) as internet " &
                    "from [" & Gestion & "].dbo.articulo t1 " &
                    "left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo " &
                    "left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo " &
                    "left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='###' " &
                    "left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo and t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' " &
                    "left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo " &
                    "left join [" & Gestion & "].dbo.multicam t8 on rtrim(t1.codigo)=rtrim(t8.codigo) and t8.campo='@#@' " &
                    "left join [" & Gestion & "].dbo.multicam t9 on rtrim(t1.codigo)=rtrim(t9.codigo) and t9.campo='#@#' " &
                    "left join [" & Gestion & "].dbo.multicam t10 on rtrim(t1.codigo)=rtrim(t10.codigo) and t10.campo='##@' " &
                    "left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo " &
                    "where not t1.baja=1 and not id_category=0 " &
                    "and upper(rtrim(coalesce(t5.valor,convert(varchar(1),t1.internet))))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " in ", " not in ") & "('TRUE','.T.','1','T') " &
                    IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select articulo from [" & Gestion & "].dbo.pvpcol where pvp>0 group by articulo) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") &
                    IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" & Gestion & "].dbo.articulo t90 left join [" & Gestion & "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") &
                    IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") &
                    "group by t11.codigo,t11.nombre,t11.internet order by t11.nombre"
        End If
        ' Whichever branch ran, the reader has the columns marca, nombre and internet, ordered by
        ' brand name.
        Return getERPdata(consulta, 0)
    End Function

    ''' <summary>
    ''' With no code, returns every row of the store's own staging table, whose name is TempPresta
    ''' followed by Tienda_activa (store "2" reads TempPresta2), newest fechaalta first; with a
    ''' code, only that article's rows.
    ''' </summary>
    Public Function getERP_ArticulosASubir(Optional ByVal articulo As String = "") As SqlClient.SqlDataReader
        If articulo = "" Then
            Return getERPdata("select * from [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " order by fechaalta desc", 0)
        Else
            ' Quotes are doubled before embedding, so the code O'Neil is sent as 'O''Neil'.
            Return getERPdata($"select * from [{Gestion}].dbo.TempPresta{Tienda_activa} WHERE codigo='{Replace(articulo, "'", "''")}' ", 0)
        End If
    End Function

    ''' <summary>
    ''' Reads the code and iva_inc of the tariff named by the TarifaPVPR setting; the reader is
    ''' empty when that code is not in tarifas.
    ''' </summary>
    Public Function getERP_TarifaPVPR() As SqlClient.SqlDataReader
        Dim q As String = "select codigo,iva_inc from [" & Gestion & "].[dbo].[tarifas] where codigo='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_imagen(ByVal articulo As String) As SqlClient.SqlDataReader
        Dim q As String = "select imagen from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and replace(lower(left(imagen,7)),' ','')='http://'"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_multiImagen(ByVal articulo As String) As SqlClient.SqlDataReader
        ' Keeps orden=0 photos ending in JPG or JPEG in any case, ignoring trailing spaces, in
        ' linea order. The linea 100 row that generarCodigoQR writes is left out while SubirQR is
        ' "False".
        Return getERPdata("select * from [" & Gestion & "].dbo.art_foto where orden=0 and (upper(right(rtrim(imagen),3))='JPG' or upper(right(rtrim(imagen),4))='JPEG') and articulo='" & Replace(articulo, "'", "''") & "' " & IIf(RecuperarValoresConfiguracion("SubirQR", False).ToString = "False", " and not linea=100", "") & " order by linea", 0)
    End Function

    Public Function getERP_escandallos() As SqlClient.SqlDataReader
        ' Lists kit components as article, component and units. Because the WHERE clause tests
        ' t2.componente, articles with no escandal rows are dropped, so the left join returns only
        ' articles that have components.
        Return getERPdata("select t1.codigo as articulo,t2.componente,t2.unidades from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.escandal t2 on t1.codigo=t2.articulo where t1.id_category<>0 and desglose IN (1,2,3,4) and rtrim(t1.codigo)<>'' and rtrim(t2.componente)<>''", 0)
    End Function

    Public Function getERP_escandallos_count() As Integer
        ' Uses the same FROM and WHERE as getERP_escandallos, so the count matches that reader's
        ' row count. Val turns an empty or non-numeric result into 0.
        Return Val(getERPSingleValue("select count(*) as val from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.escandal t2 on t1.codigo=t2.articulo where t1.id_category<>0 and desglose IN (1,2,3,4) and rtrim(t1.codigo)<>'' and rtrim(t2.componente)<>''"))
    End Function

    Public Function getERP_videosYoutube(ByVal articulo As String) As SqlClient.SqlDataReader
        ' Matches 'youtube.com' anywhere in imagen regardless of case, with no orden or linea
        ' filter, in linea order.
        Dim q As String = "SELECT * FROM [" & Gestion & "].DBO.ART_FOTO WHERE" _
          & " CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Replace(articulo, "'", "''") & "'" _
          & " order by linea"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_pvp_pvpr(ByVal articulo As String) As SqlClient.SqlDataReader
        ' Takes the highest pvpcol price under TarifaTienda as pvp and under TarifaPVPR as pvpr,
        ' so sizes priced 10 and 12 give pvp 12; a tariff with no rows gives 0. Grouping by
        ' article returns one row when the article exists and none when it does not.
        Dim q As String = "Select coalesce(max(t3.pvp),0) As pvp,coalesce(max(t4.pvp),0) As pvpr from [" & Gestion & "].dbo.articulo t1" _
                    & " left join [" & Gestion & "].dbo.pvpcol t3 On t1.codigo=t3.articulo And t3.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'" _
                        & " left join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo and t4.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'" _
                        & " where t1.codigo='" & Replace(articulo, "'", "''") & "' group by t1.codigo"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_comprobarPedidoCancelado(ByVal id_order As String) As SqlClient.SqlDataReader
        ' Matches cancelled orders for the EmpresaDocumentos company whose trimmed numero+letra
        ' equals the order id followed by the trimmed LetraPedidos setting, so id 1234 with letter
        ' W is compared with '1234W'.
        Return getERPdata("select cliente,fecha from [" & Gestion & "].dbo.c_pedive where cancelado=1 and empresa='" & Trim(RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString) & "' and rtrim(ltrim(numero+letra))='" & Replace(id_order, "'", "''") & Trim(RecuperarValoresConfiguracion("LetraPedidos", False).ToString) & "'", 0)
    End Function

    Public Function getERP_comprobarPedidoEstado(ByVal id_order As String) As SqlClient.SqlDataReader
        ' Reads from the gestionPedido database, not from Gestion. It finds the delivery notes
        ' whose trimmed pedido equals the order id plus LetraPedidos, adding the customer name and
        ' the ENVIOETI CODIGOCLI, with '' when either is missing. The GROUP BY folds the repeats
        ' that several ENVIOETI rows for one note would cause.
        Return getERPdata("select coalesce(t3.nombre,'') as nombre,T1.cliente,T1.fecha,T1.factura,T1.fecha_fac,COALESCE(T2.CODIGOCLI,'') AS CODIGOCLI,t1.empresa,t1.letra,t1.numero from [" & gestionPedido & "].dbo.c_albven T1 LEFT JOIN [" & gestionPedido & "].dbo.ENVIOETI T2 ON T1.EMPRESA=T2.EMPRESA AND T1.LETRA=T2.LETRA AND T1.NUMERO=T2.NUMERO LEFT JOIN [" & gestionPedido & "].dbo.clientes t3 on t1.cliente=t3.codigo where T1.empresa='" & Trim(RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString) & "' and rtrim(ltrim(T1.pedido))='" & Replace(id_order, "'", "''") & Trim(RecuperarValoresConfiguracion("LetraPedidos", False).ToString) & "' GROUP BY t3.nombre,T1.cliente,T1.fecha,T1.factura,T1.fecha_fac,T2.CODIGOCLI,t1.empresa,t1.letra,t1.numero ", 0)
    End Function

    Public Function getERP_pvp_pvpr_montaje(ByVal articulo As String, ByVal tarifa As String) As SqlClient.SqlDataReader
        ' Returns the article's pvp in the given tariff, with the tariff's iva_inc and the tax
        ' type's iva. Through the left joins these two come back null when the tariff or tax type
        ' row is missing.
        Return getERPdata("select t1.pvp,t2.iva_inc,t4.iva from [" & Gestion & "].dbo.pvp t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion & "].dbo.articulo t3 on t1.articulo=t3.codigo left join [" & Gestion & "].dbo.tipo_iva t4 on t3.tipo_iva=t4.codigo where t1.tarifa='" & Replace(tarifa, "'", "''") & "' and t1.articulo='" & Replace(articulo, "'", "''") & "'", 0)
    End Function

    Public Function getERP_preciostallasycolores(ByVal articulo As String, ByVal tarifa As String) As SqlClient.SqlDataReader
        ' One row per size and colour priced in the given tariff; rows with a blank talla or color
        ' are skipped. reference joins the trimmed parts with '·#·', so A1, M, RED gives
        ' 'A1·#·M·#·RED'. pvpr is the same size and colour under TarifaPVPR, or 0 when absent.
        Return getERPdata("select t1.articulo,t1.talla,t1.color,rtrim(ltrim(t1.articulo))+'·#·'+rtrim(ltrim(t1.talla))+'·#·'+rtrim(ltrim(t1.color)) as reference,coalesce(t1.pvp,0) as pvp,coalesce(t2.pvp,0) as pvpr, t1.tarifa from [" & Gestion & "].dbo.pvpcol t1 left join [" & Gestion & "].dbo.pvpcol t2 on t1.articulo=t2.articulo and t1.talla=t2.talla and t1.color=t2.color and t2.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "'  where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.tarifa='" & Replace(tarifa, "'", "''") & "' and not rtrim(t1.talla)='' and not rtrim(t1.color)=''", 0)
    End Function

    Public Function getERP_tieneReservas() As SqlClient.SqlDataReader
        ' Reads the tariff named by TarifaReserva; the reader is empty when that code is not in
        ' tarifas.
        Dim q As String = "select t1.codigo,t1.iva_inc from [" & Gestion & "].[dbo].[tarifas] t1 where t1.codigo='" & RecuperarValoresConfiguracion("TarifaReserva", False).ToString & "'"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_docAsociados(articulo As String) As SqlClient.SqlDataReader
        ' Returns attachments other than .JPG files; only that exact four-character ending is
        ' excluded, so '.JPEG' files do appear here. Blank entries are skipped and the linea 100
        ' rule follows SubirQR as in getERP_multiImagen.
        Return getERPdata("select articulo,imagen,linea,orden from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and not upper(right(rtrim(imagen),4))='.JPG' and not rtrim(imagen)='' " & IIf(RecuperarValoresConfiguracion("SubirQR", False).ToString = "False", " and not linea=100", "") & " order by linea", 0)
    End Function

    Public Function getERP_multiIdiomas(articulo As String, idioma As String) As SqlClient.SqlDataReader
        Dim q As String
        ' When MultiIdi names a database, the long texts and meta fields come from its articulo
        ' table, matched on code and language, while the name still comes from idi_art. Otherwise
        ' all fields come from idi_art. Both queries give the same columns, with nulls turned into
        ' '' and the two availability texts always ''.
        If MultiIdi.Trim <> "" Then
            q = "select t1.definicion as nombre,coalesce(t2.amplia,'') as amplia,coalesce(t2.observa,'') as observa,coalesce(t2.MetaTitulo,'') as MetaTitulo,coalesce(t2.MetaKeywords,'') as MetaKeywords,coalesce(t2.Metadescription,'') as meta_descripcion,'' as TextoDisponible,'' as TextoNoDisponible from [" & Gestion & "].dbo.idi_art t1 left join [" & MultiIdi & "].dbo.articulo t2 on t1.articulo=t2.codigo and t1.idioma=t2.idioma where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.idioma='" & Replace(idioma, "'", "''") & "'"
        Else
            q = "select t1.definicion as nombre,coalesce(t1.amplia,'') as amplia,coalesce(t1.observa,'') as observa,coalesce(t1.MetaTitulo,'') as MetaTitulo,coalesce(t1.MetaKeywords,'') as MetaKeywords,coalesce(t1.Metadescription,'') as meta_descripcion,'' as TextoDisponible,'' as TextoNoDisponible from [" & Gestion & "].dbo.idi_art t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.idioma='" & Replace(idioma, "'", "''") & "'"
        End If

        Return getERPdata(q, 0)
    End Function

    Public Function getERP_ofertasVigentes(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        ' Today is written as a yyyymmdd string with zero-padded month and day (5 March gives year
        ' followed by 0305) and must lie between fecha_in and fecha_fin. Unless
        ' Es_EW_Electrodomesticos, only offers with blank talla and color count. With
        ' OfertasConCampoTarifa, offers for the given tariff or for none are kept if pvp+descuento
        ' is positive. Sorting by tarifa descending puts tariff-specific offers before generic
        ' ones, then desde ascending, then the newest start.
        Dim q As String = "select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' " &
            IIf(Es_EW_Electrodomesticos, "", " and t1.talla='' and t1.color='' ") &
            " and t1.fecha_in<='" & Year(Now()) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now()) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' " &
            IIf(OfertasConCampoTarifa, "and rtrim(t1.tarifa) in ('" & Replace(tarifa, "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc")
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_subirOfertasTallasyColores(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        ' Builds the same per-size and per-colour rows as getERP_preciostallasycolores, but
        ' without the tarifa column.
        Dim q As String = "select t1.articulo,t1.talla,t1.color,rtrim(ltrim(t1.articulo))+'·#·'+rtrim(ltrim(t1.talla))+'·#·'+rtrim(ltrim(t1.color)) as reference,coalesce(t1.pvp,0) as pvp,coalesce(t2.pvp,0) as pvpr from [" & Gestion & "].dbo.pvpcol t1 left join [" & Gestion & "].dbo.pvpcol t2 on t1.articulo=t2.articulo and t1.talla=t2.talla and t1.color=t2.color and t2.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.tarifa='" & Replace(tarifa, "'", "''") & "' and not rtrim(t1.talla)='' and not rtrim(t1.color)=''"
        Return getERPdata(q, 0)
    End Function

    Public Function getERP_comprobarOfertasVigentesTallasyColores(articulo As String, talla As String, color As String, tarifas As String) As SqlClient.SqlDataReader
        ' Returns at most the one current offer for this exact size and colour, using the same
        ' date test as getERP_ofertasVigentes. With OfertasConCampoTarifa a tariff-specific offer
        ' wins over a generic one, then the newest fecha_in; tarifas is trimmed before quoting.
        Dim q As String = "select top 1 t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(articulo, "'", "''") & "' and t1.talla='" & talla.Replace("'", "''") & "' and t1.color='" & color.Replace("'", "''") & "' and t1.fecha_in<='" & Year(Now()) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now()) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2) & "' " &
            IIf(OfertasConCampoTarifa, "and rtrim(t1.tarifa) in ('" & Replace(Trim(tarifas), "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,fecha_in desc", " order by fecha_in desc")
        Return getERPdata(q, 0)
    End Function

    Public Sub generarCodigoQR(articulo As String, codigo As String)

        ' The image path is Servidor\IMAGENES\QR plus Normalizar(articulo) plus .JPG, all
        ' upper-cased. While that file exists, nothing is generated or written to the database.
        If File.Exists(UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG")) = False Then
            ' The image is written before the row is registered, so if GenerarQR raises, no
            ' art_foto row is added.
            GenerarQR(codigo, UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG"))
            ' Inserts or updates the article's linea 100 row in one statement, so repeated runs
            ' never add a second row. Orden 0 makes it eligible for getERP_multiImagen, and the
            ' .JPG ending keeps it out of getERP_docAsociados.
            Dim q = "if Not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(articulo, "'", "''") & "' and linea=100) insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) values ('" & Replace(articulo, "'", "''") & "',100,'" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG") & "',0,0) " &
                "else update [" & Gestion & "].dbo.art_foto set imagen='" & UCase(Servidor & "\IMAGENES\QR" & Normalizar(articulo) & ".JPG") & "' where articulo='" & Replace(articulo, "'", "''") & "' and linea=100 "
            execERP(q, 4)
        End If
    End Sub
End Class
