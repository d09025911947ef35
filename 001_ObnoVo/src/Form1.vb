Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports MetroFramework

Imports System.Deployment.Application
Imports System.ServiceProcess
Imports ObnoVo.Eurowin.EuroWin.BD
Imports ThoughtWorks.QRCode
Imports Newtonsoft.Json.Linq

Imports Newtonsoft.Json

Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Imports System.Security.Cryptography

Imports ObnoVo.MultiIdioma.MultiIdiomaBD
Imports ObnoVo.MW
Imports ObnoVo.WinScp

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button17 As Button
    Friend WithEvents GroupBox4 As GroupBox

    Dim inicializando As Boolean = False
    Dim DtCategoriasTreeview As New DataTable()
    Dim TablaIdiomasAdicionales As New DataTable
    ' Mono 6.8's minor GC misses the last 512-byte card of a large object that does not start on one, losing what only Form1's last fields hold: 512 bytes without references, laid out after them all, keep them out of it.
    Dim relleno As RellenoGC
    <StructLayout(LayoutKind.Sequential, Size:=512)> Private Structure RellenoGC
        Dim b As Byte
    End Structure


    Public todoLastRun As DateTime = Now
    Public stockLastRun As DateTime = Now
    Public pvpLastRun As DateTime = Now
    Public pedidoLastRun As DateTime = Now
    Public facturaLastRun As DateTime = Now
    Public todoRunning As Boolean = False
    Public stockRunning As Boolean = False
    Public pvpRunning As Boolean = False
    Public pedidoRunning As Boolean = False
    Public facturaRunning As Boolean = False
    Public cleanProgessBar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stays True for the whole load and is reset only at the end; an exception escaping one of
        ' the unguarded calls below leaves it True.
        inicializando = True
        Try
            GroupBox26.Text = obnovoVersion
        Catch ex As Exception
            myLog("ERROR en obtener la version ponerla en groupbox26", True, True)
        End Try

        ' The wait form is only shown outside console mode, and the Hide below uses the same
        ' check.
        If modoConsola = False Then
            Form_espere.Show()
        End If
        TabControl3.TabPages.Remove(TabPageOpciones) 'eliminar la seccion multigrupo de las configuraciones
        cargarTextosTiendas(ComboBox10)
        ComboBox10.SelectedIndex = Tienda_activa

        Me.Top = 0
        Button5.Enabled = False 'deshabilitar buscar ficheros
        GUARDAR.Enabled = False 'desabilitar guardar cambios hasta cargar los datos

        Button46.Enabled = True 'activar el scaneo de carpetas de ofertas  
        For Each i In TabControl3.TabPages
            i.Enabled = False ' desactivamos las pestañas de configuraciones antes de cargar
        Next
        TabPage31.Enabled = False
        TabPage32.Enabled = False
        TabPage35.Enabled = False
        ' The window stays disabled until the Try block after inicio, which re-enables it even
        ' if that block throws.
        Me.Enabled = False ' bloquear la app antes de cargar 

        RecuperarTodosValoresConfiguracionEurowin(True)
        recuperarBBDDMysqlPrestashop(True)

        'gestionar activar multiidioma si esta activado
        Try
            If Trim(RecuperarValoresConfiguracion("MultiIdi", False).ToString) = "True" Then
                MultiIdiomaToolStripMenuItem.Visible = True
            Else
                MultiIdiomaToolStripMenuItem.Visible = False
            End If

            ' Any value other than the exact text "True" drops the Icecat tab, which can change
            ' which pages TabControl1 indices 4 to 6 refer to below.
            If Trim(RecuperarValoresConfiguracion("icecat", False).ToString) <> "True" Then
                TabControl1.TabPages.Remove(TabPageIce)
            End If
        Catch ex As Exception
            myLog("Error en activar multiidoma o icecat" & ex.ToString, True, True)
        End Try

        DB_details_save(False)

        ' Lets the wait form and other pending messages paint before inicio runs on the UI thread.
        Application.DoEvents()
        inicio(True)
        Try
            myLog(Now & " Inicio correcto.", True, True)

            ck_sftp_CheckedChanged(sender, e)

            ComboBox10.Enabled = True
            ButtonMultigrupo.Enabled = True

            GroupBox4.Enabled = True
            Me.Enabled = True
            Application.DoEvents()

        Catch ex As Exception
            myLog(ex.ToString, True, True)
        Finally
            Me.Enabled = True
        End Try

        ' Only the licence type "free" disables these; any other type leaves every tab and button
        ' enabled.
        If Licencia_json.SelectToken("l_type") = "free" Then

            Panel_free.Visible = True
            ' ocultar no usar para la version free
            TabControl1.TabPages.Item(4).Enabled = False 'google shopping
            TabControl1.TabPages.Item(5).Enabled = False 'amazon
            TabControl1.TabPages.Item(6).Enabled = False 'BigCommerce
            ' ocultar barra 2 superio
            Button17.Enabled = False 'crm
            'ocultar configuraciones no disponibles
            TabControl3.TabPages.Item(4).Enabled = False 'ebay
            TabControl3.TabPages.Item(5).Enabled = False 'skip
            TabControl3.TabPages.Item(6).Enabled = False 'shopify
            TabControl3.TabPages.Item(7).Enabled = False 'scrapper
            TabControl3.TabPages.Item(8).Enabled = False 'google etc
            TabControl3.TabPages.Item(9).Enabled = False 'banners
            TabPageOpciones.Enabled = False 'costes de envio
            Button4.Enabled = False 'comision bancaria
            Button25.Enabled = False 'pixar
            ComboBox6.Enabled = False 'manejo de cifras
            Button_factures.Enabled = False ' boton facturas
        End If

        Try
            If Parametres.UseDropShipForPrestashop And Trim(Parametres.TablaDropshipParaPrestashop) <> "" Then
                Button_ImportarDropShip.Visible = True
            Else
                Button_ImportarDropShip.Visible = False
            End If
        Catch ex As Exception
            myLog("Error en gestionar Button_ImportarDropShip Visible", True, True)
        End Try

        If modoConsola = False Then
            Form_espere.Hide()
        End If
        Me.Show()
        Try
            ' Download failures are swallowed so that loading still completes and inicializando is
            ' reset.
            WebBrowser_obnovo.DocumentText = Module_CommonFunctions.getWeb("https://obnovo.example/banner.php", "", "")
        Catch
        End Try

        inicializando = False
    End Sub

End Class
