''' <summary>
''' Declares no fields, methods or handlers, so it contributes no behaviour here.
''' </summary>
Public Class Form3

End Class
