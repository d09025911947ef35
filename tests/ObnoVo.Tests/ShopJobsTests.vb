Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ObnoVo
Imports Xunit

''' <summary>
''' The jobs that reach the shop through the program's own handlers and routines,
''' against the hosts stubs/prestashop/hosts.sh starts and configures for group 0: the SQL Server
''' stand-in (the EWPrestaShop rows of config.sql), the shop's MariaDB, FTP 127.0.0.1:2121 and the
''' shop's web server http://127.0.0.1:8080 over $HOSTS_DIR/www, SMTP into $HOSTS_DIR/mail. The
''' scripts the program uploads are the files its build puts beside ObnoVo.exe.
''' </summary>
Public Class ShopJobsTests
    Implements IDisposable

    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    Private Shared ReadOnly Docroot As String = Path.Combine(HostsDir, "www")
    Private Shared ReadOnly Programa As String = AppDomain.CurrentDomain.BaseDirectory

    Private ReadOnly valoresAnteriores As New Dictionary(Of String, String)(ValoresConfiguracion)
    Private ReadOnly estadoAnterior As Object() = {modoConsola, myERP, myEU, myeShop, myFtp, Instancia, Comunes, UsuarioSQL, PwdSQL, GrupoActual, Tienda_activa, Gestion}
    Private ReadOnly limpiar As New List(Of Action)

    Public Sub Dispose() Implements IDisposable.Dispose
        Deshacer(Enumerable.Reverse(limpiar))
        ValoresConfiguracion.Clear()
        For Each valor In valoresAnteriores
            ValoresConfiguracion.Add(valor.Key, valor.Value)
        Next
        modoConsola = estadoAnterior(0) : myERP = estadoAnterior(1) : myEU = estadoAnterior(2) : myeShop = estadoAnterior(3) : myFtp = estadoAnterior(4)
        Instancia = estadoAnterior(5) : Comunes = estadoAnterior(6) : UsuarioSQL = estadoAnterior(7) : PwdSQL = estadoAnterior(8)
        GrupoActual = estadoAnterior(9) : Tienda_activa = estadoAnterior(10) : Gestion = estadoAnterior(11)
    End Sub

    ''' <summary>
    ''' Group 0, shop 0 as "Ver Tienda" leaves them: the group's row as the registry holds it (hosts.sh
    ''' config), testERP (the s50 connector on the SQL stand-in, the shop settings read from
    ''' EWPrestaShop into an empty cache), the ERP's default year that Form1's Load reads (getGestion),
    ''' testMysql (the shop's database found over FTP).
    ''' </summary>
    Private Sub Conectar()
        modoConsola = True
        Dim grupos As DataTable = TablaGrupos.Copy()
        limpiar.Add(Sub()
                        TablaGrupos.Clear()
                        TablaGrupos.Columns.Clear()
                        TablaGrupos.Merge(grupos)
                    End Sub)
        TablaGrupos.Clear()
        TablaGrupos.Columns.Clear()
        For Each c In {"SyncFrom", "SyncTo", "S50_ServerSQL", "S50_userSQL", "S50_pwdSQL", "S50_userwindows", "S50_catalog"}
            TablaGrupos.Columns.Add(c, GetType(String))
        Next
        TablaGrupos.Rows.Add("s50", "PrestaShop 1.6", "127.0.0.1,14330", "sa", "sa", "False", "COMUNES")
        GrupoActual = 0
        Tienda_activa = 0
        ValoresConfiguracion.Clear()
        SoltarConectoresAnteriores()
        Assert.True(testERP())
        getGestion()
        Assert.True(testMysql())
        Id_lang_Principal = myeShop.getLangDefault()
    End Sub

    ''' <summary>
    ''' The program reads the files it ships from Application.StartupPath, which under the test host
    ''' is the host's folder: the ones a test needs are put there from the build and taken away after.
    ''' </summary>
    Private Sub JuntoAlPrograma(ParamArray nombres As String())
        For Each nombre In nombres
            Dim destino As String = Path.Combine(Application.StartupPath, nombre)
            If Not File.Exists(destino) Then
                File.Copy(Path.Combine(Programa, nombre), destino)
                limpiar.Add(Sub() File.Delete(destino))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A file of the shop's docroot that the job writes, put back as it was when the test ends (the
    ''' top-level ones exist beforehand: hosts.sh makes them for the SFTP user).
    ''' </summary>
    Private Function EnLaTienda(ruta As String) As String
        Dim fichero As String = Path.Combine(Docroot, ruta)
        If File.Exists(fichero) Then
            Dim antes As Byte() = File.ReadAllBytes(fichero)
            limpiar.Add(Sub() File.WriteAllBytes(fichero, antes))
        Else
            limpiar.Add(Sub() File.Delete(fichero))
        End If
        Return fichero
    End Function

    ''' <summary>Herramientas > Adaptar Tablas Prestashop: the program's own columns added to the shop's tables.</summary>
    Private Shared Sub AdaptarTablas(formulario As Form1)
        ' The routine does nothing in console mode: the menu item is a window's.
        modoConsola = False
        Try
            Pulsar(formulario, "AdaptarTablasPrestashopToolStripMenuItem_Click", formulario.AdaptarTablasPrestashopToolStripMenuItem)
        Finally
            modoConsola = True
        End Try
    End Sub

    Private Shared Function Columna(grid As DataGridView, nombre As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(nombre).Value.ToString).ToArray()
    End Function

    ' ------------------------------------------------------------------ reading the shop

    <Fact>
    Public Sub TestConexion_LeeLosDatosDeLaBaseDeDatosDeLaTiendaPorFtp()
        Conectar()
        Using formulario As New Form1
            Pulsar(formulario, "Button137_Click", formulario.Button137)

            Assert.Equal({"127.0.0.1", "shop", "shop", "prestashop"}, {formulario.TextBox10.Text, formulario.TextBox11.Text, formulario.TextBox12.Text, formulario.TextBox16.Text})
        End Using
    End Sub

    <Fact>
    Public Sub RecargarClientes_ListaLosClientesDeLaTienda()
        Conectar()
        Using formulario As New Form1
            AdaptarTablas(formulario)
            Pulsar(formulario, "Button53_Click", formulario.Button53)

            Assert.Equal({"juan.garcia@example.com", "maria.vila@example.com"}, Columna(formulario.DataGridView1, "email").OrderBy(Function(x) x).ToArray())
            Assert.Contains("Maria Vila Puig", Columna(formulario.DataGridView1, "NombreCliente"))
        End Using
    End Sub

    <Fact>
    Public Sub ListarPedidos_ListaLosPedidosDeLaTienda()
        Conectar()
        Using formulario As New Form1
            AdaptarTablas(formulario)
            Pulsar(formulario, "Button154_Click", formulario.Button154)

            Dim pedidos As DataTable = CType(formulario.DataGridView25.DataSource, DataTable)
            Assert.Equal({"3", "2", "1"}, pedidos.Rows.Cast(Of DataRow).Select(Function(r) r("numero").ToString).ToArray())
            Assert.Equal("maria.vila@example.com", pedidos.Rows(1)("email").ToString)
            Assert.Equal("Polígono Sur 5", pedidos.Rows(1)("direccionpedido").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub ProductosDeLaTienda_LeeCadaProductoConSuNombreEnElIdiomaPrincipal()
        ' The full sync compares the ERP's articles with this list (DtArticulos).
        Conectar()
        Using formulario As New Form1
            AdaptarTablas(formulario)
        End Using
        Dim productos As New DataTable

        myeShop.getProducts().Fill(productos)

        Dim camiseta As DataRow = productos.Select("reference='CAM001'").Single()
        Assert.Equal("Camiseta básica", camiseta("name").ToString)
        Assert.Equal(5, CInt(camiseta("id_category")))
    End Sub

    <Fact>
    Public Sub IdiomasDeArticulo_ElIdiomaNuevoDelProductoLlevaSuDescripcionCorta()
        ' The full sync writes each language of a product with insertIdiomasArticulos; a language the
        ' product has no row for yet gets it there.
        Conectar()
        limpiar.Add(Sub() myeShop.execeShop("delete from ps_product_lang where id_product=999901"))

        myeShop.insertIdiomasArticulos(999901, "Mug", "<p>White ceramic mug</p>", "<p>White mug</p>", 2, "Mug", "mug", "White mug", "", "", "mug")

        Assert.Equal("<p>White mug</p>", myeShop.geteShopSingleValue("select description_short from ps_product_lang where id_product=999901 and id_lang=2"))
    End Sub

    <Fact>
    Public Sub DireccionesDelCliente_CadaDireccionActivaSaleUnaVez()
        ' Dar de alta un cliente (ImportarCliente) writes each address read here as one address line
        ' of the customer in the ERP.
        Conectar()
        Dim direcciones As New List(Of String)

        Dim lector = myeShop.getClientAdresses(2)
        While lector.Read()
            direcciones.Add(lector("alias").ToString)
        End While
        lector.Close()

        Assert.Equal({"Almacén", "Tienda"}, direcciones.ToArray())
    End Sub

    <Fact>
    Public Sub GrupoCompraReserva_ElTextoConApostrofoEsSuNombre()
        ' The full sync names the buy or reserve group (3) after the setting TextoCompraReserva.
        Conectar()
        updateValorConfiguracion("TextoCompraReserva", "Compra o reserva d'estoc")
        limpiar.Add(Sub() myeShop.execeShop("delete from ps_attribute_group_lang where id_attribute_group=3"))

        myeShop.updateAttributeGroupLang()

        Assert.Equal("Compra o reserva d'estoc", myeShop.geteShopSingleValue("select name from ps_attribute_group_lang where id_attribute_group=3 and id_lang=" & Id_lang_Principal))
    End Sub

    ' ------------------------------------------------------------------ uploads and scripts on the shop

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ImportarImagenesDeArticulo_SubeLaImagenYCadaTamanoDeLaTienda(rutaCompleta As Boolean)
        ' The image step of the full sync for one article: its picture becomes a shop image, uploaded
        ' as it is and drawn in each of the shop's product sizes. The picture is named bare (in the
        ' pictures' folder) or by its full path with "/", as the file dialog gives it here.
        Conectar()
        Using formulario As New Form1
            AdaptarTablas(formulario)
        End Using
        ' As Form1.inicio and Inicializar_todo leave them: the shop's languages besides the main one
        ' (none here) and the pictures' folder.
        Dim idiomasAnteriores As DataRow() = RowsIdiomas
        limpiar.Add(Sub() RowsIdiomas = idiomasAnteriores)
        RowsIdiomas = {}
        Dim carpeta As String = Path.Combine(HostsDir, "temp", "imagenes" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Directory.CreateDirectory(carpeta)
        limpiar.Add(Sub() Directory.Delete(carpeta, True))
        Dim carpetaAnterior As String = CarpetaPredetImagenes
        limpiar.Add(Sub() CarpetaPredetImagenes = carpetaAnterior)
        CarpetaPredetImagenes = carpeta
        Using foto As New Bitmap(200, 100)
            Graphics.FromImage(foto).Clear(Color.Red)
            foto.Save(Path.Combine(carpeta, "taza.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim producto As String = myeShop.geteShopSingleValue("select max(id_product)+1000 from ps_product")
        limpiar.Add(Sub()
                        For Each t In {"image_lang", "image_shop"}
                            myeShop.execeShop("delete from ps_" & t & " where id_image in (select id_image from ps_image where id_product=" & producto & ")")
                        Next
                        myeShop.execeShop("delete from ps_image where id_product=" & producto)
                    End Sub)
        IdArticulo = producto
        ' As the full sync's listing of /img/p (listarcarpetas.php, listararchivos.php) leaves the
        ' module's tables for a shop with no product pictures yet.
        Dim listados As Type = GetType(Form1).Assembly.GetType("ObnoVo.Module_ImportarTodo_EurowinAPrestashop")
        For Each listado In {"TablaImagenes|NombreImagen", "TablaDirectorios|Ruta"}
            Dim tabla As New DataTable
            tabla.Columns.Add(listado.Split("|"c)(1), GetType(String))
            tabla.Columns.Add(If(listado.StartsWith("TablaImagenes"), "Date_Upd", "Existe"), If(listado.StartsWith("TablaImagenes"), GetType(Date), GetType(Integer)))
            tabla.PrimaryKey = {tabla.Columns(0)}
            listados.GetField(listado.Split("|"c)(0), BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, tabla)
        Next

        ImportarImagenesDeArticulo("Taza de prueba", "TAZ001", If(rutaCompleta, Path.Combine(carpeta, "taza.jpg"), "taza.jpg"))

        Dim imagen As String = myeShop.geteShopSingleValue("select id_image from ps_image where id_product=" & producto & " and cover=1")
        Assert.Equal("Taza de prueba - taza", myeShop.geteShopSingleValue("select legend from ps_image_lang where id_lang=1 and id_image=" & imagen))
        Dim remota As String = Path.Combine(Docroot, "img", "p", String.Join("/", imagen.ToCharArray()))
        limpiar.Add(Sub()
                        Dim carpetaRemota As String = remota
                        Do While carpetaRemota.Length > Path.Combine(Docroot, "img", "p").Length AndAlso Not Directory.EnumerateFileSystemEntries(carpetaRemota).Any()
                            Directory.Delete(carpetaRemota)
                            carpetaRemota = Path.GetDirectoryName(carpetaRemota)
                        Loop
                    End Sub)
        limpiar.Add(Sub() File.Delete(Path.Combine(remota, imagen & ".jpg")))
        Assert.Equal(File.ReadAllBytes(Path.Combine(carpeta, "taza.jpg")), File.ReadAllBytes(Path.Combine(remota, imagen & ".jpg")))
        Dim tamanos As New DataTable
        myeShop.getTipoImagen().Fill(tamanos)
        For Each tamano As DataRow In tamanos.Rows
            Dim fichero As String = Path.Combine(remota, imagen & "-" & tamano("name").ToString & ".jpg")
            limpiar.Add(Sub() File.Delete(fichero))
            Using subida As Image = Image.FromFile(fichero)
                Assert.Equal({CInt(tamano("width")), CInt(tamano("height"))}, {subida.Width, subida.Height})
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ReindexarBusqueda_SubeYLlamaAlScriptQueRehaceElIndiceDeBusqueda()
        Conectar()
        JuntoAlPrograma("searchcronobnovo.txt")
        Dim script As String = EnLaTienda("searchcronobnovo.php")
        myeShop.execeShop("delete from ps_search_index where id_product=1")

        Using formulario As New Form1
            ' As Form1.inicio leaves them: the shop's address, and CheckBox71 (ReindexarPal) unticked,
            ' so the script is called.
            formulario.TextBox2.Text = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString
            formulario.CheckBox71.Checked = False
            formulario.ReindexarBusqueda()
        End Using

        Assert.Equal(File.ReadAllBytes(Path.Combine(Programa, "searchcronobnovo.txt")), File.ReadAllBytes(script))
        Assert.Equal("1", myeShop.geteShopSingleValue("select count(*) from ps_search_index i join ps_search_word w on w.id_word=i.id_word where i.id_product=1 and w.id_lang=1 and w.word='algodón'"))
        Assert.Equal("1", myeShop.geteShopSingleValue("select count(*) from ps_product where id_product=1 and indexed=1"))
    End Sub

    <Fact>
    Public Sub AccesoRemotoMysql_SubeLaPlantillaRellenaYAbreLaBaseDeDatosDesdeFuera()
        Conectar()
        JuntoAlPrograma("conexionremotamysql.txt")
        Dim rellena As String = Path.Combine(Application.StartupPath, "conexionremotamysqltemp.txt")
        If Not File.Exists(rellena) Then limpiar.Add(Sub() File.Delete(rellena))
        Dim script As String = EnLaTienda("conexionremotamysql.php")
        myeShop.execeShop("drop user if exists 'shop'@'%'")
        limpiar.Add(Sub() myeShop.execeShop("drop user if exists 'shop'@'%'"))

        Using formulario As New Form1
            Pulsar(formulario, "Button_acceso_Remoto_mysql_Click", formulario.Button_acceso_Remoto_mysql)
            Assert.Equal("Terminado", formulario.Label199.Text)
        End Using

        Dim texto As String = File.ReadAllText(script).Replace(vbCr, "")
        Assert.Contains("<<<'FIN'" & vbLf & "127.0.0.1" & vbLf & "FIN", texto)
        Assert.DoesNotContain("mysql_host", texto)
        ' The script granted the shop's user access from any host: that account now exists.
        Assert.True(myeShop.execeShop("drop user 'shop'@'%'"))
    End Sub

    <Fact>
    Public Sub EuAdminer_SubeAdminerALaTiendaYSuPaginaResponde()
        Conectar()
        JuntoAlPrograma("eu_adminer.php")
        Dim script As String = EnLaTienda("eu_adminer.php")

        Using formulario As New Form1
            ' "Test conexion" fills the database boxes that the address it opens carries.
            Pulsar(formulario, "Button137_Click", formulario.Button137)
            Try
                Pulsar(formulario, "Button_euadminer_click", formulario.Button_euadminer)
            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is System.ComponentModel.Win32Exception
                ' No browser to open the page with on this machine; the upload is done by then.
            End Try
        End Using

        Assert.Equal(File.ReadAllBytes(Path.Combine(Programa, "eu_adminer.php")), File.ReadAllBytes(script))
        ' The address the handler opens: Adminer's login to the shop's server with the user filled in
        ' (403 until logged in).
        Dim pagina As String
        Try
            pagina = New System.Net.WebClient().DownloadString("http://127.0.0.1:8080/eu_adminer.php?server=127.0.0.1&password=shop&username=shop&db=prestashop ")
        Catch ex As System.Net.WebException When ex.Response IsNot Nothing
            pagina = New StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
        End Try
        Assert.Contains("<title>Login - 127.0.0.1 - Adminer</title>", pagina)
        Assert.Contains("<input name=""auth[username]"" id=""username"" value=""shop""", pagina)
    End Sub

    <Fact>
    Public Sub GetWeb_ConUsuarioYContrasenaLeeUnaPaginaProtegida()
        Dim pagina As String = EnLaTienda("protegida" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".php")
        File.WriteAllText(pagina, "<?php if (($_SERVER['PHP_AUTH_USER'] ?? '') !== 'shop' || ($_SERVER['PHP_AUTH_PW'] ?? '') !== 'clave') {" &
                          " header('WWW-Authenticate: Basic realm=""tienda""'); http_response_code(401); exit; } echo 'dentro';")
        Assert.Equal("dentro", getWeb("http://127.0.0.1:8080/" & Path.GetFileName(pagina), "shop", "clave"))
    End Sub

    <Fact>
    Public Sub BorrarCacheSmarty_ApartaLaCacheDeLaTiendaYLaBorraLaVezSiguiente()
        Conectar()
        JuntoAlPrograma("cacheAnteriorborrar.txt", "cacherenombrar.txt")
        Dim smarty As String = Path.Combine(Docroot, "cache", "smarty")
        EnLaTienda("cache/smarty/cacheAnteriorborrar.php")
        EnLaTienda("cache/smarty/cacherenombrar.php")
        limpiar.Add(Sub()
                        For Each c In {"cache_anterior", "compile_anterior"}
                            If Directory.Exists(Path.Combine(smarty, c)) Then Directory.Delete(Path.Combine(smarty, c), True)
                        Next
                    End Sub)
        File.WriteAllText(Path.Combine(smarty, "compile", "plantilla.tpl.php"), "x")

        BorrarCacheSmarty()

        Assert.Equal({"index.php"}, Directory.GetFiles(Path.Combine(smarty, "compile")).Select(Function(f) Path.GetFileName(f)).ToArray())
        Assert.True(File.Exists(Path.Combine(smarty, "compile_anterior", "plantilla.tpl.php")))

        BorrarCacheSmarty()

        Assert.False(File.Exists(Path.Combine(smarty, "compile_anterior", "plantilla.tpl.php")))
        Assert.Equal({"index.php"}, Directory.GetFiles(Path.Combine(smarty, "compile")).Select(Function(f) Path.GetFileName(f)).ToArray())
    End Sub

End Class
