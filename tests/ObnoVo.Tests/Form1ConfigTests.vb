Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports ObnoVo

''' <summary>
''' Form1 as the program opens it: the start form's "Ver Tienda" on group 0 of the registry that
''' "stubs/prestashop/hosts.sh config" writes (s50 on the SQL Server stand-in, the shop on the local
''' hosts), after Crear Estructuras where the Obnovo tables are missing. As in the other test classes the
''' program runs with modoConsola (no wait window, messages to the log); a test turns it off with
''' Ventana only where the job needs the window's answers. Message boxes are answered Respuesta (Yes) and file
''' dialogs keep the name set before them (an Open dialog gets FicheroAbrir typed in). The automatic
''' backup of the start-up goes to a folder of its own (Servidor).
''' </summary>
Public Class Form1Arrancado
    Implements IDisposable

    Public ReadOnly Inicio As Form_inicio2
    Public ReadOnly F1 As Form1
    Public ReadOnly Carpeta As String = Path.Combine(If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts"), "temp", "form1config-" & Guid.NewGuid().ToString("N").Substring(0, 6))
    Public FicheroAbrir As String = ""
    Public Respuesta As DialogResult = DialogResult.Yes
    Private ReadOnly dialogos As New Timer With {.Interval = 100}

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        AddHandler dialogos.Tick, AddressOf ResponderDialogos
        Inicio = New Form_inicio2()
        Inicio.Show()
        ' Inicio took the test host's command line for options; a start without arguments has none.
        ResultadoComandos = ""
        Servidor = Carpeta
        modoConsola = True
        ' Crear Estructuras, as on a new installation, when the Obnovo tables are not there yet.
        Dim tablas As Object
        Using cn = ConexionErp(), cmd As New SqlClient.SqlCommand("select count(*) from Information_Schema.Tables where table_name='EWPrestaShopCategorias'", cn)
            cn.Open()
            tablas = cmd.ExecuteScalar()
        End Using
        If CInt(tablas) = 0 Then Pulsar(Inicio, "CrearEstructurasToolStripMenuItem_Click")
        ' A window of its own, as at the program's start (another class may have left the default one open).
        Global.ObnoVo.My.MyProject.Forms.Form1 = Nothing
        Pulsar(Inicio, "ButtonEntrar_Click")
        F1 = Global.ObnoVo.My.MyProject.Forms.Form1
        dialogos.Start()
    End Sub

    ''' <summary>The group's ERP server (the registry's S50_* values), as testERP connects to it.</summary>
    Public Shared Function ConexionErp() As SqlConnection
        Dim grupo As DataRow = TablaGrupos.Rows(GrupoActual)
        Return New SqlConnection("data source=" & grupo("S50_ServerSQL").ToString & ";initial catalog=" & grupo("S50_catalog").ToString & ";uid=" & grupo("S50_userSQL").ToString & ";pwd=" & grupo("S50_pwdSQL").ToString)
    End Function

    Private Sub ResponderDialogos(sender As Object, e As EventArgs)
        For Each abierto In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Namespace = "System.Windows.Forms").ToList()
            If (abierto.Text = "Open" AndAlso FicheroAbrir <> "") OrElse abierto.Text = "Save As" Then
                Dim controles As New List(Of Control)
                Dim pendientes As New Stack(Of Control)(abierto.Controls.Cast(Of Control))
                While pendientes.Count > 0
                    Dim c As Control = pendientes.Pop()
                    controles.Add(c)
                    For Each hijo As Control In c.Controls
                        pendientes.Push(hijo)
                    Next
                End While
                ' A save dialog is accepted with the file name the test put in it.
                If abierto.Text = "Save As" Then
                    controles.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                    Continue For
                End If
                controles.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FicheroAbrir
                controles.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            Else
                abierto.DialogResult = Respuesta
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogos.Dispose()
        Global.ObnoVo.My.MyProject.Forms.Form1 = Nothing
        Inicio.Dispose()
        ' The module's tables the start-up filled are emptied again, as at the start.
        For Each campo In GetType(Module_CommonFunctions).GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(c) c.FieldType Is GetType(DataTable))
            ' A new table, as the module declares it: on Mono a grid bound later to a Reset table shows no rows.
            campo.SetValue(Nothing, New DataTable)
        Next
        Servidor = ""
        modoConsola = True
        Try
            Directory.Delete(Carpeta, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' Form1's start-up and its configuration, Icecat, cron, language, e-mail and category events,
''' through the form's handlers on the window the start form opened (Form1Arrancado). Each test
''' makes the rows it needs and puts back what it changed.
''' </summary>
Public Class Form1ConfigTests
    Implements IClassFixture(Of Form1Arrancado), IDisposable

    Private ReadOnly arranque As Form1Arrancado
    Private ReadOnly f As Form1
    Private ReadOnly u As String = Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper()
    Private ReadOnly limpiar As New List(Of Action)
    Private Shared ReadOnly Buzon As String = Path.Combine(If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts"), "mail")
    Private Shared ReadOnly Formularios As Global.ObnoVo.My.MyProject.MyForms = Global.ObnoVo.My.MyProject.Forms

    Public Sub New(arranque As Form1Arrancado)
        Me.arranque = arranque
        f = arranque.F1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Deshacer(Enumerable.Reverse(limpiar))
    End Sub

    Private Sub Pulsar(manejador As String, Optional control As Object = Nothing, Optional argumentos As EventArgs = Nothing)
        Ayudas.Pulsar(f, manejador, control, argumentos)
    End Sub

    ''' <summary>A statement on the ERP, values as @p0, @p1... and #G# for the Gestion database; the first value it returns.</summary>
    Private Shared Function Erp(sql As String, ParamArray valores() As Object) As Object
        Using cn = Form1Arrancado.ConexionErp(), cmd As New SqlCommand(sql.Replace("#G#", Gestion), cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function ErpTabla(sql As String, ParamArray valores() As Object) As DataTable
        Dim tabla As New DataTable
        Using cn = Form1Arrancado.ConexionErp(), da As New SqlDataAdapter(sql.Replace("#G#", Gestion), cn)
            For i As Integer = 0 To valores.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            da.Fill(tabla)
        End Using
        Return tabla
    End Function

    ''' <summary>The rows of a query on the shop's database (recuperarBBDDMysqlPrestashop), columns joined with "|".</summary>
    Private Shared Function TiendaFilas(sql As String) As String()
        Dim tabla As New DataTable
        Using cn As New MySqlConnection(recuperarBBDDMysqlPrestashop(False)), da As New MySqlDataAdapter(sql, cn)
            da.Fill(tabla)
        End Using
        Return tabla.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray()
    End Function

    ''' <summary>A statement on the shop's database.</summary>
    Private Shared Sub Tienda(sql As String)
        Using cn As New MySqlConnection(recuperarBBDDMysqlPrestashop(False)), cmd As New MySqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Correo(para As String) As String
        Return Directory.GetFiles(Buzon, "*.eml").Select(Function(m) File.ReadAllText(m).Replace(vbCr, "")).Single(Function(t) t.Contains("To: " & para))
    End Function

    ''' <summary>An article of the test with this barcode, removed afterwards.</summary>
    Private Function Articulo(barras As String) As String
        Dim codigo As String = "IC" & u
        Erp("insert into [#G#].dbo.articulo (codigo,nombre,familia,tipo_iva,internet,barras) values (@p0,'Articulo de prueba','HOGA','03',0,@p1)", codigo, barras)
        Erp("insert into [#G#].dbo.barras (articulo,barras,unidades) values (@p0,@p1,1)", codigo, barras)
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.barras where articulo=@p0", codigo))
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.articulo where codigo=@p0", codigo))
        Return codigo
    End Function

    ''' <summary>The control's text (or check or choice) as it is now, put back after the test so a later save keeps the configuration.</summary>
    Private Sub Conservar(ParamArray controles() As Control)
        For Each c In controles
            Dim control As Control = c
            If TypeOf control Is CheckBox Then
                Dim marcado As Boolean = CType(control, CheckBox).Checked
                limpiar.Add(Sub() CType(control, CheckBox).Checked = marcado)
            ElseIf TypeOf control Is ComboBox Then
                Dim indice As Integer = CType(control, ComboBox).SelectedIndex
                limpiar.Add(Sub() CType(control, ComboBox).SelectedIndex = indice)
            Else
                Dim texto As String = control.Text
                limpiar.Add(Sub() control.Text = texto)
            End If
        Next
    End Sub

    ''' <summary>The Icecat page, which the start-up leaves out when the shop's "icecat" option is off.</summary>
    Private Sub PaginaIcecat()
        If Not f.TabControl1.TabPages.Contains(f.TabPageIce) Then
            f.TabControl1.TabPages.Add(f.TabPageIce)
            limpiar.Add(Sub() f.TabControl1.TabPages.Remove(f.TabPageIce))
        End If
        f.TabControl1.SelectedTab = f.TabPageIce
        Application.DoEvents()
    End Sub

    ''' <summary>Runs the handler as in the window (modoConsola off): the save writes the configuration, questions are asked.</summary>
    Private Sub Ventana(manejador As String, control As Object)
        modoConsola = False
        Try
            Pulsar(manejador, control)
        Finally
            modoConsola = True
        End Try
    End Sub

    Private Sub Editar()
        f.TabControl1.SelectedTab = f.TabPageConfigurar
        Pulsar("Button46_Click", f.Button46)
    End Sub

    ''' <summary>
    ''' After the test's rows are put back, the form reads the configuration again (as Cancelar does), so
    ''' a later save does not write back what this test changed.
    ''' </summary>
    Private Sub Releer()
        limpiar.Add(Sub() f.inicio(False))
    End Sub

    ''' <summary>
    ''' The shop's categories as they are, kept with "Hacer backup categorias" and put back after the test
    ''' with "Recuperar backup categorias"; then Button20 leaves the edit mode and reads them again.
    ''' </summary>
    Private Sub CopiaDeCategorias()
        Dim copia As String = Path.Combine(arranque.Carpeta, "categorias" & u & ".csv")
        f.SaveFileDialog1.FileName = copia
        Pulsar("Button43_Click", f.HacerBackupCategoriasToolStripMenuItem)
        limpiar.Add(Sub() Pulsar("Button20_Click", f.Button20))
        limpiar.Add(Sub() f.RecuperaBackup(copia, {"ewprestashopcategorias", "ewprestashopcatIdioma", "ewprestashopmultasign", "ewprestashopcatart"}))
        f.TabControl1.SelectedTab = f.TabPageCategorias
    End Sub

    <Fact>
    Public Sub VerTienda_AbreForm1ConLaConfiguracionYLasListasDelErp()
        Assert.True(f.Visible)
        Assert.True(f.Enabled)
        Assert.False(CBool(GetType(Form1).GetField("inicializando", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
        ' Configuration from Comunes, the shop's MySQL settings read over FTP.
        Assert.Equal(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, f.TextBoxFTPUrl.Text)
        Assert.Equal("ps_", f.TextBox3.Text)
        ' The ERP's lists: languages, extra fields, families, the category tree.
        Assert.Equal({"001", "002", "003"}, f.DataGridView14.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells("CodigoIdioma").Value.ToString)).ToArray())
        Assert.Contains(f.DataGridView4.Rows.Cast(Of DataGridViewRow), Function(r) Trim(r.Cells("CodigoCampoAdicional").Value.ToString) = "001")
        Assert.Contains(CType(f.ComboBox5.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) Trim(r("codigo").ToString) = "HOGA")
        Assert.Equal("1", f.TreeView_Categorias.Nodes(0).Name)
        ' The automatic backup of the Obnovo tables.
        Dim copia As String = Directory.GetFiles(Path.Combine(arranque.Carpeta, "BackupObnovo", "Tienda_0", "Abrir"), "*.csv").First()
        Assert.Contains("delete from [|..........|].dbo.[ewprestashop] where", File.ReadAllText(copia, Text.Encoding.GetEncoding(1252)), StringComparison.OrdinalIgnoreCase)
    End Sub

    <Fact>
    Public Sub Arranque_UnGrupoS50EscribeSuCopiaEnLaRaizTambienCuandoUnArranqueAnteriorHizoLaCarpeta()
        ' An s50 group's Servidor is "": the start-up backup goes to \BackupObnovo, /BackupObnovo here,
        ' which the first start made.
        Dim raiz As String = "/BackupObnovo"
        Dim habia As Boolean = Directory.Exists(raiz)
        Directory.CreateDirectory(raiz)
        Dim antes As String() = Directory.GetFileSystemEntries(raiz, "*", SearchOption.AllDirectories)
        limpiar.Add(Sub()
                        If Not habia Then Directory.Delete(raiz, True) : Return
                        For Each nuevo In Directory.GetFileSystemEntries(raiz, "*", SearchOption.AllDirectories).Except(antes).OrderByDescending(Function(r) r.Length)
                            If File.Exists(nuevo) Then File.Delete(nuevo) Else Directory.Delete(nuevo)
                        Next
                    End Sub)
        Servidor = ""
        limpiar.Add(Sub() Servidor = arranque.Carpeta)

        Pulsar("Form1_Load")

        Dim copia As String = Directory.GetFiles(Path.Combine(raiz, "Tienda_0", "Abrir"), "*.csv").Except(antes).Single()
        Assert.Contains("delete from [|..........|].dbo.[ewprestashop] where", File.ReadAllText(copia, Text.Encoding.GetEncoding(1252)), StringComparison.OrdinalIgnoreCase)
    End Sub

    <Fact>
    Public Sub MultiIdioma_AbreElEditorDeTraduccionesSobreElErpDelGrupo()
        Pulsar("MultiIdiomaToolStripMenuItem_Click", f.MultiIdiomaToolStripMenuItem)
        Dim editor = Application.OpenForms.OfType(Of PelviFen.Form_Main).Single()
        Try
            ' The languages other than the base one, read from the group's ERP (Form_Main_Load).
            Dim idiomas = CType(editor.Controls.Find("ComboBox1", True).Single(), ComboBox)
            Assert.Equal({"002", "003"}, idiomas.Items.Cast(Of DataRowView).Select(Function(r) Trim(r("codigo").ToString)).OrderBy(Function(c) c).ToArray())
            Assert.Equal("Articulos", CType(editor.Controls.Find("TreeView_Menu", True).Single(), TreeView).SelectedNode.Text)
        Finally
            editor.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Cambiar_ListaLasTiendasDelGrupoYRecargaLaVentanaEnLaEscogida()
        ' A second shop in the group, with a setting of its own.
        Dim nombre As Object = TablaGrupos.Rows(GrupoActual)("NombreTienda1")
        TablaGrupos.Rows(GrupoActual)("NombreTienda1") = "http://tienda1.example"
        limpiar.Add(Sub() TablaGrupos.Rows(GrupoActual)("NombreTienda1") = nombre)
        Erp("insert into [COMUNES].dbo.EWPrestaShop (NumTienda,configuracion,valor) values (1,'EmailName',@p0)", "Tienda uno " & u)
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EWPrestaShop where NumTienda=1"))
        Assert.Equal(0, f.ComboBox10.SelectedIndex)
        ' Cambiar raises the stop flags of the running jobs; they are put back after the switch back to shop 0.
        Dim paradas As Boolean() = {PararProceso, PararProcesoStock, PararProcesoPrecios, PararProcesoIcecat}
        limpiar.Add(Sub()
                        PararProceso = paradas(0) : PararProcesoStock = paradas(1) : PararProcesoPrecios = paradas(2) : PararProcesoIcecat = paradas(3)
                    End Sub)

        f.ComboBox10.SelectedIndex = 1
        limpiar.Add(Sub()
                        f.ComboBox10.SelectedIndex = 0
                        Pulsar("ButtonMultigrupo_Click", f.ButtonMultigrupo)
                    End Sub)
        Pulsar("ButtonMultigrupo_Click", f.ButtonMultigrupo)

        Assert.Equal("Tienda 1: tienda1.example", f.ComboBox10.Items(1))
        Assert.Equal(1, f.ComboBox10.SelectedIndex)
        Assert.Equal(1, Tienda_activa)
        Assert.Equal("Tienda uno " & u, f.TextBox32.Text)
        ' The start-up backup of each shop in its own folder.
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(arranque.Carpeta, "BackupObnovo", "Tienda_1", "Abrir"), "*.csv"))
        Assert.False(Directory.Exists(Path.Combine(arranque.Carpeta, "BackupObnovo", "Tienda_-1")))
    End Sub

    <Fact>
    Public Sub LicenciaFree_DesactivaSusPaginasYLaCargaTermina()
        Dim licencia = Licencia_json
        Try
            Licencia_json = Newtonsoft.Json.Linq.JObject.Parse("{""l_type"":""free""}")
            Pulsar("Form1_Load")
            Assert.False(f.TabPageImagenes.Enabled)
            Assert.False(f.TabPageOpciones.Enabled)
            Assert.False(f.Button_factures.Enabled)
            Assert.False(CBool(GetType(Form1).GetField("inicializando", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
        Finally
            Licencia_json = licencia
        End Try
    End Sub

    <Fact>
    Public Sub Programacion_CadaTareaEsperaSuPropioIntervalo()
        ' Only invoices every 10 minutes; ComboBox66 alone starts the scheduler.
        f.ComboBox44.SelectedItem = "0" : f.ComboBox12.SelectedItem = "0" : f.ComboBox43.SelectedItem = "0" : f.ComboBox40.SelectedItem = "0"
        f.ComboBox66.SelectedItem = "10"
        limpiar.Add(Sub() f.ComboBox66.SelectedItem = "0")
        Assert.True(f.Timer_Programacion.Enabled)
        f.todoLastRun = Now
        f.facturaLastRun = Now.AddMinutes(-11)

        Pulsar("Timer_Programacion_Tick", f.Timer_Programacion)
        Dim ejecutada As DateTime = f.facturaLastRun
        Assert.True(ejecutada > Now.AddMinutes(-1))
        Pulsar("Timer_Programacion_Tick", f.Timer_Programacion)
        Assert.Equal(ejecutada, f.facturaLastRun)

        f.ComboBox66.SelectedItem = "0"
        Assert.False(f.Timer_Programacion.Enabled)
    End Sub

    <Fact>
    Public Sub Crons_EjecutaElSeleccionadoYLoBorra()
        Dim clave As String = "CronPrueba" & u
        GuardarConfiguraciones(clave, "no")
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EWPrestaShop where configuracion=@p0", clave))
        f.TabControl1.SelectedTab = f.TabPageConfigurar
        f.TabControl3.SelectedTab = f.TabPageCron
        Application.DoEvents()
        Pulsar("Button130_Click", f.Button130)
        Dim fila As DataGridViewRow = f.DataGridView16.Rows(f.DataGridView16.RowCount - 1)
        fila.Cells("TipoCron").Value = 2
        fila.Cells("InstruccionCron").Value = "update [COMUNES].dbo.EWPrestaShop set valor='si' where configuracion='" & clave & "'"
        f.DataGridView16.ClearSelection()
        fila.Selected = True

        Pulsar("Button109_Click", f.Button109)
        Assert.Equal("si", Trim(Erp("select valor from [COMUNES].dbo.EWPrestaShop where configuracion=@p0", clave).ToString))

        Dim filas As Integer = f.DataGridView16.RowCount
        Ventana("Button111_Click", f.Button111)
        Assert.Equal(filas - 1, f.DataGridView16.RowCount)
    End Sub

    <Fact>
    Public Sub Listados_LaPestanaLosCargaYGuardarLaConfiguracionLosConserva()
        Releer()
        Erp("delete from [COMUNES].dbo.EwPrestashopListado where id=9801")
        Erp("insert into [COMUNES].dbo.EwPrestashopListado (id,nombre,tipo,tipoarchivo,momento,instruccion,direccion,usuario,contrasena,TitulosListado,numtienda,existe) values (9801,@p0,0,0,0,'select 1','','','',1,0,1)", "listado" & u)
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EwPrestashopListado where id=9801"))
        ' As a start-up that did not bind the listings grid.
        f.DataGridView22.DataSource = Nothing
        Editar()
        f.TabControl3.SelectedTab = f.TabPageExportacion
        Pulsar("TabControl3_Click", f.TabControl3)
        Assert.Contains(DtListados.Rows.Cast(Of DataRow), Function(r) Trim(r("nombre").ToString) = "listado" & u)

        Ventana("GUARDAR_Click", f.GUARDAR)
        Assert.Equal(1, CInt(Erp("select existe from [COMUNES].dbo.EwPrestashopListado where id=9801")))
    End Sub

    <Fact>
    Public Sub Listados_ElCatalogoDeLaTiendaDaCadaProductoUnaVezConSuPrecioDeOfertaYSuImagen()
        ' The shop under another table prefix, ew_ (views of its ps_ tables), as TextBox3 gives it.
        Dim tablas As String() = {"product", "product_lang", "category_lang", "category", "image", "configuration", "specific_price"}
        For Each tabla In tablas
            Tienda("create or replace view ew_" & tabla & " as select * from ps_" & tabla)
        Next
        limpiar.Add(Sub() Tienda("drop view if exists " & String.Join(",", tablas.Select(Function(t) "ew_" & t))))
        ' CAM001 (12.396694 without VAT) with its cover image 9801 and 20 % off its own price (-1), as the shop's back office saves it.
        Tienda("insert into ps_image (id_image,id_product,position,cover) values (9801,1,1,1)")
        limpiar.Add(Sub() Tienda("delete from ps_image where id_image=9801"))
        Tienda("insert into ps_specific_price (id_product,id_group,id_customer,id_product_attribute,price,reduction,reduction_type,`from`,`to`) values (1,0,0,0,-1,0.2,'percentage','2030-01-01','2030-12-31')")
        limpiar.Add(Sub() Tienda("delete from ps_specific_price where id_product=1 and `from`='2030-01-01'"))
        Conservar(f.ComboBox63, f.TextBox3)
        f.ComboBox63.SelectedIndex = 1
        f.TextBox3.Text = "ew_"
        Pulsar("Button131_Click", f.Button131)
        Dim instruccion As String = DtListados.Rows(DtListados.Rows.Count - 1)("instruccion").ToString
        limpiar.Add(Sub() DtListados.Rows.RemoveAt(DtListados.Rows.Count - 1))

        ' The shop has three languages: the product's and its categories' names in the default one.
        Assert.Equal({"CAM001|Camiseta básica|Ropa/Camisetas|9.917355|http://www.127.0.0.1:8080/9801-thickbox_default/camiseta-basica.jpg"},
                     TiendaFilas("select codigo,nombre,familia,preciopromocionsiniva,imagen from (" & instruccion & ") catalogo where codigo='CAM001'"))
    End Sub

    <Fact>
    Public Sub Idiomas_ElIdiomaDeLaTiendaPasaALaLineaYSeGuarda()
        Releer()
        Dim antes As DataRow = ErpTabla("select id_lang,name_lang from [#G#].dbo.idioma where codigo='002'").Rows(0)
        limpiar.Add(Sub() Erp("update [#G#].dbo.idioma set id_lang=@p0,name_lang=@p1 where codigo='002'", antes("id_lang"), antes("name_lang")))
        Editar()
        f.TabControl3.SelectedTab = f.TabPageIdiomas
        Pulsar("Button106_Click", f.Button106)
        Assert.Equal(TiendaFilas("select id_lang,name from ps_lang"), CType(f.ComboBox56.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("id_lang").ToString & "|" & r("name").ToString).ToArray())
        f.ComboBox56.SelectedValue = CType(f.ComboBox56.DataSource, DataTable).Rows(1)("id_lang")
        f.DataGridView14.CurrentCell = f.DataGridView14.Rows(1).Cells("CodigoIdioma")

        Pulsar("Button107_Click", f.Button107)
        Ventana("GUARDAR_Click", f.GUARDAR)

        Assert.Equal(TiendaFilas("select id_lang,name from ps_lang")(1), String.Join("|", ErpTabla("select id_lang,rtrim(name_lang) from [#G#].dbo.idioma where codigo='002'").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub CamposAdicionales_SeleccionYTraduccionSeGuardan()
        Releer()
        Dim internet As Object = Erp("select internet from [#G#].dbo.mcampos where codigo='001'")
        limpiar.Add(Sub() Erp("update [#G#].dbo.mcampos set internet=@p0 where codigo='001'", internet))
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EWPrestaShopAdiIdioma where campo='001'"))
        Editar()
        f.TabControl3.SelectedTab = f.TabPageAdicionales
        Dim linea As Integer = f.DataGridView4.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells("CodigoCampoAdicional").Value.ToString) = "001").Index
        ' The tick shows the field's own value.
        Assert.Equal(CBool(internet), f.DataGridView4.Rows(linea).Cells("SelCampoAdicional").FormattedValue)

        Pulsar("DataGridView4_CellContentClick", f.DataGridView4, New DataGridViewCellEventArgs(f.DataGridView4.Columns("SelCampoAdicional").Index, linea))
        Pulsar("DataGridView4_RowEnter", f.DataGridView4, New DataGridViewCellEventArgs(0, linea))
        Assert.Equal("001", f.Label173.Text)
        Assert.Equal({"001", "002", "003"}, f.DataGridView15.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("IdiomaAdicional").Value.ToString).ToArray())
        f.DataGridView15.Rows(1).Cells("Traduccion").Value = "Material " & u
        Ventana("GUARDAR_Click", f.GUARDAR)

        Assert.Equal(Not CBool(internet), CBool(Erp("select internet from [#G#].dbo.mcampos where codigo='001'")))
        Assert.Equal("Material " & u, Trim(Erp("select traduccion from [COMUNES].dbo.EWPrestaShopAdiIdioma where campo='001' and idioma='002' and numtienda=0").ToString))
    End Sub

    <Fact>
    Public Sub Textos_LosParesDeLaPaginaSeGuardanYSeLeenAlIniciar()
        Releer()
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EWPrestaShopTextos where NumTienda=0"))
        Editar()
        f.TabControl3.SelectedTab = f.TabPageTextos
        Assert.Same(f.TabPageTextos, f.TabControl3.SelectedTab)
        f.DataGridView12.Rows.Clear()
        For Each par In {({"Taza", "Jarra"}), ({"vaquero", "tejano"})}
            Pulsar("Button123_Click", f.Button123)
            f.DataGridView12.Rows(f.DataGridView12.Rows.Count - 2).SetValues(par(0), par(1))
        Next
        Ventana("GUARDAR_Click", f.GUARDAR)

        f.DataGridView12.Rows.Clear()
        f.inicio(False)
        Assert.Equal({"Taza|Jarra", "vaquero|tejano"}, f.DataGridView12.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Texto").Value & "|" & r.Cells("NuevoTexto").Value).ToArray())
    End Sub

    <Fact>
    Public Sub Correo_PruebaDelCorreoDePedidosYDeEkomi()
        Dim para As String = "prueba" & u & "@example.com"
        Conservar(f.TextBox33, f.TextBox69, f.TextBox73, f.TextBox74, f.TextBox75, f.CheckBox58, f.CheckBox84)
        f.TextBox33.Text = para
        Ventana("Button52_Click", f.Button52)
        Assert.Contains("Subject: Prueba", Correo(para))
        Assert.Equal("Envio Correcto a " & para, f.Label61.Text)

        Editar()
        f.CheckBox58.Checked = True
        Assert.True(f.Button104.Enabled)
        f.TextBox69.Text = "ekomi" & u & "@example.com"
        f.TextBox75.Text = RecuperarValoresConfiguracion("EmailServer", False).ToString
        f.TextBox74.Text = RecuperarValoresConfiguracion("EmailPuerto", False).ToString
        f.TextBox73.Text = "tienda@example.com"
        Ventana("Button104_Click", f.Button104)
        Assert.Contains("Subject: Prueba", Correo("ekomi" & u & "@example.com"))
        Assert.Equal("Envio Correcto", f.Label134.Text)
        ' "Usar SSL" asks the server for TLS before the login; the stand-in offers none, so nothing is sent.
        f.CheckBox84.Checked = True
        Ventana("Button104_Click", f.Button104)
        Assert.Equal("Error al enviar el correo", f.Label134.Text)
        f.CheckBox58.Checked = False
        Assert.False(f.TextBox69.Enabled)
    End Sub

    <Fact>
    Public Sub Pedidos_UnCambioDeEjercicioCanceladoVuelveAlUltimoConfirmado()
        Dim ejercicioAntes As String = Ejercicio, indiceAntes As String = IndiceAnteriorEjercicioPedido
        limpiar.Add(Sub()
                        Ejercicio = ejercicioAntes
                        IndiceAnteriorEjercicioPedido = indiceAntes
                        arranque.Respuesta = DialogResult.Yes
                    End Sub)
        Conservar(f.ComboBox6)
        f.ComboBox6.SelectedIndex = 1
        IndiceAnteriorEjercicioPedido = "1"
        modoConsola = False
        Try
            ' Year 0 confirmed, then year 1 asked for and answered No: year 0 stays.
            f.ComboBox6.SelectedIndex = 0
            arranque.Respuesta = DialogResult.No
            f.ComboBox6.SelectedIndex = 1
        Finally
            modoConsola = True
        End Try
        Assert.Equal(0, f.ComboBox6.SelectedIndex)
        Assert.Equal(f.ComboBox6.Items(0).ToString, Ejercicio)
    End Sub

    <Fact>
    Public Sub Configuracion_LasOpcionesActivanLoQueDependeDeEllas()
        Conservar(f.ComboBox30, f.CheckBox19, f.TextBox100, f.CheckBox54, f.CheckBox43)
        Editar()
        f.ComboBox30.SelectedIndex = 2
        Assert.True(f.DescargaPedidos.Enabled)
        Assert.False(f.Button2.Enabled)
        f.ComboBox30.SelectedIndex = 0
        Assert.True(f.DescargaPedidos.Enabled And f.Button2.Enabled And f.Button4.Enabled And f.Button25.Enabled)

        f.CheckBox19.Checked = True
        Assert.True(f.CheckBox20.Enabled And f.CheckBox21.Enabled)
        f.CheckBox19.Checked = False
        Assert.False(f.CheckBox20.Enabled Or f.CheckBox21.Enabled)

        f.TextBox100.Text = ""
        f.CheckBox54.Checked = True
        Assert.True(f.CheckBox56.Enabled)
        Assert.True(f.CheckBox85.Checked)
        f.CheckBox54.Checked = False
        Assert.False(f.CheckBox56.Enabled)

        f.CheckBox43.Checked = True
        Pulsar("CheckBox43_Click", f.CheckBox43)
        Assert.True(f.Button65.Enabled)
        Assert.True(Formularios.MarcaAgua.Visible)
        Formularios.MarcaAgua.Hide()
        f.CheckBox43.Checked = False
        Pulsar("CheckBox43_Click", f.CheckBox43)
        Assert.False(f.Button65.Enabled)
    End Sub

    <Fact>
    Public Sub Icecat_AccesoSeGuardaYVuelveASuBoton()
        Dim antes = {"IcecatUsuario", "IcecatPassWord", "IcecatFull", "IcecatOpen"}.ToDictionary(Function(c) c, Function(c) RecuperarValoresConfiguracion(c, False).ToString)
        limpiar.Add(Sub()
                        For Each valor In antes
                            GuardarConfiguraciones(valor.Key, valor.Value)
                        Next
                    End Sub)
        Conservar(f.TextBox7, f.TextBox8)
        f.TextBox7.Text = "usuario" & u
        f.TextBox8.Text = "clave" & u
        f.RadioButton4.Checked = True ' Full Icecat

        Pulsar("Button68_Click", f.Button68)
        f.TextBox7.Text = ""
        f.inicio(False)

        Assert.Equal("usuario" & u, f.TextBox7.Text)
        Assert.Equal("True", RecuperarValoresConfiguracion("IcecatFull", False).ToString)
        Assert.True(f.RadioButton4.Checked)
        Assert.False(f.RadioButton3.Checked)
    End Sub

    <Fact>
    Public Sub Icecat_CatalogoDeCaracteristicasSeImportaSeRecorreYSusValoresSeAnadenYBorran()
        PaginaIcecat()
        Conservar(f.TextBox7, f.TextBox8)
        f.TextBox7.Text = "usuario"
        f.TextBox8.Text = "clave"
        ' "Descargar e importar tipos de características": the download, then the import.
        Pulsar("Button29_Click", f.Button29)

        Assert.Contains(f.TreeView3.Nodes.Cast(Of TreeNode), Function(n) n.Name = "151" And n.Text = "Portátiles")
        f.TreeView3.SelectedNode = f.TreeView3.Nodes("151")
        Pulsar("TreeView3_AfterSelect", f.TreeView3, New TreeViewEventArgs(f.TreeView3.SelectedNode))
        Assert.Equal({"10", "11", "12", "13"}, f.TreeView4.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name).OrderBy(Function(n) n).ToArray())
        Assert.Equal(f.TreeView4.Nodes.Count, f.TreeView6.Nodes.Count)
        f.TreeView4.SelectedNode = f.TreeView4.Nodes("10")
        Pulsar("TreeView4_AfterSelect", f.TreeView4, New TreeViewEventArgs(f.TreeView4.SelectedNode))
        f.TreeView5.SelectedNode = f.TreeView5.Nodes("5")
        Pulsar("TreeView5_AfterSelect", f.TreeView5, New TreeViewEventArgs(f.TreeView5.SelectedNode))
        Assert.Contains("i5-1135G7", f.TreeView8.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Contains("i7-1165G7", f.TreeView8.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

        f.TextBox18.Text = "i3-" & u
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.IcecatRestrictedValue where id=5 and RestrictedValue=@p0", "i3-" & u))
        Pulsar("Button35_Click", f.Button35)
        Assert.Contains(f.TreeView8.Nodes.Cast(Of TreeNode), Function(n) n.Text = "i3-" & u)

        ' "Borrar valor predeterminado" takes the chosen value off the list and the table.
        f.TreeView8.SelectedNode = f.TreeView8.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "i3-" & u)
        Pulsar("Button77_Click", f.Button77)
        Assert.DoesNotContain(f.TreeView8.Nodes.Cast(Of TreeNode), Function(n) n.Text = "i3-" & u)
        Assert.Equal(0, CInt(Erp("select count(*) from [COMUNES].dbo.IcecatRestrictedValue where id=5 and RestrictedValue=@p0", "i3-" & u)))
        Assert.Contains("i5-1135G7", f.TreeView8.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub Icecat_ImportarPorCodigoDeBarrasRellenaElArticulo()
        Dim codigo As String = Articulo("8412345000034")
        PaginaIcecat()
        ' No warehouse left out, so articles without stock rows count too.
        Conservar(f.TextBox90, f.CheckBox46)
        Dim cambNombre As String = RecuperarValoresConfiguracion("IcecatCambNombre", False).ToString
        limpiar.Add(Sub() GuardarConfiguraciones("IcecatCambNombre", cambNombre))
        f.TextBox90.Text = ""
        Pulsar("Button82_Click", f.Button82)
        Assert.True(PararProcesoIcecat)

        ' "Reemplazar nombre del producto" unticked and saved: the article keeps its name; ticked, Icecat's title replaces it.
        f.CheckBox46.Checked = False
        Pulsar("Button79_Click", f.Button79)
        Pulsar("Button81_Click", f.Button81)
        Assert.Equal("Articulo de prueba", Trim(Erp("select nombre from [#G#].dbo.articulo where codigo=@p0", codigo).ToString))
        f.CheckBox46.Checked = True
        Pulsar("Button79_Click", f.Button79)
        Pulsar("Button81_Click", f.Button81)

        Dim fila As DataRow = ErpTabla("select nombre,cast(observacio as varchar(8000)) as observacio from [#G#].dbo.articulo where codigo=@p0", codigo).Rows(0)
        Assert.Equal("Nortia NB-15 i7 16GB 1TB", Trim(fila("nombre").ToString))
        Assert.Contains("Código EAN:  8412345000034", fila("observacio").ToString)
        Assert.Contains("Memoria interna:&nbsp;16 GB", fila("observacio").ToString)
        Assert.False(PararProcesoIcecat)
        Assert.True(f.Button81.Enabled)
    End Sub

    <Fact>
    Public Sub Almacenes_LaListaDeLaTiendaSeLlenaCadaVezQueSeAbre()
        Dim lista As CheckedListBox = Global.ObnoVo.My.MyProject.Forms.Form13.CheckedListBox1
        limpiar.Add(Sub() Global.ObnoVo.My.MyProject.Forms.Form13.Hide())
        ' More clicks than the ERP connection has slots for readers.
        For i = 1 To 20
            Pulsar("TextBox90_Click", f.TextBox90)
        Next
        Assert.Equal(CInt(Erp("select count(*) from [#G#].dbo.almacen")), lista.Items.Count)
        Assert.NotEqual(0, lista.Items.Count)
    End Sub

    <Fact>
    Public Sub Icecat_LaFichaDescargadaPasaAlArticuloDelCodigo()
        Dim codigo As String = Articulo("8412345000027")
        PaginaIcecat()
        Conservar(f.TextBox6)
        f.TextBox6.Text = "8412345000027"
        Pulsar("Button26_Click", f.Button26)

        Pulsar("Button83_Click", f.Button83)

        Dim fila As DataRow = ErpTabla("select rtrim(imagen) as imagen,cast(observacio as varchar(8000)) as observacio from [#G#].dbo.articulo where codigo=@p0", codigo).Rows(0)
        Assert.StartsWith(Left(Split(f.RichTextBox2.Text, "|#|")(0), 40), fila("observacio").ToString)
        Assert.Contains("Código EAN:  8412345000027", fila("observacio").ToString)
        Assert.True(File.Exists(fila("imagen").ToString))
    End Sub

    <Fact>
    Public Sub Categorias_FamiliasDelErpPasanAlArbolSeGuardanYLaCopiaLasDevuelve()
        ' The categories as they are, kept with "Hacer backup categorias" and put back at the end with
        ' "Recuperar backup categorias".
        Dim copia As String = Path.Combine(arranque.Carpeta, "categorias" & u & ".csv")
        Dim antes As Integer = CInt(Erp("select count(*) from [COMUNES].dbo.EWPrestaShopCategorias where abs(coalesce(NumTienda,0))=0"))
        f.SaveFileDialog1.FileName = copia
        Pulsar("Button43_Click", f.HacerBackupCategoriasToolStripMenuItem)
        limpiar.Add(Sub() f.RecuperaBackup(copia, {"ewprestashopcategorias", "ewprestashopcatIdioma", "ewprestashopmultasign", "ewprestashopcatart"}))
        f.TabControl1.SelectedTab = f.TabPageCategorias

        ' A family of the ERP with one subfamily, in no category yet.
        Dim familia As String = "Z" & u.Substring(0, 3)
        Erp("insert into [#G#].dbo.familias (codigo,nombre) values (@p0,@p1)", familia, "Familia " & u)
        Erp("insert into [#G#].dbo.subfam (codigo,nombre,familia) values (@p0,@p1,@p0)", familia, "Subfamilia " & u)
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.subfam where codigo=@p0", familia))
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.familias where codigo=@p0", familia))

        Pulsar("FamiliasDesasignadasToolStripMenuItem_Click", f.FamiliasDesasignadasToolStripMenuItem)
        Dim sinAsignar As String() = CType(Formularios.Form2.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) Trim(r("codigo").ToString)).Where(Function(c) c <> "" And Not c.EndsWith("#@")).ToArray()
        Assert.Contains(familia, sinAsignar)
        Assert.Contains(familia & "#@" & familia, sinAsignar)
        Formularios.Form2.Hide()

        Pulsar("ImportarFamiliasERPToolStripMenuItem_Click", f.ImportarFamiliasERPToolStripMenuItem)
        Pulsar("Button105_Click", f.Button105)

        Dim guardadas As DataTable = ErpTabla("select id,padre,rtrim(familiaew) as familiaew,rtrim(subfamiliaew) as subfamiliaew,nleft,nright from [COMUNES].dbo.EWPrestaShopCategorias where abs(coalesce(NumTienda,0))=0")
        For Each codigo In sinAsignar
            Assert.Single(guardadas.Select("familiaew='" & codigo & "' or subfamiliaew='" & codigo & "'"))
        Next
        ' A subfamily hangs from its family's category; the nested set of the tree is saved.
        Dim hija As DataRow = guardadas.Select("subfamiliaew='" & familia & "#@" & familia & "'")(0)
        Dim padre As DataRow = guardadas.Select("id=" & hija("padre").ToString)(0)
        Assert.Equal(familia, padre("familiaew"))
        Assert.True(CInt(padre("nleft")) < CInt(hija("nleft")) And CInt(hija("nright")) < CInt(padre("nright")))

        arranque.FicheroAbrir = copia
        Pulsar("RecuperarBackupCategoriasToolStripMenuItem_Click", f.RecuperarBackupCategoriasToolStripMenuItem)
        arranque.FicheroAbrir = ""
        Assert.Equal(antes, CInt(Erp("select count(*) from [COMUNES].dbo.EWPrestaShopCategorias where abs(coalesce(NumTienda,0))=0")))
    End Sub

    <Fact>
    Public Sub Categorias_VariasFamiliasSeEscogenEnForm4()
        f.TabControl1.SelectedTab = f.TabPageCategorias
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes(0)
        Pulsar("Button48_Click", f.Button48)

        Dim familias As String() = ErpTabla("select codigo from [#G#].dbo.familias").Rows.Cast(Of DataRow).Select(Function(r) Trim(r("codigo").ToString)).OrderBy(Function(c) c).ToArray()
        Assert.Equal("FamiliaEw", TipoMultiAsignacion)
        Assert.True(Formularios.Form4.Visible)
        Assert.Equal(familias, Formularios.Form4.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString).OrderBy(Function(c) c).ToArray())
        Formularios.Form4.Close()

        Pulsar("Button48_Click", f.Button51)
        Assert.Equal("CaracEw", TipoMultiAsignacion)
        Formularios.Form4.Close()

        ' The product order's extra field is chosen only with "Valor de un campo adicional".
        f.TabPage32.Enabled = True
        f.ComboBox48.SelectedIndex = 6
        Assert.True(f.ComboBox49.Enabled)
        f.ComboBox48.SelectedIndex = 0
        Assert.False(f.ComboBox49.Enabled)
        f.TabPage32.Enabled = False
        Pulsar("ComboBox8_DropDown", f.ComboBox8)
        Assert.Contains(CType(f.ComboBox8.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r("codigo").ToString = "##")
    End Sub

    <Fact>
    Public Sub Categorias_EditarCategoriasAbreSusPaginasYTextosPorIdiomaYFiltrosSeGuardan()
        CopiaDeCategorias()
        Pulsar("Button17_Click", f.Button17)
        Assert.True(f.TabPage31.Enabled And f.TabPage32.Enabled And f.TabPage35.Enabled And f.Button105.Enabled And f.Button20.Enabled And f.EditarNodosToolStripMenuItem.Enabled)
        Assert.False(f.Button17.Enabled)

        ' The root's English texts, and two ERP families ticked in Form4.
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes(0)
        f.ComboBox54.SelectedValue = "002"
        f.TextBox80.Text = "Home " & u
        f.TextBox81.Text = "All " & u
        Pulsar("Button48_Click", f.Button48)
        For Each fila As DataGridViewRow In Formularios.Form4.DataGridView1.Rows
            fila.Cells(0).Value = {"HOGA", "ROPA"}.Contains(fila.Cells(1).Value.ToString)
        Next
        Ayudas.Pulsar(Formularios.Form4, "Button1_Click")
        Pulsar("Button105_Click", f.Button105)

        ' Read back from the ERP as at the start.
        f.mybutton15()
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes(0)
        f.ComboBox54.SelectedValue = "003"
        f.ComboBox54.SelectedValue = "002"
        Assert.Equal({"Home " & u, "All " & u}, {f.TextBox80.Text, f.TextBox81.Text})
        Pulsar("Button48_Click", f.Button48)
        Assert.Equal({"HOGA", "ROPA"}, Formularios.Form4.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells(0).Value)).Select(Function(r) r.Cells(1).Value.ToString).OrderBy(Function(c) c).ToArray())
        Formularios.Form4.Close()
    End Sub

    <Fact>
    Public Sub Categorias_NuevaCategoriaGuardadaDosVecesQuedaEnElArbolConSuFamilia()
        CopiaDeCategorias()
        Pulsar("Button17_Click", f.Button17)
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes(0)
        Pulsar("Button14_Click", f.AñadirToolStripMenuItem)
        Dim id As Integer = CInt(f.TreeView_Categorias.SelectedNode.Name)
        f.ComboBox5.SelectedValue = "HOGA"
        Pulsar("Button105_Click", f.Button105)
        Pulsar("Button17_Click", f.Button17)
        Pulsar("Button105_Click", f.Button105)

        Dim categoria = Function(n As Integer) ErpTabla("select padre,rtrim(familiaew) as familiaew,nleft,nright from [COMUNES].dbo.EWPrestaShopCategorias where abs(coalesce(NumTienda,0))=0 and id=@p0", n).Rows(0)
        Dim nueva As DataRow = categoria(id), raiz As DataRow = categoria(1)
        Assert.Equal({"1", "HOGA"}, {nueva("padre").ToString, nueva("familiaew").ToString})
        ' The second save wrote the fields of the root it had selected, not those of the new category.
        Assert.NotEqual("HOGA", raiz("familiaew").ToString)
        Assert.True(CInt(raiz("nleft")) < CInt(nueva("nleft")) And CInt(nueva("nleft")) < CInt(nueva("nright")) And CInt(nueva("nright")) < CInt(raiz("nright")))
        Assert.Single(f.TreeView_Categorias.Nodes(0).Nodes.Find(id.ToString, False))

        ' After a new start the family stays when the category is chosen and left before a save.
        f.mybutton15()
        Pulsar("Button17_Click", f.Button17)
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes.Find(id.ToString, True)(0)
        f.TreeView_Categorias.SelectedNode = f.TreeView_Categorias.Nodes(0)
        Pulsar("Button105_Click", f.Button105)
        Assert.Equal("HOGA", categoria(id)("familiaew"))
    End Sub

    <Fact>
    Public Sub Categorias_LaAdaptacionA15DeUnArbolNuevoVuelveALlenarElArbolDeLaVentana()
        CopiaDeCategorias()
        ' A tree started in the program (INICIO is category 1), mapped and saved.
        Erp("delete from [COMUNES].dbo.EWPrestaShopCategorias where abs(coalesce(NumTienda,0))=0")
        f.mybutton15()
        Pulsar("ImportarFamiliasERPToolStripMenuItem_Click", f.ImportarFamiliasERPToolStripMenuItem)
        Pulsar("Button105_Click", f.Button105)

        ' As the first "Todo" of the window does: Root becomes 1 and INICIO 2, and the run looks each category up in the tree.
        myEU.prepareCategoriesERPejecutado = False
        modoConsola = False
        Try
            myEU.prepareCategoriesERP()
        Finally
            modoConsola = True
        End Try
        Assert.Equal("Root", f.TreeView_Categorias.Nodes(0).Text)
        Assert.Equal("INICIO", f.TreeView_Categorias.Nodes.Find("2", True).Single().Text)
    End Sub

    <Fact>
    Public Sub BackupMysql_ElScriptRehaceLasTablasDeLaTienda()
        Dim fichero As String = Path.Combine(arranque.Carpeta, "tienda" & u & ".sql")
        f.SaveFileDialog1.FileName = fichero

        Pulsar("BackupServidorMysqlToolStripMenuItem_Click", f.BackupServidorMysqlToolStripMenuItem)

        ' ps_lang rebuilt under another name from its lines of the script.
        Dim copia As String = "ps_lang_copia" & u
        Dim lineas As String() = File.ReadAllText(fichero).Split({";" & Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Using cn As New MySqlConnection(recuperarBBDDMysqlPrestashop(False))
            cn.Open()
            Try
                For Each linea In lineas.Where(Function(l) l.StartsWith("CREATE TABLE `ps_lang` (") Or l.StartsWith("INSERT INTO `ps_lang` VALUES"))
                    Using cmd As New MySqlCommand(linea.Replace("`ps_lang`", "`" & copia & "`"), cn)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                Assert.Equal(TiendaFilas("select * from ps_lang order by id_lang"), TiendaFilas("select * from " & copia & " order by id_lang"))
            Finally
                Using cmd As New MySqlCommand("drop table if exists " & copia, cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Try
        End Using
    End Sub

End Class
