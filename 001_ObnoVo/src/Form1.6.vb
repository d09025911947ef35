' Handles the category tree of the form: selecting a node loads that category's row from
' DtCategoriasTreeview into the editing controls, and the outdent, indent and move-up handlers
' move nodes in both that table and the tree. BeforeSelect runs AsignarCambios on the node being
' left before AfterSelect overwrites the controls with the new node's data. That order is what
' keeps edits from being lost. NoRefrescarConSelect switches both selection handlers off while it
' is True. The move handlers change the selection themselves, so they also run this save-and-load
' cycle.
Imports System.Deployment.Application
Imports System.IO.File
Imports System.Data.OleDb
Imports MetroFramework
Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TreeView_Categorias_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView_Categorias.AfterSelect

        ' While the flag is set, nothing is loaded, and the controls keep whatever they already
        ' show.
        If NoRefrescarConSelect = True Then Exit Sub
        Dim i As Integer
        Dim dr As DataRow()
        Dim nombres() As String


        ' Node names hold the numeric category id, so the name is placed straight into the filter
        ' expression.
        dr = DtCategoriasTreeview.Select("id=" & e.Node.Name & "")
        ' A node with no table row gets a default row so the rest of the handler has data to show.
        ' The parent id is taken from the parent node when the name is greater than 1, and is 0
        ' otherwise. The position is the node's index among its siblings.
        If dr.Length = 0 Then
            Dim padre As Integer
            If e.Node.Name > 1 Then
                padre = e.Node.Parent.Name
            Else
                padre = 0
            End If
            DtCategoriasTreeview.Rows.Add(e.Node.Name, padre, e.Node.Text, "", "", "", "", "", "", 0, 0, 0, "", 1, e.Node.Index, 0, 0, "", "", "", 0, 0, 0, "", 0, 0, "", "", 1)
            dr = DtCategoriasTreeview.Select("id=" & e.Node.Name & "")
        End If
        ' The selected node is kept in ArgNodoSelect so that code outside this handler can use it.
        ArgNodoSelect = New System.Windows.Forms.TreeViewEventArgs(e.Node)
        ' Only a positive id with a row loads data. Any other case falls to the Else branch, which
        ' blanks every control.
        If e.Node.Name > 0 And dr.Length > 0 Then

            'y cargamos los datos de la tabla
            ' Trimmed: the codes come from char(18) columns, padded, and the combos' codes are not.
            ComboBox5.SelectedValue = Trim(dr(0)("FamiliaEw").ToString)
            ' Assigning SelectedValue selects the combo item whose value matches the trimmed code.
            ComboBox11.SelectedValue = Trim(dr(0)("SubfamiliaEw").ToString)
            ComboBox7.SelectedValue = Trim(dr(0)("MarcaEw").ToString)
            ComboBox8.SelectedValue = Trim(dr(0)("CaracEw").ToString)
            TextBox23.Text = dr(0)("AdicionalesEw").ToString

            Dim drM As DataRow()
            ' Counts the rows of DtCategoriasMultAsign for this category with a non-blank family
            ' code. A count above zero paints the button red and shows the count, for example 3.
            ' Zero resets it to transparent with "...". The three blocks after this one do the
            ' same for subfamily, brand and characteristic.
            drM = DtCategoriasMultAsign.Select("id=" & e.Node.Name & " and not trim(FamiliaEw)=''")
            If drM.Count > 0 Then
                Button48.BackColor = Color.Red
                Button48.Text = drM.Count
            Else
                Button48.BackColor = Color.Transparent
                Button48.Text = "..."
            End If

            drM = DtCategoriasMultAsign.Select("id=" & e.Node.Name & " and not trim(SubFamiliaEw)=''")
            If drM.Count > 0 Then
                Button49.BackColor = Color.Red
                Button49.Text = drM.Count
            Else
                Button49.BackColor = Color.Transparent
                Button49.Text = "..."
            End If

            drM = DtCategoriasMultAsign.Select("id=" & e.Node.Name & " and not trim(MarcaEw)=''")
            If drM.Count > 0 Then
                Button50.BackColor = Color.Red
                Button50.Text = drM.Count
            Else
                Button50.BackColor = Color.Transparent
                Button50.Text = "..."
            End If

            drM = DtCategoriasMultAsign.Select("id=" & e.Node.Name & " and not trim(CaracEw)=''")
            If drM.Count > 0 Then
                Button51.BackColor = Color.Red
                Button51.Text = drM.Count
            Else
                Button51.BackColor = Color.Transparent
                Button51.Text = "..."
            End If

            ' ### son mas de un articulo? cambiemos el color del boton editcat
            drM = DtCategoriasArticulos.Select("id=" & e.Node.Name & "")
            If drM.Count > 0 Then
                Button125.BackColor = Color.Red
                Button125.Text = drM.Count
            Else
                Button125.BackColor = Color.Transparent
                Button125.Text = "..."
            End If


            ' -------- TRAS CAMBIAR DE CATEGORIA, FORZAMOS EL CHANGE DEL PRECIOS QUE HA DADO PROBLEMAS :( ------------
            If dr(0)("PrecioDesde").ToString.Trim = "" Then
                TextBox45.Text = "0"
            Else
                TextBox45.Text = Str(dr(0)("PrecioDesde").ToString)
            End If

            If dr(0)("PrecioHasta").ToString.Trim = "" Then
                TextBox49.Text = "0"
            Else
                TextBox49.Text = Str(dr(0)("PrecioHasta").ToString)
            End If


            '17-6-11 actualizo el campo peso
            If dr(0)("Peso").ToString.Trim = "" Then
                ' A blank weight is shown as "0", the same as the prices.
                TextBox5.Text = "0"
            Else
                TextBox5.Text = Str(dr(0)("Peso").ToString)
            End If

            TextBox25.Text = Trim(dr(0)("MetaTitulo").ToString)
            TextBox26.Text = Trim(dr(0)("MetaKeywords").ToString)
            TextBox27.Text = Trim(dr(0)("MetaDescripcion").ToString)
            ' The image path is only stored here. The Try block at the end of the handler decides
            ' whether to load it.
            ImagenCategoriaTemp = dr(0)("Imagen").ToString
            TextBox67.Text = Trim(dr(0)("Descripcion").ToString)
            ' The sort settings are stored as list indexes, and each is applied directly as
            ' SelectedIndex.
            ComboBox48.SelectedIndex = (dr(0)("ordenproductos").ToString)
            ComboBox49.SelectedValue = dr(0)("OrdenProdCampoAdi").ToString
            ComboBox50.SelectedIndex = CInt(dr(0)("OrdenProdAscDes").ToString)
            ComboBox51.SelectedIndex = CInt(dr(0)("ordenproductos2").ToString)
            ComboBox52.SelectedValue = dr(0)("OrdenProdCampoAdi2").ToString
            ComboBox53.SelectedIndex = CInt(dr(0)("OrdenProdAscDes2").ToString)

            Dim prevTab As TabPage
            ' The current tab is remembered so that it can be restored once the exclusion
            ' checkboxes are set.
            prevTab = TabControl10.SelectedTab
            TabControl10.SelectedTab = TabControl10.TabPages("TabPageExcluirCategorias")

            ' vamos a recorrer todo el grid antes de marcar el excluir grupos
            For i = 0 To DataGridView21.RowCount - 1
                ' Every checkbox is cleared first, so exclusions from the previously selected
                ' category do not carry over.
                DataGridView21.Rows(i).Cells("selTarifaExcuir").Value = False
            Next
            If dr(0)("ExcluirGrupos").ToString.Trim <> "" Then
                ' ExcluirGrupos is a "·"-separated list of rate codes. For example, "A· B" splits
                ' into "A" and " B", and after trimming the rows coded A and B are ticked.
                nombres = dr(0)("ExcluirGrupos").ToString.Split("·")

                For i = 0 To DataGridView21.RowCount - 1
                    For x = 0 To UBound(nombres)
                        If DataGridView21.Rows(i).Cells("CodigoTarifaExcuir").Value.ToString.Trim = nombres(x).Trim() Then DataGridView21.Rows(i).Cells("selTarifaExcuir").Value = True
                    Next x
                Next i
            End If
            TabControl10.SelectedTab = prevTab

            'ACTUALIZAMOS EL NOMBRE DE LA CATEGORIA
            '-----------------------------------------------
            ComboBox54_SelectedIndexChanged(sender, e)

            Dim elementosCategoria As String
            elementosCategoria = myERP.contarElementosCategoria(e.Node.Name)

            ' Builds a summary such as "Id:5 Nivel:2 :: Shoes->[...]". The bracketed part is the
            ' text returned by contarElementosCategoria.
            Label62.Text = String.Format("Id:{0} Nivel:{1} :: {2}->[{3}]", e.Node.Name, e.Node.Level, Trim(dr(0)("nombre").ToString), elementosCategoria)

        Else

            ComboBox5.SelectedValue = ""
            ComboBox11.SelectedValue = ""
            ComboBox7.SelectedValue = ""
            ComboBox8.SelectedValue = ""
            TextBox23.Text = ""
            TextBox45.Text = ""
            TextBox49.Text = ""
            Button48.BackColor = Color.Transparent
            Button48.Text = "..."
            Button49.BackColor = Color.Transparent
            Button49.Text = "..."
            Button50.BackColor = Color.Transparent
            Button50.Text = "..."
            Button51.BackColor = Color.Transparent
            Button51.Text = "..."
            Button125.BackColor = Color.Transparent
            Button125.Text = "..."
            TextBox5.Text = ""

            TextBox25.Text = ""
            TextBox26.Text = ""
            TextBox27.Text = ""
            ImagenCategoriaTemp = ""

            TextBox67.Text = "" ' DE ESTA DESCRIPCION SE TOMARA EL NOMBRE DEL ITEM
            ComboBox48.SelectedIndex = 0
            ComboBox49.SelectedIndex = 0
            ComboBox50.SelectedValue = ""
            ComboBox51.SelectedIndex = 0
            ComboBox52.SelectedIndex = 0
            ComboBox53.SelectedValue = ""
            TextBox77.Text = ""
            TextBox78.Text = ""
            TextBox79.Text = ""
            TextBox80.Text = ""
            TextBox81.Text = ""
            Label62.Text = " -- Escoja un nodo del arbol --"

        End If

        Try
            ' This runs for both branches. After the Else branch the path is empty, so the picture
            ' and its label are cleared.
            If Trim(ImagenCategoriaTemp) = "" Then
                PictureBox5.Image = Nothing
                Label25.Text = ""
            Else
                ' Dir returns "" when the path matches no file. A missing file therefore clears
                ' the picture but still shows the stored path.
                If Dir(ImagenCategoriaTemp.ToString) <> "" Then PictureBox5.Load(ImagenCategoriaTemp) Else PictureBox5.Image = Nothing
                Label25.Text = ImagenCategoriaTemp
            End If
        Catch ex As Exception
            ' Any load failure is reported instead of being raised, and the stored path is left as
            ' it was.
            myLog_msgBox("Error cargando la imagen: " & ImagenCategoriaTemp.Trim & ". Se recomienda que la edites y guardes de nuevo, preferentemente con Microsoft Paint.")
        End Try

    End Sub

    Private Sub TreeView_Categorias_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView_Categorias.BeforeLabelEdit
        Dim dr As DataRow()
        Dim descLocal As String
        ' A node without a table row is treated as having an empty description.
        dr = DtCategoriasTreeview.Select("id=" & e.Node.Name)
        If dr.Count = 0 Then
            descLocal = ""
        Else
            descLocal = dr(0)("Descripcion").ToString.Trim
        End If


        ' Renaming is blocked only when all three hold: the node text is "ROOT", the id is 1 and
        ' the description is "ROOT" (case-insensitive). Changing the description in the shop
        ' presentation tab lifts the block.
        If UCase(e.Node.Text.Trim) = "ROOT" And e.Node.Name = 1 And UCase(descLocal) = "ROOT" Then
            e.CancelEdit = True
            myLog_msgBox("No se puede editar esta categoría, para poder hacerlo, se debe quitar el texto 'Root' de la descripción de la categoria en la pestaña 'Presentación en la tienda'")
        End If
    End Sub

    Private Sub TreeView_Categorias_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView_Categorias.BeforeSelect
        If NoRefrescarConSelect = True Then Exit Sub
        ' Commits the controls into the row of the node that is still selected. Because
        ' BeforeSelect fires before AfterSelect, the edits are saved before the new node's data
        ' replaces them.
        If Not IsNothing(TreeView_Categorias.SelectedNode) Then AsignarCambios()

    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        OpenFileDialog2.ShowDialog()

        ' The image is accepted only when a file name was chosen and Dir finds that file.
        ' Otherwise the current image stays.
        If Dir(OpenFileDialog2.FileName, FileAttribute.Normal) <> "" And OpenFileDialog2.FileName <> "" Then
            ImagenCategoriaTemp = OpenFileDialog2.FileName
            PictureBox5.Load(OpenFileDialog2.FileName.ToString)
            Label25.Text = ImagenCategoriaTemp
        End If

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        PictureBox5.Image = Nothing
        ' Clearing the stored path means the category has no image until another one is picked.
        ImagenCategoriaTemp = ""
        Label25.Text = ""
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Leaves edit mode: after mybutton15 runs, the node menus, the editing tabs, Button20 and
        ' Button105 are disabled and Button17 is enabled again.
        mybutton15()
        EditarNodosToolStripMenuItem.Enabled = False
        MoverNodosToolStripMenuItem.Enabled = False
        TabPage31.Enabled = False
        TabPage32.Enabled = False
        TabPage35.Enabled = False
        Button17.Enabled = True
        Button20.Enabled = False
        Button105.Enabled = False

    End Sub
    ''' <summary>
    ''' Enters the edit mode that Button20 leaves: the editing tabs and menus and Button105.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        EditarNodosToolStripMenuItem.Enabled = True
        MoverNodosToolStripMenuItem.Enabled = True
        TabPage31.Enabled = True
        TabPage32.Enabled = True
        TabPage35.Enabled = True
        Button17.Enabled = False
        Button20.Enabled = True
        Button105.Enabled = True
    End Sub
    ''' <summary>
    ''' No Handles clause: this runs only if it is wired elsewhere, and it forwards to
    ''' Button105_Click.
    ''' </summary>
    Private Sub TabControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Button105_Click(sender, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesintendarToolStripMenuItem.Click
        ' Moving is allowed only while the categories menu is visible and edit mode has Button105
        ' enabled.
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        ' Outdenting needs a grandparent, because the node becomes a sibling of its current
        ' parent. Top-level nodes and their direct children are left unchanged.
        If TreeView_Categorias.SelectedNode Is Nothing OrElse TreeView_Categorias.SelectedNode.Parent Is Nothing OrElse TreeView_Categorias.SelectedNode.Parent.Parent Is Nothing Then Exit Sub

        Dim IdPadreNuevo As Integer
        IdPadreNuevo = TreeView_Categorias.SelectedNode.Parent.Parent.Name


        Dim dr As DataRow()
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        'Modificamos el DataTable interno
        dr(0)("padre") = IdPadreNuevo
        ' The new position is the grandparent's child count plus 2. For example, a grandparent
        ' with 3 children gives 5, which places the node after those children.
        dr(0)("position") = TreeView_Categorias.SelectedNode.Parent.Parent.Nodes.Count + 2
        Dim CurrentId As Integer
        'Movemos los nodos del TreeView
        '---------------------------------
        CurrentId = CInt(TreeView_Categorias.SelectedNode.Name)
        Dim prevN As TreeNode
        prevN = TreeView_Categorias.SelectedNode
        ' The node object is detached, the new parent is found by its id in Name, and the same
        ' node is added under it. Each SelectedNode assignment runs the BeforeSelect and
        ' AfterSelect handlers above.
        TreeView_Categorias.SelectedNode.Remove()
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(IdPadreNuevo, True)(0)
        TreeView_Categorias.SelectedNode.Nodes.Add(prevN)
        ' Reselecting the moved node by its id reloads its data into the controls.
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(CurrentId, True)(0)
        TreeView_Categorias.Focus()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntendarToolStripMenuItem.Click
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        ' Indenting needs a previous sibling, which becomes the new parent.
        If TreeView_Categorias.SelectedNode Is Nothing OrElse TreeView_Categorias.SelectedNode.PrevNode Is Nothing Then Exit Sub

        Dim IdPadreNuevo As Integer
        IdPadreNuevo = CInt(TreeView_Categorias.SelectedNode.PrevNode.Name)

        Dim dr As DataRow()
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        'Modificamos el DataTable interno
        dr(0)("padre") = IdPadreNuevo
        ' The node is placed after the previous sibling's existing children. For example, 2
        ' children give position 4.
        dr(0)("position") = TreeView_Categorias.SelectedNode.PrevNode.Nodes.Count + 2
        Dim CurrentId As Integer
        'Movemos los nodos del TreeView
        '---------------------------------
        CurrentId = CInt(TreeView_Categorias.SelectedNode.Name)
        Dim prevN As TreeNode
        prevN = TreeView_Categorias.SelectedNode
        ' The tree is rebuilt the same way as in outdent: remove the node, select its new parent
        ' and add the node there.
        TreeView_Categorias.SelectedNode.Remove()
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(IdPadreNuevo, True)(0)
        TreeView_Categorias.SelectedNode.Nodes.Add(prevN)
        ' Selecting the node again makes AfterSelect show its data and leaves the focus on the
        ' tree.
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(CurrentId, True)(0)
        TreeView_Categorias.Focus()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArribaToolStripMenuItem.Click
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        ' The first child of a parent cannot move up.
        If TreeView_Categorias.SelectedNode Is Nothing OrElse TreeView_Categorias.SelectedNode.PrevNode Is Nothing Then Exit Sub


        'primero obtenemos el campo position del nodo previo y el actual
        '----------------------------------------------------------------
        Dim dr As DataRow()
        Dim anteriorPos, nuevaPos As Integer
        ' The table's position values of the node and its previous sibling are swapped, so the
        ' stored order matches the tree. For example, positions 4 and 3 become 3 and 4.
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.PrevNode.Name)
        anteriorPos = CInt(dr(0)("position"))
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        nuevaPos = CInt(dr(0)("position"))
        'y luego los invertimos?
        '---------------------
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.PrevNode.Name)
        dr(0)("position") = nuevaPos
        dr = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        dr(0)("position") = anteriorPos

        Dim CurrentId, IndexAFijarse, IdPadreNuevo As Integer
        'Movemos los nodos del TreeView
        '---------------------------------
        CurrentId = CInt(TreeView_Categorias.SelectedNode.Name)
        ' The index and parent id are read before Remove, because a detached node no longer has a
        ' parent.
        IndexAFijarse = TreeView_Categorias.SelectedNode.Index
        IdPadreNuevo = TreeView_Categorias.SelectedNode.Parent.Name

        Dim prevN As TreeNode
        prevN = TreeView_Categorias.SelectedNode
        TreeView_Categorias.SelectedNode.Remove()
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(IdPadreNuevo, True)(0)
        ' Reinserting at index minus 1 puts the node before its former previous sibling. For
        ' example, index 3 becomes 2.
        TreeView_Categorias.SelectedNode.Nodes.Insert(IndexAFijarse - 1, prevN)
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(CurrentId, True)(0)
        TreeView_Categorias.Focus()

    End Sub
End Class
