Imports System.Security.Cryptography
Imports System.IO
Imports Newtonsoft.Json
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports articles from the chosen sheet of an Excel workbook into the ERP through myERP, one
    ''' row per article, with column A as the article code. The first click opens the Form11 options
    ''' window. The next click, made while that window is restored, hides it and runs the import.
    ''' The combo boxes checked below supply defaults when a row leaves a value blank or the ERP
    ''' does not recognise it.
    ''' </summary>
    Public Sub Button89_Click(sender As Object, e As EventArgs) Handles Button89.Click
        ' Each required input is checked in turn. The first blank one stops the click, shows a
        ' message and moves focus to a control, so no workbook is opened until all six pass.
        If Trim(TextBox60.Text) = "" Then
            myLog_msgBox("Seleccciona un archivo Excel")
            GUARDAR.Focus()
            Exit Sub
        End If
        If Trim(ComboBox39.SelectedItem) = "" Then
            myLog_msgBox("Seleccciona hoja del documento excel")
            ComboBox39.Focus()
            Exit Sub
        End If

        If Trim(ComboBox36.SelectedValue) = "" Then
            myLog_msgBox("Seleccciona una familia por si no se indica en el documento y se debe dar de alta el producto.")
            ComboBox36.Focus()
            Exit Sub
        End If
        If Trim(ComboBox37.SelectedValue) = "" Then
            myLog_msgBox("Seleccciona un tipo de iva por si no se indica en el documento y se debe dar de alta el producto.")
            ComboBox37.Focus()
            Exit Sub
        End If
        If Trim(ComboBox38.SelectedValue) = "" Then
            myLog_msgBox("Seleccciona una tarifa por si no se indica en el documento y se debe dar de alta el producto y solo se indica el precio de venta.")
            ComboBox38.Focus()
            Exit Sub
        End If
        If Trim(ComboBox41.SelectedValue) = "" Then
            myLog_msgBox("Seleccciona una proveedor por si no se indica en el documento y se indica el precio de compra.")
            ComboBox41.Focus()
            Exit Sub
        End If
        If Trim(ComboBox15.SelectedValue) = "" Then
            myLog_msgBox("Seleccciona un almacén por si no se indica en el documento y se indica unidades de stock.")
            ComboBox15.Focus()
            Exit Sub
        End If


        ' Form11 acts as a two-step gate. If it is not in the Normal state, it is shown and the
        ' click ends. Only a click made while it is Normal hides it and goes on, so its checkboxes
        ' are set before any row is read.
        If Form11.WindowState <> FormWindowState.Normal Then
            Form11.Show()
            Form11.WindowState = FormWindowState.Normal
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        Else
            Form11.WindowState = FormWindowState.Minimized
            Form11.Hide()
            System.Windows.Forms.Application.DoEvents()
        End If

        ' The Excel COM objects live in shared fields, so the Finally block below can release
        ' whichever of them were created, even if Open or a row fails.
        oExcelApplication = New Microsoft.Office.Interop.Excel.Application
        Try
        oExcelWorkbook = oExcelApplication.Workbooks.Open(TextBox60.Text)

        ' For each sheet, myLastRow is advanced until it reaches the first empty cell in column A.
        ' The loop stops at the sheet whose name matches ComboBox39, so oExcelWorksheet and
        ' myLastRow then belong to that sheet. For example, if A1 to A5 are filled, myLastRow ends
        ' at 6.
        For Each oExcelWorksheet In oExcelWorkbook.Worksheets
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet = oExcelWorksheet
            myLastRow = 0
            myLastCol = 0

            Dim valorCelda As String = "Inicio"
            Do While valorCelda <> ""
                myLastRow = myLastRow + 1
                valorCelda = CType(oExcelWorksheet.Range("A" & myLastRow).Value, String)
            Loop
            valorCelda = CType(oExcelWorksheet.Range("A" & myLastRow + 1).Value, String)

            hoja = Nothing
            If oExcelWorksheet.Name = ComboBox39.SelectedItem Then
                Exit For
            End If
        Next
        System.Windows.Forms.Application.DoEvents()
        ' A length of zero from the ERP falls back to 8.
        Dim LongitudCodigoCliente As Integer = myERP.getERP_getLongitudCodigoCliente
        If LongitudCodigoCliente = 0 Then LongitudCodigoCliente = 8

        Dim buscarArt As String = ""
        Dim nombreArticulo As String = ""
        Dim tipoIVA As String = ComboBox37.SelectedValue
        Dim ref2articulo As String = ""
        Dim Proveedor As String = ""
        Dim proveedorExcel As String = ""
        Dim paisCli As String = ""
        Dim provinciaCli As String = ""
        Dim tipoportes As String
        Dim tipoIVACli As String
        Dim precio As String

        Dim marcaArticulo As String = ""
        Dim familiaArticulo As String = ""
        Dim subfamilia As String = ""
        Dim codigoMarca As String = ""
        Dim codigoFamilia As String = ""
        Dim codigoSubfamilia As String = ""
        Dim observacionExcelIdioma As String = ""
        Dim observacionExcelHTML As String = ""
        Dim pObservacionArticulo As String = ""
        Dim ObservacionArticuloIdioma As String = ""
        Dim ObservacionArticuloHTML As String = ""
        Dim ObservacionArticulo As String = ""
        Dim camponaComercialFidelity As String = ""
        Dim puntosAC As String = ""
        Dim cuotaAC As String = ""
        Dim rutaImagen As String = ""
        Dim tipoconversion As String = ""
        Dim gastosMantenimiento As String = ""

        ' The per-row variables below are overwritten for every row. Only the combo box defaults
        ' and gastosMantenimientoDefecto stay fixed for the whole run.
        Dim familiaPorDefecto As String = ComboBox36.SelectedValue
        Dim tarifaArticulo As String = ComboBox38.SelectedValue
        Dim codigoDeLaFecha As String = CStr(DateAndTime.Year(Now)) & VB.Right("0" + CStr(DateAndTime.Month(Now)), 2) & VB.Right("0" + CStr(DateAndTime.Day(Now)), 2)
        Dim codigoInterno As String = ""
        Dim lote As String = ""
        Dim fechaSistema As String = ""
        Dim ref3articulo As String = ""
        Dim ref4articulo As String = ""
        Dim campanaComercialArticulo As String = ""
        Dim inicioCampAc As String
        Dim caracteristicaArticulo As String = ""
        Dim codigoCaracteristica As String = ""
        Dim finCampAc As String = ""
        Dim gastosMantenimientoDefecto As String = ComboBox3.SelectedValue
        ' The stop flag is cleared before the loop and checked at the start of each row. A handler
        ' that sets it during one of the DoEvents calls ends the import after the current row.
        PararImportacion = False
        Dim linea As Integer = 1
        Dim FIniLinea As Integer
        ' When CheckBox49 is checked, row 1 is treated as a header and skipped.
        If CheckBox49.Checked Then
            FIniLinea = 2
        Else
            FIniLinea = 1
        End If

        ' The upper bound is the first empty row in column A, so the last pass always finds an
        ' empty code and skips every ERP call.
        For fila As Integer = FIniLinea To myLastRow
            If PararImportacion Then
                Exit For
            End If
            linea = fila
            ' The progress label and DoEvents keep the form responsive and show "row of total"
            ' while the loop runs on the UI thread.
            Me.Label45.Text = CStr(linea) & " de " & CStr(myLastRow)
            System.Windows.Forms.Application.DoEvents()
            buscarArt = Trim(oExcelWorksheet.Range("A" & linea).Value)
            ' Text columns are trimmed and, where a limit applies, cut with Left to a maximum
            ' length before being sent to the ERP.
            nombreArticulo = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("B" & linea).Value), LongitudNombreArticulo)
            tipoIVA = Trim(oExcelWorksheet.Range("C" & linea).Value)
            ref2articulo = Trim(oExcelWorksheet.Range("D" & linea).Value)
            Proveedor = Trim(oExcelWorksheet.Range("E" & linea).Value)
            proveedorExcel = Trim(oExcelWorksheet.Range("E" & linea).Value)
            paisCli = Trim(oExcelWorksheet.Range("F" & linea).Value)
            ' Numeric columns are formatted with the invariant culture, so a cell value of 12.5
            ' becomes "12.5" with a period, which Val can read. Val takes the leading number, and
            ' the "0" prefix gives "012.5". An empty cell gives Val 0, which makes "00".
            provinciaCli = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("G" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            tipoportes = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("H" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            tipoIVACli = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("I" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            precio = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("J" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            gastosMantenimiento = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("K" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            marcaArticulo = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("L" & linea).Value), 50)
            familiaArticulo = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("M" & linea).Value), 50)
            subfamilia = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("N" & linea).Value), 50)
            observacionExcelIdioma = Trim(oExcelWorksheet.Range("O" & linea).Value)
            observacionExcelHTML = Trim(oExcelWorksheet.Range("P" & linea).Value)
            rutaImagen = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("Q" & linea).Value), LongitudImagen)
            tipoconversion = Str("0" & Val(Trim(Convert.ToString(oExcelWorksheet.Range("R" & linea).Value, System.Globalization.CultureInfo.InvariantCulture))))
            tarifaArticulo = Trim(oExcelWorksheet.Range("S" & linea).Value)

            codigoInterno = Microsoft.VisualBasic.Left(Trim(oExcelWorksheet.Range("T" & linea).Value), 50)
            lote = ""
            ' A dd/mm/yy or dd/mm/yyyy text is rebuilt as yyyymmdd. For example, "5/3/24" splits
            ' into 5, 3 and 24, giving "2024" & "03" & "05" = "20240305". A four-digit year such
            ' as "2024" also survives, because Right("202024", 4) is "2024". Any text without
            ' exactly three parts leaves the result empty.
            If Trim(oExcelWorksheet.Range("U" & linea).Value).Split("/").Count = 3 Then
                lote = lote & VB.Right("20" & Trim(oExcelWorksheet.Range("U" & linea).Value).Split("/")(2), 4)
                lote = lote & VB.Right("0" & Trim(oExcelWorksheet.Range("U" & linea).Value).Split("/")(1), 2)
                lote = lote & VB.Right("0" & Trim(oExcelWorksheet.Range("U" & linea).Value).Split("/")(0), 2)
            End If

            fechaSistema = ""
            ' Column V uses the same yyyymmdd conversion as the lote column.
            If Trim(oExcelWorksheet.Range("V" & linea).Value).Split("/").Count = 3 Then
                fechaSistema = fechaSistema & VB.Right("20" & Trim(oExcelWorksheet.Range("V" & linea).Value).Split("/")(2), 4)
                fechaSistema = fechaSistema & VB.Right("0" & Trim(oExcelWorksheet.Range("V" & linea).Value).Split("/")(1), 2)
                fechaSistema = fechaSistema & VB.Right("0" & Trim(oExcelWorksheet.Range("V" & linea).Value).Split("/")(0), 2)
            End If


            ref3articulo = Trim(oExcelWorksheet.Range("W" & linea).Value)
            ref4articulo = Trim(oExcelWorksheet.Range("X" & linea).Value)
            campanaComercialArticulo = Trim(oExcelWorksheet.Range("Y" & linea).Value)
            inicioCampAc = ""
            ' Column Z uses the same conversion, giving the campaign start date.
            If Trim(oExcelWorksheet.Range("Z" & linea).Value).Split("/").Count = 3 Then
                inicioCampAc = inicioCampAc & VB.Right("20" & Trim(oExcelWorksheet.Range("Z" & linea).Value).Split("/")(2), 4)
                inicioCampAc = inicioCampAc & VB.Right("0" & Trim(oExcelWorksheet.Range("Z" & linea).Value).Split("/")(1), 2)
                inicioCampAc = inicioCampAc & VB.Right("0" & Trim(oExcelWorksheet.Range("Z" & linea).Value).Split("/")(0), 2)
            End If

            caracteristicaArticulo = Trim(oExcelWorksheet.Range("AA" & linea).Value)
            camponaComercialFidelity = Trim(oExcelWorksheet.Range("AB" & linea).Value)
            puntosAC = Trim(oExcelWorksheet.Range("AC" & linea).Value)
            cuotaAC = Trim(oExcelWorksheet.Range("AD" & linea).Value)

            Dim bExportarImagen As Boolean
            ' CheckBox50 decides whether family, subfamily, brand and characteristic records are
            ' created from the row's text before their codes are looked up.
            If CheckBox50.Checked Then
                bExportarImagen = True
            Else
                bExportarImagen = False
            End If


            If lote <> "" Then
            End If
            If fechaSistema <> "" Then
            End If
            ' Each code the ERP does not resolve falls back to the default chosen in the matching
            ' combo box. Subfamily, brand and characteristic have no fallback and may stay empty.
            tarifaArticulo = myERP.GetERP_getTarifa(tarifaArticulo)
            If tarifaArticulo = "" Then tarifaArticulo = Trim(ComboBox38.SelectedValue)
            Proveedor = myERP.getERP_getProveedor(Proveedor)

            If Proveedor = "" Then Proveedor = Trim(ComboBox41.SelectedValue)


            If bExportarImagen Then
                myERP.GetERP_crearFamilia(familiaArticulo)

            End If
            codigoFamilia = myERP.getERP_getFamilia(familiaArticulo)
            If codigoFamilia = "" Then codigoFamilia = Trim(ComboBox36.SelectedValue)
            If bExportarImagen Then
                myERP.getERP_crearSubFamilia(subfamilia)

            End If
            codigoSubfamilia = myERP.getERP_getSubFamilia(subfamilia)

            If bExportarImagen Then
                myERP.getERP_crearMarca(marcaArticulo)
            End If
            codigoMarca = myERP.getERP_getMarca(marcaArticulo)
            If bExportarImagen Then
                myERP.getERP_crearCaracteristica(caracteristicaArticulo)
            End If


            codigoCaracteristica = myERP.getERP_getCaracteristica(caracteristicaArticulo)
            tipoIVA = myERP.getERP_getTipo_iva(tipoIVA)
            If tipoIVA = "" Then tipoIVA = ComboBox37.SelectedValue

            ' Rows with an empty code are skipped. A code that the ERP finds is treated as an
            ' existing article and updated. Any other code creates a new article. Both paths then
            ' pass through getERP_importardatos2.
            If buscarArt <> "" Then
                If Not myERP.getERP_getArticulo(buscarArt) = "" Then

                    ' Form11 checkboxes decide which fields of an existing article the sheet may
                    ' overwrite. This one controls the VAT type.
                    If Trim(tipoIVA) <> "" And Form11.CheckBox2.Checked = True Then
                        myERP.getERP_setTipo_iva(buscarArt, tipoIVA)

                    End If


                    ' With no ComboBox62 value, the article name is set directly. Otherwise the
                    ' name is passed to getERP_insertArticulo together with that value.
                    If Trim(nombreArticulo) <> "" And Form11.CheckBox1.Checked = True Then
                        If Trim(ComboBox62.SelectedValue) = "" Then
                            myERP.getERP_setNombreArticulo(buscarArt, nombreArticulo)
                        Else

                            myERP.getERP_insertArticulo(buscarArt, nombreArticulo, ComboBox62.SelectedValue)
                        End If

                    End If
                    ' The stored observation holds two parts joined by "###". The text before the
                    ' marker maps to observacionExcelIdioma and the text after it maps to
                    ' observacionExcelHTML. Stored text without the marker is treated as only the
                    ' first part, with an empty second part.
                    If Form11.CheckBox12.Checked Or Form11.CheckBox18.Checked = True Then

                        ObservacionArticulo = myERP.getERP_getObservacioArticulo(buscarArt, Nombre, ComboBox62.SelectedValue)
                        If InStr(ObservacionArticulo, "###", CompareMethod.Binary) > 0 Then
                            ObservacionArticuloHTML = VB.Split(ObservacionArticulo, "###", -1, CompareMethod.Binary)(1).Trim
                            ObservacionArticuloIdioma = VB.Split(ObservacionArticulo, "###", -1, CompareMethod.Binary)(0).Trim
                            ' Up to two CR or LF characters are removed from the end of the first
                            ' part and the start of the second. These are the line breaks added
                            ' around "###" when the text is written back.
                            If VB.Right(ObservacionArticuloIdioma, 1) = vbCr Or VB.Right(ObservacionArticuloIdioma, 1) = vbLf Then
                                ObservacionArticuloIdioma = VB.Left(ObservacionArticuloIdioma, Len(ObservacionArticuloIdioma) - 1)
                            End If
                            If VB.Right(ObservacionArticuloIdioma, 1) = vbCr Or VB.Right(ObservacionArticuloIdioma, 1) = vbLf Then
                                ObservacionArticuloIdioma = VB.Left(ObservacionArticuloIdioma, Len(ObservacionArticuloIdioma) - 1)
                            End If
                            If VB.Left(ObservacionArticuloHTML, 1) = vbCr Or VB.Left(ObservacionArticuloHTML, 1) = vbLf Then
                                ObservacionArticuloHTML = VB.Right(ObservacionArticuloHTML, Len(ObservacionArticuloHTML) - 1)
                            End If
                            If VB.Left(ObservacionArticuloHTML, 1) = vbCr Or VB.Left(ObservacionArticuloHTML, 1) = vbLf Then
                                ObservacionArticuloHTML = VB.Right(ObservacionArticuloHTML, Len(ObservacionArticuloHTML) - 1)
                            End If
                        Else
                            ObservacionArticuloIdioma = ObservacionArticulo
                            ObservacionArticuloHTML = ""
                        End If
                        ' An unchecked box keeps the stored part in place of the sheet's part. For
                        ' example, with CheckBox12 checked and CheckBox18 unchecked, only the
                        ' first part is replaced and the stored second part is written back
                        ' unchanged.
                        If Form11.CheckBox12.Checked = False Then
                            observacionExcelIdioma = ObservacionArticuloIdioma
                        End If
                        If Form11.CheckBox18.Checked = False Then
                            observacionExcelHTML = ObservacionArticuloHTML
                        End If
                        ' The two parts are joined again in the same layout that the split above
                        ' expects.
                        pObservacionArticulo = observacionExcelIdioma & vbCrLf & "###" & vbCrLf & observacionExcelHTML

                        myERP.getERP_updateObservacioArticulo(buscarArt, pObservacionArticulo, ComboBox62.SelectedValue)


                    End If


                    ' The remaining row values for an existing article go to the ERP in a single
                    ' call, together with the ComboBox62 value.
                    myERP.getERP_importarDatos(buscarArt, camponaComercialFidelity, puntosAC, cuotaAC, rutaImagen, codigoFamilia, codigoSubfamilia, codigoMarca, gastosMantenimiento, codigoInterno, lote, inicioCampAc, campanaComercialArticulo, codigoCaracteristica, tarifaArticulo, tipoconversion, ref2articulo, Proveedor, provinciaCli, tipoportes, nombreArticulo, tipoIVA, observacionExcelIdioma, observacionExcelHTML, paisCli, tipoIVACli, precio, ComboBox62.SelectedValue)

                Else
                    ' For a new article, the image path is kept when the file exists or when
                    ' CheckBox48 is unchecked. With CheckBox48 checked, a path to a missing file
                    ' is blanked.
                    If System.IO.File.Exists(rutaImagen) = True Or CheckBox48.Checked = False Then
                        rutaImagen = rutaImagen.Trim
                    Else
                        rutaImagen = ""
                    End If
                    Call myERP.getERP_importarVacioArticulo(TieneNombre2Articulo, buscarArt, nombreArticulo, codigoFamilia, codigoSubfamilia, codigoMarca, tipoIVA, observacionExcelIdioma, observacionExcelHTML, gastosMantenimiento, codigoInterno, campanaComercialArticulo, codigoCaracteristica, rutaImagen)
                End If

                ' This call runs for both new and existing articles. It receives the fields the
                ' earlier calls do not take, such as ref3, ref4, the yyyymmdd date and the default
                ' maintenance cost.
                Call myERP.getERP_importardatos2(buscarArt, ref3articulo, ref4articulo, fechaSistema, tarifaArticulo, tipoconversion, ref2articulo, Proveedor, provinciaCli, gastosMantenimientoDefecto, gastosMantenimiento, tipoportes, finCampAc, nombreArticulo, tipoIVA, observacionExcelIdioma, observacionExcelHTML, paisCli, tipoIVACli, precio, ComboBox62.SelectedValue)

            End If
            System.Windows.Forms.Application.DoEvents()
        Next

        ' The ERP cleanup and the closing of Conexion run only when every row finished without an
        ' exception, because they sit inside the Try.
        Call myERP.cleanupPostExport()

        Conexion.Close()
        Finally
        ' The COM objects are released in the order worksheet, workbook, application. The workbook
        ' is closed without saving and Excel is told to quit. Each field is set to Nothing so that
        ' a later run starts fresh.
        If oExcelWorksheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oExcelWorksheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcelWorksheet)
        oExcelWorksheet = Nothing
        If oExcelWorkbook IsNot Nothing Then
            oExcelWorkbook.Close(False)
            If System.Runtime.InteropServices.Marshal.IsComObject(oExcelWorkbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcelWorkbook)
        End If
        oExcelWorkbook = Nothing
        If oExcelApplication IsNot Nothing Then
            oExcelApplication.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(oExcelApplication) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcelApplication)
        End If
        oExcelApplication = Nothing
        End Try
        System.Windows.Forms.Application.DoEvents()
        ' The final message appears only after the Finally block has completed.
        myLog_msgBox("Importación finalizada." & vbCrLf & "Recuerda que si importaste stock debes hacer un recalculo de stocks en Eurowin.")

    End Sub
End Class
