' Reconciles the web shop's customers with the ERP customer list and shows both sides in grids.
' Button53_Click loads the ERP customers and the shop's customers and addresses into DataTables.
' It matches each shop customer to an ERP code and writes the code back to the shop when the match
' came from email. It then tags each ERP customer with the shop ids that now carry its code. Grid
' handlers show the selected customer's addresses, toggle the selection checkbox and let the ERP
' code of a shop customer be edited in a modal form.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        ' The button stays disabled until the end of the handler, which sits outside the Try. The
        ' repeated DoEvents calls would otherwise let a second click start the reload again.
        Me.Button53.Enabled = False
        Try
            Dim regs As Integer
            Dim cmd As New SqlCommand
            cmd.Connection = Conexion
            Dim DatosCliente As New DatosClienteGestion
            Dim dt_existentesERP As New DataTable
            ' Every lookup below runs against this in-memory copy of the ERP customers through
            ' DataTable.Select, not against the database.
            myERP.obtenerTodosClientesGestion.fill(dt_existentesERP)
            TabControl5.SelectedIndex = 0
            Application.DoEvents()

            Id_lang_Principal = myeShop.getLangDefault

            DtMysqlDireccionesClientes.Rows.Clear()
            myeShop.getDireccionesClientes.Fill(DtMysqlDireccionesClientes)

            DtMysqlClientes.Rows.Clear()
            myeShop.getClientes.fill(DtMysqlClientes)

            regs = DtMysqlClientes.Rows.Count

            ' The extra step keeps Value, which runs from 0 to regs-1, inside the range; with no
            ' customers Maximum is 1.
            ToolStripProgressBar_clients.Maximum = regs + 1

            Dim c As Integer
            Dim CampoTarifa As String
            Dim CampoId As String
            Dim Filtro As String

            For c = 0 To regs - 1 Step 1
                ToolStripProgressBar_clients.Value = c
                ToolStripStatusLabel_clients.Text = String.Format("1.- Clientes de la web {0} de {1}", c + 1, regs)
                myLog("1.- Clientes de la web " & c + 1 & " de " & regs, True, True)
                Try

                    Dim dr_clientes() As DataRow
                    CampoTarifa = ""
                    ' This filter is always false, so a customer without codigoew matches nothing
                    ' in the first Select and falls through to the email search.
                    CampoId = " 1 = 3 "

                    'Cambio para que priorice el codigo de EW en lugar de email.
                    'Antes: primero email, despues codigoEW, despues DNI/CIF
                    'Ahora: primero codigoEW, despues email, despues DNI/CIF

                    If Not IsDBNull(DtMysqlClientes.Rows(c).Item("codigoew")) Then
                        If Trim(DtMysqlClientes.Rows(c).Item("codigoew")) <> "" Then
                            myLog("Busco client per idclienteerp=" & DtMysqlClientes.Rows(c).Item("codigoew"), True, True)
                            CampoId = "codigo = '" & Trim(DtMysqlClientes.Rows(c).Item("codigoew")).Replace("'", "''") & "' "
                        End If
                    End If

                    ' Three lookups share CampoId and run in order: code, then email1/email2, then
                    ' the DNI/CIF of the first address. Each later filter is built only when the
                    ' earlier Select found nothing. A match leaves CampoId as it is, so the next
                    ' Select repeats the same successful lookup.
                    dr_clientes = dt_existentesERP.Select(CampoId)

                    If dr_clientes.Count = 0 Then


                        myLog("Busco client per email=" & Trim(DtMysqlClientes.Rows(c).Item("email").ToString).ToLower, True, True)
                        Dim email_cliente As String = Trim(DtMysqlClientes.Rows(c).Item("email").ToString).ToLower
                        CampoId = "email1 = '" & email_cliente.Replace("'", "''") & "' OR email2 = '" & email_cliente.Replace("'", "''") & "'"
                    Else
                        CampoTarifa = "cif"
                    End If

                    dr_clientes = dt_existentesERP.Select(CampoId)

                    If dr_clientes.Count = 0 Then

                        ' Address rows are keyed by the customer's Id, so this finds all addresses
                        ' of the current shop customer, and only the first one's dni is used.
                        Dim drDireccion() As DataRow = DtMysqlDireccionesClientes.Select("ID=" & DtMysqlClientes.Rows(c).Item("Id").ToString)
                        Dim DniBuscado As String = ""
                        If drDireccion.Count > 0 Then
                            DniBuscado = Trim(drDireccion(0).Item("dni").ToString).ToUpper
                        End If

                        'Si el campo DNI me llega vacio entonces no aplica buscar por DNI.
                        If DniBuscado <> "" Then
                            myLog("Busco client per cif=" & DniBuscado, True, True)
                            CampoId = " cif  like '" & DniBuscado.Replace("'", "''") & "' "
                        End If
                    Else
                        If CampoTarifa = "" Then CampoTarifa = "email"
                    End If

                    dr_clientes = dt_existentesERP.Select(CampoId)

                    If dr_clientes.Count > 0 Then
                        myLog("Trobat client codigo=" & dr_clientes(0).Item("codigo").ToString, True, True)

                        ' Only the first matching ERP row is used when several share an email or
                        ' CIF.
                        DatosCliente.Codigocliente = Trim(dr_clientes(0).Item("codigo").ToString)
                        DatosCliente.TarifaEw = dr_clientes(0).Item("codigotarifaew").ToString
                        DatosCliente.FpagEw = dr_clientes(0).Item("fpag").ToString
                        DatosCliente.TarifaConNombreEW = dr_clientes(0).Item("tarifaew").ToString
                        DatosCliente.LineaEw = dr_clientes(0).Item("lineaew").ToString

                        DatosCliente.DtoPP = dr_clientes(0).Item("pronto").ToString

                        DtMysqlClientes.Rows(c).Item("codigoew") = DatosCliente.Codigocliente
                        DtMysqlClientes.Rows(c).Item("TarifaEW") = DatosCliente.TarifaConNombreEW

                    End If

                    If CampoTarifa = "email" Then
                        ' Stores the found ERP code against the customer's lowercased email in the
                        ' shop, so the next reload matches by code first.
                        myeShop.updateClientERPId(Trim(DtMysqlClientes.Rows(c).Item("email").ToString).ToLower, DatosCliente.Codigocliente)
                    End If


                Catch ex As Exception
                    ' A failing customer is logged with its email and id, and the loop goes on
                    ' with the next one.
                    myLog("Error en cliente: " & DtMysqlClientes.Rows(c).Item("email").ToString & "-" & DtMysqlClientes.Rows(c).Item("id").ToString & vbCrLf & ex.ToString & vbCrLf, True, True)
                End Try
                Application.DoEvents()
            Next


            ' AcceptChanges marks the codigoew/TarifaEW edits as unchanged before the table is
            ' bound to the grid.
            DtMysqlClientes.AcceptChanges()
            Me.DataGridView1.DataSource = DtMysqlClientes
            TabControl5.SelectedIndex = 1
            Application.DoEvents()

            '----------------------- CLIENTES -------------------
            Dim da As SqlDataAdapter
            Dim dt As DataTable
            da = myERP.getErp_clientesERP
            dt = New DataTable
            da.Fill(dt)

            Dim dr() As DataRow
            Dim Campo_ID As String = ""
            Dim Campo_IDTarifaWeb As String = ""

            regs = dt.Rows.Count

            ToolStripProgressBar_clients.Maximum = regs + 1

            For c = 0 To regs - 1 Step 1
                ToolStripProgressBar_clients.Value = c
                ToolStripStatusLabel_clients.Text = "2.- Clientes de Eurowin " & c + 1 & " de " & regs
                ' Uses the codigoew values filled in by the first loop, so ERP customers matched
                ' only by email or CIF are also linked here.
                dr = DtMysqlClientes.Select("codigoew='" & Trim(dt.Rows(c).Item("codigo").ToString).Replace("'", "''") & "'")
                Campo_ID = ""
                Campo_IDTarifaWeb = ""
                If dr.Count > 0 Then

                    For c2 = 0 To dr.Count - 1 Step 1
                        If dr(c2).Item("id").ToString.Trim <> "" Then
                            If c2 > 0 Then
                                ' Joins several shop customers sharing one ERP code with "·|·".
                                ' For example, shop ids 7 and 12 give IdWeb2 "7·|·12", and their
                                ' tarifaweb values are joined the same way and in the same order.
                                Campo_ID = Campo_ID & "·|·"
                                Campo_IDTarifaWeb = Campo_IDTarifaWeb & "·|·"
                            End If

                            Campo_ID = Campo_ID & dr(c2).Item("id").ToString
                            Campo_IDTarifaWeb = Campo_IDTarifaWeb & dr(c2).Item("tarifaweb").ToString
                        End If
                    Next
                    Application.DoEvents()
                End If
                ' An ERP customer with no shop match gets empty strings, so stale values from an
                ' earlier pass are not kept.
                dt.Rows(c).Item("IdWeb2") = Campo_ID
                dt.Rows(c).Item("tarifaweb2") = Campo_IDTarifaWeb

                Application.DoEvents()
            Next
            ToolStripStatusLabel_clients.Text = "Preparando Tabla"
            dt.AcceptChanges()
            Me.DataGridView3.DataSource = dt
            DataGridView3.ScrollBars = ScrollBars.Both
            DataGridView3.Enabled = True

            TabControl5.SelectedIndex = 0
            Application.DoEvents()

            If Me.DataGridView1.Rows.Count > 0 Then
                ' Clears and resets the selection of the first row after the tab switch, so the
                ' grid shows it as the current row.
                Me.DataGridView1.Rows(0).Selected = False
                Me.DataGridView1.Rows(0).Selected = True
            End If

        Catch ex As Exception
            myLog("Error en Button53_click." & ex.ToString, True, True)
        End Try

        ' Runs after success or a logged failure and resets the progress bar and status text.
        Me.ToolStripProgressBar_clients.Value = 0
        Me.ToolStripStatusLabel_clients.Text = "Recarga de clientes de la web finalizada"
        Application.DoEvents()

        Me.Button53.Enabled = True
    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Reads the "id" cell only when the first cell holds a value, which skips empty rows such
        ' as the new-row placeholder.
        If Not DataGridView1.Rows(e.RowIndex).Cells(0).Value = Nothing Then
            ' The id is concatenated unquoted into the filter, so it relies on the shop id being
            ' numeric.
            Dim dr() As DataRow = DtMysqlDireccionesClientes.Select("id=" & Me.DataGridView1.Rows(e.RowIndex).Cells("id").Value)
            Me.DataGridView2.Rows.Clear()
            For c = 0 To dr.Count - 1 Step 1
                ' Shows one grid row per address, with first name and surname combined into a
                ' single column.
                DataGridView2.Rows.Add(dr(c).Item("id_address"), dr(c).Item("alias"), dr(c).Item("company"), dr(c).Item("nombre") & " " & dr(c).Item("apellidos"), dr(c).Item("direccion"), dr(c).Item("postcode"), dr(c).Item("city"), dr(c).Item("Provincia"), dr(c).Item("Pais"), dr(c).Item("dni"), dr(c).Item("phone"), dr(c).Item("phone_mobile"), dr(c).Item("other"))
            Next

        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        ' The column name is compared in upper case, so "sel" and "SEL" both match, and header
        ' clicks (RowIndex -1) are ignored.
        If e.RowIndex >= 0 AndAlso UCase(Me.DataGridView1.Columns(e.ColumnIndex).Name) = "SEL" Then
            If Me.DataGridView1.Rows(e.RowIndex).Cells("sel").Value = True Then
                Me.DataGridView1.Rows(e.RowIndex).Cells("sel").Value = False
            Else
                Me.DataGridView1.Rows(e.RowIndex).Cells("sel").Value = True
            End If
        End If

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If LCase(DataGridView1.Columns(e.ColumnIndex).Name).Equals("codigoew") Then
                myLog("Abrir ventana cambio codigo ERP en el ECommerce", True, True)

                Using changeECommercerErpIDModalForm As New ModalForm
                    changeECommercerErpIDModalForm.Text = "Cambio código cliente de ERP en ecommerce"
                    ' A customer without an email cannot be edited. Exit Sub still disposes the
                    ' modal form because it leaves the Using block.
                    If DBNull.Value.Equals((DataGridView1.Rows(e.RowIndex).Cells("email").Value)) Then
                        myLog("Email erroneo", True, True)
                        MessageBox.Show("Email erroneo", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        changeECommercerErpIDModalForm.txtCliente.Text = DataGridView1.Rows(e.RowIndex).Cells("email").Value
                    End If

                    If DBNull.Value.Equals((DataGridView1.Rows(e.RowIndex).Cells("codigoew").Value)) Then
                        changeECommercerErpIDModalForm.txtCodigoERP.Text = String.Empty
                    Else
                        changeECommercerErpIDModalForm.txtCodigoERP.Text = DataGridView1.Rows(e.RowIndex).Cells("codigoew").Value
                    End If

                    changeECommercerErpIDModalForm.ShowDialog()

                    ' A blank or whitespace-only newCode, for example after closing the dialog
                    ' without entering a code, leaves the cell unchanged. Otherwise the new code
                    ' goes into the cell of the grid bound to DtMysqlClientes.
                    If Not String.IsNullOrEmpty(changeECommercerErpIDModalForm.newCode) And Not String.IsNullOrWhiteSpace(changeECommercerErpIDModalForm.newCode) Then
                        DataGridView1.Rows(e.RowIndex).Cells("codigoew").Value = changeECommercerErpIDModalForm.newCode
                    End If
                End Using
            End If
        End If
    End Sub

End Class
