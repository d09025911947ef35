' Wires the form's buttons, check boxes, menus and timer to the ERP (myERP), shop (myEU, myeShop)
' and FTP/SFTP helpers, and to the stored configuration values. Some handlers search the product
' category tree and file a product under a category, load and save extra product fields in a grid,
' and export checked list rows to CSV. Others upload helper PHP pages to the web server and open
' them, and run scheduled synchronisations from a timer. The "SFTP" configuration string,
' Tienda_activa and the Running/LastRun fields are shared between handlers, so the order in which
' they are set matters.
Imports System.IO
Imports System.Text
Imports MetroFramework
Imports MetroFramework.Components
Imports MetroFramework.Forms
Imports System.ServiceProcess
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls Button56_Click first, then walks the category tree depth-first, node before children,
    ''' at most five levels deep. It stops at the first node for which EncontrarCategoriaProducto
    ''' returns True. The form is disabled behind Form_espere for the whole search, so every exit
    ''' path has to re-enable it and hide the wait form. Nodes deeper than the fifth level are never
    ''' tested.
    ''' </summary>
    Private Sub Button67_Click(sender As Object, e As EventArgs) Handles Button67.Click
        Me.Enabled = False
        Form_espere.Visible = True
        Call Button56_Click(sender, e)
        Application.DoEvents()

        For i As Integer = 0 To TreeView_CategoriasArticulos.Nodes.Count - 1
            If (EncontrarCategoriaProducto(TreeView_CategoriasArticulos.Nodes(i))) Then
                Form_espere.Visible = False
                Me.Enabled = True
                Me.BringToFront()
                Exit Sub
            End If

            For j As Integer = 0 To TreeView_CategoriasArticulos.Nodes(i).Nodes.Count - 1
                If (EncontrarCategoriaProducto(TreeView_CategoriasArticulos.Nodes(i).Nodes(j))) Then
                    Form_espere.Visible = False
                    Me.Enabled = True
                    Me.BringToFront()
                    Exit Sub
                End If

                For k As Integer = 0 To TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes.Count - 1
                    If (EncontrarCategoriaProducto(TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes(k))) Then
                        Form_espere.Visible = False
                        Me.Enabled = True
                        Me.BringToFront()
                        Exit Sub
                    End If

                    For l As Integer = 0 To TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                        If (EncontrarCategoriaProducto(TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes(k).Nodes(l))) Then
                            Form_espere.Visible = False
                            Me.Enabled = True
                            Me.BringToFront()
                            Exit Sub
                        End If

                        For m As Integer = 0 To TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes(k).Nodes(l).Nodes.Count - 1
                            If (EncontrarCategoriaProducto(TreeView_CategoriasArticulos.Nodes(i).Nodes(j).Nodes(k).Nodes(l).Nodes(m))) Then
                                Form_espere.Visible = False
                                Me.Enabled = True
                                Me.BringToFront()
                                Exit Sub
                            End If
                            ' DoEvents after each node keeps the disabled form and the wait window
                            ' repainting during a long search.
                            Application.DoEvents()
                        Next
                        Application.DoEvents()
                    Next
                    Application.DoEvents()
                Next
                Application.DoEvents()
            Next
            Application.DoEvents()
        Next

        ' Reached only when no node matched, so the wait form is hidden before the prompt.
        Form_espere.Visible = False
        Me.Enabled = True
        Application.DoEvents()

        ' This is reached only when no level matched. It offers to place the product in the node
        ' that is currently selected; with none selected it only says so.
        If TreeView_CategoriasArticulos.SelectedNode Is Nothing Then
            myLog_msgBox("No se ha encontrado ninguna categoría donde ubicar el artículo '" & Trim(ArticuloLocalizar) & "'.")
            Exit Sub
        End If
        If (myLog_msgBox("No se ha encontrado ninguna categoría donde ubicar el artículo '" & Trim(ArticuloLocalizar) & "'." & vbCrLf & "Deseas añadirlo a la categoría '" & TreeView_CategoriasArticulos.SelectedNode.Text.Trim() & "' seleccionada actualmente.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            ' The row goes into the in-memory DtCategoriasArticulos table with flag 1, and the
            ' next call records the same placement through myEU. Both must run for the view and
            ' the shop to agree.
            DtCategoriasArticulos.Rows.Add(TreeView_CategoriasArticulos.SelectedNode.Name, Trim(ArticuloLocalizar), 1)
            myEU.ubicarCategoriaArticulo(TreeView_CategoriasArticulos.SelectedNode.Name, ArticuloLocalizar)
            Application.DoEvents()
            ' Re-running the AfterSelect handler with Nothing redraws the selected category so the
            ' newly placed product appears.
            TreeView_CategoriasArticulos_AfterSelect(TreeView_CategoriasArticulos, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Returns the argument converted to String and does not change its case. Texto is untyped, so
    ''' any object is converted implicitly, and Nothing comes back as Nothing.
    ''' </summary>
    Public Function PasarMinuscula(ByVal Texto) As String
        Dim Cadena As String = Texto
        Return Cadena
    End Function

    Private Sub CheckBox78_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox78.CheckedChanged
        ' CheckBox67 mirrors CheckBox78 one way only; changing CheckBox67 directly does not update
        ' CheckBox78.
        CheckBox67.Checked = CheckBox78.Checked
    End Sub

    ''' <summary>
    ''' Also runs for TextBox13, but only TextBox100 is read. An empty box resets the label and
    ''' re-enables the three check boxes. Any text disables and unchecks them. The customer lookup
    ''' waits until at least eight non-blank characters are present: "1234567" leaves the label
    ''' unchanged, while "12345678" triggers myERP.encontrarCliente with the untrimmed text.
    ''' </summary>
    Private Sub TextBox100_TextChanged(sender As Object, e As EventArgs) Handles TextBox100.TextChanged, TextBox13.TextChanged
        If (TextBox100.Text.Trim() = "") Then
            Label193.Text = "..."
            CheckBox53.Enabled = True
            CheckBox54.Enabled = True
            CheckBox56.Enabled = True
        Else
            CheckBox53.Enabled = False
            CheckBox54.Enabled = False
            CheckBox56.Enabled = False
            CheckBox53.Checked = False
            CheckBox54.Checked = False
            CheckBox56.Checked = False

            If (TextBox100.Text.Trim.Length < 8) Then
                Exit Sub
            End If

            Label193.Text = myERP.encontrarCliente(TextBox100.Text)
        End If
    End Sub

    Private Sub Button_acceso_Remoto_mysql_Click(sender As Object, e As EventArgs) Handles Button_acceso_Remoto_mysql.Click
        Try
            ' Called before the template is read, because the substitution below uses
            ' ServidorBBDD, UsuarioBBDD, ContrasenaBBDD and BBDD.
            recuperarBBDDMysqlPrestashop(False)
            Dim sr As StreamReader = New StreamReader(Application.StartupPath & "\conexionremotamysql.txt")
            Dim lines As String = sr.ReadToEnd()
            sr.Close()
            ' The template's placeholder words are replaced literally, so every occurrence of each
            ' word in the text is replaced.
            lines = lines.Replace("mysql_host", ServidorBBDD)
            lines = lines.Replace("mysql_user", UsuarioBBDD)
            lines = lines.Replace("mysql_password", ContrasenaBBDD)
            lines = lines.Replace("my_database", BBDD)

            ' The filled copy goes to a separate temp file so the template keeps its placeholders
            ' for the next run.
            Dim sw As StreamWriter = New StreamWriter(Application.StartupPath & "\conexionremotamysqltemp.txt")
            sw.Write(lines)
            sw.Close()
            ' The stored setting is the string "True" or "False" written by
            ' ck_sftp_CheckedChanged, so it is compared as text.
            If (RecuperarValoresConfiguracion("SFTP", False).ToString() = "True") Then
                mySFtp.uploadFiles("/conexionremotamysql.php", Application.StartupPath & "\conexionremotamysqltemp.txt")
            Else
                myFtp.UploadFile("/conexionremotamysql.php", Application.StartupPath & "\conexionremotamysqltemp.txt", True)
            End If
            ' Requesting the uploaded page runs it on the server. "Terminado" is shown only if
            ' every step above succeeded; any exception is logged instead.
            Call getWeb(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString().Trim() & "/conexionremotamysql.php", "", "")
            Label199.Text = "Terminado"
        Catch ex As Exception
            myLog("ERROR Button_acceso_Remoto_mysql " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub Button145_Click(sender As Object, e As EventArgs) Handles Button145.Click
        Try
            Process.Start("http://www.manual-vendor.example/Manual.pdf")
        Catch ex As Exception
            myLog(ex.ToString(), True, True)
        End Try
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        ' The selected index becomes the shop number that is appended to per-shop configuration
        ' keys such as "SSL" & Tienda_activa. With no selection it is -1.
        Tienda_activa = ComboBox10.SelectedIndex
    End Sub


    ''' <summary>
    ''' Turns on the SFTP-only inputs and the key-file button when checked, and stores "True" or
    ''' "False" under "SFTP". The upload handlers compare against that string.
    ''' </summary>
    Private Sub ck_sftp_CheckedChanged(sender As Object, e As EventArgs) Handles ck_sftp.CheckedChanged
        If (ck_sftp.Checked) Then
            TextBox15.Enabled = True
            TextBox103.Enabled = True
            TextBox104.Enabled = True
            Button11.Enabled = True
            updateValorConfiguracion("SFTP", "True")
        Else
            TextBox15.Enabled = False
            TextBox103.Enabled = False
            TextBox104.Enabled = False
            Button11.Enabled = False
            updateValorConfiguracion("SFTP", "False")
        End If
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            OpenFileDialog1.SupportMultiDottedExtensions = False
            OpenFileDialog1.Title = "Escojer un fichero de clave privada ssh"
            OpenFileDialog1.Filter = "Putty private key files (*.ppk)|*.ppk"
            OpenFileDialog1.Multiselect = False

            ' The dialog's result is not checked; FileName is copied into TextBox103 whatever the
            ' user chose.
            OpenFileDialog1.ShowDialog()

            TextBox103.Text = OpenFileDialog1.FileName
        Catch ex As Exception
            myLog("Error en Button11_Click. " & ex.ToString(), True, True)
        End Try

    End Sub

    Private Sub CheckBox_SSL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_SSL.CheckedChanged
        ' Writes to the key for the current Tienda_activa, so changing ComboBox10 first changes
        ' which shop's SSL flag this box sets.
        ValoresConfiguracion("SSL" & Tienda_activa) = CheckBox_SSL.Checked
    End Sub

    Private Sub Button_euadminer_click(sender As Object, e As EventArgs) Handles Button_euadminer.Click
        Dim pathAdminer = Application.StartupPath & "\eu_adminer.php"

        ' Nothing happens, not even a message, when eu_adminer.php is missing beside the
        ' executable.
        If (Not File.Exists(pathAdminer)) Then
            Exit Sub
        End If
        Try
            If (RecuperarValoresConfiguracion("SFTP", False).ToString() = "True") Then
                mySFtp.uploadFiles("/eu_adminer.php", pathAdminer)
            Else
                myFtp.UploadFile("/eu_adminer.php", pathAdminer, True)
            End If

        Catch ex As Exception
            myLog("Button_euadminer: error subiendo adminer " & ex.ToString(), True, True)
        End Try

        ' Runs even after an upload error, which has already been logged. Each text box value is
        ' escaped with EscapeDataString so characters such as & or = cannot split the query
        ' string.
        Process.Start(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString() & "/eu_adminer.php?server=" & Uri.EscapeDataString(TextBox10.Text) & "&password=" & Uri.EscapeDataString(TextBox12.Text) & "&username=" & Uri.EscapeDataString(TextBox11.Text) & "&db=" & Uri.EscapeDataString(TextBox16.Text) & " ")
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            Try
                ' The first selected item's text is the article code. DoEvents lets TextBox36
                ' repaint before the slower MostrarProducto call.
                Dim codigoArticulo As String = ListView1.SelectedItems(0).Text
                TextBox36.Text = codigoArticulo

                Application.DoEvents()
                MostrarProducto(codigoArticulo)
            Catch ex As Exception
                myLog("ListView1_SelectedIndexChanged: " & ex.ToString(), True, True)
            End Try
        End If
    End Sub


    Private Sub TabControl7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl7.SelectedIndexChanged
        Try
            ' Extra fields load only when tab index 2 is opened, not when a product is selected.
            Select Case TabControl7.SelectedIndex
            Case 2 'campos adicionales
                Call MostrarProductoCamposAdicionales()
            End Select
        Catch ex As Exception
            myLog("TabControl7_SelectedIndexChanged" & ex.ToString(), True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the given code, or TextBox39 when it is empty. With no code at all the grid is emptied.
    ''' When the reader has rows, the grid's six columns are rebuilt and then filled in the same
    ''' order as the AddRange call. When the reader has no rows, the grid keeps its previous
    ''' contents. Each step is in its own Try so that a failure in building the columns or reading
    ''' still lets the reader be closed.
    ''' </summary>
    Private Sub MostrarProductoCamposAdicionales(Optional codigo As String = "")
        If (codigo = "") Then codigo = TextBox39.Text
        If (codigo = "") Then
            DataGridView_multicam.Columns.Clear()
            DataGridView_multicam.Rows.Clear()
            Exit Sub
        End If

        Dim reader As SqlClient.SqlDataReader = myERP.getERP_multicam(codigo)

        Try
            If (reader.HasRows()) Then
                DataGridView_multicam.Rows.Clear()
                DataGridView_multicam.Columns.Clear()

                Dim nombre As New DataGridViewTextBoxColumn
                nombre.HeaderText = "Nombre"
                nombre.ReadOnly = True
                nombre.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader

                Dim valor As New DataGridViewTextBoxColumn
                ' Only valor, campo and tipo get a Name, because
                ' DataGridView_multicam_CellValueChanged looks cells up by those names. Only valor
                ' and tipo are editable.
                valor.Name = "valor"
                valor.HeaderText = "Valor"
                valor.ReadOnly = False
                valor.DefaultCellStyle.BackColor = Color.LightYellow
                valor.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                Dim campo As New DataGridViewTextBoxColumn
                campo.Name = "campo"
                campo.HeaderText = "campo"
                campo.ReadOnly = True
                campo.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


                Dim tipo As New DataGridViewTextBoxColumn
                tipo.Name = "tipo"
                tipo.HeaderText = "tipo"
                tipo.ReadOnly = False
                tipo.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                Dim Longitud As New DataGridViewTextBoxColumn
                Longitud.HeaderText = "Longitud"
                Longitud.ReadOnly = True
                Longitud.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


                Dim Familia As New DataGridViewTextBoxColumn
                Familia.HeaderText = "Familia"
                Familia.ReadOnly = True
                Familia.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


                DataGridView_multicam.Columns.AddRange(nombre, valor, campo, tipo, Longitud, Familia)
            End If

        Catch ex As Exception
            myLog("1:MostrarProductoCamposAdicionales: " & ex.ToString(), True, True)
        End Try


        Try
            Do While reader.Read()
                ' Every field is trimmed. The Rows.Add argument order must match the column order
                ' given to AddRange.
                DataGridView_multicam.Rows.Add(Trim(reader("nombre").ToString), Trim(reader("valor").ToString), Trim(reader("campo").ToString), Trim(reader("tipo").ToString), Trim(reader("longitud").ToString), Trim(reader("familia").ToString))
            Loop
        Catch ex As Exception
            myLog("2:MostrarProductoCamposAdicionales: " & ex.ToString(), True, True)
        End Try


        Try
            ' Closed here because the reader comes from myERP and is not otherwise disposed in
            ' this method.
            If (Not reader.IsClosed()) Then reader.Close()
        Catch ex As Exception
            myLog("3:MostrarProductoCamposAdicionales: " & ex.ToString(), True, True)
        End Try

        DataGridView_multicam.Refresh()
    End Sub

    Private Sub DataGridView_multicam_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_multicam.CellValueChanged
        ' Saves the edited row's valor back through myERP for the product code in TextBox39 and
        ' the row's campo.
        Dim codigo As String = TextBox39.Text
        Dim campo As String = DataGridView_multicam.Rows(e.RowIndex).Cells("campo").Value
        Dim tipo As String = DataGridView_multicam.Rows(e.RowIndex).Cells("tipo").Value
        Dim valor As String = DataGridView_multicam.Rows(e.RowIndex).Cells("valor").Value

        myERP.updateERP_multicam(valor, codigo, campo)
    End Sub

    Private Sub Button143_Click(sender As Object, e As EventArgs) Handles Button143.Click
        Try
            ' If the list is empty, Items(0) throws. The catch logs the error, and the second
            ' block still tries to open whatever CSV file already exists.
            If (IsNothing(ListView1.Items)) Then Exit Sub
            If (IsNothing(ListView1.Items(0).SubItems())) Then Exit Sub

            Dim cursor As String = ""
            ' The separator comes from the current culture (for example ";" in many European
            ' locales), so the file opens split into columns in the local spreadsheet program.
            Dim sep As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
            For Each item As ListViewItem In ListView1.CheckedItems()
                For Each subitem In item.SubItems()
                    ' Each subitem is quoted after its own double quotes are removed. For example,
                    ' subitems A and b"c with ";" become "A";"bc";.
                    cursor = cursor & Chr(34) + subitem.text.replace(Chr(34), "") + Chr(34) + sep
                Next
                ' Drops the final character, which is the separator added after the last field,
                ' and ends the line.
                cursor = cursor.Substring(0, cursor.Length - 1) & vbCrLf

            Next

            ' The relative path writes to the current working directory in UTF-16. Only checked
            ' items are exported.
            IO.File.WriteAllText("listview_articles.csv", cursor, System.Text.Encoding.Unicode)
        Catch ex As Exception
            myLog("Button143_Click: " & ex.ToString(), True, True)
        End Try

        Try
            ' Opens the file with whatever program is associated with .csv.
            Process.Start("listview_articles.csv")
        Catch ex As Exception
            myLog("Button143_Click: " & ex.ToString(), True, True)
        End Try

    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles BackupERPToolStripMenuItem.Click
        ' The backup is made before it is copied to the cloud.
        myERP.BackupERP()
        CopiaBackupAlCloud()
    End Sub

    Private Sub ActivarToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles ActivarToolStripMenuItem.Click
        ' Does nothing while the categories menu is hidden, Button105 is disabled or no node is
        ' selected.
        If (Not CategoriasToolStripMenuItem.Visible) Then Exit Sub
        If (Not Button105.Enabled) Then Exit Sub

        Dim estado As Integer = 0
        Dim Nodo As TreeNode = TreeView_Categorias.SelectedNode

        If (Nodo Is Nothing) Then Exit Sub

        Try
            ' Image index 0 becomes 1 (inactive, drawn grey), and any other index becomes 0
            ' (active, black). All three image indexes are set together so the icon does not
            ' change when the node is selected. The new state is then sent to
            ' myEU.setCat_inactiva, with True meaning inactive.
            If (Nodo.ImageIndex = 0) Then
                estado = 1
            Else
                estado = 0
            End If

            Nodo.ImageIndex = estado
            Nodo.SelectedImageIndex = estado
            Nodo.StateImageIndex = estado
            If (estado = 1) Then
                Nodo.ForeColor = Color.LightGray
            Else
                Nodo.ForeColor = Color.Black
            End If
            TreeView_Categorias.Refresh()
            myEU.setCat_inactiva(Nodo.Name, IIf(estado = 1, True, False))
        Catch ex As Exception
            myLog("error CheckBox51_CheckedChanged:" & ex.ToString(), True, True)
        End Try
    End Sub

    Private Sub DataGridView19_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView19.DoubleClick
        ' Double-clicking the grid runs the same category search as Button67.
        Call Button67_Click(sender, e)
    End Sub

    Private Sub Timer_Programacion_Tick(sender As Object, e As EventArgs) Handles Timer_Programacion.Tick
        Try
            ' The called handlers run on the UI thread and may pump messages. These flags stop a
            ' later tick from starting a job while any job is still in progress.
            If (todoRunning Or stockRunning Or pvpRunning Or pedidoRunning Or facturaRunning) Then Exit Sub

            Dim val_TODO_selectedItem As String = ComboBox44.SelectedItem
            Dim val_STOCK_selectedItem As String = ComboBox12.SelectedItem
            Dim val_PVP_selectedItem As String = ComboBox43.SelectedItem
            Dim val_PEDIDOS_selectedItem As String = ComboBox40.SelectedItem
            Dim val_FACTURAS_selectedItem As String = ComboBox66.SelectedItem


            If (Val(val_TODO_selectedItem) > 0 And (Now > DateAdd(DateInterval.Minute, Val(val_TODO_selectedItem), todoLastRun))) Then
                todoRunning = True
                Call Button2_Click(sender, e)
                todoRunning = False
                todoLastRun = Now
            End If

            If (Val(val_STOCK_selectedItem) > 0 And (Now > DateAdd(DateInterval.Minute, Val(val_STOCK_selectedItem), stockLastRun))) Then
                stockRunning = True
                Call Button4_Click(sender, e)
                stockRunning = False
                stockLastRun = Now
            End If

            If (Val(val_PVP_selectedItem) > 0 And (Now > DateAdd(DateInterval.Minute, Val(val_PVP_selectedItem), pvpLastRun))) Then
                pvpRunning = True
                Call Button25_Click(sender, e)
                pvpRunning = False
                pvpLastRun = Now
            End If

            If (Val(val_PEDIDOS_selectedItem) > 0 And (Now > DateAdd(DateInterval.Minute, Val(val_PEDIDOS_selectedItem), pedidoLastRun))) Then
                pedidoRunning = True
                Call DescargaPedidos_Click(sender, e)
                pedidoRunning = False
                pedidoLastRun = Now
            End If

            If (Val(val_FACTURAS_selectedItem) > 0 And (Now > DateAdd(DateInterval.Minute, Val(val_FACTURAS_selectedItem), facturaLastRun))) Then
                facturaRunning = True
                ImportarFacturas()
                facturaRunning = False
                facturaLastRun = Now
            End If
        Catch ex As Exception
            myLog("ERROR in Timer_Programacion_Tick" & ex.ToString(), True, True)
        End Try
    End Sub

    Private Sub ComboBox44_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox44.SelectedIndexChanged,
        ComboBox12.SelectedIndexChanged, ComboBox43.SelectedIndexChanged, ComboBox40.SelectedIndexChanged, ComboBox66.SelectedIndexChanged
        ' The timer runs only while at least one of the five intervals is non-zero. For example,
        ' "0" or empty in every combo sums to 0 and stops it.
        Timer_Programacion.Enabled = True

        If (Val(ComboBox44.SelectedItem) + Val(ComboBox43.SelectedItem) + Val(ComboBox40.SelectedItem) + Val(ComboBox12.SelectedItem) + Val(ComboBox66.SelectedItem) = 0) Then
            Timer_Programacion.Enabled = False
        End If
    End Sub

    Private Sub Button_ImportarDropShip_Click(sender As Object, e As EventArgs) Handles Button_ImportarDropShip.Click
        ' Imports all dropship products, passing an empty string and Nothing as the arguments.
        myeShop.ImportarTodosProductosDropship("", Nothing)
    End Sub

    Private Sub Button_factures_click(sender As Object, e As EventArgs) Handles Button_factures.Click
        ' The button stays disabled during the synchronous import to block repeat clicks.
        ' cleanProgessBar is set at the end so that other code sharing the flag can reset the
        ' progress bar.
        Button_factures.Enabled = False
        SyncActionLabel.Text = "Facturas"
        SyncProgressBar.Maximum = 100
        SyncProgressBar.Value = 1
        ImportarFacturas()

        SyncStatusLabel.Text = "completado"
        Button_factures.Enabled = True

        cleanProgessBar = True
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ' Sets the shared jumpCurrentLoop flag, which a running loop elsewhere reads to skip its
        ' current pass. The button hides itself after one use.
        jumpCurrentLoop = True
        ToolStripSplitButton1.Enabled = False
        ToolStripSplitButton1.Visible = False
    End Sub

    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click
        ' The button is disabled while the ERP structures are being created. The wait form appears
        ' only outside console mode, and any error is shown in a message box before the button is
        ' re-enabled.
        Button10.Enabled = False
        If (Not modoConsola) Then
            Form_espere.Show()
        End If
        Try
            Call myERP.crearEstructuras(True)
        Catch ex As Exception
            myLog_msgBox("Error en llamar al crearEstructuras(true). " & ex.ToString())
        End Try

        If (Not modoConsola) Then
            Form_espere.Hide()
        End If
        Button10.Enabled = True
    End Sub

End Class
