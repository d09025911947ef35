' Form1 code that saves chosen tables to a SQL script and restores them, plus handlers for the
' order grid, a stock CSV export, the category tree search and several control toggles. Backup
' writes one delete line and one insert line per row for each table, leaving the |NumTienda| and
' [|..........|] markers in the script. RecuperaBackup reads the script line by line and fills in
' those markers for the active shop. Because the restore works on single lines, Backup must keep
' every statement on one line. The order handlers share DataGridView25 and its SelPedido,
' numeropedido and FechaSincronizacion columns, filled by Button154.
Imports ObnoVo.Module_CommonFunctions
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports System.Deployment.Application

Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports MetroFramework
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that ComboBox2_SelectedIndexChanged can bind to it with a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each table named by getBackupsListDatatable(ListaTablas) gets a delete line for the shop's
    ''' rows, then one insert line per row from getContenidoTabla, with its columns taken from
    ''' getBackupsCamposListDatatable. The method returns at once when ResultadoComandos is not
    ''' blank.
    ''' </summary>
    Public Sub Backup(ByVal NombreArchivo As String, ByVal ListaTablas As String)
        Dim resultado As Data.SqlClient.SqlDataAdapter
        Dim ds As New DataTable
        Dim i As Integer
        Dim campos As String
        Dim valores As String
        Dim NombreCampo As String
        Dim String_add As String
        Dim Tipodato As String
        Dim Resultado2 As SqlDataAdapter
        Dim columns As DataTable
        Dim j As Integer
        Dim valor As SqlDataReader

        Dim NombreTabla As String
        'Recupero las tablas pasadas
        If Trim(ResultadoComandos) <> "" Then Exit Sub

        resultado = myERP.getBackupsListDatatable(ListaTablas)

        resultado.Fill(ds)
        ' False overwrites any existing file. Code page 1252 matches the reader in RecuperaBackup,
        ' so the two sides agree on non-ASCII characters.
        Dim file As New StreamWriter(NombreArchivo, False, System.Text.Encoding.GetEncoding(1252))
        For i = 0 To ds.Rows.Count - 1
            myLog(Now & " Realizando copia de seguridad de los datos de la tabla: '" & ds.Rows(i).Item("table_name").ToString & "'")
            Application.DoEvents()
            Resultado2 = myERP.getBackupsCamposListDatatable(ds.Rows(i).Item("table_name").ToString)
            columns = New DataTable
            Resultado2.Fill(columns)

            valor = myERP.getContenidoTabla(ds.Rows(i).Item("table_name").ToString)
            ' The placeholder database name is what RecuperaBackup looks for to recognise and
            ' rename a statement, so it must stay exactly as written here.
            NombreTabla = "[|..........|].dbo.[" & Trim(ds.Rows(i).Item("table_name").ToString) & "]"
            ' abs(coalesce(NumTienda, 0)) also matches rows with a negative or null shop number,
            ' so those rows are deleted as well when |NumTienda| becomes 0.
            file.WriteLine("delete from " & NombreTabla & " where abs(coalesce(NumTienda, 0))=|NumTienda| ;")
            Do While valor.Read
                campos = ""
                valores = ""
                For j = 0 To columns.Rows.Count - 1
                    NombreCampo = Trim(columns.Rows(j).Item("column_name").ToString)
                    String_add = ""
                    If campos = "" Then
                        campos = NombreCampo
                    Else
                        campos = campos & "," & NombreCampo
                    End If
                    'Añado el valor del campo.
                    Tipodato = Trim(columns.Rows(j).Item("data_type").ToString)

                    'En caso de que sea la columna "NumTienda" el valor será el posicionamiento de la tienda.
                    If LCase(NombreCampo) = "numtienda" Then
                        ' The shop number is not copied from the data. The marker makes the
                        ' restored rows belong to whichever shop runs the restore.
                        String_add = "|NumTienda|"
                    Else

                        'En función del tipo de dato obtendré un valor com0 o sin comillas.
                        If LCase(Tipodato) = "varchar" Or LCase(Tipodato) = "text" Or LCase(Tipodato) = "longtext" Or LCase(Tipodato) = "float" Or LCase(Tipodato) = "enum" Or LCase(Tipodato) = "char" Then ' varchar
                            ' Text, float, enum and char values are written as quoted literals. A
                            ' database null becomes the bare word null.
                            If IsDBNull(valor(NombreCampo)) Then
                                String_add = "null"
                            Else
                                String_add = valor(NombreCampo).ToString

                                'Controlo caracteres especiales
                                String_add = Replace(String_add, Chr(145), "'")
                                ' Each of these four characters becomes a plain apostrophe, which
                                ' the next step then escapes like any other.
                                String_add = Replace(String_add, Chr(146), "'")
                                String_add = Replace(String_add, Chr(147), "'")
                                String_add = Replace(String_add, Chr(148), "'")

                                'Salto de lineas Insert
                                String_add = Replace(String_add, "'", "'+char(39)+'")
                                ' The apostrophe is replaced first, so the quotes these lines add
                                ' are not escaped again. Line breaks become char() calls because
                                ' RecuperaBackup reads one statement per line. For example, O'Neil
                                ' becomes 'O'+char(39)+'Neil'.
                                String_add = Replace(String_add, vbCr, "'+char(13)+'")
                                String_add = Replace(String_add, vbLf, "'+char(10)+'")

                                ' RTrim drops trailing spaces, such as the padding of char
                                ' columns, before the value is quoted.
                                String_add = "'" & RTrim(String_add) & "'"

                            End If
                        End If

                        ' The type checks are separate If blocks rather than ElseIf. The type
                        ' lists do not overlap, so at most one block sets String_add.
                        If LCase(Tipodato) = "numeric" Or LCase(Tipodato) = "tinyint" Or LCase(Tipodato) = "smallint" Or LCase(Tipodato) = "mediumint" Or LCase(Tipodato) = "int" Or LCase(Tipodato) = "decimal" Or LCase(Tipodato) = "bigint" Then
                            If IsDBNull(valor(NombreCampo)) Then
                                String_add = "null"
                            Else
                                String_add = Str(valor(NombreCampo).ToString)
                            End If
                        End If
                        If LCase(Tipodato) = "timestamp" Or LCase(Tipodato) = "datetime" Or LCase(Tipodato) = "date" Then
                            Try
                                ' The date is written with the value's default ToString, so its
                                ' format follows the current culture. GetString is the fallback
                                ' when that concatenation throws. A null date is written as null.
                                String_add = "'" & valor.GetValue(valor.GetOrdinal(NombreCampo)) & "'"
                            Catch ex As Exception
                                String_add = "'" & valor.GetString(valor.GetOrdinal(NombreCampo)) & "'"
                            End Try
                            If IsDBNull(valor(NombreCampo)) Then String_add = "null"

                        End If
                        ' CBool reads the "True" or "False" text of the value, which is written as
                        ' 1 or 0.
                        If LCase(Tipodato) = "bit" Then
                            If IsDBNull(valor(NombreCampo)) Then
                                String_add = "null"
                            Else
                                If CBool(valor(NombreCampo).ToString) Then
                                    String_add = 1
                                Else
                                    String_add = 0
                                End If

                            End If
                        End If
                    End If

                    'Añado el valor.
                    If valores = "" Then
                        valores = valores & String_add
                    Else
                        valores = valores & "," & String_add
                    End If
                Next

                myLog("insert into " & NombreTabla & " (" & campos & ") values (" & valores & ") ;")

                file.WriteLine("insert into " & NombreTabla & " (" & campos & ") values (" & valores & ") ;")
                Application.DoEvents()
            Loop
            ' The reader is closed before the next table is read. Otherwise the next
            ' getContenidoTabla call could run while a reader is still open.
            valor.Close()
            Application.DoEvents()
        Next
        file.Close()
    End Sub

    ''' <summary>
    ''' Counterpart of Backup: asks for a script Backup wrote (by default in this shop's automatic
    ''' backups folder) and restores the listed tables from it.
    ''' </summary>
    Public Sub RecuperaBackup(ByVal tablas As String())
        ' The automatic backups folder is only proposed when it exists. Otherwise the dialog keeps
        ' its previous or default folder.
        If Dir(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir", vbDirectory) <> "" Then OpenFileDialog1.InitialDirectory = Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir"
        OpenFileDialog1.FileName = ""
        ' Both a cancelled dialog and an empty file name end the restore before any statement
        ' runs.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Or Trim(OpenFileDialog1.FileName) = "" Then Exit Sub
        RecuperaBackup(OpenFileDialog1.FileName, tablas)
    End Sub

    ''' <summary>
    ''' Runs the statements of the script that belong to the listed tables (compared without case),
    ''' each a delete of the shop's rows and then its inserts, with |NumTienda| as this shop
    ''' (Tienda_activa) and [|..........|] as the Comunes database. Other tables in the script are
    ''' left as they are.
    ''' </summary>
    Public Sub RecuperaBackup(ByVal NombreArchivo As String, ByVal tablas As String())
        Dim Linea As String
        Dim NombreTabla As String
        Dim Errores As Integer = 0
        Dim file As New StreamReader(NombreArchivo, System.Text.Encoding.GetEncoding(1252))
        myLog(Now & " Recuperando copia de seguridad: '" & NombreArchivo & "'")
        Do While Not file.EndOfStream
            Linea = file.ReadLine()
            ' Lines without the placeholder database name, such as blank lines, are skipped.
            If InStr(Linea, "[|..........|].dbo.[") = 0 Then Continue Do
            ' The table name is the text between the placeholder prefix and the next closing
            ' bracket. In "delete from [|..........|].dbo.[ewprestashop] where …", the first Split
            ' keeps "ewprestashop] where …" and the second Split keeps "ewprestashop".
            NombreTabla = Split(Split(Linea, "[|..........|].dbo.[", 2)(1), "]", 2)(0)
            If Not tablas.Any(Function(t) LCase(Trim(t)) = LCase(NombreTabla)) Then Continue Do
            ' The markers are filled in only after the table check, so the line is sent with the
            ' Comunes database and the active shop's number in place.
            Linea = Linea.Replace("[|..........|]", "[" & Comunes & "]").Replace("|NumTienda|", Tienda_activa)
            ' A failed statement is counted and the loop goes on. The restore never stops early,
            ' and the count is reported at the end.
            If Not myEU.execERP(Linea, 4) Then Errores += 1
            Application.DoEvents()
        Loop
        file.Close()
        myLog(Now & " Copia de seguridad recuperada" & IIf(Errores > 0, " con " & Errores & " errores (ver log)", ""))
    End Sub
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles BackupConfiguracionYCategoriasToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If SaveFileDialog1.FileName <> "" Then
            Backup(SaveFileDialog1.FileName, ListadoTablasObnovo)
            myLog_msgBox("Copia finalizada")
        End If
    End Sub
    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles RecuperarConfiguracionTiendaToolStripMenuItem.Click
        ' Answering No cancels before any file is chosen. Any other answer goes on to the dialog.
        If myLog_msgBox("Deseas restaurar una copia de seguridad de todo?" & vbNewLine & "Se borrarán las actuales configuraciones y categorias de esta tienda.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        RecuperaBackup({
                       "ewprestashop",
                       "ewprestashopadiidioma",
                       "ewprestashopcron",
                       "ewprestashoptextos",
                       "ewprestashopcategorias",
                       "ewprestashopcatIdioma",
                       "ewprestashopmultasign",
                       "ewprestashopcatart"
        })
        Application.DoEvents()

        ' The handler of Button5 is called directly once the listed tables have been restored.
        Button5_Click(Me, Nothing)
        Application.DoEvents()
    End Sub
    Private Sub TextBox90_Click(sender As Object, e As EventArgs) Handles TextBox90.Click
        ' The first call's reader is closed at once. The reader actually read below comes from the
        ' second call.
        myERP.getERP_almacenes().Close()
        Dim resultado As SqlDataReader
        resultado = myERP.getERP_almacenes()
        Form13.CheckedListBox1.Items.Clear()

        Do While resultado.Read
            Dim Selecionado As Boolean
            Dim cadena
            ' TextBox90 holds comma-separated codes, possibly quoted. With "'01','03'", the items
            ' for codes 01 and 03 are checked and the rest are left unchecked.
            cadena = Split(TextBox90.Text, ",")
            Selecionado = False
            For X = 0 To UBound(cadena)
                If Replace(cadena(X).ToString, "'", "") = resultado("codigo").ToString Then
                    Selecionado = True
                End If
            Next

            ' Items are shown as "code-name", with the check state worked out from TextBox90.
            Form13.CheckedListBox1.Items.Add(resultado("codigo").ToString & "-" & resultado("nombre").ToString, Selecionado)
        Loop
        resultado.Close()

        Form13.Show()
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Changes during form start-up or in console mode are ignored, so AlmacenTienda is not
        ' overwritten then.
        If inicializando Or modoConsola = True Then Exit Sub


        Parametres.AlmacenTienda = ComboBox2.SelectedValue
        '[###] Otros
        '[##] configuracion articulos
        '[#] Configuracion de precios
        '[A] multialmacen

        Try
            ' TextBox90 can only be edited when the chosen option is "##". Any other choice
            ' disables it and shows it in khaki.
            If ComboBox2.SelectedValue = "##" Then
                TextBox90.Enabled = True
                TextBox90.BackColor = Color.White
            Else
                TextBox90.Enabled = False
                TextBox90.BackColor = Color.Khaki
            End If
        Catch ex As Exception
            myLog(ex.ToString)
        End Try

    End Sub
    Private Sub TextBox89_TextChanged(sender As Object, e As EventArgs) Handles TextBox89.TextChanged
        ' Every text change in TextBox89 runs Button55's click handler at once.
        Button55_Click(sender, Nothing)
    End Sub
    Private Sub CheckBox29_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox29.CheckedChanged
        ' CheckBox64 can only be used while CheckBox29 is checked. Unchecking CheckBox29 also
        ' clears CheckBox64, and that change fires CheckBox64_CheckedChanged.
        If CheckBox29.Checked = True Then
            CheckBox64.Enabled = True
        Else
            CheckBox64.Enabled = False
            CheckBox64.Checked = False
        End If
    End Sub
    Private Sub CheckBox64_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox64.CheckedChanged
        ' While CheckBox64 is checked, CheckBox26 is shown in red and Label168 is visible. Both
        ' are reset when it is cleared.
        If CheckBox64.Checked = True Then
            CheckBox26.ForeColor = Color.Red
            Label168.Visible = True

        Else
            CheckBox26.ForeColor = Color.Black
            Label168.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Recursively colours every descendant of the given node: green when its text contains
    ''' TextBox28's current text (ignoring case and outer spaces), WhiteSmoke otherwise. The text
    ''' parameter is passed down but is not used in the comparison.
    ''' </summary>
    Public Sub traverseTreeview(ByVal treeview As TreeNode, ByVal text As String)

        Dim node As TreeNode
        If treeview.Nodes.Count = 0 Then Exit Sub

        For Each node In treeview.Nodes

            If InStr(UCase(node.Text.ToString.Trim), UCase(TextBox28.Text.Trim)) > 0 Then
                node.BackColor = Color.DarkSeaGreen
            Else
                node.BackColor = Color.WhiteSmoke
            End If

            If treeview.Nodes.Count > 0 Then

                traverseTreeview(node, text)

            End If

        Next

    End Sub
    Private Sub TextBox28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox28.KeyPress

        ' KeyPress fires before the typed character is added to Text, so the length tested is the
        ' text before this key. With four characters already typed, the next key starts a search
        ' without Enter.
        If Len(Trim(TextBox28.Text)) > 3 Then 'Si ha pasados 3 caracteres , no hace falta teclear enter
            searchInTreeviewAndSelect(TextBox28.Text.Trim)

        ElseIf e.KeyChar = ControlChars.Cr Then
            searchInTreeviewAndSelect(TextBox28.Text.Trim)

        End If
    End Sub
    Private Sub PictureBox17_click(sender As Object, e As EventArgs) Handles PictureBox17.Click
        If Trim(TextBox28.Text) = "" Then Exit Sub
        searchInTreeviewAndSelect(Trim(TextBox28.Text))
    End Sub
    Private Sub searchInTreeviewAndSelect(ByVal txt As String)

        txt = Trim(txt)
        If txt = "" Then Exit Sub

        With TreeView_Categorias
            ' BeginUpdate and EndUpdate stop the tree from redrawing once per recoloured node.
            .BeginUpdate()
            For Each node As TreeNode In .Nodes
                traverseTreeview(node, txt)
            Next
            .EndUpdate()
            .Focus()
            ' The first root node is expanded after the search so that the highlighted results can
            ' be seen.
            .Nodes(0).Expand()
        End With

    End Sub
    ''' <summary>
    ''' Re-enables Button5, GUARDAR and every page of TabControl3, disables Button46 itself, and
    ''' then runs TextBox100_TextChanged.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click

        Button5.Enabled = True
        GUARDAR.Enabled = True
        Button46.Enabled = False
        For Each tp In TabControl3.TabPages
            tp.Enabled = True
        Next

        TextBox100_TextChanged(sender, e)

    End Sub
    Private Sub Button154_Click(sender As Object, e As EventArgs) Handles Button154.Click
        ToolStripProgressBar_pedidos.Maximum = 100
        ToolStripProgressBar_pedidos.Value = 10
        ' The form is disabled while the orders load. It is enabled again after the Try, so an
        ' error that is only logged does not leave it locked.
        Enabled = False

        Try
            Dim datas As New DataTable
            'Lista pedidos
            Dim ds As MySqlDataAdapter = myeShop.getOrders2()

            ' The orders from getOrders2 become the grid's source. The other order buttons work on
            ' this grid's rows.
            ds.Fill(datas)
            ToolStripProgressBar_pedidos.Value = 50
            DataGridView25.DataSource = datas
            ToolStripProgressBar_pedidos.Value = 50
        Catch ex As Exception
            myLog("Error Button60_Click:" & ex.ToString)
        End Try

        ToolStripProgressBar_pedidos.Value = 95
        ToolStripProgressBar_pedidos.Value = 0
        ToolStripStatusLabel_pedidos.Text = "Descarga de pedidos finalizada"
        Enabled = True
        BringToFront()
        ToolStripProgressBar_pedidos.Value = 0
        ToolStripStatusLabel_pedidos.Text = "Listo"

    End Sub
    Private Sub Button58_Click(sender As Object, e As EventArgs) Handles Button155.Click
        Enabled = False
        Try

            ' Maximum is the row count and Value goes up to count minus 1, so the progress value
            ' always stays in range.
            ToolStripProgressBar_pedidos.Maximum = DataGridView25.Rows.Count

            Dim i As Integer
            For i = 0 To DataGridView25.Rows.Count - 1
                ToolStripProgressBar_pedidos.Value = i
                ToolStripStatusLabel_pedidos.Text = "Comprobando pedido: " & CStr(i + 1) & " de " & CStr(DataGridView25.Rows.Count)

                If IsDBNull(DataGridView25.Rows(i).Cells("SelPedido").Value) = False Then
                    ' Each row with SelPedido equal to 1 is sent to setOrderDownloaded with
                    ' "null". Its sync date is then cleared and its selection removed.
                    If DataGridView25.Rows(i).Cells("SelPedido").Value = 1 Then
                        myeShop.setOrderDownloaded(Trim(DataGridView25.Rows(i).Cells("numeropedido").Value), "null")
                        DataGridView25.Rows(i).Cells("FechaSincronizacion").Value = ""

                        DataGridView25.Rows(i).Cells("SelPedido").Value = 0
                    End If
                End If
            Next

        Catch ex As Exception
            myLog_msgBox("Error anular descarga:" & ex.ToString)
        End Try


        ToolStripProgressBar_pedidos.Value = 0
        ToolStripStatusLabel_pedidos.Text = "Listo"
        Enabled = True
    End Sub
    Private Sub Button156_Click(sender As Object, e As EventArgs) Handles Button156.Click
        Try

            ToolStripProgressBar_pedidos.Maximum = DataGridView25.Rows.Count
            Dim i As Integer
            For i = 0 To DataGridView25.Rows.Count - 1
                ToolStripProgressBar_pedidos.Value = i
                ToolStripStatusLabel_pedidos.Text = "Comprobando pedido: " & CStr(i + 1) & " de " & CStr(DataGridView25.Rows.Count)

                If IsDBNull(DataGridView25.Rows(i).Cells("SelPedido").Value) = False Then
                    ' This is the counterpart of the handler above. Each selected order is sent
                    ' with "NOW()", and the grid shows the local time. Unlike that handler, this
                    ' one leaves the form enabled while it runs.
                    If DataGridView25.Rows(i).Cells("SelPedido").Value = 1 Then
                        'actualizar numero de pedido exportado en prestashop
                        DataGridView25.Rows(i).Cells("FechaSincronizacion").Value = Now
                        DataGridView25.Rows(i).Cells("SelPedido").Value = 0
                        myeShop.setOrderDownloaded(Trim(DataGridView25.Rows(i).Cells("numeropedido").Value), "NOW()")
                    End If
                End If
            Next
        Catch ex As Exception
            myLog_msgBox("Error volver a descartar todos :" & ex.ToString)
        End Try

        ToolStripProgressBar_pedidos.Value = 0
        ToolStripStatusLabel_pedidos.Text = "Listo"


    End Sub
    Private Sub Button121_Click(sender As Object, e As EventArgs)
        Form3.Show()
    End Sub
    Private Sub Button122_Click(sender As Object, e As EventArgs) Handles DescargarStockEnCsvToolStripMenuItem.Click
        Try
            Dim datasQTT As MySqlDataReader

            datasQTT = myeShop.getProductStocksList()

            ' The file name is "stock" followed by the year, month, day, hour, minute and second.
            ' Each part after the year is padded to two digits (month 7 gives "07"), so exports
            ' made in different seconds do not collide.
            Dim FICHERO_EXPORT = Environ("temp") & "\stock" & Year(Now) & Microsoft.VisualBasic.Right("0" & Month(Now), 2) & Microsoft.VisualBasic.Right("0" & Day(Now), 2) & Microsoft.VisualBasic.Right("0" & Hour(Now), 2) & Microsoft.VisualBasic.Right("0" & Minute(Now), 2) & Microsoft.VisualBasic.Right("0" & Second(Now), 2) & ".csv"
            Dim file As New StreamWriter(FICHERO_EXPORT)

            Do While datasQTT.Read()
                ' Each line is code;quantity;;;name. The code is the reference, or the EAN13 when
                ' the reference is blank.
                file.WriteLine(IIf(Trim(datasQTT("reference").ToString) <> "", Trim(datasQTT("reference").ToString), Trim(datasQTT("ean13").ToString)) & ";" & datasQTT("quantity").ToString & ";" & ";" & ";" & datasQTT("name").ToString)
                Application.DoEvents()
            Loop

            file.Close()

            ' The finished CSV is opened through Explorer, which uses the application registered
            ' for .csv files.
            Shell("Explorer.exe " & Chr(34) & FICHERO_EXPORT & Chr(34), AppWinStyle.NormalFocus)
        Catch ex As Exception
            myLog_msgBox("Error Button122_Click:" & ex.ToString)
        End Try
    End Sub
    Private Sub Button123_Click(sender As Object, e As EventArgs) Handles Button123.Click
        Try
            ' Adds a blank row to DataGridView12. A failure is logged and not shown as an error
            ' dialog.
            DataGridView12.Rows.Add()
        Catch ex As Exception
            myLog("Error Button123_Click:" & ex.ToString, True)
        End Try
    End Sub
End Class
