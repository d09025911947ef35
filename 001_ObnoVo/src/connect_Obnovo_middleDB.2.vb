' Partial class built on Connect_ERP_BBDD that serves the store tool's data requests against an
' ERP database on SQL Server. The table database is named by Gestion, and Comunes is used for
' shared tables such as colours and fiscal years. Working members build SQL text and either run it
' through getERPdata, getERPSingleValue, execERP and Cargar_Combo, or return a SqlDataAdapter
' bound to getConexioLliure(0) for the caller to fill. Store settings read through
' RecuperarValoresConfiguracion supply the tariff and the publishing filters. Most members only
' pass a message naming themselves to myLog and then return their result type's default value.
Imports System.Data.SqlClient

Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' Writes only the log entry; no article data is changed, whatever arguments are passed.
    ''' </summary>
    Public Sub updatePuntoVerde(Nombre, familia, subfamilia, marca, carac, tipo_iva, baja, observa, lcolor, imagen, p_importe, pverde, codigo)
        myLog("updatePuntoVerde no implementado", True, True)
    End Sub
    Public Sub updateIcecatImgtoArt(ByVal RutaImagenLocal As String)
        myLog("updateIcecatImgtoArt no implementado", True, True)
    End Sub
    Public Sub updateIcecatObservaciotoArt(ByVal Observaciones As String)
        myLog("updateIcecatObservaciotoArt no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns False after logging, so a caller branching on the result takes its false path.
    ''' </summary>
    Public Function getERP_tallasCororesreferpro() As Boolean
        myLog("getERP_tallasCororesreferpro no implementado", True, True)
        Return False
    End Function
    ''' <summary>
    ''' Has no Return, so Visual Basic gives back Nothing; a caller must test for Nothing before
    ''' reading the reader. The SqlDataReader functions below behave the same way.
    ''' </summary>
    Public Function getERP_cargarFamilias() As SqlDataReader
        myLog("getERP_cargarFamilias no implementado", True, True)
    End Function
    Public Function getERP_cargarSubFamilias() As SqlDataReader
        myLog("getERP_cargarSubFamilias no implementado", True, True)
    End Function
    Public Function getERP_cargarSubFamiliasCombo() As SqlDataReader
        myLog("getERP_cargarSubFamiliasCombo no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing after logging. This adapter function and the others below without a Return
    ''' hand back Nothing, so a Fill call on the result raises a NullReferenceException.
    ''' </summary>
    Public Function getErp_clientesERP() As SqlDataAdapter
        myLog("getErp_clientesERP no implementado", True, True)
    End Function
    Public Function CargarVentanaMultiAsignaciones(Tipo) As SqlDataAdapter
        myLog("CargarVentanaMultiAsignaciones no implementado", True, True)
    End Function
    Public Function getERP_CodigoBarrasArticulo(ByVal articulo As String) As SqlDataReader
        myLog("getERP_CodigoBarrasArticulo no implementado", True, True)
    End Function
    Public Sub update_textosNuevo(ByVal texto As String)
        myLog("update_textosNuevo no implementado", True, True)
    End Sub
    Public Sub GetERP_insertarlineastalla_color()
        myLog("GetERP_insertarlineastalla_color no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Only logs; no column or table is created for the given line table.
    ''' </summary>
    Public Sub create_libre1_pedive(ByVal NombreTablaLineas As String)
        myLog("create_libre1_pedive no implementado", True, True)
    End Sub
    Public Sub borrarimagendelArticulo(ByVal codigo As String)
        myLog("borrarimagendelArticulo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Logs only; the file path argument is never read, and no image is imported.
    ''' </summary>
    Public Sub importImagendelArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String)
        myLog("importImagendelArticulo no implementado", True, True)
    End Sub
    Public Sub importImagen2delArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String, ByVal Z As Integer)
        myLog("importImagen2delArticulo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Each statement checks INFORMATION_SCHEMA.COLUMNS first, so repeated calls do not fail once
    ''' the column exists. A column added this way is nullable with default 0: SQL Server leaves
    ''' rows that already exist at NULL, and only later inserts that omit the column get 0. The 4
    ''' passed to execERP is kept as it stands.
    ''' </summary>
    Public Sub comprobarCamposInternet()
        ' para poder filtrar por subfamilias hay que seleccionar ascendientes asi que necesitamos el campo internet en la tabla de familias y marcas
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='familias' and column_name='Internet') alter table [" & Gestion & "].[dbo].familias add Internet bit default 0 null", 4)
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='subfam' and column_name='Internet') alter table [" & Gestion & "].[dbo].subfam add Internet bit default 0 null", 4)
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='Internet') alter table [" & Gestion & "].[dbo].marcas add Internet bit default 0 null", 4)
    End Sub
    Public Sub cargar_combo_idioma(ByVal combo As System.Windows.Forms.ComboBox)
        ' DISTINCT covers the whole row despite the parentheses, so one language code stored with
        ' two different names fills the combo twice.
        Cargar_Combo(combo, "select distinct(codigo) as codigo,nombre from [" & Gestion & "].dbo.idioma")
    End Sub

    Public Sub cargar_combo_familias(ByVal combo As System.Windows.Forms.ComboBox)
        myLog("cargar_combo_familias no implementado", True, True)
    End Sub
    Public Sub cargar_combo_subfamilias(ByVal combo As System.Windows.Forms.ComboBox)
        myLog("cargar_combo_subfamilias no implementado", True, True)
    End Sub
    Public Sub cargar_combo_marcas(ByVal combo As System.Windows.Forms.ComboBox)
        myLog("cargar_combo_marcas no implementado", True, True)
    End Sub
    Public Sub actualizarImagenIceCat(ByVal articulo, ByVal RutaImagenLocal)
        myLog("actualizarImagenIceCat no implementado", True, True)
    End Sub
    Public Sub actualizarImagenDetallesIceCat(ByVal articulo, ByVal Observaciones, ByVal Nombre)
        myLog("actualizarImagenDetallesIceCat no implementado", True, True)
    End Sub
    Public Function getERP_LlistarMovimientos(ByVal name) As SqlDataAdapter
        myLog("getERP_LlistarMovimientos no implementado", True, True)
    End Function
    ''' <summary>
    ''' Function with no Return, so the Integer result is 0 after the log entry.
    ''' </summary>
    Public Function getERP_getLongitudCodigoCliente() As Integer
        myLog("getERP_getLongitudCodigoCliente no implementado", True, True)
    End Function
    Public Sub getERP_limpiarDatosMovimientos(ByVal TablaArticulos, ByVal baja)
        myLog("getERP_limpiarDatosMovimientos no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Declared As Object with no Return, so it yields Nothing.
    ''' </summary>
    Public Function TextoInstruccionDataTable(ByVal NodoSeleccionado As String, ByVal tipo As Integer, Optional ByVal ArticuloLocalizar As String = "") As Object
        myLog("TextoInstruccionDataTable no implementado", True, True)

    End Function
    ''' <summary>
    ''' Builds the summary text for a category node from two counts over the same joins: every
    ''' article that matches the node's filter, then the ones the publishing settings would upload.
    ''' If either query throws, the error goes to the log and an empty string is returned.
    ''' </summary>
    Function ContarElementosCategoria(ByVal NodoSeleccionado As String) As String
        Dim Texto As String = ""
        Dim strSQL As String = ""
        Try

            ' The filter is SQL condition text for the node and the active store, inserted as it
            ' stands into both queries.
            Dim filtroArticulos As String = myEU.EncontrarFiltrados(NodoSeleccionado, Tienda_activa)

            ' eliminamos el primer operador por la consulta que creamos
            If Left(LCase(filtroArticulos), 3) = "or " Then filtroArticulos = Right(filtroArticulos, Len(filtroArticulos) - 3)
            ' The checks run in turn, so "AND t1.marca='X'" becomes "t1.marca='X'". The leading
            ' joiner has to go because the first query opens its own WHERE with this text.
            If Left(LCase(filtroArticulos), 4) = "and " Then filtroArticulos = Right(filtroArticulos, Len(filtroArticulos) - 4)

            ' The total count uses no publishing rules at all: only the joins to the store
            ' tariff's prices and the multicam rows with field '###', plus the node filter when
            ' there is one.
            strSQL = "select count(*) from [" & Gestion & "].dbo.articulo t1" & _
                   " left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'" & _
                   " left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' "

            ' A trimmed filter of five characters or fewer is dropped, so a condition such as
            ' "a=1" (3 characters) gives the count of the whole table.
            If Len(filtroArticulos.Trim) > 5 Then strSQL += " where " & filtroArticulos & " "
            Dim NumeroTotalArticulos As String = getERPSingleValue(strSQL)

            ' The second count repeats the same joins so the same column names resolve, then adds
            ' the publishing conditions below.
            strSQL = "select count(*) from [" & Gestion & "].dbo.articulo t1" & _
                          " left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo And t2.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'" & _
                          " left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' "
            ' Rows whose baja is NULL also fail this test, because NULL<>1 is not true in SQL.
            strSQL += " where t1.baja<>1 "

            ' With PorDefectoNoPublicar set to exactly "True", only rows whose multicam value is
            ' '1' are counted. When there is no multicam row, the article's internet bit must be
            ' 1. The multicam value wins over the bit, and a NULL bit converts to NULL, so that
            ' row is left out.
            If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                strSQL += " and coalesce(t3.valor, Convert(varchar(1), t1.internet)) = '1' "
            End If
            ' Any value other than "True", including an empty or missing setting, keeps the stock
            ' rule, so a zero or negative stock is left out of the upload count.
            If RecuperarValoresConfiguracion("SubirSinStock", False).ToString <> "True" Then strSQL += " and t1.stock > 0 "
            ' Requires more than one character in the trimmed image field: a blank or
            ' single-character value is left out.
            If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then strSQL += " and len(rtrim(ltrim(t1.imagen)))>1 "
            ' Unless SubirPreciosCero is "True", only rows with a positive pvp are counted; a
            ' price of 0 is left out.
            If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString <> "True" Then strSQL += " and pvp>0 "

            ' The filter uses the same five-character threshold as the total count, so both
            ' figures cover the same node; here it is joined with AND after the publishing rules.
            If Len(filtroArticulos.Trim) > 5 Then strSQL += " and " & filtroArticulos & " "
            Dim Resultado As String = getERPSingleValue(strSQL)

            ' With 12 rows passing the rules out of 40 in the node, the text reads "subiran 12 de
            ' un total de 40 art."
            Texto = String.Format("subiran {0} de un total de {1} art.", Resultado, NumeroTotalArticulos)
        Catch ex As Exception
            ' Texto is still empty here, so a failure in either query returns "" rather than half
            ' a summary.
            myLog("Error en contarElementosCategoria para nodo " & NodoSeleccionado & ". " & ex.ToString, True, True)
        End Try
        Return Texto

    End Function
    ''' <summary>
    ''' Returns the client's name, or a marker text when the lookup gives an empty string. With no
    ''' Gestion database set, it returns "" without running a query.
    ''' </summary>
    Function EncontrarCliente(ByVal codigo As String) As String
        If Gestion = "" Then Return ""
        ' Each quote in the trimmed code becomes '+char(39)+', so O'B turns into 'O'+char(39)+'B',
        ' which SQL concatenates back to O'B.
        Dim texto As String = getERPSingleValue("select nombre from [" & Gestion & "].dbo.clientes where codigo='" & codigo.Trim.Replace("'", "'+char(39)+'") & "'")
        If texto = "" Then
            Return "¡¡No encontrado!!"
        Else
            Return texto
        End If
    End Function
    Public Sub importMulticamPVP()
        myLog("importMulticamPVP no implementado", True, True)
    End Sub

#Region "catalogos"

    ''' <summary>
    ''' Returns Nothing after logging, like the other catalogue readers in this region.
    ''' </summary>
    Public Function getErp_mcampos() As SqlDataReader
        myLog("getErp_mcampos no implementado", True, True)
    End Function
    Public Function getErp_getmcamposNombre(codigo) As String
        myLog("getErp_getmcamposNombre no implementado", True, True)
    End Function
    Public Function getErp_mcampos2() As SqlDataAdapter
        myLog("getErp_mcampos2 no implementado", True, True)
    End Function
    ''' <summary>
    ''' Boolean function with no Return, so every article reads as not existing (False).
    ''' </summary>
    Public Function getErp_existeArticulo(ByVal Articulo) As Boolean
        myLog("getErp_existeArticulo no implementado", True, True)
    End Function
    ''' <summary>
    ''' Also returns False for every field name.
    ''' </summary>
    Public Function getErp_existeCampo(ByVal Campo) As Boolean
        myLog("getErp_existeCampo no implementado", True, True)
    End Function
    ''' <summary>
    ''' Logs only; no value is stored for the article and field.
    ''' </summary>
    Public Sub getErp_insertarCampoArticulo(ByVal articulo, ByVal campo, ByVal valor)
        myLog("getErp_insertarCampoArticulo no implementado", True, True)
    End Sub

#End Region
    ''' <summary>
    ''' Like the adapter functions that follow, it hands back Nothing after the log entry.
    ''' </summary>
    Public Function barrasDataTable(ByVal almacen, ByVal barras) As SqlDataAdapter
        myLog("barrasDataTable no implementado", True, True)
    End Function
    Public Function exportarArticulosDataTable(ByVal familia, ByVal subfamilia, ByVal marca, ByVal dataGridView18) As SqlDataAdapter
        myLog("exportarArticulosDataTable no implementado", True, True)
    End Function
    ''' <summary>
    ''' Logs only; no colour codes are changed in any table.
    ''' </summary>
    Public Sub recodificarColores(ByVal CodigoNuevo, ByVal CodigoViejo)
        myLog("recodificarColores no implementado", True, True)
    End Sub
    Public Sub recodificarTallas(ByVal CodigoNuevo, ByVal CodigoViejo)
        myLog("recodificarTallas no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Logs only; none of the catalogue arguments are stored.
    ''' </summary>
    Public Sub comandoIceCat(ByVal Id_product, ByVal CategoryFeature_ID, ByVal CategoryFeatureGroup_ID, ByVal Feature_ID, ByVal Value, ByVal Presentation_Value)
        myLog("comandoIceCat no implementado", True, True)
    End Sub
    Public Sub insertarCaractIceCat(ByVal Id_product, ByVal Category, ByVal Name, ByVal Prod_id, ByVal Title, ByVal Suplier_Id, ByVal ShortSummaryDescription, ByVal LongSummaryDescription, ByVal ReleaseDate, ByVal EAN, ByVal HighPic)
        myLog("insertarCaractIceCat no implementado", True, True)
    End Sub
    Public Sub importCaractIceCat(ByVal Name, ByVal LowPic, ByVal Description, ByVal Category_ID, ByVal ParentCategory)
        myLog("importCaractIceCat no implementado", True, True)
    End Sub
    Public Sub insertarGrupoCaractIceCat(ByVal Name, ByVal LowPic, ByVal Description, ByVal Category_ID, ByVal ParentCategory, ByVal CategoryFeatureGroup_id, ByVal FeatureGroup_id)
        myLog("insertarGrupoCaractIceCat no implementado", True, True)
    End Sub
    Public Sub insertarFeatureCaractIceCat(ByVal Name, ByVal Description, ByVal Category_ID, ByVal ParentCategory, ByVal CategoryFeatureGroup_id, ByVal CategoryFeature_ID, ByVal FeatureGroup_id, ByVal ID_Medida, ByVal ID, ByVal Sign)
        myLog("insertarFeatureCaractIceCat no implementado", True, True)
    End Sub
    ''' <summary>
    ''' String function with no Return, so the next line number comes back as Nothing.
    ''' </summary>
    Public Function getErp_NumNuevaLineaArt_foto(ByVal articulo As String) As String
        myLog("getErp_NumNuevaLineaArt_foto no implementado", True, True)
    End Function
    Public Sub getErp_Insertararticulo_barra_pvp_multicam(ByVal codigo As String, ByVal nombre As String)
        myLog("getErp_Insertararticulo_barra_pvp_multicam no implementado", True, True)
    End Sub
    Public Sub insertarRestricioCaractIceCat(ByVal ID, ByVal RestrictedValue)
        myLog("insertarRestricioCaractIceCat no implementado", True, True)
    End Sub
    Public Sub updateRestricioCaractIceCat(ByVal imagen, ByVal name, ByVal text)
        myLog("updateRestricioCaractIceCat no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns Nothing for every company, and the same holds for the client and article value
    ''' lookups below.
    ''' </summary>
    Public Function getErp_clienteFijo(ByVal EmpresaPedidos As String) As String
        myLog("getErp_clienteFijo no implementado", True, True)
    End Function
    Public Function getErp_clienteValor(ByVal cliente As String, ByVal valor As String) As String
        myLog("getErp_clienteValor no implementado", True, True)
    End Function
    Public Function getErp_articuloValor(ByVal articulo As String, ByVal valor As String) As String
        myLog("getErp_articuloValor no implementado", True, True)
    End Function
    Public Function getErp_art_Familia_cuenta(ByVal articulo As String) As SqlDataReader
        myLog("getErp_art_Familia_cuenta no implementado", True, True)
    End Function
    Public Function getErp_articulos(ByVal articulo As String) As SqlDataReader
        myLog("getErp_articulos no implementado", True, True)
    End Function
    ''' <summary>
    ''' Its log text spells the name as getErp_tarifas, not getERP_tarifas.
    ''' </summary>
    Public Function getERP_tarifas(ByVal codigo As String) As SqlDataReader
        myLog("getErp_tarifas no implementado", True, True)
    End Function
    Public Function getErp_stock() As SqlDataReader
        myLog("getErp_stock no implementado", True, True)
    End Function
    ''' <summary>
    ''' A String argument binds to the String overload of getErp_colores further down, which
    ''' passes it on to this query version.
    ''' </summary>
    Public Function getErp_colores(ByVal color) As SqlDataReader

        ' Single quotes are doubled before the value goes into the literal, so A'B is sent as
        ' 'A''B'. The query reads from the Comunes database, not Gestion.
        Return getERPdata("select * from [" & Comunes & "].dbo.colores where codigo='" & Replace(CStr(color), "'", "''") & "'", 0)
    End Function


    ''' desde Tienda
    Public Function getErp_barras(ByVal codigo As String) As SqlDataReader
        myLog("getErp_barras no implementado", True, True)
    End Function
    ''' <summary>
    ''' Logs only; no barcodes are deleted for the code.
    ''' </summary>
    Public Sub delBarras(ByVal codigo As String)
        myLog("delBarras no implementado", True, True)
    End Sub
    Public Sub insertBarras(ByVal codigo As String, ByVal barras As String, ByVal unidades As String)
        myLog("insertBarras no implementado", True, True)
    End Sub
    Public Function getErp_tallas(ByVal codigo As String) As SqlDataReader
        myLog("getErp_tallas no implementado", True, True)
    End Function
    ''' <summary>
    ''' Without CObj, the String argument would pick this same overload again and recurse until the
    ''' stack overflows; converting to Object sends the call to the query overload above.
    ''' </summary>
    Public Function getErp_colores(ByVal codigo As String) As SqlDataReader
        Return getErp_colores(CObj(codigo))
    End Function
    ''' <summary>
    ''' Logs only; name, image and code are not saved.
    ''' </summary>
    Public Sub guardarMantenimientos(ByVal nombre As String, ByVal imagen As String, ByVal codigo As String)
        myLog("guardarMantenimientos no implementado", True, True)
    End Sub

    Public Function getErp_TyCparaStock(ByVal codigo As String) As SqlDataReader
        myLog("getErp_TyCparaStock no implementado", True, True)
    End Function
    Public Function getErp_ImagenesyDocs(ByVal codigo As String) As SqlDataReader
        myLog("getErp_ImagenesyDocs no implementado", True, True)
    End Function

#Region "Icecat"
    ''' <summary>
    ''' Has no Public keyword; like the readers around it, it returns Nothing.
    ''' </summary>
    Function getErp_IcecatReemplazarProductoLista(ByVal ean As String) As SqlDataReader
        myLog("getErp_IcecatReemplazarProductoLista no implementado", True, True)
    End Function
    Public Sub getERP_replaceIceCatProducto(ByVal articulo As String, ByVal title As String, ByVal definicion As String)
        myLog("getERP_replaceIceCatProducto no implementado", True, True)
    End Sub
    Public Sub getErp_insertIceCat(ByVal nodename As String, ByVal nodetext As String)
        myLog("getErp_insertIceCat no implementado", True, True)
    End Sub
    Public Function iceCatProductDataset() As SqlDataAdapter
        myLog("iceCatProductDataset no implementado", True, True)
    End Function
    ''' <summary>
    ''' Both Excel export functions accept eight untyped filters, log, and return Nothing without
    ''' reading any of them.
    ''' </summary>
    Public Function exportarExcelalta(ByVal familia, ByVal subfamilia, ByVal marca, ByVal filtrarmulticam, ByVal proveedor, ByVal tarifa, ByVal idioma, ByVal almacen) As SqlDataAdapter

        myLog("exportarExcelalta no implementado", True, True)
    End Function
    Public Function exportarExcelBaja(ByVal familia, ByVal subfamilia, ByVal marca, ByVal filtrarmulticam, ByVal proveedor, ByVal tarifa, ByVal idioma, ByVal almacen) As SqlDataAdapter

        myLog("exportarExcelBaja no implementado", True, True)
    End Function
#End Region

    ''' <summary>
    ''' Logs only; the value passed in is not used.
    ''' </summary>
    Public Sub iceCat_prepare(ByVal val As String)
        myLog("iceCat_prepare no implementado", True, True)
    End Sub

    Public Sub getErp_delIceCat(ByVal nodename As String, ByVal nodetext As String)
        myLog("getErp_delIceCat no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Returns Nothing after logging; no language rows are read.
    ''' </summary>
    Public Function getErp_IdiomaArticulos(ByVal MultiIdi As String, ByVal codigo As String) As SqlDataAdapter
        myLog("getErp_IdiomaArticulos no implementado", True, True)
    End Function
    Public Function getErp_art_Iva(ByVal articulo As String) As SqlDataReader
        myLog("getErp_art_Iva no implementado", True, True)
    End Function
    ''' <summary>
    ''' Reads the iva_inc column of the tariff named by the TarifaTienda setting, the same tariff
    ''' that ContarElementosCategoria joins prices on.
    ''' </summary>
    Function getErp_Iva_inc() As String
        Return getERPSingleValue("select iva_inc from [" & Gestion & "].dbo.tarifas where codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'")
    End Function
    ''' <summary>
    ''' Logs only; no article is created.
    ''' </summary>
    Public Sub crear_Articulo(ByVal articulo As String, ByVal definicion As String, ByVal tipo_IVA As String)
        myLog("crear_Articulo no implementado", True, True)
    End Sub
    Public Sub resetEscandallos(ByVal NombreTablaLineas As String, ByVal articulo As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        myLog("resetEscandallos no implementado", True, True)
    End Sub
    Public Sub Insertar_linea_Pedido_Escandallos(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("Insertar_linea_Pedido_Escandallos no implementado", True, True)
    End Sub
    ''' <summary>
    ''' The pack and escandallo insert methods take the same parameter list, and all of them only
    ''' log; no order line is written.
    ''' </summary>
    Public Sub InsertarArticuloConPack(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("InsertarArticuloConPack no implementado", True, True)
    End Sub
    Public Sub InsertarArticuloConEscandallo(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("InsertarArticuloConEscandallo no implementado", True, True)
    End Sub
    Public Sub Insertar_linea_Pedido(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String, ByVal marca As String)
        myLog("Insertar_linea_Pedido no implementado", True, True)
    End Sub
    ''' <summary>
    ''' The optional iteration parameter defaults to 0 and is not read.
    ''' </summary>
    Public Sub InsertarNotaPedido(ByVal NombreTablaLineas, ByVal EmpresaPedidos, ByVal SeriePedidos, ByVal NumeroPedido, ByVal clientepedido, ByVal NombreCampoPredivIva, ByVal NombreCampoImpdivIva, ByVal texto, Optional ByVal iteration = 0)
        myLog("InsertarNotaPedido no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Setting GrupoEmpresa to blank or spaces drops the WHERE clause and lists the years of every
    ''' group; otherwise quotes are doubled before the group value is embedded. DISTINCT covers ano
    ''' and conexion together, so a year with two connection values appears twice, ordered by year.
    ''' A Nothing argument makes Trim throw before any query runs.
    ''' </summary>
    Public Function getErp_recuperar_Ejercicios(ByVal GrupoEmpresa As String) As SqlDataReader
        Return getERPdata("select distinct([any]) as ano,conexion from [" & Comunes & "].dbo.ejercici" & IIf(GrupoEmpresa.Trim() = "", "", (" where grupo='" & GrupoEmpresa.Replace("'", "''") & "'")) & " order by [any]", 0)
    End Function

#Region "featurescategory icecat"
    ''' <summary>
    ''' Returns Nothing after logging, like the rest of this region.
    ''' </summary>
    Public Function IcecatCategoriasCaracteristicas() As SqlDataAdapter
        myLog("IcecatCategoriasCaracteristicas no implementado", True, True)
    End Function
    Public Function IcecatGroupCategoriasCaracteristicas() As SqlDataAdapter
        myLog("IcecatGroupCategoriasCaracteristicas no implementado", True, True)
    End Function
    Public Function IcecatFeatureCategoriasCaracteristicas() As SqlDataAdapter
        myLog("IcecatFeatureCategoriasCaracteristicas no implementado", True, True)
    End Function
    ''' <summary>
    ''' Both overloads only log, so a search returns Nothing whether or not a second name is given.
    ''' </summary>
    Public Function IcecatBuscarCaracteristicas(ByVal name As String, Optional ByVal name2 As String = "") As SqlDataAdapter
        myLog("IcecatBuscarCaracteristicas no implementado", True, True)
    End Function
    Public Function IcecatBuscarCaracteristicas(ByVal name As String) As SqlDataAdapter
        myLog("IcecatBuscarCaracteristicas no implementado", True, True)
    End Function
#End Region
    ''' <summary>
    ''' Returns Nothing after logging; no delivery days are read.
    ''' </summary>
    Public Function getErp_diasEntrega3(ByVal EmpresaPedidos As String) As String
        myLog("getErp_diasEntrega3 no implementado", True, True)
    End Function
    Public Function getERP_diasentrega(ByVal articulo As String) As String
        myLog("getERP_diasentrega no implementado", True, True)
    End Function

    Public Function getTarifasList() As SqlDataAdapter
        ' The three fixed rows lead the list of ERP tariffs. UNION without ALL drops duplicate
        ' rows, and since SQL compares leading spaces, a tariff coded "1" is not the same as ' 1',
        ' so both rows are kept. No ORDER BY is given, so the row order is up to the server.
        Return New SqlDataAdapter("select ' 1' as codigo,'Visitante' as nombre union select ' 2' as codigo,'Invitado' as nombre union select ' 3' as codigo,'Cliente' as nombre union select codigo,nombre from [" & Gestion & "].dbo.tarifas", getConexioLliure(0))
    End Function
    Public Function getERP_tarifasDatatable() As SqlDataAdapter
        myLog("getERP_tarifasDatatable no implementado", True, True)
    End Function

    Public Function getERP_montajesDatatable() As SqlDataAdapter
        myLog("getERP_montajesDatatable no implementado", True, True)
    End Function
    ''' <summary>
    ''' Fixed account codes, returned whatever the company or article; no database is read.
    ''' </summary>
    Public Function getERP_cuentaContableCompra() As String
        Return "600000001"
    End Function
    Public Function getERP_cuentaContableVenta() As String
        Return "700000001"
    End Function
    ''' <summary>
    ''' Stock is taken from the company named by the EmpresaDocumentos setting.
    ''' </summary>
    Public Function getERP_empresaStock() As String
        Return RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
    End Function
    ''' <summary>
    ''' Returns Nothing after logging; the filter text is not used.
    ''' </summary>
    Public Function getBuscarArticulosDatatable(ByVal TextoFiltrado) As SqlDataAdapter
        myLog("getBuscarArticulosDatatable no implementado", True, True)
    End Function
    Public Function getIdiomasDatatable() As SqlDataAdapter
        ' Grouping by all four selected columns works like DISTINCT, so a code with two id_lang
        ' values gives two rows. The _Tabla aliases are the column names the caller's table
        ' receives.
        Return New SqlDataAdapter("select " &
                                      "codigo,nombre," &
                                      "id_lang as id_lang_Tabla," &
                                      "name_lang as name_lang_Tabla" &
                                      " from [" & Gestion & "].dbo.idioma group by codigo,nombre,id_lang,name_lang" &
                                      " order by codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Returns Nothing after logging, like the other stubbed adapters.
    ''' </summary>
    Public Function getERP_ProductosCategoriasDatatable() As SqlDataAdapter
        myLog("getERP_ProductosCategoriasDatatable no implementado", True, True)
    End Function

End Class
