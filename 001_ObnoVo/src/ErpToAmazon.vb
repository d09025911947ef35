Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

''' <summary>
''' Amazon dropship: the supplier files (Techdata over FTP, the Infortisa CSV) into tables, the table
''' of products built from the ERP and the suppliers under the EU_AmazonFiltros filters, the
''' tab-separated upload file, the feed service of Amazon (MWS) and the Rainforest product data.
''' Called by Form_Eurowin_Amazon, Form_BiggerGrid_Products and the automatic option amazondropship
''' (Module_CommonFunctions.9.vb).
''' </summary>
Public Module ErpToAmazon

    'taula i vistes que enllaça la finestra
    Public table_products As DataTable
    Public bindingSource_products As BindingSource
    Public table_myfilter As DataTable
    Public bindingSource_myfilter As BindingSource

    'es posa a True per aturar l'acció en curs (en tancar la finestra)
    Public paraAccioEnCurs As Boolean = False

    Private Const urlMWS As String = "https://mws-eu.amazonservices.com/"
    Private Const urlRainforest As String = "https://api.rainforestapi.com/request"
    Private Const tipusFeed As String = "_POST_FLAT_FILE_INVLOADER_DATA_"
    Private Const marketplaceEspanya As String = "A1RKKUPIHCS9HS"
    Private Const taulaProductesDefecte As String = "EU_AmazonProductes"
    Private Const fitxerPujadaDefecte As String = "FitxerPujadaAmazon.txt"

    ' Columns of the upload file (Amazon's inventory loader), in this order.
    Private ReadOnly columnesPujada As String() = {"sku", "product-id", "product-id-type", "price", "item-condition", "quantity", "add-delete"}

    ' Columns of the product table, in the order the grid shows them: the checkbox column sits before
    ' them, so the grid's column 1 is product-id and column 12 (opened on double click) is link.
    Private ReadOnly columnesProductes As String() = {"product-id", "sku", "product-name", "Category", "brand", "proveedor", "cost", "price", "guany", "guany_pct", "quantity", "link", "preu_competidor", "asin", "product-id-type", "item-condition", "add-delete", "fecha"}

    ''' <summary>
    ''' Name of the product table in Comunes: the dropship table of the configuration
    ''' (TablaDropshipParaPrestashop, also read by connect_Dropship), else EU_AmazonProductes.
    ''' Settings come from Parametres, as loaded from EWPrestaShop (testERP, the automatic mode)
    ''' and changed in the window's property grid.
    ''' </summary>
    Public Function taulaProductes() As String
        Dim nom As String = configuracio("TablaDropshipParaPrestashop")
        If nom = "" Then nom = taulaProductesDefecte
        Return nom.Replace("]", "")
    End Function

    ''' <summary>
    ''' Creates in Comunes, when missing, the filters table, the Rainforest data table and the product
    ''' table (called by crearEstructuras and before each use).
    ''' </summary>
    Public Sub crearTaulesAmazon()
        myEU.execERP("if not exists (Select table_name from [" & Comunes & "].Information_Schema.tables where table_name='EU_AmazonFiltros') CREATE TABLE [" & Comunes & "].[dbo].[EU_AmazonFiltros] ([id] [int] NOT NULL primary key,[campo] [varchar](50) NOT NULL,[valorFiltrado] [varchar](250) NULL,[operador] [varchar](10) NOT NULL,[proveedor] [varchar](50) NULL)", 4)
        myEU.execERP("if not exists (Select table_name from [" & Comunes & "].Information_Schema.tables where table_name='EU_rainforestData') CREATE TABLE [" & Comunes & "].[dbo].[EU_rainforestData] ([productid] [varchar](50) NOT NULL primary key,[asin] [varchar](20) NULL,[title] [varchar](500) NULL,[link] [varchar](500) NULL,[price] [numeric](15,2) NULL,[rainforestData] [varchar](max) NULL,[fecha] [datetime] NULL)", 4)
        Dim taula As String = taulaProductes()
        myEU.execERP("if not exists (Select table_name from [" & Comunes & "].Information_Schema.tables where table_name='" & taula.Replace("'", "''") & "') CREATE TABLE [" & Comunes & "].[dbo].[" & taula & "] ([product-id] [varchar](50) NOT NULL primary key,[sku] [varchar](50) NOT NULL,[product-name] [varchar](500) NULL,[Category] [varchar](250) NULL,[brand] [varchar](100) NULL,[proveedor] [varchar](20) NULL,[cost] [numeric](15,4) NULL,[price] [numeric](15,2) NULL,[guany] [numeric](15,2) NULL,[guany_pct] [numeric](15,2) NULL,[quantity] [int] NULL,[link] [varchar](500) NULL,[preu_competidor] [numeric](15,2) NULL,[asin] [varchar](20) NULL,[product-id-type] [int] NULL,[item-condition] [int] NULL,[add-delete] [char](1) NULL,[fecha] [datetime] NULL)", 4)
    End Sub

    ''' <summary>
    ''' Writes the edits of the filters grid (table_myfilter) to EU_AmazonFiltros and reads the table
    ''' again, so new rows show their id.
    ''' </summary>
    Public Sub guardaAmazonFiltros()
        If IsNothing(table_myfilter) Then Exit Sub
        If Not IsNothing(bindingSource_myfilter) Then bindingSource_myfilter.EndEdit()
        Dim canvis As DataTable = table_myfilter.GetChanges()
        If IsNothing(canvis) Then Exit Sub
        Dim taula As String = "[" & Comunes & "].[dbo].[EU_AmazonFiltros]"
        Try
            For Each fila As DataRow In canvis.Rows
                ' The grid's empty new row, committed by EndEdit, is no filter.
                If fila.RowState = DataRowState.Added AndAlso Trim(Convert.ToString(fila("campo"))) = "" Then Continue For
                Dim sql As String
                Select Case fila.RowState
                    Case DataRowState.Deleted
                        sql = "delete from " & taula & " where id=@id"
                    Case DataRowState.Added
                        sql = "insert into " & taula & " (id,campo,valorFiltrado,operador,proveedor) select coalesce(max(id),0)+1,@campo,@valor,@operador,@proveedor from " & taula
                    Case Else
                        sql = "update " & taula & " set campo=@campo,valorFiltrado=@valor,operador=@operador,proveedor=@proveedor where id=@id"
                End Select
                Using cmd As New SqlCommand(sql, myEU.getConexioLliure(0))
                    If fila.RowState = DataRowState.Deleted Then
                        cmd.Parameters.AddWithValue("@id", fila("id", DataRowVersion.Original))
                    Else
                        cmd.Parameters.AddWithValue("@id", fila("id"))
                        cmd.Parameters.AddWithValue("@campo", Trim(Convert.ToString(fila("campo"))))
                        cmd.Parameters.AddWithValue("@valor", Trim(Convert.ToString(fila("valorFiltrado"))))
                        cmd.Parameters.AddWithValue("@operador", Trim(Convert.ToString(fila("operador"))))
                        cmd.Parameters.AddWithValue("@proveedor", Trim(Convert.ToString(fila("proveedor"))))
                    End If
                    cmd.ExecuteNonQuery()
                End Using
            Next
            table_myfilter = New DataTable()
            myEU.getAmazonFiltros().Fill(table_myfilter)
            If Not IsNothing(bindingSource_myfilter) Then bindingSource_myfilter.DataSource = table_myfilter
        Catch ex As Exception
            myLog("Error guardando los filtros de Amazon: " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>The rows of the product table, columns in the grid's order.</summary>
    Public Function getAmazonProductData() As SqlDataAdapter
        crearTaulesAmazon()
        Return myEU.getERPdataAdapter("select [" & String.Join("],[", columnesProductes) & "] from [" & Comunes & "].[dbo].[" & taulaProductes() & "] order by [product-name]", myEU.getConexioLliure(0))
    End Function

    ''' <summary>The categories of the product table (column Category) for the category filter.</summary>
    Public Function getCategoriesList() As SqlDataAdapter
        crearTaulesAmazon()
        Return myEU.getERPdataAdapter("select distinct [Category] from [" & Comunes & "].[dbo].[" & taulaProductes() & "] where not [Category] is null order by [Category]", myEU.getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Downloads the Techdata files of the FTP folder (server may carry a port and a folder,
    ''' "ftp://host:2121/techdata") into the local folder, unpacking the ZIP files, and points the
    ''' techdata_* settings at the newest file of each kind.
    ''' </summary>
    Public Sub DescarregarFitxerTechdatadelFTP(carpetaLocal As String, servidor As String, usuari As String, contrasenya As String)
        paraAccioEnCurs = False
        If Trim(carpetaLocal) = "" Or Trim(servidor) = "" Then
            myLog_msgBox("Falta la carpeta local o el servidor de Techdata")
            Exit Sub
        End If
        Dim descarregats As New List(Of String)
        Try
            If Not Directory.Exists(carpetaLocal) Then Directory.CreateDirectory(carpetaLocal)
            Dim ftpTechdata As New FTP(servidor, usuari, contrasenya, False)
            Dim fitxers As String() = ftpTechdata.ListDirectory("/")
            ' ListDirectory leaves an empty element at the end.
            For i As Integer = 0 To UBound(fitxers) - 1
                If paraAccioEnCurs Then Exit For
                Dim nom As String = fitxers(i)
                Dim extensio As String = LCase(Path.GetExtension(nom))
                If extensio <> ".zip" And extensio <> ".txt" Then Continue For
                informa("Descargando " & nom)
                Dim local As String = Path.Combine(carpetaLocal, nom)
                ftpTechdata.DownloadFile("/" & nom, local)
                If extensio = ".zip" Then
                    Using zip As ZipArchive = ZipFile.OpenRead(local)
                        For Each entrada As ZipArchiveEntry In zip.Entries
                            If entrada.Name = "" Then Continue For
                            entrada.ExtractToFile(Path.Combine(carpetaLocal, entrada.Name), True)
                            descarregats.Add(Path.Combine(carpetaLocal, entrada.Name))
                        Next
                    End Using
                Else
                    descarregats.Add(local)
                End If
            Next
        Catch ex As Exception
            myLog("Error en DescarregarFitxerTechdatadelFTP " & servidor & ": " & ex.ToString, True, True)
            informa("Error descargando de Techdata: " & ex.Message)
            Exit Sub
        End Try

        ' The file names carry the date (GM_ES_C_MinQty20150901.txt): the newest of each kind is kept.
        Dim tipus As New Dictionary(Of String, String) From {
            {"techdata_rutaficheroKit", "^GM_ES_C_KitComponent\d*\.txt$"},
            {"techdata_ficheroMinQty", "^GM_ES_C_MinQty\d*\.txt$"},
            {"techdata_ficheroPricesQb", "^GM_ES_C_prices_QB\d*\.txt$"},
            {"techdata_FicheroPrices", "^GM_ES_C_Prices\d*\.txt$"},
            {"techdata_ficheroProduct", "^GM_ES_C_Product\d*\.txt$"},
            {"techdata_ficheroMapping", "^TD_ES_mapping(_rich)?\.txt$"}}
        For Each t In tipus
            Dim ultim As String = descarregats.Where(Function(f) Regex.IsMatch(Path.GetFileName(f), t.Value, RegexOptions.IgnoreCase)).OrderBy(Function(f) Path.GetFileName(f)).LastOrDefault()
            If Not IsNothing(ultim) Then My.Settings(t.Key) = ultim
        Next
        informa(descarregats.Count & " ficheros de Techdata descargados en " & carpetaLocal)
    End Sub

    ''' <summary>Loads the Techdata files of the techdata_* settings into their tables of Gestion.</summary>
    Public Sub CarregarDadesdelFitxerTechdata()
        paraAccioEnCurs = False
        getGestion()
        Dim resum As New List(Of String)
        resum.Add(carregaFitxer(My.Settings.techdata_rutaficheroKit, My.Settings.techdata_rutaficheroKit_separador, "EU_Techdata_Kit"))
        resum.Add(carregaFitxer(My.Settings.techdata_ficheroMinQty, My.Settings.techdata_ficheroMinQty_separador, "EU_Techdata_MinQty"))
        resum.Add(carregaFitxer(My.Settings.techdata_ficheroPricesQb, My.Settings.techdata_ficheroPricesQb_separador, "EU_Techdata_PricesQb"))
        resum.Add(carregaFitxer(My.Settings.techdata_ficheroMapping, My.Settings.techdata_ficheroMapping_separador, "EU_Techdata_Mapping"))
        If Trim(My.Settings.techdata_ficheroProduct) <> "" Then resum.Add(carregaFitxer(My.Settings.techdata_ficheroProduct, My.Settings.techdata_ficheroProduct_separador, "EU_Techdata_Product"))
        If Trim(My.Settings.techdata_FicheroPrices) <> "" Then resum.Add(carregaFitxer(My.Settings.techdata_FicheroPrices, My.Settings.techdata_prices_separador, "EU_Techdata_Prices"))
        informa("Techdata: " & String.Join(", ", resum))
    End Sub

    ''' <summary>
    ''' Downloads the Infortisa price list (Infortisa_rutaFichero) to Infortisa_rutaFicheroLocal and
    ''' loads it into EU_Infortisa of Gestion.
    ''' </summary>
    Public Sub CarregarDadesdelFitxerInfortisa()
        paraAccioEnCurs = False
        getGestion()
        Dim local As String = My.Settings.Infortisa_rutaFicheroLocal
        Try
            local = Path.GetFullPath(local)
            Dim carpeta As String = Path.GetDirectoryName(local)
            If carpeta <> "" AndAlso Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
        Catch ex As Exception
            myLog("CarregarDadesdelFitxerInfortisa: carpeta de " & local & " " & ex.Message, False)
        End Try
        If Not getWebDownload(My.Settings.Infortisa_rutaFichero, local) Then
            informa("No se ha podido descargar " & My.Settings.Infortisa_rutaFichero)
            Exit Sub
        End If
        informa("Infortisa: " & carregaFitxer(local, "PuntoComa", "EU_Infortisa"))
    End Sub

    ''' <summary>
    ''' One supplier file (header in the first line) into a table of Gestion, made again from the
    ''' file's columns (bulkUpdateData). Returns a line for the summary.
    ''' </summary>
    Private Function carregaFitxer(ruta As String, separador As String, taula As String) As String
        If Trim(ruta) = "" OrElse Not File.Exists(ruta) Then
            myLog("ErpToAmazon: no existe el fichero " & ruta & " para " & taula, True, True)
            Return taula & " sin fichero"
        End If
        If paraAccioEnCurs Then Return taula & " detenido"
        Dim dt As DataTable = csvToDatatable(ruta, caracterSeparador(separador), True)
        If dt.Columns.Count = 0 Then Return taula & " vacio"
        If myERP.bulkUpdateData(dt, taula) Then
            myLog("ErpToAmazon: " & dt.Rows.Count & " filas de " & ruta & " en " & taula, False)
            Return taula & " " & dt.Rows.Count & " filas"
        End If
        Return taula & " error"
    End Function

    ''' <summary>The separator names of the settings and combos (PuntoComa, Coma, Tab).</summary>
    Private Function caracterSeparador(nom As String) As String
        Select Case LCase(Trim(nom))
            Case "puntocoma" : Return ";"
            Case "coma" : Return ","
            Case "tab" : Return vbTab
            Case "" : Return ";"
        End Select
        If nom.Length = 1 Then Return nom
        Return ";"
    End Function

    ''' <summary>
    ''' Makes the product table again: the ERP articles (tarifa TarifaTienda, stock of the active
    ''' warehouses), Techdata and Infortisa, by the Amazon_Activo_* settings. One row per EAN (the
    ''' source with stock and the lowest cost); prices from the AMAZON_* / infortisa_* margins;
    ''' rows matching an EU_AmazonFiltros filter, or listed in Amazon_fichero_exclusiones, are left out.
    ''' </summary>
    Public Sub PreparaTauladelsProductes()
        paraAccioEnCurs = False
        getGestion()
        crearTaulesAmazon()
        Dim productes As DataTable = estructuraProductes()
        Try
            If My.Settings.Amazon_Activo_ERP = "Activo" Then afegeixProductesERP(productes)
            If My.Settings.Amazon_Activo_TechData = "Activo" Then afegeixProductesTechdata(productes)
            If My.Settings.Amazon_Activo_Infortisa = "Activo" Then afegeixProductesInfortisa(productes)
        Catch ex As Exception
            myLog("Error en PreparaTauladelsProductes leyendo los datos: " & ex.ToString, True, True)
        End Try
        If paraAccioEnCurs Then Exit Sub

        treuExclosos(productes)
        afegeixDadesRainforest(productes)

        Dim taula As String = taulaProductes()
        Dim escrites As Integer = 0
        Try
            Using cmd As New SqlCommand("delete from [" & Comunes & "].[dbo].[" & taula & "]", myEU.getConexioLliure(0))
                cmd.ExecuteNonQuery()
            End Using
            Dim sql As String = "insert into [" & Comunes & "].[dbo].[" & taula & "] ([" & String.Join("],[", columnesProductes) & "]) values (" & String.Join(",", columnesProductes.Select(Function(c, i) "@p" & i)) & ")"
            For Each fila As DataRow In productes.Rows
                If paraAccioEnCurs Then Exit For
                Using cmd As New SqlCommand(sql, myEU.getConexioLliure(0))
                    For i As Integer = 0 To columnesProductes.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, fila(columnesProductes(i)))
                    Next
                    cmd.ExecuteNonQuery()
                End Using
                escrites += 1
                If escrites Mod 100 = 0 Then informa("Preparando tabla: " & escrites & " / " & productes.Rows.Count)
            Next
        Catch ex As Exception
            myLog("Error en PreparaTauladelsProductes escribiendo " & taula & ": " & ex.ToString, True, True)
        End Try
        informa(escrites & " productos en la tabla " & taula)
    End Sub

    Private Function estructuraProductes() As DataTable
        Dim dt As New DataTable
        For Each c In columnesProductes
            Select Case c
                Case "cost", "price", "guany", "guany_pct", "preu_competidor"
                    dt.Columns.Add(c, GetType(Decimal))
                Case "quantity", "product-id-type", "item-condition"
                    dt.Columns.Add(c, GetType(Integer))
                Case "fecha"
                    dt.Columns.Add(c, GetType(DateTime))
                Case Else
                    dt.Columns.Add(c, GetType(String))
            End Select
        Next
        dt.PrimaryKey = {dt.Columns("product-id")}
        Return dt
    End Function

    ''' <summary>A number of the files or settings, with decimal comma or point; "" is 0.</summary>
    Private Function numero(valor As Object) As Decimal
        Dim text As String = Trim(Convert.ToString(valor))
        If text = "" Then Return 0
        If text.Contains(",") Then text = text.Replace(".", "").Replace(",", ".")
        Dim resultat As Decimal
        If Decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, resultat) Then Return resultat
        Return 0
    End Function

    Private Function parametre(nom As String, perDefecte As Decimal) As Decimal
        Dim valor As String = configuracio(nom)
        If valor = "" Then Return perDefecte
        Return numero(valor)
    End Function

    ''' <summary>
    ''' Supplier cost of one unit: the price, plus the fixed and variable (percent of the amount)
    ''' transport and the minimum-order charge below its threshold.
    ''' </summary>
    Private Function costAmbCarrecs(preu As Decimal, prefix As String) As Decimal
        Dim cost As Decimal = preu + parametre(prefix & "_transporte_feeFijo", 0) + preu * parametre(prefix & "_transporte_feeVariable", 0) / 100
        If preu < parametre(prefix & "_threshold_pedido_minimo", 0) Then cost += parametre(prefix & "_cargo_pedido_minimo", 0)
        Return cost
    End Function

    ''' <summary>
    ''' Adds one product, or replaces the row of the same EAN when this one is better (has stock and
    ''' the other not, or costs less). Prices under AMAZON_miPrecioMinimo are left out; a stock under
    ''' AMAZON_StockMin is sent as 0.
    ''' </summary>
    Private Sub afegeix(productes As DataTable, ean As String, sku As String, nom As String, categoria As String, marca As String, proveidor As String, cost As Decimal, preu As Decimal, iva As Decimal, quantitat As Integer)
        ean = Trim(ean)
        If ean = "" Or sku = "" Or cost <= 0 Then Exit Sub
        preu = Math.Round(preu, 2)
        If preu < parametre("AMAZON_miPrecioMinimo", 5) Then Exit Sub
        If quantitat < parametre("AMAZON_StockMin", 5) Then quantitat = 0
        Dim existent As DataRow = productes.Rows.Find(ean)
        If Not IsNothing(existent) Then
            Dim millor As Boolean = (quantitat > 0 And existent("quantity") = 0) Or ((quantitat > 0) = (existent("quantity") > 0) And cost < existent("cost"))
            If Not millor Then Exit Sub
            productes.Rows.Remove(existent)
        End If
        Dim guany As Decimal = Math.Round(preu / iva - cost, 2)
        productes.Rows.Add(ean, Trim(sku), Trim(nom), Trim(categoria), Trim(marca), proveidor, cost, preu, guany, Math.Round(guany / cost * 100, 2), quantitat, DBNull.Value, DBNull.Value, DBNull.Value, 4, 11, "a", Now)
    End Sub

    Private Function llegeix(cmd As SqlCommand) As DataTable
        Dim dt As New DataTable
        Using adaptador As New SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End Using
        Return dt
    End Function

    Private Function llegeixTaula(taula As String) As DataTable
        Using cmd As New SqlCommand("select * from [" & Gestion & "].[dbo].[" & taula & "]", myEU.getConexioLliure(0))
            Return llegeix(cmd)
        End Using
    End Function

    ''' <summary>
    ''' ERP articles not deleted, with their EAN (barras), price of tarifa TarifaTienda (without VAT)
    ''' and the stock of the latest count of each warehouse (AMAZON_LListaMagatzemsERPActius, comma
    ''' separated, or all).
    ''' </summary>
    Private Sub afegeixProductesERP(productes As DataTable)
        Dim margen As Decimal = parametre("AMAZON_miMargen", 1.21D)
        Dim iva As Decimal = parametre("AMAZON_miIva", 1.21D)
        Using cmd As New SqlCommand()
            cmd.Connection = myEU.getConexioLliure(0)
            cmd.Parameters.AddWithValue("@tarifa", configuracio("TarifaTienda"))
            Dim magatzems As String = ""
            Dim llista As String() = configuracio("AMAZON_LListaMagatzemsERPActius").Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To llista.Length - 1
                cmd.Parameters.AddWithValue("@a" & i, Trim(llista(i)))
                magatzems &= If(i = 0, "", ",") & "@a" & i
            Next
            cmd.CommandText = "select t1.codigo,t1.nombre,coalesce(t2.nombre,'') as familia,coalesce(t3.nombre,'') as marca,coalesce(t1.cost_ult1,0) as coste," &
                "coalesce((select max(b.barras) from [" & Gestion & "].dbo.barras b where b.articulo=t1.codigo),'') as ean," &
                "coalesce((select max(p.pvp) from [" & Gestion & "].dbo.pvp p where p.articulo=t1.codigo and p.tarifa=@tarifa),0) as pvp," &
                "coalesce((select sum(s.final) from [" & Gestion & "].dbo.stocks s where s.articulo=t1.codigo" & If(magatzems = "", "", " and s.almacen in (" & magatzems & ")") &
                " and s.fecha=(select max(s2.fecha) from [" & Gestion & "].dbo.stocks s2 where s2.articulo=s.articulo and s2.almacen=s.almacen and s2.empresa=s.empresa)),0) as stock" &
                " from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.marcas t3 on t1.marca=t3.codigo where coalesce(t1.baja,0)=0"
            For Each a As DataRow In llegeix(cmd).Rows
                Dim cost As Decimal = numero(a("coste"))
                Dim preu As Decimal = IIf(numero(a("pvp")) > 0, numero(a("pvp")), cost * margen) * iva
                afegeix(productes, Convert.ToString(a("ean")), Convert.ToString(a("codigo")), Convert.ToString(a("nombre")), Convert.ToString(a("familia")), Convert.ToString(a("marca")), "ERP", cost, preu, iva, CInt(numero(a("stock"))))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Techdata articles of the mapping file (EAN, name, vendor, category) with the price of the
    ''' first quantity break and its stock (PricesQb). Articles whose minimum order (MinQty) is more
    ''' than one unit are left out; a kit has no more stock than its components allow.
    ''' </summary>
    Private Sub afegeixProductesTechdata(productes As DataTable)
        Dim margen As Decimal = parametre("AMAZON_miMargen", 1.21D)
        Dim iva As Decimal = parametre("AMAZON_miIva", 1.21D)
        Dim preus As New Dictionary(Of String, Decimal())
        For Each p As DataRow In llegeixTaula("EU_Techdata_PricesQb").Rows
            Dim matnr As String = Trim(p("Matnr"))
            Dim desDe As Decimal = numero(p("QtyFrom"))
            If Not preus.ContainsKey(matnr) OrElse desDe < preus(matnr)(0) Then preus(matnr) = {desDe, numero(p("NetPrice")), numero(p("Stock"))}
        Next
        Dim minims As New Dictionary(Of String, Decimal)
        For Each m As DataRow In llegeixTaula("EU_Techdata_MinQty").Rows
            minims(Trim(m("Matnr"))) = numero(m("MinQty"))
        Next
        Dim kits As New Dictionary(Of String, Decimal)
        For Each k As DataRow In llegeixTaula("EU_Techdata_Kit").Rows
            Dim kit As String = Trim(k("KitMatnr"))
            Dim component As String = Trim(k("ComponentMatnr"))
            Dim possibles As Decimal = 0
            If preus.ContainsKey(component) And numero(k("Quantity")) > 0 Then possibles = Math.Floor(preus(component)(2) / numero(k("Quantity")))
            kits(kit) = If(kits.ContainsKey(kit), Math.Min(kits(kit), possibles), possibles)
        Next
        For Each a As DataRow In llegeixTaula("EU_Techdata_Mapping").Rows
            Dim matnr As String = Trim(a("Matnr"))
            If Not preus.ContainsKey(matnr) Then Continue For
            If minims.ContainsKey(matnr) AndAlso minims(matnr) > 1 Then Continue For
            Dim stock As Decimal = preus(matnr)(2)
            If kits.ContainsKey(matnr) Then stock = kits(matnr)
            Dim cost As Decimal = costAmbCarrecs(preus(matnr)(1), "techdata")
            afegeix(productes, Convert.ToString(a("EAN")), "TD-" & matnr, Convert.ToString(a("Description")), Convert.ToString(a("Category")), Convert.ToString(a("Vendor")), "Techdata", cost, cost * margen * iva, iva, CInt(stock))
        Next
    End Sub

    ''' <summary>
    ''' Infortisa articles listed since infortisa_FromDate: cost PRECIOSUBDIST + CANON, price with the
    ''' Infortisa margin and VAT, raised so that Amazon's share (infortisa_margen_amazon) leaves it.
    ''' </summary>
    Private Sub afegeixProductesInfortisa(productes As DataTable)
        Dim margen As Decimal = 1 + numero(My.Settings.Infortisa_margen) / 100
        Dim iva As Decimal = 1 + numero(My.Settings.infortisa_iva) / 100
        Dim margenAmazon As Decimal = 1 - numero(My.Settings.infortisa_margen_amazon) / 100
        Dim desDe As DateTime = DateTime.MinValue
        DateTime.TryParseExact(Trim(My.Settings.infortisa_FromDate), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, desDe)
        For Each a As DataRow In llegeixTaula("EU_Infortisa").Rows
            Dim alta As DateTime
            If DateTime.TryParseExact(Trim(Convert.ToString(a("FECHAALTA"))), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, alta) AndAlso alta < desDe Then Continue For
            Dim cost As Decimal = costAmbCarrecs(numero(a("PRECIOSUBDIST")) + numero(a("CANON")), "infortisa")
            afegeix(productes, Convert.ToString(a("EAN")), "INF-" & Trim(a("CODIGOINTERNO")), Convert.ToString(a("DESCRIPCION")), Convert.ToString(a("TITULOFAMILIA")), Convert.ToString(a("NOMFABRICANTE")), "Infortisa", cost, cost * margen * iva / margenAmazon, iva, CInt(numero(a("STOCK"))))
        Next
    End Sub

    ''' <summary>
    ''' Leaves out the rows of the exclusion file (one EAN or sku a line) and the rows matching a
    ''' filter of EU_AmazonFiltros: campo (a column of the product table), operador (=, &lt;&gt;, &lt;,
    ''' &gt;, &lt;=, &gt;=, like, not like), valorFiltrado, and proveedor (empty: every source).
    ''' </summary>
    Private Sub treuExclosos(productes As DataTable)
        Dim exclosos As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Try
            If File.Exists(My.Settings.Amazon_fichero_exclusiones) Then
                For Each linia In File.ReadAllLines(My.Settings.Amazon_fichero_exclusiones)
                    If Trim(linia) <> "" Then exclosos.Add(Trim(linia))
                Next
            End If
        Catch ex As Exception
            myLog("ErpToAmazon: fichero de exclusiones " & ex.Message, True, True)
        End Try

        Dim filtres As New DataTable
        Try
            myEU.getAmazonFiltros().Fill(filtres)
        Catch ex As Exception
            myLog("ErpToAmazon: sin filtros EU_AmazonFiltros " & ex.Message, True, True)
        End Try

        For Each fila As DataRow In productes.Select()
            If exclosos.Contains(fila("product-id")) Or exclosos.Contains(fila("sku")) Then
                productes.Rows.Remove(fila)
                Continue For
            End If
            For Each f As DataRow In filtres.Rows
                If compleixFiltre(fila, f) Then
                    productes.Rows.Remove(fila)
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Function compleixFiltre(fila As DataRow, filtre As DataRow) As Boolean
        Dim campo As String = Trim(Convert.ToString(filtre("campo")))
        Dim proveidor As String = Trim(Convert.ToString(filtre("proveedor")))
        If Not fila.Table.Columns.Contains(campo) Then Return False
        If proveidor <> "" And proveidor <> "*" And Not String.Equals(proveidor, Convert.ToString(fila("proveedor")), StringComparison.OrdinalIgnoreCase) Then Return False
        Dim valor As String = Trim(Convert.ToString(fila(campo)))
        Dim filtrat As String = Trim(Convert.ToString(filtre("valorFiltrado")))
        Dim comparacio As Integer
        If fila.Table.Columns(campo).DataType Is GetType(String) Then
            comparacio = String.Compare(valor, filtrat, StringComparison.OrdinalIgnoreCase)
        Else
            comparacio = numero(valor).CompareTo(numero(filtrat))
        End If
        Select Case LCase(Trim(Convert.ToString(filtre("operador"))))
            Case "=" : Return comparacio = 0
            Case "<>", "!=" : Return comparacio <> 0
            Case "<" : Return comparacio < 0
            Case ">" : Return comparacio > 0
            Case "<=" : Return comparacio <= 0
            Case ">=" : Return comparacio >= 0
            Case "like" : Return LCase(valor) Like LCase(filtrat).Replace("%", "*").Replace("_", "?")
            Case "not like" : Return Not LCase(valor) Like LCase(filtrat).Replace("%", "*").Replace("_", "?")
        End Select
        myLog("ErpToAmazon: operador de filtro desconocido " & Convert.ToString(filtre("operador")), False)
        Return False
    End Function

    ''' <summary>The ASIN, link and competitor price kept in EU_rainforestData go back into the rows.</summary>
    Private Sub afegeixDadesRainforest(productes As DataTable)
        Try
            Using cmd As New SqlCommand("select productid,asin,link,price from [" & Comunes & "].[dbo].[EU_rainforestData]", myEU.getConexioLliure(0))
                For Each r As DataRow In llegeix(cmd).Rows
                    Dim fila As DataRow = productes.Rows.Find(Trim(Convert.ToString(r("productid"))))
                    If IsNothing(fila) Then Continue For
                    fila("asin") = r("asin")
                    fila("link") = r("link")
                    fila("preu_competidor") = r("price")
                Next
            End Using
        Catch ex As Exception
            myLog("ErpToAmazon: EU_rainforestData " & ex.Message, True, True)
        End Try
    End Sub

    Private Function rutaPujada(ruta As String) As String
        If Trim(ruta) <> "" Then Return ruta
        If Not My.Computer.FileSystem.DirectoryExists(myDir) Then My.Computer.FileSystem.CreateDirectory(myDir)
        Return myDir & fitxerPujadaDefecte
    End Function

    ''' <summary>
    ''' Writes the product table as Amazon's inventory loader file (header line, then one line per
    ''' product, ISO-8859-1) to the path, or to FitxerPujadaAmazon.txt in the program folder.
    ''' </summary>
    Public Sub EscriuFitxerPujadaAmazon(ruta As String, separador As String)
        paraAccioEnCurs = False
        ruta = rutaPujada(ruta)
        If separador = "" Then separador = vbTab
        crearTaulesAmazon()
        Dim escrites As Integer = 0
        Try
            Dim dt As DataTable
            Using cmd As New SqlCommand("select [" & String.Join("],[", columnesPujada) & "] from [" & Comunes & "].[dbo].[" & taulaProductes() & "] order by [sku]", myEU.getConexioLliure(0))
                dt = llegeix(cmd)
            End Using
            Using fitxer As New StreamWriter(ruta, False, Encoding.GetEncoding("iso-8859-1"))
                fitxer.Write(String.Join(separador, columnesPujada) & vbCrLf)
                For Each fila As DataRow In dt.Rows
                    If paraAccioEnCurs Then Exit For
                    fitxer.Write(String.Join(separador, columnesPujada.Select(Function(c) textPujada(fila(c), separador))) & vbCrLf)
                    escrites += 1
                Next
            End Using
        Catch ex As Exception
            myLog("Error en EscriuFitxerPujadaAmazon " & ruta & ": " & ex.ToString, True, True)
            informa("Error escribiendo " & ruta & ": " & ex.Message)
            Exit Sub
        End Try
        informa("Fichero para Amazon con " & escrites & " productos: " & ruta)
    End Sub

    Private Function textPujada(valor As Object, separador As String) As String
        If IsDBNull(valor) Then Return ""
        If TypeOf valor Is Decimal Then Return CDec(valor).ToString("0.00", CultureInfo.InvariantCulture)
        Return Convert.ToString(valor, CultureInfo.InvariantCulture).Replace(separador, " ").Replace(vbCr, " ").Replace(vbLf, " ").Trim
    End Function

    ''' <summary>
    ''' Sends the upload file (path, or FitxerPujadaAmazon.txt of the program folder) to Amazon as an
    ''' inventory loader feed and returns its FeedSubmissionId ("" if it was not accepted).
    ''' </summary>
    Public Function PujaFitxerCapAmazon(ruta As String) As String
        paraAccioEnCurs = False
        ruta = rutaPujada(ruta)
        If Not File.Exists(ruta) Then
            myLog_msgBox("No existe el fichero para Amazon " & ruta)
            Return ""
        End If
        Dim parametres As New Dictionary(Of String, String) From {{"Action", "SubmitFeed"}, {"FeedType", tipusFeed}, {"MarketplaceIdList.Id.1", configuracio("AMAZON_MarketplaceId", marketplaceEspanya)}}
        Dim resposta As String = cridaMWS(parametres, File.ReadAllBytes(ruta), "text/tab-separated-values; charset=iso-8859-1")
        Dim id As String = ""
        Try
            If resposta <> "" Then id = XDocument.Parse(resposta).Descendants().Where(Function(x) x.Name.LocalName = "FeedSubmissionId").Select(Function(x) x.Value).FirstOrDefault()
        Catch ex As Exception
            myLog("PujaFitxerCapAmazon: respuesta no valida " & ex.Message, True, True)
        End Try
        If IsNothing(id) Then id = ""
        informa(If(id = "", "Amazon no ha aceptado el fichero " & ruta, "Fichero enviado a Amazon, tarea " & id))
        Return id
    End Function

    ''' <summary>The last 10 feeds sent to Amazon, one line each: id, type, date, status.</summary>
    Public Sub amazonTasksList(lb As ListBox)
        Dim resposta As String = cridaMWS(New Dictionary(Of String, String) From {{"Action", "GetFeedSubmissionList"}, {"MaxCount", "10"}})
        lb.Items.Clear()
        If resposta = "" Then Exit Sub
        Try
            For Each info In XDocument.Parse(resposta).Descendants().Where(Function(x) x.Name.LocalName = "FeedSubmissionInfo")
                Dim valor = Function(nom As String) info.Elements().Where(Function(x) x.Name.LocalName = nom).Select(Function(x) x.Value).FirstOrDefault()
                lb.Items.Add(valor("FeedSubmissionId") & " " & valor("FeedType") & " " & valor("SubmittedDate") & " " & valor("FeedProcessingStatus"))
            Next
        Catch ex As Exception
            myLog("amazonTasksList: respuesta no valida " & ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the processing report of a feed and returns it. With enviarPerEmail (the poll after an
    ''' automatic upload) it goes by e-mail to EmailResultadosAmazonTo when EmailResultadosAmazon is
    ''' set; otherwise it is shown.
    ''' </summary>
    Public Function getFeedXML(feedId As String, enviarPerEmail As Boolean) As String
        If Trim(feedId) = "" Then Return ""
        Dim resposta As String = cridaMWS(New Dictionary(Of String, String) From {{"Action", "GetFeedSubmissionResult"}, {"FeedSubmissionId", Trim(feedId)}})
        myLog("Resultado de la tarea de Amazon " & feedId & ":" & vbCrLf & resposta, False)
        If enviarPerEmail Then
            If Parametres.EmailResultadosAmazon And Trim(Parametres.EmailResultadosAmazonTo) <> "" Then
                EnvioEmail(Parametres.EmailResultadosAmazonTo, "Resultado subida Amazon " & feedId, resposta.Replace(vbLf, "<br>"), "", "")
            End If
        Else
            myLog_msgBox(If(resposta = "", "Sin resultado para la tarea " & feedId, resposta))
        End If
        Return resposta
    End Function

    Private Function configuracio(nom As String, Optional perDefecte As String = "") As String
        Dim valor As String = Trim(Convert.ToString(Parametres.GetProperty(nom)))
        Return If(valor = "", perDefecte, valor)
    End Function

    ''' <summary>
    ''' One call to the MWS feeds service: the parameters (with Merchant, AWSAccessKeyId, Timestamp,
    ''' Version and, when AMAZON_SecretKey is set, the signature version 2) in a form body, or in the
    ''' query when a file goes as the body. Returns the answer, "" on error (logged).
    ''' </summary>
    Private Function cridaMWS(parametres As Dictionary(Of String, String), Optional cos As Byte() = Nothing, Optional tipusContingut As String = "") As String
        parametres("Merchant") = configuracio("AMAZON_SellerId")
        parametres("AWSAccessKeyId") = configuracio("AMAZON_AccessKey")
        parametres("SignatureMethod") = "HmacSHA256"
        parametres("SignatureVersion") = "2"
        parametres("Timestamp") = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture)
        parametres("Version") = "2009-01-01"
        Dim consulta As String = String.Join("&", parametres.OrderBy(Function(p) p.Key, StringComparer.Ordinal).Select(Function(p) Uri.EscapeDataString(p.Key) & "=" & Uri.EscapeDataString(p.Value)))
        Dim secret As String = configuracio("AMAZON_SecretKey")
        If secret <> "" Then
            Dim adreca As New Uri(urlMWS)
            Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(secret))
                consulta &= "&Signature=" & Uri.EscapeDataString(Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes("POST" & vbLf & adreca.Host & vbLf & adreca.AbsolutePath & vbLf & consulta))))
            End Using
        End If
        Try
            Using client As New WebClient
                client.Encoding = Encoding.UTF8
                If IsNothing(cos) Then
                    client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded; charset=utf-8"
                    Return client.UploadString(urlMWS, "POST", consulta)
                End If
                client.Headers(HttpRequestHeader.ContentType) = tipusContingut
                Using md5 As MD5 = MD5.Create()
                    client.Headers("Content-MD5") = Convert.ToBase64String(md5.ComputeHash(cos))
                End Using
                Return Encoding.UTF8.GetString(client.UploadData(urlMWS & "?" & consulta, "POST", cos))
            End Using
        Catch ex As WebException
            Dim detall As String = ""
            If Not IsNothing(ex.Response) Then
                Using lector As New StreamReader(ex.Response.GetResponseStream())
                    detall = lector.ReadToEnd()
                End Using
            End If
            myLog("Error en la llamada a Amazon " & parametres("Action") & ": " & ex.Message & " " & detall, True, True)
        Catch ex As Exception
            myLog("Error en la llamada a Amazon " & parametres("Action") & ": " & ex.ToString, True, True)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The Rainforest product data of an EAN (or of an ASIN, B0 and 8 more) on amazon.es, as the JSON
    ''' the API answers ("" on error).
    ''' </summary>
    Public Function getRainforestData(sku As String) As String
        Dim codi As String = Trim(sku)
        If codi = "" Then Return ""
        Dim tipus As String = If(Regex.IsMatch(codi, "^B0[A-Z0-9]{8}$"), "asin", "gtin")
        Return getWeb(urlRainforest & "?api_key=" & Uri.EscapeDataString(configuracio("AMAZON_RainforestApiKey")) & "&type=product&amazon_domain=amazon.es&" & tipus & "=" & Uri.EscapeDataString(codi))
    End Function

    ''' <summary>
    ''' Keeps the Rainforest answer of a product in EU_rainforestData (the whole JSON, its ASIN,
    ''' title, link and buy box price) and puts ASIN, link and that price in the product table.
    ''' </summary>
    Public Sub parseRainforestData(sku As String, json As String)
        If Trim(json) = "" Then Exit Sub
        Try
            Dim dades As JObject = JObject.Parse(json)
            Dim producte As JToken = dades.SelectToken("product")
            If IsNothing(producte) OrElse Not CBool(If(dades.SelectToken("request_info.success"), False)) Then
                myLog("Rainforest sin datos para " & sku & ": " & Convert.ToString(dades.SelectToken("request_info.message")), True, True)
                Exit Sub
            End If
            Dim preu As Object = DBNull.Value
            If Not IsNothing(producte.SelectToken("buybox_winner.price.value")) Then preu = CDec(producte.SelectToken("buybox_winner.price.value"))
            crearTaulesAmazon()
            Using cmd As New SqlCommand("if exists (select * from [" & Comunes & "].[dbo].[EU_rainforestData] where productid=@id) update [" & Comunes & "].[dbo].[EU_rainforestData] set asin=@asin,title=@title,link=@link,price=@price,rainforestData=@json,fecha=getdate() where productid=@id else insert into [" & Comunes & "].[dbo].[EU_rainforestData] (productid,asin,title,link,price,rainforestData,fecha) values (@id,@asin,@title,@link,@price,@json,getdate())", myEU.getConexioLliure(0))
                cmd.Parameters.AddWithValue("@id", Trim(sku))
                cmd.Parameters.AddWithValue("@asin", Convert.ToString(producte.SelectToken("asin")))
                cmd.Parameters.AddWithValue("@title", Left(Convert.ToString(producte.SelectToken("title")), 500))
                cmd.Parameters.AddWithValue("@link", Left(Convert.ToString(producte.SelectToken("link")), 500))
                cmd.Parameters.AddWithValue("@price", preu)
                cmd.Parameters.AddWithValue("@json", json)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("update [" & Comunes & "].[dbo].[" & taulaProductes() & "] set asin=@asin,link=@link,preu_competidor=@price where [product-id]=@id", myEU.getConexioLliure(0))
                cmd.Parameters.AddWithValue("@id", Trim(sku))
                cmd.Parameters.AddWithValue("@asin", Convert.ToString(producte.SelectToken("asin")))
                cmd.Parameters.AddWithValue("@link", Left(Convert.ToString(producte.SelectToken("link")), 500))
                cmd.Parameters.AddWithValue("@price", preu)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            myLog("Error en parseRainforestData " & sku & ": " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>Logs a step and, with the Amazon window open, shows it in its status bar.</summary>
    Private Sub informa(text As String)
        myLog("ErpToAmazon: " & text, False)
        If modoConsola Then Exit Sub
        Try
            Dim finestra As Form_Eurowin_Amazon = TryCast(Application.OpenForms("Form_Eurowin_Amazon"), Form_Eurowin_Amazon)
            If Not IsNothing(finestra) Then
                finestra.ToolStripStatusLabel2.Text = text
                Application.DoEvents()
            End If
        Catch
        End Try
    End Sub

End Module
