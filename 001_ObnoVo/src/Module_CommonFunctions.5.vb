' Gathers the connection details for the program's two databases and handles a few related store
' tasks. The MySQL connection string for the PrestaShop store comes from cached shared values.
' When those are incomplete or a refresh is forced, it is rebuilt from the store's own PHP config
' file, downloaded over FTP or SFTP. The SQL Server connection to the ERP is opened on the shared
' Conexion object. getEurowinPwd chooses how: credentials from the active TablaGrupos row, or ones
' found through config.ini and a FoxPro table. SustituirVariablesInstruccion relies on Gestion and
' Comunes having been filled first by getGestion and the connect functions.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Deployment.Application
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Configuration
Imports MetroFramework
Imports WinSCP
Imports System.Net.Http

Partial Public Module Module_CommonFunctions

    ''' <summary>
    ''' Late-bound object, so recuperarEjercicio, recuperarGestion and the other calls made in
    ''' getGestion are resolved only at run time.
    ''' </summary>
    Public myERP As Object 'variable de Objeto de ERP
    ''' <summary>
    ''' Replaced with a new instance each time recuperarBBDDMysqlPrestashop or BorrarCacheSmarty
    ''' runs on the plain FTP path.
    ''' </summary>
    Public myFtp As FTP 'objeto Ftp para conectar con el Servidor web de la tienda PrestaShop
    Public mySFtp As SFTP 'objeto SFTP para conectar con el Servidor web de la tienda PrestaShop
    Public Ejercicio As String 'variable del Ejercicio presente en el ERP Eurowin
    Public Servidor As String 'variable del servidor SQLServer que aloja los datos de eurowin 
    Public MultiIdi As String 'variable configuration que marca si hay que trabajar con Multiidioma o no
    ''' <summary>
    ''' In getEurowinPwd2 it holds each config.ini line upper-cased, so section headers match
    ''' regardless of case.
    ''' </summary>
    Public Lineatxt As String 'variable utilizada para volcar en ella el contenido de los ficheros de config de eurowin y Archivos de Parametros de ObnoVo
    Public Lotes As String 'variable que indica si el articulo activa la trazabilidad por lotes

    ''' <summary>
    ''' Recupera por FTP/SFTP los parametros de conexion de la BBDD de la tienda y devuelve la cadena de conexion MySQL
    ''' </summary> 
    Public Function recuperarBBDDMysqlPrestashop(Optional forced As Boolean = False)
        ' Any failure not caught by the inner handlers is logged and turns the result into an
        ' empty string, so callers only need to test for "".
        Try
            Dim ConnStr As String = "server={0};user id={1}; password={2}; database={3}; pooling=false"
            ' The charset setting is read twice; a blank value leaves the charset clause out of
            ' the connection string.
            If Trim(RecuperarValoresConfiguracion("mysqlcharset", 0).ToString) <> "" Then
                ConnStr = ConnStr & "; charset=" & RecuperarValoresConfiguracion("mysqlcharset", 0).ToString
            End If
            ' Cached path: the download is skipped only when forced is False and all five
            ' connection values are non-empty. VersionBBDD and COOKIE_KEY are not part of this
            ' check.
            If Not forced And ServidorBBDD <> "" And UsuarioBBDD <> "" And ContrasenaBBDD <> "" And BBDD <> "" And PrefijoTablasBBDD <> "" Then
                recuperarBBDDMysqlPrestashop = String.Format(ConnStr, Trim(ServidorBBDD), Trim(UsuarioBBDD), Trim(ContrasenaBBDD), Trim(BBDD))
                Exit Function
            End If

            'OJO AQUI RECUPERAR VALORES DEL ARCHIVO SETTINGS.INC.PHP
            recuperarBBDDMysqlPrestashop = ""
            ' The shared values are cleared before parsing, so a key missing from the downloaded
            ' file stays empty and fails the completeness check further down.
            ServidorBBDD = ""
            UsuarioBBDD = ""
            ContrasenaBBDD = ""
            BBDD = ""
            PrefijoTablasBBDD = ""
            Dim filentrada As StreamReader
            Dim fichero As String = ""
            Dim linea As String
            ' strRemoteDir stays empty, so the paths below resolve from the FTP root, for example
            ' "/config/settings.inc.php".
            Dim strRemoteDir As String = ""
            ' The SFTP setting must be exactly the text "True"; any other value selects plain FTP.
            If RecuperarValoresConfiguracion("SFTP", 0).ToString = "True" Then
                mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("UsuarioFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("PwdFtpECommerce", 0).ToString(), 22, Protocol.Sftp, "")
            Else
                myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("UsuarioFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("PwdFtpECommerce", 0).ToString(), False)
            End If
            Dim versionOK As Boolean = False
            Try
                fichero = strRemoteDir + "/config/settings.inc.php"
                If RecuperarValoresConfiguracion("SFTP", 0).ToString = "True" Then
                    filentrada = mySFtp.DownloadFile(fichero)
                Else
                    filentrada = myFtp.DownloadFile(fichero)
                End If
                Try
                    ' Reading stops at end of stream or once the base stream can no longer be
                    ' read.
                    While filentrada.BaseStream.CanRead
                        If filentrada.EndOfStream Then
                            Exit While
                        End If
                        linea = filentrada.ReadLine()
                        If Not IsNothing(linea) Then
                            ' Lines are split on single quotes. define('_DB_NAME_', 'shop');
                            ' splits into "define(", "_DB_NAME_", ", ", "shop", ");", so index 1
                            ' is the key and index 3 is the value. Lines with fewer than three
                            ' quotes are ignored.
                            If UBound(linea.Split("'")) >= 3 Then
                                If linea.Split("'")(1).Trim = "_DB_SERVER_" Then
                                    ServidorBBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_DB_USER_" Then
                                    UsuarioBBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_DB_PASSWD_" Then
                                    ContrasenaBBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_DB_NAME_" Then
                                    BBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_DB_PREFIX_" Then
                                    PrefijoTablasBBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_PS_VERSION_" Then
                                    VersionBBDD = linea.Split("'")(3).Trim
                                End If
                                If linea.Split("'")(1).Trim = "_COOKIE_KEY_" Then
                                    COOKIE_KEY = linea.Split("'")(3).Trim
                                End If
                                ' Set by any line with at least three quotes, even one with an
                                ' unrecognised key. The parameters.php fallback therefore runs
                                ' only if no such line was read or the download failed.
                                versionOK = True
                            End If
                        End If
                    End While
                Catch exargument As Exception
                    myLog("Error leyendo settings.inc.php " & exargument.ToString, True, True)
                End Try
            Catch ex As Exception
                myLog(String.Format("ERROR no puedo recuperar por ftp el fichero {0} ", fichero) & ex.ToString, True, True)
            End Try
            ' This fallback reads the newer layout, where lines look like 'database_host' =>
            ' 'value', and the same quote split applies. Keys here are compared in lower case.
            If Not versionOK Then  ' SI NO SE HA LEIDO EL ARCHIVO settings.inc.php
                Try
                    fichero = strRemoteDir + "/app/config/parameters.php"
                    If RecuperarValoresConfiguracion("SFTP", 0).ToString = "True" Then
                        filentrada = mySFtp.DownloadFile(fichero)
                    Else
                        filentrada = myFtp.DownloadFile(fichero)
                    End If
                    Try
                        While filentrada.BaseStream.CanRead
                            If filentrada.EndOfStream Then
                                Exit While
                            End If
                            linea = filentrada.ReadLine()
                            If Not IsNothing(linea) Then
                                If UBound(linea.Split("'")) >= 3 Then
                                    If linea.Split("'")(1).Trim.ToLower = "database_host" Then
                                        ServidorBBDD = linea.Split("'")(3).Trim
                                    End If
                                    If linea.Split("'")(1).Trim.ToLower = "database_name" Then
                                        BBDD = linea.Split("'")(3).Trim
                                    End If
                                    If linea.Split("'")(1).Trim.ToLower = "database_user" Then
                                        UsuarioBBDD = linea.Split("'")(3).Trim
                                    End If
                                    If linea.Split("'")(1).Trim.ToLower = "database_password" Then
                                        ContrasenaBBDD = linea.Split("'")(3).Trim
                                    End If
                                    If linea.Split("'")(1).Trim.ToLower = "database_prefix" Then
                                        PrefijoTablasBBDD = linea.Split("'")(3).Trim
                                    End If
                                    ' Reaching the database_user key also fixes VersionBBDD to a
                                    ' constant, because this file format has no version entry of
                                    ' its own.
                                    If linea.Split("'")(1).Trim.ToLower = "database_user" Then
                                        VersionBBDD = "1.7.1.2"
                                    End If
                                    If linea.Split("'")(1).Trim.ToLower = "cookie_key" Then
                                        COOKIE_KEY = linea.Split("'")(3).Trim
                                    End If
                                End If
                            End If
                        End While
                    Catch exargument As Exception
                        myLog("Error leyendo settings.inc.php " & exargument.ToString, True, True)
                    End Try
                Catch ex As Exception
                    myLog(String.Format("ERROR no puedo recuperar por ftp el fichero {0} ", fichero) & ex.ToString, True, True)
                End Try
            End If
            ' If any of the five required values is still empty after both attempts, the function
            ' returns "" rather than an incomplete connection string.
            If ServidorBBDD = "" Or UsuarioBBDD = "" Or ContrasenaBBDD = "" Or BBDD = "" Or PrefijoTablasBBDD = "" Then
                myLog("valores vacios, devuelvo cadena vacia", True, True)
                recuperarBBDDMysqlPrestashop = ""
                Exit Function
            End If
            If UCase(Trim(ServidorBBDD)) = "LOCALHOST" Or UCase(Trim(ServidorBBDD)) = "127.0.0.1" Then
                Dim temp As String = Replace(Trim(RecuperarValoresConfiguracion("CarpetaFtpECommerce", 0).ToString()), "ftp://", "", 1, -1, CType(5, CompareMethod)).Split(":")(0)
                If InStr(temp, "/") > 0 Then
                    temp = Left(temp, temp.IndexOf("/"))
                End If
                ServidorBBDD = temp
                ' Form fields are only touched when running with a UI; in console mode the shared
                ' variables are the only output.
                If Not modoConsola Then
                    Form1.TextBox10.Text = temp
                End If
            Else
                If Not modoConsola Then
                    Form1.TextBox10.Text = ServidorBBDD
                End If
            End If
            If Not modoConsola Then
                Form1.TextBox11.Text = UsuarioBBDD
                Form1.TextBox12.Text = ContrasenaBBDD
                Form1.TextBox16.Text = BBDD
                Form1.TextBox3.Text = PrefijoTablasBBDD
            End If
            ' The returned string uses the values just parsed. They stay in the shared variables,
            ' so later calls without forced take the cached path.
            recuperarBBDDMysqlPrestashop = String.Format(ConnStr, Trim(ServidorBBDD), Trim(UsuarioBBDD), Trim(ContrasenaBBDD), Trim(BBDD))
        Catch ex As Exception
            myLog("Error recuperarBBDDMysqlPrestashop " & ex.ToString, True, True)
            recuperarBBDDMysqlPrestashop = ""
        End Try
    End Function

    ''' <summary>
    ''' Uploads two local text files into the store's /cache/smarty folder as PHP scripts, then
    ''' requests each over HTTP so the web server runs them. The uploads must finish before the
    ''' requests; the removal script is requested before the renaming one.
    ''' </summary>
    Public Sub BorrarCacheSmarty()
        Try

            ' The connection object is rebuilt here rather than reusing one from
            ' recuperarBBDDMysqlPrestashop, so this sub can run on its own.
            If RecuperarValoresConfiguracion("SFTP", 0).ToString = "True" Then
                mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("UsuarioFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("PwdFtpECommerce", 0).ToString(), 22, Protocol.Sftp, "")
                mySFtp.uploadFiles("/cache/smarty/cacheAnteriorborrar.php", Application.StartupPath + "\cacheAnteriorborrar.txt")
                mySFtp.uploadFiles("/cache/smarty/cacherenombrar.php", Application.StartupPath + "\cacherenombrar.txt")
            Else
                myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("UsuarioFtpECommerce", 0).ToString(), RecuperarValoresConfiguracion("PwdFtpECommerce", 0).ToString(), False)
                myFtp.UploadFile("/cache/smarty/cacheAnteriorborrar.php", Application.StartupPath + "\cacheAnteriorborrar.txt", True)
                myFtp.UploadFile("/cache/smarty/cacherenombrar.php", Application.StartupPath + "\cacherenombrar.txt", True)
            End If
            ' UrlInicialWeb is trimmed and joined directly to the script path, so it must not end
            ' with a slash if a double slash is to be avoided.
            getWeb(RecuperarValoresConfiguracion("UrlInicialWeb", 0).ToString().Trim + "/cache/smarty/cacheAnteriorborrar.php", "", "")
            getWeb(RecuperarValoresConfiguracion("UrlInicialWeb", 0).ToString().Trim + "/cache/smarty/cacherenombrar.php", "", "")
        Catch ex As Exception
            ' Failure of any upload or request is only logged; later steps in the same call are
            ' skipped.
            myLog("Error en BorrarCacheSmarty " & ex.ToString, True, True)
        End Try
    End Sub 'Fin BorrarCacheSmarty

    ''' <summary>
    ''' Sustituye las referencias #gestion# y #comunes# por los literales de gestion y comunes dependiendo del Grupo Activo
    ''' </summary>
    ''' <param name="Instruccion">La instruccion a la que hay que sustituir las variables de Gestion y comunes</param>
    ''' <returns>Devuelve el String con el Texto sustituido</returns>
    Public Function SustituirVariablesInstruccion(Instruccion) As String
        ' Only the fully lower-case and fully upper-case markers are replaced; a mixed form such
        ' as "#Gestion#" is left as is. If Gestion or Comunes is still unset, the markers are
        ' replaced with nothing.
        Dim myInstruction As String = Instruccion
        myInstruction = myInstruction.Replace("#gestion#", Gestion).Replace("#comunes#", Comunes)
        myInstruction = myInstruction.Replace("#GESTION#", Gestion).Replace("#COMUNES#", Comunes)
        Return myInstruction
    End Function

    ''' <summary>
    ''' Rellena los valores de Ejercicio, Gestion, Lotes y MultiIdi
    ''' </summary> 
    Public Sub getGestion()
        Try
            ' ERP lookups run only when Gestion is empty or MultiIdi or Lotes has never been set,
            ' so after the first successful call the values act as a cache. Ejercicio is refreshed
            ' only together with them.
            If IsNothing(Gestion) Or Gestion = "" Or IsNothing(MultiIdi) Or IsNothing(Lotes) Then
                Dim GrupoEmp As String = RecuperarValoresConfiguracion("GrupoEmpresa", 0)
                ' Each ERP result is trimmed except MultiIdi, which is stored as returned.
                Ejercicio = myERP.recuperarEjercicio().trim
                Gestion = myERP.recuperarGestion().trim
                Lotes = myERP.recuperarLotes().trim 'RECUPERAMOS EL VALOR DEL CAMPO ANO2 que indica si se van a utilizar lotes en la tabla PRO de eurowin.
                MultiIdi = myERP.recuperarMultiIdi()
            End If
        Catch ex As Exception
            myLog("Error estableciendo variables Gestion en connect2ERP_database " & ex.ToString, True, True)
        End Try
    End Sub
    ''' <summary>
    ''' Reads SQL Server credentials from the active TablaGrupos row into the shared variables, then
    ''' reopens the shared Conexion with them.
    ''' </summary>
    Public Function connect2ERP_database() As SqlConnection
        Try
            PwdSQL = TablaGrupos.Rows(GrupoActual)("S50_pwdSQL").Trim
            UsuarioSQL = TablaGrupos.Rows(GrupoActual)("S50_userSQL").Trim
            Comunes = TablaGrupos.Rows(GrupoActual)("S50_catalog").Trim
            Instancia = TablaGrupos.Rows(GrupoActual)("S50_ServerSQL").Trim
            ' S50_userwindows must hold the text "True" to count as Windows authentication.
            Dim TipoAutenticacion As Boolean = IIf(TablaGrupos.Rows(GrupoActual)("S50_userwindows") = "True", True, False)
            ' And binds tighter than Or, so this returns the connection unchanged in two cases.
            ' One is SQL authentication with all four fields empty; the other is Windows
            ' authentication with server and catalog empty.
            If TipoAutenticacion = False And PwdSQL = "" And Instancia = "" And Comunes = "" And UsuarioSQL = "" Or TipoAutenticacion = True And Instancia = "" And Comunes = "" Then Return Conexion
        Catch ex As Exception
            ' A failure reading the row is logged, and the connection attempt below still goes
            ' ahead with whatever values the shared variables already held.
            myLog("Error en connect2ERP_database getting fields ", True, True)
        End Try
        Try
            If Conexion.State = ConnectionState.Open Then
                Conexion.Close() 'cerramos la conexion si anteriormente estuviera abierta con otras credenciales
            End If
            ' The connection string always uses integrated security=no, so S50_userwindows only
            ' affects the early-return test above.
            Conexion.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
            Conexion.Open()
        Catch ex As Exception
            ' An open failure is logged without the password and the connection object is still
            ' returned, so callers must check its State.
            myLog("Error en conectar al SQL del eurowin. revisa la Ruta de Eurowin, password y detalles del login" & "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL, True, True)
        End Try
        Return Conexion
    End Function
    ''' <summary>
    ''' Chooses how to open the ERP connection from the row's syncFrom value, compared in lower
    ''' case. "s50" uses the row's stored credentials and "eurowin" uses discovery via config.ini.
    ''' Any other value, or an exception while reading the row, falls back to connect2ERP_database.
    ''' </summary>
    Public Function getEurowinPwd() As SqlClient.SqlConnection
        Try
            If TablaGrupos.Rows(GrupoActual)("syncFrom").ToLower = "s50" Then
                Return connect2ERP_database()
            ElseIf TablaGrupos.Rows(GrupoActual)("syncFrom").ToLower = "eurowin" Then
                Return getEurowinPwd2()
            End If
        Catch ex As Exception
            myLog("Error en getEurowinPwd " & ex.ToString, True, True)
        End Try
        Return connect2ERP_database()
    End Function

    Public Function getEurowinPwd2() As SqlClient.SqlConnection
        Try
            ' Discovery runs only when one of the shared credential values is unset or the
            ' password is empty; otherwise the current values are reused to reconnect.
            If IsNothing(Instancia) Or PwdSQL = "" Or IsNothing(Servidor) Or IsNothing(UsuarioSQL) Then 'Si no recuerda que la configuracion la hemos salvado con automatico, que intente obtener la Password automaticamente
                Dim miruta As String = TablaGrupos.Rows(GrupoActual)("Rutaterminal").ToString().Trim()
                If Right(Trim(miruta), 1) <> "\" Then
                    miruta = Trim(miruta) & "\"
                End If
                ' config.ini must exist in the Rutaterminal folder, which gets a trailing
                ' backslash if it lacks one. If the file is missing, the reconnect below still
                ' runs with the current values.
                If Dir(miruta & "config.ini", vbArchive) <> "" Then
                    Dim filentrada2 As StreamReader
                    filentrada2 = (New StreamReader(miruta & "config.ini"))
                    While Not (filentrada2.EndOfStream)
                        Lineatxt = UCase$(filentrada2.ReadLine)
                        ' Each section header is followed by its value on the next line, so that
                        ' line is consumed directly as the value.
                        If Lineatxt = "[COMUNES]" Then
                            Comunes = Trim(filentrada2.ReadLine)
                        End If
                        If Lineatxt = "[SERVIDOR]" Then
                            Servidor = Trim(filentrada2.ReadLine)
                            ' A trailing backslash is removed because the FoxPro connection string
                            ' below appends its own.
                            If Right(Trim(Servidor), 1) = "\" Then
                                Servidor = Left(Trim(Servidor), Len(Trim(Servidor)) - 1)
                            End If
                        End If
                    End While
                    filentrada2.ReadLine()
                    filentrada2.Close()
                    filentrada2 = Nothing
                    Dim cn As New Odbc.OdbcConnection()
                    cn.ConnectionString = "Driver={Microsoft Visual FoxPro Driver};SourceType=dbf;SourceDB=" & Servidor & "\;Exclusive=No;"
                    cn.Open()
                    Dim cm As New Odbc.OdbcCommand()
                    cm.Connection = cn
                    ' The table is matched on the trimmed comunes column through a positional
                    ' parameter; only the first matching row is used.
                    cm.CommandText = "select * from CFGCLISRV.DBF where alltrim(comunes)=?" 'los valores de Instancia almacenan la ruta de eurowin con el servidor SQL
                    cm.Parameters.AddWithValue("comunes", Trim(Comunes))
                    Dim dr As Odbc.OdbcDataReader = cm.ExecuteReader()
                    If dr.Read() Then
                        Instancia = Trim(dr("ip"))
                        UsuarioSQL = Trim(dr("user"))
                        ' If the start form's password box is empty, the password is chosen from
                        ' two fixed values based on the first three characters of the stored
                        ' password. Otherwise the typed text wins.
                        If Form_inicio2.TextBox3.Text.Trim = "" Then
                            If Left(dr("password"), 3) = "wUY" Then
                                PwdSQL = "SQL_PASSWORD_PLACEHOLDER_1"
                            Else
                                PwdSQL = "SQL_PASSWORD_PLACEHOLDER_2"
                            End If
                        Else
                            PwdSQL = Form_inicio2.TextBox3.Text.Trim
                        End If
                    End If 'If dr.read
                    ' If no row matched, the shared credentials keep their previous values and the
                    ' reconnect below uses them.
                    dr.Close()
                    cn.Close()
                Else
                    myLog("Ruta Eurowin no establecida o establecida en directorio erroneo. Ruta:'" & miruta & "', salimos de getEurowinPwd", True, True)
                End If
            End If
        Catch ex As Exception
            myLog("Error en detectar password eurowin. revisa la Ruta de Eurowin", True, True)
            ' A discovery failure returns the existing connection without closing or reopening it.
            Return Conexion
        End Try
        Try
            ' The connection is closed first because the connection string cannot be changed on an
            ' open connection, and it may have been opened with other credentials.
            If Conexion.State = ConnectionState.Open Then
                Conexion.Close() 'cerramos la conexion si anteriormente estuviera abierta con otras credenciales
            End If
            Conexion.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
            Conexion.Open()
            Return Conexion
        Catch ex As Exception
            myLog("Error en conectar al SQL del eurowin. revisa la Ruta de Eurowin, password y detalles del login" & "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL, True, True)
        End Try
        Return Conexion
    End Function

    Public Sub cargarTextosTiendas(miComboBox As ComboBox)
        Try
            Dim textoComboBox As String = ""
            Dim numeroItems As Integer = 0
            ' The loop covers at least entries 0 to 9, or more if the combo box already holds more
            ' items. With 3 items, X runs 0 to 9 and items 3 to 9 are added.
            For X = 0 To Math.Max(miComboBox.Items.Count - 1, 9)
                textoComboBox = "Tienda " & X & ": "
                If Not TablaGrupos.Rows(GrupoActual)("NombreTienda" & X) = "" Then
                    textoComboBox = textoComboBox & Replace(LCase(Trim(TablaGrupos.Rows(GrupoActual)("NombreTienda" & X).ToString)), "http://", "")
                Else
                    textoComboBox = textoComboBox & "no configurada"
                End If
                Try
                    ' Existing items are overwritten in place and missing ones appended, so
                    ' calling this again refreshes the labels without duplicating them.
                    If miComboBox.Items.Count <= X Then
                        miComboBox.Items.Add(textoComboBox) ' Tienda n: "Nombre de tienda"
                    Else
                        miComboBox.Items(X) = textoComboBox ' Tienda n: "Nombre de tienda"
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try
            Next
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
    End Sub


End Module
