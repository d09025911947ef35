Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ObnoVo
Imports Xunit

''' <summary>
''' A Eurowin group through the program's own start and jobs, against the SQL Server
''' stand-in 127.0.0.1,14330 and the Eurowin databases of its seed (EWCOMUNES, 2025EW,
''' EWLOTES), the shop's MariaDB and the FTP of stubs/prestashop/hosts.sh. The Eurowin credentials
''' come from config.ini and the Visual FoxPro file CFGCLISRV.DBF, read through the driver's stand-in
''' (stubs/foxpro, ODBCSYSINI and the PG* variables of the run).
''' </summary>
<Collection("Miembros")>
Public Class EurowinTests
    Implements IDisposable

    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    Private Shared ReadOnly Formularios As Global.ObnoVo.My.MyProject.MyForms = Global.ObnoVo.My.MyProject.Forms

    ' The program's module state a test changes, put back by Dispose for the tests after it.
    Private ReadOnly valoresAnteriores As New Dictionary(Of String, String)(ValoresConfiguracion)
    Private ReadOnly estadoAnterior As Object() = {modoConsola, Instancia, Comunes, UsuarioSQL, PwdSQL, Servidor, Gestion, Lotes, MultiIdi, Ejercicio, myERP, myEU, myeShop, Tienda_activa, GrupoActual, CampoTablaPedidos}
    Private ReadOnly gruposAnteriores As DataTable = TablaGrupos.Copy()
    Private ReadOnly limpiar As New List(Of Action)
    Private Shared estructurasCreadas As Boolean = False
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "eurowin-" & Guid.NewGuid().ToString("N").Substring(0, 8))

    Public Sub Dispose() Implements IDisposable.Dispose
        Deshacer(limpiar)
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        ' The program's default forms (Form1, Form2, Form11...) made during the test belong to its
        ' thread; the next test runs on another one, where Mono's WinForms must not reuse them.
        For Each campo In GetType(Global.ObnoVo.My.MyProject.MyForms).GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Where(Function(c) GetType(Form).IsAssignableFrom(c.FieldType))
            If campo.GetValue(Formularios) IsNot Nothing Then GetType(Global.ObnoVo.My.MyProject.MyForms).GetProperty(campo.Name.Substring(2)).SetValue(Formularios, Nothing)
        Next
        ValoresConfiguracion.Clear()
        For Each anterior In valoresAnteriores
            ValoresConfiguracion(anterior.Key) = anterior.Value
        Next
        modoConsola = estadoAnterior(0) : Instancia = estadoAnterior(1) : Comunes = estadoAnterior(2) : UsuarioSQL = estadoAnterior(3) : PwdSQL = estadoAnterior(4)
        Servidor = estadoAnterior(5) : Gestion = estadoAnterior(6) : Lotes = estadoAnterior(7) : MultiIdi = estadoAnterior(8) : Ejercicio = estadoAnterior(9)
        myERP = estadoAnterior(10) : myEU = estadoAnterior(11) : myeShop = estadoAnterior(12) : Tienda_activa = estadoAnterior(13) : GrupoActual = estadoAnterior(14)
        CampoTablaPedidos = estadoAnterior(15)
        TablaGrupos.Clear()
        TablaGrupos.Columns.Clear()
        TablaGrupos.Merge(gruposAnteriores)
    End Sub

    ''' <summary>
    ''' Group 0 as Eurowin (its terminal folder holds config.ini naming EWCOMUNES), none of its
    ''' credentials found yet, then the start form's test of the group (testERP): the login looked
    ''' up in CFGCLISRV.DBF, myERP a Connect_Eurowin, the shop settings of EWCOMUNES loaded.
    ''' </summary>
    Private Sub GrupoEurowin()
        Directory.CreateDirectory(carpeta)
        File.WriteAllText(Path.Combine(carpeta, "config.ini"), "[COMUNES]" & vbCrLf & "EWCOMUNES" & vbCrLf & "[SERVIDOR]" & vbCrLf & carpeta & vbCrLf)
        TablaGrupos.Clear()
        TablaGrupos.Columns.Clear()
        For Each columna In {"NombrePrestashop", "RutaTerminal", "PasswordSQL", "SyncFrom", "SyncTo", "GrupoEmpresa", "S50_ServerSQL", "S50_userSQL", "S50_pwdSQL", "S50_userwindows", "S50_catalog"}
            TablaGrupos.Columns.Add(columna, GetType(String))
        Next
        TablaGrupos.Rows.Add("Eurowin de pruebas", carpeta, "", "eurowin", "PrestaShop 1.6", "", "", "", "", "False", "")
        GrupoActual = 0
        Tienda_activa = 0
        Instancia = Nothing : UsuarioSQL = Nothing : PwdSQL = "" : Servidor = Nothing : Comunes = Nothing
        Gestion = Nothing : Ejercicio = Nothing : Lotes = Nothing : MultiIdi = Nothing
        ValoresConfiguracion.Clear()
        modoConsola = True
        SoltarConectoresAnteriores()
        Assert.True(testERP())
        Assert.IsType(Of Connect_Eurowin)(myERP)
        getGestion()
        myERP.asignarAnchosColumnasyVariablesComunes()
        ' The start form's Crear Estructuras: the Obnovo tables of EWCOMUNES and the columns and
        ' extra fields the program adds to 2025EW.
        If Not estructurasCreadas Then
            myERP.crearEstructuras(True)
            estructurasCreadas = True
        End If
    End Sub

    Private Shared Sub ConectarTienda()
        recuperarBBDDMysqlPrestashop(True)
        myeShop = New Connect_Prestashop17
        Id_lang_Principal = myeShop.getLangDefault()
    End Sub

    ''' <summary>
    ''' Puts back the stock the seed gives the articles and their sizes and colours.
    ''' </summary>
    Private Sub StockDeLaSemilla()
        limpiar.Add(Sub()
                        For Each par In {"CAM001|12", "PAN001|5", "TAZ001|18", "OBS001|0", "KIT001|0"}
                            myERP.execERP("update [2025EW].dbo.articulo set stockultimo=" & par.Split("|"c)(1) & " where codigo='" & par.Split("|"c)(0) & "'", 4)
                        Next
                        For Each par In {"S|BLA|4", "M|BLA|5", "M|NEG|3"}
                            myERP.execERP("update [2025EW].dbo.pvpcol set stockultimo=" & par.Split("|"c)(2) & " where articulo='CAM001' and talla='" & par.Split("|"c)(0) & "' and color='" & par.Split("|"c)(1) & "'", 4)
                        Next
                    End Sub)
    End Sub

    Private Shared Sub Configurar(ParamArray pares As String())
        For Each par In pares
            updateValorConfiguracion(par.Split("|"c)(0), par.Split("|"c)(1))
        Next
    End Sub

    ''' <summary>
    ''' A file the program reads beside itself (Application.StartupPath), copied there from the
    ''' test's build output when missing and removed when the test ends.
    ''' </summary>
    Private Sub JuntoAlPrograma(relativa As String)
        Dim destino As String = Path.Combine(Application.StartupPath, relativa)
        If File.Exists(destino) Then Exit Sub
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, relativa), destino)
        limpiar.Add(Sub() File.Delete(destino))
    End Sub

    ''' <summary>
    ''' A category of the shop (901) for the Eurowin family Hogar, under the root.
    ''' </summary>
    Private Sub CategoriaHogar()
        myEU.execERP("insert into [EWCOMUNES].dbo.EWPrestaShopCategorias (Id,Padre,Nombre,Descripcion,FamiliaEw,SubFamiliaEw,MarcaEw,CaracEw,AdicionalesEW,PrecioDesde,PrecioHasta,imagen,seleccionado,Peso,Inactiva,Position,nleft,nright,active,NumTienda,menu) " &
                     "values (901,1,'Hogar','','HOGA','','','','',0,0,'',0,0,0,1,0,0,1,0,0)", 4)
        limpiar.Add(Sub() myEU.execERP("delete from [EWCOMUNES].dbo.EWPrestaShopCategorias where Id=901", 4))
    End Sub

    ''' <summary>Drops the shop tables of the ew_ prefix, those of the Eurowin tests' own shop.</summary>
    Private Shared Sub BorrarTablasEw(conexion As MySql.Data.MySqlClient.MySqlConnection)
        Dim tablas As New List(Of String)
        Using lector = New MySql.Data.MySqlClient.MySqlCommand("select table_name from information_schema.tables where table_schema=database() and table_name like 'ew\_%'", conexion).ExecuteReader()
            While lector.Read()
                tablas.Add(lector.GetString(0))
            End While
        End Using
        For Each tabla In tablas
            Call New MySql.Data.MySqlClient.MySqlCommand("drop table `" & tabla & "`", conexion).ExecuteNonQuery()
        Next
    End Sub

    Private Shared Function ValorErp(sql As String) As String
        Return myERP.getERPSingleValue(sql).ToString.Trim
    End Function

    ''' <summary>
    ''' A shop of its own for a test that writes the catalogue: a folder of the FTP docroot with the
    ''' shop's files and a settings.inc.php whose table prefix is ew_, and the shop tables of
    ''' stubs/prestashop/schema.sql made again under that prefix in the same database. Returns the
    ''' folder; the tables are dropped when the test ends.
    ''' </summary>
    Private Function TiendaPropia() As String
        Dim nombre As String = "eurowin-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim raiz As String = Path.Combine(HostsDir, "www", nombre)
        Dim origen As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "prestashop")
        For Each fichero In Directory.GetFiles(Path.Combine(origen, "docroot"), "*", SearchOption.AllDirectories)
            Dim destino As String = Path.Combine(raiz, fichero.Substring(Path.Combine(origen, "docroot").Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(destino))
            File.Copy(fichero, destino)
        Next
        limpiar.Add(Sub() Directory.Delete(raiz, True))
        Dim ajustes As String = Path.Combine(raiz, "config", "settings.inc.php")
        File.WriteAllText(ajustes, File.ReadAllText(ajustes).Replace("define('_DB_PREFIX_', 'ps_');", "define('_DB_PREFIX_', 'ew_');"))
        Configurar("CarpetaFtpECommerce|ftp://127.0.0.1:2121/" & nombre, "UrlInicialWeb|http://127.0.0.1:8080/" & nombre, "SFTP|False")
        Dim esquema As String = File.ReadAllText(Path.Combine(origen, "schema.sql")).Replace("ps_", "ew_")
        Using conexion As New MySql.Data.MySqlClient.MySqlConnection(recuperarBBDDMysqlPrestashop(True))
            conexion.Open()
            BorrarTablasEw(conexion)
            Call New MySql.Data.MySqlClient.MySqlScript(conexion, esquema).Execute()
        End Using
        limpiar.Add(Sub()
                        Using conexion As New MySql.Data.MySqlClient.MySqlConnection(recuperarBBDDMysqlPrestashop(False))
                            conexion.Open()
                            BorrarTablasEw(conexion)
                        End Using
                    End Sub)
        ConectarTienda()
        ' The shop once adapted to the program (menu "Adaptar tablas"): the customer's ERP code, the
        ' orders' download mark, the assembly code of order lines.
        modoConsola = False
        myeShop.AdaptarTablasPrestashop()
        modoConsola = True
        Return nombre
    End Function

    <Fact>
    Public Sub Inicio_ElGrupoEurowinCargaEjerciciosAnchosYListasDeForm1()
        GrupoEurowin()
        Dim f1 As Form1 = Formularios.Form1
        modoConsola = False

        ' What Form1_Load runs after the shop settings: the ERP details, then Form1's inicio.
        DB_details_save(False)
        f1.inicio(True)

        Assert.Equal({"2024", "2025"}, f1.ComboBox6.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray())
        Assert.Equal("2025", Ejercicio)
        Assert.Equal("2025EW", Gestion)
        Assert.Equal("EWLOTES", Lotes.Trim)
        Assert.Equal({15, 80, 4, 3}, {LongitudCodigoArticulo, LongitudNombreArticulo, LongitudCodigoFamilia, LongitudTalla})
        Assert.Equal({"01", "6000000001", "7000000001"}, {EmpresaStock, CtaCompra, CtaVenta})
        Assert.True(TieneNombre2Articulo And TieneActuaColo And ExistePredivIva And Not Es_EW_Electrodomesticos)

        ' The article extra fields: the company's and those Crear Estructuras adds (### publish...).
        Dim campos = CType(f1.DataGridView4.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString.Trim).ToArray()
        Assert.Contains("001", campos)
        Assert.Contains("###", campos)
        Assert.Equal({"001", "002", "003"}, TablaIdiomas.Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString.Trim).ToArray())
        Assert.Equal(3, f1.ComboBox55.Items.Count)
        Dim tarifas = CType(f1.DataGridView21.DataSource, DataTable)
        ' inicio(True) keeps a backup of the shop's Obnovo tables in the group's server folder.
        Dim copia As String = Directory.GetFiles(Path.Combine(carpeta, "BackupObnovo", "Tienda_0", "Abrir")).Single()
        Dim lineas As String() = File.ReadAllLines(copia, Text.Encoding.GetEncoding(1252))
        Assert.Contains("delete from [|..........|].dbo.[EWPrestaShop] where abs(coalesce(NumTienda, 0))=|NumTienda| ;", lineas)
        Assert.Contains(lineas, Function(l) l.Contains("'TarifaTienda'") And l.Contains("'01'"))
        Assert.Equal({"1", "2", "3", "01", "02"}, tarifas.Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString.Trim).OrderBy(Function(c) c.Length).ThenBy(Function(c) c).ToArray())
    End Sub

    <Fact>
    Public Sub Stock_CalculaElStockDeEurowinConLotesPedidosYMinimo()
        GrupoEurowin()
        ' The automatic stock option: Inicializar_todo (languages, shop connection, widths), then
        ' the stock upload, here as a first load that writes it in Eurowin only.
        Inicializar_todo()
        ' The shop orders' download mark, which the order download adds to the shop.
        myeShop.addCol("orders", CampoTablaPedidos, "datetime default null")
        StockDeLaSemilla()
        Configurar("AlmacenTienda|00", "TallasColores|True", "NoRestarPedive|False", "NoSumarPedico|False", "RestarStockMin|True")
        CalcularSubirStock(True, False)

        ' Cups: their lot in the shop's warehouse (7) less the 2 still to serve of the open order.
        Assert.Equal(5D, CDec(ValorErp("select stockultimo from [2025EW].dbo.articulo where codigo='TAZ001'")))
        ' Trousers: 5 in stock, 4 to receive, less the safety minimum of 1.
        Assert.Equal(8D, CDec(ValorErp("select stockultimo from [2025EW].dbo.articulo where codigo='PAN001'")))
        ' T-shirt by size and colour: only the shop's warehouse counts (the black M is in 01).
        Assert.Equal(0D, CDec(ValorErp("select stockultimo from [2025EW].dbo.pvpcol where articulo='CAM001' and talla='M' and color='NEG'")))
        Assert.Equal(5D, CDec(ValorErp("select stockultimo from [2025EW].dbo.pvpcol where articulo='CAM001' and talla='M' and color='BLA'")))
        Assert.Equal(9D, CDec(ValorErp("select stockultimo from [2025EW].dbo.articulo where codigo='CAM001'")))
        ' The lots the stock was counted from.
        Assert.Equal(7D, CDec(myEU.getERPSingleValue("select sum(unidades) from [EWCOMUNES].dbo.[EW-Prestashop_StockLotesUbica] where articulo='TAZ001'")))
    End Sub

    <Fact>
    Public Sub Stock_ComprobarStockRestaLaVentaDeUnLoteDeSuStockInicial()
        GrupoEurowin()
        ' An article of its own with a lot: 10 at the opening stock of warehouse 00, then a delivery
        ' note that sells 3 of that lot.
        Dim articulo As String = "LOT" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper()
        limpiar.Add(Sub()
                        myERP.execERP("delete from [2025EW].dbo.stockini where articulo='" & articulo & "'", 4)
                        myERP.execERP("delete from [EWLOTES].dbo.ltstini where linia=901", 4)
                        myERP.execERP("delete from [2025EW].dbo.d_albven where articulo='" & articulo & "'", 4)
                        myERP.execERP("delete from [2025EW].dbo.c_albven where numero='       901'", 4)
                        myERP.execERP("delete from [EWLOTES].dbo.ltalbve where numero='       901'", 4)
                    End Sub)
        myERP.execERP("insert into [2025EW].dbo.stockini (empresa,almacen,articulo,fecha,unidades,coste,linia,pmcom) values ('01','00','" & articulo & "','20250101',10,1,901,1)", 4)
        myERP.execERP("insert into [EWLOTES].dbo.ltstini (empresa,fecha,almacen,linia,lote,caducidad,ubica,unidades) values ('01','20250101','00',901,'L901','20271231','A-01',10)", 4)
        myERP.execERP("insert into [2025EW].dbo.c_albven (empresa,numero,letra,cliente,fecha,almacen) values ('01','       901','SA','4300000001','20250305','00')", 4)
        myERP.execERP("insert into [2025EW].dbo.d_albven (empresa,numero,letra,linia,articulo,unidades,cliente,coste) values ('01','       901','SA',1,'" & articulo & "',3,'4300000001',1)", 4)
        myERP.execERP("insert into [EWLOTES].dbo.ltalbve (empresa,letra,numero,linia,periodo,lote,caducidad,ubica,unidades) values ('01','SA','       901',1," & Year(Now) & ",'L901','20271231','A-01',3)", 4)

        ' The sale's units come negated from the query and take 3 off the lot's 10.
        Assert.Equal(7D, CDec(myERP.ComprobarStock(articulo, "", "", "00")))
    End Sub

    <Fact>
    Public Sub Imagenes_LasFotosJpegDelArticuloVanConLasJpg()
        GrupoEurowin()
        ' The cup's extra pictures, one saved as .jpg and one as .jpeg.
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.art_foto where articulo='TAZ001' and linea in (901,902)", 4))
        myERP.execERP("insert into [2025EW].dbo.art_foto (articulo,linea,imagen,orden,vista) values ('TAZ001',901,'taza-lado.jpg',0,1)", 4)
        myERP.execERP("insert into [2025EW].dbo.art_foto (articulo,linea,imagen,orden,vista) values ('TAZ001',902,'taza-fondo.jpeg',0,1)", 4)

        ' What the image upload reads for the article's extra pictures.
        Dim fotos As New List(Of String)
        Dim lector = myERP.getERP_multiImagen("TAZ001")
        While lector.Read()
            fotos.Add(Trim(lector("imagen").ToString))
        End While
        lector.Close()
        Assert.Equal({"taza-lado.jpg", "taza-fondo.jpeg"}, fotos.ToArray())
    End Sub

    <Fact>
    Public Sub Pedidos_ElPedidoDeLaTiendaEntraEnEurowinConSuCliente()
        GrupoEurowin()
        ' The automatic orders option, in console mode: Inicializar_todo, then the download.
        Inicializar_todo()
        TiendaPropia()
        ' The download reads its mail template beside the running program.
        JuntoAlPrograma("email.htm")
        ' Only the shop's second order is still to download.
        myeShop.setOrderDownloaded("1", "now()")
        myeShop.setOrderDownloaded("3", "now()")
        Configurar("DescargaPresup|False", "AltaCliente|True", "AsociarCliente|False", "DescargaCodigoAmazon|True", "AccionInsertarPortes|2", "TipoIvaPortesPedidos|03",
                   "TipoPortes_pedidos|1", "NoEstados|False", "ClientePedido|", "DiasEntrega|", "ImportarPeso|False", "Desc1Linea|False", "LongMaxLinPedido|50")
        Dim donde As String = " where empresa='01' and letra='WB' and rtrim(ltrim(numero))='2'"
        ' The seed's delivery note serves the shop's order 3, which the orders' states then reach.
        myERP.execERP("update [2025EW].dbo.c_albven set pedido='3WB' where letra='SA'", 4)
        limpiar.Add(Sub()
                        myERP.execERP("update [2025EW].dbo.c_albven set pedido='' where letra='SA'", 4)
                        For Each tabla In {"c_pedive", "d_pedive", "portes_pdv", "contado"}
                            myERP.execERP("delete from [2025EW].dbo." & tabla & donde, 4)
                        Next
                        For Each tabla In {"cuentas|codigo", "env_cli|cliente", "telf_cli|cliente", "acti_cli|cliente", "cont_cli|cliente", "multicam|codigo"}
                            myERP.execERP("delete from [2025EW].dbo." & tabla.Split("|"c)(0) & " where " & tabla.Split("|"c)(1) & " in (select codigo from [2025EW].dbo.clientes where email='maria.vila@example.com')", 4)
                        Next
                        myERP.execERP("delete from [2025EW].dbo.clientes where email='maria.vila@example.com'", 4)
                        myERP.execERP("delete from [2025EW].dbo.env_cli where cliente='4300000001'", 4)
                        myERP.execERP("delete from [2025EW].dbo.fpag where nombre='PAGO CON TARJETA'", 4)
                        myERP.execERP("delete from [2025EW].dbo.articulo where codigo='ZAP001'", 4)
                        myERP.execERP("delete from [2025EW].dbo.barras where barras in ('8412345000024','8412345000017')", 4)
                    End Sub)

        miDescargaPedidos()

        ' The shop's customer became a Eurowin customer with a new account, its tax id and addresses.
        Dim cliente As String = ValorErp("select codigo from [2025EW].dbo.clientes where email='maria.vila@example.com'")
        Assert.Equal("4300000003", cliente)
        Assert.Equal("B12345678", ValorErp("select cif from [2025EW].dbo.clientes where codigo='4300000003'"))
        Assert.Equal("2", ValorErp("select count(*) from [2025EW].dbo.env_cli where cliente='4300000003'"))
        Assert.Equal("@@", ValorErp("select actividad from [2025EW].dbo.acti_cli where cliente='4300000003'"))

        ' Without AsociarCliente the order goes to the company's cash customer, with the buyer's
        ' address as a delivery address of it and in contado; its payment method by the shop's name.
        Dim cabecera As New DataTable
        myERP.getERPdataAdapter("select cliente,env_cli,fpag,pedido,hora,vendedor,almacen,tarifa,operario,fecha,entrega,convert(varchar(8000),observacio) as observacio from [2025EW].dbo.c_pedive" & donde).Fill(cabecera)
        Dim c As DataRow = cabecera.Rows.Cast(Of DataRow).Single()
        Dim almacen As String = ValorErp("select linea from [2025EW].dbo.env_cli where cliente='4300000001' and direccion='Polígono Sur 5'")
        Assert.Equal({"4300000001", almacen, "405-1234567-1234567", "09:00:00", "01", "00", "01", "01"},
                     {c("cliente"), c("env_cli"), c("pedido"), c("hora"), c("vendedor"), c("almacen"), c("tarifa"), c("operario")}.Select(Function(v) v.ToString.Trim).ToArray())
        Assert.Equal("PAGO CON TARJETA", ValorErp("select nombre from [2025EW].dbo.fpag where codigo='" & c("fpag").ToString.Trim & "'"))
        Assert.Equal(New Date(2024, 3, 2), CDate(c("fecha")))
        Assert.Equal(New Date(2024, 3, 4), CDate(c("entrega")))
        Assert.Contains("maria.vila@example.com", c("observacio").ToString)
        Assert.Equal("Maria Vila Puig", ValorErp("select nombre from [2025EW].dbo.contado" & donde))

        ' The lines: the two articles with the brand, the gift message and the customer's message.
        Dim lineas As New DataTable
        myERP.getERPdataAdapter("select linia,usuario,articulo,definicion,unidades,precio,dto1,importe,tipo_iva,fecha,entrega from [2025EW].dbo.d_pedive" & donde & " order by linia").Fill(lineas)
        Assert.Equal({"ZAP001", "CAM001", "", ""}, lineas.Rows.Cast(Of DataRow).Select(Function(r) r("articulo").ToString.Trim).ToArray())
        Assert.Equal(2D, CDec(lineas.Rows(0)("unidades")))
        Assert.Equal(10D, CDec(lineas.Rows(0)("dto1")))
        Assert.Equal("PRESTASHOP-RECARG", lineas.Rows(2)("usuario").ToString.Trim)
        Assert.Equal("Entregar por la mañana", lineas.Rows(2)("definicion").ToString.Trim)
        Assert.Equal("Por favor, llamar antes de entregar.", lineas.Rows(3)("definicion").ToString.Trim)
        Assert.All(lineas.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(New Date(2024, 3, 2), CDate(r("fecha"))))
        Assert.Equal(New Date(2024, 3, 4), CDate(lineas.Rows(0)("entrega")))
        ' The shipping of the order in portes_pdv, and the shop's order marked as downloaded.
        Assert.Equal(4.92D, Math.Round(CDec(ValorErp("select importe from [2025EW].dbo.portes_pdv" & donde)), 2))
        Assert.NotEqual("", myeShop.geteShopSingleValue("select coalesce(" & CampoTablaPedidos & ",'') from ew_orders where id_order=2"))
        Assert.Equal("1", myeShop.geteShopSingleValue("select count(*) from ew_order_history h join ew_order_state_lang l on l.id_order_state=h.id_order_state where h.id_order=3 and l.name='Preparación en curso'").ToString)
    End Sub

    <Fact>
    Public Sub Pedidos_ComoPresupuestoLaCabeceraYSusLineasVanAPresuv()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        JuntoAlPrograma("email.htm")
        ' "Descargar como presupuesto" (CheckBox87), for the shop's first order only.
        myeShop.setOrderDownloaded("2", "now()")
        myeShop.setOrderDownloaded("3", "now()")
        ' Its delivery address's alias has an apostrophe, which reaches the notes once.
        myeShop.execeShop("update ew_address set alias='Casa d''en Juan' where id_address=1", 8)
        Configurar("DescargaPresup|True", "AltaCliente|False", "AsociarCliente|False", "AccionInsertarPortes|2", "TipoIvaPortesPedidos|03", "TipoPortes_pedidos|1", "NoEstados|True", "ClientePedido|", "DiasEntrega|")
        Dim donde As String = " where empresa='01' and letra='WB' and rtrim(ltrim(numero))='1'"
        limpiar.Add(Sub()
                        For Each tabla In {"c_presuv", "d_presuv", "portes_pdv", "contado"}
                            myERP.execERP("delete from [2025EW].dbo." & tabla & donde, 4)
                        Next
                        myERP.execERP("delete from [2025EW].dbo.env_cli where cliente='4300000001'", 4)
                        myERP.execERP("delete from [2025EW].dbo.fpag where nombre='TRANSFERENCIA BANCARIA'", 4)
                    End Sub)

        miDescargaPedidos()

        Assert.Equal("4300000001", ValorErp("select cliente from [2025EW].dbo.c_presuv" & donde))
        Assert.Equal("CAM001", ValorErp("select articulo from [2025EW].dbo.d_presuv" & donde & " and linia=1"))
        Assert.Equal("0", ValorErp("select count(*) from [2025EW].dbo.c_pedive" & donde))
        Dim observacio As String = ValorErp("select convert(varchar(8000),observacio) from [2025EW].dbo.c_presuv" & donde)
        Assert.Contains("Alias: Casa d'en Juan" & vbCrLf, observacio)
        Assert.DoesNotContain("char(39)", observacio)
    End Sub

    <Fact>
    Public Sub Clientes_LaNewsletterQuitaElContactoDelClienteQueSeDaDeBaja()
        GrupoEurowin()
        TiendaPropia()
        ' Marta, the ERP's customer 4300000002, is in the shop without the newsletter, and in the ERP still with it.
        myeShop.execeShop("update ew_customer set email='marta@example.com',newsletter=0 where id_customer=2", 8)
        myERP.execERP("insert into [2025EW].dbo.cont_cli (cliente,linea,persona,cargo,email) values ('4300000002',901,'Marta Puig','NEWSLETTER','marta@example.com')", 4)
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.cont_cli where cliente='4300000002' and cargo='NEWSLETTER'", 4))

        ' Clientes' process "newsletter" (ComboBox13, index 4).
        ImportarTodosNewletter()

        Assert.Equal("0", ValorErp("select count(*) from [2025EW].dbo.cont_cli where cliente='4300000002' and cargo='NEWSLETTER'"))
    End Sub

    <Fact>
    Public Sub Todo_ElCatalogoDeEurowinSubeALaTienda()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        StockDeLaSemilla()
        Configurar("TallasColores|True", "SubirSinStock|True", "SubirPreciosCero|False", "OpcPublicar|True", "EscandallosCero|True", "NoMostrarBarras|False", "ComprobarEAN|False")
        ' A text substitution of the shop, stored with ·#· for its spaces.
        myEU.execERP("insert into [EWCOMUNES].dbo.EWPrestaShopTextos (Id,Texto,NuevoTexto,NumTienda) values (901,'dos·#·tazas','2·#·tazas',0)", 4)
        limpiar.Add(Sub() myEU.execERP("delete from [EWCOMUNES].dbo.EWPrestaShopTextos where Id=901", 4))

        ImportarCategoriasPrestashop()

        Dim producto As Func(Of String, String, String) = Function(campo, referencia) myeShop.geteShopSingleValue("select " & campo & " from ew_product t1 join ew_product_lang t2 on t1.id_product=t2.id_product and t2.id_lang=1 where t1.reference='" & referencia & "'").ToString
        Assert.Equal("Taza cerámica", producto("t2.name", "TAZ001"))
        Assert.Equal("Kit de 2 tazas", producto("t2.name", "KIT001"))
        ' Its EAN from the article's barcodes; its tax, the shop's one for the article's VAT type.
        Assert.Equal("8400000000035", producto("t1.ean13", "TAZ001"))
        Assert.Equal(ValorErp("select id_tax from [2025EW].dbo.articulo where codigo='TAZ001'"), producto("t1.id_tax_rules_group", "TAZ001"))
        Assert.Equal(myeShop.geteShopSingleValue("select id_tax from ew_tax where codigoew='02'").ToString, producto("t1.id_tax_rules_group", "TAZ001"))
        ' The article the shop already had is related by its reference.
        Assert.Equal("1", ValorErp("select id_product from [2025EW].dbo.articulo where codigo='CAM001'"))
        ' The kit (an assembly article) offers its components by subfamily: Cocina, the cup.
        Assert.Equal("Cocina", myeShop.geteShopSingleValue("select public_name from ew_attribute_group_lang where name='COCI'").ToString)
        Assert.Equal("Taza cerámica", myeShop.geteShopSingleValue("select t2.name from ew_attribute t1 join ew_attribute_lang t2 on t1.id_attribute=t2.id_attribute join ew_attribute_group_lang t3 on t1.id_attribute_group=t3.id_attribute_group where t3.name='COCI'").ToString)
    End Sub

    <Fact>
    Public Sub Todo_SinCompartirCaracteristicasElCampoNuevoDeUnArticuloLlegaConSuValor()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        StockDeLaSemilla()
        Configurar("TallasColores|True", "SubirSinStock|True", "SubirPreciosCero|False", "OpcPublicar|True", "EscandallosCero|True", "ImportarCaract|True", "ComparteCaract|False")
        ImportarCategoriasPrestashop()
        ' After the first upload the cup gets a guarantee (extra field 002), a feature the shop has
        ' not linked to it yet, while its material (001) is already linked.
        limpiar.Add(Sub() myERP.execERP("update [2025EW].dbo.multicam set valor='' where codigo='TAZ001' and campo='002'", 4))
        Assert.True(myERP.execERP("delete from [2025EW].dbo.multicam where codigo='TAZ001' and campo='002'; insert into [2025EW].dbo.multicam (fichero,codigo,campo,valor) values ('ARTICULO','TAZ001','002','12')", 4))

        ImportarCategoriasPrestashop()

        Dim valor As Func(Of String, String) = Function(campo) myeShop.geteShopSingleValue("select t3.value from ew_product t1 join ew_feature_product t2 on t1.id_product=t2.id_product join ew_feature_value_lang t3 on t2.id_feature_value=t3.id_feature_value and t3.id_lang=1 where t1.reference='TAZ001' and t2.id_feature=" & campo).ToString
        Assert.Equal("12", valor("1048048050"))
        Assert.Equal("Cerámica", valor("1048048049"))
    End Sub

    <Fact>
    Public Sub Todo_LaImagenDeUnaCategoriaNuevaSubeALaTienda()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        StockDeLaSemilla()
        Configurar("TallasColores|True", "SubirSinStock|True", "SubirPreciosCero|False", "OpcPublicar|True", "EscandallosCero|True")
        ' Hogar, not in the shop yet, with a picture.
        CategoriaHogar()
        Dim foto As String = Path.Combine(carpeta, "hogar.jpg")
        Using imagen As New System.Drawing.Bitmap(40, 20)
            imagen.Save(foto, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        myEU.execERP("update [EWCOMUNES].dbo.EWPrestaShopCategorias set imagen='" & foto & "' where Id=901", 4)

        ImportarCategoriasPrestashop()

        ' Each size of the picture goes up and the shop dates the category's image with the file's
        ' date (under Mono, GDI+ saves the sized picture under a literal backslash name, so the
        ' upload itself finds no file here).
        Assert.Equal(File.GetLastWriteTime(foto).ToString("yyyyMMddHHmmss"), myeShop.geteShopSingleValue("select coalesce(date_format(fechaimagen,'%Y%m%d%H%i%s'),'') from ew_category where id_category=901").ToString)
    End Sub

    <Fact>
    Public Sub Todo_ElLogoDeUnaMarcaNuevaNoVaAOtraMarca()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        StockDeLaSemilla()
        Configurar("TallasColores|True", "SubirSinStock|True", "SubirPreciosCero|False", "OpcPublicar|True", "EscandallosCero|True", "NoMostrarBarras|False", "ComprobarEAN|False")
        ' In the category Hogar the kit is of Acme, already the shop's brand 1, and the cup of Casa
        ' Nostra, after it, new and with a logo.
        CategoriaHogar()
        myERP.execERP("update [2025EW].dbo.articulo set marca='ACME' where codigo='KIT001'", 4)
        limpiar.Add(Sub() myERP.execERP("update [2025EW].dbo.articulo set marca='CASA' where codigo='KIT001'", 4))
        myeShop.execeShop("update ew_manufacturer set codigoew='ACME' where id_manufacturer=1", 8)
        ' The path fills marcas.foto's 50 characters: a shorter one comes back padded with blanks.
        Dim logo As String = Path.Combine(carpeta, "casa".PadRight(45 - carpeta.Length, "x"c) & ".jpg")
        Using imagen As New System.Drawing.Bitmap(40, 20)
            imagen.Save(logo, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        myERP.execERP("update [2025EW].dbo.marcas set foto='" & logo & "' where codigo='CASA'", 4)
        limpiar.Add(Sub() myERP.execERP("update [2025EW].dbo.marcas set foto='' where codigo='CASA'", 4))

        ImportarCategoriasPrestashop()

        ' Casa Nostra's logo waits for its own id; brand 1 gets no logo date.
        Assert.Equal("0", myeShop.geteShopSingleValue("select count(*) from ew_manufacturer where fechaimagen is not null").ToString)
    End Sub

    <Fact>
    Public Sub Productos_LaBusquedaLlevaALaFichaConSuStockYLaFichaSeGuarda()
        GrupoEurowin()
        ' The connection Form1's start-up opens for the queries the form runs itself.
        Conexion = getEurowinPwd()
        ' The T-shirt's pictures are set aside: GDI+ under Mono opens no path with backslashes, which
        ' is how the record joins a picture to its folder (Form1.12.vb:198-208).
        Dim fotos As New DataTable
        myERP.getERPdataAdapter("select imagen,linea,orden,vista from [2025EW].dbo.art_foto where articulo='CAM001'").Fill(fotos)
        myERP.execERP("delete from [2025EW].dbo.art_foto where articulo='CAM001'", 4)
        limpiar.Add(Sub()
                        For Each foto As DataRow In fotos.Rows
                            myERP.execERP("insert into [2025EW].dbo.art_foto (articulo,imagen,linea,orden,vista) values ('CAM001','" & Trim(foto("imagen").ToString) & "'," & foto("linea").ToString & "," & foto("orden").ToString & "," & IIf(CBool(foto("vista")), 1, 0) & ")", 4)
                        Next
                    End Sub)

        Using f As New Form1()
            myERP.cargarComboBox(f.ComboBox1, f.ComboBox9, f.ComboBox31, f.ComboBox14, f.ComboBox2, f.ComboBox3, f.ComboBox4, f.ComboBox64, f.ComboBox61, f.ComboBox62, f.ComboBox16, f.ComboBox17, f.ComboBox18, f.ComboBox25, f.ComboBox19, f.ComboBox20, f.ComboBox21, f.ComboBox22, f.ComboBox23, f.ComboBox24, f.ComboBox32, f.ComboBox42, f.ComboBox47, f.ComboBox33, f.ComboBox34, f.ComboBox35, f.ComboBox36, f.ComboBox38, f.ComboBox37, f.ComboBox41, f.ComboBox15)
            ' Every word in order, in code and name, within the family chosen.
            f.ComboBox21.SelectedValue = "HOGA"
            f.TextBox89.Text = "taza"
            Pulsar(f, "Button55_Click")
            Dim filas = f.DataGridView19.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)
            Assert.Equal({"KIT001|Kit de dos tazas|Hogar|Cocina", "TAZ001|Taza cerámica|Hogar|Cocina"},
                         filas.Select(Function(r) String.Join("|", {"BuscarCodigo", "BuscarNombre", "BuscarFamilia", "BuscarSubfamilia"}.Select(Function(c) Trim(r.Cells(c).Value.ToString)))).ToArray())

            f.ComboBox21.SelectedValue = "##"
            f.TextBox89.Text = "camiseta"
            Pulsar(f, "Button55_Click")
            f.DataGridView19.Rows(0).Selected = True
            Pulsar(f, "Button56_Click")

            Assert.Equal("Camiseta algodón", f.TextBox38.Text)
            ' Its stock grid: each warehouse with each size and colour, and what is in stock there.
            Dim stock = f.DataGridView11.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", {"CodigoAlmacenStockTC", "CodigoTallaStock", "CodigoColorStock", "StockTC"}.Select(Function(c) Trim(r.Cells(c).Value.ToString)))).ToArray()
            Assert.Equal(8, stock.Length)
            Assert.Contains("00|M|BLA|5", stock)
            Assert.Contains("00|S|BLA|4", stock)

            ' The record edited and saved (Guardar): a new name and a green dot of 0,25.
            limpiar.Add(Sub() myERP.execERP("update [2025EW].dbo.articulo set nombre='Camiseta algodón',imagen='c:\imagenes\cam001.jpg',p_importe=0,pverde=0 where codigo='CAM001'", 4))
            f.TextBox38.Text = "Camiseta de algodón"
            f.TextBox57.Text = "0,25"
            Pulsar(f, "Button61_Click")
            Dim ficha As New DataTable
            myERP.getERPdataAdapter("select rtrim(nombre) as nombre,familia,convert(varchar(200),observacio) as observacio,p_importe,pverde from [2025EW].dbo.articulo where codigo='CAM001'").Fill(ficha)
            Assert.Equal({"Camiseta de algodón", "ROPA", "Camiseta de algodón orgánico", "0.25", "1"}, ficha.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##", Globalization.CultureInfo.InvariantCulture), Trim(v.ToString))).ToArray())
            Assert.Equal("8400000000011", ValorErp("select barras from [2025EW].dbo.barras where articulo='CAM001'"))
            Assert.Equal("Camiseta de algodón", f.TextBox38.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Excel_LasFilasDanDeAltaYActualizanArticulosDeEurowin()
        GrupoEurowin()
        Dim fichero As String = Path.Combine(carpeta, "articulos.xlsx")
        Using libro As New Global.ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.AddWorksheet("Articulos")
            hoja.Cell("A1").Value = "Codigo"
            ' A new jug: family and subfamily by name, its tariff price, barcode and stock at a date.
            For Each celda In {"A|JAR001", "B|Jarra de vidrio", "C|02", "D|8400000000042", "M|Hogar", "N|Cocina", "R|12.5", "S|01", "V|5/3/25", "W|00", "X|6"}
                hoja.Cell(celda.Split("|"c)(0) & "2").Value = celda.Split("|"c)(1)
            Next
            ' The cup, known: a new name and price, as ticked in Form11.
            For Each celda In {"A|TAZ001", "B|Taza de cerámica blanca", "R|6", "S|01"}
                hoja.Cell(celda.Split("|"c)(0) & "3").Value = celda.Split("|"c)(1)
            Next
            libro.SaveAs(fichero)
        End Using
        Dim nombreTaza As String = ValorErp("select nombre from [2025EW].dbo.articulo where codigo='TAZ001'")
        limpiar.Add(Sub()
                        For Each tabla In {"articulo|codigo", "pvp|articulo", "barras|articulo", "regulari|articulo", "multicam|codigo", "referpro|articulo"}
                            myERP.execERP("delete from [2025EW].dbo." & tabla.Split("|"c)(0) & " where " & tabla.Split("|"c)(1) & "='JAR001'", 4)
                        Next
                        myERP.execERP("update [2025EW].dbo.articulo set nombre='" & nombreTaza & "' where codigo='TAZ001'", 4)
                        myERP.execERP("update [2025EW].dbo.pvp set pvp=5,pvpiva=5 where articulo='TAZ001' and tarifa='01'", 4)
                    End Sub)
        Dim f11 As Form11 = Formularios.Form11
        Dim marcadas = {f11.CheckBox1, f11.CheckBox3, f11.CheckBox13, f11.CheckBox15}
        limpiar.Add(Sub()
                        For Each marca In marcadas
                            marca.Checked = False
                        Next
                    End Sub)

        Using f As New Form1()
            myERP.cargarComboBox(f.ComboBox1, f.ComboBox9, f.ComboBox31, f.ComboBox14, f.ComboBox2, f.ComboBox3, f.ComboBox4, f.ComboBox64, f.ComboBox61, f.ComboBox62, f.ComboBox16, f.ComboBox17, f.ComboBox18, f.ComboBox25, f.ComboBox19, f.ComboBox20, f.ComboBox21, f.ComboBox22, f.ComboBox23, f.ComboBox24, f.ComboBox32, f.ComboBox42, f.ComboBox47, f.ComboBox33, f.ComboBox34, f.ComboBox35, f.ComboBox36, f.ComboBox38, f.ComboBox37, f.ComboBox41, f.ComboBox15)
            ' The file and sheet (Button90), and the defaults for what a row leaves out.
            f.TextBox60.Text = fichero
            f.ComboBox39.Items.Add("Articulos")
            f.ComboBox39.SelectedItem = "Articulos"
            f.ComboBox36.SelectedValue = "ROPA" : f.ComboBox37.SelectedValue = "03" : f.ComboBox38.SelectedValue = "02"
            f.ComboBox41.SelectedValue = "4000000001" : f.ComboBox15.SelectedValue = "00" : f.ComboBox3.SelectedValue = "01"
            f.CheckBox49.Checked = True
            ' The first click opens Form11 for its choices, the second imports.
            f.Button89_Click(f.Button89, EventArgs.Empty)
            For Each marca In marcadas
                marca.Checked = True
            Next
            f.Button89_Click(f.Button89, EventArgs.Empty)
        End Using

        Dim jarra As New DataTable
        myERP.getERPdataAdapter("select rtrim(nombre) as nombre,familia,subfamilia,tipo_iva from [2025EW].dbo.articulo where codigo='JAR001'").Fill(jarra)
        Assert.Equal({"Jarra de vidrio", "HOGA", "COCI", "02"}, jarra.Rows(0).ItemArray.Select(Function(v) v.ToString.Trim).ToArray())
        Assert.Equal(12.5D, CDec(ValorErp("select pvp from [2025EW].dbo.pvp where articulo='JAR001' and tarifa='01'")))
        Assert.Equal("JAR001", ValorErp("select articulo from [2025EW].dbo.barras where barras='8400000000042'"))
        Dim regularizacion As New DataTable
        myERP.getERPdataAdapter("select final,fecha from [2025EW].dbo.regulari where articulo='JAR001' and almacen='00' and empresa='01'").Fill(regularizacion)
        Assert.Equal(6D, CDec(regularizacion.Rows.Cast(Of DataRow).Single()("final")))
        Assert.Equal(New Date(2025, 3, 5), CDate(regularizacion.Rows(0)("fecha")))
        Assert.Equal("Taza de cerámica blanca", ValorErp("select nombre from [2025EW].dbo.articulo where codigo='TAZ001'"))
        Assert.Equal(6D, CDec(ValorErp("select pvp from [2025EW].dbo.pvp where articulo='TAZ001' and tarifa='01'")))
    End Sub

    <Fact>
    Public Sub Categorias_LaCategoriaCuentaMuestraSusArticulosYPasaAlMenu()
        GrupoEurowin()
        Configurar("TarifaTienda|01", "AlmacenTienda|00", "SubirSinStock|False", "SubirPreciosCero|False", "NoSinImagen|False", "PorDefectoNoPublicar|False")
        CategoriaHogar()

        Using f As New Form1()
            ' The category tree as the start-up loads it, and the category chosen in it.
            f.mybutton15()
            Dim nodo As TreeNode = f.TreeView_Categorias.Nodes.Find("901", True).Single()
            f.TreeView_Categorias.SelectedNode = nodo
            ' Of the three Hogar articles only the cup is in stock, priced and not discontinued.
            Assert.Equal("Id:901 Nivel:1 :: Hogar->[subiran 1 de un total de 3 art.]", f.Label62.Text)

            ' Its menu mark, from the category tree's context menu.
            Pulsar(f, "ActivarDesactivarMenuToolStripMenuItem_Click")
            Assert.Equal("[M] Hogar", nodo.Text)
            Assert.Equal("True", ValorErp("select menu from [EWCOMUNES].dbo.EWPrestaShopCategorias where Id=901"))

            ' The articles tab: the same tree, and the category's articles with their stock in the
            ' shop's warehouse (the cup's lot) and whether they will be uploaded. The
            ' tree's window exists, as on the form on screen, so choosing a node raises AfterSelect.
            Assert.NotEqual(IntPtr.Zero, f.TreeView_CategoriasArticulos.Handle)
            Pulsar(f, "Button59_Click")
            f.TreeView_CategoriasArticulos.SelectedNode = f.TreeView_CategoriasArticulos.Nodes.Find("901", True).Single()
            Assert.Equal({"KIT001|0|NO", "OBS001|0|NO", "TAZ001|7|SI"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim & "|" & i.SubItems(2).Text & "|" & i.SubItems(3).Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Categorias_LaMarcaEnBlancoFiltraLosArticulosSinMarca()
        GrupoEurowin()
        CategoriaHogar()
        ' "...Marca en blanco" of the category's brand list, and a Hogar article without a brand.
        myEU.execERP("update [EWCOMUNES].dbo.EWPrestaShopCategorias set MarcaEw='#@' where Id=901", 4)
        myERP.execERP("insert into [2025EW].dbo.articulo (codigo,nombre,familia,subfamilia,marca,tipo_iva,baja) values ('VAS001','Vaso','HOGA','COCI','','02',0)", 4)
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.articulo where codigo='VAS001'", 4))
        Assert.Equal("VAS001", ValorErp("select codigo from [2025EW].dbo.articulo where 1=1 " & myEU.EncontrarFiltrados(901, 0)))
    End Sub

    <Fact>
    Public Sub Categorias_ConSoloPrecioMinimoFiltraLosArticulosDesdeEsePrecio()
        GrupoEurowin()
        Configurar("TarifaTienda|01")
        CategoriaHogar()
        ' A minimum price of 6 and the maximum left at 0: on the shop's tariff the kit costs 9 and
        ' the cup 5.
        myEU.execERP("update [EWCOMUNES].dbo.EWPrestaShopCategorias set PrecioDesde=6 where Id=901", 4)
        Assert.Equal("KIT001", ValorErp("select codigo from [2025EW].dbo.articulo t1 where 1=1 " & myEU.EncontrarFiltrados(901, 0)))
    End Sub

    <Fact>
    Public Sub Categorias_ConPreciosCeroLaListaDeArticulosSubeElArticuloSinPrecio()
        GrupoEurowin()
        Configurar("TarifaTienda|01", "AlmacenTienda|00", "SubirSinStock|True", "SubirPreciosCero|True", "NoSinImagen|False", "PorDefectoNoPublicar|False")
        CategoriaHogar()
        ' A glass of the family without a price on tariff 01.
        myERP.execERP("insert into [2025EW].dbo.articulo (codigo,nombre,familia,subfamilia,marca,tipo_iva,baja) values ('VAS001','Vaso','HOGA','COCI','CASA','02',0)", 4)
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.articulo where codigo='VAS001'", 4))

        Using f As New Form1()
            f.mybutton15()
            Assert.NotEqual(IntPtr.Zero, f.TreeView_CategoriasArticulos.Handle)
            Pulsar(f, "Button59_Click")
            f.TreeView_CategoriasArticulos.SelectedNode = f.TreeView_CategoriasArticulos.Nodes.Find("901", True).Single()
            ' Zero prices allowed: the glass goes up with no reason against it.
            Dim vaso As ListViewItem = f.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text.Trim = "VAS001")
            Assert.Equal("SI|", vaso.SubItems(3).Text & "|" & vaso.SubItems(4).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Familias_LaComprobacionListaLosArticulosDeFamiliaOSubfamiliaInexistente()
        GrupoEurowin()
        ' A jug filed under the T-shirts' subfamily, and one under a family that does not exist.
        myERP.execERP("insert into [2025EW].dbo.articulo (codigo,nombre,familia,subfamilia) values ('JAR002','Jarra azul','HOGA','CAMI'),('JAR003','Jarra roja','XXXX','')", 4)
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.articulo where codigo in ('JAR002','JAR003')", 4))
        Dim f2 As Form2 = Formularios.Form2
        limpiar.Add(Sub() f2.Close())

        Using f As New Form1()
            ' Menu "Comprobar familias ERP".
            Pulsar(f, "Button34_Click")
        End Using

        Dim filas = CType(f2.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow)
        Assert.Equal({"JAR002|HOGA|CAMI", "JAR003|XXXX|"}, filas.Select(Function(r) Trim(r("codigo").ToString) & "|" & Trim(r("familia").ToString) & "|" & Trim(r("subfamilia").ToString)).ToArray())
        Assert.True(f2.Visible)
    End Sub

    <Fact>
    Public Sub Icecat_LaFichaDelCodigoDeBarrasDaNombreCaracteristicasEImagenAlArticulo()
        GrupoEurowin()
        ' A laptop whose barcode Icecat knows; the other barcodes of the seed it does not.
        myERP.execERP("insert into [2025EW].dbo.articulo (codigo,nombre,familia,baja) values ('NB14','Portatil',' ',0)", 4)
        myERP.execERP("insert into [2025EW].dbo.barras (articulo,barras,unidades) values ('NB14','8412345000010',1)", 4)
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.articulo where codigo='NB14'; delete from [2025EW].dbo.barras where articulo='NB14'", 4))
        Configurar("IcecatCambNombre|True") ' "Reemplazar nombre del producto"
        ' The connection Form1's start-up opens for the queries the form runs itself.
        Conexion = getEurowinPwd()

        Using f As New Form1()
            ' "Importar características de todos los artículos" (Icecat tab).
            Pulsar(f, "Button28_Click")
        End Using

        Dim portatil As New DataTable
        myERP.getERPdataAdapter("select rtrim(nombre) as nombre,convert(varchar(8000),observacio) as observacio,rtrim(imagen) as imagen from [2025EW].dbo.articulo where codigo='NB14'").Fill(portatil)
        Dim fila As DataRow = portatil.Rows(0)
        Assert.Equal("Nortia NB-14 i5 8GB 512GB", fila("nombre"))
        Assert.Contains("i5-1135G7", fila("observacio").ToString)
        ' Its picture, downloaded into the group's server folder, as the article's image.
        Assert.Equal(UCase(carpeta & "\imagenes\NB14.JPG"), fila("imagen"))
        ' The cup's barcode is not in Icecat: the cup stays as it was.
        Assert.Equal("Taza cerámica", ValorErp("select nombre from [2025EW].dbo.articulo where codigo='TAZ001'"))
    End Sub

    <Fact>
    Public Sub Precios_ElPrecioYLaOfertaDeEurowinLleganALaTienda()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        StockDeLaSemilla()
        Configurar("TallasColores|True", "SubirSinStock|True", "SubirPreciosCero|False", "OpcPublicar|True", "EscandallosCero|True", "TarifaTienda|01")
        ' The catalogue in the shop first, as the full upload leaves it: the cup in its category.
        CategoriaHogar()
        ImportarCategoriasPrestashop()
        ' Then the cup's price of the shop's tariff changes, and it is on offer this year.
        myERP.execERP("update [2025EW].dbo.pvp set pvp=7,pvpiva=7 where articulo='TAZ001' and tarifa='01'", 4)
        myERP.execERP("update [2025EW].dbo.ofertas set fecha_in='" & Now.Year & "0101',fecha_fin='" & Now.Year & "1231' where articulo='TAZ001'", 4)
        limpiar.Add(Sub()
                        myERP.execERP("update [2025EW].dbo.pvp set pvp=5,pvpiva=5 where articulo='TAZ001' and tarifa='01'", 4)
                        myERP.execERP("update [2025EW].dbo.ofertas set fecha_in='20250101',fecha_fin='20251231' where articulo='TAZ001'", 4)
                    End Sub)

        ' "PVP" (Button25): the prices job.
        SubirOfertas()

        Dim idTaza As String = myeShop.geteShopSingleValue("select id_product from ew_product where reference='TAZ001'").ToString
        Assert.Equal(7D, CDec(myeShop.geteShopSingleValue("select price from ew_product_shop where id_product=" & idTaza)))
        ' The offer of 4.50 (4.95 with its 10 % VAT) as an amount off the 7.70 of the price with VAT, for this year.
        Dim oferta As New DataTable
        myeShop.getDataAdapter("select price,reduction,reduction_type,year(`from`) as desde from ew_specific_price where id_product_attribute=0 and id_product=" & idTaza, 0).Fill(oferta)
        Assert.Equal({"7", "2.75", "amount", Now.Year.ToString}, oferta.Rows.Cast(Of DataRow).Single().ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##", Globalization.CultureInfo.InvariantCulture), v.ToString)).ToArray())
    End Sub

    <Fact>
    Public Sub Recodificar_LaTallaCambiaDeCodigoYSusLineasDePrecioSeCompletan()
        GrupoEurowin()
        ' A size X of the T-shirt, to become XL.
        myEU.execERP("insert into [EWCOMUNES].dbo.tallas (codigo,nombre,grupo,rgb,imagen,orden) values ('X','Extra','','','',9); insert into [EWCOMUNES].dbo.art_tall (articulo,talla) values ('CAM001','X')", 4)
        limpiar.Add(Sub()
                        myEU.execERP("delete from [EWCOMUNES].dbo.tallas where codigo in ('X','XL'); delete from [EWCOMUNES].dbo.art_tall where talla in ('X','XL')", 4)
                        myERP.execERP("delete from [2025EW].dbo.pvpcol where talla in ('X','XL')", 4)
                    End Sub)
        Dim fichero As String = Path.Combine(carpeta, "tallas.xlsx")
        Using libro As New Global.ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.AddWorksheet("Tallas")
            hoja.Cell("A1").Value = "Actual" : hoja.Cell("B1").Value = "Nuevo"
            hoja.Cell("A2").Value = "X" : hoja.Cell("B2").Value = "XL"
            libro.SaveAs(fichero)
        End Using

        Using f As New Form1()
            ' The file and sheet (Button101), what to recode, and the header row.
            f.TextBox68.Text = fichero
            f.ComboBox45.Items.Add("Tallas")
            f.ComboBox45.SelectedItem = "Tallas"
            f.ComboBox46.SelectedItem = "Tallas"
            f.CheckBox55.Checked = True
            Pulsar(f, "Button100_Click")
        End Using

        Assert.Equal("Extra", ValorErp("select nombre from [EWCOMUNES].dbo.tallas where codigo='XL'"))
        Assert.Equal("0", ValorErp("select count(*) from [EWCOMUNES].dbo.tallas where codigo='X'"))
        Dim tallas As New DataTable
        myERP.getERPdataAdapter("select rtrim(talla) as talla from [EWCOMUNES].dbo.art_tall where articulo='CAM001' order by talla").Fill(tallas)
        Assert.Equal({"M", "S", "XL"}, tallas.Rows.Cast(Of DataRow).Select(Function(r) r("talla").ToString).ToArray())
        ' The new size has its price lines, empty, in each tariff and colour; the priced ones stay.
        Dim lineas As New DataTable
        myERP.getERPdataAdapter("select rtrim(color)+'/'+rtrim(tarifa) as linea,pvp from [2025EW].dbo.pvpcol where articulo='CAM001' and talla='XL' order by color,tarifa").Fill(lineas)
        Assert.Equal({"BLA/01", "BLA/02", "NEG/01", "NEG/02"}, lineas.Rows.Cast(Of DataRow).Select(Function(r) r("linea").ToString).ToArray())
        Assert.All(lineas.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(0D, CDec(r("pvp"))))
        Assert.Equal(10.5D, CDec(ValorErp("select pvp from [2025EW].dbo.pvpcol where articulo='CAM001' and talla='M' and color='NEG' and tarifa='01'")))
    End Sub

    <Fact>
    Public Sub Clientes_LosDeLaTiendaSeEmparejanPorEmailConLosDeEurowin()
        GrupoEurowin()
        Inicializar_todo()
        TiendaPropia()
        ' Juan shops with the e-mail Eurowin has for Marta Puig (4300000002).
        myeShop.execeShop("update ew_customer set email='marta@example.com' where id_customer=1")

        Using f As New Form1()
            ' "Recargar" of the customers tab.
            Pulsar(f, "Button53_Click")
            Dim erp = CType(f.DataGridView3.DataSource, DataTable).Rows.Cast(Of DataRow)
            Assert.Equal({"4300000001|Cliente Contado|01-General|", "4300000002|Marta Puig|02-Web IVA incluido|1"},
                         erp.Select(Function(r) String.Join("|", {"codigo", "nombre", "tarifaew", "IdWeb2"}.Select(Function(c) Trim(r(c).ToString)))).ToArray())
        End Using
        ' The shop's customer now carries the Eurowin code.
        Assert.Equal("4300000002", myeShop.geteShopSingleValue("select idclienteerp from ew_customer where id_customer=1").ToString)
    End Sub

    <Fact>
    Public Sub FiltrosCategoria_LosCamposAdicionalesDeEurowinFiltranPorSuNombre()
        GrupoEurowin()
        Using f As New Form1()
            ' A category's extra filter on the article field 001 of Eurowin, as stored.
            f.TextBox23.Text = "·|#|·001·|#|·=·|#|·Algodón" & vbCrLf
            Assert.Equal(" 'Material' sea igual a 'Algodón'" & vbCrLf, f.TextBox22.Text)

            ' Its editor (Button93): Eurowin's article fields to choose from, and the filter's row.
            Pulsar(f, "Button93_Click")
            Dim f12 As Form12 = Formularios.Form12
            Dim campos = CType(f12.CaNombre.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) Trim(r("codigo").ToString) & "|" & Trim(r("nombre").ToString)).ToArray()
            Assert.Contains("001|Material", campos)
            Assert.Contains("Nombre|Nombre del artículo", campos)
            Assert.DoesNotContain("FNA|Fecha Nacimiento", campos)
            Assert.Equal({"", "001", "=", "Algodón"}, Enumerable.Range(0, 4).Select(Function(c) f12.DataGridView2.Rows(0).Cells(c).Value.ToString).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Todo_LaMetaDescripcionDelArticuloVieneDeSuCampoAdicional()
        GrupoEurowin()
        ' No list of extra fields set: the default one.
        Configurar("ImportarCamposAdicionales|", "OpcPublicar|True", "SubirSinStock|True", "NoSinImagen|False")
        ' Crear Estructuras gives every article an empty row for these fields.
        limpiar.Add(Sub() myERP.execERP("update [2025EW].dbo.multicam set valor='' where codigo='TAZ001' and campo in ('#A1','#A2')", 4))
        Assert.True(myERP.execERP("delete from [2025EW].dbo.multicam where codigo='TAZ001' and campo in ('#A1','#A2'); insert into [2025EW].dbo.multicam (fichero,codigo,campo,valor) values ('ARTICULO','TAZ001','#A1','taza, cafe'),('ARTICULO','TAZ001','#A2','Taza blanca de 33 cl')", 4))

        myERP.prepararTablaArticulosaSubir()

        Assert.Equal("taza, cafe|Taza blanca de 33 cl", ValorErp("select rtrim(meta_keywords)+'|'+rtrim(meta_descripcion) from [2025EW].dbo.TempPresta0 where codigo='TAZ001'"))
    End Sub

    <Fact>
    Public Sub Publicar_ElValorDelCampoDePublicacionSeGuardaConSuApostrofo()
        GrupoEurowin()
        limpiar.Add(Sub() myERP.execERP("delete from [2025EW].dbo.multicam where codigo='TAZ001' and campo='###'", 4))
        myERP.update_ArticleMulticamEurowin("TAZ001", "l'oferta")
        Assert.Equal("l'oferta", ValorErp("select valor from [2025EW].dbo.multicam where codigo='TAZ001' and campo='###'"))
    End Sub

    <Fact>
    Public Sub Estructuras_LaTablaAntiguaDeIdiomasAdicionalesConFilasRecibeLaTienda()
        GrupoEurowin()
        ' EWPrestaShopAdiIdioma as older versions made it: one row and no store column.
        Assert.True(myERP.execERP("exec [EWCOMUNES].dbo.sp_rename 'EWPrestaShopAdiIdioma', 'EWPrestaShopAdiIdiomaActual'", 4))
        limpiar.Add(Sub() myERP.execERP("drop table [EWCOMUNES].dbo.EWPrestaShopAdiIdioma; exec [EWCOMUNES].dbo.sp_rename 'EWPrestaShopAdiIdiomaActual', 'EWPrestaShopAdiIdioma'", 4))
        Assert.True(myERP.execERP("create table [EWCOMUNES].dbo.EWPrestaShopAdiIdioma ([Campo] [char](3),[Idioma] [char](3),[OtroCampo] [char](3)); insert into [EWCOMUNES].dbo.EWPrestaShopAdiIdioma (Campo,Idioma,OtroCampo) values ('#A0','ENG','#B0')", 4))

        myERP.crearEstructuras(True)

        Assert.Equal("0", ValorErp("select NumTienda from [EWCOMUNES].dbo.EWPrestaShopAdiIdioma where Campo='#A0'"))
    End Sub

End Class
