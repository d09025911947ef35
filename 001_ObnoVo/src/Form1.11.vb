' Handles the product search panel and the jump from a search result into the product and category
' views. Button55 builds a WHERE fragment from four filter combo boxes and a free-text box, binds
' each value as a SQL parameter on the adapter myERP returns, and shows the rows in
' DataGridView19. Button56 stores the selected row's BuscarCodigo in ArticuloLocalizar and passes
' it to MostrarProducto. EncontrarCategoriaProducto then reads ArticuloLocalizar to test whether
' that article belongs to a tree node's category and, if so, selects the node and highlights the
' article in ListView1.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Deployment.Application
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Drawing.Imaging
Imports System.Web
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Actualizar productos
    Private Sub Button55_Click(sender As System.Object, e As System.EventArgs) Handles Button55.Click
        ' The shared connection is opened only when closed, so repeated searches reuse it.
        If Conexion.State = ConnectionState.Closed Then Conexion.Open()
        Dim mFiltro As String = ""
        Dim parametros As New List(Of SqlParameter)
        ' "##" is the no-filter choice; any other value adds one AND clause and its matching
        ' parameter, keeping mFiltro and parametros in step.
        If Not ComboBox21.SelectedValue = "##" Then
            mFiltro = mFiltro & " and t1.familia=@familia "
            parametros.Add(New SqlParameter("@familia", CStr(Trim(ComboBox21.SelectedValue))))
        End If
        If Not ComboBox22.SelectedValue = "##" Then
            mFiltro = mFiltro & " and t1.subfamilia=@subfamilia "
            parametros.Add(New SqlParameter("@subfamilia", CStr(Trim(ComboBox22.SelectedValue))))
        End If
        If Not ComboBox23.SelectedValue = "##" Then
            mFiltro = mFiltro & " and t1.marca=@marca "
            parametros.Add(New SqlParameter("@marca", CStr(Trim(ComboBox23.SelectedValue))))
        End If
        If Not ComboBox24.SelectedValue = "##" Then
            mFiltro = mFiltro & " and t1.carac=@carac "
            parametros.Add(New SqlParameter("@carac", CStr(Trim(ComboBox24.SelectedValue))))
        End If

        If Not Trim(TextBox89.Text) = "" Then
            ' Code and name are joined so one pattern matches either; spaces become wildcards, so
            ' "tor 8" turns into "%TOR%8%" and the words must appear in that order.
            mFiltro = mFiltro & " and upper(rtrim(t1.codigo)+rtrim(t1.nombre)+rtrim(t1.codigo)) like @texto "
            parametros.Add(New SqlParameter("@texto", "%" & UCase(Replace(Trim(TextBox89.Text), " ", "%")) & "%"))
        End If

        ' Prefixing "where 1=1" lets every clause start with "and"; with no filters the string
        ' stays empty and no WHERE is sent.
        If Not mFiltro = "" Then
            mFiltro = " where 1=1 " & mFiltro
        End If

        Dim da As SqlDataAdapter = myERP.getBuscarArticulosDatatable(mFiltro)
        ' Parameters are attached after the adapter exists because its SQL text is built from
        ' mFiltro.
        For Each parametro As SqlParameter In parametros
            da.SelectCommand.Parameters.Add(parametro)
        Next
        Dim dt As New DataTable
        dt.Rows.Clear()
        da.Fill(dt)
        DataGridView19.DataSource = dt
    End Sub
    Private Sub Button56_Click(sender As System.Object, e As System.EventArgs) Handles Button56.Click

        If DataGridView19.SelectedRows.Count = 0 Then Exit Sub
        ' ArticuloLocalizar is the shared value EncontrarCategoriaProducto reads later.
        ArticuloLocalizar = DataGridView19.SelectedRows(0).Cells("BuscarCodigo").Value
        TextBox39.Text = DataGridView19.SelectedRows(0).Cells("BuscarCodigo").Value
        Application.DoEvents()
        MostrarProducto(DataGridView19.SelectedRows(0).Cells("BuscarCodigo").Value)
        Application.DoEvents()
        Me.BringToFront()
    End Sub
    Function EncontrarCategoriaProducto(ByVal NodoSeleccionado As TreeNode) As Boolean
        Application.DoEvents()
        Dim esta As Boolean = False

        ' An empty result means the node has no filter for the active shop, so false is returned
        ' without querying.
        Dim procesar As String = myEU.EncontrarFiltrados(NodoSeleccionado.Name, Tienda_activa)
        If Not procesar = "" Then
            Dim reader As SqlDataReader = myERP.textoInstruccionDataTable(NodoSeleccionado.Name, 2, ArticuloLocalizar)
            Try
                If reader.Read Then
                    TreeView_CategoriasArticulos.SelectedNode = NodoSeleccionado
                    Application.DoEvents()
                    Me.ActiveControl = ListView1
                    Dim PresentarCategoria As ListViewItem = ListView1.FindItemWithText(ArticuloLocalizar.Trim)
                    PresentarCategoria.Selected = True
                    PresentarCategoria.Focused = True
                    Dim itemindex As Integer = PresentarCategoria.Index
                    ' Past the sixth item, the previous row is scrolled into view first so the
                    ' match is not pinned to the top edge.
                    If itemindex > 5 Then
                        ListView1.EnsureVisible(itemindex - 1)
                        ListView1.EnsureVisible(itemindex)
                    End If
                    esta = True
                Else
                    esta = False
                End If
            Catch ex As Exception
                myLog("Error EncontrarCategoriaProducto: " & ex.ToString, True, True)
            End Try
            ' The reader is closed after the Try, so it is released even when the lookup throws.
            reader.Close()
        Else
            esta = False
        End If
        Application.DoEvents()
        Return esta
    End Function

End Class
