''' <summary>
''' Holds no members or handlers, so the class adds no behaviour here.
''' </summary>
Public Class Form10

End Class
