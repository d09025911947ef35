' Stand-in for Excel's Worksheet object (Excel is not available here): what ObnoVo calls (Name, Range(a[, b]),
' Cells, Rows, Columns, SaveAs), over a ClosedXML worksheet. Rows and columns are 1-based as in Excel.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Class Worksheet

        Friend ReadOnly Libro As Workbook
        Private _hoja As IXLWorksheet

        Friend Sub New(libro As Workbook, hoja As IXLWorksheet)
            Me.Libro = libro
            _hoja = hoja
        End Sub

        Friend ReadOnly Property XL As IXLWorksheet
            Get
                If _hoja Is Nothing Then Throw New InvalidOperationException("La hoja ya no está disponible.")
                Return _hoja
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return XL.Name
            End Get
        End Property

        ' Cell1 is an address ("A1", "A1:C3", "2:2", "B:B") or a Range; with Cell2 the result spans both.
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a As Range = Excel.Range.Desde(Me, Cell1)
                If Cell2 Is Nothing Then Return a
                Dim b As Range = Excel.Range.Desde(Me, Cell2)
                Return New Range(Me, Math.Min(a.Row, b.Row), Math.Min(a.Column, b.Column),
                                 Math.Max(a.UltimaFila, b.UltimaFila), Math.Max(a.UltimaColumna, b.UltimaColumna), TipoRango.Celdas)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, TipoRango.Celdas)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, TipoRango.Filas)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, TipoRango.Columnas)
            End Get
        End Property

        ' Writes the whole workbook to Filename (.xlsx), which becomes the workbook's file.
        Public Sub SaveAs(Filename As String)
            Libro.XL().SaveAs(Filename)
            Libro.Ruta = Filename
        End Sub

    End Class

End Namespace
