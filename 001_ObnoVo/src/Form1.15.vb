' Form1 event handlers for backups, filter editing, rate selection and settings, all working
' through shared form state. Two backup handlers confirm, ask for a file and pass a table list to
' Backup; a third mirrors the e-commerce FTP or SFTP site into a local folder. TextBox23 holds the
' product filters as delimited lines: its change handler rebuilds a readable summary in TextBox22,
' Button93 loads them into Form12's grid, and Button94/Button95 snapshot and restore them through
' filtersBackupText. Other handlers raise shared stop flags, restrict numeric keys and save
' checkbox settings.
Imports WinSCP
Imports MetroFramework

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the IcecatSoloStock setting that Button79 saves.
    ''' </summary>
    Friend WithEvents CheckBox52 As CheckBox

    ''' <summary>
    ''' Filter text snapshot taken by Button94 and written back by Button95. It is Nothing until the
    ''' first snapshot, so an early restore leaves TextBox23 empty.
    ''' </summary>
    Friend filtersBackupText As String
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles BackupConfiguracionObnovoToolStripMenuItem.Click
        If myLog_msgBox("Deseas realizar la copia de seguridad de las configuraciones de esta tienda?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If SaveFileDialog1.FileName <> "" Then
            ' ListadoTablasConfiguraciones chooses which tables are copied. The categories handler
            ' below differs only in the list it passes.
            Backup(SaveFileDialog1.FileName, ListadoTablasConfiguraciones)
        Else
            myLog_msgBox("Se debe indicar un nombre de archivo")
        End If

        myLog_msgBox("Copia finalizada")
    End Sub

    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles HacerBackupCategoriasToolStripMenuItem.Click
        If myLog_msgBox("Deseas realizar la copia de seguridad de las categorias y asignaciones de esta tienda?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If SaveFileDialog1.FileName <> "" Then
            Backup(SaveFileDialog1.FileName, ListadoTablasCategorias)
        Else
            myLog_msgBox("Se debe indicar un nombre de archivo")
        End If

        myLog_msgBox("Copia finalizada")
    End Sub

    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        Form8.Show()
    End Sub

    Private Sub ButtonMultigrupo_Click(sender As Object, e As EventArgs) Handles ButtonMultigrupo.Click
        My.Settings.Save()
        ' Sets the stop flags for running processes before anything is torn down. DoEvents then
        ' lets pending messages run before the forms close.
        PararProceso = True
        PararProcesoStock = True
        PararProcesoPrecios = True
        PararProcesoIcecat = True

        Application.DoEvents()

        NotifyIcon1.Visible = False
        Form2.Close()
        Form3.Close()
        Form4.Close()
        Form_espere.Close()
        MarcaAgua.Close()
        Log.Close()

        ' Reloads every Eurowin setting and then reruns Form1_Load, so the form is rebuilt with
        ' the new values rather than restarted.
        RecuperarTodosValoresConfiguracionEurowin(True)
        Me.Form1_Load(sender, e)

        Application.DoEvents()
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        Dim tarifacliente As Object
        Dim i As Integer
        Dim actualizar As Boolean
        Dim myArticulosPepe As SqlClient.SqlDataReader

        myArticulosPepe = myERP.getERP_listatarifas
        Form9.CheckedListBox1.Items.Clear()

        While myArticulosPepe.Read
            ' TextBox1 holds comma-separated rate codes that may be wrapped in single quotes. For
            ' the text "'01','03'", only codes 01 and 03 are checked in Form9's list.
            tarifacliente = Split(TextBox1.Text, ",")
            actualizar = False
            For i = 0 To UBound(tarifacliente)
                If Replace(tarifacliente(i).ToString, "'", "") = myArticulosPepe.Item("codigo").ToString Then
                    actualizar = True
                End If
            Next
            ' Each item is added as "codigo-nombre". Its checked state shows whether that code
            ' appeared in TextBox1.
            Form9.CheckedListBox1.Items.Add(myArticulosPepe.Item("codigo").ToString & "-" & myArticulosPepe.Item("nombre").ToString, actualizar)
        End While
        myArticulosPepe.Close()

        Form9.Show()
    End Sub

    Private Sub CheckBox26_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox26.CheckedChanged
        ' A disabled TextBox1 is painted khaki so it stands out from the white editable state.
        If CheckBox26.Checked = True Then
            TextBox1.Enabled = True
            TextBox1.BackColor = Color.White
        Else
            TextBox1.Enabled = False
            TextBox1.BackColor = Color.Khaki
        End If
    End Sub

    Private Sub Button88_Click(sender As Object, e As EventArgs) Handles Button88.Click
        ' Only sets the shared import stop flag. The handler returns at once and does not wait for
        ' the import to end.
        PararImportacion = True
    End Sub
    Private Sub Button91_Click(sender As Object, e As EventArgs) Handles BackupArchivosServidorFTPToolStripMenuItem.Click
        Dim i, j, k As Integer
        Dim myTable As DataTable
        Dim myVector() As DataRow
        Dim myLocalDirectory As String
        Dim myReference, myPath, myDate As String
        Dim myType As String
        Dim SFTPFiles As Object

        Dim Bytes As Double

        ' The folder picker starts at Servidor. Cancelling or choosing no folder ends the handler
        ' before any connection object is built.
        FolderBrowserDialog1.SelectedPath = Servidor
        If FolderBrowserDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub

        ' The SFTP setting selects the client: SFTP on port 22 through the WinSCP protocol, or the
        ' FTP class. Every later listing and download checks the same setting again to use the
        ' matching object.
        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
            mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString,
                                      RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString,
                                      RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString,
                                      22,
                                      Protocol.Sftp,
                                      "")
        Else
            myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString,
                                        RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString,
                                        RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString,
                                        False)
        End If

        Try
            myLog(Now & " Intentando conexión Ftp", True, True)
            Application.DoEvents()
            ' Listing table: RutaElemento is the path from the root, Tipo is "<DIR>" or empty,
            ' Tamano receives the parsed date text, and ElementoComprobado becomes "SI" once a
            ' folder has been listed. The empty-path root row seeds the walk.
            myTable = New DataTable
            myTable.Columns.Add("RutaElemento")
            myTable.Columns.Add("Tipo")
            myTable.Columns.Add("Tamano")
            myTable.Columns.Add("ElementoComprobado")
            myTable.Rows.Add("", "<DIR>", "", "")

            ' Breadth-first walk: each pass lists every folder not yet marked checked and adds its
            ' children. With 31 passes, folders nested deeper than that are never listed, so their
            ' files are not downloaded.
            For i = 0 To 30
                myVector = myTable.Select("tipo='<DIR>' and ElementoComprobado=''")
                For j = 0 To myVector.Length - 1
                    myLog(Now & " Obteniendo listado de carpetas y archivos.", True, True)
                    Application.DoEvents()

                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        SFTPFiles = mySFtp.ListDirectoryDetails("/" & myVector(j).Item("RutaElemento").ToString)
                    Else
                        SFTPFiles = myFtp.ListDirectoryDetails("/" & myVector(j).Item("RutaElemento").ToString)
                    End If

                    For k = 0 To UBound(SFTPFiles) - 1
                        ' Listing lines are cut by fixed character positions. When characters
                        ' 13–15 read "ftp", the name starts at 49 and the date at 20 (15 chars);
                        ' otherwise the name starts at 62 and the date at 35 (13 chars).
                        If LCase(SFTPFiles(k).Substring(13, 3)) = "ftp" Then
                            myReference = Trim(SFTPFiles(k).Substring(49, Len(SFTPFiles(k)) - 49))
                            myDate = Trim(SFTPFiles(k).Substring(20, 15))
                        Else
                            myReference = Trim(SFTPFiles(k).Substring(62, Len(SFTPFiles(k)) - 62))
                            myDate = Trim(SFTPFiles(k).Substring(35, 13))
                        End If

                        ' A line starting with "dr", as in "drwxr-xr-x", marks a directory. Only
                        ' those rows are expanded in later passes.
                        If LCase(Microsoft.VisualBasic.Left(SFTPFiles(k), 2)) = "dr" Then
                            myType = "<DIR>"
                        Else
                            myType = ""
                        End If

                        ' "." and ".." are skipped so the walk does not loop back into the same or
                        ' parent folder.
                        If myReference <> "." And myReference <> ".." Then
                            myPath = myVector(j).Item("RutaElemento").ToString & "/" & Trim(myReference)
                            myTable.Rows.Add(myPath, myType, myDate, "")

                            myLog(Now & " " & myPath & " " & myType & " " & myDate, True, True)

                            Bytes = Bytes + Val(myDate)
                            myLog("Creando lista de archivos y calculando total de bytes a copiar. Elementos= " & myTable.Rows.Count & " , Bytes= " & FormatNumber(Bytes, 0), True, True)
                            Application.DoEvents()
                        End If
                    Next
                    ' Marking the folder stops the next pass from listing it again, and it
                    ' qualifies the folder for local creation below.
                    myVector(j).Item("ElementoComprobado") = "SI"
                Next
            Next

            ' MkDir creates one level at a time, so the base folder is made first. Each
            ' subfolder's parent is added to the table before the subfolder itself.
            If Dir(FolderBrowserDialog1.SelectedPath & "\Backup_Prestashop", vbDirectory) = "" Then MkDir(FolderBrowserDialog1.SelectedPath & "\Backup_Prestashop")
            myVector = myTable.Select("Tipo='<DIR>' and ElementoComprobado='SI'")

            For i = 0 To myVector.Count - 1
                ' Slashes in the path become backslashes under Backup_Prestashop. The remote
                ' folder "/img/p" becomes "<selected>\Backup_Prestashop\img\p".
                myLocalDirectory = FolderBrowserDialog1.SelectedPath & "\Backup_Prestashop" & Replace(myVector(i).Item("RutaElemento").ToString, "/", "\")
                If Dir(myLocalDirectory, vbDirectory) = "" Then MkDir(myLocalDirectory)
                myLog("Creando directorios: " & i + 1 & " de " & myVector.Length & " - " & myVector(i).Item("RutaElemento").ToString, True, True)
                myLog(Now & " Creando directorio" & myVector(i).Item("RutaElemento").ToString, True, True)
                Application.DoEvents()
            Next

            ' Every non-directory row is downloaded one at a time, with progress logged as "i of
            ' total".
            myVector = myTable.Select("Tipo<>'<DIR>'")
            For i = 0 To myVector.Count - 1
                myLocalDirectory = FolderBrowserDialog1.SelectedPath & "\Backup_Prestashop" & Replace(myVector(i).Item("RutaElemento").ToString, "/", "\")
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp.downloadFiles("/" & myVector(i).Item("RutaElemento").ToString, myLocalDirectory, True)
                Else
                    myFtp.DownloadFile("/" & myVector(i).Item("RutaElemento").ToString, myLocalDirectory)
                End If
                myLog("Descargando archivos: " & i + 1 & " de " & myVector.Length & " - " & myVector(i).Item("RutaElemento").ToString, True, True)
                myLog(" Descargando" & myVector(i).Item("RutaElemento").ToString, True, True)
                Application.DoEvents()
            Next

        Catch ex As Exception
            ' Any failure stops the whole copy. Files already downloaded stay on disk, and the
            ' exception detail is logged.
            myLog("Error realizando la copia de la FTP: " & ex.ToString, True, True)
            Application.DoEvents()
            Exit Sub
        End Try
    End Sub

    Private Sub Button93_Click(sender As Object, e As EventArgs) Handles Button93.Click
        Try
            ' Form12's field combo is bound to the ERP field list: nombre is shown and codigo is
            ' the value.
            Dim DA As SqlClient.SqlDataAdapter = myERP.getErp_mcampos2
            Dim DT As New DataTable

            DA.Fill(DT)

            Form12.CaNombre.DisplayMember = "nombre"
            Form12.CaNombre.ValueMember = "codigo"
            Form12.CaNombre.DataSource = DT

            Dim DT2 As New DataTable

            ' The operator codes match the ones TextBox23_TextChanged translates. A new operator
            ' must be added in both places. The blank first row allows no selection.
            DT2.Columns.Add("codigo")
            DT2.Columns.Add("nombre")
            DT2.Rows.Add("", "")
            DT2.Rows.Add("=", "sea igual a")
            DT2.Rows.Add("<>", "sea diferente de")
            DT2.Rows.Add("instr", "contenga")
            DT2.Rows.Add("noinstr", "no contenga")
            DT2.Rows.Add(">", "sea mayor que")
            DT2.Rows.Add("<", "sea menor que")
            DT2.Rows.Add(">=", "sea mayor o igual que")
            DT2.Rows.Add("<=", "sea menor o igual que")

            Form12.Condicion.DisplayMember = "nombre"
            Form12.Condicion.ValueMember = "codigo"
            Form12.Condicion.DataSource = DT2

            Dim DT3 As New DataTable

            DT3.Columns.Add("codigo")
            DT3.Columns.Add("nombre")
            ' Y and O are the join options stored in the first field of each filter line.
            DT3.Rows.Add("", "")
            DT3.Rows.Add("Y", "Y")
            DT3.Rows.Add("O", "O")

            Form12.SumaFiltroOpcion.DisplayMember = "nombre"
            Form12.SumaFiltroOpcion.ValueMember = "codigo"
            Form12.SumaFiltroOpcion.DataSource = DT3

            Application.DoEvents()

            ' Only lines containing the "·|#|·" separator become grid rows. Removing vbLf strips
            ' any line-feed the split leaves on a line.
            Dim Lineas() As String = TextBox23.Text.Split(vbCrLf)
            Dim Vector() As String

            Form12.DataGridView2.Rows.Clear()
            For X = 0 To UBound(Lineas)
                If InStr(Lineas(X), "·|#|·") > 0 Then
                    Vector = Split(Replace(Lineas(X).ToString, vbLf, ""), "·|#|·")
                    ' Field order in a filter line: join (Y/O), field code, operator code, value.
                    ' Each line needs at least four fields.
                    Form12.DataGridView2.Rows.Add(Vector(0), Vector(1), Vector(2), Vector(3))
                End If
            Next
            Form12.Show()

        Catch ex As Exception
            myLog("Error in Form1.Button93_click:" & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub TextBox23_TextChanged(sender As Object, e As EventArgs) Handles TextBox23.TextChanged

        Dim Vector() As String
        Dim Categoria, Condition As String

        ' The summary and counter are cleared on every change. Empty text turns Button93
        ' transparent; any text turns it red.
        TextBox22.Text = ""
        Label106.Text = "Filtros=0"
        If Trim(TextBox23.Text) = "" Then
            Button93.BackColor = Color.Transparent
            Exit Sub
        End If
        Button93.BackColor = Color.Red

        Categoria = ""
        Condition = ""

        Dim LineasFiltros() As String = Split(TextBox23.Text, vbCrLf)

        Label106.Text = "Filtros=" & UBound(LineasFiltros)
        For i = 0 To UBound(LineasFiltros)

            If InStr(LineasFiltros(i), "·|#|·") > 0 Then

                Vector = Split(LineasFiltros(i), "·|#|·")

                Select Case Vector(2).ToString.Trim
                    Case "="
                        Condition = "sea igual a"
                    Case "<>"
                        Condition = "sea diferente de"
                    Case "instr"
                        Condition = "contenga"
                    Case "noinstr"
                        Condition = "no contenga"
                    Case ">"
                        Condition = "sea mayor que"
                    Case "<"
                        Condition = "sea menor que"
                    Case ">="
                        Condition = "sea mayor o igual que"
                    Case "<="
                        Condition = "sea menor o igual que"
                End Select

                ' Nombre and Observacio get fixed labels. Any other field code is looked up
                ' through myERP, which means a database call for each filter line on every
                ' keystroke.
                If Vector(1).ToString.Trim = "Nombre" Or Vector(1).ToString.Trim = "Observacio" Then
                    Select Case Vector(1).ToString.Trim
                        Case "Nombre"
                            Categoria = "Nombre del artículo"
                        Case "Observacio"
                            Categoria = "Observación del artículo"
                    End Select
                Else
                    Categoria = myERP.getErp_getmcamposNombre(Vector(1).ToString)
                End If
                ' Builds lines such as: Y 'Nombre del artículo' contenga 'cable'.
                TextBox22.Text += Vector(0).ToString.Trim & " '" & Categoria & "' " & Condition & " '" & Vector(3).ToString.Trim & "'" & vbCrLf
            End If
        Next i
    End Sub

    Private Sub Button94_Click(sender As Object, e As EventArgs) Handles Button94.Click
        ' Takes the snapshot that Button95 restores.
        filtersBackupText = TextBox23.Text
    End Sub

    Private Sub Button95_Click(sender As Object, e As EventArgs) Handles Button95.Click
        ' Setting the text raises TextChanged, which rebuilds the summary for the restored
        ' filters.
        TextBox23.Text = filtersBackupText
    End Sub
    Private Sub TextBox45_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox45.KeyPress
        ' Allows only digits, "." and backspace (code 8). Setting KeyChar to Chr(0) discards the
        ' key.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
        ' A second decimal point is rejected once the text already contains one.
        If InStr(TextBox45.Text, ".") > 0 And e.KeyChar = "." Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox49_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox49.KeyPress
        ' Same numeric rule as TextBox45.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
        If InStr(TextBox49.Text, ".") > 0 And e.KeyChar = "." Then e.KeyChar = Chr(0)
    End Sub

    Private Sub Button79_Click(sender As Object, e As EventArgs) Handles Button79.Click
        ' Settings are saved in a fixed order. The ElseIf chain stops at the first failed save, so
        ' later settings are not written and only one error message appears.
        If GuardarConfiguraciones("SustituirObs", CheckBox38.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatSoloStock", CheckBox52.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatCambNombre", CheckBox46.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatQuitarBaja", CheckBox65.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        End If
    End Sub

End Class
