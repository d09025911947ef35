' Reads sizing and schema facts from the ERP management database named by Gestion into shared
' fields, repairs ERP article data before synchronisation, and builds data adapters and readers
' over the Gestion and Comunes databases. asignarAnchosColumnasyVariablesComunes fills the column
' widths, optional-column flags and configuration values that later insert and update code reads.
' PrepareERP builds SQL from Gestion, LongitudCodigoFamilia and LongitudCodigoSubFamilia, all of
' which that method sets, so it should run afterwards. PrepareERP runs its statements on
' ConexionERPDDBB(0) and sets prepareERPejecutado, so repeat calls return at once. The data-access
' functions return unfilled SqlDataAdapter objects on getConexioLliure(0), and callers fill them.
Imports System.Data.SqlClient


Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD

#Region "Common functions"

    ''' <summary>
    ''' Each table is queried with "where 1=2", so no rows come back but the reader still exposes
    ''' its column schema. Widths are copied from that schema and optional columns are probed
    ''' through Information_Schema. Any exception jumps to the single Catch, which logs it. Fields
    ''' assigned before the failure keep their new values, and later fields keep whatever they held
    ''' before.
    ''' </summary>
    Public Sub asignarAnchosColumnasyVariablesComunes()
        Try
            ' Gestion is spliced into every bracketed database name below, so it must be assigned
            ' before any query in this method runs.
            Gestion = myERP.recuperarGestion()
            Lotes = myERP.recuperarLotes()
            MultiIdi = myERP.recuperarMultiIdi()
            Dim dr As SqlDataReader
            Dim dt As DataTable

            Dim aRows As DataRow()

            'Calculamos algunas longitudes de campos para no desmadrarnos a la hora de realizar las insert o updates
            'LongitudCodigoFamilia
            dr = getERPdata("select * from [" & Gestion & "].dbo.familias where 1=2", 0)
            ' GetSchemaTable gives one row per result column, with ColumnName and ColumnSize.
            ' Select filters that table by name. For example, a codigo column of char(8) yields
            ' ColumnSize 8, so LongitudCodigoFamilia becomes 8. If the column does not exist,
            ' aRows is empty and aRows(0) throws, which sends control to the Catch.
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='codigo'")
            LongitudCodigoFamilia = aRows(0)("ColumnSize")
            aRows = Nothing
            dr.Close()
            'LongitudCodigoSubFamilia
            dr = getERPdata("select * from [" & Gestion & "].dbo.subfam where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='codigo'")
            LongitudCodigoSubFamilia = aRows(0)("ColumnSize")
            dr.Close()
            'LongitudCodigoMarca
            dr = getERPdata("select * from [" & Gestion & "].dbo.marcas where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='codigo'")
            LongitudCodigoMarca = aRows(0)("ColumnSize")
            dr.Close()

            'Longitudes de campos de la tabla artículos
            dr = getERPdata("select * from [" & Gestion & "].dbo.articulo where 1=2", 0)
            dt = dr.GetSchemaTable

            ' One schema read of articulo serves three widths: code, name and image.
            aRows = dt.Select("ColumnName='codigo'")
            LongitudCodigoArticulo = aRows(0)("ColumnSize")

            aRows = dt.Select("ColumnName='nombre'")
            LongitudNombreArticulo = aRows(0)("ColumnSize")

            aRows = dt.Select("ColumnName='imagen'")
            LongitudImagen = aRows(0)("ColumnSize")

            dr.Close()

            ' The size and colour widths come from pvpcol, the table that holds the size and
            ' colour price rows.
            dr = getERPdata("select * from [" & Gestion & "].dbo.pvpcol where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='talla'")
            LongitudTalla = aRows(0)("ColumnSize")
            aRows = dt.Select("ColumnName='color'")
            LongitudColor = aRows(0)("ColumnSize")
            dr.Close()

            ' Only the three address columns are selected, and their widths are kept for
            ' truncating shipping-address values.
            dr = getERPdata("select direccion,poblacion,provincia from [" & Gestion & "].dbo.env_cli where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='direccion'")
            LongitudDireccion = aRows(0)("ColumnSize")
            aRows = dt.Select("ColumnName='poblacion'")
            LongitudPoblacion = aRows(0)("ColumnSize")
            dr.Close()
            ' The schema DataTable was already built before the reader closed, so the provincia
            ' width can still be read from dt.
            aRows = dt.Select("ColumnName='provincia'")
            LongitudProvincia = aRows(0)("ColumnSize")
            dr.Close()

            ' The width of multicam.valor is kept in AnchoMaximoValorMulticam, bounding the values
            ' written to that column.
            dr = getERPdata("select t1.valor from [" & Gestion & "].dbo.multicam t1 where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='valor'")
            AnchoMaximoValorMulticam = aRows(0)("ColumnSize")
            dr.Close()

            ' The contado address width is compared with the env_cli width just read. The column
            ' is only ever widened, never shrunk. For example, env_cli 100 and contado 80 alter
            ' contado.direccion to char(100), while 120 against 100 leaves it unchanged.
            Dim Anchodireccion As Integer
            dr = getERPdata("select direccion,poblacion,provincia from [" & Gestion & "].dbo.contado where 1=2", 0)
            dt = dr.GetSchemaTable
            aRows = dt.Select("ColumnName='direccion'")
            Anchodireccion = aRows(0)("ColumnSize")
            dr.Close()
            If Anchodireccion < LongitudDireccion Then
                execERP("alter table [" & Gestion & "].dbo.contado ALTER column [direccion] [char](" & LongitudDireccion & ") collate Modern_Spanish_CS_AI", 4)
            End If
            ' Any column row for env_alb means the table exists. In that case its direccion is
            ' reset to LongitudDireccion and telefono to char(20) on every call, not only when the
            ' widths differ. The reader is closed in both branches before anything else runs.
            dr = getERPdata("Select * from [" & Gestion & "].Information_Schema.Columns where lower(table_name)='env_alb'", 0)
            If dr.Read Then
                dr.Close()
                execERP("alter table [" & Gestion & "].dbo.env_alb ALTER column [direccion] [char](" & LongitudDireccion & ") collate Modern_Spanish_CS_AI", 4)
                execERP("alter table [" & Gestion & "].dbo.env_alb ALTER column [telefono] [char](20) collate Modern_Spanish_CS_AI", 4)
            Else
                dr.Close()
            End If

            ' Exactly one of the two flags ends True, depending only on whether the art_pc table
            ' exists.
            Es_EW_Electrodomesticos = False
            Es_EW_STD = False
            dr = getERPdata("Select table_name from [" & Gestion & "].Information_Schema.tables where table_name='art_pc'", 0)
            If dr.Read Then
                Es_EW_Electrodomesticos = True
            Else
                Es_EW_STD = True
            End If
            dr.Close()

            ' Each probe below follows one pattern: a returned row means the column exists and
            ' sets the flag True, otherwise False. Here the column name is compared exactly as
            ' written. Only the actua_colo and d_pedive probes wrap it in lower or upper, which
            ' makes those matches independent of the column name's case.
            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='ofertas' and column_name='tarifa'", 0)
            If dr.Read Then
                OfertasConCampoTarifa = True
            Else
                OfertasConCampoTarifa = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='nombre2'", 0)
            If dr.Read Then
                TieneNombre2Articulo = True
            Else
                TieneNombre2Articulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='alto'", 0)
            If dr.Read Then
                TieneAltoArticulo = True
            Else
                TieneAltoArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='ancho'", 0)
            If dr.Read Then
                TieneAnchoArticulo = True
            Else
                TieneAnchoArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='fondo'", 0)
            If dr.Read Then
                TieneFondoArticulo = True
            Else
                TieneFondoArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='tipo_pvp'", 0)
            If dr.Read Then
                TieneTipo_PVPArticulo = True
            Else
                TieneTipo_PVPArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='escandal' and column_name='talla'", 0)
            If dr.Read Then
                TieneTallaColor_EscandalloArticulo = True
            Else
                TieneTallaColor_EscandalloArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='escandal' and column_name='linia'", 0)
            If dr.Read Then
                TieneLinea_EscandalloArticulo = True
            Else
                TieneLinea_EscandalloArticulo = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='descuen' and column_name='marca'", 0)
            If dr.Read Then
                TieneDescuentoMarca = True
            Else
                TieneDescuentoMarca = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='descuen' and column_name='uni_min'", 0)
            If dr.Read Then
                TieneDescuentoUniMin = True
            Else
                TieneDescuentoUniMin = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='lin_desc' and column_name='marca'", 0)
            If dr.Read Then
                TieneLineaDescuentoMarca = True
            Else
                TieneLineaDescuentoMarca = False
            End If
            dr.Close()

            'Vemos si tiene campo actua_colo
            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and lower(column_name)='actua_colo'", 0)
            If dr.Read Then
                TieneActuaColo = True
            Else
                TieneActuaColo = False
            End If
            dr.Close()
            ' The actua_colo result is written to the log so a run shows which article schema was
            ' detected.
            myLog("**Tiene actua_colo en articulo:" & TieneActuaColo.ToString, True, True)

            'Añadido 09-09-2024
            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and upper(column_name)='PREDIVIVA'", 0)
            If dr.Read Then
                ExistePredivIva = True
            Else
                ExistePredivIva = False
            End If
            dr.Close()

            'Chequeo de campos para los pedidos de información adicional por ivas diferentes
            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and upper(column_name)='IMPDIVIVA'", 0)
            If dr.Read Then
                ExisteImpdivIva = True
            Else
                ExisteImpdivIva = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and upper(column_name)='PRECIODIVIVA'", 0)
            If dr.Read Then
                ExistePrecioDivIva = True
            Else
                ExistePrecioDivIva = False
            End If
            dr.Close()

            dr = getERPdata("Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and upper(column_name)='IMPORTEDIVIVA'", 0)
            If dr.Read Then
                ExisteImportedivIva = True
            Else
                ExisteImportedivIva = False
            End If
            dr.Close()
            'Fin de lo añadido el 09-09-2024



            'Recuperar  la cuenta contable de compras
            CtaCompra = myERP.getERP_cuentaContableCompra
            ' The purchase and sale ledger accounts come from myERP, alongside the stock company
            ' read below.
            CtaVenta = myERP.getERP_cuentaContableVenta

            'Recuperamos la tienda asociada al almacen de stock de Obnovo
            AlmacenTienda = RecuperarValoresConfiguracion("AlmacenTienda", False).ToString

            'Recuperamos la empresa que controla el stock en esta tienda Eurowin
            EmpresaStock = myERP.getERP_empresaStock
            ' Only the exact text "True" selects fechasincronizacion_ew2. Any other value,
            ' including "False" or an empty string, leaves CampoTablaPedidos as
            ' fechasincronizacion_ew.
            If RecuperarValoresConfiguracion("RepliPedido", False).ToString = "True" Then
                CampoTablaPedidos = "fechasincronizacion_ew2"
            Else
                CampoTablaPedidos = "fechasincronizacion_ew"
            End If
        Catch ex As Exception
            ' ex.ToString is logged, which keeps the stack trace needed to find which of the many
            ' queries above failed.
            myLog("Error en asignarAnchosColumnasyVariablesComunes. " & ex.ToString, True, True)
        End Try
    End Sub

    Function getSubfamiliasMontajes(articulo As String) As SqlDataAdapter
        myLog("getSubfamiliasMontajes no implementado", True, True)
    End Function

    Function getAtributosMontajes(articulo As String, subfamiliamontajeart As String) As SqlDataAdapter
        myLog("getAtributosMontajes no implementado", True, True)
    End Function

    Function getCamposAdicionales() As SqlDataAdapter
        ' Only mcampos rows flagged articulo=1 are returned, ordered by codigo. A null internet
        ' reads as 0. The adapter is built but not executed, so the caller fills it.
        getCamposAdicionales = New SqlDataAdapter("select codigo,nombre,coalesce(internet,0) as internet from [" & Gestion & "].dbo.mcampos where articulo=1 order by codigo", getConexioLliure(0))

    End Function

    Function getFamiliasDatatable() As SqlDataAdapter
        myLog("getFamiliasDatatable no implementado", True, True)
    End Function

    Function getOtrosCamposDatatable() As SqlDataAdapter
        myLog("getOtrosCamposDatatable no implementado", True, True)
    End Function

    Function getIdiomasOtrosCamposDatatable() As SqlDataAdapter
        myLog("getIdiomasOtrosCamposDatatable no implementado", True, True)
    End Function

    Function getBackupsListDatatable(ListaTablas As String) As SqlDataAdapter
        ' ListaTablas is pasted inside IN (...), so it must already be a quoted, comma-separated
        ' list of lowercase names, such as 'articulo','clientes', because table_name is lowered
        ' before the comparison.
        getBackupsListDatatable = New SqlDataAdapter("SELECT table_catalog,table_name FROM [" & Comunes & "].INFORMATION_SCHEMA.tables where lower(table_name) in (" & ListaTablas & ")", getConexioLliure(0))

    End Function

    Function getBackupsCamposListDatatable(tablename As String) As SqlDataAdapter
        getBackupsCamposListDatatable = New SqlDataAdapter("SELECT column_name,ordinal_position,is_nullable,data_type,collation_name FROM [" & Comunes & "].INFORMATION_SCHEMA.columns where table_name=@tablename", getConexioLliure(0))
        ' A Nothing table name is sent as an empty string, so the query still runs and simply
        ' matches no columns.
        getBackupsCamposListDatatable.SelectCommand.Parameters.AddWithValue("@tablename", If(tablename, String.Empty))

    End Function

    Function getContenidoTabla(tabla As String) As SqlDataReader
        ' A null NumTienda counts as 0, and the absolute value is compared. With Tienda_activa =
        ' 3, rows with NumTienda 3 or -3 match. With Tienda_activa = 0, rows with null or 0 match.
        getContenidoTabla = getERPdata("select * from [" & Comunes & "].dbo." & tabla & " where abs(coalesce(NumTienda,0))=" & Tienda_activa, 0)

    End Function

    'Procesamiento Icecat
    Sub icecatActivateFeature(Checkeado, name1, name2, nodename)
        myLog("icecatActivateFeature no implementado", True, True)
    End Sub

    Sub relacionarIDProductos(DtArticulos As DataTable)
        myLog("relacionarIDProductos no implementado", True, True)

    End Sub


    Sub relacionarTax_id(DtIdTax As DataTable)
        myLog("relacionarTax_id no implementado", True, True)

    End Sub



    Function prepararTablaArticulosaSubir() As Integer
        myLog("prepararTablaArticulosaSubir no implementado", True, True)

    End Function

    ''' <summary>
    ''' The steps run in a fixed order: clean article names and weights, drop the store's temporary
    ''' table, optionally fill missing size and colour prices, fill empty families and names, then
    ''' add the StockUltimo columns. Each group has its own Try, so one failing group is logged and
    ''' the next still runs.
    ''' </summary>
    Sub PrepareERP()
        If prepareERPejecutado Then
            myLog("PrepareERP. Salimos porque se ha detectado ya una ejecucion en este entorno. No hace falta repetir", True, True)
            Exit Sub
        End If
        myLog(Now & " Reparamos articulos en Eurowin", True, True)

        Dim command As SqlCommand

        ' The connection is opened against the Comunes catalog only when it is Closed. Any other
        ' state is used as it stands.
        If ConexionERPDDBB(0).State = ConnectionState.Closed Then
            ConexionERPDDBB(0).ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
            ConexionERPDDBB(0).Open()
        End If
        command = New SqlCommand
        ' CommandTimeout is in seconds, so 120000 allows each statement about 33 hours.
        command.CommandTimeout = 120000
        command.Connection = ConexionERPDDBB(0)

        'Preparamos tablas para empezar
        Try
            ' Carriage returns become ", " and line feeds become " ". For example, "A" CR LF "B"
            ' becomes "A,  B", and the double-space passes below then turn it into "A, B".
            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,char(13),', ')"
            command.ExecuteNonQuery()

            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,char(10),' ')"
            command.ExecuteNonQuery()

            ' Each pass turns every pair of spaces into one, so runs roughly halve. Three passes
            ' reduce 8 spaces to 4, then 2, then 1. A run of 9 ends as 2 (9 → 5 → 3 → 2).
            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            command.ExecuteNonQuery()

            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            command.ExecuteNonQuery()

            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            command.ExecuteNonQuery()

            'Reparar peso articulos
            command.CommandText = "update [" & Gestion & "].dbo.articulo set peso=replace(peso,',','') where charindex(',',peso)>0 and charindex('.',peso)>0 "
            ' Weights containing both a comma and a dot have the comma removed as a thousands
            ' separator, so "1,234.5" becomes "1234.5". Only afterwards do the remaining commas
            ' become decimal points, so "2,5" becomes "2.5". Running the steps in the other order
            ' would turn "1,234.5" into "1.234.5".
            command.ExecuteNonQuery()
            ' The same two-step conversion is applied to multicam valor rows whose campo is '#@@'.
            ' The value is converted to varchar(255) first so that replace and charindex can work
            ' on it.
            command.CommandText = "update [" & Gestion & "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','') where campo='#@@' and charindex('.',convert(varchar(255),valor))>0 "
            command.ExecuteNonQuery()
            command.CommandText = "update [" & Gestion & "].dbo.articulo set peso=replace(peso,',','.') where charindex(',',peso)>0 "
            command.ExecuteNonQuery()
            command.CommandText = "update [" & Gestion & "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','.') where campo='#@@' and charindex(',',convert(varchar(255),valor))>0 "
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' All name and weight statements share one Try, so the first failure skips the rest of
            ' this group. CommandText is logged so the failing statement can be identified.
            myLog(command.CommandText.ToString & " " & ex.ToString, True, True)
        End Try

        Try
            ' The temporary table name carries the active store number, so Tienda_activa = 2 drops
            ' only TempPresta2. The table is dropped only if it exists as a user table, so a
            ' missing table raises no error.
            command.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.objects WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]') AND type in (N'U')) " &
                "DROP TABLE [" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]"
            command.ExecuteNonQuery()

        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            ' Every article with lcolor=1 is combined with its sizes from art_tall, its colours
            ' from art_colo and every tariff, because a full join on 1=1 pairs each row with every
            ' tarifas row. Combinations already in pvpcol are skipped through the left join on t5.
            ' For example, 2 sizes × 3 colours × 2 tariffs gives up to 12 zero-price rows, and a
            ' rerun inserts only those still missing.
            If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                command.CommandText = "insert into [" & Gestion & "].dbo.pvpcol (articulo,color, pvp,pvpiva,talla,tarifa) select t1.codigo as articulo,t3.color,0 as pvp,0 as pvpiva,t2.talla,t4.codigo as tarifa " &
                    "from [" & Gestion & "].dbo.articulo t1 inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo " &
                    "full join [" & Gestion & "].dbo.tarifas t4 on 1=1 " &
                    "left join [" & Gestion & "].dbo.pvpcol t5 on t1.codigo=t5.articulo and t2.talla=t5.talla and t3.color=t5.color and t4.codigo=t5.tarifa " &
                    "where t1.lcolor=1 and isnull(t1.codigo,'#||#')<>'#||#' and isnull(t2.talla,'#||#')<>'#||#' and isnull(t3.color,'#||#')<>'#||#' and isnull(t4.codigo,'#||#')<>'#||#' and isnull(t5.articulo,'#||#')='#||#'"
                command.ExecuteNonQuery()
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            myLog("Preparamos familias de Eurowin", True, True)
            'Asignamos una familia y subfamilia con el prefijo a los articulos sin familia
            command.CommandText = "update [" & Gestion & "].dbo.articulo set subfamilia='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "' where rtrim(familia)=''"
            command.ExecuteNonQuery()
            command.CommandText = "update [" & Gestion & "].dbo.articulo set familia='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "' where rtrim(familia)=''"
            command.ExecuteNonQuery()

            ' Blank family, subfamily and article names become 'Sin definir', so no empty name is
            ' carried forward.
            command.CommandText = "update [" & Gestion & "].dbo.familias  set nombre='Sin definir' where rtrim(nombre)=''"
            command.ExecuteNonQuery()
            command.CommandText = "update [" & Gestion & "].dbo.subfam  set nombre='Sin definir' where rtrim(nombre)=''"
            command.ExecuteNonQuery()
            command.CommandText = "update [" & Gestion & "].dbo.articulo set nombre='Sin definir' where rtrim(nombre)=''"
            command.ExecuteNonQuery()


        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            'Creamos campo StockUltimo en la tabla de artículos y color de EuroWin para comparar con el stock actual y ver si tenemos que lanzar el update
            command.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='StockUltimo') alter table [" & Gestion & "].[dbo].articulo add StockUltimo numeric(15, 6) default 0 null"
            command.ExecuteNonQuery()
            command.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='pvpcol' and column_name='StockUltimo') alter table [" & Gestion & "].[dbo].pvpcol add StockUltimo numeric(15, 6) default 0 null"
            command.ExecuteNonQuery()

        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
        ' The flag is set even when some groups above failed, because every Catch only logs, so a
        ' later call will not retry the failed groups.
        prepareERPejecutado = True
    End Sub


    Function createArticuloEAN(articulo As String, Ean13 As String) As String
        myLog("createArticuloEAN no implementado", True, True)


    End Function


#End Region

#Region "Methods of process of pedidos Web to ERP database"

    Function getErp_TablagestionPedidos(Ejercicio As String) As String
        myLog("getErp_TablagestionPedidos no implementado", True, True)

    End Function

    Sub insertarArticuloPortes(NombreCampoPredivIva As String, NombreCampoImpdivIva As String, clientePedido As String, fechaPedidoSinHora As String, IvaPrestashop As String, Articulo As String, Definicion As String, Coste As String, Precio As String, PrecioIva As String, Importe As String, ImporteIva As String, Dto1 As String, cuenta As String, familia As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("insertarArticuloPortes no implementado", True, True)


    End Sub

    Function existePedido(NombreTablaPedidos, NumeroPedido, SeriePedidos, EmpresaPedidos) As Boolean
        myLog("existePedido no implementado", True, True)

    End Function

    Sub insertarPortesPedidoVenta(Cliente, TipoIvaPortesPedidos, Importe, Iva_Inc, TipoPortes_pedidos, EmpresaPedidos, SeriePedidos, NumeroPedido)
        myLog("insertarPortesPedidoVenta no implementado", True, True)

    End Sub

#End Region

#Region "Process to manipulate the products"

    Function ComprobarStock(Articulo As String, Talla As String, Color As String, Almacen As String) As Single

        myLog("ComprobarStock no implementado", True, True)


    End Function

#End Region

    Function obtenerTodosClientesGestion() As SqlDataAdapter
        Dim ComandoSQL As String
        ' Only customers with no leave date (fecha_baj) or a future one are returned. Emails are
        ' trimmed and lowercased, and the CIF is trimmed and uppercased, to allow matching.
        ' tarifaew joins code and name, so tariff '01' named 'General' gives '01-General', and a
        ' tariff with no name gives '01-'. The left join to cont_cli returns one row per contact,
        ' so a customer with several contacts appears several times.
        ComandoSQL = "select t1.codigo,t1.tarifa+'-'+coalesce(t2.nombre,'') as tarifaew,t1.tarifa as codigotarifaew,t1.fpag,t1.lin_des as lineaew,t1.pronto,lower(rtrim(ltrim(t1.email))) as email1,lower(rtrim(ltrim(t3.email))) as email2,upper(rtrim(ltrim(t1.cif))) as cif " &
            "from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo left join [" & Gestion & "].dbo.cont_cli t3 on t1.codigo=t3.cliente " &
            "WHERE (fecha_baj is  null or fecha_baj > getdate()) "
        ' The full SQL is logged before the adapter is built, so the exact customer query can be
        ' checked when a fill fails.
        myLog("New dataAdapter INFO: " & ComandoSQL, True, True)
        obtenerTodosClientesGestion = New SqlDataAdapter(ComandoSQL, getConexioLliure(0))

    End Function

    Function ObtenerClienteGestion(EmailCliente As String, ListadoCifsCliente As String, Optional idclienteerp As String = Nothing) As DatosClienteGestion
        myLog("ObtenerClienteGestion no implementado", True, True)

    End Function

    Public Function getERP_getEnv_Cli(ClientePedido As String, AliasDireccion As String, Nombre As String, DireccionTotal As String, Direccion1 As String, Poblacion As String, CodPost As String, Provincia As String, ProvinciaPais As String)
        myLog("getERP_getEnv_Cli no implementado", True, True)

    End Function

#Region "Push pedidos modifications to ERP"

    Sub getERP_insertPedive(EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, ClientePedido As String, FechaPedidoSinHora As String, FechaEntregaSinHora As String, TotalBasePedidoConPortes As String, Peso As String, Observacio As String, Fpag As String, Env_Cli As String, DtoPP As String, Nota As String, Cancelado As String)
        myLog("getERP_insertPedive no implementado", True, True)
    End Sub

    Sub getERP_actualizarCampoPedido(NombreTablaCabeceras As String, campo As String, valor As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarCampoPedido no implementado", True, True)
    End Sub


    Sub getERP_actualizarOperarioPedido(NombreTablaCabeceras As String, OperarioPedidos As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarOperarioPedido no implementado", True, True)
    End Sub


    Sub getERP_actualizarNumPedidoAmazon(NombreTablaCabeceras As String, mp_order_id As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarNumPedidoAmazon no implementado", True, True)
    End Sub


#End Region

End Class
