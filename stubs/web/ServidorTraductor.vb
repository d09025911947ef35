' Web stand-in: Google's translate endpoint (https://translate.googleapis.com/translate_a/single,
' 002_PelviFen Form_Main.vb AutoTranslate). No translation can be had here, so it gives back the
' text q it was sent, cut into sentences as the endpoint does, in the endpoint's JSON shape
' [[["<translated>","<source>",null,null,10],...],null,"<sl>",...], the first sentence marked with
' the target language ("[tl] "), so a caller can see the text went through it.

Imports System.Text.Encodings.Web
Imports System.Text.Json
Imports System.Text.RegularExpressions

Public Module ServidorTraductor
    Public Function Atender(p As Peticion) As Respuesta
        If p.Ruta <> "/translate_a/single" Then Return Respuesta.NoEncontrado(p)
        Dim parametros = If(p.Metodo = "POST", p.ParametrosConFormulario(), p.Parametros())
        Dim texto As String = Nothing
        Dim destino As String = Nothing
        Dim origen As String = Nothing
        parametros.TryGetValue("q", texto)
        parametros.TryGetValue("tl", destino)
        parametros.TryGetValue("sl", origen)
        If String.IsNullOrEmpty(destino) OrElse texto Is Nothing Then
            Return Respuesta.Texto(400, "text/html; charset=utf-8", "<html><body>400. That's an error. Faltan los parámetros tl o q.</body></html>")
        End If
        If String.IsNullOrEmpty(origen) Then origen = "auto"

        ' Sentences end after . ! ? followed by white space, or after a line break; each keeps the
        ' white space that follows it.
        Dim frases = Regex.Split(texto, "(?<=[.!?]\s+|\n)(?=\S)").Where(Function(f) f <> "").ToList()
        If frases.Count = 0 Then frases.Add(texto)

        Using salida As New MemoryStream()
            Using json As New Utf8JsonWriter(salida, New JsonWriterOptions With {.Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping})
                json.WriteStartArray()
                json.WriteStartArray()
                For i = 0 To frases.Count - 1
                    json.WriteStartArray()
                    json.WriteStringValue(If(i = 0, "[" & destino & "] ", "") & frases(i))
                    json.WriteStringValue(frases(i))
                    json.WriteNullValue()
                    json.WriteNullValue()
                    json.WriteNumberValue(10)
                    json.WriteEndArray()
                Next
                json.WriteEndArray()
                json.WriteNullValue()
                json.WriteStringValue(origen)
                json.WriteEndArray()
            End Using
            Return Respuesta.Bytes(200, "application/json; charset=utf-8", salida.ToArray())
        End Using
    End Function
End Module
