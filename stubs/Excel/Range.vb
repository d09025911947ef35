' Stand-in for Excel's Range and Font objects (Excel is not available here): what ObnoVo calls on ranges
' (default Item(row[, col]) get and set, Value, Row, Column, Count, EntireRow, EntireColumn, Columns, Find,
' Delete, AutoFit, Select, Font.FontStyle/Size, NumberFormat), done on the cells of a ClosedXML worksheet.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ' Whether a range stands for cells, whole rows (Rows, EntireRow) or whole columns (Columns, EntireColumn):
    ' it decides what Count counts, what a single index picks, and what Delete and AutoFit act on.
    Friend Enum TipoRango
        Celdas
        Filas
        Columnas
    End Enum

    Public Class Range

        Private ReadOnly _hoja As Worksheet
        Private ReadOnly _f1, _c1, _f2, _c2 As Integer
        Private ReadOnly _tipo As TipoRango

        Friend Sub New(hoja As Worksheet, f1 As Integer, c1 As Integer, f2 As Integer, c2 As Integer, tipo As TipoRango)
            If f1 < 1 OrElse c1 < 1 OrElse f2 > XLHelper.MaxRowNumber OrElse c2 > XLHelper.MaxColumnNumber OrElse f1 > f2 OrElse c1 > c2 Then
                Throw New ArgumentOutOfRangeException("Rango fuera de la hoja: " & f1 & "," & c1 & ":" & f2 & "," & c2)
            End If
            _hoja = hoja : _f1 = f1 : _c1 = c1 : _f2 = f2 : _c2 = c2 : _tipo = tipo
        End Sub

        ' A Range itself, or an A1-style address on the sheet.
        Friend Shared Function Desde(hoja As Worksheet, celda As Object) As Range
            If TypeOf celda Is Range Then Return DirectCast(celda, Range)
            Return Direccion(hoja, CStr(celda), 0, 0, TipoRango.Celdas)
        End Function

        ' "A1", "$B$2", "A1:C3", "2:5" (whole rows), "B:D" (whole columns), shifted by the given offsets.
        Private Shared Function Direccion(hoja As Worksheet, texto As String, df As Integer, dc As Integer, tipo As TipoRango) As Range
            Dim partes() As String = texto.Replace("$", "").Trim().Split(":"c)
            If partes.Length > 2 Then Throw New ArgumentException("Dirección no válida: " & texto)
            Dim a = Punto(partes(0), texto)
            Dim b = If(partes.Length = 2, Punto(partes(1), texto), a)
            Dim f1 = If(a.Item1 = 0, 1, Math.Min(a.Item1, b.Item1))
            Dim f2 = If(a.Item1 = 0, XLHelper.MaxRowNumber, Math.Max(a.Item1, b.Item1))
            Dim c1 = If(a.Item2 = 0, 1, Math.Min(a.Item2, b.Item2))
            Dim c2 = If(a.Item2 = 0, XLHelper.MaxColumnNumber, Math.Max(a.Item2, b.Item2))
            If (a.Item1 = 0) <> (b.Item1 = 0) OrElse (a.Item2 = 0) <> (b.Item2 = 0) Then Throw New ArgumentException("Dirección no válida: " & texto)
            If a.Item1 = 0 Then Return New Range(hoja, f1, c1 + dc, f2, c2 + dc, If(tipo = TipoRango.Celdas, TipoRango.Celdas, TipoRango.Columnas))
            If a.Item2 = 0 Then Return New Range(hoja, f1 + df, c1, f2 + df, c2, If(tipo = TipoRango.Celdas, TipoRango.Celdas, TipoRango.Filas))
            Return New Range(hoja, f1 + df, c1 + dc, f2 + df, c2 + dc, TipoRango.Celdas)
        End Function

        ' One end of an address: (row, column), 0 where the part is missing ("B" or "7").
        Private Shared Function Punto(parte As String, texto As String) As Tuple(Of Integer, Integer)
            Dim m As Match = Regex.Match(parte.Trim(), "^([A-Za-z]{0,3})([0-9]{0,7})$")
            If Not m.Success OrElse parte.Trim() = "" Then Throw New ArgumentException("Dirección no válida: " & texto)
            Dim columna As Integer = If(m.Groups(1).Value = "", 0, XLHelper.GetColumnNumberFromLetter(m.Groups(1).Value))
            Dim fila As Integer = If(m.Groups(2).Value = "", 0, Integer.Parse(m.Groups(2).Value))
            Return Tuple.Create(fila, columna)
        End Function

        Friend ReadOnly Property UltimaFila As Integer
            Get
                Return _f2
            End Get
        End Property

        Friend ReadOnly Property UltimaColumna As Integer
            Get
                Return _c2
            End Get
        End Property

        Private ReadOnly Property XL As IXLWorksheet
            Get
                Return _hoja.XL
            End Get
        End Property

        Private ReadOnly Property Alto As Integer
            Get
                Return _f2 - _f1 + 1
            End Get
        End Property

        Private ReadOnly Property Ancho As Integer
            Get
                Return _c2 - _c1 + 1
            End Get
        End Property

        ' Cells(r, c): the cell r rows and c columns into this range, counting from 1.
        ' One number: the n-th row of Rows, the n-th column of Columns, or the n-th cell reading across then down.
        ' A string: an address inside this range ("1:1" on Rows is its first row).
        ' Setting it sets that cell's value, as Excel does through the default property.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return Elemento(RowIndex, ColumnIndex)
            End Get
            Set(valor As Object)
                Elemento(RowIndex, ColumnIndex).Value = valor
            End Set
        End Property

        Private Function Elemento(RowIndex As Object, ColumnIndex As Object) As Range
            If ColumnIndex IsNot Nothing Then
                Dim f = _f1 + CInt(RowIndex) - 1, c = _c1 + CInt(ColumnIndex) - 1
                Return New Range(_hoja, f, c, f, c, TipoRango.Celdas)
            End If
            If TypeOf RowIndex Is String Then Return Direccion(_hoja, CStr(RowIndex), _f1 - 1, _c1 - 1, _tipo)
            Dim n As Long = CLng(RowIndex)
            Select Case _tipo
                Case TipoRango.Filas
                    Return New Range(_hoja, CInt(_f1 + n - 1), _c1, CInt(_f1 + n - 1), _c2, TipoRango.Filas)
                Case TipoRango.Columnas
                    Return New Range(_hoja, _f1, CInt(_c1 + n - 1), _f2, CInt(_c1 + n - 1), TipoRango.Columnas)
                Case Else
                    Dim f = CInt(_f1 + (n - 1) \ Ancho), c = CInt(_c1 + (n - 1) Mod Ancho)
                    Return New Range(_hoja, f, c, f, c, TipoRango.Celdas)
            End Select
        End Function

        ' One cell: its value (Nothing when empty, Double for numbers, String, Boolean, Date).
        ' Several cells: a 1-based (rows, columns) array of those values. Setting it fills every cell.
        Public Property Value As Object
            Get
                If Alto = 1 AndAlso Ancho = 1 Then Return Leer(XL.Cell(_f1, _c1))
                Dim tabla = Array.CreateInstance(GetType(Object), New Integer() {Alto, Ancho}, New Integer() {1, 1})
                For Each c As IXLCell In XL.Range(_f1, _c1, _f2, _c2).CellsUsed()
                    tabla.SetValue(Leer(c), c.Address.RowNumber - _f1 + 1, c.Address.ColumnNumber - _c1 + 1)
                Next
                Return tabla
            End Get
            Set(valor As Object)
                For f = _f1 To _f2
                    For c = _c1 To _c2
                        Escribir(XL.Cell(f, c), valor)
                    Next
                Next
            End Set
        End Property

        Private Shared Function Leer(c As IXLCell) As Object
            Dim v As XLCellValue = c.Value
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return v.GetBoolean()
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Text : Return v.GetText()
                Case XLDataType.DateTime : Return v.GetDateTime()
                Case XLDataType.TimeSpan : Return v.GetTimeSpan().TotalDays
                Case Else : Return v.ToString()
            End Select
        End Function

        ' As Excel does with a value set from code: an empty string empties the cell and a string that
        ' reads as a number in the current culture is stored as that number, unless the cell is formatted as text.
        Private Shared Sub Escribir(c As IXLCell, valor As Object)
            If valor Is Nothing OrElse TypeOf valor Is DBNull Then
                c.Value = Blank.Value
                Return
            End If
            Select Case Type.GetTypeCode(valor.GetType())
                Case TypeCode.Boolean
                    c.Value = CBool(valor)
                Case TypeCode.DateTime
                    c.Value = CDate(valor)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    c.Value = CDbl(valor)
                Case Else
                    Dim texto As String = valor.ToString()
                    Dim numero As Double
                    If texto = "" Then
                        c.Value = Blank.Value
                    ElseIf c.Style.NumberFormat.Format <> "@" AndAlso Double.TryParse(texto, NumberStyles.Float, CultureInfo.CurrentCulture, numero) Then
                        c.Value = numero
                    Else
                        c.Value = texto
                    End If
            End Select
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return _f1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return _c1
            End Get
        End Property

        ' Rows counts rows, Columns counts columns, any other range counts cells.
        Public ReadOnly Property Count As Integer
            Get
                Select Case _tipo
                    Case TipoRango.Filas : Return Alto
                    Case TipoRango.Columnas : Return Ancho
                    Case Else : Return CInt(CLng(Alto) * Ancho)
                End Select
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(_hoja, _f1, 1, _f2, XLHelper.MaxColumnNumber, TipoRango.Filas)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(_hoja, 1, _c1, XLHelper.MaxRowNumber, _c2, TipoRango.Columnas)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(_hoja, _f1, _c1, _f2, _c2, TipoRango.Columnas)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        ' The cells' number format; with "@" (text) a value set afterwards stays text, as in Excel.
        Public Property NumberFormat As Object
            Get
                Return EstiloPrimeraCelda.NumberFormat.Format
            End Get
            Set(valor As Object)
                Estilo.NumberFormat.Format = CStr(valor)
            End Set
        End Property

        Friend ReadOnly Property Estilo As IXLStyle
            Get
                Select Case _tipo
                    Case TipoRango.Filas : Return XL.Rows(_f1, _f2).Style
                    Case TipoRango.Columnas : Return XL.Columns(_c1, _c2).Style
                    Case Else : Return XL.Range(_f1, _c1, _f2, _c2).Style
                End Select
            End Get
        End Property

        Friend ReadOnly Property EstiloPrimeraCelda As IXLStyle
            Get
                Return XL.Cell(_f1, _c1).Style
            End Get
        End Property

        ' Looks through the non-empty cells of the range for What, with * and ? as wildcards (~ escapes them),
        ' ignoring case: the whole text (xlWhole) or any part of it (xlPart), of the formula or constant
        ' (xlFormulas) or of the shown value (xlValues). The search starts just past After (by default the
        ' first cell), goes by rows or by columns, forwards or backwards, and wraps round the range, so After
        ' itself comes last. Nothing when no cell matches.
        Public Function Find(What As Object, Optional After As Object = Nothing,
                             Optional LookIn As XlFindLookIn = XlFindLookIn.xlFormulas,
                             Optional LookAt As XlLookAt = XlLookAt.xlPart,
                             Optional SearchOrder As XlSearchOrder = XlSearchOrder.xlByRows,
                             Optional SearchDirection As XlSearchDirection = XlSearchDirection.xlNext) As Range
            Dim patron As New System.Text.StringBuilder()
            Dim buscado As String = CStr(What)
            Dim i As Integer = 0
            While i < buscado.Length
                Dim ch As Char = buscado(i)
                If ch = "~"c AndAlso i + 1 < buscado.Length AndAlso "*?~".IndexOf(buscado(i + 1)) >= 0 Then
                    patron.Append(Regex.Escape(buscado(i + 1).ToString())) : i += 1
                ElseIf ch = "*"c Then
                    patron.Append(".*")
                ElseIf ch = "?"c Then
                    patron.Append(".")
                Else
                    patron.Append(Regex.Escape(ch.ToString()))
                End If
                i += 1
            End While
            Dim expr As String = If(LookAt = XlLookAt.xlWhole, "^(?:" & patron.ToString() & ")$", patron.ToString())
            Dim re As New Regex(expr, RegexOptions.IgnoreCase Or RegexOptions.Singleline)

            Dim porFilas As Boolean = SearchOrder <> XlSearchOrder.xlByColumns
            Dim clave = Function(f As Long, c As Long) As Long
                            Return If(porFilas, f * (XLHelper.MaxColumnNumber + 1) + c, c * (XLHelper.MaxRowNumber + 1) + f)
                        End Function
            Dim inicio As Range = If(After Is Nothing, Me, DirectCast(After, Range))
            Dim claveInicio As Long = clave(inicio.Row, inicio.Column)

            Dim halladas As New List(Of Tuple(Of Long, IXLCell))
            For Each c As IXLCell In XL.Range(_f1, _c1, _f2, _c2).CellsUsed()
                Dim texto As String
                If LookIn = XlFindLookIn.xlValues Then
                    texto = c.GetFormattedString()
                ElseIf c.HasFormula Then
                    texto = "=" & c.FormulaA1
                Else
                    texto = c.Value.ToString()
                End If
                If texto <> "" AndAlso re.IsMatch(texto) Then halladas.Add(Tuple.Create(clave(c.Address.RowNumber, c.Address.ColumnNumber), c))
            Next
            If halladas.Count = 0 Then Return Nothing
            halladas.Sort(Function(x, y) x.Item1.CompareTo(y.Item1))

            Dim hallada As IXLCell
            If SearchDirection = XlSearchDirection.xlPrevious Then
                Dim previa = halladas.LastOrDefault(Function(t) t.Item1 < claveInicio)
                hallada = If(previa IsNot Nothing, previa, halladas.Last()).Item2
            Else
                Dim siguiente = halladas.FirstOrDefault(Function(t) t.Item1 > claveInicio)
                hallada = If(siguiente IsNot Nothing, siguiente, halladas.First()).Item2
            End If
            Dim fila = hallada.Address.RowNumber, col = hallada.Address.ColumnNumber
            Return New Range(_hoja, fila, col, fila, col, TipoRango.Celdas)
        End Function

        ' Whole rows or columns are removed and the ones after them move up or left; other cells move up.
        Public Sub Delete()
            Select Case _tipo
                Case TipoRango.Columnas : XL.Range(_f1, _c1, _f2, _c2).Delete(XLShiftDeletedCells.ShiftCellsLeft)
                Case Else : XL.Range(_f1, _c1, _f2, _c2).Delete(XLShiftDeletedCells.ShiftCellsUp)
            End Select
        End Sub

        ' Widths of columns, or heights of rows, fitted to what their cells hold; empty ones are left as they are.
        Public Sub AutoFit()
            Select Case _tipo
                Case TipoRango.Columnas
                    Dim ultima = XL.LastColumnUsed()
                    If ultima IsNot Nothing AndAlso _c1 <= ultima.ColumnNumber() Then XL.Columns(_c1, Math.Min(_c2, ultima.ColumnNumber())).AdjustToContents()
                Case TipoRango.Filas
                    Dim ultima = XL.LastRowUsed()
                    If ultima IsNot Nothing AndAlso _f1 <= ultima.RowNumber() Then XL.Rows(_f1, Math.Min(_f2, ultima.RowNumber())).AdjustToContents()
                Case Else
                    Throw New InvalidOperationException("AutoFit solo se aplica a filas o columnas enteras.")
            End Select
        End Sub

        ' The range becomes the sheet's selection and its first cell the active cell.
        Public Sub [Select]()
            XL.SelectedRanges.RemoveAll()
            XL.SelectedRanges.Add(XL.Range(_f1, _c1, _f2, _c2))
            XL.Cell(_f1, _c1).SetActive()
        End Sub

    End Class

    Public Class Font

        Private ReadOnly _rango As Range

        Friend Sub New(rango As Range)
            _rango = rango
        End Sub

        ' "Regular", "Bold", "Italic" or "Bold Italic".
        Public Property FontStyle As String
            Get
                Dim f = _rango.EstiloPrimeraCelda.Font
                If f.Bold AndAlso f.Italic Then Return "Bold Italic"
                If f.Bold Then Return "Bold"
                If f.Italic Then Return "Italic"
                Return "Regular"
            End Get
            Set(valor As String)
                Dim f = _rango.Estilo.Font
                f.Bold = valor.IndexOf("Bold", StringComparison.OrdinalIgnoreCase) >= 0
                f.Italic = valor.IndexOf("Italic", StringComparison.OrdinalIgnoreCase) >= 0
            End Set
        End Property

        ' Points.
        Public Property Size As Object
            Get
                Return _rango.EstiloPrimeraCelda.Font.FontSize
            End Get
            Set(valor As Object)
                _rango.Estilo.Font.FontSize = CDbl(valor)
            End Set
        End Property

    End Class

End Namespace
