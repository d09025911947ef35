Imports System.Reflection
Imports ObnoVo

' The program's forms are default instances and its tables module fields, shared by every test
' class; Mono's WinForms also runs on one UI thread. Test classes must therefore run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("ObnoVo.Tests.OrdenDeClases", "ObnoVo.Tests")>

''' <summary>
''' The forms other code opens, each doing the job its caller hands it: the user's
''' choices on the form come back to the caller's tables and controls.
''' </summary>
Public Class FormsTests

    Private Shared ReadOnly Formularios As Global.ObnoVo.My.MyProject.MyForms = Global.ObnoVo.My.MyProject.Forms

    ''' <summary>The category the user has selected in Form1's tree.</summary>
    Private Shared Function SeleccionarCategoria(id As Integer) As Form1
        Dim f1 As Form1 = Formularios.Form1
        f1.TreeView_Categorias.Nodes.Clear()
        f1.TreeView_Categorias.Nodes.Add(CStr(id), "Zapatos")
        f1.TreeView_Categorias.SelectedNode = f1.TreeView_Categorias.Nodes(0)
        Return f1
    End Function

    <Fact>
    Public Sub Form4_LasMarcasPasanALaCategoria()
        modoConsola = True
        Dim multi As DataTable = DtCategoriasMultAsign
        For Each c In {"FamiliaEw", "SubFamiliaEw", "MarcaEw", "CaracEw"}
            multi.Columns.Add(c, GetType(String))
        Next
        multi.Columns.Add("id", GetType(Integer)).SetOrdinal(0)
        Try
            Dim f1 As Form1 = SeleccionarCategoria(7)
            ' A family chosen before for this category, which the user now leaves unticked.
            multi.Rows.Add(7, "F9", "", "", "")
            TipoMultiAsignacion = "FamiliaEw"
            Dim f4 As Form4 = Formularios.Form4
            f4.DataGridView1.Rows.Add(False, "F1", "Botas")
            f4.DataGridView1.Rows.Add(False, "F2", "Sandalias")
            f4.DataGridView1.Rows.Add(False, "F9", "Zuecos")
            f4.DataGridView1.Rows(0).Cells(0).Value = True
            f4.DataGridView1.Rows(1).Cells(0).Value = True

            Pulsar(f4, "Button1_Click")

            Assert.Equal({"F1", "F2"}, multi.Select("id=7").Select(Function(r) r("FamiliaEw").ToString).OrderBy(Function(x) x).ToArray())
            Assert.Equal("2", f1.Button48.Text)
            Assert.False(f1.ComboBox5.Enabled)
            Assert.True(f4.IsDisposed)
        Finally
            multi.Rows.Clear()
            multi.Columns.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub SeleccionArticulos_LosMarcadosQuedanEnLaCategoria()
        modoConsola = True
        Dim asignados As DataTable = DtCategoriasArticulos
        asignados.Columns.Add("id", GetType(Integer))
        asignados.Columns.Add("articulo", GetType(String))
        asignados.Columns.Add("seleccionado", GetType(Integer))
        Dim todos As New DataTable
        todos.Columns.Add("seleccionado", GetType(Integer))
        todos.Columns.Add("articulo", GetType(String))
        todos.Columns.Add("nombre", GetType(String))
        Try
            Dim f1 As Form1 = SeleccionarCategoria(7)
            asignados.Rows.Add(7, "A2", 1)
            todos.Rows.Add(0, "A1", "Bota") : todos.Rows.Add(1, "A2", "Sandalia") : todos.Rows.Add(0, "A3", "Zueco")
            ' As Form1.Button125 leaves it: the category's articles ticked, the others not.
            Dim sa As SeleccionArticulos = Formularios.SeleccionArticulos
            sa.Show()
            sa.DataGridView1.DataSource = todos
            Application.DoEvents()
            Dim columna As Integer = sa.DataGridView1.Columns("seleccionado").Index

            ' The user ticks A1 and A3 and unticks A2.
            For Each fila In {0, 1, 2}
                Pulsar(sa, "DataGridView1_CellClick", argumentos:=New DataGridViewCellEventArgs(columna, fila))
            Next
            Pulsar(sa, "Button1_Click")

            Assert.Equal({"A1", "A3"}, asignados.Select("id=7").Select(Function(r) r("articulo").ToString).OrderBy(Function(x) x).ToArray())
            Assert.Equal("2", f1.Button125.Text)
            Assert.True(f1.Enabled)
        Finally
            asignados.Rows.Clear()
            asignados.Columns.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub Form12_LosFiltrosEditadosVuelvenAForm1()
        modoConsola = True
        Dim f1 As Form1 = Formularios.Form1
        f1.TextBox23.Text = "·|#|·Nombre·|#|·instr·|#|·cable" & vbCrLf & "Y·|#|·Observacio·|#|·=·|#|·rojo" & vbCrLf
        ' The lists and rows as Form1.Button93 loads them from the ERP fields and TextBox23.
        Dim f12 As Form12 = Formularios.Form12
        Dim campos As New DataTable
        campos.Columns.Add("codigo") : campos.Columns.Add("nombre")
        campos.Rows.Add("", "") : campos.Rows.Add("Nombre", "Nombre del artículo") : campos.Rows.Add("Observacio", "Observación del artículo")
        Dim condiciones As New DataTable
        condiciones.Columns.Add("codigo") : condiciones.Columns.Add("nombre")
        condiciones.Rows.Add("", "") : condiciones.Rows.Add("=", "sea igual a") : condiciones.Rows.Add("noinstr", "no contenga")
        Dim opciones As New DataTable
        opciones.Columns.Add("codigo") : opciones.Columns.Add("nombre")
        opciones.Rows.Add("", "") : opciones.Rows.Add("Y", "Y") : opciones.Rows.Add("O", "O")
        f12.CaNombre.DisplayMember = "nombre" : f12.CaNombre.ValueMember = "codigo" : f12.CaNombre.DataSource = campos
        f12.Condicion.DisplayMember = "nombre" : f12.Condicion.ValueMember = "codigo" : f12.Condicion.DataSource = condiciones
        f12.SumaFiltroOpcion.DisplayMember = "nombre" : f12.SumaFiltroOpcion.ValueMember = "codigo" : f12.SumaFiltroOpcion.DataSource = opciones
        f12.DataGridView2.Rows.Add("", "Nombre", "instr", "cable")
        f12.DataGridView2.Rows.Add("Y", "Observacio", "=", "rojo")
        f12.Show()
        Application.DoEvents()

        ' The user drops the second filter and adds "O Nombre no contenga funda".
        f12.DataGridView2.ClearSelection()
        f12.DataGridView2.Rows(1).Selected = True
        Pulsar(f12, "Button4_Click")
        f12.SumaFiltroOpcion.SelectedValue = "O"
        f12.CaNombre.SelectedValue = "Nombre"
        f12.Condicion.SelectedValue = "noinstr"
        f12.TextBox1.Text = "funda"
        Pulsar(f12, "Button3_Click")
        Pulsar(f12, "Button1_Click")

        Assert.Equal("·|#|·Nombre·|#|·instr·|#|·cable" & vbCrLf & "O·|#|·Nombre·|#|·noinstr·|#|·funda" & vbCrLf, f1.TextBox23.Text)
        ' Form1 reads the text back as it does for a stored category.
        Assert.Equal("Filtros=2", f1.Label106.Text)
        Assert.Equal(" 'Nombre del artículo' contenga 'cable'" & vbCrLf & "O 'Nombre del artículo' no contenga 'funda'" & vbCrLf, f1.TextBox22.Text)
    End Sub

    <Fact>
    Public Sub Form9_LasTarifasMarcadasVuelvenAForm1()
        modoConsola = True
        Dim f1 As Form1 = Formularios.Form1
        f1.TextBox1.Text = "'02'"
        ' As Form1.TextBox1_Click fills it from the ERP price lists.
        Dim f9 As Form9 = Formularios.Form9
        f9.CheckedListBox1.Items.Add("01-General", False)
        f9.CheckedListBox1.Items.Add("02-Mayoristas", True)
        f9.CheckedListBox1.Items.Add("03-Web", False)

        f9.CheckedListBox1.SetItemChecked(2, True)
        Pulsar(f9, "Button1_Click")

        Assert.Equal("'02','03'", f1.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ParametrosAvanzados_ElValorCambiadoPasaAForm1()
        modoConsola = True
        If myEU Is Nothing Then myEU = New connect_Obnovo_Database(Nothing, Nothing)
        Dim f1 As Form1 = Formularios.Form1
        Dim pa As Form_ParametrosAvanzados = Formularios.Form_ParametrosAvanzados
        pa.Show()
        Application.DoEvents()
        Dim raiz As GridItem = pa.PropertyGrid1.SelectedGridItem
        While raiz.Parent IsNot Nothing
            raiz = raiz.Parent
        End While
        Dim iva As GridItem = raiz.GridItems.Cast(Of GridItem).SelectMany(Function(c) c.GridItems.Cast(Of GridItem)).First(Function(g) g.Label = "Iva_defecto")
        Dim antes As Object = iva.Value

        ' The user types 21 in the grid.
        iva.PropertyDescriptor.SetValue(Parametres, "21")
        Pulsar(pa, "PropertyGrid1_PropertyValueChanged", argumentos:=New PropertyValueChangedEventArgs(iva, antes))
        pa.Close()

        ' Iva_defecto is linked to Form1.TextBox14, the box GrabarEstadoConfiguracion saves.
        Assert.Equal("21", f1.TextBox14.Text)
    End Sub

    <Fact>
    Public Sub MarcaAgua_ElDisenoSigueTrasCerrarlaParaLasRutinasDeImagen()
        modoConsola = True
        Dim anterior As connect_Obnovo_Database = myEU
        ' Group 0's configuration table on the SQL Server stand-in (stubs/prestashop/hosts.sh).
        myEU = New connect_Obnovo_Database("127.0.0.1,14330", "COMUNES", "sa", "sa", False)
        Comunes = "COMUNES"
        Dim claves As String() = {"MarcaAguaTexto", "MarcaAguaFuente", "MarcaAguaColor", "MarcaAguaImagen", "MarcaAguaDisposicion"}
        Try
            Dim ma As MarcaAgua = Formularios.MarcaAgua
            ma.TextBox1.Text = "Mi tienda"
            ma.CheckBox2.Checked = True
            ma.Label1.ForeColor = Color.Red
            ma.Label1.Location = New Point(40, 200)
            ' As Form1.Button2 leaves it after a sync: shown, then closed.
            ma.Visible = True
            ma.Close()
            For Each clave In claves
                ValoresConfiguracion.Remove(clave & Tienda_activa)
            Next

            ' The image routines reach a new default instance, read from the shop's configuration.
            Dim nueva As MarcaAgua = Formularios.MarcaAgua
            Assert.NotSame(ma, nueva)
            Assert.Equal("Mi tienda", nueva.Label1.Text)
            Assert.True(nueva.CheckBox2.Checked)
            Assert.False(nueva.CheckBox1.Checked)
            Assert.Equal(Color.Red.ToArgb(), nueva.Label1.ForeColor.ToArgb())
            Assert.Equal(New Point(40, 200), nueva.Label1.Location)
            nueva.Dispose()
        Finally
            For Each clave In claves
                ValoresConfiguracion.Remove(clave & Tienda_activa)
            Next
            myEU = anterior
        End Try
    End Sub

End Class
