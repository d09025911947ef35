' Stand-in for Excel's Application and Workbooks objects (Excel is not available here): what ObnoVo calls
' (New / CreateObject("Excel.Application"), Visible, Workbooks.Open/Add, Quit). The workbooks are .xlsx
' files read and written through the ClosedXML package. Under Mono, CreateObject finds this class by its ProgId.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application

        Private ReadOnly _workbooks As New Workbooks()

        ' There is no window to show; the flag is only kept.
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ' Closes every workbook still open, without saving, as Excel does when told to quit.
        Public Sub Quit()
            For Each libro As Workbook In _workbooks.Abiertos.ToArray()
                libro.Close(False)
            Next
        End Sub

    End Class

    Public Class Workbooks

        Friend ReadOnly Abiertos As New List(Of Workbook)

        Public Function Open(Filename As String) As Workbook
            Dim libro As New Workbook(Me, New ClosedXML.Excel.XLWorkbook(Filename), Filename)
            Abiertos.Add(libro)
            Return libro
        End Function

        ' A new workbook with one empty sheet, not yet saved anywhere.
        Public Function Add() As Workbook
            Dim xl As New ClosedXML.Excel.XLWorkbook()
            xl.AddWorksheet("Sheet1")
            Dim libro As New Workbook(Me, xl, Nothing)
            Abiertos.Add(libro)
            Return libro
        End Function

    End Class

End Namespace
