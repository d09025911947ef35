' Web stand-in: Amazon's MWS feeds service (https://mws-eu.amazonservices.com/, path / or
' /Feeds/2009-01-01), for the module ErpToAmazon. It keeps every feed sent to it in
' DIR/amazon/<FeedSubmissionId>.feed (the body as sent) and .info (its parameters), and answers from
' them:
' - Action=SubmitFeed (POST, parameters in the query, the feed file as body): a new
'   FeedSubmissionId;
' - Action=GetFeedSubmissionList (MaxCount, FeedSubmissionIdList.Id.N, FeedTypeList.Type.N) and
'   GetFeedSubmissionListByNextToken: the kept feeds, newest first, all _DONE_;
' - Action=GetFeedSubmissionResult&FeedSubmissionId=N: the processing report of that feed, counting
'   its records (a tab-separated flat file: header lines, then one record a line; an XML feed:
'   its <Message> elements).
' Parameters may come in the query or in a form-encoded body. No signature is checked.

Imports System.Security.Cryptography
Imports System.Globalization

Public Module ServidorAmazonFeeds
    Private Const EspacioNombres As String = "http://mws.amazonaws.com/doc/2009-01-01/"
    Private ReadOnly bloqueo As New Object()

    Private Class Feed
        Public Id As Long
        Public Tipo As String
        Public Fecha As DateTime
        Public Contenido As Byte()
    End Class

    Public Function Atender(p As Peticion) As Respuesta
        Dim ruta = p.Ruta.TrimEnd("/"c)
        If ruta <> "" AndAlso ruta <> "/Feeds/2009-01-01" Then Return Respuesta.NoEncontrado(p)
        ' SubmitFeed carries its parameters in the query and the feed as body; the other actions
        ' may send theirs form-encoded.
        Dim parametros = p.Parametros()
        Dim accion As String = Nothing
        If Not parametros.TryGetValue("Action", accion) Then
            parametros = p.ParametrosConFormulario()
            parametros.TryGetValue("Action", accion)
        End If
        Select Case accion
            Case "SubmitFeed" : Return Enviar(p, parametros)
            Case "GetFeedSubmissionList" : Return Listar(parametros, 0)
            Case "GetFeedSubmissionListByNextToken"
                Dim ficha As String = Nothing
                Dim desde As Integer
                ' Unlike MWS, whose NextToken is opaque, the token here is just the Base64 of the
                ' offset into the filtered list: after a first page of 10 it is "MTA=", which
                ' decodes to 10; text that is not Base64 decodes to no bytes and fails the parse.
                If Not parametros.TryGetValue("NextToken", ficha) OrElse Not Integer.TryParse(Encoding.ASCII.GetString(DesdeBase64(ficha)), desde) Then
                    Return ErrorMws(400, "InvalidParameterValue", "NextToken no válido")
                End If
                Return Listar(parametros, desde)
            Case "GetFeedSubmissionResult" : Return Resultado(parametros)
            Case Nothing, ""
                Return ErrorMws(400, "MissingParameter", "The request must contain the parameter Action.")
            Case Else
                Return ErrorMws(400, "InvalidAction", "La acción " & accion & " no la sirve este stand-in.")
        End Select
    End Function

    Private Function Carpeta() As String
        Dim c = Path.Combine(Program.GuardaDir, "amazon")
        Directory.CreateDirectory(c)
        Return c
    End Function

    Private Function Enviar(p As Peticion, parametros As Dictionary(Of String, String)) As Respuesta
        Dim tipo As String = Nothing
        If Not parametros.TryGetValue("FeedType", tipo) OrElse tipo = "" Then
            Return ErrorMws(400, "MissingParameter", "The request must contain the parameter FeedType.")
        End If
        If p.Cuerpo.Length = 0 Then Return ErrorMws(400, "InvalidParameterValue", "El feed llegó vacío.")
        Dim md5Enviado = p.Cabecera("Content-MD5")
        If md5Enviado <> "" AndAlso md5Enviado <> Convert.ToBase64String(MD5.HashData(p.Cuerpo)) Then
            Return ErrorMws(400, "ContentMD5DoesNotMatch", "the Content-MD5 HTTP header you passed for your feed did not match the Content-MD5 we calculated for your feed")
        End If

        Dim feed As New Feed With {.Tipo = tipo, .Fecha = DateTime.UtcNow, .Contenido = p.Cuerpo}
        SyncLock bloqueo
            Dim ultimos = Leer()
            feed.Id = If(ultimos.Count = 0, 50001, ultimos.Max(Function(f) f.Id) + 1)
            File.WriteAllBytes(Path.Combine(Carpeta(), feed.Id & ".feed"), feed.Contenido)
            Dim info As New StringBuilder()
            info.Append("FeedType=").Append(tipo).Append(vbLf)
            info.Append("SubmittedDate=").Append(Fecha(feed.Fecha)).Append(vbLf)
            info.Append("Content-Type=").Append(p.Cabecera("Content-Type")).Append(vbLf)
            For Each nombre In {"Merchant", "SellerId", "MarketplaceIdList.Id.1", "PurgeAndReplace"}
                Dim valor As String = Nothing
                If parametros.TryGetValue(nombre, valor) Then info.Append(nombre).Append("="c).Append(valor).Append(vbLf)
            Next
            File.WriteAllText(Path.Combine(Carpeta(), feed.Id & ".info"), info.ToString())
        End SyncLock

        Dim x As New StringBuilder()
        x.Append("<?xml version=""1.0""?>").Append(vbLf)
        x.Append("<SubmitFeedResponse xmlns=""").Append(EspacioNombres).Append(""">")
        x.Append("<SubmitFeedResult>").Append(InfoXml(feed, False)).Append("</SubmitFeedResult>")
        x.Append(Metadatos()).Append("</SubmitFeedResponse>").Append(vbLf)
        Return Respuesta.Texto(200, "text/xml", x.ToString())
    End Function

    Private Function Listar(parametros As Dictionary(Of String, String), desde As Integer) As Respuesta
        Dim maximo = 10
        Dim valor As String = Nothing
        If parametros.TryGetValue("MaxCount", valor) AndAlso Not (Integer.TryParse(valor, maximo) AndAlso maximo >= 1 AndAlso maximo <= 100) Then
            Return ErrorMws(400, "InvalidParameterValue", "MaxCount debe estar entre 1 y 100.")
        End If
        Dim ids = Lista(parametros, "FeedSubmissionIdList.Id.")
        Dim tipos = Lista(parametros, "FeedTypeList.Type.")
        ' Only the id and type lists filter; the FeedProcessingStatusList and
        ' SubmittedFromDate/SubmittedToDate range that MWS also accepts are ignored here.
        Dim feeds = Leer().Where(Function(f) (ids.Count = 0 OrElse ids.Contains(f.Id.ToString())) AndAlso (tipos.Count = 0 OrElse tipos.Contains(f.Tipo))).
                           OrderByDescending(Function(f) f.Id).ToList()
        Dim pagina = feeds.Skip(desde).Take(maximo).ToList()
        Dim hayMas = feeds.Count > desde + pagina.Count
        ' The token carries no filters, so a ByNextToken call applies whatever id and type lists
        ' it sends itself; with only NextToken it pages through every kept feed, where MWS would
        ' continue the original query.
        Dim nombre = If(desde = 0 AndAlso Not parametros.ContainsKey("NextToken"), "GetFeedSubmissionList", "GetFeedSubmissionListByNextToken")

        Dim x As New StringBuilder()
        x.Append("<?xml version=""1.0""?>").Append(vbLf)
        x.Append("<").Append(nombre).Append("Response xmlns=""").Append(EspacioNombres).Append(""">")
        x.Append("<").Append(nombre).Append("Result>")
        If hayMas Then x.Append("<NextToken>").Append(Convert.ToBase64String(Encoding.ASCII.GetBytes((desde + pagina.Count).ToString()))).Append("</NextToken>")
        x.Append("<HasNext>").Append(If(hayMas, "true", "false")).Append("</HasNext>")
        For Each f In pagina
            x.Append(InfoXml(f, True))
        Next
        x.Append("</").Append(nombre).Append("Result>")
        x.Append(Metadatos()).Append("</").Append(nombre).Append("Response>").Append(vbLf)
        Return Respuesta.Texto(200, "text/xml", x.ToString())
    End Function

    Private Function Resultado(parametros As Dictionary(Of String, String)) As Respuesta
        Dim id As String = Nothing
        If Not parametros.TryGetValue("FeedSubmissionId", id) OrElse id = "" Then
            Return ErrorMws(400, "MissingParameter", "The request must contain the parameter FeedSubmissionId.")
        End If
        Dim feed = Leer().FirstOrDefault(Function(f) f.Id.ToString() = id.Trim())
        If feed Is Nothing Then Return ErrorMws(400, "InvalidParameterValue", "FeedSubmissionId " & id & " no existe.")

        Dim informe As Respuesta
        Dim texto = Encoding.UTF8.GetString(feed.Contenido).TrimStart(ChrW(&HFEFF), " "c, vbCr, vbLf, vbTab)
        ' MWS tells the report format by FeedType; here the first character decides, so any feed
        ' whose content starts with "<" after a BOM or whitespace gets the XML report.
        If texto.StartsWith("<") Then
            informe = InformeXml(feed, texto)
        Else
            informe = InformePlano(texto)
        End If
        informe.AnadirCabecera("Content-MD5", Convert.ToBase64String(MD5.HashData(informe.Cuerpo)))
        Return informe
    End Function

    ''' <summary>
    ''' The report of a tab-separated flat file. Header: the first line, or the first three when the
    ''' file starts with "TemplateType=" (template type, labels, field names). A record without a
    ''' value in its sku column is counted as an error.
    ''' </summary>
    Private Function InformePlano(texto As String) As Respuesta
        Dim lineas = texto.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(vbLf).Where(Function(l) l.Trim() <> "").ToList()
        Dim cabeceras = If(lineas.Count > 0 AndAlso lineas(0).StartsWith("TemplateType=", StringComparison.OrdinalIgnoreCase), 3, 1)
        Dim campos = If(lineas.Count >= cabeceras, lineas(cabeceras - 1).Split(vbTab).Select(Function(c) c.Trim().ToLowerInvariant()).ToList(), New List(Of String))
        Dim columnaSku = campos.FindIndex(Function(c) c = "sku" OrElse c = "item_sku")
        Dim errores As New StringBuilder()
        Dim procesados = 0, correctos = 0
        For i = cabeceras To lineas.Count - 1
            procesados += 1
            Dim valores = lineas(i).Split(vbTab)
            ' With no sku or item_sku column the first value stands in as the sku; a row too short
            ' to reach the sku column counts as an error.
            Dim sku = If(columnaSku >= 0 AndAlso columnaSku < valores.Length, valores(columnaSku).Trim(), If(columnaSku < 0, valores(0).Trim(), ""))
            If sku = "" Then
                errores.Append(i + 1).Append(vbTab).Append(vbTab).Append("90000").Append(vbTab).Append("Error").Append(vbTab).Append("Falta el sku del registro.").Append(vbCrLf)
            Else
                correctos += 1
            End If
        Next
        Dim r As New StringBuilder()
        r.Append("Feed Processing Summary:").Append(vbCrLf)
        r.Append(vbTab).Append("Number of records processed").Append(vbTab).Append(vbTab).Append(procesados).Append(vbCrLf)
        r.Append(vbTab).Append("Number of records successful").Append(vbTab).Append(vbTab).Append(correctos).Append(vbCrLf)
        r.Append(vbCrLf)
        r.Append("original-record-number").Append(vbTab).Append("sku").Append(vbTab).Append("error-code").Append(vbTab).Append("error-type").Append(vbTab).Append("error-message").Append(vbCrLf)
        r.Append(errores)
        Return Respuesta.Texto(200, "text/plain; charset=utf-8", r.ToString())
    End Function

    ''' <summary>The ProcessingReport of an XML feed: one record per &lt;Message&gt;.</summary>
    Private Function InformeXml(feed As Feed, texto As String) As Respuesta
        Dim mensajes = 0
        Dim comerciante = ""
        Try
            Dim doc As New XmlDocument()
            doc.LoadXml(texto)
            mensajes = doc.GetElementsByTagName("Message").Count
            Dim m = doc.GetElementsByTagName("MerchantIdentifier")
            If m.Count > 0 Then comerciante = m(0).InnerText
        Catch ex As XmlException
            Return ErrorMws(400, "InvalidParameterValue", "El feed " & feed.Id & " no es XML válido: " & ex.Message)
        End Try
        Dim x As New StringBuilder()
        x.Append("<?xml version=""1.0"" encoding=""UTF-8""?>").Append(vbLf)
        x.Append("<AmazonEnvelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xsi:noNamespaceSchemaLocation=""amzn-envelope.xsd"">")
        x.Append("<Header><DocumentVersion>1.02</DocumentVersion><MerchantIdentifier>").Append(Security.SecurityElement.Escape(comerciante)).Append("</MerchantIdentifier></Header>")
        x.Append("<MessageType>ProcessingReport</MessageType><Message><MessageID>1</MessageID><ProcessingReport>")
        x.Append("<DocumentTransactionID>").Append(feed.Id).Append("</DocumentTransactionID><StatusCode>Complete</StatusCode>")
        ' Every Message counts as successful and MessagesWithError is always 0, whereas Amazon
        ' validates each message and can report errors and warnings.
        x.Append("<ProcessingSummary><MessagesProcessed>").Append(mensajes).Append("</MessagesProcessed><MessagesSuccessful>").Append(mensajes)
        x.Append("</MessagesSuccessful><MessagesWithError>0</MessagesWithError><MessagesWithWarning>0</MessagesWithWarning></ProcessingSummary>")
        x.Append("</ProcessingReport></Message></AmazonEnvelope>").Append(vbLf)
        Return Respuesta.Texto(200, "text/xml", x.ToString())
    End Function

    Private Function InfoXml(f As Feed, terminado As Boolean) As String
        Dim x As New StringBuilder()
        x.Append("<FeedSubmissionInfo><FeedSubmissionId>").Append(f.Id).Append("</FeedSubmissionId>")
        x.Append("<FeedType>").Append(Security.SecurityElement.Escape(f.Tipo)).Append("</FeedType>")
        x.Append("<SubmittedDate>").Append(Fecha(f.Fecha)).Append("</SubmittedDate>")
        If terminado Then
            ' the stand-in processes a feed the moment it arrives
            x.Append("<FeedProcessingStatus>_DONE_</FeedProcessingStatus>")
            x.Append("<StartedProcessingDate>").Append(Fecha(f.Fecha)).Append("</StartedProcessingDate>")
            x.Append("<CompletedProcessingDate>").Append(Fecha(f.Fecha)).Append("</CompletedProcessingDate>")
        Else
            x.Append("<FeedProcessingStatus>_SUBMITTED_</FeedProcessingStatus>")
        End If
        x.Append("</FeedSubmissionInfo>")
        Return x.ToString()
    End Function

    ''' <summary>The kept feeds, read back from DIR/amazon.</summary>
    Private Function Leer() As List(Of Feed)
        Dim feeds As New List(Of Feed)
        For Each info In Directory.GetFiles(Carpeta(), "*.info")
            Dim id As Long
            If Not Long.TryParse(Path.GetFileNameWithoutExtension(info), id) Then Continue For
            Dim f As New Feed With {.Id = id, .Tipo = ""}
            For Each linea In File.ReadAllLines(info)
                If linea.StartsWith("FeedType=") Then f.Tipo = linea.Substring(9)
                If linea.StartsWith("SubmittedDate=") Then f.Fecha = DateTime.Parse(linea.Substring(14), CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal)
            Next
            Dim contenido = Path.ChangeExtension(info, ".feed")
            f.Contenido = If(File.Exists(contenido), File.ReadAllBytes(contenido), Array.Empty(Of Byte)())
            feeds.Add(f)
        Next
        Return feeds
    End Function

    Private Function Lista(parametros As Dictionary(Of String, String), prefijo As String) As HashSet(Of String)
        Return New HashSet(Of String)(parametros.Where(Function(kv) kv.Key.StartsWith(prefijo, StringComparison.OrdinalIgnoreCase)).Select(Function(kv) kv.Value.Trim()))
    End Function

    Private Function Fecha(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd'T'HH:mm:ss'+00:00'", CultureInfo.InvariantCulture)
    End Function

    Private Function DesdeBase64(texto As String) As Byte()
        Try
            Return Convert.FromBase64String(texto)
        Catch ex As FormatException
            Return Array.Empty(Of Byte)()
        End Try
    End Function

    Private Function Metadatos() As String
        Return "<ResponseMetadata><RequestId>" & Guid.NewGuid().ToString() & "</RequestId></ResponseMetadata>"
    End Function

    Private Function ErrorMws(estado As Integer, codigo As String, mensaje As String) As Respuesta
        Dim x = "<?xml version=""1.0""?>" & vbLf & "<ErrorResponse xmlns=""" & EspacioNombres & """><Error><Type>Sender</Type><Code>" & codigo &
                "</Code><Message>" & Security.SecurityElement.Escape(mensaje) & "</Message></Error><RequestID>" & Guid.NewGuid().ToString() & "</RequestID></ErrorResponse>" & vbLf
        Return Respuesta.Texto(estado, "text/xml", x)
    End Function
End Module
