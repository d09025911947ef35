Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports WinSCP
Imports System.IO

Partial Module Module_ImportarTodo_EurowinAPrestashop


    ''' <summary>
    ''' Builds the list of pictures for one article, with the main picture first and then the extra
    ''' ones from the ERP. Each picture is then written to the shop tables, uploaded in every
    ''' product format and linked to its colour variants.
    ''' </summary>
    Public Sub ImportarImagenesDeArticulo(nombrearticulo As String, articulo As String, imagen As String)
        'Imagenes y productos

        Dim DtCacheImagenes As New DataTable
        Dim RowsImagenColor() As DataRow
        Dim RowsColor() As DataRow
        Dim rowImages As DataRow
        Dim RowsImagenMysql() As DataRow
        Dim DtImagenesMysql As New DataTable
        Dim DtIdiomasImagen As New DataTable
        Dim RowsIdiomasImagen() As DataRow
        Dim PosImagen As Integer

        ' Rows.Add below passes values by position, so this column order must stay as it is.
        Try
            DtCacheImagenes.Columns.Add("imagen", GetType(String))
            DtCacheImagenes.Columns.Add("position", GetType(Integer))
            DtCacheImagenes.Columns.Add("cover", GetType(Integer))
            DtCacheImagenes.Columns.Add("id_lang", GetType(Integer))
            DtCacheImagenes.Columns.Add("legend", GetType(String))
            DtCacheImagenes.Columns.Add("Linea", GetType(String)) ' nuevo PC
        Catch
            myLog("INFOr. Ya existen las columnas de DtCacheImagenes", True, True)
        End Try

        ' A DataTable filled on its own has no DataSet, so this block runs on every call. The key
        ' is id_image, id_product and position, in that order.
        If DtImagenesMysql.DataSet Is Nothing Then
            myeShop.getTablaImagenesMysql.Fill(DtImagenesMysql)
            Dim primaryKeys(2) As DataColumn
            primaryKeys(0) = DtImagenesMysql.Columns("id_image")
            primaryKeys(1) = DtImagenesMysql.Columns("id_product")
            primaryKeys(2) = DtImagenesMysql.Columns("position")
            DtImagenesMysql.PrimaryKey = primaryKeys
        End If


        'Anteriormente se habían borrado las imágenes.
        ' Ahora nos llegan imágenes seleccionadas a través de la tabla de Imagenes de Eurowin, por marca.
        ' Esta tabla multiimagen marca la imagen principal, que debe corresponder con la que nos llega
        ' por el campo TEXTIMAGE01 de ARTICULO
        ' por si esta imagen no está en la tabla de imagenes MULTIIMAGEN creamos a mano la fila para su tratamiento

        RowsImagenMysql = DtImagenesMysql.Select("id_product=0")

        ' Primero nos cargamos la tabla spor si estuviera cargada con elementos 
        DtCacheImagenes.Rows.Clear()

        ' metemos el campo TEXTOIMAGEN01 para tratar la imagen primero

        If InStr(imagen, "\") = 0 And InStr(imagen, "/") = 0 Then imagen = CarpetaPredetImagenes + "\" + imagen
        ' Comprobamos que existe la imagen existe, sino se utiliza la imagen general por defecto
        If Not File.Exists(imagen) And RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString.Trim <> "" Then
            imagen = RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString.Trim
        End If
        PosImagen = 0
        If File.Exists(imagen) Then
            If InStr(imagen, "\") > 0 Or InStr(imagen, "/") > 0 Then
                ' The file name is taken after the last "\" or "/", and its last four characters (a dot
                ' and a three-letter extension) are dropped. For example, "C:\img\abc.jpg" for the
                ' article "Shoe" gives "Shoe - abc".
                NombreImagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)
                NombreImagen = nombrearticulo & " - " & Left(NombreImagen, Len(NombreImagen) - 4)
                PosImagen = PosImagen + 1
                ' The values follow the column order above: the main picture is position 1, the
                ' cover, id_lang 3, Linea 0.
                DtCacheImagenes.Rows.Add(imagen, PosImagen, 1, 3, NombreImagen, 0)
            End If
        End If

        ' recuperamos las lineas de multiimagen de eurowin si las hubiera 
        Dim myReaderERP As SqlDataReader = myERP.getERP_multiImagen(articulo)

        While myReaderERP.Read

            ' Only bare file names, which get the default folder put in front, pass the check
            ' below. An entry already holding a full path stays equal to its trimmed value and is
            ' not added.
            imagen = Trim(myReaderERP.Item("imagen").ToString)
            ' consideramos q hay un directorio predeterminado en el cual se encuentran las imagenes existentes en eSHOP
            ' para no tener que especificar toda la ruta
            If InStr(imagen, "\") = 0 And InStr(imagen, "/") = 0 Then imagen = CarpetaPredetImagenes + "\" + imagen
            ' si en el registro de la tabla de multiimagen de eurowin no se especifica la ruta comleta del objeto imagen
            If File.Exists(imagen) And Trim(myReaderERP.Item("imagen").ToString) <> imagen Then
                If File.Exists(imagen) Then
                    If InStr(imagen, "\") > 0 Or InStr(imagen, "/") > 0 Then
                        NombreImagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)
                        NombreImagen = nombrearticulo & " - " & Left(NombreImagen, Len(NombreImagen) - 4)
                        PosImagen = PosImagen + 1
                        ' Numbering carries on after the main picture. A multi-image row becomes
                        ' the cover only when it takes position 1, that is, when no main picture
                        ' was found.
                        DtCacheImagenes.Rows.Add(imagen, PosImagen, IIf(PosImagen = 1, 1, 0), 3, NombreImagen, Trim(myReaderERP.Item("linea").ToString))
                    End If
                End If
            End If
        End While

        myReaderERP.Close()
        ' recorremos la tabla temporal con las imagenes del producto para tratarlas 

        ' ETAPA DE ACTUALIZACIÓN DE LAS IMAGENES DEL PRODUCTO

        myLog("Se suben un total de " & DtCacheImagenes.Rows.Count & " imagenes para este producto", True, True)

        For U = 0 To DtCacheImagenes.Rows.Count - 1

            ' Stopping here leaves the pictures already processed in the shop as they are.
            If PararProceso = True Then Exit Sub


            'Registro actual y preparación del nombre (para referencia única)
            imagen = Trim(DtCacheImagenes.Rows(U).Item("imagen").ToString)
            NombreImagen = Right(imagen, Len(imagen) - imagen.LastIndexOfAny("\/".ToCharArray) - 1)
            NombreImagen = nombrearticulo & " - " & Left(NombreImagen, Len(NombreImagen) - 4)
            myLog("Subiendo imagen " & NombreImagen, True, True)

            'Miramos si hay fichero
            If Dir(imagen) <> "" And imagen <> "" Then
                Try

                    'Preparamos información
                    Dim ImprimirImagen As New PictureBox
                    ' Loading into a PictureBox checks that the file is a readable image. If it
                    ' fails, the catch below logs it and the loop moves on to the next picture.
                    ImprimirImagen.Load(imagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    If Not modoConsola Then Form1.PictureBox1.Load(imagen.Replace("\"c, IO.Path.DirectorySeparatorChar))

                    'La fecha en el eShop no está con mucho sentido (String) y no es comparable con la de la BBDD
                    FechaImagenActual = IO.File.GetLastWriteTime(imagen)
                    ' Builds a 14-digit yyyyMMddHHmmss text, with every part after the year padded
                    ' to two digits.
                    FechaParaSQL = Year(FechaImagenActual) & Right("0" & Month(FechaImagenActual), 2) & Right("0" & Microsoft.VisualBasic.DateAndTime.Day(FechaImagenActual), 2) &
                        Right("0" & Hour(FechaImagenActual), 2) & Right("0" & Minute(FechaImagenActual), 2) & Right("0" & Second(FechaImagenActual), 2)

                    If ImprimirImagen.Image.Width > 0 Then
                        ' IdImagen is reset to "0" so that the test below inserts a new row unless
                        ' an existing one was found.
                        IdImagen = "0"

                        ' borramos el registro ficticio creado como posible imagen principal 

                        If RowsImagenMysql.Count > 0 Then RowsImagenMysql(0).Delete()

                        ' Buscar existente ya en Mysql
                        RowsImagenMysql = DtImagenesMysql.Select("id_product=" & (IdArticulo).ToString & " and position=" & DtCacheImagenes.Rows(U).Item("position").ToString)

                        'Comprobamos si existe en la base de datos (lo habitual)
                        If RowsImagenMysql.Count > 0 Then
                            myLog("Ya existe linea de imagen en el servidor de datos", True, True)
                            IdImagen = Trim(RowsImagenMysql(0).Item("id_image").ToString)
                            FechaImagenMysql = Trim(RowsImagenMysql(0).Item("fecha"))

                            'Aquí, o eliminamos todas las imp anteriores, o miramos si el que está en mysql es la principal y se ha cambiado
                            'y borramos todos los que haya (puede haber varios "default") o borramos todas las que antes fueran default.
                            myLog("Si existe imagen y posicion comprobamos cover", True, True)
                            ' The write times are compared as text. Either a new write time or a
                            ' changed cover flag rewrites the row, found by product and position
                            ' rather than by image id.
                            If FechaImagenActual.ToString <> FechaImagenMysql.ToString Or
                                DtCacheImagenes.Rows(U).Item("cover").ToString <> RowsImagenMysql(0).Item("cover").ToString Then
                                myeShop.updateProductImageCover(DtCacheImagenes.Rows(U).Item("cover").ToString, FechaParaSQL, IdArticulo, DtCacheImagenes.Rows(U).Item("position").ToString)
                            End If

                            myLog("Si existe imagen y posicion comprobamos legend", True, True)
                            If Trim(DtCacheImagenes.Rows(U).Item("legend").ToString) <> Trim(RowsImagenMysql(0).Item("legend").ToString) Then
                                myeShop.updateProductImageLegend(IdImagen, NombreImagen, Id_lang_Principal)
                            End If

                            ' Deleting the matched row hides it from later Select calls. A
                            ' following picture at the same position therefore can't match it
                            ' again.
                            RowsImagenMysql(0).Delete()
                        Else
                            'Si no existe la imagen en la tabla de imágenes del ArtículoMysql..
                            FechaImagenMysql = Now
                        End If

                        'IdImagen será 0 en el caso de insertar, ya que en caso de duplicarse, se queda con el valor anterior, y NO vale 0.
                        If IdImagen = 0 Then
                            myLog("Añadimos linea de imagen en el servidor de datos", True, True)
                            myLog("IMG DB VER " & VersionBBDD.ToString, True, True)
                            Dim valor_cover As String
                            ' A picture that isn't the cover is inserted with the text NULL, not
                            ' 0.
                            If DtCacheImagenes.Rows(U).Item("cover").ToString = 1 Then
                                valor_cover = "1"
                            Else
                                valor_cover = "NULL"
                            End If
                            IdImagen = myeShop.insertProductImage(IdArticulo, DtCacheImagenes.Rows(U).Item("position").ToString, valor_cover, FechaParaSQL)

                            myeShop.updateProductImageLegend(IdImagen, NombreImagen, Id_lang_Principal)

                        End If

                        'Tratamiento, si procede, de nombres de la imagen en distintos idiomas (solo tenemos la principal)
                        If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then myeShop.getTablaIdiomasImagenesMysql.Fill(DtIdiomasImagen)
                        For X = 0 To DtIdiomasImagen.Rows.Count - 1

                            If PararProceso = True Then Exit Sub


                            ' Language caption rows whose existe flag isn't 1 are removed from the
                            ' shop.
                            If Not DtIdiomasImagen.Rows(X).Item("existe") = 1 Then
                                myeShop.delImageLang(Trim(DtIdiomasImagen.Rows(X).Item("id_image")), Trim(DtIdiomasImagen.Rows(X).Item("id_lang")))
                            End If
                        Next
                        myLog("Borramos lineas del listado de imagenes de producto obsoletas", True, True)

                        ' RowsIdiomas and the format rows below are kept between calls and worked
                        ' out only once. Later changes to the language or format tables aren't
                        ' seen until they are reset.
                        If RowsIdiomas Is Nothing Then RowsIdiomas = TablaIdiomas.Select("id_lang_tabla>0 and id_lang_tabla<>" & Id_lang_Principal)
                        If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And RowsIdiomas.Count > 0 Then
                            myLog("comprobamos otros idiomas de las imagenes", True, True)
                            For P As Integer = 0 To RowsIdiomas.Count - 1
                                RowsIdiomasImagen = DtIdiomasImagen.Select("id_image=" & IdImagen & " and id_lang=" & RowsIdiomas(P).Item("id_lang_tabla").ToString & "")

                                ' Every other language gets the same caption as the main language,
                                ' whether or not a row for it was found.
                                myeShop.updateProductImageLegend(IdImagen, NombreImagen, RowsIdiomas(P).Item("id_lang_tabla").ToString)
                                If RowsIdiomasImagen.Count <> 0 Then
                                    RowsIdiomasImagen(0).Item("existe") = 1
                                End If
                            Next
                        End If

                        'Tratamiento de las imágenes a subir según configuración de imágenes de Prestashop (original + formatos)
                        Dim NombreSubirPS, RutaSubirPS As String
                        NombreSubirPS = ""
                        RutaSubirPS = ""
                        If DtTipoImagen.DataSet Is Nothing Then PrepararRowsTipoImagen(DtTipoImagen)
                        If RowsTipoImagen Is Nothing Then RowsTipoImagen = DtTipoImagen.Select("products=1")

                        If RowsTipoImagen.Count > 0 Then

                            myLog("Subimos la imagen original", True, True)

                            Try
                                RutaSubirPS = "/"
                                ' Each digit of the image id becomes one folder level, following
                                ' the img/p layout of the shop. For example, id 123 gives
                                ' "/1/2/3/" and "/1/2/3/123.jpg".
                                For G = 0 To IdImagen.ToString.Length - 1
                                    RutaSubirPS = RutaSubirPS & IdImagen.ToString.Chars(G) & "/"
                                Next
                                NombreSubirPS = RutaSubirPS & IdImagen & ".jpg"

                                ' A path missing from the remote listing may lack its folders, so
                                ' they are created before the upload.
                                rowImages = TablaImagenes.Rows.Find(NombreSubirPS)
                                If IsNothing(rowImages) Then
                                    CrearCarpetasFtp(RutaSubirPS, TablaDirectorios)
                                End If
                                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                    mySFtp.uploadFiles("/img/p/" & NombreSubirPS, imagen)
                                Else
                                    myFtp.UploadFile("/img/p/" & NombreSubirPS, imagen, True)
                                End If
                            Catch ex As Exception
                                ' A failed upload of the original is only logged. The resized
                                ' formats are still tried.
                                myLog("Error subiendo imagen original" & ex.ToString, True, True)
                            End Try


                            myLog("validamos cada imagen segun image_type", True, True)

                            ' el nombre de la imagen sería el nombre de la foto original añadiendo el nombre del tamaño.
                            For I = 0 To RowsTipoImagen.Count - 1
                                myLog("      imagen tipo " & Trim(RowsTipoImagen(I).Item("Name")), True, True)
                                If PararProceso = True Then Exit Sub

                                RutaSubirPS = "/"
                                For G = 0 To IdImagen.ToString.Length - 1
                                    RutaSubirPS = RutaSubirPS & IdImagen.ToString.Chars(G) & "/"
                                Next

                                ' Format files sit in the same folder as the original, with "-"
                                ' and the trimmed type name added. For example, id 123 with a type
                                ' named "small" gives "/1/2/3/123-small.jpg".
                                NombreSubirPS = RutaSubirPS & IdImagen & "-" & Trim(RowsTipoImagen(I).Item("Name")) & ".jpg"
                                ' With an empty listing every format is treated as not uploaded,
                                ' and its folders are created.
                                If TablaImagenes.Rows.Count = 0 Then
                                    'Creamos las carpetas que hagan falta para que exista el fichero
                                    CrearCarpetasFtp(RutaSubirPS, TablaDirectorios)
                                    rowImages = Nothing
                                Else
                                    rowImages = TablaImagenes.Rows.Find(NombreSubirPS)
                                    If IsNothing(rowImages) Then CrearCarpetasFtp(RutaSubirPS, TablaDirectorios)
                                End If


                                ' Upload when the file isn't in the listing, or when the write
                                ' time differs from the stored one. For a picture new to the
                                ' database, FechaImagenMysql was set to Now, so it is uploaded
                                ' anyway.
                                If IsNothing(rowImages) Or FechaImagenActual.ToString <> FechaImagenMysql.ToString() Then

                                    myLog("Subiendo imagen por ftp: " & NombreSubirPS, True, True)


                                    ' no insistimos mucho en si exlste o no ya que si cambiaa la fecha es q algo se ha modificado... actualizamos en todo caso

                                    'Formatos proporcionales y cuadros.
                                    '1º) Averiguamos dimensiones confirmando qué es antes en la original
                                    ImagenOriginal = Drawing.Image.FromFile(imagen.Replace("\"c, IO.Path.DirectorySeparatorChar))
                                    ' Fit the picture inside the format box without distortion.
                                    ' Worked example: an 800x600 original has a ratio of 1.333.
                                    ' For a 250x250 format, Alto = CInt(250 / 1.333) = 188, which
                                    ' fits, so the width rules: 250x188. A 600x800 original (ratio
                                    ' 0.75) gives Alto = 333, which is too tall, so the height
                                    ' rules: Alto 250 and Ancho = CInt(187.5) = 188.
                                    CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height

                                    'Obtenemos ancho y alto esperado
                                    AnchoEsperado = RowsTipoImagen(I).Item("width")
                                    AltoEsperado = RowsTipoImagen(I).Item("height")

                                    'Comparamos ratios
                                    Alto = CInt(AnchoEsperado / CoeficienteAnchoAlto)
                                    If Alto > AltoEsperado Then
                                        'Alto manda
                                        Alto = AltoEsperado
                                        Ancho = CInt(Alto * CoeficienteAnchoAlto)
                                    Else
                                        'Ancho manda
                                        Ancho = AnchoEsperado
                                    End If

                                    'Si problemas con medidas, mirar Image.GetThumbnailImage
                                    ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                                    'Calidad de imagen de Alta Calidad
                                    ProcesarImagen = Graphics.FromImage(ImagenTratada)
                                    ' The bitmap always has the full format size. The white fill
                                    ' becomes the border around a picture that doesn't fill the
                                    ' box.
                                    ProcesarImagen.Clear(Color.White)
                                    ProcesarImagen.CompositingQuality = Drawing.Drawing2D.CompositingQuality.HighQuality
                                    ProcesarImagen.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
                                    ProcesarImagen.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                                    ' The margins centre the fitted picture. In the 250x188 case,
                                    ' MargenSuperior = CInt(62 / 2) = 31 and MargenIzquierda = 0.
                                    ' The watermark positions below add these margins, so they
                                    ' must be worked out first.
                                    MargenIzquierda = CInt((AnchoEsperado - Ancho) / 2)
                                    MargenSuperior = CInt((AltoEsperado - Alto) / 2)
                                    ImageRectangle = New Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)
                                    ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)

                                    'Marca de agua
                                    If RecuperarValoresConfiguracion("MarcaAgua", False).ToString = "True" And Not DtCacheImagenes.Rows(U).Item("linea").ToString = 100 Then
                                        ' The watermark is never drawn on pictures whose Linea is
                                        ' 100.
                                        Try
                                            If MarcaAgua.CheckBox2.Checked = True Then
                                                myLog("i-b MarcaAgua.CheckBox2.Checked", True, True)
                                                ' solo con Textolibre: añade logo en el centro. El logo viene del directorio del producto
                                                ' en archivo ficha.gif y se dibuja tal cual en el CENTRO,
                                                ' el texto en NEGRO con la fuente indicada del ANCHO de la imagen de 0,7 de su tamaño en pixels
                                                FuenteMarcaAguaImagenes = New Font(MarcaAgua.Label1.Font.Name, Int((Ancho * MarcaAgua.Label1.Font.SizeInPoints / (MarcaAgua.GroupBox3.Width)) * 1.3), MarcaAgua.Label1.Font.Style, GraphicsUnit.Pixel)
                                                ' The preview position is mapped onto the drawn
                                                ' area, not the whole bitmap, and then shifted by
                                                ' the margins.
                                                PosicionMarcaAguaX = CInt(MargenIzquierda + MarcaAgua.Label1.Location.X * Ancho / MarcaAgua.GroupBox3.Width)
                                                PosicionMarcaAguaY = CInt(MargenSuperior + MarcaAgua.Label1.Location.Y * Alto / (MarcaAgua.GroupBox3.Height))
                                                ProcesarImagen.DrawString(TextoMarcaAguaImagenes, FuenteMarcaAguaImagenes, DrawBrushMarcaAguaImagenes, New Point(PosicionMarcaAguaX, PosicionMarcaAguaY), DrawFormatMarcaAguaImagenes)
                                            End If
                                            If MarcaAgua.CheckBox1.Checked = True Then
                                                myLog("i-b NO MarcaAgua.CheckBox2.Checked", True, True)
                                                PosicionMarcaAguaX = CInt(MargenIzquierda + MarcaAgua.PictureBox1.Location.X * Ancho / (MarcaAgua.GroupBox3.Width))
                                                PosicionMarcaAguaY = CInt(MargenSuperior + MarcaAgua.PictureBox1.Location.Y * Alto / (MarcaAgua.GroupBox3.Height))
                                                TamanoMarcaAguaX = CInt((MarcaAgua.PictureBox1.Width * Ancho / (MarcaAgua.GroupBox3.Width)))
                                                ' The logo height follows from its scaled width, so
                                                ' the logo keeps its own aspect ratio.
                                                TamanoMarcaAguaY = CInt((MarcaAgua.PictureBox1.Height * TamanoMarcaAguaX / (MarcaAgua.PictureBox1.Width)))
                                                ProcesarImagen.DrawImage(MarcaAgua.PictureBox1.Image, PosicionMarcaAguaX, PosicionMarcaAguaY, TamanoMarcaAguaX, TamanoMarcaAguaY)

                                            End If
                                        Catch ex As Exception
                                            ' A watermark failure is only logged, and the picture
                                            ' is still uploaded as drawn so far.
                                            myLog("Error en MarcaAgua " & ex.ToString, True, True)
                                        End Try

                                    End If

                                    'Subimos imagen procesada al ftp
                                    ' subimos el objeto imagen real.
                                    ImagenTratada.Save((Environ("temp") & "\" & "ImagenTratada.jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), GetCodecInfo("image/jpeg"), myEncoderParameters)
                                    ' Every format is saved to the same temporary
                                    ' ImagenTratada.jpg, so the file only holds the format
                                    ' currently being processed.
                                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                        mySFtp.uploadFiles("/img/p/" & NombreSubirPS, Environ("temp") & "\" & "ImagenTratada.jpg")
                                    Else
                                        myFtp.UploadFile("/img/p/" & NombreSubirPS, Environ("temp") & "\" & "ImagenTratada.jpg", True)
                                    End If
                                    ProcesarImagen.Dispose()
                                    ImagenTratada.Dispose()
                                    ImagenOriginal.Dispose()

                                Else
                                    myLog("Ya existe imagen:" & NombreSubirPS, True, True)
                                End If
                                ' Removing the row from the listing leaves only remote files that
                                ' no imported picture matched.
                                If Not IsNothing(rowImages) Then rowImages.Delete()
                            Next
                        End If


                        'Tallas, imágenes de color-talla
                        If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                            myLog("Comprobamos si tiene tallas y colores para imagen de color", True, True)
                            If DtTallasColoresEurowin.Rows.Count > 0 Then

                                myLog("Comprobamos si es imagen de color ('" & UCase(NombreImagen) & "')", True, True)
                                ' A picture is a colour picture when its caption contains
                                ' Codigo#NombreColor or Codigo#Color. For example, the caption
                                ' "Shirt - ABC#RED front" matches Codigo ABC with NombreColor or
                                ' Color RED. Chr(37) is the % wildcard.
                                RowsImagenColor = DtTallasColoresEurowin.Select("'" & NombreImagen.Replace("'", "''") & "' like ('%'+trim(Codigo)+'#'+trim(NombreColor)+'%') or '" &
                                        NombreImagen.Replace("'", "''") & "' like ('" & Chr(37) & "' +trim(Codigo)+'#'+trim(Color)+'" & Chr(37) & "')")

                                If RowsImagenColor.Count = 0 Then
                                    myLog("No es imagen de color ('" & UCase(NombreImagen) & "')", True, True)
                                Else
                                    myLog("Coincidencia con color ('" & UCase(NombreImagen) & "')", True, True)
                                End If

                                For B = 0 To RowsImagenColor.Count - 1

                                    'Si es imagen de color, obtenemos el id de producto atributo
                                    Dim myIdProductoAtributo As Integer = RowsImagenColor(B).Item("id_product_attribute")
                                    myLog("Encuentro el ID para la imagen " & NombreImagen & ". El myIdProductoAtributo=" & myIdProductoAtributo, True, True)


                                    'Si no existe relación, la añadimos.
                                    RowsColor = DtImagenesTallasColores.Select("id_product_attribute=" & myIdProductoAtributo.ToString & " and id_image=" & IdImagen)
                                    ' Marking existe = 1 keeps the existing colour link out of the
                                    ' cleanup that follows.
                                    If RowsColor.Count > 0 Then
                                        RowsColor(0).Item("existe") = 1
                                    Else
                                        myLog("Insertando imagen de color '" & UCase(NombreImagen) & "' para talla '" & RowsImagenColor(B).Item("talla") & "'", True, True)
                                        myeShop.insertProductAttributeImage(myIdProductoAtributo, IdImagen)
                                    End If

                                Next
                            Else
                                myLog("No hay tallas y colores. No es necesario relacionar imagen con ninguno.", True, True)
                            End If

                            'Quitamos imágenes relacionadas con atributo de productos que no se correspondan con ninguna imagen importada.
                            RowsColor = DtImagenesTallasColores.Select("id_product=" & IdArticulo & " and id_image=" & IdImagen & " and existe=0")
                            If RowsColor.Count > 0 Then
                                For B = 0 To RowsColor.Count - 1
                                    Dim myIdProductoAtributo As Integer = RowsColor(B).Item("id_product_attribute")
                                    If RowsColor(B).Item("existe") = 0 Then
                                        myLog("Borrando imagen de atributo. id_product_attribute=" & myIdProductoAtributo & " and id_image=" & RowsColor(B).Item("id_image"), True, True)
                                        myeShop.deleteProductAttributeImage(myIdProductoAtributo, RowsColor(B).Item("id_image"))
                                    End If
                                Next
                            End If

                        End If

                    End If

                Catch ex As Exception
                    ' Any failure for one picture is logged, and the loop goes on with the next
                    ' one.
                    myLog("Error importando imagen: " & ex.ToString, True, True)
                End Try
            End If

        Next

    End Sub


End Module
