' Windows Forms screen for syncing products with Amazon. On load it either shows the free panel
' and disables tabs 1 to 4 for a free licence, or fills the Amazon filter grid, the product grid
' and the category list, then adds a tick-box column. Buttons hand long work to routines elsewhere
' in the program, such as loading and downloading supplier files, preparing the product table,
' writing and uploading the feed, and getRainforestData lookups; each button is disabled while its
' routine runs. The grids bind to BindingSource and DataTable fields held on ErpToAmazon, which
' reloadgrid replaces wholesale. The search box and both filter lists each overwrite the one
' RowFilter of the product table's default view. File paths and separators entered on the file
' tabs go straight into My.Settings, and closing the form by any route sets
' ErpToAmazon.paraAccioEnCurs and shows Form_inicio2 again.
Partial Public Class Form_Eurowin_Amazon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Me.Close first raises Form_Eurowin_Amazon_Closed, which shows the start form again; that
    ''' form is then closed, and End stops the whole process at once.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
        Form_inicio2.Close()

        End

    End Sub
    ''' <summary>
    ''' Form_Eurowin_Amazon_Closed calls Show on the start form again after this, which has no
    ''' further effect on a form that is already visible.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form_inicio2.Show()
        Me.Close()

    End Sub

    Private Sub Form_Eurowin_Amazon_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A licence whose l_type is "free" gets only the free panel and tab 0, and none of the
        ' grids below are loaded.
        If Licencia_json.SelectToken("l_type") = "free" Then
            Panel_free.Visible = True

            TabControl1.TabPages.Item(1).Enabled = False
            TabControl1.TabPages.Item(2).Enabled = False
            TabControl1.TabPages.Item(3).Enabled = False
            TabControl1.TabPages.Item(4).Enabled = False
        Else
            Panel_free.Visible = False
            getGestion()

            ' The PropertyGrid edits the Parametres object in place, so a committed cell changes
            ' that object directly.
            PropertyGrid1.SelectedObject = Parametres

            ' Each block has its own Try, so a failure loading the filters still lets the product
            ' grid, the category list and the tick-box column load.
            Try 'filtros de amazon

                ' The new BindingSource and table are kept on ErpToAmazon rather than on the form,
                ' so other code can reach the rows edited in this grid.
                ErpToAmazon.bindingSource_myfilter = New BindingSource()
                ErpToAmazon.table_myfilter = New DataTable()

                myEU.getAmazonFiltros().Fill(ErpToAmazon.table_myfilter)

                ErpToAmazon.bindingSource_myfilter.DataSource = ErpToAmazon.table_myfilter

                DataGridView_Filtros.AutoGenerateColumns = True
                DataGridView_Filtros.DataSource = ErpToAmazon.bindingSource_myfilter

            Catch ex As Exception
                myLog("Error cargando datos de productos", True, True)
            End Try

            Try 'grid de productos de amazon

                ErpToAmazon.bindingSource_products = New BindingSource()
                ErpToAmazon.table_products = New DataTable()

                ErpToAmazon.getAmazonProductData().Fill(ErpToAmazon.table_products)

                ErpToAmazon.bindingSource_products.DataSource = ErpToAmazon.table_products

                DataGridView_products.AutoGenerateColumns = True
                DataGridView_products.DataSource = ErpToAmazon.bindingSource_products

                ' The category list gets a placeholder row inserted at position 0 rather than
                ' appended, so real categories start at index 1, the numbering the category
                ' handler depends on.
                Dim myCategoryTable As New DataTable
                Dim myRow As DataRow = myCategoryTable.NewRow()

                ErpToAmazon.getCategoriesList.Fill(myCategoryTable)


                myRow("Category") = "--Filtrar por categoria--"
                myCategoryTable.Rows.InsertAt(myRow, 0)


                ' DisplayMember and ValueMember are set before DataSource, so the combo binds
                ' straight to the Category column once the data arrives.
                categoryFIlter.DisplayMember = "Category"
                categoryFIlter.ValueMember = "Category"
                categoryFIlter.DataSource = myCategoryTable


            Catch ex As Exception
                myLog("Error cargando datos de productos", True, True)
            End Try

            Try
                'afegir checkbox a la taula
                Dim checkboxColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn

                checkboxColumn.HeaderText = ""
                checkboxColumn.Name = "checkBoxColumn"

                ' The unbound tick-box column is inserted at index 0 after binding, so data
                ' columns start at 1. CellClick and Button15 read column 1 and toggle column 0 on
                ' that basis, and the select-all button finds the column by its name.
                DataGridView_products.Columns.Insert(0, checkboxColumn)

            Catch ex As Exception
                myLog("Error al generar la columna checkbox.", True, True)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Runs on every way the form closes, including Button2 and Button3, so the flag is set and the
    ''' start form shown whichever path closed it.
    ''' </summary>
    Private Sub Form_Eurowin_Amazon_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ErpToAmazon.paraAccioEnCurs = True

        Form_inicio2.Show()

    End Sub

    ''' <summary>
    ''' Every keystroke is saved to My.Settings at once. The browse buttons, the tab preset and
    ''' Button12 fill these boxes, so they update the settings through this same handler.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MinQty.TextChanged
        My.Settings.techdata_ficheroMinQty = TextBox_MinQty.Text
    End Sub

    Private Sub TextBox_ficheroKit_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ficheroKit.TextChanged
        My.Settings.techdata_rutaficheroKit = TextBox_ficheroKit.Text
    End Sub

    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Product.TextChanged
        My.Settings.techdata_ficheroProduct = TextBox_Product.Text
    End Sub

    ''' <summary>
    ''' Picking a file only writes the path into the box, and its TextChanged handler stores it in
    ''' My.Settings. Cancelling the dialog leaves both the box and the setting unchanged.
    ''' </summary>
    Private Sub Button_fileKit_Click(sender As Object, e As EventArgs) Handles Button_fileKit.Click
        OpenFileDialog1.Title = "Please select a techdata provided file"
        OpenFileDialog1.InitialDirectory = "C:\obnovo\"
        OpenFileDialog1.Filter = "TXT files|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_ficheroKit.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Uses the same dialog set-up as Button_fileKit_Click; the chosen path reaches the MinQty
    ''' setting through TextBox1_TextChanged.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        OpenFileDialog1.Title = "Please select a techdata provided file"
        OpenFileDialog1.InitialDirectory = "C:\obnovo\"
        OpenFileDialog1.Filter = "TXT files|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_MinQty.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        OpenFileDialog1.Title = "Please select a techdata provided file"
        OpenFileDialog1.InitialDirectory = "C:\obnovo\"
        OpenFileDialog1.Filter = "TXT files|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_PricesQb.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        OpenFileDialog1.Title = "Please select a techdata provided file"
        OpenFileDialog1.InitialDirectory = "C:\obnovo\"
        OpenFileDialog1.Filter = "TXT files|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_Mapping.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Fills the product file box, which TextBox9_TextChanged then saves.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        OpenFileDialog1.Title = "Please select a techdata provided file"
        OpenFileDialog1.InitialDirectory = "C:\obnovo\"
        OpenFileDialog1.Filter = "TXT files|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_Product.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' The separator is stored as the combo's text, the same names the tab preset writes (PuntoComa
    ''' or Tab).
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ficherokit.SelectedIndexChanged
        My.Settings.techdata_rutaficheroKit_separador = ComboBox_ficherokit.Text
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_minQty.SelectedIndexChanged
        My.Settings.techdata_ficheroMinQty_separador = ComboBox_minQty.Text
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_PricesQB.SelectedIndexChanged
        My.Settings.techdata_ficheroPricesQb_separador = ComboBox_PricesQB.Text
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Mapping.SelectedIndexChanged
        My.Settings.techdata_ficheroMapping_separador = ComboBox_Mapping.Text
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Product.SelectedIndexChanged
        My.Settings.techdata_ficheroProduct_separador = ComboBox_Product.Text
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_PricesQb.TextChanged
        My.Settings.techdata_ficheroPricesQb = TextBox_PricesQb.Text
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Mapping.TextChanged
        My.Settings.techdata_ficheroMapping = TextBox_Mapping.Text
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Button8.Enabled = False
        CarregarDadesdelFitxerTechdata()

        Button8.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub

    ''' <summary>
    ''' amazonTasksList fills ListBox1, and selecting one of its items then loads that feed through
    ''' ListBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Button11.Enabled = False
        amazonTasksList(ListBox1)

        Button11.Enabled = True
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Button12.Enabled = False
        ' Passes the folder in TextBox13 as typed and the other three boxes trimmed of spaces.
        DescarregarFitxerTechdatadelFTP(TextBox13.Text, TextBox10.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim)
        ' The download points the techdata_* settings at the files it brought: the boxes show them
        ' (read first, as writing one box may bring the others' old text back to the settings).
        Dim rutes As String() = {My.Settings.techdata_rutaficheroKit, My.Settings.techdata_ficheroMinQty, My.Settings.techdata_ficheroPricesQb, My.Settings.techdata_ficheroMapping, My.Settings.techdata_ficheroProduct, My.Settings.techdata_FicheroPrices}
        TextBox_ficheroKit.Text = rutes(0)
        TextBox_MinQty.Text = rutes(1)
        TextBox_PricesQb.Text = rutes(2)
        TextBox_Mapping.Text = rutes(3)
        TextBox_Product.Text = rutes(4)
        TextBox_Prices.Text = rutes(5)
        Button12.Enabled = True
    End Sub

    Private Sub TabControl15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl15.SelectedIndexChanged
        Dim ruta As String
        ' Inner tab 2 presets six file boxes. Each name gets today's date as eight digits in
        ' yyyyMMdd form before .txt, except the mapping file, whose name carries no date.
        If TabControl15.SelectedIndex = 2 Then
            ruta = TextBox13.Text
            ' Appends a trailing backslash so the file names below join onto the folder; with no
            ' folder they stay bare names.
            If ruta <> "" AndAlso Not ruta.Substring(ruta.Length - 1, 1) = "\" Then
                ruta = ruta & "\"
            End If

            ' Writing these boxes also saves each path through the TextChanged handlers above, so
            ' simply opening this tab replaces the stored paths with today's names.
            TextBox_ficheroKit.Text = ruta & "GM_ES_C_KitComponent" & DateTime.Now.ToString("yyyyMMdd") & ".txt"
            TextBox_MinQty.Text = ruta & "GM_ES_C_MinQty" & DateTime.Now.ToString("yyyyMMdd") & ".txt"
            TextBox_Product.Text = ruta & "GM_ES_C_Product" & DateTime.Now.ToString("yyyyMMdd") & ".txt"
            TextBox_PricesQb.Text = ruta & "GM_ES_C_prices_QB" & DateTime.Now.ToString("yyyyMMdd") & ".txt"
            TextBox_Prices.Text = ruta & "GM_ES_C_Prices" & DateTime.Now.ToString("yyyyMMdd") & ".txt"
            TextBox_Mapping.Text = ruta & "TD_ES_mapping.txt"

            ' Every file is set to the PuntoComa separator except the mapping file, which uses
            ' Tab.
            ComboBox_ficherokit.Text = "PuntoComa"
            ComboBox_minQty.Text = "PuntoComa"
            ComboBox_PricesQB.Text = "PuntoComa"
            ComboBox_Product.Text = "PuntoComa"
            ComboBox_Prices.Text = "PuntoComa"
            ComboBox_Mapping.Text = "Tab"
        End If


        ' Inner tab 0 rebuilds the warehouse list from myERP.getERP_almacenes. Each row is added
        ' ticked, showing the sync source's selected text, its codigo and "SI"; a reader of
        ' Nothing leaves the list empty.
        If TabControl15.SelectedIndex = 0 Then 'techdata
            CheckedListBox1.Items.Clear()
            Dim reader As SqlClient.SqlDataReader = myERP.getERP_almacenes

            If Not IsNothing(reader) Then
                ' A read error ends the listing with the rows added so far, and the reader is
                ' still closed after the Try.
                Try
                    While reader.Read
                        CheckedListBox1.Items.Add(Form_inicio2.SyncFrom.SelectedText & "  " & reader("codigo") & "- SI", True)
                    End While

                Catch ex As Exception

                End Try
                reader.Close()
            End If

        End If

        If TabControl15.SelectedIndex = 4 Then 'obnovo
        End If
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Button10.Enabled = False
        PujaFitxerCapAmazon("")
        Button10.Enabled = True
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Button14.Enabled = False
        ' The upload file is written with a tab separator (vbTab).
        EscriuFitxerPujadaAmazon("", vbTab)
        Button14.Enabled = True

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Button9.Enabled = False
        CarregarDadesdelFitxerInfortisa()
        Button9.Enabled = True
    End Sub

    Private Sub Button_preparaTablaProductos_Click(sender As Object, e As EventArgs) Handles Button_preparaTablaProductos.Click
        Button_preparaTablaProductos.Enabled = False
        PreparaTauladelsProductes()

        Button_preparaTablaProductos.Enabled = True
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' The source list is rebuilt from scratch each time. A source shows SI only when its
        ' setting is exactly "Activo", so any other text, including empty, shows NO.
        If TabControl1.SelectedIndex = 1 Then 'import sources

            ListBox2.Items.Clear()

            If My.Settings.Amazon_Activo_ERP = "Activo" Then
                ListBox2.Items.Add(Form_inicio2.SyncFrom.Text & " - SI")
            Else
                ListBox2.Items.Add(Form_inicio2.SyncFrom.Text & " - NO")
            End If

            If My.Settings.Amazon_Activo_Infortisa = "Activo" Then
                ListBox2.Items.Add("Infortisa - SI")
            Else
                ListBox2.Items.Add("Infortisa - NO")
            End If

            If My.Settings.Amazon_Activo_TechData = "Activo" Then
                ListBox2.Items.Add("Techdata - SI")
            Else
                ListBox2.Items.Add("Techdata - NO")
            End If

            If My.Settings.Amazon_Activo_Ingram = "Activo" Then
                ListBox2.Items.Add("Ingram Micro - SI")
            Else
                ListBox2.Items.Add("Ingram Micro - NO")
            End If

        End If


        ' Reruns the TabControl15 handler, so whichever inner tab is selected refreshes; if it is
        ' inner tab 2, this also resets the file paths and separators.
        If TabControl1.SelectedIndex = 3 Then ' fitxers properts
            TabControl15_SelectedIndexChanged(sender, e)
        End If
    End Sub

    Private Sub DataGridView_Filtros_Validated(sender As Object, e As EventArgs) Handles DataGridView_Filtros.Validated
        ' The filters edited in the grid are written to EU_AmazonFiltros when the grid loses focus.
        ErpToAmazon.guardaAmazonFiltros()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        ' The feed id is the item text up to its first space, so an item "A B C" gives "A". A
        ' cleared selection converts to "", which is still passed on.
        getFeedXML(Convert.ToString(ListBox1.SelectedItem).Split(" ")(0), False)

    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        reloadgrid()
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the shared BindingSource and table rather than refilling them, so a RowFilter set
    ''' on the old table's view no longer applies, while the filter lists keep showing their old
    ''' choice.
    ''' </summary>
    Private Sub reloadgrid()
        Try 'grid de productos de amazon

            ErpToAmazon.bindingSource_products = New BindingSource()
            ErpToAmazon.table_products = New DataTable()

            ErpToAmazon.getAmazonProductData().Fill(ErpToAmazon.table_products)

            ErpToAmazon.bindingSource_products.DataSource = ErpToAmazon.table_products

            DataGridView_products.AutoGenerateColumns = True
            DataGridView_products.DataSource = ErpToAmazon.bindingSource_products

        Catch ex As Exception
            myLog("Error en reloadgrid " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Button15.Enabled = False
        Dim t1 As DateTime = Now
        Dim tasaSKUseguretMinut As Double = 0
        ' Index 1 is the first data column after the tick-box column at 0; its value is taken as
        ' the SKU.
        Dim index As Integer = 1
        Dim timeLeft As Double = 10
        Try

            ' Only selected rows are scanned, not ticked ones.
            If DataGridView_products.SelectedRows.Count = 0 Then
                myLog_msgBox("No se han selecionado lineas para recuperar info de RainForest")
                Button15.Enabled = True
                Exit Sub
            End If
            If modoConsola = False Then
                ' Maximum is one above the row count, which leaves room for i, running from 1 to
                ' the count.
                ToolStripProgressBar2.Maximum = DataGridView_products.SelectedRows.Count + 1
            End If


            If modoConsola = False Then ToolStripStatusLabel2.Text = "cargando datos"

            Dim jsonData As String = ""
            Dim formatrealtime As String = "min"
            Dim skuName As String = ""
            Dim i As Integer = 1
            Dim totalSKUs = DataGridView_products.SelectedRows.Count
            Dim l As DataGridViewRow
            For Each l In DataGridView_products.SelectedRows

                If modoConsola = False Then ToolStripProgressBar2.Value = i
                ' The rate is SKUs reached per minute boundary counted by DateDiff since t1. At i
                ' = 31 after 3 minutes it is about 10.33, and with 100 selected the remaining (1 +
                ' 100 - 31) / 10.33 comes to about 6.77 min. Above 120 minutes the figure is shown
                ' in hours instead.
                tasaSKUseguretMinut = i / DateDiff(DateInterval.Minute, t1, Now)

                timeLeft = (1 + totalSKUs - i) / tasaSKUseguretMinut
                If timeLeft > 120 Then
                    timeLeft = timeLeft / 60
                    formatrealtime = "hores"
                Else
                    formatrealtime = "min"
                End If
                skuName = l.Cells(index).Value

                ' Blank SKUs are skipped but still counted in i, so the progress bar and the rate
                ' cover every selected row.
                If skuName <> "" Then
                    If modoConsola = False Then
                        ToolStripStatusLabel2.Text = String.Format("{0} Escaneando datos de Amazon  [{1}/{2}]  a {3} sku/min. Queden {4} {5} ", skuName, i, totalSKUs, tasaSKUseguretMinut.ToString("F2"), timeLeft.ToString("F2"), formatrealtime)
                    End If
                    ' DoEvents lets the status label repaint and the window respond around the
                    ' lookup; it also lets other handlers run in the middle of the loop.
                    Application.DoEvents()
                    jsonData = getRainforestData(skuName)
                    Application.DoEvents()
                    If modoConsola = False Then ToolStripStatusLabel2.Text = String.Format("{0} Parse datos.", skuName)

                    parseRainforestData(skuName, jsonData)
                End If

                i = i + 1
            Next

        Catch ex As Exception
            myLog("Error en Button15_Click " & ex.ToString, True, True)
        End Try

        ' reloadgrid runs even after an error, so the grid shows whatever rows were parsed before
        ' the error.
        reloadgrid()

        If modoConsola = False Then ToolStripProgressBar2.Value = 0
        If modoConsola = False Then ToolStripStatusLabel2.Text = ""

        Button15.Enabled = True

    End Sub

    Private Sub Button_export_Click(sender As Object, e As EventArgs) Handles Button_export.Click

        Button_export.Enabled = False
        Dim file As String = "c:\obnovo\productsexport.xlsx"

        Try
            ExportToExcel(DataGridView_products, file)
            ' Process.Start on the .xlsx path opens it with whatever program Windows associates
            ' with that extension.
            Process.Start(file)
        Catch ex As Exception
            myLog("Error Button_export_Click " & ex.ToString, True, True)
        End Try


        Button_export.Enabled = True
    End Sub


    Private Sub DataGridView_products_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_products.CellClick
        ' Clicks on the header row (row -1) are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Try
            Dim productid As Object = DataGridView_products.Item(1, e.RowIndex).Value

            ' When column 1 is blank, the lookup and the image are skipped, but the click still
            ' reaches the toggle below.
            If Strings.Trim(productid) <> "" Then
                Dim myObject As Newtonsoft.Json.Linq.JToken
                Dim json As String
                ' Single quotes in the id are doubled so it stays inside the SQL literal. The
                ' stored rainforestData JSON is read as text from the database named by Comunes.
                Dim sql As String = getEWSQL_Value(String.Format("select rainforestData from [{0}].[dbo].[EU_rainforestData] WHERE [productid] = '{1}' ", Comunes, CStr(productid).Replace("'", "''")))
                myObject = json_decode(sql).SelectToken("product")
                json = Newtonsoft.Json.JsonConvert.SerializeObject(myObject, Newtonsoft.Json.Formatting.Indented)
                RichTextBox1.Text = json

                Dim wc As New System.Net.WebClient

                ' The first entry of the product's images array is downloaded into memory and
                ' decoded. A product with no images throws, which the Catch logs, and the JSON
                ' already shown stays in place.
                Dim bmp As Bitmap = Image.FromStream(New System.IO.MemoryStream(wc.DownloadData(myObject.SelectToken("images")(0).Item("link").ToString())))

                selectedProductImg.Image = bmp

            End If

        Catch ex As Exception
            myLog("Error en DataGridView_products_CellClick " & ex.ToString, True, True)
        End Try

        ' The toggle sits outside the Try, so a failed lookup still flips the tick. An unset cell
        ' (Nothing) reads as False and becomes True.
        If e.ColumnIndex = 0 Then
            If DataGridView_products.Item(0, e.RowIndex).Value Then
                DataGridView_products.Item(0, e.RowIndex).Value = False
            Else
                DataGridView_products.Item(0, e.RowIndex).Value = True
            End If
        End If
    End Sub


    Private Sub DataGridView_products_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_products.CellDoubleClick
        Try
            ' Only column 12 responds to a double click. Its text must parse as an absolute http
            ' or https URI; anything else is ignored silently.
            If Not e.ColumnIndex = 12 Then


            Else
                Dim link As String = Convert.ToString(DataGridView_products.Item(e.ColumnIndex, e.RowIndex).Value)
                Dim linkUri As Uri = Nothing
                If Uri.TryCreate(Strings.Trim(link), UriKind.Absolute, linkUri) AndAlso (linkUri.Scheme = Uri.UriSchemeHttp OrElse linkUri.Scheme = Uri.UriSchemeHttps) Then
                    ' AbsoluteUri is the parsed, normalised form of the link, opened with the
                    ' system's default handler.
                    Diagnostics.Process.Start(linkUri.AbsoluteUri)
                End If
            End If
        Catch

        End Try
    End Sub

    Private Sub PropertyGrid2_Click(sender As Object, e As EventArgs)
        Dim o As Integer = 0
    End Sub

    Private Sub txtGridSearch_TextChanged(sender As Object, e As EventArgs) Handles txtGridSearch.TextChanged
        Dim searchText As New System.Text.StringBuilder
        For Each ch As Char In txtGridSearch.Text
            ' The characters [ ] * and % are wrapped in brackets so LIKE treats them as literals,
            ' and ' is doubled to stay inside the quoted pattern; typing 50% becomes 50[%].
            If ch = "["c OrElse ch = "]"c OrElse ch = "*"c OrElse ch = "%"c Then
                searchText.Append("[").Append(ch).Append("]")
            ElseIf ch = "'"c Then
                searchText.Append("''")
            Else
                searchText.Append(ch)
            End If
        Next
        ' Matches the text anywhere in product-id, sku or product-name, and replaces any category
        ' or quick filter the view had before. The statistics labels are not recomputed here.
        table_products.DefaultView.RowFilter = "[product-id] Like '%" & searchText.ToString & "%' or [sku] Like '%" & searchText.ToString & "%' or [product-name] Like '%" & searchText.ToString & "%'"
    End Sub

    Private Sub btnSelectAllRows_Click(sender As Object, e As EventArgs) Handles btnSelectAllRows.Click
        ' Ticks and selects every row; when every row is already ticked, a click clears them.
        Dim totesMarcades As Boolean = DataGridView_products.Rows.Count > 0
        For Each fila As DataGridViewRow In DataGridView_products.Rows
            ' If(..., False) reads an unset cell as unticked. The new-row placeholder is left out
            ' of both passes, and an empty grid starts as not all ticked, so the click selects
            ' all.
            If Not fila.IsNewRow AndAlso Not CBool(If(fila.Cells("checkBoxColumn").Value, False)) Then totesMarcades = False
        Next
        For Each fila As DataGridViewRow In DataGridView_products.Rows
            If Not fila.IsNewRow Then fila.Cells("checkBoxColumn").Value = Not totesMarcades
        Next
        If totesMarcades Then
            DataGridView_products.ClearSelection()
        Else
            DataGridView_products.SelectAll()
        End If
    End Sub

    Private Sub btnZoomGrid_Click(sender As Object, e As EventArgs) Handles btnZoomGrid.Click
        Form_BiggerGrid_Products.Show()
    End Sub

    Private Sub categoryFIlter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles categoryFIlter.SelectedIndexChanged
        ' Item 0 is the "--Filtrar por categoria--" placeholder that Load puts first: it clears the
        ' filter. The quote is doubled to stay inside the literal, as in txtGridSearch_TextChanged.
        If IsNothing(table_products) Then Exit Sub
        Try
            ' SelectedIndex -1, meaning nothing is chosen, also clears the filter. Either way, the
            ' new filter replaces any search or quick filter.
            If categoryFIlter.SelectedIndex <= 0 Then
                table_products.DefaultView.RowFilter = ""
            Else
                table_products.DefaultView.RowFilter = "[Category] = '" & Convert.ToString(categoryFIlter.SelectedValue).Replace("'", "''") & "'"
            End If
            estadistiques()
        Catch ex As Exception
            myLog("Error en categoryFIlter " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub selectedFilterBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles selectedFilterBox.SelectedIndexChanged
        ' One filter per item, on the columns of ErpToAmazon.getAmazonProductData: profit over cost
        ' (guany_pct), stock (quantity), cost and the competitor's buy box price (preu_competidor).
        If IsNothing(table_products) Then Exit Sub
        Try
            ' Each choice replaces the whole RowFilter, so it does not stack with the search text
            ' or the category. Index -1 or any index above 6 clears the filter. For example, a row
            ' with guany_pct 20 shows for items 1 to 3 but not for item 0.
            Select Case selectedFilterBox.SelectedIndex
                Case 0 : table_products.DefaultView.RowFilter = "[guany_pct] < 15"
                Case 1 : table_products.DefaultView.RowFilter = "[guany_pct] < 35"
                Case 2 : table_products.DefaultView.RowFilter = "[guany_pct] < 50"
                Case 3 : table_products.DefaultView.RowFilter = "[guany_pct] < 100"
                Case 4 : table_products.DefaultView.RowFilter = "[quantity] > 6"
                Case 5 : table_products.DefaultView.RowFilter = "[cost] > 5"
                Case 6 : table_products.DefaultView.RowFilter = "[preu_competidor] > 0"
                Case Else : table_products.DefaultView.RowFilter = ""
            End Select
            estadistiques()
        Catch ex As Exception
            myLog("Error en selectedFilterBox " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub estadistiques()
        ' The statistics labels count the rows the grid shows.
        Dim vista As DataView = table_products.DefaultView
        ' Rows with a null guany add nothing to the sum but still count in vista.Count, which
        ' lowers the average: guany values of 10, -4 and null give a total of 6, one positive row
        ' and an average of 2.00.
        Dim positius As Integer = 0
        Dim total As Decimal = 0
        For Each fila As DataRowView In vista
            If Not IsDBNull(fila("guany")) Then
                total += fila("guany")
                If fila("guany") > 0 Then positius += 1
            End If
        Next
        totalProductes.Text = vista.Count
        ' An empty view shows "0" instead of dividing by zero; otherwise the average is shown to
        ' two decimals.
        preuPromigLabel.Text = If(vista.Count = 0, "0", (total / vista.Count).ToString("F2"))
        productesGuanyPositiuLabel.Text = "Nº de productes amb guany positiu: " & positius
    End Sub


End Class
