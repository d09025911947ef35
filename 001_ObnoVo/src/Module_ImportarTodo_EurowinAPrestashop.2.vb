Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Module Module_ImportarTodo_EurowinAPrestashop

    ''' <summary>
    ''' Runs the whole ERP-to-shop synchronisation in one pass: features, tariff groups, the
    ''' reservation attribute, sizes and colours, assembly subfamilies, taxes, helper PHP scripts,
    ''' categories, brands, server image listings, search indexing, the per-product upload, packs,
    ''' obsolete-data cleanup, offers and stock. Each stage compares ERP rows with rows loaded from
    ''' the shop and writes only the differences. Matched shop rows are marked with an existe flag,
    ''' or stamped with FechaActualizacion in date_upd or Date_Upd, so later cleanup calls and
    ''' sweeps can tell them from the rest. PararProceso is checked between steps and leaves the
    ''' Sub.
    ''' </summary>
    Public Sub ImportarCategoriasPrestashop()
        Dim TextoApi As String

        ' When ImportarTodoMinimo is "True", the run skips the start-of-run crons and listings,
        ' the category loop, the initial stock pass, obsolete-product removal, the final offers
        ' and stock pass, the closing crons and the completion email. All other stages still run.
        ' A failure in the crons or listings is only logged.
        If RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString <> "True" Then
            Try
                EjecutarCrons(2)
                EjecutarListados(2)
            Catch ex As Exception
                myLog("ImportarCategoriasPrestashop: error ejecutando tareas automaticas y listados " & ex.ToString, True, True)
            End Try

        End If

        TextoApi = myeShop.leerTextoIdiomas()
        ' Id_lang_Principal must be set before the feature block, because each shop feature row is
        ' looked up by this id_lang to find its primary-language version.
        Id_lang_Principal = myeShop.getLangDefault()

        Dim My_DR_SQL As SqlDataReader
        Dim My_DR_SQLIdiomas As SqlDataReader
        Dim My_DR_SQLIdiomasPadre As SqlDataReader
        Dim My_DR_SQL_Attributes_Delete As SqlDataReader
        Dim My_DR_SQL2 As SqlDataReader

        Dim DtIdiomesArxiuAssociats As DataTable
        Dim NumeroArticulosActuales As Integer

        Try

            ' PrepareERP runs before any ERP reader or adapter below is opened.
            myERP.PrepareERP()

            'actualizar tablas propias
            DtAttachment.Columns.Clear()
            ' DtAttachment is a module-level table whose rows are emptied near the end of the
            ' import, so only its columns need resetting before Fill rebuilds the schema. At the
            ' end of the run, rows whose existe flag isn't 1 are deleted from /download/ on the
            ' server.
            myeShop.arxiusAssociats().Fill(DtAttachment)
            ' The translated-attachment table is filled only when IdiomasSubir is "True";
            ' otherwise it stays an empty table with no columns.
            DtIdiomesArxiuAssociats = New DataTable
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                myeShop.idiomesArxiudAssociats.Fill(DtIdiomesArxiuAssociats)
            End If
            DtProductAttachment.Columns.Clear()
            myeShop.productesArxiudAssociats.Fill(DtProductAttachment)

            ' Module-level feature-value state is reset at the start of each run, so values from
            ' an earlier run in the same process don't carry over.
            Nuevo_id_feature_value = 0
            ValorCaracteristica = ""
            ValorCaracteristicaIdioma = ""

            '------------Preparamos tabla de caracteristicas------------------------
            Dim ICompt As Integer
            Dim DtCaracteristicas As DataTable
            Dim NombreCaracteristica As String
            Dim DtIdiomasCaracteristicas As DataTable
            Dim DrIdiomaCaracteristicas As DataRow()
            Dim DrGrupos As DataRow()


            '------------Traspaso de Caracteristicas-------
            If RecuperarValoresConfiguracion("ImportarCaract", False).ToString = "True" Then
                ' Feature types are copied only when ImportarCaract is "True". The same branch
                ' also makes sure /img/features exists on the server and cleans the language
                ' tables.
                myLog("Importando tipos de características de producto", True, True)
                NombreCaracteristica = ""
                DtCaracteristicas = New DataTable
                ' DtCaracteristicas holds the shop's current feature rows in every language. Each
                ' ERP feature looks up its primary-language row here, and the whole table is later
                ' passed to borrarCaracteristicasObsoletas.
                myeShop.productesCaracteristiques.Fill(DtCaracteristicas)
                DtIdiomasCaracteristicas = New DataTable
                If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                    myeShop.idiomesCaracteristiques.Fill(DtIdiomasCaracteristicas)
                End If
                My_DR_SQL_Attributes_Delete = myERP.getERP_caracteristicas
                ' ICompt only numbers the log lines.
                ICompt = 0
                While My_DR_SQL_Attributes_Delete.Read
                    ICompt += 1
                    ' A stop request leaves the Sub at once. The reader stays open and the final
                    ' progress-bar reset, connection close and email are not reached.
                    If PararProceso = True Then Exit Sub
                    myLog("Característica de producto: (" & ICompt & ") " & My_DR_SQL_Attributes_Delete("name"), True, True)
                    ' With Minuscula "True" the trimmed ERP name is kept as written. Otherwise the
                    ' first letter is upper-cased and the rest lower-cased, so "  MATERIAL "
                    ' becomes "Material". An empty name gives Right a length of -1, which throws,
                    ' and the outermost catch then ends the import.
                    If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then
                        NombreCaracteristica = Trim(My_DR_SQL_Attributes_Delete("name"))
                    Else
                        NombreCaracteristica = UCase(Microsoft.VisualBasic.Left(Trim(My_DR_SQL_Attributes_Delete("name")), 1)) & LCase(Microsoft.VisualBasic.Right(Trim(My_DR_SQL_Attributes_Delete("name")), Len(Trim(My_DR_SQL_Attributes_Delete("name"))) - 1))
                    End If

                    ' Finds the shop row for this feature id in the primary language. An empty
                    ' match is passed on unchanged, and updateCaracteristiques receives the id,
                    ' the formatted name and whatever rows matched.
                    DrGrupos = DtCaracteristicas.Select("id_feature=" & My_DR_SQL_Attributes_Delete("id") _
                                                & " and id_lang=" & Id_lang_Principal & "")
                    myeShop.updateCaracteristiques(My_DR_SQL_Attributes_Delete("id").ToString, NombreCaracteristica, _
                                            DrGrupos)

                    ' For each extra language in RowsIdiomas, getERP_NombreCampoTraducido returns
                    ' the translated name from that language's ERP code and the current reader
                    ' row. The shop translation is then matched by the shop's language id,
                    ' id_lang_tabla.
                    If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                        For I As Integer = 0 To RowsIdiomas.Count - 1
                            NombreCaracteristica = myEU.getERP_NombreCampoTraducido(RowsIdiomas(I).Item("codigo").ToString, My_DR_SQL_Attributes_Delete)
                            ' Translated names are recapitalised only when Minuscula is "True" and
                            ' are used as returned otherwise. An empty translated name hits the
                            ' same -1 length in Right.
                            If RecuperarValoresConfiguracion("Minuscula", False).ToString = "True" Then
                                NombreCaracteristica = UCase(Microsoft.VisualBasic.Left(Trim(NombreCaracteristica), 1)) & _
                                LCase(Microsoft.VisualBasic.Right(Trim(NombreCaracteristica), Len(Trim(NombreCaracteristica)) - 1))
                            End If
                            DrIdiomaCaracteristicas = DtIdiomasCaracteristicas.Select("id_feature=" & My_DR_SQL_Attributes_Delete("id") _
                                                        & " and id_lang=" & RowsIdiomas(I).Item("id_lang_tabla").ToString _
                                                         & "")
                            myeShop.updateIdiomaCaracteristica(My_DR_SQL_Attributes_Delete("id").ToString, RowsIdiomas(I).Item("id_lang_tabla").ToString, _
                                                NombreCaracteristica, DrIdiomaCaracteristicas)
                        Next
                    End If
                End While
                ' Commits pending row changes in DtCaracteristicas before the reader closes and
                ' the table goes to the cleanup call.
                DtCaracteristicas.AcceptChanges()
                My_DR_SQL_Attributes_Delete.Close()

                ' With NoBorrarCaracteristicas "True", shop features that no longer exist in the
                ' ERP are kept.
                If RecuperarValoresConfiguracion("NoBorrarCaracteristicas", False).ToString <> "True" Then
                    'borramos las que ya no existen
                    myeShop.borrarCaracteristicasObsoletas(DtCaracteristicas)
                End If
                If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                    'borramos las que ya no existen
                    myeShop.borrarIdiomasObsoletos(DtIdiomasCaracteristicas)
                End If

                ' Runs only after features, their translations and obsolete rows have all been
                ' written or removed.
                myeShop.redoFeatureTable()

                'Obtenemos el listado de carpetas de la ftp
                myLog("Obteniendo listado de carpetas en 'img'", True, True)
                Dim Carpetas
                ' An SFTP value of "True" sends every server operation in this Sub through mySFtp;
                ' any other value uses myFtp. The same switch is repeated before each listing,
                ' upload and delete below.
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    Carpetas = mySFtp.ListDirectory("/img/")
                Else
                    Carpetas = myFtp.ListDirectory("/img/")
                End If
                Dim CarpetaEncontrada As Boolean = False
                ' Scans the /img/ listing for an entry that reads "features" after trimming,
                ' logging each entry as it goes.
                For IndiceCarpeta As Integer = 0 To UBound(Carpetas, 1) - 1
                    myLog(" " & Carpetas(IndiceCarpeta).ToString, True, True)
                    If Trim(Carpetas(IndiceCarpeta).ToString) = "features" Then
                        CarpetaEncontrada = True
                    End If
                Next

                ' If no such entry was found, /img/features is created so feature images have a
                ' target folder.
                If CarpetaEncontrada = False Then
                    myLog("No existe directorio, lo creamos.", True, True)
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.makeDirectory("/img/features")
                    Else
                        myFtp.MakeDirectory("/img/features")
                    End If
                End If

                myeShop.cleanupLangTables()
            End If

            ' DtTablaIdiomasValorCaracteristicas is loaded whenever IdiomasSubir is "True", even
            ' when feature import is off.
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                myeShop.IdiomesCaracteristiques2.fill(DtTablaIdiomasValorCaracteristicas)
            End If

            myLog("Recargando asociación de valores de caracteristicas con productos.", True, True)

            ' Module-level feature-logo state is reset for this run.
            TextoHtmlLogosFeatures = ""
            CantidadTDHtmlFeatures = 0
            TieneImagenCaracteristica = False


            '----------Traspaso de grupos----------------
            myLog("Importando definicion de tarifas-grupos", True, True)
            ' DtGrupos is module-level and survives between runs in the same process. On the first
            ' run the columns and the three fixed groups "1", "2" and "3" are added. On a later
            ' run the first Add throws because the column already exists, so the catch also skips
            ' the fixed rows and only logs.
            Try
                DtGrupos.Columns.Add("Codigo", GetType(String))
                DtGrupos.Columns.Add("Nombre", GetType(String))
                DtGrupos.Rows.Add("1", "Visitante")
                DtGrupos.Rows.Add("2", "Invitado")
                DtGrupos.Rows.Add("3", "Cliente")
            Catch
                myLog("INFOr. Ya existen las columnas de DtGrupos", True, True)
            End Try

            myLog("Subir tarifas y descuentos a prestashop", True, True)
            ' Each ERP tariff becomes a customer group. It gets a DtGrupos row and a derived id,
            ' and is written with the FechaUpdTarifa stamp that the cleanup call afterwards uses
            ' to find groups this run didn't touch.
            My_DR_SQL = myERP.getERP_tarifas
            IdGrupoTarifa = 0
            IdGrupoTarifaReserva = 0
            ' The stamp is the year, a two-digit month, a two-digit day, a space and the current
            ' time of day as VB formats it. One value serves every tariff in this pass.
            FechaUpdTarifa = Year(Now) & "-" & Right("0" & Month(Now), 2) & "-" & Microsoft.VisualBasic.Right("0" & Day(Now), 2) & " " & TimeOfDay
            While My_DR_SQL.Read
                If PararProceso = True Then Exit Sub
                'creamos tabla-con-grupos
                DtGrupos.Rows.Add(My_DR_SQL("codigo").ToString.Trim, My_DR_SQL("nombre").ToString.Trim)
                ' Each tariff also adds a trimmed code and name row to DtGrupos. The group id is
                ' the tipo column followed by the character codes of the first and last characters
                ' of codigo, each padded to three digits. For example, tipo "1" with codigo "AB"
                ' gives "1" & "065" & "066" = "1065066", and a one-character codigo "A" gives
                ' "1065065". Codes of 100 and above keep their three digits.
                IdGrupoTarifa = My_DR_SQL("tipo").ToString.Trim & Right("0" & Asc(Microsoft.VisualBasic.Left(My_DR_SQL("codigo"), 1)), 3) & Right("0" & Asc(Microsoft.VisualBasic.Right(My_DR_SQL("codigo"), 1)), 3)
                myLog("IDGrupoTarifa: " & IdGrupoTarifa, True, True)
                ' The column text is converted to Boolean: a true value leaves TarifaIvaInc False
                ' and a false value sets it True.
                If My_DR_SQL("iva_inc").ToString Then
                    TarifaIvaInc = False
                Else
                    TarifaIvaInc = True
                End If
                'Añadimos aquí la creación de tarifa predeterminada.
                If My_DR_SQL("codigo") = RecuperarValoresConfiguracion("TarifaTienda", False).ToString Then
                    ' The tariff whose code equals the TarifaTienda setting also refreshes default
                    ' group 1 with the same stamp, in addition to its own group.
                    myeShop.updateTarifaPredeterminada(1, FechaUpdTarifa)
                End If

                myeShop.updateTarifa(IdGrupoTarifa, FechaUpdTarifa)

                ' The group's language name is "codigo-nombre", both parts trimmed.
                myeShop.updateGroupLang(IdGrupoTarifa, Trim(My_DR_SQL("codigo").ToString) & "-" & Trim(My_DR_SQL("nombre").ToString))

            End While
            My_DR_SQL.Close()

            'borramos todas las tarifas cuyo valor de updtarifa sea diferente a fechaupdtarifa
            '(ultima fecha de actualización de tarifas)
            myeShop.cleanupTarifasGrupos(FechaUpdTarifa)

            ' DtTarifas receives the ERP tariffs as a table, after all groups have been written.
            myERP.getERP_tarifasDatatable.Fill(DtTarifas)

            myLog("Preparando grupo de atributo de tarifa de reserva de productos", True, True)
            ' The reservation attribute group and its two attributes are prepared on every run.
            ' When TarifaReserva is blank, the reservation attributes are cleaned up instead of
            ' loading DtTarifasReservas.
            myeShop.updateAttributeGroupLang()
            myeShop.updateAttributeGroup()
            myeShop.updateAttributeComprar()
            myeShop.updateAttributeReservar()
            If Trim(RecuperarValoresConfiguracion("TarifaReserva", False).ToString) = "" Then
                myeShop.cleanupAttributesReserva()
            Else
                myeShop.tarifasReservas().Fill(DtTarifasReservas)
            End If

            '---------------traspaso de grupos de tallas y colores---------------------------------
            myLog("Preparando grupos de atributos de tallas y colores", True, True)
            ' Runs whether or not TallasColores is enabled.
            myeShop.preparaTallasColors()

            If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then

                myLog("Insertamos en eurowin lineas de talla y color que no existen en precios por talla y color", True, True)
                ' DtTallasColores holds the shop's current size and colour attributes. Matched
                ' rows get existe = 1, and the table is passed to cleanupTallesiColors unless
                ' NoBorrarAtributos is "True".
                myeShop.tallesColors().Fill(DtTallasColores)

                myLog("Descargando listado de imagenes de colores", True, True)
                'Obtenemos el listado de archivos de la carpeta co
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    ' ElementosColores is the server listing of /img/co/. Each entry becomes a
                    ' TablaImagenesColores row stamped with Now, and rows still not stamped with
                    ' FechaActualizacion after the loop are deleted from the server.
                    ElementosColores = mySFtp.ListDirectory("/img/co/")
                Else
                    ElementosColores = myFtp.ListDirectory("/img/co/")
                End If


                ' TablaImagenesColores is module-level. If its columns already exist from an
                ' earlier run in the same process, the first Add throws and the catch also skips
                ' loading the listing rows.
                Try
                    TablaImagenesColores.Columns.Add("NombreImagen", System.Type.GetType("System.String"))
                    TablaImagenesColores.Columns.Add("Date_Upd", System.Type.GetType("System.DateTime"))
                    For X = 0 To UBound(ElementosColores, 1) - 1
                        TablaImagenesColores.Rows.Add(ElementosColores(X), Now)
                    Next
                Catch
                    myLog("INFOr. Ya existen las columnas de TablaImagenesColores", True, True)
                End Try


                PosicionTallaColor = 0
                My_DR_SQL = myERP.getERP_TallasyColores
                While My_DR_SQL.Read
                    If PararProceso = True Then Exit Sub
                    ' Position rule: a group-1 row takes its own orden value, and rows of any
                    ' other group keep counting up from the last position. For example, if the
                    ' last group-1 row has orden 12, the following group-2 rows get 13, 14 and so
                    ' on. The comparison with 1 relies on VB converting the grupo text to a
                    ' number.
                    If My_DR_SQL("grupo").ToString = 1 Then
                        PosicionTallaColor = Val(My_DR_SQL("orden").ToString)
                    Else
                        PosicionTallaColor = PosicionTallaColor + 1
                    End If
                    ' A blank ERP name falls back to the code as the attribute name.
                    If Trim(My_DR_SQL("nombre").ToString) = "" Then
                        NombreAtributo = Trim(My_DR_SQL("codigo").ToString)
                    Else
                        NombreAtributo = Trim(My_DR_SQL("nombre").ToString)
                    End If
                    ' The shop attribute id is the group value followed by the CalcularIdAtributo
                    ' result for the code, so the same code in two groups yields two different
                    ' ids.
                    IdAtributo = CalcularIdAtributo(Trim(My_DR_SQL("codigo").ToString))
                    IdAtributo = Trim(My_DR_SQL("grupo").ToString) & Trim(IdAtributo)

                    'el color del ERP se convierte a su código html (ColorHex)
                    ColorHex = Microsoft.VisualBasic.Right(LCase("000000" & Trim(Hex(Val(My_DR_SQL("color").ToString)))), 6)
                    ' Hex, a six-digit pad and reversal of the byte pairs give #rrggbb. For
                    ' example, colour 255 gives "ff", padded to "0000ff", reversed to "#ff0000";
                    ' colour 0 gives "#000000". Non-numeric text reads as 0 through Val.
                    ColorHex = "#" & ColorHex.Substring(4, 2) & ColorHex.Substring(2, 2) & ColorHex.Substring(0, 2)

                    myLog("Importando tallas y colores: " & NombreAtributo & " (" & Trim(My_DR_SQL("codigo").ToString) & " - " & IdAtributo & " - colorhex=" & ColorHex & ") ", True, True)
                    ' Attributes are matched by id. A missing one is created together with its
                    ' language name. A found row is marked existe = 1 and rewritten only when
                    ' something differs.
                    RowsTallasColores = DtTallasColores.Select("id_attribute=" & IdAtributo)
                    If RowsTallasColores.Count = 0 Then
                        myLog("Nuevo atributo: " & NombreAtributo & " (" & Trim(My_DR_SQL("codigo").ToString) & " - " & IdAtributo & ")", True, True)
                        myeShop.createAtribute(IdAtributo, Trim(My_DR_SQL("grupo").ToString), ColorHex, PosicionTallaColor)
                        myeShop.updateAtributeLang(IdAtributo, NombreAtributo)
                    Else
                        'update
                        RowsTallasColores(0)("existe") = 1
                        ' The group is compared numerically through Val, the name and colour
                        ' case-insensitively after trimming, and the position as stored. Any
                        ' single difference rewrites both the attribute and its language name.
                        If (Val(RowsTallasColores(0)("id_attribute_group").ToString) <> Val((My_DR_SQL("grupo").ToString)) Or _
                            UCase(Trim(RowsTallasColores(0)("name").ToString)) <> UCase(Trim(NombreAtributo)) Or _
                            UCase(Trim(RowsTallasColores(0)("color").ToString)) <> UCase(Trim(ColorHex))) Or _
                            Not RowsTallasColores(0)("position") = PosicionTallaColor Then
                            myLog("Modificando atributo: " & Trim(My_DR_SQL("nombre").ToString), True, True)
                            myeShop.updateAtribute(IdAtributo, Trim(My_DR_SQL("grupo").ToString), ColorHex, PosicionTallaColor)
                            myeShop.updateAtributeLang(IdAtributo, NombreAtributo)
                        End If
                    End If

                    ' The colour image on the server is named after the attribute id, e.g.
                    ' "265.jpg". Its listing row is stamped only while the ERP row still has an
                    ' image path; otherwise it stays unstamped and the sweep below deletes it.
                    RowsImagenesColores = TablaImagenesColores.Select("NombreImagen='" & IdAtributo & ".jpg'")
                    If RowsImagenesColores.Count > 0 Then
                        If Trim(My_DR_SQL("imagen").ToString) <> "" Then
                            RowsImagenesColores(0)("Date_Upd") = FechaActualizacion
                        End If
                    End If
                    ' On every run the image is uploaded over the server copy whenever the ERP
                    ' path is non-blank and the file exists locally. A missing local file is
                    ' skipped without a log entry.
                    If Trim(My_DR_SQL("imagen").ToString) <> "" Then
                        If File.Exists(Trim(My_DR_SQL("imagen").ToString)) Then
                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.uploadFiles("/img/co/" & IdAtributo & ".jpg", Trim(My_DR_SQL("imagen").ToString))
                            Else
                                myFtp.UploadFile("/img/co/" & IdAtributo & ".jpg", Trim(My_DR_SQL("imagen").ToString), True)
                            End If
                        End If
                    End If

                End While

                My_DR_SQL.Close()

                myLog("Borramos atributos inexistentes", True, True)
                ' With NoBorrarAtributos "True", stale size and colour attributes are kept.
                If RecuperarValoresConfiguracion("NoBorrarAtributos", False).ToString <> "True" Then
                    myeShop.cleanupTallesiColors(DtTallasColores)

                End If

                ' Listing rows not stamped with FechaActualizacion matched no ERP colour that has
                ' an image, so they are deleted from /img/co/. The folder's index.php and c.url
                ' and the "." and ".." entries are never deleted. A failed delete is logged and
                ' the sweep continues.
                For X = 0 To TablaImagenesColores.Rows.Count - 1
                    If TablaImagenesColores.Rows(X)("Date_Upd") <> FechaActualizacion Then
                        DisplayAndLog_label4("Borrando imagen de color: " & Trim(TablaImagenesColores.Rows(X)("NombreImagen")), False)
                        Try
                            If Trim(TablaImagenesColores.Rows(X)("NombreImagen")) <> "index.php" And _
                                    Trim(TablaImagenesColores.Rows(X)("NombreImagen")) <> "c.url" And _
                                    Trim(TablaImagenesColores.Rows(X)("NombreImagen")) <> "." And _
                                    Trim(TablaImagenesColores.Rows(X)("NombreImagen")) <> ".." Then
                                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                    mySFtp.deleteFile("/img/co/" & Trim(TablaImagenesColores.Rows(X)("NombreImagen")))
                                Else
                                    myFtp.DeleteFile("/img/co/" & Trim(TablaImagenesColores.Rows(X)("NombreImagen")))
                                End If
                            End If

                        Catch ex As Exception
                            myLog("Error 399:" & ex.ToString, True, True)
                        End Try
                    End If

                Next

                Dim DaImagenesTallasColores As MySqlDataAdapter

                ' After the writes and cleanup, both the attribute table and the attribute-image
                ' table are reloaded from the shop, so later stages see the current state.
                DaTallasColores = myeShop.getTallasColores()
                DtTallasColores = New DataTable
                DaTallasColores.Fill(DtTallasColores)

                DaImagenesTallasColores = myeShop.getImagenesTallasColores()
                DtImagenesTallasColores = New DataTable
                DaImagenesTallasColores.Fill(DtImagenesTallasColores)

            Else

                ' With TallasColores off, size and colour attributes are cleaned up without a
                ' table of matched rows, unless NoBorrarAtributos is "True".
                If RecuperarValoresConfiguracion("NoBorrarAtributos", False).ToString <> "True" Then
                    myeShop.cleanupTallesiColors()
                End If

            End If


            ' With EscandallosCero "True", ERP assembly subfamilies are synced as select-type
            ' attribute groups; otherwise cleanupMontajes is called.
            If RecuperarValoresConfiguracion("EscandallosCero", False).ToString = "True" Then

                myLog("Preparando grupos de atributos de subfamilias de montajes", True, True)
                Dim DaPedidosMontajes As MySql.Data.MySqlClient.MySqlDataAdapter
                Dim DtPedidosMontajes As DataTable
                ' Pending assembly orders are read from the shop and passed to
                ' updateCodigoMontajeenPedido before the subfamilies are synced.
                DaPedidosMontajes = myeShop.getPedidosMontajes
                DtPedidosMontajes = New DataTable
                DaPedidosMontajes.Fill(DtPedidosMontajes)
                myeShop.updateCodigoMontajeenPedido(DtPedidosMontajes)

                'extraemos todas las subfamilias
                Dim DaSubfamiliasMontajesTodos As MySql.Data.MySqlClient.MySqlDataAdapter
                DaSubfamiliasMontajesTodos = myeShop.getSubfamiliasMontajesTodos()
                DtMysqlSubfamiliasMontajesTodos = New DataTable
                DaSubfamiliasMontajesTodos.Fill(DtMysqlSubfamiliasMontajesTodos)

                Dim DaMontajesEuroWin As SqlDataAdapter
                Dim DtMontajesEuroWin As DataTable
                DaMontajesEuroWin = myERP.getERP_montajesDatatable
                DtMontajesEuroWin = New DataTable
                DaMontajesEuroWin.Fill(DtMontajesEuroWin)
                Dim DrMysqlSubfamiliasMontajes() As DataRow
                ' Each ERP subfamily is matched to a shop attribute group whose name equals its
                ' trimmed code, with single quotes doubled for the DataTable filter. The row index
                ' X is the expected position, so the ERP row order sets the shop order.
                For X = 0 To DtMontajesEuroWin.Rows.Count - 1
                    DrMysqlSubfamiliasMontajes = DtMysqlSubfamiliasMontajesTodos.Select("name='" & DtMontajesEuroWin.Rows(X).Item("codigosubfamilia").ToString.Trim.Replace("'", "''") & "'")
                    If DrMysqlSubfamiliasMontajes.Count > 0 Then
                        DrMysqlSubfamiliasMontajes(0)("existe") = 1
                        ' The group is rewritten when its public name, its group type "select" or
                        ' its position differs. Values written to the shop replace single quotes
                        ' with "'+char(39)+'" instead of doubling them.
                        If (DrMysqlSubfamiliasMontajes(0)("public_name") <> DtMontajesEuroWin.Rows(X).Item("nombresubfamilia").ToString.Trim) _
                        Or (DrMysqlSubfamiliasMontajes(0)("group_type") <> "select") _
                        Or (DrMysqlSubfamiliasMontajes(0)("position") <> X) _
                        Then
                            myeShop.updateNombreSubfamilia(X, DtMontajesEuroWin.Rows(X).Item("nombresubfamilia").ToString.Trim.Replace("'", "'+char(39)+'"), DrMysqlSubfamiliasMontajes(0)("id_attribute_group"))
                        End If
                    Else
                        myeShop.insertNombreSubFamilia(X, DtMontajesEuroWin.Rows(X).Item("codigosubfamilia").ToString.Trim.Replace("'", "'+char(39)+'"), DtMontajesEuroWin.Rows(X).Item("nombresubfamilia").ToString.Trim.Replace("'", "'+char(39)+'"))
                    End If
                Next

                ' NoBorrarAtributos also guards the removal of subfamily groups that no ERP row
                ' matched.
                If RecuperarValoresConfiguracion("NoBorrarAtributos", False).ToString <> "True" Then
                    myeShop.cleanupMontajesObsoletos(DtMysqlSubfamiliasMontajesTodos)
                End If

                ' The subfamily table is emptied and refilled, so the lookups that follow see the
                ' groups just written.
                DtMysqlSubfamiliasMontajesTodos.Rows.Clear()
                DtMysqlSubfamiliasMontajesTodos.Columns.Clear()

                DtMysqlSubfamiliasMontajesTodos = New DataTable
                DaSubfamiliasMontajesTodos.Fill(DtMysqlSubfamiliasMontajesTodos)

                myeShop.getSubfamiliasMontajesTodos().Fill(DtMysqlSubfamiliasMontajesTodos)

                ' These four tables hold the assembly attributes, their per-article assignments,
                ' combinations and prices, loaded after the subfamilies are in place.
                DtMysqlAtributoMontaje = New DataTable
                myeShop.getAtributoMontaje().Fill(DtMysqlAtributoMontaje)
                DtMysqlAtributoMontajeArticulo = New DataTable
                myeShop.getAtributoMontajeArticulo().Fill(DtMysqlAtributoMontajeArticulo)
                DtMysqlAtributoMontajeCombinaciones = New DataTable
                myeShop.getAtributoMontajeCombinaciones().Fill(DtMysqlAtributoMontajeCombinaciones)
                DtMysqlPreciosAtributosMontaje = New DataTable
                myeShop.getPreciosAtributosMontaje().Fill(DtMysqlPreciosAtributosMontaje)

            Else
                myeShop.cleanupMontajes()
            End If


            ' VersionBBDD is compared as text on its first three characters: "1.5" or "1.7" pass
            ' the test, "1.4" does not.
            If Not Microsoft.VisualBasic.Left(Trim(VersionBBDD), 3) < "1.5" Then
                myLog("Cargamos tabla de atributos por tienda", True, True)
                myeShop.loadAtributesPerShop()
            End If


            ' Los tipos de iva id_tax=1-General,2-Reducido,3-SuperReducido
            myLog("Importando tipos de iva", True, True)
            ' Every ERP VAT type goes to insertTax with its name, code and rate, and cleanupTax
            ' runs once all of them are written.
            My_DR_SQL = myERP.getERP_tipo_iva()
            While My_DR_SQL.Read
                If PararProceso = True Then Exit Sub
                DisplayAndLog_label4("Insertar Tax en prestashop: " & My_DR_SQL("nombre").ToString, False)
                myeShop.insertTax(My_DR_SQL("nombre"), My_DR_SQL("codigo"), My_DR_SQL("iva"))
            End While

            myeShop.cleanupTax()

            If Not Microsoft.VisualBasic.Left(Trim(VersionBBDD), 3) < "1.5" Then
                myLog("Cargamos tabla de tasas por tienda", True, True)
                myeShop.loadTaxPerShop()
            End If


            myeShop.cleanupIdiomas()

            ' Closes the tax reader if it is still open, before the category reader is assigned to
            ' the same variable.
            If Not My_DR_SQL.IsClosed Then
                My_DR_SQL.Close()
            End If

            ' Each helper PHP script is generated once in the program folder (Dir returns "" only
            ' when the file is missing) and uploaded on every run. An existing local file is
            ' reused unchanged, so changes to the text written below only appear after that file
            ' is deleted. Failures while writing or uploading are logged and the import continues.
            myLog("Creando archivos PHP", True, True)
            Try
                If Dir(Application.StartupPath & "\duplicarimagenes.php") = "" Then
                    Dim Arxiuduplicarimatges As New StreamWriter(Application.StartupPath & "\duplicarimagenes.php")
                    Arxiuduplicarimatges.WriteLine("<?php")
                    ' The copy script resolves both the source and the destination folder against
                    ' the folder it runs in. It stops with "Error al copiar" when either fails to
                    ' resolve or lies outside that folder, and the new file keeps only the base
                    ' name of archivodestino.
                    Arxiuduplicarimatges.WriteLine("$base = realpath('./');")
                    Arxiuduplicarimatges.WriteLine("$archivo = realpath($base . '/' . $_GET['archivoorigen']);")
                    Arxiuduplicarimatges.WriteLine("$carpeta_destino = realpath(dirname($base . '/' . $_GET['archivodestino']));")
                    Arxiuduplicarimatges.WriteLine("if ($archivo === false || strpos($archivo, $base . DIRECTORY_SEPARATOR) !== 0 || $carpeta_destino === false || ($carpeta_destino !== $base && strpos($carpeta_destino, $base . DIRECTORY_SEPARATOR) !== 0)) {")
                    Arxiuduplicarimatges.WriteLine("exit('Error al copiar');")
                    Arxiuduplicarimatges.WriteLine("}")
                    Arxiuduplicarimatges.WriteLine("$nuevo_archivo = $carpeta_destino . '/' . basename($_GET['archivodestino']);")
                    Arxiuduplicarimatges.WriteLine("if (!copy($archivo, $nuevo_archivo)) {")
                    Arxiuduplicarimatges.WriteLine("echo 'Error al copiar $archivo...\n';")
                    Arxiuduplicarimatges.WriteLine("}")
                    Arxiuduplicarimatges.WriteLine("?>")
                    Arxiuduplicarimatges.Close()

                End If
            Catch ex As Exception
                myLog("No se pudo crear /img/p/duplicarimagenes.php error:" & ex.ToString, True, True)
            End Try
            myLog("Copiando archivo  /img/p/duplicarimagenes.php", True, True)
            Try
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp.uploadFiles("/img/p/duplicarimagenes.php", Application.StartupPath & "\duplicarimagenes.php")
                Else
                    myFtp.UploadFile("/img/p/duplicarimagenes.php", Application.StartupPath & "\duplicarimagenes.php", True)
                End If

            Catch ex As Exception
                myLog("No se pudo copiar /img/p/duplicarimagenes.php error:" & ex.ToString, True, True)
            End Try

            Try
                ' The resize script reads archivoorigen, archivodestino, ancho and alto from the
                ' query string and applies the same folder checks as the copy script. It renders
                ' into a local file named tmp, then copies that into the destination.
                If Dir(Application.StartupPath & "\redimensionarcopiarimagen.php") = "" Then
                    Dim Archivoredimensionamentimatges As New StreamWriter(Application.StartupPath & "\redimensionarcopiarimagen.php")
                    Archivoredimensionamentimatges.WriteLine("<?php")
                    Archivoredimensionamentimatges.WriteLine("$base = realpath('./');")
                    Archivoredimensionamentimatges.WriteLine("$origen = realpath($base . '/' . $_GET['archivoorigen']);")
                    Archivoredimensionamentimatges.WriteLine("$carpeta_destino = realpath(dirname($base . '/' . $_GET['archivodestino']));")
                    Archivoredimensionamentimatges.WriteLine("if ($origen === false || strpos($origen, $base . DIRECTORY_SEPARATOR) !== 0 || $carpeta_destino === false || ($carpeta_destino !== $base && strpos($carpeta_destino, $base . DIRECTORY_SEPARATOR) !== 0)) {")
                    Archivoredimensionamentimatges.WriteLine("exit('Error al copiar');")
                    Archivoredimensionamentimatges.WriteLine("}")
                    Archivoredimensionamentimatges.WriteLine("$destino = $carpeta_destino . '/' . basename($_GET['archivodestino']);")
                    Archivoredimensionamentimatges.WriteLine("$ancho=$_GET['ancho'];")
                    Archivoredimensionamentimatges.WriteLine("$alto=$_GET['alto'];")
                    Archivoredimensionamentimatges.WriteLine("$destino_temporal='tmp';")
                    Archivoredimensionamentimatges.WriteLine("redimensionar_jpeg($origen, $destino_temporal, $ancho, $alto, 100);")
                    Archivoredimensionamentimatges.WriteLine("// guardamos la imagen")
                    Archivoredimensionamentimatges.WriteLine("$fp=fopen($destino,'w');")
                    Archivoredimensionamentimatges.WriteLine("fputs($fp,fread(fopen($destino_temporal,'r'),filesize($destino_temporal)));")
                    Archivoredimensionamentimatges.WriteLine("fclose($fp);")
                    Archivoredimensionamentimatges.WriteLine("function redimensionar_jpeg($img_original, $img_nueva, $img_nueva_anchura, $img_nueva_altura, $img_nueva_calidad)")
                    Archivoredimensionamentimatges.WriteLine("{ ")
                    Archivoredimensionamentimatges.WriteLine("// crear una imagen desde el original ")
                    Archivoredimensionamentimatges.WriteLine("$img = ImageCreateFromJPEG($img_original); ")
                    Archivoredimensionamentimatges.WriteLine("// crear una imagen nueva")
                    Archivoredimensionamentimatges.WriteLine("$thumb = imagecreatetruecolor($img_nueva_anchura,$img_nueva_altura); ")
                    Archivoredimensionamentimatges.WriteLine("imagefilledrectangle($thumb, 0, 0, $img_nueva_anchura, $img_nueva_altura, 0xFFFFFF);")
                    Archivoredimensionamentimatges.WriteLine("// redimensiona la imagen original copiandola en la imagen ")
                    Archivoredimensionamentimatges.WriteLine("// obtenemos el coeficiente alto ancho")
                    ' The original is fitted into the target box keeping its aspect ratio and
                    ' centred on a filled background. For example, 800x400 into 300x300 has ratio
                    ' 2 > 1, so the height becomes 300/2 = 150, top = (300-150)/2 = 75 and left =
                    ' 0. A 400x800 original takes the else branch with width 150, left 75 and top
                    ' 0.
                    Archivoredimensionamentimatges.WriteLine("$CoeficienteAnchoAlto = (ImageSX($img)) / (ImageSY($img));")
                    Archivoredimensionamentimatges.WriteLine("if(((ImageSX($img))/(ImageSY($img)))>(($img_nueva_anchura)/($img_nueva_altura))):")
                    Archivoredimensionamentimatges.WriteLine("$altura_esperada=$img_nueva_altura;")
                    Archivoredimensionamentimatges.WriteLine("$img_nueva_altura=($img_nueva_anchura)/($CoeficienteAnchoAlto);")
                    Archivoredimensionamentimatges.WriteLine("$left=0;")
                    Archivoredimensionamentimatges.WriteLine("$top=(($altura_esperada)-($img_nueva_altura))/(2);")
                    Archivoredimensionamentimatges.WriteLine("else:")
                    Archivoredimensionamentimatges.WriteLine("$anchura_esperada=$img_nueva_anchura;")
                    Archivoredimensionamentimatges.WriteLine("$img_nueva_anchura=($img_nueva_altura)*($CoeficienteAnchoAlto);")
                    Archivoredimensionamentimatges.WriteLine("$left=(($anchura_esperada)-($img_nueva_anchura))/(2);")
                    Archivoredimensionamentimatges.WriteLine("$top=0;")
                    Archivoredimensionamentimatges.WriteLine("endif;")
                    Archivoredimensionamentimatges.WriteLine("ImageCopyResized($thumb,$img,$left,$top,0,0,$img_nueva_anchura,$img_nueva_altura,ImageSX($img),ImageSY($img));")
                    Archivoredimensionamentimatges.WriteLine("// guardar la nueva imagen redimensionada donde indicia $img_nueva ")
                    Archivoredimensionamentimatges.WriteLine("ImageJPEG($thumb,$img_nueva,$img_nueva_calidad);")
                    Archivoredimensionamentimatges.WriteLine("ImageDestroy($img);")
                    Archivoredimensionamentimatges.WriteLine("}")
                    Archivoredimensionamentimatges.WriteLine("?>")
                    Archivoredimensionamentimatges.Close()
                End If
            Catch ex As Exception
                myLog("No se pudo crear  /img/c/redimensionarcopiarimagen.php error:" & ex.ToString, True, True)
            End Try
            myLog("Copiando archivo  /img/c/redimensionarcopiarimagen.php", True, True)
            Try
                ' The same resize script is placed in the category, brand and product image
                ' folders.
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    mySFtp.uploadFiles("/img/c/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php")
                    mySFtp.uploadFiles("/img/m/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php")
                    mySFtp.uploadFiles("/img/p/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php")

                Else
                    myFtp.UploadFile("/img/c/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php", True)
                    myFtp.UploadFile("/img/m/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php", True)
                    myFtp.UploadFile("/img/p/redimensionarcopiarimagen.php", Application.StartupPath & "\redimensionarcopiarimagen.php", True)
                End If
            Catch ex As Exception
                myLog("No se pudo copiar  /img/c/redimensionarcopiarimagen.php error:" & ex.ToString, True, True)
            End Try

            ' The initial stock pass runs unless NoCalcularSubirStockInicio is "True" or the run
            ' is minimal. An exception inside CalcularSubirStock is logged and the import
            ' continues.
            If RecuperarValoresConfiguracion("NoCalcularSubirStockInicio", False) <> "True" _
                And RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString <> "True" Then
                If PararProceso = False Then
                    myLog("Llamando a calculo de stock inicial", True, True)
                    Try
                        CalcularSubirStock(True, True)
                    Catch ex As Exception
                        myLog("ERROR: Primer paso de calcularSubirStock dio excepcion no controlada. Esto puede producir cargas incorrectas. Validar los productos y tabla de stock. Se permite continuar" & ex.ToString, True, True)
                    End Try
                End If
            End If

            ' These JPEG encoder settings are shared by every rendered category, brand and default
            ' image; quality is 80.
            myEncoderParameters = New EncoderParameters(2)
            myEncoderParameters.Param(0) = New EncoderParameter(Encoder.Compression, 2L)
            myEncoderParameters.Param(1) = New EncoderParameter(Encoder.Quality, 80L)
            ' The image-fitting variables are module-level and are reset here; each rendered image
            ' sets them again.
            CoeficienteAnchoAlto = 0
            AnchoEsperado = 0
            AltoEsperado = 0
            Ancho = 0
            Alto = 0
            MargenIzquierda = 0
            MargenSuperior = 0

            '--------------------------------categorias-------------------------

            'Obtenemos el listado de archivos de la carpeta c
            myLog("Descargando listado de imagenes de categorias", True, True)
            ' The server listing of /img/c/ feeds TablaImagenesCategorias. Rows stamped during the
            ' category loop are kept, and the rest are swept after it.
            Dim Elementos
            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                Elementos = mySFtp.ListDirectory("/img/c/")
            Else
                Elementos = myFtp.ListDirectory("/img/c/")
            End If

            ' Rows of this module-level table are cleared after the sweep, but its columns remain.
            ' On a later run in the same process the first Add throws, and the catch also skips
            ' loading the listing.
            Try
                TablaImagenesCategorias.Columns.Add("NombreImagen", System.Type.GetType("System.String"))
                TablaImagenesCategorias.Columns.Add("Date_Upd", System.Type.GetType("System.DateTime"))

                For X = 0 To UBound(Elementos, 1) - 1
                    TablaImagenesCategorias.Rows.Add(Elementos(X), Now)
                Next
            Catch
                myLog("INFO. Ya existen las columnas de TablaImagenesCategorias", True, True)
            End Try


            'cargamos datatable con los tipos de imagen
            myLog("Preparando caracteristicas de tipos de imagenes", True, True)
            ' DtTipoImagen is rebuilt by PrepararRowsTipoImagen. Its categories, manufacturers and
            ' products flags choose which sizes are rendered for each kind of image.
            DtTipoImagen.Clear()
            PrepararRowsTipoImagen(DtTipoImagen)

            Dim TextoCategoryPresta As String = ""
            Dim RutaImagen As String

            myLog("Descargando categorias actuales", True, True)
            ' DtTComprobarCategorias holds the shop's categories with their primary-language
            ' fields. Each ERP category is compared with its row, and a matched row gets date_upd
            ' = FechaActualizacion.
            Dim DtTComprobarCategorias = New DataTable
            myeShop.getCategorias.Fill(DtTComprobarCategorias)

            ' DtCategoriasGroups holds the shop's category-to-group links. Matched links get
            ' existe = 1 before the table goes to cleanupCategoryGroupObsolete.
            Dim DtCategoriasGroups = New DataTable
            myeShop.getGruposCategorias.Fill(DtCategoriasGroups)

            ' The featured-products category id depends on the schema version: 2 from "1.5" on, 1
            ' before.
            If Not Microsoft.VisualBasic.Left(Trim(VersionBBDD), 3) < "1.5" Then
                CategoriaDestacados = 2

            Else
                CategoriaDestacados = 1
            End If

            ' Category translations are loaded only when IdiomasSubir is "True" and MultiIdi is
            ' not empty. The same pair of conditions gates every translation step that follows.
            Dim DtTCategoryLang = New DataTable
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then
                myeShop.getIdiomasCategorias.Fill(DtTCategoryLang)
            End If

            SubirItem = False
            RehacerBusqueda = False
            ActualizarObservacionCorta = False
            IdCategoria = 0
            IdPadreCategoria = 0

            myLog("Subimos o actualizamos Categorias", True, True)

            'preset para controlar hijos sin padres
            myEU.prepareCategoriesERP()

            myLog("Contando Categorias", True, True)
            ' A data reader cannot report its row count, so the category query runs once only to
            ' size the progress bars and again for the import. A failure while counting is logged
            ' and leaves the bars sized to the rows counted so far.
            Dim TotalRegistros As Int32 = 0
            Try
                My_DR_SQL = myERP.getERP_Categorias()

                TotalRegistros = 0
                While My_DR_SQL.Read
                    If PararProceso = True Then Exit Sub
                    TotalRegistros += 1
                End While
                My_DR_SQL.Close()
            Catch ex As Exception
                myLog("error al contar categorias" & ex.ToString, True, True)
            End Try

            If modoConsola = False Then Form1.ProgressBar1.Maximum = TotalRegistros
            If modoConsola = False Then Form1.ProgressBar2.Maximum = TotalRegistros
            If modoConsola = False Then Form1.SyncProgressBar.Maximum = TotalRegistros
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Categorias"

            Dim ProfundidadNodo As Integer = 1
            Dim OrdenCategoria As Integer = 0
            Dim DrBusquedaIdCategoria As DataRow()
            UrlAmigable = ""
            Dim MetaTitleCategoria As String = ""
            Dim MetaKeywordsCategoria As String = ""
            Dim MetaDescripcionCategoria As String = ""
            Dim NombreCategoria As String = ""
            Dim DescripcionCategoria As String
            Dim ComplementoTitulo As String = ""
            Dim ComplementoKeywords As String = ""
            Dim ComplementoDesCripcion As String = ""
            Dim NivelesNodoAtajos As Integer = 0
            Dim DrIdiomasCategoria As DataRow()
            Dim LenguajeMultiplesRamas As Integer = 1
            Dim NodoCategoriaTreeView As TreeNode
            Dim ListadoCategoriaMenu As New List(Of String)

            ' In the GUI, the meta title is built from tree-node texts while the node level is
            ' above LenguajeMultiplesRamas: 2 from schema "1.5" on, 1 before.
            If Not Microsoft.VisualBasic.Left(Trim(VersionBBDD), 3) < "1.5" Then
                LenguajeMultiplesRamas = 2
            Else
                LenguajeMultiplesRamas = 1
            End If

            '---------------recorremos categorias
            TotalRegistros = 0
            My_DR_SQL = myERP.getERP_Categorias()

            myLog("importando categorias", True, True)

            ' In minimal mode the whole category loop is skipped. The reader opened above is still
            ' closed after the If.
            If RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString <> "True" Then
                While My_DR_SQL.Read

                    If PararProceso = True Then Exit Sub
                    ' IdCategoria drives every lookup, image name and link for this category
                    ' below.
                    IdCategoria = My_DR_SQL("id").ToString
                    TotalRegistros += 1
                    If modoConsola = False Then Form1.SyncActionLabel.Text = "Categorias"
                    If modoConsola = False Then Form1.ProgressBar1.Value = TotalRegistros
                    If modoConsola = False Then Form1.ProgressBar2.Value = TotalRegistros
                    If modoConsola = False Then Form1.SyncProgressBar.Value = TotalRegistros
                    myLog("Categoria: " & My_DR_SQL("nombre").ToString, True, True)
                    DisplayAndLog_label4("Importando Categoria: " & My_DR_SQL("nombre").ToString, False)

                    DrBusquedaIdCategoria = DtTComprobarCategorias.Select("id_category=" & IdCategoria)
                    EstamosImportando = True
                    ' In console mode the depth comes from categoriaProfundidadNodo, and the
                    ' position and meta title are copied from the shop row, so an existing
                    ' category keeps its shop position. A new category gets position 0 and an
                    ' empty meta title. Errors are logged and the values from the previous
                    ' category stay in the variables.
                    If modoConsola = True Then
                        Try
                            ProfundidadNodo = myEU.categoriaProfundidadNodo(IdCategoria)
                            If DrBusquedaIdCategoria.Count > 0 Then
                                OrdenCategoria = Val(Trim(DrBusquedaIdCategoria(0).Item("position").ToString))
                                MetaTitleCategoria = Trim(DrBusquedaIdCategoria(0).Item("meta_title").ToString)
                                myLog("Info: actualizando categoria id_category=" & IdCategoria & " Level_Depth:" & ProfundidadNodo & " MetaTitleCategoria:" & MetaTitleCategoria, True, True)

                            Else
                                OrdenCategoria = 0
                                MetaTitleCategoria = ""
                                myLog("Info: no hay recorset. Posicion=0 y MetaTitleCategoria = '' ", True, True)

                            End If
                        Catch ex As Exception
                            myLog("Error recogiendo datos categoria " & IdCategoria & " " & ex.ToString, True, True)
                        End Try
                    Else
                        ' In GUI mode the node is found by key IdCategoria anywhere in
                        ' TreeView_Categorias; its Level gives the depth, its Index the position
                        ' and its text the title. If no node has that key, indexing the empty
                        ' result throws and the outermost catch ends the import.
                        NodoCategoriaTreeView = Form1.TreeView_Categorias.Nodes.Find(IdCategoria, True)(0)

                        ProfundidadNodo = NodoCategoriaTreeView.Level
                        OrdenCategoria = NodoCategoriaTreeView.Index
                        MetaTitleCategoria = NodoCategoriaTreeView.Text.Trim
                        myLog("Meta paso 1:" & MetaTitleCategoria, True, True)
                        ' Parent texts are prepended while the node is deeper than
                        ' LenguajeMultiplesRamas, and the title is cut to 128 characters after
                        ' each step. For example, with a limit of 2, a level-3 node "Camisetas"
                        ' under "Hombre" becomes "Hombre Camisetas", and the climb stops at level
                        ' 2.
                        While NodoCategoriaTreeView.Level > LenguajeMultiplesRamas
                            NodoCategoriaTreeView = NodoCategoriaTreeView.Parent()
                            MetaTitleCategoria = NodoCategoriaTreeView.Text.Trim & " " & MetaTitleCategoria
                            MetaTitleCategoria = Left(MetaTitleCategoria, 128)
                        End While
                    End If
                    EstamosImportando = False
                    myLog("Meta paso 2:" & MetaTitleCategoria, True, True)
                    ' The friendly URL is taken from the path-built title in lower case, before a
                    ' custom metatitulo can replace that title, so a custom title never changes
                    ' the URL.
                    UrlAmigable = Normalizar(LCase(Trim(MetaTitleCategoria)))
                    myLog("Url amigable: " & UrlAmigable, True, True)
                    ' Single quotes in the description become acute accents, and the shop row is
                    ' compared against this replaced text.
                    DescripcionCategoria = Replace(Trim(My_DR_SQL("descripcion").ToString), "'", "´")

                    ' A custom ERP meta title, keywords or description overrides the computed
                    ' value. Blank keywords or description fall back to whichever meta title is in
                    ' effect at that point, custom or built.
                    If Trim(My_DR_SQL("metatitulo").ToString) <> "" Then
                        myLog("Meta título personalizado:" & Trim(My_DR_SQL("metatitulo").ToString), True, True)
                        MetaTitleCategoria = Trim(My_DR_SQL("metatitulo").ToString)
                    End If

                    If Trim(My_DR_SQL("metakeywords").ToString) <> "" Then
                        myLog("Meta keywords personalizado:" & Trim(My_DR_SQL("metakeywords").ToString), True, True)
                        MetaKeywordsCategoria = Trim(My_DR_SQL("metakeywords").ToString)
                    Else
                        MetaKeywordsCategoria = MetaTitleCategoria

                    End If

                    If Trim(My_DR_SQL("metadescripcion").ToString) <> "" Then
                        myLog("Meta descripcion personalizado:" & Trim(My_DR_SQL("metadescripcion").ToString), True, True)
                        MetaDescripcionCategoria = Trim(My_DR_SQL("metadescripcion").ToString)
                    Else
                        MetaDescripcionCategoria = MetaTitleCategoria

                    End If
                    myLog("Comprobando: id_category=" & IdCategoria, True, True)
                    ' SubirItem becomes True when the category is new in the primary language or
                    ' any compared field differs. Every comparison trims both sides, and numeric
                    ' fields go through Val, so "3" and "3.0" count as equal.
                    SubirItem = False
                    If DrBusquedaIdCategoria.Length = 0 Then
                        SubirItem = True
                        myLog("No existe categoria para el idioma principal", True, True)
                    Else
                        DrBusquedaIdCategoria(0)("date_upd") = FechaActualizacion
                        If Trim(DrBusquedaIdCategoria(0)("id_parent").ToString) <> Trim(My_DR_SQL("padre")) Then
                            SubirItem = True
                            myLog("Modificado padre categoria", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("name").ToString) <> Trim(My_DR_SQL("nombre").ToString) Then
                            SubirItem = True
                            myLog("Modificado nombre categoria", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("description").ToString) <> Trim(DescripcionCategoria) Then
                            SubirItem = True
                            myLog("Modificada descripcion categoria", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("link_rewrite").ToString) <> Trim(UrlAmigable) Then
                            SubirItem = True
                            myLog("Modificado nombre url amigable", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("meta_title").ToString) <> Trim(MetaTitleCategoria) Then
                            SubirItem = True
                            myLog("Modificado meta título", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("meta_keywords").ToString) <> Trim(MetaKeywordsCategoria) Then
                            SubirItem = True
                            myLog("Modificado meta keywords", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("meta_description").ToString) <> Trim(MetaDescripcionCategoria) Then
                            SubirItem = True
                            myLog("Modificado meta descripcion", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("familiaew").ToString) <> Trim(My_DR_SQL("familiaew").ToString) Then
                            SubirItem = True
                            myLog("Modificada familia", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("subfamiliaew").ToString) <> Trim(My_DR_SQL("subfamiliaew").ToString) Then
                            SubirItem = True
                            myLog("Modificada subfamilia", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("marcaew").ToString) <> Trim(My_DR_SQL("marcaew").ToString) Then
                            SubirItem = True
                            myLog("Modificada marca", True, True)
                        End If
                        If Trim(DrBusquedaIdCategoria(0)("caracew").ToString) <> Trim(My_DR_SQL("caracew").ToString) Then
                            SubirItem = True
                            myLog("Modificada característica", True, True)
                        End If
                        ' The stored level_depth text is compared with the integer depth through
                        ' VB conversion.
                        If Not (Trim(DrBusquedaIdCategoria(0)("level_depth").ToString) = ProfundidadNodo) Then
                            SubirItem = True
                            myLog("Modificado nivel", True, True)
                        End If
                        If Not (Val(Trim(DrBusquedaIdCategoria(0)("position").ToString)) = Val(OrdenCategoria)) Then
                            SubirItem = True
                            myLog("Modificada posicion de la categoria", True, True)
                        End If
                        If Not (Val(Trim(DrBusquedaIdCategoria(0)("nleft").ToString)) = Val(My_DR_SQL("nleft").ToString)) Then
                            SubirItem = True
                            myLog("Modificada posicion nleft", True, True)
                        End If
                        If Not (Val(Trim(DrBusquedaIdCategoria(0)("nright").ToString)) = Val(My_DR_SQL("nright").ToString)) Then
                            SubirItem = True
                            myLog("Modificada posicion nright", True, True)
                        End If
                        If Not (Val(Trim(DrBusquedaIdCategoria(0)("peso").ToString)) = Val(Trim(My_DR_SQL("peso").ToString))) Then
                            SubirItem = True
                            myLog("Modificado peso", True, True)
                        End If


                    End If

                    ' insertCategory is called with every field for both new and changed
                    ' categories; unchanged categories are not written.
                    If SubirItem = True Then

                        myLog("La categoria se debe de subir", True, True)
                        myeShop.insertCategory(IdCategoria, OrdenCategoria, My_DR_SQL("nombre"), My_DR_SQL("nleft"), My_DR_SQL("nright"), My_DR_SQL("padre"), ProfundidadNodo, My_DR_SQL("familiaew"), My_DR_SQL("subfamiliaew"), My_DR_SQL("marcaew"), My_DR_SQL("caracew"), My_DR_SQL("peso"), DescripcionCategoria, UrlAmigable, MetaTitleCategoria, MetaKeywordsCategoria, MetaDescripcionCategoria)
                    Else
                        myLog("Categoria sin cambios", True, True)
                    End If

                    'validar si hay que subirla en el resto de los grupos de usuario
                    Dim ExcluirGrup As Boolean
                    ' Groups listed in ExcluirGrupos, separated by "·", are not linked to this
                    ' category. Every other DtGrupos row gets a link when none exists; existing
                    ' links are marked existe = 1.
                    Dim ExcluirGrupos() As String

                    myLog("Comprobamos cada grupo que debe subir", True, True)
                    For J As Integer = 0 To DtGrupos.Rows.Count - 1
                        ExcluirGrup = False
                        ExcluirGrupos = My_DR_SQL("ExcluirGrupos").ToString.Trim.Split("·")
                        For N As Integer = 0 To UBound(ExcluirGrupos, 1)
                            If DtGrupos.Rows(J).Item("codigo").trim = ExcluirGrupos(N).Trim Then
                                ExcluirGrup = True
                            End If
                        Next

                        If ExcluirGrup = False Then
                            Dim CadenaIdGrupoModProductos As String
                            ' Codes longer than one character use the tariff rule with a fixed
                            ' leading "1", so "AB" gives "1065066". One-character codes such as
                            ' the fixed "1", "2" and "3" are used directly as group ids.
                            If Len(DtGrupos.Rows(J)("codigo").ToString.Trim) > 1 Then
                                CadenaIdGrupoModProductos = "1" & Right("0" & Asc(Microsoft.VisualBasic.Left(DtGrupos.Rows(J)("codigo"), 1)), 3) & Right("0" & Asc(Microsoft.VisualBasic.Right(DtGrupos.Rows(J)("codigo"), 1)), 3)
                            Else
                                CadenaIdGrupoModProductos = DtGrupos.Rows(J)("codigo").ToString.Trim
                            End If
                            DrGrupos = DtCategoriasGroups.Select("id_category=" & IdCategoria & " and id_group=" & CadenaIdGrupoModProductos)
                            If DrGrupos.Count = 0 Then
                                myeShop.insertCategoryGroup(IdCategoria, CadenaIdGrupoModProductos)
                            Else
                                For Y As Integer = 0 To DrGrupos.Count - 1
                                    DrGrupos(Y)("existe") = 1
                                Next
                            End If
                        End If

                    Next


                    ' For each extra language the ERP translation is read, and blank translated
                    ' fields fall back to the base ERP values.
                    myLog("comprobamos otros idiomas", True, True)
                    If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then

                        For I As Integer = 0 To RowsIdiomas.Count - 1
                            Dim NombreIdioma As String
                            Dim DescripcionIdioma As String
                            Dim UrlAmigableIdioma As String
                            Dim MetaTitleIdioma As String
                            Dim MetaKeywordsIdioma As String
                            Dim MetaDescripcionIdioma As String
                            Dim ActualizarIdioma As Boolean

                            ' Opens the translation row of this category for the language's ERP
                            ' code. It is closed after each language, before the next one is read.
                            My_DR_SQLIdiomas = myEU.getERP_CategoriasIdioma(IdCategoria.ToString, RowsIdiomas(I).Item("codigo").ToString.Trim)
                            If My_DR_SQLIdiomas.Read Then
                                If Trim(My_DR_SQLIdiomas("nombre").ToString) <> "" Then
                                    NombreIdioma = Trim(My_DR_SQLIdiomas("nombre").ToString)
                                Else
                                    NombreIdioma = Trim(My_DR_SQL("nombre").ToString)
                                End If

                                If Trim(My_DR_SQLIdiomas("descripcion").ToString) <> "" Then
                                    DescripcionIdioma = Trim(My_DR_SQLIdiomas("descripcion").ToString)
                                Else
                                    DescripcionIdioma = Trim(My_DR_SQL("descripcion").ToString)
                                End If

                                DescripcionIdioma = Replace(DescripcionIdioma, "'", "´")

                                ' Without a custom translated meta title, one is built from the
                                ' translated name, or the base name when that is blank, plus its
                                ' ancestors' names. The climb follows padre while the parent id is
                                ' above 1.
                                If Trim(My_DR_SQLIdiomas("metatitulo").ToString) <> "" Then
                                    myLog("Meta título idioma " & RowsIdiomas(I).Item("id_lang_tabla").ToString.Trim & " personalizado:" & Trim(My_DR_SQLIdiomas("metatitulo").ToString), True, True)
                                    MetaTitleIdioma = Trim(My_DR_SQLIdiomas("metatitulo").ToString)
                                Else
                                    If Trim(My_DR_SQLIdiomas("nombre").ToString) = "" Then
                                        MetaTitleIdioma = Trim(My_DR_SQL("nombre").ToString)
                                    Else
                                        MetaTitleIdioma = Trim(My_DR_SQLIdiomas("nombre").ToString)
                                    End If
                                    IdPadreCategoria = My_DR_SQL("padre")
                                    ' Each ancestor's translated name, or its base name when the
                                    ' translation is blank, is prepended only if the result stays
                                    ' within 128 characters. A name that would exceed the limit is
                                    ' skipped, but the climb goes on, and it stops when the parent
                                    ' lookup returns no row.
                                    While IdPadreCategoria > 1
                                        My_DR_SQLIdiomasPadre = myEU.getERP_CategoriasIdiomaLink(IdPadreCategoria, RowsIdiomas(I).Item("codigo").ToString.Trim)
                                        If My_DR_SQLIdiomasPadre.Read Then
                                            IdPadreCategoria = My_DR_SQLIdiomasPadre("padre")
                                            If Trim(My_DR_SQLIdiomasPadre("nombreidioma")) <> "" Then
                                                If Len(Trim(My_DR_SQLIdiomasPadre("nombreidioma")) & " " & MetaTitleIdioma) <= 128 Then
                                                    MetaTitleIdioma = Trim(My_DR_SQLIdiomasPadre("nombreidioma")) & " " & MetaTitleIdioma
                                                End If
                                            ElseIf Len(Trim(My_DR_SQLIdiomasPadre("nombre")) & " " & MetaTitleIdioma) <= 128 Then
                                                MetaTitleIdioma = Trim(My_DR_SQLIdiomasPadre("nombre")) & " " & MetaTitleIdioma
                                            End If

                                            My_DR_SQLIdiomasPadre.Close()
                                        Else
                                            My_DR_SQLIdiomasPadre.Close()
                                            Exit While
                                        End If

                                    End While

                                End If

                                ' The translated URL always follows the translated meta title,
                                ' whether custom or built.
                                UrlAmigableIdioma = Normalizar(LCase(Trim(MetaTitleIdioma)))
                                myLog("Url amigable idioma " & RowsIdiomas(I).Item("id_lang_tabla").ToString.Trim & ": " & UrlAmigableIdioma, True, True)

                                If Trim(My_DR_SQLIdiomas("metakeywords").ToString) <> "" Then
                                    myLog("Meta keywords personalizado idioma " & RowsIdiomas(I).Item("id_lang_tabla").ToString.Trim & ":" & Trim(My_DR_SQLIdiomas("metakeywords").ToString), True, True)
                                    MetaKeywordsIdioma = Trim(My_DR_SQLIdiomas("metakeywords").ToString)
                                Else
                                    MetaKeywordsIdioma = MetaTitleIdioma
                                End If

                                If Trim(My_DR_SQLIdiomas("metadescripcion").ToString) <> "" Then
                                    myLog("Meta descripcion personalizado idioma " & RowsIdiomas(I).Item("id_lang_tabla").ToString.Trim & ":" & Trim(My_DR_SQLIdiomas("metadescripcion").ToString), True, True)
                                    MetaDescripcionIdioma = Trim(My_DR_SQLIdiomas("metadescripcion").ToString)
                                Else
                                    MetaDescripcionIdioma = MetaTitleIdioma
                                End If

                            Else
                                'cogemos datos base
                                NombreIdioma = Trim(My_DR_SQL("nombre").ToString)
                                ' With no translation row, the language takes the primary-language
                                ' name, description, URL and meta fields.
                                DescripcionIdioma = Trim(My_DR_SQL("descripcion").ToString)
                                UrlAmigableIdioma = Trim(UrlAmigable)
                                MetaTitleIdioma = Trim(MetaTitleCategoria)
                                MetaKeywordsIdioma = Trim(MetaKeywordsCategoria)
                                MetaDescripcionIdioma = Trim(MetaDescripcionCategoria)

                            End If
                            My_DR_SQLIdiomas.Close()

                            ' A missing language row is inserted. An existing row is marked existe
                            ' = 1 and updated only when a field differs; the shop value is trimmed
                            ' but the computed value is compared as it is.
                            DrIdiomasCategoria = DtTCategoryLang.Select("id_category=" & IdCategoria _
                                & " and id_lang=" & RowsIdiomas(I).Item("id_lang_tabla").ToString)
                            If DrIdiomasCategoria.Count = 0 Then
                                myLog("No existe el idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                myeShop.insertCategoryGroupLang(IdCategoria, RowsIdiomas(I).Item("id_lang_tabla").ToString, _
                                    NombreIdioma, DescripcionIdioma, UrlAmigableIdioma, MetaTitleIdioma, MetaKeywordsIdioma, MetaDescripcionIdioma)
                            Else
                                DrIdiomasCategoria(0)("existe") = 1
                                ActualizarIdioma = False
                                If Trim(DrIdiomasCategoria(0)("name").ToString) <> NombreIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificado nombre del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If Trim(DrIdiomasCategoria(0)("description").ToString) <> DescripcionIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificada descripcion del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If Trim(DrIdiomasCategoria(0)("link_rewrite").ToString) <> UrlAmigableIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificado nombre url amigable del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If Trim(DrIdiomasCategoria(0)("meta_title").ToString) <> MetaTitleIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificado meta título del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If Trim(DrIdiomasCategoria(0)("meta_keywords").ToString) <> MetaKeywordsIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificado meta keywords del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If Trim(DrIdiomasCategoria(0)("meta_description").ToString) <> MetaDescripcionIdioma Then
                                    ActualizarIdioma = True
                                    myLog("Modificado meta descripcion del idioma '" & RowsIdiomas(I).Item("name_lang_tabla").ToString.Trim & "' de la categoria '" & IdCategoria & "'", True, True)
                                End If
                                If ActualizarIdioma Then
                                    myeShop.updateCategoryGroupLang(IdCategoria, RowsIdiomas(I).Item("id_lang_tabla").ToString, _
                                        NombreIdioma, DescripcionIdioma, UrlAmigableIdioma, MetaTitleIdioma, MetaKeywordsIdioma, MetaDescripcionIdioma)
                                End If
                            End If

                        Next
                    End If

                    'seccion de carga de imagenes de categorias
                    myLog("Insertamos las fotos de las categorias", True, True)
                    ' The image section runs only for a non-zero category id.
                    TextoCategoryPresta = ""
                    If IdCategoria <> 0 Then

                        RutaImagen = Trim(My_DR_SQL("imagen").ToString)
                        myLog("RutaImagen = '" & RutaImagen & "'", True, True)
                        ' The path must be non-blank, and both Dir with the Archive attribute and
                        ' File.Exists must find the file; otherwise no image work happens for this
                        ' category.
                        If Dir(RutaImagen, FileAttribute.Archive) <> "" And Trim(RutaImagen) <> "" And File.Exists(RutaImagen) Then
                            Try
                                If modoConsola = False Then Form1.PictureBox1.Load(Trim(RutaImagen))
                                ' The file's last write time is formatted as 14 digits,
                                ' yyyyMMddHHmmss, and stored after upload. FechaImagenMysql holds
                                ' the shop row's stored value, or Nothing for a new category.
                                FechaImagenActual = IO.File.GetLastWriteTime(RutaImagen)
                                FechaParaSQL = Year(FechaImagenActual) & Microsoft.VisualBasic.Right("0" & Month(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Day(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Hour(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Minute(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Second(FechaImagenActual), 2)
                                FechaImagenMysql = If(DrBusquedaIdCategoria.Length > 0, DrBusquedaIdCategoria(0)("fechaimagen"), Nothing)
                                myEU.updateImagenCategoria(RutaImagen, IdCategoria)


                                ' One file is produced for each image type flagged for categories.
                                ' The server name is the category id, a dash and the type name, or
                                ' only the id when the type name is blank; for example, category
                                ' 12 with type "small" gives "12-small.jpg".
                                RowsTipoImagen = DtTipoImagen.Select("categories=1")
                                Dim Ar As String = ""
                                For IJ As Integer = 0 To RowsTipoImagen.Count - 1
                                    Try
                                        If IJ = 0 Then Ar = Trim(RowsTipoImagen(IJ).Item("Name"))
                                        RowsImagenesCategorias = TablaImagenesCategorias.Select("NombreImagen='" & IdCategoria & IIf(Trim(RowsTipoImagen(IJ).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(IJ).Item("Name")) & ".jpg'")

                                        ' Stamping a found server file keeps it out of the later
                                        ' sweep.
                                        If RowsImagenesCategorias.Count > 0 Then
                                            RowsImagenesCategorias(0)("date_upd") = FechaActualizacion
                                        End If

                                        ' A size is re-rendered and uploaded when it is missing on
                                        ' the server or when the local write time, as text,
                                        ' differs from the stored value. Otherwise that size is
                                        ' left untouched.
                                        If RowsImagenesCategorias.Count = 0 Or FechaImagenActual.ToString <> FechaImagenMysql.ToString Then
                                            ImagenOriginal = System.Drawing.Image.FromFile(RutaImagen)
                                            ' The height for the full target width is tried first;
                                            ' if it is too tall, the height is capped and the
                                            ' width scaled. For example, 800x400 into 300x300
                                            ' gives ratio 2, height 150, width 300, margins 0 left
                                            ' and 75 top. A 400x800 image gives height 600, capped
                                            ' to 300, width 150, margins 75 left and 0 top.
                                            CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height
                                            AnchoEsperado = RowsTipoImagen(IJ).Item("width")
                                            AltoEsperado = RowsTipoImagen(IJ).Item("height")

                                            Alto = AnchoEsperado / CoeficienteAnchoAlto
                                            If Alto > AltoEsperado Then
                                                Alto = AltoEsperado
                                                Ancho = (Alto * CoeficienteAnchoAlto)
                                            Else
                                                Ancho = AnchoEsperado
                                            End If


                                            ' The bitmap is exactly the target size with a white
                                            ' background, so the space around the fitted image is
                                            ' white.
                                            ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                                            ProcesarImagen = Graphics.FromImage(ImagenTratada)

                                            ProcesarImagen.Clear(Color.White)
                                            ProcesarImagen.CompositingQuality = CompositingQuality.HighQuality
                                            ProcesarImagen.SmoothingMode = SmoothingMode.HighQuality
                                            ProcesarImagen.InterpolationMode = InterpolationMode.HighQualityBicubic

                                            MargenIzquierda = ((AnchoEsperado - Ancho) / 2)
                                            MargenSuperior = ((AltoEsperado - Alto) / 2)

                                            ImageRectangle = New System.Drawing.Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)

                                            ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)
                                            ' Watermark positions are scaled from the preview in
                                            ' the MarcaAgua form (GroupBox3 coordinates) to the
                                            ' drawn area. For example, GroupBox3 400 wide, the
                                            ' label at X 100, a drawn width of 300 and a left
                                            ' margin of 0 put the text at X 75. Errors are logged
                                            ' and the image is still saved.
                                            If RecuperarValoresConfiguracion("MarcaAgua", False).ToString = "True" Then
                                                Try
                                                    If MarcaAgua.CheckBox2.Checked = True Then
                                                        ' The font size in pixels is the drawn width times
                                                        ' the label's point size, divided by the preview
                                                        ' width, times 1.3, truncated by Int.
                                                        FuenteMarcaAguaImagenes = New Font(MarcaAgua.Label1.Font.Name, Int(Ancho * MarcaAgua.Label1.Font.SizeInPoints / MarcaAgua.GroupBox3.Width * 1.3), MarcaAgua.Label1.Font.Style, GraphicsUnit.Pixel)
                                                        PosicionMarcaAguaX = MargenIzquierda + ((MarcaAgua.Label1.Location.X * Ancho) / MarcaAgua.GroupBox3.Width)
                                                        PosicionMarcaAguaY = MargenSuperior + ((MarcaAgua.Label1.Location.Y * Alto) / MarcaAgua.GroupBox3.Height)
                                                        ProcesarImagen.DrawString(TextoMarcaAguaImagenes, FuenteMarcaAguaImagenes, DrawBrushMarcaAguaImagenes, New Point(PosicionMarcaAguaX, PosicionMarcaAguaY), DrawFormatMarcaAguaImagenes)
                                                    End If
                                                    If MarcaAgua.CheckBox1.Checked = True Then
                                                        PosicionMarcaAguaX = MargenIzquierda + ((MarcaAgua.PictureBox1.Location.X * Ancho) / MarcaAgua.GroupBox3.Width)
                                                        PosicionMarcaAguaY = MargenSuperior + ((MarcaAgua.PictureBox1.Location.Y * Alto) / MarcaAgua.GroupBox3.Height)
                                                        TamanoMarcaAguaX = (MarcaAgua.PictureBox1.Width * Ancho) / MarcaAgua.GroupBox3.Width
                                                        ' The watermark height keeps the preview picture's
                                                        ' aspect ratio, based on the scaled width.
                                                        TamanoMarcaAguaY = (MarcaAgua.PictureBox1.Height * TamanoMarcaAguaX) / MarcaAgua.PictureBox1.Width
                                                        ProcesarImagen.DrawImage(MarcaAgua.PictureBox1.Image, PosicionMarcaAguaX, PosicionMarcaAguaY, TamanoMarcaAguaX, TamanoMarcaAguaY)
                                                    End If
                                                Catch ex As Exception
                                                    myLog("Error importarcategoriasprestashop 1260:" & ex.ToString, True, True)
                                                End Try
                                            End If

                                            ' Every rendered image is saved to the same temp file,
                                            ' which the upload then reads; the next render
                                            ' overwrites it.
                                            ImagenTratada.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), myEncoderParameters)
                                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                                mySFtp.uploadFiles("/img/c/" & IdCategoria & IIf(Trim(RowsTipoImagen(IJ).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(IJ).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg")
                                            Else

                                                myFtp.UploadFile("/img/c/" & IdCategoria & IIf(Trim(RowsTipoImagen(IJ).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(IJ).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg", True)
                                            End If
                                            ' The stored image date is written after each uploaded
                                            ' size, not once per category.
                                            myeShop.updateCategoryImageDate(IdCategoria, FechaParaSQL)
                                        End If
                                    Catch ex As Exception
                                        ' A failure on one size is logged and the next size is
                                        ' still tried.
                                        myLog("Error importarcategoriasprestashop 1273:" & ex.ToString, True, True)
                                    End Try
                                Next
                            Catch ex As Exception
                                myLog("Error importarcategoriasprestashop 1279:" & ex.ToString, True, True)
                            End Try
                        End If
                    End If

                    'Para cada categoria en el caso de carga inicial insertaremos en el menu
                    If RecuperarValoresConfiguracion("InsertarCategoriasEnMenu", False) = "True" Then
                        myLog("Verificamos si hace falta insertar la categoria en el Menu", True, True)

                        ' With InsertarCategoriasEnMenu "True", categories whose menu column is
                        ' true are collected in ListadoCategoriaMenu. The list is empty when the
                        ' setting is off or the loop was skipped, and AddCategoriesToMenu receives
                        ' it after the loop.
                        If My_DR_SQL("menu") Then
                            myLog("Esta marcado como poner menu. Por lo que vigilamos que si exista la entrada del menu", True, True)
                            ListadoCategoriaMenu.Add(IdCategoria.ToString)
                        Else
                            myLog("No esta identificado como categoria para ir al menu. Por lo que vigilamos que no esté en el menu y si está, se quitara", True, True)
                        End If
                    Else
                        myLog("INFO. no se inserta nada ni se toca el menu por tener el parametro [InsertarCategoriasEnMenu] = False", True, True)
                    End If
                End While
            End If

            ' After this reader closes, ListadoCategoriaMenu is handed to AddCategoriesToMenu in
            ' one call.
            My_DR_SQL.Close()

            '------------------------------------------------------------------
            myeShop.AddCategoriesToMenu(ListadoCategoriaMenu)

            myLog("insertamos categoria CategoriaDescatalogados para productos descatalogados", True, True)

            ' The discontinued-products category is created when missing. An existing one is
            ' stamped, and rewritten only while its name is still exactly "Descatalogados", so a
            ' name changed in the shop is left alone.
            DrBusquedaIdCategoria = DtTComprobarCategorias.Select("id_category=" & CategoriaDescatalogados & "")
            If DrBusquedaIdCategoria.Count = 0 Then
                myeShop.insertCategoryDescatalogados()
            Else
                DrBusquedaIdCategoria(0)("date_upd") = FechaActualizacion
                If DrBusquedaIdCategoria(0)("name").ToString = "Descatalogados" Then
                    myeShop.updateCategoryDescatalogados()
                End If
            End If

            ' This category is linked only to group 1; existing links are marked existe = 1.
            DrGrupos = DtCategoriasGroups.Select("id_category=" & CategoriaDescatalogados & " and id_group=1")
            If DrGrupos.Count = 0 Then
                myeShop.insertCategoryDescatalogadosGroup()
            Else
                For J As Integer = 0 To DrGrupos.Count - 1
                    DrGrupos(J)("existe") = 1
                Next
            End If


            ' Existing translation rows of the discontinued category are marked, and refreshed
            ' only while named "Descatalogados". Missing languages are not inserted here.
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then

                For J As Integer = 0 To RowsIdiomas.Count - 1
                    DrIdiomasCategoria = DtTCategoryLang.Select("id_category=" & CategoriaDescatalogados _
                         & " and id_lang=" & RowsIdiomas(J).Item("id_lang_tabla").ToString)
                    If DrIdiomasCategoria.Count <> 0 Then
                        DrIdiomasCategoria(0)("existe") = 1
                        If DrIdiomasCategoria(0)("name").ToString = "Descatalogados" Then
                            myeShop.updateCategoryDescatalogadosLang(RowsIdiomas(J).Item("id_lang_tabla").ToString)
                        End If
                    End If
                Next
            End If

            ' The packs category follows the same pattern with the name "Componentes packs". It is
            ' linked to every DtGrupos row using the normal group-id rule, and missing
            ' translations are inserted.
            DrBusquedaIdCategoria = DtTComprobarCategorias.Select("id_category=" & CategoriaPacks & "")
            If DrBusquedaIdCategoria.Count = 0 Then
                myeShop.insertCategoryPacks()
            Else
                DrBusquedaIdCategoria(0)("date_upd") = FechaActualizacion
                If DrBusquedaIdCategoria(0)("name").ToString = "Componentes packs" Then
                    myeShop.updateCategoryPacks()

                End If
            End If

            For J As Integer = 0 To DtGrupos.Rows.Count - 1
                Dim CadenaIdGrupoModProductos As String
                If Len(DtGrupos.Rows(J)("codigo").ToString.Trim) > 1 Then
                    CadenaIdGrupoModProductos = "1" & Right("0" & Asc(Microsoft.VisualBasic.Left(DtGrupos.Rows(J)("codigo"), 1)), 3) & Right("0" & Asc(Microsoft.VisualBasic.Right(DtGrupos.Rows(J)("codigo"), 1)), 3)
                Else
                    CadenaIdGrupoModProductos = DtGrupos.Rows(J)("codigo").ToString.Trim
                End If
                DrGrupos = DtCategoriasGroups.Select("id_category=" & CategoriaPacks & " and id_group=" & CadenaIdGrupoModProductos)
                If DrGrupos.Count = 0 Then
                    myeShop.insertCategoryPacksGroup(CadenaIdGrupoModProductos)
                Else
                    For Y As Integer = 0 To DrGrupos.Count - 1
                        DrGrupos(Y)("existe") = 1
                    Next
                End If
            Next

            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then

                For J As Integer = 0 To RowsIdiomas.Count - 1
                    DrIdiomasCategoria = DtTCategoryLang.Select("id_category=" & CategoriaPacks _
                        & " and id_lang=" & RowsIdiomas(J).Item("id_lang_tabla").ToString)
                    If DrIdiomasCategoria.Count = 0 Then
                        myeShop.insertCategoryPacksLang(RowsIdiomas(J).Item("id_lang_tabla").ToString)
                    Else
                        DrIdiomasCategoria(0)("existe") = 1
                        If DrIdiomasCategoria(0)("name").ToString = "Componentes packs" Then
                            myeShop.updateCategoryPacksLang(RowsIdiomas(J).Item("id_lang_tabla").ToString)
                        End If
                    End If
                Next
            End If


            DisplayAndLog_listbox2("borrar categorias obsoletas")
            'borramos las que ya no existen

            myeShop.cleanupCategoryGroupObsolete(DtCategoriasGroups)

            myLog("Limpiamos imagenes de categorias obsoletas", True, True)

            ' Only names that start with a digit and were not stamped during this run are deleted,
            ' apart from index.php, c.url, "." and "..". Other files in /img/c/, such as the
            ' es-default images, are never touched. Failures are logged and the sweep goes on.
            For X = 0 To TablaImagenesCategorias.Rows.Count - 1
                If PararProceso = True Then Exit Sub
                If TablaImagenesCategorias.Rows(X)("Date_Upd") <> FechaActualizacion Then
                    DisplayAndLog_label4("Borrando imagen: " & Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")), False)
                    Try
                        If IsNumeric(Microsoft.VisualBasic.Left(Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")), 1)) And Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")) <> "index.php" And _
                                    Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")) <> "c.url" And _
                                    Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")) <> "." And _
                                    Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")) <> ".." Then
                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.deleteFile("/img/c/" & Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")))
                            Else
                                myFtp.DeleteFile("/img/c/" & Trim(TablaImagenesCategorias.Rows(X)("NombreImagen")))
                            End If
                        End If

                    Catch ex As Exception
                        myLog("Error en importarCategoriasPrestashop en borrar imagen " & ex.ToString, True, True)
                    End Try
                End If
            Next
            ' The listing rows are cleared once they have been swept.
            TablaImagenesCategorias.Rows.Clear()
            Try 'imagenes por defecto
                ' With no ImagenDefCategoria configured, the shipped images from default_img\c are
                ' uploaded. Otherwise the configured file is rendered at each category size as
                ' es-default-<type>.jpg with the same fitting as category images, and nothing is
                ' uploaded when that file doesn't exist.
                If Trim(RecuperarValoresConfiguracion("ImagenDefCategoria", False).ToString) = "" Then
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.uploadFiles("/img/c/es-default-category.jpg", Application.StartupPath & "\default_img\c\es-default-category.jpg")
                        mySFtp.uploadFiles("/img/c/es-default-large.jpg", Application.StartupPath & "\default_img\c\es-default-large.jpg")
                        mySFtp.uploadFiles("/img/c/es-default-medium.jpg", Application.StartupPath & "\default_img\c\es-default-medium.jpg")
                        mySFtp.uploadFiles("/img/c/es-default-small.jpg", Application.StartupPath & "\default_img\c\es-default-small.jpg")
                        mySFtp.uploadFiles("/img/c/es-default-home_small.jpg", Application.StartupPath & "\default_img\c\es-default-home_small.jpg")
                        mySFtp.uploadFiles("/img/c/es.jpg", Application.StartupPath & "\default_img\c\es.jpg")
                    Else
                        myFtp.UploadFile("/img/c/es-default-category.jpg", Application.StartupPath & "\default_img\c\es-default-category.jpg", True)
                        myFtp.UploadFile("/img/c/es-default-large.jpg", Application.StartupPath & "\default_img\c\es-default-large.jpg", True)
                        myFtp.UploadFile("/img/c/es-default-medium.jpg", Application.StartupPath & "\default_img\c\es-default-medium.jpg", True)
                        myFtp.UploadFile("/img/c/es-default-small.jpg", Application.StartupPath & "\default_img\c\es-default-small.jpg", True)
                        myFtp.UploadFile("/img/c/es-default-home_small.jpg", Application.StartupPath & "\default_img\c\es-default-home_small.jpg", True)
                        myFtp.UploadFile("/img/c/es.jpg", Application.StartupPath & "\default_img\c\es.jpg", True)
                    End If
                Else
                    If File.Exists(Trim(RecuperarValoresConfiguracion("ImagenDefCategoria", False).ToString)) Then
                        RowsTipoImagen = DtTipoImagen.Select("categories=1")
                        For X = 0 To RowsTipoImagen.Count - 1
                            ImagenOriginal = System.Drawing.Image.FromFile(Trim(RecuperarValoresConfiguracion("ImagenDefCategoria", False).ToString))
                            CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height
                            AnchoEsperado = RowsTipoImagen(X).Item("width")
                            AltoEsperado = RowsTipoImagen(X).Item("height")

                            Alto = AnchoEsperado / CoeficienteAnchoAlto
                            If Alto > AltoEsperado Then
                                Alto = AltoEsperado
                                Ancho = (Alto * CoeficienteAnchoAlto)
                            Else
                                Ancho = AnchoEsperado
                            End If

                            ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                            ProcesarImagen = Graphics.FromImage(ImagenTratada)

                            ProcesarImagen.Clear(Color.White)
                            ProcesarImagen.CompositingQuality = CompositingQuality.HighQuality
                            ProcesarImagen.SmoothingMode = SmoothingMode.HighQuality
                            ProcesarImagen.InterpolationMode = InterpolationMode.HighQualityBicubic

                            MargenIzquierda = ((AnchoEsperado - Ancho) / 2)
                            MargenSuperior = ((AltoEsperado - Alto) / 2)

                            ImageRectangle = New System.Drawing.Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)

                            ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)

                            ImagenTratada.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), myEncoderParameters)

                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.uploadFiles("/img/c/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg")

                            Else
                                myFtp.UploadFile("/img/c/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg", True)

                            End If
                        Next
                    End If
                End If

            Catch ex As Exception
                myLog("Error subir imagenes por defecto " & ex.Message, True, True)
            End Try

            ' cleanupCategoryObsolete receives the category table, whose matched rows were stamped
            ' with FechaActualizacion, and the translation table, whose matched rows carry existe
            ' = 1.
            myLog("Limpiamos categorias obsoletas", True, True)
            'borramos las que ya no existen
            myeShop.cleanupCategoryObsolete(DtTComprobarCategorias, DtTCategoryLang)


            Try
                ' Temporary categories are removed, then categoryfix.php is uploaded from the
                ' program folder and requested over HTTP. Errors are only logged, and the same
                ' sequence runs again after the products.
                myeShop.deleteCategoriasTemporales()
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then mySFtp.uploadFiles("/categoryfix.php", Application.StartupPath & "\categoryfix.php") Else myFtp.UploadFile("/categoryfix.php", Application.StartupPath & "\categoryfix.php", True)
                getWeb(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & "/categoryfix.php", "", "")
            Catch ex As Exception
                myLog("error en reorganizando categorias. Puede afectar a la busqueda de la tienda. Depurar funciones", True, True)
            End Try

            If PararProceso = True Then Exit Sub

            myLog("Importando articulos", True, True)

            ' Module-level product state is reset before the per-product loop.
            ArticuloPrecioTallaColor = False
            IdArticulo = 0
            IdImagen = 0
            TipoDescuento = ""
            Oferta_Fecha_fin = ""
            Oferta_Fecha_in = ""
            Imagen = ""
            NombreImagen = ""
            Meta_Titulo = ""
            Meta_Keywords = ""
            Meta_Descripcion = ""
            Observacion = ""
            ObservacionCorta = ""
            TextoDisponible = ""
            TextoNoDisponible = ""
            TieneOfertas = False
            CronBusqueda = ""
            TextoUrl = ""
            CodigoBarras = ""
            CodigoBarrasBusqueda = ""


            myLog("Descargando articulos del eshop", True, True)
            Try
                ' DtArticulos holds the shop's current products. After the upload, rows whose
                ' date_upd isn't FechaActualizacion are disabled or deleted.
                DtArticulos.Clear()
                myeShop.getProducts.Fill(DtArticulos)

                myLog(String.Format("encontrados {0} articulos en el eshop", DtArticulos.Rows.Count), True, True)

            Catch ex As Exception
                myLog("ERROR filling DtArticulos table. " & ex.ToString, True, True)
            End Try

            Dim PColumnas(0) As DataColumn
            Try
                PColumnas(0) = DtArticulos.Columns("reference")
                DtArticulos.PrimaryKey = PColumnas
            Catch ex As Exception
                myLog("ERROR estableciendo clave para DtArticulos table. Hay valores duplicados en la columna Reference de la tabla productos? " & ex.ToString, True, True)
                myLog("ERROR fatal en importar productos. Existen duplicados en la tabla productos, o product_lang o hay productos de un id_shop incorrecto. Se recomienda vaciar las tablas product_xxxx del prestashop y volver a sincronizar", True, True)
                myLog("**************************************************", True, True)
                myLog("*****ERROR fatal. finalizado el subir todo *******", True, True)
                myLog("**************************************************", True, True)
                ' Setting PararProceso makes the next stop check leave the Sub, so no product is
                ' uploaded or removed while the table has no key.
                PararProceso = True
            End Try

            Try
                ' The number of active products that have a category is the baseline for the 80
                ' percent check before upload. If the Select fails the count stays 0, which turns
                ' off the ratio test but not the zero test.
                NumeroArticulosActuales = DtArticulos.Select("active=1 and not id_category=0").Count
            Catch ex As Exception
                myLog("NumeroArticulosActuales que son active=1 and not id_category=0-> " & NumeroArticulosActuales, True, True)
            End Try

            myeShop.getSubirPrecioTallasColores().Fill(DtSubirPrecioTallasColores)
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then
                myeShop.getIdiomasArticulos().Fill(DtIdiomasArticulos)
            End If
            ' Offers are downloaded only from schema "1.4" on, compared as text.
            If Not Microsoft.VisualBasic.Left(Trim(VersionBBDD), 3) < "1.4" Then
                myLog("Descargando tarifas-ofertas", True, True)
                myeShop.getOfertasArticulos().Fill(DtOfertasArticulos)
            End If

            myLog(" Actualizamos campo de id_product del maestro de articulos de eurowin", True, True)
            'el campo clave es reference
            myERP.relacionarIDProductos(DtArticulos)

            myLog("Cargando tipos de iva en artículos", True, True)
            ' Shop tax ids are read after the VAT types were written above and are passed to
            ' relacionarTax_id.
            Dim DtIvas = New DataTable
            myeShop.getIdTax().Fill(DtIvas)
            myERP.relacionarTax_id(DtIvas)


            '----------------------------------------------------leer categorias------------------------
            myLog("Recargando categorias en artículos", True, True)

            ' The category table is refilled through getCategorias2 so it includes categories
            ' created above, and the ERP article categories are reset. Each shop category then
            ' adds its ERP products to DtProductosCategoriasSubir; a failing category is logged
            ' and skipped.
            DtTComprobarCategorias.Rows.Clear()
            myeShop.getCategorias2().Fill(DtTComprobarCategorias)

            myERP.reset_Article_categories()

            myLog("Categorias encontradas= " & DtTComprobarCategorias.Rows.Count(), True, True)
            If modoConsola = False Then Form1.SyncProgressBar.Maximum = DtTComprobarCategorias.Rows.Count()
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Categorias"

            For I As Integer = 0 To DtTComprobarCategorias.Rows.Count() - 1

                If PararProceso = True Then Exit Sub
                If modoConsola = False Then Form1.SyncProgressBar.Value = I
                myLog("Categoria ID= " & DtTComprobarCategorias.Rows.Item(I).Item("id_category").ToString & "-" & DtTComprobarCategorias.Rows.Item(I).Item("name_category").ToString(), True, True)
                Try
                    Dim DrCategorias = DtTComprobarCategorias.Rows(I)
                    myEU.getERP_ProductosCategoriasSubirOrdenadoDatatable(DrCategorias).Fill(DtProductosCategoriasSubir)
                Catch ex As Exception
                    myLog(Now & "ERROR Categorias-> " & vbCrLf & ex.ToString, True, True)
                End Try


            Next

            ' GetERP_AsignamosCategoriaProd runs once every category has added its products.
            myERP.GetERP_AsignamosCategoriaProd()


            'Obtenemos el listado de archivos de la carpeta m
            myLog("Descargando listado de imagenes de Marcas", True, True)
            ' The /img/m/ listing goes into a local table with each row stamped Now. Rows stamped
            ' during the brand loop are kept and the rest are swept afterwards.
            Dim Elementos4
            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                Elementos4 = mySFtp.ListDirectory("/img/m/")
            Else
                Elementos4 = myFtp.ListDirectory("/img/m/")
            End If

            Dim DtImagenesMarcas = New DataTable
            Try
                DtImagenesMarcas.Columns.Add("NombreImagen", System.Type.GetType("System.String"))
                DtImagenesMarcas.Columns.Add("Date_Upd", System.Type.GetType("System.DateTime"))

            Catch
                myLog("INFOr. Ya existen las columnas de TablaImagenesMarcas", True, True)
            End Try
            If modoConsola = False Then Form1.SyncActionLabel.Text = "TablaImagenes"

            If modoConsola = False Then Form1.SyncProgressBar.Maximum = UBound(Elementos4, 1)
            For X = 0 To UBound(Elementos4, 1) - 1
                myLog("Encontrada imagen de marca en prestashop " & Elementos4(X), True, True)

                DtImagenesMarcas.Rows.Add(Elementos4(X), Now)
                If modoConsola = False Then Form1.SyncProgressBar.Value = X

            Next


            myLog("Asignando marcas", True, True)
            IdMarca = 0
            Dim DtMarcas As New DataTable
            ' If getMarcas fails, DtMarcas stays empty and every ERP brand is treated as new.
            Dim DaMarcas As New MySqlDataAdapter
            Try
                DaMarcas = myeShop.getMarcas
                DaMarcas.Fill(DtMarcas)
            Catch ex As Exception
                myLog("Error importarcategoriasprestashop No se encuentran marcas en internet en myeSHop.getMarcas", True, True)
            End Try
            ' Brands are counted in a first pass of the reader, and the query is opened again for
            ' the import.
            My_DR_SQL = myERP.getERP_codigosMarca()
            TotalRegistros = 0
            While My_DR_SQL.Read
                If PararProceso = True Then Exit Sub
                TotalRegistros += 1
            End While

            If modoConsola = False Then Form1.ProgressBar3.Maximum = TotalRegistros
            If modoConsola = False Then Form1.SyncProgressBar.Maximum = TotalRegistros
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Marcas"


            TotalRegistros = 0
            My_DR_SQL.Close()
            My_DR_SQL = myERP.getERP_codigosMarca()

            Dim DrImagenesMarcas As DataRow()

            While My_DR_SQL.Read
                If PararProceso = True Then Exit Sub
                TotalRegistros += 1
                If modoConsola = False Then Form1.ProgressBar3.Value = TotalRegistros
                If modoConsola = False Then Form1.SyncProgressBar.Value = TotalRegistros
                myLog("Marca: " & My_DR_SQL("nombre").ToString, True, True)
                DisplayAndLog_label4("Importando marca: " & My_DR_SQL("nombre").ToString, False)

                DrGrupos = DtMarcas.Select("codigoew='" & Trim(My_DR_SQL("marca")) & "'")

                ' A brand is rewritten when it is new, renamed, or its active flag differs:
                ' internet = 1 corresponds to active 0 and any other value to active 1. A new
                ' brand keeps IdMarca = 0, so its images are skipped until a later run finds its
                ' id.
                SubirItem = False
                If DrGrupos.Count = 0 Then
                    SubirItem = True
                    IdMarca = 0
                Else
                    DrGrupos(0)("date_upd") = FechaActualizacion
                    If Trim(DrGrupos(0)("name").ToString) <> Trim(My_DR_SQL("nombre")) Then
                        SubirItem = True
                    End If
                    If Not DrGrupos(0)("active") = IIf(My_DR_SQL("internet") = 1, 0, 1) Then
                        SubirItem = True
                    End If
                    IdMarca = Trim(DrGrupos(0)("id_manufacturer").ToString)
                    FechaImagenMysql = DrGrupos(0)("FechaImagen")
                End If

                If SubirItem = True Then
                    myeShop.updateMarca(Replace(Trim(My_DR_SQL("nombre")), "'", " "), Trim(My_DR_SQL("marca")), _
                                            My_DR_SQL("internet"))
                End If

                ' Images are handled only for brands with a known shop id and an ERP image row.
                If Not IdMarca = 0 Then
                    My_DR_SQL2 = myERP.getERP_foto(Trim(My_DR_SQL("marca").ToString))
                    If My_DR_SQL2.Read() Then
                        If PararProceso = True Then Exit Sub
                        myLog("Subir imagen de la marca " & Trim(My_DR_SQL("marca").ToString) & " imagen:" & My_DR_SQL2("imagen").ToString, True, True)

                        ' Both Dir with FileAttribute.Normal and File.Exists must find the file;
                        ' otherwise a "not found" line is logged.
                        If Dir(My_DR_SQL2("imagen").ToString, FileAttribute.Normal) <> "" And File.Exists(My_DR_SQL2("imagen").ToString) Then
                            Try
                                If modoConsola = False Then Form1.PictureBox1.Load(My_DR_SQL2("imagen").ToString)
                                FechaImagenActual = IO.File.GetLastWriteTime(My_DR_SQL2("imagen").ToString)
                                FechaParaSQL = Year(FechaImagenActual) & Microsoft.VisualBasic.Right("0" & Month(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Day(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Hour(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Minute(FechaImagenActual), 2) & Microsoft.VisualBasic.Right("0" & Microsoft.VisualBasic.Second(FechaImagenActual), 2)

                                ' Each manufacturer image type gets a file named id, dash, type,
                                ' ".jpg", just as for categories.
                                RowsTipoImagen = DtTipoImagen.Select("manufacturers=1")
                                myLog("Estan marca tiene " & RowsTipoImagen.Count & " imagenes a subir", True, True)
                                For J As Integer = 0 To RowsTipoImagen.Count - 1
                                    If PararProceso = True Then Exit Sub
                                    DrImagenesMarcas = DtImagenesMarcas.Select("NombreImagen='" & IdMarca & IIf(Trim(RowsTipoImagen(J).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(J).Item("Name")) & ".jpg'")
                                    If DrImagenesMarcas.Count > 0 Then
                                        DrImagenesMarcas(0)("date_upd") = FechaActualizacion
                                    End If

                                    ' The same re-render rule as categories applies: the size is
                                    ' missing on the server or the local write time differs from
                                    ' the stored one.
                                    If DrImagenesMarcas.Count = 0 Or FechaImagenActual.ToString <> FechaImagenMysql.ToString Then

                                        ImagenOriginal = System.Drawing.Image.FromFile(My_DR_SQL2("imagen").ToString)
                                        CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height
                                        AnchoEsperado = RowsTipoImagen(J).Item("width")
                                        AltoEsperado = RowsTipoImagen(J).Item("height")

                                        Alto = AnchoEsperado / CoeficienteAnchoAlto
                                        If Alto > AltoEsperado Then
                                            Alto = AltoEsperado
                                            Ancho = (Alto * CoeficienteAnchoAlto)
                                        Else
                                            Ancho = AnchoEsperado
                                        End If

                                        ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                                        ProcesarImagen = Graphics.FromImage(ImagenTratada)


                                        ProcesarImagen.Clear(Color.White)
                                        ProcesarImagen.CompositingQuality = CompositingQuality.HighQuality

                                        ProcesarImagen.SmoothingMode = SmoothingMode.HighQuality
                                        ProcesarImagen.InterpolationMode = InterpolationMode.HighQualityBicubic


                                        MargenIzquierda = ((AnchoEsperado - Ancho) / 2)
                                        MargenSuperior = ((AltoEsperado - Alto) / 2)


                                        ImageRectangle = New System.Drawing.Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)


                                        ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)
                                        ImagenTratada.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), myEncoderParameters)
                                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                            mySFtp.uploadFiles("/img/m/" & IdMarca & IIf(Trim(RowsTipoImagen(J).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(J).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg")
                                        Else
                                            myFtp.UploadFile("/img/m/" & IdMarca & IIf(Trim(RowsTipoImagen(J).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(J).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg", True)
                                        End If
                                        myLog("Subida imagen /img/m/" & IdMarca & IIf(Trim(RowsTipoImagen(J).Item("Name")) = "", "", "-") & Trim(RowsTipoImagen(J).Item("Name")) & ".jpg", True, True)
                                        Try
                                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                                ' After each uploaded size, the shop's temporary
                                                ' mini image for this brand is deleted; a missing
                                                ' file only produces a log line.
                                                mySFtp.deleteFile("/img/tmp/manufacturer_mini_" & IdMarca & ".jpg")
                                            Else
                                                myFtp.DeleteFile("/img/tmp/manufacturer_mini_" & IdMarca & ".jpg")
                                            End If

                                        Catch ex As Exception
                                            myLog("ImportarCategoriasPrestashop:   ftp  borrando temporales. No se borran ficheros porque no se encuentran temporales  ", True, True)
                                        End Try
                                    Else
                                        myLog("La imagen ya se encuentra en el servidor con la misma fecha que en local o no hay imagen a subir", True, True)

                                    End If
                                Next

                                ' The stored image date is updated once per brand, only when it
                                ' differs.
                                If FechaImagenActual.ToString <> FechaImagenMysql.ToString Then
                                    myeShop.updateImageDate(IdMarca, FechaParaSQL)
                                End If
                                myLog("imagen de marca subida con exito ", True, True)
                            Catch ex As Exception
                                myLog("ImportarCategoriasPrestashop: error subiendo imagenes de marcas " & ex.ToString, True, True)
                            End Try
                        Else
                            myLog("*** No se sube la imagen porque no se encuentra el fichero " & My_DR_SQL2("imagen").ToString, True, True)
                        End If

                    End If
                    My_DR_SQL2.Close()
                End If
            End While
            My_DR_SQL.Close()

            myLog("Limpiamos imagenes de marcas obsoletas", True, True)


            ' Same sweep rule as the category images: only unstamped names starting with a digit
            ' are deleted, apart from the listed exceptions.
            For X = 0 To DtImagenesMarcas.Rows.Count - 1
                If PararProceso = True Then Exit Sub
                If DtImagenesMarcas.Rows(X)("Date_Upd") <> FechaActualizacion Then
                    DisplayAndLog_label4("Borrando imagen: " & Trim(DtImagenesMarcas.Rows(X)("NombreImagen")), False)
                    Try
                        If IsNumeric(Microsoft.VisualBasic.Left(Trim(DtImagenesMarcas.Rows(X)("NombreImagen")), 1)) And Trim(DtImagenesMarcas.Rows(X)("NombreImagen")) <> "index.php" And _
                                    Trim(DtImagenesMarcas.Rows(X)("NombreImagen")) <> "c.url" And _
                                    Trim(DtImagenesMarcas.Rows(X)("NombreImagen")) <> "." And _
                                    Trim(DtImagenesMarcas.Rows(X)("NombreImagen")) <> ".." Then
                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.deleteFile("/img/m/" & Trim(DtImagenesMarcas.Rows(X)("NombreImagen")))
                            Else
                                myFtp.DeleteFile("/img/m/" & Trim(DtImagenesMarcas.Rows(X)("NombreImagen")))
                            End If
                        End If
                    Catch ex As Exception
                        myLog("ImportarCategoriasPrestashop: error ftp  borrando imagen marcas obsoletas " & ex.ToString, True, True)
                    End Try
                End If
            Next
            DtImagenesMarcas.Rows.Clear()

            Try
                ' Default brand images work like the category defaults, from default_img\m or from
                ' the configured ImagenDefMarca.
                If Trim(RecuperarValoresConfiguracion("ImagenDefMarca", False).ToString) = "" Then
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                        mySFtp.uploadFiles("/img/m/es-default-thickbox.jpg", Application.StartupPath & "\default_img\m\es-default-thickbox.jpg")
                        mySFtp.uploadFiles("/img/m/es-default-large.jpg", Application.StartupPath & "\default_img\m\es-default-large.jpg")
                        mySFtp.uploadFiles("/img/m/es-default-medium.jpg", Application.StartupPath & "\default_img\m\es-default-medium.jpg")
                        mySFtp.uploadFiles("/img/m/es-default-small.jpg", Application.StartupPath & "\default_img\m\es-default-small.jpg")
                        mySFtp.uploadFiles("/img/m/es.jpg", Application.StartupPath & "\default_img\m\es.jpg")
                    Else

                        myFtp.UploadFile("/img/m/es-default-thickbox.jpg", Application.StartupPath & "\default_img\m\es-default-thickbox.jpg", True)
                        myFtp.UploadFile("/img/m/es-default-large.jpg", Application.StartupPath & "\default_img\m\es-default-large.jpg", True)
                        myFtp.UploadFile("/img/m/es-default-medium.jpg", Application.StartupPath & "\default_img\m\es-default-medium.jpg", True)
                        myFtp.UploadFile("/img/m/es-default-small.jpg", Application.StartupPath & "\default_img\m\es-default-small.jpg", True)
                        myFtp.UploadFile("/img/m/es.jpg", Application.StartupPath & "\default_img\m\es.jpg", True)

                    End If
                Else
                    If File.Exists(Trim(RecuperarValoresConfiguracion("ImagenDefMarca", False).ToString)) Then
                        RowsTipoImagen = DtTipoImagen.Select("manufacturers=1")
                        For X = 0 To RowsTipoImagen.Count - 1
                            ImagenOriginal = System.Drawing.Image.FromFile(Trim(RecuperarValoresConfiguracion("ImagenDefMarca", False).ToString))
                            CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height
                            AnchoEsperado = RowsTipoImagen(X).Item("width")
                            AltoEsperado = RowsTipoImagen(X).Item("height")

                            Alto = AnchoEsperado / CoeficienteAnchoAlto
                            If Alto > AltoEsperado Then
                                Alto = AltoEsperado
                                Ancho = (Alto * CoeficienteAnchoAlto)
                            Else
                                Ancho = AnchoEsperado
                            End If

                            ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                            ProcesarImagen = Graphics.FromImage(ImagenTratada)

                            ProcesarImagen.Clear(Color.White)
                            ProcesarImagen.CompositingQuality = CompositingQuality.HighQuality
                            ProcesarImagen.SmoothingMode = SmoothingMode.HighQuality
                            ProcesarImagen.InterpolationMode = InterpolationMode.HighQualityBicubic

                            MargenIzquierda = ((AnchoEsperado - Ancho) / 2)
                            MargenSuperior = ((AltoEsperado - Alto) / 2)

                            ImageRectangle = New System.Drawing.Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)

                            ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)

                            ImagenTratada.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), myEncoderParameters)
                            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                mySFtp.uploadFiles("/img/m/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg")

                            Else
                                myFtp.UploadFile("/img/m/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg", True)

                            End If
                        Next
                    End If
                End If

            Catch ex As Exception
                myLog("Error upload file img - ImagenDefMarca ", True, True)
            End Try

            myLog("Limpiamos marcas obsoletas", True, True)

            If PararProceso = True Then Exit Sub
            ' cleanupMarcas receives DtMarcas with matched rows stamped. The table is then
            ' reloaded, and after reset_Article_Marcas each current brand row goes to
            ' update_Article_Marcas.
            myeShop.cleanupMarcas(DtMarcas)

            myLog("Recargando Marcas en articulos", True, True)

            DtMarcas.Rows.Clear()
            myeShop.getMarcas.Fill(DtMarcas)

            myERP.reset_Article_Marcas()

            For X = 0 To DtMarcas.Rows.Count() - 1
                If PararProceso = True Then Exit Sub
                myERP.update_Article_Marcas(DtMarcas.Rows.Item(X))
            Next

            myeShop.cleanupImatges()

            SubirItem = False


            '----------Obtenemos el listado de archivos de la carpeta p
            myLog("Descargando listado de archivos de imagenes de articulo de la web", True, True)
            Try
                If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                    ' The listing scripts are kept locally as .txt and uploaded under /img/p/ with
                    ' a .php name. They are then requested over HTTP to list the product-image
                    ' folders and files.
                    mySFtp.uploadFiles("/img/p/listarcarpetas.php", Application.StartupPath & "\listarcarpetas.txt")
                    mySFtp.uploadFiles("/img/p/listararchivos.php", Application.StartupPath & "\listararchivos.txt")
                Else
                    myFtp.UploadFile("/img/p/listarcarpetas.php", Application.StartupPath & "\listarcarpetas.txt", True)
                    myFtp.UploadFile("/img/p/listararchivos.php", Application.StartupPath & "\listararchivos.txt", True)
                End If
            Catch ex As Exception
                myLog("Error descarga listarcarpetas desde " & Application.StartupPath & "\listarcarpetas.txt Error:" & ex.Message, True, True)

            End Try


            Try
                ' Both tables are rebuilt on every run; clearing the columns and rows first lets
                ' the Add calls succeed.
                TablaImagenes.Columns.Clear()
                TablaImagenes.Rows.Clear()

                TablaImagenes.Columns.Add("NombreImagen", System.Type.GetType("System.String"))
                TablaImagenes.Columns.Add("Date_Upd", System.Type.GetType("System.DateTime"))

            Catch
                myLog("ERROR. Ya existen las columnas de TablaImagenes", True, True)
            End Try

            ' The primary key on NombreImagen lets the file listing use Rows.Find and keeps a
            ' single row per path.
            Dim PColumnas1(0) As DataColumn
            PColumnas1(0) = TablaImagenes.Columns("NombreImagen")
            TablaImagenes.PrimaryKey = PColumnas1

            Try
                TablaDirectorios.Columns.Clear()
                TablaDirectorios.Rows.Clear()

                TablaDirectorios.Columns.Add("Ruta", System.Type.GetType("System.String"))
                TablaDirectorios.Columns.Add("Existe", GetType(Integer))

            Catch
                myLog("ERROR. Ya existen las columnas de TablaDirectorios", True, True)
            End Try

            Dim PColumnas2(0) As DataColumn
            PColumnas2(0) = TablaDirectorios.Columns("Ruta")
            TablaDirectorios.PrimaryKey = PColumnas2

            myLog("Lista Directorios", True, True)

            myLog("Descargamos imagenes tipo nuevas", True, True)
            myLog("Respuestas imagenes", True, True)

            Dim XMLRes As String = ""
            TextoUrl = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & "/img/p/listarcarpetas.php"

            ' The folder listing is requested even when NoRevisarDirectoriosImagenes is "True";
            ' only its parsing is skipped then.
            XMLRes = getWeb(TextoUrl, "", "")
            If RecuperarValoresConfiguracion("NoRevisarDirectoriosImagenes", False).ToString <> "True" Then
                ' The HTML response is normalised by removing strong tags, turning "./" into "/"
                ' and backslashes into slashes, then splitting on "<br />". Blank entries and a
                ' bare "/" are ignored, and a path already present is not added twice.
                XMLRes = XMLRes.Replace("</strong>", "").Replace("<strong>", "")
                XMLRes = XMLRes.Replace("./", "/")
                XMLRes = XMLRes.Replace("\", "/")
                Dim XMLRes1 As String() = Split(XMLRes, "<br />")
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Directorios"
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = UBound(XMLRes1, 1)
                For X = 0 To UBound(XMLRes1, 1)
                    If PararProceso = True Then Exit Sub
                    If modoConsola = False Then Form1.SyncProgressBar.Value = X
                    DisplayAndLog_label4("Encontrado directorio: " & Trim(Trim(XMLRes1(X))).ToString, False)
                    If Trim(Trim(XMLRes1(X))).ToString <> "" And Trim(Trim(XMLRes1(X))).ToString <> "/" Then

                        Try
                            ' A path containing a single quote makes Select throw; that entry is
                            ' logged and skipped.
                            If TablaDirectorios.Select("Ruta = '" & Trim(XMLRes1(X)).ToString & "'").Length() = 0 Then
                                TablaDirectorios.Rows.Add(Trim(XMLRes1(X)).ToString, 0)
                            End If
                        Catch ex As Exception
                            myLog("ERROR: " & XMLRes1(X).ToString & " exception:" & ex.ToString, True, True)


                        End Try
                    End If
                Next
                TablaDirectorios.AcceptChanges()
            End If

            myLog("Lista Archivos", True, True)
            If RecuperarValoresConfiguracion("NoRevisarArchivosImagenes", False).ToString <> "True" Then
                TextoUrl = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & "/img/p/listararchivos.php"

                XMLRes = getWeb(TextoUrl, "", "")
                XMLRes = XMLRes.Replace("</strong>", "").Replace("<strong>", "")
                XMLRes = XMLRes.Replace("./", "/")
                XMLRes = XMLRes.Replace("\", "/")
                Dim XMLRes1 As String() = Split(XMLRes, "<br />")
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Archivos"
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = UBound(XMLRes1, 1)

                For X = 0 To UBound(XMLRes1, 1)
                    Try
                        If PararProceso = True Then Exit Sub
                        If modoConsola = False Then Form1.SyncProgressBar.Value = X
                        DisplayAndLog_label4("Encontrado archivo: " & Trim(XMLRes1(X).ToString), False)

                        If Trim(XMLRes1(X).ToString) <> "" And Trim(XMLRes1(X).ToString) <> "/" Then
                            ' Rows.Find uses the key set above, and new files are added stamped
                            ' with Now.
                            RowsDirectorios = TablaImagenes.Rows.Find(Trim(XMLRes1(X).ToString))

                            If IsNothing(RowsDirectorios) Then
                                TablaImagenes.Rows.Add(Trim(XMLRes1(X)).ToString, Now)
                            End If
                        End If
                    Catch ex As Exception
                        myLog("Error creando lista archivos. " & ex.ToString, True, True)
                    End Try
                Next


                TablaImagenes.AcceptChanges()
            End If

            myLog("Descargando listado de imagenes del articulo del servidor de datos", True, True)

            If modoConsola = False Then Form1.SyncProgressBar.Value = 0
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Consulta SQL"
            If modoConsola = False Then Form1.SyncStatusLabel.Text = "Inicializando ... "

            ' ReindexarPal "True" clears CronBusqueda, which makes the import download search
            ' words and their assignments instead of calling a cron. Otherwise the configured
            ' CronBusqueda URL is used.
            If RecuperarValoresConfiguracion("ReindexarPal", False).ToString = "True" Then
                CronBusqueda = ""
            Else
                CronBusqueda = RecuperarValoresConfiguracion("CronBusqueda", False).ToString
                Dim CampoToken As String
                If Trim(CronBusqueda) = "" Then
                    Try
                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            mySFtp.uploadFiles("/searchcronobnovo.php", Application.StartupPath & "\searchcronobnovo.txt")
                        Else
                            myFtp.UploadFile("/searchcronobnovo.php", Application.StartupPath & "\searchcronobnovo.txt", True)
                        End If
                    Catch ex As Exception
                        myLog("Error en descargar fichero " & Application.StartupPath & "\searchcronobnovo.txt" & ex.Message, True, True)
                    End Try
                    ' When no cron URL is configured, the bundled search script is uploaded and
                    ' called with full=1 and a token made of the eight characters of COOKIE_KEY
                    ' that start at position 35.
                    CampoToken = Mid(COOKIE_KEY, 35, 8)
                    CronBusqueda = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & "/searchcronobnovo.php?full=1&token=" & CampoToken
                End If
            End If
            Try
                ' The search cron is requested here and again after the products; failures are
                ' only logged.
                getWeb(CronBusqueda, "", "")
            Catch ex As Exception
                myLog("error cron busqueda. " & ex.ToString, True, True)

            End Try

            If modoConsola = False Then Form1.SyncProgressBar.Value = 0
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Busquedas"
            If modoConsola = False Then Form1.SyncStatusLabel.Text = "Inicializando ... "

            Dim DtBuscadoresPalabras As New DataTable
            Dim DtBuscadoresPalasAsignadas As New DataTable
            ' Search words and their assignments are downloaded only when no cron URL is in use.
            If CronBusqueda = "" Then
                myLog("Descargando palabras de busqueda", True, True)

                If PararProceso = True Then Exit Sub
                DtBuscadoresPalabras = myeShop.getPalabras()
                myeShop.getPalabrasAsignadas.Fill(DtBuscadoresPalasAsignadas)
            End If


            If modoConsola = False Then Form1.SyncProgressBar.Value = 0
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Subir Ofertas"
            If modoConsola = False Then Form1.SyncStatusLabel.Text = "Inicializando ... "


            ' SubirOfertas runs before the products only when the EW_subirOfertasInicio setting is
            ' on, and runs again after the products unless the run is minimal.
            If My.Settings.EW_subirOfertasInicio = True Then
                If PararProceso = False Then
                    SubirOfertas()
                End If
            End If
            If modoConsola = False Then Form1.SyncProgressBar.Value = 0
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Consulta SQL"
            If modoConsola = False Then Form1.SyncStatusLabel.Text = "Inicializando ... "
            myLog("  Calculo productos para subir todo", True, True)

            Dim CantidadProductosSubirTodo As Int32
            ' prepararTablaArticulosaSubir prepares the ERP list of products to upload and returns
            ' its size.
            CantidadProductosSubirTodo = myERP.prepararTablaArticulosaSubir()
            DisplayAndLog_label4(CantidadProductosSubirTodo & " articulos a subir ", False)

            ' This check, skipped when NoValidarArticulosQueSubiran is "True", trips when nothing
            ' is to be uploaded or the count is below 80 percent of the shop's active products.
            ' For example, 1000 active and 750 to upload trips it, because 750 < 800. Console mode
            ' always stops; the GUI stops on 0 and otherwise asks whether to continue.
            If Not RecuperarValoresConfiguracion("NoValidarArticulosQueSubiran", False) = "True" Then
                If CantidadProductosSubirTodo = 0 Or CantidadProductosSubirTodo < NumeroArticulosActuales * 0.8 Then
                    Dim MensajeError As String = RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & vbCrLf & "Se ha detectado que en la última subida de productos se pasaba de " & NumeroArticulosActuales & " a " & CantidadProductosSubirTodo & " productos." & vbCrLf & " Se aborta la subida."
                    If modoConsola = False Then Form1.ListBox1.Items.Add(MensajeError)
                    If modoConsola = True Then
                        myLog("************** " & vbCrLf & "FIN DE LA EJECUCION PORQUE LA CONSULTA HA DADO " & CantidadProductosSubirTodo & " ARTICULOS PARA SUBIR" & vbCrLf & "************** " & vbCrLf, True, True)
                        Exit Sub
                    End If
                    If CantidadProductosSubirTodo = 0 Then
                        myLog(MensajeError & vbCrLf & " Se aborta subida. Checkear configuraciones.", True, True)
                        Exit Sub
                    End If
                    If myLog_msgBox(MensajeError & vbCrLf & "¿Deseas continuar con la sincronizacion?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' Only the exact string "False" for NoDesactivarCat resets categories to inactive
            ' before used ones are reactivated. Any other value, including blank, activates every
            ' category through set_Activar_categoria.
            myLog("Activando o desactivando categorias ", True, True)

            'activar_Categoria
            If RecuperarValoresConfiguracion("NoDesactivarCat", False).ToString = "False" Then
                If Not PararProceso Then myEU.reset_Desactivar_categoria()

            Else
                myEU.set_Activar_categoria()
            End If


            ' TablaCategoriasActivas collects each distinct id_category of
            ' DtProductosCategoriasSubir, using Select before each Add to avoid duplicates.
            Dim TablaCategoriasActivas As DataTable = New DataTable


            Try
                TablaCategoriasActivas.Columns.Add("id_category", GetType(Int32))
            Catch
                myLog("INFOr. Ya existen las columnas de TablaCategoriasActivas", True, True)
            End Try

            Dim DrComprobarCat As DataRow()


            For CX As Integer = 0 To DtProductosCategoriasSubir.Rows.Count() - 1
                If PararProceso = True Then Exit Sub
                DrComprobarCat = TablaCategoriasActivas.Select("id_category=" & DtProductosCategoriasSubir.Rows(CX)("id_category"))
                If DrComprobarCat.Count = 0 Then
                    TablaCategoriasActivas.Rows.Add(DtProductosCategoriasSubir.Rows(CX)("id_category"))
                End If
            Next


            ' Each collected category is activated in the ERP.
            For J As Integer = 0 To TablaCategoriasActivas.Rows.Count() - 1
                If PararProceso Then Exit Sub
                DisplayAndLog_label4("Activando categoria: " & TablaCategoriasActivas.Rows.Item(J)("id_category").ToString, False)
                myEU.activar_categoria(TablaCategoriasActivas.Rows.Item(J).Item("id_category").ToString)
            Next

            ' Parent activation is repeated a fixed ten times, whatever the depth of the tree.
            For Paso As Integer = 1 To 10
                If PararProceso Then Exit Sub
                DisplayAndLog_label4("Activando padres de categorias( " & Paso & " de 10 )", False)
                myEU.activar_categoriaPadre()
            Next

            myEU.desactivarCat_inactivas()

            ' Each ERP category's active value is pushed to the shop only where the shop row
            ' differs; categories absent from DtTComprobarCategorias are skipped.
            My_DR_SQL = myEU.getERP_Cat()
            While My_DR_SQL.Read
                If PararProceso Then Exit Sub

                DrBusquedaIdCategoria = DtTComprobarCategorias.Select("id_category=" & My_DR_SQL("id").ToString)
                If DrBusquedaIdCategoria.Count <> 0 Then
                    If Not Val(DrBusquedaIdCategoria(0)("active")) = Val(My_DR_SQL("active").ToString) Then
                        myeShop.updateCategoryActive(My_DR_SQL("id").ToString, Val(My_DR_SQL("active").ToString))

                    End If
                End If
            End While
            My_DR_SQL.Close()

            ' Each new text reported by the ERP is passed to update_textosNuevo.
            My_DR_SQL = myEU.getERP_TextosNuevos()
            While My_DR_SQL.Read
                myERP.update_textosNuevo(My_DR_SQL("texto").ToString.Trim)
            End While
            My_DR_SQL.Close()


            If modoConsola = False Then Form1.ProgressBar4.Maximum = CantidadProductosSubirTodo
            If modoConsola = False Then Form1.SyncProgressBar.Maximum = CantidadProductosSubirTodo
            If modoConsola = False Then Form1.SyncActionLabel.Text = "Articulos"

            TotalRegistros = 0

            My_DR_SQL = myERP.getERP_ArticulosASubir()

            Try
                ' Products use the image types flagged products=1, held in RowsTipoImagen while
                ' the products are processed.
                RowsTipoImagen = DtTipoImagen.Select("products=1")
            Catch ex As Exception
                myLog("Error  en importarCategoriasPrestashop al asignar RowsTipoImagen = DtTipoImagen" & ex.ToString, True, True)
            End Try

            Dim ProgressBarTime As DateTime = Now
            Dim Minutos As Integer
            Dim SegundosRestantes As Double

            While My_DR_SQL.Read


                TotalRegistros += 1
                ' Each product runs inside its own Try, so a failing product is logged with its
                ' counter and the loop goes on.
                Try
                    ' Throughput is products done divided by one plus the whole minutes elapsed,
                    ' stored as an Integer, and the remaining minutes are products left divided by
                    ' that rate. For example, 120 done after 3 minutes gives 120/4 = 30 per
                    ' minute, and with 900 to upload, (900-120)/30 = 26 minutes remain.
                    Minutos = TotalRegistros / (1 + DateDiff(DateInterval.Minute, ProgressBarTime, Now(), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                    SegundosRestantes = ((CantidadProductosSubirTodo - TotalRegistros) / Minutos)

                    If modoConsola = False Then Form1.ProgressBar4.Value = TotalRegistros
                    If modoConsola = False Then Form1.SyncProgressBar.Value = TotalRegistros

                    If PararProceso Then Exit Sub
                    myLog("************" & vbCrLf & "Articulo: " & My_DR_SQL("codigo").ToString & vbCrLf & "************", False, False)
                    DisplayAndLog_label4("[" & TotalRegistros & " de " & CantidadProductosSubirTodo & "] Quedan " & SegundosRestantes.ToString("F1") & " min (" & Minutos & " art/min) :: Importando articulo: " & My_DR_SQL("codigo").ToString & "", False)

                    ImportarArticulo(My_DR_SQL)


                Catch ex As Exception
                    myLog($"Error al subir articulos. Registro:{TotalRegistros} " & ex.ToString, True, True)
                End Try
            End While
            My_DR_SQL.Close()


            myLog("Importando escandallos de los productos", True, True)

            ' cleanUpPacks runs before the ERP packs are read. DtExistePacks then holds the shop's
            ' packs, and rows matched by article and component get existe = 1.
            myeShop.cleanUpPacks()
            Try
                If PararProceso Then Exit Sub
                Dim DrExistePack() As DataRow

                Dim DtExistePacks As New DataTable
                myeShop.getPacks().Fill(DtExistePacks)

                My_DR_SQL = myERP.getERP_escandallos()
                ' The bar maximum is the ERP pack count plus 2.
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = 1 + Val(myERP.getERP_escandallos_count) + 1
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Escandallos"
                If modoConsola = False Then Form1.SyncProgressBar.Value = 0
                Dim contador As Integer = 0
                While My_DR_SQL.Read
                    contador += 1
                    myLog("Combinación de escandallo encontrada: articulo=" & Trim(My_DR_SQL("articulo").ToString) & " y componente=" & Trim(My_DR_SQL("componente").ToString), True, True)
                    If modoConsola = False Then Form1.SyncProgressBar.Value = contador
                    If modoConsola = False Then Form1.SyncStatusLabel.Text = "Combinación de escandallo encontrada: articulo=" & Trim(My_DR_SQL("articulo").ToString) & " y componente=" & Trim(My_DR_SQL("componente").ToString)
                    If PararProceso Then Exit Sub
                    myLog("Comprobando si se debe de subir", True, True)
                    If DtExistePacks.Rows.Count > 0 Then
                        DrExistePack = DtExistePacks.Select("articulo='" & Trim(My_DR_SQL("articulo").ToString) & "' and componente='" & Trim(My_DR_SQL("componente").ToString) & "'")
                        If DrExistePack.Count > 0 Then
                            DrExistePack(0)("existe") = 1
                        End If
                    End If
                    ' Every ERP pack is written. Str turns the units into text, giving a
                    ' non-negative number a leading space.
                    myeShop.insertPacks(Str(My_DR_SQL("unidades").ToString), Trim(My_DR_SQL("articulo").ToString), Trim(My_DR_SQL("componente").ToString))
                End While

                ' Shop packs that no ERP row matched are removed one by one with delPack.
                For X = 0 To DtExistePacks.Rows.Count - 1
                    If PararProceso Then Exit Sub
                    If Not DtExistePacks.Rows(X)("existe") = 1 Then
                        myeShop.delPack(DtExistePacks.Rows(X)("id_product_pack"), DtExistePacks.Rows(X)("id_product_item"))
                    End If
                Next
            Catch ex As Exception
                myLog("ERROR pujant escandallos " & ex.ToString, True, True)

            End Try

            Try
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = 100
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Limpieza"
                If modoConsola = False Then Form1.SyncProgressBar.Value = 30

                ' Default product images work like those for categories and brands: either the
                ' shipped files from default_img\p or the configured ImagenDefProducto rendered at
                ' each product size.
                Try 'imagenes por defecto de producto
                    If Trim(RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString) = "" Then
                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            mySFtp.uploadFiles("/img/p/es-default-home_small.jpg", Application.StartupPath & "\default_img\p\es-default-home_small.jpg")
                            mySFtp.uploadFiles("/img/p/es-default-home.jpg", Application.StartupPath & "\default_img\p\es-default-home.jpg")
                            mySFtp.uploadFiles("/img/p/es-default-thickbox.jpg", Application.StartupPath & "\default_img\p\es-default-thickbox.jpg")
                            mySFtp.uploadFiles("/img/p/es-default-large.jpg", Application.StartupPath & "\default_img\p\es-default-large.jpg")
                            mySFtp.uploadFiles("/img/p/es-default-medium.jpg", Application.StartupPath & "\default_img\p\es-default-medium.jpg")
                            mySFtp.uploadFiles("/img/p/es-default-small.jpg", Application.StartupPath & "\default_img\p\es-default-small.jpg")
                            mySFtp.uploadFiles("/img/p/es.jpg", Application.StartupPath & "\default_img\p\es.jpg")
                        Else
                            myFtp.UploadFile("/img/p/es-default-home_small.jpg", Application.StartupPath & "\default_img\p\es-default-home_small.jpg", True)
                            myFtp.UploadFile("/img/p/es-default-home.jpg", Application.StartupPath & "\default_img\p\es-default-home.jpg", True)
                            myFtp.UploadFile("/img/p/es-default-thickbox.jpg", Application.StartupPath & "\default_img\p\es-default-thickbox.jpg", True)
                            myFtp.UploadFile("/img/p/es-default-large.jpg", Application.StartupPath & "\default_img\p\es-default-large.jpg", True)
                            myFtp.UploadFile("/img/p/es-default-medium.jpg", Application.StartupPath & "\default_img\p\es-default-medium.jpg", True)
                            myFtp.UploadFile("/img/p/es-default-small.jpg", Application.StartupPath & "\default_img\p\es-default-small.jpg", True)
                            myFtp.UploadFile("/img/p/es.jpg", Application.StartupPath & "\default_img\p\es.jpg", True)
                        End If
                    Else
                        If File.Exists(Trim(RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString)) Then
                            Try
                                RowsTipoImagen = DtTipoImagen.Select("products=1")

                                For X = 0 To RowsTipoImagen.Count - 1
                                    ImagenOriginal = System.Drawing.Image.FromFile(Trim(RecuperarValoresConfiguracion("ImagenDefProducto", False).ToString))
                                    CoeficienteAnchoAlto = ImagenOriginal.Width / ImagenOriginal.Height
                                    AnchoEsperado = RowsTipoImagen(X).Item("width")
                                    AltoEsperado = RowsTipoImagen(X).Item("height")

                                    Alto = AnchoEsperado / CoeficienteAnchoAlto
                                    If Alto > AltoEsperado Then
                                        Alto = AltoEsperado
                                        Ancho = (Alto * CoeficienteAnchoAlto)
                                    Else
                                        Ancho = AnchoEsperado
                                    End If

                                    ImagenTratada = New Bitmap(AnchoEsperado, AltoEsperado)
                                    ProcesarImagen = Graphics.FromImage(ImagenTratada)

                                    ProcesarImagen.Clear(Color.White)
                                    ProcesarImagen.CompositingQuality = CompositingQuality.HighQuality
                                    ProcesarImagen.SmoothingMode = SmoothingMode.HighQuality
                                    ProcesarImagen.InterpolationMode = InterpolationMode.HighQualityBicubic

                                    MargenIzquierda = ((AnchoEsperado - Ancho) / 2)
                                    MargenSuperior = ((AltoEsperado - Alto) / 2)

                                    ImageRectangle = New System.Drawing.Rectangle(MargenIzquierda, MargenSuperior, Ancho, Alto)

                                    ProcesarImagen.DrawImage(ImagenOriginal, ImageRectangle)

                                    ImagenTratada.Save(Environ("temp") & "\ImagenTratada.jpg", GetCodecInfo("image/jpeg"), myEncoderParameters)
                                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                        mySFtp.uploadFiles("/img/p/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg")
                                    Else
                                        myFtp.UploadFile("/img/p/es-default-" & Trim(RowsTipoImagen(X).Item("Name")) & ".jpg", Environ("temp") & "\ImagenTratada.jpg", True)
                                    End If
                                Next
                            Catch ex As Exception
                                myLog("Error en getting DtTipoImagen products=1 " & ex.ToString, True, True)

                            End Try
                        End If
                    End If
                Catch ex As Exception
                    myLog("Error subir imagenes por defecto " & ex.Message, True, True)
                End Try

                myLog("Borramos archivos asociados obsoletos de la ftp", True, True)

                ' Attachments whose existe flag isn't 1 at this point are deleted from /download/
                ' on the server, except index.php. Each failure is logged and the loop continues,
                ' and DtAttachment's rows are emptied afterwards.
                For I As Integer = 0 To DtAttachment.Rows.Count - 1
                    Try
                        If PararProceso Then Exit Sub
                        If Not DtAttachment.Rows(I).Item("existe") = 1 Then
                            DisplayAndLog_label4("Analizando archivo: " & (Trim(DtAttachment.Rows.Item(I).Item("file"))), False)
                            If Not Trim(DtAttachment.Rows.Item(I).Item("file")) = "index.php" Then
                                myLog("Borrando archivo: " & (Trim(DtAttachment.Rows.Item(I).Item("file"))), True, True)
                                Try
                                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                                        mySFtp.deleteFile("/download/" & Trim(DtAttachment.Rows.Item(I).Item("file")))
                                    Else
                                        myFtp.DeleteFile("/download/" & Trim(DtAttachment.Rows.Item(I).Item("file")))
                                    End If
                                Catch ex As Exception
                                    myLog("Error borrando archivo obsoleto de la ftp file=" & Trim(DtAttachment.Rows.Item(I).Item("file")) & " " & ex.ToString, True, True)
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        myLog("Error bucle borrando archivo obsoleto de la ftp  " & ex.ToString, True, True)
                    End Try
                Next
                DtAttachment.Rows.Clear()
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = 100
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Limpieza"
                If modoConsola = False Then Form1.SyncProgressBar.Value = 40

                myLog("Limpiamos articulos obsoletos", True, True)
                DtArticulos.AcceptChanges()


                ' The bar maximum is 1.1 times the product count, converted to an integer.
                If modoConsola = False Then Form1.SyncProgressBar.Maximum = DtArticulos.Rows.Count * 1.1
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Limpieza"
                If modoConsola = False Then Form1.SyncProgressBar.Value = 0


                ' This obsolete-product pass is skipped in minimal mode.
                If Not RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString = "True" Then
                    For J As Integer = 0 To DtArticulos.Rows.Count - 1
                        Try
                            If modoConsola = False Then Form1.SyncProgressBar.Value = J
                            If PararProceso = True Then Exit Sub
                            DisplayAndLog_label4($"Comprobando articulo[{J} de {DtArticulos.Rows.Count}]: " & DtArticulos.Rows(J)("reference"), False)
                            ' A row whose date_upd isn't FechaActualizacion was not refreshed
                            ' during this run. With NoBorrarProducto "True" the product is
                            ' disabled; otherwise it is deleted.
                            If Not DtArticulos.Rows(J)("date_upd") = FechaActualizacion Then
                                If RecuperarValoresConfiguracion("NoBorrarProducto", False).ToString = "True" Then
                                    ' disableProduct is called only while the row still differs
                                    ' from the fully disabled state. That means any of: a category
                                    ' other than CategoriaDescatalogadosDefault, a non-zero
                                    ' manufacturer, available_for_order or indexed, a visibility
                                    ' other than "none", or, with DesactivarProducto "True", a
                                    ' non-zero active flag. A product already in that state is not
                                    ' written again.
                                    If (Val(DtArticulos.Rows(J)("id_category")) <> CategoriaDescatalogadosDefault Or Val(DtArticulos.Rows(J)("id_manufacturer")) <> 0 Or Val(DtArticulos.Rows(J)("available_for_order")) <> 0 Or Val(DtArticulos.Rows(J)("indexed")) <> 0) Or _
                                        Not DtArticulos.Rows(J)("visibility") = "none" Or (RecuperarValoresConfiguracion("DesactivarProducto", False).ToString = "True" And Val(DtArticulos.Rows(J)("active")) <> 0) Then
                                        myeShop.disableProduct(DtArticulos.Rows(J)("id_product"))

                                    End If
                                Else
                                    myeShop.delProduct(DtArticulos.Rows(J)("id_product"))
                                End If
                            End If
                        Catch ex As Exception
                            myLog("Error en borrar articulo-producto " & ex.ToString, True, True)
                        End Try
                    Next
                End If

                ' Language tables are cleaned after products are removed, while still inside the
                ' cleanup Try.
                myeShop.cleanLangTables()


                If modoConsola = False Then Form1.SyncProgressBar.Maximum = 100
                If modoConsola = False Then Form1.SyncActionLabel.Text = "Limpieza"
                If modoConsola = False Then Form1.SyncProgressBar.Value = 90

                ' With a search cron in use, it is called again now that the products are
                ' uploaded.
                If Not CronBusqueda = "" Then
                    Try
                        getWeb(CronBusqueda, "", "")

                    Catch ex As Exception
                        myLog("Error CronBusqueda 8219: " & ex.ToString, True, True)
                    End Try
                End If

                myLog("Limpiamos categorias destacados y rehacemos categorias con regenerateEntireNtree", True, True)

                Try
                    ' The category tree is fixed again after the products, using the same steps as
                    ' after the categories.
                    myeShop.deleteCategoriasTemporales()
                    If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then mySFtp.uploadFiles("/categoryfix.php", Application.StartupPath & "\categoryfix.php") Else myFtp.UploadFile("/categoryfix.php", Application.StartupPath & "\categoryfix.php", True)
                    getWeb(RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString & "/categoryfix.php", "", "")
                Catch ex As Exception
                    myLog("error en reorganizando categorias. Puede afectar a la busqueda de la tienda. Depurar funciones", True, True)
                End Try

            Catch ex As Exception
                myLog("ERROR: Excepcion en la limpieza de tablas y datos" & ex.ToString, True, True)

            End Try

            ' Offers and the second stock pass run after the products unless the run is minimal; a
            ' stock exception is logged and the import continues.
            If Not RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString = "True" Then
                If PararProceso = False Then
                    myLog("Llamando a calculo de precios y destacados", True, True)
                    SubirOfertas()
                End If
                If PararProceso = False Then

                    myLog("Llamando a calculo de stock", True, True)
                    Try
                        CalcularSubirStock(False, True)
                    Catch ex As Exception
                        myLog("ERROR: Segundo paso de calcularSubirStock dio excepcion no controlada. Esto puede producir un stock parcialmente validado, aunque no es peligroso.  Se permite continuar" & ex.ToString, True, True)
                    End Try
                End If
            End If
            myLog("Post import tasks", True, True)
            ' These closing tasks run in this order whether or not the run is minimal.
            myeShop.cargarTablasIdShop()
            myeShop.postProductUpload()
            myeShop.postImportarTodo()

            myLog("Ejecutamos Crons", True, True)

            ' The closing crons and listings run with 1; the start-of-run ones used 2.
            If Not RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString = "True" Then
                EjecutarCrons(1)
                EjecutarListados(1)
            End If

            myLog("Todo correcto", True, True)
            myLog("****************************", True, True)
            myLog("Importación finalizada", True, True)
            myLog("****************************", True, True)
        Catch ex As Exception
            ' Any exception not caught within a stage ends the import here. The progress reset,
            ' connection close and email below still run, but an Exit Sub inside the Try skips
            ' them.
            myLog("***Error en la importación***" & ex.ToString, True, True)
        End Try


        'Terminamos el proceso de Sincronizar TODO
        If modoConsola = False Then Form1.SyncProgressBar.Maximum = 100
        If modoConsola = False Then Form1.SyncActionLabel.Text = ""
        If modoConsola = False Then Form1.SyncProgressBar.Value = 0


        ' Conexion is closed only if it is open.
        If Conexion.State = ConnectionState.Open Then Conexion.Close()
        'enviar email fin subida
        If Not RecuperarValoresConfiguracion("ImportarTodoMinimo", False).ToString = "True" Then
            ' With EmailSubidaComp "True", a message naming the shop URL is sent to EmailConfirm.
            ' This comes after the outer catch, so the message is also sent when the import ended
            ' through that catch.
            If RecuperarValoresConfiguracion("EmailSubidaComp", False).ToString = "True" Then
                Dim TextoEnvio As String = "Se ha finalizado correctamente a las " & Now & " la subida a la web: " & RecuperarValoresConfiguracion("UrlInicialWeb", False).ToString.Trim
                EnvioEmail(RecuperarValoresConfiguracion("EmailConfirm", False).ToString.Trim, "Subida completa de  Tienda " & Tienda_activa.ToString, TextoEnvio, "", "")
            End If
        End If
        DisplayAndLog_label4(">>>> Importacion de productos finalizada <<<<", False)

    End Sub

End Module
