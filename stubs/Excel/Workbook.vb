' Stand-in for Excel's Workbook and Sheets objects (Excel is not available here): what ObnoVo calls
' (Worksheets enumerated with For Each, ActiveSheet, Close), over a ClosedXML workbook.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Class Workbook

        Private ReadOnly _coleccion As Workbooks
        Friend Libro As XLWorkbook
        Friend Ruta As String

        Friend Sub New(coleccion As Workbooks, libro As XLWorkbook, ruta As String)
            _coleccion = coleccion
            Me.Libro = libro
            Me.Ruta = ruta
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Dim hoja As IXLWorksheet = Libro.Worksheets.FirstOrDefault(Function(h) h.TabActive)
                If hoja Is Nothing Then hoja = Libro.Worksheets.First()
                Return New Worksheet(Me, hoja)
            End Get
        End Property

        ' SaveChanges True writes the workbook back to its file first; False or omitted drops the changes.
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If Libro Is Nothing Then Return
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then
                If Ruta Is Nothing Then Throw New InvalidOperationException("El libro no se ha guardado nunca: use SaveAs.")
                Libro.SaveAs(Ruta)
            End If
            Libro.Dispose()
            Libro = Nothing
            _coleccion.Abiertos.Remove(Me)
        End Sub

        Friend Function XL() As XLWorkbook
            If Libro Is Nothing Then Throw New InvalidOperationException("El libro está cerrado.")
            Return Libro
        End Function

    End Class

    ' The workbook's sheets in tab order.
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly _libro As Workbook

        Friend Sub New(libro As Workbook)
            _libro = libro
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _libro.XL().Worksheets.Select(Function(h) New Worksheet(_libro, h)).ToList().GetEnumerator()
        End Function

    End Class

End Namespace
