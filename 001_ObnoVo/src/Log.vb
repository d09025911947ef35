''' <summary>
''' Declares an empty Log class with no fields or methods of its own.
''' </summary>
Public Class Log

End Class
