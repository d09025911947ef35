' Handles part of a form: showing and saving a colour record through myERP, picking images for
' three picture slots, linking two checkboxes, and bulk recoding sizes or colours from an Excel
' sheet. Choosing a colour in ComboBox42 fills code, name and image path from myERP, and Button92
' writes those three text boxes back. The three image buttons put the chosen path in a text box
' whose TextChanged handler reloads the picture, so a typed path also updates it. The Excel import
' reads old codes from column A and new codes from column B of the chosen sheet, passes each pair
' to myERP, runs one final myERP step, and closes Excel in a Finally block.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox42 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox45 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents ComboBox46 As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label

    ''' <summary>
    ''' Clears all four colour fields first, so a colour with no matching row leaves the form blank
    ''' rather than showing the previous colour.
    ''' </summary>
    Private Sub ComboBox42_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox42.SelectedIndexChanged
        TextBox61.Text = "" : TextBox62.Text = "" : TextBox63.Text = "" : PictureBox8.Image = Nothing

        Dim sqlDResult As SqlClient.SqlDataReader : sqlDResult = myERP.getErp_colores(ComboBox42.SelectedValue.ToString)

        ' Only the first returned row is used; the reader is closed whether or not a row was
        ' found.
        If sqlDResult.Read Then
            TextBox63.Text = sqlDResult("codigo").ToString : TextBox62.Text = sqlDResult("nombre").ToString : TextBox61.Text = sqlDResult("imagen").ToString
            If Trim(TextBox61.Text) <> "" Then
                ' The image is loaded only if the stored path is non-blank and exists on disk; a
                ' load failure is logged and the path text stays.
                If IO.File.Exists(TextBox61.Text) Then
                    Try : PictureBox8.Load(TextBox61.Text) : Catch ex As Exception : myLog(ex.ToString, True, True) : End Try
                End If
            End If
        End If : sqlDResult.Close()
    End Sub
    Private Sub Button92_Click(sender As Object, e As EventArgs) Handles Button92.Click

        ' Arguments go in the order name, image path, code (TextBox62, TextBox61, TextBox63).
        myERP.guardarMantenimientos(TextBox62.Text, TextBox61.Text, TextBox63.Text)
        myLog_msgBox("Guardado")
    End Sub
    Private Sub Button96_Click(sender As Object, e As EventArgs) Handles Button96.Click
        OpenFileDialog3.ShowDialog()
        ' Both conditions are evaluated because And does not short-circuit; a cancelled dialog
        ' leaves FileName empty and fails the second test.
        If Dir(OpenFileDialog3.FileName) <> "" And OpenFileDialog3.FileName <> "" Then
            ' The path is cut to 250 characters before the existence check, the load and the text
            ' box, so all three use the same truncated value.
            If IO.File.Exists(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250)) Then
                Try
                    PictureBox8.Load(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250)) : TextBox61.Text = Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250)
                Catch ex As Exception : myLog(ex.ToString, True, True) : End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Button96, this and the next two handlers truncate to LongitudImagen and ignore load
    ''' errors silently.
    ''' </summary>
    Private Sub Button97_Click(sender As Object, e As EventArgs) Handles Button97.Click
        OpenFileDialog3.ShowDialog()
        If Dir(OpenFileDialog3.FileName) <> "" And OpenFileDialog3.FileName <> "" Then
            If IO.File.Exists(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                Try
                    PictureBox9.Load(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    ToolTip1.SetToolTip(PictureBox9, Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    ' The full path goes into the text box, which fires TextBox64_TextChanged and
                    ' loads the truncated path again.
                    TextBox64.Text = OpenFileDialog3.FileName.ToString
                Catch ex As Exception : End Try
            End If
        End If

    End Sub
    Private Sub Button98_Click(sender As Object, e As EventArgs) Handles Button98.Click
        OpenFileDialog3.ShowDialog()
        If Dir(OpenFileDialog3.FileName) <> "" And OpenFileDialog3.FileName <> "" Then
            If IO.File.Exists(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                Try
                    PictureBox13.Load(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    ToolTip1.SetToolTip(PictureBox13, Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    TextBox65.Text = OpenFileDialog3.FileName.ToString
                Catch ex As Exception : End Try
            End If
        End If

    End Sub
    Private Sub Button99_Click(sender As Object, e As EventArgs) Handles Button99.Click
        OpenFileDialog3.ShowDialog()
        If Dir(OpenFileDialog3.FileName) <> "" And OpenFileDialog3.FileName <> "" Then
            If IO.File.Exists(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                Try
                    PictureBox14.Load(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    ToolTip1.SetToolTip(PictureBox14, Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    TextBox66.Text = OpenFileDialog3.FileName.ToString
                Catch ex As Exception : End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every edit, so partial paths typed by hand fail to load, and the empty Catch
    ''' swallows those failures.
    ''' </summary>
    Private Sub TextBox64_TextChanged(sender As Object, e As EventArgs) Handles TextBox64.TextChanged
        Try
            PictureBox9.Load(Microsoft.VisualBasic.Left(TextBox64.Text, LongitudImagen))
            ToolTip1.SetToolTip(PictureBox9, Microsoft.VisualBasic.Left(TextBox64.Text, LongitudImagen))
        Catch ex As Exception : End Try

    End Sub
    Private Sub TextBox65_TextChanged(sender As Object, e As EventArgs) Handles TextBox65.TextChanged
        Try
            PictureBox13.Load(Microsoft.VisualBasic.Left(TextBox65.Text, LongitudImagen))
            ToolTip1.SetToolTip(PictureBox13, Microsoft.VisualBasic.Left(TextBox65.Text, LongitudImagen))
        Catch ex As Exception : End Try

    End Sub
    Private Sub TextBox66_TextChanged(sender As Object, e As EventArgs) Handles TextBox66.TextChanged
        Try
            PictureBox14.Load(Microsoft.VisualBasic.Left(TextBox66.Text, LongitudImagen))
            ToolTip1.SetToolTip(PictureBox14, Microsoft.VisualBasic.Left(TextBox66.Text, LongitudImagen))
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' CheckBox83 shares this handler, but only CheckBox53's state is tested; while it is checked,
    ''' CheckBox54 is forced on and locked.
    ''' </summary>
    Private Sub CheckBox53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox53.CheckedChanged, CheckBox83.CheckedChanged
        If CheckBox53.Checked = True Then
            CheckBox54.Enabled = False : CheckBox54.Checked = True
        Else
            CheckBox54.Enabled = True
        End If
    End Sub
    Private Sub PictureBox15_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button100_Click(sender As Object, e As EventArgs) Handles Button100.Click
        ' Each check stops the import and focuses the control to fix; "Articulos" is refused
        ' before any Excel work starts.
        If Trim(TextBox68.Text) = "" Then myLog_msgBox("Seleccciona un archivo Excel") : Button100.Focus() : Exit Sub
        If Trim(ComboBox45.SelectedItem) = "" Then myLog_msgBox("Seleccciona hoja del documento excel") : ComboBox45.Focus() : Exit Sub
        If Trim(ComboBox46.SelectedItem) = "" Then myLog_msgBox("Seleccciona un tipo de recodificación.") : ComboBox46.Focus() : Exit Sub
        If Trim(ComboBox46.SelectedItem) = "Articulos" Then myLog_msgBox("Opción todavia no disponible") : Exit Sub
        If myLog_msgBox("Has elegido recodificar: " & Trim(ComboBox46.SelectedItem), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Excel is started before the Try, so if it cannot be created the Finally cleanup is not
        ' reached.
        oExcelApplication = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        oExcelWorkbook = Nothing
        Try
        oExcelWorkbook = oExcelApplication.Workbooks.Open(TextBox68.Text)

        ' Every sheet up to the selected one is scanned to find its last row; Exit For leaves
        ' oExcelWorksheet on the selected sheet, with myLastRow counted for it.
        For Each oExcelWorksheet In oExcelWorkbook.Worksheets
            Dim oWorksheet As Microsoft.Office.Interop.Excel.Worksheet
            oWorksheet = oExcelWorksheet : myLastRow = 0 : myLastCol = 0
            Dim row As String : row = "Inicio"
            ' Counts down column A until an empty cell. Example: A1 to A10 filled and A11 empty
            ' gives myLastRow = 11, so the main loop also visits row 11, which the empty-cell test
            ' then skips.
            While row <> ""
                myLastRow = myLastRow + 1 : row = oExcelWorksheet.Range("A" & myLastRow).Value
            End While
            row = oExcelWorksheet.Range("A" & myLastRow + 1).Value
            oWorksheet = Nothing
            If oExcelWorksheet.Name = ComboBox45.SelectedItem Then
                Exit For
            End If
        Next
        ' Colour and size recoding both reset the price-per-colour items before any row is
        ' processed.
        If Trim(ComboBox46.SelectedItem) = "Colores" Or Trim(ComboBox46.SelectedItem) = "Tallas" Then myERP.resetItemsPvpCol()
        ' Cleared here so a stop from an earlier run does not cancel this one; it is checked
        ' before each row.
        PararImportacion = False

        Dim iRowId As Integer : iRowId = 1
        Dim iStart As Integer, cCodigo, cCodigoNew As String
        Dim i As Integer
        ' CheckBox55 marks row 1 as a header to skip.
        If CheckBox55.Checked = True Then iStart = 2 Else iStart = 1
        Dim numItemsC As Integer = 0 : Dim numItemsT As Integer = 0
        For i = iStart To myLastRow
            If PararImportacion = True Then Exit For
            ' DoEvents redraws the progress label and lets other UI events, such as a change to
            ' PararImportacion, run between rows.
            iRowId = i : Label121.Text = iRowId & " de " & myLastRow : Application.DoEvents()

            ' Rows with an empty old code (A) or new code (B) are skipped without a message.
            If Not oExcelWorksheet.Range("A" & iRowId).Value = Nothing And Not oExcelWorksheet.Range("B" & iRowId).Value = Nothing Then
                cCodigo = Trim(oExcelWorksheet.Range("A" & iRowId).Value.ToString.Trim) : cCodigoNew = Trim(oExcelWorksheet.Range("B" & iRowId).Value.ToString.Trim)
                If Trim(ComboBox46.SelectedItem) = "Articulos" Then If Len(cCodigoNew) > LongitudCodigoArticulo Then myLog_msgBox("El código '" & cCodigoNew & "' es mas largo que el ancho máximo admitido en los articulos") : Exit For

                If Trim(ComboBox46.SelectedItem) = "Tallas" Then 'Tallas
                    ' A new code longer than the size limit stops the whole loop; rows recoded
                    ' before it stay recoded.
                    If Len(cCodigoNew) > LongitudTalla Then myLog_msgBox("El código '" & cCodigoNew & "' es mas largo que el ancho máximo admitido en las tallas") : Exit For '' controlem la longitud maxima de la talla
                    ' The new code is passed first and the old code second.
                    myERP.recodificarTallas(cCodigoNew, cCodigo)
                End If
                If Trim(ComboBox46.SelectedItem) = "Colores" Then
                    ' Same rule as for sizes, using LongitudColor.
                    If Len(cCodigoNew) > LongitudColor Then myLog_msgBox("El código '" & cCodigoNew & "' es mas largo que el ancho máximo admitido en los colores") : Exit For '' control de la longitud del codigo maxima
                    myERP.recodificarColores(cCodigoNew, cCodigo)
                End If
            End If
        Next
        ' This final step runs even when the loop ended early on a length error or a stop request.
        If Trim(ComboBox46.SelectedItem) = "Colores" Or Trim(ComboBox46.SelectedItem) = "Tallas" Then
            myERP.geterp_insertarlineastalla_color() : Application.DoEvents()
        End If

        Finally
        ' The workbook is closed without saving and Excel is quit even if reading throws; the
        ' exception still propagates.
        If oExcelWorkbook IsNot Nothing Then oExcelWorkbook.Close(False) : oExcelWorkbook = Nothing
        oExcelApplication.Quit() : oExcelApplication = Nothing
        End Try
        ' Reached only when no exception escaped the Try, including after an early Exit For.
        myLog_msgBox("Finalizado")

    End Sub
End Class
