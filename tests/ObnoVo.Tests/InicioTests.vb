Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports ObnoVo

''' <summary>
''' The start form Form_inicio2 and the automatic mode, through the form's own handlers,
''' against the hosts of stubs/prestashop/hosts.sh after "hosts.sh config": group 0 in the registry
''' is S50 -> PrestaShop 1.6 on the SQL Server stand-in 127.0.0.1,14330 (COMUNES, sa/sa), shop 0 at
''' http://127.0.0.1:8080; group 1 is Eurowin -> PrestaShop 1.7 on the terminal folder $HOSTS_DIR/terminal;
''' the licence server stand-in refuses every request.
''' </summary>
Public Class InicioTests

    ''' <summary>
    ''' Root of the folders hosts.sh fills, from HOSTS_DIR or the fallback path when unset; this
    ''' class only reads the web stub's request log from it (peticiones.log).
    ''' </summary>
    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    ''' <summary>
    ''' The program's default form instances; assigning Nothing to one of them disposes that
    ''' instance, so the next access through the same property builds a fresh form with a fresh
    ''' Load.
    ''' </summary>
    Private Shared ReadOnly Formularios As Global.ObnoVo.My.MyProject.MyForms = Global.ObnoVo.My.MyProject.Forms

    ''' <summary>The start form as the program opens it (its Load), with message boxes going to the log only.</summary>
    Private Shared Function Abrir() As Form_inicio2
        Dim f As New Form_inicio2()
        ' Show raises Load, which fills ComboBox_Grupos and the group controls from the registry;
        ' every test then reads or drives the form as Load left it.
        f.Show()
        ' Inicio took the test host's command line for options; a start without arguments has none.
        ResultadoComandos = ""
        ' From here on the program's message boxes end up as "MsgBox=" lines in obnovo.log, which
        ' UltimoMensaje reads back.
        modoConsola = True
        Return f
    End Function

    ''' <summary>
    ''' Path under the homedrive variable plus "obnovo", e.g. Carpeta("logs", "obnovo.log") gives
    ''' &lt;homedrive&gt;/obnovo/logs/obnovo.log; Path.Combine throws if homedrive is not set.
    ''' </summary>
    Private Shared Function Carpeta(ParamArray partes As String()) As String
        Return Path.Combine({Environment.GetEnvironmentVariable("homedrive"), "obnovo"}.Concat(partes).ToArray())
    End Function

    Private Shared Function UltimoMensaje() As String
        ' Last with a predicate throws when no line has "MsgBox=", so a handler that logged no
        ' message fails here rather than on the later Contains.
        Return File.ReadAllLines(Carpeta("logs", "obnovo.log")).Last(Function(l) l.Contains("MsgBox="))
    End Function

    <Fact>
    Public Sub Load_LeeLosGruposDelRegistro()
        Using f = Abrir()
            Assert.Equal("Obnovo " & obnovoVersion, f.Text)
            ' Five groups are what "hosts.sh config" writes to the registry; index 0 is group 0,
            ' whose fields fill SyncFrom, SyncTo and S50_ServerSQL below.
            Assert.Equal(5, f.ComboBox_Grupos.Items.Count)
            Assert.Equal("Tienda de pruebas", f.ComboBox_Grupos.Items(0))
            Assert.Equal("S50", f.SyncFrom.Text)
            Assert.Equal("PrestaShop 1.6", f.SyncTo.Text)
            Assert.Equal("127.0.0.1,14330", f.S50_ServerSQL.Text)
            Assert.Same(f.TabPage2, f.TabControl1.SelectedTab)
            ' The shop list shows each shop as "Tienda <n>: host:port", taken from shop 0's
            ' address in the group.
            Assert.Equal("Tienda 0: 127.0.0.1:8080", f.ComboBox_Tiendas.Items(0))
            Assert.False(f.PanelChildConnect.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub InfoLicencia_MuestraElRechazoDelServidor()
        Using f = Abrir()
            Pulsar(f, "btnInfoLicencia_Click")

            Assert.True(f.PanelChildInfoLicencia.Visible)
            ' The page handed to the panel's browser is the server's answer (Mono's WebBrowser keeps none).
            Dim pagina As String = GetType(Form_inicio2).GetField("textoLicencia", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
            Assert.Contains("Licencia denegada", pagina)
            ' A refused licence leaves Licencia_json without an "l_type" token.
            Assert.Null(Licencia_json.SelectToken("l_type"))
            ' The request log of the web stub shows that the program really called the licence URL
            ' rather than failing before it.
            Assert.Contains("http://licenses.example/check.php?", File.ReadAllText(Path.Combine(HostsDir, "web", "peticiones.log")))
        End Using
    End Sub

    <Fact>
    Public Sub GuardarConfig_EnRegistro_SeReleeTrasReiniciar()
        Using f = Abrir()
            ' ItemArray returns a copy of the values, so the Finally block can put row 4 back even
            ' after Button2_Click has changed the row.
            Dim antes As Object() = TablaGrupos.Rows(4).ItemArray
            Try
                f.ComboBox_Grupos.SelectedIndex = 4
                f.TextBox2.Text = "Grupo guardado"
                f.S50_ServerSQL.Text = "servidor4"
                Pulsar(f, "Button2_Click")

                ' Clearing the table and reading the registry again stands in for a restart: the
                ' asserts see only what Button2_Click wrote.
                TablaGrupos.Rows.Clear()
                leerConfiguracionGrupos("registry")
                Assert.Equal("Grupo guardado", TablaGrupos.Rows(4)("NombrePrestashop"))
                Assert.Equal("servidor4", TablaGrupos.Rows(4)("S50_ServerSQL"))
                Assert.Equal("Tienda de pruebas", TablaGrupos.Rows(0)("NombrePrestashop"))
                Assert.Equal(4, CInt(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop").GetValue("grupoactual")))
                ' Under Mono the registry is kept as values.xml files below HOME/.mono/registry,
                ' so the saved name must also appear in that file.
                Assert.Contains("Grupo guardado", File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono", "registry", "CurrentUser", "software", "ew-prestashop", "values.xml")))
            Finally
                ' Restores row 4, the current group 0 and the registry, so later tests open the
                ' form on the configuration hosts.sh wrote.
                TablaGrupos.Rows(4).ItemArray = antes
                GrupoActual = 0
                GuardarConfiguracionGrupos("registry")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LeerGrupos_ElNombreSinNumeroPasaAlGrupo0()
        Using f = Abrir()
            ' Opened writable (True) because the test deletes and sets values in the key.
            Dim clave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop", True)
            Dim antes As Object = clave.GetValue("NombrePrestashop0")
            Try
                ' The value of a version that kept one group, without its number.
                clave.DeleteValue("NombrePrestashop0")
                clave.SetValue("NombrePrestashop", "Grupo antiguo")
                TablaGrupos.Rows.Clear()
                leerConfiguracionGrupos("registry")
                Assert.Equal("Grupo antiguo", TablaGrupos.Rows(0)("NombrePrestashop"))
            Finally
                ' The False argument keeps DeleteValue from throwing if the unnumbered value is
                ' already gone.
                clave.DeleteValue("NombrePrestashop", False)
                clave.SetValue("NombrePrestashop0", antes)
                ' Reading again leaves TablaGrupos matching the restored registry for the tests
                ' that follow.
                TablaGrupos.Rows.Clear()
                leerConfiguracionGrupos("registry")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub GuardarConfig_EnXml_SeReleeDeGruposXml()
        Using f = Abrir()
            Try
                ' Unticking "Guardar en registreria windows" moves the groups to grupos.xml.
                f.GuardarEnRegistreriaWindowsToolStripMenuItem.Checked = False
                f.ComboBox_Grupos.SelectedIndex = 3
                f.TextBox2.Text = "Grupo en xml"
                Pulsar(f, "Button2_Click")

                Assert.True(File.Exists(myDir & "\grupos.xml"))
                TablaGrupos.Rows.Clear()
                leerConfiguracionGrupos("xml")
                ' All five groups reach grupos.xml, not only the edited group 3.
                Assert.Equal(5, TablaGrupos.Rows.Count)
                Assert.Equal("Grupo en xml", TablaGrupos.Rows(3)("NombrePrestashop"))
                ' Group 0's server and shop count come through the xml unchanged.
                Assert.Equal("127.0.0.1,14330", TablaGrupos.Rows(0)("S50_ServerSQL"))
                Assert.Equal(1, CInt(TablaGrupos.Rows(0)("NumeroTiendas")))
            Finally
                ' The setting goes back to the registry and grupos.xml is deleted, so the next
                ' Abrir reads its groups from the registry again.
                Global.ObnoVo.My.MySettingsProperty.Settings.EU_SaveInRegistry = True
                Global.ObnoVo.My.MySettingsProperty.Settings.Save()
                File.Delete(myDir & "\grupos.xml")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Test_ConectaConElSqlServerDelGrupo()
        Using f = Abrir()
            ' MetroButton1_Click is the form's TEST: it connects to the selected group's ERP.
            Pulsar(f, "MetroButton1_Click")

            Assert.Contains("MsgBox=TEST OK", UltimoMensaje())
            ' For group 0 the TEST leaves a Connect_s50 in myERP and the shared Conexion open.
            Assert.IsType(Of Connect_s50)(myERP)
            Assert.Equal(ConnectionState.Open, Conexion.State)
        End Using
    End Sub

    <Fact>
    Public Sub Test_ElGrupoEurowinHallaSuLoginConElDriverDeFoxPro()
        Using f = Abrir()
            ' Servidor is a module value, so it is saved here and put back in the Finally block
            ' for the tests after this one.
            Dim servidorAntes As String = Servidor
            Try
                ' Group 1 is Eurowin on its terminal folder, whose config.ini names EWCOMUNES; the
                ' SQL Server login comes from CFGCLISRV.DBF through the Visual FoxPro driver (stubs/foxpro).
                f.ComboBox_Grupos.SelectedIndex = 1
                ' Runs the TEST on group 1, which is selected above.
                Pulsar(f, "MetroButton1_Click")

                Assert.Contains("MsgBox=TEST OK", UltimoMensaje())
                Assert.IsType(Of Connect_Eurowin)(myERP)
                Assert.Equal({"127.0.0.1,14330", "sa", "EWCOMUNES"}, {Instancia, UsuarioSQL, Comunes})
                Assert.Equal(ConnectionState.Open, Conexion.State)
            Finally
                ' Group 0 again, as its own TEST leaves it; the default start form the lookup read goes.
                f.ComboBox_Grupos.SelectedIndex = 0
                ' A second TEST on group 0 leaves myERP and Conexion set as group 0 would leave
                ' them.
                Pulsar(f, "MetroButton1_Click")
                Servidor = servidorAntes
                ' Disposing the default start form makes the next access through Formularios
                ' create a new one.
                Formularios.Form_inicio2 = Nothing
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CrearEstructuras_CreaLasTablasDeObnovoEnComunes()
        Using f = Abrir()
            ' Runs after Abrir without a TEST, so the handler has to connect by itself to the
            ' group's COMUNES.
            Pulsar(f, "CrearEstructurasToolStripMenuItem_Click")

            Assert.True(EstructurasCreadas)
            ' A separate connection checks the database directly, not through the program's own
            ' connectors.
            Using cn As New SqlConnection("data source=127.0.0.1,14330;initial catalog=COMUNES;uid=sa;pwd=sa;integrated security=no")
                cn.Open()
                Dim cmd As New SqlCommand("select count(*) from Information_Schema.tables where table_name=@tabla", cn)
                cmd.Parameters.AddWithValue("@tabla", "EWPrestaShopCategorias")
                Assert.Equal(1, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CrearEstructuras_TrasTestYCerrarSesionTrabajaEnLaGestionDelGrupo()
        Using f = Abrir(), cn As New SqlConnection("data source=127.0.0.1,14330;initial catalog=COMUNES;uid=sa;pwd=sa;integrated security=no")
            cn.Open()
            ' The default year's row in ejercici names the Gestion database; Trim drops any
            ' padding, and the result looks like [name].dbo.articulo.
            Dim g As String = "[" & New SqlCommand("select conexion from [COMUNES].dbo.ejercici where predet=1", cn).ExecuteScalar().ToString.Trim & "].dbo.articulo"
            ' The name is kept so the Finally block can restore it.
            Dim nombre As String = New SqlCommand("select nombre from " & g & " where codigo='OBS001'", cn).ExecuteScalar().ToString
            ' An article without a name: Crear Estructuras gives it its code.
            Call New SqlCommand("update " & g & " set nombre='' where codigo='OBS001'", cn).ExecuteNonQuery()
            Try
                ' The order is the one being tested: TEST, then closing the session with btnSalir,
                ' then Crear Estructuras, which must still find the group's Gestion database.
                Pulsar(f, "MetroButton1_Click")
                Pulsar(f, "btnSalir_Click")
                Pulsar(f, "CrearEstructurasToolStripMenuItem_Click")

                Assert.Equal("OBS001", New SqlCommand("select nombre from " & g & " where codigo='OBS001'", cn).ExecuteScalar().ToString.Trim)
            Finally
                ' The restore uses a parameter, so any name that was saved is written back
                ' unchanged.
                Dim deshacer As New SqlCommand("update " & g & " set nombre=@nombre where codigo='OBS001'", cn)
                deshacer.Parameters.AddWithValue("@nombre", nombre)
                deshacer.ExecuteNonQuery()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub VerTienda_AbreLaVentanaDelDestinoDelGrupo()
        Using f = Abrir()
            Try
                ' Entering shows Form1 in place of the start form and records shop 0 as
                ' tienda_activa in the registry.
                Pulsar(f, "ButtonEntrar_Click")
                Assert.True(Formularios.Form1.Visible)
                Assert.False(f.Visible)
                Assert.Equal(0, CInt(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop").GetValue("tienda_activa")))
                ' Hiding Form1 lets the next assert prove that the Amazon target does not show it
                ' again.
                Formularios.Form1.Hide()

                ' An Amazon target opens the Amazon window instead of Form1.
                f.SyncTo.SelectedItem = "Amazon"
                Pulsar(f, "ButtonEntrar_Click")
                Assert.False(Formularios.Form1.Visible)
                Assert.True(Formularios.Form_Eurowin_Amazon.Visible)
            Finally
                ' The windows go, and the module's tables their Load filled are empty again, as at the start.
                Formularios.Form_Eurowin_Amazon = Nothing
                Formularios.Form1 = Nothing
                ' Every public shared DataTable of Module_CommonFunctions is reset, which drops
                ' its rows and columns but keeps the instance; FoundationTests relies on
                ' DtCategoriasMultAsign still existing afterwards.
                For Each campo In GetType(Module_CommonFunctions).GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(c) c.FieldType Is GetType(DataTable))
                    CType(campo.GetValue(Nothing), DataTable).Reset()
                Next
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModoAutomatico_TerminaEnLaComprobacionDeLicencia()
        ' The log of this automatic run, in the obnovo logs folder.
        Dim log As String = Carpeta("logs", "stock_0_0_obnovo.log")
        ' Runs the built ObnoVo.exe under mono with the automatic-mode arguments; UseShellExecute
        ' must be False for standard error to be redirected.
        Dim inicio As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ObnoVo.exe") & """ grupo=0 tienda=0 opcio=stock") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Process = Process.Start(inicio)
            ' Standard error is read to its end before WaitForExit, so a full pipe cannot block
            ' the child while the test waits for it.
            Dim errores As String = p.StandardError.ReadToEnd()
            ' Waits for at most 120000 ms (two minutes).
            Assert.True(p.WaitForExit(120000))
            ' The stderr text becomes the failure message if the exit code is not 0.
            Assert.True(p.ExitCode = 0, errores)
        End Using

        Dim texto As String = File.ReadAllText(log)
        Assert.Contains("EJECUCION EN MODO AUTOMATICO", texto)
        ' The run reaches the licence check, fails there, and then hits a NullReferenceException
        ' while handling the option, so the stock option itself never runs.
        Assert.Contains("Error getWeb http://licenses.example/check.php?", texto)
        Assert.Contains("Error en procesar comando opcion: System.NullReferenceException", texto)
        Assert.DoesNotContain("Execucio de Opcion", texto)
    End Sub
End Class
