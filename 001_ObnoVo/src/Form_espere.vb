Public Class Form_espere

    ' Callers show this window and then keep the UI thread busy, so it is painted at once
    ' instead of waiting for the next message loop.
    Private Sub Form_espere_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Me.Refresh()
    End Sub

    ' The status text is set from inside long loops; the box repaints at each change.
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Me.Visible Then TextBox1.Refresh()
    End Sub

End Class
