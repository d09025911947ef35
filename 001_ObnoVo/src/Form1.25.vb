Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Caracteristicas del grupo escogido. TreeView7 lleva los mismos nodos porque
    ''' TreeView5_AfterSelect busca en TreeView7 el nodo con el mismo Name.
    ''' </summary>
    Private Sub TreeView4_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView4.AfterSelect
        Dim da As SqlClient.SqlDataAdapter = myERP.IcecatFeatureCategoriasCaracteristicas(TreeView4.SelectedNode.Name)
        Dim dtCaracteristicas As New DataTable
        da.Fill(dtCaracteristicas)
        TreeView5.Nodes.Clear()
        TreeView7.Nodes.Clear()
        For Each fila As DataRow In dtCaracteristicas.Rows
            TreeView5.Nodes.Add(fila("Id").ToString, Trim(fila("name").ToString))
            TreeView7.Nodes.Add(fila("Id").ToString, Trim(fila("name").ToString))
        Next
    End Sub

    ''' <summary>
    ''' Muestra los textos de la categoria seleccionada en el idioma escogido.
    ''' </summary>
    Private Sub ComboBox54_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox54.SelectedIndexChanged
        Dim valores() As DataRow = {}
        If Not IsNothing(TreeView_Categorias.SelectedNode) And Not IsNothing(ComboBox54.SelectedValue) Then
            valores = DtCategoriasIdiomas.Select("id=" & TreeView_Categorias.SelectedNode.Name & " and trim(idioma)='" & Trim(ComboBox54.SelectedValue.ToString).Replace("'", "''") & "'")
        End If
        If valores.Length = 0 Then
            TextBox80.Text = ""
            TextBox81.Text = ""
            TextBox77.Text = ""
            TextBox79.Text = ""
            TextBox78.Text = ""
        Else
            TextBox80.Text = Trim(valores(0)("Nombre").ToString)
            TextBox81.Text = Trim(valores(0)("Descripcion").ToString)
            TextBox77.Text = Trim(valores(0)("MetaTitulo").ToString)
            TextBox79.Text = Trim(valores(0)("MetaKeywords").ToString)
            TextBox78.Text = Trim(valores(0)("MetaDescripcion").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Antes de cambiar de idioma (y desde AsignarCambios) guarda en DtCategoriasIdiomas los textos
    ''' del idioma actual; si la categoria no tiene fila en ese idioma y hay texto, la crea.
    ''' </summary>
    Private Sub ComboBox54_DropDown(sender As Object, e As EventArgs) Handles ComboBox54.DropDown
        If IsNothing(TreeView_Categorias.SelectedNode) Or IsNothing(ComboBox54.SelectedValue) Then Exit Sub
        Dim idioma As String = Trim(ComboBox54.SelectedValue.ToString)
        If idioma = "" Then Exit Sub
        Dim valores() As DataRow = DtCategoriasIdiomas.Select("id=" & TreeView_Categorias.SelectedNode.Name & " and trim(idioma)='" & idioma.Replace("'", "''") & "'")
        Dim fila As DataRow
        If valores.Length = 0 Then
            If Trim(TextBox80.Text & TextBox81.Text & TextBox77.Text & TextBox79.Text & TextBox78.Text) = "" Then Exit Sub
            fila = DtCategoriasIdiomas.NewRow
            fila("Id") = TreeView_Categorias.SelectedNode.Name
            fila("Idioma") = idioma
            fila("Seleccionado") = 1
            DtCategoriasIdiomas.Rows.Add(fila)
        Else
            fila = valores(0)
        End If
        fila("Nombre") = Trim(TextBox80.Text)
        fila("Descripcion") = Trim(TextBox81.Text)
        fila("MetaTitulo") = Trim(TextBox77.Text)
        fila("MetaKeywords") = Trim(TextBox79.Text)
        fila("MetaDescripcion") = Trim(TextBox78.Text)
    End Sub

    ''' <summary>
    ''' Muestra las traducciones del producto (DtProductoIdiomas) en el idioma escogido.
    ''' </summary>
    Private Sub ComboBox55_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox55.SelectedIndexChanged
        Dim valores() As DataRow = {}
        If Not IsNothing(ComboBox55.SelectedValue) And DtProductoIdiomas.Columns.Contains("idioma") Then
            valores = DtProductoIdiomas.Select("trim(idioma)='" & Trim(ComboBox55.SelectedValue.ToString).Replace("'", "''") & "'")
        End If
        If valores.Length = 0 Then
            TextBox83.Text = ""
            TextBox82.Text = ""
            TextBox87.Text = ""
            TextBox85.Text = ""
            TextBox86.Text = ""
            TextBox84.Text = ""
        Else
            TextBox83.Text = Trim(valores(0)("traduc").ToString)
            TextBox82.Text = Trim(valores(0)("observa").ToString)
            TextBox87.Text = Trim(valores(0)("amplia").ToString)
            TextBox85.Text = Trim(valores(0)("metatitulo").ToString)
            TextBox86.Text = Trim(valores(0)("metakeywords").ToString)
            TextBox84.Text = Trim(valores(0)("metadescription").ToString)
        End If
    End Sub

    ''' <summary>
    ''' "Restablecer": vuelve a cargar el producto de TextBox39 descartando lo editado.
    ''' </summary>
    Private Sub Button66_Click(sender As Object, e As EventArgs) Handles Button66.Click
        MostrarProducto(TextBox39.Text)
    End Sub

    ''' <summary>
    ''' "Stock": calcula y sube el stock como la opcion stock del modo automatico; como Button25,
    ''' solo Button_Parar queda activo mientras tanto.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim activoButton4 As Boolean = Button4.Enabled
        Dim activoButton25 As Boolean = Button25.Enabled
        Button25.Enabled = False
        Button4.Enabled = False
        Button_Parar.Enabled = True
        ComboBox10.Enabled = False
        CalcularSubirStock(True, True)
        CalcularSubirStock(False, True)
        Button25.Enabled = activoButton25
        Button4.Enabled = activoButton4
        Button_Parar.Enabled = False
        ComboBox10.Enabled = True
        PararProcesoStock = False
        SyncProgressBar.Value = 0
        SyncActionLabel.Text = ""
        SyncStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Finalizar la edicion de las categorias: guarda el arbol, los textos en otros idiomas y las
    ''' asignaciones, recalcula nleft/nright y sale del modo edicion (como Button20).
    ''' </summary>
    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        If Not IsNothing(TreeView_Categorias.SelectedNode) Then AsignarCambios()
        myEU.resetCatTipoPrestashop()
        For Each fila As DataRow In DtCategoriasTreeview.Rows
            myEU.updateCatTipoPrestashop(fila)
        Next
        myEU.categoriaInsertarPadre()
        myEU.categoriasGuardarOtrosIdiomas(DtCategoriasIdiomas)
        myEU.categoriaAsignacionesArt(DtCategoriasArticulos)
        myEU.categoriaInsertarMultiAsignaciones(DtCategoriasMultAsign)
        ActualizarArbol(True)
        EditarNodosToolStripMenuItem.Enabled = False
        MoverNodosToolStripMenuItem.Enabled = False
        TabPage31.Enabled = False
        TabPage32.Enabled = False
        TabPage35.Enabled = False
        Button17.Enabled = True
        Button20.Enabled = False
        Button105.Enabled = False
    End Sub
End Class
