Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Builds T-SQL text against the databases held in Gestion, Lotes and Comunes and passes it to
    ''' the inherited getERPdata (returns a SqlDataReader), getERPSingleValue or execERP. The
    ''' readers cover offers, reservation prices, the latest stock per article, size and colour, lot
    ''' movements, minimum stock and pending order lines; the subs upsert picture and multicam rows,
    ''' update brands and newsletter contacts, and write StockUltimo on articulo and pvpcol. Text
    ''' values are put into the SQL with each quote either doubled or replaced by '+char(39)+',
    ''' which closes the literal, appends a quote character and reopens it, giving the same stored
    ''' text. Offers count as active when today's date, built as a yyyymmdd string with month and
    ''' day padded to two digits (month 3 becomes 03), lies between fecha_in and fecha_fin. When
    ''' OfertasConCampoTarifa is set, offers for the given tariff sort ahead of tariff-less ones,
    ''' because descending order puts the empty tariff last.
    ''' </summary>
    Function getERP_getArticleOfertas(ByVal codigo, ByVal tarifas) As SqlDataReader
        Return getERPdata("select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(codigo & "", "'", "''") & "' " _
                          & Microsoft.VisualBasic.IIf(Es_EW_Electrodomesticos, "", " and t1.talla='' and t1.color='' ") _
                          & " and t1.fecha_in<='" & Year(Now) & Microsoft.VisualBasic.Right("0" & Month(Now), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now) & Microsoft.VisualBasic.Right("0" & Month(Now), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Day(Now), 2) & "' " _
                          & IIf(OfertasConCampoTarifa, "and rtrim(t1.tarifa) in ('" & Replace(Trim(tarifas), "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc"), 0)
    End Function

    ''' <summary>
    ''' The code is trimmed before the existence check and before the insert, so both use the same
    ''' key. The if/else runs as one batch, so calling this again rewrites the image path of the row
    ''' with linea 100 instead of adding a second one. The path is Servidor\IMAGENES\QR followed by
    ''' the normalized code and .JPG, all upper-cased.
    ''' </summary>
    Sub update_ArticleGenerarQR(ByVal codigo)
        execERP("if not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo='" & Replace(Trim(codigo), "'", "''") & "' and linea=100) " _
                & "insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) " _
                & "values ('" & Replace(Trim(codigo), "'", "''") & "',100,'" & Replace(UCase(Servidor & "\IMAGENES\QR" & Normalizar(Trim(codigo)) & ".JPG"), "'", "''") & "',0,0) " _
                & "else update [" & Gestion & "].dbo.art_foto set imagen='" & Replace(UCase(Servidor & "\IMAGENES\QR" & Normalizar(Trim(codigo)) & ".JPG"), "'", "''") & "' where articulo='" & Replace(Trim(codigo), "'", "''") & "' and linea=100 ", 4)

    End Sub


    ''' <summary>
    ''' The row is keyed by codigo, fichero 'ARTICULO' and campo '###'. If it exists only valor is
    ''' rewritten; otherwise it is inserted. Appending "" to ValorMulticam turns Nothing into an
    ''' empty string before quoting.
    ''' </summary>
    Sub update_ArticleMulticamEurowin(ByVal codigo, ByVal ValorMulticam)
        execERP("if not exists (select codigo from [" & Gestion & "].dbo.multicam where codigo='" & codigo.Replace("'", "'+char(39)+'") & "' and [fichero]='ARTICULO' and campo='###' ) " _
                & "insert into [" & Gestion & "].dbo.multicam ([codigo],[fichero],[campo],[valor]) values " _
                & "('" & codigo.Replace("'", "'+char(39)+'") & "','ARTICULO','###','" & Replace(ValorMulticam & "", "'", "''") & "' ) " _
                & " else update [" & Gestion & "].dbo.multicam set valor='" & Replace(ValorMulticam & "", "'", "''") & "' where codigo='" & codigo.Replace("'", "'+char(39)+'") & "' and [fichero]='ARTICULO' and campo='###' ", 4)
    End Sub


    Sub updateNombreMarca(ByVal nombre, ByVal foto, ByVal internet, ByVal codigo)
        ' This only updates an existing marcas row and never inserts one. Name, photo and code are
        ' trimmed, and internet is stored as 1 when it equals True and as 0 otherwise.
        execERP("update [" & Gestion & "].dbo.marcas set nombre='" & Replace(Trim(nombre), "'", "'+char(39)+'") & "',foto='" & Replace(Trim(foto), "'", "'+char(39)+'") & "',internet=" & IIf(internet = True, 1, 0) & " where codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "'", 4)

    End Sub

    Function getERP_productoReservas(ref As String) As SqlDataReader
        ' Returns the positive price of the article in the tariff read from the TarifaReserva
        ' setting. ref is not trimmed, so it must match articulo exactly.
        Return getERPdata("select t1.articulo,t1.pvp from [" & Gestion & "].dbo.pvp t1 where t1.articulo='" & Replace(ref, "'", "''") & "' and t1.tarifa='" & RecuperarValoresConfiguracion("TarifaReserva", False).ToString & "' and t1.pvp>0", 0)
    End Function

    ''' <summary>
    ''' Counts the rows getERP_StockTallaColores would return, using the same warehouse filter and
    ''' the same latest-date rule.
    ''' </summary>
    Function getERP_StockTallaColores_Count() As Integer
        ' If building the query throws, this fallback is what runs, so the count becomes 1.
        Dim q As String = "select 1"
        Try
            ' Size and colour join the key and the grouping only when the stocks table has a talla
            ' column.
            Dim conTalla As Boolean = existeColumna("stocks", "talla")
            Dim tc As String = If(conTalla, "+talla+color", "")
            Dim gtc As String = If(conTalla, ",talla,color", "")
            ' An AlmacenTienda value of ## means every warehouse except those in AlmacenesExcluir;
            ' a blank list becomes '' so NOT IN stays valid SQL. Any other value selects that
            ' single warehouse. Each row's key ends with the STR of year, month and day. STR pads
            ' each part to ten characters, right-aligned, so string order matches date order.
            q = "select count(*) as num from (select articulo" & gtc & " from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " _
                    & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                        " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                        " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") _
                    & " and articulo" & tc & "+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


            ' The subquery takes the highest date string per article, size, colour, company and
            ' warehouse. Only each group's latest stock rows pass the IN test. HAVING then drops
            ' articles whose total is zero.
            q = q & "(select articulo" & tc & "+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo" & gtc & ",empresa,almacen) group by articulo" & gtc & " having sum(final)<>0) x "

        Catch ex As Exception
            ' After logging, q still holds whatever was assigned last, and that text is what gets
            ' executed.
            myLog("error getERP_StockTallaColores" & ex.ToString, True, True)
        End Try
        ' Val turns a non-numeric or empty result into 0.
        Return Val(getERPSingleValue(q))
    End Function
    ''' <summary>
    ''' Returns one row per article (or article, size and colour) with the summed stock of its
    ''' latest stock entries, ordered by those keys.
    ''' </summary>
    Function getERP_StockTallaColores() As SqlDataReader
        Dim q As String = ""
        Dim r As SqlDataReader
        ' Finds out whether the size column exists by checking Information_Schema; a row means it
        ' does.
        r = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='stocks' and column_name='talla'", 0)
        Try
            If Not r.Read Then
                ' Without size columns, talla and color are returned as empty strings, so callers
                ' read the same four columns either way.
                q = "select articulo,'' as talla,'' as color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " _
                    & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                        " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                        " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") _
                    & " and articulo+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


                ' Same latest-date-per-warehouse rule as in the count query, grouped by article
                ' only.
                q = q & "(select articulo+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,empresa,almacen) group by articulo having sum(final)<>0 order by articulo "
            Else

                q = "select articulo,talla,color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " _
                    & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                        " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                        " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") _
                    & " and articulo+talla+color+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


                ' Here size and colour are part of both the key and the grouping, so each
                ' combination gets its own total.
                q = q & "(select articulo+talla+color+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,talla,color,empresa,almacen) group by articulo,talla,color having sum(final)<>0 order by articulo,talla,color "

            End If
        Catch ex As Exception
            myLog("error getERP_StockTallaColores" & ex.ToString, True, True)
        End Try
        ' The column-check reader is closed before the stock query is opened.
        r.Close()
        Return getERPdata(q, 0)
    End Function

    ''' <summary>
    ''' With op "=" StockUltimo is set to stock. Any other op is put between the column and the
    ''' value, so "-" with 5 gives StockUltimo - 5. Every call is logged first.
    ''' </summary>
    Sub update_articulo_stockultimo(articulo As String, stock As String, Optional op As String = "=")

        myLog("update_articulo_stockultimo:art:" & articulo & "   stock:" & stock & " operacion:" & op, True, True)
        If op = "=" Then
            execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=" & stock & " where codigo='" & Replace(articulo, "'", "''") & "'", 4)
        Else
            ' A zero change would leave the value as it is, so no statement is sent.
            If Val(stock) = 0 Then Exit Sub
            execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=StockUltimo " & op & " " & stock & " where codigo='" & Replace(articulo, "'", "''") & "'", 4)
        End If
    End Sub

    ''' <summary>
    ''' Same as update_articulo_stockultimo but for one pvpcol size and colour. Sizes and colours
    ''' are matched with LIKE, so wildcard characters in them can update several rows.
    ''' </summary>
    Sub update_pvpcol_stockultimo(articulo As String, talla As String, color As String, stock As String, Optional op As String = "=")
        myLog("update_pvpcol_stockultimo:art:" & articulo & " talla:" & talla & " color:" & color & " stock:" & stock & " operacion:" & op, True, True)
        ' Non-numeric stock is ignored before it reaches the SQL.
        If IsNumeric(stock) = False Then Exit Sub
        ' Normalizes the number text, for example "0012" becomes "12".
        stock = Val(stock).ToString
        If op = "=" Then
            execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=" & stock & " where articulo='" & Replace(articulo, "'", "''") & "' and talla like '" & Replace(talla, "'", "''") & "' and color like '" & Replace(color, "'", "''") & "'", 4)
        Else
            If Val(stock) = 0 Then Exit Sub
            execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=StockUltimo " & op & " " & stock & " where articulo='" & Replace(articulo, "'", "''") & "' and talla like '" & Replace(talla, "'", "''") & "' and color like '" & Replace(color, "'", "''") & "'", 4)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds articulo.StockUltimo for articles with lcolor=1 as the sum of their pvpcol size and
    ''' colour stocks. Run it after the pvpcol values have been written.
    ''' </summary>
    Sub update_stockdesdeTallasyColores()

        Try
            ' First sets such articles that appear in pvpcol to 0, so an article with no usable
            ' total still ends at zero.
            execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=0 where codigo in (select articulo from [" & Gestion & "].dbo.pvpcol) and lcolor=1", 4)
            ' MAX per article, size and colour collapses duplicate pvpcol rows, then SUM adds the
            ' combinations. For example, S=2 plus two M rows of 3 gives 5. Nulls count as 0.
            Dim r As SqlDataReader = getERPdata("select articulo,coalesce(sum(coalesce(StockUltimo,0)),0) as StockUltimo from (select articulo,talla,color,max(StockUltimo) as StockUltimo from [" & Gestion & "].dbo.pvpcol group by articulo,talla,color) t group by articulo", 0)
            Try
                While r.Read
                    ' Str writes the number with a leading space and a dot decimal separator. The
                    ' lcolor=1 condition keeps articles without colours untouched.
                    execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=" & Str(r("StockUltimo").ToString) & " where codigo='" & Replace(Trim(r("articulo").ToString), "'", "''") & "' and lcolor=1", 4)
                End While
            Catch ex As Exception
                ' An error here stops the remaining updates, but the reader is still closed below.
                myLog("error en update_stockdesdeTallasyColores " & ex.ToString, True, True)
            End Try
            r.Close()

        Catch ex As Exception
            myLog("error 2 en update_stockdesdeTallasyColores " & ex.ToString, True, True)
        End Try


    End Sub

    Sub initStockTable()
        Dim q As String
        ' An empty result from the INFORMATION_SCHEMA lookup means the table is missing in
        ' Comunes, so it is created with defaults on every column.
        If getERPSingleValue("Select table_name from  [" & Comunes & "].INFORMATION_SCHEMA.TABLES where table_name='EW-Prestashop_StockLotesUbica' ") = "" Then
            q = " CREATE TABLE [" & Comunes & "].[dbo].[EW-Prestashop_StockLotesUbica] ( " _
            & "  [FUSION] [char] (2) DEFAULT (''), " _
            & "  [GRUPO] [char] (2) DEFAULT (''), " _
            & "  [FECHA] [smalldatetime] DEFAULT (getdate()), " _
            & "  [PRIMERA_FECHA] [smalldatetime] DEFAULT (getdate()), " _
            & "  [ALMACEN] [char](2) DEFAULT (''), " _
            & "  [ARTICULO] [char](25) DEFAULT (''), " _
            & "  [TALLA] [char](6) DEFAULT (''), " _
            & "  [COLOR] [char](6) DEFAULT (''), " _
            & "  [LOTE] [char](20) DEFAULT (''), " _
            & "  [UBICA] [char](20) DEFAULT (''), " _
            & "  [UNIDADES] [numeric](15, 4) DEFAULT (0.0000) ) "
            execERP(q, 4)
        End If

        ' The table is emptied on every call, so it must be called before the table is filled.
        q = " truncate table [" & Comunes & "].[dbo].[EW-Prestashop_StockLotesUbica]"

        execERP(q, 4)
    End Sub


    Function getERP_articulo_lotes() As SqlDataReader
        Dim m_sSql As String
        ' Unions lot movements from regularizations, sales and ALR delivery notes, initial stock,
        ' purchases and transfers. The numeric prefix of tipo makes movements of one article on
        ' the same date sort purchases first and regularizations last. Outgoing movements have
        ' negative units. Each transfer gives two rows: a negative one at the source warehouse and
        ' location, and a positive one at the destination. Sales and purchase lots are limited to
        ' the current year's periodo. UNION removes fully identical rows.
        m_sSql = "select '7-REG' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,t1.documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.regulari t1 inner join [" & Lotes & "].dbo.ltregul t2 on t1.almacen=t2.almacen and t1.fecha=t2.fecha and t1.documento=t2.documento and t1.linia=t2.linia " _
          & " union select '4-VEN' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,t1.cliente+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albven t1 inner join [" & Lotes & "].dbo.ltalbve t2 on t1.empresa=t2.empresa and t1.letra=t2.letra and t1.numero=t2.numero and t1.linia=t2.linia and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albven t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.letra=t3.letra " _
          & " union select '5-ALR' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albare t1 inner join [" & Lotes & "].dbo.ltalbre t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia " _
          & " left join [" & Gestion & "].dbo.c_albare t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " union select '6-INI' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,'Inicial EuroWin' as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.stockini t1 inner join [" & Lotes & "].dbo.ltstini t2 on t1.empresa=t2.empresa and t1.fecha=t2.fecha and t1.almacen=t2.almacen and t1.linia=t2.linia " _
          & " union select '1-COM' as tipo,t2.caducidad as primera_fecha,t3.fecha,t2.almacen,t1.proveedor+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albcom t1 inner join [" & Lotes & "].dbo.ltalbco t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia and t1.proveedor=t2.proveedor and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albcom t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.proveedor=t3.proveedor " _
          & " union select '2-TR-' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almorig as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubiorig as ubica,t2.unidades*(-1) as unidades,t1.pmcom as coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia " _
          & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " union select '3-TR+' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almdest as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubidest as ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia" _
          & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " order by articulo,fecha,tipo"

        ' Ordered by article, date and tipo, so a caller can accumulate each article's lots in
        ' sequence.
        Return getERPdata(m_sSql, 0)
    End Function

    Function getERP_RestarStockMin() As SqlDataReader
        Dim q As String
        ' Lists articles with a positive minimum and positive stock. The count function below uses
        ' the same filter, so the two agree.
        q = "select codigo as articulo,minimo,lcolor from [" & Gestion & "].dbo.articulo  where minimo>0 and stockultimo>0"
        Return getERPdata(q, 0)
    End Function
    Function getERP_RestarStockMin_count() As Integer
        Return Val(getERPSingleValue("select count(*) as num from [" & Gestion & "].dbo.articulo  where minimo>0 and stockultimo>0"))
    End Function

    Function getERP_RestarPedive() As SqlDataReader
        ' Sums the still-unserved units of sales order lines per article, size and colour for
        ' EmpresaStock. Testing the header's cancelado and traspasado in WHERE drops lines without
        ' a header despite the LEFT JOIN.
        Return getERPdata("select t1.articulo,t1.talla,t1.color,sum(unidades-servidas) as unidadespedidosventa from [" & Gestion & "].dbo.d_pedive t1 left join [" & Gestion & "].dbo.c_pedive t2 on t1.empresa+t1.letra+t1.numero=t2.empresa+t2.letra+t2.numero where t1.unidades-t1.servidas<>0 and t2.cancelado=0 and t2.traspasado=0 and t1.empresa='" & EmpresaStock & "' group by t1.articulo,t1.talla,t1.color order by t1.articulo", 0)
    End Function
    Function getERP_sumarPediCo() As SqlDataReader
        ' Same as the sales query but for purchase orders, whose headers join on company and
        ' number only.
        Return getERPdata("select t1.articulo,t1.talla,t1.color,sum(unidades-servidas) as unidadespedidoscompra from [" & Gestion & "].dbo.d_pedico t1 left join [" & Gestion & "].dbo.c_pedico t2 on t1.empresa+t1.numero=t2.empresa+t2.numero where t1.unidades-t1.servidas<>0 and t2.cancelado=0 and t2.traspasado=0 and t1.empresa='" & EmpresaStock & "' group by t1.articulo,t1.talla,t1.color order by t1.articulo", 0)
    End Function

    '       Newsletter

    Function getERP_newsletter(cliente As String) As SqlDataReader
        ' The newsletter contact is the cont_cli row of the client whose cargo is NEWSLETTER.
        Return getERPdata("select email,persona from [" & Gestion & "].dbo.cont_cli where cliente='" & Replace(Trim(cliente), "'", "''") & "' and cargo='NEWSLETTER'", 0)
    End Function

    Sub getERP_updateClientNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
        ' Updates only an existing NEWSLETTER row. The name is trimmed and cut to 30 characters
        ' before quotes are replaced, so the replacement does not count against that length.
        execERP("update [" & Gestion & "].dbo.cont_cli set email='" & Replace(Trim(EmailCliente), "'", "'+char(39)+'") & "',persona='" & Replace(Microsoft.VisualBasic.Left(Trim(NombreCliente), 30), "'", "'+char(39)+'") & "' where cliente='" & Replace(Trim(cliente), "'", "''") & "' and cargo='NEWSLETTER'", 4)
    End Sub



End Class
