Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' One test per job of the translation editor, through Form_Main's own handlers, against the SQL
''' Server stand-in (its seed) and the web stand-in for the translation service.
''' </summary>
Public Class PelviFenTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own Form_Main, already
    ''' shown and loaded, and the fields below are set in order because idioma reads the form's
    ''' combo.
    ''' </summary>
    Private ReadOnly f As Form_Main = AbrirFormMain()
    ''' <summary>
    ''' This is the language the combo settled on during Load. Each test arranges and reads its
    ''' translated rows under this code, while "001" stays the base language shown in the top grid.
    ''' </summary>
    Private ReadOnly idioma As String = Convert.ToString(f.ComboBox1.SelectedValue)
    ''' <summary>
    ''' Copies articulo, familias and marcas into pfcopia_ tables before the test touches them.
    ''' Dispose hands this same array to Restaurar.
    ''' </summary>
    Private ReadOnly copias As String() = Conservar("articulo", "familias", "marcas")

    ''' <summary>
    ''' The form is closed and disposed first. Only then are the three tables emptied, refilled from
    ''' their copies and the copies dropped.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        f.Dispose()
        Restaurar(copias)
    End Sub

    <Fact>
    Public Sub CargaLosIdiomas()
        ' The combo should offer every language in gestion's idioma table except base 001. Both
        ' sides are trimmed and sorted, so only membership is compared, not order.
        Dim esperados = Leer($"select distinct codigo from [{common.gestion}].dbo.idioma where codigo <> @p0", "001").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).OrderBy(Function(c) c).ToList()
        Dim combo = f.ComboBox1.Items.Cast(Of DataRowView).Select(Function(r) r("codigo").ToString.Trim).OrderBy(Function(c) c).ToList()
        Assert.NotEmpty(esperados)
        Assert.Equal(esperados, combo)
        ' Load leaves the Articulos node selected, and its AfterSelect has already filled the top
        ' grid.
        Assert.Equal("Articulos", f.TreeView_Menu.SelectedNode.Text)
        Assert.NotEmpty(Codigos(f.DataGridView1))
    End Sub

    <Fact>
    Public Sub MuestraUnaTablaEnLosDosIdiomas()
        ' After Marcas is picked, the top grid must hold the base rows and the bottom grid the
        ' rows of the chosen language. Both are compared as sorted code lists against the table
        ' read directly.
        Mostrar(f, "Marcas")
        Dim base = Leer($"select codigo from {common.multi}.dbo.marcas where idioma = @p0", "001").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)
        Dim traducidas = Leer($"select codigo from {common.multi}.dbo.marcas where idioma = @p0", idioma).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)
        Assert.NotEmpty(traducidas)
        Assert.Equal(base.OrderBy(Function(c) c), Codigos(f.DataGridView1).OrderBy(Function(c) c))
        Assert.Equal(traducidas.OrderBy(Function(c) c), Codigos(f.DataGridView2).OrderBy(Function(c) c))
        Assert.Equal(5, f.DataGridView2.Columns.Count)
    End Sub

    <Fact>
    Public Sub EligeElIdioma()
        ' The last listed code that differs from the current one, so setting SelectedValue really
        ' changes the language and should reload the bottom grid for Articulos.
        Dim otro = f.ComboBox1.Items.Cast(Of DataRowView).Select(Function(r) r("codigo").ToString).Last(Function(c) c <> idioma)
        f.ComboBox1.SelectedValue = otro
        Dim esperadas = Leer($"select codigo from {common.multi}.dbo.articulo where idioma = @p0", otro).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)
        Assert.NotEmpty(esperadas)
        Assert.Equal(esperadas.OrderBy(Function(c) c), Codigos(f.DataGridView2).OrderBy(Function(c) c))
    End Sub

    <Fact>
    Public Sub EditarUnaTraduccionLaGuardaEnSuFila()
        ' ROPA is clicked in the top grid but HOGA is edited in the bottom one. The save must land
        ' on the edited row and leave the clicked row as Traduccion wrote it.
        Dim clicada = "ROPA", editada = "HOGA"    ' seed: familias of base language 001
        Traduccion("familias", idioma, clicada, True)
        Traduccion("familias", idioma, editada, True)
        Mostrar(f, "Familias")
        Dim antes = Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", idioma, clicada)
        ' Ticks makes the text new on each run, so a value left by an earlier run cannot pass the
        ' check.
        Dim texto = "editada " & DateTime.Now.Ticks

        ClicBase(f, clicada)
        Fila(f.DataGridView2, editada).Cells("traduc").Value = texto    ' CellValueChanged saves the row

        Assert.Equal(texto, Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", idioma, editada))
        Assert.Equal(antes, Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", idioma, clicada))
    End Sub

    <Fact>
    Public Sub TraducirTodo()
        ' A base row in the middle lacks its translation: it is inserted, the others translated.
        Dim base = Codigos(f.DataGridView1), falta = base(1)
        ' Every base code gets a translation row except falta, whose row is deleted. This needs at
        ' least two base rows.
        For Each codigo In base
            Traduccion("articulo", idioma, codigo, codigo <> falta)
        Next
        ' Switching away and back reloads both grids from the rows just arranged in the database.
        Mostrar(f, "Marcas") : Mostrar(f, "Articulos")

        ' The timer closes any modal MsgBox every 200 ms while the click runs. Using disposes it
        ' once the click returns.
        Using CerrarMensajes()
            f.TraducirTodoToolStripMenuItem.PerformClick()
        End Using

        For Each codigo In base
            ' The expected text is the form's own AutoTranslate of the base text. A mix-up between
            ' rows would show as a mismatch, and the observa prefix tells inserted rows from
            ' modified ones.
            Dim esperado = f.AutoTranslate(Valor($"select traduc from {common.multi}.dbo.articulo where idioma = @p0 and codigo = @p1", "001", codigo), idioma)
            Dim guardada = Leer($"select traduc, observa from {common.multi}.dbo.articulo where idioma = @p0 and codigo = @p1", idioma, codigo)
            Assert.NotEqual("", esperado)
            Assert.Equal(esperado, guardada.Rows(0)("traduc").ToString.Trim)
            Assert.StartsWith(If(codigo = falta, "Fila insertada", "Modificada traducci"), guardada.Rows(0)("observa").ToString)
        Next
    End Sub

    <Fact>
    Public Sub TraducirSeleccion()
        Traduccion("familias", idioma, "ROPA", True)
        Traduccion("familias", idioma, "HOGA", True)
        Mostrar(f, "Familias")
        ' Not the first translated row: the match must be looked for in every row.
        Dim codigo = Codigos(f.DataGridView2)(1)
        ' & and # are part of the text: the whole of it reaches the service.
        Leer($"update {common.multi}.dbo.familias set traduc = @p0 where idioma = @p1 and codigo = @p2", "Sal & pimienta #1", "001", codigo)
        Mostrar(f, "Marcas") : Mostrar(f, "Familias")
        ' This is the row count before translating. Translating the selection must overwrite the
        ' existing row, not add a new one.
        Dim filas = Leer($"select count(*) from {common.multi}.dbo.familias where idioma = @p0", idioma).Rows(0)(0)

        ' Selects the base row of the second translated code.
        ClicBase(f, codigo)
        Using CerrarMensajes()
            f.TraducirSeleccionToolStripMenuItem.PerformClick()
        End Using

        Dim esperado = f.AutoTranslate(Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", "001", codigo), idioma)
        ' The text must end with the whole base text, so neither & nor # may have cut the request
        ' short.
        Assert.EndsWith("] Sal & pimienta #1", esperado)
        Assert.Equal(esperado, Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", idioma, codigo))
        Assert.Equal(filas, Leer($"select count(*) from {common.multi}.dbo.familias where idioma = @p0", idioma).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub UnaTraduccionFallidaDejaLaQueHabia()
        Traduccion("familias", idioma, "ROPA", True)
        Mostrar(f, "Marcas") : Mostrar(f, "Familias")
        ' A language without its international code: the service refuses the request.
        Dim abreviatura = Valor("select abreviatura from [MULTIII1].[dbo].[codigoInternacional] where codigo = @p0", idioma)
        ' Blanks the language's abreviatura, and the Finally block puts the saved value back even
        ' if the click throws.
        Leer("update [MULTIII1].[dbo].[codigoInternacional] set abreviatura = '' where codigo = @p0", idioma)
        Try
            ClicBase(f, "ROPA")
            Using CerrarMensajes()
                f.TraducirSeleccionToolStripMenuItem.PerformClick()
            End Using
        Finally
            Leer("update [MULTIII1].[dbo].[codigoInternacional] set abreviatura = @p0 where codigo = @p1", abreviatura, idioma)
        End Try

        ' After the failed request, the row still holds the text Traduccion wrote.
        Assert.Equal("texto ROPA", Valor($"select traduc from {common.multi}.dbo.familias where idioma = @p0 and codigo = @p1", idioma, "ROPA"))
    End Sub

    <Fact>
    Public Sub InsertaLaFilaQueFalta()
        ' The last base code has its translation deleted, so translating the selection has to
        ' insert the row.
        Dim codigo = Codigos(f.DataGridView1).Last()
        Traduccion("articulo", idioma, codigo, False)
        Mostrar(f, "Marcas") : Mostrar(f, "Articulos")

        ClicBase(f, codigo)
        Using CerrarMensajes()
            f.TraducirSeleccionToolStripMenuItem.PerformClick()
        End Using

        Dim insertada = Leer($"select traduc, observa, vista from {common.multi}.dbo.articulo where idioma = @p0 and codigo = @p1", idioma, codigo)
        ' The expected text is built from the description in the clicked row's second cell of the
        ' top grid.
        Dim esperado = f.AutoTranslate(Convert.ToString(Fila(f.DataGridView1, codigo).Cells(1).Value), idioma).Trim
        Assert.Equal(1, insertada.Rows.Count)
        Assert.NotEqual("", esperado)
        Assert.Equal(esperado, insertada.Rows(0)("traduc").ToString.Trim)
        Assert.StartsWith("Fila insertada: ", insertada.Rows(0)("observa").ToString)
        ' The inserted row must also show up in the bottom grid once the action ends.
        Assert.Contains(codigo, Codigos(f.DataGridView2))
    End Sub

    <Fact>
    Public Sub ElDialogoDeIdiomaGuarda()
        f.CambiarNombreIdiomaToolStripMenuItem.PerformClick()
        ' Single needs exactly one languageConfig open once the click has returned.
        Dim dialogo = Application.OpenForms.OfType(Of languageConfig).Single()
        Dim antes = Leer($"select nombre, empresa from [{common.gestion}].dbo.idioma where codigo = @p0", idioma).Rows(0)
        Try
            dialogo.ComboBox1.SelectedValue = idioma
            ' & binds looser than Mod, so the name gets at most five digits and changes from run
            ' to run.
            dialogo.txtBoxNameEdit.Text = "Nombre " & DateTime.Now.Ticks Mod 100000
            dialogo.btnSaveConfig.PerformClick()

            Dim despues = Leer($"select nombre, empresa from [{common.gestion}].dbo.idioma where codigo = @p0", idioma).Rows(0)
            Assert.Equal(dialogo.txtBoxNameEdit.Text, despues("nombre").ToString.Trim)
            ' Saving the name must leave the empresa column as it was.
            Assert.Equal(antes("empresa").ToString.Trim, despues("empresa").ToString.Trim)
        Finally
            ' Only nombre is put back, since that is the only column the dialog was used to
            ' change.
            Leer($"update [{common.gestion}].dbo.idioma set nombre = @p0 where codigo = @p1", antes("nombre"), idioma)
            dialogo.Close()
        End Try
    End Sub

End Class
