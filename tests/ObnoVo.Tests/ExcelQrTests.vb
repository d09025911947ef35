Imports System.Dynamic
Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel
Imports ObnoVo

''' <summary>
''' The QR code of a product (GenerarQR) and the Excel files of the program: the export of the
''' products grid (ExportToExcel) and Form1's import of products (Button90 lists the sheets,
''' Button89 reads the rows), through the Excel and QR stand-ins of stubs/.
''' </summary>
Public Class ExcelQrTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder, named from the first 8 hex digits of a new Guid ("N" format
    ''' has no hyphens), so files from one test never meet those of another.
    ''' </summary>
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "excelqr-" & Guid.NewGuid().ToString("N").Substring(0, 8))

    ''' <summary>
    ''' xUnit builds a new instance for every test, so the folder and modoConsola are set up before
    ''' each one.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(carpeta)
        modoConsola = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete is recursive, so every file a test wrote goes with the folder when xUnit
        ' disposes the instance after the test.
        Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>Every call the import makes on the ERP connector, with its arguments; each answers Nothing (not found).</summary>
    Private Class ErpAnotado
        Inherits DynamicObject
        Public ReadOnly Llamadas As New List(Of Tuple(Of String, Object()))
        ''' <summary>
        ''' Logs each late-bound call on myERP with its member name and arguments, then returns True
        ''' with a Nothing result, so any method the import calls succeeds and finds nothing.
        ''' </summary>
        Public Overrides Function TryInvokeMember(binder As InvokeMemberBinder, args() As Object, ByRef result As Object) As Boolean
            Llamadas.Add(Tuple.Create(binder.Name, args))
            result = Nothing
            Return True
        End Function
    End Class

    <Fact>
    Public Sub GenerarQR_EscribeUnQRQueSeLeeComoElTexto()
        Dim texto As String = "Artículo BOTA-42 ñ 8412345678901"
        Dim ruta As String = Path.Combine(carpeta, "QRBOTA.JPG")

        Assert.True(GenerarQR(texto, ruta))

        ' With -q and --raw, zbarimg prints only the decoded data. The UTF-8 output encoding is
        ' needed because the text has í and ñ.
        Dim lector As New ProcessStartInfo("zbarimg", "-q --raw """ & ruta & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8}
        Using p As Process = Process.Start(lector)
            Dim leido As String = p.StandardOutput.ReadToEnd()
            ' The output is read to the end before WaitForExit, so the child can never block on a
            ' full pipe while the test waits for it to exit.
            p.WaitForExit()
            ' Raw output ends each decoded symbol with a line feed, which is trimmed before
            ' comparing.
            Assert.Equal(texto, leido.TrimEnd(ControlChars.Lf))
        End Using
    End Sub

    <Fact>
    Public Sub ExportToExcel_EscribeCabecerasYSoloLasFilasMarcadas()
        ' Without the new-row placeholder, the grid holds exactly the three rows added below.
        Dim rejilla As New DataGridView With {.AllowUserToAddRows = False}
        rejilla.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Sel"})
        rejilla.Columns.Add("asin", "ASIN")
        rejilla.Columns.Add("titulo", "Titulo")
        rejilla.Columns.Add("precio", "Precio")
        ' Rows 1 and 3 are ticked and row 2 is not, so the sheet should get B001 on row 2, B003 on
        ' row 3 and nothing on row 4.
        rejilla.Rows.Add(True, "B001", "Botas", "12")
        rejilla.Rows.Add(False, "B002", "Bolso", "30")
        rejilla.Rows.Add(True, "B003", "Cinturón", "7")
        Dim fichero As String = Path.Combine(carpeta, "productsexport.xlsx")

        ExportToExcel(rejilla, fichero)

        Using libro As New XLWorkbook(fichero)
            Dim hoja = libro.Worksheet(1)
            ' Row 1 takes every column's HeaderText, the checkbox column included.
            Assert.Equal({"Sel", "ASIN", "Titulo", "Precio"}, Enumerable.Range(1, 4).Select(Function(c) hoja.Cell(1, c).GetText()).ToArray())
            Assert.True(hoja.Cell(1, 2).Style.Font.Bold)
            Assert.Equal("B001", hoja.Cell(2, 2).GetText())
            Assert.Equal("Cinturón", hoja.Cell(3, 3).GetText())
            ' The grid holds the text "7", but the cell reads as the number 7.0.
            Assert.Equal(7.0, hoja.Cell(3, 4).GetDouble())
            Assert.True(hoja.Cell(4, 2).IsEmpty())
        End Using
    End Sub

    <Fact>
    Public Sub ImportarExcel_Button90ListaLasHojasYButton89PasaCadaFilaAlERP()
        Dim fichero As String = Path.Combine(carpeta, "articulos.xlsx")
        Using libro As New XLWorkbook()
            Dim hoja = libro.AddWorksheet("Articulos")
            hoja.Cell("A1").Value = "Codigo" : hoja.Cell("B1").Value = "Nombre" : hoja.Cell("V1").Value = "Fecha"
            ' The date "5/3/24" is read day/month/year and reaches the ERP as "20240305". J2's 20
            ' reaches it as " 20" (see the assertions at the end).
            hoja.Cell("A2").Value = "BOTA-42" : hoja.Cell("B2").Value = "Bota de agua" : hoja.Cell("J2").Value = 20 : hoja.Cell("V2").Value = "5/3/24"
            ' A numeric code (1001) must still reach the ERP as the text "1001".
            hoja.Cell("A3").Value = 1001 : hoja.Cell("B3").Value = "Bolso"
            libro.AddWorksheet("Notas")
            libro.SaveAs(fichero)
        End Using
        Dim erp As New ErpAnotado()
        ' myERP and LongitudNombreArticulo are shared program state, so they are saved here and
        ' restored in Finally even if the form throws.
        Dim erpAntes As Object = myERP, longitudAntes As Integer = LongitudNombreArticulo
        myERP = erp
        LongitudNombreArticulo = 40

        Try
            Using f As New Form1()
                ' The file dialog is closed as soon as it opens, keeping the file name already in it.
                f.OpenFileDialog4.FileName = fichero
                ' The timer ticks inside the modal dialog's message loop, so it must start before
                ' Button90 runs. Filtering on the System.Windows.Forms namespace closes only
                ' framework dialogs and leaves Form1 open.
                Dim cerrarDialogo As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler cerrarDialogo.Tick, Sub()
                                                   For Each abierto In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Namespace = "System.Windows.Forms").ToList()
                                                       abierto.Close()
                                                   Next
                                               End Sub
                cerrarDialogo.Start()
                ' Button90_Click is not public, so it is invoked through reflection.
                ' Button89_Click below is called directly.
                GetType(Form1).GetMethod("Button90_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f.Button90, EventArgs.Empty})
                cerrarDialogo.Stop()

                Assert.Equal(fichero, f.TextBox60.Text)
                Assert.Equal({"Articulos", "Notas"}, f.ComboBox39.Items.Cast(Of String).ToArray())

                ' The defaults the user picks: family, VAT, rate, supplier and store.
                f.ComboBox39.SelectedItem = "Articulos"
                ' Each default combo is bound to a one-row table whose only code is "01", so every
                ' one has a value selected when the import reads it.
                For Each combo In {f.ComboBox36, f.ComboBox37, f.ComboBox38, f.ComboBox41, f.ComboBox15}
                    Dim opciones As New DataTable
                    opciones.Columns.Add("codigo") : opciones.Rows.Add("01")
                    combo.DisplayMember = "codigo" : combo.ValueMember = "codigo" : combo.DataSource = opciones
                Next
                f.CheckBox49.Checked = True
                ' The first click opens Form11 for its choices, the second imports.
                f.Button89_Click(f.Button89, EventArgs.Empty)
                f.Button89_Click(f.Button89, EventArgs.Empty)
            End Using
        Finally
            myERP = erpAntes
            LongitudNombreArticulo = longitudAntes
        End Try

        ' Each getERP_importarVacioArticulo call creates one article: argument 1 is the code and
        ' argument 2 is the name, in sheet-row order.
        Dim altas = erp.Llamadas.Where(Function(l) l.Item1 = "getERP_importarVacioArticulo").Select(Function(l) l.Item2).ToList()
        Assert.Equal({"BOTA-42", "1001"}, altas.Select(Function(a) CStr(a(1))).ToArray())
        Assert.Equal("Bota de agua", altas(0)(2))
        Dim datos = erp.Llamadas.First(Function(l) l.Item1 = "getERP_importardatos2").Item2
        Assert.Equal("20240305", datos(3))
        Assert.Equal(" 20", datos(19))
        ' cleanupPostExport being called shows the import ran to its end.
        Assert.Contains(erp.Llamadas, Function(l) l.Item1 = "cleanupPostExport")
    End Sub

    <Fact>
    Public Sub ImportarExcel_Button89GuardaLosDecimalesEnUnSistemaConComaDecimal()
        Dim fichero As String = Path.Combine(carpeta, "precios.xlsx")
        Using libro As New XLWorkbook()
            Dim hoja = libro.AddWorksheet("Articulos")
            hoja.Cell("A1").Value = "Codigo"
            hoja.Cell("A2").Value = "BOTA-42" : hoja.Cell("B2").Value = "Bota de agua" : hoja.Cell("J2").Value = 20.5 : hoja.Cell("R2").Value = 12.75
            libro.SaveAs(fichero)
        End Using
        Dim erp As New ErpAnotado()
        Dim erpAntes As Object = myERP, culturaAntes As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        myERP = erp
        ' A Spanish system writes numbers with a decimal comma.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")

        Try
            Using f As New Form1()
                ' The file and sheet are filled in directly here, skipping Button90's dialog.
                f.TextBox60.Text = fichero
                f.ComboBox39.Items.Add("Articulos") : f.ComboBox39.SelectedItem = "Articulos"
                For Each combo In {f.ComboBox36, f.ComboBox37, f.ComboBox38, f.ComboBox41, f.ComboBox15}
                    Dim opciones As New DataTable
                    opciones.Columns.Add("codigo") : opciones.Rows.Add("01")
                    combo.DisplayMember = "codigo" : combo.ValueMember = "codigo" : combo.DataSource = opciones
                Next
                f.Button89_Click(f.Button89, EventArgs.Empty)
                f.Button89_Click(f.Button89, EventArgs.Empty)
            End Using
        Finally
            myERP = erpAntes
            Threading.Thread.CurrentThread.CurrentCulture = culturaAntes
        End Try

        ' The sale price (column R) and the price of column J keep their decimals.
        Dim datos = erp.Llamadas.First(Function(l) l.Item1 = "getERP_importardatos2").Item2
        ' The values carry a leading space. Under es-ES they must still use a point, so 12.75 goes
        ' to argument 5 and 20.5 to argument 19.
        Assert.Equal(" 12.75", datos(5))
        Assert.Equal(" 20.5", datos(19))
    End Sub

End Class
