Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Ficha de producto"

    ''' <summary>
    ''' "Guardar" de la ficha de producto: datos generales (con el punto verde), codigos de barras,
    ''' textos en otros idiomas e imagenes; despues vuelve a cargar el producto.
    ''' </summary>
    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        Dim codigo As String = Trim(TextBox39.Text)
        If codigo = "" Then myLog_msgBox("No hay ningún producto cargado") : Exit Sub
        Try
            ' Los textos del idioma que se esta editando pasan antes a DtProductoIdiomas.
            ComboBox55_DropDown(ComboBox55, Nothing)
            ' Descripcion corta y larga se guardan juntas, separadas por "###" (como las lee MostrarProducto).
            Dim observa As String = TextBox40.Text
            If Trim(TextBox41.Text) <> "" Then observa = TextBox40.Text & vbCrLf & "###" & vbCrLf & TextBox41.Text
            myERP.updatePuntoVerde(Trim(TextBox38.Text), ComboBox16.SelectedValue & "", ComboBox17.SelectedValue & "", ComboBox18.SelectedValue & "", ComboBox19.SelectedValue & "", ComboBox20.SelectedValue & "",
                                   CheckBox34.Checked, observa, CheckBox32.Checked, ToolTip1.GetToolTip(PictureBox10), Trim(TextBox57.Text), Val(TextBox57.Text.Replace(",", ".")) <> 0, codigo)

            myERP.delBarras(codigo)
            For Each fila As DataGridViewRow In DataGridView7.Rows
                If Not fila.IsNewRow AndAlso Trim(Convert.ToString(fila.Cells("Barras").Value)) <> "" Then
                    Dim unidades As Double = Val(Convert.ToString(fila.Cells("Unibarras").Value).Replace(",", "."))
                    If unidades = 0 Then unidades = 1
                    myERP.insertBarras(codigo, Trim(Convert.ToString(fila.Cells("Barras").Value)), Trim(Str(unidades)))
                End If
            Next

            For X As Integer = 0 To DtProductoIdiomas.Rows.Count - 1
                myERP.guardarTextosTraducidos(codigo, MultiIdi, DtProductoIdiomas, X)
            Next

            myERP.guardarImagenes2(codigo, DataGridView17, ToolTip1.GetToolTip(PictureBox10))

            MostrarProducto(codigo)
            myLog_msgBox("Guardado")
        Catch ex As Exception
            myLog_msgBox("Error Button61_Click:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Antes de cambiar de idioma (y desde Button61) guarda en DtProductoIdiomas los textos del
    ''' idioma actual; si el producto no tiene fila en ese idioma y hay texto, la crea.
    ''' </summary>
    Private Sub ComboBox55_DropDown(sender As Object, e As EventArgs) Handles ComboBox55.DropDown
        If IsNothing(ComboBox55.SelectedValue) Or Not DtProductoIdiomas.Columns.Contains("idioma") Then Exit Sub
        Dim idioma As String = Trim(ComboBox55.SelectedValue.ToString)
        If idioma = "" Then Exit Sub
        Dim valores() As DataRow = DtProductoIdiomas.Select("trim(idioma)='" & idioma.Replace("'", "''") & "'")
        Dim fila As DataRow
        If valores.Length = 0 Then
            If Trim(TextBox83.Text & TextBox82.Text & TextBox87.Text & TextBox85.Text & TextBox86.Text & TextBox84.Text) = "" Then Exit Sub
            fila = DtProductoIdiomas.NewRow
            fila("idioma") = idioma
            fila("codigo") = Trim(TextBox39.Text)
            DtProductoIdiomas.Rows.Add(fila)
        Else
            fila = valores(0)
        End If
        fila("traduc") = Trim(TextBox83.Text)
        fila("observa") = Trim(TextBox82.Text)
        fila("amplia") = Trim(TextBox87.Text)
        fila("metatitulo") = Trim(TextBox85.Text)
        fila("metakeywords") = Trim(TextBox86.Text)
        fila("metadescription") = Trim(TextBox84.Text)
    End Sub

    ''' <summary>
    ''' "..." de la descripcion larga: la edita (HTML) en una ventana mayor; Aceptar la devuelve a TextBox41.
    ''' </summary>
    Private Sub Button80_Click(sender As Object, e As EventArgs) Handles Button80.Click
        Using editor As New Form With {.Text = Label162.Text, .Size = New Size(900, 650), .StartPosition = FormStartPosition.CenterParent, .MinimizeBox = False, .ShowInTaskbar = False}
            Dim texto As New TextBox With {.Name = "TextoEditor", .Multiline = True, .AcceptsReturn = True, .AcceptsTab = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = TextBox41.Text}
            Dim botones As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
            Dim aceptar As New Button With {.Name = "Aceptar", .Text = "Aceptar", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
            Dim cancelar As New Button With {.Name = "Cancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}
            botones.Controls.Add(aceptar)
            botones.Controls.Add(cancelar)
            editor.Controls.Add(texto)
            editor.Controls.Add(botones)
            editor.CancelButton = cancelar
            If editor.ShowDialog(Me) = DialogResult.OK Then TextBox41.Text = texto.Text
        End Using
    End Sub

    ''' <summary>
    ''' "Borrar" de un codigo de barras: lo quita de la lista tras confirmarlo (se guarda con Button61).
    ''' </summary>
    Private Sub DataGridView7_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView7.CellContentClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> DataGridView7.Columns("Borrar").Index Then Exit Sub
        If DataGridView7.Rows(e.RowIndex).IsNewRow Then Exit Sub
        If myLog_msgBox("Deseas borrar el código de barras: " & Convert.ToString(DataGridView7.Rows(e.RowIndex).Cells("Barras").Value), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        DataGridView7.Rows.RemoveAt(e.RowIndex)
    End Sub

#End Region

#Region "Marcas"

    ''' <summary>
    ''' Marca escogida: codigo, nombre e imagen (la imagen se ve por TextBox48_TextChanged).
    ''' </summary>
    Private Sub ComboBox25_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox25.SelectedIndexChanged
        TextBox46.Text = "" : TextBox47.Text = "" : TextBox48.Text = "" : PictureBox11.Image = Nothing
        ' Mientras se enlaza la lista SelectedValue aun no es un codigo; "" es la marca en blanco.
        If Not TypeOf ComboBox25.SelectedValue Is String Then Exit Sub
        If Trim(ComboBox25.SelectedValue) = "" Then Exit Sub
        TextBox46.Text = Trim(ComboBox25.SelectedValue)
        TextBox47.Text = Trim(ComboBox25.GetItemText(ComboBox25.SelectedItem))
        Dim sqlDResult As SqlDataReader = myERP.getERP_foto(TextBox46.Text)
        If sqlDResult.Read Then TextBox48.Text = Trim(sqlDResult("imagen").ToString)
        sqlDResult.Close()
    End Sub

    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        OpenFileDialog3.ShowDialog()
        If OpenFileDialog3.FileName <> "" AndAlso IO.File.Exists(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250)) Then
            Try
                TextBox48.Text = Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250) : PictureBox11.Load(Microsoft.VisualBasic.Left(OpenFileDialog3.FileName.ToString, 250))
            Catch ex As Exception : End Try
        End If
    End Sub

    Private Sub TextBox48_TextChanged(sender As Object, e As EventArgs) Handles TextBox48.TextChanged
        Try
            PictureBox11.Load(Microsoft.VisualBasic.Left(TextBox48.Text, LongitudImagen))
            ToolTip1.SetToolTip(PictureBox11, Microsoft.VisualBasic.Left(TextBox48.Text, LongitudImagen))
        Catch ex As Exception : End Try
    End Sub

    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click
        If Trim(TextBox46.Text) = "" Then myLog_msgBox("Selecciona una marca") : ComboBox25.Focus() : Exit Sub
        myERP.getERP_importarMarca(Trim(TextBox46.Text), Trim(TextBox48.Text), Trim(TextBox47.Text))
        myLog_msgBox("Guardado")
    End Sub

#End Region

#Region "Clientes"

    ''' <summary>
    ''' "Ejecutar proceso" y "Procesar": el proceso escogido en ComboBox13 sobre los clientes de la web
    ''' marcados (Sel), o sobre los del ERP marcados (Sel2) para darlos de alta en la web.
    ''' </summary>
    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click, Button87.Click
        If ComboBox13.SelectedIndex < 0 Then myLog_msgBox("Selecciona un proceso") : ComboBox13.Focus() : Exit Sub
        If ComboBox13.SelectedIndex = 5 Then myLog_msgBox("Opción todavia no disponible") : Exit Sub
        If myLog_msgBox("Has elegido: " & ComboBox13.Text, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Button54.Enabled = False : Button87.Enabled = False
        Try
            Select Case ComboBox13.SelectedIndex
                Case 4
                    ImportarTodosNewletter()
                Case 3
                    ' Solo los que aun no estan en la web; quedan en el grupo de su tarifa (1 sin tarifa).
                    For Each fila As DataGridViewRow In DataGridView3.Rows
                        If fila.Cells("sel2").Value = True And Trim(Convert.ToString(fila.Cells("IdWeb2").Value)) = "" Then
                            Dim grupo As String = GrupoTarifa(fila.Cells("TarifaEW2").Value)
                            If grupo = "" Then grupo = "1"
                            Dim id As String = myeShop.insertNewClient(grupo, Convert.ToString(fila.Cells("NombreEurowin").Value), Convert.ToString(fila.Cells("Nombre2Eurowin").Value), Trim(Convert.ToString(fila.Cells("Email2").Value)), COOKIE_KEY, Convert.ToString(fila.Cells("NombreComercial").Value), Trim(Convert.ToString(fila.Cells("codigoew2").Value)))
                            myeShop.insertCustomerGroup(id, grupo)
                            fila.Cells("IdWeb2").Value = id
                        End If
                        Application.DoEvents()
                    Next
                Case Else
                    For Each fila As DataGridViewRow In DataGridView1.Rows
                        If fila.Cells("sel").Value = True Then
                            Select Case ComboBox13.SelectedIndex
                                Case 0
                                    ' Los clientes sin tarifa del ERP se dejan como estan.
                                    If GrupoTarifa(fila.Cells("TarifaEW").Value) <> "" Then myeShop.updateTarifaGrupo(GrupoTarifa(fila.Cells("TarifaEW").Value), fila.Cells("Id").Value)
                                Case 1
                                    myeShop.updateTarifaGrupo(1, fila.Cells("Id").Value)
                                Case 2
                                    ImportarCliente(fila.Cells("Id").Value)
                            End Select
                        End If
                        Application.DoEvents()
                    Next
            End Select
            myLog_msgBox("Proceso finalizado")
        Catch ex As Exception
            myLog_msgBox("Error Button54_Click:" & ex.ToString)
        End Try
        Button54.Enabled = True : Button87.Enabled = True
    End Sub

    ''' <summary>
    ''' Grupo de la tienda de una tarifa del ERP ("01-General" o "01"), con el id que le da la subida
    ''' de tarifas: "1" y el codigo ASCII de la primera y la ultima letra, "01" da 1048049. "" sin tarifa.
    ''' </summary>
    Private Function GrupoTarifa(tarifaEW As Object) As String
        Dim tarifa As String = Trim(Split(Convert.ToString(tarifaEW), "-")(0))
        If tarifa = "" Then Return ""
        Return "1" & Microsoft.VisualBasic.Right("0" & Asc(Microsoft.VisualBasic.Left(tarifa, 1)), 3) & Microsoft.VisualBasic.Right("0" & Asc(Microsoft.VisualBasic.Right(tarifa, 1)), 3)
    End Function

    Private Sub Button72_Click(sender As Object, e As EventArgs) Handles Button72.Click
        MarcarClientes(DataGridView1, "sel", True)
    End Sub

    Private Sub Button71_Click(sender As Object, e As EventArgs) Handles Button71.Click
        MarcarClientes(DataGridView1, "sel", False)
    End Sub

    Private Sub Button76_Click(sender As Object, e As EventArgs) Handles Button76.Click
        MarcarClientes(DataGridView3, "sel2", True)
    End Sub

    Private Sub Button75_Click(sender As Object, e As EventArgs) Handles Button75.Click
        MarcarClientes(DataGridView3, "sel2", False)
    End Sub

    Private Sub MarcarClientes(rejilla As DataGridView, columna As String, valor As Boolean)
        Try
            For X = 0 To rejilla.Rows.Count - 1
                rejilla.Rows(X).Cells(columna).Value = valor
                Application.DoEvents()
            Next
        Catch ex As Exception
            myLog_msgBox("Error marcando los clientes")
        End Try
    End Sub

    ''' <summary>
    ''' "Localizar en la lista por:": las columnas visibles de la lista de clientes.
    ''' </summary>
    Private Sub ComboBox26_Click(sender As Object, e As EventArgs) Handles ComboBox26.Click
        CargarColumnasLocalizar(ComboBox26, DataGridView1)
    End Sub

    Private Sub ComboBox27_Click(sender As Object, e As EventArgs) Handles ComboBox27.Click
        CargarColumnasLocalizar(ComboBox27, DataGridView3)
    End Sub

    Private Sub CargarColumnasLocalizar(combo As ComboBox, rejilla As DataGridView)
        Dim anterior As Object = combo.SelectedItem
        combo.Items.Clear()
        For Each columna As DataGridViewColumn In rejilla.Columns
            If columna.Visible And Not TypeOf columna Is DataGridViewCheckBoxColumn Then combo.Items.Add(columna.HeaderText)
        Next
        If Not IsNothing(anterior) AndAlso combo.Items.Contains(anterior) Then combo.SelectedItem = anterior
    End Sub

    Private Sub Button69_Click(sender As Object, e As EventArgs) Handles Button69.Click
        FindRow(DataGridView1, ComboBox26.Text, TextBox50.Text, 1)
    End Sub

    Private Sub Button70_Click(sender As Object, e As EventArgs) Handles Button70.Click
        FindRow(DataGridView1, ComboBox26.Text, TextBox50.Text, -1)
    End Sub

    Private Sub Button73_Click(sender As Object, e As EventArgs) Handles Button73.Click
        FindRow(DataGridView3, ComboBox27.Text, TextBox51.Text, 1)
    End Sub

    Private Sub Button74_Click(sender As Object, e As EventArgs) Handles Button74.Click
        FindRow(DataGridView3, ComboBox27.Text, TextBox51.Text, -1)
    End Sub

    ''' <summary>
    ''' "Siguiente" (paso 1) o "Anterior" (paso -1): desde la fila actual, la primera fila cuya columna
    ''' con la cabecera dada contiene el texto (sin distinguir mayusculas) pasa a ser la actual.
    ''' </summary>
    Private Sub FindRow(rejilla As DataGridView, cabecera As String, texto As String, paso As Integer)
        If Trim(cabecera) = "" Or Trim(texto) = "" Then Exit Sub
        Dim columna As DataGridViewColumn = rejilla.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.HeaderText = cabecera)
        If IsNothing(columna) Then Exit Sub
        Dim i As Integer
        If IsNothing(rejilla.CurrentRow) Then
            i = If(paso > 0, 0, rejilla.Rows.Count - 1)
        Else
            i = rejilla.CurrentRow.Index + paso
        End If
        While i >= 0 And i < rejilla.Rows.Count
            If InStr(Convert.ToString(rejilla.Rows(i).Cells(columna.Index).Value), Trim(texto), CompareMethod.Text) > 0 Then
                rejilla.CurrentCell = rejilla.Rows(i).Cells(columna.Index)
                rejilla.Rows(i).Selected = True
                Exit Sub
            End If
            i += paso
        End While
        myLog_msgBox("No se ha encontrado '" & Trim(texto) & "' en " & cabecera)
    End Sub

#End Region

#Region "Textos a sustituir"

    Private Sub DataGridView12_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView12.RowEnter
        Label75.Text = e.RowIndex + 1
    End Sub

    ''' <summary>
    ''' "Borrar linea": quita la linea cuyo numero muestra Label75.
    ''' </summary>
    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        If DataGridView12.Rows.Count = 0 Or Not IsNumeric(Label75.Text) Then Exit Sub
        Dim fila As Integer = Val(Label75.Text) - 1
        If fila >= DataGridView12.Rows.Count OrElse DataGridView12.Rows(fila).IsNewRow Then Exit Sub
        If myLog_msgBox("Deseas borrar la linea número: " & Label75.Text, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        DataGridView12.Rows.RemoveAt(fila)
    End Sub

    ''' <summary>
    ''' "Incorporar": el texto escogido en ComboBox28 pasa a ser una linea mas, sin texto nuevo (se quita
    ''' del nombre), si no esta ya en la lista. No hay mas datos de esas entradas que su texto.
    ''' </summary>
    Private Sub Button78_Click(sender As Object, e As EventArgs) Handles Button78.Click
        If Trim(ComboBox28.Text) = "" Then myLog_msgBox("Selecciona el texto a incorporar") : ComboBox28.Focus() : Exit Sub
        For Each fila As DataGridViewRow In DataGridView12.Rows
            If Trim(Convert.ToString(fila.Cells("Texto").Value)) = Trim(ComboBox28.Text) Then Exit Sub
        Next
        DataGridView12.Rows.Add(Trim(ComboBox28.Text), "")
    End Sub

#End Region

#Region "Exportacion-Importacion"

    ''' <summary>
    ''' "Exportar" datos generales: los articulos del filtro en un Excel con las columnas A..AD que lee la
    ''' importacion (Button89), con el precio de la tarifa, la referencia y el precio del proveedor, el
    ''' stock del almacen y los textos del idioma escogidos.
    ''' </summary>
    Private Sub Button84_Click(sender As Object, e As EventArgs) Handles Button84.Click
        Dim archivo As String = ArchivoExportacionExcel()
        If archivo = "" Then Exit Sub
        Dim parametros As New List(Of SqlParameter)
        Dim filtro As String = FiltroExportacion(ComboBox33, ComboBox34, ComboBox35, parametros)
        If CheckBox62.Checked Then filtro &= " and t1.internet=1 "
        If Not CheckBox63.Checked Then filtro &= " and coalesce(t1.baja,0)=0 "
        Dim articulos As DataTable = ArticulosExportacion(filtro, parametros)
        Dim tarifa As String = Trim(ComboBox31.SelectedValue & "")
        Dim proveedor As String = Trim(ComboBox32.SelectedValue & "")
        Dim almacen As String = Trim(ComboBox47.SelectedValue & "")
        Dim idioma As String = Trim(ComboBox61.SelectedValue & "")

        Dim filas As New List(Of String())
        filas.Add({"Codigo", "Nombre", "Tipo IVA", "Barras", "Proveedor", "Referencia proveedor", "Precio compra", "Dto1 compra", "Dto2 compra", "Dto3 compra", "Ultimo coste", "Marca", "Familia", "Subfamilia", "Descripcion corta", "Descripcion larga", "Imagen", "PVP", "Tarifa", "Ubicacion", "Fecha baja", "Fecha stock", "Almacen", "Stock", "Ampliacion definicion", "Fecha alta", "Caracteristica", "Meta titulo", "Meta description", "Meta keywords"})
        PararImportacion = False
        For Each articulo As DataRow In articulos.Rows
            If PararImportacion Then Exit For
            Dim codigo As String = Trim(articulo("Codigo").ToString)
            Dim fila(29) As String
            fila(0) = codigo
            fila(1) = Trim(articulo("Nombre").ToString)
            fila(11) = Trim(articulo("NombreMarca").ToString)
            fila(12) = Trim(articulo("NombreFamilia").ToString)
            fila(13) = Trim(articulo("NombreSubfamilia").ToString)
            fila(26) = Trim(articulo("NombreCaracteristica").ToString)

            Dim dr As SqlDataReader = myERP.getErp_articulos(codigo)
            If dr.Read Then
                fila(2) = Trim(dr("tipo_iva").ToString)
                fila(16) = Trim(dr("imagen").ToString)
                Dim partes() As String = Split(dr("observacio").ToString, "###")
                fila(14) = partes(0).Trim(" "c, vbCr, vbLf)
                If partes.Length > 1 Then fila(15) = partes(1).Trim(" "c, vbCr, vbLf)
            End If
            dr.Close()

            dr = myERP.getErp_barras(codigo)
            If dr.Read Then fila(3) = Trim(dr("barras").ToString)
            dr.Close()

            If tarifa <> "" Then
                fila(18) = tarifa
                dr = myERP.getErp_tarifas(codigo)
                Do While dr.Read
                    If Trim(dr("codigotarifa").ToString) = tarifa Then fila(17) = Trim(Str(CDbl(dr("precio"))))
                Loop
                dr.Close()
            End If

            If proveedor <> "" Then
                fila(4) = proveedor
                Dim cmd As New SqlCommand("select top 1 referencia,precio from [" & Gestion & "].dbo.referpro where articulo=@articulo and proveedor=@proveedor", Conexion)
                cmd.Parameters.AddWithValue("@articulo", codigo)
                cmd.Parameters.AddWithValue("@proveedor", proveedor)
                If Conexion.State = ConnectionState.Closed Then Conexion.Open()
                dr = cmd.ExecuteReader
                If dr.Read Then fila(5) = Trim(dr("referencia").ToString) : fila(6) = Trim(Str(CDbl(If(IsDBNull(dr("precio")), 0, dr("precio")))))
                dr.Close()
            End If

            If almacen <> "" Then
                fila(22) = almacen
                fila(23) = Trim(Str(myERP.ComprobarStock(codigo, "", "", almacen)))
            End If

            If idioma <> "" Then
                Dim textos As New DataTable
                myERP.getErp_IdiomaArticulos(MultiIdi, codigo).Fill(textos)
                For Each texto As DataRow In textos.Select("trim(idioma)='" & idioma.Replace("'", "''") & "'")
                    fila(1) = Trim(texto("traduc").ToString)
                    fila(14) = Trim(texto("observa").ToString)
                    fila(15) = Trim(texto("amplia").ToString)
                    fila(27) = Trim(texto("metatitulo").ToString)
                    fila(28) = Trim(texto("metadescription").ToString)
                    fila(29) = Trim(texto("metakeywords").ToString)
                Next
            End If
            filas.Add(fila)
            Application.DoEvents()
        Next
        GuardarExcel(filas, archivo)
        myLog_msgBox("Exportación finalizada")
    End Sub

    Private Sub Button85_Click(sender As Object, e As EventArgs) Handles Button85.Click
        PararImportacion = True
    End Sub

    ''' <summary>
    ''' Al mostrar "Exportar Campos Adicionales" se cargan, la primera vez, los campos adicionales y los
    ''' filtros de familia, subfamilia y marca (los mismos que los de los datos generales).
    ''' </summary>
    Private Sub TabControl12_Click(sender As Object, e As EventArgs) Handles TabControl12.Click
        If TabControl12.SelectedTab IsNot TabPage40 OrElse DataGridView18.Rows.Count > 0 Then Exit Sub
        Dim campos As New DataTable
        myERP.getCamposAdicionales.Fill(campos)
        For Each campo As DataRow In campos.Rows
            DataGridView18.Rows.Add(Trim(campo("codigo").ToString), Trim(campo("nombre").ToString), False)
        Next
        Dim combos(,) As ComboBox = {{ComboBox57, ComboBox33}, {ComboBox58, ComboBox34}, {ComboBox59, ComboBox35}}
        For i As Integer = 0 To 2
            If TypeOf combos(i, 1).DataSource Is DataTable Then
                combos(i, 0).DisplayMember = combos(i, 1).DisplayMember
                combos(i, 0).ValueMember = combos(i, 1).ValueMember
                combos(i, 0).DataSource = CType(combos(i, 1).DataSource, DataTable).Copy
            End If
        Next
    End Sub

    ''' <summary>
    ''' "Exportar" campos adicionales: los articulos del filtro con los campos marcados, en la disposicion
    ''' que explica Button114 (codigo, nombre y parejas codigo del campo-valor) y que lee Button117.
    ''' </summary>
    Private Sub Button113_Click(sender As Object, e As EventArgs) Handles Button113.Click
        Dim campos As New List(Of String)
        Dim titulos As New List(Of String) From {"Codigo", "Nombre"}
        For Each campo As DataGridViewRow In DataGridView18.Rows
            If campo.Cells("ExportarAdicionalSel").Value = True Then
                campos.Add(Trim(Convert.ToString(campo.Cells("ExportarAdicionalCodigo").Value)))
                titulos.Add(Trim(Convert.ToString(campo.Cells("ExportarAdicionalNombre").Value)))
                titulos.Add("Valor")
            End If
        Next
        If campos.Count = 0 Then myLog_msgBox("Selecciona los campos a exportar") : Exit Sub
        Dim archivo As String = ArchivoExportacionExcel()
        If archivo = "" Then Exit Sub
        Dim parametros As New List(Of SqlParameter)
        Dim articulos As DataTable = ArticulosExportacion(FiltroExportacion(ComboBox57, ComboBox58, ComboBox59, parametros), parametros)

        Dim filas As New List(Of String())
        filas.Add(titulos.ToArray)
        PararImportacion = False
        For Each articulo As DataRow In articulos.Rows
            If PararImportacion Then Exit For
            Dim codigo As String = Trim(articulo("Codigo").ToString)
            Dim valores As New Dictionary(Of String, String)
            Dim dr As SqlDataReader = myERP.getERP_multicam(codigo)
            Do While dr.Read
                valores(Trim(dr("campo").ToString)) = Trim(dr("valor").ToString)
            Loop
            dr.Close()
            Dim fila As New List(Of String) From {codigo, Trim(articulo("Nombre").ToString)}
            For Each campo As String In campos
                fila.Add(campo)
                fila.Add(If(valores.ContainsKey(campo), valores(campo), ""))
            Next
            filas.Add(fila.ToArray)
            Application.DoEvents()
        Next
        GuardarExcel(filas, archivo)
        myLog_msgBox("Exportación finalizada")
    End Sub

    Private Sub Button112_Click(sender As Object, e As EventArgs) Handles Button112.Click
        PararImportacion = True
    End Sub

    ''' <summary>
    ''' "Importar" campos adicionales: cada fila de la hoja escogida (la primera son titulos con
    ''' CheckBox59) da el codigo del articulo en A y, desde C, parejas codigo del campo-valor.
    ''' </summary>
    Private Sub Button117_Click(sender As Object, e As EventArgs) Handles Button117.Click
        If Trim(TextBox88.Text) = "" Then myLog_msgBox("Seleccciona un archivo Excel") : Button115.Focus() : Exit Sub
        If Trim(ComboBox60.SelectedItem) = "" Then myLog_msgBox("Seleccciona hoja del documento excel") : ComboBox60.Focus() : Exit Sub

        oExcelApplication = New Microsoft.Office.Interop.Excel.Application
        oExcelWorkbook = oExcelApplication.Workbooks.Open(TextBox88.Text)
        For Each oExcelWorksheet In oExcelWorkbook.Worksheets
            If oExcelWorksheet.Name = ComboBox60.SelectedItem Then Exit For
        Next
        ' Las filas llegan hasta la primera sin codigo en la columna A.
        myLastRow = 0
        Do While Trim(Convert.ToString(oExcelWorksheet.Range("A" & myLastRow + 1).Value)) <> ""
            myLastRow = myLastRow + 1
        Loop

        PararImportacion = False
        For fila As Integer = If(CheckBox59.Checked, 2, 1) To myLastRow
            If PararImportacion Then Exit For
            Label155.Text = fila & " de " & myLastRow : Application.DoEvents()
            Dim codigo As String = Trim(Convert.ToString(oExcelWorksheet.Cells(fila, 1).Value))
            Dim columna As Integer = 3
            Do While Trim(Convert.ToString(oExcelWorksheet.Cells(fila, columna).Value)) <> ""
                myERP.updateERP_multicam(Trim(Convert.ToString(oExcelWorksheet.Cells(fila, columna + 1).Value)), codigo, Trim(Convert.ToString(oExcelWorksheet.Cells(fila, columna).Value)))
                columna = columna + 2
            Loop
        Next

        oExcelWorkbook.Close(False) : oExcelWorkbook = Nothing
        oExcelApplication.Quit() : oExcelApplication = Nothing
        myLog_msgBox("Finalizado")
    End Sub

    ''' <summary>
    ''' "..." de "Excel a procesar" (recodificar tallas y colores): el libro en TextBox68 y sus hojas en ComboBox45.
    ''' </summary>
    Private Sub Button101_Click(sender As Object, e As EventArgs) Handles Button101.Click
        OpenFileDialog4.ShowDialog()
        If Trim(OpenFileDialog4.FileName) = "" Then Exit Sub
        TextBox68.Text = Trim(OpenFileDialog4.FileName)
        Application.DoEvents()

        oExcelApplication = New Microsoft.Office.Interop.Excel.Application
        oExcelWorkbook = oExcelApplication.Workbooks.Open(OpenFileDialog4.FileName)
        ComboBox45.Items.Clear()
        For Each oExcelWorksheet In oExcelWorkbook.Worksheets
            ComboBox45.Items.Add(oExcelWorksheet.Name)
        Next
        oExcelWorkbook.Close(False) : oExcelWorkbook = Nothing
        oExcelApplication.Quit() : oExcelApplication = Nothing
    End Sub

    ''' <summary>
    ''' Filtro de los articulos a exportar por familia, subfamilia y marca (" Todas" es "##"), para
    ''' getBuscarArticulosDatatable, con sus valores en parametros (como Button55).
    ''' </summary>
    Private Function FiltroExportacion(familia As ComboBox, subfamilia As ComboBox, marca As ComboBox, parametros As List(Of SqlParameter)) As String
        Dim filtro As String = " where 1=1 "
        Dim campos(,) As Object = {{familia, "familia"}, {subfamilia, "subfamilia"}, {marca, "marca"}}
        For i As Integer = 0 To 2
            Dim valor As Object = CType(campos(i, 0), ComboBox).SelectedValue
            If Not IsNothing(valor) AndAlso Not valor.ToString = "##" Then
                filtro = filtro & " and t1." & campos(i, 1) & "=@" & campos(i, 1) & " "
                parametros.Add(New SqlParameter("@" & campos(i, 1), Trim(valor.ToString)))
            End If
        Next
        Return filtro
    End Function

    Private Function ArticulosExportacion(filtro As String, parametros As List(Of SqlParameter)) As DataTable
        Dim da As SqlDataAdapter = myERP.getBuscarArticulosDatatable(filtro)
        For Each parametro As SqlParameter In parametros
            da.SelectCommand.Parameters.Add(parametro)
        Next
        Dim articulos As New DataTable
        da.Fill(articulos)
        Return articulos
    End Function

    ''' <summary>
    ''' Libro Excel donde exportar (SaveFileDialog1 con el filtro de Excel); "" si no se indica.
    ''' </summary>
    Private Function ArchivoExportacionExcel() As String
        Dim filtro As String = SaveFileDialog1.Filter
        SaveFileDialog1.Filter = "Documentos Excel|*.xlsx"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        SaveFileDialog1.Filter = filtro
        If Trim(SaveFileDialog1.FileName) = "" Then myLog_msgBox("Se debe indicar un nombre de archivo")
        Return Trim(SaveFileDialog1.FileName)
    End Function

    ''' <summary>
    ''' Las filas en la primera hoja de un libro nuevo, guardado en archivo. Las celdas son de texto,
    ''' para que los codigos ("01", "0001") se lean despues tal como son.
    ''' </summary>
    Private Sub GuardarExcel(filas As List(Of String()), archivo As String)
        oExcelApplication = New Microsoft.Office.Interop.Excel.Application
        oExcelWorkbook = oExcelApplication.Workbooks.Add
        oExcelWorksheet = oExcelWorkbook.ActiveSheet
        With oExcelWorksheet
            .Range(.Cells(1, 1), .Cells(1, filas.Max(Function(f) f.Length))).EntireColumn.NumberFormat = "@"
            For f As Integer = 0 To filas.Count - 1
                For c As Integer = 0 To filas(f).Length - 1
                    .Cells(f + 1, c + 1) = filas(f)(c)
                Next
            Next
            .Rows("1:1").Font.FontStyle = "Bold"
            .SaveAs(archivo)
        End With
        oExcelWorkbook.Close(False) : oExcelWorkbook = Nothing
        oExcelApplication.Quit() : oExcelApplication = Nothing
    End Sub

#End Region

End Class
