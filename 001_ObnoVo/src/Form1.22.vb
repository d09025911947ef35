' Handles events of the main window: toggling password masking, clearing the sync progress display
' on a timer, showing the categories menu on one tab, and menu commands that reload category data,
' run shop table and pack routines, open other forms and export orders to CSV. mybutton15 drives
' the category load. It refreshes combo boxes and shows a wait form only if none is visible. It
' then refills four DataTables from adapters supplied by myEU and rebuilds the tree. Handlers that
' run database or shop routines wrap them in Try blocks and report failures through myLog or
' myLog_msgBox.
Imports MySql.Data.MySqlClient


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "variables form"
#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBoxFTPPassword As System.Windows.Forms.TextBox

#Region "form 1 events"

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' This toggles masking: a box showing '*' is unmasked, otherwise masking is restored.
        ' Button47 does the same for TextBox12.
        If TextBoxFTPPassword.PasswordChar = "*" Then
            TextBoxFTPPassword.PasswordChar = ""
        Else
            TextBoxFTPPassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If TextBox12.PasswordChar = "*" Then
            TextBox12.PasswordChar = ""
        Else
            TextBox12.PasswordChar = "*"
        End If
    End Sub

    Private Sub Timer_StatusProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_StatusProgressBar.Tick
        Try
            ' In console mode there is no visible progress display to reset, so the tick does
            ' nothing.
            If modoConsola Then
                Exit Sub
            Else
                ' cleanProgessBar is a one-shot request. The reset runs once and clears the flag,
                ' so later ticks leave the bar alone until it is set again.
                If cleanProgessBar Then
                    SyncProgressBar.Maximum = 100
                    SyncProgressBar.Value = 0
                    SyncActionLabel.Text = ""
                    SyncStatusLabel.Text = ""
                    cleanProgessBar = False
                End If
            End If
        Catch ex As Exception
            myLog("ERROR in Timer_StatusProgressBar_Tick" & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged


        ' Tab index 3 is the only page on which the categories menu item is visible; any other tab
        ' hides it.
        If TabControl1.SelectedIndex = 3 Then
            Me.CategoriasToolStripMenuItem.Visible = True
        Else
            Me.CategoriasToolStripMenuItem.Visible = False
        End If

    End Sub

#End Region
#Region "menu"

    Sub mybutton15()
        ' categorias treeview
        myLog("rellenamos categorias treeview", True, True)

        ' mostrar_form ends up False only when this method showed the wait form itself. It then
        ' hides it on success and in the outer Catch. If the form was already visible, it is left
        ' showing.
        Dim mostrar_form As Boolean = True
        Try
            myERP.CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)
            If Form_espere.Visible Then
                mostrar_form = True
            Else
                If Not modoConsola Then Form_espere.Show()
                mostrar_form = False
            End If

            myLog("Creamos estructuras.", True, True)

            Try
                ' DB_details_save(False) runs only while EstructurasCreadas is False.
                If EstructurasCreadas = False Then
                    DB_details_save(False)
                End If

                ' This keeps only the first two images, for parent and child nodes, and drops any
                ' others. With fewer than two images, Item throws and the inner Catch logs it, so
                ' the load goes on.
                Dim imagen1 As Image = Me.ImageList2.Images.Item(0)
                Dim imagen2 As Image = Me.ImageList2.Images.Item(1)
                Me.ImageList2.Images.Clear()

                Me.ImageList2.Images.Add(imagen1)   'padre
                Me.ImageList2.Images.Add(imagen2)   'hijo
            Catch ex As Exception
                myLog("Error cargando estructuras." & ex.ToString, True, True)
            End Try

            Try
                myLog("Cargando categorias tipo de prestashop.", True, True)
                Dim categoriasTipoPrestashopDA As SqlClient.SqlDataAdapter = myEU.categoriasTipoPrestashopDatatable()
                DtCategoriasTreeview.Rows.Clear()
                categoriasTipoPrestashopDA.Fill(DtCategoriasTreeview)

                ' This looks for the row with id 1.
                Dim row As DataRow() = DtCategoriasTreeview.Select("id=1")

                ' When no such row exists, a row is inserted whose first three values are 1, 0 and
                ' INICIO. Its 29 values follow the column order of the filled table. AcceptChanges
                ' marks it unchanged rather than as a pending insert. When the row exists, its
                ' cargado column is set to 1 instead.
                If row.Count = 0 Then
                    Dim nuevaFila As DataRow = DtCategoriasTreeview.NewRow()
                    nuevaFila.ItemArray = {"1", "0", "INICIO", "", "", "", "", "", "", 0, 0, 0, "", 1, 0, 0, 0, "", "", "", 0, 0, 0, "", 0, 0, "", "", 0}
                    DtCategoriasTreeview.Rows.InsertAt(nuevaFila, 1)
                    DtCategoriasTreeview.AcceptChanges()
                Else
                    row(0)("cargado") = 1
                End If

            Catch ex As Exception
                myLog("Error cargando categorias tipo ." & ex.ToString, True, True)
            End Try

            myLog("Cargando multiasignaciones.", True, True)
            ' DoEvents between the fills lets the window and the wait form repaint during long
            ' loads.
            Application.DoEvents()
            ' Unlike the two blocks above, these fills have no Try of their own. A failure here
            ' skips the tree rebuild and the field check and lands in the outer Catch.
            Dim categoriasMultiAsignacionesDA As SqlClient.SqlDataAdapter = myEU.categoriasMultiAsignacionesDatatable()
            DtCategoriasMultAsign.Rows.Clear()
            categoriasMultiAsignacionesDA.Fill(DtCategoriasMultAsign)

            myLog(Now & " Cargando asignaciones de artículos a categorias.", True, True)
            Application.DoEvents()
            Dim categoriasArtAsignacionesACatDA As SqlClient.SqlDataAdapter = myEU.categoriasArtAsignacionesACatDatatable()
            DtCategoriasArticulos.Rows.Clear()
            categoriasArtAsignacionesACatDA.Fill(DtCategoriasArticulos)

            myLog(Now & " Cargando Idiomas de categorias.", True, True)
            Application.DoEvents()
            Dim categoriasIdiomasDA As SqlClient.SqlDataAdapter = myEU.categoriasIdiomasDatatable()
            DtCategoriasIdiomas.Rows.Clear()
            categoriasIdiomasDA.Fill(DtCategoriasIdiomas)

            myLog(Now & " Actualizando arbol de categorias.", True, True)
            ' This runs only after all four tables have been cleared and refilled.
            ActualizarArbol(False)

            myLog(Now & " Comprobando campos 'internet'.", True, True)
            myERP.comprobarCamposInternet()

            myLog(Now & " Activando o desactivando botones de menu de categorías.", True, True)

            ' The wait form is hidden only if this method showed it.
            If mostrar_form = False Then
                If Not modoConsola Then Form_espere.Hide()
            End If

            myLog(Now & " Categorías cargadas.", True, True)

        Catch ex As Exception
            myLog(Now & " Error cargando categorías." & ex.ToString, True, True)
            If mostrar_form = False Then
                If Not modoConsola Then Form_espere.Hide()
            End If
        End Try

    End Sub

    Private Sub VerLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerLogToolStripMenuItem.Click
        showLog()
    End Sub

    Private Sub MultiIdiomaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MultiIdiomaToolStripMenuItem.Click
        Try
            ' A new instance is created on each click, so repeated clicks open several windows.
            Dim MultiIdiomas = New PelviFen.Form_Main
            MultiIdiomas.Show()
        Catch ex As Exception
            myLog("Error arrancando modulo multiidioma", True, True)
        End Try
    End Sub

    Private Sub GeneracionDePacksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneracionDePacksToolStripMenuItem.Click
        Dim vModal As MsgBoxResult

        ' Cancel or closing the box exits before anything runs; only OK calls recrearPacks.
        vModal = MsgBox("Esta seguro de ejecutar este comando? se eliminaran las definiciones de packs actuales y se recrearan todos en base a los productos/atributos existentes. ESTA ACCION NO SE PUEDE DESHACER!", MsgBoxStyle.OkCancel)
        If Not vModal = MsgBoxResult.Ok Then Exit Sub

        Try
            myeShop.recrearPacks()
            myLog_msgBox("Tabla packs recreada")
        Catch ex As Exception
            myLog("Error intentando recrear la tabla packs en base a atributos", True, True)
        End Try

    End Sub

    Private Sub AdaptarTablasPrestashopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdaptarTablasPrestashopToolStripMenuItem.Click
        Try
            myeShop.AdaptarTablasPrestashop()
        Catch ex As Exception
            myLog("error en adaptar tablas prestashop", True, True)
        End Try
    End Sub

    Private Sub AdaptarDatosPrestashopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdaptarDatosPrestashopToolStripMenuItem.Click
        Dim vModal As MsgBoxResult

        ' Only OK runs the data adaptation; any other answer leaves the method without action.
        vModal = MsgBox("Esta seguro de ejecutar la rutina de adaptacion de datos? Se pueden vaciar tablas de caracteristicas o attachments. Se recomienda tener una copia de seguridad de la bbdd antes de ejecutar esta rutina", MsgBoxStyle.OkCancel)
        If vModal = MsgBoxResult.Ok Then
            Try
                myeShop.AdaptarDatosPrestashop()
            Catch ex As Exception
                myLog("error en adaptar datos prestashop", True, True)
            End Try
        End If

    End Sub
#End Region

#Region "categorias"
    Private Sub Label62_Click(sender As Object, e As EventArgs) Handles Label62.Click

    End Sub

    Private Sub ActivarDesactivarMenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarDesactivarMenuToolStripMenuItem.Click

        Dim nodo As TreeNode = TreeView_Categorias.SelectedNode
        If nodo Is Nothing Then Exit Sub

        ' Example: "[M] Ropa" loses its first three characters, giving " Ropa", and Trim yields
        ' "Ropa". Adding puts back "[M] " with its space. The node's Name is the category key
        ' passed to myERP.
        If nodo.Text.StartsWith("[M]", StringComparison.Ordinal) Then
            nodo.Text = nodo.Text.Substring(3, nodo.Text.Length - 3).Trim
            myERP.UpdateCategoryMenu(nodo.Name, False)
        Else
            nodo.Text = "[M] " & nodo.Text
            myERP.updateCategoryMenu(nodo.Name, True)
        End If

    End Sub

#End Region

#Region "MARCDADE AGUA"

    Private Sub MarcaDeAguaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcaDeAguaToolStripMenuItem.Click

        MarcaAgua.Visible = True
        MarcaAgua.Show()

        Button5.Enabled = True
        GUARDAR.Enabled = True
        Button46.Enabled = False

        ' Every page of TabControl3 is enabled. x is typed Object, so Enabled is set through late
        ' binding.
        For Each x As Object In TabControl3.TabPages
            x.Enabled = True
        Next
        ' This calls the TextBox100 TextChanged handler directly, with this click's sender and
        ' arguments, so its work runs without the text being edited.
        TextBox100_TextChanged(sender, e)

    End Sub
#End Region

#Region " pedidos"
    Private Sub DescargarPedidosEnCsvToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DescargarPedidosEnCsvToolStripMenuItem.Click
        Try
            Dim datas As New DataTable
            myeShop.getOrders2().Fill(datas)
            ' sel is the tick of the orders' grid (Button154), not a value of the order.
            datas.Columns.Remove("sel")

            ' As the stock file of Button122_Click: pedidos plus YYYYMMDDhhmmss in the temp folder.
            Dim FICHERO_EXPORT = Environ("temp") & "\pedidos" & Format(Now, "yyyyMMddHHmmss") & ".csv"
            Dim file As New IO.StreamWriter(FICHERO_EXPORT)
            ' One line per order, newest first: numero;email;nombrecliente;direccionpedido;poblacionpedido;provinciapedido;fechapedido;FechaSincronizacion;valid.
            For Each fila As DataRow In datas.Rows
                ' Fields are joined with ';' as they stand, without quoting, and no header line is
                ' written.
                file.WriteLine(String.Join(";", fila.ItemArray))
                ' DoEvents keeps the window responsive while many orders are written.
                Application.DoEvents()
            Next
            file.Close()

            ' Chr(34) quotes the path so a temp folder with spaces stays one argument. Explorer
            ' then opens the file with its associated program.
            Shell("Explorer.exe " & Chr(34) & FICHERO_EXPORT & Chr(34), AppWinStyle.NormalFocus)
        Catch ex As Exception
            ' Unlike the other handlers, an export failure is shown to the user as well as logged.
            myLog_msgBox("Error DescargarPedidosEnCsvToolStripMenuItem_Click:" & ex.ToString)
        End Try
    End Sub
#End Region


    Private Sub ParametrosAvanzadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametrosAvanzadosToolStripMenuItem.Click
        Form_ParametrosAvanzados.Show()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only created when the designer adds components, so it may be Nothing.
            ' MyBase.Dispose sits in Finally so the form is released even if disposing components
            ' throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
