' Web stand-in for the fixed web hosts the programs name (licence server, banner, Icecat, Google's
' translate endpoint, Amazon's feed service, Rainforest, the Infortisa CSV URL). It is one HTTP
' proxy on loopback: Mono's HttpClient and WebClient honour http_proxy (and https_proxy for https
' URLs), so plain http requests arrive as "GET http://host/path" and https ones as
' "CONNECT host:443", after which the proxy
' speaks TLS itself with a certificate for that host signed by a test CA kept in the keep folder.
' Each host has its own handler (one file each); any other host gets 502.
'
' dotnet WebStandIn.dll --listen 127.0.0.1:8899 --data stubs/web/data --keep DIR

Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Threading

Public Module Program
    ''' <summary>The data folder (stubs/web/data): what the hosts answer from.</summary>
    Public DatosDir As String
    ''' <summary>The keep folder: what is sent to the hosts, the test CA, the request log.</summary>
    Public GuardaDir As String

    Private ReadOnly manejadores As New Dictionary(Of String, Func(Of Peticion, Respuesta))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly bloqueoRegistro As New Object()

    Function Main(args As String()) As Integer
        Dim escucha As String = "127.0.0.1:8899"
        DatosDir = Path.Combine(AppContext.BaseDirectory, "data")
        GuardaDir = Path.Combine(Path.GetTempPath(), "webstandin")
        For i = 0 To args.Length - 1
            Select Case args(i)
                Case "--listen" : i += 1 : escucha = args(i)
                Case "--data" : i += 1 : DatosDir = Path.GetFullPath(args(i))
                Case "--keep" : i += 1 : GuardaDir = Path.GetFullPath(args(i))
                Case Else
                    Console.Error.WriteLine("uso: WebStandIn --listen IP:PUERTO --data DIR --keep DIR")
                    Return 2
            End Select
        Next
        Directory.CreateDirectory(GuardaDir)

        Certificados.Iniciar(GuardaDir)

        manejadores("licenses.example") = AddressOf ServidorLicencias.Atender
        manejadores("obnovo.example") = AddressOf ServidorBanner.Atender
        manejadores("data.icecat.biz") = AddressOf ServidorIcecat.Atender
        manejadores("images.icecat.biz") = AddressOf ServidorImagenes.Atender
        manejadores("translate.googleapis.com") = AddressOf ServidorTraductor.Atender
        manejadores("mws-eu.amazonservices.com") = AddressOf ServidorAmazonFeeds.Atender
        manejadores("mws.amazonservices.com") = AddressOf ServidorAmazonFeeds.Atender
        manejadores("api.rainforestapi.com") = AddressOf ServidorRainforest.Atender
        manejadores("m.media-amazon.com") = AddressOf ServidorImagenes.Atender
        manejadores("shop.example") = AddressOf ServidorInfortisa.Atender
        manejadores("tienda.example") = AddressOf ServidorInfortisa.Atender

        Dim dosPuntos = escucha.LastIndexOf(":"c)
        Dim listener As New TcpListener(IPAddress.Parse(escucha.Substring(0, dosPuntos)), Integer.Parse(escucha.Substring(dosPuntos + 1)))
        listener.Start()
        Console.WriteLine("WebStandIn escuchando en " & escucha & ", datos " & DatosDir & ", guarda " & GuardaDir & ", CA " & Path.Combine(GuardaDir, "ca.pem"))
        Do
            Dim cliente = listener.AcceptTcpClient()
            Dim hilo As New Thread(Sub() Atender(cliente)) With {.IsBackground = True}
            hilo.Start()
        Loop
    End Function

    Private Sub Atender(cliente As TcpClient)
        Try
            Using cliente
                Dim flujo As Stream = cliente.GetStream()
                Dim lector As New LectorHttp(flujo)
                Dim linea As String = Nothing
                Dim cabeceras As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                If Not lector.LeerCabecera(linea, cabeceras) Then Return
                Dim partes = linea.Split(" "c)
                If partes.Length = 3 AndAlso partes(0).ToUpperInvariant() = "CONNECT" Then
                    Dim destino = partes(1)
                    Dim host = destino.Split(":"c)(0).ToLowerInvariant()
                    Dim puerto = If(destino.Contains(":"), Integer.Parse(destino.Split(":"c)(1)), 443)
                    If Not manejadores.ContainsKey(host) Then
                        Dim r = SinHost(host)
                        r.AnadirCabecera("Connection", "close")
                        Escribir(flujo, r, False, False)
                        Registrar("CONNECT", destino, r.Estado, 0)
                        Return
                    End If
                    ' Handlers are picked by host alone, so a tunnel to any port of a served host
                    ' reaches the same handler; the port from CONNECT only ends up in the
                    ' request's Puerto.
                    Dim ok = Encoding.ASCII.GetBytes(partes(2) & " 200 Connection established" & vbCrLf & vbCrLf)
                    flujo.Write(ok, 0, ok.Length)
                    flujo.Flush()
                    Using ssl As New SslStream(flujo, False)
                        ssl.AuthenticateAsServer(Certificados.ParaHost(host), False, SslProtocols.None, False)
                        Dim lectorSsl As New LectorHttp(ssl)
                        Dim lineaSsl As String = Nothing
                        Dim cabecerasSsl As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        While lectorSsl.LeerCabecera(lineaSsl, cabecerasSsl)
                            If Not Servir(ssl, lectorSsl, lineaSsl, cabecerasSsl, "https", host, puerto) Then Exit While
                            cabecerasSsl = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        End While
                    End Using
                Else
                    Do
                        If Not Servir(flujo, lector, linea, cabeceras, "http", "", 80) Then Exit Do
                        cabeceras = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    Loop While lector.LeerCabecera(linea, cabeceras)
                End If
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is AuthenticationException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            ' the client went away or refused the certificate: nothing to answer
            Console.Error.WriteLine("conexión cerrada: " & ex.Message)
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Serves one request. Returns False when the connection is to be closed afterwards.
    ''' </summary>
    Private Function Servir(flujo As Stream, lector As LectorHttp, linea As String, cabeceras As Dictionary(Of String, String),
                            esquema As String, hostTunel As String, puertoTunel As Integer) As Boolean
        Dim partes = linea.Split(" "c)
        If partes.Length <> 3 Then
            Escribir(flujo, Respuesta.Texto(400, "text/plain; charset=utf-8", "petición mal formada" & vbLf), False, False)
            Return False
        End If
        Dim p As New Peticion With {.Metodo = partes(0).ToUpperInvariant(), .Version = partes(2), .Cabeceras = cabeceras, .Esquema = esquema}
        Dim destino = partes(1)
        If destino.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse destino.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Dim uri As New Uri(destino)
            p.Esquema = uri.Scheme
            p.Host = uri.Host.ToLowerInvariant()
            p.Puerto = uri.Port
            destino = uri.PathAndQuery
        Else
            Dim host = If(hostTunel <> "", hostTunel, p.Cabecera("Host"))
            p.Puerto = puertoTunel
            If host.Contains(":") Then
                p.Puerto = Integer.Parse(host.Substring(host.IndexOf(":"c) + 1))
                host = host.Substring(0, host.IndexOf(":"c))
            End If
            p.Host = host.ToLowerInvariant()
        End If
        Dim interrogacion = destino.IndexOf("?"c)
        p.Ruta = If(interrogacion < 0, destino, destino.Substring(0, interrogacion))
        p.Consulta = If(interrogacion < 0, "", destino.Substring(interrogacion + 1))

        If p.Cabecera("Expect").ToLowerInvariant().Contains("100-continue") Then
            Dim continuar = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
            flujo.Write(continuar, 0, continuar.Length)
            flujo.Flush()
        End If
        p.Cuerpo = lector.LeerCuerpo(cabeceras)

        Dim r As Respuesta
        Dim manejador As Func(Of Peticion, Respuesta) = Nothing
        If manejadores.TryGetValue(p.Host, manejador) Then
            Try
                r = manejador(p)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                ' Unlike the real hosts, a handler that throws yields a 500 whose body carries the
                ' exception message, and the connection is still kept or closed as the request
                ' asked.
                r = Respuesta.Texto(500, "text/plain; charset=utf-8", "error del stand-in: " & ex.Message & vbLf)
            End Try
        Else
            r = SinHost(p.Host)
        End If
        Registrar(p.Metodo, p.Url, r.Estado, p.Cuerpo.Length)

        Dim conexion = (p.Cabecera("Connection") & "," & p.Cabecera("Proxy-Connection")).ToLowerInvariant()
        Dim seguir = Not conexion.Contains("close") AndAlso (p.Version.ToUpperInvariant() = "HTTP/1.1" OrElse conexion.Contains("keep-alive"))
        Escribir(flujo, r, seguir, p.Metodo = "HEAD")
        Return seguir
    End Function

    Private Function SinHost(host As String) As Respuesta
        Return Respuesta.Texto(502, "text/plain; charset=utf-8", "502: el stand-in web no sirve el host " & host & vbLf)
    End Function

    Private Sub Escribir(flujo As Stream, r As Respuesta, seguir As Boolean, sinCuerpo As Boolean)
        Dim cabecera As New StringBuilder()
        cabecera.Append("HTTP/1.1 ").Append(r.Estado).Append(" "c).Append(Respuesta.Motivo(r.Estado)).Append(vbCrLf)
        cabecera.Append("Date: ").Append(DateTime.UtcNow.ToString("r")).Append(vbCrLf)
        cabecera.Append("Content-Type: ").Append(r.TipoContenido).Append(vbCrLf)
        cabecera.Append("Content-Length: ").Append(r.Cuerpo.Length).Append(vbCrLf)
        For Each c In r.Cabeceras
            cabecera.Append(c.Key).Append(": ").Append(c.Value).Append(vbCrLf)
        Next
        If Not r.Cabeceras.Any(Function(c) c.Key.Equals("Connection", StringComparison.OrdinalIgnoreCase)) Then
            cabecera.Append("Connection: ").Append(If(seguir, "keep-alive", "close")).Append(vbCrLf)
        End If
        cabecera.Append(vbCrLf)
        Dim bytesCabecera = Encoding.UTF8.GetBytes(cabecera.ToString())
        flujo.Write(bytesCabecera, 0, bytesCabecera.Length)
        If Not sinCuerpo Then flujo.Write(r.Cuerpo, 0, r.Cuerpo.Length)
        flujo.Flush()
    End Sub

    ''' <summary>One line per request in DIR/peticiones.log: time, method, URL, status, body size.</summary>
    Private Sub Registrar(metodo As String, url As String, estado As Integer, bytesCuerpo As Integer)
        Dim linea = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & metodo & vbTab & url & vbTab & estado & vbTab & bytesCuerpo
        SyncLock bloqueoRegistro
            File.AppendAllText(Path.Combine(GuardaDir, "peticiones.log"), linea & vbLf)
        End SyncLock
        Console.WriteLine(linea)
    End Sub
End Module
