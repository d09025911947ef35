' Form handlers for a catalogue sync tool that moves articles, orders, images and listings between
' an ERP database and an online shop's MySQL database and FTP/SFTP host. Button clicks and control
' changes read values saved through RecuperarValoresConfiguracion, write settings back through
' GuardarConfiguraciones, and report through myLog or myLog_msgBox. Upload handlers create a new
' mySFtp or myFtp client in the shared fields each time, picking one by the saved "SFTP" setting.
' Several loops call Application.DoEvents so the window keeps repainting while they run. Listing
' and cron rows are appended to the DtListados and DtCrons tables that back the grids.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports ObnoVo.EurowinDataSet
Imports ObnoVo.EurowinDataSetTableAdapters
Imports System.ComponentModel
Imports WinSCP

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button137_Click fills these boxes: TextBox10 with the server, TextBox11 with the user,
    ''' TextBox12 with the password and TextBox16 with the database name of the shop connection.
    ''' </summary>
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Opens the article picker with the articles of the selected category already flagged. It
    ''' needs a selected tree node whose Name parses as an integer category id. The picker stays
    ''' disabled while the full article list loads.
    ''' </summary>
    Private Sub Button125_Click(sender As Object, e As EventArgs) Handles Button125.Click
        Me.Enabled = False
        Dim id As Integer = CInt(Me.TreeView_Categorias.SelectedNode.Name)
        SeleccionArticulos.Show()
        SeleccionArticulos.Enabled = False
        If modoConsola = False Then Form_espere.Show()

        Dim mysd As SqlDataAdapter = myERP.getERP_getarticulosDatalist()
        ' Clearing first stops Fill from adding a second copy of every article when the picker is
        ' opened again.
        TablaTodosArticulosSeleccionar.Rows.Clear()
        mysd.Fill(TablaTodosArticulosSeleccionar)
        SeleccionArticulos.DataGridView1.DataSource = TablaTodosArticulosSeleccionar

        Dim registros As DataRow() = DtCategoriasArticulos.Select("id=" & id & "")
        Dim registrosFindList As DataRow()
        For X = 0 To registros.Count - 1
            ' Single quotes are doubled so codes such as O'NE stay valid inside the DataTable
            ' filter; only the first matching row is flagged.
            registrosFindList = TablaTodosArticulosSeleccionar.Select("articulo='" & registros(X)("articulo").ToString.Replace("'", "''") & "'")
            If registrosFindList.Count <> 0 Then
                registrosFindList(0)("seleccionado") = 1
            End If
            Application.DoEvents()
        Next
        Application.DoEvents()
        If modoConsola = False Then Form_espere.Hide()
        SeleccionArticulos.Enabled = True
        ' The first radio button is only checked when the category has at least one article.
        If registros.Count > 0 Then SeleccionArticulos.RadioButton1.Checked = True
    End Sub

    ''' <summary>
    ''' While this box is checked, CheckBox5 is forced on and locked, and its caption describes
    ''' marking the article itself for internet sale; unchecking unlocks it and restores the saved
    ''' "PorDefectoNoPublicar" value when that value is not empty. CheckBox78 follows this box.
    ''' </summary>
    Private Sub CheckBox67_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox67.CheckedChanged
        If CheckBox67.Checked = True Then
            CheckBox5.Checked = True
            CheckBox5.Enabled = False
            CheckBox5.Text = "Por defecto no subir artículos( clicar venta por internet en el artículo )"
            CheckBox78.Checked = True
        Else
            If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString <> "" Then CheckBox5.Checked = CBool(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString)
            CheckBox5.Enabled = True
            CheckBox5.Text = "Por defecto no subir artículos (marcar campo adicional para subir)"
            CheckBox78.Checked = False
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        If ComboBox6.Items.Count = 0 Then Exit Sub
        Ejercicio = CStr(ComboBox6.SelectedItem)
        ' The first selection only records the index as the baseline; later changes ask for
        ' confirmation, and a confirmed change becomes the baseline.
        If IndiceAnteriorEjercicioPedido = "" Then
            IndiceAnteriorEjercicioPedido = CStr(ComboBox6.SelectedIndex)
        Else
            If IndiceAnteriorEjercicioPedido <> ComboBox6.SelectedIndex Then
                ' The answer is compared against the VB message box constants. Answering No or
                ' Cancel sets the index back to the baseline, which raises this event again. In
                ' that nested call the index equals the baseline, so no prompt appears and
                ' Ejercicio is only reset. Example: baseline "2", user picks 3 and answers No, so
                ' the index returns to 2.
                Dim respuesta As MsgBoxResult = CInt(myLog_msgBox("¿seguro que deseas cambiar el ejercicio donde se importaran los pedidos?", vbYesNoCancel))
                If respuesta = vbNo Or respuesta = vbCancel Then ComboBox6.SelectedIndex = IndiceAnteriorEjercicioPedido
                IndiceAnteriorEjercicioPedido = CStr(ComboBox6.SelectedIndex)
                Ejercicio = CStr(ComboBox6.SelectedItem)
            End If
            Ejercicio = CStr(ComboBox6.SelectedItem)
        End If
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        Dim importacion As Integer = ComboBox13.SelectedIndex
        ' Index 3 is the import type that uses the second tab page; every other choice shows the
        ' first.
        If importacion = 3 Then
            TabControl5.SelectedIndex = 1
        Else
            TabControl5.SelectedIndex = 0
        End If
    End Sub


    Private Sub Button126_Click(sender As Object, e As EventArgs) Handles Button126.Click
        OpenFileDialog3.ShowDialog()
        ' Both checks are needed: a cancelled dialog leaves FileName empty, and Dir returns "" for
        ' a path that does not exist.
        If (Dir(OpenFileDialog3.FileName) <> "") And (OpenFileDialog3.FileName <> "") Then
            If System.IO.File.Exists(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen)) = True Then
                Try
                    ' The path is cut to LongitudImagen characters before loading and in the
                    ' tooltip, but TextBox92 receives the full name, which raises
                    ' TextBox92_TextChanged and loads the image again.
                    PictureBox23.Load(Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    Me.ToolTip1.SetToolTip(Me.PictureBox23, Strings.Left(OpenFileDialog3.FileName.ToString, LongitudImagen))
                    TextBox92.Text = OpenFileDialog3.FileName.ToString
                Catch ex As Exception
                    myLog("Error Button126_Click: " & ex.ToString, True, True)
                End Try
            End If
        End If


    End Sub

    Private Sub TextBox92_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox92.TextChanged
        ' The upload button is enabled only when the box holds non-blank text. Any load failure,
        ' including one for blank text, is logged and the typed text is kept.
        If Trim(TextBox92.Text) = "" Then Button127.Enabled = False Else Button127.Enabled = True
        Try
            PictureBox23.Load(Strings.Left(TextBox92.Text, LongitudImagen))
            Me.ToolTip1.SetToolTip(Me.PictureBox23, Strings.Left(TextBox92.Text, LongitudImagen))
        Catch ex As Exception
            myLog("Error TextBox92: PictureBox23.load " & TextBox92.Text & " Failed." & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads the local image named in TextBox92 to the shop host, but only when the file exists
    ''' on disk.
    ''' </summary>
    Private Sub Button127_Click(sender As Object, e As EventArgs) Handles Button127.Click
        If Trim(TextBox92.Text) = "" Then Exit Sub
        If IO.File.Exists(Trim(TextBox92.Text)) = False Then Exit Sub
        Try
            Dim tipoImagen As String = Strings.Right(Trim(TextBox92.Text), Len(Trim(TextBox92.Text)) - Trim(TextBox92.Text).LastIndexOf("."))
            Dim rutaImagen As String
            ' With no remote path given, the file goes to /img/logo.jpg; a relative path gets a
            ' leading slash, so img/x.jpg becomes /img/x.jpg.
            If Trim(TextBox93.Text) = "" Then rutaImagen = "/img/logo.jpg" Else rutaImagen = Trim(TextBox93.Text)
            If Strings.Left(rutaImagen, 1) <> "/" Then rutaImagen = "/" & rutaImagen
            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                ' SFTP always uses port 22; the FTP client receives no port.
                mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, 22, Protocol.Sftp, "")
                mySFtp.uploadFiles(rutaImagen, Trim(TextBox92.Text))
            Else
                myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, False)
                myFtp.UploadFile(rutaImagen, Trim(TextBox92.Text), True)
            End If
            myLog_msgBox("Subido correctamente")
        Catch ex As Exception
            myLog_msgBox("Error en la subida" & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected listing row from the grid after confirmation; a row with an empty name
    ''' is shown as '' in the prompt.
    ''' </summary>
    Private Sub Button128_Click(sender As Object, e As EventArgs) Handles Button128.Click
        If DataGridView22.SelectedRows.Count = 0 Then
            myLog_msgBox("Selecciona un listado para poder borrarlo")
            Exit Sub
        End If

        Dim selectedrowindex As Integer = DataGridView22.SelectedRows(0).Index
        Dim nombre As String
        If DataGridView22.Rows(selectedrowindex).Cells("nombrelistado").Value = Nothing Then
            nombre = ""
        Else
            nombre = CStr(DataGridView22.Rows(selectedrowindex).Cells("nombrelistado").Value)
        End If
        If myLog_msgBox("¿Seguro que quieres borrar el listado con nombre: '" & nombre & "'?", vbYesNo) = vbYes Then
            Try
                ' Only the grid row is removed here; any error is shown, not thrown.
                DataGridView22.Rows.Remove(DataGridView22.Rows(selectedrowindex))
            Catch ex As Exception
                myLog_msgBox("Error en  Button128_Click " & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The new cron's id is the row count at the time of adding, so with 3 rows the new row gets id
    ''' 3 and the name "Nuevo #3".
    ''' </summary>
    Private Sub Button130_Click(sender As Object, e As EventArgs) Handles Button130.Click
        Dim max As Integer
        max = DtCrons.Rows.Count
        DtCrons.Rows.Add(max, "Nuevo #" & CStr(max), 0, 0, "")
    End Sub

    ''' <summary>
    ''' Adds a new listing row. Choice 1 of ComboBox63 fills it with the shop product query and
    ''' TipoArchivo 1. Any other choice keeps the placeholder text "Define sql" and TipoArchivo 0.
    ''' </summary>
    Private Sub Button131_Click(sender As Object, e As EventArgs) Handles Button131.Click
        Dim sql As String = "Define sql"
        Dim TipoArchivo As Integer = 0
        If ComboBox63.SelectedIndex = 1 Then
            ' The shop database settings are loaded before the prefix check below, so they are
            ' refreshed even when the method then exits.
            recuperarBBDDMysqlPrestashop(False)
            Application.DoEvents()
            TipoArchivo = 1
            ' Shop-based listing: active, orderable products with a non-empty category name, one
            ' row each (names in the shop's default language) with cover image URL and
            ' specific-price promotion. An 'amount' reduction is
            ' subtracted from the price; any other type takes that share off, so price 20 with
            ' reduction 0.15 gives 17.000000. A price of -1 stands for the product's own price.
            sql = "SELECT t1.reference as codigo,t2.name as nombre,concat(t2.description_short) as descripcion,concat(t2.description) as ampliacion,t1.price as preciosiniva,concat(coalesce(t5.name,''),'/',coalesce(t3.name,'')) as familia,concat('http://',if(lower(left(t7.value,4))='www.','','www.'),cast(t7.value as char(30)),'/',id_image,'-thickbox_default/',t2.link_rewrite,'.jpg') as imagen,coalesce(t8.from,'') as fechainiciopromocion,coalesce(t8.to,'') as fechafinpromocion,cast(if(t8.reduction_type='amount',coalesce(if(t8.price<0,t1.price,t8.price)-t8.reduction,0),coalesce(if(t8.price<0,t1.price,t8.price)*(1-t8.reduction),0)) as decimal(10,6)) as preciopromocionsiniva FROM ps_product t1 left join ps_product_lang t2 on t1.id_product=t2.id_product and t2.id_lang=(select value from ps_configuration where name='PS_LANG_DEFAULT' limit 1) left join ps_category_lang t3 on t1.id_category_default=t3.id_category and t3.id_lang=t2.id_lang left join ps_category t4 on t1.id_category_default=t4.id_category left join ps_category_lang t5 on t4.id_parent=t5.id_category and t5.id_lang=t2.id_lang left join ps_image t6 on t1.id_product=t6.id_product and t6.cover=1 left join ps_configuration t7 on upper(t7.name)='PS_SHOP_DOMAIN' left join ps_specific_price t8 on t1.id_product=t8.id_product and t8.id_group=0 and t8.id_customer=0 and t8.id_product_attribute=0 where coalesce(t3.name,'')<>'' and t1.active=1 and t1.available_for_order=1 order by coalesce(t3.name,''),t1.reference"
            ' TextBox3 holds the shop's table prefix; when it is blank, no row is added.
            If TextBox3.Text.Trim = "" Then
                myLog_msgBox("Conecta con la tienda para obtener el prefijo de las tablas de mysql. Por ejemplo, descarga pedidos.")
                Exit Sub
            End If
            ' Every table's "ps_" is replaced, so the whole query follows the prefix in TextBox3;
            ' the configuration names it reads are upper case and stay as they are.
            sql = Replace(sql, "ps_", TextBox3.Text.Trim)
        End If
        Dim max As Integer
        max = DtListados.Rows.Count
        ' The row is added positionally and then the query and file type are set by column name on
        ' the last row, which is the one just added.
        DtListados.Rows.Add(max, "Nuevo #" & CStr(max), 0, 0, 0, "", "", "", "", True)
        DtListados.Rows(DtListados.Rows.Count - 1)("instruccion") = sql
        DtListados.Rows(DtListados.Rows.Count - 1)("TipoArchivo") = TipoArchivo
    End Sub

    Private Sub Button129_Click(sender As Object, e As EventArgs) Handles Button129.Click
        ' Runs the listings through EjecutarListados with argument 0 and confirms when it returns.
        EjecutarListados(0)
        myLog_msgBox("Instrucción completada")
    End Sub

    ''' <summary>
    ''' Copies ListBox1 into the log window from the highest index down to 0, one line per item.
    ''' This handler has no Handles clause.
    ''' </summary>
    Private Sub Button135_Click(sender As Object, e As EventArgs)
        Log.Show()
        Log.TextBox1.Text = ""
        Application.DoEvents()
        For c = ListBox1.Items.Count - 1 To 0 Step -1
            Log.TextBox1.Text += ListBox1.Items(c).ToString & vbCrLf
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Same copy of ListBox1 into the log window as Button135_Click, also with no Handles clause.
    ''' </summary>
    Private Sub Button134_Click(sender As Object, e As EventArgs)
        Log.Show()
        Log.TextBox1.Text = ""
        Application.DoEvents()
        For c = ListBox1.Items.Count - 1 To 0 Step -1
            Log.TextBox1.Text += ListBox1.Items(c).ToString & vbCrLf
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Copies ListBox5 into the log window, highest index first.
    ''' </summary>
    Private Sub Button136_Click(sender As Object, e As EventArgs) Handles Button136.Click
        Log.Show()
        Log.TextBox1.Text = ""
        Application.DoEvents()
        For c = ListBox5.Items.Count - 1 To 0 Step -1
            Log.TextBox1.Text += ListBox5.Items(c).ToString & vbCrLf
            Application.DoEvents()
        Next
    End Sub

    Private Sub Button137_Click(sender As Object, e As EventArgs) Handles Button137.Click
        Try
            ' An empty result from recuperarBBDDMysqlPrestashop(True) means the FTP connection or
            ' the shop configuration read failed.
            If recuperarBBDDMysqlPrestashop(True) = "" Then
                myLog_msgBox("Error conectando al ftp y recuperando config de prestashop")
                Exit Sub
            End If
            ' The boxes show the module values ServidorBBDD, UsuarioBBDD, ContrasenaBBDD and BBDD
            ' as they stand after the call.
            TextBox10.Text = ServidorBBDD
            TextBox11.Text = UsuarioBBDD
            TextBox12.Text = ContrasenaBBDD
            TextBox16.Text = BBDD
            myLog_msgBox("Conexion de lectura con Prestashop realizada correctamente")
        Catch ex As Exception
            myLog_msgBox("Error en la subida")
            myLog_msgBox(ex.ToString)

        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Caps the list by dropping its oldest entries. The loop runs 0 to 200, which is 201
        ' removals at index 0, so a list of 401 items keeps the newest 200.
        If ListBox1.Items.Count > 400 Then
            For bucle = 0 To 200
                ListBox1.Items.RemoveAt(0)
            Next


        End If
    End Sub

    ''' <summary>
    ''' When checked, this switches the order sync field to fechasincronizacion_ew2 and forces
    ''' CheckBox47 on and locked; unchecking restores fechasincronizacion_ew. The state is saved as
    ''' "RepliPedido" in both cases.
    ''' </summary>
    Private Sub CheckBox69_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox69.CheckedChanged
        If CheckBox69.Checked = True Then
            Dim respuesta As String = RecuperarValoresConfiguracion("RepliPedido", False).ToString
            CheckBox47.Checked = True
            CheckBox47.Enabled = False
            CampoTablaPedidos = "fechasincronizacion_ew2"
        Else
            CheckBox47.Enabled = True
            CampoTablaPedidos = "fechasincronizacion_ew"
        End If
        GuardarConfiguraciones("RepliPedido", CheckBox69.Checked)
    End Sub

    Private Sub TabControl8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl8.SelectedIndexChanged
        Try
            ' Returning to the first tab reloads the product whose code is in TextBox39; errors
            ' are only logged.
            If TabControl8.SelectedIndex = 0 Then MostrarProducto(TextBox39.Text)
        Catch ex As Exception
            myLog("ERROR en TabControl8_SelectedIndexChanged " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the shop's search index through a cron URL, then removes obsolete search words
    ''' through myeShop. The cron step is skipped when CheckBox71 is checked. A failure of the web
    ''' call is logged and does not stop the clean-up.
    ''' </summary>
    Public Sub ReindexarBusqueda()
        Try
            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, 22, Protocol.Sftp, "")
            Else
                myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, False)
            End If

            Dim scriptCron As String
            If CheckBox71.Checked = True Then
                scriptCron = ""
            Else
                scriptCron = RecuperarValoresConfiguracion("CronBusqueda", False).ToString
                ' With no saved cron URL, the local searchcronobnovo.txt is uploaded as
                ' /searchcronobnovo.php, and the URL is built from the shop address in TextBox2.
                If Trim(scriptCron) = "" Then
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.uploadFiles("/searchcronobnovo.php", Application.StartupPath & "\searchcronobnovo.txt")
                    Else
                        myFtp.UploadFile("/searchcronobnovo.php", Application.StartupPath & "\searchcronobnovo.txt", True)
                    End If
                    Dim LlaveToken As String
                    ' The token is the 8 characters starting at position 35 of COOKIE_KEY; Mid
                    ' counts from 1.
                    LlaveToken = Mid(COOKIE_KEY, 35, 8)

                    scriptCron = TextBox2.Text & "/searchcronobnovo.php?full=1&token=" & LlaveToken
                End If
            End If
            myLog("Limpiamos busquedas obsoletas", True, True)
            If scriptCron <> "" Then
                Try
                    getWeb(scriptCron, "", "")
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try
            End If

            myeShop.clearObsoleteSearchWords()
        Catch ex As Exception
            myLog("Error en reindexarBusqueda:" & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to Button153, not Button139: it ticks the SelPedido cell of every order row. The first
    ''' error stops the loop and shows one message.
    ''' </summary>
    Private Sub Button139_Click(sender As Object, e As EventArgs) Handles Button153.Click
        Try
            For X = 0 To DataGridView25.Rows.Count - 1
                DataGridView25.Rows(X).Cells("SelPedido").Value = True
                Application.DoEvents()
            Next
        Catch ex As Exception
            myLog_msgBox("Error marcando los pedidos")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to Button152: clears SelPedido on every order row, with the same error handling as the
    ''' marking loop.
    ''' </summary>
    Private Sub Button140_Click(sender As Object, e As EventArgs) Handles Button152.Click
        Try
            For X = 0 To DataGridView25.Rows.Count - 1
                DataGridView25.Rows(X).Cells("SelPedido").Value = False
                Application.DoEvents()
            Next
        Catch ex As Exception
            myLog_msgBox("Error desmarcando los pedidos")
        End Try
    End Sub

    Private Sub CheckBox75_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox75.CheckedChanged
        Dim valor As Boolean = CheckBox75.Checked
        ' Items are reached late-bound through Object, so the lowercase "checked" resolves to
        ' ListViewItem.Checked at run time.
        For Each objetoPant In ListView1.Items
            objetoPant.checked = valor
        Next
    End Sub

    ''' <summary>
    ''' Re-imports each checked product from the ERP. Nothing runs until at least one item is
    ''' checked, and the list of synced fields is shown before the import starts.
    ''' </summary>
    Private Sub Button141_Click(sender As Object, e As EventArgs) Handles Button141.Click
        Dim marcado As Boolean = False
        If ListView1.CheckedItems.Count > 0 Then
            marcado = True
        Else
            myLog_msgBox("No se ha marcado ningún producto")
            Exit Sub
        End If
        Dim strAux As String = "Se sincronizarán los siguientes elementos del producto: "
        strAux += vbCrLf & "ATENCIÓN: Productos sin talla y color "
        strAux += vbCrLf & "Código, nombre y codigo de barras del producto."
        strAux += vbCrLf & "Descripción corta y larga."
        strAux += vbCrLf & "Precio y ofertas de las tarifas."
        strAux += vbCrLf & "Peso, stock y medidas."
        strAux += vbCrLf & "Imágenes."
        strAux += vbCrLf & "Palabras de busqueda."
        myLog_msgBox(strAux)
        For X = 0 To ListView1.CheckedItems.Count - 1
            Dim xObjetoPantalla As String = ""
            Try
                xObjetoPantalla = ListView1.CheckedItems.Item(X).Text
                ' The item text is the article code sent to the ERP query. Only the first returned
                ' row is imported; a code with no rows is skipped without a message.
                Using mysellabels As SqlDataReader = myERP.getERP_ArticulosASubir(xObjetoPantalla)
                    If mysellabels.HasRows Then
                        mysellabels.Read()
                        ImportarArticulo(mysellabels)
                    End If
                    mysellabels.Close()
                End Using

            Catch ex As Exception
                ' A failure affects only this article; the loop goes on with the next checked
                ' item.
                myLog_msgBox(String.Format("Error al intentar importar articulo {0}. Se recomienda hacer un subir todo.", xObjetoPantalla))
            End Try
        Next
        myLog_msgBox("Actualizacion de productos completada")
    End Sub
End Class
