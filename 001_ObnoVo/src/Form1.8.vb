Imports System.ServiceProcess
Imports System.Net.Mail
Imports Newtonsoft.Json


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses one Icecat product XML text into a description string, or returns "" when there is no
    ''' datasheet or parsing fails. Along the way it sends every listed feature to
    ''' myERP.comandoIceCat and, when the feature list is non-empty, sends the product header to
    ''' myERP.insertarCaractIceCat. It also mirrors the result into RichTextBox2.
    ''' </summary>
    Public Function ImportarXmlProductoIcecat(TextoXml As String)
        Try

            ' The shared connection is opened only if it is closed, and it is left open on return.
            If Conexion.State = ConnectionState.Closed Then Conexion.Open()
            Dim i As Integer

            Dim mycommand As New SqlClient.SqlCommand
            mycommand.Connection = Conexion

            Dim cadenaDescrip As String = ""

            Dim IdProducto As String = ""
            Dim IdProdIcecat As String = ""
            Dim NombreProducto As String = ""
            Dim TituloProd As String = ""
            Dim Descripcion As String = ""
            Dim IdCategoria As String = ""
            Dim FechaCreacion As String = ""
            Dim LinkRelacionado As String = ""
            Dim IdCaracteristica As String = ""
            Dim IdValorCaracteristica As String = ""
            Dim NombreGrupoCaracteristica As String = ""
            Dim IdFeature As String = ""
            Dim CaracteristicaEspecifica As String = ""
            Dim ValorCaracteristicaEspecifica As String = ""
            Dim ValorPresentacion As String = ""
            Dim DescripcionCorta As String = ""
            Dim DescripcionLarga As String = ""
            Dim CodigoEAN As String = ""
            Dim IdMarca As String = ""
            Dim NombreMarca As String = ""
            Dim FamiliaProducto As String = ""


            Dim doc As Xml.XmlDocument
            doc = New Xml.XmlDocument
            ' Malformed XML throws here, and the Catch block turns that into an empty result.
            doc.LoadXml(TextoXml)


            RichTextBox2.Text = ""

            ' Feature groups (ID, name) and features (group ID, name, value) are gathered
            ' separately and joined by group ID after the loop, so the order of the XML children
            ' does not matter.
            Dim DatosCategorias As New DataTable
            DatosCategorias.Columns.Add("ID", GetType(Integer))
            DatosCategorias.Columns.Add("Value", GetType(String))

            Dim DatosCaracteristicas As New DataTable
            DatosCaracteristicas.Columns.Add("CategoryFeatureGroup_ID", GetType(Integer))
            DatosCaracteristicas.Columns.Add("Value", GetType(String))
            DatosCaracteristicas.Columns.Add("Presentation_Value", GetType(String))

            Dim xn5 As Xml.XmlElement
            ' If the root has no Product child, xn5 is Nothing and the next line throws, which
            ' also ends in an empty result.
            xn5 = doc.DocumentElement.Item("Product")

            Dim rowsCaract() As DataRow

            ' A Code attribute of "-1" means Icecat returned no datasheet, so the Else branch logs
            ' it and leaves the result empty.
            If xn5.Attributes("Code").InnerText <> "-1" Then

                IdProducto = xn5.Attributes("ID").InnerText
                IdProdIcecat = xn5.Attributes("Prod_id").InnerText
                IdProducto = xn5.Attributes("ID").InnerText
                NombreProducto = xn5.Attributes("Name").InnerText
                TituloProd = xn5.Attributes("Title").InnerText

                FechaCreacion = xn5.Attributes("ReleaseDate").InnerText

                LinkRelacionado = xn5.Attributes("HighPic").InnerText


                ListBox5.Items.Add("Obtenida ficha:" & NombreProducto)
                ListBox5.SelectedIndex = ListBox5.Items.Count - 1


                ' DoEvents lets the list box repaint while the caller runs a long batch.
                System.Windows.Forms.Application.DoEvents()

                ' Each branch moves xn5 down into child i and must climb back to Product with
                ' ParentNode before the next If reads ChildNodes.Item(i). A wrong number of
                ' ParentNode calls would index the wrong node or throw.
                For i = 0 To xn5.ChildNodes.Count - 1
                    '//Categoria de producto
                    If xn5.ChildNodes.Item(i).Name = "Category" Then
                        IdCategoria = xn5.ChildNodes.Item(i).Attributes("ID").InnerText
                    End If


                    '//Datos IceCat
                    If xn5.ChildNodes.Item(i).Name = "EANCode" Then
                        xn5 = xn5.ChildNodes.Item(i)
                        CodigoEAN = xn5.Attributes("EAN").InnerText
                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If


                    ' The path goes down three levels (CategoryFeatureGroup, FeatureGroup, Name),
                    ' so three ParentNode calls follow.
                    If xn5.ChildNodes.Item(i).Name = "CategoryFeatureGroup" Then '//Secciones y subsecciones de caracteristicas
                        xn5 = xn5.ChildNodes.Item(i)
                        IdCaracteristica = xn5.Attributes("ID").InnerText

                        xn5 = xn5.Item("FeatureGroup")
                        xn5 = xn5.Item("Name")
                        NombreGrupoCaracteristica = xn5.Attributes("Value").InnerText
                        DatosCategorias.Rows.Add(IdCaracteristica, NombreGrupoCaracteristica)

                        xn5 = xn5.ParentNode
                        xn5 = xn5.ParentNode
                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If

                    ' The ID and value attributes sit on ProductFeature itself, while the readable
                    ' feature name sits two levels down, under Feature/Name.
                    If xn5.ChildNodes.Item(i).Name = "ProductFeature" Then
                        xn5 = xn5.ChildNodes.Item(i)


                        ValorCaracteristicaEspecifica = xn5.Attributes("Value").InnerText
                        IdCaracteristica = xn5.Attributes("CategoryFeatureGroup_ID").InnerText
                        IdValorCaracteristica = xn5.Attributes("CategoryFeature_ID").InnerText
                        ValorPresentacion = xn5.Attributes("Presentation_Value").InnerText

                        xn5 = xn5.Item("Feature")
                        IdFeature = xn5.Attributes("ID").InnerText

                        xn5 = xn5.Item("Name")
                        CaracteristicaEspecifica = xn5.Attributes("Value").InnerText
                        ' Features named "Source data-sheet" are neither listed nor sent to
                        ' comandoIceCat. All other features go to both.
                        If CaracteristicaEspecifica <> "Source data-sheet" Then
                            DatosCaracteristicas.Rows.Add(IdCaracteristica, CaracteristicaEspecifica, ValorPresentacion)
                            myERP.comandoIceCat(IdProducto, IdValorCaracteristica, IdCaracteristica, IdFeature, ValorCaracteristicaEspecifica, ValorPresentacion)

                        End If
                        xn5 = xn5.ParentNode
                        xn5 = xn5.ParentNode
                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If


                    If xn5.ChildNodes.Item(i).Name = "ProductDescription" Then
                        xn5 = xn5.ChildNodes.Item(i)
                        ' LongDesc is read only when the element has attributes. Otherwise
                        ' Descripcion keeps its earlier value.
                        If xn5.HasAttributes Then Descripcion = xn5.Attributes("LongDesc").InnerText
                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If

                    If xn5.ChildNodes.Item(i).Name = "SummaryDescription" Then
                        xn5 = xn5.ChildNodes.Item(i)

                        ' The summaries are element text, not attributes, and each is read after
                        ' stepping into its own child.
                        xn5 = xn5.Item("ShortSummaryDescription")
                        DescripcionCorta = xn5.InnerText
                        xn5 = xn5.ParentNode

                        xn5 = xn5.Item("LongSummaryDescription")
                        DescripcionLarga = xn5.InnerText
                        xn5 = xn5.ParentNode

                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If

                    If xn5.ChildNodes.Item(i).Name = "Supplier" Then
                        xn5 = xn5.ChildNodes.Item(i)

                        IdMarca = xn5.Attributes("ID").InnerText
                        NombreMarca = xn5.Attributes("Name").InnerText

                        xn5 = xn5.ParentNode '//xn=  <Product /Row>
                    End If


                    ' ProductFamily can be empty. The number of ParentNode calls depends on
                    ' whether Name was entered: two after descending, one otherwise.
                    If xn5.ChildNodes.Item(i).Name = "ProductFamily" Then
                        xn5 = xn5.ChildNodes.Item(i)
                        If xn5.ChildNodes.Count > 0 Then
                            xn5 = xn5.Item("Name")
                            ' A Name element without attributes gives an empty family rather than
                            ' an exception.
                            If xn5.Attributes.Count = 0 Then
                                FamiliaProducto = ""
                            Else
                                FamiliaProducto = xn5.Attributes("Value").InnerText
                            End If

                            xn5 = xn5.ParentNode
                            xn5 = xn5.ParentNode '//xn=  <Product /Row>
                        Else
                            xn5 = xn5.ParentNode '//xn=  <Product /Row>
                        End If
                    End If
                Next

                ' Worked example: group 5 "Display" with features Size=15" and Type=LED gives
                ' "<b>-Display</b><br>", two indented "Name:&nbsp;Value<br>" lines, then "<br>".
                ' Groups without features add nothing.
                For i = 0 To DatosCategorias.Rows.Count - 1

                    ' The ID column is Integer, so the filter is a numeric comparison on the group
                    ' ID.
                    rowsCaract = DatosCaracteristicas.Select("CategoryFeatureGroup_ID=" & DatosCategorias.Rows(i)("ID").ToString)


                    If rowsCaract.Count <> 0 Then

                        cadenaDescrip &= "<b>-" & DatosCategorias.Rows(i)("Value").ToString & "</b><br>"

                        For k = 0 To rowsCaract.Count - 1

                            cadenaDescrip &= "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & rowsCaract(k)("Value").ToString & ":&nbsp;" & rowsCaract(k)("Presentation_Value").ToString & "<br>"

                        Next
                        cadenaDescrip &= "<br>"

                    End If

                Next
            Else

                cadenaDescrip = ""
                ListBox5.Items.Add("Ficha no obtenida.")
                ListBox5.SelectedIndex = ListBox5.Items.Count - 1
                System.Windows.Forms.Application.DoEvents()
            End If

            ' cadenaDescrip is non-empty only if at least one group matched features. A datasheet
            ' with no listed features therefore returns "" and nothing is inserted through
            ' insertarCaractIceCat.
            If cadenaDescrip <> "" Then

                myERP.insertarCaractIceCat(IdProducto, IdCategoria, NombreProducto, IdProdIcecat, TituloProd, IdMarca, DescripcionCorta, DescripcionLarga, FechaCreacion, CodigoEAN, LinkRelacionado)

                ' The text before "###" is the long summary, or the short one when the long
                ' summary is blank. After it comes an HTML paragraph with LongDesc, the long
                ' summary, brand, family, Prod_id, EAN and the grouped feature list.
                cadenaDescrip = IIf(Trim(DescripcionLarga) = "", DescripcionCorta, DescripcionLarga) & vbCrLf & "###" & vbCrLf & "<p>" & IIf(Descripcion = "", "", Descripcion & "<br><br>") & DescripcionLarga & "<br><br>" & "Marca:&nbsp;" & NombreMarca & "&nbsp;" & FamiliaProducto & "&nbsp;&nbsp;Mod:&nbsp;" & IdProdIcecat & ";&nbsp;" & "<br><br>" & "Código EAN:  " & CodigoEAN & "<br><br>" & cadenaDescrip & "</p>"
                ' The caller splits on "|#|" and expects three parts: description block, image
                ' link, title.
                cadenaDescrip = cadenaDescrip & "|#|" & LinkRelacionado & "|#|" & TituloProd

            End If

            RichTextBox2.Text = cadenaDescrip
            Return cadenaDescrip

        Catch ex As Exception
            ' Any failure shows the exception text and returns "", which the caller treats as no
            ' datasheet.
            RichTextBox2.Text = ex.ToString
            Return ""

        End Try
    End Function
    ''' <summary>
    ''' Walks the rows returned by myERP.barrasDataTable for TextBox90 and Barras, starting at the
    ''' row index in TextBox9. For each row with a barcode it fetches the Icecat XML by EAN, parses
    ''' it with ImportarXmlProductoIcecat, downloads the image and stores the details through myERP.
    ''' </summary>
    Public Sub ImportarIcecatEurowin(Articulo As String, Barras As String)

        ' A blank language falls back to the first list item. Later only the first two characters
        ' of the text are used as the lang code.
        If Trim(ComboBox29.Text) = "" Then
            ComboBox29.SelectedIndex = 0
        End If


        Try
            ' Any error while creating the images folder is ignored, so the import still runs.
            If Dir(Servidor & "\imagenes", FileAttribute.Normal) = "" Then MkDir(Servidor & "\imagenes")
        Catch ex As Exception
        End Try


        Dim Respuesta As String = ""


        Dim Caract As String = ""

        Dim Subsecc As String = ""
        Dim nombreGrupoCateg As String = ""
        Dim SecCaract() As String
        Dim RutaImagen As String = ""


        ' The returned rows must hold articulo, barras and abrev columns, which the loop reads.
        Dim da As SqlClient.SqlDataAdapter = CType(myERP.barrasDataTable(TextBox90.Text, Barras), SqlClient.SqlDataAdapter)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
        End If

        Dim numProductos As Integer = dt.Rows.Count
        Dim j As Integer = 0

        ' TextBox9 is a zero-based resume index; Val gives 0 for non-numeric text. j doubles as
        ' the shown counter, so starting at 3 of 10 rows the first row shown is "4 de 10".
        If Trim(TextBox9.Text) = "" Then
            j = 0
        Else
            j = Val(TextBox9.Text)
        End If

        For idx2 As Integer = j To dt.Rows.Count - 1

            ' The stop flag is checked once per row. It can change while DoEvents runs, which lets
            ' a button end the batch between products.
            If PararProcesoIcecat = True Then
                Exit Sub
            End If


            j = j + 1
            Label31.Text = j & " de " & numProductos
            GroupBox28.Text = "Importar características desde Icecat con el codigo de barras existente en el producto " & Trim(dt.Rows(idx2).Item("articulo").ToString) & ": " & j & " de " & numProductos

            ' Rows with a blank barcode are skipped without a request.
            If Trim(dt.Rows(idx2).Item("barras").ToString) <> "" Then
                TextBox6.Text = Trim(dt.Rows(idx2).Item("barras").ToString)
                ListBox5.Items.Add("Intentando barra:" & Trim(dt.Rows(idx2).Item("barras").ToString))
                System.Windows.Forms.Application.DoEvents()


                Try
                    ' The request passes the barcode as ean_upc and asks for productxml output,
                    ' with empty credentials.
                    Dim TextoXml As String = getWeb("http://data.icecat.biz/xml_s3/xml_server3.cgi?ean_upc=" & Trim(dt.Rows(idx2).Item("barras").ToString) & ";lang=" & Strings.Left(Trim(ComboBox29.Text), 2) & ";output=productxml", "", "")

                    RichTextBox1.Text = Trim(TextoXml)

                    Respuesta = ImportarXmlProductoIcecat(TextoXml)



                    If Respuesta = "" And Trim(dt.Rows(idx2).Item("abrev").ToString) <> "" Then

                    End If

                    If Respuesta <> "" Then

                        ' Single quotes are rewritten so the text can sit inside SQL string
                        ' literals. For example, O'Neil becomes O'+char(39)+'Neil.
                        SecCaract = Split(Respuesta, "|#|")

                        Caract = Replace(SecCaract(0), "'", "'+char(39)+'", 1, -1)
                        '//Split devolvera un "cadenas" con  Caracteristicas , Link de imagen relacionada , Título 
                        Subsecc = Replace(SecCaract(1), "'", "'+char(39)+'", 1, -1)
                        nombreGrupoCateg = SecCaract(2)

                        ' The image file is named after the article code with slashes removed, and
                        ' the whole path is upper-cased. For example, article "AB/12" on server
                        ' "\\srv" gives "\\SRV\IMAGENES\AB12.JPG".
                        RutaImagen = Replace(Trim(dt.Rows(idx2).Item("articulo").ToString), "/", "")
                        RutaImagen = Replace(RutaImagen, "\", "")
                        RutaImagen = UCase(Servidor & "\imagenes\" & RutaImagen & ".JPG")
                        '//No obstante, recuperar las imagenes de icecat
                        If Trim(Subsecc) <> "" Then

                            Try
                                getWebDownload(Subsecc, RutaImagen, "", "")
                                myERP.actualizarImagenIceCat(dt.Rows(idx2).Item("articulo").ToString, RutaImagen)
                                ' Backslashes are swapped for the platform separator before
                                ' loading the image into both picture boxes.
                                PictureBox7.Load(RutaImagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                                PictureBox12.Load(RutaImagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                            Catch ex As Exception
                                Exit Try

                            End Try

                        End If

                        ' The details are stored whether or not the image step succeeded.
                        myERP.actualizarImagenDetallesIceCat(dt.Rows(idx2).Item("articulo").ToString, Caract, nombreGrupoCateg)


                    End If
                    System.Windows.Forms.Application.DoEvents()


                Catch ex As Exception
                    ' A failure on one row is logged and the loop moves on to the next row.
                    myLog("Error ImportarIcecatEurowin:" & ex.ToString, True, True)
                End Try

            End If

            System.Windows.Forms.Application.DoEvents()

        Next

    End Sub

    ''' <summary>
    ''' Runs the barcode import over the rows selected by TextBox90.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As System.EventArgs) Handles Button28.Click
        ImportarIcecatEurowin("", "")
    End Sub


    Private Sub Button29_Click(sender As Object, e As System.EventArgs) Handles Button29.Click

        ' The radio button chooses between the free and the level4 FeaturesList export.
        If RadioButton3.Checked Then '//FreeFeaturesList
            Url = "http://data.icecat.biz/export/freexml/refs/FeaturesList.xml.gz"
        Else
            Url = "http://data.icecat.biz/export/level4/refs/FeaturesList.xml.gz"
        End If

        ' Url and ArchivoDescargar are not local, so they stay set after this handler returns.
        ArchivoDescargar = "FeaturesList.xml.gz" '//or can be another name

        ' The file is saved in the temp folder using the credentials from TextBox7 and TextBox8.
        ' Button30_Click runs only when the download reports success.
        If getWebDownload(Url, Environ("temp") & "\" & ArchivoDescargar, Trim(TextBox7.Text), Trim(TextBox8.Text)) Then Button30_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Decompresses a gzip file into the destination path. File.Create overwrites any existing
    ''' destination, and the Using blocks close every stream even if the copy throws.
    ''' </summary>
    Public Sub DescomprimirGzip(ByVal RutaArchivoOrigen As String, ByVal RutaArchivoDestino As String)

        Dim MyFileInfo As IO.FileInfo = New IO.FileInfo(RutaArchivoOrigen)
        Using FileStream As IO.FileStream = MyFileInfo.OpenRead()

            Using Decompress As IO.Stream = New IO.Compression.GZipStream(FileStream, IO.Compression.CompressionMode.Decompress)
                Using DestinationFile As IO.FileStream = IO.File.Create(RutaArchivoDestino)

                    Using winRAR As New IO.Compression.GZipStream(FileStream, IO.Compression.CompressionMode.Decompress)
                        ' The copy reads through the innermost GZipStream over the source file
                        ' stream and writes the decompressed bytes to the destination file.
                        winRAR.CopyTo(DestinationFile)

                        DestinationFile.Close()
                        FileStream.Close()
                    End Using
                End Using
            End Using
        End Using

    End Sub

End Class
