Public Class Form9

    ''' <summary>
    ''' Form1.TextBox1_Click fills the list with "codigo-nombre" items, ticking the price lists
    ''' already in Form1.TextBox1. The ticked codes go back there quoted and comma-separated, e.g.
    ''' "'01','03'", the form the price-list query puts inside "not in (...)"; GUARDAR saves it as
    ''' TarifasExcluir.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lista As String = ""
        For Each item As Object In CheckedListBox1.CheckedItems
            If lista <> "" Then lista &= ","
            lista &= "'" & Split(item.ToString, "-")(0) & "'"
        Next
        Form1.TextBox1.Text = lista
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
