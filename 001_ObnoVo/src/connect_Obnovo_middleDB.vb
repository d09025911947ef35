' Reads article stock and a few catalogue details from an ERP SQL Server database, through a class
' that extends Connect_ERP_BBDD. The constructor hands its connection arguments to the base class
' and builds a connect_Obnovo_Database in myEU from the same values. Queries are written as T-SQL
' text against the catalog named by Gestion and passed to getERPdata for readers,
' getERPSingleValue for a single value, or execERP for updates. The stock counter and the stock
' reader apply the same filter: the company in EmpresaStock, a warehouse choice read from
' configuration, and each warehouse's latest stock day. Both therefore select the same set of
' article rows.
Imports Microsoft.VisualBasic.CompilerServices
Imports MySql.Data.MySqlClient

Imports System.Data.SqlClient

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports MetroFramework

Imports WinSCP
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec
Imports System.Net.Http


Partial Public Class connect_Obnovo_middleDB


    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' The base connection and the myEU object get identical server, tabla, user, pwd and i values.
    ''' When the optional arguments are omitted, user and pwd are empty strings and i is False for
    ''' both objects.
    ''' </summary>
    Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)
        MyBase.New(server, tabla, user, pwd, i)
        myEU = New connect_Obnovo_Database(server, tabla, user, pwd, i)
    End Sub

    Sub reset_Article_categories()
        myLog("reset_Article_categories() no implementado", True, True)
    End Sub
    function getERP_almacenes(optional soloActivos as Boolean=true, optional soloStock as Boolean=false) AS System.Data.SqlClient.SqlDataReader
        myLog(" getERP_almacenes no implementado", True, True)
    End function
    sub reset_Article_Marcas()
        myLog("reset_Article_Marcas no implementado", True, True)
    End Sub
    Sub update_Article_Marcas(item)
        myLog("update_Article_Marcas no implementado", True, True)
    End Sub
    Sub update_ArticlePVPEurowin(codigo, precio)
        myLog("update_ArticlePVPEurowin no implementado", True, True)
    End Sub
    Sub update_ArticleBarrasEurowin(codigo, Ean13)
        myLog("update_ArticleBarrasEurowin no implementado", True, True)
    End Sub
    Sub update_ArticleEurowin(codigo, nombrearticulo, tipo_iva, familia, marca, peso, observacion, wholesale_price, id_product)
        myLog("update_ArticleEurowin no implementado", True, True)
    End Sub

    sub update_LineaTarifaInexistente()
        myLog("update_LineaTarifaInexistente no implementado", True, True)
    End sub
    function getERP_getTarifasDatalist(p0 As Object, p1 As Object, p2 As Object) As System.Data.SqlClient.SqlDataAdapter
        myLog("getERP_getTarifasDatalist no implementado", True, True)
    End function
    function getERP_getarticulosDatalist() As System.Data.SqlClient.SqlDataAdapter
        myLog("getERP_getarticulosDatalist no implementado", True, True)
    End function
    Function getERP_getArticuloDetails(CodigoArticulo, p1, p2) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloDetails no implementado", True, True)
    End Function
    function getERP_getArticuloEAN(CodigoArticulo) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloEAN no implementado", True, True)
    End function
    function getERP_getArticuloPvp(CodigoArticulo) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloPvp no implementado", True, True)
    End function
    function getERP_getArticuloTarifaPredet() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloTarifaPredet no implementado", True, True)
    End function
    function getERP_getArticuloTarifasPvpR() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloTarifasPvpR no implementado", True, True)
    End function
    Function getERP_getArticuloMultipleImagen(codigo As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloMultipleImagen no implementado", True, True)
    End Function

    Function getERP_getArticuloMultipleImagen2(codigo As String, opcion As Boolean) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloMultipleImagen2 no implementado", True, True)
    End Function


    Function getERP_getArticuloVideosYoutube(codigo As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloVideosYoutube no implementado", True, True)
        ' CHARINDEX on lower(IMAGEN) matches any image entry that contains youtube.com in any
        ' letter case, anywhere in the text. The code is trimmed and each single quote is doubled
        ' so that it stays inside the SQL literal: a code of AB'1 becomes 'AB''1'. Rows come back
        ' in linea order.
        Dim sTmp As String = "SELECT * FROM [" & Gestion & "].DBO.ART_FOTO WHERE CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Replace(Trim(codigo), "'", "''") & "' order by linea"
        Return getERPdata(sTmp, 0)
    End Function
    function getERP_getArticuloPRoveedordDet(codigo As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloPRoveedordDet no implementado", True, True)
    End function
    function getERP_getArticuloMarca(codigo As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticuloMarca no implementado", True, True)
    End function
    function getERP_getArticleTipoIva(tipo_iva) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticleTipoIva no implementado", True, True)
    End function
    function getERP_getArticleTallaPvp(codigo, tarifa, ArticuloPrecioTallaColor) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticleTallaPvp no implementado", True, True)
    End function
    function getERP_getArticlePvp(codigo, tarifa, ArticuloPrecioTallaColor) As String
        myLog("getERP_getArticlePvp no implementado", True, True)
    End function
    function getERP_getArticleOfertas(codigo, tarifas) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_getArticleOfertas no implementado", True, True)
    End function
    Sub update_ArticleGenerarQR(codigo)
        myLog("update_ArticleGenerarQR no implementado", True, True)
    End Sub
    Sub update_ArticleMulticamEurowin(codigo, ValorMulticam)
        myLog("update_ArticleMulticamEurowin no implementado", True, True)
    End Sub

    Sub updateNombreMarca(nombre, foto, internet, codigo)
        myLog("updateNombreMarca no implementado", True, True)
    End Sub
    Function getERP_productoReservas([ref] As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_productoReservas no implementado", True, True)
    End Function
    ''' <summary>
    ''' Counts the stock rows that getERP_StockTallaColores would read, using the same warehouse and
    ''' latest-date filter, one for each article (or size and colour) with a non-zero total.
    ''' </summary>
    Function getERP_StockTallaColores_Count() As Integer
        Dim qry As String = "select 1"
        ' Stays False when the stocks table has no talla column. In that case the count groups by
        ' articulo alone.
        Dim conTalla As Boolean = False
        Try
            ' The key holds talla and color when the stocks table has a talla column, as in
            ' getERP_StockTallaColores.
            Dim rs As System.Data.SqlClient.SqlDataReader = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='stocks' and column_name='talla'", 0)
            ' Information_Schema.Columns returns a row only when a table named stocks in that
            ' catalog has a talla column. Reading one row is therefore enough to decide, and the
            ' reader is closed straight after.
            conTalla = rs.Read
            rs.Close()

            ' VB's IIf evaluates every argument, so both configuration lookups run whichever
            ' warehouse branch is taken. An exception in either lookup ends the build.
            ' AlmacenTienda set to ## means all warehouses except those in AlmacenesExcluir. That
            ' value is pasted raw inside in(...), so it must already be a quoted, comma-separated
            ' list such as '02','05'. An empty value becomes in (''), which excludes only a blank
            ' warehouse code. Any other AlmacenTienda, for example 01, limits rows to
            ' almacen='01'.
            qry = "select count(*) as num from (select articulo" & IIf(conTalla, ",talla,color", "") & " from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " &
                                 IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                                    " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                                    " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") &
                                 " and articulo+" & IIf(conTalla, "talla+color+", "") & "empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


            ' SQL Server's str() right-aligns a number in ten characters. Each date part therefore
            ' has a fixed width and sorts like a number: str(5) is nine spaces and a 5, str(12) is
            ' eight spaces and 12, and the space sorts before the 1. The max of the joined key is
            ' thus the latest day for each article (and size and colour when present), company and
            ' warehouse, and only rows from that
            ' day pass the filter. Time of day is ignored, so several rows on that day all pass.
            ' The subquery groups across all companies, while the outer filter keeps only
            ' EmpresaStock.
            qry &= "(select articulo+" & IIf(conTalla, "talla+color+", "") & "empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo," & IIf(conTalla, "talla,color,", "") & "empresa,almacen) group by articulo" & IIf(conTalla, ",talla,color", "") & " having sum(final)<>0) x "
        Catch ex As Exception
            ' The exception is logged and not rethrown. The count then runs with qry as it stood
            ' when the failure happened.
            myLog("error getERP_StockTallaColores" & ex.ToString, True, True)
        End Try
        ' Val reads the leading number of the returned value. Text that does not start with a
        ' number yields 0, and CInt turns the Double into an Integer.
        Return CInt(Val(getERPSingleValue(qry)))
    End Function
    ''' <summary>
    ''' Returns a reader with the columns articulo, talla, color and stock, one row for each article
    ''' (or article, size and colour) whose summed latest-day stock is non-zero. It uses the same
    ''' filter as getERP_StockTallaColores_Count. The branch depends on whether the stocks table has
    ''' a talla column.
    ''' </summary>
    Function getERP_StockTallaColores() As System.Data.SqlClient.SqlDataReader
        Dim qry As String = ""
        ' This lookup is opened outside the Try. A failure here reaches the caller instead of
        ' being logged, and rs is left Nothing for the Close below.
        Dim rs As System.Data.SqlClient.SqlDataReader = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='stocks' and column_name='talla'", 0)
        Try

            ' No row means the stocks table lacks a talla column. That branch returns talla and
            ' color as empty strings, so callers always get the same four columns.
            If Not rs.Read Then
                ' Example: article X has rows in warehouse 01 dated day 1 (final 5) and day 2
                ' (final 7), and one row in warehouse 02 dated day 3 (final 2). The latest-day
                ' filter keeps day 2 for 01 and day 3 for 02. X is returned with stock 9. If the
                ' kept rows summed to 0, X would be dropped by the having clause.
                qry = "select articulo,'' as talla,'' as color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " &
                                     IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                                        " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                                        " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") &
                                     " and articulo+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


                ' The subquery gives one key per article, company and warehouse, built from the
                ' latest date among all that group's rows. The outer filter then keeps only
                ' EmpresaStock and the chosen warehouses.
                qry &= "(select articulo+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,empresa,almacen) group by articulo having sum(final)<>0 order by articulo "

            Else

                ' With sizes and colours, talla and color join the matching key. Each warehouse's
                ' latest day is therefore found separately for every size and colour of an
                ' article, not once for the whole article.
                qry = "select articulo,talla,color,sum(final) as stock from [" & Gestion & "].[dbo].stocks where empresa='" & EmpresaStock & "' " &
                                     IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##",
                                        " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ",
                                        " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") &
                                     " and articulo+talla+color+empresa+almacen+str(year(fecha))+str(month(fecha))+str(day(fecha)) in  "


                ' Grouping and ordering by articulo, talla, color gives one row per combination,
                ' sorted so that all rows of an article come together.
                qry &= "(select articulo+talla+color+empresa+almacen+max(str(year(fecha))+str(month(fecha))+str(day(fecha))) from [" & Gestion & "].[dbo].stocks group by articulo,talla,color,empresa,almacen) group by articulo,talla,color having sum(final)<>0 order by articulo,talla,color "

            End If

        Catch ex As Exception
            ' The error is logged and not rethrown. The query below then runs with qry as built up
            ' to that point.
            myLog("error getERP_StockTallaColores" & ex.ToString, True, True)
        End Try
        ' The column lookup reader is closed before the stock query is opened, so only the
        ' returned reader stays open. The caller owns that reader and must close it.
        rs.Close()
        Return getERPdata(qry, 0)
    End Function
    Sub update_articulo_stockultimo(articulo As String, stock As String, Optional op As String = "=")
        myLog("update_articulo_stockultimo no implementado", True, True)
    End Sub
    Sub update_pvpcol_stockultimo(articulo As String, talla As String, color As String, stock As String, Optional op As String = "=")
        myLog("update_pvpcol_stockultimo no implementado", True, True)
    End Sub
    Sub update_stockdesdeTallasyColores()
         myLog("update_stockdesdeTallasyColores no implementado", True, True)
    End Sub
    Sub initStockTable()
        myLog("initStockTable no implementado", True, True)
    End Sub

    Function getERP_articulo_lotes() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_articulo_lotes no implementado", True, True)
    End Function

    function getERP_RestarStockMin() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_RestarStockMin no implementado", True, True)
    End function
    Function getERP_RestarStockMin_count() As Integer
        myLog("getERP_RestarStockMin_count no implementado", True, True)
    End Function
    function getERP_RestarPedive() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_RestarPedive no implementado", True, True)
    End function
    function getERP_sumarPediCo() As System.Data.SqlClient.SqlDataReader
        myLog("getERP_sumarPediCo no implementado", True, True)
    End function

    function getERP_newsletter(cliente As String) As System.Data.SqlClient.SqlDataReader
        myLog("getERP_newsletter no implementado", True, True)
    End function
    Sub getERP_updateClientNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
         myLog("getERP_updateClientNewsletter no implementado", True, True)
    End Sub
    Sub getERP_clearClientNewsletter(cliente As String)
         myLog("getERP_clearClientNewsletter no implementado", True, True)
    End Sub
    Sub getERP_crearClienteNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
         myLog("getERP_crearClienteNewsletter no implementado", True, True)
    End Sub

    Sub set_Article_category(item As System.Data.DataRow, Optional myfilter As String = " 1=1 ")
         myLog("set_Article_category no implementado", True, True)
    End Sub

    Sub empty_StockValues()

        ' Neither update has a where clause, so StockUltimo is set to 0 on every row of articulo,
        ' then of pvpcol, in that order.
        execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=0 ", 4)
        execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=0 ", 4)
    End Sub

    Public Function getERP_getArticulo(codigo As Object) As String
        myLog("getERP_getArticulo no implementado", True, True)
    End Function

    Public Function getERP_findArticulo(ListaReferencias As Object) As String
        myLog("getERP_findArticulo no implementado", True, True)
    End Function

    Public Function getERP_setNombreArticulo(codigo As Object, nombre As Object) As String
        myLog("getERP_setNombreArticulo no implementado", True, True)
    End Function

    Public Function getERP_getObservacioArticulo(CodigoImportar As Object, nombre As Object, idioma As Object) As String
        myLog("getERP_getObservacioArticulo no implementado", True, True)
    End Function

    Public Sub getERP_updateObservacioArticulo(CodigoImportar As Object, ObservacionTotal As Object, idioma As Object)
        myLog("getERP_updateObservacioArticulo no implementado", True, True)
    End Sub

    Public Sub getERP_importarDatos(CodigoImportar As Object, Metatitulo As Object, Metadescription As Object, MetaKeywords As Object, ImagenImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, UltCosteImportar As Object, UbicacionImportar As Object, FechaBajaImportar As Object, FechaAltaImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, Dto1_compraImportar As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        myLog("getERP_importarDatos no implementado", True, True)
    End Sub


    Public Sub getERP_importardatos2(CodigoImportar As Object, AlmacenImportar As Object, StockImportar As Object, FechaStockImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, EmpresaImportar As Object, UltCosteImportar As Object, Dto1_compraImportar As Object, LineaRegulari As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        myLog("getERP_importardatos2 no implementado", True, True)
    End Sub

    Public Sub getERP_importarVacioArticulo(TieneNombre2Articulo As Object, CodigoImportar As Object, DefinicionImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, UltCosteImportar As Object, UbicacionImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, ImagenImportar As Object)
        myLog("getERP_importarVacioArticulo no implementado", True, True)
    End Sub


    Public Sub getERP_insertArticulo(CodigoImportar As Object, DefinicionImportar As Object, idioma As Object)
        myLog("getERP_insertArticulo no implementado", True, True)
    End Sub

    Public Function GetERP_getTarifa(codigo As Object) As String
        myLog("GetERP_getTarifa no implementado", True, True)
    End Function

    Public Function getERP_getProveedor(codigo As Object) As String
        myLog("getERP_getProveedor no implementado", True, True)
    End Function

    Public Function getERP_getFamilia(codigo As Object) As String
        myLog("getERP_getFamilia no implementado", True, True)
    End Function

    Public Function getERP_getSubFamilia(codigo As Object) As String
        myLog("getERP_getSubFamilia no implementado", True, True)
    End Function

    Public Function getERP_getMarca(codigo As Object) As String
        myLog("getERP_getMarca no implementado", True, True)
    End Function

    Public Function getERP_getCaracteristica(codigo As Object) As String
        myLog("getERP_getCaracteristica no implementado", True, True)
    End Function

    Public Function getERP_getTipo_iva(codigo As Object) As String
        myLog("getERP_getTipo_iva no implementado", True, True)
    End Function

    Public Function getERP_getTipo_iva_byIVA(rate As String) As String
        myLog("getERP_getTipo_iva_byIVA no implementado", True, True)
    End Function

    Public Function getERP_setTipo_iva(codigo As Object, val As Object) As String
        myLog("getERP_setTipo_iva no implementado", True, True)
    End Function

    Public Sub GetERP_crearFamilia(NombreFamiliaImportar As Object)
        myLog("GetERP_crearFamilia no implementado", True, True)
    End Sub

    Public Sub getERP_crearSubFamilia(NombreSubfamiliaImportar As Object)
        myLog("getERP_crearSubFamilia no implementado", True, True)
    End Sub

    Public Sub getERP_crearMarca(NombreMarcaImportar As Object)
        myLog("getERP_crearMarca no implementado", True, True)
    End Sub

    Public Sub getERP_crearCaracteristica(NombreCaracteristicaImportar As Object)
        myLog("getERP_crearCaracteristica no implementado", True, True)
    End Sub


    Sub cleanupPostExport()
         myLog("cleanupPostExport no implementado", True, True)
    End Sub


    Function getERP_listatarifas() As SqlDataReader
        myLog("getERP_listatarifas no implementado", True, True)
    End Function

    Function getERP_tarifas() As SqlDataReader
        myLog("getERP_tarifas no implementado", True, True)
    End Function

    Function GetERP_codigosPaises(s As Object) As SqlDataReader
        myLog("GetERP_codigosPaises no implementado", True, True)
    End Function

    Function getERP_codigosClientes(codigoew2 As Object) As SqlDataReader
        myLog("getERP_codigosClientes no implementado", True, True)
    End Function


    Function getERP_tipo_iva() As SqlDataReader
        myLog("getERP_tipo_iva no implementado", True, True)
    End Function

    Public Sub GetERP_AsignamosCategoriaProd()
        myLog("GetERP_AsignamosCategoriaProd no implementado", True, True)
    End Sub

    Public Sub getERP_updateFotoMarca(marca As String, RutaimagenEuroWin As String)
        myLog("getERP_updateFotoMarca no implementado", True, True)
    End Sub


    Sub getERP_importarMarca(CodigoMarca As String, RutaimagenEuroWin As String, nombre As String)
        myLog("getERP_importarMarca no implementado", True, True)
    End Sub


    Public Function getERP_marca(marca As String) As SqlDataReader
        myLog("getERP_marca no implementado", True, True)
    End Function


    Public Function getERP_marca2(nombre As String) As String
        myLog("getERP_marca2 no implementado", True, True)
    End Function

    Public Function getERP_foto(marca As String) As SqlDataReader
        myLog("getERP_foto no implementado", True, True)
    End Function

    Function getERP_codigosMarca() As SqlDataReader
        myLog("getERP_codigosMarca no implementado", True, True)
    End Function


    Public Function getERP_ArticulosASubir(Optional ByVal articulo As String = "") As SqlDataReader
        myLog("getERP_ArticulosASubir no implementado", True, True)
    End Function

    Public Function getERP_TarifaPVPR() As SqlDataReader
        myLog("getERP_TarifaPVPR no implementado", True, True)
    End Function

    Public Function getERP_imagen(articulo As String) As SqlDataReader
        myLog("getERP_imagen no implementado", True, True)
    End Function

    Public Function getERP_multiImagen(articulo As String) As SqlDataReader
        myLog("getERP_multiImagen no implementado", True, True)
    End Function


    Public Function getERP_escandallos() As SqlDataReader
        myLog("getERP_escandallos no implementado", True, True)
    End Function
    Function getERP_escandallos_count() As Integer
        myLog("getERP_escandallos_count no implementado", True, True)
    End Function

    Public Function getERP_videosYoutube(articulo As String) As SqlDataReader
        myLog("getERP_videosYoutube no implementado", True, True)
    End Function


    Public Function getERP_pvp_pvpr(articulo As String) As SqlDataReader
        myLog("getERP_pvp_pvpr no implementado", True, True)
    End Function

    Public Function getERP_comprobarPedidoCancelado(id_order As String) As SqlDataReader
        myLog("getERP_comprobarPedidoCancelado no implementado", True, True)
    End Function

    Public Function getERP_comprobarPedidoEstado(id_order As String) As SqlDataReader
        myLog("getERP_comprobarPedidoEstado no implementado", True, True)
    End Function
   
    Public Function getERP_pvp_pvpr_montaje(articulo As String, tarifa As String) As SqlDataReader
        myLog("getERP_pvp_pvpr_montaje no implementado", True, True)
    End Function


    Public Function getERP_preciostallasycolores(articulo As String, tarifa As String) As SqlDataReader
        myLog("getERP_preciostallasycolores no implementado", True, True)
    End Function

    Public Function getERP_tieneReservas() As SqlDataReader
        myLog("getERP_tieneReservas no implementado", True, True)
    End Function

    Public Function getERP_docAsociados(articulo As String) As SqlDataReader
        myLog("getERP_docAsociados no implementado", True, True)
    End Function

    Public Function getERP_multiIdiomas(articulo As String, idioma As String) As SqlDataReader
        myLog("getERP_multiIdiomas no implementado", True, True)
    End Function

    Public Function getERP_ofertasVigentes(articulo As String, tarifa As String) As SqlDataReader
        myLog("getERP_ofertasVigentes no implementado", True, True)
    End Function

    Public Function getERP_subirOfertasTallasyColores(articulo As String, tarifa As String) As SqlDataReader
        myLog("getERP_subirOfertasTallasyColores no implementado", True, True)
    End Function


    Public Function getERP_comprobarOfertasVigentesTallasyColores(articulo As String, talla As String, color As String, tarifas As String) As SqlDataReader
        myLog("getERP_comprobarOfertasVigentesTallasyColores no implementado", True, True)
    End Function


    Public Sub generarCodigoQR(articulo As String, codigo As String)
        myLog("generarCodigoQR no implementado", True, True)
    End Sub

    Public Function geterp_getPVP(articulo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlDataReader
        myLog("geterp_getPVP no implementado", True, True)
    End Function

    Public Sub guardarTextosTraducidos(codigo As Object, MultiIdi As Object, DtProductoIdiomas As Object, X As Object)
        myLog("guardarTextosTraducidos no implementado", True, True)
    End Sub

    Public Function getErp_datosMarca(codigo As Object) As SqlDataReader
        ' Appending an empty string turns a Nothing code into empty text before quotes are
        ' doubled. The coalesce calls return '' for a missing foto and 0 for a missing internet
        ' flag, so readers of the row get text and a number without checking for nulls. The reader
        ' is returned by assigning to the function name.
        getErp_datosMarca = getERPdata("select codigo,nombre,coalesce(foto,'') as foto,coalesce(internet,0) as internet from [" & Gestion & "].dbo.marcas where codigo='" & Replace(codigo & "", "'", "''") & "'", 0)
    End Function

    Public Sub guardarImagenes2(codigo As Object, DataGridView17 As Object, img As Object)
        myLog("guardarImagenes2 no implementado", True, True)
    End Sub

    Public Sub resetItemsPvpCol()
        myLog("resetItemsPvpCol no implementado", True, True)
    End Sub

    Public Sub checkPuntoVerde(codigo As String)
        myLog("checkPuntoVerde no implementado", True, True)
    End Sub

    Public Sub updatePVPTarifa(valor As Object, codigo As Object, tarifa As Object)
        myLog("updatePVPTarifa no implementado", True, True)
    End Sub
End Class
