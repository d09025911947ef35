Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel
Imports MySql.Data.MySqlClient
Imports ObnoVo

''' <summary>
''' Form1's product record, brands, batch customer processes, text substitution and the Excel export and
''' import of product data, through the form's own handlers, against the hosts that
''' stubs/prestashop/hosts.sh starts: group 0 (s50 on the SQL Server stand-in 127.0.0.1,14330, user sa)
''' and the shop's MariaDB (prefix ps_). Each test makes the rows it needs and removes them afterwards.
''' </summary>
Public Class Form1ProductTests
    Implements IDisposable

    Private Shared estructurasCreadas As Boolean = False
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the globals before the
    ''' constructor overwrites them. Dispose restores them by index, so its indexes must keep this
    ''' array's order.
    ''' </summary>
    Private ReadOnly estadoAnterior As Object() = {myERP, myEU, myeShop, LongitudImagen, LongitudColor, Lotes}
    ''' <summary>
    ''' Each test registers undo steps here as it creates rows or changes globals. Dispose runs them
    ''' newest first, so later additions such as an article's barcodes are undone before what was
    ''' added earlier.
    ''' </summary>
    Private ReadOnly limpiar As New List(Of Action)
    ''' <summary>
    ''' A temporary folder for this instance's images and workbooks, for example "f1p3F9A0C". The
    ''' constructor creates it and Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "f1p" & Unico())
    Private ReadOnly f As Form1
    ''' <summary>
    ''' A suffix shared by every code and e-mail one test creates, so its rows never match rows from
    ''' other tests or other instances.
    ''' </summary>
    Private ReadOnly u As String = Unico()

    ''' <summary>
    ''' The globals must be set in this order. The configuration values are written through myERP,
    ''' so myERP must exist first. getGestion and the rest read those values, and the Form1 is
    ''' created last so it starts from that state.
    ''' </summary>
    Public Sub New()
        modoConsola = True
        Tienda_activa = 0
        Instancia = "127.0.0.1,14330" : Comunes = "COMUNES" : UsuarioSQL = "sa" : PwdSQL = "sa"
        SoltarConectoresAnteriores()
        myERP = New Connect_s50(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
        ' Each entry is split on "|" into key and value. "mysqlcharset|" writes an empty value.
        For Each par In {"SFTP|False", "CarpetaFtpECommerce|ftp://127.0.0.1:2121", "UsuarioFtpECommerce|shop", "PwdFtpECommerce|shop",
                         "mysqlcharset|", "id_shop|1", "id_shop_group|0", "BDMysql|prestashop", "EmpresaDocumentos|01"}
            updateValorConfiguracion(par.Split("|"c)(0), par.Split("|"c)(1))
        Next
        getGestion()
        ' Field widths and the stock company, as the start-up reads them from the ERP.
        myERP.asignarAnchosColumnasyVariablesComunes()
        ' Stock without the batch (lot) movements: the stand-in's lot tables lack the dates ComprobarStock joins on.
        Lotes = ""
        ' The connection Form1's start-up opens (getEurowinPwd) for the queries the form runs itself.
        connect2ERP_database()
        ' The flag is shared, so the structures are created only for the first test that runs in
        ' the process. Every later instance skips this step.
        If Not estructurasCreadas Then
            myERP.crearEstructuras(True)
            estructurasCreadas = True
        End If
        Directory.CreateDirectory(carpeta)
        f = New Form1()
    End Sub

    ''' <summary>
    ''' Undo steps run before the form is disposed and before the globals are restored, so they
    ''' still run while myERP and myeShop are the test's own connections.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Deshacer(Enumerable.Reverse(limpiar))
        f.Dispose()
        Directory.Delete(carpeta, True)
        ' Casts back from Object follow the capture order: connectors first, then the two lengths
        ' and Lotes.
        myERP = estadoAnterior(0) : myEU = estadoAnterior(1) : myeShop = estadoAnterior(2) : LongitudImagen = estadoAnterior(3) : LongitudColor = estadoAnterior(4) : Lotes = estadoAnterior(5)
    End Sub

    ''' <summary>
    ''' Takes the first six hex characters of a new GUID, upper case, giving something like
    ''' "3F9A0C", one of 16^6 values.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper()
    End Function

    ''' <summary>A statement on the SQL Server stand-in, values as @p0, @p1...; the first value it returns.</summary>
    Private Shared Function Erp(sql As String, ParamArray valores() As Object) As Object
        ' Statements name the group's database as [#G#], which is swapped for the current Gestion
        ' before running. Each call opens and closes its own connection. ExecuteScalar gives the
        ' first column of the first row, or Nothing when there are no rows.
        Using cn As New SqlConnection("data source=127.0.0.1,14330;initial catalog=COMUNES;uid=sa;pwd=sa"), cmd As New SqlCommand(sql.Replace("#G#", Gestion), cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Every row of a query on the stand-in, its columns trimmed and joined with "|".</summary>
    Private Shared Function ErpFilas(sql As String, ParamArray valores() As Object) As String()
        Dim tabla As New DataTable
        Using cn As New SqlConnection("data source=127.0.0.1,14330;initial catalog=COMUNES;uid=sa;pwd=sa"), da As New SqlDataAdapter(sql.Replace("#G#", Gestion), cn)
            For i As Integer = 0 To valores.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            da.Fill(tabla)
        End Using
        ' Each row becomes one string such as "CAM001|Cotton T-shirt". Values are trimmed so
        ' fixed-width character columns compare without padding, and a NULL converts to an empty
        ' field.
        Return tabla.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Trim(Convert.ToString(v))))).ToArray()
    End Function

    ''' <summary>A statement on the shop's MariaDB, values as @p0, @p1...; the first value it returns.</summary>
    Private Shared Function Tienda(sql As String, ParamArray valores() As Object) As Object
        ' Unlike Erp, nothing is replaced here: shop statements spell out the ps_ table prefix
        ' themselves.
        Using cn As New MySqlConnection("server=127.0.0.1;port=3306;database=prestashop;uid=shop;pwd=shop"), cmd As New MySqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Pulsar(manejador As String, Optional argumentos As EventArgs = Nothing)
        Ayudas.Pulsar(f, manejador, argumentos:=argumentos)
    End Sub

    ''' <summary>
    ''' Runs the handler; the file dialog it opens gets the user's choice from elegir() and is closed at
    ''' once (Mono keeps the file name of a closed dialog).
    ''' </summary>
    Private Sub PulsarConDialogo(manejador As String, elegir As Action)
        ' The timer ticks on the UI thread while the handler's modal dialog runs its own message
        ' loop. On each tick it applies elegir and closes every open WinForms window that is not a
        ' Form1. If the handler opens no dialog, the timer finds nothing to close.
        Dim cerrar As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler cerrar.Tick, Sub()
                                    ' ToList copies the set first, because closing a window
                                    ' changes Application.OpenForms while it is being enumerated.
                                    For Each abierto In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x IsNot Form1 AndAlso x.GetType().Namespace = "System.Windows.Forms").ToList()
                                        elegir()
                                        abierto.Close()
                                    Next
                                End Sub
        cerrar.Start()
        Try
            Pulsar(manejador)
        Finally
            ' Disposed in Finally so the timer cannot fire into a later test, even when the
            ' handler throws.
            cerrar.Dispose()
        End Try
    End Sub

    ''' <summary>The ERP's lists in the form's combos, as Form1's start-up loads them.</summary>
    Private Sub CargarCombos()
        ' Combos are passed by position, so this order must match cargarComboBox's parameter
        ' order.
        myERP.cargarComboBox(f.ComboBox1, f.ComboBox9, f.ComboBox31, f.ComboBox14, f.ComboBox2, f.ComboBox3, f.ComboBox4, f.ComboBox64, f.ComboBox61, f.ComboBox62, f.ComboBox16, f.ComboBox17, f.ComboBox18, f.ComboBox25, f.ComboBox19, f.ComboBox20, f.ComboBox21, f.ComboBox22, f.ComboBox23, f.ComboBox24, f.ComboBox32, f.ComboBox42, f.ComboBox47, f.ComboBox33, f.ComboBox34, f.ComboBox35, f.ComboBox36, f.ComboBox38, f.ComboBox37, f.ComboBox41, f.ComboBox15)
        myERP.cargar_combo_idioma(f.ComboBox55)
    End Sub

    ''' <summary>
    ''' The shop's database settings are recovered before the connector is built, and the default
    ''' language is read from that new connector.
    ''' </summary>
    Private Sub ConectarTienda()
        recuperarBBDDMysqlPrestashop(True)
        myeShop = New Connect_Prestashop17
        Id_lang_Principal = myeShop.getLangDefault()
        ' The column the program adds to the shop's customers ("Adaptar tablas").
        myeShop.addCol("customer", "idclienteerp", "VARCHAR(50) default null")
    End Sub

    ''' <summary>
    ''' Writes a blank PNG ancho pixels wide and 2 high. Tests tell images apart by Width, 3 against
    ''' 5 in the brand test.
    ''' </summary>
    Private Function Imagen(nombre As String, ancho As Integer) As String
        Dim ruta As String = Path.Combine(carpeta, nombre)
        Using bmp As New Bitmap(ancho, 2)
            bmp.Save(ruta, Imaging.ImageFormat.Png)
        End Using
        Return ruta
    End Function

    ''' <summary>
    ''' The code is "F1P" plus the suffix, so one test gets one article. A second call in the same
    ''' test would insert the same code again.
    ''' </summary>
    Private Function Articulo(nombre As String, familia As String, observacio As String) As String
        Dim codigo As String = "F1P" & u
        ' The article is created with internet=1 and a price of 0; the record test later checks
        ' that the saved price reads 0.5.
        Erp("insert into [#G#].dbo.articulo (codigo,nombre,familia,subfamilia,marca,tipo_iva,observacio,p_importe,internet) values (@p0,@p1,@p2,'','CASA','02',@p3,0,1)", codigo, nombre, familia, observacio)
        ' The cleanup also clears the barcode, language, MULTIII1 and multicam rows that the
        ' form's save and import handlers write for this code.
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.articulo where codigo=@p0; delete from [#G#].dbo.barras where articulo=@p0; delete from [#G#].dbo.idi_art where articulo=@p0; delete from [MULTIII1].dbo.articulo where codigo=@p0; delete from [#G#].dbo.multicam where codigo=@p0", codigo))
        Return codigo
    End Function

    <Fact>
    Public Sub FichaProducto_GuardarEscribeDatosBarrasYTextosYLosVuelveAMostrar()
        Dim codigo As String = Articulo("Taza de prueba", "HOGA", "Taza")
        Erp("insert into [#G#].dbo.barras (articulo,barras,unidades) values (@p0,'8499999000011',1)", codigo)
        CargarCombos()
        f.MostrarProducto(codigo)

        ' The user edits the record: name, descriptions (the long one in its own window), barcodes,
        ' the English texts and the RAEE amount.
        f.TextBox38.Text = "Taza grande"
        f.TextBox40.Text = "Taza de gres"
        Dim html As String = "<p>Apta para <b>lavavajillas</b></p>"
        ' The long description is edited in its own window. Each tick finds any form holding a
        ' "TextoEditor" control, puts the HTML in it and clicks "Aceptar", which lets
        ' Button80_Click return.
        Dim editar As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler editar.Tick, Sub()
                                    For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Controls.Find("TextoEditor", True).Length > 0).ToList()
                                        ventana.Controls.Find("TextoEditor", True)(0).Text = html
                                        CType(ventana.Controls.Find("Aceptar", True)(0), Button).PerformClick()
                                    Next
                                End Sub
        editar.Start()
        Pulsar("Button80_Click")
        editar.Dispose()
        Assert.Equal(html, f.TextBox41.Text)
        ' Clicks the Borrar cell of row 0 to remove the seeded barcode, then adds a new barcode
        ' with 6 units.
        Pulsar("DataGridView7_CellContentClick", New DataGridViewCellEventArgs(f.DataGridView7.Columns("Borrar").Index, 0))
        f.DataGridView7.Rows.Add("8499999000028", "6")
        ' Language "002" decides which language's texts the next two boxes edit and save.
        f.ComboBox55.SelectedValue = "002"
        f.TextBox83.Text = "Large mug"
        f.TextBox87.Text = "Stoneware mug"
        ' The amount is typed with a decimal comma, and the assertion below expects it stored as
        ' 0.5.
        f.TextBox57.Text = "0,5"

        Pulsar("Button61_Click")

        ' The description column holds the short and long texts joined by CRLF "###" CRLF.
        ' Decimals are normalised before comparing, for example "0.500000" becomes "0.5" and
        ' ".000000" is dropped.
        Assert.Equal({"Taza grande|HOGA|CASA|02|Taza de gres" & vbCrLf & "###" & vbCrLf & html & "|0.5"},
                     ErpFilas("select nombre,familia,marca,tipo_iva,observacio,p_importe from [#G#].dbo.articulo where codigo=@p0", codigo).Select(Function(x) x.Replace(".000000", "").Replace("0.500000", "0.5")).ToArray())
        Assert.Equal({"8499999000028|6"}, ErpFilas("select barras,cast(unidades as int) from [#G#].dbo.barras where articulo=@p0", codigo))
        Assert.Equal({"Large mug|Stoneware mug"}, ErpFilas("select definicion,amplia from [#G#].dbo.idi_art where articulo=@p0 and idioma='002'", codigo))
        ' The same English texts must also reach the MULTIII1 article table, not only idi_art.
        Assert.Equal({"Large mug|Stoneware mug"}, ErpFilas("select traduc,amplia from [MULTIII1].dbo.articulo where codigo=@p0 and idioma='002'", codigo))
        ' The record is shown again as it was saved.
        Assert.Equal("Taza de gres", f.TextBox40.Text)
        Assert.Equal(html, f.TextBox41.Text)
        Assert.Equal("8499999000028", f.DataGridView7.Rows(0).Cells("Barras").Value)
        Assert.Equal("Large mug", f.TextBox83.Text)
    End Sub

    <Fact>
    Public Sub MostrarProducto_EnseñaLaImagenElegidaConSuRutaCompleta()
        ' The file dialog gives a full path with "/" here: it is not put under the default folder.
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "f1p-" & u & ".jpg")
        ' A real 4x3 JPEG is written so that loading the image can succeed.
        Using b As New Drawing.Bitmap(4, 3)
            b.Save(ruta, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim codigo As String = Articulo("Jarra", "HOGA", "")
        ' The image column holds the full temporary path. The assertion only checks that some
        ' image was set in the picture box.
        Erp("update [#G#].dbo.articulo set imagen=@p1 where codigo=@p0", codigo, ruta)

        f.MostrarProducto(codigo)

        Assert.NotNull(f.PictureBox10.Image)
    End Sub

    <Fact>
    Public Sub MostrarProducto_DescripcionesCortaYLargaSinElSaltoDeLineaDelSeparador()
        ' The stored description uses the same CRLF "###" CRLF separator that the save writes.
        ' Neither box may keep the line breaks around it.
        Dim codigo As String = Articulo("Jarra", "HOGA", "Jarra de vidrio" & vbCrLf & "###" & vbCrLf & "<p>Jarra de 1 l</p>")

        f.MostrarProducto(codigo)

        Assert.Equal("Jarra de vidrio", f.TextBox40.Text)
        Assert.Equal("<p>Jarra de 1 l</p>", f.TextBox41.Text)
    End Sub

    <Fact>
    Public Sub UbicarEnSuCategoria_SinCategoriaNiNodoEscogidoSoloAvisa()
        ' A product in no category, and no node of the category tree chosen (none loaded yet).
        ArticuloLocalizar = "F1P" & u
        ' ArticuloLocalizar is a global, so cleanup clears it for later tests.
        limpiar.Add(Sub() ArticuloLocalizar = "")

        Pulsar("Button67_Click")

        ' The only check is that the handler returns and leaves the form enabled.
        Assert.True(f.Enabled)
    End Sub

    <Fact>
    Public Sub Marcas_LaMarcaEscogidaSeEditaConOtraImagenYSeGuarda()
        ' A four-character brand code: "Z" plus three characters of the suffix.
        Dim codigo As String = "Z" & u.Substring(0, 3)
        Dim foto As String = Imagen("a.png", 3), otra As String = Imagen("b.png", 5)
        Erp("insert into [#G#].dbo.marcas (codigo,nombre,foto) values (@p0,'Marca de prueba',@p1)", codigo, foto)
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.marcas where codigo=@p0", codigo))
        CargarCombos()

        ' Selecting the brand in the combo is what fills the three boxes and the picture checked
        ' next.
        f.ComboBox25.SelectedValue = codigo

        Assert.Equal({codigo, "Marca de prueba", foto}, {f.TextBox46.Text, f.TextBox47.Text, f.TextBox48.Text})
        Assert.Equal(3, f.PictureBox11.Image.Width)
        ' The dialog's file name is set before it closes, so Button63 reads the second image. Its
        ' width of 5 proves the picture was reloaded.
        PulsarConDialogo("Button63_Click", Sub() f.OpenFileDialog3.FileName = otra)
        Assert.Equal(otra, f.TextBox48.Text)
        Assert.Equal(5, f.PictureBox11.Image.Width)
        f.TextBox47.Text = "Marca renovada"
        Pulsar("Button64_Click")
        Assert.Equal({"Marca renovada|" & otra}, ErpFilas("select nombre,foto from [#G#].dbo.marcas where codigo=@p0", codigo))
    End Sub

    <Fact>
    Public Sub Icecat_Button83GuardaLaImagenDeLaFichaSinServidorComoEnUnGrupoS50()
        ' Only a Eurowin terminal's config.ini gives Servidor; an s50 group has none.
        Dim servidorAntes As String = Servidor
        ' Servidor is a global, so its earlier value is put back by cleanup.
        Servidor = Nothing
        limpiar.Add(Sub() Servidor = servidorAntes)
        Dim codigo As String = Articulo("Lavadora", "HOGA", "")
        Erp("insert into [#G#].dbo.barras (articulo,barras,unidades) values (@p0,'8412345000027',1)", codigo)
        ' The window of "Ver Tienda" (the connector reads its barcode box) with a sheet Button26 downloaded.
        Dim f1 As Form1 = Global.ObnoVo.My.MyProject.Forms.Form1
        limpiar.Add(Sub() Global.ObnoVo.My.MyProject.Forms.Form1 = Nothing)
        f1.TextBox6.Text = "8412345000027"
        ' Three fields separated by "|#|", with the image URL in the middle.
        f1.RichTextBox2.Text = "Lavadora Lavex WM-8|#|http://images.icecat.biz/img/8412345000027.jpg|#|Lavadoras"
        ' The value Button83 is expected to write to the image column and the file it should
        ' create. Cleanup deletes the file.
        Dim ruta As String = "\imagenes\8412345000027.JPG"
        limpiar.Add(Sub() File.Delete(ruta))

        ' f1.Button83 is passed as the sender.
        Ayudas.Pulsar(f1, "Button83_Click", f1.Button83)

        Assert.Equal({ruta}, ErpFilas("select imagen from [#G#].dbo.articulo where codigo=@p0", codigo))
        Assert.True(File.Exists(ruta))
        Assert.NotNull(f1.PictureBox7.Image)
    End Sub

    ''' <summary>An ERP customer with rate 02 and, when enWeb, the shop's customer with its e-mail.</summary>
    Private Function Cliente(enWeb As Boolean) As String
        ' The e-mail and the ten-character code "4399" plus the suffix tie the ERP customer to its
        ' shop customer in the tests below.
        Dim email As String = "f1p" & u.ToLower() & "@example.com"
        Dim codigo As String = "4399" & u
        Erp("insert into [#G#].dbo.clientes (codigo,nombre,email,cif,tarifa) values (@p0,'Cliente F1P',@p1,'','02')", codigo, email)
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.clientes where codigo=@p0", codigo))
        If enWeb Then Tienda("insert into ps_customer (firstname,lastname,email,passwd,id_default_group,active,date_add,date_upd) values ('Cliente','F1P',@p0,'x',3,1,now(),now())", email)
        ' The cleanup is registered even when enWeb is False, because the upload test creates the
        ' shop customer through the form and this removes it.
        limpiar.Add(Sub() Tienda("delete from ps_customer_group where id_customer in (select id_customer from ps_customer where email=@p0); delete from ps_customer where email=@p0", email))
        ' The group row is inserted after the customer, since it looks up the new id_customer by
        ' e-mail.
        If enWeb Then Tienda("insert into ps_customer_group (id_customer,id_group) select id_customer,3 from ps_customer where email=@p0", email)
        Return email
    End Function

    <Fact>
    Public Sub Clientes_ProcesarPoneEnLaWebElGrupoDeLaTarifaDeLosMarcados()
        ConectarTienda()
        Dim email As String = Cliente(True)
        Pulsar("Button53_Click")

        ' The user finds the customer by e-mail, ticks and unticks all, and ticks only that one.
        Pulsar("ComboBox26_Click")
        f.ComboBox26.SelectedItem = "Email"
        f.TextBox50.Text = email
        Pulsar("Button69_Click")
        Dim fila As DataGridViewRow = f.DataGridView1.CurrentRow
        Assert.Equal(email, fila.Cells("Email").Value)
        Pulsar("Button72_Click")
        ' Button72 must tick every row. Button71 then clears them, and the click on the found
        ' row's Sel cell ticks just that row.
        Assert.All(f.DataGridView1.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(True, r.Cells("Sel").Value))
        Pulsar("Button71_Click")
        Pulsar("DataGridView1_CellContentClick", New DataGridViewCellEventArgs(f.DataGridView1.Columns("Sel").Index, fila.Index))
        ' The process is chosen by its position in ComboBox13, so reordering the combo's items
        ' changes what these tests run.
        f.ComboBox13.SelectedIndex = 0
        ' "Procesar" under the list runs the same process as "Ejecutar proceso".
        Pulsar("Button54_Click")

        ' Rate 02 is shop group 1 048 050; the other customers keep theirs.
        Assert.Equal("1048050", Tienda("select concat(id_default_group,'/',group_concat(id_group)) from ps_customer t1 join ps_customer_group t2 using (id_customer) where email=@p0 group by id_default_group", email).ToString().Replace("1048050/", ""))
        ' An existing shop customer keeps group 3, showing that only the ticked row was processed.
        Assert.Equal(3L, Convert.ToInt64(Tienda("select id_default_group from ps_customer where email='maria.vila@example.com'")))
    End Sub

    <Fact>
    Public Sub Clientes_UnClicEnLaCabeceraDeLaColumnaDeMarcaNoFalla()
        ' The header's text of the tick column of both customer lists: its row index is -1.
        Pulsar("DataGridView1_CellContentClick", New DataGridViewCellEventArgs(f.DataGridView1.Columns("Sel").Index, -1))
        Pulsar("DataGridView3_CellContentClick", New DataGridViewCellEventArgs(f.DataGridView3.Columns("Sel2").Index, -1))
    End Sub

    <Fact>
    Public Sub Clientes_LosDelErpMarcadosSeDanDeAltaEnLaWeb()
        ConectarTienda()
        Dim email As String = Cliente(False)
        Pulsar("Button53_Click")

        Pulsar("ComboBox27_Click")
        f.ComboBox27.SelectedItem = "Email"
        f.TextBox51.Text = email
        Pulsar("Button73_Click")
        Dim fila As DataGridViewRow = f.DataGridView3.CurrentRow
        Assert.Equal(email, fila.Cells("Email2").Value)
        Pulsar("Button76_Click")
        Pulsar("Button75_Click")
        ' After Button76 then Button75, every row must be unticked before the one row is ticked.
        Assert.All(f.DataGridView3.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(False, r.Cells("Sel2").Value))
        Pulsar("DataGridView3_CellContentClick", New DataGridViewCellEventArgs(f.DataGridView3.Columns("Sel2").Index, fila.Index))
        f.ComboBox13.SelectedIndex = 3
        Pulsar("Button54_Click")

        ' The lookup matches on the ERP code in idclienteerp, the column ConectarTienda adds,
        ' together with the default group. If any of these is wrong it returns Nothing.
        Dim id As Object = Tienda("select id_customer from ps_customer where email=@p0 and idclienteerp=@p1 and id_default_group=1048050", email, "4399" & u)
        Assert.NotNull(id)
        Assert.Equal(1048050L, Convert.ToInt64(Tienda("select id_group from ps_customer_group where id_customer=@p0", id)))
        ' The new shop id must also be written back into the grid row.
        Assert.Equal(id.ToString(), fila.Cells("IdWeb2").Value)
    End Sub

    <Fact>
    Public Sub TextosASustituir_IncorporarYBorrarLineaYSeGuardan()
        f.DataGridView12.Rows.Add("Oferta especial", "Oferta")
        f.DataGridView12.Rows.Add("Ref.", "")
        f.ComboBox28.SelectedIndex = 0

        Pulsar("Button78_Click")
        Pulsar("Button78_Click")
        ' Entering row index 1 shows "2" in Label75, one more than the index.
        Pulsar("DataGridView12_RowEnter", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("2", f.Label75.Text)
        Pulsar("Button62_Click")

        ' The grid's new-row placeholder is skipped so that only real lines are compared.
        Dim lineas = Function() f.DataGridView12.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Texto").Value & "|" & r.Cells("NuevoTexto").Value).ToArray()
        Assert.Equal({"Oferta especial|Oferta", "Candelsa|"}, lineas())
        ' Saved as the configuration saves them, and read back as the start-up does.
        myEU.guardarPalabrasASustituir(f.DataGridView12.Rows)
        ' The cleanup is registered before the assertion, so the rows go even if the assertion
        ' fails.
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.EWPrestaShopTextos where NumTienda=0"))
        ' Spaces are stored as "·#·", so "Oferta especial" becomes "Oferta·#·especial". An empty
        ' replacement text stays empty.
        Assert.Equal({"Oferta·#·especial|Oferta", "Candelsa|"}, ErpFilas("select texto,nuevotexto from [COMUNES].dbo.EWPrestaShopTextos where NumTienda=0 order by id"))
    End Sub

    <Fact>
    Public Sub ExportarDatosGenerales_EscribeLasColumnasQueLeeLaImportacion()
        CargarCombos()
        Dim archivo As String = Path.Combine(carpeta, "articulos.xlsx")
        ' These filters choose which seeded articles are exported. The expected rows below assume
        ' the data the database was seeded with.
        f.ComboBox33.SelectedValue = "ROPA"
        f.ComboBox31.SelectedValue = "01"
        f.ComboBox32.SelectedValue = "4000000001"
        f.ComboBox47.SelectedValue = "00"
        f.ComboBox61.SelectedValue = "002"

        PulsarConDialogo("Button84_Click", Sub() f.SaveFileDialog1.FileName = archivo)

        Using libro As New XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            Dim columnas = Function(fila As Integer, letras As String) letras.Split(","c).Select(Function(l) hoja.Cell(l & fila).GetString()).ToArray()
            Assert.Equal({"Codigo", "Nombre", "Tipo IVA"}, columnas(1, "A,B,C"))
            ' A2 and A3 hold the two articles and A4 is empty, so only two articles pass the
            ' filter.
            Assert.Equal({"CAM001", "PAN001", ""}, columnas(2, "A").Concat(columnas(3, "A")).Concat(columnas(4, "A")).ToArray())
            Assert.Equal({"CAM001", "Cotton T-shirt", "03", "8400000000011", "4000000001", "TN-CAM-01", "4.5", "Acme", "Ropa", "Camisetas", "Organic cotton T-shirt", "10", "01", "00", "Ecológico"},
                         columnas(2, "A,B,C,D,E,F,G,L,M,N,P,R,S,W,AA"))
            Assert.Equal({"Pantalón vaquero", "", "30", "5"}, columnas(3, "B,F,R,X"))
            ' C2 must be a text cell so "03" keeps its leading zero.
            Assert.Equal(XLDataType.Text, hoja.Cell("C2").DataType)
        End Using
    End Sub

    <Fact>
    Public Sub ExportarCamposAdicionales_LosCamposMarcadosDeLosArticulosDelFiltro()
        CargarCombos()
        Dim archivo As String = Path.Combine(carpeta, "campos.xlsx")
        f.TabControl12.SelectedTab = f.TabPage40
        ' Switching to TabPage40 and raising the tab control's click loads the list of fields into
        ' DataGridView18.
        Pulsar("TabControl12_Click")
        Dim campos = f.DataGridView18.Rows.Cast(Of DataGridViewRow).Where(Function(r) {"001", "002"}.Contains(r.Cells(0).Value)).ToList()
        Assert.Equal({"001|Material", "002|Garantía (meses)"}, campos.Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value).ToArray())
        campos.ForEach(Sub(r) r.Cells("ExportarAdicionalSel").Value = True)
        f.ComboBox57.SelectedValue = "ROPA"

        PulsarConDialogo("Button113_Click", Sub() f.SaveFileDialog1.FileName = archivo)

        Using libro As New XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            ' Reads the first six columns of row n as strings.
            Dim fila = Function(n As Integer) Enumerable.Range(1, 6).Select(Function(c) hoja.Cell(n, c).GetString()).ToArray()
            ' Each marked field takes two columns, its code and then a "Valor" column. An article
            ' with no value still gets the code with an empty value.
            Assert.Equal({"Codigo", "Nombre", "Material", "Valor", "Garantía (meses)", "Valor"}, fila(1))
            Assert.Equal({"CAM001", "Camiseta algodón", "001", "Algodón", "002", "24"}, fila(2))
            Assert.Equal({"PAN001", "Pantalón vaquero", "001", "", "002", ""}, fila(3))
            Assert.True(hoja.Cell(4, 1).IsEmpty())
        End Using
    End Sub

    <Fact>
    Public Sub ImportarCamposAdicionales_CadaParejaCampoValorVaAlArticulo()
        Dim codigo As String = Articulo("Vaso", "HOGA", "")
        Dim archivo As String = Path.Combine(carpeta, "importar.xlsx")
        Using libro As New XLWorkbook()
            ' The data is on the second sheet, so the import must use the sheet chosen in
            ' ComboBox60 rather than the first one.
            libro.AddWorksheet("Notas")
            Dim hoja = libro.AddWorksheet("Campos")
            hoja.Cell("A1").Value = "Codigo" : hoja.Cell("C1").Value = "Campo"
            ' Field and value pairs start in column C. F2 is numeric 12 and is expected back as
            ' "12".
            hoja.Cell("A2").Value = codigo : hoja.Cell("B2").Value = "Vaso" : hoja.Cell("C2").Value = "001" : hoja.Cell("D2").Value = "Vidrio" : hoja.Cell("E2").Value = "002" : hoja.Cell("F2").Value = 12
            libro.SaveAs(archivo)
        End Using

        PulsarConDialogo("Button115_Click", Sub() f.OpenFileDialog4.FileName = archivo)
        ' After opening the file, the combo lists the workbook's sheets in order.
        Assert.Equal({"Notas", "Campos"}, f.ComboBox60.Items.Cast(Of String).ToArray())
        f.ComboBox60.SelectedItem = "Campos"
        f.CheckBox59.Checked = True
        Pulsar("Button117_Click")

        Assert.Equal({"001|Vidrio", "002|12"}, ErpFilas("select campo,valor from [#G#].dbo.multicam where codigo=@p0 and fichero='ARTICULO' order by campo", codigo))
        Assert.Equal("2 de 2", f.Label155.Text)
    End Sub

    <Fact>
    Public Sub RecodificarColores_Button101AbreElExcelYButton100CambiaElCodigo()
        ' Three-character colour codes, old and new, from the suffix.
        Dim viejo As String = "Q" & u.Substring(0, 2), nuevo As String = "W" & u.Substring(0, 2)
        Dim codigo As String = Articulo("Gorra", "ROPA", "")
        ' art_colo links the article to the old colour, so the rename must carry that link to the
        ' new code.
        Erp("insert into [COMUNES].dbo.colores (codigo,nombre) values (@p0,'Color de prueba'); insert into [COMUNES].dbo.art_colo (articulo,color) values (@p1,@p0)", viejo, codigo)
        limpiar.Add(Sub() Erp("delete from [COMUNES].dbo.colores where codigo in (@p0,@p1); delete from [COMUNES].dbo.art_colo where articulo=@p2", viejo, nuevo, codigo))
        ' Button100 fills in the price lines of the articles with sizes and colours; those empty lines go.
        limpiar.Add(Sub() Erp("delete from [#G#].dbo.pvpcol where coalesce(pvp,0)=0 and coalesce(pvpiva,0)=0 and coalesce(StockUltimo,0)=0"))
        Dim archivo As String = Path.Combine(carpeta, "colores.xlsx")
        Using libro As New XLWorkbook()
            Dim hoja = libro.AddWorksheet("Colores")
            hoja.Cell("A1").Value = "Actual" : hoja.Cell("B1").Value = "Nuevo"
            hoja.Cell("A2").Value = viejo : hoja.Cell("B2").Value = nuevo
            libro.SaveAs(archivo)
        End Using

        PulsarConDialogo("Button101_Click", Sub() f.OpenFileDialog4.FileName = archivo)
        Assert.Equal(archivo, f.TextBox68.Text)
        ' Both combos name the sheet holding the "Actual" to "Nuevo" pairs.
        f.ComboBox45.SelectedItem = "Colores"
        f.ComboBox46.SelectedItem = "Colores"
        Pulsar("Button100_Click")

        ' The old code must be gone, and the renamed row must keep its name.
        Assert.Equal({nuevo & "|Color de prueba"}, ErpFilas("select codigo,nombre from [COMUNES].dbo.colores where codigo in (@p0,@p1)", viejo, nuevo))
        Assert.Equal({nuevo}, ErpFilas("select color from [COMUNES].dbo.art_colo where articulo=@p0", codigo))
    End Sub

End Class
