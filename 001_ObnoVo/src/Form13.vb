Public Class Form13

    ''' <summary>
    ''' Form1.TextBox90_Click fills the list with "codigo-nombre" items, ticking the warehouses
    ''' already in Form1.TextBox90. The ticked codes go back there quoted and comma-separated, e.g.
    ''' "'01','03'", the form the stock queries put inside "almacen not in (...)"; GUARDAR saves
    ''' it as AlmacenesExcluir.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lista As String = ""
        For Each item As Object In CheckedListBox1.CheckedItems
            If lista <> "" Then lista &= ","
            lista &= "'" & Split(item.ToString, "-")(0) & "'"
        Next
        Form1.TextBox90.Text = lista
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
