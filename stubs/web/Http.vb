' Web stand-in: the HTTP/1.1 plumbing of the proxy. Reads one request (request line, headers,
' body by Content-Length or chunked) from a client stream and writes one response back.

Imports System.Net
Imports System.Web

''' <summary>A request as a handler sees it: host, path and query already split.</summary>
Public Class Peticion
    Public Metodo As String = "GET"
    Public Esquema As String = "http"
    Public Host As String = ""
    Public Puerto As Integer = 80
    Public Ruta As String = "/"
    Public Consulta As String = ""
    Public Version As String = "HTTP/1.1"
    Public Cabeceras As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Cuerpo As Byte() = Array.Empty(Of Byte)()

    Public ReadOnly Property Url As String
        Get
            Dim puertoTexto As String = ""
            If Not ((Esquema = "http" AndAlso Puerto = 80) OrElse (Esquema = "https" AndAlso Puerto = 443)) Then
                puertoTexto = ":" & Puerto
            End If
            Return Esquema & "://" & Host & puertoTexto & Ruta & If(Consulta = "", "", "?" & Consulta)
        End Get
    End Property

    Public Function Cabecera(nombre As String) As String
        Dim valor As String = Nothing
        If Cabeceras.TryGetValue(nombre, valor) Then Return valor
        Return ""
    End Function

    ''' <summary>
    ''' The query parameters, split on '&amp;' and, with separadoresExtra, on other characters too
    ''' (Icecat's xml_server3 separates them with ';'). Values are URL-decoded ('+' is a space).
    ''' </summary>
    Public Function Parametros(Optional separadoresExtra As String = "") As Dictionary(Of String, String)
        Return LeerParametros(Consulta, separadoresExtra)
    End Function

    ''' <summary>The query parameters plus those of a form-encoded body.</summary>
    Public Function ParametrosConFormulario() As Dictionary(Of String, String)
        Dim todos = Parametros()
        If Cabecera("Content-Type").ToLowerInvariant().StartsWith("application/x-www-form-urlencoded") Then
            For Each par In LeerParametros(Encoding.UTF8.GetString(Cuerpo), "")
                todos(par.Key) = par.Value
            Next
        End If
        Return todos
    End Function

    Public Shared Function LeerParametros(texto As String, separadoresExtra As String) As Dictionary(Of String, String)
        Dim resultado As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each trozo In texto.Split(("&" & separadoresExtra).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            Dim igual = trozo.IndexOf("="c)
            Dim nombre = If(igual < 0, trozo, trozo.Substring(0, igual))
            Dim valor = If(igual < 0, "", trozo.Substring(igual + 1))
            resultado(HttpUtility.UrlDecode(nombre)) = HttpUtility.UrlDecode(valor)
        Next
        Return resultado
    End Function
End Class

''' <summary>A response a handler gives back.</summary>
Public Class Respuesta
    Public Estado As Integer = 200
    Public TipoContenido As String = "text/plain; charset=utf-8"
    Public Cuerpo As Byte() = Array.Empty(Of Byte)()
    Public Cabeceras As New List(Of KeyValuePair(Of String, String))

    Public Shared Function Texto(estado As Integer, tipo As String, contenido As String) As Respuesta
        Return New Respuesta With {.Estado = estado, .TipoContenido = tipo, .Cuerpo = New UTF8Encoding(False).GetBytes(contenido)}
    End Function

    Public Shared Function Bytes(estado As Integer, tipo As String, contenido As Byte()) As Respuesta
        Return New Respuesta With {.Estado = estado, .TipoContenido = tipo, .Cuerpo = contenido}
    End Function

    Public Shared Function NoEncontrado(p As Peticion) As Respuesta
        Return Texto(404, "text/plain; charset=utf-8", "404: " & p.Url & " no existe en el stand-in de " & p.Host & vbLf)
    End Function

    Public Sub AnadirCabecera(nombre As String, valor As String)
        Cabeceras.Add(New KeyValuePair(Of String, String)(nombre, valor))
    End Sub

    Public Shared Function Motivo(estado As Integer) As String
        Select Case estado
            Case 100 : Return "Continue"
            Case 200 : Return "OK"
            Case 400 : Return "Bad Request"
            Case 401 : Return "Unauthorized"
            Case 403 : Return "Forbidden"
            Case 404 : Return "Not Found"
            Case 405 : Return "Method Not Allowed"
            Case 500 : Return "Internal Server Error"
            Case 502 : Return "Bad Gateway"
            ' For codes not listed above, the reason phrase is the name of the HttpStatusCode enum
            ' member, so 204 gives "NoContent" rather than the standard "No Content". A code with
            ' no enum member gives its own digits, so 299 gives "299".
            Case Else : Return CType(estado, HttpStatusCode).ToString()
        End Select
    End Function
End Class

''' <summary>Reads HTTP/1.1 messages from a stream with its own buffer.</summary>
Public Class LectorHttp
    Private ReadOnly flujo As Stream
    Private ReadOnly buffer(16383) As Byte
    Private inicio As Integer = 0
    Private fin As Integer = 0

    Public Sub New(s As Stream)
        flujo = s
    End Sub

    Private Function Llenar() As Boolean
        If inicio < fin Then Return True
        inicio = 0
        fin = flujo.Read(buffer, 0, buffer.Length)
        Return fin > 0
    End Function

    ''' <summary>One line without its CRLF, or Nothing at end of stream.</summary>
    Public Function LeerLinea() As String
        Dim linea As New MemoryStream()
        Do
            If Not Llenar() Then
                If linea.Length = 0 Then Return Nothing
                Exit Do
            End If
            Dim b = buffer(inicio)
            inicio += 1
            If b = 10 Then Exit Do
            linea.WriteByte(b)
            If linea.Length > 65536 Then Throw New InvalidDataException("línea HTTP demasiado larga")
        Loop
        Dim texto = Encoding.Latin1.GetString(linea.ToArray())
        Return texto.TrimEnd(ControlChars.Cr)
    End Function

    Public Function LeerBytes(cantidad As Long) As Byte()
        Dim resultado As New MemoryStream()
        While resultado.Length < cantidad
            If Not Llenar() Then Throw New EndOfStreamException("cuerpo incompleto")
            Dim n = CInt(Math.Min(fin - inicio, cantidad - resultado.Length))
            resultado.Write(buffer, inicio, n)
            inicio += n
        End While
        Return resultado.ToArray()
    End Function

    ''' <summary>
    ''' The request line and headers. Returns Nothing when the client closed the connection
    ''' between requests.
    ''' </summary>
    Public Function LeerCabecera(ByRef lineaPeticion As String, cabeceras As Dictionary(Of String, String)) As Boolean
        Do
            lineaPeticion = LeerLinea()
            If lineaPeticion Is Nothing Then Return False
        Loop While lineaPeticion = ""
        Do
            Dim linea = LeerLinea()
            If linea Is Nothing OrElse linea = "" Then Exit Do
            Dim dosPuntos = linea.IndexOf(":"c)
            ' A header line without a colon is dropped, and that includes an obsolete folded
            ' continuation line. HTTP/1.1 would instead join such a line to the previous field.
            If dosPuntos > 0 Then
                Dim nombre = linea.Substring(0, dosPuntos).Trim()
                Dim valor = linea.Substring(dosPuntos + 1).Trim()
                If cabeceras.ContainsKey(nombre) Then
                    cabeceras(nombre) &= ", " & valor
                Else
                    cabeceras(nombre) = valor
                End If
            End If
        Loop
        Return True
    End Function

    ''' <summary>The body by Content-Length or chunked transfer encoding.</summary>
    Public Function LeerCuerpo(cabeceras As Dictionary(Of String, String)) As Byte()
        Dim codificacion As String = Nothing
        If cabeceras.TryGetValue("Transfer-Encoding", codificacion) AndAlso codificacion.ToLowerInvariant().Contains("chunked") Then
            Dim total As New MemoryStream()
            Do
                Dim lineaTamano = LeerLinea()
                If lineaTamano Is Nothing Then Throw New EndOfStreamException("trozo incompleto")
                Dim puntoComa = lineaTamano.IndexOf(";"c)
                If puntoComa >= 0 Then lineaTamano = lineaTamano.Substring(0, puntoComa)
                Dim tamano = Convert.ToInt64(lineaTamano.Trim(), 16)
                ' Trailer fields after the last chunk are read and discarded. They are never added
                ' to cabeceras.
                If tamano = 0 Then
                    ' trailers up to the empty line
                    Do
                        Dim trailer = LeerLinea()
                        If trailer Is Nothing OrElse trailer = "" Then Exit Do
                    Loop
                    Exit Do
                End If
                Dim trozo = LeerBytes(tamano)
                total.Write(trozo, 0, trozo.Length)
                LeerLinea()
            Loop
            Return total.ToArray()
        End If
        Dim longitud As String = Nothing
        If cabeceras.TryGetValue("Content-Length", longitud) Then
            Dim n = Long.Parse(longitud.Trim())
            If n > 0 Then Return LeerBytes(n)
        End If
        Return Array.Empty(Of Byte)()
    End Function
End Class
