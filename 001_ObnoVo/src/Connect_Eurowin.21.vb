Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Stock"

    ''' <summary>
    ''' Stock values go back to 0 before the stock passes write them, so an article with no row in
    ''' any pass does not keep an old figure.
    ''' </summary>
    Public Sub empty_StockValues()
        execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=0 ", 4)
        execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=0 ", 4)
    End Sub

    ''' <summary>
    ''' The warehouse condition of the stock queries: the shop warehouse, or with AlmacenTienda "##"
    ''' every warehouse outside AlmacenesExcluir.
    ''' </summary>
    Private Function filtroAlmacenStock(pares As List(Of Object)) As String
        If RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##" Then
            Return " and almacen not in (" & parametrosLista(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString, "@excluir", pares) & ") "
        End If
        pares.Add("@almacen")
        pares.Add(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString)
        Return " and almacen=@almacen "
    End Function

    ''' <summary>
    ''' Counts the rows getERP_StockTallaColores returns: one for each article (or size and colour)
    ''' with a non-zero total over the latest days of the allowed warehouses of the stock company.
    ''' </summary>
    Public Function getERP_StockTallaColores_Count() As Integer
        Dim pares As New List(Of Object) From {"@empresa", EmpresaStock}
        Dim tc As String = If(existeColumna(Gestion, "stocks", "talla"), "+talla+color", "")
        Dim gtc As String = If(tc = "", "", ",talla,color")
        Dim sql As String = "select count(*) as num from (select articulo" & gtc & " from [" & Gestion & "].[dbo].stocks where empresa=@empresa " & filtroAlmacenStock(pares) &
            " and articulo" & tc & "+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in " &
            "(select articulo" & tc & "+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo" & gtc & ",empresa,almacen) group by articulo" & gtc & " having sum(final)<>0) x"
        Return Val(getERPSingleValueParametros(sql, pares.ToArray))
    End Function

    ''' <summary>
    ''' The stock of each article (blank size and colour) or of each size and colour when the
    ''' stocks table has them, summed over the allowed warehouses from each one's latest day. Zero
    ''' totals are left out.
    ''' </summary>
    Public Function getERP_StockTallaColores() As SqlDataReader
        Dim pares As New List(Of Object) From {"@empresa", EmpresaStock}
        Dim sql As String
        If Not existeColumna(Gestion, "stocks", "talla") Then
            sql = "select articulo,'' as talla,'' as color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa=@empresa " & filtroAlmacenStock(pares) &
                " and articulo+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in " &
                "(select articulo+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,empresa,almacen) group by articulo having sum(final)<>0 order by articulo "
        Else
            sql = "select articulo,talla,color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa=@empresa " & filtroAlmacenStock(pares) &
                " and articulo+talla+color+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in " &
                "(select articulo+talla+color+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,talla,color,empresa,almacen) group by articulo,talla,color having sum(final)<>0 order by articulo,talla,color "
        End If
        Return getERPdataParametros(sql, pares.ToArray)
    End Function

    ''' <summary>
    ''' op "=" sets the article's StockUltimo; "+" and "-" add or subtract the units (0 units change
    ''' nothing).
    ''' </summary>
    Public Sub update_articulo_stockultimo(articulo As String, stock As String, Optional op As String = "=")
        myLog("update_articulo_stockultimo:art:" & articulo & "   stock:" & stock & " operacion:" & op, True, True)
        If op = "=" Then
            execERPParametros("update [" & Gestion & "].dbo.articulo set StockUltimo=@stock where codigo=@articulo", "@stock", Val(stock), "@articulo", Trim(articulo))
        ElseIf op = "+" Or op = "-" Then
            If Val(stock) = 0 Then Exit Sub
            execERPParametros("update [" & Gestion & "].dbo.articulo set StockUltimo=coalesce(StockUltimo,0) " & op & " @stock where codigo=@articulo", "@stock", Val(stock), "@articulo", Trim(articulo))
        End If
    End Sub

    ''' <summary>
    ''' As update_articulo_stockultimo for the size and colour rows of the article; "%" as size or
    ''' colour takes every one.
    ''' </summary>
    Public Sub update_pvpcol_stockultimo(articulo As String, talla As String, color As String, stock As String, Optional op As String = "=")
        myLog("update_pvpcol_stockultimo:art:" & articulo & " talla:" & talla & " color:" & color & " stock:" & stock & " operacion:" & op, True, True)
        If IsNumeric(stock) = False Then Exit Sub
        Dim donde As String = " where articulo=@articulo and rtrim(talla) like @talla and rtrim(color) like @color"
        If op = "=" Then
            execERPParametros("update [" & Gestion & "].dbo.pvpcol set StockUltimo=@stock" & donde, "@stock", Val(stock), "@articulo", Trim(articulo), "@talla", Trim(talla), "@color", Trim(color))
        ElseIf op = "+" Or op = "-" Then
            If Val(stock) = 0 Then Exit Sub
            execERPParametros("update [" & Gestion & "].dbo.pvpcol set StockUltimo=coalesce(StockUltimo,0) " & op & " @stock" & donde, "@stock", Val(stock), "@articulo", Trim(articulo), "@talla", Trim(talla), "@color", Trim(color))
        End If
    End Sub

    ''' <summary>
    ''' A size and colour article gets as stock the sum of its sizes and colours. Each one's stock is
    ''' on its row of every tariff, so the rows of the shop tariff are summed.
    ''' </summary>
    Public Sub update_stockdesdeTallasyColores()
        Try
            execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=0 where codigo in (select articulo from [" & Gestion & "].dbo.pvpcol) and lcolor=1", 4)
            Dim sumas As New DataTable
            getERPdataAdapterParametros("select articulo,coalesce(sum(coalesce(StockUltimo,0)),0) as StockUltimo from [" & Gestion & "].dbo.pvpcol where tarifa=@tarifa group by articulo", "@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString).Fill(sumas)
            For Each fila As DataRow In sumas.Rows
                execERPParametros("update [" & Gestion & "].dbo.articulo set StockUltimo=@stock where codigo=@articulo and lcolor=1", "@stock", fila("StockUltimo"), "@articulo", Trim(fila("articulo").ToString))
            Next
        Catch ex As Exception
            myLog("error en update_stockdesdeTallasyColores " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' The lot and location stock table, created the first time and emptied on every run.
    ''' </summary>
    Public Sub initStockTable()
        If getERPSingleValueParametros("Select table_name from [" & Comunes & "].INFORMATION_SCHEMA.TABLES where table_name=@tabla", "@tabla", "EW-Prestashop_StockLotesUbica") = "" Then
            execERP(" CREATE TABLE [" & Comunes & "].[dbo].[EW-Prestashop_StockLotesUbica] ( " _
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
            & "  [UNIDADES] [numeric](15, 4) DEFAULT (0.0000) ) ", 4)
        End If
        execERP(" truncate table [" & Comunes & "].[dbo].[EW-Prestashop_StockLotesUbica]", 4)
    End Sub

    ''' <summary>
    ''' Every lot movement of the year, tagged 1-COM to 7-REG; the caller keeps a running total per
    ''' warehouse, article, size, colour, location and lot in that order.
    ''' </summary>
    Public Function getERP_articulo_lotes() As SqlDataReader
        Return getERPdata("select '7-REG' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,t1.documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.regulari t1 inner join [" & Lotes & "].dbo.ltregul t2 on t1.almacen=t2.almacen and t1.fecha=t2.fecha and t1.documento=t2.documento and t1.linia=t2.linia " _
          & " union select '4-VEN' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,t1.cliente+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albven t1 inner join [" & Lotes & "].dbo.ltalbve t2 on t1.empresa=t2.empresa and t1.letra=t2.letra and t1.numero=t2.numero and t1.linia=t2.linia and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albven t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.letra=t3.letra " _
          & " union select '5-ALR' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades*(-1) as unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albare t1 inner join [" & Lotes & "].dbo.ltalbre t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia " _
          & " left join [" & Gestion & "].dbo.c_albare t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " union select '6-INI' as tipo,t2.caducidad as primera_fecha,t1.fecha,t1.almacen,'Inicial EuroWin' as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.pmcom,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.stockini t1 inner join [" & Lotes & "].dbo.ltstini t2 on t1.empresa=t2.empresa and t1.fecha=t2.fecha and t1.almacen=t2.almacen and t1.linia=t2.linia " _
          & " union select '1-COM' as tipo,t2.caducidad as primera_fecha,t3.fecha,t2.almacen,t1.proveedor+'-'+ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubica,t2.unidades,t1.coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albcom t1 inner join [" & Lotes & "].dbo.ltalbco t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia and t1.proveedor=t2.proveedor and t2.periodo=year(GETDATE()) left join [" & Gestion & "].dbo.c_albcom t3 on t1.empresa=t3.empresa and t1.numero=t3.numero and t1.proveedor=t3.proveedor " _
          & " union select '2-TR-' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almorig as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubiorig as ubica,t2.unidades*(-1) as unidades,t1.pmcom as coste,t1.unidades*(-1) as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia " _
          & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " union select '3-TR+' as tipo,t2.caducidad as primera_fecha,t3.fecha,t3.almdest as almacen,ltrim(rtrim(t1.numero)) as documento,t1.linia,t1.articulo,t1.talla,t1.color,t2.lote,t2.ubidest as ubica,t2.unidades,t1.pmcom as coste,t1.unidades as unidadeslinea from [" & Gestion & "].dbo.d_albatr t1 inner join [" & Lotes & "].dbo.ltalbtr t2 on t1.empresa=t2.empresa and t1.numero=t2.numero and t1.linia=t2.linia" _
          & " left join [" & Gestion & "].dbo.c_albatr t3 on t1.empresa=t3.empresa and t1.numero=t3.numero " _
          & " order by articulo,fecha,tipo", 0)
    End Function

    ''' <summary>
    ''' Articles with a safety minimum and stock, whose minimum is subtracted from what is uploaded.
    ''' </summary>
    Public Function getERP_RestarStockMin() As SqlDataReader
        Return getERPdata("select codigo as articulo,minimo,lcolor from [" & Gestion & "].dbo.articulo where minimo>0 and stockultimo>0", 0)
    End Function

    Public Function getERP_RestarStockMin_count() As Integer
        Return Val(getERPSingleValue("select count(*) as num from [" & Gestion & "].dbo.articulo where minimo>0 and stockultimo>0"))
    End Function

    ''' <summary>
    ''' Units still to serve of the open sales orders of the stock company (not cancelled, not
    ''' passed to a delivery note), per article, size and colour.
    ''' </summary>
    Public Function getERP_RestarPedive() As SqlDataReader
        Return getERPdataParametros("select t1.articulo,t1.talla,t1.color,sum(t1.unidades-t1.servidas) as unidadespedidosventa from [" & Gestion & "].dbo.d_pedive t1 left join [" & Gestion & "].dbo.c_pedive t2 on t1.empresa=t2.empresa and t1.letra=t2.letra and t1.numero=t2.numero where t1.unidades-t1.servidas<>0 and t2.cancelado=0 and t2.traspasado=0 and t1.empresa=@empresa group by t1.articulo,t1.talla,t1.color order by t1.articulo", "@empresa", EmpresaStock)
    End Function

    ''' <summary>
    ''' Units still to receive of the open purchase orders of the stock company.
    ''' </summary>
    Public Function getERP_sumarPediCo() As SqlDataReader
        Return getERPdataParametros("select t1.articulo,t1.talla,t1.color,sum(t1.unidades-t1.servidas) as unidadespedidoscompra from [" & Gestion & "].dbo.d_pedico t1 left join [" & Gestion & "].dbo.c_pedico t2 on t1.empresa=t2.empresa and t1.numero=t2.numero where t1.unidades-t1.servidas<>0 and t2.cancelado=0 and t2.traspasado=0 and t1.empresa=@empresa group by t1.articulo,t1.talla,t1.color order by t1.articulo", "@empresa", EmpresaStock)
    End Function

#End Region

End Class
