''' <summary>
''' Contains no members or event handlers, so it defines no behaviour here.
''' </summary>
Public Class Form2

End Class
