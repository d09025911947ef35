' Imports one product from a dropship source into a PrestaShop store, from reading its detail row
' to uploading its resized images. The detail row from getProductDetails stays open for the whole
' run. Prices, weight, dimensions, descriptions and availability texts are derived from it,
' together with ERP lookups through myERP and configuration values from
' RecuperarValoresConfiguracion. The product is then written through myeShop, and the id returned
' by insertProduct drives every later step: the language row, the category, the search words and
' the image records. Images come last: the store's old image files are deleted over FTP or SFTP,
' local files are gathered, and each one is fitted to every store image type, optionally
' watermarked and uploaded.
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD


    ''' <summary>
    ''' Does nothing to the store when the dropship source returns no row for the reference. The
    ''' detail reader and Conexion are closed at the end in either case.
    ''' </summary>
    Public Sub ImportarUnProductoDropship(reference As String, Optional ByVal myDropShip As connect_Dropship = Nothing)
        Dim id_product As Integer
        Dim id_image As Integer
        Dim data, myDataReader, myDataReader2 As SqlDataReader
        Dim myMySqlReader As MySqlDataReader
        Dim nodispo As Integer
        Dim l As Integer
        Dim waitencargo As Integer
        Dim Texto_adicional, Texto_equivalencias As String
        Dim descripcion, descripcion_CAT As String
        Dim id_categoria_principal, id_fabricante As Integer
        Dim imagen, texto(), descrip_corta, cadenaiframe As String
        Dim kilos_unidadmedida, precio, precio_espannol, ancho, utm As Double
        Dim alto, fondo, canon, IVA As Double
        Dim id_Tax As Integer
        Dim puntos, p_oferta, Disponibilidad As Double
        Dim visibilitat, actiu As Integer
        Dim Nombre_Producto, Nombre_Categoria, Nombre_manufacturer, Nombre_caracteristica As String
        Dim estado_nuevo, vision_predeterminada As Boolean
        Dim N_multimedia, Texto_disponibles, Texto_Nodisponibles, BBDD_num_erp As String
        Dim tabla_palabras(), buscarproducto As String
        Dim image_tipos As DataTable
        Dim cadenadimagen As String
        Dim linkrewrite, PesoE, LenguaPeso As String
        Dim bm As Bitmap
        Dim bm2 As System.Drawing.Image
        Dim iep As System.Drawing.Imaging.EncoderParameters
        Dim g As Graphics
        Dim ir As Rectangle
        Dim ratio As Single
        Dim wOrig, hOrig As Integer
        Dim wDest, hDest As Integer
        Dim lDest, tDest As Integer
        Dim CadenaMarcaAgua As String
        Dim mFontMarca As Font
        Dim sbrushMarca As SolidBrush
        Dim sFormatMarcas As StringFormat
        Dim PosicionLeft, PosicionTop, anchoIm, altoIm As Integer


        ' With no connection passed in, one is built from the current group's row of TablaGrupos.
        ' S50_userwindows counts as true only when its text is exactly "True".
        If IsNothing(myDropShip) Then
            myDropShip = New connect_Dropship(CStr(TablaGrupos.Rows(GrupoActual).Item("S50_ServerSQL")), CStr(TablaGrupos.Rows(GrupoActual).Item("S50_catalog")), CStr(TablaGrupos.Rows(GrupoActual).Item("S50_userSQL")), CStr(TablaGrupos.Rows(GrupoActual).Item("S50_pwdSQL")), CBool(IIf(TablaGrupos.Rows(GrupoActual).Item("S50_userwindows") = "True", True, False)))
        End If

        id_product = 0
        id_image = 0

        ' The link-rewrite value handed to insertProduct is whatever FechaActualizacion holds, not
        ' a value taken from the product name.
        linkrewrite = FechaActualizacion

        Disponibilidad = 0
        utm = 0
        estado_nuevo = False
        imagen = ""
        cadenadimagen = ""
        Nombre_Producto = ""
        Nombre_Categoria = ""
        Nombre_caracteristica = ""
        Nombre_manufacturer = ""
        descrip_corta = ""
        descripcion_CAT = ""
        Texto_disponibles = ""
        Texto_Nodisponibles = ""
        Texto_adicional = ""
        Texto_equivalencias = ""
        PesoE = ""
        LenguaPeso = ""
        vision_predeterminada = False

        ' Only the first row of this reader is used, and every field below is read from it.
        data = myDropShip.getProductDetails(reference)

        If data.Read Then

            Nombre_Producto = Trim(data("nombre").ToString)
            ' The search form of the name is lower-cased, normalized and taken before the quote
            ' replacement below, so it keeps the characters as they came from the source.
            buscarproducto = Normalizar(LCase(Trim(Nombre_Producto)))
            ' Chr(145) to Chr(148) are the Windows-1252 curly single and double quotes; each one
            ' becomes a straight apostrophe in the product name.
            Nombre_Producto = Replace(Nombre_Producto, Chr(145), "'")
            Nombre_Producto = Replace(Nombre_Producto, Chr(146), "'")
            Nombre_Producto = Replace(Nombre_Producto, Chr(147), "'")
            Nombre_Producto = Replace(Nombre_Producto, Chr(148), "'")

            'Unidad Medida
            utm = Val(data("Unicaja").ToString.Replace(",", "."))

            ' Units per box default to 1 when the field is empty or zero, so a product never goes
            ' out with a unit count of 0.
            If Val(utm) = 0 Then
                utm = 1
            End If

            ' Empty stock means 0. Any other text is converted implicitly to Double, so a
            ' non-numeric stock value raises an error here.
            If Trim(data("stockultimo").ToString & " ") = "" Then
                Disponibilidad = 0
            Else
                Disponibilidad = data("stockultimo").ToString
            End If

            ' The "0" prefix lets an empty price read as 0, and the comma swap lets Val parse
            ' "12,50" as 12.5. A zero sale price makes the product not visible.
            precio = Val("0" & Trim(data("pvp").ToString.Replace(",", ".")))
            precio_espannol = Val("0" & Trim(data("pvpr").ToString.Replace(",", ".")))
            If precio = 0 Then
                visibilitat = 0
            Else
                visibilitat = 1

            End If

            ' Source prices include VAT and the store gets net prices. With pvp 121 and iva 21,
            ' 121 / 1.21 gives 100, rounded to six decimals. CDbl parses iva with the current
            ' culture, unlike the Val calls around it.
            IVA = CDbl(data("iva").ToString)
            precio = Math.Round(precio / (1 + IVA / 100), 6)
            precio_espannol = Math.Round(precio_espannol / (1 + IVA / 100), 6)

            If Not Trim(data("pesoprestashop").ToString) = "" Then
                ' Weight falls back from pesoprestashop to peso to PesoCat, then to 0. The "0"
                ' prefix makes an empty value read as 0. Val only accepts a dot decimal, so a
                ' comma is turned into a dot first and "1,5" gives 1.5.
                kilos_unidadmedida = Val(0 & Trim(data("pesoprestashop").ToString.Replace(",", ".")))
            Else
                If Not Trim(data("peso").ToString) = "" Then
                    kilos_unidadmedida = Val(0 & Trim(data("peso").ToString.Replace(",", ".")))
                Else
                    If Not Trim(data("PesoCat").ToString) = "" Then
                        kilos_unidadmedida = Val(0 & Trim(data("PesoCat").ToString.Replace(",", ".")))
                    Else
                        kilos_unidadmedida = 0
                    End If
                End If
            End If

            ' Dimensions follow the same rule, so empty fields become 0 and commas are read as
            ' decimal points.
            ancho = Val(0 & Trim(data("ancho").ToString.Replace(",", ".")))
            alto = Val(0 & Trim(data("alto").ToString.Replace(",", ".")))
            fondo = Val(0 & Trim(data("fondo").ToString.Replace(",", ".")))

            ' Points get no comma swap, so Val stops at a comma: "1,5" becomes "01,5" and reads as
            ' 1.
            puntos = Val(0 & Trim(data("puntos").ToString))

            waitencargo = 0

            ' An offer price is taken only when pverde is 1 or true; otherwise the offer price
            ' sent to the store is 0.
            If data("pverde") = 1 Or data("pverde") = True Then
                p_oferta = Val("0" & Trim(data("p_importe").ToString.Replace(",", ".")))
            Else
                p_oferta = 0
            End If

            canon = Val("0" & Trim(data("Additional_Shipping_Cost").ToString.Replace(",", ".")))

            ' The observation field is read as raw bytes and decoded with code page 1252. The
            ' first GetBytes call, with no buffer, only returns the field length. The array has
            ' ReadBytes + 1 slots because a VB array bound is an upper index, and only ReadBytes
            ' of them are decoded.
            Dim r_observ As Integer = data.GetOrdinal("observacio")
            If Not data.IsDBNull(r_observ) Then

                ' The total number of bytes read is the ReadBytes value
                ' plus the position where indexing starts.
                Dim ReadBytes As Long = data.GetBytes(r_observ, 0, Nothing, 0, Int32.MaxValue)

                If ReadBytes > 0 Then
                    Dim br(ReadBytes) As Byte

                    ' Now, read the actual bytes in
                    data.GetBytes(r_observ, 0, br, 0, ReadBytes)

                    Dim enc As Encoding = Encoding.GetEncoding(1252)
                    descripcion = enc.GetString(br, 0, ReadBytes)

                Else
                    descripcion = ""
                End If
            Else
                descripcion = ""
            End If

            ' Chr(3) control characters are removed before the text is split and turned into HTML.
            descripcion = descripcion.Replace(Chr(3), "")

            ' Text with no <br>, <br/>, </br> or <p> tag is treated as plain text. Real CRLF and
            ' LF breaks and the literal two-character sequences \n and \r become <br/>. CRLF is
            ' replaced before LF so that one break yields one tag.
            If InStr(LCase(descripcion), "<br/>") = 0 And
                    InStr(LCase(descripcion), "</br>") = 0 And
                    InStr(LCase(descripcion), "<br>") = 0 And
                    InStr(LCase(descripcion), "<p>") = 0 Then

                descripcion = Replace(descripcion, vbCrLf, "<br/>")
                descripcion = Replace(descripcion, vbLf, "<br/>")
                descripcion = Replace(descripcion, "\n", "<br/>")
                descripcion = Replace(descripcion, "\r", "<br/>")

            End If

            descripcion = Replace(descripcion, Chr(145), "'")
            descripcion = Replace(descripcion, Chr(146), "'")
            descripcion = Replace(descripcion, Chr(147), "'")
            descripcion = Replace(descripcion, Chr(148), "'")

            ' Straight apostrophes, including those that came from curly quotes just above, become
            ' the acute accent ´, so no apostrophe remains in the description.
            descripcion = Replace(descripcion, "'", "´")

            ' "###" separates the simple description (before) from the complementary text (after).
            ' A trailing "###" is dropped here so that text ending with the marker is handled like
            ' text without it.
            If Right(Trim(descripcion), 3) = "###" Then
                descripcion = Left(Trim(descripcion), Len(Trim(descripcion)) - 3)
            End If


            descripcion = descripcion & " "

            myLog("Observación articulo: " & data("codigo").ToString & " -> " & descripcion, True, True)
            Application.DoEvents()

            ' Adding the marker when it is missing guarantees at least two parts after Split. For
            ' example, "Taladro" becomes "Taladro ###", which splits into "Taladro " and "". Any
            ' parts beyond the second are ignored.
            If InStr(descripcion, "###") = 0 Then
                descripcion = descripcion & "###"
            End If

            texto = Split(descripcion, "###")


            texto(0) = texto(0) & " "

            If UBound(texto) > 0 Then
                'Desc Compl
                texto(1) = texto(1) & " "

                ' A carriage return at the start of the complementary text is dropped. One can
                ' remain there when the text already had HTML tags and its breaks were not
                ' converted.
                If Left(texto(1), 1) = vbCr Then
                    texto(1) = Right$(texto(1), Len(texto(1)) - 1)
                End If

                descrip_corta = texto(1)
            Else
                descrip_corta = " "
            End If

            'Desc Simple
            descripcion_CAT = texto(0)

            descrip_corta = "<p>" & descrip_corta & "</p>"

            ' Each multimedia row becomes an iframe whose src is the row's imagen value. With
            ' SubirIframe set to True, each iframe is put before the text, so the iframes end up
            ' in reverse read order; otherwise they are appended after it.
            myDataReader2 = myERP.getERP_getArticuloMultipleImagen(data("codigo").ToString)
            If myDataReader2.HasRows Then
                While myDataReader2.Read
                    cadenaiframe = "<iframe width='200' height='150' src='" & Trim(myDataReader2("imagen").ToString) & "' frameborder='0' allowfullscreen></iframe>"
                    If Not RecuperarValoresConfiguracion("SubirIframe", False).ToString = "True" Then
                        descrip_corta = descrip_corta & "<p>" & cadenaiframe & "</p>"
                    Else
                        descrip_corta = "<p>" & cadenaiframe & "</p>" & descrip_corta
                    End If

                End While
            End If
            myDataReader2.Close()


            ' With Minuscula set, only the first character stays upper case. texto(0) always
            ' carries a trailing space, so the string here is never empty.
            If (RecuperarValoresConfiguracion("Minuscula", False).ToString = "True") Then
                descripcion_CAT = UCase(Left(descripcion_CAT, 1)) & LCase(Right(descripcion_CAT, Len(descripcion_CAT) - 1))
            End If

            ' The reference is prefixed unless the text already starts with "REF", already
            ' contains the code, or NoAnadirReferencia is "True". Code "A12" with text "Taladro "
            ' gives "Ref: A12.<br/> Taladro ".
            If UCase(Left(texto(0), 3)) <> "REF" And RecuperarValoresConfiguracion("NoAnadirReferencia", False).ToString <> "True" Then
                If Not InStr(descripcion_CAT, Trim(data("codigo").ToString)) <> 0 Then    'Si no incluyes ya la referencia la añadimos
                    descripcion_CAT = "Ref: " & Trim(data("codigo").ToString) & ".<br/> " & descripcion_CAT
                End If
            End If

            ' An empty complementary text arrives as "<p> </p>", which matches "<p></p>" once
            ' spaces are removed, and is replaced by a placeholder sentence built from the name.
            If Trim(descrip_corta) = "" Or descrip_corta.Replace(" ", "") = "<p></p>" Then
                descrip_corta = "<p>No existe decripción para el producto: " & Trim(data("nombre").ToString) & "</p>"
            End If

            If Trim(descripcion_CAT) = "" Or descripcion_CAT.Replace(" ", "") = "<p></p>" Then
                descripcion_CAT = "<p>Referencia: " & Trim(data("codigo").ToString) & "</p>"
            End If

            myLog(Now & " Texto disponible y no disponible ", True, True)
            ' Each availability text comes from the product first, then from the configuration. If
            ' the not-available text is still empty, the supplier's delivery days give "Disponible
            ' en N días". With 0 or no days it stays empty.
            Texto_disponibles = Trim(data("textodisponible").ToString)
            If Texto_disponibles = "" Then Texto_disponibles = Trim(RecuperarValoresConfiguracion("Disponible", False).ToString)
            Texto_Nodisponibles = Trim(data("textoNodisponible").ToString)
            If Texto_Nodisponibles = "" Then Texto_Nodisponibles = Trim(RecuperarValoresConfiguracion("NoDisponible", False).ToString)
            nodispo = 0
            If Texto_Nodisponibles = "" Then
                myDataReader = myERP.getERP_getArticuloPRoveedordDet(data("codigo"))
                If myDataReader.Read Then
                    nodispo = Val(myDataReader("dias_ent").ToString.Replace(",", "."))
                    If nodispo > 0 Then
                        Texto_Nodisponibles = "Disponible en " & nodispo & " días"
                    End If
                End If
                myDataReader.Close()
            End If

            'El idioma predeterminado de la tienda puede previmente ser diferente que CA
            Id_lang_Principal = myeShop.getLangDefault()

            ' An empty brand gives id 0. Otherwise the brand code is looked up in the store, with
            ' each single quote rewritten as ',char(39),' before it goes to the store.
            If data("marca").ToString.Trim = "" Then
                id_fabricante = 0

            Else
                BBDD_num_erp = myeShop.getProductBrand(data("marca").ToString.Replace("'", "',char(39),'").Trim)
                If BBDD_num_erp <> "" Then
                    id_fabricante = Val(BBDD_num_erp)
                Else
                    'Buscamos la id de marca por Nombre
                    myDataReader = myERP.getERP_getArticuloMarca(data("marca").ToString)
                    If myDataReader.Read Then
                        id_fabricante = myeShop.insertNewProductBrand(myDataReader("nombre").ToString.Replace("'", "',char(39),'").Trim, data("marca").ToString.Replace("'", "',char(39),'").Trim)
                    End If
                    myDataReader.Close()
                End If
            End If

            ' Every product imported here goes into category 1 as its main category.
            id_categoria_principal = 1

            ' The store tax id is resolved from the tax type and rate, and the ERP name of the tax
            ' type is then written as that tax's language label.
            id_Tax = myeShop.getTaxID(data("tipo_iva").ToString, Str(data("iva").ToString))

            myDataReader = myERP.getERP_getArticleTipoIva(data("tipo_iva").ToString)
            If myDataReader.Read Then
                myeShop.setTaxIDLang(id_Tax, myDataReader("nombre").ToString)
            End If
            myDataReader.Close()

            ' The returned id is the key for every later store call: language texts, category,
            ' search index and images. The cost price is sent as text through Str, which always
            ' uses a dot as decimal separator.
            id_product = myeShop.insertProduct(reference, data("codigo"), precio, precio_espannol, Str(Val(data("cost_ult1").ToString)), id_categoria_principal,
                                                                 id_fabricante, id_Tax, linkrewrite, waitencargo, Disponibilidad, Texto_adicional, Texto_equivalencias, kilos_unidadmedida, ancho, alto, fondo, utm, actiu, "", puntos, p_oferta, visibilitat, canon)


            myLog("Idioma principal productos ", True, True)
            ' The category, feature and manufacturer names passed here are still the empty strings
            ' set at the start.
            myeShop.idiomaPrincipalArticulos(id_product, Nombre_Producto, descrip_corta, Nombre_Categoria, Nombre_caracteristica, Nombre_manufacturer,
                                             buscarproducto, Texto_disponibles, Texto_Nodisponibles)


            myeShop.updateProductCategory(id_categoria_principal, id_product)

            ' The product's search index is cleared before new words are written, so a re-import
            ' does not pile up old entries.
            myeShop.delSearchIndex(id_product, "")

            ' cadenadimagen briefly holds the search phrase made of code, name, manufacturer name
            ' and equivalences; it is reused for image paths further down.
            cadenadimagen = Trim(data("codigo").ToString) & " " &
                                Trim(data("nombre").ToString) & " " &
                                Trim(data("name_manufactur").ToString.Normalize) & " " &
                                Trim(Texto_equivalencias) & " "

            tabla_palabras = Frase2PalabrasBusqueda(cadenadimagen, 4)
            Application.DoEvents()
            myeShop.insertSearchWords(id_product, tabla_palabras, Id_lang_Principal, 1)

            myLog("Subiendo imagenes", True, True)
            'Planta base url path en la tienda:
            'img/p/1/1-9470942299505824-small.jpg

            iep = New System.Drawing.Imaging.EncoderParameters(2)
            iep.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Compression, 2L)
            iep.Param(1) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 80L)

            ratio = 0
            wOrig = 0
            hOrig = 0
            wDest = 0
            hDest = 0
            lDest = 0
            tDest = 0

            ' The watermark text and brush colour are taken from the MarcaAgua form. The Arial 25
            ' px font is the default used when the text font is not rescaled below.
            CadenaMarcaAgua = MarcaAgua.Label1.Text
            mFontMarca = New Font("Arial", 25, FontStyle.Bold, GraphicsUnit.Pixel)
            sbrushMarca = New System.Drawing.SolidBrush(MarcaAgua.Label1.ForeColor)
            sFormatMarcas = New StringFormat With {
                .Alignment = StringAlignment.Near
            }

            ' image_tipos holds the store's image types with Name, width and height. It is read
            ' once and used both for deleting old files and for producing new ones.
            image_tipos = New DataTable

            myeShop.getTipoImagen(True).Fill(image_tipos)

            ' The store keeps image files in one folder per digit of the image id. Id 123 gives
            ' "/1/2/3/", so a type named small maps to "/img/p/1/2/3/123-small.jpg".
            myMySqlReader = myeShop.getImages(id_product)
            While myMySqlReader.Read
                id_image = myMySqlReader("id_image")
                cadenadimagen = "/"
                For i = 0 To id_image.ToString.Length - 1
                    cadenadimagen = cadenadimagen & id_image.ToString()(i) & "/"
                Next
                ' A new FTP or SFTP client is created for each existing image. The upload steps
                ' below use whichever client these fields hold.
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, 22, WinSCP.Protocol.Sftp, "")
                Else
                    myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, False)
                End If

                'Borramos imagenes antiguas
                For l = 0 To image_tipos.Rows.Count - 1

                    N_multimedia = cadenadimagen & id_image & "-" & Trim(image_tipos.Rows(l).Item("Name")) & ".jpg"
                    ' Delete errors, such as a type whose file was never uploaded, are ignored so
                    ' that the remaining types are still tried.
                    Try
                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            mySFtp.deleteFile("/img/p" & N_multimedia)
                        Else
                            myFtp.DeleteFile("/img/p" & N_multimedia)
                        End If

                    Catch ex As Exception

                    End Try
                Next

            End While
            myMySqlReader.Close()
            ' cleanupImatge is called only after the remote files are deleted, because their paths
            ' come from the image ids read just above.
            myeShop.cleanupImatge(id_product)

            Dim Tabla_img As New DataTable

            Tabla_img.Columns.Add("imagen", GetType(String))
            Tabla_img.Columns.Add("position", GetType(Integer))
            Tabla_img.Columns.Add("cover", GetType(Integer))
            Tabla_img.Columns.Add("id_lang", GetType(Integer))
            Tabla_img.Columns.Add("legend", GetType(String))
            Tabla_img.Columns.Add("Linea", GetType(String))

            imagen = Trim(Trim(data("imagen").ToString))

            ' A bare file name, with no slash or backslash, is looked up under
            ' CarpetaPredetImagenes. A missing file falls back to ImagenDefProducto when that
            ' setting is not empty.
            If InStr(imagen, "\") = 0 And InStr(imagen, "/") = 0 Then
                imagen = CarpetaPredetImagenes & "\" & imagen
            End If

            If Not File.Exists(imagen) And RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString <> "" Then
                imagen = RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString.Trim
            End If

            l = 0

            If File.Exists(imagen) Then
                If InStr(imagen, "\") > 0 Or InStr(imagen, "/") > 0 Then
                    ' The legend is the product name, a dash, and the file name without its last
                    ' four characters. "C:\img\abc.jpg" for product "Taladro" gives "Taladro -
                    ' abc".
                    cadenadimagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)

                    cadenadimagen = Nombre_Producto & " - " & Left(cadenadimagen, Len(cadenadimagen) - 4)
                    l = l + 1
                    Tabla_img.Rows.Add(imagen, l, 1, 3, cadenadimagen, 0)

                End If
            End If


            ' Extra images come from the ERP, with QR images included when SubirQR is "True". An
            ' entry equal to the main image is skipped, so it is not uploaded twice.
            myDataReader = myERP.getERP_getArticuloMultipleImagen2(data("codigo").ToString, IIf(RecuperarValoresConfiguracion("SubirQR", False).ToString = "True", True, False))

            While myDataReader.Read
                imagen = Trim(myDataReader("imagen").ToString)

                If InStr(imagen, "\") = 0 And InStr(imagen, "/") = 0 Then
                    imagen = CarpetaPredetImagenes & "\" & imagen
                End If

                If File.Exists(imagen) And Trim(myDataReader("imagen").ToString) <> Trim(data("imagen").ToString) Then
                    If File.Exists(imagen) Then
                        If InStr(imagen, "\") > 0 Or InStr(imagen, "/") > 0 Then
                            cadenadimagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)
                            cadenadimagen = Nombre_Producto & " - " & Left(cadenadimagen, Len(cadenadimagen) - 4)
                            l = l + 1

                            ' An extra image is the cover only when it gets position 1, which
                            ' happens when no main image was added.
                            Tabla_img.Rows.Add(imagen, l, IIf(l = 1, 1, 0), 3, cadenadimagen, Trim(myDataReader("linea").ToString))
                        End If
                    End If
                End If

            End While
            myDataReader.Close()

            For fila As Integer = 0 To Tabla_img.Rows.Count - 1
                imagen = Trim(Tabla_img.Rows(fila).Item("imagen").ToString)
                cadenadimagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)
                cadenadimagen = Nombre_Producto & " - " & Left(cadenadimagen, Len(cadenadimagen) - 4)


                If Dir(imagen) <> "" And imagen <> "" Then
                    Try

                        If Not modoConsola Then Form1.PictureBox1.Load(imagen)

                        Dim fecha1 As DateTime
                        fecha1 = System.IO.File.GetLastWriteTime(imagen)
                        Dim sFichero As String
                        ' The file's last write time becomes a 14-digit stamp: year, then
                        ' two-digit month, day, hour, minute and second. It is passed to
                        ' insertImage with the legend, cover flag and position.
                        sFichero = Year(fecha1) & Right("0" & Month(fecha1), 2) & Right("0" & Day(fecha1), 2) & Right("0" & Hour(fecha1), 2) & Right("0" & Minute(fecha1), 2) & Right("0" & Second(fecha1), 2)

                        id_image = myeShop.insertImage(cadenadimagen, Tabla_img.Rows(fila).Item("cover").ToString, id_product, Tabla_img.Rows(fila).Item("position").ToString, sFichero)

                        cadenadimagen = "/"
                        For i = 0 To id_image.ToString.Length - 1
                            cadenadimagen = cadenadimagen & id_image.ToString()(i) & "/"
                        Next

                        'Creamos las carpetas si no existen
                        Dim Path(0) As Object
                        Dim ii As Integer

                        ' Builds every prefix of the digit path so that parent folders are created
                        ' first. "/1/2/3/" gives "/1/2/3", "/1/2", "/1" and "". The loop below
                        ' walks that list backwards, skips the empty entry, and ignores errors
                        ' from folders that already exist.
                        For ii = cadenadimagen.Length - 1 To 0 Step -2
                            If Not (cadenadimagen.Length - 1 - ii = 0) Then
                                ReDim Preserve Path(Path.Length)
                            End If
                            Path(Path.Length - 1) = Left$(cadenadimagen, ii)
                        Next

                        For iii = Path.Count - 1 To 0 Step -1
                            If Path(iii) <> "" Then
                                Try
                                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                        mySFtp.makeDirectory("/img/p" & Path(iii))
                                    Else
                                        myFtp.MakeDirectory("/img/p" & Path(iii))

                                    End If
                                Catch ex As Exception

                                End Try
                            End If
                        Next

                        For l = 0 To image_tipos.Rows.Count - 1

                            N_multimedia = cadenadimagen & id_image & "-" & Trim(image_tipos.Rows(l).Item("Name")) & ".jpg"

                            '  Inicio proceso de redimensionado de imagen
                            myLog("Subiendo imagen por ftp:" & N_multimedia, True, True)
                            Application.DoEvents()

                            ' The source file is reloaded for each image type and disposed at the
                            ' end of that pass.
                            bm2 = System.Drawing.Image.FromFile(imagen)

                            ' The image is fitted inside the type's box while keeping its aspect
                            ' ratio. 800x400 into 250x250 gives ratio 2 and height 125, so width
                            ' 250 and top offset 62. 400x800 gives height 500, which is too tall,
                            ' so it becomes 250 high and 125 wide with left offset 62.
                            ratio = CSng(bm2.Width / bm2.Height)
                            wOrig = image_tipos.Rows(l).Item("width")
                            hOrig = image_tipos.Rows(l).Item("height")
                            hDest = CInt(wOrig / ratio)

                            If hDest > hOrig Then
                                hDest = hOrig
                                wDest = CInt(hDest * ratio)
                            Else
                                wDest = wOrig
                            End If

                            ' The canvas always has the exact size of the type. g.Clear fills it
                            ' white, so the bands left by the fit show as white.
                            bm = New Bitmap(wOrig, hOrig)

                            g = Graphics.FromImage(bm)

                            'Antes dibujamos fondo blanco
                            g.Clear(Color.White)

                            'Ahora pintamos reescalada
                            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            lDest = (wOrig - wDest) / 2
                            tDest = (hOrig - hDest) / 2

                            ir = New Rectangle(lDest, tDest, wDest, hDest)
                            myLog(String.Format("Proceso imagen {0} y ajusto a ImageRectangle={1},{2},{3},{4} ", N_multimedia, lDest, tDest, wDest, hDest), True, True)

                            g.DrawImage(bm2, ir)

                            ' The watermark is skipped when MarcaAgua is not "True" or the row's
                            ' line is 100. Positions laid out on the form's GroupBox3 are scaled
                            ' onto the drawn image rectangle, and the text size is scaled by wDest
                            ' over the group box width times 1.3.
                            If RecuperarValoresConfiguracion("MarcaAgua", False).ToString = "True" And (Not Tabla_img.Rows(fila).Item("linea").ToString = 100) Then
                                Try


                                    If MarcaAgua.CheckBox2.Checked Then
                                        mFontMarca = New Font(MarcaAgua.Label1.Font.Name, Int(wDest * MarcaAgua.Label1.Font.SizeInPoints / MarcaAgua.GroupBox3.Width * 1.3), MarcaAgua.Label1.Font.Style, GraphicsUnit.Pixel)
                                        PosicionLeft = lDest + (MarcaAgua.Label1.Location.X * wDest) / (MarcaAgua.GroupBox3.Width)
                                        PosicionTop = tDest + (MarcaAgua.Label1.Location.Y * hDest) / (MarcaAgua.GroupBox3.Height)

                                        g.DrawString(CadenaMarcaAgua, mFontMarca, sbrushMarca, New System.Drawing.Point(PosicionLeft, PosicionTop), sFormatMarcas)

                                    End If

                                    If MarcaAgua.CheckBox1.Checked Then
                                        PosicionLeft = lDest + (MarcaAgua.PictureBox1.Location.X * wDest) / (MarcaAgua.GroupBox3.Width)
                                        PosicionTop = tDest + (MarcaAgua.PictureBox1.Location.Y * hDest) / (MarcaAgua.GroupBox3.Height)

                                        anchoIm = (MarcaAgua.PictureBox1.Width * wDest) / MarcaAgua.GroupBox3.Width
                                        ' The logo height follows the picture box's own aspect
                                        ' ratio, scaled from the width just computed.
                                        altoIm = (MarcaAgua.PictureBox1.Height * anchoIm) / MarcaAgua.PictureBox1.Width

                                        g.DrawImage(MarcaAgua.PictureBox1.Image, PosicionLeft, PosicionTop, anchoIm, altoIm)

                                    End If
                                Catch exi As Exception

                                    ' A watermark failure is only logged, so the image is still
                                    ' saved and uploaded without the mark.
                                    myLog("Error en tratar imagen. Error al añadir Marca de Agua " & exi.ToString, True, True)
                                End Try
                            End If

                            myLog(String.Format("Guardo imagen temporal {0}  ", Environ("temp") & "\ImagenTratada.jpg"), True, True)
                            ' Every type of every image goes through the same temporary file. It
                            ' is overwritten on each pass and uploaded under the type-specific
                            ' name.
                            bm.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), iep)


                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.uploadFiles("/img/p/" & N_multimedia, Environ("temp") & "\ImagenTratada.jpg")
                            Else

                                myFtp.UploadFile("/img/p/" & N_multimedia, Environ("temp") & "\ImagenTratada.jpg", True)

                            End If

                            g.Dispose()
                            bm.Dispose()
                            bm2.Dispose()

                            ' Fin proceso de redim..

                        Next l

                    Catch excepcion As Exception
                        ' An error stops the remaining types of this image only; the loop then
                        ' moves on to the next image in Tabla_img.
                        myLog_msgBox("Error importando imagen" & excepcion.ToString)
                    End Try
                End If
            Next


            'Para poder editar el producto en tiendas v 1.5 hay que grabar sin datos para generar el proceso de actualización total en la tienda.
            myeShop.redoProductShop(id_product)

        End If
        ' The detail reader opened at the start is closed only here, after all store and image
        ' work is done.
        data.Close()
        Conexion.Close()
    End Sub


End Class
