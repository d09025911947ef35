' Handles the save button by calling DB_details_save, with a wait form shown during the save
' except in console mode.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports WinSCP

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub GUARDAR_Click(sender As Object, e As EventArgs) Handles GUARDAR.Click
        If Not modoConsola Then Form_espere.Show()
        DB_details_save(True)
        ' Uses the same console-mode check as the show call, so the form is hidden only when it
        ' was shown.
        If Not modoConsola Then Form_espere.Hide()
    End Sub

End Class
