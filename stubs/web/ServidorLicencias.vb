' Web stand-in: the licence server (http://licenses.example/check.php, Module_CommonFunctions.6.vb
' Informacion_Licencia). It ALWAYS REFUSES, whatever is asked: it grants no licence, no trial and
' no licence type, and never sends a key. The plain check gets a page saying the licence is refused
' (Form_inicio2 shows that page); the JSON check (&json=1) gets 403 and a JSON error that has no
' l_type and no l_license, so the program finds no licence in it.

Imports System.Net

Public Module ServidorLicencias
    Public Function Atender(p As Peticion) As Respuesta
        Dim parametros = p.Parametros()
        Dim json As String = Nothing
        If parametros.TryGetValue("json", json) AndAlso json <> "" AndAlso json <> "0" Then
            Return Respuesta.Texto(403, "application/json; charset=utf-8",
                "{""error"":""licencia denegada"",""mensaje"":""Este servidor de licencias de pruebas no concede licencias.""}")
        End If

        Dim equipo As String = Nothing
        Dim version As String = Nothing
        parametros.TryGetValue("host", equipo)
        parametros.TryGetValue("ver", version)
        Dim pagina As New StringBuilder()
        pagina.Append("<html><head><meta charset=""utf-8""><title>Licencia denegada</title></head><body>")
        pagina.Append("<h3>Licencia denegada</h3>")
        pagina.Append("<p>El servidor de licencias no concede ninguna licencia a este equipo")
        If Not String.IsNullOrEmpty(equipo) Then pagina.Append(" (").Append(WebUtility.HtmlEncode(equipo)).Append(")")
        If Not String.IsNullOrEmpty(version) Then pagina.Append(", versión ").Append(WebUtility.HtmlEncode(version))
        pagina.Append(".</p><p>Servidor de licencias de pruebas: rechaza todas las peticiones.</p></body></html>")
        ' The check itself is answered with the refusal page; any other address is refused outright.
        Return Respuesta.Texto(If(p.Ruta = "/check.php", 200, 403), "text/html; charset=utf-8", pagina.ToString())
    End Function
End Module
