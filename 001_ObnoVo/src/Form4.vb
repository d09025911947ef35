Public Class Form4

    ''' <summary>
    ''' Form1's Button48-51 fill DataGridView1 for TipoMultiAsignacion: column 0 the tick,
    ''' column 1 the ERP code, column 2 its name: unbound rows Rows.Add(tick, codigo, nombre), or a
    ''' table with a Boolean seleccionado, codigo and nombre (Mono's check box cell shows and
    ''' toggles Boolean values only). Aceptar hands the ticks to GuardarMultiAsignaciones,
    ''' which stores them for the selected category in DtCategoriasMultAsign.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGridView1.EndEdit()
        GuardarMultiAsignaciones()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ' A tick is committed as soon as it is clicked, not when the cell is left.
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        If DataGridView1.IsCurrentCellDirty Then DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

End Class
