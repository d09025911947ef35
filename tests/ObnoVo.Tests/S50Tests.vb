Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports ObnoVo

''' <summary>
''' The jobs that reach the members of the s50 connector, run as the program runs them for
''' a group whose ERP is Sage 50: group 0 of the registry that "hosts.sh config" writes (SyncFrom s50,
''' the SQL Server stand-in), myERP built by testERP as "Ver Tienda" does, the ERP structures by
''' crearEstructuras. Data: the stand-in's seed (stubs/sqlserver/seed, S50_EXTRA.sql for the s50
''' columns). Jobs that write to the shop get a shop of their own: a copy of the shop tables under
''' another prefix and a docroot folder whose settings name it.
''' </summary>
Public Class S50Tests
    Implements IClassFixture(Of S50Fin), IDisposable

    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    Private Shared ReadOnly Formularios As Global.ObnoVo.My.MyProject.MyForms = Global.ObnoVo.My.MyProject.Forms
    Private Const MysqlTienda As String = "server=127.0.0.1;user id=shop;password=shop;database=prestashop;pooling=false"
    Private Shared estructurasCreadas As Boolean = False

    Private ReadOnly estadoAnterior As Object() = {modoConsola, myERP, myEU, myeShop, Gestion, Lotes, MultiIdi, Ejercicio, GrupoActual, Tienda_activa, Licencia_json, PrefijoTablasBBDD}
    Private ReadOnly valoresAnteriores As New Dictionary(Of String, Tuple(Of Boolean, String))
    Private ReadOnly guardadosAnteriores As New Dictionary(Of String, String)
    Private prefijoPropio As String = ""
    Private ReadOnly copias As New List(Of String)
    Private carpetaPropia As String = ""

    ''' <summary>
    ''' The s50 group as the start form leaves it: the group table read from the registry (columns as
    ''' Inicio makes them), myERP from testERP, the ERP's structures, and the shop settings a job reads.
    ''' </summary>
    Public Sub New(fin As S50Fin)
        Dim t As DataTable = TablaGrupos
        t.Columns.Clear() : t.Rows.Clear()
        t.Columns.Add("Id", GetType(Integer)).AutoIncrement = True
        For Each c In {"NombrePrestashop", "RutaTerminal", "PasswordSQL", "SyncFrom", "SyncTo", "GrupoEmpresa", "S50_ServerSQL", "S50_userSQL", "S50_pwdSQL", "S50_userwindows", "S50_catalog"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Columns.Add("NumeroTiendas", GetType(Integer))
        t.Columns.Add("TiendaDefecto", GetType(Integer))
        For x = 0 To Numtiendasporgrupo
            t.Columns.Add("NombreTienda" & x, GetType(String))
        Next
        leerConfiguracionGrupos("registry")
        GrupoActual = 0
        Tienda_activa = 0
        modoConsola = True
        Licencia_json = json_decode("")
        Gestion = "" : Lotes = Nothing : MultiIdi = Nothing : Ejercicio = Nothing
        SoltarConectoresAnteriores()
        Assert.True(testERP(), "testERP: no s50 group 0 (hosts.sh config) or no SQL Server stand-in")
        Assert.IsType(Of Connect_s50)(myERP)
        ' As Form1's inicio does: the group's SQL login gives Comunes and the connection the forms use.
        Conexion = getEurowinPwd()
        Configurar(New Dictionary(Of String, String) From {
            {"TarifaTienda", "02"}, {"TarifaPVPR", "01"}, {"AlmacenTienda", "##"}, {"AlmacenesExcluir", ""}, {"EmpresaDocumentos", "01"},
            {"GrupoEmpresa", ""}, {"SubirTarifas", "True"}, {"TarifasExcluir", ""}, {"TallaColorPrecio", "False"}})
        getGestion()
        myERP.asignarAnchosColumnasyVariablesComunes()
        ' The program's tables in Comunes, as "Crear Estructuras" makes them on a new database.
        If Not estructurasCreadas Then
            myERP.crearEstructuras(True)
            estructurasCreadas = True
        End If
    End Sub

    Private Sub Configurar(valores As Dictionary(Of String, String))
        For Each valor In valores
            Dim clave As String = valor.Key & Tienda_activa
            If Not valoresAnteriores.ContainsKey(clave) Then
                valoresAnteriores(clave) = Tuple.Create(ValoresConfiguracion.ContainsKey(clave), If(ValoresConfiguracion.ContainsKey(clave), ValoresConfiguracion(clave), Nothing))
            End If
            updateValorConfiguracion(valor.Key, valor.Value)
        Next
    End Sub

    ''' <summary>
    ''' A setting stored in the group's configuration table, as Form1's GUARDAR stores it, for jobs that
    ''' reload the configuration; Dispose puts back what was there.
    ''' </summary>
    Private Sub Guardar(clave As String, valor As String)
        If Not guardadosAnteriores.ContainsKey(clave) Then
            Dim anterior As String = myEU.getERPSingleValue("select valor from [" & Comunes & "].dbo.EWPrestaShop where NumTienda=" & Tienda_activa & " and configuracion='" & clave & "'")
            Dim existe As Boolean = myEU.getERPSingleValue("select count(*) from [" & Comunes & "].dbo.EWPrestaShop where NumTienda=" & Tienda_activa & " and configuracion='" & clave & "'") <> "0"
            guardadosAnteriores(clave) = If(existe, anterior, Nothing)
        End If
        GuardarConfiguraciones(clave, valor)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each tabla In Enumerable.Reverse(copias)
            Dim copia As String = tabla.Replace("].dbo.[", "].dbo.[s50copia_")
            myERP.execERP("delete from " & tabla & "; insert into " & tabla & " select * from " & copia & "; drop table " & copia)
        Next
        For Each guardado In guardadosAnteriores
            If guardado.Value Is Nothing Then
                myEU.execERP("delete from [" & Comunes & "].dbo.EWPrestaShop where NumTienda=" & Tienda_activa & " and configuracion='" & guardado.Key & "'")
            Else
                GuardarConfiguraciones(guardado.Key, guardado.Value)
            End If
        Next
        If prefijoPropio <> "" Then
            Using conexion As New MySqlConnection(MysqlTienda)
                conexion.Open()
                For Each tabla In TablasTienda(conexion, prefijoPropio)
                    Call New MySqlCommand("DROP TABLE IF EXISTS `" & tabla & "`", conexion).ExecuteNonQuery()
                Next
            End Using
        End If
        If carpetaPropia <> "" AndAlso Directory.Exists(carpetaPropia) Then Directory.Delete(carpetaPropia, True)
        For Each anterior In valoresAnteriores
            If anterior.Value.Item1 Then ValoresConfiguracion(anterior.Key) = anterior.Value.Item2 Else ValoresConfiguracion.Remove(anterior.Key)
        Next
        modoConsola = estadoAnterior(0) : myERP = estadoAnterior(1) : myEU = estadoAnterior(2) : myeShop = estadoAnterior(3)
        Gestion = estadoAnterior(4) : Lotes = estadoAnterior(5) : MultiIdi = estadoAnterior(6) : Ejercicio = estadoAnterior(7)
        GrupoActual = estadoAnterior(8) : Tienda_activa = estadoAnterior(9) : Licencia_json = estadoAnterior(10)
        PrefijoTablasBBDD = estadoAnterior(11)
        ' The default window a test opened goes too: its grids stay bound to the module's tables.
        Formularios.Form1 = Nothing
    End Sub

    ''' <summary>
    ''' The ERP tables the job changes (of database bd): each is copied and Dispose puts its rows back
    ''' as they were, so the tests after this one find the seed's data.
    ''' </summary>
    Private Sub Conservar(bd As String, ParamArray tablas() As String)
        For Each nombre In tablas
            Dim tabla As String = "[" & bd & "].dbo.[" & nombre & "]"
            Dim copia As String = "[" & bd & "].dbo.[s50copia_" & nombre & "]"
            If ValorERP("select count(*) from [" & bd & "].Information_Schema.Tables where table_name='s50copia_" & nombre & "'") <> "0" Then myERP.execERP("drop table " & copia)
            Assert.True(myERP.execERP("select * into " & copia & " from " & tabla), "copy of " & tabla)
            copias.Add(tabla)
        Next
    End Sub

    Private Shared Function TablasTienda(conexion As MySqlConnection, prefijo As String) As List(Of String)
        Dim tablas As New List(Of String)
        Using lector = New MySqlCommand("select table_name from information_schema.tables where table_schema='prestashop' and table_name like '" & prefijo.Replace("_", "\_") & "%'", conexion).ExecuteReader()
            While lector.Read()
                tablas.Add(lector.GetString(0))
            End While
        End Using
        Return tablas
    End Function

    ''' <summary>
    ''' A shop of the test's own: the shop tables copied under a new prefix, and a docroot folder whose
    ''' config/settings.inc.php names that prefix; the group's FTP folder points at it. Orders are left
    ''' pending download.
    ''' </summary>
    Private Sub TiendaPropia()
        Dim sufijo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        prefijoPropio = "s50" & sufijo & "_"
        carpetaPropia = Path.Combine(HostsDir, "www", "s50-" & sufijo)
        Using conexion As New MySqlConnection(MysqlTienda)
            conexion.Open()
            For Each tabla In TablasTienda(conexion, "ps_")
                Dim copia As String = prefijoPropio & tabla.Substring(3)
                Call New MySqlCommand("CREATE TABLE `" & copia & "` LIKE `" & tabla & "`", conexion).ExecuteNonQuery()
                Call New MySqlCommand("INSERT INTO `" & copia & "` SELECT * FROM `" & tabla & "`", conexion).ExecuteNonQuery()
            Next
            For Each marca In {"fechasincronizacion_ew", "fechasincronizacion_ew2"}
                If Convert.ToInt32(New MySqlCommand("select count(*) from information_schema.columns where table_schema='prestashop' and table_name='" & prefijoPropio & "orders' and column_name='" & marca & "'", conexion).ExecuteScalar()) > 0 Then
                    Call New MySqlCommand("UPDATE `" & prefijoPropio & "orders` SET " & marca & "=NULL", conexion).ExecuteNonQuery()
                End If
            Next
        End Using
        Directory.CreateDirectory(Path.Combine(carpetaPropia, "config"))
        For Each carpeta In {"img", "cache", "download", "facturas"}
            CopiarCarpeta(Path.Combine(HostsDir, "www", carpeta), Path.Combine(carpetaPropia, carpeta))
        Next
        Dim ajustes As String = File.ReadAllText(Path.Combine(HostsDir, "www", "config", "settings.inc.php"))
        File.WriteAllText(Path.Combine(carpetaPropia, "config", "settings.inc.php"), ajustes.Replace("define('_DB_PREFIX_', 'ps_');", "define('_DB_PREFIX_', '" & prefijoPropio & "');"))
        Guardar("CarpetaFtpECommerce", "ftp://127.0.0.1:2121/s50-" & sufijo)
        Assert.True(testMysql(), "testMysql: the shop of the test")
        Assert.Equal(prefijoPropio, PrefijoTablasBBDD)
        ' The program's own columns in the shop tables (menu "Adaptar tablas"), as on a shop in use.
        Dim consola As Boolean = modoConsola
        modoConsola = False
        myeShop.AdaptarTablasPrestashop()
        modoConsola = consola
    End Sub

    Private Shared Sub CopiarCarpeta(origen As String, destino As String)
        If Not Directory.Exists(origen) Then Return
        Directory.CreateDirectory(destino)
        For Each fichero In Directory.GetFiles(origen)
            File.Copy(fichero, Path.Combine(destino, Path.GetFileName(fichero)))
        Next
        For Each carpeta In Directory.GetDirectories(origen)
            CopiarCarpeta(carpeta, Path.Combine(destino, Path.GetFileName(carpeta)))
        Next
    End Sub

    Private Function ValorERP(sql As String) As String
        Return myERP.getERPSingleValue(sql).ToString.Trim
    End Function

    ''' <summary>The rows of an ERP query, each as its trimmed columns joined by "|".</summary>
    Private Function FilasERP(sql As String) As String()
        Dim filas As New List(Of String)
        Dim lector As SqlDataReader = myERP.getERPdata(sql, 0)
        While lector.Read()
            filas.Add(String.Join("|", Enumerable.Range(0, lector.FieldCount).Select(Function(i) Convert.ToString(lector(i)).Trim)))
        End While
        lector.Close()
        Return filas.ToArray()
    End Function

    <Fact>
    Public Sub Arranque_Form1CargaEjerciciosAnchosIdiomasCamposYTarifasDelERP()
        ' The steps of the Load of the Form1 that "Ver Tienda" opens, without showing the window (Mono's
        ' browser control fails once another Form1 was disposed; Form1ConfigTests opens it).
        Guardar("TarifaTienda", "02")
        modoConsola = False
        LongitudCodigoArticulo = 0 : LongitudDireccion = 0
        Dim f1 As Form1 = Formularios.Form1
        RecuperarTodosValoresConfiguracionEurowin(True)
        recuperarBBDDMysqlPrestashop(True)
        DB_details_save(False)
        f1.inicio(True)

        Assert.Equal("2025AA", Gestion)
        Assert.Equal({"2024", "2025"}, f1.ComboBox6.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
        Assert.Equal("2025", Ejercicio)
        ' Widths come from the declared char(n) of the ERP's columns.
        Assert.Equal(15, LongitudCodigoArticulo)
        Assert.Equal(4, LongitudCodigoFamilia)
        Assert.Equal(80, LongitudDireccion)
        Assert.True(ExistePredivIva)
        Assert.Equal("02", ValorConfig("TarifaTienda"))
        Assert.True(TarifaIvaInc)
        Assert.Equal({"001", "002", "003"}, TablaIdiomas.Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString.Trim).ToArray())
        Assert.Equal(3, f1.ComboBox55.Items.Count)
        Dim campos = CType(f1.DataGridView4.DataSource, DataTable)
        Assert.Contains("Material", campos.Rows.Cast(Of DataRow).Select(Function(r) r("nombre").ToString.Trim))
        Dim tarifas = CType(f1.DataGridView21.DataSource, DataTable)
        Assert.Equal({" 1", " 2", " 3", "01", "02"}, tarifas.Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString).OrderBy(Function(c) c, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub Consultas_getERPSingleValueDeUnNuloDejaLibreSuConexion()
        ' A maximum over no rows is NULL: the value is "" and the reader is closed, so more such
        ' look-ups than the connector's 18 connections still leave the ERP answering. A connector of its
        ' own, as testERP builds it, so the shared one keeps its connections.
        Dim g As DataRow = TablaGrupos.Rows(GrupoActual)
        Dim erp As New Connect_s50(g("S50_ServerSQL"), g("S50_catalog"), g("S50_userSQL"), g("S50_pwdSQL"), False)
        For i = 1 To 20
            Assert.Equal("", erp.getERPSingleValue("select max(nombre) from [" & Gestion & "].dbo.articulo where codigo='NOEXISTE'"))
        Next
        Assert.Equal("CAM001", erp.getERPSingleValue("select codigo from [" & Gestion & "].dbo.articulo where codigo='CAM001'").Trim)
    End Sub

    Private Shared Function ValorConfig(clave As String) As String
        Return RecuperarValoresConfiguracion(clave, False).ToString
    End Function

    <Fact>
    Public Sub Estructuras_CrearEstructurasOtraVezDaPreciosAUnArticuloNuevo()
        ' The class's first run has already put NumTienda into the keys of the Obnovo tables.
        Conservar(Gestion, "articulo", "pvp", "multicam")
        Dim articulo As String = "PV" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Assert.True(myERP.execERP("insert into [" & Gestion & "].dbo.articulo (codigo,nombre) values ('" & articulo & "','Articulo nuevo')"))

        myERP.crearEstructuras(True)

        ' One price row for each tariff.
        Assert.Equal(ValorERP("select count(*) from [" & Gestion & "].dbo.tarifas"), ValorERP("select count(*) from [" & Gestion & "].dbo.pvp where articulo='" & articulo & "'"))
    End Sub

    <Fact>
    Public Sub Estructuras_UnaCreacionQueNoPuedeConectarNoSeDaPorHecha()
        ' The program's folder, as its start makes it, without the control file.
        Directory.CreateDirectory(Path.Combine(Environ("homedrive"), "obnovo"))
        Dim control As String = Environ("homedrive") & "\Obnovo\crearestructuras.control"
        If My.Computer.FileSystem.FileExists(control) Then My.Computer.FileSystem.DeleteFile(control)
        ' A Comunes database the server does not have: the connection fails, no structure is made.
        Dim anterior As String = Comunes
        Comunes = "SINCOMUNES"
        Try
            myERP.crearEstructuras(False)
        Finally
            Comunes = anterior
        End Try

        Assert.False(My.Computer.FileSystem.FileExists(control))
        ' Run to its end, it is.
        myERP.crearEstructuras(False)
        Assert.True(My.Computer.FileSystem.FileExists(control))
    End Sub

    <Fact>
    Public Sub Stock_CalcularSubirStockRecalculaElStockDelERPDesdeSusAlmacenes()
        TiendaPropia()
        For Each ajuste In {({"AlmacenTienda", "##"}), ({"AlmacenesExcluir", ""}), ({"EmpresaDocumentos", "01"}), ({"TarifaTienda", "02"}), ({"TallasColores", "True"}), ({"NoRestarPedive", "True"}), ({"NoSumarPedico", "True"})}
            Guardar(ajuste(0), ajuste(1))
        Next
        Conservar(Gestion, "articulo", "pvpcol")
        myERP.execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=99 where codigo='TAZ001'")
        myERP.execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=0 where articulo='CAM001'")

        ' As the automatic run "stock" does.
        Inicializar_todo()
        CalcularSubirStock(True, False)

        ' TAZ001: 10 in store 00 and 8 in store 01; CAM001 by size and colour (the 3 CAM001 of the
        ' shop's orders not yet downloaded are taken off the article, which then takes the sum of
        ' its sizes and colours).
        Assert.Equal(18, Val(ValorERP("select StockUltimo from [" & Gestion & "].dbo.articulo where codigo='TAZ001'")))
        Assert.Equal(4, Val(ValorERP("select StockUltimo from [" & Gestion & "].dbo.pvpcol where articulo='CAM001' and talla='S' and color='BLA'")))
        Assert.Equal(3, Val(ValorERP("select StockUltimo from [" & Gestion & "].dbo.pvpcol where articulo='CAM001' and talla='M' and color='NEG'")))
        Assert.Equal(12, Val(ValorERP("select StockUltimo from [" & Gestion & "].dbo.articulo where codigo='CAM001'")))
    End Sub

    <Fact>
    Public Sub Stock_ElRecuentoEsElDeLasFilasQueLeeElCalculo()
        ' CalcularSubirStock sets the progress bar's maximum to the count, then moves it once for
        ' each row of the reader: one per article, size and colour with stock.
        Dim filas As Integer = 0
        Dim lector As SqlDataReader = myERP.getERP_StockTallaColores()
        While lector.Read() : filas += 1 : End While
        lector.Close()
        Assert.Equal(5, filas)
        Assert.Equal(filas, myERP.getERP_StockTallaColores_Count())
    End Sub

    <Fact>
    Public Sub Stock_ComprobarStockRestaLaVentaDeUnLoteDeSuStockInicial()
        Conservar(Gestion, "stockini", "c_albven", "d_albven")
        Conservar(Lotes, "ltstini", "ltalbve")
        ' An article of its own with a lot: 10 at the opening stock of warehouse 00, then a delivery
        ' note that sells 3 of that lot.
        Dim articulo As String = "LOT" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper()
        myERP.execERP("insert into [" & Gestion & "].dbo.stockini (empresa,almacen,articulo,fecha,unidades,coste,linia,pmcom) values ('01','00','" & articulo & "','20250101',10,1,901,1)")
        myERP.execERP("insert into [" & Lotes & "].dbo.ltstini (empresa,articulo,fecha,almacen,linia,lote,caducidad,ubica,unidades) values ('01','" & articulo & "','20250101','00',901,'L901','20271231','A-01',10)")
        myERP.execERP("insert into [" & Gestion & "].dbo.c_albven (empresa,numero,letra,cliente,fecha,almacen) values ('01','       901','SA','4300000001','20250305','00')")
        myERP.execERP("insert into [" & Gestion & "].dbo.d_albven (empresa,numero,letra,linia,articulo,unidades,cliente,coste) values ('01','       901','SA',1,'" & articulo & "',3,'4300000001',1)")
        myERP.execERP("insert into [" & Lotes & "].dbo.ltalbve (empresa,letra,numero,linia,periodo,articulo,lote,caducidad,ubica,unidades) values ('01','SA','       901',1," & Year(Now) & ",'" & articulo & "','L901','20271231','A-01',3)")

        ' The sale's units come negated from the query and take 3 off the lot's 10.
        Assert.Equal(7D, CDec(myERP.ComprobarStock(articulo, "", "", "00")))
    End Sub

    <Fact>
    Public Sub Pedidos_miDescargaPedidosEscribeCabeceraLineasYDireccionEnElERP()
        TiendaPropia()
        For Each ajuste In {({"vendedorbase", "01"}), ({"almacenbase", "00"}), ({"LetraPedidos", "WB"}), ({"OperarioPedidos", "01"}), ({"AccionInsertarPortes", "1"}),
                            ({"ArtPortes", "PORTES"}), ({"Iva_defecto", "03"}), ({"DescargaPresup", "False"}), ({"ClientePedido", ""}), ({"AltaCliente", "False"}), ({"AsociarCliente", "False"}),
                            ({"DiasEntrega", "2"}), ({"NoEstados", "False"}), ({"EmailEnviar", "False"}), ({"EmailDescargaPed", "False"}), ({"DescargaCodigoAmazon", "False"}),
                            ({"EmpresaDocumentos", "01"}), ({"TarifaTienda", "02"}), ({"DesgloseDtoEnDto1yDto2", "True"}), ({"EkomiActEmail", "True"}), ({"EkomiDestEmail", "ekomi@example.com"}),
                            ({"EkomiEmailServer", "127.0.0.1"}), ({"EkomiEmailPuerto", "2525"}), ({"EkomiEmail", "tienda@example.com"}), ({"EmailSSL", "False"})}
            Guardar(ajuste(0), ajuste(1))
        Next
        ' The column the job adds to mark a delivery note as e-mailed, made before the copy so that it is kept.
        myERP.guardarEmailEnviadoEnAlbaran(False, "", "", "")
        Conservar(Gestion, "articulo", "barras", "c_pedive", "d_pedive", "contado", "env_cli", "fpag", "clientes", "c_albven")
        Conservar(Comunes, "art_tall", "art_colo")
        Dim numero As String = Space(LongitudCodigoPedido - 1) & "1"
        For Each tabla In {"c_pedive", "d_pedive", "contado"}
            myERP.execERP("delete from [" & Gestion & "].dbo." & tabla & " where empresa='01' and letra='WB' and numero in ('" & numero & "','" & Space(LongitudCodigoPedido - 1) & "2')")
        Next
        ' The cash customer's discounts 4% and 6.25% make the 10% of order 2's ZAP001 line.
        myERP.execERP("update [" & Gestion & "].dbo.clientes set descu1=4, descu2=6.25 where codigo='4300000001'")
        ' Order 1 has an invoiced delivery note, order 2 one not yet invoiced; the eKomi mail goes through the test host.
        myERP.execERP("insert into [" & Gestion & "].dbo.c_albven (empresa,numero,letra,cliente,fecha,pedido,factura,fecha_fac) values ('01','8','SA','4300000001','20250310','1WB','F1','20250311')")
        myERP.execERP("insert into [" & Gestion & "].dbo.c_albven (empresa,numero,letra,cliente,fecha,pedido,factura) values ('01','9','SA','4300000001','20250310','2WB','')")

        ' As the automatic run "pedidos" does.
        Inicializar_todo()
        ' The order e-mail template the routine reads next to the program (here, the test host).
        Dim plantilla As String = Path.Combine(Application.StartupPath, "email.htm")
        Dim plantillaPuesta As Boolean = Not File.Exists(plantilla)
        If plantillaPuesta Then File.Copy(Path.Combine(Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath), "email.htm"), plantilla)
        Try
            ' A shop database that refuses the connection ends the run with its error logged.
            Dim clave As String = ContrasenaBBDD
            ContrasenaBBDD = "otra"
            miDescargaPedidos()
            ContrasenaBBDD = clave
            miDescargaPedidos()
        Finally
            If plantillaPuesta Then File.Delete(plantilla)
        End Try

        ' Order 1 of the shop: two CAM001 at 12.396694 plus shipping, for the cash customer.
        Dim cabecera As New DataTable
        myERP.getERPdataAdapter("select * from [" & Gestion & "].dbo.c_pedive where empresa='01' and letra='WB' and numero='" & numero & "'").Fill(cabecera)
        Assert.Equal(1, cabecera.Rows.Count)
        Assert.Equal("4300000001", cabecera.Rows(0)("cliente").ToString.Trim)
        Assert.Equal(New Date(2024, 3, 1), CDate(cabecera.Rows(0)("fecha")))
        Assert.Equal(New Date(2024, 3, 3), CDate(cabecera.Rows(0)("entrega")))
        Assert.Equal("12:00:00", cabecera.Rows(0)("hora").ToString.Trim)
        Assert.Equal("01", cabecera.Rows(0)("operario").ToString.Trim)
        Assert.Equal("00", cabecera.Rows(0)("almacen").ToString.Trim)
        Assert.Contains("juan.garcia@example.com", cabecera.Rows(0)("observacio").ToString)
        Dim lineas As New DataTable
        myERP.getERPdataAdapter("select * from [" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero='" & numero & "' order by linia").Fill(lineas)
        Assert.Equal({"CAM001", "PORTES"}, lineas.Rows.Cast(Of DataRow).Select(Function(r) r("articulo").ToString.Trim).ToArray())
        Assert.Equal(2, CDbl(lineas.Rows(0)("unidades")))
        Assert.Equal(12.396694, CDbl(lineas.Rows(0)("precio")), 4)
        Assert.Equal(New Date(2024, 3, 3), CDate(lineas.Rows(0)("entrega")))
        ' The delivery address of the order among the customer's addresses, and on the cash document.
        Dim envio As Integer = CInt(cabecera.Rows(0)("env_cli"))
        Assert.Equal("Calle Mayor 1, 2º B", ValorERP("select direccion from [" & Gestion & "].dbo.env_cli where cliente='4300000001' and linea=" & envio))
        Assert.Equal("Madrid", ValorERP("select poblacion from [" & Gestion & "].dbo.contado where empresa='01' and letra='WB' and numero='" & numero & "'"))
        ' Order 2 sells ZAP001, which the ERP did not have: it is created with the default VAT.
        Assert.Equal("03", ValorERP("select tipo_iva from [" & Gestion & "].dbo.articulo where codigo='ZAP001'"))
        Assert.Equal("ZAP001", ValorERP("select top 1 articulo from [" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero='" & Space(LongitudCodigoPedido - 1) & "2' order by linia"))
        ' Its 10% goes split as the customer's 4% and 6.25%.
        Assert.Equal({"400|625"}, FilasERP("select convert(int,dto1*100),convert(int,dto2*100) from [" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero='" & Space(LongitudCodigoPedido - 1) & "2' and articulo='ZAP001'"))
        ' Only the invoiced delivery note is marked as e-mailed to eKomi.
        Assert.Equal({"8|1", "9|0"}, FilasERP("select ltrim(numero),convert(int,EmailEnviado) from [" & Gestion & "].dbo.c_albven where rtrim(pedido) in ('1WB','2WB') order by numero"))
        ' Order 3 sells CAM002 in size M and the ERP's colour AZU.
        Assert.Equal("CAM002|M|AZU", ValorERP("select top 1 rtrim(articulo)+'|'+rtrim(talla)+'|'+rtrim(color) from [" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero='" & Space(LongitudCodigoPedido - 1) & "3' order by linia"))
    End Sub

    <Fact>
    Public Sub Pedidos_DescargaPedidosDeLaVentanaLosEscribeEnLaBaseDelEjercicio()
        ' F1-04 from the window: the orders go to the database of the year (ComboBox6) followed by
        ' the last two characters of Gestion, which the ERP names so that this is Gestion itself.
        TiendaPropia()
        For Each ajuste In {({"vendedorbase", "01"}), ({"almacenbase", "00"}), ({"LetraPedidos", "WB"}), ({"OperarioPedidos", "01"}), ({"AccionInsertarPortes", "1"}),
                            ({"ArtPortes", "PORTES"}), ({"Iva_defecto", "03"}), ({"DescargaPresup", "False"}), ({"ClientePedido", ""}), ({"AltaCliente", "False"}),
                            ({"AsociarCliente", "False"}), ({"EmailEnviar", "False"}), ({"EmailDescargaPed", "False"}), ({"EmpresaDocumentos", "01"}), ({"TarifaTienda", "02"})}
            Guardar(ajuste(0), ajuste(1))
        Next
        Conservar(Gestion, "articulo", "barras", "c_pedive", "d_pedive", "contado", "env_cli", "fpag")
        Conservar(Comunes, "art_tall")
        ' Order 3 sells CAM002, an ERP article with a null family: its line cannot go in.
        myERP.execERP("insert into [" & Gestion & "].dbo.articulo (codigo,nombre,tipo_iva,familia) values ('CAM002','Camiseta','03',null)")
        Dim numeros As String = "'" & Space(LongitudCodigoPedido - 1) & "1','" & Space(LongitudCodigoPedido - 1) & "2'"
        For Each tabla In {"c_pedive", "d_pedive", "contado"}
            myERP.execERP("delete from [" & Gestion & "].dbo." & tabla & " where empresa='01' and letra='WB' and numero in (" & numeros & ")")
        Next
        Inicializar_todo()
        Dim plantilla As String = Path.Combine(Application.StartupPath, "email.htm")
        Dim plantillaPuesta As Boolean = Not File.Exists(plantilla)
        If plantillaPuesta Then File.Copy(Path.Combine(Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath), "email.htm"), plantilla)
        ' The window's start-up lists the years in ComboBox6 and takes the last.
        modoConsola = False
        Try
            DB_details_save(False)
            Pulsar(Formularios.Form1, "DescargaPedidos_Click")
        Finally
            modoConsola = True
            If plantillaPuesta Then File.Delete(plantilla)
        End Try

        ' Each order for the cash customer, with the shop's customer on its cash document.
        Assert.Equal({"1|4300000001|Juan García López", "2|4300000001|Maria Vila Puig"},
                     FilasERP("select c.numero,c.cliente,t.nombre from [" & Gestion & "].dbo.c_pedive c join [" & Gestion & "].dbo.contado t on t.empresa=c.empresa and t.letra=c.letra and t.numero=c.numero " &
                              "where c.empresa='01' and c.letra='WB' and c.numero in (" & numeros & ") order by c.numero"))
        Assert.Equal({"1|CAM001|2", "1|PORTES|1", "2|ZAP001|2", "2|CAM001|1", "2|PORTES|1"},
                     FilasERP("select numero,articulo,convert(int,unidades) from [" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero in (" & numeros & ") and articulo<>'' order by numero,linia"))
        Assert.Equal("0", ValorTienda("select count(*) from {p}orders where id_order in (1,2) and fechasincronizacion_ew is null"))
        ' Order 3 stays to download, its line missing.
        Assert.Equal("1", ValorTienda("select count(*) from {p}orders where id_order=3 and fechasincronizacion_ew is null"))
    End Sub

    <Fact>
    Public Sub Pedidos_ElRecargoVaEnLaLineaQueSigueALasDelPedido()
        ' The download passes the order number without its padding; the lines are stored padded.
        Conservar(Gestion, "d_pedive")
        Dim numero As String = Space(LongitudCodigoPedido - 2) & "77"
        Dim lineas As String = "[" & Gestion & "].dbo.d_pedive where empresa='01' and letra='WB' and numero='" & numero & "'"
        myERP.execERP("delete from " & lineas)
        myERP.execERP("insert into [" & Gestion & "].dbo.d_pedive (empresa,letra,numero,linia,articulo,unidades) values ('01','WB','" & numero & "',1,'CAM001',2)")
        myERP.execERP("insert into [" & Gestion & "].dbo.d_pedive (empresa,letra,numero,linia,articulo,unidades) values ('01','WB','" & numero & "',2,'PORTES',1)")
        myERP.getErp_TablagestionPedidos(Ejercicio)

        myERP.getERP_insertarRecargoPedido(" 2.5", "Envolver para regalo", "d_pedive", "01", "WB", "77", "prediviva", "impdiviva", "4300000001", "20250301")

        Assert.Equal({"1|CAM001|", "2|PORTES|", "3||Envolver para regalo"}, FilasERP("select linia,articulo,definicion from " & lineas & " order by linia"))
    End Sub

    <Fact>
    Public Sub Pedidos_UnaFormaDePagoNuevaTomaUnCodigoLibre()
        ' The seed's payment methods are 00 and 01.
        Conservar(Gestion, "fpag")
        Assert.Equal("2", myERP.updateFpag("BIZUM").ToString.Trim)
        Assert.Equal({"0", "1", "2"}, FilasERP("select cast(codigo as int) from [" & Gestion & "].dbo.fpag order by 1"))
    End Sub

    <Fact>
    Public Sub Clientes_ImportarClienteLoDaDeAltaYButton53LoListaConSuIdDeLaTienda()
        TiendaPropia()
        Conservar(Gestion, "clientes", "cuentas", "cont_cli", "telf_cli", "env_cli", "acti_cli", "activi", "mcampos", "multicam")
        Conservar(Comunes, "paises")
        myERP.execERP("delete from [" & Gestion & "].dbo.clientes where email='juan.garcia@example.com'")

        ImportarCliente(1)

        Dim codigo As String = ValorERP("select codigo from [" & Gestion & "].dbo.clientes where email='juan.garcia@example.com'")
        Assert.NotEqual("", codigo)
        Assert.Equal("12345678Z", ValorERP("select cif from [" & Gestion & "].dbo.clientes where codigo='" & codigo & "'"))
        Assert.Equal("12345678Z", ValorERP("select cif from [" & Gestion & "].dbo.cuentas where codigo='" & codigo & "'"))
        Assert.Equal("juan.garcia@example.com", ValorERP("select email from [" & Gestion & "].dbo.cont_cli where cliente='" & codigo & "' and cargo='NEWSLETTER'"))

        modoConsola = False
        Dim f1 As Form1 = Formularios.Form1
        Pulsar(f1, "Button53_Click", f1.Button53)
        Dim clientes = CType(f1.DataGridView3.DataSource, DataTable)
        Dim fila = clientes.Rows.Cast(Of DataRow).Single(Function(r) r("codigo").ToString.Trim = codigo)
        Assert.Equal("1", fila("IdWeb2").ToString)
        Assert.Equal("12345678Z", fila("cif").ToString)
    End Sub

    <Fact>
    Public Sub Descuentos_ElDescuentoGeneralDeUnClienteEsSoloElSuyo()
        ' The order download splits a line's discount in dto1 and dto2 from the customer's own.
        Conservar(Gestion, "clientes")
        myERP.execERP("update [" & Gestion & "].dbo.clientes set descu1=10, descu2=0 where codigo='4300000001'")
        myERP.execERP("update [" & Gestion & "].dbo.clientes set descu1=5, descu2=2 where codigo='4300000002'")
        Dim descuentos As New DataTable
        myERP.DescuentosClienteGeneral("4300000002").Fill(descuentos)
        Assert.Equal({"4300000002|5|2"}, descuentos.Rows.Cast(Of DataRow).Select(Function(r) Trim(r("codigo")) & "|" & CDbl(r("descu1")) & "|" & CDbl(r("descu2"))).ToArray())
    End Sub

    <Fact>
    Public Sub Copias_BackupEscribeLasTablasDeConfiguracionDeLaTienda()
        Dim fichero As String = Path.Combine(HostsDir, "temp", "s50-backup-" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".sql")
        Try
            Formularios.Form1.Backup(fichero, ListadoTablasConfiguraciones)
            Dim texto As String = File.ReadAllText(fichero, Text.Encoding.GetEncoding(1252))
            Assert.Contains("delete from [|..........|].dbo.[EWPrestaShop] where abs(coalesce(NumTienda, 0))=|NumTienda| ;", texto)
            Assert.Contains("'UrlInicialWeb'", texto)
            Assert.Contains("[EwPrestashopCron]", texto)
        Finally
            If File.Exists(fichero) Then File.Delete(fichero)
        End Try
    End Sub

    <Fact>
    Public Sub Articulos_Button55BuscaYButton56MuestraLaFichaDelERP()
        ' CAM001's document is a PDF: MostrarProducto lists it and shows only pictures.
        Conservar(Gestion, "art_foto")
        myERP.execERP("update [" & Gestion & "].dbo.art_foto set imagen='c:\imagenes\cam001-ficha.pdf' where articulo='CAM001' and linea=1")
        modoConsola = False
        Dim f1 As Form1 = Formularios.Form1
        For Each combo In {f1.ComboBox21, f1.ComboBox22, f1.ComboBox23, f1.ComboBox24}
            Dim todos As New DataTable
            todos.Columns.Add("codigo") : todos.Rows.Add("##")
            combo.DisplayMember = "codigo" : combo.ValueMember = "codigo" : combo.DataSource = todos
        Next
        f1.TextBox89.Text = "algod"
        Pulsar(f1, "Button55_Click", f1.Button55)
        Assert.Equal(1, f1.DataGridView19.Rows.Count)
        Assert.Equal("Camisetas", f1.DataGridView19.Rows(0).Cells("BuscarSubfamilia").Value.ToString)

        f1.DataGridView19.Rows(0).Selected = True
        Pulsar(f1, "Button56_Click", f1.Button56)

        Assert.Equal("CAM001", f1.TextBox39.Text)
        ' Texts in each language and stock by store, size and colour.
        Assert.Equal({"002", "003"}, DtProductoIdiomas.Rows.Cast(Of DataRow).Select(Function(r) r("idioma").ToString.Trim).OrderBy(Function(i) i).ToArray())
        Assert.Equal(8, f1.DataGridView11.Rows.Count)
    End Sub

    <Fact>
    Public Sub Ficha_Button61GuardaElPuntoVerdeYLasOtrasImagenesConservandoLosDocumentos()
        Conservar(Gestion, "articulo", "art_foto", "barras", "idi_art")
        If Trim(MultiIdi) <> "" Then Conservar(MultiIdi, "articulo")
        Dim fotos As String = "[" & Gestion & "].dbo.art_foto"
        Dim campos As String = "select nombre,familia,subfamilia,marca,carac,tipo_iva,lcolor,imagen from [" & Gestion & "].dbo.articulo where codigo='CAM001'"
        Dim antes As String() = FilasERP(campos)
        ' CAM001 keeps a document (PDF) with its pictures: the record lists only pictures.
        myERP.execERP("delete from " & fotos & " where articulo='CAM001'; insert into " & fotos & " (articulo,linea,imagen,orden,vista) values ('CAM001',1,'c:\imagenes\cam001-ficha.pdf',1,1)")
        Dim f1 As Form1 = Formularios.Form1
        ' The record's lists, as Form1's start-up fills them.
        myERP.cargarComboBox(f1.ComboBox1, f1.ComboBox9, f1.ComboBox31, f1.ComboBox14, f1.ComboBox2, f1.ComboBox3, f1.ComboBox4, f1.ComboBox64, f1.ComboBox61, f1.ComboBox62, f1.ComboBox16, f1.ComboBox17, f1.ComboBox18, f1.ComboBox25, f1.ComboBox19, f1.ComboBox20, f1.ComboBox21, f1.ComboBox22, f1.ComboBox23, f1.ComboBox24, f1.ComboBox32, f1.ComboBox42, f1.ComboBox47, f1.ComboBox33, f1.ComboBox34, f1.ComboBox35, f1.ComboBox36, f1.ComboBox38, f1.ComboBox37, f1.ComboBox41, f1.ComboBox15)
        myERP.cargar_combo_idioma(f1.ComboBox55)
        f1.MostrarProducto("CAM001")
        ' Two pictures added as Button119 adds them, before saving: both are given the line after the last.
        For Each ruta In {"c:\imagenes\cam001-3.jpg", "c:\imagenes\cam001-4.jpg"}
            f1.DataGridView17.Rows.Add(New Bitmap(4, 3), myERP.getErp_NumNuevaLineaArt_foto("CAM001"))
            f1.DataGridView17.Rows(f1.DataGridView17.RowCount - 1).Cells("OtrasImagenes").ToolTipText = ruta
        Next
        f1.TextBox57.Text = "0,25"

        ' (Mono cannot load the pictures MostrarProducto reloads afterwards: Button61 logs it.)
        Pulsar(f1, "Button61_Click", f1.Button61)

        Assert.Equal({"1|c:\imagenes\cam001-ficha.pdf|1", "2|c:\imagenes\cam001-3.jpg|1", "3|c:\imagenes\cam001-4.jpg|2"},
                     FilasERP("select linea,imagen,orden from " & fotos & " where articulo='CAM001' order by linea"))
        Assert.Equal({"0.25|1"}, FilasERP("select cast(p_importe as decimal(9,2)),cast(pverde as int) from [" & Gestion & "].dbo.articulo where codigo='CAM001'"))
        ' The rest of the record is written back as it was shown.
        Assert.Equal(antes, FilasERP(campos))
    End Sub

    Private Function ValorTienda(sql As String) As String
        Using conexion As New MySqlConnection(MysqlTienda)
            conexion.Open()
            Return Convert.ToString(New MySqlCommand(sql.Replace("{p}", prefijoPropio), conexion).ExecuteScalar())
        End Using
    End Function

    <Fact>
    Public Sub Tienda_AdaptarDatosDaFechaDeImagenALaCategoriaQueNoLaTiene()
        ' Herramientas > Adaptar Datos Prestashop, once its question is answered Ok.
        TiendaPropia()
        myeShop.execeShop("update " & prefijoPropio & "category set fechaimagen=null where id_category=3")
        modoConsola = False
        myeShop.AdaptarDatosPrestashop()

        Assert.Equal("20010101", ValorTienda("select date_format(fechaimagen,'%Y%m%d') from {p}category where id_category=3"))
    End Sub

    <Fact>
    Public Sub Precios_SubirOfertasPoneElPrecioDeLaTarifaDeLaTiendaEnLaWeb()
        TiendaPropia()
        For Each ajuste In {({"TarifaTienda", "02"}), ({"TarifaPVPR", "01"}), ({"SubirTarifas", "True"}), ({"TarifasExcluir", ""}), ({"TallaColorPrecio", "False"})}
            Guardar(ajuste(0), ajuste(1))
        Next

        ' As the automatic run "pvp" does.
        Inicializar_todo()
        SubirOfertas()

        ' CAM001 is 11 in tariff 02, which includes VAT: 9.090909 without the 21 %.
        Assert.Equal(9.090909, CDbl(ValorTienda("select price from {p}product where reference='CAM001'")), 4)
    End Sub

    <Fact>
    Public Sub Excel_Button89DaDeAltaYActualizaArticulosDelERP()
        Conservar(Gestion, "articulo", "barras", "familias", "subfam", "marcas", "referpro", "pvp", "multicam", "regulari")
        For Each tabla In {"articulo", "barras", "referpro", "pvp", "multicam", "regulari"}
            myERP.execERP("delete from [" & Gestion & "].dbo." & tabla & " where " & If(tabla = "articulo" Or tabla = "multicam", "codigo", "articulo") & "='GOR001'")
        Next
        myERP.execERP("delete from [" & Gestion & "].dbo.regulari where articulo='PAN001'")
        Dim fichero As String = Path.Combine(HostsDir, "temp", "s50-articulos-" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".xlsx")
        Using libro As New ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.AddWorksheet("Articulos")
            hoja.Cell("A1").Value = "Codigo"
            ' An article the ERP has: new name, brand by its name, price of tariff 01 and stock in store 01.
            hoja.Cell("A2").Value = "PAN001" : hoja.Cell("B2").Value = "Pantalón vaquero slim" : hoja.Cell("L2").Value = "Casa Nostra"
            hoja.Cell("R2").Value = 33 : hoja.Cell("S2").Value = "01" : hoja.Cell("V2").Value = "1/3/25" : hoja.Cell("W2").Value = "01" : hoja.Cell("X2").Value = 7
            ' A new one, in a new family, with barcode, supplier's price and reference, price and stock.
            hoja.Cell("A3").Value = "GOR001" : hoja.Cell("B3").Value = "Gorra de lona" : hoja.Cell("C3").Value = "03" : hoja.Cell("D3").Value = "8400000000042"
            hoja.Cell("E3").Value = "4000000001" : hoja.Cell("F3").Value = "TN-GOR" : hoja.Cell("G3").Value = 3 : hoja.Cell("M3").Value = "Complementos"
            hoja.Cell("R3").Value = 12.1 : hoja.Cell("S3").Value = "02" : hoja.Cell("V3").Value = "1/3/25" : hoja.Cell("W3").Value = "00" : hoja.Cell("X3").Value = 12
            libro.SaveAs(fichero)
        End Using
        Dim f1 As Form1 = Formularios.Form1
        Try
            f1.TextBox60.Text = fichero
            f1.ComboBox39.Items.Clear() : f1.ComboBox39.Items.Add("Articulos") : f1.ComboBox39.SelectedItem = "Articulos"
            For Each eleccion In {Tuple.Create(f1.ComboBox36, "ROPA"), Tuple.Create(f1.ComboBox37, "03"), Tuple.Create(f1.ComboBox38, "01"), Tuple.Create(f1.ComboBox41, "4000000001"), Tuple.Create(f1.ComboBox15, "00")}
                Dim opciones As New DataTable
                opciones.Columns.Add("codigo") : opciones.Rows.Add(eleccion.Item2)
                eleccion.Item1.DisplayMember = "codigo" : eleccion.Item1.ValueMember = "codigo" : eleccion.Item1.DataSource = opciones
            Next
            f1.CheckBox49.Checked = True
            ' Families, brands... named in the sheet are created; Form11: what an existing article takes.
            f1.CheckBox50.Checked = True
            For Each marca In {Formularios.Form11.CheckBox1, Formularios.Form11.CheckBox9, Formularios.Form11.CheckBox13, Formularios.Form11.CheckBox15}
                marca.Checked = True
            Next
            f1.Button89_Click(f1.Button89, EventArgs.Empty)
            f1.Button89_Click(f1.Button89, EventArgs.Empty)
        Finally
            File.Delete(fichero)
        End Try

        Dim g As String = "[" & Gestion & "].dbo."
        Dim nombre As String = ValorERP("select nombre from " & g & "articulo where codigo='PAN001'")
        Dim marcaPan As String = ValorERP("select marca from " & g & "articulo where codigo='PAN001'")
        Dim pvpiva As String = ValorERP("select pvpiva from " & g & "pvp where articulo='PAN001' and tarifa='01'")
        ' PAN001 as the seed has it, for the tests after this one.
        myERP.execERP("update " & g & "articulo set nombre='Pantalón vaquero',marca='ACME' where codigo='PAN001'")
        myERP.execERP("update " & g & "pvp set pvp=30,pvpiva=36.3 where articulo='PAN001' and tarifa='01'")
        Assert.Equal("Pantalón vaquero slim", nombre)
        Assert.Equal("CASA", marcaPan)
        Assert.Equal(39.93, Val(pvpiva), 4)
        Assert.Equal(7, Val(ValorERP("select final from " & g & "regulari where articulo='PAN001' and almacen='01' and fecha='20250301'")))
        Assert.Equal("Gorra de lona", ValorERP("select nombre from " & g & "articulo where codigo='GOR001'"))
        Dim familia As String = ValorERP("select familia from " & g & "articulo where codigo='GOR001'")
        Assert.Equal("Complementos", ValorERP("select nombre from " & g & "familias where codigo='" & familia & "'"))
        Assert.Equal("GOR001", ValorERP("select articulo from " & g & "barras where barras='8400000000042'"))
        Assert.Equal("TN-GOR", ValorERP("select referencia from " & g & "referpro where articulo='GOR001' and proveedor='4000000001'"))
        Assert.Equal(3, Val(ValorERP("select precio from " & g & "referpro where articulo='GOR001' and proveedor='4000000001'")))
        Assert.Equal(10, Val(ValorERP("select pvp from " & g & "pvp where articulo='GOR001' and tarifa='02'")), 4)
        Assert.Equal(12, Val(ValorERP("select final from " & g & "regulari where articulo='GOR001' and almacen='00'")))
        ' cleanupPostExport: a row in every tariff.
        Assert.Equal("0", ValorERP("select pvp from " & g & "pvp where articulo='GOR001' and tarifa='01'").TrimEnd("0"c).TrimEnd("."c))
    End Sub

    <Fact>
    Public Sub Icecat_ArbolesDeCaracteristicasYSuActivacion()
        Conservar(Comunes, "IcecatCategories", "IcecatCategoryFeature", "IcecatCategoryFeatureGroup", "IcecatFeature", "IcecatFeatureGroup", "IcecatRestrictedValue")
        ' The feature catalogue as Button30's import leaves it: category 9001, its group 71 and two features.
        myERP.importCaractIceCat("Lavadoras", "", "", 9001, 1)
        myERP.insertarGrupoCaractIceCat("Rendimiento", "", "", 9001, 1, 71, 7001)
        myERP.insertarFeatureCaractIceCat("Capacidad", "", 9001, 1, 71, 8101, 7001, 0, 501, "kg")
        myERP.insertarFeatureCaractIceCat("Centrifugado", "", 9001, 1, 71, 8102, 7001, 0, 502, "rpm")
        myERP.insertarRestricioCaractIceCat(501, "7")
        myERP.insertarRestricioCaractIceCat(501, "9")
        myERP.execERP("update [" & Comunes & "].dbo.IcecatCategoryFeature set Activo=0 where CategoryFeatureGroup_ID=71")

        modoConsola = False
        Dim f1 As Form1 = Formularios.Form1
        f1.TreeView3.Nodes.Clear() : f1.TreeView3.SelectedNode = f1.TreeView3.Nodes.Add("9001", "Lavadoras")
        f1.TreeView4.Nodes.Clear() : f1.TreeView4.Nodes.Add("71", "Rendimiento")
        f1.TreeView4.SelectedNode = f1.TreeView4.Nodes(0)
        Pulsar(f1, "TreeView4_AfterSelect", f1.TreeView4, New TreeViewEventArgs(f1.TreeView4.SelectedNode, TreeViewAction.ByMouse))
        Assert.Equal({"Capacidad", "Centrifugado"}, f1.TreeView5.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())

        f1.TreeView5.SelectedNode = f1.TreeView5.Nodes("501")
        Pulsar(f1, "TreeView5_AfterSelect", f1.TreeView5, New TreeViewEventArgs(f1.TreeView5.SelectedNode, TreeViewAction.ByMouse))
        Assert.Equal({"7", "9"}, f1.TreeView8.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())

        Dim capacidad As TreeNode = f1.TreeView7.Nodes("501")
        capacidad.Checked = True
        Pulsar(f1, "TreeView7_AfterCheck", f1.TreeView7, New TreeViewEventArgs(capacidad, TreeViewAction.ByMouse))
        Assert.Equal("True", ValorERP("select Activo from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_ID=71 and ID=501"))
        Assert.Equal("False", ValorERP("select Activo from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_ID=71 and ID=502"))
    End Sub

    ''' <summary>Form1's Button100 on a workbook whose sheet (Colores or Tallas) holds one line, old code and new.</summary>
    Private Sub RecodificarConExcel(tipo As String, viejo As String, nuevo As String)
        Dim fichero As String = Path.Combine(HostsDir, "temp", "s50-" & LCase(tipo) & "-" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".xlsx")
        Using libro As New ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.AddWorksheet(tipo)
            hoja.Cell("A1").Value = viejo : hoja.Cell("B1").Value = nuevo
            libro.SaveAs(fichero)
        End Using
        Dim f1 As Form1 = Formularios.Form1
        Try
            f1.TextBox68.Text = fichero
            f1.ComboBox45.Items.Clear() : f1.ComboBox45.Items.Add(tipo) : f1.ComboBox45.SelectedItem = tipo
            f1.ComboBox46.SelectedItem = tipo
            f1.CheckBox55.Checked = False
            Pulsar(f1, "Button100_Click", f1.Button100)
        Finally
            File.Delete(fichero)
        End Try
    End Sub

    <Fact>
    Public Sub Recodificar_Button100CambiaElColorYRehaceLasLineasDeTallasYColores()
        Conservar(Comunes, "colores", "art_colo")
        Conservar(Gestion, "pvpcol")
        myERP.execERP("delete from [" & Comunes & "].dbo.colores where codigo='BLN'")
        myERP.execERP("update [" & Comunes & "].dbo.art_colo set color='BLA' where articulo='CAM001' and color='BLN'")
        myERP.execERP("update [" & Gestion & "].dbo.pvpcol set color='BLA' where articulo='CAM001' and color='BLN'")
        myERP.execERP("if not exists (select codigo from [" & Comunes & "].dbo.colores where codigo='BLA') insert into [" & Comunes & "].dbo.colores (codigo,nombre) values ('BLA','Blanco')")
        RecodificarConExcel("Colores", "BLA", "BLN")

        Dim g As String = "[" & Gestion & "].dbo."
        Dim codigo As String = ValorERP("select codigo from [" & Comunes & "].dbo.colores where nombre='Blanco'")
        Dim viejos As String = ValorERP("select count(*) from " & g & "pvpcol where articulo='CAM001' and color='BLA'")
        Dim precio As String = ValorERP("select pvp from " & g & "pvpcol where articulo='CAM001' and talla='S' and color='BLN' and tarifa='01'")
        Dim lineas As String = ValorERP("select count(*) from " & g & "pvpcol where articulo='CAM001'")
        ' Back to BLA, as the seed has it, for the tests after this one.
        myERP.recodificarColores("BLA", "BLN")
        Assert.Equal("BLN", codigo)
        Assert.Equal("0", viejos)
        ' The priced lines keep their price under the new code, and every size, colour and tariff has its line again.
        Assert.Equal(10, Val(precio))
        Assert.Equal("8", lineas)
    End Sub

    <Fact>
    Public Sub Recodificar_Button100CambiaLaTallaEnTallasArticulosYPrecios()
        Conservar(Comunes, "tallas", "tallgrup", "art_tall")
        Conservar(Gestion, "pvpcol")
        RecodificarConExcel("Tallas", "S", "P")

        Dim nombre As String = ValorERP("select nombre from [" & Comunes & "].dbo.tallas where codigo='P'")
        Dim tallas As String() = FilasERP("select talla from [" & Comunes & "].dbo.art_tall where articulo='CAM001' order by talla")
        Dim viejos As String = ValorERP("select count(*) from [" & Gestion & "].dbo.pvpcol where talla='S'")
        Dim precio As String = ValorERP("select pvp from [" & Gestion & "].dbo.pvpcol where articulo='CAM001' and talla='P' and color='BLA' and tarifa='01'")
        ' Back to S in the tables the copies do not cover (stock and document lines).
        myERP.recodificarTallas("S", "P")
        Assert.Equal("Pequeña", nombre)
        Assert.Equal({"M", "P"}, tallas)
        Assert.Equal("0", viejos)
        Assert.Equal(10, Val(precio))
    End Sub

    <Fact>
    Public Sub Familias_Button34ListaLosArticulosDeSubfamiliaAjena()
        myERP.execERP("update [" & Gestion & "].dbo.articulo set subfamilia='COCI' where codigo='PAN001'")
        Try
            Pulsar(Formularios.Form1, "Button34_Click", Formularios.Form1)
            Dim filas = CType(Formularios.Form2.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString.Trim).ToArray()
            Assert.Contains("PAN001", filas)
            Assert.DoesNotContain("CAM001", filas)
        Finally
            myERP.execERP("update [" & Gestion & "].dbo.articulo set subfamilia='PANT' where codigo='PAN001'")
            Formularios.Form2.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub Todo_ImportarCategoriasPrestashopSubeLosArticulosDelERPALaTienda()
        TiendaPropia()
        Conservar(Gestion, "articulo", "multicam")
        For Each ajuste In {({"TarifaTienda", "02"}), ({"TarifaPVPR", "01"}), ({"SubirTarifas", "True"}), ({"TarifasExcluir", ""}), ({"SubirSinStock", "True"}),
                            ({"SubirPreciosCero", "True"}), ({"NoSinImagen", "False"}), ({"OpcPublicar", "True"}), ({"ImportarTodoMinimo", "True"}), ({"EscandallosCero", "True"}), ({"TallasColores", "True"})}
            Guardar(ajuste(0), ajuste(1))
        Next
        ' A text the shop shows changed, as Form1's text table keeps it.
        myEU.execERP("delete from [" & Comunes & "].dbo.EWPrestaShopTextos where NumTienda=" & Tienda_activa)
        myEU.execERP("insert into [" & Comunes & "].dbo.EWPrestaShopTextos (NumTienda,id,texto,nuevotexto) values (" & Tienda_activa & ",1,'cerámica','porcelana')")
        Dim precioTienda As String = ValorTienda("select s.price from {p}product_shop s inner join {p}product p on p.id_product=s.id_product where p.reference='CAM001' limit 1")
        Try
            ' As the automatic run "todo" does.
            Inicializar_todo()
            ImportarCategoriasPrestashop()
        Finally
            myEU.execERP("delete from [" & Comunes & "].dbo.EWPrestaShopTextos where NumTienda=" & Tienda_activa)
        End Try

        Assert.Equal("Taza porcelana", ValorTienda("select l.name from {p}product p inner join {p}product_lang l on p.id_product=l.id_product where p.reference='TAZ001' limit 1"))
        ' The shop's products, read before the upload, go to the ERP with their prices whole (relacionarIDProductos).
        Assert.Equal(CDec(precioTienda), CDec(ValorERP("select price from [" & Gestion & "].dbo.Temp_DtArticulos" & Tienda_activa & " where reference='CAM001'")))
        ' With sizes and colours, CAM001's combinations of the ERP (its colours read with their rgb numbers).
        Assert.Equal("CAM001·#·M·#·BLA|CAM001·#·M·#·NEG|CAM001·#·S·#·BLA|CAM001·#·S·#·NEG", ValorTienda("select group_concat(a.reference order by a.reference separator '|') from {p}product_attribute a join {p}product p on p.id_product=a.id_product where p.reference='CAM001'"))
    End Sub

    <Fact>
    Public Sub Importar_Button124DejaElPrecioSinIvaDeLaTiendaEnUnaTarifaSinIva()
        TiendaPropia()
        For Each ajuste In {({"TarifaTienda", "01"}), ({"NoBorrarProducto", "True"}), ({"NoBorrarMarcas", "True"})}
            Guardar(ajuste(0), ajuste(1))
        Next
        Conservar(Gestion, "articulo", "pvp", "marcas", "barras", "multicam", "art_foto")
        Conservar(Comunes, "EWPrestaShopCategorias", "EWPrestaShopCatArt")
        ' The password the handler asks for, typed into its InputBox.
        Dim respuesta As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler respuesta.Tick, Sub()
                                       For Each caja In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType() Is GetType(Form)).ToList()
                                           caja.Controls.OfType(Of TextBox).Single().Text = "PASSWORD_PLACEHOLDER"
                                           caja.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
        Pulsar(Formularios.Form1, "Button124_Click", Formularios.Form1.ImportarTiendaAERPCategoriasYWebToolStripMenuItem)
        respuesta.Dispose()

        ' ZAP001 is 49.586777 without VAT in the shop, and tariff 01 holds prices without VAT.
        Assert.Equal(49.586777, Val(ValorERP("select pvp from [" & Gestion & "].dbo.pvp where articulo='ZAP001' and tarifa='01'")), 4)
    End Sub

End Class

''' <summary>
''' After the last test of S50Tests: the module's tables the start-up steps filled are emptied again, as
''' at the start, for the classes that run next.
''' </summary>
Public Class S50Fin
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each campo In GetType(Module_CommonFunctions).GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(c) c.FieldType Is GetType(DataTable))
            ' A new table, as the module declares it: on Mono a grid bound later to a Reset table shows no rows.
            campo.SetValue(Nothing, New DataTable)
        Next
    End Sub
End Class
