' Loads one product by its code into the product screen, and builds the article category tree
' beside it. MostrarProducto first blanks the product fields and grids, then reads the product's
' sections from myERP one after another. Each reader is closed before the next one is opened. The
' stock cells depend on TextBox39, which is filled from the product row, so the general data must
' load first. Button59_Click copies TreeView_Categorias into TreeView_CategoriasArticulos, and
' selecting a node there runs Button39_Click. Entering the articles tab builds that tree only
' while it is still empty.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub MostrarProducto(Codigo As String)
        Dim i As Integer
        Dim img As String
        Dim TieneColores As Boolean = False
        Dim dr As SqlDataReader
        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim numOfi As Integer
        Dim alturaPic As Integer
        ' Clearing everything before reading means an unknown code leaves the screen blank instead
        ' of showing the previous product.
        TabControl8.SelectedIndex = 0

        TextBox38.Text = "" 'descripcion
        TextBox39.Text = "" 'codigo
        TextBox40.Text = ""
        TextBox41.Text = ""
        TextBox57.Text = "" 'P_importe
        PictureBox10.Image = Nothing
        DataGridView17.Rows.Clear()
        DataGridView6.Rows.Clear()
        DataGridView7.Rows.Clear()
        DataGridView8.Rows.Clear()
        DataGridView9.Rows.Clear()
        DataGridView10.Rows.Clear()
        DataGridView11.Rows.Clear()
        ' Additional fields are loaded only when their tab is already the one selected.
        If TabControl7.SelectedIndex = 2 Then
            '//Campos adicionales
            MostrarProductoCamposAdicionales(Codigo)
        End If

        CheckBox75.Checked = False
        'datosn generales
        dr = myERP.getErp_articulos(Codigo)
        If dr.Read = True Then
            ' The lcolor text is converted implicitly to Boolean, and TieneColores later decides
            ' whether sizes, colours and per-combination stock are loaded at all.
            TieneColores = dr.Item("lcolor").ToString
            CheckBox32.Checked = TieneColores
            TextBox38.Text = Trim(dr.Item("nombre").ToString)
            TextBox39.Text = Trim(dr.Item("codigo").ToString)
            ComboBox16.SelectedValue = Trim(dr.Item("familia").ToString)
            ComboBox17.SelectedValue = Trim(dr.Item("subfamilia").ToString)
            ComboBox18.SelectedValue = Trim(dr.Item("marca").ToString)
            ComboBox19.SelectedValue = Trim(dr.Item("carac").ToString)
            ComboBox20.SelectedValue = Trim(dr.Item("tipo_iva").ToString)
            CheckBox34.Checked = dr.Item("baja")

            ' Notes hold two texts split by "###": the part before goes to TextBox40 and the part
            ' after goes to TextBox41. The line breaks saved around "###" are left out of both.
            If Len(Trim(dr.Item("observacio").ToString)) > 0 Then
                If InStr(Trim(dr.Item("observacio").ToString), "###") > 0 Then
                    ' Worked example: for "abc" & vbCrLf & "###" & vbCrLf & "def", "###" starts at
                    ' position 6. Left(s, 5) ends in vbCrLf, so TextBox40 gets Left(s, 6 - 3) =
                    ' "abc".
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Trim(dr.Item("observacio").ToString), InStr(Trim(dr.Item("observacio").ToString), "###") - 1), 2) = vbCrLf Then
                        TextBox40.Text = Microsoft.VisualBasic.Left(Trim(dr.Item("observacio").ToString), InStr(Trim(dr.Item("observacio").ToString), "###") - 3)
                    Else
                        TextBox40.Text = Microsoft.VisualBasic.Left(Trim(dr.Item("observacio").ToString), InStr(Trim(dr.Item("observacio").ToString), "###") - 1)
                    End If
                    ' Same example: the length is 13, so Right(s, 13 - 6 - 2) is vbCrLf & "def".
                    ' It starts with vbCrLf, so TextBox41 gets Right(s, 13 - 6 - 4) = "def".
                    If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Trim(dr.Item("observacio").ToString), Len(Trim(dr.Item("observacio").ToString)) - InStr(Trim(dr.Item("observacio").ToString), "###") - 2), 2) = vbCrLf Then
                        TextBox41.Text = Microsoft.VisualBasic.Right(Trim(dr.Item("observacio").ToString), Len(Trim(dr.Item("observacio").ToString)) - InStr(Trim(dr.Item("observacio").ToString), "###") - 4)
                    Else
                        TextBox41.Text = Microsoft.VisualBasic.Right(Trim(dr.Item("observacio").ToString), Len(Trim(dr.Item("observacio").ToString)) - InStr(Trim(dr.Item("observacio").ToString), "###") - 2)
                    End If

                Else
                    ' Without a separator, the whole note goes to the first box and the second
                    ' stays empty.
                    TextBox40.Text = Trim(dr.Item("observacio").ToString)
                End If
            End If
            TextBox57.Text = dr.Item("P_importe").ToString

            PictureBox10.Image = Nothing
            ToolTip1.SetToolTip(PictureBox10, "")
            img = Trim(dr.Item("imagen").ToString)
            If img <> "" Then
                ' A bare file name is resolved against the default image folder, and a name
                ' containing "\" or "/" is used as given.
                If InStr(img, "\") = 0 And InStr(img, "/") = 0 Then
                    img = CarpetaPredetImagenes & "\" & img
                End If
                ' If the file is missing or cannot be loaded, the picture and its tooltip stay
                ' empty, because both were reset just above and load errors are swallowed.
                If File.Exists(img) Then
                    Try
                        PictureBox10.Load(img)
                        ToolTip1.SetToolTip(PictureBox10, img)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Else
            ' With no product row, only the combos need resetting here, since the text boxes,
            ' picture and grids were already cleared.
            ComboBox16.SelectedValue = ""
            ComboBox17.SelectedValue = ""
            ComboBox18.SelectedValue = ""
            ComboBox19.SelectedValue = ""
        End If
        dr.Close()
        '//tarifa
        dr = myERP.getErp_tarifas(Codigo)
        Do While dr.Read = True
            ' Int(x * 1000) / 1000 cuts the price to three decimals by flooring. For example,
            ' 12.34567 becomes 12.345, and -1.2345 becomes -1.235.
            DataGridView6.Rows.Add(Trim(dr.Item("codigotarifa").ToString), Trim(dr.Item("tarifa").ToString), Trim(Int(dr.Item("precio") * 1000)) / 1000)
        Loop
        dr.Close()


        ' This reader lists warehouses rather than the product's rows. The stock for each
        ' warehouse comes from ComprobarStock, using the code read into TextBox39 with an empty
        ' size and colour.
        dr = myERP.getErp_stock()
        Do While dr.Read = True
            DataGridView8.Rows.Add(Trim(dr.Item("codigoalmacen").ToString), Trim(dr.Item("almacen").ToString), Trim(Int(myERP.ComprobarStock(TextBox39.Text, "", "", Trim(dr.Item("codigoalmacen").ToString)) * 1000)) / 1000)
        Loop
        dr.Close()

        '//bArras
        dr = myERP.getErp_barras(Codigo)
        Do While dr.Read = True
            DataGridView7.Rows.Add(Trim(dr.Item("barras").ToString), Trim(Int(dr.Item("unidades") * 1000)) / 1000)
        Loop
        dr.Close()

        '//tallas y colores
        If TieneColores = True Then
            dr = myERP.getErp_tallas(Codigo)
            Do While dr.Read = True
                DataGridView9.Rows.Add(Trim(dr.Item("talla").ToString), Trim(dr.Item("nombre").ToString))
            Loop
            dr.Close()

            dr = myERP.getErp_colores(Codigo)
            Do While dr.Read = True
                DataGridView10.Rows.Add(Trim(dr.Item("color").ToString), Trim(dr.Item("nombre").ToString))
            Loop
            dr.Close()
            dr = myERP.getErp_TyCparaStock(Codigo)
            Do While dr.Read = True
                DataGridView11.Rows.Add(Trim(dr.Item("almacen").ToString), Trim(dr.Item("talla").ToString), Trim(dr.Item("color").ToString), Trim(dr.Item("nombrealmacen").ToString), Trim(dr.Item("nombretalla").ToString), Trim(dr.Item("nombrecolor").ToString))
            Loop
            dr.Close()
            ' Per-combination stock is filled in a second pass, after the reader is closed, and is
            ' keyed on the hidden size, colour and warehouse code cells of each row.
            For i = 0 To DataGridView11.Rows.Count - 1
                DataGridView11.Rows(i).Cells("StockTC").Value = myERP.ComprobarStock(TextBox39.Text, DataGridView11.Rows(i).Cells("CodigoTallaStock").Value, DataGridView11.Rows(i).Cells("CodigoColorStock").Value, DataGridView11.Rows(i).Cells("CodigoAlmacenStockTC").Value)
            Next
        End If

        '//ofetas
        dr = myERP.getErp_Ofertas(Codigo)
        ' This grid is not in the initial clearing block, so it is cleared here before its rows
        ' are added.
        DataGridView13.Rows.Clear()
        Do While dr.Read = True
            DataGridView13.Rows.Add(Trim(dr.Item("tarifa").ToString), Trim(dr.Item("FECHA_IN").ToString), Trim(dr.Item("FECHA_fIN").ToString), Trim(dr.Item("desde").ToString), Trim(dr.Item("hasta").ToString), Trim(dr.Item("pvp").ToString), Trim(dr.Item("descuento").ToString))
        Loop
        dr.Close()

        '//descuentos grid
        dt = New DataTable()
        ' If Fill throws, the columns are never cleared, so the discount grid keeps its previous
        ' contents and the error is only logged.
        Try
            myERP.getErp_descuentos(Codigo).Fill(dt)
            DataGridView5.AutoGenerateColumns = True
            DataGridView5.Columns.Clear()
            DataGridView5.DataSource = dt
            DataGridView5.Refresh()
        Catch ex As Exception
            myLog("ERROR en crear grid de descuentos" & ex.ToString, True, True)
        End Try

        '//Recuerdo los datos de los idiomas
        da = myERP.getErp_IdiomaArticulos(Module_CommonFunctions.MultiIdi, Codigo)
        ' The table is emptied before Fill so that language rows do not pile up across products.
        ' Calling the ComboBox55 handler then refreshes the text shown for the current language.
        DtProductoIdiomas.Rows.Clear()
        da.Fill(DtProductoIdiomas)
        ComboBox55_SelectedIndexChanged(ComboBox55, Nothing)

        dr = myERP.getErp_ImagenesyDocs(Codigo)
        DataGridView17.Rows.Clear()
        numOfi = 0
        ' The width is reset first so that the height calculation below starts from 149 for every
        ' product.
        DataGridView17.Columns("OtrasImagenes").Width = 149
        Do While dr.Read = True
            img = Trim(dr.Item("imagen").ToString)
            If InStr(img, "\") = 0 And InStr(img, "/") = 0 Then
                img = CarpetaPredetImagenes & "\" & img
            End If
            ' Only jpg and jpeg entries are shown; any other file type is skipped without a row. A
            ' bare name is again resolved against the default image folder.
            If LCase(Microsoft.VisualBasic.Right(img, 3)) = "jpg" Or LCase(Microsoft.VisualBasic.Right(img, 4)) = "jpeg" Then
                Dim imgx As Image
                If File.Exists(img) Then
                    imgx = Image.FromFile(img)
                Else
                    ' A listed image whose file is missing still gets a row, using the default
                    ' picture under the application folder.
                    imgx = Image.FromFile(Application.StartupPath & "\default_img\p\es.jpg")
                End If
                Dim ord As Integer = Trim(dr.Item("linea").ToString)
                DataGridView17.Rows.Add(imgx, ord)

                ' The row height keeps the image's aspect ratio at the column width. For example,
                ' an 800x600 image at width 149 gives 149 * 600 / 800 = 111.75, which is stored as
                ' 112.
                alturaPic = (DataGridView17.Columns("OtrasImagenes").Width * imgx.Height) / imgx.Width
                numOfi = numOfi + alturaPic
                DataGridView17.Rows(DataGridView17.RowCount - 1).Height = alturaPic
                DataGridView17.Rows(DataGridView17.RowCount - 1).Cells("OtrasImagenes").ToolTipText = img

            End If
        Loop
        ' numOfi adds up every row height. When the total passes 340, the column is narrowed to
        ' 130; otherwise it stays at 149.
        If numOfi > 340 Then
            DataGridView17.Columns("OtrasImagenes").Width = 130
        Else
            DataGridView17.Columns("OtrasImagenes").Width = 149
        End If
        dr.Close()
    End Sub

#Region "   Productos  "
    ''' <summary>
    ''' Works on a clone, so the source tree is untouched. Only direct children of the root are
    ''' checked, and any with ImageIndex 1 are dropped; deeper nodes are kept as they are.
    ''' </summary>
    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        If TreeView_Categorias.Nodes.Count > 0 Then
            Dim nd As TreeNode
            nd = TreeView_Categorias.Nodes(0).Clone
            ' Looping backward keeps the indices still to be visited valid after each Remove.
            For X = nd.Nodes.Count - 1 To 0 Step -1
                Try
                    Dim it As TreeNode = nd.Nodes.Item(X)
                    If Not IsNothing(it) Then
                        If it.ImageIndex = 1 Then
                            nd.Nodes.Remove(it)
                        End If
                    Else
                        myLog("itm is nothing", True, True)
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try
            Next
            ' BeginUpdate and EndUpdate wrap the rebuild so the control repaints once. The root is
            ' then expanded, selected and focused, which raises AfterSelect.
            Me.TreeView_CategoriasArticulos.BeginUpdate()
            Me.TreeView_CategoriasArticulos.Nodes.Clear()
            Me.TreeView_CategoriasArticulos.Nodes.Add(nd)
            If Me.TreeView_CategoriasArticulos.Nodes.Count > 0 Then
                Me.TreeView_CategoriasArticulos.Nodes(0).Expand()
                Me.TreeView_CategoriasArticulos.SelectedNode = Me.TreeView_CategoriasArticulos.Nodes(0)
                Me.TreeView_CategoriasArticulos.Focus()
            End If
            Me.TreeView_CategoriasArticulos.EndUpdate()
        End If
    End Sub
    ''' <summary>
    ''' Any node selection, including the one made while building the tree, runs Button39_Click with
    ''' no event arguments.
    ''' </summary>
    Private Sub TreeView_CategoriasArticulos_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView_CategoriasArticulos.AfterSelect
        Button39_Click(sender, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' The tree is built only on the first entry, or after it has been emptied, so an existing
    ''' selection is kept on later visits.
    ''' </summary>
    Private Sub TabPage22_Enter(sender As Object, e As EventArgs) Handles TabPageArticulos.Enter
        If Me.TreeView_CategoriasArticulos.Nodes.Count = 0 Then
            Button59_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' RowIndex &gt;= 0 skips header clicks. The column name is compared in upper case, so "sel2"
    ''' matches whatever its case.
    ''' </summary>
    Private Sub DataGridView3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        If e.RowIndex >= 0 AndAlso UCase(DataGridView3.Columns(e.ColumnIndex).Name) = "SEL2" Then
            ' Each click on a cell in the sel2 column flips that row's selection between True and
            ' False.
            If DataGridView3.Rows(e.RowIndex).Cells("sel2").Value = True Then
                DataGridView3.Rows(e.RowIndex).Cells("sel2").Value = False
            Else
                DataGridView3.Rows(e.RowIndex).Cells("sel2").Value = True
            End If
        End If
    End Sub


End Class
