Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Xml

Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Management
Imports System.Reflection.Emit
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.IO.Compression
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every setting in two stages. First, each public property of Parametres is written
    ''' under its own name, and a failure there is only logged. Then each form value is written
    ''' under a fixed key. There, the first failure shows a message and ends the method. Keys
    ''' already written keep their new values, and every later key, including the grid-based stores
    ''' at the end, keeps whatever it held before.
    ''' </summary>
    Public Sub GrabarEstadoConfiguracion()

        ' getEurowinPwd() runs once at the start of every save, before any setting is written. It
        ' sits outside any Try, so an exception from it reaches the caller and nothing at all is
        ' saved.
        Dim myCmd_select As New SqlClient.SqlCommand
        ' SqlCommand.CommandTimeout counts seconds, so 12000 allows a query run through this
        ' command up to 200 minutes before it times out.
        myCmd_select.CommandTimeout = 12000
        myCmd_select.Connection = getEurowinPwd()

        ' Now() joined with & is turned into text using the current culture's date and time
        ' format, so the timestamp in this log line follows the machine's regional settings.
        myLog(Now() & " Guardando datos")
        Dim doc As Xml.XmlNode
        ' tipo is Object so it can hold whatever type each property returns. The comparison and
        ' the string joins on it below are resolved late-bound at run time.
        Dim tipo As Object
        ' GetProperties returns public properties in no guaranteed order, so keys in this first
        ' stage may be written in a different sequence from one run to the next.
        Dim props() As Reflection.PropertyInfo = Parametres.GetType().GetProperties()

        ' Each pass reads, saves and logs one property before the next starts. Nothing is
        ' collected across passes, so a failing property only affects its own key.
        For Each prop As Reflection.PropertyInfo In props
            Try
                ' Reset for every property so that a value read for an earlier property can never
                ' be written under this one's name.
                tipo = ""
                ' Right after the reset this test is always true, so every property reaches
                ' CallByName.
                If tipo = "" Then
                    ' CallByName reads the property late-bound by name. A property with index
                    ' parameters or without a getter throws here, and the Catch below logs it.
                    tipo = CallByName(Parametres, prop.Name, CallType.Get)
                End If


                ' Failures in this loop are logged and the loop moves on to the next property.
                ' Unlike the keys below, a failure here does not stop the save.
                If GuardarConfiguraciones(prop.Name, tipo) = False Then
                    ' Joining tipo with & turns Nothing into an empty string, so a property
                    ' holding Nothing is logged as Name= with nothing after it. A value that has
                    ' no conversion to String throws here instead, and the Catch below logs that
                    ' exception.
                    myLog("Error al guardar setting  " & prop.Name & "=" & tipo & "  en la base de datos", True)
                Else
                    ' The success line calls myLog without the second argument. The failure line
                    ' above and the Catch both pass True.
                    myLog("Setting  " & prop.Name & "=" & tipo & "  guardado OK en la base de datos")
                End If

            Catch ex As Exception
                ' An exception is confined to one property, so the rest of the properties are
                ' still written.
                myLog("Error al guardar parametres:" & ex.ToString, True)
            End Try
        Next

        ' From here each key is written in this exact order. Any failure shows a message and
        ' exits, so moving a key up or down changes which settings survive a partial save.
        If GuardarConfiguraciones("Iva_defecto", TextBox14.Text) = False Then
            ' First fixed key. The Parametres loop has already finished, so a failure here leaves
            ' the store holding the new Parametres values next to the old values for every form
            ' key.
            myLog_msgBox("Error al guardar datos en la base de datos")
            ' Leaving here also skips the FTP folder and web URL rewriting further down, so those
            ' text boxes keep exactly what the user typed.
            Exit Sub
        End If

        ' SelectedValue is Nothing when no item is selected, and it is passed on unchanged.
        If GuardarConfiguraciones("TarifaTienda", ComboBox1.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' TarifasExcluir is saved as the raw text of the box. It is not split or checked here, so
        ' whatever separator the user typed is kept.
        If GuardarConfiguraciones("TarifasExcluir", TextBox1.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If


        ' If the user types an entry that matches no list item, SelectedValue is also Nothing, so
        ' only a chosen item gives TarifaPVPR a value.
        If GuardarConfiguraciones("TarifaPVPR", ComboBox9.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If


        If GuardarConfiguraciones("TarifaReserva", ComboBox14.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' TarifaReservaDesde comes from a text box, not from the combo above it. It is saved as
        ' typed even when TarifaReserva was saved as Nothing.
        If GuardarConfiguraciones("TarifaReservaDesde", TextBox91.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The three purchase and reservation texts are saved one by one. For example, a failure on
        ' TextoCompra leaves TextoCompraReserva new while TextoCompra and TextoReserva keep their
        ' old values.
        If GuardarConfiguraciones("TextoCompraReserva", TextBox42.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("TextoCompra", TextBox43.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("TextoReserva", TextBox44.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If


        ' AlmacenTienda takes the combo's bound value, while AlmacenesExcluir below takes free
        ' text. The two are not checked against each other in this method.
        If GuardarConfiguraciones("AlmacenTienda", ComboBox2.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("AlmacenesExcluir", TextBox90.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' Text, not SelectedValue, is stored for these intervals, so a value typed into the combo
        ' box is saved exactly as shown.
        If GuardarConfiguraciones("StockTiempo", ComboBox12.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("TodoTiempo", ComboBox44.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("PreciosTiempo", ComboBox43.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' FacturasTiempo closes the group of four interval settings read from combo Text.
        ' PedidosTiempo, further down, is read the same way.
        If GuardarConfiguraciones("FacturasTiempo", ComboBox66.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' Check boxes pass a Boolean. The stored form of True and False is up to
        ' GuardarConfiguraciones.
        If GuardarConfiguraciones("SubirSinStock", CheckBox1.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirPreciosCero", CheckBox2.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirTarifas", CheckBox26.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("SubirDescuenCli", CheckBox61.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirGruposLineas", CheckBox97.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirPrioridadMarca", CheckBox98.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoSimularOferta", CheckBox28.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If


        ' TallasColores and TallaColorPrecio come from two separate check boxes. Nothing here
        ' stops the second from being saved as True while the first is False.
        If GuardarConfiguraciones("TallasColores", CheckBox29.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("TallaColorPrecio", CheckBox64.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoDesactivarCat", CheckBox31.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoMostrarBarras", CheckBox33.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("MarcaAgua", CheckBox43.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' EmpresaDocumentos is the only combo value inside this long run of check boxes. It
        ' follows the same Nothing rule as the other SelectedValue keys.
        If GuardarConfiguraciones("EmpresaDocumentos", ComboBox3.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoRestarPedive", CheckBox3.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("NoSumarPedico", CheckBox4.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("RestarStockMin", CheckBox10.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("PorDefectoNoPublicar", CheckBox5.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' LetraPedidos and OperarioPedidos use SelectedValue, so what gets stored depends on the
        ' value member bound to each combo, not on the text shown in it.
        If GuardarConfiguraciones("LetraPedidos", ComboBox4.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OperarioPedidos", ComboBox64.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' AltaCliente, AsociarCliente and AsociarCif are stored as independent flags. This method
        ' applies no rule between them.
        If GuardarConfiguraciones("AltaCliente", CheckBox53.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("AsociarCliente", CheckBox54.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("AsociarCif", CheckBox56.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' Unlike LetraPedidos and OperarioPedidos above, PedidosTiempo uses Text, which matches
        ' the other interval settings.
        If GuardarConfiguraciones("PedidosTiempo", ComboBox40.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("FechaEurowin", CheckBox6.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoSinImagen", CheckBox7.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("MinimoUnidades", CheckBox8.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("Reservar", CheckBox9.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoActObserv", CheckBox12.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' NoBorrarProducto and DesactivarProducto are separate check boxes, so both can be saved
        ' as True at the same time.
        If GuardarConfiguraciones("NoBorrarProducto", CheckBox14.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("DesactivarProducto", CheckBox72.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoBorrarMarcas", CheckBox44.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoAnadirReferencia", CheckBox16.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("Minuscula", CheckBox17.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirIframe", CheckBox18.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ImportarCaract", CheckBox19.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("ComparteCaract", CheckBox20.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("ListasCaract", CheckBox21.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ForzarSubida", CheckBox22.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("DocumentosAsoci", CheckBox23.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SubirQR", CheckBox24.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("GenerarQR", CheckBox25.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The MySQL server, user, password, database and prefix are written one key at a time. A
        ' failure partway, for example on UsuarioMysql, leaves the new server stored alongside the
        ' old user, password and database.
        If GuardarConfiguraciones("ServidorMysql", TextBox10.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("UsuarioMysql", TextBox11.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The password is passed as the plain text of the box. Whatever form it takes in storage
        ' is decided by GuardarConfiguraciones.
        If GuardarConfiguraciones("PasswordMySql", TextBox12.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("BDMysql", TextBox16.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("PrefijoBDMysql", TextBox3.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OpcTxtNoDisp", CheckBox27.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OpcTxtSiDisp", CheckBox39.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("OpcMetaTit", CheckBox40.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("OpcMetaDesc", CheckBox41.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("OpcMetaKey", CheckBox42.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OpcNombre2", CheckBox73.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("OpcPortesEsp", CheckBox76.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OpcNoVender", CheckBox45.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("OpcPublicar", CheckBox67.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If


        ' Stores the position of the item, not its value. It is -1 when nothing is selected, and
        ' reordering the list items changes what a stored number means.
        If GuardarConfiguraciones("TipoGrupo", ComboBox30.SelectedIndex) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' ClientePedido and ArtPortes are free text. They are saved without any check in this
        ' method that they match an existing record.
        If GuardarConfiguraciones("ClientePedido", TextBox100.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ArtPortes", TextBox54.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("NoEstados", CheckBox47.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("AmpliDescrip", CheckBox57.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' DiasEntrega uses SelectedValue, not Text like the interval combos. A typed entry that is
        ' not in the list is therefore saved as Nothing.
        If GuardarConfiguraciones("DiasEntrega", ComboBox65.SelectedValue) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("RepliPedido", CheckBox69.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("DescargaPresup", CheckBox87.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' This is the only message that names its control, so it alone tells the user which key
        ' failed.
        If GuardarConfiguraciones("SSL", CheckBox_SSL.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos CheckBox_SSL")
            Exit Sub
        End If


        If GuardarConfiguraciones("SFTP", ck_sftp.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' The port is saved as typed text, with no numeric check in this method.
        If GuardarConfiguraciones("SFTPportNumber", TextBox15.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' SFTPprivateKey is saved as the text of the box. This method neither reads nor checks
        ' that text.
        If GuardarConfiguraciones("SFTPprivateKey", TextBox104.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("SFTPbasepath", TextBox103.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("SAGE50", ck_SAGE50.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ReindexarPal", CheckBox71.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ComprobarEAN", CheckBox74.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ImportarPeso", CheckBox13.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("EscandallosCero", CheckBox77.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("DesactivarSEO", ck_DesactivarSEO.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' These are the last keys saved before the FTP and URL text boxes are rewritten. A failure
        ' anywhere up to here leaves both boxes as typed.
        If GuardarConfiguraciones("CaracEspecial", ck_caracteristicas_especial.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If ck_sftp.Checked = False Then

            If UCase(Microsoft.VisualBasic.Left(Trim(TextBoxFTPUrl.Text), 6)) <> "FTP://" And UCase(Microsoft.VisualBasic.Left(Trim(TextBoxFTPUrl.Text), 6)) <> "FTP:\\" Then
                TextBoxFTPUrl.Text = "ftp://" & TextBoxFTPUrl.Text
            End If

        End If

        If Microsoft.VisualBasic.Right(Trim(TextBoxFTPUrl.Text), 1) = "/" Or Microsoft.VisualBasic.Right(Trim(TextBoxFTPUrl.Text), 1) = "\" Then
            ' The shortened value is built from the trimmed text, so trailing blanks are dropped
            ' too when a slash is removed. When no slash is found, the text is left untrimmed.
            TextBoxFTPUrl.Text = Microsoft.VisualBasic.Left(Trim(TextBoxFTPUrl.Text), Len(Trim(TextBoxFTPUrl.Text)) - 1)
        End If

        ' Saved after the normalisation above, so the stored folder and the text box show the same
        ' value.
        If GuardarConfiguraciones("CarpetaFtpECommerce", TextBoxFTPUrl.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The FTP user and password are saved after the folder. A failure on the password leaves
        ' the new folder and user stored beside the old password.
        If GuardarConfiguraciones("UsuarioFtpECommerce", TextBoxFTPUsuario.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("PwdFtpECommerce", TextBoxFTPPassword.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If UCase(Microsoft.VisualBasic.Left(Trim(TextBox2.Text), 7)) <> "HTTP://" And UCase(Microsoft.VisualBasic.Left(Trim(TextBox2.Text), 7)) <> "HTTP:\\" And UCase(Microsoft.VisualBasic.Left(Trim(TextBox2.Text), 8)) <> "HTTPS://" And UCase(Microsoft.VisualBasic.Left(Trim(TextBox2.Text), 8)) <> "HTTPS:\\" Then
            ' Unlike the FTP folder, this URL keeps a trailing slash.
            TextBox2.Text = "http://" & TextBox2.Text
        End If
        ' The text box is updated before saving, so the user sees the exact value that was stored.
        If GuardarConfiguraciones("UrlInicialWeb", TextBox2.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' The outgoing mail settings (server, port, user, password, name and address) are saved as
        ' a run. A failure partway leaves a mix of new and old values for the same server.
        If GuardarConfiguraciones("EmailServer", TextBox29.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' Saved as typed text, like the SFTP port.
        If GuardarConfiguraciones("EmailPuerto", TextBox34.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailUser", TextBox30.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailPwd", TextBox31.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailName", TextBox32.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("Email", TextBox33.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' EmailEnviar is saved after the server details. If any of those details fails to save,
        ' the flag keeps its old value.
        If GuardarConfiguraciones("EmailEnviar", CheckBox30.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailCabecera", TextBox53.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailRespuesta", TextBox55.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailSSL", CheckBox84.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        '******Ekomi
        If GuardarConfiguraciones("EkomiActEmail", CheckBox58.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' The Ekomi mail settings are read from their own boxes, TextBox69 to TextBox75. They are
        ' not copied from the Email keys saved above.
        If GuardarConfiguraciones("EkomiDestEmail", TextBox69.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmailServer", TextBox75.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmailPuerto", TextBox74.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmailUser", TextBox71.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmailPwd", TextBox70.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmailName", TextBox72.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EkomiEmail", TextBox73.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' The four upload and download notification flags are independent Booleans. EmailConfirm,
        ' saved after them, is text.
        If GuardarConfiguraciones("EmailSubidaComp", CheckBox79.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailSubidaStock", CheckBox81.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailSubidaPVP", CheckBox80.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailDescargaPed", CheckBox82.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("EmailConfirm", TextBox102.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' The TxtMeta texts are stored separately from the OpcMeta flags saved earlier. This
        ' method does not link any flag to its text.
        If GuardarConfiguraciones("TxtMetaTitulo", TextBox35.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("TxtMetaKeywords", TextBox36.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("TxtMetaDescripcion", TextBox37.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        ' Disponible and NoDisponible are free text, saved exactly as typed.
        If GuardarConfiguraciones("Disponible", TextBox58.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If
        If GuardarConfiguraciones("NoDisponible", TextBox59.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' LogoTienda and LogoTiendaFtp come from two separate boxes. Neither is derived from the
        ' other here, and neither is adjusted like the FTP folder.
        If GuardarConfiguraciones("LogoTienda", TextBox92.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("LogoTiendaFtp", TextBox93.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The three default image settings are stored as text, with no path check in this method.
        If GuardarConfiguraciones("ImagenDefProducto", TextBox64.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ImagenDefCategoria", TextBox65.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("ImagenDefMarca", TextBox66.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' CronBusqueda is stored as text. It is not parsed as a number or a schedule here.
        If GuardarConfiguraciones("CronBusqueda", TextBox76.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        If GuardarConfiguraciones("IdiomasSubir", CheckBox15.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' The dropship table name is saved before the flag that goes with it. If the flag fails to
        ' save, the new table name stays stored beside the old flag.
        If GuardarConfiguraciones("TablaDropshipParaPrestashop", TextBox_DropshipTable.Text) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' This is the last key with a failure check. Once it succeeds, the grid-based stores below
        ' run without any check between them.
        If GuardarConfiguraciones("UseDropShipForPrestashop", CheckBox_Dropship.Checked) = False Then
            myLog_msgBox("Error al guardar datos en la base de datos")
            Exit Sub
        End If

        ' campos adicionales
        myERP.guardarConfiguracionCamposAdicionales(DataGridView4.Rows)
        ' The grid-based stores run only when every key above was saved. Their results are not
        ' checked here, and a failure in one does not stop the next.
        myEU.guardarPalabrasASustituir(DataGridView12.Rows)
        ' DoEvents processes queued window messages between saves. The form repaints, but any
        ' handler triggered by pending input also runs before the language and task grids are
        ' written.
        Application.DoEvents()
        ' Languages are saved from two sources: the grid rows and the rows of
        ' TablaIdiomasAdicionales.
        myEU.guardarIdiomas(DataGridView14.Rows, TablaIdiomasAdicionales.Rows)

        ' Scheduled tasks and listing tasks are written last, after languages, each from its own
        ' grid.
        myEU.guardarTareasCron(DataGridView16.Rows)
        ' Last call of the method. Exceptions from any of the grid stores are not caught here, so
        ' they reach the caller and skip the stores that follow.
        myEU.guardarTareasListados(DataGridView22.Rows)

    End Sub

End Class
