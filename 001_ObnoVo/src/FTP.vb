Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Conexion FTP con el servidor web de la tienda (System.Net.FtpWebRequest). Las rutas remotas
''' empiezan por "/" y cuelgan de CarpetaFtpECommerce, que puede llevar puerto y carpeta
''' ("ftp://servidor:2121/public_html"). Cada llamada abre y cierra su propia conexion.
''' </summary>
Public Class FTP

    Private ReadOnly urlBase As String
    Private ReadOnly credenciales As NetworkCredential
    Private ReadOnly usarSSL As Boolean

    ''' <param name="url">CarpetaFtpECommerce; sin "ftp://" se le antepone.</param>
    ''' <param name="usarSSL">True pide FTP sobre TLS (AUTH TLS); False, FTP plano.</param>
    Public Sub New(url As String, usuario As String, contrasena As String, usarSSL As Boolean)
        urlBase = Trim(url)
        If InStr(urlBase, "://") = 0 Then urlBase = "ftp://" & urlBase
        urlBase = urlBase.TrimEnd("/"c)
        credenciales = New NetworkCredential(usuario, contrasena)
        Me.usarSSL = usarSSL
    End Sub

    ''' <summary>
    ''' Ruta remota con una sola "/" al principio y entre carpetas: los llamadores juntan "/img/p/" con
    ''' "/1/2/..." o "/" con "/img".
    ''' </summary>
    Friend Shared Function RutaRemota(remoto As String) As String
        Return "/" & String.Join("/", remoto.Replace("\", "/").Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>
    ''' Direccion completa del fichero remoto, con cada tramo escapado para que nombres con espacios,
    ''' "#" o "%" lleguen tal cual.
    ''' </summary>
    Private Function Direccion(remoto As String) As String
        Return urlBase & String.Join("/", RutaRemota(remoto).Split("/"c).Select(Function(t) Uri.EscapeDataString(t)))
    End Function

    Private Function Peticion(remoto As String, metodo As String, Optional binario As Boolean = True) As FtpWebRequest
        Dim r As FtpWebRequest = CType(WebRequest.Create(Direccion(remoto)), FtpWebRequest)
        r.Method = metodo
        r.Credentials = credenciales
        r.EnableSsl = usarSSL
        r.UseBinary = binario
        r.KeepAlive = False
        Return r
    End Function

    Private Function Respuesta(r As FtpWebRequest) As String
        Using resp As FtpWebResponse = CType(r.GetResponse(), FtpWebResponse)
            Using lector As New StreamReader(resp.GetResponseStream())
                Return lector.ReadToEnd()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Sube el fichero local a la ruta remota (las carpetas deben existir). Devuelve False si no se ha
    ''' podido subir; el error queda en el log.
    ''' </summary>
    ''' <param name="binario">True transfiere en modo binario (TYPE I); False, en ASCII.</param>
    Public Function UploadFile(remoto As String, local As String, binario As Boolean) As Boolean
        Try
            Dim r = Peticion(remoto, WebRequestMethods.Ftp.UploadFile, binario)
            Using origen As FileStream = File.OpenRead(local)
                Using destino As Stream = r.GetRequestStream()
                    origen.CopyTo(destino)
                End Using
            End Using
            r.GetResponse().Close()
            Return True
        Catch ex As Exception
            myLog("Error FTP subiendo " & local & " a " & remoto & ": " & ex.Message, True, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Descarga el fichero remoto al fichero local (o dentro de la carpeta local, si lo es). Lanza la
    ''' excepcion si no existe: los llamadores prueban entonces otra extension.
    ''' </summary>
    Public Sub DownloadFile(remoto As String, local As String)
        If Directory.Exists(local) Then local = Path.Combine(local, RutaRemota(remoto).Substring(RutaRemota(remoto).LastIndexOf("/") + 1))
        Using resp As FtpWebResponse = CType(Peticion(remoto, WebRequestMethods.Ftp.DownloadFile).GetResponse(), FtpWebResponse)
            Using destino As FileStream = File.Create(local)
                resp.GetResponseStream().CopyTo(destino)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Devuelve el contenido del fichero remoto para leerlo por lineas (settings.inc.php). Lanza la
    ''' excepcion si no se puede descargar.
    ''' </summary>
    Public Function DownloadFile(remoto As String) As StreamReader
        Dim contenido As New MemoryStream
        Using resp As FtpWebResponse = CType(Peticion(remoto, WebRequestMethods.Ftp.DownloadFile).GetResponse(), FtpWebResponse)
            resp.GetResponseStream().CopyTo(contenido)
        End Using
        contenido.Position = 0
        Return New StreamReader(contenido)
    End Function

    Public Sub DeleteFile(remoto As String)
        Peticion(remoto, WebRequestMethods.Ftp.DeleteFile).GetResponse().Close()
    End Sub

    Public Sub MakeDirectory(remoto As String)
        Peticion(remoto, WebRequestMethods.Ftp.MakeDirectory).GetResponse().Close()
    End Sub

    ''' <summary>
    ''' Nombres de la carpeta remota (NLST), sin ruta, y un elemento vacio al final como deja el texto
    ''' acabado en CRLF: los llamadores recorren de 0 a UBound - 1.
    ''' </summary>
    Public Function ListDirectory(remoto As String) As String()
        Dim nombres As New List(Of String)
        For Each linea In Respuesta(Peticion(remoto, WebRequestMethods.Ftp.ListDirectory)).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            nombres.Add(linea.Substring(linea.LastIndexOf("/") + 1))
        Next
        nombres.Add("")
        Return nombres.ToArray()
    End Function

    ''' <summary>
    ''' Listado detallado de la carpeta remota en las columnas que lee la copia de seguridad
    ''' (Form1.15.vb): ver LineaListado. Lleva un elemento vacio al final, como ListDirectory.
    ''' </summary>
    Public Function ListDirectoryDetails(remoto As String) As String()
        Dim lineas As New List(Of String)
        ' Formato Unix de LIST: permisos, enlaces, propietario, grupo, tamano, fecha (3 piezas), nombre.
        Dim formato As New Regex("^([\-dlbcps])\S{9}\S*\s+\d+\s+\S+\s+\S+\s+(\d+)\s+(\w{3})\s+(\d{1,2})\s+(\d{1,2}:\d{2}|\d{4})\s(.*)$")
        For Each linea In Respuesta(Peticion(remoto, WebRequestMethods.Ftp.ListDirectoryDetails)).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim m = formato.Match(linea)
            If m.Success Then
                lineas.Add(LineaListado(m.Groups(1).Value = "d", CLng(m.Groups(2).Value), String.Format("{0} {1,2} {2,5}", m.Groups(3).Value, m.Groups(4).Value, m.Groups(5).Value), m.Groups(6).Value))
            End If
        Next
        lineas.Add("")
        Return lineas.ToArray()
    End Function

    ''' <summary>
    ''' Una linea de listado en columnas fijas: "drwxr-xr-x 1 ftp ftp" (0-19), el tamano alineado a la
    ''' derecha (20-34), la fecha "MMM dd HH:mm" (36-47) y el nombre desde la columna 49.
    ''' </summary>
    Friend Shared Function LineaListado(esCarpeta As Boolean, tamano As Long, fecha As String, nombre As String) As String
        Return String.Format("{0} 1 ftp ftp{1,15} {2,-12} {3}", If(esCarpeta, "drwxr-xr-x", "-rw-r--r--"), tamano, fecha, nombre)
    End Function

    ''' <summary>
    ''' Direccion del fichero remoto en este servidor, sin usuario ni contrasena.
    ''' </summary>
    Public Function GetDownloadUrl(remoto As String) As String
        Return Direccion(remoto)
    End Function

End Class
