' Edits per-language translations of ERP articles, families and brands stored in the multilingual
' database. On load the form reads the server configuration, opens the shared connection myEU, and
' looks up two database names: multi, which holds the translation tables, and gestion, which holds
' the language list. The selected tree node picks the table. The top grid shows the rows in the
' fixed base language, and the bottom grid shows the rows in the language chosen in the combo box.
' Each cell change in the bottom grid is written straight back with an UPDATE. The two translate
' menus fill that grid with web translations, or insert missing rows, and then reload it.
Imports System.Web.Script.Serialization
Imports System.Net.Http

Public Class Form_Main
    ' VBLES globales
    Dim IdiomaDefault As String = ""
    ''' <summary>
    ''' Code chosen in the combo box. While it is empty, both grid refreshes exit without querying.
    ''' </summary>
    Dim IdiomaTranslate As String = ""
    Dim languageDefault As DataTable
    ''' <summary>
    ''' Holds the table most recently bound to the bottom grid.
    ''' </summary>
    Dim otherLanguages As DataTable
    Dim translationCode As String
    ''' <summary>
    ''' Kept as text. VB converts it back to an integer when the selection menu uses it to index
    ''' DataGridView1.Rows.
    ''' </summary>
    Dim selectedRowIndex As String
    Dim selectedTreeView As String

    Private Sub Form_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'leer configuracion de servidor
        Dim DataTable As New DataTable

        Try
            leerConfiguracion("registry")
            ' The connection is built only when none exists, so an existing myEU is reused.
            If IsNothing(myEU) Then
                myEU = New Connect_ERP_BBDD(ServidorBBDD, BBDD, UsuarioBBDD, ContrasenaBBDD, UseWindows)
            End If
            comunes = BBDD
            ' multi is inserted unquoted as the database name in every later query, so the
            ' refreshes, updates and inserts all depend on this lookup.
            multi = Trim(myEU.getERPSingleValue("select tablas from [" & comunes & "].dbo.modulos where nombre='MULTIIDI' "))
            ' gestion is the connection of the exercise flagged predet=1, and it supplies the
            ' language list below.
            gestion = myEU.getERPSingleValue("select conexion from [" & comunes & "].dbo.ejercici where predet=1").Trim
        Catch ex As Exception
            ' A failure is only logged. The second block still runs with whatever values were set
            ' before the error.
            myLog("Error form_main reading configuration. " & ex.ToString, True, True)
        End Try

        IdiomaDefault = "001"

        Try
            ' Each language shows as its code in brackets followed by its name, and the base
            ' language is excluded.
            myEU.getERPdataAdapter($"select distinct codigo, concat('[',codigo,'] ',nombre) as nombre from [{gestion}].dbo.idioma where codigo <> '{IdiomaDefault}' ").Fill(DataTable)

            ' ValueMember and DisplayMember are set before DataSource, so the binding uses them
            ' from the first item.
            ComboBox1.ValueMember = "codigo"
            ComboBox1.DisplayMember = "nombre"
            ComboBox1.DataSource = DataTable

            ' The top grid is refreshed only from AfterSelect, and that refresh is skipped while
            ' IdiomaTranslate is empty. So the top grid fills here only if a language is already
            ' selected at this point.
            TreeView_Menu.SelectedNode = TreeView_Menu.Nodes(0)

            ' Setting index 0 sets IdiomaTranslate through SelectedIndexChanged and loads the
            ' bottom grid. With no other languages in the list, both grids stay empty.
            If ComboBox1.Items.Count > 0 Then
                ComboBox1.SelectedIndex = 0
            End If

            MenuStrip1.BackColor = Color.LightSteelBlue
        Catch ex As Exception
            myLog("Error form_main reasetting data. " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal. For example, O'Neil
    ''' becomes O''Neil, and Nothing becomes an empty string.
    ''' </summary>
    Private Function sqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Loads the bottom grid with the rows of the chosen language, from the table that matches the
    ''' selected node.
    ''' </summary>
    Private Sub refreshTranslationGrid()
        Dim dataTable As New DataTable
        If (IdiomaTranslate = "") Then
            Exit Sub
        End If

        If IsNothing(TreeView_Menu.SelectedNode) Then
            Exit Sub
        End If

        ' The node text picks the table. "Atributos" runs no query, so the grid is bound to an
        ' empty table. Any other unknown text falls back to articulo.
        Select Case TreeView_Menu.SelectedNode.Text
            Case "Articulos"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista],[ampliahtml],[observahtml],[metatitulo],[metadescription],[metakeywords] from {multi}.dbo.articulo where idioma = '{sqlText(IdiomaTranslate)}' ").Fill(dataTable)
            Case "Familias"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista] from {multi}.dbo.familias where idioma = '{sqlText(IdiomaTranslate)}' ").Fill(dataTable)
            Case "Marcas"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista] from {multi}.dbo.marcas where idioma = '{sqlText(IdiomaTranslate)}' ").Fill(dataTable)
            Case "Atributos"
            Case Else
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista],[ampliahtml],[observahtml],[metatitulo],[metadescription],[metakeywords] from {multi}.dbo.articulo where idioma = '{sqlText(IdiomaTranslate)}' ").Fill(dataTable)
        End Select

        DataGridView2.AutoGenerateColumns = True
        DataGridView2.Columns.Clear()
        DataGridView2.DataSource = dataTable
        DataGridView2.Refresh()
        ' otherLanguages is replaced on every reload, so it always matches what the bottom grid
        ' shows.
        otherLanguages = dataTable
    End Sub

    ''' <summary>
    ''' Same queries as the bottom grid, but filtered by IdiomaDefault. It is still gated on
    ''' IdiomaTranslate, so it stays empty until a target language exists.
    ''' </summary>
    Private Sub refreshBaseGrid()
        Dim dataTable As New DataTable
        If (IdiomaTranslate = "") Then
            Exit Sub
        End If

        If IsNothing(TreeView_Menu.SelectedNode) Then
            Exit Sub
        End If

        Select Case TreeView_Menu.SelectedNode.Text
            Case "Articulos"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista],[ampliahtml],[observahtml],[metatitulo],[metadescription],[metakeywords] from {multi}.dbo.articulo where idioma = '{IdiomaDefault}' ").Fill(dataTable)
            Case "Familias"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista] from {multi}.dbo.familias where idioma = '{IdiomaDefault}' ").Fill(dataTable)
            Case "Marcas"
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista] from {multi}.dbo.marcas where idioma = '{IdiomaDefault}' ").Fill(dataTable)
            Case "Atributos"
            Case Else
                myEU.getERPdataAdapter($"select [codigo],[traduc],[amplia],[observa],[vista],[ampliahtml],[observahtml],[metatitulo],[metadescription],[metakeywords] from {multi}.dbo.articulo where idioma = '{IdiomaDefault}' ").Fill(dataTable)
        End Select

        DataGridView1.AutoGenerateColumns = True
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dataTable
        DataGridView1.Refresh()

    End Sub

    ''' <summary>
    ''' A node change reloads both grids, because both queries depend on the table the node picks.
    ''' </summary>
    Private Sub TreeView_Menu_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView_Menu.AfterSelect
        refreshBaseGrid()
        refreshTranslationGrid()
    End Sub

    ''' <summary>
    ''' Only the bottom grid depends on the language, so the top grid is left as it is.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        IdiomaTranslate = ComboBox1.SelectedValue
        refreshTranslationGrid()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' A header click reports row -1 and is ignored.
        If e.RowIndex >= 0 Then
            ' translationCode and selectedRowIndex are set only here. Traducir seleccion locates
            ' its row through them, so a row must be clicked in the top grid first.
            translationCode = DataGridView1.Rows(e.RowIndex).Cells(0).Value  '--> esta es mi variable global
            selectedRowIndex = e.RowIndex.ToString
            ' Selects the first bottom row whose codigo matches the clicked one. If no row
            ' matches, the selection is left unchanged.
            For Each row As DataGridViewRow In DataGridView2.Rows
                If Not row.Cells(0).Value = Nothing Then
                    If row.Cells(0).Value.ToString = translationCode Then
                        row.Selected = True
                        DataGridView2.CurrentCell = DataGridView2.Rows(row.Index).Cells(0)
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Every cell change rewrites the whole row. The row is found by the edited row's own codigo
    ''' and IdiomaTranslate. Cells filled by the translate menus also pass through here and are
    ''' saved the same way.
    ''' </summary>
    Private Sub DataGridView2_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged

        ' The bottom grid is reloaded, and its cells are assigned, only while a node is selected.
        If IsNothing(TreeView_Menu.SelectedNode) Then
            Exit Sub
        End If

        Select Case TreeView_Menu.SelectedNode.Text
            Case "Articulos"
                ' codigo is assigned its own value, so the key is unchanged. Every other column is
                ' rewritten from the row's current cells, so editing one cell saves the whole row.
                myEU.updateTable($"UPDATE {multi}.dbo.articulo set [codigo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value.ToString)}',[traduc] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("traduc").Value.ToString)}',[amplia] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("amplia").Value.ToString)}',[observa] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observa").Value.ToString)}',[vista] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("vista").Value.ToString)}',[ampliahtml] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("ampliahtml").Value.ToString)}',[observahtml] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observahtml").Value.ToString)}',[metatitulo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metatitulo").Value.ToString)}',[metadescription] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metadescription").Value.ToString)}',[metakeywords] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metakeywords").Value.ToString)}' where codigo = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value)}' and idioma ='{sqlText(IdiomaTranslate)}'")
            Case "Familias"
                myEU.updateTable($"UPDATE {multi}.dbo.familias set [codigo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value.ToString)}',[traduc] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("traduc").Value.ToString)}',[amplia] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("amplia").Value.ToString)}',[observa] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observa").Value.ToString)}',[vista] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("vista").Value.ToString)}' where idioma = '{sqlText(IdiomaTranslate)}' and codigo = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value)}'")
            Case "Marcas"
                myEU.updateTable($"UPDATE {multi}.dbo.marcas set [codigo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value.ToString)}',[traduc] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("traduc").Value.ToString)}',[amplia] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("amplia").Value.ToString)}',[observa] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observa").Value.ToString)}',[vista] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("vista").Value.ToString)}' where idioma = '{sqlText(IdiomaTranslate)}' and codigo = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value)}'")
            Case "Atributos"
            ' "Atributos" writes nothing, matching the empty grid that node loads.
            Case Else
                myEU.updateTable($"UPDATE {multi}.dbo.articulo set [codigo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value.ToString)}',[traduc] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("traduc").Value.ToString)}',[amplia] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("amplia").Value.ToString)}',[observa] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observa").Value.ToString)}',[vista] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("vista").Value.ToString)}',[ampliahtml] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("ampliahtml").Value.ToString)}',[observahtml] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("observahtml").Value.ToString)}',[metatitulo] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metatitulo").Value.ToString)}',[metadescription] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metadescription").Value.ToString)}',[metakeywords] = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("metakeywords").Value.ToString)}' where codigo = '{sqlText(DataGridView2.Rows(e.RowIndex).Cells("codigo").Value)}' and idioma ='{sqlText(IdiomaTranslate)}'")
        End Select

    End Sub

    ''' <summary>
    ''' Translates str from English into the language whose code is languageCode. It returns an
    ''' empty string for blank input; a failure is logged and thrown on, so the callers write nothing.
    ''' </summary>
    Function AutoTranslate(ByVal str, ByVal languageCode) As String
        ' Both parameters are untyped, so str is used late-bound.
        Dim nuevaCadena As String = ""

        Try
            ' Blank input returns an empty string without a lookup or a web call.
            If str.Trim = "" Then
                Return nuevaCadena
            End If

            ' Turns the ERP language code into the abbreviation used as the target language. The
            ' source language is always "en".
            Dim lenguajeSeleccionado As String = myEU.getERPSingleValue("select abreviatura from [MULTIII1].[dbo].[codigoInternacional] where codigo='" & sqlText(languageCode) & "'").Trim

            ' Define la URL de la API de Google Translate con los parámetros necesarios
            Dim url As String = $"https://translate.googleapis.com/translate_a/single?client=gtx&sl={"en"}&tl={lenguajeSeleccionado.ToString()}&dt=t&q={Uri.EscapeDataString(str)}"

            ' .Result blocks the calling UI thread until the reply arrives.
            Dim response As String = New HttpClient().GetStringAsync(url).Result

            ' Deserializar la respuesta JSON en un objeto dinámico
            Dim serializer As New JavaScriptSerializer()
            ' The reply is a nested JSON array. Element 0 holds one entry per translated segment,
            ' and each entry's first item is the translated text.
            Dim jsonObject As List(Of Object) = serializer.Deserialize(Of List(Of Object))(response)

            ' Acceder a la lista interna de traducciones
            Dim translationsList = jsonObject(0)

            ' Recorrer la lista de traducciones
            For Each item In translationsList
                Dim translationItem As IEnumerable = TryCast(item, IEnumerable)
                Dim enumerator = translationItem.GetEnumerator()
                enumerator.MoveNext()

                ' Construir la nueva cadena
                nuevaCadena += $" {Convert.ToString(enumerator.Current)}"
            Next

            ' Eliminar el espacio en blanco inicial
            If nuevaCadena.Length > 1 Then
                nuevaCadena = nuevaCadena.Substring(1)
            End If

            Return nuevaCadena

        Catch ex As Exception
            myLog("Error executing Auto translate: " & ex.ToString, True, True)
            ' The rethrow sends the error to the caller's catch, which logs it again and stops
            ' that caller's loop.
            Throw
        End Try

        Return nuevaCadena
    End Function

    Private Sub CambiarNombreIdiomaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarNombreIdiomaToolStripMenuItem.Click
        Try
            languageConfig.Show()
        Catch ex As Exception
            myLog("Error en CambiarNombreIdiomaToolStripMenuItem_Click " & ex.ToString, True, True)
        End Try
    End Sub

    Private Sub TraducirTodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TraducirTodoToolStripMenuItem.Click
        ' For every top-grid row, looks for the bottom row with the same codigo. If found, it
        ' writes a fresh translation there. If not, it translates and inserts a new row. For
        ' example, 3 top rows with 1 missing code give 2 updates, 1 insert and 1 message box.
        Dim encontrado As Boolean = False
        Dim text As String
        Dim translatedText As String
        Dim value As String = ComboBox1.SelectedValue.ToString

        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                encontrado = False
                For Each row2 As DataGridViewRow In DataGridView2.Rows
                    If Not row2.Cells(0).Value = Nothing Then
                        If Not row.Cells(0).Value = Nothing Then
                            If row.Cells(0).Value.ToString = row2.Cells(0).Value.ToString Then
                                encontrado = True
                                text = row.Cells(1).Value
                                ' An exception here ends the whole loop. Rows already assigned
                                ' have been saved by CellValueChanged.
                                translatedText = AutoTranslate(text, value)
                                ' Each of these two cell writes fires CellValueChanged, so every
                                ' matched row is saved with two UPDATEs. The first UPDATE still
                                ' carries the old observa.
                                row2.Cells(1).Value = translatedText
                                row2.Cells(3).Value = "Modificada traducció el dia " & DateTime.Now
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' IsNewRow skips the grid's empty placeholder row.
                If Not encontrado And Not row.IsNewRow Then
                    translatedText = AutoTranslate(row.Cells(1).Value, value)
                    ' The insert reloads the bottom grid while the outer loop continues, so later
                    ' inner searches run over the reloaded rows.
                    insertNotFoundData(value, row.Cells(0).Value, translatedText)
                    encontrado = False
                    ' One message box is shown for each inserted row.
                    MsgBox("Insertada fila: " & row.Cells(0).Value.ToString)
                End If

            Next

            ' Reloads the bottom grid so the inserted rows show.
            refreshTranslationGrid()
        Catch ex As Exception
            myLog("Error al intentar traducirlo todo: " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Translates only the top-grid row last clicked, using the translationCode and
    ''' selectedRowIndex set by CellClick.
    ''' </summary>
    Private Sub TraducirSeleccionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TraducirSeleccionToolStripMenuItem.Click
        Dim text As String
        Dim translatedText As String
        Dim value As String = ComboBox1.SelectedValue.ToString
        Dim encontrado As Boolean = False

        Try

            'Buscando el idioma seleccionado para actualizarlo.
            For Each row As DataGridViewRow In DataGridView2.Rows
                If Not row.Cells(0).Value = Nothing Then
                    If row.Cells(0).Value.ToString = translationCode Then
                        row.Selected = True
                        encontrado = True
                        ' The source text is always the base row's traduc cell, taken from the
                        ' clicked top-grid row.
                        text = DataGridView1.Rows(selectedRowIndex).Cells(1).Value
                        translatedText = AutoTranslate(text, value)
                        DataGridView2.Rows(row.Index).Cells(1).Value = translatedText
                        DataGridView2.Rows(row.Index).Cells(3).Value = "Modificada traducció el dia " & DateTime.Now
                        Exit For
                    End If
                End If
            Next

            ' No bottom row with that codigo exists, so one is inserted with the translation
            ' instead of updated.
            If Not encontrado Then
                'Insertando el primer idioma.
                translatedText = AutoTranslate(DataGridView1.Rows(selectedRowIndex).Cells(1).Value, value)
                insertNotFoundData(value, translationCode, translatedText)
                MsgBox("Insertada fila: " & translationCode)
            End If

            refreshTranslationGrid()
        Catch ex As Exception
            myLog("Error al intentar traducir la fila seleccionada: " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a translation row into the table picked by the node. amplia is left empty, observa
    ''' gets an insertion stamp, and vista gets 'true'. "Atributos" inserts nothing. Errors are
    ''' logged and not thrown, so callers still show their "Insertada fila" message.
    ''' </summary>
    Sub insertNotFoundData(ByVal languageCode, ByVal code, ByVal traduc)
        Try

            Select Case TreeView_Menu.SelectedNode.Text
                Case "Articulos"
                    myEU.updateTable($"INSERT INTO {multi}.dbo.articulo (idioma, codigo, traduc, amplia, observa, vista, ampliahtml, observahtml, metatitulo, metadescription, metakeywords) 
                                       VALUES ('{sqlText(languageCode)}','{sqlText(code)}','{sqlText(traduc)}','','Fila insertada: {DateTime.Now}','true','','','','','');")
                Case "Familias"
                    myEU.updateTable($"INSERT INTO {multi}.dbo.familias (idioma, codigo, traduc, amplia, observa, vista) 
                                       VALUES ('{sqlText(languageCode)}','{sqlText(code)}','{sqlText(traduc)}','','Fila insertada: {DateTime.Now}','true');")
                Case "Marcas"
                    myEU.updateTable($"INSERT INTO {multi}.dbo.marcas (idioma, codigo, traduc, amplia, observa, vista) 
                                       VALUES ('{sqlText(languageCode)}','{sqlText(code)}','{sqlText(traduc)}','','Fila insertada: {DateTime.Now}','true');")
                Case "Atributos"

                Case Else
                    myEU.updateTable($"INSERT INTO {multi}.dbo.articulo (idioma, codigo, traduc, amplia, observa, vista, ampliahtml, observahtml, metatitulo, metadescription, metakeywords) 
                                       VALUES ('{sqlText(languageCode)}','{sqlText(code)}','{sqlText(traduc)}','','Fila insertada: {DateTime.Now}','true','','','','','');")
            End Select

            ' The reload makes the new row visible to the caller's later searches of the bottom
            ' grid.
            refreshTranslationGrid()

        Catch ex As Exception
            myLog("Error al insertar datos en la BBDD: " & ex.ToString, True, True)
        End Try
    End Sub

End Class
