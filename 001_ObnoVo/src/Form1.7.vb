' Partial code of the main form covering category-tree maintenance and a few button and key
' handlers. ActualizarArbol rebuilds TreeView_Categorias from DtCategoriasTreeview in repeated
' passes, colours each node, and can then walk the finished tree to write nested-set nleft/nright
' numbers through myEU.updateTreeViewNodo. The move-down handler swaps sibling positions in the
' same table and reorders the node in place. The other handlers filter numeric key input, run
' SubirOfertas with its controls locked, and pass Icecat product XML to ImportarXmlProductoIcecat,
' either fetched by EAN or read from a file.
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Math
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec
Imports ObnoVo.Base64ToImage
Imports WinSCP


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables globales "

    ''' <summary>
    ''' Used as the row counter of ActualizarArbol's first loop, so as a form-level field its value
    ''' after that loop is the row count.
    ''' </summary>
    Dim X As Integer
#End Region
#Region "Funciones genericas"
    ''' <summary>
    ''' Rebuilds the whole tree from DtCategoriasTreeview; when ActualizarNleftNright is True it
    ''' also renumbers nleft/nright for every node it walks and stores them through
    ''' myEU.updateTreeViewNodo.
    ''' </summary>
    Sub ActualizarArbol(ByVal ActualizarNleftNright As Boolean)
        Try
            ' Sorting by padre, then position, then nombre makes siblings attach in stored order,
            ' with ties broken by name; ToTable replaces the table with a sorted copy, so rows
            ' held from the old table are no longer its rows.
            Dim dv As DataView = New DataView(DtCategoriasTreeview)
            dv.Sort = "padre,position,nombre"
            DtCategoriasTreeview = dv.ToTable
            ' Every row starts unloaded; the build loop below marks rows with 1 as it attaches
            ' them.
            For X = 0 To DtCategoriasTreeview.Rows.Count - 1
                DtCategoriasTreeview.Rows(X).Item("cargado") = 0
            Next
            ' Index 0 is the default icon and index 1 the inactive icon; clearing the rest drops
            ' per-category images added by an earlier build.
            Dim Imagen1 As Image = ImageList2.Images(0)
            Dim Imagen2 As Image = ImageList2.Images(1)
            ImageList2.Images.Clear()
            ImageList2.Images.Add(Imagen1)
            ImageList2.Images.Add(Imagen2)

            TreeView_Categorias.Nodes.Clear()
            Dim puntero As Integer = 0
            Dim cargados As Integer = 1
            'pintamos las categorias raices
            Dim nombrePADRE As String = "Root"
            ' The row with id 1 only supplies the root's text, and it is marked loaded so it is
            ' never added as a child; without it the root is labelled "Root".
            Dim rowsQ As DataRow() = DtCategoriasTreeview.Select("id=1")

            If rowsQ.Count <> 0 Then
                rowsQ(0).Item("cargado") = 1
                nombrePADRE = rowsQ(0).Item("nombre")
            End If
            '/root
            Dim nodo_padre As TreeNode
            nodo_padre = TreeView_Categorias.Nodes.Add("1", nombrePADRE.Trim)
            ' Each pass attaches only rows whose parent node already exists, so a child sorted
            ' before its parent is picked up on a later pass.
            While (cargados <> 0)

                rowsQ = DtCategoriasTreeview.Select("cargado=0")
                For y = 0 To rowsQ.Count - 1
                    ' Node keys are category ids, so a recursive search on the padre value finds
                    ' the parent node anywhere in the tree.
                    Dim Nodos_hijos() As TreeNode = TreeView_Categorias.Nodes.Find(rowsQ(y).Item("padre").ToString, True)
                    If Nodos_hijos.Count > 0 Then
                        If Trim(rowsQ(y).Item("imagen").ToString) <> "" Then
                            Try
                                ' Dir returns an empty string for a missing file, so a missing or
                                ' unreadable image falls back to icon 0.
                                If Dir(Trim(rowsQ(y).Item("imagen").ToString)) <> "" Then
                                    Dim foto As Image = Image.FromFile(rowsQ(y).Item("imagen").ToString)
                                    ' The image is keyed by the category id and appended, so its
                                    ' index is the last one in the list.
                                    ImageList2.Images.Add(rowsQ(y).Item("id"), foto)
                                    puntero = ImageList2.Images.Count - 1
                                Else
                                    puntero = 0
                                End If
                            Catch ex As Exception
                                puntero = 0
                            End Try
                        Else
                            puntero = 0
                        End If
                        ' Inactive rows switch to icon 1 and grey text; each row also appends an
                        ' activo or inactivo marker to the root's Tag.
                        If CDbl(rowsQ(y).Item("Inactiva").ToString) = 1 Then
                            nodo_padre.Tag &= " inactivo,"
                            puntero = 1
                        Else
                            nodo_padre.Tag &= " activo,"
                        End If
                        Dim nombre_nodo As String = rowsQ(y).Item("nombre").ToString.Trim
                        ' Categories flagged as menu get a "[M] " prefix in their display text
                        ' only.
                        If CBool(rowsQ(y).Item("menu")) = True Then
                            nombre_nodo = "[M] " & nombre_nodo
                        End If
                        Dim nodo_hijo As TreeNode = Nodos_hijos(0).Nodes.Add(rowsQ(y).Item("id").ToString, nombre_nodo, puntero, puntero)
                        If puntero = 1 Then
                            nodo_hijo.ForeColor = Color.LightGray
                        Else
                            nodo_hijo.ForeColor = Color.Black
                        End If
                        ' Position is rewritten as the 1-based order of arrival among siblings, so
                        ' stored positions 2, 5, 9 under one parent become 1, 2, 3.
                        rowsQ(y).Item("position") = Nodos_hijos(0).Nodes.Count
                        ' Zeroed here and set again only by the renumbering walk below.
                        rowsQ(y).Item("nleft") = 0
                        rowsQ(y).Item("nright") = 0

                        ' With any of the four Ew fields set, the node turns blue, or red if the
                        ' id appears in DtCategoriasMultAsign, except that SubfamiliaEw "##" keeps
                        ' the grey or black set above; with none set it becomes black or red,
                        ' which also replaces the inactive grey.
                        If Trim(rowsQ(y).Item("FamiliaEw").ToString) <> "" Or Trim(rowsQ(y).Item("SubfamiliaEw").ToString) <> "" Or Trim(rowsQ(y).Item("MarcaEw").ToString) <> "" Or Trim(rowsQ(y).Item("caracEw").ToString) <> "" Then
                            If Trim(rowsQ(y).Item("SubfamiliaEw").ToString) <> "##" Then
                                Dim MultiasignacionRows() As DataRow = DtCategoriasMultAsign.Select("id=" & Trim(rowsQ(y).Item("id")))
                                If MultiasignacionRows.Length = 0 Then
                                    nodo_hijo.ForeColor = Color.Blue
                                Else
                                    nodo_hijo.ForeColor = Color.Red
                                End If
                            End If
                        Else
                            Dim MultiasignacionRows() As DataRow = DtCategoriasMultAsign.Select("id=" & Trim(rowsQ(y).Item("id")))
                            If MultiasignacionRows.Length = 0 Then
                                nodo_hijo.ForeColor = Color.Black
                            Else
                                nodo_hijo.ForeColor = Color.Red
                            End If
                        End If

                        rowsQ(y).Item("cargado") = 1
                    End If
                Next
                rowsQ = DtCategoriasTreeview.Select("cargado=0")
                cargados = rowsQ.Count
                ' Lets the form repaint between passes on large trees.
                Application.DoEvents()
            End While
            Application.DoEvents()
            ' Nested-set numbering: the counter rises once when a node is entered (nleft) and once
            ' when it is left (nright), so every descendant's pair lies inside its ancestor's.
            If TreeView_Categorias.Nodes.Count > 0 And ActualizarNleftNright = True Then
                Dim visible_espere As Boolean = False
                ' Records whether the wait form was already showing so that only a form shown here
                ' is hidden at the end.
                If Form_espere.Visible = True Then
                    visible_espere = True
                Else
                    If modoConsola = False Then Form_espere.Show()
                End If
                ' Raised for the whole walk, which changes SelectedNode at every step.
                NoRefrescarConSelect = True
                Dim cmd As New SqlCommand
                cmd.Connection = Conexion
                ' The number updates need an open connection.
                If Conexion.State = ConnectionState.Closed Then Conexion.Open()

                Dim contador As Integer = 0
                ' The walk reaches the root and six levels beneath it through fixed nested loops;
                ' deeper nodes keep the zeros set during the build.
                TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Item(0)
                'nleft
                contador = contador + 1
                ' Example: a root with one childless child gets root nleft 1, child nleft 2, child
                ' nright 3, root nright 4.
                myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)
                For x = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                    TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x)
                    'nleft
                    contador = contador + 1
                    myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)
                    For x1 = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                        TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x1)
                        'nleft
                        contador = contador + 1
                        myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)
                        For x2 = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                            TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x2)
                            'nleft
                            contador = contador + 1
                            myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)

                            For x3 = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                                TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x3)
                                'nleft
                                contador = contador + 1
                                myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)

                                For x4 = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                                    TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x4)
                                    'nleft
                                    contador = contador + 1
                                    myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)

                                    For x5 = 0 To TreeView_Categorias.SelectedNode.Nodes.Count - 1
                                        TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Nodes.Item(x5)
                                        'nleft
                                        contador = contador + 1
                                        myEU.updateTreeViewNodo(contador, "nleft", TreeView_Categorias.SelectedNode.Name)
                                        'nright
                                        contador = contador + 1
                                        myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                                        ' Returning to the parent after each child lets the
                                        ' enclosing loop index the next sibling; every level below
                                        ' repeats this step.
                                        TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                                        Application.DoEvents()
                                    Next
                                    'nright
                                    contador = contador + 1
                                    myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                                    TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                                    Application.DoEvents()
                                Next
                                'nright
                                contador = contador + 1
                                myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                                TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                                Application.DoEvents()
                            Next
                            'nright
                            contador = contador + 1
                            myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                            TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                            Application.DoEvents()
                        Next
                        'nright
                        contador = contador + 1
                        myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                        TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                        Application.DoEvents()
                    Next
                    'nright
                    contador = contador + 1
                    myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                    TreeView_Categorias.SelectedNode = TreeView_Categorias.SelectedNode.Parent
                    Application.DoEvents()
                Next
                'nright
                contador = contador + 1
                ' The root closes last, so its nright is twice the number of nodes visited.
                myEU.updateTreeViewNodo(contador, "nright", TreeView_Categorias.SelectedNode.Name)
                ' The walk ends on the root without loading it; with no selection, choosing the
                ' root below loads its values into the fields that AsignarCambios saves.
                TreeView_Categorias.SelectedNode = Nothing
                NoRefrescarConSelect = False
                ' Hidden only when this method showed it and the program is not in console mode.
                If visible_espere = False Then If modoConsola = False Then Form_espere.Hide()
            End If
            'Expandimos el Arbol
            If TreeView_Categorias.Nodes.Count > 0 Then
                TreeView_Categorias.Nodes(0).Expand()
                TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes(0)
                Dim rows As DataRow() = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.Nodes(0).Name)
                Dim Descripcion As String
                If rows.Count = 0 Then
                    Descripcion = ""
                Else
                    Descripcion = rows(0).Item("Descripcion").ToString.Trim
                End If
                ' For the default root (text "Root", key 1, description "Root") the first category
                ' under it is also expanded.
                If TreeView_Categorias.Nodes(0).Text.Trim = "Root" And TreeView_Categorias.Nodes(0).Name = 1 And Descripcion = "Root" Then
                    If TreeView_Categorias.Nodes(0).Nodes.Count > 0 Then TreeView_Categorias.Nodes(0).Nodes(0).Expand()
                End If
            End If
        Catch ex As Exception
            ' Any failure is logged, and the tree stays as far as it was built.
            myLog("Error en ActualizarArbol ." & ex.ToString, True, True)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Moves the selected category one place down among its siblings by swapping the position
    ''' values of it and its next sibling in DtCategoriasTreeview, then reinserting the node one
    ''' index later.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles AbajoToolStripMenuItem.Click
        If CategoriasToolStripMenuItem.Visible = False Then Exit Sub
        If Button105.Enabled = False Then Exit Sub
        ' Requires a selection with a following sibling, so the root and the last child never
        ' move.
        If TreeView_Categorias.SelectedNode Is Nothing OrElse TreeView_Categorias.SelectedNode.NextNode Is Nothing Then Exit Sub
        Dim rows As DataRow() = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.NextNode.Name)
        Dim pos1 As Integer = rows(0).Item("position")
        rows = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        Dim pos0 As Integer = rows(0).Item("position")
        rows = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.NextNode.Name)
        rows(0).Item("position") = pos0
        rows = DtCategoriasTreeview.Select("id=" & TreeView_Categorias.SelectedNode.Name)
        rows(0).Item("position") = pos1
        Dim iiden As Integer = TreeView_Categorias.SelectedNode.Name
        Dim poss As Integer = TreeView_Categorias.SelectedNode.Index
        Dim idpadre As Integer = TreeView_Categorias.SelectedNode.Parent.Name
        Dim Nodo As TreeNode
        Nodo = TreeView_Categorias.SelectedNode
        ' After removal the siblings shift left, so inserting at the old index plus one lands
        ' after the former next sibling: A, B, C with A moved becomes B, A, C.
        TreeView_Categorias.SelectedNode.Remove()
        ' Removing the node clears the selection, so the parent is found again by its id key.
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(idpadre, True)(0)
        TreeView_Categorias.SelectedNode.Nodes.Insert(poss + 1, Nodo)
        TreeView_Categorias.SelectedNode = TreeView_Categorias.Nodes.Find(iiden, True)(0)
        TreeView_Categorias.Focus()
    End Sub

    ''' <summary>
    ''' Accepts only digits, a single decimal point and backspace (code 8); setting the key to
    ''' Chr(0) discards it.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If Not IsNumeric(e.KeyChar) And CStr(e.KeyChar) <> "." And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
        ' A second point is rejected, so "3.5" cannot become "3.5.".
        If InStr(TextBox5.Text, ".") > 0 And CStr(e.KeyChar) = "." Then
            e.KeyChar = Chr(0)
        End If
    End Sub


    ''' <summary>
    ''' SubirOfertas runs synchronously while the start controls are disabled and only Button_Parar
    ''' is enabled; everything is restored once it returns.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Button25.Enabled = False
        Button4.Enabled = False
        Button_Parar.Enabled = True
        ComboBox10.Enabled = False
        SubirOfertas()
        Button25.Enabled = True
        Button4.Enabled = True
        Button_Parar.Enabled = False
        ComboBox10.Enabled = True
        ' Cleared so the next run starts with PararProcesoPrecios False, and the progress bar and
        ' status labels are reset.
        PararProcesoPrecios = False
        SyncProgressBar.Value = 0
        SyncActionLabel.Text = ""
        SyncStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Queries the Icecat XML service by the EAN in TextBox6, shows the raw reply in RichTextBox1
    ''' and passes it to ImportarXmlProductoIcecat.
    ''' </summary>
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        If Trim(ComboBox29.Text) = "" Then
            ' An empty language selection falls back to the first item, whose first two characters
            ' form the lang parameter.
            ComboBox29.SelectedIndex = 0
        End If
        ' Any failure in the request or the import is swallowed, so nothing changes and no message
        ' appears.
        Try
            Dim html As String = getWeb("http://data.icecat.biz/xml_s3/xml_server3.cgi?ean_upc=" & Trim(TextBox6.Text) & ";lang=" & Strings.Left(Trim(ComboBox29.Text), 2) & ";output=productxml", "", "")
            RichTextBox1.Text = Trim(html)
            ImportarXmlProductoIcecat(html)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Imports product data from a fixed XML file on disk through ImportarXmlProductoIcecat and
    ''' stores the observations and the image through myERP.
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Try
            ' Creates the imagenes folder under Servidor on first use.
            If Dir(Servidor & "\imagenes\") = "" Then MkDir(Servidor & "\imagenes\")
            Dim respuesta_devuelta_xml As String = ""
            If Conexion.State = ConnectionState.Closed Then Conexion.Open()
            Dim cmd As SqlCommand

            cmd = New SqlCommand
            cmd.Connection = Conexion
            Dim XmlOrigen As New System.Xml.XmlDocument

            XmlOrigen.Load("C:\Users\Usuario\Desktop\icecat xml\caracteristica_lavadora.xml")
            respuesta_devuelta_xml = ImportarXmlProductoIcecat(XmlOrigen.InnerXml)


            If respuesta_devuelta_xml <> "" Then

                ' The import result holds fields separated by "|#|": index 0 holds the
                ' observations and index 1 the image; a result without the separator makes the
                ' index 1 read throw, and the catch logs it.
                Dim strResposta() As String = Split(respuesta_devuelta_xml, "|#|")
                ' Each apostrophe becomes '+char(39)+' so the text can sit inside a quoted SQL
                ' string literal.
                Dim para_8 As String = Replace(strResposta(0), "'", "'+char(39)+'") 'observaciones
                Dim foto_8 As String = Replace(strResposta(1), "'", "'+char(39)+'") 'image

                Dim nombre_foto As String
                ' The image path is upper-cased and built from the fixed name Prueba, so each run
                ' targets the same file.
                nombre_foto = UCase(Servidor & "\imagenes\" & Trim("Prueba") & ".JPG")
                ' The image is stored and shown in both picture boxes only when the import
                ' returned image data; the observations are stored in either case.
                If Trim(foto_8) <> "" Then
                    myERP.updateIcecatImgtoArt(nombre_foto)
                    PictureBox7.Load(nombre_foto)
                    PictureBox12.Load(nombre_foto)
                End If
                myERP.updateIcecatObservaciotoArt(para_8)
            End If
            Application.DoEvents()
            XmlOrigen = Nothing

        Catch ex As Exception
            myLog("Error Button27 : " & ex.ToString, True, True)
        End Try

    End Sub
End Class
