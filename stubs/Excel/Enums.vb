' Stand-in for the Excel interop assembly (Excel is not available here): the four Xl* enums whose values
' ObnoVo passes to Range.Find (Form1.13.vb, Form1.17.vb), with Excel's numeric values.
Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFindLookIn
        xlFormulas = -4123
        xlValues = -4163
    End Enum

    Public Enum XlLookAt
        xlWhole = 1
        xlPart = 2
    End Enum

    Public Enum XlSearchOrder
        xlByRows = 1
        xlByColumns = 2
    End Enum

    Public Enum XlSearchDirection
        xlNext = 1
        xlPrevious = 2
    End Enum

End Namespace
