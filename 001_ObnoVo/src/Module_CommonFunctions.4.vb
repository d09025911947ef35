' Copies selections made in grid dialogs into the in-memory category tables, exports a DataTable
' to a file, and runs SQL against two server connections. GuardarMultiAsignaciones and
' GuardarAsignacionProductos both key on the category id in the node selected in Form1's tree,
' rewrite that category's rows in DtCategoriasMultAsign or DtCategoriasArticulos, and then update
' a counter button on Form1. GenerarArchivoExportacion writes semicolon-separated text or XML.
' execEWSQL, getEWSQL_Value and getEWSQL_Val share conexionEW, while ExecSQL uses the connection
' held in Module_common_S200_Prestashop. TipoMultiAsignacion must hold a column name before
' GuardarMultiAsignaciones runs.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Public Module Module_CommonFunctions
    ''' <summary>
    ''' Module-level counter that the loops in this module use as their index.
    ''' </summary>
    Public X As Integer
    ''' <summary>
    ''' Created and opened on first use by execEWSQL or getEWSQL_Value, then left open and reused by
    ''' later calls.
    ''' </summary>
    Public conexionEW As SqlConnection
    Public Instancia As String
    Public Comunes As String
    Public UsuarioSQL As String
    ''' <summary>
    ''' Names both the DtCategoriasMultAsign column to fill and the Form1 combo and button pair to
    ''' update; the code acts on "FamiliaEw", "SubFamiliaEw", "MarcaEw" and "CaracEw".
    ''' </summary>
    Public TipoMultiAsignacion As String

    ''' <summary>
    ''' The outcome depends on how many rows stay checked: with none or one, the single-value combo
    ''' stays usable and no table rows are added; with two or more, the combo is locked and the
    ''' button shows the count.
    ''' </summary>
    Public Sub GuardarMultiAsignaciones()
        ' The node's Name holds the category id as text, so CType throws if no node is selected or
        ' the name is not numeric.
        Dim IdCatSeleccionado As Integer = CType(Form1.TreeView_Categorias.SelectedNode.Name, Integer)
        ' Only rows whose column for the current kind is non-blank are matched, so other kinds
        ' stored for the same category are kept. For example, id 12 with "MarcaEw" gives "id=12
        ' and not trim(MarcaEw)=''".
        Dim filas As DataRow() = DtCategoriasMultAsign.Select("id=" & CStr(IdCatSeleccionado) & " and not trim(" & TipoMultiAsignacion & ")=''")
        For X = 0 To filas.Count - 1
            filas(X).Delete()
        Next
        ' Walking backwards keeps the indexes still to be visited valid while unchecked rows
        ' (False or 0) are removed from the grid.
        For X = Form4.DataGridView1.RowCount - 1 To 0 Step -1
            If Form4.DataGridView1.Rows(X).Cells(0).Value = False Or Form4.DataGridView1.Rows(X).Cells(0).Value = 0 Then
                Form4.DataGridView1.Rows.Remove(Form4.DataGridView1.Rows(X))
            End If
        Next
        If Form4.DataGridView1.RowCount = 0 Or Form4.DataGridView1.RowCount = 1 Then
            If Form4.DataGridView1.RowCount = 1 Then
                If TipoMultiAsignacion = "FamiliaEw" Then
                    Form1.ComboBox5.Enabled = True
                    ' The single remaining row's value in cell 1 becomes the combo's selection.
                    Form1.ComboBox5.SelectedValue = Trim(Form4.DataGridView1.Rows(0).Cells(1).Value)
                End If

                If TipoMultiAsignacion = "SubFamiliaEw" Then
                    Form1.ComboBox11.Enabled = True
                    Form1.ComboBox11.SelectedValue = Trim(Form4.DataGridView1.Rows(0).Cells(1).Value)
                End If

                If TipoMultiAsignacion = "MarcaEw" Then
                    Form1.ComboBox7.Enabled = True
                    Form1.ComboBox7.SelectedValue = Trim(Form4.DataGridView1.Rows(0).Cells(1).Value)
                End If

                If TipoMultiAsignacion = "CaracEw" Then
                    Form1.ComboBox8.Enabled = True
                    Form1.ComboBox8.SelectedValue = Trim(Form4.DataGridView1.Rows(0).Cells(1).Value)
                End If
            End If

            ' Whether zero or one value remained, the button goes back to its idle "..." look.
            If TipoMultiAsignacion = "FamiliaEw" Then
                Form1.ComboBox5.Enabled = True
                Form1.Button48.BackColor = Color.Transparent
                Form1.Button48.Text = "..."
            End If

            If TipoMultiAsignacion = "SubFamiliaEw" Then
                Form1.ComboBox11.Enabled = True
                Form1.Button49.BackColor = Color.Transparent
                Form1.Button49.Text = "..."
            End If

            If TipoMultiAsignacion = "MarcaEw" Then
                Form1.ComboBox7.Enabled = True
                Form1.Button50.BackColor = Color.Transparent
                Form1.Button50.Text = "..."
            End If

            If TipoMultiAsignacion = "CaracEw" Then
                Form1.ComboBox8.Enabled = True
                Form1.Button51.BackColor = Color.Transparent
                Form1.Button51.Text = "..."
            End If
        Else
            ' With two or more values the combo is cleared and disabled, and the button shows the
            ' count; for example, three checked rows give a red button reading "3".
            If TipoMultiAsignacion = "FamiliaEw" Then
                Form1.ComboBox5.Enabled = False
                Form1.ComboBox5.SelectedValue = ""
                Form1.Button48.BackColor = Color.Red
                Form1.Button48.Text = Form4.DataGridView1.RowCount
            End If
            If TipoMultiAsignacion = "SubFamiliaEw" Then
                Form1.ComboBox11.Enabled = False
                Form1.ComboBox11.SelectedValue = ""
                Form1.Button49.BackColor = Color.Red
                Form1.Button49.Text = Form4.DataGridView1.RowCount
            End If
            If TipoMultiAsignacion = "MarcaEw" Then
                Form1.ComboBox7.Enabled = False
                Form1.ComboBox7.SelectedValue = ""
                Form1.Button50.BackColor = Color.Red
                Form1.Button50.Text = Form4.DataGridView1.RowCount
            End If
            If TipoMultiAsignacion = "CaracEw" Then
                Form1.ComboBox8.Enabled = False
                Form1.ComboBox8.SelectedValue = ""
                Form1.Button51.BackColor = Color.Red
                Form1.Button51.Text = Form4.DataGridView1.RowCount
            End If

            For X = 0 To Form4.DataGridView1.RowCount - 1
                If Form4.DataGridView1.Rows(X).Cells(0).Value = True Or Form4.DataGridView1.Rows(X).Cells(0).Value = 1 Then
                    ' A new row is added with the category id and four blanks, and only the column
                    ' named by TipoMultiAsignacion is then filled, so this relies on the table's
                    ' column order and count.
                    DtCategoriasMultAsign.Rows.Add(IdCatSeleccionado, "", "", "", "")
                    DtCategoriasMultAsign.Rows(DtCategoriasMultAsign.Rows.Count - 1).Item(TipoMultiAsignacion) = Trim(Form4.DataGridView1.Rows(X).Cells(1).Value)
                End If
            Next
        End If
        ' This commits the Delete calls, which physically removes those rows, and marks the added
        ' rows as unchanged.
        DtCategoriasMultAsign.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Uses mark and sweep: it sets the flag to 0 on every row of the category, sets it back to 1
    ''' or adds a row for each checked article, deletes the rows still at 0, and then shows the
    ''' count.
    ''' </summary>
    Public Sub GuardarAsignacionProductos()
        Dim filas As DataRow()
        ' The dialog is disabled while the loops call DoEvents, so the UI keeps painting but takes
        ' no input; the wait form is shown only outside console mode.
        SeleccionArticulos.Enabled = False

        If modoConsola = False Then
            Form_espere.Show()
        End If

        Dim IdCatSeleccionado As Integer = CType(Form1.TreeView_Categorias.SelectedNode.Name, Integer)

        filas = DtCategoriasArticulos.Select("id=" & CStr(IdCatSeleccionado) & "")

        For X = 0 To filas.Count - 1
            filas(X).Item("seleccionado") = 0
        Next

        For X = 0 To SeleccionArticulos.DataGridView1.RowCount - 1
            If SeleccionArticulos.DataGridView1.Rows(X).Cells("seleccionado").Value.ToString = 1 Then
                ' Single quotes in the article code are doubled so the filter stays valid; for
                ' example, O'NEIL becomes O''NEIL.
                filas = DtCategoriasArticulos.Select("id=" & IdCatSeleccionado & " and articulo='" & Trim(SeleccionArticulos.DataGridView1.Rows(X).Cells("articulo").Value).Replace("'", "''") & "'")
                If filas.Count > 0 Then
                    filas(0).Item("seleccionado") = 1
                Else
                    ' The values go in the column order id, article, seleccionado.
                    DtCategoriasArticulos.Rows.Add(IdCatSeleccionado, Trim(SeleccionArticulos.DataGridView1.Rows(X).Cells("articulo").Value), 1)
                End If
            End If
            Application.DoEvents()
        Next

        DtCategoriasArticulos.AcceptChanges()

        ' Rows still at 0 were not checked in the grid; the AcceptChanges that follows removes
        ' them for good.
        filas = DtCategoriasArticulos.Select("id=" & IdCatSeleccionado & " and seleccionado=0")
        For Each Fila In filas
            Fila.Delete()
            Application.DoEvents()
        Next

        DtCategoriasArticulos.AcceptChanges()
        filas = DtCategoriasArticulos.Select("id=" & IdCatSeleccionado & " and seleccionado=1")
        If filas.Count > 0 Then
            ' For example, four assigned articles give a red button reading "4".
            Form1.Button125.BackColor = Color.Red : Form1.Button125.Text = filas.Count
        Else
            Form1.Button125.BackColor = Color.Transparent : Form1.Button125.Text = "..."
        End If
        If modoConsola = False Then
            Form_espere.Hide()
        End If
        SeleccionArticulos.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True only when Tipo is "csv" or "xml", compared without regard to case; any other
    ''' Tipo writes nothing.
    ''' </summary>
    Public Function GenerarArchivoExportacion(TablaResultadoConsulta As DataTable, RutaArchivo As String, Tipo As String, ContieneTitulos As Boolean) As Boolean
        ' The deletion happens before the type is checked, so an unrecognised Tipo still removes
        ' an existing file.
        If My.Computer.FileSystem.FileExists(RutaArchivo) Then Kill(RutaArchivo)
        Application.DoEvents()
        If LCase(Tipo) = "csv" Then
            Dim ArchivoCSV As StreamWriter = New StreamWriter(RutaArchivo)
            Dim cad As String = ""
            Dim Y As Integer
            ' The header line is always built but is written only when ContieneTitulos is True.
            For Y = 0 To TablaResultadoConsulta.Columns.Count - 1
                If Y > 0 Then cad = cad & ";"
                cad = cad & TablaResultadoConsulta.Columns(Y).ColumnName.ToString.Trim
            Next
            If ContieneTitulos = True Then
                ArchivoCSV.Write(cad)
                ArchivoCSV.Write(vbNewLine)
            End If
            For I As Integer = 0 To TablaResultadoConsulta.Rows.Count - 1
                cad = ""
                For Y = 0 To TablaResultadoConsulta.Columns.Count - 1
                    If Y > 0 Then cad = cad & ";"
                    ' Each value is trimmed and its CR-LF pairs become "</br>", so every record
                    ' stays on one line; DBNull becomes an empty field.
                    cad = cad & TablaResultadoConsulta.Rows(I)(Y).ToString.Trim.Replace(vbNewLine, "</br>")
                Next
                ArchivoCSV.Write(cad)
                ArchivoCSV.Write(vbNewLine)
                Application.DoEvents()
            Next
            ' Close flushes the buffered writer; without it the end of the file could be lost.
            ArchivoCSV.Close()
        End If
        If LCase(Tipo) = "xml" Then
            Dim doc As New XmlDocument()
            ' Starts from a fixed skeleton, and each row becomes an Item element under Datos.
            doc.LoadXml("<?xml version='1.0' encoding='utf-8'?><Exportacion><Datos></Datos></Exportacion>")
            Dim root = doc.DocumentElement.Item("Datos")
            Dim elem As XmlElement
            For X = 0 To TablaResultadoConsulta.Rows.Count - 1
                elem = doc.CreateNode(XmlNodeType.Element, "Item", "")
                elem.InnerText = ""
                root.AppendChild(elem)
                ' root is moved to the new Item so the column elements become its children, then
                ' moved back to Datos. For example, columns Codigo and Nombre give
                ' <Item><Codigo>…</Codigo><Nombre>…</Nombre></Item>. Column names are used as
                ' element names, so they must be valid XML names.
                root = root.LastChild
                For Y As Integer = 0 To TablaResultadoConsulta.Columns.Count - 1
                    elem = doc.CreateNode(XmlNodeType.Element, TablaResultadoConsulta.Columns(Y).ColumnName, "")
                    elem.InnerText = TablaResultadoConsulta.Rows(X).Item(TablaResultadoConsulta.Columns(Y).ColumnName).ToString.Trim
                    root.AppendChild(elem)
                Next
                root = root.ParentNode
            Next
            doc.Save(RutaArchivo)
        End If
        Return LCase(Tipo) = "csv" Or LCase(Tipo) = "xml"
    End Function

    ''' <summary>
    ''' Returns the count from ExecuteNonQuery, or -1 if execution throws. ExecuteNonQuery itself
    ''' also returns -1 for statements that affect no rows.
    ''' </summary>
    Public Function execEWSQL(sql) As Integer
        Dim cmd As New SqlCommand

        Try
            If IsNothing(conexionEW) Then conexionEW = New SqlConnection
            ' The connection string is assigned only while the connection is not open, because it
            ' cannot be changed on an open connection. MultipleActiveResultSets lets commands run
            ' while another reader is open.
            If conexionEW.State = ConnectionState.Open Then

            Else
                conexionEW.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no;MultipleActiveResultSets=true"
                conexionEW.Open()
            End If

        Catch ex As Exception
            ' A failure to open is only logged; execution still goes ahead, and any resulting
            ' error ends in the -1 path.
            myLog("execEWSQL: Error abriendo conexion." & ex.ToString, True, True)
        End Try

        cmd.Connection = conexionEW
        cmd.CommandText = sql
        myLog("execEWSQL:" & cmd.CommandText, True, True)
        Try
            execEWSQL = cmd.ExecuteNonQuery()
        Catch ex As Exception
            myLog("execEWSQL: Error ejecutando consulta." & ex.ToString, True, True)
            execEWSQL = -1
        End Try
    End Function

    ''' <summary>
    ''' Opens the shared connection only when it is Closed. Any error is logged and swallowed, so
    ''' the caller gets no sign of failure.
    ''' </summary>
    Public Sub ExecSQL(sql As String)
        Dim cmd As New SqlCommand

        Try
            If IsNothing(Module_common_S200_Prestashop.my_MSSqlConnection) Then Module_common_S200_Prestashop.my_MSSqlConnection = New SqlConnection
            If Module_common_S200_Prestashop.my_MSSqlConnection.State = ConnectionState.Closed Then
                Module_common_S200_Prestashop.my_MSSqlConnection.ConnectionString = Module_common_S200_Prestashop.ConnectionString
                Module_common_S200_Prestashop.my_MSSqlConnection.Open()
            End If
            cmd.Connection = Module_common_S200_Prestashop.my_MSSqlConnection
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            myLog("Error ExecSQL " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the first column of the first row to an Integer. Empty text or "False" gives 0 and
    ''' "True" gives 1; any other text goes through VB's implicit conversion, which throws on
    ''' non-numeric text.
    ''' </summary>
    Public Function getEWSQL_Val(sql) As Integer
        Dim retorno As String = getEWSQL_Value(sql).Trim

        If retorno = "" Or retorno = "False" Then
            Return 0
        End If

        If retorno = "True" Then
            Return 1
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or "" when there is no row or the value
    ''' is NULL. Errors from ExecuteReader are not caught and reach the caller.
    ''' </summary>
    Public Function getEWSQL_Value(sql) As String
        Dim cmd As New SqlCommand
        Dim rdr As SqlDataReader

        Try
            If IsNothing(conexionEW) Then conexionEW = New SqlConnection
            If conexionEW.State = ConnectionState.Open Then

            Else
                conexionEW.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no;MultipleActiveResultSets=true"
                conexionEW.Open()
            End If

        Catch ex As Exception
            myLog("getEWSQL_Value: Error abriendo conexion." & ex.ToString, True, True)
        End Try

        cmd.Connection = conexionEW
        cmd.CommandText = sql
        myLog("getEWSQL_Value:" & cmd.CommandText, True, True)
        rdr = cmd.ExecuteReader

        Try
            If rdr.Read AndAlso Not rdr.IsDBNull(0) Then
                ' A bit column converts to "True" or "False", which getEWSQL_Val maps to 1 and 0.
                getEWSQL_Value = CType(rdr(0), String)
            Else
                getEWSQL_Value = ""
            End If
        Finally
            ' The Finally block closes the reader even when reading fails, so the shared
            ' connection is not left with an open reader.
            rdr.Close()
        End Try
    End Function

End Module
