Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ObnoVo
Imports Xunit

''' <summary>
''' A Eurowin group (issue 15) through the program's own start and jobs, against the SQL Server
''' stand-in 127.0.0.1,14330 and the Eurowin databases of its seed (EWCOMUNES, EWGESTION2025,
''' EWLOTES), the shop's MariaDB and the FTP of stubs/prestashop/hosts.sh. The Eurowin credentials
''' come from config.ini and the Visual FoxPro file CFGCLISRV.DBF, which has no driver here; as the
''' program keeps them once found (Instancia, UsuarioSQL, PwdSQL, Servidor), getEurowinPwd2 connects
''' without looking them up, so the tests set them that way.
''' </summary>
<Collection("Miembros")>
Public Class EurowinTests
    Implements IDisposable

    Private Const ServidorSql As String = "127.0.0.1,14330"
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
        For Each accion In limpiar
            Try
                accion()
            Catch
            End Try
        Next
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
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
    ''' Group 0 as Eurowin (its terminal folder holds config.ini naming EWCOMUNES) with the
    ''' credentials the program keeps once it has found them, then the start form's test of the
    ''' group (testERP): myERP a Connect_Eurowin, the shop settings of EWCOMUNES loaded.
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
        Instancia = ServidorSql : UsuarioSQL = "sa" : PwdSQL = "sa" : Servidor = carpeta : Comunes = "EWCOMUNES"
        Gestion = Nothing : Ejercicio = Nothing : Lotes = Nothing : MultiIdi = Nothing
        ValoresConfiguracion.Clear()
        modoConsola = True
        Assert.True(testERP())
        Assert.IsType(Of Connect_Eurowin)(myERP)
        getGestion()
        myERP.asignarAnchosColumnasyVariablesComunes()
        ' The start form's Crear Estructuras: the Obnovo tables of EWCOMUNES and the columns and
        ' extra fields the program adds to EWGESTION2025.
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
                            myERP.execERP("update [EWGESTION2025].dbo.articulo set stockultimo=" & par.Split("|"c)(1) & " where codigo='" & par.Split("|"c)(0) & "'", 4)
                        Next
                        For Each par In {"S|BLA|4", "M|BLA|5", "M|NEG|3"}
                            myERP.execERP("update [EWGESTION2025].dbo.pvpcol set stockultimo=" & par.Split("|"c)(2) & " where articulo='CAM001' and talla='" & par.Split("|"c)(0) & "' and color='" & par.Split("|"c)(1) & "'", 4)
                        Next
                    End Sub)
    End Sub

    Private Shared Sub Configurar(ParamArray pares As String())
        For Each par In pares
            updateValorConfiguracion(par.Split("|"c)(0), par.Split("|"c)(1))
        Next
    End Sub

    Private Shared Function ValorErp(sql As String) As String
        Return myERP.getERPSingleValue(sql).ToString.Trim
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
        Assert.Equal("EWGESTION2025", Gestion)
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
        Assert.Equal(5D, CDec(ValorErp("select stockultimo from [EWGESTION2025].dbo.articulo where codigo='TAZ001'")))
        ' Trousers: 5 in stock, 4 to receive, less the safety minimum of 1.
        Assert.Equal(8D, CDec(ValorErp("select stockultimo from [EWGESTION2025].dbo.articulo where codigo='PAN001'")))
        ' T-shirt by size and colour: only the shop's warehouse counts (the black M is in 01).
        Assert.Equal(0D, CDec(ValorErp("select stockultimo from [EWGESTION2025].dbo.pvpcol where articulo='CAM001' and talla='M' and color='NEG'")))
        Assert.Equal(5D, CDec(ValorErp("select stockultimo from [EWGESTION2025].dbo.pvpcol where articulo='CAM001' and talla='M' and color='BLA'")))
        Assert.Equal(9D, CDec(ValorErp("select stockultimo from [EWGESTION2025].dbo.articulo where codigo='CAM001'")))
        ' The lots the stock was counted from.
        Assert.Equal(7D, CDec(myEU.getERPSingleValue("select sum(unidades) from [EWCOMUNES].dbo.[EW-Prestashop_StockLotesUbica] where articulo='TAZ001'")))
    End Sub

End Class
