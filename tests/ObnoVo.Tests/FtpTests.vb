Imports System.IO
Imports System.Windows.Forms
Imports ObnoVo
Imports Xunit

''' <summary>
''' Transfers with the shop through the program's own routines, against the hosts that
''' stubs/prestashop/hosts.sh starts: FTP 127.0.0.1:2121 and SFTP 127.0.0.2:22 (user shop/shop), both
''' rooted at $HOSTS_DIR/www, whose config/settings.inc.php names database prestashop, user shop/shop,
''' prefix ps_ on 127.0.0.1.
''' </summary>
Public Class FtpTests
    Implements IDisposable

    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    Private Shared ReadOnly Docroot As String = Path.Combine(HostsDir, "www")

    ' What a test changes in the program's module state, put back by Dispose for the tests after it.
    Private ReadOnly valoresAnteriores As New Dictionary(Of String, Tuple(Of Boolean, String))
    Private ReadOnly estadoAnterior As Object() = {modoConsola, Servidor, myEU, myeShop, ServidorBBDD, UsuarioBBDD, ContrasenaBBDD, BBDD, PrefijoTablasBBDD}
    Private ReadOnly creadas As New List(Of String)

    ''' <summary>
    ''' The shop settings the routines read with RecuperarValoresConfiguracion, put in the program's
    ''' in-memory cache of them (ValoresConfiguracion) with its own updateValorConfiguracion.
    ''' </summary>
    Private Sub Configurar(sftp As Boolean, carpeta As String)
        modoConsola = True
        If myEU Is Nothing Then myEU = New connect_Obnovo_Database(Nothing, Nothing)
        Dim valores As New Dictionary(Of String, String) From {{"SFTP", If(sftp, "True", "False")}, {"CarpetaFtpECommerce", carpeta},
            {"UsuarioFtpECommerce", "shop"}, {"PwdFtpECommerce", "shop"}, {"mysqlcharset", ""}, {"id_shop", "1"}, {"id_shop_group", "0"}}
        For Each valor In valores
            Dim clave As String = valor.Key & Tienda_activa
            If Not valoresAnteriores.ContainsKey(clave) Then
                valoresAnteriores(clave) = Tuple.Create(ValoresConfiguracion.ContainsKey(clave), If(ValoresConfiguracion.ContainsKey(clave), ValoresConfiguracion(clave), Nothing))
            End If
            updateValorConfiguracion(valor.Key, valor.Value)
        Next
    End Sub

    ''' <summary>
    ''' A new folder of the docroot, with the given subfolder, standing for a shop of its own: its
    ''' address goes in CarpetaFtpECommerce, so a test sees only what it made.
    ''' </summary>
    Private Function TiendaDePrueba(nombre As String, subcarpeta As String) As String
        Dim tienda As String = "ftp" & nombre & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Directory.CreateDirectory(Path.Combine(Docroot, tienda, subcarpeta))
        Directory.CreateDirectory(Path.Combine(HostsDir, "temp", tienda))
        creadas.Add(Path.Combine(Docroot, tienda))
        creadas.Add(Path.Combine(HostsDir, "temp", tienda))
        Return tienda
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each carpeta In creadas
            If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        Next
        For Each anterior In valoresAnteriores
            If anterior.Value.Item1 Then ValoresConfiguracion(anterior.Key) = anterior.Value.Item2 Else ValoresConfiguracion.Remove(anterior.Key)
        Next
        modoConsola = estadoAnterior(0) : Servidor = estadoAnterior(1) : myEU = estadoAnterior(2) : myeShop = estadoAnterior(3)
        ServidorBBDD = estadoAnterior(4) : UsuarioBBDD = estadoAnterior(5) : ContrasenaBBDD = estadoAnterior(6) : BBDD = estadoAnterior(7) : PrefijoTablasBBDD = estadoAnterior(8)
    End Sub

    <Fact>
    Public Sub RecuperarBBDDMysqlPrestashop_LeeSettingsIncPorFtp()
        Configurar(False, "ftp://127.0.0.1:2121")

        Assert.Equal("server=127.0.0.1;user id=shop; password=shop; database=prestashop; pooling=false", recuperarBBDDMysqlPrestashop(True))
        Assert.Equal("ps_", PrefijoTablasBBDD)
    End Sub

    <Fact>
    Public Sub RecuperarBBDDMysqlPrestashop_LeeSettingsIncPorSftp()
        ' A local database server in settings.inc.php is replaced by the host of CarpetaFtpECommerce.
        Configurar(True, "127.0.0.2")

        Assert.Equal("server=127.0.0.2;user id=shop; password=shop; database=prestashop; pooling=false", recuperarBBDDMysqlPrestashop(True))
        Assert.Equal("ps_", PrefijoTablasBBDD)
    End Sub

    <Fact>
    Public Sub RecuperarBBDDMysqlPrestashop_SinSettingsIncLeeParametersDePrestashop17()
        ' A 1.7 shop has no config/settings.inc.php: the failed download sends the routine to
        ' app/config/parameters.php.
        Dim tienda As String = TiendaDePrueba("ps17", Path.Combine("app", "config"))
        File.WriteAllText(Path.Combine(Docroot, tienda, "app", "config", "parameters.php"),
            "<?php return array (" & vbLf & "  'parameters' => " & vbLf & "  array (" & vbLf &
            "    'database_host' => 'localhost'," & vbLf & "    'database_port' => ''," & vbLf &
            "    'database_name' => 'tienda17'," & vbLf & "    'database_user' => 'usuario17'," & vbLf &
            "    'database_password' => 'clave17'," & vbLf & "    'database_prefix' => 'ps17_'," & vbLf & "  )," & vbLf & ");" & vbLf)
        Configurar(False, "ftp://127.0.0.1:2121/" & tienda)

        Assert.Equal("server=127.0.0.1;user id=usuario17; password=clave17; database=tienda17; pooling=false", recuperarBBDDMysqlPrestashop(True))
        Assert.Equal("ps17_", PrefijoTablasBBDD)
    End Sub

    <Fact>
    Public Sub SubirLogo_SubeLaImagenAlServidor()
        Dim tienda As String = TiendaDePrueba("logo", "img")
        Dim logo As String = Path.Combine(HostsDir, "temp", tienda, "logo.jpg")
        Using imagen As New Drawing.Bitmap(4, 4)
            imagen.Save(logo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Configurar(False, "ftp://127.0.0.1:2121/" & tienda)

        Using formulario As New Form1
            formulario.TextBox92.Text = logo
            formulario.TextBox93.Text = "img/logo.jpg"
            Pulsar(formulario, "Button127_Click", formulario.Button127)
        End Using

        Assert.Equal(File.ReadAllBytes(logo), File.ReadAllBytes(Path.Combine(Docroot, tienda, "img", "logo.jpg")))
    End Sub

    <Fact>
    Public Sub AddCategoriesToMenu_BorraLaCacheDelMenuEnElServidor()
        Configurar(False, "ftp://127.0.0.1:2121")
        Dim cache As String = Path.Combine(Docroot, "var", "cache", "prod", "ps_mainmenu", "1", "MOD_BLOCKTOPMENU_MENU_JSON_1_1_1.json")
        Directory.CreateDirectory(Path.GetDirectoryName(cache))
        File.WriteAllText(cache, "{}")

        myeShop = New Connect_Prestashop17
        myeShop.AddCategoriesToMenu(New List(Of String) From {"2"})

        Assert.False(File.Exists(cache))
    End Sub

    <Fact>
    Public Sub BackupArchivosServidorFtp_CopiaElArbolDeLaTienda()
        Dim tienda As String = TiendaDePrueba("backup", Path.Combine("img", "c"))
        Dim ficheros As New Dictionary(Of String, Byte()) From {
            {"index.php", Text.Encoding.ASCII.GetBytes("<?php")},
            {"img/p/1/1-home.jpg", New Byte() {255, 216, 255, 224, 0, 16, 13, 10, 0}},
            {"img/p/1/2/12 large.jpg", New Byte(70000) {}},
            {"download/vacio.txt", New Byte() {}}}
        For Each f In ficheros
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Docroot, tienda, f.Key)))
            File.WriteAllBytes(Path.Combine(Docroot, tienda, f.Key), f.Value)
        Next
        Dim destino As String = Path.Combine(HostsDir, "temp", tienda)
        Configurar(False, "ftp://127.0.0.1:2121/" & tienda)

        ' The handler opens the folder dialog on Servidor; the dialog is accepted (OK) as soon as it
        ' opens, so it keeps that folder.
        Servidor = destino
        Using formulario As New Form1, cerrarDialogo As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler cerrarDialogo.Tick, Sub()
                                               For Each abierto In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Namespace = "System.Windows.Forms").ToList()
                                                   abierto.DialogResult = DialogResult.OK
                                               Next
                                           End Sub
            cerrarDialogo.Start()
            Pulsar(formulario, "Button91_Click", formulario.BackupArchivosServidorFTPToolStripMenuItem)
        End Using

        For Each f In ficheros
            Assert.Equal(f.Value, File.ReadAllBytes(Path.Combine(destino, "Backup_Prestashop", f.Key)))
        Next
        Assert.True(Directory.Exists(Path.Combine(destino, "Backup_Prestashop", "img", "c")))
    End Sub

End Class
