' Web stand-in: Rainforest's product API (https://api.rainforestapi.com/request), for the module
' ErpToAmazon (getRainforestData). GET /request?api_key=K&type=product&amazon_domain=D&asin=X (or
' &gtin=EAN) answers {"request_info","request_parameters","request_metadata","product"}, where
' product is data/rainforest/<ASIN>.json (a gtin is looked up in the EAN/GTIN/UPC entries of each
' product's "specifications"). A request without api_key, of another type, or for a product the
' folder does not hold gets Rainforest's JSON error {"request_info":{"success":false,"message":..}}
' with 401, 400 or 404.

Imports System.Text.Encodings.Web
Imports System.Text.Json
Imports System.Text.Json.Nodes

Public Module ServidorRainforest
    Public Function Atender(p As Peticion) As Respuesta
        If p.Ruta <> "/request" Then Return Respuesta.NoEncontrado(p)
        Dim parametros = p.Parametros()
        Dim clave As String = Nothing
        If Not parametros.TryGetValue("api_key", clave) OrElse clave.Trim() = "" Then
            Return ErrorJson(401, "Invalid API key. Supply your api_key parameter.")
        End If
        Dim tipo As String = Nothing
        If Not parametros.TryGetValue("type", tipo) OrElse tipo <> "product" Then
            Return ErrorJson(400, "type '" & tipo & "' no lo sirve este stand-in (solo type=product).")
        End If
        Dim dominio As String = Nothing
        If Not parametros.TryGetValue("amazon_domain", dominio) OrElse dominio = "" Then dominio = "amazon.es"

        Dim carpeta = Path.Combine(Program.DatosDir, "rainforest")
        Dim asin As String = Nothing
        Dim gtin As String = Nothing
        Dim producto As JsonNode = Nothing
        If parametros.TryGetValue("asin", asin) AndAlso asin.Trim() <> "" Then
            asin = asin.Trim().ToUpperInvariant()
            If Not asin.All(AddressOf Char.IsLetterOrDigit) Then Return ErrorJson(400, "asin no válido: " & asin)
            Dim fichero = Path.Combine(carpeta, asin & ".json")
            If File.Exists(fichero) Then producto = JsonNode.Parse(File.ReadAllText(fichero))
        ElseIf parametros.TryGetValue("gtin", gtin) AndAlso gtin.Trim() <> "" Then
            producto = PorGtin(carpeta, gtin.Trim())
        Else
            Return ErrorJson(400, "Falta el parámetro asin o gtin.")
        End If
        If producto Is Nothing Then
            Return ErrorJson(404, "No se encontró el producto " & If(asin, gtin) & " en " & dominio & ".")
        End If

        Dim ahora = DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss.fff'Z'")
        Dim solicitado As New JsonObject()
        For Each par In parametros
            If par.Key <> "api_key" Then solicitado(par.Key) = par.Value
        Next
        Dim cuerpo As New JsonObject From {
            {"request_info", New JsonObject From {{"success", True}, {"credits_used", 1}}},
            {"request_parameters", solicitado},
            {"request_metadata", New JsonObject From {
                {"created_at", ahora}, {"processed_at", ahora}, {"total_time_taken", 0.0},
                {"amazon_url", "https://www." & dominio & "/dp/" & producto("asin")?.GetValue(Of String)()}}},
            {"product", producto}
        }
        Return Respuesta.Texto(200, "application/json", cuerpo.ToJsonString(New JsonSerializerOptions With {.WriteIndented = True, .Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping}))
    End Function

    Private Function PorGtin(carpeta As String, gtin As String) As JsonNode
        Dim buscado = gtin.TrimStart("0"c)
        For Each fichero In Directory.GetFiles(carpeta, "*.json")
            Dim producto = JsonNode.Parse(File.ReadAllText(fichero))
            Dim especificaciones = TryCast(producto("specifications"), JsonArray)
            If especificaciones Is Nothing Then Continue For
            For Each e In especificaciones
                Dim nombre = If(e("name")?.GetValue(Of String)(), "").ToUpperInvariant()
                Dim valor = If(e("value")?.GetValue(Of String)(), "").Trim().TrimStart("0"c)
                If (nombre.Contains("EAN") OrElse nombre.Contains("GTIN") OrElse nombre.Contains("UPC")) AndAlso valor = buscado Then Return producto
            Next
        Next
        Return Nothing
    End Function

    Private Function ErrorJson(estado As Integer, mensaje As String) As Respuesta
        Dim cuerpo As New JsonObject From {{"request_info", New JsonObject From {{"success", False}, {"message", mensaje}}}}
        Return Respuesta.Texto(estado, "application/json", cuerpo.ToJsonString(New JsonSerializerOptions With {.Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping}))
    End Function
End Module
