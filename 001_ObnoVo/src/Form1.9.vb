' Drives the Icecat feature screens and the article checks of the main form, keeping several tree
' views in step and writing changes back through myERP and myEU. Choosing a feature in TreeView5
' or TreeView7 mirrors the selection into the other tree and rebuilds TreeView8 with that
' feature's restricted values and their thumbnails. Choosing a value fills the label and text box
' that Button33 then uses, together with the file path picked through Button32, to save the
' value's image and reload the list. Checking a feature in TreeView7 stores its on/off state for
' the nodes selected in TreeView3 and TreeView4. Button39_Click serves two callers: Button39,
' which lists matching articles in Form2's grid, and the category-articles tree, which lists each
' article in ListView1 with the reasons it would not be uploaded.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TreeView8 from the restricted values of the feature selected here, keying each node
    ''' by the row's Id and showing its trimmed RestrictedValue. The e argument is never read, so
    ''' Button33_Click can call this with Nothing to force a reload.
    ''' </summary>
    Private Sub TreeView5_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView5.AfterSelect
        Dim iTemp As Integer
        Dim myImageList As New ImageList
        TreeView8.Nodes.Clear()
        ' The old image list is detached before it is disposed, so the tree never points at a
        ' disposed list while the new one is being built.
        If TreeView8.ImageList IsNot Nothing Then
            Dim oldImageList As ImageList = TreeView8.ImageList
            TreeView8.ImageList = Nothing
            oldImageList.Dispose()
        End If
        ' Tree-wide default of the blank picture; TreeView8_AfterSelect replaces it with the
        ' selected node's own index, so a selected value keeps showing its picture.
        TreeView8.SelectedImageIndex = 0
        If Conexion.State = ConnectionState.Closed Then Conexion.Open()
        Dim dts_restrictedValueIceCat As SqlClient.SqlDataAdapter = myERP.IcecatBuscarCaracteristicas(TreeView5.SelectedNode.Name)
        Dim dt_restrictedValueIceCat As New DataTable
        dts_restrictedValueIceCat.Fill(dt_restrictedValueIceCat)
        Dim sImagen As String = ""
        Dim iIndice As Integer = 0
        ' Index 0 is a blank picture, the one of the values without an image file.
        myImageList.Images.Add(New Bitmap(16, 16))
        For iTemp = 0 To dt_restrictedValueIceCat.Rows.Count - 1
            ' Rows whose Imagen path is empty or missing on disk keep index 0. For example, three
            ' rows with image, no image and image get indexes 1, 0 and 2.
            iIndice = 0
            sImagen = Trim(dt_restrictedValueIceCat.Rows(iTemp).Item("Imagen").ToString)
            If IO.File.Exists(sImagen) Then
                ' Image.FromFile keeps the file locked until it is disposed; copying it into a new
                ' Bitmap lets Using release the file at once, so the file is not held open while
                ' its picture sits in the list.
                Using MyImage As Image = Image.FromFile(sImagen)
                    myImageList.Images.Add(New Bitmap(MyImage))
                End Using
                iIndice = myImageList.Images.Count - 1
            End If
            TreeView8.Nodes.Add(dt_restrictedValueIceCat.Rows(iTemp).Item("Id").ToString, Trim(dt_restrictedValueIceCat.Rows(iTemp).Item("RestrictedValue").ToString), iIndice)

        Next

        TreeView8.ImageList = myImageList

        ' Mirrors the selection into TreeView7 by node name, and TreeView7_AfterSelect mirrors it
        ' back into this tree. Find(...)(0) throws if TreeView7 has no node with that name.
        TreeView7.SelectedNode = TreeView7.Nodes.Find(TreeView5.SelectedNode.Name, True)(0)
        TreeView7.SelectedNode.EnsureVisible()

        ' Button33 saves against the selected value, so it is enabled only when at least one value
        ' exists, and the first value is pre-selected.
        If TreeView8.Nodes.Count = 0 Then
            Button33.Enabled = False
        Else
            Button33.Enabled = True
            TreeView8.SelectedNode = TreeView8.Nodes(0)
        End If
    End Sub

    Private Sub TreeView6_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView6.AfterSelect
        ' Same mirroring for the TreeView6/TreeView4 pair, after which TreeView4's own handler
        ' runs with this event's arguments.
        TreeView4.SelectedNode = TreeView4.Nodes.Find(TreeView6.SelectedNode.Name, True)(0)
        TreeView4.SelectedNode.EnsureVisible()
        TreeView4_AfterSelect(sender, e)
    End Sub

    Private Sub TreeView7_AfterCheck(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView7.AfterCheck
        ' Check changes made from code carry Action Unknown and are ignored, so only user clicks
        ' are stored.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        If Conexion.State = ConnectionState.Closed Then Conexion.Open()

        Dim comando As New SqlClient.SqlCommand
        comando.Connection = Conexion

        Dim Seleccionado As Integer
        If e.Node.Checked = True Then
            Seleccionado = 1
        Else
            Seleccionado = 0
        End If
        ' Stores 1 or 0 for the checked feature against the nodes selected in TreeView3 and
        ' TreeView4, so both trees must have a selection.
        myERP.icecatActivateFeature(Seleccionado, TreeView3.SelectedNode.Name, TreeView4.SelectedNode.Name, e.Node.Name)
    End Sub

    Private Sub TreeView7_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView7.AfterSelect
        TreeView5.SelectedNode = TreeView5.Nodes.Find(TreeView7.SelectedNode.Name, True)(0)
        TreeView5.SelectedNode.EnsureVisible()
        TreeView5_AfterSelect(sender, e)
    End Sub

    Private Sub Button32_Click(sender As System.Object, e As System.EventArgs) Handles Button32.Click
        ' The chosen path goes to TextBox17, which Button33_Click sends as the value's image.
        If OpenFileDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then TextBox17.Text = OpenFileDialog2.FileName
    End Sub

    Private Sub TreeView8_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView8.AfterSelect
        Label41.Text = "Imagen asociada al valor " & Trim(TreeView8.SelectedNode.Name) & " | " & Trim(TreeView8.SelectedNode.Text)
        ' Makes the selected node keep its own picture instead of switching to the tree-wide
        ' SelectedImageIndex.
        TreeView8.SelectedImageIndex = TreeView8.SelectedNode.ImageIndex
        TextBox52.Text = Trim(TreeView8.SelectedNode.Text)
    End Sub

    Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        ' Saves TextBox17's path for the selected value, identified by its node Name (the row Id)
        ' and its text.
        myERP.updateRestricioCaractIceCat(TextBox17.Text, TreeView8.SelectedNode.Name, TreeView8.SelectedNode.Text)
        ' The selection is remembered by text because the reload below recreates every node. Node
        ' text was already trimmed when the node was added, so it compares directly with the
        ' trimmed texts.
        Dim Nodoselldo As String = TreeView8.SelectedNode.Text
        TreeView8.Nodes.Clear()
        ' The reload selects node 0 itself. The loop then moves the selection to the first node
        ' whose text matches, so with duplicate texts the first one wins, and with no match node 0
        ' stays selected.
        TreeView5_AfterSelect(sender, Nothing)
        Application.DoEvents() ' Libera algun recurso
        Dim iTemp2 As Integer = 0
        ' La entrada de datos manuales falla en algunos casos, asi que selecciono manualmente 
        For iTemp2 = 0 To TreeView8.Nodes.Count - 1
            If Trim(TreeView8.Nodes(iTemp2).Text) = Nodoselldo Then
                TreeView8.SelectedNode = TreeView8.Nodes(iTemp2)
                Exit For
            End If
        Next
        ' The reload and reselection run a second time over a fresh list.
        TreeView5_AfterSelect(sender, Nothing)
        Application.DoEvents() ' Libera algun recurso
        For iTemp2 = 0 To TreeView8.Nodes.Count - 1
            If Trim(TreeView8.Nodes(iTemp2).Text) = Nodoselldo Then
                TreeView8.SelectedNode = TreeView8.Nodes(iTemp2)
                Exit For
            End If
        Next
        ' Called directly to refresh the label, the text box and the picture index for the final
        ' selection.
        TreeView8_AfterSelect(sender, Nothing)
        TreeView8.SelectedNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Runs from the ComprobarFamiliasERP menu item. Any returned row is shown in Form2's grid as
    ''' an article whose family+subfamily combination does not exist; an empty result reports that
    ''' everything is correct.
    ''' </summary>
    Private Sub Button34_Click(sender As System.Object, e As System.EventArgs) Handles ComprobarFamiliasERPToolStripMenuItem.Click
        Dim dtsFamilias As SqlClient.SqlDataAdapter = myERP.getFamiliasDatatable
        Dim dtFamilias As New DataTable
        dtsFamilias.Fill(dtFamilias)
        Form2.DataGridView1.DataSource = dtFamilias
        If dtFamilias.Rows.Count > 0 Then
            myLog_msgBox("Existen articulos cuya combinación familia+subfamilia no existe. Se deben de crear o reparar antes de proseguir")
            Form2.Show()
        Else
            myLog_msgBox("Todo correcto.")
        End If
    End Sub


    ''' <summary>
    ''' Only Button39.Click is wired here; the TreeView_CategoriasArticulos branch runs when another
    ''' caller passes that tree as the sender. sender.name is resolved at run time, so any sender
    ''' must expose a Name property.
    ''' </summary>
    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        Try
            Dim myReader As SqlClient.SqlDataReader
            Dim codigoerp_Categoria As String = ""
            Dim Seccion As String = ""
            Dim Familia_ As String = ""
            Dim marca As String = ""
            Dim carac As String = ""
            Dim adicional As String = ""
            Dim precioIni As String = ""
            Dim precioFin As String = ""
            If sender.name.ToString = "Button39" Then
                codigoerp_Categoria = TreeView_Categorias.SelectedNode.Name
                Seccion = ComboBox5.SelectedValue
                Familia_ = ComboBox11.SelectedValue
                marca = ComboBox7.SelectedValue
                carac = ComboBox8.SelectedValue
                adicional = Trim(TextBox23.Text)
                ' Prefixing 0 turns an empty box into "0" and "15" into "015".
                precioIni = "0" & Trim(TextBox45.Text)
                precioFin = "0" & Trim(TextBox49.Text)
            End If
            'OJO! Tiene que ser If y no Else porque los dos se pueden ejecutar a la vez y se borrarian datos
            If sender.name.ToString = "TreeView_CategoriasArticulos" Then
                codigoerp_Categoria = TreeView_CategoriasArticulos.SelectedNode.Name
                ' Reads the stored filter settings for the category; when no row comes back, the
                ' values stay empty.
                myReader = myEU.getErp_familiasNodo(codigoerp_Categoria)
                If myReader.Read Then
                    Seccion = myReader.Item("familiaew").ToString
                    Familia_ = myReader.Item("subfamiliaew").ToString
                    marca = myReader.Item("marcaew").ToString
                    carac = myReader.Item("caracew").ToString
                    adicional = myReader.Item("AdicionalesEW").ToString
                    precioIni = "0" & Trim(Str(myReader.Item("Preciodesde").ToString))
                    precioFin = "0" & Trim(Str(myReader.Item("PrecioHasta").ToString))
                End If
                myReader.Close()
            End If

            ' Centralizo el calculo de filtros
            Dim sFiltro As String = myEU.EncontrarFiltrados(codigoerp_Categoria, Tienda_activa)

            If sFiltro = "" Then
                If sender.name.ToString = "Button39" Then myLog_msgBox("No se ha aplicado ningun filtro")
                If sender.name.ToString = "TreeView_CategoriasArticulos" Then ListView1.Clear()
                Exit Sub
            End If

            If sFiltro <> "" Then
                Dim itemTemp As Integer = 0
                Application.DoEvents()
                If sender.name.ToString = "Button39" Then
                    Form2.Show()
                    ' Mode 1 returns an adapter that fills Form2's grid; CommandTimeout is
                    ' measured in seconds.
                    Dim dts_Art As SqlClient.SqlDataAdapter = myERP.textoInstruccionDataTable(codigoerp_Categoria, 1)
                    dts_Art.SelectCommand.CommandTimeout = 1200000
                    Dim dt_art As New DataTable
                    dts_Art.Fill(dt_art)
                    Form2.DataGridView1.DataSource = dt_art
                End If
                If sender.name.ToString = "TreeView_CategoriasArticulos" Then
                    ' Mode 2 returns a data reader that is walked row by row into ListView1.
                    Dim myReader_Articulos As SqlClient.SqlDataReader = myERP.textoInstruccionDataTable(codigoerp_Categoria, 2)
                    Dim colorTemp As Color = Color.DarkGreen
                    Dim mensajeTemp As String = ""
                    ' BeginUpdate suppresses repainting while rows are added; the Finally block
                    ' guarantees EndUpdate and closes the reader even when a row fails.
                    ListView1.BeginUpdate()
                    Try
                    ListView1.Clear()
                    itemTemp = 0
                    Dim lastUpdate As Integer
                    Label73.Text = ""
                    Do While myReader_Articulos.Read
                        mensajeTemp = ""
                        colorTemp = Color.DarkGreen
                        ' Stock for the article in the warehouse named by the AlmacenTienda
                        ' setting. The settings are read again for every row.
                        Dim itemStock As Single = myERP.ComprobarStock(Trim(myReader_Articulos.Item("codigo").ToString), "", "", RecuperarValoresConfiguracion("AlmacenTienda", False).ToString)
                        ' Each check below appends its reason and overwrites the colour, so the
                        ' last failed check sets the colour while every reason is listed. For
                        ' example, an article with zero stock that is also de baja shows in red
                        ' with "No Stock de Baja " and Subira NO.
                        If RecuperarValoresConfiguracion("SubirSinStock", False).ToString <> "True" And itemStock <= 0 Then
                            colorTemp = Color.DarkOrange
                            mensajeTemp = mensajeTemp & "No Stock "
                        End If
                        If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString <> "True" And myReader_Articulos.Item("pvp") <= 0 Then
                            colorTemp = Color.DarkKhaki
                            mensajeTemp = mensajeTemp & "No pvp "
                        End If
                        ' Chequea si hay imagen
                        If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" And Trim(myReader_Articulos.Item("imagen").ToString) = "" Then
                            colorTemp = Color.DarkBlue
                            mensajeTemp = mensajeTemp & "No imagen "
                        End If
                        ' Lógica mal replanteada. Si la configuracion No sube los articulos sin stock. El flag de sin stock (opcionpublicar) implica que el pulgüelo no quiera vender.
                        ' Hay que descartarlo de la publicacion
                        'ojo! y que tienes marcado que solo se publiquenm lo que esten marcados
                        If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                            ' Any opcionpublicar value other than T, .T. or TRUE in any case, or
                            ' 1, counts as not to be published.
                            If UCase(Trim(myReader_Articulos.Item("opcionpublicar").ToString)) <> "T" And _
                                    UCase(Trim(myReader_Articulos.Item("opcionpublicar").ToString)) <> ".T." And _
                                    UCase(Trim(myReader_Articulos.Item("opcionpublicar").ToString)) <> "TRUE" And _
                                    Trim(myReader_Articulos.Item("opcionpublicar").ToString) <> "1" Then
                                colorTemp = Color.DarkOrchid
                                mensajeTemp = mensajeTemp & "No Publicar "
                            End If
                        End If
                        If myReader_Articulos.Item("baja") = True Then
                            colorTemp = Color.Red
                            mensajeTemp = mensajeTemp & "de Baja "
                        End If
                        Dim itemlistview As New ListViewItem(myReader_Articulos.Item("codigo").ToString.Trim)
                        ' Subira is SI only when no check added a reason.
                        itemlistview.SubItems.AddRange(New String() {myReader_Articulos.Item("nombre").ToString.Trim, itemStock.ToString, IIf(mensajeTemp = "", "SI", "NO"), mensajeTemp})
                        itemlistview.ForeColor = colorTemp
                        ListView1.Items.Add(itemlistview)
                        itemTemp = itemTemp + 1

                        ' The progress text is updated every 14 rows: at 14, 28, 42 and so on.
                        If itemTemp = lastUpdate + 14 Then
                            lastUpdate = itemTemp
                            Label73.Text = "Cargando elementos: " & itemTemp & " cargados"
                        End If
                    Loop
                    Label73.Text = "Cargados " & itemTemp & " elementos"
                    ' ListView1.Clear also removed the columns, so they are recreated after
                    ' loading; a width of -2 asks the list view to size the Razon column
                    ' automatically.
                    ListView1.Columns.Clear()
                    ListView1.Columns.Add("ID", 80, HorizontalAlignment.Left)
                    ListView1.Columns.Add("Nombre", 160, HorizontalAlignment.Left)
                    ListView1.Columns.Add("Stock", 20, HorizontalAlignment.Left)
                    ListView1.Columns.Add("Subira", 20, HorizontalAlignment.Left)
                    ListView1.Columns.Add("Razon", -2, HorizontalAlignment.Left)
                    ListView1.View = View.Details
                    Finally
                    ListView1.EndUpdate()
                    myReader_Articulos.Close()
                    End Try
                    Application.DoEvents()
                End If
            End If

        Catch ex As Exception
            ' A failure in either branch is logged with the full exception rather than raised.
            myLog("Error en funcion Button39_Click" & ex.ToString, True, True)
        End Try
    End Sub

End Class
