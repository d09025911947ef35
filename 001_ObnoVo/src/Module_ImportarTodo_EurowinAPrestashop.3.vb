Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Module Module_ImportarTodo_EurowinAPrestashop

    ''' <summary>
    ''' The caller must already have moved RsSubir onto a row, since every field is read through
    ''' Item without calling Read here. A closed reader or one with no rows makes the method return
    ''' before anything is touched. The reader is neither advanced nor closed by this method.
    ''' </summary>
    Public Sub ImportarArticulo(RsSubir As SqlDataReader)
        If RsSubir.IsClosed Or Not RsSubir.HasRows Then Exit Sub
        Dim FechaActua As String
        Dim PvpArticulo, PvpHArticulo As Double
        Dim PesoArticulo As Double
        Dim StockSubirArticulo As Double
        Dim IvaArticulo As Double
        Dim AnchoArticulo, AltoArticulo, FondoArticulo As Double
        Dim PuntosArticulo As Double
        Dim ReciclajeArticulo As Double
        Dim DisponibleVenta, PedidosSinStock As Integer
        Dim Additional_Shipping_Cost As Double
        Dim mostrarPrecio As Integer
        Dim Unicaja As Double
        Dim TextoArticulo() As String
        Dim RowsCat() As DataRow
        Dim NombreArticulo As String
        Dim InsertarProducto As Boolean
        Dim ObservacionCaract As String
        Dim ObservacionCompleta As String
        Dim RowsIva(), RowsReservas(), RowsValoresCaract(), RowsAdjuntos(), RowsPreciosTallas(), RowsOfertas(), RowsTallasColores2(), RowsIdiomas2(), RowsProductos() As DataRow
        Dim PvpPromo, PvpHPromo As Double
        Dim PvpPromoSub, PvpPromoSumar, PvpPromo1_5, PvpPromoAtributo As Double
        Dim PvpAtributo, PvpAtributoSumar As Double
        Dim DescuentoOFerta, DescuentoAplicado As Double
        Dim TarifaAIVA As Boolean
        Dim IdAtributo As String
        Dim DisponibleVendre As Integer
        ' Remains Nothing when the article is not in DtArticulos. Later steps test it with
        ' IsNothing to force the short-description update for new products and to skip deleting
        ' the cached row.
        Dim dataRowArticulo As DataRow = Nothing
        Dim Fecha_Disponibilidad As String
        Dim FechaDisponibilidad As Date
        Dim Diasentrega As Integer
        Dim NombreArticulo1_5, Observacion1_5, ObservacionCor1_5, UrlAmigable1_5, Meta_Titulo1_5, Meta_Keywords1_5, Meta_Descripcion1_5, TextoDisponible1_5, TextoNoDisponible1_5, ObservacionIdioma As String

        NombreArticulo = ""
        ' Local and filled fresh on each call with the product-feature links, so the "existe"
        ' marks set on it only apply to this article.
        Dim DtProductosFeatures As New DataTable
        ' CaseSensitive makes every Select on this table compare text exactly, so a feature value
        ' that differs from a cached one only in letter case is treated as a new value and
        ' inserted.
        Dim DtFeaturesValue As New DataTable With {.CaseSensitive = True}

        Try


            'PASO 1 - montamos la fecha 
            If RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True" Then
                ' Builds "yyyy-MM-dd HH:mm:ss" from fechaalta by taking each part separately and
                ' padding it with Right("0" & n, 2). Month 3 becomes "03"; month 11 gives "011"
                ' and Right keeps "11". The year is not padded.
                FechaActua = Year(RsSubir.Item("fechaalta").ToString) & "-" & Right("0" & Month(RsSubir.Item("fechaalta").ToString), 2) & "-" & Right("0" & Day(RsSubir.Item("fechaalta").ToString), 2) & " " & Right("0" & Hour(RsSubir.Item("fechaalta").ToString), 2) & ":" & Right("0" & Minute(RsSubir.Item("fechaalta").ToString), 2) & ":" & Right("0" & Second(RsSubir.Item("fechaalta").ToString), 2)
            Else
                ' Without FechaEurowin the article is stamped with the shared FechaActualizacion
                ' instead of its own creation date.
                FechaActua = FechaActualizacion
            End If

            'paso 2-sacamos el nombre del articulo
            NombreArticulo = Trim(RsSubir.Item("nombre").ToString)

            'componente escandallo. Le quitamos la L- del inicio
            If UCase(Left(NombreArticulo, 2)) = "L-" Then NombreArticulo = Right(NombreArticulo, Len(NombreArticulo) - 2)
            ' The prefix checks run one after another on the already trimmed name. "L-" is removed
            ' first and a remaining "L1-", "L2-" or "L3-" is removed next, so "L-L2-Mesa" ends as
            ' "Mesa". UCase makes the comparison ignore letter case.
            If UCase(Left(NombreArticulo, 3)) = "L1-" Then NombreArticulo = Right(NombreArticulo, Len(NombreArticulo) - 3)
            If UCase(Left(NombreArticulo, 3)) = "L2-" Then NombreArticulo = Right(NombreArticulo, Len(NombreArticulo) - 3)
            If UCase(Left(NombreArticulo, 3)) = "L3-" Then NombreArticulo = Right(NombreArticulo, Len(NombreArticulo) - 3)

            ' With Minuscula the name keeps only its first character in upper case and the rest in
            ' lower case, so "MESA ROBLE" becomes "Mesa roble". The same rule is applied later to
            ' the short description, feature values and translations.
            If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then NombreArticulo = UCase(Left(Trim(NombreArticulo), 1)) & LCase(Right(Trim(NombreArticulo), Len(Trim(NombreArticulo)) - 1))
            ' The friendly URL is taken from the lowercased name at this point, before the
            ' character replacements below. Those replacements therefore change only the stored
            ' name and not UrlAmigable.
            UrlAmigable = Normalizar(LCase(Trim(NombreArticulo)))

            ' The four characters Chr(145) to Chr(148) all become a plain apostrophe in the
            ' product name. The description later gets the same treatment plus one more
            ' replacement.
            NombreArticulo = Replace(NombreArticulo, Chr(145), "'")
            NombreArticulo = Replace(NombreArticulo, Chr(146), "'")
            NombreArticulo = Replace(NombreArticulo, Chr(147), "'")
            NombreArticulo = Replace(NombreArticulo, Chr(148), "'")


            'PASO 3 - Sacamos el minimal de unidades
            If RecuperarValoresConfiguracion("MinimoUnidades", False).ToString = "True" Then
                ' Unicaja is read only when MinimoUnidades is enabled; otherwise it starts at 0.
                Unicaja = RsSubir.Item("Unicaja").ToString
            Else
                Unicaja = 0
            End If
            ' A zero minimum, including the disabled case, becomes 1. The minimal_quantity sent to
            ' the shop is therefore 1 unless the ERP supplies another non-zero value.
            If Val(Unicaja) = 0 Then Unicaja = 1

            '4-Validamos stock. Si no tiene, la variable StockSubirArticulo es igual a 0
            If Trim(RsSubir.Item("stockultimo").ToString & " ") = "" Then
                StockSubirArticulo = 0
            Else
                StockSubirArticulo = RsSubir.Item("stockultimo").ToString
            End If

            ' The flag arrives as text, either ".T." or "TRUE" in any letter case. Either one
            ' yields DisponibleVenta = 1, which is later compared with available_for_order and
            ' passed to updateProduct.
            If Trim(UCase(RsSubir.Item("No_Boton_Venta").ToString)) = ".T." Or Trim(UCase(RsSubir.Item("No_Boton_Venta").ToString)) = "TRUE" Then
                DisponibleVenta = 1
            Else
                DisponibleVenta = 0
            End If

            'Nos quedamos suelto que es un componente de escandallo 
            If RsSubir.Item("lcolor") = 1 Then
                ' When lcolor is 1 the product-level stock is forced to 0. Stock for size/colour
                ' combinations, when that step runs, is read from each combination row instead.
                StockSubirArticulo = 0
            End If


            '6_Determinamos el codigo de barras del producto. 
            Dim RsLibre As SqlDataReader = myERP.getERP_CodigoBarrasArticulo(Trim(RsSubir.Item("codigo").ToString))

            Try
                ' Only the first barcode row is used. CodigoBarras is what the shop stores as
                ' ean13. CodigoBarrasBusqueda keeps the full, untruncated ERP value for
                ' supplier_reference and the search words, even when NoMostrarBarras hides the
                ' EAN.
                If RsLibre.Read Then
                    If RecuperarValoresConfiguracion("NoMostrarBarras", False).ToString() = "False" Then

                        ' The barcode is cut to 13 characters before any check.
                        CodigoBarras = Left(Trim(RsLibre.Item("barras").ToString), 13)
                        If RecuperarValoresConfiguracion("ComprobarEAN", False).ToString() = "True" Then
                            ' With ComprobarEAN a value that is not numeric or that contains "+"
                            ' is dropped. A 12-character value is replaced by what CalcularEan
                            ' returns for it. Any other length is kept only when CalcularEan of
                            ' its first 12 characters reproduces it exactly; otherwise it is
                            ' cleared.
                            If Not IsNumeric(CodigoBarras) Or InStr(CodigoBarras, "+") > 0 Then
                                CodigoBarras = ""
                            Else
                                If CodigoBarras.Length = 12 Then
                                    CodigoBarras = CalcularEan(Left(CodigoBarras, 12))
                                Else
                                    If CodigoBarras <> CalcularEan(Left(CodigoBarras, 12)) Then
                                        CodigoBarras = ""
                                    End If
                                End If
                            End If
                        End If

                    Else
                        CodigoBarras = ""
                    End If
                    CodigoBarrasBusqueda = Trim(RsLibre.Item("barras").ToString)
                Else
                    CodigoBarras = ""
                    CodigoBarrasBusqueda = ""
                End If
            Catch ex As Exception
                myLog("Error en codigoBarrasArticulo." + ex.ToString, True, True)
            End Try
            ' Closing here, outside the Try, releases the reader even when reading the barcode
            ' failed, before RsLibre is reused for the next query.
            RsLibre.Close()


            myLog("Precio principal articulo: " & RsSubir.Item("codigo").ToString, True, True)
            Try
                ' Prices come from getERP_pvp_pvpr only when TallaColorPrecio is on, lcolor
                ' converts to True and actua_colo equals 2. And does not short-circuit, so all
                ' three fields are read every time. ArticuloPrecioTallaColor, set here, also
                ' selects the per-tariff price query and enables the per-attribute price step in
                ' the tariff loop.
                If RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString() = "True" And RsSubir.Item("lcolor").ToString And RsSubir.Item("actua_colo").ToString = 2 Then
                    ArticuloPrecioTallaColor = True
                    RsLibre = myERP.getERP_pvp_pvpr(RsSubir.Item("codigo").ToString)
                    ' If getERP_pvp_pvpr returns no row, both prices stay at their initial 0.
                    If RsLibre.Read Then
                        PvpArticulo = RsLibre.Item("pvp").ToString
                        PvpHArticulo = RsLibre.Item("pvpr").ToString
                    End If
                    RsLibre.Close()
                Else
                    ArticuloPrecioTallaColor = False
                    'PASO 5-Obtenemos PVP  y PVPH del articulo sin descuento por cliente, ni tarifas
                    PvpArticulo = RsSubir.Item("pvp").ToString
                    PvpHArticulo = RsSubir.Item("pvpr").ToString


                End If

                ' A zero base price turns off show_price in the shop through mostrarPrecio.
                If PvpArticulo = 0 Then
                    mostrarPrecio = 0
                Else
                    mostrarPrecio = 1
                End If

                ' An empty recommended price falls back to the selling price, so both are equal
                ' instead of the recommended price staying 0.
                If PvpHArticulo = 0 Then PvpHArticulo = PvpArticulo

            Catch ex As Exception
                myLog("Error en establecer variable pvp y pvpr." + ex.ToString, True, True)
                ' Any conversion failure leaves both prices at 0 rather than a partial value.
                PvpArticulo = 0
                PvpHArticulo = 0
            End Try

            'PASO 6- OBTENEMOS IVA
            IvaArticulo = RsSubir.Item("iva").ToString

            '--MontamosTablas Tarifas
            DtTarifas = New DataTable()
            ' DtTarifas is rebuilt from the ERP for every article. The same table drives the VAT
            ' check below, the tariff loop for new products and the per-tariff prices of
            ' assemblies.
            myERP.getERP_tarifasDatatable.Fill(DtTarifas)
            ' If the tariff named in TarifaTienda includes VAT, the base price is turned into a
            ' net price: pvp / (1 + iva / 100), rounded to 6 decimals. For example, 121 with iva
            ' 21 gives 100. Without a matching tariff the price is used as it is.
            RowsIva = DtTarifas.Select("codigo='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "'")
            If RowsIva.Count > 0 Then
                If RowsIva(0).Item("iva_inc") = True Then
                    PvpArticulo = Math.Round(PvpArticulo / (1 + (IvaArticulo / 100)), 6)
                End If
            End If
            ' The recommended price gets the same net conversion, but only when a TarifaPVPR is
            ' configured and the row returned by getERP_TarifaPVPR includes VAT.
            If Trim(RecuperarValoresConfiguracion("TarifaPVPR", False).ToString) <> "" Then
                RsLibre = myERP.getERP_TarifaPVPR
                If RsLibre.Read Then
                    If RsLibre.Item("iva_inc") = True Then
                        PvpHArticulo = Math.Round(PvpHArticulo / (1 + (IvaArticulo / 100)), 6)
                    End If
                End If
                RsLibre.Close()
            End If

            '---PASO 8.- OBTENEMOS PESO
            If Trim(RsSubir.Item("pesoprestashop").ToString) <> "" Then
                ' Weight is taken from the first non-blank of pesoprestashop, peso and PesoCat,
                ' else 0. Prefixing "0" makes a non-numeric text give 0. Val reads "." as the
                ' decimal point and stops at the first other character, so "1.5" gives 1.5 but
                ' "1,5" gives 1.
                PesoArticulo = Val(0 & Trim(RsSubir.Item("pesoprestashop").ToString))
            Else
                If Trim(RsSubir.Item("peso").ToString) <> "" Then
                    PesoArticulo = Val(0 & Trim(RsSubir.Item("peso").ToString))
                Else
                    If Trim(RsSubir.Item("PesoCat").ToString) <> "" Then
                        PesoArticulo = Val(0 & Trim(RsSubir.Item("PesoCat").ToString))
                    Else
                        PesoArticulo = 0
                    End If
                End If
            End If

            ' Dimensions are read only when the module flags TieneAnchoArticulo, TieneAltoArticulo
            ' and TieneFondoArticulo are set. Otherwise they stay 0 and their change checks below
            ' are skipped.
            If TieneAnchoArticulo Then
                AnchoArticulo = Val(0 & Trim(RsSubir.Item("ancho").ToString))
            End If
            If TieneAltoArticulo Then
                AltoArticulo = Val(0 & Trim(RsSubir.Item("alto").ToString))
            End If
            If TieneFondoArticulo Then
                FondoArticulo = Val(0 & Trim(RsSubir.Item("fondo").ToString))
            End If

            '---PASO 9-  OBTENEMOS LOS PUNTOS
            PuntosArticulo = Val(0 & Trim(RsSubir.Item("puntos").ToString))

            ' Reservar sets out_of_stock to 1, and the change check below compares the cached
            ' out_of_stock with this value.
            If RecuperarValoresConfiguracion("Reservar", False).ToString = "True" Then
                PedidosSinStock = 1
            Else
                PedidosSinStock = 0
            End If
            ' pverde may arrive as numeric 1 or as a Boolean. Commas are turned into dots because
            ' Val only accepts ".", so "0,25" becomes "00.25" and then 0.25.
            If RsSubir.Item("pverde") = 1 Or RsSubir.Item("pverde") = True Then
                ReciclajeArticulo = Val("0" & Trim(RsSubir.Item("p_importe").ToString.Replace(",", ".")))
            Else
                ReciclajeArticulo = 0
            End If

            'NUEVOS CAMPOS PRESTASHOP 1.6
            Additional_Shipping_Cost = Val("0" & Trim(RsSubir.Item("Additional_Shipping_Cost").ToString.Replace(",", ".")))


            '---PASO 10-Vamos a leer las observaciones adicionales del articulo

            'AÑADIDO 1/3/2010
            Dim intPosicioResposta As Integer = RsSubir.GetOrdinal("observacio")

            ' The observation field is read as raw bytes. GetBytes with a Nothing buffer returns
            ' the total length, a second call copies that many bytes, and code page 1252 decodes
            ' them. A null field or a zero length gives an empty text.
            If Not RsSubir.IsDBNull(intPosicioResposta) Then

                Dim myLongitudObservaciones As Long = 0
                Dim myData() As Byte
                myLongitudObservaciones = RsSubir.GetBytes(intPosicioResposta, 0, Nothing, 0, Int32.MaxValue)
                If myLongitudObservaciones > 0 Then
                    ' ReDim takes an upper bound, so the buffer has one byte more than the length.
                    ' Only the first myLongitudObservaciones bytes are decoded.
                    ReDim myData(myLongitudObservaciones)
                    RsSubir.GetBytes(intPosicioResposta, 0, myData, 0, CType(myLongitudObservaciones, Integer))
                    Dim TextoCodigos As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
                    ObservacionCompleta = TextoCodigos.GetString(myData, 0, CType(myLongitudObservaciones, Integer))
                Else
                    ObservacionCompleta = ""
                End If
            Else
                ObservacionCompleta = ""
            End If

            ' Chr(3) characters are removed before the text is examined.
            ObservacionCompleta = ObservacionCompleta.Replace(Chr(3), "")

            ' Line breaks become "<br/>" only when the text contains none of "<br/>", "</br>",
            ' "<br>" or "<p>" in any case, so text already written as HTML is left alone. CRLF is
            ' replaced before a lone LF, so each CRLF gives one "<br/>". The two-character
            ' sequences "\n" and "\r" written literally are also replaced.
            If InStr(LCase(ObservacionCompleta), "<br/>") = 0 And InStr(LCase(ObservacionCompleta), "</br>") = 0 And InStr(LCase(ObservacionCompleta), "<br>") = 0 And InStr(LCase(ObservacionCompleta), "<p>") = 0 Then
                ObservacionCompleta = Replace(ObservacionCompleta, vbCrLf, "<br/>")
                ObservacionCompleta = Replace(ObservacionCompleta, vbLf, "<br/>")
                ObservacionCompleta = Replace(ObservacionCompleta, "\n", "<br/>")
                ObservacionCompleta = Replace(ObservacionCompleta, "\r", "<br/>")
            End If
            ObservacionCompleta = Replace(ObservacionCompleta, Chr(145), "'")
            ObservacionCompleta = Replace(ObservacionCompleta, Chr(146), "'")
            ObservacionCompleta = Replace(ObservacionCompleta, Chr(147), "'")
            ObservacionCompleta = Replace(ObservacionCompleta, Chr(148), "'")
            ' After the four special quotes become apostrophes, every apostrophe is replaced by
            ' "´", so the stored description contains no single quote.
            ObservacionCompleta = Replace(ObservacionCompleta, "'", "´")

            ' "###" separates the short description (before it) from the long one (after it). A
            ' trailing "###" is cut, a space is appended, and "###" is added when missing, so
            ' Split yields at least two parts. Trace: "Solo" becomes "Solo ###", giving short
            ' "Solo  " and long " ". The long part becomes "<p> </p>" and is then replaced by the
            ' fallback text below. Anything after a second "###" is ignored.
            If Right(Trim(ObservacionCompleta), 3) = "###" Then ObservacionCompleta = Left(Trim(ObservacionCompleta), Len(Trim(ObservacionCompleta)) - 3)
            ObservacionCompleta = ObservacionCompleta & " "
            myLog("Observación articulo: " & RsSubir.Item("codigo").ToString, True, True)
            If InStr(ObservacionCompleta, "###") = 0 Then ObservacionCompleta = ObservacionCompleta & "###"
            TextoArticulo = Split(ObservacionCompleta, "###")
            TextoArticulo(0) = TextoArticulo(0) & " "
            If UBound(TextoArticulo) > 0 Then
                TextoArticulo(1) = TextoArticulo(1) & " "
                ' A single leading carriage return after the separator is dropped from the long
                ' text.
                If Left(TextoArticulo(1), 1) = vbCr Then TextoArticulo(1) = Right(TextoArticulo(1), Len(TextoArticulo(1)) - 1)
                Observacion = TextoArticulo(1)
            Else
                Observacion = " "
            End If

            ObservacionCorta = TextoArticulo(0)
            ' The long description is wrapped in one paragraph before any iframes are added around
            ' it.
            Observacion = "<p>" & Observacion & "</p>"

            RsLibre = myERP.getERP_imagen(Trim(RsSubir.Item("codigo").ToString))
            If RsLibre.HasRows Then
                Do While RsLibre.Read
                    ' Each row from getERP_imagen is embedded as a 200×150 iframe whose src is the
                    ' row's imagen value. With SubirIframe "False" the iframes follow the
                    ' description. Otherwise each one is put in front, so with several rows the
                    ' last one read ends up first.
                    ObservacionCaract = "<iframe width='200' height='150' src='" & Trim(RsLibre.Item("imagen").ToString) & "' frameborder='0' allowfullscreen></iframe>"
                    If RecuperarValoresConfiguracion("SubirIframe", False).ToString = "False" Then
                        Observacion = Observacion & "<p>" & ObservacionCaract & "</p>"
                    Else
                        Observacion = "<p>" & ObservacionCaract & "</p>" & Observacion
                    End If
                Loop
            End If
            RsLibre.Close()

            ' The capital-first rule runs before the reference prefix is added, so "Ref:" is never
            ' lowercased by it.
            If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then ObservacionCorta = UCase(Left(ObservacionCorta, 1)) & LCase(Right(ObservacionCorta, Len(ObservacionCorta) - 1))
            'Fin Observacion

            If UCase(Left(TextoArticulo(0), 3)) = "REF" = False And RecuperarValoresConfiguracion("NoAnadirReferencia", False).ToString = "False" Then
                ' The outer test parses as (first three letters = "REF") = False. The prefix is
                ' added only when the short text does not already start with REF in any case,
                ' NoAnadirReferencia is "False", and the code does not already appear in the text.
                ' For code "A12" and text "Mesa " the result is "Ref: A12.<br/> Mesa ".
                If InStr(ObservacionCorta, Trim(RsSubir.Item("codigo").ToString)) = 0 Then
                    ObservacionCorta = "Ref: " & Trim(RsSubir.Item("codigo").ToString) & ".<br/> " & ObservacionCorta

                End If
            End If


            '------------Tratamiento de las descripciones------------------------
            myLog("Rellenar descripciones", True, True)
            ' An empty long description, including "<p> </p>" once spaces are removed, is replaced
            ' by a fixed sentence. That sentence is built from the raw ERP name, not the cleaned
            ' NombreArticulo.
            If Trim(Observacion) = "" Or Observacion.Replace(" ", "") = "<p></p>" Then
                Observacion = "<p>" & "No existe decripción para el producto: " & Trim(RsSubir.Item("nombre").ToString) & "</p>"
            End If

            ' The short-description fallback applies only when nothing survived above, for example
            ' with NoAnadirReferencia set and no text before "###".
            If (Trim(ObservacionCorta) = "" Or ObservacionCorta.Replace(" ", "") = "<p></p>") Then
                ObservacionCorta = "<p>" & "Referencia: " & Trim(RsSubir.Item("codigo").ToString) & "</p>"
            End If


            '====SEO METAS
            myLog("SEO Metas", True, True)
            Try
                ' When DesactivarSEO is anything but "False", this block assigns nothing.
                ' Meta_Titulo, Meta_Keywords and Meta_Descripcion then keep whatever values those
                ' shared variables already hold when they are compared and uploaded below.
                If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "False" Then
                    ' Title and keywords fall back to the cleaned product name when the ERP fields
                    ' are blank.
                    If Trim(RsSubir.Item("meta_titulo").ToString) <> "" Then
                        Meta_Titulo = Trim(RsSubir.Item("meta_titulo").ToString)
                    Else
                        Meta_Titulo = NombreArticulo
                    End If
                    If Trim(RsSubir.Item("meta_keywords").ToString) <> "" Then
                        Meta_Keywords = Trim(RsSubir.Item("meta_keywords").ToString)
                    Else
                        Meta_Keywords = NombreArticulo
                    End If
                    If Trim(RsSubir.Item("meta_descripcion").ToString) <> "" Then
                        Meta_Descripcion = Trim(RsSubir.Item("meta_descripcion").ToString)
                    Else

                        If RecuperarValoresConfiguracion("AmpliDescrip", False).ToString = "False" Then
                            If Trim(ObservacionCorta) = "" Then
                                Meta_Descripcion = NombreArticulo
                            Else
                                ' The meta description is the short text with HTML tags removed by
                                ' the non-greedy pattern "<.*?>", cut to 250 characters. At this
                                ' point the short text has its "Ref:" prefix but not yet the
                                ' paragraph wrapper or feature logos, so "Ref: A12.<br/> Mesa"
                                ' becomes "Ref: A12. Mesa".
                                Meta_Descripcion = Left(Regex.Replace(Trim(ObservacionCorta), "<.*?>", ""), 250)
                            End If
                        Else
                            If Trim(RsSubir.Item("ampliaciondefinicion").ToString) = "" Then
                                Meta_Descripcion = NombreArticulo
                            Else
                                ' With AmpliDescrip enabled, the extended definition field is used
                                ' instead, with the same tag stripping and 250-character limit.
                                Meta_Descripcion = Left(Regex.Replace(Trim(RsSubir.Item("ampliaciondefinicion").ToString), "<.*?>", ""), 250)
                            End If
                        End If
                    End If
                Else

                End If
            Catch ex As Exception
                myLog("WAR: " + ex.ToString, True, True)
            End Try

            '---------------------------videos de YOUTUBE-------------------------------------------
            myLog("Videos YOUTUBE", True, True)
            'PASO 10 BIS - SI HAY VIDEOS DE YOUTUBE, DEBEMOS SUBIRLO
            RsLibre = myERP.getERP_videosYoutube(Trim(RsSubir.Item("codigo")))
            If RsLibre.HasRows Then
                myLog("Videos youtube de " & RsSubir.Item("codigo").ToString, True, True)
            End If
            Dim Youtube_Videos As String = ""
            Do While RsLibre.Read
                myLog(" " & Trim(RsLibre.Item("imagen").ToString), True, True)
                ' Video URLs are joined with ";;;" in reader order. The resulting string is both
                ' compared with the cached youtube_videos value and sent to updateProduct, so a
                ' change in order also counts as a change.
                If Youtube_Videos = "" Then
                    Youtube_Videos = Trim(RsLibre.Item("imagen").ToString)
                Else
                    Youtube_Videos = Youtube_Videos & ";;;" & Trim(RsLibre.Item("imagen").ToString)
                End If
            Loop
            RsLibre.Close()

            '---------------------------FECHAS DE DISPONIBILIDAD-------------------------------------------
            myLog("Fechas disponibilidad", True, True)

            Diasentrega = 0

            ' Without stock, the availability date is today plus the ERP delivery days; Val gives
            ' 0 for a non-numeric answer. With stock it is the date part of fechaalta, and
            ' Diasentrega stays 0.
            If Val(StockSubirArticulo) <= 0 Then
                Diasentrega = Val(myERP.getERP_diasentrega(Trim(RsSubir.Item("codigo"))))
                FechaDisponibilidad = DateAdd(DateInterval.DayOfYear, Diasentrega, Now.Date)
            Else
                FechaDisponibilidad = RsSubir.Item("fechaalta").ToString
                FechaDisponibilidad = FechaDisponibilidad.Date
            End If
            ' Formatted as "yyyy-MM-dd", with month and day padded to two digits, for
            ' updateProduct.
            Fecha_Disponibilidad = Year(FechaDisponibilidad) & "-" & Right("0" & Month(FechaDisponibilidad), 2) & "-" & Right("0" & Day(FechaDisponibilidad), 2)

            TextoDisponible = Trim(RsSubir.Item("textodisponible").ToString)
            ' Each availability text prefers the article's own field and falls back to the
            ' configured Disponible or NoDisponible value.
            If TextoDisponible = "" Then TextoDisponible = Trim(RecuperarValoresConfiguracion("Disponible", False).ToString)
            TextoNoDisponible = Trim(RsSubir.Item("textoNodisponible").ToString)
            If TextoNoDisponible = "" Then TextoNoDisponible = Trim(RecuperarValoresConfiguracion("NoDisponible", False).ToString)

            ' The out-of-stock text is generated from Diasentrega only when both sources are
            ' blank. An article with stock gets "Disponible en 0 días" here, because the delivery
            ' days are not looked up in that case.
            If TextoNoDisponible = "" Then TextoNoDisponible = "Disponible en " & Diasentrega & " días"

            myLog("Validamos si es nuevo o si ha cambiado algo del articulo", True, True)

            'TESTEAMOS SI ES NUEVO O EXISTE 

            IdArticulo = 0

            Try
                ' Rows.Find searches DtArticulos by its primary key, here the trimmed article
                ' code, and returns Nothing when the code is absent. If the lookup throws before
                ' IdArticulo is read, IdArticulo stays 0 and the article goes down the new-product
                ' path.
                If DtArticulos.Rows.Count > 0 Then
                    dataRowArticulo = DtArticulos.Rows.Find(Trim(RsSubir.Item("codigo")))
                    If Not IsDBNull(dataRowArticulo) And Not IsNothing(dataRowArticulo) Then
                        IdArticulo = Trim(dataRowArticulo.Item("id_product").ToString)
                        myLog("." & "Articulo: " & Trim(RsSubir.Item("codigo")) & " encontrado en Prestashop con ID=" & IdArticulo, True, True)
                    Else
                        myLog("." & "Articulo: " & Trim(RsSubir.Item("codigo")) & " NO encontrado en Prestashop. Insertare nuevo articulo.", True, True)
                    End If
                Else
                    myLog("." & "Articulo: " & Trim(RsSubir.Item("codigo")) & " NO encontrado en Prestashop. Tabla DtArticulos VACIA?. Insertare nuevo articulo.", True, True)

                End If
            Catch ex As Exception
                myLog("ERROR importarCategoriasPrestashop: error intentando encontrar articulo : " & Trim(RsSubir.Item("codigo")) & " encontrado en Prestashop con ID=" & IdArticulo & " :: " & ex.ToString, True, True)
            End Try

            ' Three flags drive the rest. SubirItem sends the product and its main-language texts.
            ' RehacerBusqueda queues the main-language search phrase at the end. InsertarProducto
            ' enables the tariff block, which runs only for products that were not found.
            SubirItem = False
            RehacerBusqueda = False
            InsertarProducto = False

            If IdArticulo = 0 Then
                SubirItem = True
                RehacerBusqueda = True
                myLog("Nuevo Producto", True, True)
                InsertarProducto = True
            Else
                ' date_upd is changed only on the in-memory cached row.
                IdArticulo = Trim(dataRowArticulo.Item("id_product").ToString)
                dataRowArticulo.Item("date_upd") = FechaActualizacion
                ' The creation date is compared only when FechaEurowin is on.
                If RecuperarValoresConfiguracion("FechaEurowin", False).ToString = "True" And Not dataRowArticulo.Item("date_add") = RsSubir.Item("fechaalta").ToString Then
                    SubirItem = True
                    myLog("Modificada fecha de alta del producto", True, True)
                End If
                ' Each check below compares one cached shop column with the value just computed
                ' and sets SubirItem on a difference. Changes to name, keywords, EAN,
                ' supplier_reference, manufacturer or default category also set RehacerBusqueda.
                If Trim(dataRowArticulo.Item("name").ToString) <> Trim(NombreArticulo) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificado nombre", True, True)
                If Not RecuperarValoresConfiguracion("NoUpdtMinQty", False) = "True" And Not dataRowArticulo.Item("minimal_quantity") = Unicaja Then SubirItem = True : myLog("Modificado unicaja o minimal_quantity", True, True)
                If Trim(dataRowArticulo.Item("meta_title").ToString) <> Trim(Meta_Titulo) Then SubirItem = True : myLog("Modificado meta_titulo", True, True)
                If Trim(dataRowArticulo.Item("meta_keywords").ToString) <> Trim(Meta_Keywords) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificado meta_keywords", True, True)
                If Trim(dataRowArticulo.Item("meta_description").ToString) <> Trim(Meta_Descripcion) Then SubirItem = True : myLog("Modificado meta_descripcion", True, True)
                If Trim(dataRowArticulo.Item("youtube_videos").ToString) <> Trim(Youtube_Videos) Then SubirItem = True : myLog("Modificados videos de youtube", True, True)
                ' A changed long description is always logged, but marks the product for upload
                ' only when NoActObserv is "False".
                If Trim(dataRowArticulo.Item("description").ToString) <> Trim(Observacion) Then
                    If RecuperarValoresConfiguracion("NoActObserv", False).ToString = "False" Then
                        SubirItem = True
                    End If
                    myLog("Modificada descripcion larga", True, True)
                End If
                If Trim(dataRowArticulo.Item("ean13").ToString) <> Trim(CodigoBarras) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificado codigo de barras", True, True)
                If Trim(dataRowArticulo.Item("supplier_reference").ToString) <> Trim(CodigoBarrasBusqueda) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificado codigo de barras para busqueda", True, True)
                If Trim(dataRowArticulo.Item("id_manufacturer").ToString) <> Trim(RsSubir.Item("id_manufacturer")) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificado fabricante", True, True)
                If Trim(dataRowArticulo.Item("id_category").ToString) <> Trim(RsSubir.Item("id_category")) Then SubirItem = True : RehacerBusqueda = True : myLog("Modificada categoria predeterminada", True, True)
                If Trim(dataRowArticulo.Item("tipo_iva").ToString) <> Trim(RsSubir.Item("tipo_iva")) Then SubirItem = True : myLog("Modificado tipo iva", True, True)
                ' Visual Basic compares the cached text with a number by converting the text to
                ' Double, so these checks are numeric rather than string comparisons.
                If dataRowArticulo.Item("wholesale_price").ToString <> Val(RsSubir.Item("cost_ult1").ToString) Then SubirItem = True : myLog("Modificado coste del producto", True, True)

                ' A recommended price of 0 or less is never a reason to upload.
                If dataRowArticulo.Item("pvpr").ToString <> Val(PvpHArticulo) And Val(PvpHArticulo) > 0 Then SubirItem = True : myLog("Modificado precio recomendado", True, True)

                If dataRowArticulo.Item("weight").ToString <> PesoArticulo Then SubirItem = True : myLog("Modificado peso", True, True)
                If TieneAnchoArticulo Then
                    If dataRowArticulo.Item("width").ToString <> AnchoArticulo Then SubirItem = True : myLog("Modificado ancho artículo", True, True)
                End If
                If TieneAltoArticulo Then
                    If dataRowArticulo.Item("height").ToString <> AltoArticulo Then SubirItem = True : myLog("Modificado alto artículo", True, True)
                End If
                If TieneFondoArticulo Then
                    If dataRowArticulo.Item("depth").ToString <> FondoArticulo Then SubirItem = True : myLog("Modificado fondo artículo", True, True)
                End If

                If dataRowArticulo.Item("puntos").ToString <> PuntosArticulo Then SubirItem = True : myLog("Modificado puntos del producto", True, True)

                ' minimal_quantity is compared through Val on both sides, so "2" and "2.0" count
                ' as equal.
                If Val(Trim(dataRowArticulo.Item("minimal_quantity").ToString)) <> Val(Unicaja) Then SubirItem = True : myLog("Modificada cantidad minima de compra", True, True)
                If Trim(dataRowArticulo.Item("link_rewrite").ToString) <> Trim(UrlAmigable) Then SubirItem = True : myLog("Modificado url amigable", True, True)
                If Trim(dataRowArticulo.Item("available_now").ToString) <> TextoDisponible Then SubirItem = True : myLog("Modificado texto si disponible. " & Trim(dataRowArticulo.Item("available_now").ToString) & " por " & TextoDisponible, True, True)
                If Trim(dataRowArticulo.Item("available_later").ToString) <> TextoNoDisponible Then SubirItem = True : myLog("Modificado texto no disponible. " & Trim(dataRowArticulo.Item("available_later").ToString) & " por " & TextoNoDisponible, True, True)

                ' An inactive cached product always triggers an upload.
                If Not CBool(dataRowArticulo.Item("active").ToString) Then SubirItem = True : myLog("El producto se debe de reactivar", True, True)

                ' Boolean columns of the cached row read as "True" or "False", so the integer
                ' flags are turned into the same text with IIf before comparing.
                If Not dataRowArticulo.Item("available_for_order").ToString = IIf(DisponibleVenta <> 0, "True", "False") Then SubirItem = True : myLog("Cambiada opcion 'disponible a la venta'", True, True)

                If Not dataRowArticulo.Item("out_of_stock").ToString = PedidosSinStock Then SubirItem = True : myLog("Cambiada opcion 'Cuando no hay stock'", True, True)

                If Not dataRowArticulo.Item("ecotax").ToString = ReciclajeArticulo Then SubirItem = True : myLog("Modificado impuesto de reciclaje", True, True)

                If Not dataRowArticulo.Item("show_price").ToString = IIf(mostrarPrecio <> 0, "True", "False") Then SubirItem = True : myLog("Cambiada opcion 'mostrar precio'", True, True)
                ' indexed must read "True" and visibility must read "both"; any other cached value
                ' forces an upload.
                If Not dataRowArticulo.Item("indexed").ToString = "True" Then SubirItem = True : myLog("Cambiada opcion 'Indexed'", True, True)
                If Not dataRowArticulo.Item("visibility").ToString = "both" Then SubirItem = True : myLog("Cambiada opcion 'Visibility'", True, True)

                'Nuevos modificados
                If Not Val(dataRowArticulo.Item("Additional_Shipping_Cost")) = Additional_Shipping_Cost Then SubirItem = True : myLog("Modificado Additional_Shipping_Cost", True, True)

                If Not Trim(dataRowArticulo.Item("location").ToString) = Trim(RsSubir.Item("ubicacion")) Then SubirItem = True : myLog("Modificada ubicación del producto", True, True)

                ' The availability date matters only for products without stock, matching how
                ' FechaDisponibilidad was chosen above.
                If Val(StockSubirArticulo) <= 0 And dataRowArticulo.Item("available_date").ToString <> FechaDisponibilidad Then
                    SubirItem = True : myLog("Modificada fecha de disponibilidad y no tiene stock", True, True)
                End If

            End If

            ' For a new product, IdArticulo is 0 when updateProduct is called and is replaced with
            ' the id it returns. Categories, prices, combinations, attachments, features and
            ' languages below all depend on this assignment.
            If SubirItem = True Then
                IdCategoria = RsSubir.Item("id_category").ToString
                IdMarca = RsSubir.Item("id_manufacturer").ToString
                Dim idTaxTemp As Integer = CType(RsSubir.Item("id_tax").ToString, Integer)

                Dim codigoArtParaPresta As String = RsSubir.Item("codigo").ToString.Trim
                ' Str uses "." as the decimal separator regardless of culture and puts a leading
                ' space before non-negative numbers, so the cost is sent as text such as " 12.5".
                Dim costString As String = Str(Val(RsSubir.Item("cost_ult1").ToString))
                ' Apostrophes in the location are doubled before it reaches updateProduct.
                Dim ubicacionStr As String = Trim(RsSubir.Item("ubicacion")).Replace("'", "''")


                IdArticulo = myeShop.updateProduct(codigoArtParaPresta, IdArticulo, IdCategoria, IdMarca, idTaxTemp,
                                    FechaActua, PvpArticulo, PvpHArticulo, PedidosSinStock,
                                             StockSubirArticulo, CodigoBarras, CodigoBarrasBusqueda, PesoArticulo, AnchoArticulo, AltoArticulo, FondoArticulo, Unicaja, DisponibleVenta, costString, Youtube_Videos, PuntosArticulo, ReciclajeArticulo, mostrarPrecio, Additional_Shipping_Cost, ubicacionStr, Fecha_Disponibilidad)
                ' Main-language texts are written together with the product, so they are not
                ' rewritten when nothing changed.
                myeShop.updateProductLang(IdArticulo, NombreArticulo, Meta_Keywords, Observacion, Meta_Titulo, Meta_Descripcion, UrlAmigable, TextoDisponible, TextoNoDisponible)

            Else
                myLog("SubirItem es falso. No se detectan cambios en este producto, por lo que no se ha actualizado", True, True)
            End If

            '=======ACTUALIZAMOS CATEGORIAS ASOCIADAS
            Try
                ' Runs for every article, changed or not. All category links of the product are
                ' removed and then recreated from this code's rows in DtProductosCategoriasSubir,
                ' keeping their position. When the table is empty, nothing is removed.
                If DtProductosCategoriasSubir.Rows.Count > 0 Then
                    myeShop.deleteProductCategory("", IdArticulo.ToString)
                    RowsCat = DtProductosCategoriasSubir.Select("codigo='" & Trim(RsSubir.Item("codigo")) & "'")
                    For X As Integer = 0 To RowsCat.Count - 1
                        myeShop.updateProductCategory(RowsCat(X).Item("id_category"), IdArticulo, RowsCat(X).Item("position"))
                    Next
                End If
            Catch ex As Exception
                myLog("Error en actualizar las categorias del articulo. " & ex.ToString, True, True)
            End Try


            '--------------------------------------------TARIFAS----------------------------------------------------
            If InsertarProducto Then
                ' Existing specific prices of the product are cleared before the tariffs are
                ' walked.
                myeShop.cleanupProductSpecificPrice2(IdArticulo)
                myLog("Tarifas del producto:" & RsSubir.Item("codigo"), True, True)
                For Tarifa As Integer = 0 To DtTarifas.Rows.Count - 1
                    ' PararProceso leaves the whole method. The remaining tariffs and every later
                    ' step are skipped, including removal of the cached row.
                    If PararProceso = True Then Exit Sub
                    If DtTarifas.Rows(Tarifa).Item("predet") = 0 Then
                        ' A non-default tariff maps to a group id made of "1" plus the character
                        ' codes of its first and last characters, each padded to three digits. For
                        ' tariff "A1", Asc("A") = 65 gives "065" and Asc("1") = 49 gives "049", so
                        ' the id is "1065049". The default tariff uses "0".
                        IdGrupoTarifa = "1" & Right("0" & Asc(Left(Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString), 1)), 3) & Right("0" & Asc(Right(Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString), 1)), 3)
                    Else
                        IdGrupoTarifa = "0"
                    End If


                    ' The price for this tariff is read from the ERP, and ArticuloPrecioTallaColor
                    ' selects the query variant. A non-zero price is made net when the tariff
                    ' includes VAT. When there is no row at all, PvpPromo becomes 0.
                    RsLibre = myERP.geterp_getPVP(Trim(RsSubir.Item("codigo")), Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString), ArticuloPrecioTallaColor)
                    If RsLibre.Read Then
                        If RsLibre.Item("pvp").ToString <> 0 Then
                            PvpPromo = RsLibre.Item("pvp").ToString
                            If DtTarifas.Rows(Tarifa).Item("iva_inc") = True Then
                                PvpPromo = Math.Round(PvpPromo / (1 + (IvaArticulo / 100)), 6)
                            End If
                        Else
                            PvpPromo = PvpHPromo
                        End If
                    Else
                        PvpPromo = 0
                    End If
                    RsLibre.Close()

                    DisplayAndLog_listbox3("Importamos precios por tallas y colores si está activado y el producto trabaja así")
                    '-------inicio si hay que importar Precios por Tallas y COLORES---------------------------------------------
                    If ArticuloPrecioTallaColor Then
                        Try
                            If Not RsLibre.IsClosed Then RsLibre.Close()
                            RsLibre = myERP.getERP_preciostallasycolores(Trim(RsSubir.Item("codigo")), Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString))
                            Do While RsLibre.Read

                                ' Each row is a size/colour reference with its own price in this
                                ' tariff.
                                PvpAtributo = RsLibre.Item("pvp").ToString

                                ' Apostrophes in the reference are doubled because
                                ' DataTable.Select uses single-quoted literals. Only attributes
                                ' already cached in DtSubirPrecioTallasColores are priced; others
                                ' are logged.
                                RowsPreciosTallas = DtSubirPrecioTallasColores.Select("reference='" & RsLibre.Item("reference").ToString.Replace("'", "''") & "'")
                                If RowsPreciosTallas.Count > 0 Then
                                    myLog("Mirem els preus talles i colors per atribut " & RsLibre.Item("reference").ToString.Replace("'", "''") & "' i tarifa " & RsLibre.Item("tarifa").ToString, True, True)
                                    RowsPreciosTallas(0).Item("existe") = 1

                                    'Miramos si hay una oferta vigente
                                    Dim rslibre3 As SqlDataReader = myERP.getERP_ofertasVigentes(RsSubir.Item("codigo"), Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString))
                                    ' A current offer changes the attribute price. With an offer
                                    ' pvp of 0 the discount applies to the attribute price;
                                    ' otherwise it applies to the offer price. Example: attribute
                                    ' 50, offer pvp 0 and descuento 10 give 45.
                                    If rslibre3.Read Then
                                        myLog("Adequant perque te oferts vigents", True, True)
                                        If rslibre3.Item("pvp").ToString = 0 Then
                                            PvpAtributo = PvpAtributo * (1 - (rslibre3.Item("descuento").ToString / 100))
                                        Else
                                            PvpAtributo = rslibre3.Item("pvp").ToString * (1 - (rslibre3.Item("descuento").ToString / 100))
                                        End If
                                    End If
                                    rslibre3.Close()

                                    ' VAT is removed after the offer is applied, so with a
                                    ' VAT-inclusive tariff the discount is taken on the gross
                                    ' price.
                                    If DtTarifas.Rows(Tarifa).Item("iva_inc") = True Then
                                        PvpAtributo = Math.Round(PvpAtributo / (1 + (IvaArticulo / 100)), 6)
                                    End If

                                    ' The shop stores the attribute as a difference from the
                                    ' tariff price. A net attribute price of 110 against PvpPromo
                                    ' 100 gives +10, which is sent only when the cached price
                                    ' differs.
                                    PvpAtributoSumar = Math.Round(PvpAtributo - PvpPromo, 6)

                                    myLog("Preus son" & RowsPreciosTallas(0).Item("price").ToString & " vs " & PvpAtributoSumar.ToString, True, True)
                                    If Not RowsPreciosTallas(0).Item("price").ToString = PvpAtributoSumar Then
                                        myeShop.updateProductAtribute(RowsPreciosTallas(0).Item("id_product_attribute").ToString, PvpAtributoSumar)
                                    End If


                                    Dim rebreTarifaTmp = RsLibre.Item("tarifa").ToString.Trim
                                    Dim isTarifaATratar = False
                                    Dim idProductAttribute = RowsPreciosTallas(0).Item("id_product_attribute").ToString
                                    Dim idArticuloTmp = IdArticulo

                                    ' Tariffs listed in TarifasExcluir and the shop's own tariff
                                    ' get no specific price here. InStr matches case-insensitive
                                    ' substrings, so a tariff "A" counts as listed when the
                                    ' setting contains "AB".
                                    If InStr(RecuperarValoresConfiguracion("TarifasExcluir", False).ToString.Trim(), rebreTarifaTmp, CompareMethod.Text) > 0 Then isTarifaATratar = True
                                    If rebreTarifaTmp = RecuperarValoresConfiguracion("TarifaTienda", False).ToString Then isTarifaATratar = True

                                    If Not rebreTarifaTmp = "" And Not isTarifaATratar Then
                                        Dim idTarifaPresta As String = myeShop.getGrupodeTarifa(rebreTarifaTmp)
                                        ' Other tariffs get a specific price for this attribute in
                                        ' the group returned by getGrupodeTarifa. It uses the full
                                        ' attribute price rather than the difference, over a fixed
                                        ' validity window.
                                        myeShop.insertProductAttributeSpecificPrice(idProductAttribute, idArticuloTmp, idTarifaPresta, PvpAtributo, 1, "0", "amount", "2020-01-01 00:00:00", "2099-01-01 00:00:00")
                                    End If

                                Else
                                    myLog("Error el atributo no existe!!: " & RsLibre.Item("reference").ToString.Replace("'", "''") & "'", True, True)
                                End If
                            Loop
                            RsLibre.Close()

                        Catch ex As Exception
                            myLog("Error en Importar precios por tallas y colores:" & ex.ToString, True, True)
                        End Try
                    End If

                    ' Closed again here because an exception inside the size/colour block can
                    ' leave the reader open.
                    If Not RsLibre.IsClosed Then RsLibre.Close()
                    'PASO 14-Geramos el Tema de las preferencias en las tarifas 
                    DisplayAndLog_listbox3("Tarifas Reserva: Si no está seleccionado trabajar con tarifa reserva, nos ahorramos el resto")

                    If Not Trim(RecuperarValoresConfiguracion("TarifaReserva", False).ToString()) = "" Then
                        myLog("**** Tarifa Reserva Activada. Tarifa es TarifaReserva=" & Trim(RecuperarValoresConfiguracion("TarifaReserva", False).ToString()), True, True)

                        'SABEMOS SI EL LISTADO QUE ESTAMOS VIENDO, ES EL PRODUCTO DE RESERVA
                        If Trim(RecuperarValoresConfiguracion("TarifaReservaDesde", False).ToString()) = "" Then
                            ' The tariff row that carries the reserve logic is the default one
                            ' (group "0") when TarifaReservaDesde is blank, or else the row whose
                            ' code equals TarifaReservaDesde.
                            If IdGrupoTarifa = "0" Then
                                IdGrupoTarifaReserva = "1"
                            Else
                                IdGrupoTarifaReserva = "0"
                            End If
                        Else
                            If Trim(DtTarifas.Rows(Tarifa).Item("codigo").ToString) = Trim(RecuperarValoresConfiguracion("TarifaReservaDesde", False).ToString()) Then
                                IdGrupoTarifaReserva = "1"
                            Else
                                IdGrupoTarifaReserva = "0"
                            End If
                        End If
                        If IdGrupoTarifaReserva = "1" Then
                            'Precio de oferta inferior?
                            If RsSubir.Item("precioreserva").ToString = 0 Then
                                'No tiene tarifa de reserva
                                myLog("No tiene tarifa de reserva", True, True)
                                ' With no reserve price, the COMPRA and RESERVA attributes created
                                ' before for this product are cleaned up. They are found by the
                                ' code, the "·#·" separator and the suffix, together with the
                                ' product id.
                                RowsReservas = DtTarifasReservas.Select("reference='" & Trim(RsSubir.Item("codigo").ToString) & "·#·COMPRA' and id_product=" & IdArticulo)
                                If RowsReservas.Count > 0 Then
                                    myeShop.cleanupProductAtributeCompra(RowsReservas(0).Item("id_product_attribute"))
                                End If
                                RowsReservas = DtTarifasReservas.Select("reference='" & Trim(RsSubir.Item("codigo").ToString) & "·#·RESERVA' and id_product=" & IdArticulo)
                                If RowsReservas.Count > 0 Then
                                    myeShop.cleanupProductAtributeReserva(RowsReservas(0).Item("id_product_attribute"))
                                End If

                            Else
                                myLog("Si tiene tarifa de reserva", True, True)
                                RsLibre = myERP.getERP_tieneReservas
                                If RsLibre.Read Then
                                    ' The VAT flag of the reserve tariff defaults to True when
                                    ' getERP_tieneReservas returns no row.
                                    TarifaAIVA = RsLibre.Item("iva_inc")
                                Else
                                    TarifaAIVA = True
                                End If
                                RsLibre.Close()

                                ' The base for the reserve difference is PvpPromoAtributo when
                                ' non-zero, else the article's raw pvp. The discount is then
                                ' subtracted as an amount (made net first when the tariff includes
                                ' VAT) or applied as a fraction, so DescuentoAplicado 0.1 leaves
                                ' 90% of the price.
                                If PvpPromoAtributo = 0 Then
                                    PvpPromoSub = RsSubir.Item("pvp").ToString
                                Else
                                    PvpPromoSub = PvpPromoAtributo
                                End If

                                If TipoDescuento = "amount" Then
                                    If DtTarifas.Rows(Tarifa).Item("iva_inc") = True Then
                                        PvpPromoSub = PvpPromoSub - Math.Round(DescuentoAplicado / (1 + (IvaArticulo / 100)), 6)
                                    Else
                                        PvpPromoSub = PvpPromoSub - DescuentoAplicado
                                    End If
                                Else
                                    PvpPromoSub = PvpPromoSub * (1 - DescuentoAplicado)
                                End If

                                ' Left(..., 3) >= "1.5" is a string comparison, so "1.5" and "1.6"
                                ' take this branch and "1.4" does not. Here the reserve price
                                ' becomes PvpPromo1_5 as a net price and the attribute impact is
                                ' 0. In the other branch the impact is the net reserve price minus
                                ' PvpPromoSub: 121 with iva 21 against 90 gives 10.
                                If Left(Trim(VersionBBDD), 3) >= "1.5" Then
                                    'En esta version, el precio es sin IVA
                                    PvpPromoSumar = 0
                                    If TarifaAIVA Then
                                        PvpPromo1_5 = Math.Round(RsSubir.Item("precioreserva").ToString / (1 + (IvaArticulo / 100)), 6)
                                    Else
                                        PvpPromo1_5 = RsSubir.Item("precioreserva").ToString
                                    End If
                                Else
                                    'En esta version, el precio es CON IVA
                                    If TarifaAIVA Then
                                        PvpPromoSumar = Math.Round(RsSubir.Item("precioreserva").ToString / (1 + (IvaArticulo / 100)), 6) - PvpPromoSub
                                    Else
                                        PvpPromoSumar = RsSubir.Item("precioreserva").ToString - PvpPromoSub
                                    End If
                                End If

                                'PASO 15-Creamos el producto COMPRA-RESERVA , sin atributos
                                IdAtributo = 1

                                ' Both reserve attributes are written with the count of matching
                                ' cached rows and, when one matched, its stored id, price or
                                ' weight. The RESERVA attribute carries PvpPromoSumar and the
                                ' product weight, with IdAtributo set to 1.
                                RowsReservas = DtTarifasReservas.Select("reference='" & Trim(RsSubir.Item("codigo").ToString) & "·#·COMPRA' and id_product=" & IdArticulo)
                                myeShop.insertarProductAtributeCompra(RowsReservas.Count, If(RowsReservas.Count > 0, RowsReservas(0).Item("id_product_attribute"), Nothing), IdArticulo, Trim(RsSubir.Item("codigo").ToString), StockSubirArticulo)

                                RowsReservas = DtTarifasReservas.Select("reference='" & Trim(RsSubir.Item("codigo").ToString) & "·#·RESERVA' and id_product=" & IdArticulo)
                                myeShop.insertarProductAtributeReserva(RowsReservas.Count, IdAtributo, IdArticulo, Trim(RsSubir.Item("codigo").ToString), StockSubirArticulo, PvpPromoSumar, PesoArticulo, If(RowsReservas.Count > 0, RowsReservas(0).Item("price"), Nothing), If(RowsReservas.Count > 0, RowsReservas(0).Item("weight"), Nothing))
                                'PASO 13-preciopartiolares

                                If Left(Trim(VersionBBDD), 3) >= "1.5" Then
                                    'En la version 1.5+ en adelante, el precio de oferta va vinculado a la tarifa normal
                                    For ix As Integer = 0 To DtTarifas.Rows.Count - 1
                                        ' Here the default tariff maps to group "1" instead of
                                        ' "0", while other tariffs use the same character-code id
                                        ' as above. Each group gets a specific price of
                                        ' PvpPromo1_5 for attribute 1. A matching cached offer is
                                        ' marked "existe" and its price and id are passed along.
                                        If DtTarifas.Rows(ix).Item("predet") = 0 Then
                                            IdGrupoTarifaReserva = "1" & Right("0" & Asc(Left(Trim(DtTarifas.Rows(ix).Item("codigo").ToString), 1)), 3) & Right("0" & Asc(Right(Trim(DtTarifas.Rows(ix).Item("codigo").ToString), 1)), 3)
                                        Else
                                            IdGrupoTarifaReserva = "1"
                                        End If
                                        RowsOfertas = DtOfertasArticulos.Select("id_product=" & IdArticulo & " and id_group=" & IdGrupoTarifaReserva & " and id_product_attribute=" & IdAtributo)
                                        If RowsOfertas.Count > 0 Then
                                            RowsOfertas(0).Item("existe") = 1
                                        End If
                                        myeShop.insertarProductSpecificPrice(RowsOfertas.Count, If(RowsOfertas.Count > 0, RowsOfertas(0).Item("price"), 0), If(RowsOfertas.Count > 0, RowsOfertas(0).Item("id_specific_price"), Nothing), IdArticulo, PvpPromo1_5, IdAtributo, IdGrupoTarifaReserva, DescuentoOFerta, Oferta_Fecha_in, Oferta_Fecha_fin, 0, "amount", 0, 0)
                                    Next
                                End If
                            End If
                        End If
                    End If
                Next
            End If 'if de si es un producto nuevo



            'PASO 11-COMBINACIONES-TALLAS Y COLORES__________________________________________________________________________________________________________________
            DisplayAndLog_listbox3("Importamos tallas y colores del articulo de la tabla de precios por talla y color")

            ' Combinations are rebuilt from this article's ERP size/colour table. If filling
            ' fails, the table stays empty and the loop below does nothing.
            If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                myLog("Empleno daTallascoloresEurowin per " & RsSubir.Item("codigo").trim, True, True)

                Try
                    'seleccionamos los datos de la TABLA DE Precio tabla_preciost_c
                    DtTallasColoresEurowin.Rows.Clear()
                    DaTallasColoresEurowin = myERP.getTallasyColores(RsSubir.Item("codigo"))
                    DaTallasColoresEurowin.Fill(DtTallasColoresEurowin)

                Catch ex As Exception
                    myLog("Error en determinando Tallas y colores:" & ex.ToString, True, True)
                End Try

                If DtTallasColoresEurowin.Rows.Count > 0 Then
                    myLog("El articulo tiene tallas y colores", True, True)
                End If
                DisponibleVendre = 1
                Dim MismoPvpTallaColor As Boolean = False
                Dim TallaEurowin, ColorEurowin, IDColorEurowin, ReferenciaTallasColor, TarifaTallaColor, PvpTallaColor, PvpTallaColorCreado As String
                Dim StockTallaColor As Integer
                myLog("Articulo " & RsSubir.Item("codigo").trim & " Tiene un total de " & DtTallasColoresEurowin.Rows.Count & " combinaciones de talla y color", True, True)
                For NumeroLinea As Integer = 0 To DtTallasColoresEurowin.Rows.Count - 1

                    TallaEurowin = DtTallasColoresEurowin.Rows(NumeroLinea).Item("talla").ToString.Trim
                    ColorEurowin = DtTallasColoresEurowin.Rows(NumeroLinea).Item("nombrecolor").ToString.Trim
                    IDColorEurowin = DtTallasColoresEurowin.Rows(NumeroLinea).Item("color").ToString.Trim
                    ReferenciaTallasColor = DtTallasColoresEurowin.Rows(NumeroLinea).Item("codigo").ToString.Trim
                    TarifaTallaColor = DtTallasColoresEurowin.Rows(NumeroLinea).Item("tarifa").ToString
                    PvpTallaColor = DtTallasColoresEurowin.Rows(NumeroLinea).Item("pvp").ToString.Trim.Replace(",", ".")
                    StockTallaColor = Val(DtTallasColoresEurowin.Rows(NumeroLinea).Item("StockUltimo").ToString.Trim)

                    'primera linea de la tabla, pondemos disponible para la venta
                    myLog("Comprobamos talla: " & TallaEurowin & " y color: " & ColorEurowin & "(" & IDColorEurowin & ")", True, True)
                    ' Only the first ERP row gets DisponibleVendre = 1; every later one gets 0.
                    ' The value is passed to insertProductAttribute or updateProductAttribute.
                    If NumeroLinea = 0 Then
                        DisponibleVendre = 1
                    Else
                        DisponibleVendre = 0
                    End If

                    'CONTROLAMOS SI EXISTE LA COMBINACION EN LA TABLA TEMPORAL --- 
                    RowsTallasColores = DtTallasColores.Select("id_product=" & IdArticulo & " and reference='" & ReferenciaTallasColor & "·#·" & TallaEurowin & "·#·" & IDColorEurowin & "'")
                    ' Cached combinations are matched by product id and the reference
                    ' "codigo·#·talla·#·color" built from this row.
                    PvpTallaColorCreado = "0"
                    'Buscar pvp de la combinacion
                    If Val(PvpTallaColor) <= 0 Then
                        ' When the combination has no positive price of its own, the article's
                        ' price for the row's tariff is fetched and stored as the attribute price.
                        ' A blank or non-positive result becomes "0".
                        PvpTallaColorCreado = myERP.getERP_getArticlePvp(RsSubir.Item("codigo"), TarifaTallaColor, False) 'busca los PvpTallaColor
                        If PvpTallaColorCreado = "" Or Val(PvpTallaColorCreado) <= 0 Then PvpTallaColorCreado = "0"
                        MismoPvpTallaColor = False
                    Else
                        ' With its own price, PvpTallaColorCreado stays "0" and the price is sent
                        ' as a special price below instead. "12,5" is read as 12.5 after the comma
                        ' swap.
                        MismoPvpTallaColor = True
                    End If


                    ' Commas become dots so the text uses "." as the decimal separator.
                    PvpTallaColorCreado = PvpTallaColorCreado.Replace(",", ".")

                    myLog("a", True, True)
                    If RowsTallasColores.Count = 0 Then
                        myLog("Insertamos talla: " & TallaEurowin & " y color: " & ColorEurowin & "(" & IDColorEurowin & ")", True, True)


                        ' A new combination takes a fresh id from getProductAttributeID, which is
                        ' also stored on the ERP row. Any leftovers under that id are cleaned up
                        ' before inserting.
                        IdAtributo = myeShop.getProductAttributeID()
                        DtTallasColoresEurowin.Rows(NumeroLinea).Item("id_product_attribute") = IdAtributo
                        myeShop.cleanupProductAttribute(IdAtributo)
                        myLog(">> Insertamos Product_attribute.  ", True, True)
                        myeShop.insertProductAttribute(IdAtributo, IdArticulo, ReferenciaTallasColor, TallaEurowin, IDColorEurowin, PvpTallaColorCreado, StockTallaColor, DisponibleVendre)

                        Try
                            ' DtTallasColores is cleared and fully refilled after each insert, so
                            ' a later row with the same reference is found as existing instead of
                            ' being inserted twice.
                            DtTallasColores.Clear()
                            DaTallasColores.Fill(DtTallasColores)
                            RowsTallasColores = DtTallasColores.Select("id_product=" & IdArticulo & " and reference='" & ReferenciaTallasColor & "·#·" & TallaEurowin & "·#·" & IDColorEurowin & "'")
                        Catch ex As Exception
                            myLog("Error refrescant daTallasColores: " & ex.ToString, True, True)
                        End Try
                    Else
                        ' An existing combination is marked "existe", and only its availability,
                        ' stock and price are updated.
                        RowsTallasColores(0).Item("existe") = 1
                        IdAtributo = RowsTallasColores(0).Item("id_product_attribute")
                        DtTallasColoresEurowin.Rows(NumeroLinea).Item("id_product_attribute") = IdAtributo
                        myLog(">> si existe la combinacion, evaluamos los datos de stock", True, True)
                        myeShop.updateProductAttribute(RowsTallasColores(0).Item("id_product_attribute"), DisponibleVendre, StockTallaColor, PvpTallaColorCreado)
                    End If

                    ' A special price is written only for rows with their own price. When tariffs
                    ' are not uploaded, it applies to any tariff other than the shop's. When they
                    ' are, it applies to any tariff not contained in TarifasExcluir.
                    If MismoPvpTallaColor And ((Not Parametres.SubirTarifas And Parametres.TarifaTienda <> TarifaTallaColor) Or
                                (Parametres.SubirTarifas And Not Parametres.TarifasExcluir.Contains(TarifaTallaColor))) Then
                        Dim idTarifaPresta As String = myeShop.getGrupodeTarifa(TarifaTallaColor)
                        myeShop.insertProducteAttributeSpecialPrice(IdArticulo, IdAtributo, PvpTallaColor, idTarifaPresta)
                    End If

                    DisponibleVendre = 0
                Next
            End If 'if de tallas y colores


            'Importamos escandallos como Atributos 
            'solo si viene especificado en los campos adicionales
            'este tipo de articulos no podrán hacerse ni escandallos ni tallas/combinaciones

            DisplayAndLog_listbox3("*****************************************************")
            DisplayAndLog_listbox3("escandallos como atributos si está marcado el campo adicional")
            DisplayAndLog_listbox3("agrupados por subfamilia")
            DisplayAndLog_listbox3("*****************************************************")

            'comprobamos si se ha de trabajar con escandallos con montaje marcado
            If RecuperarValoresConfiguracion("EscandallosCero", False).ToString = "True" And (UCase(RsSubir.Item("montaje").ToString.Trim) = ".T." Or UCase(RsSubir.Item("montaje").ToString.Trim) = "TRUE") Then
                'subimos los escandallos en formato ATTRIBUT DE MONTAJE
                Dim DtMontajes As DataTable
                ' Assembly mode needs EscandallosCero and a montaje flag of ".T." or "TRUE".
                ' Components come grouped by subfamily, and every choice of one component per
                ' subfamily becomes one shop combination.
                Dim DaMontajes As SqlDataAdapter

                Dim Subfamilia(0) As SubfamiliasMontaje
                DaMontajes = myERP.getSubfamiliasMontajes(RsSubir.Item("codigo"))
                DtMontajes = New DataTable
                DaMontajes.Fill(DtMontajes)
                If DtMontajes.Rows.Count > 0 Then
                    '-obtenemos la cantidad total de atributos idealies que saldran
                    Dim combinaciones As Integer
                    Dim nombre_attribute As SqlDataAdapter
                    Dim DtartAtribut As DataTable
                    Dim LineasTemp As Integer
                    myLog("El articulo tiene escandallo para montajes", True, True)

                    combinaciones = 1
                    LineasTemp = DtMontajes.Rows.Count
                    For Y As Integer = 0 To DtMontajes.Rows.Count - 1
                        ' Subfamilia starts with one slot that the first subfamily reuses; each
                        ' later subfamily is added by ReDim Preserve.
                        ReDim Preserve Subfamilia(Y)
                        Subfamilia(Y).Codigo = DtMontajes.Rows(Y).Item("codigosubfamilia")
                        Subfamilia(Y).Nombre = DtMontajes.Rows(Y).Item("nombresubfamilia")

                        ' Each component keeps its weight, stock and subfamily, plus one net price
                        ' per row of DtTarifas in the same order as DtTarifas.
                        nombre_attribute = myERP.getAtributosMontajes(RsSubir.Item("codigo"), Subfamilia(Y).Codigo)

                        DtartAtribut = New DataTable
                        nombre_attribute.Fill(DtartAtribut)
                        combinaciones = combinaciones * DtartAtribut.Rows.Count
                        For m As Integer = 0 To DtartAtribut.Rows.Count - 1
                            ReDim Preserve Subfamilia(Y).Articulos(m)
                            Subfamilia(Y).Articulos(m).Codigo = DtartAtribut.Rows(m).Item("componente")
                            Subfamilia(Y).Articulos(m).Nombre = DtartAtribut.Rows(m).Item("nombre")
                            Subfamilia(Y).Articulos(m).Peso = DtartAtribut.Rows(m).Item("peso")
                            Subfamilia(Y).Articulos(m).Stock = DtartAtribut.Rows(m).Item("stock")
                            Subfamilia(Y).Articulos(m).Subfamilia = DtartAtribut.Rows(m).Item("subfamilia")
                            For tarifa As Integer = 0 To DtTarifas.Rows.Count - 1
                                ReDim Preserve Subfamilia(Y).Articulos(m).PreciosTarifas(tarifa)
                                Subfamilia(Y).Articulos(m).PreciosTarifas(tarifa).Tarifa = DtTarifas.Rows(tarifa).Item("codigo")

                                ' Apostrophes in the component and tariff codes are replaced by
                                ' "'+char(39)+'" before the query.
                                RsLibre = myERP.getERP_pvp_pvpr_montaje(Subfamilia(Y).Articulos(m).Codigo.Replace("'", "'+char(39)+'"), DtTarifas.Rows(tarifa).Item("codigo").ToString.Replace("'", "'+char(39)+'"))

                                If RsLibre.Read Then
                                    Dim aa As Double = RsLibre.Item("pvp").ToString
                                    Dim esConIva As Boolean = RsLibre.Item("iva_inc").ToString

                                    ' A VAT-inclusive price is divided by 1 + iva/100 using the
                                    ' rate on the returned row, not the parent article's rate.
                                    ' With no row the price is 0.
                                    If esConIva Then
                                        aa /= 1 + (RsLibre.Item("iva") / 100)
                                    End If
                                    Subfamilia(Y).Articulos(m).PreciosTarifas(tarifa).PrecioSinIva = aa
                                Else
                                    Subfamilia(Y).Articulos(m).PreciosTarifas(tarifa).PrecioSinIva = 0
                                End If
                                RsLibre.Close()

                            Next
                        Next

                    Next
                    'Combinamos Todas las combinaciones posibles.
                    Dim Combinacion(0) As Combinacion
                    ' The list starts with a single empty combination that has one component slot
                    ' per subfamily and one price slot per tariff.
                    ReDim Preserve Combinacion(0).ArticulosCombinacion(LineasTemp - 1) 'sumamos esta linea
                    ReDim Preserve Combinacion(0).PreciosTarifas(DtTarifas.Rows.Count - 1)
                    ReDim Preserve Combinacion(0).ArticulosCombinacion(LineasTemp - 1)
                    'esta zona, le metemos las tarifas --------sin articulos
                    For X = 0 To Combinacion(0).ArticulosCombinacion.Count - 1
                        ReDim Preserve Combinacion(0).ArticulosCombinacion(X).PreciosTarifas(DtTarifas.Rows.Count - 1)
                    Next

                    ' The product is built one subfamily at a time, and Combinacion2 is a
                    ' field-by-field snapshot of the list so far. The first component of subfamily
                    ' X is written into slot X of every existing combination. Each further
                    ' component is written into slot X of the snapshot, which is then appended.
                    ' With subfamilies of 2 and 3 components, the first gives [A1] and [A2]. The
                    ' second gives A1B1 and A2B1, then appends A1B2, A2B2, A1B3 and A2B3: six in
                    ' all.
                    For X = 0 To UBound(Subfamilia)
                        Dim Combinacion2(Combinacion.Length - 1) As ClonCombinacion

                        For n As Integer = 0 To Combinacion.Length - 1
                            ReDim Preserve Combinacion2(n).ArticulosCombinacion(LineasTemp - 1)
                            ReDim Preserve Combinacion2(n).PreciosTarifas(DtTarifas.Rows.Count - 1)
                            Combinacion2(n).Codigo = Combinacion(n).Codigo
                            Combinacion2(n).Peso = Combinacion(n).Peso
                            'metemos los articulos
                            For IdxArt As Integer = 0 To Combinacion(n).ArticulosCombinacion.Count - 1
                                Combinacion2(n).ArticulosCombinacion(IdxArt).Codigo = Combinacion(n).ArticulosCombinacion(IdxArt).Codigo
                                Combinacion2(n).ArticulosCombinacion(IdxArt).Nombre = Combinacion(n).ArticulosCombinacion(IdxArt).Nombre
                                Combinacion2(n).ArticulosCombinacion(IdxArt).Peso = Combinacion(n).ArticulosCombinacion(IdxArt).Peso
                                Combinacion2(n).ArticulosCombinacion(IdxArt).Stock = Combinacion(n).ArticulosCombinacion(IdxArt).Stock
                                Combinacion2(n).ArticulosCombinacion(IdxArt).Subfamilia = Combinacion(n).ArticulosCombinacion(IdxArt).Subfamilia
                                ReDim Preserve Combinacion2(n).ArticulosCombinacion(IdxArt).PreciosTarifas(DtTarifas.Rows.Count - 1)
                                For A As Integer = 0 To Combinacion2(n).ArticulosCombinacion(IdxArt).PreciosTarifas.Count - 1
                                    Combinacion2(n).ArticulosCombinacion(IdxArt).PreciosTarifas(A).Tarifa = Combinacion(n).ArticulosCombinacion(IdxArt).PreciosTarifas(A).Tarifa
                                    Combinacion2(n).ArticulosCombinacion(IdxArt).PreciosTarifas(A).PrecioSinIva = Combinacion(n).ArticulosCombinacion(IdxArt).PreciosTarifas(A).PrecioSinIva
                                Next

                            Next
                        Next

                        For NumArticulo As Integer = 0 To Subfamilia(X).Articulos.Count - 1
                            Dim CombinacionOLD = Subfamilia(X).Articulos(NumArticulo)

                            If NumArticulo = 0 Then
                                For I As Integer = 0 To Combinacion.Count - 1
                                    ReDim Preserve Combinacion(I).ArticulosCombinacion(X).PreciosTarifas(DtTarifas.Rows.Count - 1)
                                    Combinacion(I).ArticulosCombinacion(X) = CombinacionOLD
                                Next
                            Else
                                For I As Integer = 0 To Combinacion2.Count - 1
                                    Combinacion2(I).ArticulosCombinacion(X) = CombinacionOLD
                                Next
                                For I As Integer = 0 To Combinacion2.Length - 1
                                    ' Each append grows Combinacion by one and copies the code,
                                    ' the weight and every component with its tariff prices from
                                    ' the snapshot row.
                                    ReDim Preserve Combinacion(Combinacion.Length)
                                    Dim combinacion_number As Integer = UBound(Combinacion)
                                    ReDim Preserve Combinacion(combinacion_number).ArticulosCombinacion(LineasTemp - 1)
                                    ReDim Preserve Combinacion(combinacion_number).PreciosTarifas(DtTarifas.Rows.Count - 1)
                                    Combinacion(combinacion_number).Codigo = Combinacion2(I).Codigo
                                    Combinacion(combinacion_number).Peso = Combinacion2(I).Peso
                                    For X2 As Integer = 0 To Combinacion2(I).ArticulosCombinacion.Count - 1
                                        Combinacion(combinacion_number).ArticulosCombinacion(X2).Codigo = Combinacion2(I).ArticulosCombinacion(X2).Codigo
                                        Combinacion(combinacion_number).ArticulosCombinacion(X2).Nombre = Combinacion2(I).ArticulosCombinacion(X2).Nombre
                                        Combinacion(combinacion_number).ArticulosCombinacion(X2).Peso = Combinacion2(I).ArticulosCombinacion(X2).Peso
                                        Combinacion(combinacion_number).ArticulosCombinacion(X2).Stock = Combinacion2(I).ArticulosCombinacion(X2).Stock
                                        Combinacion(combinacion_number).ArticulosCombinacion(X2).Subfamilia = Combinacion2(I).ArticulosCombinacion(X2).Subfamilia
                                        ReDim Preserve Combinacion(combinacion_number).ArticulosCombinacion(X2).PreciosTarifas(DtTarifas.Rows.Count - 1)
                                        For T As Integer = 0 To Combinacion2(I).ArticulosCombinacion(X2).PreciosTarifas.Count - 1
                                            Combinacion(combinacion_number).ArticulosCombinacion(X2).PreciosTarifas(T).Tarifa = Combinacion2(I).ArticulosCombinacion(X2).PreciosTarifas(T).Tarifa
                                            Combinacion(combinacion_number).ArticulosCombinacion(X2).PreciosTarifas(T).PrecioSinIva = Combinacion2(I).ArticulosCombinacion(X2).PreciosTarifas(T).PrecioSinIva
                                        Next

                                    Next
                                Next
                            End If
                        Next
                    Next

                    myLog("Subimos montaje a la web", True, True)
                    For X = 0 To UBound(Combinacion)
                        'Nos situamos en la combinacion X y ahora introducimos la tarifa
                        For tarifa As Integer = 0 To DtTarifas.Rows.Count - 1
                            ' Tariff codes fill the combination's price slots in DtTarifas order,
                            ' which the summed component prices also follow.
                            Combinacion(X).PreciosTarifas(tarifa).Tarifa = DtTarifas.Rows(tarifa).Item("codigo")
                        Next
                        ' Codigo, Peso, Stock and the per-tariff prices are rebuilt from the
                        ' components, starting afresh at the first one. Codes are joined with
                        ' "·#·", weights are added through Val, and prices are summed per tariff.
                        ' Components with stock 5 and 3 and weights 0.2 and 1.5 give stock 3 and
                        ' weight 1.7.
                        For XX As Integer = 0 To UBound(Combinacion(X).ArticulosCombinacion)
                            If XX = 0 Then
                                Combinacion(X).Codigo = ""
                                Combinacion(X).Peso = 0
                                Combinacion(X).Stock = 0
                                For y As Integer = 0 To Combinacion(X).PreciosTarifas.Count - 1
                                    Combinacion(X).PreciosTarifas(y).PrecioSinIva = 0
                                Next
                            Else
                                Combinacion(X).Codigo = Combinacion(X).Codigo & "·#·"
                            End If
                            Combinacion(X).Codigo = Combinacion(X).Codigo & Combinacion(X).ArticulosCombinacion(XX).Codigo.Trim
                            Combinacion(X).Peso = Combinacion(X).Peso + Val(Combinacion(X).ArticulosCombinacion(XX).Peso)
                            ' The first component sets the stock outright; later ones can only
                            ' lower it.
                            If Combinacion(X).Stock > Combinacion(X).ArticulosCombinacion(XX).Stock Or XX = 0 Then
                                Combinacion(X).Stock = Combinacion(X).ArticulosCombinacion(XX).Stock
                            End If

                            For y As Integer = 0 To Combinacion(X).PreciosTarifas.Count - 1
                                Combinacion(X).PreciosTarifas(y).PrecioSinIva = Combinacion(X).PreciosTarifas(y).PrecioSinIva + Combinacion(X).ArticulosCombinacion(XX).PreciosTarifas(y).PrecioSinIva
                            Next
                        Next

                        'Estudiamos si alguna combinacion existe para no insertar el atributo completo

                        Dim AtributosVarios() As DataRow
                        Dim id_product_attributeSUBIR As Integer = 1

                        ' An existing combination is found by product id and the joined component
                        ' code, and its stock and weight are updated only when they differ.
                        ' Otherwise a new attribute id is taken and the combination is inserted.
                        AtributosVarios = DtMysqlAtributoMontajeArticulo.Select("id_product=" & IdArticulo & " and CodigoCombinacionMontaje='" & Combinacion(X).Codigo.Trim.Replace("'", "''") & "'")
                        If AtributosVarios.Count > 0 Then
                            AtributosVarios(0).Item("existe") = 1
                            id_product_attributeSUBIR = AtributosVarios(0).Item("id_product_attribute").ToString
                            'Compruebo los valores de stock y peso
                            If Not AtributosVarios(0).Item("quantity") = Combinacion(X).Stock Or Not AtributosVarios(0).Item("weight") = Combinacion(X).Peso Then
                                myeShop.updateProductAttribute2(id_product_attributeSUBIR, Combinacion(X).Stock, Combinacion(X).Peso)
                            End If
                        Else
                            id_product_attributeSUBIR = myeShop.getProductAttributeID()
                            myeShop.insertProductAttribute(id_product_attributeSUBIR, IdArticulo, Combinacion(X).Codigo, Combinacion(X).Stock, Combinacion(X).Peso)
                        End If


                        'Ahora controlamos los precios, para cada tarifa y para cada talla y color
                        For A As Integer = 0 To Combinacion(X).PreciosTarifas.Count - 1
                            ' The shop tariff maps to group "0"; any other tariff maps to the
                            ' character-code group id, so "A1" gives "1065049".
                            If Not Trim(Combinacion(X).PreciosTarifas(A).Tarifa) = Trim(RecuperarValoresConfiguracion("TarifaTienda", False).ToString) Then
                                IdGrupoTarifa = "1" & Right("0" & Asc(Left(Trim(Combinacion(X).PreciosTarifas(A).Tarifa), 1)), 3) & Right("0" & Asc(Right(Trim(Combinacion(X).PreciosTarifas(A).Tarifa), 1)), 3)
                            Else
                                IdGrupoTarifa = "0"
                            End If
                            ' Each tariff's summed net price becomes this combination's price for
                            ' that group, with no discount and a fixed validity window. Rows are
                            ' keyed by attribute id and group id, and an existing row is updated
                            ' only when its price differs.
                            PvpPromoAtributo = Combinacion(X).PreciosTarifas(A).PrecioSinIva
                            DescuentoOFerta = "0"
                            DescuentoAplicado = "0"
                            TipoDescuento = "amount"
                            Oferta_Fecha_in = "01/01/2001"
                            Oferta_Fecha_fin = "01/01/2099"
                            AtributosVarios = DtMysqlPreciosAtributosMontaje.Select("id_product_attribute=" & id_product_attributeSUBIR & " and id_group=" & IdGrupoTarifa)
                            If AtributosVarios.Count > 0 Then
                                AtributosVarios(0).Item("existe") = 1
                                If Not AtributosVarios(0).Item("price") = PvpPromoAtributo Then
                                    myeShop.updateProductAttributeSpecificPrice(id_product_attributeSUBIR, IdGrupoTarifa, PvpPromoAtributo)
                                End If

                            Else
                                myeShop.insertProductAttributeSpecificPrice(id_product_attributeSUBIR, IdArticulo, IdGrupoTarifa, PvpPromoAtributo, DescuentoOFerta, DescuentoAplicado, TipoDescuento, Oferta_Fecha_in, Oferta_Fecha_fin)
                            End If

                        Next

                        'ya tenemos el articulo combinado. Ahora hay que subir las filas de attribute_world

                        For aux2 As Integer = 0 To UBound(Combinacion(X).ArticulosCombinacion)

                            'FILTRAMOS LOS ATRIBUTOS DE TIPO MONTAJES, con id_attribute_group mayor de 1000
                            AtributosVarios = DtMysqlSubfamiliasMontajesTodos.Select("id_attribute_group>=1000 and name='" & Combinacion(X).ArticulosCombinacion(aux2).Subfamilia.Trim.Replace("'", "''") & "'")

                            ' Assembly attribute groups are the ones with id 1000 or more and are
                            ' found by the subfamily name. 1000 is used when none matches.
                            Dim id_attribute_groupTmp As Integer = 1000
                            If AtributosVarios.Length > 0 Then
                                id_attribute_groupTmp = AtributosVarios(0).Item("id_attribute_group")
                            End If

                            ' Within that group, a component's attribute is identified by the
                            ' color column holding the component code. A missing one is created
                            ' and added to DtMysqlAtributoMontaje at once, so later combinations
                            ' sharing the component reuse it.
                            AtributosVarios = DtMysqlAtributoMontaje.Select("id_attribute_group=" & id_attribute_groupTmp & " and color='" & Combinacion(X).ArticulosCombinacion(aux2).Codigo.Trim.Replace("'", "''") & "'")
                            'existe el atributo del montaje???
                            Dim id_attributeSUBIR As Integer = 1
                            If AtributosVarios.Length > 0 Then
                                AtributosVarios(0).Item("existe") = 1
                                id_attributeSUBIR = AtributosVarios(0).Item("id_attribute")
                            Else
                                id_attributeSUBIR = myeShop.createProductAttribute(id_attribute_groupTmp, Combinacion(X).ArticulosCombinacion(aux2).Nombre.Trim.Replace("'", "'+char(39)+'"), Combinacion(X).ArticulosCombinacion(aux2).Codigo.Trim.Replace("'", "'+char(39)+'"))
                                DtMysqlAtributoMontaje.Rows.Add(id_attributeSUBIR, id_attribute_groupTmp, Combinacion(X).ArticulosCombinacion(aux2).Codigo.Trim, 0, Id_lang_Principal, Combinacion(X).ArticulosCombinacion(aux2).Nombre.Trim, 1)

                            End If
                            ' The link between the combination and the component's attribute is
                            ' created only when it is not already cached.
                            AtributosVarios = DtMysqlAtributoMontajeCombinaciones.Select("id_product_attribute=" & id_product_attributeSUBIR & " and id_attribute=" & id_attributeSUBIR)
                            If AtributosVarios.Count > 0 Then
                                AtributosVarios(0).Item("existe") = 1
                            Else

                                'por ultimo, creamos el atribudo combinacion con id_product_attribute y id_attribute

                                myeShop.createProductAttributeCombination(id_product_attributeSUBIR, id_attributeSUBIR)

                            End If


                        Next


                    Next

                    myLog("Escandallos como montajes subidos", True, True)
                End If

            End If

            DisplayAndLog_listbox3("GENERAMOS CODIGO QR")
            'Generamos y subimos el qr
            Dim urlQR As String
            ' The QR is regenerated only when the product was uploaded in this call. The URL is
            ' UrlInicialWeb, "/", then id, friendly URL and EAN joined by "-", plus ".html". Id
            ' 42, "mesa" and an empty EAN give ".../42-mesa-.html".
            If RecuperarValoresConfiguracion("GenerarQR", False).ToString = "True" And SubirItem = True Then
                urlQR = Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString) & "/" & Trim(IdArticulo) & "-" & Trim(UrlAmigable) & "-" & Trim(CodigoBarras) & ".html"
                myERP.generarCodigoQR(urlQR, Trim(RsSubir.Item("codigo")))
            End If


            ' Attached documents are processed when DocumentosAsoci is on, or when ForzarSubida is
            ' on; ForzarSubida also forces files already registered to be uploaded again.
            If RecuperarValoresConfiguracion("ForzarSubida", False).ToString = "True" Or RecuperarValoresConfiguracion("DocumentosAsoci", False).ToString = "True" Then

                RsLibre = myERP.getERP_docAsociados(RsSubir.Item("codigo"))
                If RsLibre.HasRows Then
                    myLog("Documentos asociados de " & RsSubir.Item("codigo").ToString, True, True)
                End If

                Do While RsLibre.Read
                    myLog("Documento asociado: " & Trim(RsLibre.Item("imagen").ToString), True, True)

                    ' Only paths that exist on this machine are handled.
                    If System.IO.File.Exists(Trim(RsLibre.Item("imagen").ToString)) Then

                        'El temporal va a almacenar el nombre del fichero original, quitando la ruta
                        Dim TemporalNombre As String = Trim(Normalizar(GenerateHash(Trim(RsLibre.Item("imagen"))))) 'Name of our final image file
                        ' The stored name comes from hashing the full path, normalising the result
                        ' and turning "-" into "0". Lookups in DtAttachment use this name.
                        TemporalNombre = Replace(TemporalNombre, "-", "0")
                        myLog("Documento codigo: " & TemporalNombre, True, True)
                        ' FileNameActual is the lowercased part after the last backslash, so
                        ' "C:\docs\Manual.PDF" gives "manual.pdf". A path without a backslash is
                        ' used whole.
                        Dim FileNameActual As String = LCase(Right(Trim(RsLibre.Item("imagen").ToString), Len(Trim(RsLibre.Item("imagen").ToString)) - Trim(RsLibre.Item("imagen").ToString).LastIndexOf("\") - 1))

                        'vamos a ver si existe la imagen 'TemporalNombre'. Si existe el registro en "attachment", seguramente también existe el archivo, pero aquí no se comprueba
                        Dim IdImagen As Integer
                        RowsIva = DtAttachment.Select("trim(file)='" & Trim(TemporalNombre) & "'")
                        ' A registered attachment is marked "existe", and its id and stored file
                        ' name are reused.
                        If Not RowsIva.Count = 0 Then
                            'si ya lo tenemos dado de alta no lo insertamos
                            RowsIva(0).Item("existe") = 1
                            IdImagen = RowsIva(0).Item("Id_Attachment").ToString
                            TemporalNombre = RowsIva(0).Item("file").ToString

                            Dim tamFile = getTamFile(RowsIva(0).Item("file").ToString)


                        Else

                            ' The MIME type defaults to image/jpeg and is set from the extension;
                            ' an unlisted extension keeps image/jpeg.
                            Dim mimeType As String = "image/jpeg"
                            If LCase(Right(FileNameActual, 3)) = "jpg" Then mimeType = "image/jpeg"
                            If LCase(Right(FileNameActual, 4)) = "jpeg" Then mimeType = "image/jpeg"
                            If LCase(Right(FileNameActual, 3)) = "png" Then mimeType = "image/png"
                            If LCase(Right(FileNameActual, 3)) = "bmp" Then mimeType = "image/bmp"
                            If LCase(Right(FileNameActual, 3)) = "gif" Then mimeType = "image/gif"
                            If LCase(Right(FileNameActual, 3)) = "pdf" Then mimeType = "application/pdf"

                            ' A new attachment record is created and added to DtAttachment, so a
                            ' later document with the same path in this run is found instead of
                            ' created again.
                            IdImagen = myeShop.createImageFile(TemporalNombre, FileNameActual, mimeType)

                            If Left(Trim(VersionBBDD), 3) = "1.6" Then
                                Try
                                    DtAttachment.Rows.Add(IdImagen, Trim(TemporalNombre), FileNameActual, 465, mimeType, Id_lang_Principal, Left(FileNameActual, 32), "", 1)
                                Catch ex As Exception
                                    myLog("Error 17335 : " & ex.ToString, True, True)
                                End Try
                            Else
                                Try
                                    DtAttachment.Rows.Add(IdImagen, Trim(TemporalNombre), FileNameActual, 465, mimeType, Id_lang_Principal, Left(FileNameActual, 32), "", 1)
                                Catch ex As Exception
                                    myLog("Error 17341 : " & ex.ToString, True, True)
                                End Try
                            End If
                        End If



                        'subimos la imagen al servidor
                        If RowsIva.Count = 0 Or RecuperarValoresConfiguracion("ForzarSubida", False).ToString = "True" Then
                            ' Files go to "/download/" plus the stored name, over SFTP when SFTP
                            ' is "True" and otherwise over FTP. Registered files are sent only
                            ' when ForzarSubida is on.
                            myLog("Subiendo archivo asociado " & Trim(RsLibre.Item("imagen").ToString), True, True)
                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.uploadFiles("/download/" & TemporalNombre, Trim(RsLibre.Item("imagen").ToString))
                            Else
                                myFtp.UploadFile("/download/" & TemporalNombre, Trim(RsLibre.Item("imagen").ToString), True)
                            End If
                        End If


                        ' The product-attachment link is created when it is not cached; otherwise
                        ' it is marked "existe".
                        RowsAdjuntos = DtProductAttachment.Select("id_product=" & IdArticulo & " and id_attachment=" & IdImagen)
                        If RowsAdjuntos.Count = 0 Then
                            myeShop.updateProductAttachment(IdArticulo, IdImagen)
                        Else
                            RowsAdjuntos(0).Item("existe") = 1
                        End If


                    End If


                Loop
                RsLibre.Close()

            End If

            ' Reset before the optional feature block, so without ImportarCaract no logo HTML
            ' reaches the short description.
            TextoHtmlLogosFeatures = ""
            TieneImagenCaracteristica = False

            'Sólo importamos si existe el tema de las características
            If RecuperarValoresConfiguracion("ImportarCaract", False).ToString = "True" Then

                myLog("Caracteristicas articulo: " & RsSubir.Item("codigo").ToString, True, True)


                myLog("Recargando valores de ProductoFeature .", True, True)
                ' Both feature tables are local to this call and are refilled for every article.
                myeShop.productesCaracteristiques2.Fill(DtProductosFeatures)
                myLog("Recargando valores de caracteristicas.", True, True)
                myeShop.Caracteristiques.Fill(DtFeaturesValue)
                'Colocar el Html inicial para los logos de las Características
                'Cuento las columnas
                CantidadTDHtmlFeatures = 0
                ' With ListasCaract the logos form a list; otherwise they form a table with four
                ' cells per row.
                If RecuperarValoresConfiguracion("ListasCaract", False).ToString = "True" Then
                    TextoHtmlLogosFeatures = "<ul>"
                Else
                    TextoHtmlLogosFeatures = "<table style='border-width: 0px; width: 100%; height: 1px;'><tbody>"
                End If

                'PASO 16-BUSCAR CARACTERISTICAS 
                RsLibre = myERP.getERP_caracteristicas(Trim(RsSubir.Item("codigo")), Trim(CodigoBarras))
                If Not RsLibre.HasRows Then
                    myLog("No tiene caracteristicas", True, True)
                Else
                    myLog("Tiene caracteristicas. Subiendo.", True, True)
                End If
                Do While RsLibre.Read
                    'Subimos una caracteristica
                    If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then
                        ValorCaracteristica = UCase(Left(Trim(RsLibre.Item("presentation_value")), 1)) & LCase(Right(Trim(RsLibre.Item("presentation_value")), Len(Trim(RsLibre.Item("presentation_value"))) - 1))
                    Else
                        ValorCaracteristica = Trim(RsLibre.Item("presentation_value"))
                    End If
                    ' With ComparteCaract, products share value rows. Without CaracEspecial the
                    ' value is matched by its text alone, case-sensitively. With CaracEspecial the
                    ' text is split on "|" and each part is matched by feature id and text, so
                    ' "a|b" links two values. New values are inserted and cached locally; found
                    ' ones are marked "existe", and a non-zero custom flag is reset to 0.
                    If RecuperarValoresConfiguracion("ComparteCaract", False).ToString = "True" Then
                        If RecuperarValoresConfiguracion("CaracEspecial", False).ToString = "False" Then
                            'Buscamos en nuestra Tabla Caracteristicas si existe la caracteristica con su valor
                            RowsValoresCaract = DtFeaturesValue.Select("value='" & Replace(ValorCaracteristica, "'", "''") & "'")
                            If RowsValoresCaract.Count = 0 Then
                                'No Existe
                                Nuevo_id_feature_value = myeShop.insertFeatureValue(Trim(RsLibre.Item("feature_id")), ValorCaracteristica, Right(Trim(RsLibre.Item("imagen")), 3), 0, 0)
                                DtFeaturesValue.Rows.Add(Nuevo_id_feature_value, Trim(RsLibre.Item("feature_id")), 0, Id_lang_Principal, ValorCaracteristica, Right(Trim(RsLibre.Item("imagen")), 3), 1)
                            Else
                                RowsValoresCaract(0).Item("existe") = 1
                                Nuevo_id_feature_value = RowsValoresCaract(0).Item("id_feature_value")
                                If Not Trim(RowsValoresCaract(0).Item("custom")) = 0 Then
                                    myeShop.setFeatureValueCustom(Nuevo_id_feature_value, 0)
                                End If
                            End If
                            RowsTallasColores2 = DtProductosFeatures.Select("id_feature=" & Trim(RsLibre.Item("feature_id")) & " and id_product=" & IdArticulo)
                            If RowsTallasColores2.Count <> 0 Then

                                RowsTallasColores2(0).Item("existe") = 1
                            End If
                            ' updateFeatureValue links the chosen value to the product for this
                            ' feature, whether or not a link was already cached.
                            myeShop.updateFeatureValue(Nuevo_id_feature_value, Trim(RsLibre.Item("feature_id")), IdArticulo)
                        Else
                            Dim valorArr As String() = Split(ValorCaracteristica, "|")
                            For i2 As Integer = 0 To valorArr.Length - 1
                                'Buscamos en nuestra Tabla Caracteristicas si existe la caracteristica con su valor
                                RowsValoresCaract = DtFeaturesValue.Select("id_feature=" & Trim(RsLibre.Item("feature_id")) & " and value='" & Replace(valorArr(i2).ToString, "'", "''") & "'")
                                If RowsValoresCaract.Count = 0 Then
                                    'No Existe
                                    myLog("No existe valor caracteristica" & valorArr(i2).ToString, True, True)
                                    Nuevo_id_feature_value = myeShop.insertFeatureValue(Trim(RsLibre.Item("feature_id")), valorArr(i2).ToString, Right(Trim(RsLibre.Item("imagen")), 3), 0, 0)
                                    DtFeaturesValue.Rows.Add(Nuevo_id_feature_value, Trim(RsLibre.Item("feature_id")), 0, Id_lang_Principal, valorArr(i2).ToString, Right(Trim(RsLibre.Item("imagen")), 3), 1)
                                Else
                                    myLog("Ya existe el valor caracteristica " & valorArr(i2).ToString, True, True)
                                    RowsValoresCaract(0).Item("existe") = 1
                                    Nuevo_id_feature_value = RowsValoresCaract(0).Item("id_feature_value")
                                    If Not Trim(RowsValoresCaract(0).Item("custom")) = 0 Then
                                        myeShop.setFeatureValueCustom(Nuevo_id_feature_value, 0)
                                    End If
                                End If
                                RowsTallasColores2 = DtProductosFeatures.Select("id_feature=" & Trim(RsLibre.Item("feature_id")) & " and id_product=" & IdArticulo)
                                If RowsTallasColores2.Count <> 0 Then
                                    RowsTallasColores2(0).Item("existe") = 1
                                End If
                                myeShop.updateFeatureValue(Nuevo_id_feature_value, Trim(RsLibre.Item("feature_id")), IdArticulo)
                            Next
                        End If
                    Else
                        'No comparte las Características
                        'vamos a ver si le quitan la caract.
                        RowsTallasColores2 = DtProductosFeatures.Select("id_feature=" & Trim(RsLibre.Item("feature_id")) & " and id_product=" & IdArticulo)
                        ' Without sharing, each product keeps its own value row, found through the
                        ' product's link to the feature; a product not linked yet gets a new value
                        ' row and the link to it. Its main-language text is rewritten only when it
                        ' differs.
                        If RowsTallasColores2.Count = 0 Then
                            Nuevo_id_feature_value = myeShop.insertFeatureValue(Trim(RsLibre.Item("feature_id")), ValorCaracteristica, Imagen, 0, 1)
                            myeShop.updateFeatureValue(Nuevo_id_feature_value, Trim(RsLibre.Item("feature_id")), IdArticulo)
                        Else
                            Nuevo_id_feature_value = RowsTallasColores2(0).Item("id_feature_value")
                            RowsTallasColores2(0).Item("existe") = 1
                        End If
                        ' If the value id is not in the local table, insertFeatureValue is called
                        ' again with that id instead of 0. Otherwise the main-language text is
                        ' compared with the link's cached value.
                        RowsValoresCaract = DtFeaturesValue.Select("id_feature_value=" & Nuevo_id_feature_value)
                        If RowsValoresCaract.Count = 0 Then
                            myeShop.insertFeatureValue(Trim(RsLibre.Item("feature_id")), ValorCaracteristica, Imagen, Nuevo_id_feature_value, 1)
                        Else
                            RowsValoresCaract(0).Item("existe") = 1
                            'Comprobamos si existen los valores
                            If Not IsDBNull(RowsTallasColores2(0).Item("value")) Then
                                If Not Trim(RowsTallasColores2(0).Item("value")) = Trim(ValorCaracteristica) Then
                                    myeShop.updateFeatureValueLang(Nuevo_id_feature_value, ValorCaracteristica, Id_lang_Principal)
                                End If
                            End If
                        End If
                    End If

                    '-------------------MULTI-IDIOMAS PARA CARACTERISTICAS------------------------------------
                    If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                        ' For every language in RowsIdiomas, the translated feature value comes
                        ' from the ERP, falls back to the main value when missing or blank, and
                        ' then gets the capital-first rule. The value's row in that language is
                        ' inserted and cached if absent, or updated when its text differs and is
                        ' not blank.
                        For x As Integer = 0 To RowsIdiomas.Count - 1
                            Dim rsIdiomas As SqlDataReader = myEU.getERP_caracteristicasTraduccion(Trim(RsSubir.Item("codigo")), RsLibre.Item("tipo"), Trim(CodigoBarras), RsLibre.Item("Feature_id").ToString, RowsIdiomas(x).Item("codigo").ToString)
                            If rsIdiomas.Read() Then
                                If Not Trim(rsIdiomas.Item("Presentation_value")) = "" Then
                                    'Si tiene traducción
                                    ValorCaracteristicaIdioma = Trim(rsIdiomas.Item("Presentation_value"))
                                Else
                                    'No tiene traduccion
                                    ValorCaracteristicaIdioma = ValorCaracteristica
                                End If
                            Else
                                'No tiene traduccion
                                ValorCaracteristicaIdioma = ValorCaracteristica
                            End If
                            rsIdiomas.Close()

                            If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then
                                ValorCaracteristicaIdioma = UCase(Left(Trim(ValorCaracteristicaIdioma), 1)) & LCase(Right(Trim(ValorCaracteristicaIdioma), Len(Trim(ValorCaracteristicaIdioma)) - 1))
                            End If

                            RowsIdiomas2 = DtTablaIdiomasValorCaracteristicas.Select("id_feature_value=" & Nuevo_id_feature_value & " and id_lang=" & RowsIdiomas(x).Item("id_lang_tabla").ToString)
                            'Si existe añadimos con la nueva url amigable la modificación. Si necesita actualizar la insertamos
                            '---Si no existe la url que tratamos, lo añadimos
                            If RowsIdiomas2.Count = 0 Then
                                '-----Si no existe la característica con su valor en la paralela de características traducidas
                                myeShop.insertFeatureValueLang(Nuevo_id_feature_value, RowsIdiomas(x).Item("id_lang_tabla").ToString, ValorCaracteristicaIdioma)
                                DtTablaIdiomasValorCaracteristicas.Rows.Add(Nuevo_id_feature_value, RowsIdiomas(x).Item("id_lang_tabla").ToString, ValorCaracteristicaIdioma, Trim(RsLibre.Item("feature_id")), 0, 1)
                            Else
                                RowsIdiomas2(0).Item("existe") = 1
                                If Trim(RowsIdiomas2(0).Item("value").ToString) <> ValorCaracteristicaIdioma And Not Trim(ValorCaracteristicaIdioma) = "" Then
                                    myeShop.updateFeatureValueLang(Nuevo_id_feature_value, ValorCaracteristicaIdioma, RowsIdiomas(x).Item("id_lang_tabla").ToString)
                                End If
                            End If
                        Next
                    End If


                    '-------------------------CONSTRUIMOS EL HTML--------------------------------------
                    If Trim(RsLibre.Item("imagen")) <> "" And Not RsLibre.Item("presta_id") = 0 Then
                        ' A logo is produced only for features with an image and a non-zero
                        ' presta_id. Its URL is UrlInicialWeb + "/img/features/" + presta_id + "."
                        ' + the last three characters of imagen, so presta_id 7 with "sello.png"
                        ' gives ".../img/features/7.png".
                        TieneImagenCaracteristica = True
                        If RecuperarValoresConfiguracion("ListasCaract", False).ToString = "True" Then
                            TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "<li class='li_features'><img class='iconos_features' title='" & Trim(RsLibre.Item("presentation_value")) & "' src='" & Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString) & "/img/features/" & Trim(RsLibre.Item("presta_id").ToString) & "." & Right(Trim(RsLibre.Item("imagen")), 3) & "' alt='" & Trim(RsLibre.Item("presentation_value")) & "' /></li>"
                        Else
                            ' CantidadTDHtmlFeatures counts the cells in the open row: "<tr>"
                            ' opens at 0 and "</tr>" closes at 4, after which the count restarts.
                            If CantidadTDHtmlFeatures = 0 Then
                                TextoHtmlLogosFeatures = TextoHtmlLogosFeatures + "<tr>"
                            End If
                            TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "<td style='border-width: 0px; width: 40px; height: 1px;'><img title='" & Trim(RsLibre.Item("presentation_value")) & "' alt='" & Trim(RsLibre.Item("presentation_value")) & "' src='" & Trim(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString) & "/img/features/" & Trim(RsLibre.Item("presta_id").ToString) & "." & Right(Trim(RsLibre.Item("imagen")), 3) & "' style='border-width: 0px; height: 60px; width: 60px; float: left;'/></td>"
                            CantidadTDHtmlFeatures = CantidadTDHtmlFeatures + 1
                            If CantidadTDHtmlFeatures = 4 Then
                                TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "</tr>"
                                CantidadTDHtmlFeatures = 0
                            End If
                        End If
                    End If
                    '-----------------------
                Loop


                If RecuperarValoresConfiguracion("ListasCaract", False).ToString = "False" Then
                    ' A partly filled last row is padded with empty cells up to four and then
                    ' closed; with one logo, cells 1 to 3 are added. A non-zero count converts to
                    ' True.
                    If CantidadTDHtmlFeatures Then
                        For X As Integer = CantidadTDHtmlFeatures To 3
                            TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "<td style='border-width: 0px; width: 40px; height: 1px;'></td>"
                            If X = 3 Then
                                TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "</tr>"
                                CantidadTDHtmlFeatures = 0
                            End If
                        Next
                    End If
                End If

                If RecuperarValoresConfiguracion("ListasCaract", False).ToString = "True" Then
                    TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "</ul>"
                Else
                    TextoHtmlLogosFeatures = TextoHtmlLogosFeatures & "</tbody></table>"
                End If

                RsLibre.Close()

            End If
            ' If no feature produced a logo, the list or table wrapper is dropped entirely.
            If Not TieneImagenCaracteristica Then TextoHtmlLogosFeatures = ""
            ' The final short description is the logo HTML followed by the short text in a
            ' paragraph. A new product always writes it; an existing one writes it only when it
            ' differs from the cached description_short.
            ObservacionCorta = TextoHtmlLogosFeatures & "<p>" & ObservacionCorta & "</p>"
            ActualizarObservacionCorta = False
            If IsNothing(dataRowArticulo) Then
                ActualizarObservacionCorta = True
            Else
                If Trim(dataRowArticulo.Item("description_short").ToString) <> Trim(ObservacionCorta) Then
                    ActualizarObservacionCorta = True
                    myLog(Trim(dataRowArticulo.Item("description_short").ToString) & vbCrLf & ObservacionCorta, True, True)
                End If
            End If

            If ActualizarObservacionCorta Then myeShop.updateProductShortDescription(IdArticulo, ObservacionCorta, Id_lang_Principal)


            '-----------------------------------------------------------------------------
            '------resets
            Dim LogosFeaturesIdiomas As String = TextoHtmlLogosFeatures
            TextoHtmlLogosFeatures = ""
            CantidadTDHtmlFeatures = 0


            '------------------MULTI-IDIOMAS------------------------------------
            '-12/01/2016-Palabras de busqueda. Sólo insertamos palabras si hay cambios en la información
            Dim DtFraP As New DataTable
            ' DtFraP collects one search phrase per language id, and every phrase is turned into
            ' search words at the end.
            Try
                DtFraP.Columns.Add("Frase", GetType(String))
                DtFraP.Columns.Add("Id_lang", GetType(Integer))
            Catch ex As Exception
                myLog("INFOr. Ya existen las columnas de DtFrasesPalabras", True, True)
            End Try

            DtFraP.Rows.Clear()


            ' Translations are processed only when IdiomasSubir is on and MultiIdi is not empty,
            ' once per language in RowsIdiomas.
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And Not MultiIdi = "" Then
                For i As Integer = 0 To RowsIdiomas.Count - 1
                    'Registros en otros Idiomas
                    RsLibre = myERP.getERP_multiIdiomas(Trim(RsSubir.Item("codigo")), RowsIdiomas(i).Item("codigo").ToString.Trim)
                    'Miramos si hay datos**************************
                    If RsLibre.Read Then
                        'El tratamiento para el valor de la OBSERVACIÓ en los otros idiomas
                        Dim intPosicioRespostaIdioma As Integer = RsLibre.GetOrdinal("observa")
                        ' The translated observation follows the main-language steps: bytes
                        ' decoded with code page 1252, line breaks turned into "<br/>" unless HTML
                        ' is present, quotes replaced, then a split on "###" into short and long
                        ' parts.
                        If Not RsLibre.IsDBNull(intPosicioRespostaIdioma) Then
                            Dim myLongitudObservaciones As Long = 0
                            Dim myData() As Byte
                            myLongitudObservaciones = RsLibre.GetBytes(intPosicioRespostaIdioma, 0, Nothing, 0, Int32.MaxValue)
                            If myLongitudObservaciones > 0 Then
                                ReDim myData(myLongitudObservaciones)
                                RsLibre.GetBytes(intPosicioRespostaIdioma, 0, myData, 0, CType(myLongitudObservaciones, Integer))
                                Dim TextoCodigos As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
                                ObservacionIdioma = TextoCodigos.GetString(myData, 0, CType(myLongitudObservaciones, Integer))
                            Else
                                ObservacionIdioma = ""
                            End If
                        Else
                            ObservacionIdioma = ""
                        End If

                        ObservacionIdioma = ObservacionIdioma.Replace(Chr(3), "")
                        If InStr(LCase(ObservacionIdioma), "<br/>") = 0 And InStr(LCase(ObservacionIdioma), "</br>") = 0 And InStr(LCase(ObservacionIdioma), "<br>") = 0 And InStr(LCase(ObservacionIdioma), "<p>") = 0 Then
                            ObservacionIdioma = Replace(ObservacionIdioma, vbCrLf, "<br/>")
                            ObservacionIdioma = Replace(ObservacionIdioma, "\n", "<br/>")
                            ObservacionIdioma = Replace(ObservacionIdioma, "\r", "<br/>")
                        End If
                        ObservacionIdioma = Replace(ObservacionIdioma, Chr(145), "'")
                        ObservacionIdioma = Replace(ObservacionIdioma, Chr(146), "'")
                        ObservacionIdioma = Replace(ObservacionIdioma, Chr(147), "'")
                        ObservacionIdioma = Replace(ObservacionIdioma, Chr(148), "'")
                        ObservacionIdioma = Replace(ObservacionIdioma, "'", "´")
                        If Right(Trim(ObservacionIdioma), 3) = "###" Then ObservacionIdioma = Left(Trim(ObservacionIdioma), Len(Trim(ObservacionIdioma)) - 3)
                        ObservacionIdioma = ObservacionIdioma & " "
                        myLog("Observación Idioma '" & RowsIdiomas(i).Item("nombre").ToString.Trim & "', articulo: " & RsSubir.Item("codigo").ToString, True, True)
                        If InStr(ObservacionIdioma, "###") = 0 Then ObservacionIdioma = ObservacionIdioma & "###"
                        TextoArticulo = Split(ObservacionIdioma, "###")
                        TextoArticulo(0) = TextoArticulo(0) & " "
                        If UBound(TextoArticulo) > 0 Then
                            TextoArticulo(1) = TextoArticulo(1) & " "
                            If Left(TextoArticulo(1), 1) = vbCr Then TextoArticulo(1) = Right(TextoArticulo(1), Len(TextoArticulo(1)) - 1)
                            Observacion1_5 = TextoArticulo(1)
                        Else
                            Observacion1_5 = " "
                        End If
                        ' Unlike the main text, the long part is trimmed inside its paragraph. An
                        ' empty translation therefore gives exactly "<p></p>" and falls back to
                        ' the main description below.
                        Observacion1_5 = "<p>" & Trim(Observacion1_5) & "</p>"
                        ObservacionCor1_5 = TextoArticulo(0)

                        If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then ObservacionCor1_5 = UCase(Left(ObservacionCor1_5, 1)) & LCase(Right(ObservacionCor1_5, Len(ObservacionCor1_5) - 1))

                        If UCase(Left(TextoArticulo(0), 3)) = "REF" = False And RecuperarValoresConfiguracion("NoAnadirReferencia", False).ToString = "False" Then
                            If InStr(ObservacionCor1_5, Trim(RsSubir.Item("codigo").ToString)) = 0 Then
                                ObservacionCor1_5 = "Ref: " & Trim(RsSubir.Item("codigo").ToString) & ".<br/> " & ObservacionCor1_5
                            End If
                        End If
                        ' The translated short text gets the same logo HTML as the main one.
                        ObservacionCor1_5 = Trim(LogosFeaturesIdiomas) & "<p>" & Trim(ObservacionCor1_5) & "</p>"
                        '--------------------------------------SEO METAS-------------------------------------
                        If Trim(RsLibre.Item("meta_descripcion").ToString) <> "" Then
                            ' The translation's meta description uses its own field first.
                            ' Otherwise it uses the translated short text (now including logos and
                            ' paragraph tags) or the translated extended text, stripped of tags
                            ' and cut to 250 characters.
                            Meta_Descripcion1_5 = Trim(RsLibre.Item("meta_descripcion").ToString)
                        Else
                            If RecuperarValoresConfiguracion("AmpliDescrip", False).ToString = "False" Then
                                If Trim(ObservacionCor1_5) = "" Then
                                    Meta_Descripcion1_5 = NombreArticulo
                                Else
                                    Meta_Descripcion1_5 = Left(Regex.Replace(Trim(ObservacionCor1_5), "<.*?>", ""), 250)
                                End If
                            Else
                                If Trim(RsLibre.Item("amplia").ToString) = "" Then
                                    Meta_Descripcion1_5 = NombreArticulo
                                Else
                                    Meta_Descripcion1_5 = Left(Regex.Replace(Trim(RsLibre.Item("amplia").ToString), "<.*?>", ""), 250)
                                End If
                            End If
                        End If

                        'Vamos a por las metas y todo eso
                        If Trim(RsLibre.Item("nombre").ToString) <> "" Then
                            ' Each translated field falls back to its main-language counterpart
                            ' when blank.
                            NombreArticulo1_5 = Trim(RsLibre.Item("nombre").ToString)
                        Else
                            NombreArticulo1_5 = NombreArticulo
                        End If

                        If Observacion1_5 = "<p></p>" Then Observacion1_5 = Trim(Observacion)
                        If ObservacionCor1_5 = "<p></p>" Then ObservacionCor1_5 = Trim(ObservacionCorta)

                        If Trim(RsLibre.Item("nombre").ToString) <> "" Then

                            ' A translated name gets its own friendly URL through Normalizar;
                            ' otherwise the main URL is reused.
                            UrlAmigable1_5 = Normalizar(LCase(Trim(RsLibre.Item("nombre").ToString)))
                        Else
                            UrlAmigable1_5 = Trim(UrlAmigable)
                        End If
                        If Trim(RsLibre.Item("MetaTitulo").ToString) <> "" Then
                            Meta_Titulo1_5 = Trim(RsLibre.Item("MetaTitulo").ToString)
                        Else
                            Meta_Titulo1_5 = Trim(Meta_Titulo)

                        End If
                        If Trim(RsLibre.Item("MetaKeywords").ToString) <> "" Then
                            Meta_Keywords1_5 = Trim(RsLibre.Item("MetaKeywords").ToString)
                        Else
                            Meta_Keywords1_5 = Trim(Meta_Keywords)
                        End If
                        If Trim(Meta_Descripcion1_5) = "" Then Meta_Descripcion1_5 = Trim(Meta_Descripcion)
                        If Trim(RsLibre.Item("TextoDisponible").ToString) <> "" Then
                            TextoDisponible1_5 = Trim(RsLibre.Item("TextoDisponible").ToString)
                        Else
                            TextoDisponible1_5 = Trim(TextoDisponible)
                        End If
                        If Trim(RsLibre.Item("TextoNoDisponible").ToString) <> "" Then
                            TextoNoDisponible1_5 = Trim(RsLibre.Item("TextoNoDisponible").ToString)
                        Else
                            TextoNoDisponible1_5 = Trim(TextoNoDisponible)

                        End If
                    Else
                        'No hay multiidiomas
                        NombreArticulo1_5 = NombreArticulo
                        ' Without a translation row, every field takes the main-language value.
                        Observacion1_5 = Observacion
                        ObservacionCor1_5 = ObservacionCorta
                        UrlAmigable1_5 = Trim(UrlAmigable)
                        Meta_Titulo1_5 = Trim(Meta_Titulo)
                        Meta_Keywords1_5 = Trim(Meta_Keywords)
                        Meta_Descripcion1_5 = Trim(Meta_Descripcion)
                        TextoDisponible1_5 = Trim(TextoDisponible)
                        TextoNoDisponible1_5 = Trim(TextoNoDisponible)
                    End If
                    RsLibre.Close()

                    'cargo un datatable para buscar fácilmente si tiene imagenes youtube
                    RsLibre = myERP.getERP_imagen(Trim(RsSubir.Item("codigo").ToString))
                    ' Iframes from getERP_imagen are added to the translated long description with
                    ' the same ordering rule as the main one.
                    If RsLibre.HasRows Then
                        Do While RsLibre.Read
                            ObservacionCaract = "<iframe width='200' height='150' src='" & Trim(RsLibre.Item("imagen").ToString) & "' frameborder='0' allowfullscreen></iframe>"
                            If RecuperarValoresConfiguracion("SubirIframe", False).ToString = "False" Then
                                Observacion1_5 = Observacion1_5 & "<p>" & ObservacionCaract & "</p>"
                            Else
                                Observacion1_5 = "<p>" & ObservacionCaract & "</p>" & Observacion1_5
                            End If
                        Loop
                    End If
                    RsLibre.Close()

                    ' The cached language row is marked "existe", and insertIdiomasArticulos is
                    ' called for each language whether or not anything changed.
                    RowsProductos = DtIdiomasArticulos.Select("id_product=" & IdArticulo & " and id_lang=" & RowsIdiomas(i).Item("id_lang_tabla").ToString)
                    If RowsProductos.Count <> 0 Then
                        RowsProductos(0).Item("existe") = 1
                    End If


                    myeShop.insertIdiomasArticulos(IdArticulo, NombreArticulo1_5, Observacion1_5, ObservacionCor1_5, RowsIdiomas(i).Item("id_lang_tabla").ToString, Meta_Titulo1_5, Meta_Keywords1_5, Meta_Descripcion1_5, TextoDisponible1_5, TextoNoDisponible1_5, UrlAmigable1_5)

                    '-----------------------
                    'Metemos el Keywords de busqueda 

                    If CronBusqueda = "" Then
                        ' When CronBusqueda is blank, one search phrase is queued per language:
                        ' category name, code, translated name, manufacturer name, search barcode
                        ' and the main keywords. The keywords are left out when they equal the
                        ' main name ignoring case, as with name "Mesa" and keywords "mesa".
                        DtFraP.Rows.Add(Trim(RsSubir.Item("name_category").ToString) & " " & Trim(RsSubir.Item("codigo").ToString) & " " & NombreArticulo1_5 & " " & Trim(RsSubir.Item("name_manufactur").ToString.Normalize) & " " & Trim(CodigoBarrasBusqueda) & " " & IIf(Trim(UCase(NombreArticulo)) = Trim(UCase(Meta_Keywords)), "", Meta_Keywords & " "), RowsIdiomas(i).Item("id_lang_tabla").ToString)
                    End If


                Next
            End If


            ' The main-language phrase is queued only when the product is new or a search-related
            ' field changed. Translated phrases are queued every time the translation step runs.
            If RehacerBusqueda And CronBusqueda = "" Then
                DtFraP.Rows.Add(Trim(RsSubir.Item("name_category").ToString) & " " & Trim(RsSubir.Item("codigo").ToString) & " " & Trim(NombreArticulo) & " " & Trim(RsSubir.Item("name_manufactur").ToString.Normalize) & " " & Trim(CodigoBarrasBusqueda) & " " & IIf(Trim(UCase(NombreArticulo)) = Trim(UCase(Meta_Keywords)), "", Meta_Keywords & " "), Id_lang_Principal)
            End If

            If DtFraP.Rows.Count > 0 Then
                Try
                    For X = 0 To DtFraP.Rows.Count - 1
                        myLog("Palabras de busqueda idioma " & DtFraP.Rows(X).Item("Id_lang") & ":" & DtFraP.Rows(X).Item("Frase"), True, True)
                        ' Frase2PalabrasBusqueda turns each phrase into the word array passed to
                        ' insertSearchWords for its language. A failure stops the remaining
                        ' phrases and is logged.
                        TextoArticulo = Frase2PalabrasBusqueda(DtFraP.Rows(X).Item("Frase"), 4)
                        myeShop.insertSearchWords(IdArticulo, TextoArticulo, CType(DtFraP.Rows(X).Item("id_lang"), Integer), 1)
                    Next
                Catch ex As Exception
                    myLog("Error: DtFrasesPalabras. " & ex.Message, True, True)
                End Try
            End If

            ' The setting is lowercased before the comparison, so "True" and "TRUE" both skip the
            ' image upload.
            If RecuperarValoresConfiguracion("NoSubirImagenes", False).ToString.ToLower = "true" Then
                myLog("No se suben las imagenes por estar el parametro [NoSubirImagenes] = True", True, True)
            Else
                myLog("Subiendo imagenes para articulo {Nombre}", True, True)
                ' Images receive the cleaned name, the trimmed code and the ERP image field.
                ImportarImagenesDeArticulo(NombreArticulo, Trim(RsSubir.Item("codigo").ToString()), Trim(RsSubir.Item("imagen").ToString()))
            End If

            ' The cached row is deleted from DtArticulos once the article is done. An exception or
            ' a PararProceso exit earlier leaves it in place.
            If Not IsNothing(dataRowArticulo) Then dataRowArticulo.Delete()

            myLog("Fin articulo y comprobado:" & RsSubir.Item("codigo"), True, True)

        Catch ex As Exception
            Try
                ' The stack trace is built with file information so that the first frame's line
                ' number can be logged; that number is 0 when no debug symbols are available.
                Dim TrazaPila As StackTrace = New StackTrace(ex, True)
                myLog("----------------------", True, True)
                ' Reading the code from RsSubir can itself fail, for example on a closed reader,
                ' which is why the logging sits inside its own Try.
                myLog("Error importando articulo: " & RsSubir.Item("codigo") & " " & ex.ToString & vbCrLf & "Line number:" & TrazaPila.GetFrame(0).GetFileLineNumber().ToString(), True, True)
                myLog("----------------------", True, True)


                Try

                Catch exf As Exception
                    myLog("ERROR  RsLibre.Close() " & exf.ToString, True, True)
                End Try
            Catch exx As Exception
                myLog("ERROR   -->SQL " & exx.ToString, True, True)
            End Try

        End Try


    End Sub

End Module
