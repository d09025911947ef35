' Backs the main window's sync actions and its category tree editor. The sync, order-download and
' stop buttons switch each other on and off around long calls. Those calls and the window close
' share the PararProceso, PararProcesoStock, PararProcesoPrecios and PararProcesoIcecat flags,
' which request a stop. In the category tree each node's Name holds a category id that keys rows
' in DtCategoriasTreeview and, on delete, in three related tables. Adding, deleting, renaming and
' AsignarCambios keep those rows in step with the tree and the editor fields. A parent's check
' mark follows its children, and OrangeRed marks a parent whose children disagree with it.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports ThoughtWorks.QRCode.Codec

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these controls, such as
    ''' DescargaPedidos.Click and Button_Parar.Click.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents DescargaPedidos As Button
    Friend WithEvents ProgressBar5 As ProgressBar
    Friend WithEvents ProgressBar4 As ProgressBar
    Friend WithEvents ProgressBar3 As ProgressBar
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button_Parar As Button
    Friend WithEvents Button2 As Button

    ''' <summary>
    ''' Sets all four stop flags before closing the other forms. The End after the Try ends the
    ''' program even when the Catch has logged an error.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            PararProceso = True
            PararProcesoStock = True
            PararProcesoPrecios = True
            PararProcesoIcecat = True
            ' Processing pending messages here gives loops that poll the stop flags a chance to
            ' see them before the forms they use are closed.
            Application.DoEvents()

            NotifyIcon1.Visible = False

            My.Forms.Form2.Close()
            My.Forms.Form3.Close()
            My.Forms.Form4.Close()
            My.Forms.Form_espere.Close()
            My.Forms.MarcaAgua.Close()

            My.Forms.Log.Close()
            ' Settings are saved by hand here because End below stops the program without the
            ' normal shutdown path.
            My.Settings.Save()
        Catch ex As Exception
                myLog("Error in form1_formclosing" & ex.ToString, True, True)

        End Try
        End

    End Sub
    ''' <summary>
    ''' Full sync: locks the buttons, clears PararProceso, runs ImportarCategoriasPrestashop and
    ''' then restores the buttons and bars. If anything throws, the Catch only logs it, so the
    ''' controls keep the state they had when the error occurred.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            SyncStatusLabel.Text = ""
            SyncProgressBar.Value = 0

            ListBox1.Items.Clear()
            Button_Parar.Enabled = True
            Button2.Enabled = False

            DisplayAndLog_listbox2("checkeando licencia")

            Dim ErrorDevuelto As String = 1
            My.Forms.Form3.TextBox1.Text = ""
            My.Forms.Form3.TextBox2.Text = ""

            ListBox1.Items.Clear()

            myLog(Now & " Intentando enlace con servidor MYSQL", True, True)

            SyncActionLabel.Text = "Conectando"
            ' Cleared so that a stop requested in an earlier run does not end this one at once.
            PararProceso = False

            ' Controls are touched only outside console mode; the per-line checks inside repeat
            ' the outer one.
            If modoConsola = False Then
                If modoConsola = False Then Button_Parar.Enabled = True
                If modoConsola = False Then DescargaPedidos.Enabled = True
                If modoConsola = False Then Button2.Enabled = False
                If modoConsola = False Then ActualizarEcommerce.Enabled = False
                If modoConsola = False Then SyncProgressBar.Value = 0
                If modoConsola = False Then ProgressBar1.Value = 0
                If modoConsola = False Then ProgressBar2.Value = 0
                If modoConsola = False Then ProgressBar3.Value = 0
                If modoConsola = False Then ProgressBar4.Value = 0
                If modoConsola = False Then ProgressBar5.Value = 0


            End If


            DisplayAndLog_label4("Preparando datos a subir...", False)

            If modoConsola = False Then ComboBox10.Enabled = False



            myLog(Now & " Importando categorias tipo Prestashop", True, True)
            ' The call runs on this thread, so the controls below are restored only after it
            ' returns.
            ImportarCategoriasPrestashop()


            ' Start and stop buttons are all left enabled once the import returns.
            If modoConsola = False Then
                Button_Parar.Enabled = True
                DescargaPedidos.Enabled = True
                Button2.Enabled = True
                ActualizarEcommerce.Enabled = True
                SyncProgressBar.Value = 0
                ProgressBar1.Value = 0
                ProgressBar2.Value = 0
                ProgressBar3.Value = 0
                ProgressBar4.Value = 0
                ProgressBar5.Value = 0
                SyncStatusLabel.Text = ""




            End If


            SyncProgressBar.Value = 0
            SyncActionLabel.Text = ""
            SyncStatusLabel.Text = ""
            ' With CheckBox43 ticked, the MarcaAgua form is shown and then closed at the end of
            ' the run.
            If CheckBox43.Checked = True Then
                My.Forms.MarcaAgua.Visible = True
                My.Forms.MarcaAgua.Close()
            End If
        Catch ex As Exception
            myLog("Error en Button2.click - sincronizar todo" & ex.ToString, True, True)

        End Try

    End Sub



    ''' <summary>
    ''' Calls Form1_Load directly to reload the window's data, which drops unsaved edits, then
    ''' reports the cancel in Label12.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form1_Load(Me, e)

        Label12.Text = "Cancelado"

    End Sub

    ''' <summary>
    ''' The clicked node becomes checked when any of its direct children is. Its parent becomes
    ''' checked when any sibling is, and turns OrangeRed when any sibling differs from it. For
    ''' example, with one of three children checked the parent is checked and red; with all three
    ''' checked it is checked and black. A root node has no Parent, so the first Parent access
    ''' throws and the empty Catch ends the handler.
    ''' </summary>
    Private Sub TreeView_Categorias_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_Categorias.NodeMouseClick
        TreeView_Categorias.SelectedNode = e.Node
        Try
            For b = 0 To e.Node.Nodes.Count - 1
                If e.Node.Nodes(b).Checked = True Then e.Node.Checked = True
            Next

            ' Cleared first so the loop below leaves the parent checked only if at least one child
            ' is.
            e.Node.Parent.Checked = False

            For b = 0 To e.Node.Parent.Nodes.Count - 1
                If e.Node.Parent.Nodes(b).Checked = True Then e.Node.Parent.Checked = True
            Next

            e.Node.Parent.ForeColor = Color.Black


            For b = 0 To e.Node.Parent.Nodes.Count - 1


                If e.Node.Parent.Nodes(b).Checked <> e.Node.Parent.Checked Then
                    e.Node.Parent.ForeColor = Color.OrangeRed


                End If
            Next


        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Checks the selected node and its direct children, then recomputes the parent as the click
    ''' handler does. It acts only while the categories menu is visible and Button105 is enabled,
    ''' and it needs a selected node. Level 0 stops before the parent update because a root has no
    ''' Parent.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        TreeView_Categorias.SelectedNode.Checked = True

        TreeView_Categorias.SelectedNode.ForeColor = Color.Black

        Dim b As Integer
        For b = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
            TreeView_Categorias.SelectedNode.Nodes(b).Checked = True
        Next
        If TreeView_Categorias.SelectedNode.Level = 0 Then Exit Sub

        TreeView_Categorias.SelectedNode.Parent.Checked = False
        For b = 0 To TreeView_Categorias.SelectedNode.Parent.Nodes.Count - 1
            If TreeView_Categorias.SelectedNode.Parent.Nodes(b).Checked = True Then TreeView_Categorias.SelectedNode.Parent.Checked = True

        Next


        TreeView_Categorias.SelectedNode.Parent.ForeColor = Color.Black


        For b = 0 To TreeView_Categorias.SelectedNode.Parent.Nodes.Count - 1


            If TreeView_Categorias.SelectedNode.Parent.Nodes(b).Checked <> TreeView_Categorias.SelectedNode.Parent.Checked Then
                TreeView_Categorias.SelectedNode.Parent.ForeColor = Color.OrangeRed


            End If
        Next

    End Sub

    ''' <summary>
    ''' Same as Button6_Click but unchecks the node and its direct children before recomputing the
    ''' parent.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs)
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub

        TreeView_Categorias.SelectedNode.Checked = False

        TreeView_Categorias.SelectedNode.ForeColor = Color.Black
        Dim b As Integer
        For b = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
            TreeView_Categorias.SelectedNode.Nodes(b).Checked = False
        Next
        If TreeView_Categorias.SelectedNode.Level = 0 Then Exit Sub
        TreeView_Categorias.SelectedNode.Parent.Checked = False
        For b = 0 To TreeView_Categorias.SelectedNode.Parent.Nodes.Count - 1
            If TreeView_Categorias.SelectedNode.Parent.Nodes(b).Checked = True Then TreeView_Categorias.SelectedNode.Parent.Checked = True
        Next
        TreeView_Categorias.SelectedNode.Parent.ForeColor = Color.Black
        For b = 0 To TreeView_Categorias.SelectedNode.Parent.Nodes.Count - 1
            If TreeView_Categorias.SelectedNode.Parent.Nodes(b).Checked <> TreeView_Categorias.SelectedNode.Parent.Checked Then TreeView_Categorias.SelectedNode.Parent.ForeColor = Color.OrangeRed
        Next

    End Sub

    ''' <summary>
    ''' Checks the top two tree levels; nodes deeper than that keep their state.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs)

        For b = 0 To TreeView_Categorias.Nodes.Count - 1
            TreeView_Categorias.Nodes(b).Checked = True
            For c = 0 To TreeView_Categorias.Nodes(b).Nodes.Count - 1
                TreeView_Categorias.Nodes(b).Nodes(c).Checked = True
            Next
        Next

    End Sub

    ''' <summary>
    ''' Unchecks the top two tree levels, under the same menu and Button105 conditions as the other
    ''' edit actions.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs)
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        For b = 0 To TreeView_Categorias.Nodes.Count - 1
            TreeView_Categorias.Nodes(b).Checked = False
            For c = 0 To TreeView_Categorias.Nodes(b).Nodes.Count - 1
                TreeView_Categorias.Nodes(b).Nodes(c).Checked = False
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs miDescargaPedidos on this thread with only the stop button available. Afterwards the
    ''' start button comes back and the progress bar and labels are cleared.
    ''' </summary>
    Private Sub DescargaPedidos_Click(sender As Object, e As EventArgs) Handles DescargaPedidos.Click
        DescargaPedidos.Enabled = False
        Button_Parar.Enabled = True
        miDescargaPedidos()
        DescargaPedidos.Enabled = True
        Button_Parar.Enabled = False
        SyncProgressBar.Value = 0
        SyncActionLabel.Text = ""
        SyncStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' The stop button disables itself after parardescargarpedidos has already done so.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button_Parar.Click
        parardescargarpedidos()
        Button_Parar.Enabled = False


    End Sub
    ''' <summary>
    ''' Sets the stock, price and general stop flags, but not PararProcesoIcecat, which only the
    ''' window close sets. It then re-enables the start buttons and calls ReindexarBusqueda.
    ''' </summary>
    Public Sub parardescargarpedidos()
        PararProcesoStock = True
        PararProcesoPrecios = True
        PararProceso = True
        myLog(Now & " ****Importacion de productos cancelada****", True, True)
        Button_Parar.Enabled = False
        ' Both order-download buttons come back only when ComboBox30 is at index 0 or 2; other
        ' indexes leave them as they were.
        If ComboBox30.SelectedIndex = 0 Or ComboBox30.SelectedIndex = 2 Then DescargaPedidos.Enabled = True
        Button2.Enabled = True
        If ComboBox30.SelectedIndex = 0 Or ComboBox30.SelectedIndex = 2 Then DescargarPedidos.Enabled = True
        PararProcesos.Enabled = False
        Button4.Enabled = True
        Button25.Enabled = True
        Button_ImportarDropShip.Enabled = True
        ReindexarBusqueda()
        ' Lets pending messages run before the cancel text is written to the status label.
        Application.DoEvents()


        SyncStatusLabel.Text = "****Importacion de productos cancelada****"


    End Sub

    ''' <summary>
    ''' The alternate sync, download and stop controls forward to the same handlers, so both paths
    ''' change the controls in the same way.
    ''' </summary>
    Private Sub ActualizarEcommerce_Click(sender As Object, e As EventArgs) Handles ActualizarEcommerce.Click
        Button2_Click(sender, e)
    End Sub

    Private Sub DescargarPedidos_Click(sender As Object, e As EventArgs) Handles DescargarPedidos.Click
        DescargaPedidos_Click(sender, e)

    End Sub

    Private Sub PararProcesos_Click(sender As Object, e As EventArgs) Handles PararProcesos.Click
        parardescargarpedidos()

    End Sub

    ''' <summary>
    ''' Adds a child under the selected node, or a root with id 1, parent 0 and the text INICIO when
    ''' the tree is empty. A child's id is the largest id in DtCategoriasTreeview plus 1, raised to
    ''' at least 100. For example, ids 1, 100 and 120 give 121; ids 1 and 5 give 6, raised to 100.
    ''' The non-empty branch needs a selected node.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles AñadirToolStripMenuItem.Click
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        Dim nuevoid As Integer

        If TreeView_Categorias.Nodes.Count = 0 Then
            nuevoid = 1
            DtCategoriasTreeview.Rows.Add(New Object() {1, 0, "INICIO"})
            TreeView_Categorias.Nodes.Add(nuevoid, "INICIO")
            TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes(0)
            TreeView_Categorias.Focus()
            Exit Sub
        Else
            If DtCategoriasTreeview.Rows.Count = 0 Then
                nuevoid = 2
            Else

                nuevoid = 0
                For a = 0 To DtCategoriasTreeview.Rows.Count - 1
                    If nuevoid < DtCategoriasTreeview.Rows(a).Item("id") Then nuevoid = DtCategoriasTreeview.Rows(a).Item("id")

                Next
                nuevoid = nuevoid + 1
            End If

            ' An empty table first gives 2, which this also raises to 100.
            If nuevoid < 100 Then nuevoid = 100

            Dim posicion As Integer
            If TreeView_Categorias.SelectedNode.Nodes.Count = 0 Then
                posicion = 0
            Else
                ' Position follows the row of the selected node's last child, plus 1. If that row
                ' is missing, or the node has no children, the position is 0.
                Dim valores() As DataRow = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.LastNode.Name)
                If valores.Count = 0 Then
                    posicion = 0
                Else
                    posicion = valores(0).Item("position") + 1
                End If
            End If


            ' Values must follow the column order of DtCategoriasTreeview, to its last column, menu,
            ' which ActualizarArbol reads; the parent id is the selected node's Name. The label pads
            ' the id to 5 digits, e.g. 121 gives "00121".
            DtCategoriasTreeview.Rows.Add(New Object() {nuevoid, TreeView_Categorias.SelectedNode.Name, "NUEVA CATEGORIA - " & Strings.Right("00000000" & nuevoid, 5), "", "", "", "", "", "", 0, 0, 0, "", 1, posicion, 0, 0, "", "", "", 0, 0, 0, "", 0, 0, "", "", 0, 0})

        End If

        ' Adding with the id as key sets Name to the id. Find then locates the new node anywhere
        ' in the tree, and BeginEdit opens its label so the rename handler can save the name.
        TreeView_Categorias.SelectedNode.Nodes.Add(nuevoid, "NUEVA CATEGORIA - " & Strings.Right("00000000" & nuevoid, 5))
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(nuevoid, True)(0)
        TreeView_Categorias.Focus()
        TreeView_Categorias.SelectedNode.BeginEdit()
    End Sub


    ''' <summary>
    ''' Deletes the selected node only when it has no children and the user confirms. Rows with its
    ''' id are removed from DtCategoriasTreeview, DtCategoriasMultAsign, DtCategoriasArticulos and
    ''' DtCategoriasIdiomas.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        Dim nuevoid As Integer
        Dim valores() As DataRow
        If IsNothing(TreeView_Categorias.SelectedNode) Then
            myLog_msgBox("Se debe seleccionar el modo a borrar")
            Exit Sub

        End If

        If TreeView_Categorias.SelectedNode.Nodes.Count > 0 Then
            myLog_msgBox("Se deben de borrar primero los subnodos")
            Exit Sub
        End If

        If myLog_msgBox("Seguro que deseas borrar el nodo '" & Trim(TreeView_Categorias.SelectedNode.Text) & "'", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        valores = DtCategoriasTreeview.Select("id=" & Trim(TreeView_Categorias.SelectedNode.Name))
        ' nuevoid is reused here only as a loop counter over the matched rows.
        For nuevoid = 0 To valores.Count - 1
            valores(nuevoid).Delete()
        Next
        ' AcceptChanges after Delete drops the rows from the table outright, so a later
        ' DataAdapter.Update cannot see them as deleted rows.
        DtCategoriasTreeview.AcceptChanges()

        valores = DtCategoriasMultAsign.Select("id=" & Trim(TreeView_Categorias.SelectedNode.Name))
        For nuevoid = 0 To valores.Count - 1
            valores(nuevoid).Delete()
        Next
        DtCategoriasMultAsign.AcceptChanges()

        valores = DtCategoriasArticulos.Select("id=" & Trim(TreeView_Categorias.SelectedNode.Name))
        For nuevoid = 0 To valores.Count - 1
            valores(nuevoid).Delete()
        Next
        DtCategoriasArticulos.AcceptChanges()

        valores = DtCategoriasIdiomas.Select("id=" & Trim(TreeView_Categorias.SelectedNode.Name))
        For nuevoid = 0 To valores.Count - 1
            valores(nuevoid).Delete()
        Next
        DtCategoriasIdiomas.AcceptChanges()


        ' A root has no parent to select after removal.
        If TreeView_Categorias.SelectedNode.Parent Is Nothing Then
            TreeView_Categorias.SelectedNode.Remove()
            TreeView_Categorias.Focus()
            Exit Sub
        End If
        ' The parent's Name is read before Remove, because a removed node no longer has a Parent.
        Dim nodoPadre As String = TreeView_Categorias.SelectedNode.Parent.Name
        TreeView_Categorias.SelectedNode.Remove()
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(nodoPadre, True)(0)
        TreeView_Categorias.SelectedNode.Expand()
        TreeView_Categorias.Focus()

    End Sub


    ''' <summary>
    ''' llamar para colocar los datos de la categoria actual DESDE los campos que se estan editando
    ''' </summary>
    Public Sub AsignarCambios()
        ' Copies the editor fields into the DtCategoriasTreeview row whose id matches the selected
        ' node's Name, and exits without changes when no such row exists.
        myERP.CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)
        Dim valores() As DataRow
        Dim TextoExcuir As String

        ' Empty price boxes are filled with 0, and the user then sees 0 in them.
        If Trim(TextBox45.Text) = "" Then TextBox45.Text = 0
        If Trim(TextBox49.Text) = "" Then TextBox49.Text = 0

        ' In an empty tree this adds a node keyed 1 so SelectedNode is set. No row is added, so
        ' the Select below finds one only if id 1 already exists.
        If TreeView_Categorias.Nodes.Count = 0 Then
            TreeView_Categorias.Nodes.Add(1, "Inicio")
            TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes(0)

        End If


        valores = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        If valores.Length = 0 Then Exit Sub

        valores(0).Item("FamiliaEw") = ComboBox5.SelectedValue
        valores(0).Item("SubfamiliaEw") = ComboBox11.SelectedValue
        valores(0).Item("MarcaEw") = ComboBox7.SelectedValue
        valores(0).Item("CaracEw") = ComboBox8.SelectedValue
        ' The additional fields are cut to 1500 characters and the image path to 150.
        valores(0).Item("AdicionalesEw") = Strings.Left(Trim(TextBox23.Text), 1500)
        ' Val reads the leading number with a period as decimal separator, regardless of culture,
        ' and rounding keeps 4 places. For example, "12.345678" gives 12.3457, and "12,5" gives
        ' 12.
        valores(0).Item("PrecioDesde") = Math.Round(Val(Trim(TextBox45.Text)), 4)
        valores(0).Item("PrecioHasta") = Math.Round(Val(Trim(TextBox49.Text)), 4)

        valores(0).Item("Imagen") = Strings.Left(ImagenCategoriaTemp, 150)

        valores(0).Item("Descripcion") = Trim(TextBox67.Text)
        valores(0).Item("Peso") = Val(TextBox5.Text)

        valores(0).Item("MetaTitulo") = Trim(TextBox25.Text)
        valores(0).Item("MetaKeywords") = Trim(TextBox26.Text)
        valores(0).Item("MetaDescripcion") = Trim(TextBox27.Text)


        ' Tree image index 1 marks an inactive category, stored as Inactiva 1; any other index
        ' stores 0.
        If TreeView_Categorias.SelectedNode.ImageIndex = 1 Then

            valores(0).Item("Inactiva") = 1
        Else

            valores(0).Item("Inactiva") = 0
        End If


        ' Sort choices are stored as combo positions, so reordering those combo items changes what
        ' saved rows mean. The additional-field combos store SelectedValue instead.
        valores(0).Item("ordenproductos") = ComboBox48.SelectedIndex
        valores(0).Item("OrdenProdCampoAdi") = ComboBox49.SelectedValue
        valores(0).Item("OrdenProdAscDes") = ComboBox50.SelectedIndex

        valores(0).Item("ordenproductos2") = ComboBox51.SelectedIndex
        valores(0).Item("OrdenProdCampoAdi2") = ComboBox52.SelectedValue
        valores(0).Item("OrdenProdAscDes2") = ComboBox53.SelectedIndex


        TextoExcuir = ""
        ' Joins the tariff codes ticked in DataGridView21 with "·#·". For example, A and C give
        ' "A·#·C", and no ticks give an empty string.
        For a As Integer = 0 To DataGridView21.RowCount - 1
            If DataGridView21.Rows(a).Cells("selTarifaExcuir").Value = True Then
                If TextoExcuir <> "" Then TextoExcuir &= "·#·"
                TextoExcuir &= DataGridView21.Rows(a).Cells("CodigoTarifaExcuir").Value.ToString.Trim

            End If
        Next
        valores(0).Item("ExcluirGrupos") = TextoExcuir


        ' Commits the row, then calls the ComboBox54 drop-down handler directly so it rebuilds
        ' from the updated table.
        DtCategoriasTreeview.AcceptChanges()
        ComboBox54_DropDown(ComboBox54, Nothing)

        Application.DoEvents()




    End Sub

    ''' <summary>
    ''' Saves the edited label as the row's nombre, trimmed and cut to 128 characters. A cancelled
    ''' edit gives a Nothing label, and that exception is swallowed by the empty Catch. A node with
    ''' no matching row gets its new text, but the valores(0) access throws and is swallowed.
    ''' </summary>
    Private Sub TreeView_Categorias_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles TreeView_Categorias.AfterLabelEdit
        Try


            e.Node.EndEdit(True)
            ' In VB, comparing a string with Nothing also matches an empty string, so a blank
            ' label leaves the row untouched.
            If e.Label.Trim = Nothing Then
                Exit Sub
            End If
            Dim nuevo As String = Strings.Left(e.Label.Trim, 128)
            e.Node.Text = nuevo
            Dim valores() As DataRow

            valores = DtCategoriasTreeview.Select("id=" & e.Node.Name)
            If e.Node.Text = Nothing Then Exit Sub
            Dim olddesc As String
            If valores.Count = 0 Then
                olddesc = ""
            Else
                olddesc = valores(0).Item("Descripcion").ToString.Trim

            End If

            ' A root with id 1 whose new name and stored Descripcion are both ROOT keeps its
            ' stored nombre; Name is compared with 1 by conversion.
            If UCase(e.Node.Text.Trim) = "ROOT" And e.Node.Name = 1 And UCase(olddesc) = "ROOT" Then Exit Sub
            valores(0).Item("nombre") = nuevo
            DtCategoriasTreeview.AcceptChanges()

        Catch ex As Exception

        End Try
    End Sub


End Class
