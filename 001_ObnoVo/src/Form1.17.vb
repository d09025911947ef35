Option Explicit On
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.Office.Interop

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button115_Click(sender As Object, e As EventArgs) Handles Button115.Click
        OpenFileDialog4.ShowDialog()
        If Trim(OpenFileDialog4.FileName) = "" Then Exit Sub
        TextBox88.Text = Trim(OpenFileDialog4.FileName)
        ' DoEvents processes pending window messages so the chosen path is painted in TextBox88
        ' before Excel starts and the UI thread blocks.
        Application.DoEvents()

        ' Any error in the Excel work jumps to ErrorExcel, which stores it here and resumes at
        ' Limpiar. Limpiar closes the workbook and quits Excel, then rethrows the stored error, so
        ' Excel is shut down on both the success and the failure path.
        Dim myExcelError As Exception = Nothing
        On Error GoTo ErrorExcel
        oExcelApplication = New Excel.Application
        oExcelWorkbook = oExcelApplication.Workbooks.Open(OpenFileDialog4.FileName) 'workbook
        ComboBox60.Items.Clear()
        ' For each sheet, finds the last used row and column, deletes every row below and every
        ' column to the right of that block, and lists the sheet's name in ComboBox60.
        For Each oExcelWorksheet In oExcelWorkbook.Worksheets
            With oExcelWorksheet
                myLastRow = 0
                myLastCol = 0
                ' Find with "*" searching backwards from the first cell returns the last non-empty
                ' cell, by rows for the row and by columns for the column. On an empty sheet Find
                ' returns Nothing and reading .Row raises an error. Resume Next swallows that
                ' error, so the value stays at the 0 set just above.
                On Error Resume Next
                myLastRow = .Cells.Find(What:="*", After:=.Cells(1), LookIn:=Excel.XlFindLookIn.xlFormulas, LookAt:=Excel.XlLookAt.xlWhole, SearchOrder:=Excel.XlSearchOrder.xlByRows, SearchDirection:=Excel.XlSearchDirection.xlPrevious).Row
                myLastCol = .Cells.Find(What:="*", After:=.Cells(1), LookIn:=Excel.XlFindLookIn.xlFormulas, LookAt:=Excel.XlLookAt.xlWhole, SearchOrder:=Excel.XlSearchOrder.xlByColumns, SearchDirection:=Excel.XlSearchDirection.xlPrevious).Column
                On Error GoTo ErrorExcel

                ' A zero in either value means the sheet has no data, and all its columns are
                ' deleted. Example: the last data is at row 10, column 5, so rows 11 to the
                ' sheet's end and columns 6 to the end are removed.
                If (myLastRow * myLastCol) = 0 Then
                    .Columns.Delete()
                Else
                    .Range(.Cells(myLastRow + 1, 1), .Cells(.Rows.Count, 1)).EntireRow.Delete()
                    .Range(.Cells(1, myLastCol + 1), .Cells(1, .Columns.Count)).EntireColumn.Delete()
                End If
                ComboBox60.Items.Add(.Name)
            End With
        Next oExcelWorksheet

Limpiar:
        On Error Resume Next
        ' Close(False) discards changes, so the row and column deletions above are not written
        ' back to the file on disk. Resume Next here keeps a failure while closing from hiding the
        ' stored error.
        If oExcelWorkbook IsNot Nothing Then oExcelWorkbook.Close(False)
        oExcelWorkbook = Nothing
        If oExcelApplication IsNot Nothing Then oExcelApplication.Quit()
        oExcelApplication = Nothing
        On Error GoTo 0
        If myExcelError IsNot Nothing Then Throw myExcelError
        Exit Sub
ErrorExcel:
        myExcelError = Err.GetException()
        Resume Limpiar

    End Sub

    Private Sub Button116_Click(sender As Object, e As EventArgs) Handles Button116.Click
        ' Only raises the PararImportacion flag. This handler stops nothing directly.
        PararImportacion = True
    End Sub


    Private Sub Button114_Click(sender As Object, e As EventArgs) Handles Button114.Click
        ' Builds the help text describing the import sheet's layout: article code, article name,
        ' then any number of (field code, field value) column pairs.
        Dim Mensaje As String = ""
        Mensaje &= "          Primera columna: código del articulo "
        Mensaje &= vbCrLf & "          Segunda columna: nombre del articulo "
        Mensaje &= vbCrLf & "          Tercera columna: código del campo adicional "
        Mensaje &= vbCrLf & "          Cuarta columna: valor del campo adicional "
        Mensaje &= vbCrLf & "          Siguientes columnas: resto de campos adicionales "
        Mensaje &= vbCrLf & "          en parejas de dos igual que la columna tres y cuatro"
        Mensaje &= vbCrLf & "          Los títulos de las columnas son opcionales. "
        myLog_msgBox(Mensaje)
    End Sub

    Private Sub DataGridView17_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView17.CellContentDoubleClick
        Dim Ruta As String = Servidor
        Dim Archivo As String = ""
        ' The cell's ToolTipText holds the full path of the image last loaded into that row. It is
        ' split at the last backslash to preset the dialog: "C:\fotos\a.jpg" gives folder
        ' "C:\fotos" and file "a.jpg". With no backslash, or one only at position 0, the folder
        ' stays Servidor and the file name stays empty.
        If DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim.LastIndexOf("\") > 0 Then
            Ruta = Strings.Left(DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim, DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim.LastIndexOf("\"))
            Archivo = Strings.Right(DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim, DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim.Length - DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText.Trim.LastIndexOf("\") - 1)
        End If
        ' Dir with the Directory attribute is non-empty only when the folder exists, so a missing
        ' folder leaves InitialDirectory unchanged.
        If Dir(Ruta, FileAttribute.Directory) <> "" Then OpenFileDialog3.InitialDirectory = Ruta
        OpenFileDialog3.FileName = Archivo
        OpenFileDialog3.ShowDialog()

        If Dir(OpenFileDialog3.FileName, FileAttribute.Normal) <> "" And OpenFileDialog3.FileName <> "" Then
            ' The path is cut to LongitudImagen characters. A longer path therefore names a file
            ' that does not exist, which is why the else branch blames path length.
            If File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                ' The extension test is case-insensitive and reads the last 3 or 4 characters, so
                ' both ".JPG" and ".jpeg" pass.
                If LCase(Strings.Right(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen), 3)) = "jpg" Or LCase(Strings.Right(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen), 4)) = "jpeg" Then
                    Dim Imagen As Image
                    If File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                        ' Image.FromFile keeps the file locked until the image is disposed.
                        ' Copying it into a new Bitmap and disposing the original leaves the grid
                        ' holding an image that does not lock the file.
                        Using myImagenArchivo As Image = Image.FromFile(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                            Imagen = New Bitmap(myImagenArchivo)
                        End Using
                    Else
                        Imagen = Nothing
                    End If


                    ' The old image is taken before it is replaced and disposed only after the
                    ' cell points to the new one, so the grid never shows a disposed image.
                    Dim myImagenAnterior As Image = TryCast(DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").Value, Image)
                    DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").Value = Imagen
                    If myImagenAnterior IsNot Nothing Then myImagenAnterior.Dispose()

                    ' The row height keeps the picture's aspect ratio at the column's width. A
                    ' 200-pixel column and an 800x600 image give (200*600)/800 = 150.
                    Dim myAlto As Integer = (DataGridView17.Columns("OtrasImagenes").Width * Imagen.Height) / Imagen.Width
                    DataGridView17.Rows(e.RowIndex).Height = myAlto
                    ' Storing the path here lets the next double-click preset the dialog to this
                    ' file.
                    DataGridView17.Rows(e.RowIndex).Cells("OtrasImagenes").ToolTipText = Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)
                Else
                    myLog_msgBox("Solo se pueden seleccionar imegenes *.jpg o *.jpeg")
                End If
            Else
                myLog_msgBox("No se encontró el archivo '" & Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen) & "'. Comprueba si la ruta es demasiado larga")
            End If
        End If
    End Sub

    Private Sub DataGridView17_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView17.RowEnter
        ' The caption carries the 1-based row number that Button118_Click parses back. Entering
        ' row index 2 shows "Borrar: 3".
        Button118.Text = "Borrar: " & e.RowIndex + 1
    End Sub

    Private Sub Button118_Click(sender As Object, e As EventArgs) Handles Button118.Click
        If DataGridView17.Rows.Count = 0 Then Exit Sub
        ' A caption without a number after "Borrar: " makes the click do nothing. Otherwise the
        ' number minus one is the row index to remove.
        If IsNumeric(Button118.Text.Replace("Borrar: ", "")) Then
            If myLog_msgBox("Deseas borrar la imagen número: " & Button118.Text.Replace("Borrar: ", ""), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The image is read before the row is removed so it can still be disposed afterwards.
            Dim myImagenBorrada As Image = TryCast(DataGridView17.Rows(Val(Button118.Text.Replace("Borrar: ", "")) - 1).Cells("OtrasImagenes").Value, Image)
            DataGridView17.Rows.RemoveAt(Val(Button118.Text.Replace("Borrar: ", "")) - 1)
            If myImagenBorrada IsNot Nothing Then myImagenBorrada.Dispose()
        End If
    End Sub

    Private Sub PictureBox10_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox10.DoubleClick

        Dim myRuta As String = Servidor

        ' When Servidor is Nothing, the folder falls back to myDir. The tooltip path below, when
        ' present, overrides both.
        If IsNothing(myRuta) Then
            myRuta = myDir
        End If
        Dim Archivo As String = ""
        If ToolTip1.GetToolTip(PictureBox10).ToString.Trim.LastIndexOf("\") > 0 Then
            myRuta = Strings.Left(ToolTip1.GetToolTip(PictureBox10).ToString.Trim, ToolTip1.GetToolTip(PictureBox10).ToString.Trim.LastIndexOf("\"))
            Archivo = Strings.Right(ToolTip1.GetToolTip(PictureBox10).ToString.Trim, ToolTip1.GetToolTip(PictureBox10).ToString.Trim.Length - ToolTip1.GetToolTip(PictureBox10).ToString.Trim.LastIndexOf("\") - 1)
        End If
        If Dir(myRuta, FileAttribute.Directory) <> "" Then OpenFileDialog3.InitialDirectory = myRuta
        OpenFileDialog3.FileName = Archivo
        OpenFileDialog3.ShowDialog()

        If Dir(OpenFileDialog3.FileName, FileAttribute.Normal) <> "" And OpenFileDialog3.FileName <> "" Then
            If File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                ' Unlike the grid handlers, there is no jpg/jpeg filter here. Any file
                ' PictureBox.Load cannot decode is reported through the Catch instead.
                Try
                    PictureBox10.Load(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    ToolTip1.SetToolTip(PictureBox10, Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                Catch ex As Exception
                    myLog_msgBox("No se pudo cargar la imagen '" & Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen) & "': " & ex.Message)
                End Try
            Else
                myLog_msgBox("No se encontró el archivo '" & Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen) & "'. Comprueba si la ruta es demasiado larga")
            End If
        End If


    End Sub

    Private Sub Button119_Click(sender As Object, e As EventArgs) Handles Button119.Click

        OpenFileDialog3.ShowDialog()
        If Dir(OpenFileDialog3.FileName, FileAttribute.Normal) <> "" And OpenFileDialog3.FileName <> "" Then
            Dim myNewNumLinea As Integer = 1
            Application.DoEvents()
            ' The new line number comes from myERP for the article in TextBox39. It is requested
            ' before the file checks below, so it is fetched even when the file is later rejected.
            myNewNumLinea = myERP.getErp_NumNuevaLineaArt_foto(TextBox39.Text)
            If File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                If LCase(Strings.Right(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen), 3)) = "jpg" Or LCase(Strings.Right(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen), 4)) = "jpeg" Then
                    Dim Imagen As Image
                    If File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) Then
                        Using myImagenArchivo As Image = Image.FromFile(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                            Imagen = New Bitmap(myImagenArchivo)
                        End Using
                    Else
                        Imagen = Nothing
                    End If
                    ' The row is added as (image, line number), in the grid's column order.
                    DataGridView17.Rows.Add(Imagen, myNewNumLinea)

                    Dim myAlto As Integer = (DataGridView17.Columns("OtrasImagenes").Width * Imagen.Height) / Imagen.Width
                    DataGridView17.Rows(DataGridView17.RowCount - 1).Height = myAlto
                    DataGridView17.Rows(DataGridView17.RowCount - 1).Cells("OtrasImagenes").ToolTipText = Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)
                    ' Making the new row current moves selection to it, which fires RowEnter and
                    ' updates Button118's caption to this row.
                    DataGridView17.CurrentCell = DataGridView17.Rows(DataGridView17.RowCount - 1).Cells("OtrasImagenes")
                Else
                    myLog_msgBox("Solo se pueden seleccionar imegenes *.jpg o *.jpeg")
                End If
            End If

        End If

    End Sub

    Private Sub Button65_Click(sender As Object, e As EventArgs) Handles Button65.Click
        MarcaAgua.Visible = True
        MarcaAgua.Show()
    End Sub

    Private Sub Button120_Click(sender As Object, e As EventArgs) Handles Button120.Click
        ' InputBox returns an empty string on Cancel, which the empty check below treats as no
        ' code given.
        Dim myCodigo As String = InputBox("Introduce el código de producto deseado", "Código de producto")
        Dim myNombre As String = ""

        If myCodigo.Trim <> "" Then
            myNombre = myCodigo.Trim & "-" & "Nombre sin definir"
        Else
            myLog_msgBox("No se ha indicado código de producto")
            Exit Sub
        End If

        Application.DoEvents()
        ' Each single quote is rewritten as '+char(39)+' before the code reaches myERP, so
        ' "O'Neil" becomes "O'+char(39)+'Neil". Only this lookup argument gets an extra closing
        ' quote appended; the insert arguments do not.
        Dim dr As SqlDataReader = myERP.getErp_articulos(myCodigo.Trim.Replace("'", "'+char(39)+'") & "'")
        ' The reader is closed on both branches before any other myERP call is made. When the code
        ' already exists, Button56_Click shows that product instead of inserting a new one.
        If dr.Read Then
            dr.Close()
            myLog_msgBox("El código indicado ya existe. A continuación se muestra el producto")
            TextBox39.Text = myCodigo.Trim
            Application.DoEvents()
            Button56_Click(sender, e)
            Exit Sub
        End If
        dr.Close()

        ' The new article is inserted with a placeholder name such as "ABC-Nombre sin definir".
        ' Button66_Click then runs with the new code in TextBox39.
        myERP.getErp_Insertararticulo_barra_pvp_multicam(myCodigo.Trim.Replace("'", "'+char(39)+'"), myNombre.Trim.Replace("'", "'+char(39)+'"))
        Application.DoEvents()


        TextBox39.Text = myCodigo.Trim
        Application.DoEvents()
        Button66_Click(sender, e)

    End Sub

    Private Sub TextBox45_Validating(sender As Object, e As CancelEventArgs) Handles TextBox45.Validating
        ' Val reads only the leading number, so text with no leading number counts as 0 and is
        ' left as typed. "12000000" is replaced by 10000000.
        If Val(TextBox45.Text) > 10000000 Then
            TextBox45.Text = 10000000
        End If
    End Sub

    Private Sub TextBox49_Validating(sender As Object, e As CancelEventArgs) Handles TextBox49.Validating
        If Val(TextBox49.Text) > 10000000 Then
            TextBox49.Text = 10000000
        End If
    End Sub

    Private Sub TextBox89_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox89.KeyDown
        ' SuppressKeyPress keeps Enter, Up and Down from reaching the text box. Enter runs the
        ' Button56 search with a Nothing EventArgs, and the arrows move the selection in
        ' DataGridView19 while focus stays in TextBox89.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Button56_Click(sender, Nothing)
        End If

        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            If DataGridView19.RowCount > 0 Then
                If DataGridView19.SelectedRows.Count > 0 Then
                    Dim myIndex As Integer = DataGridView19.SelectedRows(0).Index
                    ' The index checks stop at the first and last rows. The selected row is then
                    ' scrolled to the top of the visible area.
                    If myIndex <> 0 Then
                        myIndex -= 1
                        DataGridView19.Rows(myIndex).Selected = True
                        DataGridView19.FirstDisplayedScrollingRowIndex = DataGridView19.SelectedRows(0).Index
                    End If
                End If
            End If
        End If

        If e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            If DataGridView19.RowCount > 0 Then
                If DataGridView19.SelectedRows.Count > 0 Then
                    Dim myIndex As Integer = DataGridView19.SelectedRows(0).Index
                    If myIndex <> DataGridView19.RowCount - 1 Then
                        myIndex += 1
                        DataGridView19.Rows(myIndex).Selected = True
                        DataGridView19.FirstDisplayedScrollingRowIndex = DataGridView19.SelectedRows(0).Index
                    End If
                End If
            End If
        End If
    End Sub

End Class
