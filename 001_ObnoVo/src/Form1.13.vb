' Lets the user pick an Excel workbook, shows its path, then opens it through Excel automation and
' lists every worksheet name in ComboBox39. Each sheet is first trimmed to its used area by
' searching for its last non-empty row and column. The workbook is then closed without saving, and
' Excel is quit.
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports MWSClient
Imports MWSClient.Model
Imports MWSClient.Implementation
Imports MWSClient.Currency
Imports System.Xml.Serialization
Imports System.Linq
Imports WinSCP
Imports ObnoVo.Module_CommonFunctions
Imports System.Data.SqlClient
Imports ThoughtWorks.QRCode.Codec
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button90_Click(sender As Object, e As EventArgs) Handles Button90.Click
        Try

            OpenFileDialog4.ShowDialog()
            ' An empty file name means no file was chosen, so nothing else runs.
            If Trim(OpenFileDialog4.FileName) = "" Then Exit Sub
            TextBox60.Text = Trim(OpenFileDialog4.FileName)
            ' Lets the text box repaint before Excel startup blocks the UI thread.
            Application.DoEvents()


            'apro excel
            oExcelApplication = New Excel.Application
            oExcelWorkbook = oExcelApplication.Workbooks.Open(OpenFileDialog4.FileName)
            ComboBox39.Items.Clear()

            For Each oExcelWorksheet In oExcelWorkbook.Worksheets

                Try
                    With oExcelWorksheet
                        myLastRow = 0
                        myLastCol = 0

                        Try
                            ' Searching "*" backwards from the first cell finds the last non-empty
                            ' row, or with column order the last non-empty column. On an empty
                            ' sheet Find returns Nothing, so .Row throws, the error is logged and
                            ' both values stay 0.
                            myLastRow = .Cells.Find("*", .Cells(1), Excel.XlFindLookIn.xlFormulas,
                                               Excel.XlLookAt.xlWhole, Excel.XlSearchOrder.xlByRows, Excel.XlSearchDirection.xlPrevious).Row
                            myLastCol = .Cells.Find("*", .Cells(1), Excel.XlFindLookIn.xlFormulas,
                                               Excel.XlLookAt.xlWhole, Excel.XlSearchOrder.xlByColumns, Excel.XlSearchDirection.xlPrevious).Column
                        Catch ex As Exception
                            myLog("INFO err1 in Button90_Click" & ex.ToString, True, True)
                        End Try
                        ' A zero product means a search failed, and then every column is deleted.
                        ' Example: last row 10, column 4 deletes rows 11 onward and columns 5
                        ' onward.
                        If (myLastRow * myLastCol) = 0 Then
                            .Columns.Delete()
                        Else
                            .Range(.Cells(myLastRow + 1, 1), .Cells(.Rows.Count, 1)).EntireRow.Delete()
                            .Range(.Cells(1, myLastCol + 1), .Cells(1, .Columns.Count)).EntireColumn.Delete()
                        End If
                        ComboBox39.Items.Add(.Name)
                    End With

                Catch ex As Exception
                    ' A failing sheet is logged and its name is not listed.
                    myLog("ERROR 2 in Button90_Click" & ex.ToString, True, True)
                End Try
            Next
            ' False closes without saving, so the trimming never reaches the file on disk.
            oExcelWorkbook.Close(False)
            oExcelWorkbook = Nothing
            oExcelApplication.Quit()
            oExcelApplication = Nothing
        Catch ex As Exception
            myLog("ERROR in Button90_Click " & ex.ToString, True, True)

        End Try

    End Sub

End Class
