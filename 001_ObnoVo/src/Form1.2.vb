' Loads the saved shop configuration into this form's controls and fills its lookup lists and
' grids from the ERP and local databases. All the work happens in one method, in this order:
' settings are read into variables, then combos, grids and text boxes are filled, then fixed
' value/text tables are bound to the cron and listing combos. Last, only when force is true, the
' category tree is reloaded and a backup is written. Each stage has its own Try, so a failed stage
' is logged through myLog and the next stage still runs; only the first two stages stop the
' application. Stages share state through variables declared outside this method, such as Gestion,
' Conexion, TablaIdiomas, DtCrons, DtListados, Servidor and Tienda_activa.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.SqlClient

Imports System.Xml
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the controls from the saved settings. Tables that live across calls
    ''' (TablaIdiomasAdicionales, TablaIdiomas) are cleared before filling, so a repeated call does
    ''' not stack rows. Grids that get a new table each time need no clearing. force is an Object
    ''' tested with If, so it must convert to Boolean; the default False skips the category reload
    ''' and the backup at the end.
    ''' </summary>
    Public Sub inicio(Optional force As Object = False)

        '**********************************
        '* APP INIT -> Carga la config
        '*
        '*********************************
        Dim i As Integer = 0
        '**********************************
        '* Inicializa todo -> Carga los datos generales
        '*
        '*********************************

        'Recuperamos los valores de configuración, los desencriptamos y los almacenamos en variables
        Try
            ' This block and the next end the program with End if they throw; every later block
            ' only logs and carries on. The names read here are trimmed. The same TextoCompra and
            ' TextoReserva values are later shown in TextBox43 and TextBox44 untrimmed, and there
            ' they fall back to default phrases when empty. AtributoComprarNombre and
            ' AtributoReservarNombre get no fallback and stay empty in that case.
            IndiceAnteriorEjercicioPedido = ""
            RecuperarTodosValoresConfiguracionEurowin(True)
            AtributoComprarNombre = Trim(RecuperarValoresConfiguracion("TextoCompra", False).ToString)
            AtributoReservarNombre = Trim(RecuperarValoresConfiguracion("TextoReserva", False).ToString)
            CarpetaPredetImagenes = Trim(RecuperarValoresConfiguracion("CarpetaPredetImagenes", False).ToString)
            If IsNothing(Gestion) Or Gestion = "" Then
                myERP.recuperarGestion() 'Si no se ha cargado la configuración se actualiza el valor de la empresa activa
            End If
        Catch ex As Exception
            ' End stops the application at once, so this log line is the only record of what
            ' failed.
            myLog("Error Inicializar_todo 1 " & ex.ToString, True, True)
            End
        End Try

        'Recuperamos el password de conexión a la base de datos de Eurowin
        Try
            ' Fatal on failure like the block above; the returned value is kept in Conexion for
            ' the code that runs afterwards.
            Conexion = getEurowinPwd()
        Catch ex As Exception
            myLog("Error Inicializar_todo 2 " & ex.ToString, True, True)
            End
        End Try

        Try
            ' Unlike the two blocks above, a failure here is only logged, and TarifaIvaInc keeps
            ' whatever value it held before.
            TarifaIvaInc = myERP.getErp_Iva_inc()
        Catch ex As Exception
            myLog("[ERROR-DEV]: TarifaIvaInc: " & ex.ToString, True, True)
        End Try

        '*****************************************************************
        ' Cargamos los datos de los combobox (categorias)
        'Recuperamos la info de categorías de Eurowin
        'y la cargamos en los combos
        'Nota: los campos de los grids se cargan con info de Eurowin a dichos
        'grids sin más
        '******************************************************************
        Try
            ' Outer Try for the rest of the method. Anything the inner blocks do not catch ends
            ' here and is logged twice, first the message and then the full details. One such case
            ' is a force value that cannot convert at the backup step.
            myLog("Iniciando carga de datos de bbdd: ", True, True)
            Try

                ' Both combo loaders share this Try, so if CargarCombosCategorias throws,
                ' cargarComboBox never runs. The SelectedValue assignments further down select
                ' items in the combos passed here, so they depend on this load having succeeded.
                myLog("Conectamos con las tablas de eurowin para cargar los combobox ", True, True)

                'Articulos familias
                myERP.CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)

                'Cargamos combobox de options en categorías, articulos, etc
                myERP.cargarComboBox(ComboBox1, ComboBox9, ComboBox31, ComboBox14, ComboBox2, ComboBox3, ComboBox4, ComboBox64, ComboBox61, ComboBox62, ComboBox16, ComboBox17, ComboBox18, ComboBox25, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox32, ComboBox42, ComboBox47, ComboBox33, ComboBox34, ComboBox35, ComboBox36, ComboBox38, ComboBox37, ComboBox41, ComboBox15)

            Catch ex As Exception
                myLog("ERROR Cargar Combos: " + ex.Message, True, True)
            End Try

            'Cargamos idiomas adicionales
            Try
                Dim DaIdiomasAdicionales As SqlDataAdapter = myEU.getIdiomasAdicionales
                ' Rows are cleared first because DataAdapter.Fill adds rows to those already in
                ' the table. Without the clear, each call of inicio could append another copy of
                ' the language list.
                TablaIdiomasAdicionales.Rows.Clear()
                DaIdiomasAdicionales.Fill(TablaIdiomasAdicionales)
            Catch ex As Exception
                myLog("Error en carga de TablaIdiomasAdicionales: " + ex.Message, True, True)
            End Try

            Try
                'Cargamos campos adicionales
                Dim DaCamposAdicionales As SqlDataAdapter = myERP.getCamposAdicionales
                ' A new table is made on every call, so nothing needs clearing and DataGridView4
                ' is rebound to fresh rows each time.
                Dim TablaCampAdicionales As New DataTable
                DaCamposAdicionales.Fill(TablaCampAdicionales)
                DataGridView4.DataSource = TablaCampAdicionales
            Catch ex As Exception
                myLog("Error en carga de DaCamposAdicionales: " + ex.Message, True, True)
            End Try

            'traducciones 

            Try
                If IsNothing(Gestion) Or Gestion = "" Then
                    myERP.recuperarGestion() 'Si no se ha cargado la configuración se actualiza el valor de la empresa activa
                End If
                TablaIdiomas.Clear()
                ' DaIdiomas is typed Object, so Fill is late-bound and resolved at run time on
                ' whatever getIdiomasDatatable returns. TablaIdiomas outlives this call, which is
                ' why it is cleared just above before being refilled and bound to DataGridView14.
                Dim DaIdiomas As Object = myERP.getIdiomasDatatable
                DaIdiomas.Fill(TablaIdiomas)
                DataGridView14.DataSource = TablaIdiomas
                myERP.cargar_combo_idioma(ComboBox54)
                myERP.cargar_combo_idioma(ComboBox55)

                'Cargamos la tabla dias
                Dim TablaDias As New DataTable
                TablaDias.Columns.Add("Valor")
                TablaDias.Columns.Add("Nombre")

                ' The first row pairs an empty value with the display text EW, ahead of the
                ' numbers 0 to 60, giving 62 rows. The columns are added without a type, so they
                ' hold strings: the loop's integer 5 is stored as "5". That is what lets the
                ' string read from DiasEntrega match a row through SelectedValue further down.
                TablaDias.Rows.Add(New Object() {"", "EW"})
                i = 0
                While i <= 60
                    TablaDias.Rows.Add(New Object() {i, i})
                    i = i + 1
                End While
                ' ValueMember and DisplayMember are set before DataSource, so the combo binds
                ' straight to these columns instead of first showing the rows with the default
                ' display and then rebinding.
                ComboBox65.ValueMember = "Valor"
                ComboBox65.DisplayMember = "Nombre"
                ComboBox65.DataSource = TablaDias
            Catch ex As Exception
                myLog("Error en carga de TablaDias: " + ex.Message, True, True)
            End Try

            'Text replace

            Try
                PrimeraEntradatextos = False
                DataGridView12.Rows.Clear()
                ' The reader is closed in Finally, so it is released even when adding a row
                ' throws. The catch of this block then logs the error, and the grid keeps the rows
                ' added up to that point.
                Dim drr As SqlDataReader = myEU.getTextosSubstituir
                Try
                    While drr.Read
                        ' Each text is trimmed first and only then is the marker ·#· turned into a
                        ' space, so spaces coded with the marker survive the trim: a stored ·#·abc
                        ' shows as a leading space followed by abc. A NULL column cannot convert
                        ' to String for Trim, so it raises an exception that ends the loop.
                        DataGridView12.Rows.Add(Replace(Trim(drr("texto")), "·#·", " "), Replace(Trim(drr("nuevotexto")), "·#·", " "))
                    End While
                Finally
                    drr.Close()
                End Try
            Catch ex As Exception
                myLog("Error en carga de DataGridView12: " + ex.Message, True, True)
            End Try

            Try
                ' Every assignment in this block runs under one Try, so the first one that throws
                ' skips all the settings after it, the SFTP fields included. An example is a
                ' TipoGrupo index larger than ComboBox30's item count.
                myLog("Establacemos los valores de los campos", True, True)

                'Establecemos los valores en los campos
                ComboBox30.SelectedIndex = Val(RecuperarValoresConfiguracion("TipoGrupo", False).ToString)
                ' ComboBox1, ComboBox9 and ComboBox14 were filled by cargarComboBox above; their
                ' stored values are matched against those lists. The text boxes in between take
                ' the stored text as it is.
                ComboBox1.SelectedValue = RecuperarValoresConfiguracion("TarifaTienda", False).ToString
                TextBox1.Text = RecuperarValoresConfiguracion("TarifasExcluir", False).ToString
                ComboBox9.SelectedValue = RecuperarValoresConfiguracion("TarifaPVPR", False).ToString
                ComboBox14.SelectedValue = RecuperarValoresConfiguracion("TarifaReserva", False).ToString
                TextBox91.Text = RecuperarValoresConfiguracion("TarifaReservaDesde", False).ToString

                ' Each of these three texts falls back to a built-in phrase when its setting is
                ' empty. A non-empty value is shown exactly as stored, without trimming.
                If RecuperarValoresConfiguracion("TextoCompraReserva", False).ToString <> "" Then
                    TextBox42.Text = RecuperarValoresConfiguracion("TextoCompraReserva", False).ToString
                Else
                    TextBox42.Text = "Comprelo o reservelo"
                End If

                If RecuperarValoresConfiguracion("TextoCompra", False).ToString <> "" Then
                    TextBox43.Text = RecuperarValoresConfiguracion("TextoCompra", False).ToString
                Else
                    TextBox43.Text = "Comprar producto"
                End If

                If RecuperarValoresConfiguracion("TextoReserva", False).ToString <> "" Then
                    TextBox44.Text = RecuperarValoresConfiguracion("TextoReserva", False).ToString
                Else
                    TextBox44.Text = "Reservar con entrega a cuenta"
                End If

                ' ComboBox2 here, and ComboBox3, ComboBox4 and ComboBox64 below, were all passed
                ' to cargarComboBox, so these value lookups also depend on that load.
                ComboBox2.SelectedValue = RecuperarValoresConfiguracion("AlmacenTienda", False).ToString
                TextBox90.Text = RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString

                TextBox14.Text = RecuperarValoresConfiguracion("Iva_defecto", False).ToString
                ' Val keeps only the leading numeric part, and the Double it returns is turned
                ' back into text: 15 stays 15, 12abc becomes 12, and an empty or non-numeric value
                ' shows as 0.
                ComboBox12.Text = Val(RecuperarValoresConfiguracion("StockTiempo", False).ToString)
                ComboBox43.Text = Val(RecuperarValoresConfiguracion("PreciosTiempo", False).ToString)
                ComboBox44.Text = Val(RecuperarValoresConfiguracion("TodoTiempo", False).ToString)
                ComboBox66.Text = Val(RecuperarValoresConfiguracion("FacturasTiempo", False).ToString)
                ComboBox3.SelectedValue = RecuperarValoresConfiguracion("EmpresaDocumentos", False).ToString
                ComboBox4.SelectedValue = RecuperarValoresConfiguracion("LetraPedidos", False).ToString
                ComboBox64.SelectedValue = RecuperarValoresConfiguracion("OperarioPedidos", False).ToString

                ' A checkbox is ticked only when its setting equals the text True; any other
                ' stored value, an empty one included, leaves it unticked. Every Boolean setting
                ' in this method follows the same pattern, so each call overwrites the checkbox
                ' state.
                If RecuperarValoresConfiguracion("AltaCliente", False).ToString = "True" Then
                    CheckBox53.Checked = True
                Else
                    CheckBox53.Checked = False
                End If
                If RecuperarValoresConfiguracion("AsociarCliente", False).ToString = "True" Then
                    CheckBox54.Checked = True
                Else
                    CheckBox54.Checked = False
                End If

                If RecuperarValoresConfiguracion("AsociarCif", False).ToString = "True" Then
                    CheckBox56.Checked = True
                Else
                    CheckBox56.Checked = False
                End If


                ' The SFTP flag comes first, followed by its settings further down. The port
                ' number is copied into TextBox15 as text and is neither parsed nor range-checked
                ' here.
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    ck_sftp.Checked = True
                Else
                    ck_sftp.Checked = False
                End If

                If RecuperarValoresConfiguracion("SAGE50", False).ToString = "True" Then
                    ck_SAGE50.Checked = True
                Else
                    ck_SAGE50.Checked = False
                End If

                ' Same Val conversion as the other timing combos above, so an empty PedidosTiempo
                ' shows as 0.
                ComboBox40.Text = Val(RecuperarValoresConfiguracion("PedidosTiempo", False).ToString)
                TextBox15.Text = RecuperarValoresConfiguracion("SFTPportNumber", False).ToString
                TextBox104.Text = RecuperarValoresConfiguracion("SFTPprivateKey", False).ToString
                TextBox103.Text = RecuperarValoresConfiguracion("SFTPbasepath", False).ToString
            Catch ex As Exception
                myLog("ERROR Rellenamos valores de los campos " + ex.Message, True, True)
            End Try
            Try
                myLog("rellenamos treeview", True, True)
                ' force is an Object, so this test converts it to Boolean at run time. A value
                ' that cannot convert throws InvalidCastException, which the catch of this block
                ' logs. The category reload runs only on this branch and has its own catch, which
                ' logs its error with the current time.
                If force Then
                    Try
                        mybutton15()
                    Catch ex As Exception
                        myLog(Now() & " Error cargando categorías." + ex.ToString, True, True)
                    End Try

                End If

            Catch ex As Exception
                myLog("rellenamos treeview " + ex.Message, True, True)
            End Try
            Try
                ' Reached even when the category reload failed, because that error was already
                ' caught above.
                myLog(Now() & " Categorias cargadas, recuperamos configuraciones", True, True)

                ' ClientePedido overwrites TextBox100 only when it is non-empty, so an empty
                ' setting keeps the text already in the box. ArtPortes instead falls back to the
                ' text PORTES.
                If RecuperarValoresConfiguracion("ClientePedido", False).ToString <> "" Then
                    TextBox100.Text = RecuperarValoresConfiguracion("ClientePedido", False).ToString

                End If

                If RecuperarValoresConfiguracion("ArtPortes", False).ToString <> "" Then
                    TextBox54.Text = RecuperarValoresConfiguracion("ArtPortes", False).ToString
                Else
                    TextBox54.Text = "PORTES"
                End If

                myLog(Now() & " Cargamos servidores", True, True)

            Catch ex As Exception
                myLog("rellenamos treeview " + ex.Message, True, True)
            End Try
            'Rellenamos datos de ftp y de mysql
            Try

                ' These server fields are assigned even when the stored value is empty, so on a
                ' repeated call an empty setting clears the box. The email and text blocks below
                ' behave differently and skip empty values.
                TextBoxFTPUrl.Text = RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString
                TextBoxFTPUsuario.Text = RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString
                TextBoxFTPPassword.Text = RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString

                TextBox10.Text = RecuperarValoresConfiguracion("ServidorMysql", False).ToString
                TextBox11.Text = RecuperarValoresConfiguracion("UsuarioMysql", False).ToString
                TextBox12.Text = RecuperarValoresConfiguracion("PasswordMySql", False).ToString
                TextBox16.Text = RecuperarValoresConfiguracion("BDMysql", False).ToString
                TextBox3.Text = RecuperarValoresConfiguracion("PrefijoBDMysql", False).ToString
                TextBox2.Text = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString

                If RecuperarValoresConfiguracion("SSL", False).ToString = "True" Then
                    CheckBox_SSL.Checked = True
                Else
                    CheckBox_SSL.Checked = False
                End If
            Catch ex As Exception
                myLog("Servidores FTP " + ex.ToString, True, True)
            End Try
            'Rellenamos datos el resto de opciones
            Try
                If RecuperarValoresConfiguracion("NoEstados", False).ToString = "True" Then
                    CheckBox47.Checked = True
                Else
                    CheckBox47.Checked = False
                End If

                If RecuperarValoresConfiguracion("AmpliDescrip", False).ToString = "True" Then
                    CheckBox57.Checked = True
                Else
                    CheckBox57.Checked = False
                End If

                ' An empty DiasEntrega leaves ComboBox65 on the selection it got from binding. Any
                ' other value is matched as a string against the Valor column built above, so only
                ' 0 to 60 can match a row.
                If RecuperarValoresConfiguracion("DiasEntrega", False).ToString = "" Then
                Else
                    ComboBox65.SelectedValue = RecuperarValoresConfiguracion("DiasEntrega", False).ToString
                End If

                If RecuperarValoresConfiguracion("RepliPedido", False).ToString = "True" Then
                    CheckBox69.Checked = True
                Else
                    CheckBox69.Checked = False
                End If

                If RecuperarValoresConfiguracion("DescargaPresup", False).ToString = "True" Then
                    CheckBox87.Checked = True
                Else
                    CheckBox87.Checked = False
                End If

                If RecuperarValoresConfiguracion("ReindexarPal", False).ToString = "True" Then
                    CheckBox71.Checked = True
                Else
                    CheckBox71.Checked = False
                End If

                If RecuperarValoresConfiguracion("ComprobarEAN", False).ToString = "True" Then
                    CheckBox74.Checked = True
                Else
                    CheckBox74.Checked = False
                End If

                If RecuperarValoresConfiguracion("ImportarPeso", False).ToString = "True" Then
                    CheckBox13.Checked = True
                Else
                    CheckBox13.Checked = False
                End If

                If RecuperarValoresConfiguracion("EscandallosCero", False).ToString = "True" Then
                    CheckBox77.Checked = True
                Else
                    CheckBox77.Checked = False
                End If

                myLog(Now() & " Cargamos datos de email", True, True)

                ' Email fields are written only when the setting is non-empty, so a blank setting
                ' leaves whatever text the box already shows.
                If RecuperarValoresConfiguracion("EmailServer", False).ToString <> "" Then
                    TextBox29.Text = RecuperarValoresConfiguracion("EmailServer", False).ToString
                End If
                If RecuperarValoresConfiguracion("EmailPuerto", False).ToString <> "" Then
                    TextBox34.Text = RecuperarValoresConfiguracion("EmailPuerto", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailUser", False).ToString <> "" Then
                    TextBox30.Text = RecuperarValoresConfiguracion("EmailUser", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailPwd", False).ToString <> "" Then
                    TextBox31.Text = RecuperarValoresConfiguracion("EmailPwd", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailName", False).ToString <> "" Then
                    TextBox32.Text = RecuperarValoresConfiguracion("EmailName", False).ToString
                End If

                If RecuperarValoresConfiguracion("Email", False).ToString <> "" Then
                    TextBox33.Text = RecuperarValoresConfiguracion("Email", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailEnviar", False).ToString = "True" Then
                    CheckBox30.Checked = True
                Else
                    CheckBox30.Checked = False
                End If

                If RecuperarValoresConfiguracion("EmailCabecera", False).ToString <> "" Then
                    TextBox53.Text = RecuperarValoresConfiguracion("EmailCabecera", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailRespuesta", False).ToString <> "" Then
                    TextBox55.Text = RecuperarValoresConfiguracion("EmailRespuesta", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailSSL", False).ToString = "True" Then
                    CheckBox84.Checked = True
                Else
                    CheckBox84.Checked = False
                End If

                ' A second, separate set of mail server settings follows, with the same
                ' skip-when-empty rule as the main email fields above.
                If RecuperarValoresConfiguracion("EkomiActEmail", False).ToString = "True" Then
                    CheckBox58.Checked = True
                Else
                    CheckBox58.Checked = False
                End If

                If RecuperarValoresConfiguracion("EkomiDestEmail", False).ToString <> "" Then
                    TextBox69.Text = RecuperarValoresConfiguracion("EkomiDestEmail", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmailServer", False).ToString <> "" Then
                    TextBox75.Text = RecuperarValoresConfiguracion("EkomiEmailServer", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmailPuerto", False).ToString <> "" Then
                    TextBox74.Text = RecuperarValoresConfiguracion("EkomiEmailPuerto", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmailUser", False).ToString <> "" Then
                    TextBox71.Text = RecuperarValoresConfiguracion("EkomiEmailUser", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmailPwd", False).ToString <> "" Then
                    TextBox70.Text = RecuperarValoresConfiguracion("EkomiEmailPwd", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmailName", False).ToString <> "" Then
                    TextBox72.Text = RecuperarValoresConfiguracion("EkomiEmailName", False).ToString
                End If

                If RecuperarValoresConfiguracion("EkomiEmail", False).ToString <> "" Then
                    TextBox73.Text = RecuperarValoresConfiguracion("EkomiEmail", False).ToString
                End If

                If RecuperarValoresConfiguracion("EmailSubidaComp", False).ToString = "True" Then
                    CheckBox79.Checked = True
                Else
                    CheckBox79.Checked = False
                End If
                If RecuperarValoresConfiguracion("EmailSubidaStock", False).ToString = "True" Then
                    CheckBox81.Checked = True
                Else
                    CheckBox81.Checked = False
                End If
                If RecuperarValoresConfiguracion("EmailSubidaPVP", False).ToString = "True" Then
                    CheckBox80.Checked = True
                Else
                    CheckBox80.Checked = False
                End If
                If RecuperarValoresConfiguracion("EmailDescargaPed", False).ToString = "True" Then
                    CheckBox82.Checked = True
                Else
                    CheckBox82.Checked = False
                End If
                If RecuperarValoresConfiguracion("EmailConfirm", False).ToString <> "" Then
                    TextBox102.Text = RecuperarValoresConfiguracion("EmailConfirm", False).ToString()
                End If

                myLog(Now() & " Cargamos datos icecat", True, True)

                If RecuperarValoresConfiguracion("IcecatUsuario", False).ToString <> "" Then
                    TextBox7.Text = RecuperarValoresConfiguracion("IcecatUsuario", False).ToString
                End If

                If RecuperarValoresConfiguracion("IcecatPassWord", False).ToString <> "" Then
                    TextBox8.Text = RecuperarValoresConfiguracion("IcecatPassWord", False).ToString
                End If

                ' RadioButton4 (Full Icecat) and RadioButton3 (Open Icecat) are set one after the
                ' other. If both settings are "True" and the buttons share a container, checking
                ' RadioButton3 unchecks RadioButton4. If neither is "True", both stay unchecked.
                If RecuperarValoresConfiguracion("IcecatFull", False).ToString = "True" Then
                    RadioButton4.Checked = True
                Else
                    RadioButton4.Checked = False
                End If


                If RecuperarValoresConfiguracion("IcecatOpen", False).ToString = "True" Then
                    RadioButton3.Checked = True
                Else
                    RadioButton3.Checked = False
                End If

                If RecuperarValoresConfiguracion("SustituirObs", False).ToString = "True" Then
                    CheckBox38.Checked = True
                Else
                    CheckBox38.Checked = False
                End If

                If RecuperarValoresConfiguracion("IcecatSoloStock", False).ToString = "True" Then
                    CheckBox52.Checked = True
                Else
                    CheckBox52.Checked = False
                End If

                If RecuperarValoresConfiguracion("IcecatCambNombre", False).ToString = "True" Then
                    CheckBox46.Checked = True
                Else
                    CheckBox46.Checked = False
                End If

                If RecuperarValoresConfiguracion("IcecatQuitarBaja", False).ToString = "True" Then
                    CheckBox65.Checked = True
                Else
                    CheckBox65.Checked = False
                End If

                myLog(Now() & " Cargamos textos", True, True)

                If RecuperarValoresConfiguracion("TxtMetaTitulo", False).ToString <> "" Then
                    TextBox35.Text = RecuperarValoresConfiguracion("TxtMetaTitulo", False).ToString
                End If

                If RecuperarValoresConfiguracion("TxtMetaKeywords", False).ToString <> "" Then
                    TextBox36.Text = RecuperarValoresConfiguracion("TxtMetaKeywords", False).ToString
                End If

                If RecuperarValoresConfiguracion("TxtMetaDescripcion", False).ToString <> "" Then
                    TextBox37.Text = RecuperarValoresConfiguracion("TxtMetaDescripcion", False).ToString
                End If

                If RecuperarValoresConfiguracion("Disponible", False).ToString <> "" Then
                    TextBox58.Text = RecuperarValoresConfiguracion("Disponible", False).ToString
                End If

                If RecuperarValoresConfiguracion("NoDisponible", False).ToString <> "" Then
                    TextBox59.Text = RecuperarValoresConfiguracion("NoDisponible", False).ToString
                End If

                myLog(Now() & " Cargamos otras opciones", True, True)

                ' DoEvents lets the form process pending window messages, so it repaints during
                ' the long load. It also lets queued clicks and other events run before the
                ' remaining settings have been applied.
                Application.DoEvents()

                If RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "True" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "True" Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirTarifas", False).ToString = "True" Then
                    CheckBox26.Checked = True
                Else
                    CheckBox26.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirDescuenCli", False).ToString = "True" Then
                    CheckBox61.Checked = True
                Else
                    CheckBox61.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True" Then
                    CheckBox97.Checked = True
                Else
                    CheckBox97.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True" Then
                    CheckBox98.Checked = True
                Else
                    CheckBox98.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoSimularOferta", False).ToString = "True" Then
                    CheckBox28.Checked = True
                Else
                    CheckBox28.Checked = False
                End If

                If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                    CheckBox29.Checked = True
                Else
                    CheckBox29.Checked = False
                End If

                'TallaColorPrecio

                If RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString = "True" Then
                    CheckBox64.Checked = True
                Else
                    CheckBox64.Checked = False
                End If


                If RecuperarValoresConfiguracion("NoDesactivarCat", False).ToString = "True" Then
                    CheckBox31.Checked = True
                Else
                    CheckBox31.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoMostrarBarras", False).ToString = "True" Then
                    CheckBox33.Checked = True
                Else
                    CheckBox33.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoRestarPedive", False).ToString = "True" Then
                    CheckBox3.Checked = True
                Else
                    CheckBox3.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoSumarPedico", False).ToString = "True" Then
                    CheckBox4.Checked = True
                Else
                    CheckBox4.Checked = False
                End If

                If RecuperarValoresConfiguracion("RestarStockMin", False).ToString = "True" Then
                    CheckBox10.Checked = True
                Else
                    CheckBox10.Checked = False
                End If

                If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                    CheckBox5.Checked = True
                Else
                    CheckBox5.Checked = False
                End If

                If RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True" Then
                    CheckBox6.Checked = True
                Else
                    CheckBox6.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then
                    CheckBox7.Checked = True
                Else
                    CheckBox7.Checked = False
                End If

                If RecuperarValoresConfiguracion("MinimoUnidades", False).ToString = "True" Then
                    CheckBox8.Checked = True
                Else
                    CheckBox8.Checked = False
                End If

                If RecuperarValoresConfiguracion("Reservar", False).ToString = "True" Then
                    CheckBox9.Checked = True
                Else
                    CheckBox9.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoActObserv", False).ToString = "True" Then
                    CheckBox12.Checked = True
                Else
                    CheckBox12.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoBorrarProducto", False).ToString = "True" Then
                    CheckBox14.Checked = True
                Else
                    CheckBox14.Checked = False
                End If

                If RecuperarValoresConfiguracion("DesactivarProducto", False).ToString = "True" Then
                    CheckBox72.Checked = True
                Else
                    CheckBox72.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoBorrarMarcas", False).ToString = "True" Then
                    CheckBox44.Checked = True
                Else
                    CheckBox44.Checked = False
                End If

                If RecuperarValoresConfiguracion("NoAnadirReferencia", False).ToString = "True" Then
                    CheckBox16.Checked = True
                Else
                    CheckBox16.Checked = False
                End If

                If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then
                    CheckBox17.Checked = True
                Else
                    CheckBox17.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirIframe", False).ToString = "True" Then
                    CheckBox18.Checked = True
                Else
                    CheckBox18.Checked = False
                End If

                If RecuperarValoresConfiguracion("ImportarCaract", False).ToString = "True" Then
                    CheckBox19.Checked = True
                Else
                    CheckBox19.Checked = False
                End If

                If RecuperarValoresConfiguracion("ComparteCaract", False).ToString = "True" Then
                    CheckBox20.Checked = True
                Else
                    CheckBox20.Checked = False
                End If

                If RecuperarValoresConfiguracion("ListasCaract", False).ToString = "True" Then
                    CheckBox21.Checked = True
                Else
                    CheckBox21.Checked = False
                End If

                If RecuperarValoresConfiguracion("ForzarSubida", False).ToString = "True" Then
                    CheckBox22.Checked = True
                Else
                    CheckBox22.Checked = False
                End If

                If RecuperarValoresConfiguracion("DocumentosAsoci", False).ToString = "True" Then
                    CheckBox23.Checked = True
                Else
                    CheckBox23.Checked = False
                End If

                If RecuperarValoresConfiguracion("SubirQR", False).ToString = "True" Then
                    CheckBox24.Checked = True
                Else
                    CheckBox24.Checked = False
                End If

                If RecuperarValoresConfiguracion("GenerarQR", False).ToString = "True" Then
                    CheckBox25.Checked = True
                Else
                    CheckBox25.Checked = False
                End If

                If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "True" Then
                    ck_DesactivarSEO.Checked = True
                Else
                    ck_DesactivarSEO.Checked = False
                End If

                If RecuperarValoresConfiguracion("CaracEspecial", False).ToString = "True" Then
                    ck_caracteristicas_especial.Checked = True
                Else
                    ck_caracteristicas_especial.Checked = False
                End If

                myLog(Now() & " Opciones de campos adicionales", True, True)

                Application.DoEvents()

                If RecuperarValoresConfiguracion("OpcTxtNoDisp", False).ToString = "True" Then
                    CheckBox27.Checked = True
                Else
                    CheckBox27.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcTxtSiDisp", False).ToString = "True" Then
                    CheckBox39.Checked = True
                Else
                    CheckBox39.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcMetaTit", False).ToString = "True" Then
                    CheckBox40.Checked = True
                Else
                    CheckBox40.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcMetaDesc", False).ToString = "True" Then
                    CheckBox41.Checked = True
                Else
                    CheckBox41.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcMetaKey", False).ToString = "True" Then
                    CheckBox42.Checked = True
                Else
                    CheckBox42.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcNombre2", False).ToString = "True" Then
                    CheckBox73.Checked = True
                Else
                    CheckBox73.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcPortesEsp", False).ToString = "True" Then
                    CheckBox76.Checked = True
                Else
                    CheckBox76.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcNoVender", False).ToString = "True" Then
                    CheckBox45.Checked = True
                Else
                    CheckBox45.Checked = False
                End If

                If RecuperarValoresConfiguracion("OpcPublicar", False).ToString = "True" Then
                    CheckBox67.Checked = True
                Else
                    CheckBox67.Checked = False
                End If

                myLog(Now() & " Opción marca de agua", True, True)

                Application.DoEvents()

                If RecuperarValoresConfiguracion("MarcaAgua", False).ToString = "True" Then
                    CheckBox43.Checked = True
                Else
                    CheckBox43.Checked = False
                End If

                myLog(Now() & " Imagenes for defecto", True, True)

                Application.DoEvents()

                ' Logo and default image paths follow the same skip-when-empty rule, and so does
                ' the cron search text at the end of the block.
                If RecuperarValoresConfiguracion("LogoTienda", False).ToString <> "" Then
                    TextBox92.Text = RecuperarValoresConfiguracion("LogoTienda", False).ToString
                End If
                If RecuperarValoresConfiguracion("LogoTiendaFtp", False).ToString <> "" Then
                    TextBox93.Text = RecuperarValoresConfiguracion("LogoTiendaFtp", False).ToString
                End If

                If RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString <> "" Then
                    TextBox64.Text = RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString
                End If

                If RecuperarValoresConfiguracion("ImagenDefCategoria", False).ToString <> "" Then
                    TextBox65.Text = RecuperarValoresConfiguracion("ImagenDefCategoria", False).ToString
                End If

                If RecuperarValoresConfiguracion("ImagenDefMarca", False).ToString <> "" Then
                    TextBox66.Text = RecuperarValoresConfiguracion("ImagenDefMarca", False).ToString
                End If
                If RecuperarValoresConfiguracion("CronBusqueda", False).ToString <> "" Then
                    TextBox76.Text = RecuperarValoresConfiguracion("CronBusqueda", False).ToString
                End If
            Catch ex As Exception
                myLog("RecuperarValoresConfiguracion " + ex.Message, True, True)
            End Try

            ' Kept in its own Try, so a failure on the dropship settings neither skips the options
            ' loaded above nor stops the log line after this block.
            Try
                'x Dropship storage
                If RecuperarValoresConfiguracion("UseDropShipForPrestashop", False).ToString = "True" Then
                    CheckBox_Dropship.Checked = True
                Else
                    CheckBox_Dropship.Checked = False
                End If

                If RecuperarValoresConfiguracion("TablaDropshipParaPrestashop", False).ToString <> "" Then
                    TextBox_DropshipTable.Text = RecuperarValoresConfiguracion("TablaDropshipParaPrestashop", False).ToString
                End If
            Catch ex As Exception
                myLog("Error carga de datos RecuperarValoresConfiguracion UseDropShipForPrestashop ", True, True)
            End Try

            myLog("Fin de la carga de datos RecuperarValoresConfiguracion", True, True)

            Try
                myLog(Now() & " Idiomas", True, True)

                Application.DoEvents()

                If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                    CheckBox15.Checked = True
                Else
                    CheckBox15.Checked = False
                End If

                myLog(Now() & " Tareas Cron", True, True)

                Application.DoEvents()
                'Opciones de tipo de cron
                Dim TablaTipoCron As New DataTable

                ' Unlike TablaDias, these columns are typed, so SelectedValue on TipoCron yields
                ' an Integer from 0 to 4, in the order the rows are added.
                TablaTipoCron.Columns.Add("Valor", GetType(Integer))
                TablaTipoCron.Columns.Add("Texto", GetType(String))

                TablaTipoCron.Rows.Add(New Object() {0, "MySql Remoto"})
                TablaTipoCron.Rows.Add(New Object() {1, "Http"})
                TablaTipoCron.Rows.Add(New Object() {2, "SqlServer local"})
                TablaTipoCron.Rows.Add(New Object() {3, "Ejecutar"})
                TablaTipoCron.Rows.Add(New Object() {4, "Ejecutar-esperar"})
                TipoCron.ValueMember = "Valor"
                TipoCron.DisplayMember = "Texto"
                TipoCron.DataSource = TablaTipoCron

                'Momentos cron

                Dim TablaMoment As New DataTable

                TablaMoment.Columns.Add("Valor", GetType(Integer))
                TablaMoment.Columns.Add("Texto", GetType(String))

                ' Each number from 0 to 8 is paired with a trigger moment. The same list is built
                ' again below as a separate table for MomentoListado.
                TablaMoment.Rows.Add(New Object() {0, "Sólo Manualmente"})
                TablaMoment.Rows.Add(New Object() {1, "Fin subir todo"})
                TablaMoment.Rows.Add(New Object() {2, "Antes subir todo"})
                TablaMoment.Rows.Add(New Object() {3, "Fin subir stock"})
                TablaMoment.Rows.Add(New Object() {4, "Antes subir stock"})
                TablaMoment.Rows.Add(New Object() {5, "Fin subir precios"})
                TablaMoment.Rows.Add(New Object() {6, "Antes subir precios"})
                TablaMoment.Rows.Add(New Object() {7, "Fin descarga pedidos"})
                TablaMoment.Rows.Add(New Object() {8, "Antes descarga pedidos"})
                MomentoCron.ValueMember = "Valor"
                MomentoCron.DisplayMember = "Texto"
                MomentoCron.DataSource = TablaMoment

                ' The result goes into DtCrons, which is declared outside this method, and the
                ' grid is bound to that new table. Any reference still held to the previous
                ' DtCrons table keeps pointing at the old rows.
                Dim DaTareas As SqlDataAdapter = myEU.getCronList

                DtCrons = New DataTable
                DaTareas.Fill(DtCrons)
                DataGridView16.DataSource = DtCrons

            Catch ex As Exception
                myLog("Crons " + ex.Message, True, True)
            End Try

            Try
                myLog(Now() & " Tareas Listado", True, True)

                Application.DoEvents()
                'Opciones de tipo de listado
                Dim TablaTipoListado As New DataTable

                TablaTipoListado.Columns.Add("Valor", GetType(Integer))
                TablaTipoListado.Columns.Add("Texto", GetType(String))

                TablaTipoListado.Rows.Add(New Object() {0, "MySql Remoto-FTP"})
                TablaTipoListado.Rows.Add(New Object() {1, "MySql Remoto-Email"})
                TablaTipoListado.Rows.Add(New Object() {2, "SqlServer local-FTP"})
                TablaTipoListado.Rows.Add(New Object() {3, "SqlServer local-Email"})
                TipoListado.ValueMember = "Valor"
                TipoListado.DisplayMember = "Texto"
                TipoListado.DataSource = TablaTipoListado

                'Momentos listado
                Dim TablaMomListado As New DataTable

                ' A separate table is built instead of reusing TablaMoment. Two combos on one form
                ' bound to the same DataTable share a currency manager, so picking an item in one
                ' would move the other.
                TablaMomListado.Columns.Add("Valor", GetType(Integer))
                TablaMomListado.Columns.Add("Texto", GetType(String))

                TablaMomListado.Rows.Add(New Object() {0, "Sólo Manualmente"})
                TablaMomListado.Rows.Add(New Object() {1, "Fin subir todo"})
                TablaMomListado.Rows.Add(New Object() {2, "Antes subir todo"})
                TablaMomListado.Rows.Add(New Object() {3, "Fin subir stock"})
                TablaMomListado.Rows.Add(New Object() {4, "Antes subir stock"})
                TablaMomListado.Rows.Add(New Object() {5, "Fin subir precios"})
                TablaMomListado.Rows.Add(New Object() {6, "Antes subir precios"})
                TablaMomListado.Rows.Add(New Object() {7, "Fin descarga pedidos"})
                TablaMomListado.Rows.Add(New Object() {8, "Antes descarga pedidos"})
                MomentoListado.ValueMember = "Valor"
                MomentoListado.DisplayMember = "Texto"
                MomentoListado.DataSource = TablaMomListado

                'Tipo archivo listado

                Dim TablaTipoArchivo As New DataTable

                TablaTipoArchivo.Columns.Add("Valor", GetType(Integer))
                TablaTipoArchivo.Columns.Add("Texto", GetType(String))

                TablaTipoArchivo.Rows.Add(New Object() {0, "csv"})
                TablaTipoArchivo.Rows.Add(New Object() {1, "xml"})

                TipoArchivo.ValueMember = "Valor"
                TipoArchivo.DisplayMember = "Texto"
                TipoArchivo.DataSource = TablaTipoArchivo

                Dim DaListados As SqlDataAdapter = myEU.getListadoList
                ' DtListados here is the variable declared outside this method. The tarifas block
                ' below declares a local of the same name that shadows it, so the tarifas table
                ' never replaces this one.
                DtListados = New DataTable
                DaListados.Fill(DtListados)
                DataGridView22.DataSource = DtListados

            Catch ex As Exception
                myLog("Listados " + ex.Message, True, True)
            End Try

            'cargamos tarifas listadas
            Try
                Dim DaListados As SqlDataAdapter = myERP.getTarifasList
                Dim DtListados As New DataTable
                DaListados.Fill(DtListados)
                DataGridView21.DataSource = DtListados
            Catch ex As Exception
                myLog("Error tabla tarifas " + ex.Message, True, True)
            End Try

            ' Runs only when force converts to True. Failures inside are logged by the inner
            ' catch, but a force value that cannot convert throws before that Try is entered and
            ' lands in the outer catch.
            If force Then
                ' Dir with vbDirectory returns an empty string when the folder does not exist.
                ' MkDir creates only the last folder of a path, so the checks run from the
                ' BackupObnovo root down to the Abrir and Cerrar subfolders.
                Try
                    'Verificamos si existe el directorio para el backup; el algoritmo elimina los backups antiguos
                    If Dir(Servidor & "\BackupObnovo", vbDirectory) = "" Then MkDir(Servidor & "\BackupObnovo")

                    If Dir(Servidor & "\BackupObnovo\Tienda_" & ComboBox10.SelectedIndex, vbDirectory) = "" Then MkDir(Servidor & "\BackupObnovo\Tienda_" & ComboBox10.SelectedIndex)

                    If Dir(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir", vbDirectory) = "" Then MkDir(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir")
                    If Dir(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Cerrar", vbDirectory) = "" Then MkDir(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Cerrar")

                    ' Older backups are pruned before the new one is written, once in Abrir and
                    ' once in Cerrar. The counter i declared at the top of the method is reused
                    ' for these loops.
                    Dim archivos() As String = System.IO.Directory.GetFiles(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir")

                    ' Files are deleted only when a folder holds more than ten. With ten or fewer,
                    ' nbackups is zero or negative and the If skips the loop. Deletion starts at
                    ' index 0 of the GetFiles array and moves upward.
                    Dim nbackups As Integer = archivos.Length - 10
                    'Eliminamos los backups más antiguos
                    If nbackups > 0 Then
                        For i = 0 To nbackups
                            Kill(archivos(i))
                        Next

                    End If

                    archivos = System.IO.Directory.GetFiles(Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Cerrar")

                    nbackups = archivos.Length - 10
                    'Eliminamos los backups más antiguos
                    If nbackups > 0 Then
                        For i = 0 To nbackups
                            Kill(archivos(i))
                        Next

                    End If


                    ' The name is a timestamp made of year, month, day, hour, minute and second.
                    ' The last five are padded to two digits with Right("0" & n, 2), so 3 becomes
                    ' 03 and 12 stays 12, and the names sort in time order as text. Only the Abrir
                    ' folder receives a new file here; Cerrar is only pruned.
                    Dim mfichero As String = Servidor & "\BackupObnovo\Tienda_" & Tienda_activa & "\Abrir\" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & Strings.Right("0" & Hour(Now), 2) & Strings.Right("0" & Minute(Now), 2) & Strings.Right("0" & Second(Now), 2) & ".csv"

                    myLog(Now() & " Auto Backup: '" & mfichero & "'", True, True)

                    Application.DoEvents()

                    ' Backup receives the full file path and ListadoTablasObnovo. The log line
                    ' above records the path before the call, so it is logged even if the backup
                    ' fails.
                    Backup(mfichero, ListadoTablasObnovo)
                Catch ex As Exception
                    myLog("backup" + ex.Message, True, True)
                End Try
            End If
        Catch ex As Exception
            ' Last-resort handler for anything the inner blocks do not catch. It logs the message
            ' and then the full exception text with its stack trace.
            myLog(Now() & " Error en la carga de datos de Eurowin" + ex.Message, True, True)
            myLog(ex.ToString(), True, True)
        End Try

    End Sub

End Class
