Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Valores como parametros"

    ''' <summary>
    ''' A list the code writes for an IN (...), such as '01','03' or 01,03, turned into parameters
    ''' named prefijo0, prefijo1... that are added to pares. Returns the names for the IN, or ''
    ''' when the list is empty, so that the IN stays valid.
    ''' </summary>
    Private Shared Function parametrosLista(lista As String, prefijo As String, pares As List(Of Object)) As String
        Dim nombres As New List(Of String)
        For Each elemento As String In Split(If(lista, ""), ",")
            elemento = Trim(elemento)
            If Len(elemento) >= 2 AndAlso Left(elemento, 1) = "'" AndAlso Right(elemento, 1) = "'" Then elemento = Mid(elemento, 2, Len(elemento) - 2).Replace("''", "'")
            If elemento <> "" Then
                nombres.Add(prefijo & nombres.Count)
                pares.Add(nombres(nombres.Count - 1))
                pares.Add(elemento)
            End If
        Next
        If nombres.Count = 0 Then Return "''"
        Return String.Join(",", nombres)
    End Function

    ''' <summary>
    ''' Dates the order download writes as yyyyMMdd H:m:s (or yyyyMMdd) become a Date parameter;
    ''' anything else becomes NULL.
    ''' </summary>
    Private Shared Function fechaParametro(valor As Object) As Object
        Dim fecha As Date
        If Date.TryParseExact(Trim(valor & ""), {"yyyyMMdd H:m:s", "yyyyMMdd HH:mm:ss", "yyyyMMdd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then Return fecha
        Return DBNull.Value
    End Function

    Private Function existeColumna(base As String, tabla As String, columna As String) As Boolean
        Return getERPSingleValueParametros("Select column_name from [" & base & "].Information_Schema.Columns where table_name=@tabla and upper(column_name)=upper(@columna)", "@tabla", tabla, "@columna", columna) <> ""
    End Function

    ''' <summary>
    ''' Declared width of a column, read from the schema of a query that returns no rows.
    ''' </summary>
    Private Function anchoColumna(tabla As String, columna As String) As Integer
        Dim dr As SqlDataReader = getERPdata("select * from [" & Gestion & "].dbo." & tabla & " where 1=2", 0)
        Dim filas As DataRow() = dr.GetSchemaTable.Select("ColumnName='" & columna & "'")
        dr.Close()
        Return filas(0)("ColumnSize")
    End Function

#End Region

#Region "Inicio"

    ''' <summary>
    ''' The years of the company group (all groups when it is blank), each with the database that
    ''' holds it, oldest first.
    ''' </summary>
    Public Function getErp_recuperar_Ejercicios(ByVal GrupoEmpresa As String) As SqlDataReader
        Return getERPdataParametros("select distinct [any] as ano,conexion from [" & Comunes & "].dbo.ejercici where @grupo='' or grupo=@grupo order by ano", "@grupo", Trim(GrupoEmpresa & ""))
    End Function

    ''' <summary>
    ''' Reads the widths of the Eurowin columns the inserts cut values to, the columns this database
    ''' has, the accounts and the stock company. Any failure is logged and the values already read
    ''' stay.
    ''' </summary>
    Public Sub asignarAnchosColumnasyVariablesComunes()
        Try
            ' The module names come padded from their char column.
            Gestion = recuperarGestion()
            Lotes = recuperarLotes().Trim
            MultiIdi = recuperarMultiIdi().Trim

            LongitudCodigoFamilia = anchoColumna("familias", "codigo")
            LongitudCodigoSubFamilia = anchoColumna("subfam", "codigo")
            LongitudCodigoMarca = anchoColumna("marcas", "codigo")
            LongitudCodigoArticulo = anchoColumna("articulo", "codigo")
            LongitudNombreArticulo = anchoColumna("articulo", "nombre")
            LongitudImagen = anchoColumna("articulo", "imagen")
            LongitudTalla = anchoColumna("pvpcol", "talla")
            LongitudColor = anchoColumna("pvpcol", "color")
            LongitudDireccion = anchoColumna("env_cli", "direccion")
            LongitudPoblacion = anchoColumna("env_cli", "poblacion")
            LongitudProvincia = anchoColumna("env_cli", "provincia")
            AnchoMaximoValorMulticam = anchoColumna("multicam", "valor")

            Es_EW_Electrodomesticos = getERPSingleValueParametros("Select table_name from [" & Gestion & "].Information_Schema.tables where table_name=@tabla", "@tabla", "art_pc") <> ""
            Es_EW_STD = Not Es_EW_Electrodomesticos
            OfertasConCampoTarifa = existeColumna(Gestion, "ofertas", "tarifa")
            TieneNombre2Articulo = existeColumna(Gestion, "articulo", "nombre2")
            TieneAltoArticulo = existeColumna(Gestion, "articulo", "alto")
            TieneAnchoArticulo = existeColumna(Gestion, "articulo", "ancho")
            TieneFondoArticulo = existeColumna(Gestion, "articulo", "fondo")
            TieneTipo_PVPArticulo = existeColumna(Gestion, "articulo", "tipo_pvp")
            TieneActuaColo = existeColumna(Gestion, "articulo", "actua_colo")
            TieneTallaColor_EscandalloArticulo = existeColumna(Gestion, "escandal", "talla")
            TieneLinea_EscandalloArticulo = existeColumna(Gestion, "escandal", "linia")
            TieneDescuentoMarca = existeColumna(Gestion, "descuen", "marca")
            TieneDescuentoUniMin = existeColumna(Gestion, "descuen", "uni_min")
            TieneLineaDescuentoMarca = existeColumna(Gestion, "lin_desc", "marca")
            ExistePredivIva = existeColumna(Gestion, "d_pedive", "prediviva")
            ExisteImpdivIva = existeColumna(Gestion, "d_pedive", "impdiviva")
            ExistePrecioDivIva = existeColumna(Gestion, "d_pedive", "preciodiviva")
            ExisteImportedivIva = existeColumna(Gestion, "d_pedive", "importediviva")

            CtaCompra = getERP_cuentaContableCompra()
            CtaVenta = getERP_cuentaContableVenta()
            AlmacenTienda = RecuperarValoresConfiguracion("AlmacenTienda", False).ToString
            EmpresaStock = getERP_empresaStock()
            If RecuperarValoresConfiguracion("RepliPedido", False).ToString = "True" Then
                CampoTablaPedidos = "fechasincronizacion_ew2"
            Else
                CampoTablaPedidos = "fechasincronizacion_ew"
            End If
        Catch ex As Exception
            myLog("Error en asignarAnchosColumnasyVariablesComunes. " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Eurowin's customer codes are accounting accounts, so their width is the width of an account.
    ''' </summary>
    Public Function getERP_getLongitudCodigoCliente() As Integer
        Try
            Return anchoColumna("clientes", "codigo")
        Catch ex As Exception
            myLog("Error en getERP_getLongitudCodigoCliente " & ex.ToString, True, True)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' The default purchase account, 6 and 1 padded with zeros to the account width, as
    ''' GetERP_crearFamilia writes it on new families (width 10 gives 6000000001).
    ''' </summary>
    Public Function getERP_cuentaContableCompra() As String
        Dim ancho As Integer = getERP_getLongitudCodigoCliente()
        If ancho < 2 Then ancho = 10
        Return "6" & Left("000000000000000", ancho - 2) & "1"
    End Function

    Public Function getERP_cuentaContableVenta() As String
        Dim ancho As Integer = getERP_getLongitudCodigoCliente()
        If ancho < 2 Then ancho = 10
        Return "7" & Left("000000000000000", ancho - 2) & "1"
    End Function

    ''' <summary>
    ''' Stock is read for the company the documents are made in.
    ''' </summary>
    Public Function getERP_empresaStock() As String
        Return RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
    End Function

    Public Function getCamposAdicionales() As SqlDataAdapter
        ' Only article fields (articulo=1); a null internet reads as 0.
        Return New SqlDataAdapter("select codigo,nombre,isnull(internet,0) as internet from [" & Gestion & "].dbo.mcampos where articulo=1 order by codigo", getConexioLliure(0))
    End Function

    Public Function getIdiomasDatatable() As SqlDataAdapter
        ' The _Tabla columns hold the shop language each ERP language is assigned to.
        Return New SqlDataAdapter("select codigo,nombre,id_lang as id_lang_Tabla,name_lang as name_lang_Tabla from [" & Gestion & "].dbo.idioma group by codigo,nombre,id_lang,name_lang order by codigo", getConexioLliure(0))
    End Function

    Public Sub cargar_combo_idioma(ByVal combo As System.Windows.Forms.ComboBox)
        Cargar_Combo(combo, "select distinct(codigo) as codigo,nombre from [" & Gestion & "].dbo.idioma")
    End Sub

    ''' <summary>
    ''' The shop's customer groups 1-3 (visitor, guest, customer) and then the Eurowin tariffs, for
    ''' the list of tariffs not to upload.
    ''' </summary>
    Public Function getTarifasList() As SqlDataAdapter
        Return New SqlDataAdapter("select ' 1' as codigo,'Visitante' as nombre union select ' 2' as codigo,'Invitado' as nombre union select ' 3' as codigo,'Cliente' as nombre union select codigo,nombre from [" & Gestion & "].dbo.tarifas", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' The tariffs that are uploaded, as getERP_getTarifasDatalist lists them from the settings:
    ''' predet is 1 on the shop tariff.
    ''' </summary>
    Public Function getERP_tarifasDatatable() As SqlDataAdapter
        Return getERP_getTarifasDatalist(RecuperarValoresConfiguracion("SubirTarifas", False).ToString = "True", RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString = "True", RecuperarValoresConfiguracion("TarifasExcluir", False).ToString)
    End Function

    Public Sub comprobarCamposInternet()
        ' Filtering by subfamily selects its ancestors too, so families and brands need the
        ' internet field as well.
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='familias' and column_name='Internet') alter table [" & Gestion & "].[dbo].familias add Internet bit default 0 null", 4)
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='subfam' and column_name='Internet') alter table [" & Gestion & "].[dbo].subfam add Internet bit default 0 null", 4)
        execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='Internet') alter table [" & Gestion & "].[dbo].marcas add Internet bit default 0 null", 4)
    End Sub

    ''' <summary>
    ''' True when supplier references are kept per size and colour, so that recoding a size or a
    ''' colour must recode them too.
    ''' </summary>
    Public Function getERP_tallasCororesreferpro() As Boolean
        Return existeColumna(Gestion, "referpro", "talla") And existeColumna(Gestion, "referpro", "color")
    End Function

#End Region

End Class
