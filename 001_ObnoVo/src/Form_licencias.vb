''' <summary>
''' Declares this form class with no members or event handlers of its own.
''' </summary>
Public Class Form_licencias

End Class
