' Declares Windows Forms control fields (labels, buttons, combo boxes, check boxes, text boxes,
' group boxes, a tab control and tab pages) on the Form1 partial class, which inherits Form. Every
' field is Friend WithEvents, so code in the same assembly can reach it, and methods that declare
' Handles on it receive its events. Each field holds Nothing until a control instance is assigned
' to it.
Imports System.Data.OleDb.OleDbConnection
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Drawing.Imaging
Imports WinSCP
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Productos 18-02-2021"

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches the Handles-bound methods from the
    ''' old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents TabPageImagenes As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents ComboBox44 As System.Windows.Forms.ComboBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents ComboBox43 As System.Windows.Forms.ComboBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents ComboBox47 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabControl field and TabPage fields stay independent until each page is added to the
    ''' control's TabPages collection.
    ''' </summary>
    Friend WithEvents TabControl11 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage33 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage34 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
#End Region

End Class
