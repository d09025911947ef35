Partial Public Class Form_inicio2
    Inherits System.Windows.Forms.Form

    'Pagina HTML del servidor de licencias, pedida una vez al cargar el formulario
    Private textoLicencia As String = ""
    'Hay cambios en la configuracion de los grupos que aun no se han guardado
    Private gruposCambiados As Boolean = False
    'Ancho del menu lateral abierto (240 en el diseño, escalado con la fuente)
    Private anchoMenu As Integer = 240

#Region "Carga y cierre"

    ''' <summary>
    ''' Start of the program: Inicio reads the groups (and may run the automatic mode and End), then
    ''' the menus, the groups and the licence page are shown over the splash.
    ''' </summary>
    Private Sub Form_inicio2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Raised so the change handlers that fire while Inicio, cargarGrupos and mostrarGrupo fill
        ' the controls and menu checks do not write back into TablaGrupos, set gruposCambiados or
        ' save settings; it is lowered only at the end, once every control holds its loaded value.
        initializing = True
        Inicio()
        Me.Text = "Obnovo " & obnovoVersion

        ' The menu checks are set while initializing is True, so their CheckedChanged handlers
        ' exit at once instead of saving My.Settings again and, for the registry item, calling
        ' guardarGrupos.
        GuardarEnRegistreriaWindowsToolStripMenuItem.Checked = My.Settings.EU_SaveInRegistry
        RegistrarAccionesEnObnovologToolStripMenuItem.Checked = My.Settings.EU_LogActivado
        LogDelSQLToolStripMenuItem.Checked = My.Settings.EU_LogSQLActivado
        RegistrarPerformanceSQLToolStripMenuItem.Checked = My.Settings.EU_SQLPerformance

        ' cargarGrupos runs first because it pulls GrupoActual back into range. For example, 5
        ' with three groups becomes 0. mostrarGrupo then uses GrupoActual as a row index.
        cargarGrupos()
        mostrarGrupo(Tienda_activa)

        ' Requested once and cached; btnInfoLicencia_Click only puts the cached text into the
        ' browser.
        textoLicencia = Informacion_Licencia()

        ' Passing Nothing to both helpers hides every child panel and every side bar, leaving the
        ' splash.
        mostrarPanel(Nothing)
        PanelConectarSubmenu.Visible = False
        marcarBoton(Nothing)
        initializing = False
    End Sub

    ''' <summary>As Form1 on closing: pending group changes and settings are saved, then the program ends.</summary>
    Private Sub Form_inicio2_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' A failure in either save is logged and the program still ends; Conexion.Close is reached
        ' only if both saves succeed.
        Try
            ' Only when an edit has been made since the last successful guardarGrupos or reload.
            If gruposCambiados Then guardarGrupos()
            My.Settings.Save()
            Conexion.Close()
        Catch ex As Exception
            myLog("Error en Form_inicio2_Closed " & ex.ToString, True, True)
        End Try
        End
    End Sub

#End Region

#Region "Menu lateral"

    Private Sub btnConectar_Click(sender As Object, e As EventArgs) Handles btnConectar.Click
        ' The submenu toggles, but the first bar is marked whether it opens or closes.
        PanelConectarSubmenu.Visible = Not PanelConectarSubmenu.Visible
        marcarBoton(PanelLateral1)
    End Sub

    ''' <summary>The group panel, on the selected group; with none selected, on the first one not configured.</summary>
    Private Sub btnNewGroup_Click(sender As Object, e As EventArgs) Handles btnNewGroup.Click
        ' With no group selected, the first row with both RutaTerminal and S50_ServerSQL empty is
        ' selected. Setting SelectedIndex runs ComboBox_Grupos_SelectedIndexChanged, which sets
        ' GrupoActual, drops the old connections and shows that group. If every row has one of the
        ' two, nothing is selected.
        If ComboBox_Grupos.SelectedIndex < 0 Then
            For X = 0 To TablaGrupos.Rows.Count - 1
                If TablaGrupos.Rows(X)("RutaTerminal") = "" And TablaGrupos.Rows(X)("S50_ServerSQL") = "" Then
                    ComboBox_Grupos.SelectedIndex = X
                    Exit For
                End If
            Next
        End If
        mostrarPanel(PanelChildNuevaConexion)
    End Sub

    Private Sub btnConnectToGroup_Click(sender As Object, e As EventArgs) Handles btnConnectToGroup.Click
        ' The bounds checks keep an index the combos cannot hold from throwing. An assignment that
        ' changes the index runs that combo's SelectedIndexChanged handler.
        If GrupoActual < ComboBox_Grupos.Items.Count Then ComboBox_Grupos.SelectedIndex = GrupoActual
        If Tienda_activa < ComboBox_Tiendas.Items.Count Then ComboBox_Tiendas.SelectedIndex = Tienda_activa
        mostrarPanel(PanelChildConnect)
    End Sub

    Private Sub btnInfoLicencia_Click(sender As Object, e As EventArgs) Handles btnInfoLicencia.Click
        marcarBoton(PanelLateral2)
        ' The cached page from the load is shown; the licence server is not asked again.
        WebBrowser_infoLic.DocumentText = textoLicencia
        mostrarPanel(PanelChildInfoLicencia)
    End Sub

    ''' <summary>Log out: the connections of the group are forgotten and the splash comes back.</summary>
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        marcarBoton(PanelLateral3)
        ' Forgets every connection object, so the next Ver Tienda or TEST builds them again from
        ' the group's fields.
        reiniciarEstado()
        PanelConectarSubmenu.Visible = False
        mostrarPanel(Nothing)
    End Sub

    Private Sub btnMenuDropDown_Click(sender As Object, e As EventArgs) Handles btnMenuDropDown.Click
        ' A width above the button's means the menu is open. Its current width is kept as the
        ' reopening target, so a font-scaled width is restored rather than the 240 default.
        If PanelLateralSideMenu.Width > btnMenuDropDown.Width Then
            anchoMenu = PanelLateralSideMenu.Width
            tmOcultarMenu.Start()
        Else
            tmMostrarMenu.Start()
        End If
    End Sub

    ''' <summary>The menu closes down to its button (59 wide in the design).</summary>
    Private Sub tmOcultarMenu_Tick(sender As Object, e As EventArgs) Handles tmOcultarMenu.Tick
        ' Steps of 20 per tick, with the last one clamped. For example, 240 goes to 220, 200 … 60;
        ' the next step gives 40, which is clamped to 59 and stops the timer after ten ticks.
        PanelLateralSideMenu.Width -= 20
        If PanelLateralSideMenu.Width <= btnMenuDropDown.Width Then
            PanelLateralSideMenu.Width = btnMenuDropDown.Width
            tmOcultarMenu.Stop()
        End If
    End Sub

    Private Sub tmMostrarMenu_Tick(sender As Object, e As EventArgs) Handles tmMostrarMenu.Tick
        ' Opening mirrors closing: 59 goes to 79 … 239; the next step gives 259, which is clamped
        ' to anchoMenu (240) and stops the timer.
        PanelLateralSideMenu.Width += 20
        If PanelLateralSideMenu.Width >= anchoMenu Then
            PanelLateralSideMenu.Width = anchoMenu
            tmMostrarMenu.Stop()
        End If
    End Sub

#End Region

#Region "Conectarse a una tienda"

    Private Sub ComboBox_Grupos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Grupos.SelectedIndexChanged
        ' Skips the changes made by cargarGrupos and mostrarGrupo themselves, and the -1 left when
        ' the list is cleared.
        If initializing Or ComboBox_Grupos.SelectedIndex < 0 Then Exit Sub
        GrupoActual = ComboBox_Grupos.SelectedIndex
        ' The previous group's connection state must be dropped before the new group's fields are
        ' shown.
        reiniciarEstado()
        ' Opens the group on its TiendaDefecto column; mostrarGrupo turns an out-of-range shop
        ' into 0.
        mostrarGrupo(TablaGrupos.Rows(GrupoActual)("TiendaDefecto"))
    End Sub

    Private Sub ComboBox_Tiendas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Tiendas.SelectedIndexChanged
        ' Not guarded by initializing, so Tienda_activa always follows the combo, including during
        ' loading.
        If ComboBox_Tiendas.SelectedIndex < 0 Then Exit Sub
        Tienda_activa = ComboBox_Tiendas.SelectedIndex
        ' The flag is saved and restored, not simply reset. Writing the name box therefore does
        ' not store the same name again or mark a change, and a caller that was already
        ' initializing stays so.
        Dim estaba As Boolean = initializing
        initializing = True
        TextBox_NombreTienda.Text = TablaGrupos.Rows(GrupoActual)("NombreTienda" & Tienda_activa).ToString
        initializing = estaba
        ' The configuration values are emptied on every shop change, so nothing read for the
        ' previous shop carries over.
        ValoresConfiguracion.Clear()
    End Sub

    Private Sub TextBox_NombreTienda_TextChanged(sender As Object, e As EventArgs) Handles TextBox_NombreTienda.TextChanged
        If initializing Then Exit Sub
        ' The column is "NombreTienda" plus the shop index, for example NombreTienda2 for the
        ' third shop.
        TablaGrupos.Rows(GrupoActual)("NombreTienda" & Tienda_activa) = TextBox_NombreTienda.Text
        gruposCambiados = True
        ' Raised while the shop combo's texts are rebuilt, so handlers fired by the rebuild do not
        ' write back. It is then set to False rather than restored.
        initializing = True
        cargarTextosTiendas(ComboBox_Tiendas)
        initializing = False
    End Sub

    ''' <summary>
    ''' "Ver Tienda": the ERP of the group is connected and must hold Obnovo's configuration (else
    ''' the structures are offered); then the window of the group's target opens in place of this one.
    ''' </summary>
    Private Sub ButtonEntrar_Click(sender As Object, e As EventArgs) Handles ButtonEntrar.Click
        Try
            ' Runs before the ERP test, whatever the test's result.
            GuardarGrupoYTiendaActivos()
            ' If the ERP lacks Obnovo's configuration, the user is asked whether to create it.
            ' Answering No leaves this window as it is. Answering Yes creates the structures and
            ' tests again; a second failure returns without opening anything.
            If Not testERP() Then
                If myLog_msgBox("No se ha encontrado la configuración de Obnovo en el ERP del grupo " & TablaGrupos.Rows(GrupoActual)("NombrePrestashop") & ". ¿Desea crear las estructuras?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                CrearEstructurasToolStripMenuItem_Click(sender, e)
                If Not testERP() Then Exit Sub
            End If

            ' SyncTo is compared in lower case, so a stored value with different capitals still
            ' matches.
            Select Case LCase(TablaGrupos.Rows(GrupoActual)("SyncTo"))
                Case "prestashop 1.6", "prestashop 1.7"
                    ' A failed shop-database test only warns; Form1 still opens.
                    If Not testMysql() Then myLog_msgBox("No se ha podido conectar con la base de datos de la tienda. Revise su configuración FTP y MySQL.")
                    Form1.Show()
                Case "amazon"
                    Form_Eurowin_Amazon.Show()
                Case Else
                    ' An unknown target returns before Me.Hide, so this window stays in front.
                    myLog_msgBox("La sincronización con " & TablaGrupos.Rows(GrupoActual)("SyncTo") & " no está disponible.")
                    Exit Sub
            End Select
            ' Hidden, not closed: closing runs Form_inicio2_Closed, which ends the program.
            Me.Hide()
        Catch ex As Exception
            myLog("Error en ButtonEntrar_Click " & ex.ToString, True, True)
        End Try
    End Sub

#End Region

#Region "Configuracion del grupo"

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If initializing Then Exit Sub
        ' The group's name is also its text in the groups combo. The item is replaced under
        ' initializing so ComboBox_Grupos_SelectedIndexChanged does not reset the connection
        ' state.
        TablaGrupos.Rows(GrupoActual)("NombrePrestashop") = TextBox2.Text
        gruposCambiados = True
        initializing = True
        ComboBox_Grupos.Items(GrupoActual) = TextBox2.Text
        initializing = False
    End Sub

    Private Sub SyncFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SyncFrom.SelectedIndexChanged
        ' The tab follows SyncFrom even while initializing; only writing into the row is guarded.
        TabControl1.SelectedTab = IIf(SyncFrom.Text = "Eurowin", TabPage1, TabPage2)
        If initializing Then Exit Sub
        TablaGrupos.Rows(GrupoActual)("SyncFrom") = SyncFrom.Text
        gruposCambiados = True
    End Sub

    Private Sub SyncTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SyncTo.SelectedIndexChanged
        If initializing Then Exit Sub
        TablaGrupos.Rows(GrupoActual)("SyncTo") = SyncTo.Text
        gruposCambiados = True
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If initializing Then Exit Sub
        TablaGrupos.Rows(GrupoActual)("RutaTerminal") = TextBox1.Text
        gruposCambiados = True
        ' A new terminal path drops Instancia and the cached PwdSQL, so nothing derived from the
        ' old path is kept for the next connection.
        Instancia = Nothing
        PwdSQL = ""
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        If initializing Then Exit Sub
        TablaGrupos.Rows(GrupoActual)("PasswordSQL") = TextBox3.Text
        gruposCambiados = True
        ' The cached PwdSQL is emptied so the next connection uses the new password.
        PwdSQL = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The dialog opens at the current path. Cancel leaves the box untouched; OK sets the text,
        ' which stores it through TextBox1_TextChanged.
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub TextboxGrupoEmpresa_TextChanged(sender As Object, e As EventArgs) Handles TextboxGrupoEmpresa.TextChanged
        If initializing Then Exit Sub
        TablaGrupos.Rows(GrupoActual)("GrupoEmpresa") = TextboxGrupoEmpresa.Text
        gruposCambiados = True
    End Sub

    ''' <summary>Each of the four boxes is named as the column of TablaGrupos it holds.</summary>
    Private Sub S50_TextChanged(sender As Object, e As EventArgs) Handles S50_ServerSQL.TextChanged, S50_catalog.TextChanged, S50_userSQL.TextChanged, S50_pwdSQL.TextChanged
        If initializing Then Exit Sub
        ' The box's Name is used as the column name, so a box whose name has no matching column
        ' makes this write fail.
        TablaGrupos.Rows(GrupoActual)(sender.Name) = sender.Text
        gruposCambiados = True
    End Sub

    Private Sub CheckBox_S50_userwindows_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_S50_userwindows.CheckedChanged
        ' The enabled state updates even while loading, so a loaded group shows its user and
        ' password boxes correctly.
        S50_userSQL.Enabled = Not CheckBox_S50_userwindows.Checked
        S50_pwdSQL.Enabled = Not CheckBox_S50_userwindows.Checked
        If initializing Then Exit Sub
        ' Stored as the text "True" or "False"; mostrarGrupo reads it back by comparing with
        ' "True".
        TablaGrupos.Rows(GrupoActual)("S50_userwindows") = IIf(CheckBox_S50_userwindows.Checked, "True", "False")
        gruposCambiados = True
    End Sub

    ''' <summary>"TEST": the connection to the group's ERP and Obnovo's configuration in it.</summary>
    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        ' The cached connections are cleared so the test uses the fields as they stand now.
        reiniciarEstado()
        If testERP() Then
            ' On success the shops are read from the ERP and the shop combo's texts rebuilt, with
            ' initializing raised so the rebuild writes nothing back.
            myEU.RecuperarTiendas()
            initializing = True
            cargarTextosTiendas(ComboBox_Tiendas)
            initializing = False
            myLog_msgBox("TEST OK: conexión correcta con " & TablaGrupos.Rows(GrupoActual)("S50_ServerSQL") & " " & Comunes)
        Else
            myLog_msgBox("TEST KO: no se ha podido conectar con el ERP o no contiene la configuración de Obnovo (Configuracion > Crear Estructuras). Revise el log.")
        End If
    End Sub

    ''' <summary>":::": the SQL Servers of the network, or the databases of the server written, to pick one.</summary>
    Private Sub MetroButton2_Click(sender As Object, e As EventArgs) Handles MetroButton2.Click
        Dim menu As New ContextMenuStrip
        Dim destino As TextBox = S50_catalog
        Try
            ' With no server written, the menu lists the SQL Servers found on the network. Each
            ' entry is "server\instance", or just the server when it has no instance name, and a
            ' pick fills S50_ServerSQL.
            If S50_ServerSQL.Text.Trim = "" Then
                destino = S50_ServerSQL
                For Each fila As DataRow In Sql.SqlDataSourceEnumerator.Instance.GetDataSources().Rows
                    menu.Items.Add(fila("ServerName") & IIf(fila("InstanceName").ToString = "", "", "\" & fila("InstanceName").ToString))
                Next
            Else
                ' With a server written, the connection always uses the user and password typed in
                ' the boxes. The menu lists that server's databases by name, and a pick fills
                ' S50_catalog.
                Using cn As New SqlClient.SqlConnection("data source=" & S50_ServerSQL.Text.Trim & ";uid=" & S50_userSQL.Text.Trim & "; pwd=" & S50_pwdSQL.Text.Trim & "; integrated security=no")
                    cn.Open()
                    Dim dr As SqlClient.SqlDataReader = New SqlClient.SqlCommand("select name from master.dbo.sysdatabases order by name", cn).ExecuteReader()
                    Do While dr.Read
                        menu.Items.Add(dr("name").ToString)
                    Loop
                    dr.Close()
                End Using
            End If
        Catch ex As Exception
            ' After an error the menu is still shown, holding whatever was added before the
            ' failure.
            myLog("Error en MetroButton2_Click " & ex.ToString, True, True)
        End Try
        ' Writing the pick into the box runs S50_TextChanged, which stores it in the group's row.
        AddHandler menu.ItemClicked, Sub(s, ev) destino.Text = ev.ClickedItem.Text
        menu.Show(MetroButton2, New Point(0, MetroButton2.Height))
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Switches between masked and plain text; ChrW(0) means no mask character.
        S50_pwdSQL.PasswordChar = IIf(S50_pwdSQL.PasswordChar = "*"c, ChrW(0), "*"c)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, GuardarConfigToolStripMenuItem.Click
        guardarGrupos()
    End Sub

    ''' <summary>"Salir" of the group panel: unsaved changes are dropped, the groups are read again.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The rows are emptied and read again from the store chosen by EU_SaveInRegistry, which
        ' discards every unsaved edit.
        TablaGrupos.Rows.Clear()
        If My.Settings.EU_SaveInRegistry Then
            leerConfiguracionGrupos("registry")
        Else
            leerConfiguracionGrupos("xml")
        End If
        gruposCambiados = False
        cargarGrupos()
        ' cargarGrupos has already pulled GrupoActual into range; mostrarGrupo does the same for
        ' Tienda_activa.
        mostrarGrupo(Tienda_activa)
        mostrarPanel(Nothing)
    End Sub

#End Region

#Region "Menu Configuracion"

    ''' <summary>As Form1's button: Obnovo's tables in the group's ERP, connecting it first if needed.</summary>
    Private Sub CrearEstructurasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrearEstructurasToolStripMenuItem.Click
        ' The result of testERP is not checked here; an exception from crearEstructuras below is
        ' caught and shown.
        If IsNothing(myERP) Then testERP()
        ' The wait window is used only outside console mode, and it is hidden afterwards whether
        ' creation succeeded or failed.
        If (Not modoConsola) Then Form_espere.Show()
        Try
            Call myERP.crearEstructuras(True)
            ' Set only when crearEstructuras returns without an exception.
            EstructurasCreadas = True
        Catch ex As Exception
            myLog_msgBox("Error en llamar al crearEstructuras(true). " & ex.ToString())
        End Try
        If (Not modoConsola) Then Form_espere.Hide()
    End Sub

    Private Sub GuardarEnRegistreriaWindowsToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles GuardarEnRegistreriaWindowsToolStripMenuItem.CheckedChanged
        If initializing Then Exit Sub
        My.Settings.EU_SaveInRegistry = GuardarEnRegistreriaWindowsToolStripMenuItem.Checked
        My.Settings.Save()
        ' The groups are saved at once into the newly chosen store, which guardarGrupos reads from
        ' the setting just saved.
        guardarGrupos()
    End Sub

    Private Sub RegistrarAccionesEnObnovologToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles RegistrarAccionesEnObnovologToolStripMenuItem.CheckedChanged
        If initializing Then Exit Sub
        My.Settings.EU_LogActivado = RegistrarAccionesEnObnovologToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    Private Sub LogDelSQLToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LogDelSQLToolStripMenuItem.CheckedChanged
        If initializing Then Exit Sub
        My.Settings.EU_LogSQLActivado = LogDelSQLToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    Private Sub RegistrarPerformanceSQLToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles RegistrarPerformanceSQLToolStripMenuItem.CheckedChanged
        If initializing Then Exit Sub
        My.Settings.EU_SQLPerformance = RegistrarPerformanceSQLToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    Private Sub AnyWhereToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnyWhereToolStripMenuItem.Click
        Try
            ' The executable is launched by name; if that fails, the download page opens in the
            ' default browser, and a second failure is only logged.
            Process.Start("AnyDesk.exe")
        Catch
            Try
                Process.Start("https://anydesk.com/es/downloads")
            Catch ex As Exception
                myLog(ex.ToString(), True, True)
            End Try
        End Try
    End Sub

    Private Sub DescargarObnovoLatestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DescargarObnovoLatestToolStripMenuItem.Click
        Try
            Process.Start("http://descargas.example/actualizaciones/obnovo/ObnoVo.application")
        Catch ex As Exception
            myLog(ex.ToString(), True, True)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AyudaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaToolStripMenuItem.Click
        Try
            Process.Start("http://www.manual-vendor.example/Manual.pdf")
        Catch ex As Exception
            myLog(ex.ToString(), True, True)
        End Try
    End Sub

    Private Sub ACercaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ACercaToolStripMenuItem.Click
        Dim tipo As String = ""
        Try
            ' A missing l_type token, or no licence JSON at all, makes this line throw, and the
            ' type is then shown as "sin licencia".
            tipo = Licencia_json.SelectToken("l_type").ToString
        Catch
            tipo = "sin licencia"
        End Try
        myLog_msgBox("Obnovo " & obnovoVersion & vbCrLf & "Actualización: " & FechaActualizacion & vbCrLf & "Licencia: " & myLicencia & " (" & tipo & ")")
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form_licencias.Show()
    End Sub

#End Region

    ''' <summary>The Amazon feed sent by the automatic mode: its result is asked for once.</summary>
    Private Sub timerSlow_Tick(sender As Object, e As EventArgs) Handles timerSlow.Tick
        ' Stopped first, so each Start gives a single check.
        timerSlow.Stop()
        If theAmazonFeedID = "" Then Exit Sub
        Try
            myLog("Resultado del feed de Amazon " & theAmazonFeedID, True, True)
            getFeedXML(theAmazonFeedID, False)
        Catch ex As Exception
            myLog("Error en timerSlow_Tick " & ex.ToString, True, True)
        End Try
        ' Cleared even when the request failed, so the same feed is not asked for again.
        theAmazonFeedID = ""
    End Sub

#Region "Auxiliares"

    ''' <summary>What was connected for the previous group is forgotten, so the next one connects anew.</summary>
    Private Sub reiniciarEstado()
        Instancia = Nothing
        PwdSQL = ""
        ' Every object tied to the previous group's connection is set to Nothing, and the
        ' configuration values are emptied with them.
        Gestion = Nothing
        ValoresConfiguracion.Clear()
        myERP = Nothing
        myEU = Nothing
        myeShop = Nothing
    End Sub

    Private Sub guardarGrupos()
        Try
            If My.Settings.EU_SaveInRegistry Then
                GuardarConfiguracionGrupos("registry")
            Else
                GuardarConfiguracionGrupos("xml")
            End If
            ' Cleared only after a successful save, so after a failure closing the form tries to
            ' save again.
            gruposCambiados = False
        Catch ex As Exception
            myLog_msgBox("Error guardando la configuración de los grupos. " & ex.ToString)
        End Try
    End Sub

    ''' <summary>The groups combo from TablaGrupos, on GrupoActual.</summary>
    Private Sub cargarGrupos()
        ' The previous flag is kept so a caller that is already initializing stays so. While it is
        ' raised, clearing and refilling the combo does not run the group-change logic.
        Dim estaba As Boolean = initializing
        initializing = True
        ComboBox_Grupos.Items.Clear()
        For Each fila As DataRow In TablaGrupos.Rows
            ComboBox_Grupos.Items.Add(fila("NombrePrestashop").ToString)
        Next
        ' An out-of-range GrupoActual falls back to 0. For example, 4 with three groups becomes 0.
        If GrupoActual < 0 Or GrupoActual >= ComboBox_Grupos.Items.Count Then GrupoActual = 0
        ' With an empty table nothing is selected and GrupoActual stays 0.
        If ComboBox_Grupos.Items.Count > 0 Then ComboBox_Grupos.SelectedIndex = GrupoActual
        initializing = estaba
    End Sub

    ''' <summary>The fields of the group panel and the shops of GrupoActual, on the given shop.</summary>
    Private Sub mostrarGrupo(tienda As Integer)
        ' An empty table, or an index past the last row, leaves the fields as they are.
        If GrupoActual >= TablaGrupos.Rows.Count Then Exit Sub
        Dim estaba As Boolean = initializing
        initializing = True
        Dim fila As DataRow = TablaGrupos.Rows(GrupoActual)
        TextBox2.Text = fila("NombrePrestashop").ToString
        ' FindStringExact returns -1 for a value that is not in the list, which leaves nothing
        ' selected.
        SyncFrom.SelectedIndex = SyncFrom.FindStringExact(fila("SyncFrom").ToString)
        SyncTo.SelectedIndex = SyncTo.FindStringExact(fila("SyncTo").ToString)
        TextBox1.Text = fila("RutaTerminal").ToString
        TextBox3.Text = fila("PasswordSQL").ToString
        TextboxGrupoEmpresa.Text = fila("GrupoEmpresa").ToString
        S50_ServerSQL.Text = fila("S50_ServerSQL").ToString
        S50_catalog.Text = fila("S50_catalog").ToString
        S50_userSQL.Text = fila("S50_userSQL").ToString
        S50_pwdSQL.Text = fila("S50_pwdSQL").ToString
        CheckBox_S50_userwindows.Checked = (fila("S50_userwindows").ToString = "True")
        ' Here the source is compared in lower case, unlike the exact text used in
        ' SyncFrom_SelectedIndexChanged.
        TabControl1.SelectedTab = IIf(LCase(fila("SyncFrom").ToString) = "eurowin", TabPage1, TabPage2)

        cargarTextosTiendas(ComboBox_Tiendas)
        ' An out-of-range shop falls back to 0. For example, shop 3 when the combo holds two shops
        ' becomes 0.
        If tienda < 0 Or tienda >= ComboBox_Tiendas.Items.Count Then tienda = 0
        ComboBox_Tiendas.SelectedIndex = tienda
        ' Set here as well, because assigning the same SelectedIndex does not fire the shop
        ' handler.
        Tienda_activa = tienda
        TextBox_NombreTienda.Text = fila("NombreTienda" & tienda).ToString
        initializing = estaba
    End Sub

    ''' <summary>One child panel over the splash, or none (the splash).</summary>
    Private Sub mostrarPanel(panel As Panel)
        ' Exactly one panel is visible when a panel is given; with Nothing all three are hidden.
        For Each p As Panel In {PanelChildNuevaConexion, PanelChildConnect, PanelChildInfoLicencia}
            p.Visible = p Is panel
        Next
        ' Brought to the front so the chosen panel covers the splash.
        If Not IsNothing(panel) Then panel.BringToFront()
    End Sub

    ''' <summary>The bar beside the side menu button last pressed.</summary>
    Private Sub marcarBoton(barra As Panel)
        ' Only the given bar stays visible; Nothing hides all three.
        For Each p As Panel In {PanelLateral1, PanelLateral2, PanelLateral3}
            p.Visible = p Is barra
        Next
    End Sub

#End Region

End Class
