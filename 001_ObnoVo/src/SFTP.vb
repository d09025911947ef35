Imports System.IO
Imports Renci.SshNet

''' <summary>
''' Conexion SFTP con el servidor web de la tienda o el de la copia al cloud (SSH.NET), o FTP plano
''' con Protocol.Ftp. Las rutas remotas empiezan por "/" y cuelgan de la carpeta que lleve el servidor
''' ("servidor:puerto/carpeta"). Cada llamada abre y cierra su propia sesion.
''' </summary>
Public Class SFTP

    Private ReadOnly servidor As String
    Private ReadOnly puerto As Integer
    Private ReadOnly usuario As String
    Private ReadOnly contrasena As String
    Private ReadOnly carpeta As String = ""
    Private ReadOnly protocolo As WinSCP.Protocol
    Private ReadOnly huellaServidor As String
    Private ReadOnly ftpPlano As FTP

    ''' <param name="servidor">CarpetaFtpECommerce: servidor, con o sin "esquema://", ":puerto" y "/carpeta".</param>
    ''' <param name="puerto">Puerto, salvo que el servidor lleve uno tras "sftp://".</param>
    ''' <param name="huellaServidor">Huella de la clave del servidor; vacia acepta cualquiera.</param>
    Public Sub New(servidor As String, usuario As String, contrasena As String, puerto As Integer, protocolo As WinSCP.Protocol, huellaServidor As String)
        Dim direccion As String = Trim(servidor)
        If InStr(direccion, "://") > 0 Then direccion = direccion.Substring(direccion.IndexOf("://") + 3)
        If direccion.IndexOf("/") >= 0 Then
            carpeta = direccion.Substring(direccion.IndexOf("/")).TrimEnd("/"c)
            direccion = direccion.Substring(0, direccion.IndexOf("/"))
        End If
        If direccion.IndexOf(":") >= 0 Then
            ' Solo una direccion "sftp://" dice el puerto de este servidor; el de una "ftp://" es el del FTP.
            If LCase(Trim(servidor)).StartsWith("sftp://") Then puerto = CInt(direccion.Substring(direccion.IndexOf(":") + 1))
            direccion = direccion.Substring(0, direccion.IndexOf(":"))
        End If
        Me.servidor = direccion
        Me.puerto = puerto
        Me.usuario = usuario
        Me.contrasena = contrasena
        Me.protocolo = protocolo
        Me.huellaServidor = If(huellaServidor, "")
        If protocolo = WinSCP.Protocol.Ftp Then
            ftpPlano = New FTP("ftp://" & direccion & ":" & puerto & carpeta, usuario, contrasena, False)
        ElseIf protocolo <> WinSCP.Protocol.Sftp Then
            Throw New NotSupportedException("Protocolo no soportado: " & protocolo.ToString)
        End If
    End Sub

    Private Function Ruta(remoto As String) As String
        Return FTP.RutaRemota(carpeta & "/" & remoto)
    End Function

    Private Function Conectar() As SftpClient
        Dim cliente As New SftpClient(servidor, puerto, usuario, contrasena)
        If huellaServidor <> "" Then
            AddHandler cliente.HostKeyReceived, Sub(s, e) e.CanTrust = huellaServidor.Contains(e.FingerPrintSHA256) OrElse
                huellaServidor.ToLower.Contains(String.Join(":", e.FingerPrint.Select(Function(b) b.ToString("x2"))))
        End If
        cliente.Connect()
        Return cliente
    End Function

    ''' <summary>
    ''' Sube el fichero local a la ruta remota (las carpetas deben existir); si la ruta acaba en "/", a
    ''' esa carpeta con el nombre del fichero local (la copia al cloud). Devuelve False si no se ha
    ''' podido subir; el error queda en el log.
    ''' </summary>
    Public Function uploadFiles(remoto As String, local As String) As Boolean
        If remoto.EndsWith("/") Then remoto = remoto & Path.GetFileName(local)
        If protocolo = WinSCP.Protocol.Ftp Then Return ftpPlano.UploadFile(remoto, local, True)
        Try
            Using cliente = Conectar()
                Using origen As FileStream = File.OpenRead(local)
                    cliente.UploadFile(origen, Ruta(remoto), True)
                End Using
            End Using
            Return True
        Catch ex As Exception
            myLog("Error SFTP subiendo " & local & " a " & remoto & ": " & ex.Message, True, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Descarga el fichero remoto al fichero local (o dentro de la carpeta local, si lo es). Lanza la
    ''' excepcion si no existe: los llamadores prueban entonces otra extension.
    ''' </summary>
    ''' <param name="sobrescribir">True reemplaza el fichero local; False deja el que ya exista.</param>
    Public Sub downloadFiles(remoto As String, local As String, sobrescribir As Boolean)
        If protocolo = WinSCP.Protocol.Ftp Then
            If sobrescribir OrElse Not File.Exists(local) Then ftpPlano.DownloadFile(remoto, local)
            Return
        End If
        If Directory.Exists(local) Then local = Path.Combine(local, Ruta(remoto).Substring(Ruta(remoto).LastIndexOf("/") + 1))
        If Not sobrescribir AndAlso File.Exists(local) Then Return
        Using cliente = Conectar()
            ' GetAttributes lanza la excepcion si no existe, antes de crear el fichero local.
            cliente.GetAttributes(Ruta(remoto))
            Using destino As FileStream = File.Create(local)
                cliente.DownloadFile(Ruta(remoto), destino)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Devuelve el contenido del fichero remoto para leerlo por lineas (settings.inc.php). Lanza la
    ''' excepcion si no se puede descargar.
    ''' </summary>
    Public Function DownloadFile(remoto As String) As StreamReader
        If protocolo = WinSCP.Protocol.Ftp Then Return ftpPlano.DownloadFile(remoto)
        Dim contenido As New MemoryStream
        Using cliente = Conectar()
            cliente.DownloadFile(Ruta(remoto), contenido)
        End Using
        contenido.Position = 0
        Return New StreamReader(contenido)
    End Function

    Public Sub deleteFile(remoto As String)
        If protocolo = WinSCP.Protocol.Ftp Then
            ftpPlano.DeleteFile(remoto)
            Return
        End If
        Using cliente = Conectar()
            cliente.DeleteFile(Ruta(remoto))
        End Using
    End Sub

    Public Sub makeDirectory(remoto As String)
        If protocolo = WinSCP.Protocol.Ftp Then
            ftpPlano.MakeDirectory(remoto)
            Return
        End If
        Using cliente = Conectar()
            cliente.CreateDirectory(Ruta(remoto))
        End Using
    End Sub

    Private Function Entradas(remoto As String) As List(Of Global.Renci.SshNet.Sftp.ISftpFile)
        Using cliente = Conectar()
            Return cliente.ListDirectory(Ruta(remoto)).Where(Function(f) f.Name <> "." AndAlso f.Name <> "..").ToList()
        End Using
    End Function

    ''' <summary>
    ''' Nombres de la carpeta remota, sin ruta ni "." y "..", con un elemento vacio al final como el
    ''' listado FTP: los llamadores recorren de 0 a UBound - 1.
    ''' </summary>
    Public Function ListDirectory(remoto As String) As String()
        If protocolo = WinSCP.Protocol.Ftp Then Return ftpPlano.ListDirectory(remoto)
        Dim nombres = Entradas(remoto).Select(Function(f) f.Name).ToList()
        nombres.Add("")
        Return nombres.ToArray()
    End Function

    ''' <summary>
    ''' Listado detallado en las columnas que lee la copia de seguridad (FTP.LineaListado), con un
    ''' elemento vacio al final.
    ''' </summary>
    Public Function ListDirectoryDetails(remoto As String) As String()
        If protocolo = WinSCP.Protocol.Ftp Then Return ftpPlano.ListDirectoryDetails(remoto)
        Dim lineas = Entradas(remoto).Select(Function(f) FTP.LineaListado(f.IsDirectory, f.Length,
            f.LastWriteTime.ToString(If(f.LastWriteTime.Year = Now.Year, "MMM dd HH:mm", "MMM dd  yyyy"), Globalization.CultureInfo.InvariantCulture), f.Name)).ToList()
        lineas.Add("")
        Return lineas.ToArray()
    End Function

    ''' <summary>
    ''' Direccion del fichero remoto en este servidor, sin usuario ni contrasena.
    ''' </summary>
    Public Function GetDownloadUrl(remoto As String) As String
        If protocolo = WinSCP.Protocol.Ftp Then Return ftpPlano.GetDownloadUrl(remoto)
        Return String.Format("sftp://{0}:{1}{2}", servidor, puerto, String.Join("/", Ruta(remoto).Split("/"c).Select(Function(t) Uri.EscapeDataString(t))))
    End Function

End Class
