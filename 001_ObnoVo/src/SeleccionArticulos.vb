Public Class SeleccionArticulos

    ''' <summary>
    ''' Form1.Button125_Click binds DataGridView1 to TablaTodosArticulosSeleccionar (seleccionado,
    ''' articulo, nombre, familia, subfamilia, marca) with the category's articles at 1, and ticks
    ''' RadioButton1 when there are any. Aceptar hands the ticks to GuardarAsignacionProductos,
    ''' which stores them for the selected category in DtCategoriasArticulos.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GuardarAsignacionProductos()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ' Button125 disables Form1 while the articles are chosen.
    Private Sub SeleccionArticulos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VistaArticulos() IsNot Nothing Then VistaArticulos().RowFilter = ""
        Form1.Enabled = True
    End Sub

    ' seleccionado is a 0/1 number, which the check box cell does not show or toggle by itself
    ' under Mono; the grid is read-only and the tick is drawn and switched here.
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        If e.RowIndex < 0 OrElse DataGridView1.Columns(e.ColumnIndex).Name <> "seleccionado" Then Exit Sub
        e.PaintBackground(e.ClipBounds, True)
        Dim estado As VisualStyles.CheckBoxState = IIf(Val(Convert.ToString(e.Value)) = 1, VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal)
        CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2), estado)
        e.Handled = True
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 AndAlso DataGridView1.Columns(e.ColumnIndex).Name = "seleccionado" Then CambiarSeleccion(e.RowIndex)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Space AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            CambiarSeleccion(DataGridView1.CurrentRow.Index)
            e.Handled = True
        End If
    End Sub

    Private Sub CambiarSeleccion(fila As Integer)
        Dim celda As DataGridViewCell = DataGridView1.Rows(fila).Cells("seleccionado")
        celda.Value = IIf(Val(Convert.ToString(celda.Value)) = 1, 0, 1)
        DataGridView1.Invalidate()
    End Sub

    ' RadioButton1 shows only the ticked articles, RadioButton2 all of them.
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If VistaArticulos() Is Nothing Then Exit Sub
        VistaArticulos().RowFilter = IIf(RadioButton1.Checked, "seleccionado=1", "")
    End Sub

    Private Function VistaArticulos() As DataView
        If TypeOf DataGridView1.DataSource Is DataTable Then Return CType(DataGridView1.DataSource, DataTable).DefaultView
        Return TryCast(DataGridView1.DataSource, DataView)
    End Function

End Class
