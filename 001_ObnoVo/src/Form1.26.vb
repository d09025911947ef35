Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Campo adicional (DataGridView4) cuyas traducciones muestra DataGridView15.
    Dim campoIdiomasAdicionales As String = ""
    ' Mientras DataGridView4_RowEnter llena DataGridView15 sus cambios no se guardan.
    Dim cargandoIdiomasAdicionales As Boolean = False

#Region "Configuracion"

    ''' <summary>
    ''' La pestaña de listados de exportacion muestra DtListados; se carga aqui si inicio no la cargo.
    ''' </summary>
    Private Sub TabControl3_Click(sender As Object, e As EventArgs) Handles TabControl3.Click
        ' The listing is fetched only the first time the export tab is shown, while DataGridView22
        ' still has no data source; later clicks keep the same DtListados.
        If TabControl3.SelectedTab Is TabPageExportacion And IsNothing(DataGridView22.DataSource) Then
            Dim DaListados As SqlClient.SqlDataAdapter = myEU.getListadoList
            ' DtListados is replaced with a new table before filling, so the form-level field and
            ' the grid share the same table.
            DtListados = New DataTable
            DaListados.Fill(DtListados)
            DataGridView22.DataSource = DtListados
        End If
    End Sub

    ''' <summary>
    ''' Tipo de configuracion: la descarga de pedidos solo con 0 y 2, las subidas solo con 0 y 1 (la
    ''' licencia free mantiene desactivados Button4 y Button25, como en Form1_Load).
    ''' </summary>
    Private Sub ComboBox30_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox30.SelectedIndexChanged
        ' While inicializando is True the handler leaves the buttons as they were set during
        ' start-up.
        If inicializando Then Exit Sub
        ' AndAlso keeps SelectToken from being called when there is no license object; with no
        ' license, libre is False and Button4 and Button25 simply follow Button2.
        Dim libre As Boolean = Not IsNothing(Licencia_json) AndAlso Licencia_json.SelectToken("l_type") = "free"
        ' Index 0 enables both the order download and the uploads, index 1 only the uploads, and
        ' index 2 only the download.
        DescargaPedidos.Enabled = (ComboBox30.SelectedIndex = 0 Or ComboBox30.SelectedIndex = 2)
        Button2.Enabled = (ComboBox30.SelectedIndex = 0 Or ComboBox30.SelectedIndex = 1)
        Button4.Enabled = Button2.Enabled And Not libre
        Button25.Enabled = Button2.Enabled And Not libre
    End Sub

    Private Sub CheckBox19_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox19.CheckedChanged
        ' Only Enabled is tied to CheckBox19; the checked state of CheckBox20 and CheckBox21 is
        ' kept when they are disabled.
        CheckBox20.Enabled = CheckBox19.Checked
        CheckBox21.Enabled = CheckBox19.Checked
    End Sub

    Private Sub CheckBox43_Click(sender As Object, e As EventArgs) Handles CheckBox43.Click
        ' Click is raised by the user and not by setting Checked from code, so loading the
        ' configuration does not open MarcaAgua; it is shown each time the box is checked.
        Button65.Enabled = CheckBox43.Checked
        If CheckBox43.Checked Then MarcaAgua.Show()
    End Sub

    ''' <summary>
    ''' Asociar por CIF solo tiene sentido si se asocia el pedido al cliente (CheckBox85 es su copia
    ''' oculta). Con un cliente fijo en TextBox100 las tres casillas quedan como las deja TextBox100.
    ''' </summary>
    Private Sub CheckBox54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox54.CheckedChanged, CheckBox85.CheckedChanged
        If TextBox100.Text.Trim() <> "" Then Exit Sub
        CheckBox56.Enabled = CheckBox54.Checked
        ' This method also handles CheckBox85, so setting it raises this handler again; the second
        ' pass writes the same value, no further change event follows, and the hidden copy always
        ' ends equal to CheckBox54.
        CheckBox85.Checked = CheckBox54.Checked
    End Sub

    Private Sub CheckBox58_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox58.CheckedChanged
        ' The seven text boxes and the test button (Button104) are enabled or disabled together.
        For Each control As Control In {TextBox69, TextBox70, TextBox71, TextBox72, TextBox73, TextBox74, TextBox75, Button104}
            control.Enabled = CheckBox58.Checked
        Next
    End Sub

    ''' <summary>
    ''' Prueba del correo de los pedidos con la configuracion guardada, a la direccion de envio.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Label61 is set to "..." before EnvioEmail is called, so the previous result text does
        ' not stay visible during the test.
        Label61.Text = "..."
        EnvioEmail(TextBox33.Text, "Prueba", "Correo de prueba de Obnovo", "", TextBox55.Text)
    End Sub

    ''' <summary>
    ''' Prueba del correo a Ekomi con los datos de la pestaña.
    ''' </summary>
    Private Sub Button104_Click(sender As Object, e As EventArgs) Handles Button104.Click
        ' Label134 is reset the same way before the Ekomi test send.
        Label134.Text = "..."
        EnvioEmailEkomi(TextBox69.Text, "Prueba", "Correo de prueba de Obnovo")
    End Sub

    Private Sub Button106_Click(sender As Object, e As EventArgs) Handles Button106.Click
        Dim dtIdiomasWeb As New DataTable
        myeShop.getLangs().Fill(dtIdiomasWeb)
        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue is already the
        ' shop's id_lang that Button107 copies into the grid.
        ComboBox56.DisplayMember = "name"
        ComboBox56.ValueMember = "id_lang"
        ComboBox56.DataSource = dtIdiomasWeb
    End Sub

    ''' <summary>
    ''' El idioma de la tienda escogido pasa a la linea del idioma del ERP (se guarda con guardarIdiomas).
    ''' </summary>
    Private Sub Button107_Click(sender As Object, e As EventArgs) Handles Button107.Click
        ' Both a current row in the ERP language grid and a chosen shop language are needed; with
        ' either missing nothing is written.
        If IsNothing(DataGridView14.CurrentRow) Or IsNothing(ComboBox56.SelectedValue) Then Exit Sub
        DataGridView14.CurrentRow.Cells("Id_lang_Tabla").Value = ComboBox56.SelectedValue
        DataGridView14.CurrentRow.Cells("Name_lang_tabla").Value = ComboBox56.Text
    End Sub

    Private Sub DataGridView4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView4.CellContentClick
        ' Only clicks on data rows (header clicks give row -1) in the SelCampoAdicional column
        ' toggle the mark.
        If e.RowIndex < 0 OrElse DataGridView4.Columns(e.ColumnIndex).Name <> "SelCampoAdicional" Then Exit Sub
        Dim celda As DataGridViewCell = DataGridView4.Rows(e.RowIndex).Cells("SelCampoAdicional")
        ' DBNull counts as unchecked, so DBNull or False becomes True and True becomes False.
        celda.Value = IsDBNull(celda.Value) OrElse Not CBool(celda.Value)
        ' Committing at once puts the toggled value into the cell immediately, instead of waiting
        ' for the cell to lose focus.
        DataGridView4.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Las traducciones del campo adicional: una linea por idioma del ERP con lo que ya tiene
    ''' TablaIdiomasAdicionales.
    ''' </summary>
    Private Sub DataGridView4_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView4.RowEnter
        ' Appending "" turns Nothing or DBNull into an empty code. The trimmed code is kept for
        ' DataGridView15_CellValueChanged, which attaches every edit to it.
        campoIdiomasAdicionales = Trim(DataGridView4.Rows(e.RowIndex).Cells("CodigoCampoAdicional").Value & "")
        Label173.Text = campoIdiomasAdicionales
        ' The flag covers the whole clear-and-fill. It goes back to False only after the last
        ' language row has been added.
        cargandoIdiomasAdicionales = True
        DataGridView15.Rows.Clear()
        For Each idioma As DataRow In TablaIdiomas.Rows
            ' Matching uses trimmed campo and idioma, and single quotes are doubled for
            ' DataTable.Select; for example, a code O'K becomes 'O''K'. If several rows match,
            ' only the first is shown.
            Dim valores() As DataRow = TablaIdiomasAdicionales.Select("trim(campo)='" & campoIdiomasAdicionales.Replace("'", "''") & "' and trim(idioma)='" & Trim(idioma("codigo").ToString).Replace("'", "''") & "'")
            ' One grid row is added per row of TablaIdiomas, in that order. A language with no
            ' stored translation gets empty otrocampo and traduccion cells.
            If valores.Length = 0 Then
                DataGridView15.Rows.Add(Trim(idioma("codigo").ToString), Trim(idioma("nombre").ToString), "", "")
            Else
                DataGridView15.Rows.Add(Trim(idioma("codigo").ToString), Trim(idioma("nombre").ToString), Trim(valores(0)("otrocampo").ToString), Trim(valores(0)("traduccion").ToString))
            End If
        Next
        cargandoIdiomasAdicionales = False
    End Sub

    Private Sub DataGridView15_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView15.CellValueChanged
        ' Edits are ignored while loading, on the header row, and when the selected field has an
        ' empty code.
        If cargandoIdiomasAdicionales Or e.RowIndex < 0 Or campoIdiomasAdicionales = "" Then Exit Sub
        Dim linea As DataGridViewRow = DataGridView15.Rows(e.RowIndex)
        Dim idioma As String = Trim(linea.Cells("IdiomaAdicional").Value & "")
        ' This uses the same trimmed field-and-language lookup as DataGridView4_RowEnter, so an
        ' edit finds the row that was displayed.
        Dim valores() As DataRow = TablaIdiomasAdicionales.Select("trim(campo)='" & campoIdiomasAdicionales.Replace("'", "''") & "' and trim(idioma)='" & idioma.Replace("'", "''") & "'")
        Dim fila As DataRow
        ' A row is only created the first time a language is edited. It is stamped with the active
        ' shop number, Tienda_activa.
        If valores.Length = 0 Then
            fila = TablaIdiomasAdicionales.NewRow
            fila("campo") = campoIdiomasAdicionales
            fila("idioma") = idioma
            fila("numtienda") = Tienda_activa
            fila("existe") = 1
            TablaIdiomasAdicionales.Rows.Add(fila)
        Else
            fila = valores(0)
        End If
        ' Both columns are rewritten from the grid row on any cell change, so editing one cell
        ' also stores the trimmed value of the other.
        fila("otrocampo") = Trim(linea.Cells("Otrocampo").Value & "")
        fila("traduccion") = Trim(linea.Cells("Traduccion").Value & "")
    End Sub

#End Region

#Region "Crons"

    Private Sub Button109_Click(sender As Object, e As EventArgs) Handles Button109.Click
        EjecutarCrons(0)
    End Sub

    Private Sub Button111_Click(sender As Object, e As EventArgs) Handles Button111.Click
        ' SelectedRows counts only fully selected rows, so a current cell alone is not enough to
        ' delete.
        If DataGridView16.SelectedRows.Count = 0 Then
            myLog_msgBox("Selecciona una tarea Cron para poder borrarla")
            Exit Sub
        End If
        ' Only the first selected row is removed, even if several are selected, and only from the
        ' grid.
        Dim fila As DataGridViewRow = DataGridView16.SelectedRows(0)
        If myLog_msgBox("¿Seguro que quieres borrar la tarea Cron con nombre: '" & Trim(fila.Cells("NombreCron").Value & "") & "'?", vbYesNo) = vbYes Then
            DataGridView16.Rows.Remove(fila)
        End If
    End Sub

#End Region

#Region "Icecat"

    Private Sub Button68_Click(sender As Object, e As EventArgs) Handles Button68.Click
        ' The ElseIf chain stops at the first failed save. For example, if IcecatPassWord fails,
        ' IcecatFull and IcecatOpen are not written, and the same message is shown whichever key
        ' failed.
        If GuardarConfiguraciones("IcecatUsuario", TextBox7.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatPassWord", TextBox8.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatFull", RadioButton4.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        ElseIf GuardarConfiguraciones("IcecatOpen", RadioButton3.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
        End If
    End Sub

    Private Sub Button81_Click(sender As Object, e As EventArgs) Handles Button81.Click
        ' The stop flag is cleared before the run, and Button82 is enabled only while
        ' ImportarIcecatEurowin runs. A click on it can only be handled during the run if the
        ' import lets the message loop process events.
        PararProcesoIcecat = False
        Button81.Enabled = False
        Button82.Enabled = True
        ImportarIcecatEurowin("", "")
        ' Button81 and Button82 are swapped back once the import call returns.
        Button81.Enabled = True
        Button82.Enabled = False
    End Sub

    Private Sub Button82_Click(sender As Object, e As EventArgs) Handles Button82.Click
        ' This only sets the flag; the import has to check it to stop.
        PararProcesoIcecat = True
    End Sub

    ''' <summary>
    ''' La ficha ya descargada (RichTextBox2, de Button26) pasa a los articulos con el codigo de
    ''' barras de TextBox6: su imagen y sus caracteristicas como observaciones.
    ''' </summary>
    Private Sub Button83_Click(sender As Object, e As EventArgs) Handles Button83.Click
        Try
            ' The text before "|#|" is the observations, and the text after it is the image
            ' location; for example, "A|#|B" splits into "A" and "B". Because the separator is
            ' present, SecCaract(1) always exists.
            If Trim(RichTextBox2.Text) = "" Or InStr(RichTextBox2.Text, "|#|") = 0 Then
                myLog_msgBox("No hay ninguna ficha de Icecat descargada")
                Exit Sub
            End If
            Dim SecCaract() As String = Split(RichTextBox2.Text, "|#|")
            ' The observations are saved before the image is handled, so they are kept even if the
            ' download fails.
            myERP.updateIcecatObservaciotoArt(SecCaract(0))
            If Trim(SecCaract(1)) <> "" Then
                ' CreateDirectory does nothing if the folder already exists.
                IO.Directory.CreateDirectory(Servidor & "\imagenes")
                ' The image file is named from the trimmed barcode in TextBox6 with a .JPG
                ' extension.
                Dim RutaImagen As String = Servidor & "\imagenes\" & Trim(TextBox6.Text) & ".JPG"
                ' The article's image path and both previews are updated only when getWebDownload
                ' returns True.
                If getWebDownload(Trim(SecCaract(1)), RutaImagen, "", "") Then
                    myERP.updateIcecatImgtoArt(RutaImagen)
                    ' On Windows the separator replacement leaves the path unchanged.
                    PictureBox7.Load(RutaImagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    PictureBox12.Load(RutaImagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                End If
            End If
        Catch ex As Exception
            ' Any exception from saving, downloading or loading the picture ends in this log call
            ' with the full exception text.
            myLog("Error Button83 : " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Importa el catalogo de caracteristicas que bajo Button29 (FeaturesList.xml.gz en temp):
    ''' categorias, grupos, caracteristicas y sus valores predeterminados.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Dim ArchivoXml As String = Environ("temp") & "\FeaturesList.xml"
        ' The archive is expanded next to itself in the folder from the TEMP environment variable,
        ' and the expanded XML is then loaded.
        DescomprimirGzip(Environ("temp") & "\FeaturesList.xml.gz", ArchivoXml)
        Dim doc As New Xml.XmlDocument
        doc.Load(ArchivoXml)
        ' GetElementsByTagName finds Category elements at any depth in the document.
        For Each categoria As Xml.XmlElement In doc.GetElementsByTagName("Category")
            Dim idCategoria As String = categoria.GetAttribute("ID")
            ' A category without ParentCategory gets parent "0", and one without Description gets
            ' an empty description.
            Dim padre As String = "0"
            If Not IsNothing(categoria("ParentCategory")) Then padre = categoria("ParentCategory").GetAttribute("ID")
            Dim descripcion As String = ""
            If Not IsNothing(categoria("Description")) Then descripcion = categoria("Description").GetAttribute("Value")
            ListBox5.Items.Add("Categoria: " & categoria("Name").GetAttribute("Value"))
            ' DoEvents lets ListBox5 repaint with each category name during the long import.
            Application.DoEvents()
            ' The category is inserted before its groups and features, which are passed its ID and
            ' parent.
            myERP.importCaractIceCat(categoria("Name").GetAttribute("Value"), categoria.GetAttribute("LowPic"), descripcion, idCategoria, padre)
            ' SelectNodes with a plain name returns only direct children. Each group passes its
            ' own ID and the ID of its nested FeatureGroup, whose Name gives the text.
            For Each grupo As Xml.XmlElement In categoria.SelectNodes("CategoryFeatureGroup")
                myERP.insertarGrupoCaractIceCat(grupo("FeatureGroup")("Name").GetAttribute("Value"), "", "", idCategoria, padre, grupo.GetAttribute("ID"), grupo("FeatureGroup").GetAttribute("ID"))
            Next
            For Each caracteristica As Xml.XmlElement In categoria.SelectNodes("Feature")
                ' A feature without a Measure element gets measure "0" and an empty sign.
                Dim medida As String = "0"
                Dim signo As String = ""
                If Not IsNothing(caracteristica("Measure")) Then
                    medida = caracteristica("Measure").GetAttribute("ID")
                    signo = caracteristica("Measure").GetAttribute("Sign")
                End If
                myERP.insertarFeatureCaractIceCat(caracteristica("Name").GetAttribute("Value"), "", idCategoria, padre, caracteristica.GetAttribute("CategoryFeatureGroup_ID"), caracteristica.GetAttribute("CategoryFeature_ID"), "", medida, caracteristica.GetAttribute("ID"), signo)
                ' The text of each RestrictedValue is stored as an allowed value of the feature
                ' ID.
                For Each valor As Xml.XmlElement In caracteristica.SelectNodes("RestrictedValue")
                    myERP.insertarRestricioCaractIceCat(caracteristica.GetAttribute("ID"), valor.InnerText)
                Next
            Next
        Next
        ' Once the import ends, the category trees are reloaded through Button31_Click.
        Button31_Click(sender, e)
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Dim da As SqlClient.SqlDataAdapter = myERP.IcecatCategoriasCaracteristicas()
        Dim dtCategorias As New DataTable
        da.Fill(dtCategorias)
        ' All six trees are cleared because the lower levels depend on the chosen category.
        For Each arbol As TreeView In {TreeView3, TreeView4, TreeView5, TreeView6, TreeView7, TreeView8}
            arbol.Nodes.Clear()
        Next
        For Each fila As DataRow In dtCategorias.Rows
            ' Each node key is the Id, so the handlers read SelectedNode.Name as the database id.
            TreeView3.Nodes.Add(fila("Id").ToString, Trim(fila("name").ToString))
        Next
    End Sub

    ''' <summary>
    ''' Grupos de caracteristicas de la categoria escogida; TreeView6 lleva los mismos nodos (se
    ''' buscan por Name desde TreeView6_AfterSelect).
    ''' </summary>
    Private Sub TreeView3_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView3.AfterSelect
        Dim da As SqlClient.SqlDataAdapter = myERP.IcecatGroupCategoriasCaracteristicas()
        Dim dtGrupos As New DataTable
        da.Fill(dtGrupos)
        ' Choosing a category clears every tree below TreeView3 before the groups are added.
        For Each arbol As TreeView In {TreeView4, TreeView5, TreeView6, TreeView7, TreeView8}
            arbol.Nodes.Clear()
        Next
        For Each fila As DataRow In dtGrupos.Rows
            TreeView4.Nodes.Add(fila("Id").ToString, Trim(fila("name").ToString))
            ' The same Id keys go into TreeView4 and TreeView6, so a node can be found by Name in
            ' either tree.
            TreeView6.Nodes.Add(fila("Id").ToString, Trim(fila("name").ToString))
        Next
    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        ' Both a selected feature and a non-empty value are needed.
        If IsNothing(TreeView5.SelectedNode) Or Trim(TextBox18.Text) = "" Then Exit Sub
        myERP.insertarRestricioCaractIceCat(TreeView5.SelectedNode.Name, Trim(TextBox18.Text))
        ' TreeView5_AfterSelect is called with Nothing as the event arguments to refresh the
        ' values, so that handler must not read e.
        TreeView5_AfterSelect(sender, Nothing)
    End Sub

    Private Sub Button77_Click(sender As Object, e As EventArgs) Handles Button77.Click
        If IsNothing(TreeView8.SelectedNode) Then Exit Sub
        ' The value is removed by the node's Name and Text, and the list is then refreshed the
        ' same way as in Button35.
        myERP.getErp_delIceCat(TreeView8.SelectedNode.Name, TreeView8.SelectedNode.Text)
        TreeView5_AfterSelect(sender, Nothing)
    End Sub

#End Region

#Region "Categorias"

    Private Sub ComboBox8_DropDown(sender As Object, e As EventArgs) Handles ComboBox8.DropDown
        ' All six category combos are reloaded every time ComboBox8 drops down.
        myERP.CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)
    End Sub

    ''' <summary>
    ''' El campo adicional del orden de productos solo se escoge con "Valor de un campo adicional".
    ''' </summary>
    Private Sub ComboBox48_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox48.SelectedIndexChanged, ComboBox51.SelectedIndexChanged
        ' Each pair is set on every change of either combo; index 6 enables the matching field
        ' combo.
        ComboBox49.Enabled = (ComboBox48.SelectedIndex = 6)
        ComboBox52.Enabled = (ComboBox51.SelectedIndex = 6)
    End Sub

    ''' <summary>
    ''' Varias familias, subfamilias, marcas o caracteristicas para la categoria escogida: Form4 con
    ''' las del ERP, marcadas las que ya tiene en DtCategoriasMultAsign (las guarda GuardarMultiAsignaciones).
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click, Button49.Click, Button50.Click, Button51.Click
        If IsNothing(TreeView_Categorias.SelectedNode) Then Exit Sub
        ' The sender picks the assignment column; Button48, or any other sender, means families.
        If sender Is Button49 Then
            TipoMultiAsignacion = "SubFamiliaEw"
        ElseIf sender Is Button50 Then
            TipoMultiAsignacion = "MarcaEw"
        ElseIf sender Is Button51 Then
            TipoMultiAsignacion = "CaracEw"
        Else
            TipoMultiAsignacion = "FamiliaEw"
        End If
        Dim da As SqlClient.SqlDataAdapter = myERP.CargarVentanaMultiAsignaciones(TipoMultiAsignacion)
        Dim dtValores As New DataTable
        da.Fill(dtValores)
        ' Form4's grid is cleared first, so reopening it does not duplicate rows.
        Form4.DataGridView1.Rows.Clear()
        For Each fila As DataRow In dtValores.Rows
            ' The node Name is used unquoted as a numeric id, and TipoMultiAsignacion is the
            ' column name. For example, node 105 with MarcaEw and code AB gives "id=105 and
            ' trim(MarcaEw)='AB'".
            Dim asignados() As DataRow = DtCategoriasMultAsign.Select("id=" & TreeView_Categorias.SelectedNode.Name & " and trim(" & TipoMultiAsignacion & ")='" & Trim(fila("codigo").ToString).Replace("'", "''") & "'")
            Form4.DataGridView1.Rows.Add(asignados.Length > 0, Trim(fila("codigo").ToString), Trim(fila("nombre").ToString))
        Next
        ' Show is not modal, so TipoMultiAsignacion must stay the same until Form4's marks are
        ' saved; another click on Button48–51 changes it.
        Form4.Show()
    End Sub

    Private Sub FamiliasDesasignadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FamiliasDesasignadasToolStripMenuItem.Click
        Dim dtFamilias As New DataTable
        myEU.getFamiliasSinAsignarDatatable.Fill(dtFamilias)
        ' The second Fill appends the subfamilies to the same table, adding any columns that are
        ' missing.
        myEU.getSubFamiliasSinAsignarDatatable.Fill(dtFamilias)
        Form2.DataGridView1.DataSource = dtFamilias
        If dtFamilias.Rows.Count > 0 Then
            Form2.Show()
        Else
            myLog_msgBox("Todas las familias y subfamilias estan asignadas a alguna categoria.")
        End If
    End Sub

    ''' <summary>
    ''' Una categoria por cada familia y subfamilia del ERP con codigo y sin asignar (las subfamilias bajo la
    ''' categoria de su familia); quedan en el arbol hasta guardarlas con Button105.
    ''' </summary>
    Private Sub ImportarFamiliasERPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarFamiliasERPToolStripMenuItem.Click
        Dim dtFamilias As New DataTable
        myEU.getFamiliasSinAsignarDatatable.Fill(dtFamilias)
        Dim dtSubfamilias As New DataTable
        myEU.getSubFamiliasSinAsignarDatatable.Fill(dtSubfamilias)
        ' The root category, id 1 "INICIO" with parent 0, is created if it is missing, because new
        ' families hang from it.
        If DtCategoriasTreeview.Select("id=1").Length = 0 Then DtCategoriasTreeview.Rows.Add(NuevaCategoria(1, 0, "INICIO"))
        For Each familia As DataRow In dtFamilias.Rows
            If Trim(familia("codigo").ToString) = "" Then Continue For
            Dim fila As DataRow = NuevaCategoria(NuevoIdCategoria(), 1, Trim(familia("nombre").ToString))
            fila("FamiliaEw") = Trim(familia("codigo").ToString)
            DtCategoriasTreeview.Rows.Add(fila)
        Next
        For Each subfamilia As DataRow In dtSubfamilias.Rows
            ' A subfamily code has the form family#@sub; for example, "F1#@S2" gives family "F1",
            ' and it is skipped when the part after "#@" is blank.
            Dim codigoFamilia As String = Split(subfamilia("codigo").ToString, "#@")(0)
            If Trim(Split(subfamilia("codigo").ToString, "#@")(1)) = "" Then Continue For
            ' The families added just above are already in DtCategoriasTreeview, so they are found
            ' here as parents.
            Dim padres() As DataRow = DtCategoriasTreeview.Select("trim(FamiliaEw)='" & Trim(codigoFamilia).Replace("'", "''") & "'")
            Dim nombre As String = subfamilia("nombre").ToString
            ' CObj gives both branches of If the Object type; with no parent found, the subfamily
            ' goes under root 1. The name keeps the text after the first "#": "Fam#Sub" gives
            ' "Sub", and a name without "#" is kept whole, because IndexOf -1 + 1 = 0.
            Dim fila As DataRow = NuevaCategoria(NuevoIdCategoria(), If(padres.Length = 0, CObj(1), padres(0)("id")), Trim(nombre.Substring(nombre.IndexOf("#") + 1)))
            ' SubfamiliaEw keeps the whole trimmed code, including "#@".
            fila("SubfamiliaEw") = Trim(subfamilia("codigo").ToString)
            DtCategoriasTreeview.Rows.Add(fila)
        Next
        ActualizarArbol(False)
        Button17_Click(sender, e)
    End Sub

    ' Ids nuevos como Button14: el mayor mas uno, nunca por debajo de 100.
    Private Function NuevoIdCategoria() As Integer
        ' The new id is the highest Val(id) plus one, with a minimum of 100. Ids 1, 5 and 120 give
        ' 121, ids 1 and 5 give 100, and an empty table gives 100; non-numeric ids count as 0.
        Dim nuevoid As Integer = 0
        For Each fila As DataRow In DtCategoriasTreeview.Rows
            If nuevoid < Val(fila("id").ToString) Then nuevoid = Val(fila("id").ToString)
        Next
        nuevoid = nuevoid + 1
        If nuevoid < 100 Then nuevoid = 100
        Return nuevoid
    End Function

    ' Fila de DtCategoriasTreeview con textos vacios y ceros, como las que añade Button14.
    Private Function NuevaCategoria(id As Integer, padre As Object, nombre As String) As DataRow
        Dim fila As DataRow = DtCategoriasTreeview.NewRow
        ' Every column is first filled with "" for strings or 0 for other types, so the row has no
        ' DBNull before the specific values are set.
        For Each columna As DataColumn In DtCategoriasTreeview.Columns
            If columna.DataType Is GetType(String) Then fila(columna) = "" Else fila(columna) = 0
        Next
        fila("id") = id
        fila("padre") = padre
        fila("nombre") = nombre
        fila("seleccionado") = 1
        Return fila
    End Function

    Private Sub RecuperarBackupCategoriasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecuperarBackupCategoriasToolStripMenuItem.Click
        If myLog_msgBox("Deseas restaurar una copia de seguridad de las categorias y asignaciones?" & vbNewLine & "Se borrarán las actuales categorias de esta tienda.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The four category tables of this shop are restored. Button5_Click is then called with
        ' Nothing as the event arguments, so it must not read e.
        RecuperaBackup({
                       "ewprestashopcategorias",
                       "ewprestashopcatIdioma",
                       "ewprestashopmultasign",
                       "ewprestashopcatart"
        })
        Application.DoEvents()

        Button5_Click(Me, Nothing)
        Application.DoEvents()
    End Sub

#End Region

#Region "Backup Mysql"

    Private Sub BackupServidorMysqlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupServidorMysqlToolStripMenuItem.Click
        If myLog_msgBox("Deseas realizar la copia de seguridad de la base de datos Mysql de la tienda?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Cancelling the dialog ends the backup without any message.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If SaveFileDialog1.FileName <> "" Then
            BackupMysql(SaveFileDialog1.FileName)
        Else
            myLog_msgBox("Se debe indicar un nombre de archivo")
        End If

        myLog_msgBox("Copia finalizada")
    End Sub

    ''' <summary>
    ''' Escribe un script que rehace la base de datos de la tienda: por cada tabla su drop, su
    ''' create (SHOW CREATE TABLE) y un insert por fila.
    ''' </summary>
    Public Sub BackupMysql(ByVal NombreArchivo As String)
        ' Allow Zero Datetime makes the connector return zero dates as MySqlDateTime instead of
        ' failing, and ValorMysql writes them out.
        Dim Cn As New MySqlConnection(recuperarBBDDMysqlPrestashop(False) & ";Allow Zero Datetime=true")
        Cn.Open()
        ' The table names are read, and the reader closed, before any other command runs, because
        ' a connection allows only one open reader at a time.
        Dim tablas As New List(Of String)
        Using cmd As New MySqlCommand("show tables", Cn), dr As MySqlDataReader = cmd.ExecuteReader
            While dr.Read
                tablas.Add(dr.GetString(0))
            End While
        End Using
        ' The file is overwritten (append False), and UTF8Encoding(False) writes no byte order
        ' mark, so the script starts directly with SET NAMES.
        Dim file As New StreamWriter(NombreArchivo, False, New System.Text.UTF8Encoding(False))
        file.WriteLine("SET NAMES utf8mb4;")
        ' Foreign key checks are turned off so the drops, creates and inserts can run in SHOW
        ' TABLES order regardless of references. They are turned back on at the end.
        file.WriteLine("SET FOREIGN_KEY_CHECKS=0;")
        For Each tabla As String In tablas
            myLog(Now & " Realizando copia de seguridad de los datos de la tabla: '" & tabla & "'")
            ' Backticks inside a name are doubled; for example, a`b becomes `a``b`.
            Dim nombreTabla As String = "`" & tabla.Replace("`", "``") & "`"
            Using cmd As New MySqlCommand("show create table " & nombreTabla, Cn), dr As MySqlDataReader = cmd.ExecuteReader
                dr.Read()
                file.WriteLine("DROP TABLE IF EXISTS " & nombreTabla & ";")
                ' Column 1 of SHOW CREATE TABLE holds the statement, and column 0 holds the name.
                file.WriteLine(dr.GetString(1) & ";")
            End Using
            Using cmd As New MySqlCommand("select * from " & nombreTabla, Cn), dr As MySqlDataReader = cmd.ExecuteReader
                While dr.Read
                    Dim valores As New List(Of String)
                    For i As Integer = 0 To dr.FieldCount - 1
                        valores.Add(ValorMysql(dr.GetValue(i)))
                    Next
                    ' The INSERT has no column list, so its values follow the column order of the
                    ' CREATE written just above.
                    file.WriteLine("INSERT INTO " & nombreTabla & " VALUES (" & String.Join(",", valores) & ");")
                End While
            End Using
            ' DoEvents runs once per table, so the window only responds between tables.
            Application.DoEvents()
        Next
        file.WriteLine("SET FOREIGN_KEY_CHECKS=1;")
        file.Close()
        Cn.Close()
    End Sub

    ' Un valor leido de MySQL escrito como literal de MySQL.
    Private Function ValorMysql(valor As Object) As String
        ' DBNull becomes the keyword NULL, without quotes.
        If IsDBNull(valor) Then Return "NULL"
        If TypeOf valor Is Byte() Then
            ' An empty array is written as '' because "0x" with no digits is not a valid literal;
            ' otherwise the bytes {1, 171} become 0x01AB.
            If CType(valor, Byte()).Length = 0 Then Return "''"
            Return "0x" & BitConverter.ToString(CType(valor, Byte())).Replace("-", "")
        End If
        If TypeOf valor Is Boolean Then Return IIf(valor, "1", "0")
        ' The invariant culture keeps the "-" and ":" separators the same on any regional setting.
        If TypeOf valor Is DateTime Then Return "'" & CType(valor, DateTime).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
        If TypeOf valor Is MySql.Data.Types.MySqlDateTime Then
            Dim f As MySql.Data.Types.MySqlDateTime = valor
            ' The value is formatted from its fields, so a zero date comes out as '0000-00-00
            ' 00:00:00'.
            Return String.Format("'{0:0000}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}'", f.Year, f.Month, f.Day, f.Hour, f.Minute, f.Second)
        End If
        ' A TimeSpan is quoted as its default text; for example, 1 h 2 min 3 s gives '01:02:03'.
        If TypeOf valor Is TimeSpan Then Return "'" & valor.ToString() & "'"
        If TypeOf valor Is String Then Return "'" & MySqlHelper.EscapeString(valor) & "'"
        ' String, DateTime and Boolean are also IConvertible, which is why they are handled first.
        ' Numbers use the invariant culture, so 1234.5 is not written as 1234,5.
        If TypeOf valor Is IConvertible Then Return Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture)
        ' Any other type is written as its escaped, quoted text.
        Return "'" & MySqlHelper.EscapeString(valor.ToString()) & "'"
    End Function

#End Region

End Class
