Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports ObnoVo

''' <summary>
''' The Amazon window and ErpToAmazon, against the hosts of stubs/prestashop/hosts.sh: the
''' SQL Server stand-in 127.0.0.1,14330 (seed databases COMUNES and 2025AA), the FTP server
''' 127.0.0.1:2121 (folder techdata/ of $HOSTS_DIR/www: the files of stubs/techdata) and the web
''' stand-in through http(s)_proxy (Amazon feeds, Rainforest, the Infortisa list).
''' </summary>
Public Class AmazonTests
    Implements IDisposable

    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    Private Const TaulaProva As String = "EU_AmazonProductesProva"

    Private ReadOnly ajustos As String() = {"techdata_rutaficheroKit", "techdata_rutaficheroKit_separador", "techdata_ficheroMinQty", "techdata_ficheroMinQty_separador",
        "techdata_ficheroPricesQb", "techdata_ficheroPricesQb_separador", "techdata_ficheroMapping", "techdata_ficheroMapping_separador", "techdata_ficheroProduct",
        "techdata_FicheroPrices", "Infortisa_rutaFicheroLocal", "Amazon_Activo_ERP", "Amazon_Activo_TechData", "Amazon_Activo_Infortisa"}
    Private ReadOnly ajustosAnteriors As New Dictionary(Of String, Object)
    Private ReadOnly estatAnterior As Object() = {modoConsola, myERP, myEU, Gestion, Comunes, Instancia, UsuarioSQL, PwdSQL, GrupoActual, Tienda_activa, Licencia_json,
        Parametres.TarifaTienda, Parametres.TablaDropshipParaPrestashop, Parametres.AMAZON_RainforestApiKey}
    Private ReadOnly gruposAnteriors As DataTable = TablaGrupos.Copy()
    Private ReadOnly carpeta As String = Path.Combine(HostsDir, "temp", "amazon-" & Guid.NewGuid().ToString("N").Substring(0, 8))

    Public Sub New()
        For Each a In ajustos
            ajustosAnteriors(a) = Global.ObnoVo.My.MySettings.Default(a)
        Next
        Directory.CreateDirectory(carpeta)
        modoConsola = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each a In ajustosAnteriors
            Global.ObnoVo.My.MySettings.Default(a.Key) = a.Value
        Next
        modoConsola = estatAnterior(0) : myERP = estatAnterior(1) : myEU = estatAnterior(2) : Gestion = estatAnterior(3) : Comunes = estatAnterior(4)
        Instancia = estatAnterior(5) : UsuarioSQL = estatAnterior(6) : PwdSQL = estatAnterior(7) : GrupoActual = estatAnterior(8) : Tienda_activa = estatAnterior(9)
        Licencia_json = estatAnterior(10)
        Parametres.TarifaTienda = estatAnterior(11) : Parametres.TablaDropshipParaPrestashop = estatAnterior(12) : Parametres.AMAZON_RainforestApiKey = estatAnterior(13)
        TablaGrupos.Clear()
        TablaGrupos.Columns.Clear()
        TablaGrupos.Merge(gruposAnteriors)
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>
    ''' Group 0 of the run (hosts.sh config) with Amazon as its target, connected as "Ver Tienda" does
    ''' (testERP); the products go to a table of the tests' own (TablaDropshipParaPrestashop).
    ''' </summary>
    Private Sub Conectar()
        modoConsola = True
        TablaGrupos.Clear()
        TablaGrupos.Columns.Clear()
        For Each c In {"NombrePrestashop", "RutaTerminal", "PasswordSQL", "SyncFrom", "SyncTo", "GrupoEmpresa", "S50_ServerSQL", "S50_userSQL", "S50_pwdSQL", "S50_userwindows", "S50_catalog"}
            TablaGrupos.Columns.Add(c, GetType(String))
        Next
        TablaGrupos.Rows.Add("Amazon", "", "", "s50", "Amazon", "", "127.0.0.1,14330", "sa", "sa", "False", "COMUNES")
        GrupoActual = 0
        Tienda_activa = 0
        Gestion = Nothing
        SoltarConectoresAnteriores()
        Assert.True(testERP())
        getGestion()
        Parametres.TarifaTienda = "01"
        Parametres.TablaDropshipParaPrestashop = TaulaProva
        ErpToAmazon.crearTaulesAmazon()
    End Sub

    Private Shared Function Arrel() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, "stubs", "techdata"))
            d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return d
    End Function

    ''' <summary>The Techdata folder of the FTP server holds the files of stubs/techdata.</summary>
    Private Shared Sub ServidorTechdata()
        Dim remota As String = Path.Combine(HostsDir, "www", "techdata")
        Directory.CreateDirectory(remota)
        For Each f In Directory.GetFiles(Path.Combine(Arrel(), "stubs", "techdata"))
            If Path.GetExtension(f) <> ".md" And Not File.Exists(Path.Combine(remota, Path.GetFileName(f))) Then File.Copy(f, Path.Combine(remota, Path.GetFileName(f)))
        Next
    End Sub

    Private Shared Function Ejecutar(sql As String, ParamArray valores() As Object) As Integer
        Using cmd As New SqlCommand(sql, myEU.getConexioLliure(0))
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@v" & i, valores(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Shared Function Productos() As Dictionary(Of String, DataRow)
        Dim dt As New DataTable
        ErpToAmazon.getAmazonProductData().Fill(dt)
        Return dt.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("product-id")).Trim)
    End Function

    ''' <summary>Products of the tests' own, in the product table.</summary>
    Private Shared Sub ProductosDePrueba()
        Ejecutar("delete from [COMUNES].[dbo].[" & TaulaProva & "]")
        For Each p In {New Object() {"8412345000010", "TD-1001234", "Portatil Nortia NB-14", "PORTATILES", "NORTIA", "Techdata", 479.5D, 702.04D, 100.72D, 21D, 8},
                       New Object() {"8412345000041", "TD-1001236", "Teclado Nortia KB-200", "PERIFERICOS", "NORTIA", "Techdata", 12.4D, 18.15D, 2.6D, 20.97D, 40},
                       New Object() {"8400000000035", "TAZ001", "Taza ceramica", "HOGAR", "CASA", "ERP", 1.8D, 6.05D, 3.2D, 177.78D, 18},
                       New Object() {"8412345000027", "INF-LVWM81400", "Lavadora Lavex WM-8", "ELECTRODOMESTICOS", "LAVEX", "Infortisa", 329.5D, 507.43D, 89.86D, 27.27D, 3}}
            Ejecutar("insert into [COMUNES].[dbo].[" & TaulaProva & "] ([product-id],sku,[product-name],Category,brand,proveedor,cost,price,guany,guany_pct,quantity,[product-id-type],[item-condition],[add-delete]) values (@v0,@v1,@v2,@v3,@v4,@v5,@v6,@v7,@v8,@v9,@v10,4,11,'a')", p)
        Next
    End Sub

    <Fact>
    Public Sub Descargar_TraeLosFicherosDeTechdataYApuntaLosAjustes()
        ServidorTechdata()
        Using f As New Form_Eurowin_Amazon
            f.TextBox13.Text = carpeta
            f.TextBox10.Text = "ftp://127.0.0.1:2121/techdata"
            f.TextBox11.Text = "shop"
            f.TextBox12.Text = "shop"
            Pulsar(f, "Button12_Click")
            ' The prices come zipped: the file inside is unpacked next to it.
            Dim precios As String = Path.Combine(carpeta, "GM_ES_C_prices_QB20260801.txt")
            Assert.True(File.Exists(precios))
            Assert.Equal(precios, Global.ObnoVo.My.MySettings.Default.techdata_ficheroPricesQb)
            Assert.Equal(Path.Combine(carpeta, "TD_ES_mapping.txt"), Global.ObnoVo.My.MySettings.Default.techdata_ficheroMapping)
            Assert.Equal(File.ReadAllText(Path.Combine(Arrel(), "stubs", "techdata", "GM_ES_C_MinQty20260801.txt")), File.ReadAllText(Global.ObnoVo.My.MySettings.Default.techdata_ficheroMinQty))
            Assert.Equal(precios, f.TextBox_PricesQb.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PestanaTechdata_SinCarpetaNombraLosFicherosSolos()
        Using f As New Form_Eurowin_Amazon
            f.TextBox13.Text = ""
            f.TabControl15.SelectedIndex = 2
            Pulsar(f, "TabControl15_SelectedIndexChanged")
            Assert.Equal("TD_ES_mapping.txt", f.TextBox_Mapping.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PestanaERP_ListaLosAlmacenesCadaVezQueSeAbre()
        Conectar()
        Dim almacenes As Integer = CInt(myEU.getERPSingleValue("select count(*) from [" & Gestion & "].dbo.almacen"))
        Using f As New Form_Eurowin_Amazon
            ' More openings than the ERP connection has slots for readers.
            For i = 1 To 20
                Pulsar(f, "TabControl15_SelectedIndexChanged")
            Next
            Assert.NotEqual(0, almacenes)
            Assert.Equal(almacenes, f.CheckedListBox1.Items.Count)
        End Using
    End Sub

    ''' <summary>The supplier files of the tests, downloaded and pointed at as the window does.</summary>
    Private Sub FicherosProveedores()
        ServidorTechdata()
        ErpToAmazon.DescarregarFitxerTechdatadelFTP(carpeta, "ftp://127.0.0.1:2121/techdata", "shop", "shop")
        With Global.ObnoVo.My.MySettings.Default
            .techdata_rutaficheroKit_separador = "PuntoComa" : .techdata_ficheroMinQty_separador = "PuntoComa"
            .techdata_ficheroPricesQb_separador = "PuntoComa" : .techdata_ficheroMapping_separador = "Tab"
            .techdata_ficheroProduct = "" : .techdata_FicheroPrices = ""
            .Infortisa_rutaFicheroLocal = Path.Combine(carpeta, "infortisa_tarifas.csv")
        End With
    End Sub

    <Fact>
    Public Sub CsvToDatatable_TrasLasLineasSaltadasLaCabeceraOLaPrimeraFila()
        Dim ruta As String = Path.Combine(carpeta, "tarifa.csv")
        File.WriteAllLines(ruta, {"Tarifa de pruebas", "CODIGO;PRECIO", "A1;1,50", "B2;2,00"})

        Dim tabla As DataTable = csvToDatatable(ruta, ";", True, 1)
        Assert.Equal({"CODIGO", "PRECIO"}, tabla.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal({"A1|1,50", "B2|2,00"}, tabla.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())

        ' Without a header the first line read is already a row.
        tabla = csvToDatatable(ruta, ";", False, 2)
        Assert.Equal({"Column0", "Column1"}, tabla.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal({"A1|1,50", "B2|2,00"}, tabla.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub Cargar_PasaLosFicherosDeTechdataEInfortisaATablas()
        Conectar()
        FicherosProveedores()
        Using f As New Form_Eurowin_Amazon
            Pulsar(f, "Button8_Click")
            Pulsar(f, "Button9_Click")
        End Using
        Assert.Equal("7", myEU.getERPSingleValue("select count(*) from [" & Gestion & "].dbo.EU_Techdata_PricesQb"))
        Assert.Equal("2", myEU.getERPSingleValue("select count(*) from [" & Gestion & "].dbo.EU_Techdata_Kit"))
        Assert.Equal("8412345000065", myEU.getERPSingleValue("select EAN from [" & Gestion & "].dbo.EU_Techdata_Mapping where Matnr='1001238'"))
        Assert.Equal("489,90", myEU.getERPSingleValue("select PRECIOSUBDIST from [" & Gestion & "].dbo.EU_Infortisa where CODIGOINTERNO='NT14I5512'"))
    End Sub

    <Fact>
    Public Sub Cargar_InfortisaConLaRutaLocalPorDefecto()
        Conectar()
        Ejecutar("if exists (select table_name from [" & Gestion & "].Information_Schema.Tables where table_name='EU_Infortisa') drop table [" & Gestion & "].dbo.EU_Infortisa")
        ' The setting's default, a drive path: without drives (Mono) it lies under the working folder, the test's here.
        Global.ObnoVo.My.MySettings.Default.Infortisa_rutaFicheroLocal = "c:\obnovo\infortisa_tarifas.csv"
        Dim trabajo As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = carpeta
        Try
            Using f As New Form_Eurowin_Amazon
                Pulsar(f, "Button9_Click")
            End Using
        Finally
            Environment.CurrentDirectory = trabajo
        End Try
        Assert.Equal("489,90", myEU.getERPSingleValue("select PRECIOSUBDIST from [" & Gestion & "].dbo.EU_Infortisa where CODIGOINTERNO='NT14I5512'"))
    End Sub

    <Fact>
    Public Sub PrepararTabla_UneERPYProveedoresBajoLosFiltros()
        Conectar()
        FicherosProveedores()
        ErpToAmazon.CarregarDadesdelFitxerTechdata()
        ErpToAmazon.CarregarDadesdelFitxerInfortisa()
        Ejecutar("delete from [COMUNES].[dbo].[EU_AmazonFiltros]")
        Ejecutar("insert into [COMUNES].[dbo].[EU_AmazonFiltros] (id,campo,valorFiltrado,operador,proveedor) values (1,'brand','LAVEX','=','')")
        Try
            Using f As New Form_Eurowin_Amazon
                Pulsar(f, "Button_preparaTablaProductos_Click")
            End Using
            Dim p = Productos()
            ' ERP: price of tarifa 01 with VAT (AMAZON_miIva 1.21), stock of every warehouse.
            Assert.Equal("CAM001", CStr(p("8400000000011")("sku")).Trim)
            Assert.Equal(12.1D, CDec(p("8400000000011")("price")))
            Assert.Equal(12, CInt(p("8400000000011")("quantity")))
            ' The same EAN at Techdata and Infortisa, both with stock: the cheaper one.
            Assert.Equal("Techdata", CStr(p("8412345000010")("proveedor")))
            Assert.Equal(479.5D, CDec(p("8412345000010")("cost")))
            ' A kit has the stock its components allow; a minimum order of 10 leaves the SSD out.
            Assert.Equal(15, CInt(p("8412345000065")("quantity")))
            Assert.False(p.ContainsKey("8412345000058"))
            ' Infortisa: price with its margin, VAT and Amazon's share; stock 0 is sent as 0.
            Assert.Equal(1153.46D, CDec(p("8412345000034")("price")))
            Assert.Equal(0, CInt(p("8412345000034")("quantity")))
            ' The filter brand = LAVEX leaves the washing machine out.
            Assert.False(p.ContainsKey("8412345000027"))
        Finally
            Ejecutar("delete from [COMUNES].[dbo].[EU_AmazonFiltros]")
        End Try
    End Sub

    <Fact>
    Public Sub CrearFichero_EscribeLaTablaEnElFormatoDeAmazon()
        Conectar()
        ProductosDePrueba()
        Using f As New Form_Eurowin_Amazon
            Pulsar(f, "Button14_Click")
        End Using
        Dim lineas As String() = File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("homedrive"), "obnovo", "FitxerPujadaAmazon.txt"), Encoding.GetEncoding("iso-8859-1"))
        Assert.Equal("sku" & vbTab & "product-id" & vbTab & "product-id-type" & vbTab & "price" & vbTab & "item-condition" & vbTab & "quantity" & vbTab & "add-delete", lineas(0))
        Assert.Equal(5, lineas.Length)
        Assert.Contains("TD-1001236" & vbTab & "8412345000041" & vbTab & "4" & vbTab & "18.15" & vbTab & "11" & vbTab & "40" & vbTab & "a", lineas)
    End Sub

    <Fact>
    Public Sub SubirProductos_EnviaElFicheroYLeeSuResultado()
        Conectar()
        Dim fichero As String = Path.Combine(Environment.GetEnvironmentVariable("homedrive"), "obnovo", "FitxerPujadaAmazon.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(fichero))
        ' The third record has no sku: the report counts it as an error at line 4.
        File.WriteAllText(fichero, "sku" & vbTab & "product-id" & vbTab & "price" & vbTab & "quantity" & vbCrLf & "TD-1001236" & vbTab & "8412345000041" & vbTab & "18.15" & vbTab & "40" & vbCrLf &
                          "TAZ001" & vbTab & "8400000000035" & vbTab & "6.05" & vbTab & "18" & vbCrLf & vbTab & "8412345000027" & vbTab & "507.43" & vbTab & "3" & vbCrLf, Encoding.GetEncoding("iso-8859-1"))
        Using f As New Form_Eurowin_Amazon
            Pulsar(f, "Button10_Click")
            Pulsar(f, "Button11_Click")
            Dim id As String = CStr(f.ListBox1.Items(0)).Split(" "c)(0)
            Assert.Equal(File.ReadAllBytes(fichero), File.ReadAllBytes(Path.Combine(HostsDir, "web", "amazon", id & ".feed")))
            Dim resultado As String = ErpToAmazon.getFeedXML(id, False)
            Assert.Contains("Number of records processed" & vbTab & vbTab & "3", resultado)
            Assert.Contains("Number of records successful" & vbTab & vbTab & "2", resultado)
            Assert.Contains("4" & vbTab & vbTab & "90000" & vbTab & "Error", resultado)
        End Using
    End Sub

    <Fact>
    Public Sub Rainforest_GuardaLosDatosYElPrecioDelCompetidor()
        Conectar()
        ProductosDePrueba()
        Parametres.AMAZON_RainforestApiKey = "clave-de-prueba"
        Ejecutar("delete from [COMUNES].[dbo].[EU_rainforestData] where productid in ('8412345000010','8412345000041')")
        ' The calls Button15 makes for each selected row.
        For Each ean In {"8412345000010", "8412345000041"}
            ErpToAmazon.parseRainforestData(ean, ErpToAmazon.getRainforestData(ean))
        Next
        Assert.Equal("B08NB14I5X", myEU.getERPSingleValue("select asin from [COMUNES].[dbo].[EU_rainforestData] where productid='8412345000010'"))
        Assert.Contains("""feature_bullets""", myEU.getERPSingleValue("select rainforestData from [COMUNES].[dbo].[EU_rainforestData] where productid='8412345000010'"))
        Dim p = Productos()
        Assert.Equal(599D, CDec(p("8412345000010")("preu_competidor")))
        Assert.Equal("https://www.amazon.es/dp/B08NB14I5X", CStr(p("8412345000010")("link")))
        ' A product Rainforest does not hold (404) leaves nothing.
        Assert.Equal("0", myEU.getERPSingleValue("select count(*) from [COMUNES].[dbo].[EU_rainforestData] where productid='8412345000041'"))
        Assert.True(IsDBNull(p("8412345000041")("preu_competidor")))
    End Sub

    <Fact>
    Public Sub Filtros_LosCambiosDeLaRejillaQuedanEnEUAmazonFiltros()
        Conectar()
        Ejecutar("delete from [COMUNES].[dbo].[EU_AmazonFiltros]")
        Licencia_json = json_decode("")
        Dim f As New Form_Eurowin_Amazon
        Try
            f.Show()
            Dim nuevo As DataRow = ErpToAmazon.table_myfilter.NewRow()
            nuevo("campo") = "brand" : nuevo("valorFiltrado") = "LAVEX" : nuevo("operador") = "=" : nuevo("proveedor") = ""
            ErpToAmazon.table_myfilter.Rows.Add(nuevo)
            Pulsar(f, "DataGridView_Filtros_Validated")
            Assert.Equal("1", myEU.getERPSingleValue("select id from [COMUNES].[dbo].[EU_AmazonFiltros] where campo='brand' and valorFiltrado='LAVEX'"))
            Assert.Equal(1, CInt(ErpToAmazon.table_myfilter.Rows(0)("id")))

            ErpToAmazon.table_myfilter.Rows(0)("valorFiltrado") = "NORTIA"
            Pulsar(f, "DataGridView_Filtros_Validated")
            Assert.Equal("NORTIA", myEU.getERPSingleValue("select valorFiltrado from [COMUNES].[dbo].[EU_AmazonFiltros] where id=1"))

            ErpToAmazon.table_myfilter.Rows(0).Delete()
            Pulsar(f, "DataGridView_Filtros_Validated")
            Assert.Equal("0", myEU.getERPSingleValue("select count(*) from [COMUNES].[dbo].[EU_AmazonFiltros]"))
        Finally
            f.Hide()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ActivoTechdata_ElegirInactivoEnElComboQuedaEnElAjuste()
        Conectar()
        Licencia_json = json_decode("")
        Global.ObnoVo.My.MySettings.Default.Amazon_Activo_TechData = "Activo"
        Dim f As New Form_Eurowin_Amazon
        Try
            f.Show()
            ' The tabs that hold the combo are opened, as the user does to reach it.
            Dim c As Control = f.ComboBox_Activo_TechData
            Do Until c Is f
                If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
                c = c.Parent
            Loop
            Assert.Equal("Activo", f.ComboBox_Activo_TechData.Text)
            f.ComboBox_Activo_TechData.SelectedItem = "Inactivo"
            Assert.Equal("Inactivo", Global.ObnoVo.My.MySettings.Default.Amazon_Activo_TechData)
        Finally
            f.Hide()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TablaProductos_FiltrosSeleccionarTodoYZoom()
        Conectar()
        ProductosDePrueba()
        ' The licence server refuses: no licence type, so not the free one.
        Licencia_json = json_decode("")
        Dim f As New Form_Eurowin_Amazon
        Try
            f.Show()
            f.TabControl1.SelectedTab = f.tab_productos
            Dim rejilla As DataGridView = f.DataGridView_products
            Assert.Equal(4, rejilla.Rows.Count)
            Assert.Equal("--Filtrar por categoria--", f.categoryFIlter.Text)

            f.categoryFIlter.SelectedIndex = f.categoryFIlter.FindStringExact("PERIFERICOS")
            Assert.Equal({"TD-1001236"}, rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("sku").Value).Trim).ToArray())
            f.categoryFIlter.SelectedIndex = 0
            Assert.Equal(4, rejilla.Rows.Count)

            ' The check box of a product without Rainforest data turns on and off with each click.
            Ejecutar("delete from [COMUNES].[dbo].[EU_rainforestData] where productid='8400000000035'")
            Dim taza As DataGridViewRow = rejilla.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("sku").Value).Trim = "TAZ001")
            Pulsar(f, "DataGridView_products_CellClick", rejilla, New DataGridViewCellEventArgs(0, taza.Index))
            Assert.True(CBool(taza.Cells("checkBoxColumn").Value))
            Pulsar(f, "DataGridView_products_CellClick", rejilla, New DataGridViewCellEventArgs(0, taza.Index))
            Assert.False(CBool(taza.Cells("checkBoxColumn").Value))

            f.selectedFilterBox.SelectedIndex = 4 ' Més de 6 unitats
            Assert.True(3 = rejilla.Rows.Count, "filas con mas de 6: " & rejilla.Rows.Count)
            Assert.Equal("3", f.totalProductes.Text)
            Assert.Equal(((100.72D + 2.6D + 3.2D) / 3).ToString("F2"), f.preuPromigLabel.Text)

            f.btnSelectAllRows.PerformClick()
            Assert.True(3 = rejilla.SelectedRows.Count, "seleccionadas: " & rejilla.SelectedRows.Count)
            Assert.True(rejilla.Rows.Cast(Of DataGridViewRow).All(Function(r) CBool(r.Cells("checkBoxColumn").Value)))
            f.btnSelectAllRows.PerformClick()
            Assert.Equal(0, rejilla.SelectedRows.Count)
            Assert.True(rejilla.Rows.Cast(Of DataGridViewRow).All(Function(r) Not CBool(r.Cells("checkBoxColumn").Value)))

            f.btnZoomGrid.PerformClick()
            Dim zoom As Form_BiggerGrid_Products = Global.ObnoVo.My.MyProject.Forms.Form_BiggerGrid_Products
            Assert.True(zoom.Visible)
            Assert.True(3 = zoom.DataGridView_productsZoom.Rows.Count, "zoom: " & zoom.DataGridView_productsZoom.Rows.Count)
            zoom.Close()
        Finally
            f.Hide()
            f.Dispose()
        End Try
    End Sub
End Class
