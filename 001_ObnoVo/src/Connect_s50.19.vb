Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Sentencias con parametros"

    ''' <summary>
    ''' Fecha de texto "yyyymmdd" con hora opcional ("20250301 9:5:3"); DBNull si no lo es.
    ''' </summary>
    Private Shared Function fechaERP(valor As Object) As Object
        Dim texto As String = Trim(Convert.ToString(valor))
        Dim fecha As Date
        If texto.Length < 8 OrElse Not Date.TryParseExact(Left(texto, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then Return DBNull.Value
        Dim hora As TimeSpan
        If texto.Length > 8 AndAlso TimeSpan.TryParse(Trim(Mid(texto, 9)), Globalization.CultureInfo.InvariantCulture, hora) Then fecha = fecha.Add(hora)
        Return fecha
    End Function

    Private Function existeColumna(tabla As String, columna As String, Optional bd As String = "") As Boolean
        Return getERPSingleValueParametros("select column_name from [" & If(bd = "", Gestion, bd) & "].Information_Schema.Columns where table_name=@tabla and upper(column_name)=upper(@columna)", "@tabla", tabla, "@columna", columna) <> ""
    End Function

    ''' <summary>
    ''' Ancho declarado de una columna de Gestion (0 si la tabla o la columna no existen).
    ''' </summary>
    Private Function anchoColumna(tabla As String, columna As String) As Integer
        Dim lector As SqlDataReader = getERPdata("select " & columna & " from [" & Gestion & "].dbo." & tabla & " where 1=2", 0)
        If IsNothing(lector) Then Return 0
        Try
            Return lector.GetSchemaTable.Rows(0)("ColumnSize")
        Catch ex As Exception
            Return 0
        Finally
            lector.Close()
        End Try
    End Function

#End Region

#Region "Arranque y configuracion"

    ''' <summary>
    ''' Anchos de las columnas que los procesos recortan al escribir y marcas de las columnas
    ''' opcionales de las tablas de gestion, leidos del esquema de la base de datos.
    ''' </summary>
    Public Sub asignarAnchosColumnasyVariablesComunes()
        Try
            Gestion = recuperarGestion()
            Lotes = Trim(recuperarLotes())
            MultiIdi = Trim(recuperarMultiIdi())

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

            ' Las direcciones de envio se copian en contado y env_alb: se ensanchan si no caben.
            For Each tabla As String In {"contado", "env_alb"}
                Dim ancho As Integer = anchoColumna(tabla, "direccion")
                If ancho > 0 And ancho < LongitudDireccion Then
                    execERP("alter table [" & Gestion & "].dbo." & tabla & " ALTER column [direccion] [char](" & LongitudDireccion & ") collate Modern_Spanish_CS_AI", 4)
                End If
            Next

            Es_EW_Electrodomesticos = getERPSingleValueParametros("select table_name from [" & Gestion & "].Information_Schema.tables where table_name='art_pc'") <> ""
            Es_EW_STD = Not Es_EW_Electrodomesticos

            OfertasConCampoTarifa = existeColumna("ofertas", "tarifa")
            TieneNombre2Articulo = existeColumna("articulo", "nombre2")
            TieneAltoArticulo = existeColumna("articulo", "alto")
            TieneAnchoArticulo = existeColumna("articulo", "ancho")
            TieneFondoArticulo = existeColumna("articulo", "fondo")
            TieneTipo_PVPArticulo = existeColumna("articulo", "tipo_pvp")
            TieneTallaColor_EscandalloArticulo = existeColumna("escandal", "talla")
            TieneLinea_EscandalloArticulo = existeColumna("escandal", "linia")
            TieneDescuentoMarca = existeColumna("descuen", "marca")
            TieneDescuentoUniMin = existeColumna("descuen", "uni_min")
            TieneLineaDescuentoMarca = existeColumna("lin_desc", "marca")
            TieneActuaColo = existeColumna("articulo", "actua_colo")
            ExistePredivIva = existeColumna("d_pedive", "prediviva")
            ExisteImpdivIva = existeColumna("d_pedive", "impdiviva")
            ExistePrecioDivIva = existeColumna("d_pedive", "preciodiviva")
            ExisteImportedivIva = existeColumna("d_pedive", "importediviva")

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
    ''' Ejercicios del grupo de empresas (todos si el grupo esta en blanco): ano y base de datos.
    ''' </summary>
    Public Function getErp_recuperar_Ejercicios(ByVal GrupoEmpresa As String) As SqlDataReader
        Return getERPdataParametros("select distinct([any]) as ano,conexion from [" & Comunes & "].dbo.ejercici where (rtrim(@grupo)='' or grupo=@grupo) order by [any]", "@grupo", GrupoEmpresa & "")
    End Function

    ''' <summary>
    ''' Longitud de las cuentas de clientes (la de sus codigos numericos mas largos).
    ''' </summary>
    Public Function getERP_getLongitudCodigoCliente() As Integer
        Dim longitud As Integer = Val(getERPSingleValueParametros("select max(len(rtrim(codigo))) from [" & Gestion & "].dbo.clientes where isnumeric(codigo)=1"))
        If longitud = 0 Then longitud = anchoColumna("clientes", "codigo")
        Return longitud
    End Function

    ''' <summary>
    ''' Cuenta de compras de las familias nuevas: la que mas usan las familias, o la 6...1 del
    ''' largo de las cuentas si ninguna la tiene.
    ''' </summary>
    Public Function getERP_cuentaContableCompra() As String
        Return cuentaFamilias("cta_compra", "6")
    End Function

    Public Function getERP_cuentaContableVenta() As String
        Return cuentaFamilias("cta_venta", "7")
    End Function

    Private Function cuentaFamilias(columna As String, grupo As String) As String
        Dim cuenta As String = Trim(getERPSingleValueParametros("select top 1 " & columna & " from [" & Gestion & "].dbo.familias where rtrim(" & columna & ")<>'' group by " & columna & " order by count(*) desc"))
        If cuenta = "" Then cuenta = grupo & StrDup(Math.Max(getERP_getLongitudCodigoCliente() - 2, 0), "0") & "1"
        Return cuenta
    End Function

    ''' <summary>
    ''' El stock de la tienda es el de la empresa de los documentos.
    ''' </summary>
    Public Function getERP_empresaStock() As String
        Return RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
    End Function

    ''' <summary>
    ''' "True" si la tarifa de la tienda lleva el IVA incluido, "False" si no, "" si no existe.
    ''' </summary>
    Public Function getErp_Iva_inc() As String
        Return getERPSingleValueParametros("select iva_inc from [" & Gestion & "].dbo.tarifas where codigo=@tarifa", "@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString)
    End Function

    ''' <summary>
    ''' Campos adicionales de los articulos con su marca de subir a la tienda (DataGridView4).
    ''' </summary>
    Public Function getCamposAdicionales() As SqlDataAdapter
        Return New SqlDataAdapter("select codigo,nombre,isnull(internet,0) as internet from [" & Gestion & "].dbo.mcampos where articulo=1 order by codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Idiomas del ERP con el idioma de la tienda asignado (DataGridView14, TablaIdiomas).
    ''' </summary>
    Public Function getIdiomasDatatable() As SqlDataAdapter
        Return New SqlDataAdapter("select codigo,nombre,coalesce(id_lang,0) as id_lang_Tabla,coalesce(name_lang,'') as name_lang_Tabla from [" & Gestion & "].dbo.idioma group by codigo,nombre,id_lang,name_lang order by codigo", getConexioLliure(0))
    End Function

    Public Sub cargar_combo_idioma(ByVal combo As System.Windows.Forms.ComboBox)
        Cargar_Combo(combo, "select distinct(codigo) as codigo,nombre from [" & Gestion & "].dbo.idioma")
    End Sub

    ''' <summary>
    ''' Grupos de clientes de la tienda (los tres fijos) y tarifas del ERP (DataGridView21).
    ''' </summary>
    Public Function getTarifasList() As SqlDataAdapter
        Return New SqlDataAdapter("select ' 1' as codigo,'Visitante' as nombre union select ' 2' as codigo,'Invitado' as nombre union select ' 3' as codigo,'Cliente' as nombre union select codigo,nombre from [" & Gestion & "].dbo.tarifas", getConexioLliure(0))
    End Function

    Public Function getERP_listatarifas() As SqlDataReader
        Return getERPdata("select codigo,nombre from [" & Gestion & "].dbo.tarifas order by codigo", 0)
    End Function

    ''' <summary>
    ''' Campos por los que una categoria puede filtrar articulos (Form12): el nombre, la observacion
    ''' y los campos adicionales de articulo.
    ''' </summary>
    Public Function getErp_mcampos2() As SqlDataAdapter
        Return New SqlDataAdapter("select '' as codigo,'' as nombre union select 'Nombre' as codigo,'Nombre del artículo' as nombre union select 'Observacio' as codigo,'Observación del artículo' as nombre union select codigo,rtrim(nombre) as nombre from [" & Gestion & "].dbo.mcampos where articulo=1", getConexioLliure(0))
    End Function

    Public Function getErp_getmcamposNombre(codigo) As String
        Return Trim(getERPSingleValueParametros("select nombre from [" & Gestion & "].dbo.mcampos where codigo=@codigo", "@codigo", Trim(Convert.ToString(codigo))))
    End Function

    ''' <summary>
    ''' Para filtrar por subfamilias hay que poder seleccionar sus ascendientes: familias, subfamilias
    ''' y marcas llevan el campo internet.
    ''' </summary>
    Public Sub comprobarCamposInternet()
        For Each tabla As String In {"familias", "subfam", "marcas"}
            If Not existeColumna(tabla, "internet") Then execERP("alter table [" & Gestion & "].[dbo]." & tabla & " add Internet bit default 0 null", 4)
        Next
    End Sub

    ''' <summary>
    ''' True cuando las referencias de proveedor llevan talla y color, y entonces se recodifican.
    ''' </summary>
    Public Function getERP_tallasCororesreferpro() As Boolean
        Return existeColumna("referpro", "talla") And existeColumna("referpro", "color")
    End Function

#End Region

#Region "Copias de seguridad de las tablas de Obnovo"

    ''' <summary>
    ''' Tablas de Comunes de la lista; ListaTablas llega entre comillas y en minusculas, por ejemplo
    ''' 'ewprestashop','ewprestashopcron'.
    ''' </summary>
    Public Function getBackupsListDatatable(ListaTablas As String) As SqlDataAdapter
        Dim nombres As String = "," & Replace(Replace(Convert.ToString(ListaTablas), "'", ""), " ", "") & ","
        Return getERPdataAdapterParametros("select table_catalog,table_name from [" & Comunes & "].INFORMATION_SCHEMA.tables where charindex(','+lower(table_name)+',',@tablas)>0", "@tablas", LCase(nombres))
    End Function

    Public Function getBackupsCamposListDatatable(tablename As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select column_name,ordinal_position,is_nullable,data_type,collation_name from [" & Comunes & "].INFORMATION_SCHEMA.columns where table_name=@tablename order by ordinal_position", "@tablename", tablename & "")
    End Function

    ''' <summary>
    ''' Filas de la tienda activa de una tabla de Obnovo (NumTienda nulo cuenta como la tienda 0).
    ''' </summary>
    Public Function getContenidoTabla(tabla As String) As SqlDataReader
        Return getERPdataParametros("select * from [" & Comunes & "].dbo.[" & Replace(tabla, "]", "") & "] where abs(coalesce(NumTienda,0))=@tienda", "@tienda", Tienda_activa)
    End Function

#End Region

End Class
