' Web stand-in: Icecat's data host (http://data.icecat.biz). It answers
' - /xml_s3/xml_server3.cgi?ean_upc=EAN;lang=xx;output=productxml (Form1.7.vb Button26, Form1.8.vb
'   ImportarIcecatEurowin) with the product sheet data/icecat/<EAN>.xml, or, for an EAN it does not
'   hold, Icecat's "not found" sheet (Product Code="-1");
' - /export/freexml/refs/FeaturesList.xml.gz and /export/level4/refs/FeaturesList.xml.gz, Form1.8.vb
'   Button29, with the feature catalogue data/icecat/FeaturesList.xml, gzipped on the way out, and a
'   folder there (ending in /) with its HTML listing, to a client that sends HTTP basic credentials
'   (else 401 asking for them).

Imports System.IO.Compression

Public Module ServidorIcecat
    Public Function Atender(p As Peticion) As Respuesta
        Dim carpeta = Path.Combine(Program.DatosDir, "icecat")
        Dim ruta = p.Ruta.ToLowerInvariant()

        If ruta = "/xml_s3/xml_server3.cgi" Then Return FichaProducto(p, carpeta)

        If ruta.StartsWith("/export/freexml/") OrElse ruta.StartsWith("/export/level4/") Then
            If Not (ruta.EndsWith("/") OrElse ruta.EndsWith("/refs/featureslist.xml.gz")) Then Return Respuesta.NoEncontrado(p)
            If Not CredencialesPresentes(p) Then
                Dim r = Respuesta.Texto(401, "text/html; charset=utf-8", "<html><body>401 Authorization Required</body></html>")
                r.AnadirCabecera("WWW-Authenticate", "Basic realm=""Icecat""")
                Return r
            End If
            If ruta.EndsWith("/") Then Return Respuesta.Texto(200, "text/html; charset=utf-8", "<html><body><h1>Index of " & p.Ruta & "</h1><a href=""refs/"">refs/</a></body></html>")
            Dim xml = File.ReadAllBytes(Path.Combine(carpeta, "FeaturesList.xml"))
            Dim comprimido As New MemoryStream()
            Using gz As New GZipStream(comprimido, CompressionLevel.Optimal, True)
                gz.Write(xml, 0, xml.Length)
            End Using
            Dim gzResp = Respuesta.Bytes(200, "application/x-gzip", comprimido.ToArray())
            gzResp.AnadirCabecera("Content-Disposition", "attachment; filename=""FeaturesList.xml.gz""")
            Return gzResp
        End If

        Return Respuesta.NoEncontrado(p)
    End Function

    Private Function CredencialesPresentes(p As Peticion) As Boolean
        Dim autorizacion = p.Cabecera("Authorization")
        If Not autorizacion.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then Return False
        Try
            Dim usuarioClave = Encoding.UTF8.GetString(Convert.FromBase64String(autorizacion.Substring(6).Trim()))
            Dim dosPuntos = usuarioClave.IndexOf(":"c)
            Return dosPuntos > 0 AndAlso dosPuntos < usuarioClave.Length - 1
        Catch ex As FormatException
            Return False
        End Try
    End Function

    Private Function FichaProducto(p As Peticion, carpeta As String) As Respuesta
        ' xml_server3 separates its parameters with ';'
        Dim parametros = p.Parametros(";")
        Dim ean As String = Nothing
        parametros.TryGetValue("ean_upc", ean)
        ean = If(ean, "").Trim()
        Dim salida As String = Nothing
        parametros.TryGetValue("output", salida)
        If Not String.IsNullOrEmpty(salida) AndAlso salida.ToLowerInvariant() <> "productxml" Then
            Return Respuesta.Texto(400, "text/plain; charset=utf-8", "output=" & salida & " no lo sirve este stand-in (solo productxml)" & vbLf)
        End If

        Dim fichero = BuscarFicha(carpeta, ean)
        If fichero Is Nothing Then Return Respuesta.Texto(200, "text/xml; charset=utf-8", NoEncontrada())

        ' The sheet is served as stored, after checking it is a product sheet for that EAN.
        Dim doc As New XmlDocument()
        doc.Load(fichero)
        Dim producto = doc.DocumentElement.Item("Product")
        If producto Is Nothing Then Throw New InvalidDataException(fichero & " no es una ficha de Icecat")
        Return Respuesta.Texto(200, "text/xml; charset=utf-8", File.ReadAllText(fichero, Encoding.UTF8))
    End Function

    ''' <summary>
    ''' data/icecat/&lt;EAN&gt;.xml for an EAN or UPC of digits only; leading zeros don't count
    ''' (a UPC-A is the EAN-13 with a leading 0).
    ''' </summary>
    Private Function BuscarFicha(carpeta As String, ean As String) As String
        If ean = "" OrElse Not ean.All(AddressOf Char.IsDigit) Then Return Nothing
        Dim buscado = ean.TrimStart("0"c)
        For Each fichero In Directory.GetFiles(carpeta, "*.xml")
            Dim nombre = Path.GetFileNameWithoutExtension(fichero)
            If nombre.All(AddressOf Char.IsDigit) AndAlso nombre.TrimStart("0"c) = buscado Then Return fichero
        Next
        Return Nothing
    End Function

    ''' <summary>Icecat's answer for a product it does not have.</summary>
    Private Function NoEncontrada() As String
        Dim doc As New XmlDocument()
        doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        Dim raiz = doc.CreateElement("ICECAT-interface")
        doc.AppendChild(raiz)
        Dim producto = doc.CreateElement("Product")
        producto.SetAttribute("Code", "-1")
        producto.SetAttribute("ErrorMessage", "The requested XML data-sheet is not present in the Icecat database.")
        producto.SetAttribute("HighPic", "")
        producto.SetAttribute("ID", "0")
        producto.SetAttribute("Name", "")
        producto.SetAttribute("Prod_id", "")
        producto.SetAttribute("ReleaseDate", "")
        producto.SetAttribute("Title", "")
        raiz.AppendChild(producto)
        Dim salida As New MemoryStream()
        Using escritor = XmlWriter.Create(salida, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True})
            doc.Save(escritor)
        End Using
        Return Encoding.UTF8.GetString(salida.ToArray())
    End Function
End Module
