' Gathers general helpers: splitting a phrase into distinct search words, exporting the checked
' rows of a grid to an Excel workbook, reloading ERP settings and fiscal years into the main form,
' and rotating log files. Form controls are touched only when modoConsola is false, so the same
' routines also run without a UI. DB_details_save clears LogoCargado and fills the globals
' Ejercicio, Gestion, Lotes and MultiIdi from myERP before asking it to set column widths.
' gestionarLog shifts each numbered log up one slot and moves the unnumbered current log into slot
' 0.
Partial Public Module Module_CommonFunctions

#Region "Variables"

    ' Parametros SQL

    Public LogoCargado As Boolean

#End Region

#Region "Diferentes funciones"

    ''' <summary>
    ''' Splits a phrase into distinct search words. The separators -, /, ( and ) become spaces,
    ''' accents are normalized, and each token is stripped of anything but letters, digits and
    ''' hyphens. Only tokens longer than longitudMinima are kept. For "Cable USB-C (negro)" with the
    ''' default of 4, the tokens are Cable, USB, C and negro, so the result is {"Cable", "negro"}.
    ''' </summary>
    Public Function Frase2PalabrasBusqueda(frase As String, Optional longitudMinima As Integer = 4) As String()

        Dim Resultado = ""
        Dim frase_conespaciosquesustituyen As String
        ' Starts as an empty array, so a failure before the final split returns no words rather
        ' than Nothing.
        Dim PalabrasBusqueda = New String() {}
        Try

            myLog("Partir frase: " & frase, True, True)

            ' Turning these separators into spaces makes the split on spaces break compound terms
            ' such as "USB-C" into separate tokens.
            frase_conespaciosquesustituyen = Replace(frase, "-", " ")
            frase_conespaciosquesustituyen = Replace(frase_conespaciosquesustituyen, "/", " ")
            frase_conespaciosquesustituyen = Replace(frase_conespaciosquesustituyen, "(", " ")
            frase_conespaciosquesustituyen = Replace(frase_conespaciosquesustituyen, ")", " ")

            frase_conespaciosquesustituyen = NormalizarAcentos(frase_conespaciosquesustituyen)
            myLog("Normalizados acentos: " & frase_conespaciosquesustituyen, True, True)

            For Each CadaPalabra In Split(frase_conespaciosquesustituyen, " ")
                CadaPalabra = Trim(CadaPalabra)
                ' Removes punctuation and any character outside plain ASCII letters, digits and
                ' hyphens after accent normalization, so "negro," becomes "negro".
                CadaPalabra = Text.RegularExpressions.Regex.Replace(CadaPalabra, "[^A-Za-z0-9-]+", "")
                ' The comparison is strictly greater than, so with the default of 4 a word needs
                ' at least five characters.
                If Len(CadaPalabra) > longitudMinima Then
                    DisplayAndLog_label4("Palabra encontrada: " & CadaPalabra, True)
                    Resultado = Resultado & " " & CadaPalabra
                End If
            Next

            ' Each word is added with a leading space, so Trim is needed before splitting. When no
            ' word qualified, splitting the empty string yields one empty element.
            PalabrasBusqueda = Resultado.Trim.Split(New Char() {" "c})
            ' Distinct compares case-sensitively, so "Cable" and "cable" are both kept.
            PalabrasBusqueda = PalabrasBusqueda.Distinct.ToArray
        Catch ex As Exception
            myLog("Error Frase2PalabrasBusqueda:" & ex.ToString(), True, True)
        End Try
        Return PalabrasBusqueda

    End Function

    ''' <summary>
    ''' Writes the grid headers to row 1, then copies only rows whose first cell is true, packed one
    ''' after another from row 2. It then saves the workbook to exportFilename and closes Excel.
    ''' </summary>
    Sub ExportToExcel(theData As Windows.Forms.DataGridView, exportFilename As String)

        Try
            'Export to Excel
            Dim xlsAPP As New Microsoft.Office.Interop.Excel.Application With {.Visible = True}
            Dim xlsWB = xlsAPP.Workbooks.Add
            Dim xlsSH As Microsoft.Office.Interop.Excel.Worksheet = xlsWB.ActiveSheet

            Dim x As Int32 = 1
            Dim y As Int32 = 0

            Try
                ' The bar gets one step per grid row plus one, and its value follows the row index
                ' as each checked row is written.
                If Not modoConsola Then Form_Eurowin_Amazon.ToolStripProgressBar2.Maximum = theData.RowCount + 1

                Dim i As Int32
                With xlsSH
                    For i = 0 To theData.Columns.Count - 1
                        ' Every header is written, including column 0's, while data fills only
                        ' from column 1, so the first sheet column holds just that header.
                        .Cells(1, i + 1) = theData.Columns(i).HeaderText
                    Next i

                    Dim j As Int32
                    For j = 0 To theData.RowCount - 1
                        ' Column 0 acts as the selection checkbox, and CBool turns its value into
                        ' the export decision.
                        If CBool(theData.Item(0, j).Value) = True Then 'Only Exporting lines that are checked
                            If Not modoConsola Then Form_Eurowin_Amazon.ToolStripProgressBar2.Value = j
                            For i = 1 To theData.Columns.Count - 1
                                ' Row y + 2 skips the header and any unchecked rows, so three
                                ' checked rows among ten land in rows 2, 3 and 4.
                                .Cells(y + 2, i + 1) = Convert.ToString(theData.Item(i, j).Value)
                            Next i
                            y = y + 1
                        End If
                    Next j
                    .Rows("1:1").Font.FontStyle = "Bold"
                    .Rows("1:1").Font.Size = 12

                    .Cells.Columns.AutoFit()
                    .Cells.Select()
                    .Cells.EntireColumn.AutoFit()
                    .Cells(1, 1).Select()
                    .SaveAs(exportFilename)
                End With
            Catch ex As Exception
                myLog("Error ExportToExcel in " & ex.ToString(), True, True)
            Finally
                ' Runs even after an error so Excel does not stay open. The workbook is closed
                ' without saving again because SaveAs has already written it.
                xlsWB.Close(False)

                xlsAPP.Quit()
            End Try
            ' Releasing each COM reference after Quit lets the Excel process end instead of being
            ' held by the .NET wrappers.
            If System.Runtime.InteropServices.Marshal.IsComObject(xlsSH) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsSH)
            If System.Runtime.InteropServices.Marshal.IsComObject(xlsWB) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsWB)
            If System.Runtime.InteropServices.Marshal.IsComObject(xlsAPP) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsAPP)

        Catch ex As Exception
            myLog("Error ExportToExcel ext " & ex.ToString(), True, True)
        End Try
        If Not modoConsola Then Form_Eurowin_Amazon.ToolStripProgressBar2.Value = 0

    End Sub

    ''' <summary>
    ''' Locks the main form's controls and fills the fiscal year list. It then reads the global
    ''' options, sets column widths and makes sure the images folder exists. When force is true it
    ''' also saves the form's configuration and re-enables the group controls.
    ''' </summary>
    Sub DB_details_save(Optional force = False)

        ' Have not loaded the images in RAM.
        LogoCargado = False

        If Not modoConsola Then
            Form1.ComboBox10.Enabled = False
            Form1.ButtonMultigrupo.Enabled = False
            Form1.Label12.Text = "..."
            Form1.Button5.Enabled = False
            Form1.GUARDAR.Enabled = False
            Form1.Button46.Enabled = True

            ' The tab pages are disabled here, and this routine does not enable them again.
            For Each objec1 In Form1.TabControl3.TabPages
                objec1.Enabled = False
            Next
        End If

        Try
            Dim codigoempresaTMP As String = RecuperarValoresConfiguracion("GrupoEmpresa", False)

            ' Console runs keep this value, but in the GUI it is replaced by the last year listed
            ' below.
            Ejercicio = myERP.recuperarEjercicio()

            If Not modoConsola Then
                ' Seleccionamos ejercicio
                Dim summitDRs1 As SqlClient.SqlDataReader = myERP.getErp_recuperar_Ejercicios(codigoempresaTMP)

                Form1.ComboBox6.Items.Clear()
                Form1.TreeView_Articulos_ProcesosEspeciales.Nodes.Clear()
                While summitDRs1.Read = True
                    ' Each year goes to the combo box and to a checked tree node keyed by its
                    ' connection name.
                    Form1.ComboBox6.Items.Add(Trim(summitDRs1.Item("ano")))
                    ' Crear nodo para cada ejercicio
                    Form1.TreeView_Articulos_ProcesosEspeciales.Nodes.Add(Trim(summitDRs1.Item("conexion")), Trim(summitDRs1.Item("ano")))
                    ' Seleccionar desde el principio todos los ejercicios para el filtro en la función view_article_stock
                    Form1.TreeView_Articulos_ProcesosEspeciales.Nodes(Form1.TreeView_Articulos_ProcesosEspeciales.Nodes.Count - 1).Checked = True
                End While

                ' Selects the last year read. If the reader returned no rows, the index is -1 and
                ' Ejercicio becomes Nothing.
                Form1.ComboBox6.SelectedIndex = Form1.ComboBox6.Items.Count - 1
                Ejercicio = Form1.ComboBox6.SelectedItem
                summitDRs1.Close()
            End If


            Gestion = myERP.recuperarGestion()
            Lotes = myERP.recuperarLotes()
            MultiIdi = myERP.recuperarMultiIdi()

            If Not modoConsola Then
                Application.DoEvents()

                If force Then
                    ' Only a forced call writes the configuration and sets EstructurasCreadas.
                    Form1.GrabarEstadoConfiguracion()
                    If force Then Form1.Label12.Text = "Guardado"
                    EstructurasCreadas = True
                End If
            End If

            myLog("Comprobando anchos máximos", True, True)
            ' Runs after Gestion, Lotes and MultiIdi are set, in both console and GUI modes.
            myERP.asignarAnchosColumnasyVariablesComunes()

            myLog("La conexion hacia Eurowin ha sido correcta", True, True)

            Try
                ' Dir returns an empty string when the folder is missing. A lack of write
                ' permission is only logged and does not stop the load.
                If Dir(Servidor & "\imagenes", vbDirectory) = "" Then
                    MkDir(Servidor & "\imagenes")
                End If
            Catch ex As Exception
                myLog("Se ha intentado crear la carpeta donde guardar imagenes dentro de la ruta:" & Servidor & "." & vbCrLf & "Parece ser que el usuario no tiene permisos para hacerlo. Es aconsejable iniciar al menos una vez con permisos.", True, True)
            End Try

            If Not modoConsola Then
                If force Then
                    myLog(Now() & " Guardado", True, True)
                    myLog(Now() & " Aplicación lista para sincronizar datos", True, True)
                    ' Without force, these two controls stay disabled after a successful load.
                    Form1.ComboBox10.Enabled = True
                    Form1.ButtonMultigrupo.Enabled = True
                End If
            End If
        Catch ex As Exception
            myLog(Now() & " No se puede acceder a la base de datos EuroWin", True, True)
            myLog(Now() & " " & ex.ToString(), True, True)
            ' On failure, the form and the group button are enabled again so the user can retry.
            If Not modoConsola Then Form1.Enabled = True
            If Not modoConsola Then Form1.ButtonMultigrupo.Enabled = True
            If Not modoConsola Then Form_espere.Show()
        End Try

        If Not modoConsola Then Form_espere.Hide()
        If Not modoConsola Then Application.DoEvents()
    End Sub

#End Region

#Region "LibreriasLog"

    ''' <summary>
    ''' Rotates numbered log files. With numLogFiles = 3, name_3 is deleted, name_2 becomes name_3,
    ''' name_1 becomes name_2, name_0 becomes name_1, and the unnumbered current log becomes name_0.
    ''' </summary>
    Sub gestionarLog()

        Dim NumLogFiles = My.Settings.numLogFiles

        ' Any setting of 3 or less is raised to 3 and saved back, so at least four numbered files
        ' can exist alongside the current one.
        If NumLogFiles <= 3 Then
            NumLogFiles = 3
            My.Settings.numLogFiles = 3
        End If

        ' Directory errors are only logged, and rotation is still attempted.
        Try
            If Not My.Computer.FileSystem.DirectoryExists(myDir) Then
                My.Computer.FileSystem.CreateDirectory(myDir)
            End If

            If Not My.Computer.FileSystem.DirectoryExists(myLogDir) Then
                My.Computer.FileSystem.CreateDirectory(myLogDir)
            End If
        Catch ex As Exception
            myLog("Error creando directorios de logs " & ex.ToString(), True, True)
        End Try

        Try
            ' Comprobar existe ultimo fichero de log
            If IO.File.Exists(String.Format("{0}{1}_{2}.{3}", myLogDir, logfileName, NumLogFiles, logfileExtension)) Then
                IO.File.Delete(String.Format("{0}{1}_{2}.{3}", myLogDir, logfileName, NumLogFiles, logfileExtension))
            End If


            ' Se renombran a _X+1 
            For i = NumLogFiles To 1 Step -1
                ' Walking from the highest number down moves each file into a slot that was just
                ' emptied, so none is overwritten.
                If IO.File.Exists(String.Format("{0}{1}_{2}.{3}", myLogDir, logfileName, i - 1, logfileExtension)) Then
                    IO.File.Move(String.Format("{0}{1}_{2}.{3}", myLogDir, logfileName, i - 1, logfileExtension), String.Format("{0}{1}_{2}.{3}", myLogDir, logfileName, i, logfileExtension))
                End If
            Next

            ' Renombramos el primer fichero de log
            If IO.File.Exists(String.Format("{0}{1}.{2}", myLogDir, logfileName, logfileExtension)) Then
                ' The unnumbered file moves to _0 only after the loop has freed that slot.
                IO.File.Move(String.Format("{0}{1}.{2}", myLogDir, logfileName, logfileExtension), String.Format("{0}{1}_0.{2}", myLogDir, logfileName, logfileExtension))
            End If
        Catch ex As Exception
            myLog("Error gestionando fichero logs " & ex.ToString(), True, True)
        End Try
    End Sub

#End Region

End Module
