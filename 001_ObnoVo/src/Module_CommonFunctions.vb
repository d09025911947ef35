Imports System.Data
Imports System.Data.SqlClient
Imports System.XML
Imports System.Security.Cryptography
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports System.Net
Imports System.Xml.Serialization
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports WinSCP
Imports Newtonsoft.Json
Imports Newtonsoft.Json.JsonConvert
Imports System.Data.Common
Imports System.Management
Imports System.Text
Imports System.Runtime.CompilerServices
Imports ThoughtWorks.QRCode.Codec


Partial Public Module Module_CommonFunctions
    Public myEU As connect_Obnovo_Database

    Public Gestion As String

    ''' <summary>
    ''' Renders the text as a QR code, shows a copy in Form1.PictureBox1 when not in console mode,
    ''' and saves it as a JPEG. Any exception, including an unsupported codec from GetCodecInfo or
    ''' an unwritable path, is logged and turned into False; True means the file was written.
    ''' </summary>
    Public Function GenerarQR(Texto As String, RutaArchivoDestino As String) As Boolean
        Try
            Dim pic As PictureBox = New PictureBox()
            Dim qrCode As New ThoughtWorks.QRCode.Codec.QRCodeEncoder

            ' Integer.Parse receives the literal converted to the string "4", so the scale is
            ' simply 4 pixels per module.
            qrCode.QRCodeScale = Integer.Parse(4)
            qrCode.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
            qrCode.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.M
            qrCode.QRCodeVersion = 0


            ' Opaque white and opaque black are converted to ARGB integers and back to Color, so
            ' the background is white and the modules are black.
            Dim backColor, foreColor As Integer
            backColor = Color.FromArgb(255, 255, 255, 255).ToArgb
            foreColor = Color.FromArgb(255, 0, 0, 0).ToArgb

            qrCode.QRCodeBackgroundColor = Color.FromArgb(backColor)
            qrCode.QRCodeForegroundColor = Color.FromArgb(foreColor)

            ' The text is encoded as UTF-8 bytes in byte mode, so accented and other non-ASCII
            ' characters survive the encoding.
            pic.Image = qrCode.Encode(Texto, System.Text.Encoding.UTF8)
            If Not modoConsola Then
                ' The form receives its own Bitmap copy, so disposing pic.Image below does not
                ' affect it. The previous image is disposed only after replacement, so the control
                ' never holds a disposed image.
                Dim anterior As Image = Form1.PictureBox1.Image
                Form1.PictureBox1.Image = New Bitmap(pic.Image)
                If anterior IsNot Nothing Then anterior.Dispose()
            End If

            ' Two encoder parameters are passed to the JPEG codec: a compression value of 2 and
            ' quality 80.
            Dim ep As New EncoderParameters(2)
            ep.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Compression, 2L)
            ep.Param(1) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(80))
            pic.Image.Save(RutaArchivoDestino, GetCodecInfo("image/jpeg"), ep)
            pic.Image.Dispose()
            pic.Dispose()

        Catch ex As Exception
            myLog("ERROR GenerarQR. " & ex.ToString, True)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Hashes the UTF-16LE bytes of the text with MD5 and returns Base64. The 16-byte digest always
    ''' gives a 24-character string ending in "==". Because of UTF-16, the result differs from an
    ''' MD5 of the same text's UTF-8 or ANSI bytes.
    ''' </summary>
    Public Function GenerateHash(ByVal SourceText As String) As String
        Dim Ue As New System.Text.UnicodeEncoding()
        Dim ByteSourceText As Byte() = Ue.GetBytes(SourceText)
        Dim Md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim ByteHash As Byte() = Md5.ComputeHash(ByteSourceText)
        Return Convert.ToBase64String(ByteHash)
    End Function
    ''' <summary>
    ''' Gets the text's bytes in the ISO-8859-8 code page and reads those bytes back as UTF-8. Pure
    ''' ASCII text comes back unchanged. Bytes above 127 that do not form valid UTF-8 sequences
    ''' decode as replacement characters.
    ''' </summary>
    Function NormalizarAcentos(texto As String)
        Dim bTexto = Encoding.GetEncoding("ISO-8859-8").GetBytes(texto)
        Dim txtFinal As String = Encoding.UTF8.GetString(bTexto)
        Return txtFinal
    End Function

    ''' <summary>
    ''' Linear search over the installed GDI+ encoders for an exact MIME match such as "image/jpeg".
    ''' When none matches, it throws instead of returning Nothing.
    ''' </summary>
    Public Function GetCodecInfo(ByVal mimeType As String) As ImageCodecInfo
        Dim j As Integer
        Dim Encoders As ImageCodecInfo()
        Encoders = ImageCodecInfo.GetImageEncoders()
        For j = 0 To Encoders.Length - 1
            If (Encoders(j).MimeType = mimeType) Then
                Return Encoders(j)
            End If
        Next
        Throw New ArgumentOutOfRangeException(String.Format("'{0}' not supported", mimeType))
    End Function

    ''' <summary>
    ''' Builds an identifier from character codes. For "AB": 'A' gives (65*1)^3 = 274625 and 'B'
    ''' gives (66*2)^3 = 2299968, for a sum of 2574593. The code of the last character, 66, is
    ''' prepended, giving "662574593".
    ''' </summary>
    Function CalcularIdAtributo(ByVal Texto As String) As String
        ' el ID3 que se calcula a partir de un iterativo del caracter 
        Dim ID As String = "0"
        Dim ID3 As Double
        Dim L3 As Integer
        Dim correcionFinDeCadena As String
        Dim AscII As String

        ' Each character is weighted by its 1-based position and cubed, so the same letters in
        ' another order give a different sum. The running total is kept as a string and re-read
        ' with Val on each pass.
        For L3 = 0 To Len(Texto) - 1
            Dim PotenciaFija As Single = 3
            ID3 = (Asc(Texto(L3)) * (L3 + 1)) ^ PotenciaFija

            ID = Trim(Str(Val(ID) + ID3))
        Next L3
        ' The prefix always has two characters. A leading "0" pads codes below 10, and Right keeps
        ' the last two digits, so 'z' (122) gives "22". Empty or all-blank text makes Asc throw,
        ' because Right returns an empty string.
        correcionFinDeCadena = "0" & Trim(Str(Asc(Microsoft.VisualBasic.Right(Texto.Trim, 1))))
        AscII = Microsoft.VisualBasic.Right(correcionFinDeCadena, 2)
        ID = AscII & Trim(ID)

        Return ID

    End Function

    ''' <summary>
    ''' Appends the EAN-13 check digit to a 12-digit code. Invalid input returns a Spanish error
    ''' sentence instead of throwing, so callers must check for a 13-character numeric result.
    ''' </summary>
    Public Function CalcularEan(CodigoDoceDigitos As String) As String
        ' Calcular dígito ControL
        dim y,noPar  As Integer
        If IsNumeric(CodigoDoceDigitos) Then
            If CodigoDoceDigitos.Trim.Length = 12 Then
                Dim NumArray() As Char
                Dim CDD2 As String
                NumArray = CodigoDoceDigitos.ToCharArray
                y = 0
                ' Characters at even 1-based positions (2, 4, …, 12) are summed and weighted by 3,
                ' and odd positions (1, 3, …, 11) count once. For "123456789012": even digits sum
                ' to 22, times 3 gives 66; odd digits sum to 26; the total is 92.
                For X = 2 To 12 Step 2
                    y = y + Val(NumArray(X - 1))
                Next X
                y = y * 3
                noPar = 0
                For X = 1 To 11 Step 2
                    noPar = noPar + Val(NumArray(X - 1))
                Next X
                Dim Suma As Integer = y + noPar
                ' The check digit is the distance to the next multiple of ten: 92 rounds up to
                ' 100, giving 8 and "1234567890128". A total already divisible by ten gives 0.
                Dim Suma2 As Integer = (Math.Ceiling(Suma / 10)) * 10
                Dim C2 As Integer = Suma2 - Suma
                CDD2 = CodigoDoceDigitos.ToString & C2.ToString
                Return CDD2
            Else
                Return "El código tiene " & CodigoDoceDigitos.Trim.Length & " dígitos, se deben suministrar 12 para calcular el 13."
            End If
        Else
            Return "El código " & CodigoDoceDigitos.Trim & " no es numérico."
        End If
    End Function
    ''' <summary>
    ''' Sets the status label and logs the message without echoing it to ListBox1. Empty messages
    ''' are ignored. With additional set, only the text before the first "~" is kept and the message
    ''' is appended, so "Sync ~ old" becomes "Sync ~ new".
    ''' </summary>
    Public Sub DisplayAndLog_label4(message As String, Optional additional As Boolean = False)
        If message = "" Then Return
        myLog("SyncStatusLabel=" & message, False)
        If Not modoConsola Then
            Try
                If additional Then
                    Form1.SyncStatusLabel.Text = Trim(Form1.SyncStatusLabel.Text.Split("~")(0)) & " ~ " & message
                Else
                    Form1.SyncStatusLabel.Text = message
                End If
                ' DoEvents lets the form repaint during long synchronous work. Every UI failure
                ' here is swallowed, so display problems never interrupt the caller.
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes to ListBox1, like the listbox2 and listbox4 variants; only the log prefix tells them
    ''' apart. The last item is selected so the list scrolls to the newest line.
    ''' </summary>
    Public Sub DisplayAndLog_listbox3(message As String)
        myLog("ListBox3=" & message, False)
        If Not modoConsola Then
            Try
                Form1.ListBox1.Items.Add(message)
                Form1.ListBox1.SelectedIndex = Form1.ListBox1.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub DisplayAndLog_listbox8(message As String)
        myLog("ListBox8=" & message, False)
        If Not modoConsola Then
            Try
                Form1.ListBox8.Items.Add(message)
                Form1.ListBox8.SelectedIndex = Form1.ListBox8.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Logs the message with no prefix and appends it to the given list. myLog is called with
    ''' display False, so the line is not duplicated in ListBox1.
    ''' </summary>
    Public Sub DisplayAndLog(item As ListBox, message As String)
        myLog(message, False)
        If Not modoConsola Then
            Try
                item.Items.Add(message)
                item.SelectedIndex = item.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Replaces the text box content rather than appending. The log line is prefixed with the
    ''' control's Name.
    ''' </summary>
    Public Sub DisplayAndLog(item As TextBox, message As String)
        myLog(item.Name & "=" & message, False)
        If Not modoConsola Then
            Try
                item.Text = message
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub DisplayAndLog_listbox4(message As String)
        myLog("listbox4=" & message, False)
        If Not modoConsola Then
            Try
                Form1.ListBox1.Items.Add(message)
                Form1.ListBox1.SelectedIndex = Form1.ListBox1.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub myLog_msgBox(message As String)
        myLog("MsgBox=" & message, False)
        If Not modoConsola Then
            Try
                MsgBox(message)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns the MsgBoxResult of the pressed button. In console mode, or if MsgBox fails, it
    ''' returns False instead; False converts to 0, which matches no MsgBoxResult value because
    ''' those start at 1.
    ''' </summary>
    Public Function myLog_msgBox(message As String, myButton As Object) As Object
        Dim Answer As MsgBoxResult
        myLog("MsgBox=" & message, False)
        If Not modoConsola Then
            Try
                Answer = MsgBox(message, myButton)
                myLog("Answer=" & Answer.ToString, True)
                Return Answer
            Catch ex As Exception

            End Try
        End If
        Return False
    End Function
    Public Sub DisplayAndLog_listbox2(message As String)
        myLog("listbox2=" & message, False)
        If Not modoConsola Then
            Try
                Form1.ListBox1.Items.Add(message)
                Form1.ListBox1.SelectedIndex = Form1.ListBox1.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Central logger. A line is appended to myLogDir &amp; logfileName &amp; "." &amp;
    ''' logfileExtension only when EU_LogActivado is set and the directory already exists; the
    ''' directory is never created. myLogDir must end with a path separator because it is
    ''' concatenated directly.
    ''' </summary>
    Public Sub myLog(message As String, Optional display As Boolean = True, Optional putDateTime As Boolean = True)
        If message = "" Then Exit Sub
        Dim logfileName2 As String = String.Format("{0}{1}.{2}", myLogDir, logfileName, logfileExtension)
        If My.Settings.EU_LogActivado Then
            Try
                If My.Computer.FileSystem.DirectoryExists(myLogDir) Then
                    ' Without a timestamp, the line is indented by fourteen spaces. File errors
                    ' are ignored so logging can never raise.
                    My.Computer.FileSystem.WriteAllText(logfileName2, IIf(putDateTime, Now() & ":", "              ") & message & vbCrLf, True)
                End If

            Catch
            End Try
        End If
        If Not modoConsola And display Then            'Por defecto siempre que llamen (la segunda sobrecarga True por defecto) sera para imprimir también por pantalla
            Try
                ' Only the first 250 characters reach ListBox1; the file keeps the full message.
                Form1.ListBox1.Items.Add(Microsoft.VisualBasic.Left(message, 250))
                Form1.ListBox1.SelectedIndex = Form1.ListBox1.Items.Count() - 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Collects each distinct SQL statement once in sqlSentences.txt when EU_LogSQLMapper is on.
    ''' Statements shorter than 15 characters are skipped.
    ''' </summary>
    Public Sub mySQLMapper(sQl As String)
        'Grabar sentencias SQL distintas para poder recoger el mapping de las tablas Obnovo
        If Not My.Settings.EU_LogSQLMapper Or (Len(sQl) < 15) Then Exit Sub
        Try
            Dim SaveFile As String = ""
            Dim Archivo As String = "sqlSentences"
            Dim SQLEntry As String = sQl
            Dim path As String = String.Format("{0}{1}.{2}", myLogDir, Archivo, "txt")
            If My.Computer.FileSystem.DirectoryExists(myLogDir) Then
                Try
                    ' The whole file is reread on every call. If the read fails, for example
                    ' before the file exists, the text stays empty and the statement is written.
                    SaveFile = My.Computer.FileSystem.ReadAllText(path)
                Catch
                End Try
                ' The check is a case-insensitive substring search. A statement contained inside
                ' one already logged is therefore treated as a duplicate.
                If InStr(SaveFile, SQLEntry, CompareMethod.Text) = 0 Then
                    My.Computer.FileSystem.WriteAllText(path, SQLEntry & vbNewLine, True)
                End If
            End If
        Catch
            myLog("Error en mySQLMapper. Se recomienda desactivar opción para el uso normal de Obnovo. Es una opción sólo para programadores de la aplicacion que ralentiza la ejecucion del programa", True)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to myEU. Failures are logged without exception details and not rethrown.
    ''' </summary>
    Public Sub RecuperarTodosValoresConfiguracionEurowin(Optional force As Boolean = False)
        Try
            myEU.RecuperarTodosValoresConfiguracionEurowin(force)
        Catch ex As Exception
            myLog("Error en RecuperarTodosValoresConfiguracionEurowin ", True)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this has no Try, so exceptions from myEU reach the caller. The value
    ''' is also stored in Parametres under the same name, and it is returned untyped as Object.
    ''' </summary>
    Public Function RecuperarValoresConfiguracion(ConfiguracionObtener As String, Optional force As Boolean = False)

        Dim valor
        'devuelve el valor del parametro de configuración nombreConfiguración para la tienda representada por myEU.Tienda_activa
        valor = myEU.RecuperarValoresConfiguracion(ConfiguracionObtener, force)
        Parametres.setProperty(ConfiguracionObtener, valor)
        Return valor
    End Function
    ''' <summary>
    ''' Cache keys are the setting name followed by Tienda_activa, so "Email" for store "3" is
    ''' stored as "Email3". Each store keeps its own value, and an existing key is overwritten
    ''' rather than duplicated.
    ''' </summary>
    Public Sub updateValorConfiguracion(Configuracion As String, valor As String)

        'Esta rutina actualiza un valor de la matriz para el cacheo de los valores

        If Configuracion = "" Then Exit Sub
        Try
            If ValoresConfiguracion.ContainsKey(Configuracion & Tienda_activa) Then
                ValoresConfiguracion(Configuracion & Tienda_activa) = valor
            Else
                ValoresConfiguracion.Add(Configuracion & Tienda_activa, valor)
            End If
        Catch ex As Exception
            myLog("Error actualizando valor " & Configuracion & ": " & ex.ToString, True)
        End Try
    End Sub

    Public Function GuardarConfiguraciones(Configuracion As String, Valor As String)
        Return myEU.GuardarConfiguraciones(Configuracion, Valor)
    End Function

    ''' <summary>
    ''' Creates a Windows disk share named "obnovo" over myDir through WMI Win32_Share.Create. A
    ''' ReturnValue of 0 means success; any other value is logged.
    ''' </summary>
    Public Sub compartirCarpetaObnovo()
        Try
            Dim mc As New ManagementClass("Win32_Share")
            Dim inputArgs As ManagementBaseObject = mc.GetMethodParameters("Create")
            ' Set the input parameters
            inputArgs("Description") = "obnovo shared folder"
            inputArgs("Name") = "obnovo"
            inputArgs("Path") = myDir
            inputArgs("Type") = 0  ' Disk Drive
            ' Invoke the method on the ManagementClass object
            Dim outParams As ManagementBaseObject = mc.InvokeMethod("Create", inputArgs, Nothing)
            ' Check to see if the method invocation was successful
            If Convert.ToUInt32(outParams.Properties("ReturnValue").Value) <> 0 Then
                myLog(String.Format("Unable to share directory {0} .", myDir) & outParams.ToString, True)
            Else
                myLog(String.Format("Shared folder {0} successfully!", myDir), True)
            End If
        Catch ex As Exception
            myLog("Error sharing folder:" & ex.ToString, True)
        End Try
    End Sub
    ''' <summary>
    ''' Runs three stages in order: copy the Gestion and Comunes .bak files into a per-licence
    ''' folder, zip that folder, and upload the zip by SFTP. Each stage has its own Try with Exit
    ''' Sub, so a failure logs and skips every later stage.
    ''' </summary>
    Public Sub CopiaBackupAlCloud()
        Dim Drive, Directori, DirectoriBackup, NomComprimit As String
        Try
            ' Takes the part of Instancia before the first backslash, so "PC01\INST" gives "PC01".
            Drive = Instancia.Split("\")(0)
            DirectoriBackup = myDir & myLicencia & "\"
            NomComprimit = myDir & myLicencia & ".zip"
            If Not System.IO.Directory.Exists(myDir) Then
                System.IO.Directory.CreateDirectory(myDir)
            End If
            If Not System.IO.Directory.Exists(DirectoriBackup) Then
                System.IO.Directory.CreateDirectory(DirectoriBackup)
            End If
            ' When that host is another machine, the backups are read through \\host\ObnoVo\.
            ' Share names ignore case, so this is the same share name that compartirCarpetaObnovo
            ' creates.
            If Drive <> Environment.MachineName Then
                Directori = "\\" & Drive & "\ObnoVo\"
            Else
                Directori = myDir
            End If
            If System.IO.Directory.Exists(Directori) And System.IO.Directory.Exists(myDir) Then
                ' Existing copies are overwritten. Other files already in the licence folder stay
                ' and are zipped too.
                System.IO.File.Copy(Directori & Gestion.Trim & ".bak", DirectoriBackup & Gestion.Trim & ".bak", True)
                System.IO.File.Copy(Directori & Comunes.Trim & ".bak", DirectoriBackup & Comunes.Trim & ".bak", True)
            Else
                myLog("ERROR copiaBackupalCloud: Directori inicial o final no existeix. crear " & Directori & " i el directori " & myDir, True)
            End If
        Catch ex As Exception
            myLog("Error CopiaBackupAlCloud: " & ex.ToString, True)
            Exit Sub
        End Try
        Try
            ' The old zip is deleted first because ZipFile.CreateFromDirectory throws when the
            ' target exists. The zip sits beside the licence folder, not inside it, so it never
            ' includes itself.
            If System.IO.File.Exists(NomComprimit) Then
                System.IO.File.Delete(NomComprimit)
            End If
            ZipFile.CreateFromDirectory(DirectoriBackup, NomComprimit)
        Catch ex As Exception
            myLog("Error comprimint CopiaBackupAlCloud: " & ex.ToString, True)
            Exit Sub
        End Try
        Try
            Dim SFTP_Username As String = "backupuser@sftp.example"
            Dim SFTP_Password As String = "<SFTP_PASSWORD>"
            Dim SFTP_HostName As String = "sftp.example"
            Dim SFTP_RemoteDir As String = "/"
            Dim secureTransfer As New SFTP(SFTP_HostName, SFTP_Username, SFTP_Password, 22, Protocol.Sftp, "")
            secureTransfer.uploadFiles(SFTP_RemoteDir, NomComprimit)
        Catch ex As Exception
            myLog("Error CopiaBackupAlCloud: " & ex.ToString, True)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Sends an HTML mail using the SMTP settings read through RecuperarValoresConfiguracion. Any
    ''' exception, including a non-numeric EmailPuerto or a missing setting, is logged with its
    ''' message only, and the labels are then not updated.
    ''' </summary>
    Public Sub EnvioEmail(Para As String, Asunto As String, Contenido As String, ListaAdjuntos As String, EmailRespuesta As String)

        Try

            Dim EmailServerEnvio As String = RecuperarValoresConfiguracion("EmailServer", False).ToString.Trim
            Dim EmailEnvio As String = RecuperarValoresConfiguracion("Email", False).ToString.Trim
            Dim EmailNameEnvio As String = RecuperarValoresConfiguracion("EmailName", False).ToString.Trim
            Dim EmailUserEnvio As String = RecuperarValoresConfiguracion("EmailUser", False).ToString.Trim
            Dim EmailPwdEnvio As String = RecuperarValoresConfiguracion("EmailPwd", False).ToString.Trim
            Dim EmailPuertoEnvio As Integer = Integer.Parse(RecuperarValoresConfiguracion("EmailPuerto", False).ToString.Trim)

            ' Semicolons become commas because MailAddressCollection.Add accepts a comma-separated
            ' list. Only the first configured sender address is used.
            Para = Para.Trim.Replace(";", ",")
            EmailEnvio = EmailEnvio.Split(";")(0)
            Dim msg As New MailMessage() With {
                .IsBodyHtml = True,
                .From = New MailAddress(EmailEnvio, EmailNameEnvio ),
                .Subject = Asunto
                }
            Using msg
            msg.To.Add(Para )
            msg.Body = Contenido
            ' Every non-blank entry of the semicolon-separated reply list becomes a Reply-To
            ' address.
            Dim VV() As String = Split(EmailRespuesta, ";", -1, CompareMethod.Binary)
            For X = 0 To UBound(VV)
                If Trim(VV(X)) <> "" Then msg.ReplyToList.Add(Trim(VV(X)))
            Next X

            ' The whole ListaAdjuntos string is passed as one file path. The attachment is
            ' released with msg at the end of the Using block.
            If Trim(ListaAdjuntos) <> "" Then
                Dim AdjuntEnviar As New System.Net.Mail.Attachment(ListaAdjuntos)
                msg.Attachments.Add(AdjuntEnviar)
            End If

            Using clienteEmail As New SmtpClient
            ' The setting must equal "True" exactly. The SSL branch differs only in also turning
            ' off default credentials; both branches time out after 10 seconds.
            If RecuperarValoresConfiguracion("EmailSSL", False).ToString = "True" Then
                clienteEmail.EnableSsl = True
                clienteEmail.Host = EmailServerEnvio
                clienteEmail.Port = EmailPuertoEnvio
                clienteEmail.Timeout = 10000  ' in milliseconds ...10 seconds here
                clienteEmail.UseDefaultCredentials = False
                clienteEmail.Credentials = New NetworkCredential(EmailUserEnvio, EmailPwdEnvio)
            Else
                clienteEmail.EnableSsl = False
                clienteEmail.Host = EmailServerEnvio
                clienteEmail.Port = EmailPuertoEnvio
                clienteEmail.Timeout = 10000   ' in milliseconds ...10 seconds here
                clienteEmail.Credentials = New NetworkCredential(EmailUserEnvio, EmailPwdEnvio)
            End If
            clienteEmail.Send(msg)
            End Using
            myLog("Correo enviado ok a " & Para, True)
            If Not modoConsola Then Form1.Label61.Text = "Envio Correcto a " & Para
            If Not modoConsola Then Form1.Label134.Text = "Envio Correcto a " & Para
            End Using

        Catch ex As Exception
            myLog("Error enviando correo. Error " & ex.Message, True)
        End Try

    End Sub


    ''' <summary>
    ''' Sends mail with settings read from Form1's text boxes and CheckBox84 instead of stored
    ''' configuration. It returns True only after Send completes and False on any exception, when
    ''' the labels show an error.
    ''' </summary>
    Public Function EnvioEmailEkomi(Para As String, Asunto As String, Contenido As String) As Boolean
        'RECUPERAR LOS VALORES DE CONFIGURACION PARA EL ENVIO DE EMAIL
        Try
            EnvioEmailEkomi = False
            Dim EmailServerEnvio As String = Trim(Form1.TextBox75.Text)
            Dim EmailEnvio As String = Trim(Form1.TextBox73.Text)
            Dim EmailNameEnvio As String = Trim(Form1.TextBox72.Text)
            Dim EmailUserEnvio As String = Trim(Form1.TextBox71.Text)
            Dim EmailPwdEnvio As String = Trim(Form1.TextBox70.Text)
            Dim EmailPuertoEnvio As Integer = Integer.Parse(Trim(Form1.TextBox74.Text))

            Dim msg As New MailMessage() With {
                .IsBodyHtml = True,
                .From = New MailAddress(EmailEnvio, EmailNameEnvio),
                .Subject = Asunto
            }

            ' Each non-empty semicolon-separated entry is trimmed and added as a separate To
            ' address.
            For X = 0 To Para.Split(";").Length - 1
                If Para.Split(";")(X).ToString <> "" Then
                    msg.To.Add(Trim(Para.Split(";")(X).ToString))

                End If
            Next
            msg.Body = Contenido
            With New SmtpClient
                .Host = EmailServerEnvio
                .Port = EmailPuertoEnvio
                .EnableSsl = Form1.CheckBox84.Checked
                .Credentials = New NetworkCredential(EmailUserEnvio, EmailPwdEnvio)
                .Send(msg)
                If Not modoConsola Then Form1.Label61.Text = "Envio Correcto"
                If Not modoConsola Then Form1.Label134.Text = "Envio Correcto"
            End With
            EnvioEmailEkomi = True
        Catch ex As Exception
            If Not modoConsola Then Form1.Label61.Text = "Error al enviar el correo"
            If Not modoConsola Then Form1.Label134.Text = "Error al enviar el correo"

        End Try

    End Function


End Module
