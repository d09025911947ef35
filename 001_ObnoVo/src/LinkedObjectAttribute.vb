''' <summary>
''' Attribute recording a linked control's name and a type name, inferring the type from the name
''' when none is given.
''' </summary>
Public Class LinkedObjectAttribute
    Inherits Attribute
    Sub New(ByVal a As String, Optional ByVal t As String = "")
        Thelinkedobject = a
        ' Matching ignores case, later matches overwrite earlier ones, and with no match the type
        ' stays empty.
        If t = "" Then
            If a.ToLower.Contains("combobox") Then t = Form1.ComboBox1.GetType.ToString
            If a.ToLower.Contains("textbox") Then t = Form1.TextBox1.GetType.ToString
            If a.ToLower.Contains("checkbox") Then t = Form1.CheckBox1.GetType.ToString
        End If
        Thelinkedobjecttype = t

    End Sub
    Public Property Thelinkedobject As String
    Public Property Thelinkedobjecttype As String

End Class
