Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ObnoVo
Imports Xunit

''' <summary>
''' The program's own members (export listings, backup restore, order note lines,
''' the shop lists and writes), through the routines and handlers that call them, against the hosts
''' stubs/prestashop/hosts.sh starts: the SQL Server stand-in 127.0.0.1,14330 (user sa), the shop's
''' MariaDB (prefix ps_), FTP 127.0.0.1:2121 at $HOSTS_DIR/www and SMTP 127.0.0.1:2525 into
''' $HOSTS_DIR/mail. They share the program's module state, so they run alone (collection below).
''' </summary>
<Collection("Miembros")>
Public Class MembersTests
    Implements IDisposable

    ''' <summary>
    ''' Root of the hosts started by hosts.sh, from HOSTS_DIR or the fallback path.
    ''' </summary>
    Private Shared ReadOnly HostsDir As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/obnovo-hosts")
    ''' <summary>
    ''' The FTP server's root folder, where uploaded listings appear as plain files.
    ''' </summary>
    Private Shared ReadOnly Docroot As String = Path.Combine(HostsDir, "www")
    ''' <summary>
    ''' Shared, so crearEstructuras runs once for the whole run even though each test gets its own
    ''' class instance.
    ''' </summary>
    Private Shared estructurasCreadas As Boolean = False
    ''' <summary>
    ''' Undo steps that each test adds while it changes databases or files; Dispose hands them to
    ''' Deshacer after the test, whether it passed or failed.
    ''' </summary>
    Private ReadOnly limpiar As New List(Of Action)

    Public Sub Dispose() Implements IDisposable.Dispose
        Deshacer(limpiar)
    End Sub

    ''' <summary>
    ''' Six hex characters of a new GUID, e.g. "3f9a1c", added to names and codes so that a rerun
    ''' does not meet rows or files left by an earlier run.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 6)
    End Function

    ''' <summary>
    ''' Group 0, shop 0 as testERP leaves them for an s50 group (hosts.sh config): the SQL stand-in as
    ''' myERP and myEU, Gestion of the default year, the Obnovo tables made by crearEstructuras, and the
    ''' shop settings in the program's cache.
    ''' </summary>
    Private Shared Sub Conectar()
        modoConsola = True
        Tienda_activa = 0
        Instancia = "127.0.0.1,14330" : Comunes = "COMUNES" : UsuarioSQL = "sa" : PwdSQL = "sa"
        ' The previous connectors are released before new ones are made for this test.
        SoltarConectoresAnteriores()
        myERP = New Connect_s50(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
        ' Each entry is "key|value" and is split at the bar, e.g. "EmailPuerto|2525" stores 2525
        ' under EmailPuerto and "mysqlcharset|" stores an empty value; the values point FTP, MySQL
        ' and mail at the hosts.sh stubs.
        For Each par In {"SFTP|False", "CarpetaFtpECommerce|ftp://127.0.0.1:2121", "UsuarioFtpECommerce|shop", "PwdFtpECommerce|shop",
                         "mysqlcharset|", "id_shop|1", "id_shop_group|0", "BDMysql|prestashop", "GrupoEmpresa|", "EmailServer|127.0.0.1",
                         "EmailPuerto|2525", "EmailSSL|False", "EmailUser|shop", "EmailPwd|shop", "Email|tienda@example.com", "EmailName|Tienda de pruebas"}
            updateValorConfiguracion(par.Split("|"c)(0), par.Split("|"c)(1))
        Next
        ' getGestion sets Gestion, the database name that later tests put into their SQL.
        getGestion()
        If Not estructurasCreadas Then
            ' crearEstructuras(True) builds the Obnovo tables in COMUNES; the shared flag keeps it
            ' to the first test that connects.
            myERP.crearEstructuras(True)
            estructurasCreadas = True
        End If
    End Sub

    Private Shared Sub ConectarTienda()
        ' Reads the shop's database settings over FTP with the configuration above, which sets the
        ' MySQL connection and the table prefix the connector uses.
        recuperarBBDDMysqlPrestashop(True)
        myeShop = New Connect_Prestashop17
        ' The shop's default language id, used by tests that insert or read language rows.
        Id_lang_Principal = myeShop.getLangDefault()
    End Sub

    Private Sub Listado(id As Integer, nombre As String, tipo As Integer, momento As Integer, instruccion As String, direccion As String, titulos As Integer)
        ' Any row left with this id by an earlier run is deleted first, so the insert cannot
        ' clash.
        myEU.execERP("delete from [COMUNES].dbo.EwPrestashopListado where id=" & id & " and numtienda=0")
        ' The values are joined into the SQL text as they are, so callers double any single quote
        ' inside instruccion.
        Assert.True(myEU.execERP("insert into [COMUNES].dbo.EwPrestashopListado (id,nombre,tipo,tipoarchivo,momento,instruccion,direccion,usuario,contrasena,TitulosListado,numtienda,existe) values (" &
                                 id & ",'" & nombre & "'," & tipo & ",0," & momento & ",'" & instruccion & "','" & direccion & "','shop','shop'," & titulos & ",0,1)"))
        limpiar.Add(Sub() myEU.execERP("delete from [COMUNES].dbo.EwPrestashopListado where id=" & id & " and numtienda=0"))
        ' The program leaves the listing's file in the temp folder.
        limpiar.Add(Sub() File.Delete(Path.Combine(Environment.GetEnvironmentVariable("temp"), nombre & ".csv")))
    End Sub

    <Fact>
    Public Sub EjecutarListados_EscribeElListadoDeLaTiendaYLoSubePorFtp()
        Conectar()
        ConectarTienda()
        Dim carpeta As String = "listados-" & Unico()
        Directory.CreateDirectory(Path.Combine(Docroot, carpeta))
        limpiar.Add(Sub() Directory.Delete(Path.Combine(Docroot, carpeta), True))
        Dim nombre As String = "idiomas" & Unico()
        ' momento 3 is the stage passed to EjecutarListados below; the last argument 1 keeps the
        ' header line in the CSV.
        Listado(9701, nombre, 0, 3, "select id_lang,iso_code from ps_lang order by id_lang", "ftp://127.0.0.1:2121/" & carpeta & "/", 1)

        ' Stage 3 is the end of the stock upload (CalcularSubirStock).
        EjecutarListados(3)

        ' The CSV uses ";" between fields and starts with the column names; the rows are the three
        ' languages the stub shop holds.
        Assert.Equal({"id_lang;iso_code", "1;es", "2;en", "3;ca"}, File.ReadAllLines(Path.Combine(Docroot, carpeta, nombre & ".csv")))
    End Sub

    <Fact>
    Public Sub EjecutarListados_EnviaElListadoDelErpPorCorreo()
        Conectar()
        Dim para As String = "listado" & Unico() & "@example.com"
        Dim nombre As String = "familias" & Unico()
        ' The quotes are doubled because Listado puts instruccion inside a SQL string; the stored
        ' query then reads 'HOGA' and 'ROPA'.
        Listado(9702, nombre, 3, 7, "select codigo,nombre from [#GESTION#].dbo.familias where codigo in (''HOGA'',''ROPA'') order by codigo", para, 0)

        ' Stage 7 is the end of the order download; TitulosListado 0 leaves out the header line.
        EjecutarListados(7)

        Dim buzon As String = Path.Combine(HostsDir, "mail")
        ' The carriage returns are removed so that the parts can be split on LF; Single fails if
        ' no message, or more than one, was sent to this address.
        Dim mensaje As String = Directory.GetFiles(buzon, "*.eml").Select(Function(f) File.ReadAllText(f).Replace(vbCr, "")).Single(Function(t) t.Contains(para))
        Assert.Contains("Subject: Listado " & nombre, mensaje)
        ' The attachment is the csv file, in base64 between its part's headers and the next boundary.
        Dim parte As String = mensaje.Substring(mensaje.IndexOf("filename=" & nombre & ".csv"))
        ' The part's body begins after the blank line that ends its headers.
        parte = parte.Substring(parte.IndexOf(vbLf & vbLf) + 2)
        parte = parte.Substring(0, parte.IndexOf(vbLf & "--")).Replace(vbLf, "")
        ' The decoded attachment has CRLF line ends and no header line, as TitulosListado 0 asks.
        Assert.Equal("HOGA;Hogar" & vbCrLf & "ROPA;Ropa" & vbCrLf, Text.Encoding.UTF8.GetString(Convert.FromBase64String(parte)))
    End Sub

    <Fact>
    Public Sub EjecutarCrons_UnaEtapaEjecutaLasTareasDeEsaEtapa()
        Conectar()
        myEU.execERP("delete from [COMUNES].dbo.EwPrestashopCron where id=9704 and numtienda=0")
        ' The task's own instruction renames its row to 'hecho', so the new name proves that the
        ' stage ran the task.
        Assert.True(myEU.execERP("insert into [COMUNES].dbo.EwPrestashopCron (id,nombre,tipo,momento,instruccion,numtienda,existe) values (9704,'pendiente',2,3,'update [COMUNES].dbo.EwPrestashopCron set nombre=''hecho'' where id=9704',0,1)"))
        limpiar.Add(Sub() myEU.execERP("delete from [COMUNES].dbo.EwPrestashopCron where id=9704 and numtienda=0"))

        ' Stage 3 is the end of the stock upload; the window's cron list is not loaded in an automatic run.
        EjecutarCrons(3)

        Assert.Equal("hecho", myEU.getERPSingleValue("select nombre from [COMUNES].dbo.EwPrestashopCron where id=9704 and numtienda=0").Trim())
    End Sub

    <Fact>
    Public Sub RecuperaBackup_DevuelveLasTablasQueGuardoBackup()
        Conectar()
        Dim nombre As String = "cron " & Unico()
        myEU.execERP("delete from [COMUNES].dbo.EwPrestashopCron where id=9703 and numtienda=0")
        ' The doubled quote stores the value it's.php, so the backup round trip is checked with a
        ' quote inside the value.
        Assert.True(myEU.execERP("insert into [COMUNES].dbo.EwPrestashopCron (id,nombre,tipo,momento,instruccion,numtienda,existe) values (9703,'" & nombre & "',1,0,'http://127.0.0.1:8080/it''s.php',0,1)"))
        limpiar.Add(Sub() myEU.execERP("delete from [COMUNES].dbo.EwPrestashopCron where id=9703 and numtienda=0"))
        Dim copia As String = Path.Combine(HostsDir, "temp", "backup" & Unico() & ".csv")
        limpiar.Add(Sub() File.Delete(copia))

        ' Backup reads the tables through myERP; the connector of an obnovo_middledb group has those readers.
        myERP = New connect_Obnovo_middleDB(Instancia, Comunes, UsuarioSQL, PwdSQL, False)

        Using formulario As New Form1
            ' Writes the configuration tables to the CSV file copia.
            formulario.Backup(copia, ListadoTablasConfiguraciones)
            ' Changing the row gives RecuperaBackup something to undo.
            myEU.execERP("update [COMUNES].dbo.EwPrestashopCron set nombre='cambiado',instruccion='' where id=9703 and numtienda=0")
            ' Only the named table is restored; the lower-case name still matches
            ' EwPrestashopCron.
            formulario.RecuperaBackup(copia, {"ewprestashopcron"})
        End Using

        Assert.Equal(nombre, myEU.getERPSingleValue("select nombre from [COMUNES].dbo.EwPrestashopCron where id=9703 and numtienda=0").Trim())
        Assert.Equal("http://127.0.0.1:8080/it's.php", myEU.getERPSingleValue("select instruccion from [COMUNES].dbo.EwPrestashopCron where id=9703 and numtienda=0").Trim())
    End Sub

    <Fact>
    Public Sub RecuperaBackup_UnaFechaNulaVuelveNula()
        Conectar()
        Dim tabla As String = "EwPruebaFecha" & Unico()
        ' A throwaway table whose only row has a null datetime, to check that the restore does not
        ' turn null into a date.
        Assert.True(myEU.execERP("create table [COMUNES].dbo.[" & tabla & "] (Id integer not null, Fecha datetime null, NumTienda integer default 0 null); insert into [COMUNES].dbo.[" & tabla & "] (Id,Fecha,NumTienda) values (1,null,0)"))
        limpiar.Add(Sub() myEU.execERP("drop table [COMUNES].dbo.[" & tabla & "]"))
        Dim copia As String = Path.Combine(HostsDir, "temp", "backup" & Unico() & ".csv")
        limpiar.Add(Sub() File.Delete(copia))

        Using formulario As New Form1
            ' The table list is a quoted SQL name, the same form ListadoTablasConfiguraciones
            ' uses.
            formulario.Backup(copia, "'" & tabla & "'")
            ' Setting a date means only the restore can make the column null again.
            myEU.execERP("update [COMUNES].dbo.[" & tabla & "] set Fecha='20250101'")
            formulario.RecuperaBackup(copia, {tabla})
        End Using

        Assert.Equal("1", myEU.getERPSingleValue("select count(*) from [COMUNES].dbo.[" & tabla & "] where Id=1 and Fecha is null").ToString)
    End Sub

    <Fact>
    Public Sub CrearEstructuras_DeMiddleDBOtraVezDaPreciosAUnArticuloNuevo()
        ' Conectar's run has already put NumTienda into the keys of the Obnovo tables.
        Conectar()
        Dim articulo As String = "PV" & Unico()
        ' Cleanup covers the article and the price and multicam rows that crearEstructuras may add
        ' for it.
        limpiar.Add(Sub() myEU.execERP("delete from [" & Gestion & "].dbo.articulo where codigo='" & articulo & "'"))
        limpiar.Add(Sub() myEU.execERP("delete from [" & Gestion & "].dbo.pvp where articulo='" & articulo & "'"))
        limpiar.Add(Sub() myEU.execERP("delete from [" & Gestion & "].dbo.multicam where codigo='" & articulo & "'"))
        ' The article has only a code and a name, so crearEstructuras has to supply its prices.
        Assert.True(myEU.execERP("insert into [" & Gestion & "].dbo.articulo (codigo,nombre) values ('" & articulo & "','Articulo nuevo')"))
        myERP = New connect_Obnovo_middleDB(Instancia, Comunes, UsuarioSQL, PwdSQL, False)

        myERP.crearEstructuras(True)

        ' One price row for each tariff.
        Assert.Equal(myEU.getERPSingleValue("select count(*) from [" & Gestion & "].dbo.tarifas"), myEU.getERPSingleValue("select count(*) from [" & Gestion & "].dbo.pvp where articulo='" & articulo & "'"))
    End Sub

    <Fact>
    Public Sub StockTallaColoresCount_DeMiddleDBCuentaLasFilasQueLeeElCalculo()
        Conectar()
        Dim empresa As String = EmpresaStock
        Dim almacen As String = RecuperarValoresConfiguracion("AlmacenTienda", False).ToString
        ' EmpresaStock and AlmacenTienda are changed below, so their old values go on the undo
        ' list first.
        limpiar.Add(Sub() EmpresaStock = empresa)
        limpiar.Add(Sub() updateValorConfiguracion("AlmacenTienda", almacen))
        EmpresaStock = "01"
        updateValorConfiguracion("AlmacenTienda", "00")
        Dim articulo As String = "TZ" & Unico()
        limpiar.Add(Sub() myEU.execERP("delete from [" & Gestion & "].dbo.stocks where articulo='" & articulo & "'"))
        myERP = New connect_Obnovo_middleDB(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
        ' Counted before the inserts, so rows already in stocks from other articles or runs cancel
        ' out.
        Dim antes As Integer = myERP.getERP_StockTallaColores_Count()
        ' Size S has two rows on its last day, size M was last counted a month before, size L has a
        ' zero stock.
        Assert.True(myEU.execERP("insert into [" & Gestion & "].dbo.stocks (empresa,almacen,articulo,talla,color,fecha,final) values ('01','00','" & articulo & "','S','BLA','20250401',2)"))
        Assert.True(myEU.execERP("insert into [" & Gestion & "].dbo.stocks (empresa,almacen,articulo,talla,color,fecha,final) values ('01','00','" & articulo & "','S','BLA','20250401',3)"))
        Assert.True(myEU.execERP("insert into [" & Gestion & "].dbo.stocks (empresa,almacen,articulo,talla,color,fecha,final) values ('01','00','" & articulo & "','M','BLA','20250301',5)"))
        Assert.True(myEU.execERP("insert into [" & Gestion & "].dbo.stocks (empresa,almacen,articulo,talla,color,fecha,final) values ('01','00','" & articulo & "','L','BLA','20250401',0)"))

        ' The stock reader gives two rows, size S with 5 and size M with 5, so the progress bar's
        ' maximum grows by two.
        Assert.Equal(antes + 2, myERP.getERP_StockTallaColores_Count())
    End Sub

    <Fact>
    Public Sub InsertarNotaPedido_ElRestoDeUnaLineaLargaVaEnLineasDeNota()
        Conectar()
        Dim eurowin As New Connect_Eurowin(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
        ' Order lines are written into the Gestion database found by Conectar.
        eurowin.gestionPedido = Gestion
        Dim tabla As String = "d_pedive" & Unico()
        ' A copy of the order-line layout under a unique name, so the test never writes to a real
        ' order table.
        Assert.True(eurowin.execERP("create table [" & Gestion & "].dbo.[" & tabla & "] (usuario char(20) null,empresa char(2) not null,letra char(2) null,numero char(10) not null,linia int null," &
            "articulo char(15) null,talla char(3) null,color char(3) null,definicion char(20) null,unidades numeric(15,6) null,precio numeric(15,6) null,preciodiv numeric(15,6) null," &
            "dto1 numeric(6,2) null,importe numeric(15,6) null,importediv numeric(15,6) null,tipo_iva char(2) null,precioiva numeric(15,6) null,prediviva numeric(15,6) null," &
            "importeiva numeric(15,6) null,impdiviva numeric(15,6) null,cliente char(10) null,cuenta char(10) null,familia char(4) null,peso numeric(15,6) null,fecha datetime null,coste numeric(15,6) null)"))
        limpiar.Add(Sub() eurowin.execERP("drop table [" & Gestion & "].dbo.[" & tabla & "]"))
        ' With a limit of 20 characters the 48-character description splits into "Camiseta basica
        ' azul" (20), " talla M con bordado" (20) and " del club" (9).
        updateValorConfiguracion("LongMaxLinPedido", "20")
        updateValorConfiguracion("Desc1Linea", "False")
        Es_EW_Electrodomesticos = False

        eurowin.Insertar_linea_Pedido_Escandallos(tabla, "prediviva", "impdiviva", "CAM001", "Camiseta basica azul talla M con bordado del club", "01", "WB", "900",
                                                  "", "", "2", "0", "0", "10", "20", "03", "12.1", "24.2", "4300000001", "7000000000", "ROPA", "0", "20250305", "0", "5")

        Dim lineas As New DataTable
        eurowin.getERPdataAdapter("select linia,articulo,definicion,unidades,importe,cliente,fecha from [" & Gestion & "].dbo.[" & tabla & "] where empresa='01' and letra='WB' and numero='900' order by linia",
                                  eurowin.getConexioLliure(0)).Fill(lineas)
        Assert.Equal({"Camiseta basica azul", " talla M con bordado", " del club"}, lineas.Rows.Cast(Of DataRow).Select(Function(r) r("definicion").ToString.TrimEnd()).ToArray())
        ' The note lines take the next line numbers after the article's line.
        Assert.Equal({1, 2, 3}, lineas.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("linia"))).ToArray())
        ' Each note line carries only text: no article, zero units and amount, with the client and
        ' date of the first line.
        For Each nota In lineas.Rows.Cast(Of DataRow).Skip(1)
            Assert.Equal("", nota("articulo").ToString.Trim())
            Assert.Equal(0D, CDec(nota("unidades")))
            Assert.Equal(0D, CDec(nota("importe")))
            Assert.Equal("4300000001", nota("cliente").ToString.Trim())
            Assert.Equal(lineas.Rows(0)("fecha"), nota("fecha"))
        Next
    End Sub

    <Fact>
    Public Sub ImportarTiendaAErp_LeeCategoriasMarcasYProductosYEscribeCodigos()
        Conectar()
        ConectarTienda()
        ' The brand's codigoew column is added if the shop lacks it, since updateManufacturer
        ' writes it.
        myeShop.addCol("manufacturer", "codigoew", "varchar(10) default null")

        ' The lists Button124_Click reads, with the columns it and importarCategorias take.
        Dim categorias As New DataTable
        myeShop.categoriesList.Fill(categorias)
        Dim ropa As DataRow = categorias.Select("id_category=3").Single()
        ' Category 3 is the stub shop's "Ropa", under category 2, with nested-set bounds 3 and 6.
        Assert.Equal({"Ropa", "2", "3", "6", "Ropa de deporte"}, {ropa("name"), ropa("id_parent"), ropa("nleft"), ropa("nright"), ropa("description")}.Select(Function(v) v.ToString).ToArray())
        For Each columna In {"position", "meta_title", "meta_keywords", "meta_description"}
            Assert.True(categorias.Columns.Contains(columna), columna)
        Next
        Dim marcas As New DataTable
        myeShop.manufacturerList.Fill(marcas)
        Assert.Equal("Calzados Mar", marcas.Select("id_manufacturer=2").Single()("name"))
        Dim productos As New DataTable
        myeShop.products2.Fill(productos)
        Dim zapatilla As DataRow = productos.Select("id_product=2").Single()
        Assert.Equal({"ZAP001", "Zapatilla running", "Calzados Mar", "21", "8412345000024"},
                     {zapatilla("reference"), zapatilla("name"), zapatilla("nombremarca"), CDec(zapatilla("rate")).ToString("0"), zapatilla("ean13")}.Select(Function(v) v.ToString).ToArray())
        For Each columna In {"upc", "supplier_reference", "description_short", "description", "weight", "wholesale_price", "price", "active"}
            Assert.True(productos.Columns.Contains(columna), columna)
        Next
        Dim imagenes As New DataTable
        myeShop.ImagenProducto.Fill(imagenes)
        Assert.True(imagenes.Columns.Contains("id_image") And imagenes.Columns.Contains("id_product"))
        Assert.Equal("medium_default", myeShop.getNombreImagen())

        ' The ERP code of a brand and a product's cut reference go back to the shop.
        Dim codigo As String = "M" & Unico()
        ' The brand's earlier code is kept for the cleanup.
        Dim antes As String = marcas.Select("id_manufacturer=2").Single()("codigoew").ToString
        limpiar.Add(Sub() myeShop.updateManufacturer("2", antes))
        ' Puts back the stub product's original reference after the test.
        limpiar.Add(Sub() myeShop.updateWebRef("ZAP001", 2))
        myeShop.updateManufacturer("2", codigo)
        ' The reference contains a quote, so the stored value shows that the quote reached the
        ' shop unchanged.
        myeShop.updateWebRef("ZAP0'1", 2)
        Assert.Equal(codigo, myeShop.geteShopSingleValue("select codigoew from ps_manufacturer where id_manufacturer=2"))
        Assert.Equal("ZAP0'1", myeShop.geteShopSingleValue("select reference from ps_product where id_product=2"))
    End Sub

    <Fact>
    Public Sub PedidosDescargados_SeMarcanYSeDesmarcanEnLaTienda()
        Conectar()
        ConectarTienda()
        CampoTablaPedidos = "fechasincronizacion_ew"
        myeShop.addCol("orders", CampoTablaPedidos, "datetime default null")
        ' Reads order 3's download mark; coalesce turns a null mark into "", so an empty result
        ' means "not marked".
        Dim marca As Func(Of String) = Function() myeShop.geteShopSingleValue("select coalesce(" & CampoTablaPedidos & ",'') from ps_orders where id_order=3")
        limpiar.Add(Sub() myeShop.setOrderDownloaded("3", "null"))

        Using formulario As New Form1
            ' CreateControl creates the form's controls so the order grid can hold rows without
            ' the form being shown.
            formulario.CreateControl()
            ' Loads the shop's orders into DataGridView25.
            Pulsar(formulario, "Button154_Click")
            Dim fila As DataGridViewRow = formulario.DataGridView25.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("numeropedido").Value.ToString = "3")
            fila.Cells("SelPedido").Value = 1
            ' Marks the selected orders as downloaded, then clears their selection.
            Pulsar(formulario, "Button156_Click")
            Assert.NotEqual("", marca())
            Assert.Equal(0, CInt(fila.Cells("SelPedido").Value))

            fila.Cells("SelPedido").Value = 1
            ' Removes the download mark from the order selected again.
            Pulsar(formulario, "Button58_Click")
            Assert.Equal("", marca())
        End Using
    End Sub

    <Fact>
    Public Sub DescargarStockEnCsv_EscribeReferenciaCantidadYNombre()
        Conectar()
        ConectarTienda()
        Dim referencia As String = "STK" & Unico()
        ' Starts 1000 above the highest id so the new product cannot clash with the stub's
        ' products.
        Dim id As Integer = CInt(myeShop.geteShopSingleValue("select max(id_product)+1000 from ps_product"))
        myeShop.execeShop("insert into ps_product (id_product,reference,ean13,quantity,price,date_add,date_upd) values (" & id & ",'" & referencia & "','',3,1,now(),now())")
        myeShop.execeShop("insert into ps_product_lang (id_product,id_shop,id_lang,link_rewrite,name) values (" & id & ",1," & Id_lang_Principal & ",'x','Taza de prueba')")
        ' The product has quantity 3 but 7 in stock_available, so the expected line shows which
        ' value the CSV takes.
        myeShop.execeShop("insert into ps_stock_available (id_product,id_product_attribute,id_shop,id_shop_group,quantity) values (" & id & ",0,1,0,7)")
        limpiar.Add(Sub()
                        For Each t In {"product", "product_lang", "stock_available"}
                            myeShop.execeShop("delete from ps_" & t & " where id_product=" & id)
                        Next
                    End Sub)

        Assert.Contains(referencia & ";7;;;Taza de prueba", File.ReadAllLines(CsvEscrito("*stock*.csv", "Button122_Click")))
    End Sub

    ''' <summary>Runs a handler of a new Form1 and gives the one CSV file (name fitting patron) it wrote under the temp folder; the files go after the test.</summary>
    Private Function CsvEscrito(patron As String, manejador As String) As String
        Dim temp As String = Environment.GetEnvironmentVariable("temp")
        ' Files matching the pattern before the handler runs, so the run's own files can be told
        ' apart.
        Dim antes = Directory.GetFiles(Path.GetDirectoryName(temp & "/x"), patron, SearchOption.AllDirectories)

        Using formulario As New Form1
            Pulsar(formulario, manejador)
        End Using

        ' Only the files that appeared during the handler, each one queued for deletion.
        Dim nuevos = Directory.GetFiles(Path.GetDirectoryName(temp & "/x"), patron, SearchOption.AllDirectories).Except(antes).ToArray()
        For Each f In nuevos
            limpiar.Add(Sub() File.Delete(f))
        Next
        ' Single fails if the handler wrote no file or more than one.
        Return nuevos.Single()
    End Function

    <Fact>
    Public Sub DescargarPedidosEnCsv_EscribeLosPedidosDeLaTienda()
        Conectar()
        ConectarTienda()
        ' The download mark of the orders, which "Adaptar tablas" adds to the shop.
        CampoTablaPedidos = "fechasincronizacion_ew"
        myeShop.addCol("orders", CampoTablaPedidos, "datetime default null")

        Dim lineas As String() = File.ReadAllLines(CsvEscrito("*pedidos*.csv", "DescargarPedidosEnCsvToolStripMenuItem_Click"))
        ' One line per order, with no header line.
        Assert.Equal(CInt(myeShop.geteShopSingleValue("select count(*) from ps_orders")), lineas.Length)
        ' The first line is the newest order: its id, then the customer's e-mail.
        Assert.StartsWith(myeShop.geteShopSingleValue("select concat(t1.id_order,';',t2.email,';') from ps_orders t1 join ps_customer t2 using (id_customer) order by t1.id_order desc limit 1"), lineas(0))
    End Sub

    <Fact>
    Public Sub ReindexarBusqueda_BorraLasPalabrasDeProductosQueYaNoEstan()
        Conectar()
        ConectarTienda()
        Dim palabra As String = "obs" & Unico()
        ' Two words: the first is indexed only for product 999999, which has no product row; the
        ' second for product 1.
        myeShop.execeShop("insert into ps_search_word (id_shop,id_lang,word) values (1,1,'" & palabra & "'),(1,1,'k" & palabra & "')")
        myeShop.execeShop("insert into ps_search_index (id_product,id_word,weight) select 999999,id_word,1 from ps_search_word where word='" & palabra & "'")
        myeShop.execeShop("insert into ps_search_index (id_product,id_word,weight) select 1,id_word,1 from ps_search_word where word='k" & palabra & "'")
        limpiar.Add(Sub()
                        ' The pattern ends in the unique part, so it matches both inserted words.
                        myeShop.execeShop("delete from ps_search_index where id_word in (select id_word from ps_search_word where word like '%" & palabra & "')")
                        myeShop.execeShop("delete from ps_search_word where word like '%" & palabra & "'")
                    End Sub)

        Using formulario As New Form1
            ' With CheckBox71 no search script is called, only the cleanup runs.
            formulario.CheckBox71.Checked = True
            formulario.ReindexarBusqueda()
        End Using

        ' The word of the missing product is removed, while the word of an existing product stays.
        Assert.Equal("", myeShop.geteShopSingleValue("select id_word from ps_search_word where word='" & palabra & "'"))
        Assert.NotEqual("", myeShop.geteShopSingleValue("select id_word from ps_search_word where word='k" & palabra & "'"))
    End Sub

    <Fact>
    Public Sub MarcaYTipoDeIva_SeCreanUnaVezYDespuesSeEncuentran()
        Conectar()
        ConectarTienda()
        myeShop.addCol("manufacturer", "codigoew", "varchar(10) default null")
        myeShop.addCol("tax", "codigoew", "varchar(10) default null")
        Dim codigo As String = "Q" & Unico()
        ' Language and shop rows are removed before their parents, and the rules group is matched
        ' by the tax id, as the last assert shows.
        limpiar.Add(Sub()
                        For Each t In {"manufacturer_lang", "manufacturer_shop"}
                            myeShop.execeShop("delete from ps_" & t & " where id_manufacturer in (select id_manufacturer from ps_manufacturer where codigoew='" & codigo & "')")
                        Next
                        myeShop.execeShop("delete from ps_manufacturer where codigoew='" & codigo & "'")
                        For Each t In {"tax_lang", "tax_rule"}
                            myeShop.execeShop("delete from ps_" & t & " where id_tax in (select id_tax from ps_tax where codigoew='" & codigo & "')")
                        Next
                        myeShop.execeShop("delete from ps_tax_rules_group where id_tax_rules_group in (select id_tax from ps_tax where codigoew='" & codigo & "')")
                        myeShop.execeShop("delete from ps_tax where codigoew='" & codigo & "'")
                    End Sub)

        ' ImportarUnProductoDropship hands the brand with its quotes in the ',char(39),' form.
        Assert.Equal("", myeShop.getProductBrand(codigo))
        ' The name arrives in the ',char(39),' form and is stored as L'Atelier.
        Dim marca As Integer = myeShop.insertNewProductBrand("L',char(39),'Atelier", codigo)
        Assert.Equal(marca.ToString, myeShop.getProductBrand(codigo))
        Assert.Equal("L'Atelier", myeShop.geteShopSingleValue("select name from ps_manufacturer where id_manufacturer=" & marca))

        ' Str(7) gives " 7" with a leading space; getTaxID creates the tax for a new code and
        ' returns its id.
        Dim iva As Integer = myeShop.getTaxID(codigo, Str(7))
        myeShop.setTaxIDLang(iva, "Reducido prueba")
        ' A second call with the same code finds the tax instead of creating another.
        Assert.Equal(iva, myeShop.getTaxID(codigo, Str(7)))
        Assert.Equal("7.000", myeShop.geteShopSingleValue("select concat(rate,'') from ps_tax where id_tax=" & iva))
        Assert.Equal("Reducido prueba", myeShop.geteShopSingleValue("select name from ps_tax_lang where id_lang=" & Id_lang_Principal & " and id_tax=" & iva))
        ' The rules group gets the same id as the tax, and its rule points back to that tax.
        Assert.Equal(iva.ToString, myeShop.geteShopSingleValue("select id_tax from ps_tax_rule where id_tax_rules_group=" & iva))
    End Sub

    <Fact>
    Public Sub Caracteristicas_ElNombreConBarraInvertidaSeGuardaComoSeEscribe()
        Conectar()
        ConectarTienda()
        ' A random id from 900000 to 998998, far above the stub's features, to avoid clashes.
        Dim id As String = (900000 + New Random().Next(99999)).ToString
        limpiar.Add(Sub() myeShop.execeShop("delete from ps_feature_lang where id_feature=" & id))

        myeShop.updateCaracteristiques(id, "Alto\Ancho", New DataRow() {})
        myeShop.updateIdiomaCaracteristica(id, "2", "Height\Width", New DataRow() {})

        Assert.Equal("Alto\Ancho", myeShop.geteShopSingleValue("select name from ps_feature_lang where id_feature=" & id & " and id_lang=" & Id_lang_Principal))
        Assert.Equal("Height\Width", myeShop.geteShopSingleValue("select name from ps_feature_lang where id_feature=" & id & " and id_lang=2"))
    End Sub

    <Fact>
    Public Sub PreciosEspecificos_UnaFechaCeroQuedaSinFinYLaOtraSeConserva()
        Conectar()
        ConectarTienda()
        Dim producto As String = (900000 + New Random().Next(99999)).ToString
        limpiar.Add(Sub() myeShop.execeShop("delete from ps_specific_price where id_product=" & producto))
        ' One "from|to" pair per row, ordered by id_group, e.g. "2020-01-01|2099-01-01".
        Dim fechas As String = "select group_concat(date_format(`from`,'%Y-%m-%d'),'|',date_format(`to`,'%Y-%m-%d') order by id_group) from ps_specific_price where id_product=" & producto

        ' A price with neither date, as the shop leaves one that never ends.
        myeShop.execeShop("insert into ps_specific_price (id_product,id_group,`from`,`to`) values (" & producto & ",1,'0000-00-00','0000-00-00')")
        ' A price with both dates zero gets 2020-01-01 to 2099-01-01.
        myeShop.getOfertasArticulos2()
        Assert.Equal("2020-01-01|2099-01-01", myeShop.geteShopSingleValue(fechas))

        ' The category cleanup fills in the zero date alone: an end or a start already set stays.
        myeShop.execeShop("update ps_specific_price set `from`='0000-00-00',`to`='0000-00-00' where id_product=" & producto)
        myeShop.execeShop("insert into ps_specific_price (id_product,id_group,`from`,`to`) values (" & producto & ",2,'0000-00-00','2030-06-30 23:59:59'),(" & producto & ",3,'2030-01-01','0000-00-00')")
        ' With languages uploaded, the cleanup keeps every category's other languages.
        Dim idiomas As String = RecuperarValoresConfiguracion("IdiomasSubir", False).ToString, multi As String = MultiIdi
        updateValorConfiguracion("IdiomasSubir", "True") : MultiIdi = "MULTIII1"
        Try
            ' Empty tables are passed so that only the date and language cleanup runs.
            myeShop.cleanupCategoryObsolete(New DataTable, New DataTable)
        Finally
            updateValorConfiguracion("IdiomasSubir", idiomas) : MultiIdi = multi
        End Try
        ' A zero start becomes 2001-01-01 and a zero end 2099-01-01, while a date already set
        ' stays (2030-06-30 keeps its day, 2030-01-01 its start).
        Assert.Equal("2001-01-01|2099-01-01,2001-01-01|2030-06-30,2030-01-01|2099-01-01", myeShop.geteShopSingleValue(fechas))
    End Sub

End Class

''' <summary>
''' Only a marker for xUnit: tests in "Miembros" run one at a time and not in parallel with other
''' collections, since they share the program's module state.
''' </summary>
<CollectionDefinition("Miembros", DisableParallelization:=True)>
Public Class MiembrosColeccion
End Class
