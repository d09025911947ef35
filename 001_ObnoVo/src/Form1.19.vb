' Runs a one-shot import from the web shop into the ERP, started from a menu item and gated by a
' password prompt. It walks three tables read from the shop in turn: categories, then
' manufacturers, then products. For each record it downloads an image by FTP or SFTP into a
' subfolder of Servidor\imagenes and passes the local path, or an empty string if every attempt
' failed, on to the ERP calls. Brand codes and product references settled on the ERP side are
' written back to the shop whenever they differ from what the shop holds. Everything runs on the
' UI thread, with Application.DoEvents called inside each loop, and ends with two tariff calls and
' a closing message box.
Imports System.Data.SqlClient
Imports System.IO
Imports ObnoVo.Module_CommonFunctions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button124_Click(sender As Object, e As EventArgs) Handles ImportarTiendaAERPCategoriasYWebToolStripMenuItem.Click
        ' The whole import runs only when the typed text equals this fixed string. Cancelling the
        ' box returns an empty string, which also stops here.
        If InputBox("Atencion, se borraran las actuales categorías de Obnovo y se importarán las actuales categorías y se añadirán los productos de la web a eurowin. Proporciona la contraseña", "Descargar Prestashop") <> "PASSWORD_PLACEHOLDER" Then
            myLog_msgBox("Contraseña incorrecta")
            Exit Sub
        End If

        ' Both options are switched on and saved to the configuration before any data is read, so
        ' they are persisted even if the import later fails partway.
        CheckBox14.Checked = True
        GuardarConfiguraciones("NoBorrarProducto", CheckBox14.Checked)

        CheckBox44.Checked = True
        GuardarConfiguraciones("NoBorrarMarcas", CheckBox44.Checked)


        ' Stored in a form-level field rather than a local variable, so it is set before any of
        ' the shop queries below run.
        Id_lang_Principal = myeShop.getLangDefault


        Dim rEr As SqlClient.SqlDataReader
        Dim Id_Country = myeShop.getCountryDefault

        ' Dir returns an empty string when the folder is missing. The parent \imagenes has to be
        ' created before its c, m and p subfolders, because MkDir does not create intermediate
        ' folders.
        If Dir(Servidor & "\imagenes", FileAttribute.Directory) = "" Then MkDir(Servidor & "\imagenes")
        If Dir(Servidor & "\imagenes\c", FileAttribute.Directory) = "" Then MkDir(Servidor & "\imagenes\c")
        If Dir(Servidor & "\imagenes\m", FileAttribute.Directory) = "" Then MkDir(Servidor & "\imagenes\m")
        If Dir(Servidor & "\imagenes\p", FileAttribute.Directory) = "" Then MkDir(Servidor & "\imagenes\p")

        Dim Dt As DataTable
        Dim i As Integer
        Dim nombreImagen As String = ""
        nombreImagen = myeShop.getNombreImagen
        Dt = New DataTable
        myeShop.categoriesList.Fill(Dt)
        ' Called once, before any category is imported, so the loop below starts from the state
        ' the prompt text warns about.
        myEU.delEWPrestaShopCategorias()



        For i = 0 To Dt.Rows.Count - 1
            myLog("Importando categoría: " & Dt.Rows(i).Item("id_category").ToString & "-" & Dt.Rows(i).Item("name").ToString, True, True)
            ' Lets the form repaint and show each log line during what can be a long, blocking
            ' loop.
            Application.DoEvents()

            Dim imFtp As String = ""
            Dim imLocal As String = ""

            Try
                ' The remote name is id_category-nombreImagen.jpg, while the local copy keeps only
                ' the id. For example, category 7 is saved as Servidor\imagenes\c\7.jpg.
                imFtp = "/img/c/" & Dt.Rows(i).Item("id_category").ToString.Trim & "-" & nombreImagen & ".jpg"
                imLocal = Servidor & "\imagenes\c\" & Dt.Rows(i).Item("id_category").ToString.Trim & ".jpg"
                ' The SFTP setting is read again for every download, and only the exact text
                ' "True" selects SFTP.
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp.downloadFiles(imFtp, imLocal, True)
                Else
                    myFtp.DownloadFile(imFtp, imLocal)
                End If

            Catch ex As Exception
                Try
                    imLocal = ""
                    imFtp = "/img/c/" & Dt.Rows(i).Item("id_category").ToString.Trim & "-" & nombreImagen & ".png"
                    imLocal = Servidor & "\imagenes\c\" & Dt.Rows(i).Item("id_category").ToString.Trim & ".png"
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.downloadFiles(imFtp, imLocal, True)
                    Else
                        myFtp.DownloadFile(imFtp, imLocal)
                    End If

                Catch ex2 As Exception
                    imLocal = ""
                End Try
            End Try


            ' Receives the whole table and the row index, not just the row, and is called for
            ' every category whether or not an image was found.
            myEU.importarCategorias(imLocal, Dt, i)
        Next


        ' nombreImagen is fetched again before each of the three sections.
        nombreImagen = myeShop.getNombreImagen
        Dt = New DataTable
        myeShop.manufacturerList.Fill(Dt)
        For i = 0 To Dt.Rows.Count - 1
            myLog("Importando Marca: " & Dt.Rows(i).Item("id_manufacturer").ToString & "-" & Dt.Rows(i).Item("name").ToString, True, True)
            Application.DoEvents()

            Dim imFtp As String = ""
            Dim imLocal As String = ""

            Try
                imFtp = "/img/m/" & Dt.Rows(i).Item("id_manufacturer").ToString.Trim & "-" & nombreImagen & ".jpg"
                imLocal = Servidor & "\imagenes\m\" & Dt.Rows(i).Item("id_manufacturer").ToString.Trim & ".jpg"
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp.downloadFiles(imFtp, imLocal, True)
                Else
                    myFtp.DownloadFile(imFtp, imLocal)
                End If

            Catch ex As Exception
                Try
                    imLocal = ""
                    imFtp = "/img/m/" & Dt.Rows(i).Item("id_manufacturer").ToString.Trim & "-" & nombreImagen & ".png"
                    imLocal = Servidor & "\imagenes\m\" & Dt.Rows(i).Item("id_manufacturer").ToString.Trim & ".png"
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.downloadFiles(imFtp, imLocal, True)
                    Else
                        myFtp.DownloadFile(imFtp, imLocal)
                    End If

                Catch ex2 As Exception
                    myLog("ErrorToString downloading files." & imLocal & " no tiene imagen", True, True)
                    imLocal = ""

                End Try

            End Try

            ' The path handed to the ERP is cut to its first 50 characters. A longer local path is
            ' stored in this shortened form.
            imLocal = Strings.Left(imLocal, 50)
            Dim codigoew As String = ""
            ' Brands are matched to the ERP by name. A match keeps its ERP code; no match creates
            ' a new brand with a generated code.
            rEr = myERP.getERP_marca(Dt.Rows(i).Item("name").ToString)

            If rEr.Read Then
                codigoew = rEr.Item("codigo").ToString.Trim
                ' An existing brand only receives the downloaded photo when its foto field is
                ' blank, so a photo already set in the ERP is never overwritten. Each branch
                ' closes the reader before making its next ERP call, so the reader is not left
                ' open while that call runs.
                If rEr.Item("foto").ToString.Trim = "" Then
                    rEr.Close()
                    myERP.getERP_updateFotoMarca(Dt.Rows(i).Item("name").ToString, imLocal)
                Else
                    ' LO DEJAMOS IGUAL.
                    rEr.Close()
                End If
            Else
                If Dt.Rows(i).Item("codigoew").ToString.Trim = "" Then
                    ' The code is the prefix plus the shop id, keeping only the rightmost
                    ' LongitudCodigoMarca characters. For example, prefix "MA", id 1234 and length
                    ' 5 give "MA1234", whose last five characters are "A1234", so the prefix
                    ' itself can be cut. A codigoew value already stored in the shop takes the
                    ' id's place.
                    codigoew = Strings.Right(PrefijoFamiliasSubfamiliasMarcas & Dt.Rows(i).Item("id_manufacturer").ToString, LongitudCodigoMarca)
                Else
                    codigoew = Strings.Right(PrefijoFamiliasSubfamiliasMarcas & Dt.Rows(i).Item("codigoew").ToString, LongitudCodigoMarca)
                End If

                rEr.Close()
                myERP.getERP_importarMarca(codigoew, imLocal, Dt.Rows(i).Item("name").ToString)
            End If


            ' The code is written back to the shop only when it differs from the shop's current
            ' codigoew, which covers both newly generated codes and codes taken from an existing
            ' ERP brand.
            If Dt.Rows(i).Item("codigoew").ToString.Trim <> codigoew Then
                myeShop.updateManufacturer(Dt.Rows(i).Item("id_manufacturer").ToString.Trim, codigoew)
            End If

        Next


        ' Prices are treated as VAT-included only when the shop tariff's iva_inc (a bit) reads True.
        Dim VAT_included As Boolean = IIf(myERP.getErp_Iva_inc = "True", True, False)

        nombreImagen = myeShop.getNombreImagen

        ' Category links and image rows are loaded once, before the product loop, and filtered per
        ' product with Select instead of being queried once per product.
        Dim Dt_Category_Product As New DataTable
        myeShop.getCategory_product.Fill(Dt_Category_Product)

        Dim Dt_Imagen_Producto As New DataTable
        myeShop.ImagenProducto.Fill(Dt_Imagen_Producto)

        Dt = New DataTable
        myeShop.products2.Fill(Dt)


        For i = 0 To Dt.Rows.Count - 1

            myLog("Importando producto: " & Dt.Rows(i).Item("id_product").ToString & "-" & Dt.Rows(i).Item("name").ToString, True, True)
            Application.DoEvents()


            ' The id text is converted implicitly to Integer. It is used both in the Select
            ' filters and as the numeric fallback reference.
            Dim idArticulo As Integer = Dt.Rows(i).Item("id_product").ToString.Trim
            ' The web reference is cut to LongitudCodigoArticulo characters. A cut reference no
            ' longer equals the shop value, so the check further down writes it back to the shop.
            Dim refArticulo As String = Strings.Left(Dt.Rows(i).Item("Reference").ToString.Trim, LongitudCodigoArticulo)
            Dim Ean13Web As String = Dt.Rows(i).Item("ean13").ToString.Trim
            Dim upcWeb As String = Dt.Rows(i).Item("upc").ToString.Trim
            Dim supplierWeb As String = Dt.Rows(i).Item("supplier_reference").ToString.Trim
            Dim xConsulta As String = ""

            If refArticulo = "" Then
                ' Builds a comma-separated list of SQL string literals from whichever of EAN13,
                ' UPC and supplier reference are present, doubling any single quotes. For example,
                ' EAN 8410000000001 and supplier reference AB-1 give '8410000000001','AB-1'.
                If Ean13Web <> "" Then xConsulta = xConsulta & IIf(xConsulta <> "", ",", "") & "'" & Ean13Web.Replace("'", "''") & "'"
                If upcWeb <> "" Then xConsulta = xConsulta & IIf(xConsulta <> "", ",", "") & "'" & upcWeb.Replace("'", "''") & "'"
                If supplierWeb <> "" Then xConsulta = xConsulta & IIf(xConsulta <> "", ",", "") & "'" & supplierWeb.Replace("'", "''") & "'"
                If xConsulta <> "" Then
                    refArticulo = myERP.getERP_findArticulo(xConsulta)
                End If
            End If


            If refArticulo = "" Then
                ' If there is still no reference, it becomes the shop id left-padded with zeros to
                ' 8 characters. For example, 42 becomes "00000042", and a 9-digit id keeps only
                ' its last 8 digits.
                refArticulo = Strings.Right("00000000" & idArticulo, 8)
            End If


            Dim tipoIva As String = myERP.getERP_getTipo_iva_byIVA(Dt.Rows(i).Item("rate").ToString)
            ' Short and long descriptions are stored in one field, separated by a line containing
            ' only ###.
            Dim descripcionArt As String = Dt.Rows(i).Item("description_short").ToString & vbNewLine & "###" & vbNewLine & Dt.Rows(i).Item("description").ToString
            ' The family code comes from the prefix alone, cut to LongitudCodigoFamilia
            ' characters, so every imported product gets the same family.
            Dim codigoFamilia As String = Strings.Right(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia)

            Dim marca As String = CStr(myERP.getERP_marca2(Dt.Rows(i).Item("nombremarca").ToString))

            Dim nameArticulo As String = Strings.Left(Dt.Rows(i).Item("name").ToString, LongitudNombreArticulo)

            myERP.update_ArticleEurowin(refArticulo, nameArticulo, tipoIva, codigoFamilia, marca, Dt.Rows(i).Item("weight").ToString, descripcionArt, Dt.Rows(i).Item("wholesale_price").ToString, idArticulo)

            ' Writes the reference back when the shop had none, or when it was cut or replaced by
            ' a lookup.
            If Dt.Rows(i).Item("Reference").ToString.Trim = "" Or Dt.Rows(i).Item("Reference").ToString.Trim <> refArticulo.Trim Then
                myeShop.updateWebRef(refArticulo, idArticulo)
            End If


            Dim precio As Double = 0
            If VAT_included = True Then
                ' With VAT-included prices, the net price is grossed up by the tax rate. For
                ' example, a price of 10 at a rate of 21 gives 10 × 1.21 = 12.1. The
                ' string-to-number conversions depend on the current culture's decimal separator.
                precio = Dt.Rows(i).Item("price").ToString * (1 + (Dt.Rows(i).Item("rate").ToString / 100))
            Else
                precio = Dt.Rows(i).Item("price").ToString
            End If

            myERP.update_ArticlePVPEurowin(refArticulo, precio)

            If Ean13Web <> "" Then myERP.update_ArticleBarrasEurowin(refArticulo, Ean13Web)

            Dim Activo As String = ""

            ' The CheckBox5 setting flips the mapping. When it is unchecked, active = 0 produces
            ' the true value and any other value produces false; when it is checked, the mapping
            ' is the other way round. ck_SAGE50 only selects the spelling: "True"/"False" or
            ' ".T."/".F.".
            If CheckBox5.Checked = False Then
                If Dt.Rows(i).Item("active").ToString.Trim = 0 Then
                    If ck_SAGE50.Checked = True Then
                        Activo = "True"
                    Else
                        Activo = ".T."
                    End If

                Else
                    If ck_SAGE50.Checked = True Then
                        Activo = "False"
                    Else
                        Activo = ".F."
                    End If
                End If
            Else
                If Dt.Rows(i).Item("active").ToString.Trim = 0 Then
                    If ck_SAGE50.Checked = True Then
                        Activo = "False"
                    Else
                        Activo = ".F."
                    End If

                Else
                    If ck_SAGE50.Checked = True Then
                        Activo = "True"
                    Else
                        Activo = ".T."
                    End If
                End If
            End If


            myERP.update_ArticleMulticamEurowin(refArticulo, Activo)

            Dim fotoArticulo As String
            Dim LocalImagen As String
            Dim carpetaLocal As String

            ' These calls run in a fixed order: marcarCatdelArticulo first, then
            ' importarCatdelArticulo once per category row of this product, then
            ' borrarCatNoExistentedelArticulo after every category has been passed.
            myEU.marcarCatdelArticulo(refArticulo)

            Dim categorias_producto() As DataRow
            categorias_producto = Dt_Category_Product.Select("id_product=" & idArticulo)
            For IIndiceCategory = 0 To categorias_producto.Count - 1
                myEU.importarCatdelArticulo(refArticulo, categorias_producto(IIndiceCategory).Item("Id_category"))
            Next
            myEU.borrarCatNoExistentedelArticulo(refArticulo)

            ' Existing ERP images are removed unless the noBorrarImagenes setting reads exactly
            ' "True".
            If RecuperarValoresConfiguracion("noBorrarImagenes", False) <> "True" Then
                myERP.borrarimagendelArticulo(refArticulo)
            End If

            fotoArticulo = ""
            LocalImagen = ""
            carpetaLocal = ""

            Dim carpeta_imagen_producto As String
            Dim imagen_products() As DataRow
            imagen_products = Dt_Imagen_Producto.Select("id_product=" & idArticulo)
            For IIndiceImage = 0 To imagen_products.Count - 1
                carpeta_imagen_producto = ""
                ' Splits the image id into one folder per digit. For example, id_image 123 gives
                ' "1/2/3/", so the first attempt is /img/p/1/2/3/123-nombreImagen.jpg.
                For IIndiceLetrasCarpeta = 0 To imagen_products(IIndiceImage).Item("id_image").ToString.Trim.ToCharArray.Length - 1
                    carpeta_imagen_producto += imagen_products(IIndiceImage).Item("id_image").ToString.Trim.ToCharArray()(IIndiceLetrasCarpeta) & "/"
                Next
                ' Up to four remote names are tried in turn: the digit-folder path as .jpg and
                ' then .png, followed by the flat id_product-id_image form as .jpg and then .png.
                ' The local name is always id_product-id_image with the matching extension.
                Try
                    fotoArticulo = "/img/p/" & carpeta_imagen_producto & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & "-" & nombreImagen & ".jpg"
                    LocalImagen = Servidor & "\imagenes\p\" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & ".jpg"

                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.downloadFiles(fotoArticulo, LocalImagen, True)
                    Else
                        myFtp.DownloadFile(fotoArticulo, LocalImagen)
                    End If
                Catch ex As Exception
                    Try
                        LocalImagen = ""
                        fotoArticulo = "/img/p/" & carpeta_imagen_producto & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & "-" & nombreImagen & ".png"
                        LocalImagen = Servidor & "\imagenes\p\" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & ".png"

                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            mySFtp.downloadFiles(fotoArticulo, LocalImagen, True)
                        Else
                            myFtp.DownloadFile(fotoArticulo, LocalImagen)
                        End If

                    Catch ex2 As Exception
                        Try
                            LocalImagen = ""
                            fotoArticulo = "/img/p/" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & "-" & nombreImagen & ".jpg"
                            LocalImagen = Servidor & "\imagenes\p\" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & ".jpg"

                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.downloadFiles(fotoArticulo, LocalImagen, True)
                            Else
                                myFtp.DownloadFile(fotoArticulo, LocalImagen)
                            End If

                        Catch ex3 As Exception
                            Try
                                LocalImagen = ""
                                fotoArticulo = "/img/p/" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & "-" & nombreImagen & ".png"
                                LocalImagen = Servidor & "\imagenes\p\" & imagen_products(IIndiceImage).Item("id_product").ToString.Trim & "-" & imagen_products(IIndiceImage).Item("id_image").ToString.Trim & ".png"


                                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                    mySFtp.downloadFiles(fotoArticulo, LocalImagen, True)
                                Else
                                    myFtp.DownloadFile(fotoArticulo, LocalImagen)
                                End If

                            Catch ex4 As Exception
                                myLog("no tiene imagen" & LocalImagen, True, True)
                                LocalImagen = ""

                            End Try
                        End Try
                    End Try
                End Try

                ' Only the image at position 0 also goes to importImagendelArticulo. Every
                ' downloaded image goes to importImagen2delArticulo along with its position, so if
                ' the first image fails, no call is made to importImagendelArticulo for that
                ' product.
                If LocalImagen <> "" Then
                    If IIndiceImage = 0 Then
                        myERP.importImagendelArticulo(refArticulo, LocalImagen)
                    End If
                    myERP.importImagen2delArticulo(refArticulo, LocalImagen, IIndiceImage)
                End If

            Next

            Application.DoEvents()
        Next

        ' These two tariff calls run once, after all products have been processed.
        Form_espere.TextBox1.Text = "Espere..."
        myERP.importMulticamPVP()

        Application.DoEvents()
        myERP.update_LineaTarifaInexistente()

        myLog_msgBox("Importacion de la tienda hacia Obnovo y Eurowin finalizada")


    End Sub


End Class
