Public Class Form12

    ''' <summary>
    ''' Form1.Button93_Click loads the three combos (join Y/O, field, operator) and one grid row
    ''' per filter line of Form1.TextBox23 (join, field code, operator code, value). Añadir adds
    ''' the combos' codes and the value as a row, Quitar removes the selected rows, and the cells
    ''' can be edited. Aceptar writes the rows back as "join·|#|·field·|#|·operator·|#|·value"
    ''' lines, each ending in vbCrLf, the text TextBox23_TextChanged shows and the category keeps
    ''' as AdicionalesEw. Rows without a field or an operator are left out.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGridView2.EndEdit()
        Dim texto As String = ""
        For Each fila As DataGridViewRow In DataGridView2.Rows
            If Not fila.IsNewRow AndAlso Trim(fila.Cells(1).Value) <> "" AndAlso Trim(fila.Cells(2).Value) <> "" Then
                texto &= Trim(fila.Cells(0).Value) & "·|#|·" & Trim(fila.Cells(1).Value) & "·|#|·" & Trim(fila.Cells(2).Value) & "·|#|·" & Trim(fila.Cells(3).Value) & vbCrLf
            End If
        Next
        Form1.TextBox23.Text = texto
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Convert.ToString(CaNombre.SelectedValue) = "" Or Convert.ToString(Condicion.SelectedValue) = "" Then Exit Sub
        DataGridView2.Rows.Add(Convert.ToString(SumaFiltroOpcion.SelectedValue), CaNombre.SelectedValue, Condicion.SelectedValue, TextBox1.Text)
        TextBox1.Text = ""
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        For Each fila As DataGridViewRow In DataGridView2.SelectedRows
            If Not fila.IsNewRow Then DataGridView2.Rows.Remove(fila)
        Next
    End Sub

End Class
