''' <summary>
''' Small form whose first button runs Form1's Button89 handler and whose second minimizes and hides
''' it.
''' </summary>
Public Class Form11


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1's handler receives this form's button as sender.
        Form1.Button89_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

End Class
