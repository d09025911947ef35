' Provides the ERP operations expected of a Connect_ERP_BBDD subclass, almost all of them as
' placeholders. The constructor passes the connection settings to the base class and also builds a
' connect_Obnovo_Database with the same settings in myEU. Every other member except
' getERP_getArticuloVideosYoutube only calls myLog with its own name and the flags True, True,
' then ends. Subs therefore change no data, and Functions return the default of their return type:
' Nothing, 0 or False. getERP_getArticuloVideosYoutube is the one member that builds a query and
' hands it to the inherited getERPdata. No member calls another member of this class, so the only
' ordering rule is that the object must be constructed first.
Imports System.Data.SqlClient

''' <summary>
''' Connection handling, myLog, getERPdata, Gestion and myEU are all used here but declared outside
''' this class, so the shared state lives outside it. Untyped parameters and Functions without an As
''' clause compile only with Option Strict Off, so calls made from here are bound late.
''' </summary>
Public Class Connect_PlantillaFuncionesComentadas
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' user and pwd default to empty strings and i defaults to False. The same five values go
    ''' unchanged to the base constructor and to myEU, so New("srv", "db") gives both connections
    ''' server "srv", table "db", user "", pwd "" and flag False.
    ''' </summary>
    Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)

        ' VB requires MyBase.New to be the first statement, so base initialisation finishes before
        ' myEU is assigned on the next line. Any value the base constructor gives myEU is
        ' overwritten there.
        MyBase.New(server, tabla, user, pwd, i)
        ' Each construction creates a new connect_Obnovo_Database, so two instances of this class
        ' never share one myEU object.
        myEU = New connect_Obnovo_Database(server, tabla, user, pwd, i)

    End Sub

    ''' <summary>
    ''' Only logs its own name and returns. No category data changes, so a caller that expects
    ''' categories to be cleared afterwards finds them as they were.
    ''' </summary>
    Public Sub reset_Article_categories()
        myLog("reset_Article_categories() no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Neither optional flag is read, so getERP_almacenes() and getERP_almacenes(False, True)
    ''' behave the same. With no Return statement the result is Nothing, and a caller that calls
    ''' Read on it raises NullReferenceException.
    ''' </summary>
    Public Function getERP_almacenes(Optional soloActivos As Boolean = True, Optional soloStock As Boolean = False) As SqlClient.SqlDataReader
        myLog(" getERP_almacenes no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs its name and returns. Brand data is left as it was, and update_Article_Marcas below
    ''' behaves the same way for any item.
    ''' </summary>
    Public Sub reset_Article_Marcas()
        myLog("reset_Article_Marcas no implementado", True, True)
    End Sub

    ''' <summary>
    ''' item has no As clause and is therefore Object. Any value, including Nothing, is accepted
    ''' because the parameter is never touched.
    ''' </summary>
    Public Sub update_Article_Marcas(item)
        myLog("update_Article_Marcas no implementado", True, True)
    End Sub
    ''' <summary>
    ''' codigo and precio are untyped ByVal Object parameters. No conversion or range check happens,
    ''' so a text price or Nothing is accepted without error and nothing is written.
    ''' </summary>
    Sub update_ArticlePVPEurowin(ByVal codigo, ByVal precio)
        myLog("update_ArticlePVPEurowin no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Ean13 is accepted as Object with no length or check-digit validation. The call logs and
    ''' returns, so a malformed code produces no error here.
    ''' </summary>
    Sub update_ArticleBarrasEurowin(ByVal codigo, ByVal Ean13)
        myLog("update_ArticleBarrasEurowin no implementado", True, True)
    End Sub
    ''' <summary>
    ''' All arguments are untyped, positional Object parameters. The compiler does not catch an
    ''' argument passed in the wrong position, for example marca in the familia slot, and none of
    ''' them is used.
    ''' </summary>
    Sub update_ArticleEurowin(codigo, nombrearticulo, tipo_iva, familia, marca, peso, observacion, wholesale_price, id_product)
        myLog("update_ArticleEurowin no implementado", True, True)
    End Sub

    Sub update_LineaTarifaInexistente()
        myLog("update_LineaTarifaInexistente no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The result is Nothing because there is no Return. Passing it to a DataSet Fill call, or
    ''' reading its SelectCommand, raises NullReferenceException in the caller.
    ''' </summary>
    Public Function getERP_getTarifasDatalist(a, b, c) As SqlDataAdapter
        myLog("getERP_getTarifasDatalist no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns Nothing as the adapter, like getERP_getTarifasDatalist. Code that binds a grid from
    ''' it must check for Nothing first.
    ''' </summary>
    Function getERP_getarticulosDatalist() As SqlClient.SqlDataAdapter
        myLog("getERP_getarticulosDatalist no implementado", True, True)
    End Function

    ''' <summary>
    ''' CodigoArticulo, a and b are unread Object parameters. The function always yields Nothing,
    ''' whatever article code is passed.
    ''' </summary>
    Function getERP_getArticuloDetails(CodigoArticulo, a, b) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloDetails no implementado", True, True)
    End Function

    ''' <summary>
    ''' Yields Nothing for every article code. A barcode lookup that treats Nothing as "no rows"
    ''' reaches that branch every time.
    ''' </summary>
    Function getERP_getArticuloEAN(CodigoArticulo) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloEAN no implementado", True, True)
    End Function

    Function getERP_getArticuloPvp(CodigoArticulo) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloPvp no implementado", True, True)
    End Function

    ''' <summary>
    ''' Takes no parameters and returns Nothing. Any default tariff must come from elsewhere.
    ''' </summary>
    Function getERP_getArticuloTarifaPredet() As SqlClient.SqlDataReader
        myLog("getERP_getArticuloTarifaPredet no implementado", True, True)
    End Function

    Function getERP_getArticuloTarifasPvpR() As SqlClient.SqlDataReader
        myLog("getERP_getArticuloTarifasPvpR no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs and returns Nothing. Unlike getERP_getArticuloVideosYoutube, no query against ART_FOTO
    ''' is built here.
    ''' </summary>
    Function getERP_getArticuloMultipleImagen(ByVal codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloMultipleImagen no implementado", True, True)
    End Function

    ''' <summary>
    ''' The Boolean a is never read, so both values give the same Nothing result as
    ''' getERP_getArticuloMultipleImagen.
    ''' </summary>
    Function getERP_getArticuloMultipleImagen2(ByVal codigo As String, a As Boolean) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloMultipleImagen2 no implementado", True, True)
    End Function

    ''' <summary>
    ''' The only member in this class that returns real data. It builds one SELECT against the
    ''' ART_FOTO table of the database named by Gestion and returns the reader produced by
    ''' getERPdata.
    ''' </summary>
    Function getERP_getArticuloVideosYoutube(ByVal codigo As String) As SqlClient.SqlDataReader
        ' consulta holds the full SQL text. It is built by concatenation, so the value of codigo
        ' ends up inside the statement itself.
        Dim consulta As String
        myLog("getERP_getArticuloVideosYoutube no implementado", True, True)
        ' codigo is trimmed and each single quote doubled before it goes inside the quoted
        ' literal, so " A'B " becomes 'A''B'. CHARINDEX on lower(IMAGEN) keeps only rows whose
        ' IMAGEN contains youtube.com in any letter case. order by linea returns the matches in
        ' line order. If Gestion is empty, the bracketed name becomes [].
        consulta = "SELECT * FROM [" & Gestion & "].DBO.ART_FOTO WHERE CHARINDEX('youtube.com',lower(IMAGEN))>0 and articulo='" & Trim(codigo).Replace("'", "''") & "' order by linea"
        ' The second argument to getERPdata is the literal 0. This method neither reads nor closes
        ' the returned reader, so closing it is left to the caller.
        Return getERPdata(consulta, 0)
    End Function

    ''' <summary>
    ''' Returns Nothing for every code. Supplier details for an article cannot be read through this
    ''' member.
    ''' </summary>
    Function getERP_getArticuloPRoveedordDet(ByVal codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloPRoveedordDet no implementado", True, True)
    End Function

    Function getERP_getArticuloMarca(ByVal codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_getArticuloMarca no implementado", True, True)
    End Function

    ''' <summary>
    ''' tipo_iva is an untyped Object that is never inspected. The function returns Nothing for any
    ''' rate code.
    ''' </summary>
    Function getERP_getArticleTipoIva(tipo_iva) As SqlClient.SqlDataReader
        myLog("getERP_getArticleTipoIva no implementado", True, True)
    End Function

    ''' <summary>
    ''' codigo, tarifa and ArticuloPrecioTallaColor are all unused Object parameters. The reader
    ''' result is Nothing whether or not size and colour pricing is requested.
    ''' </summary>
    Function getERP_getArticleTallaPvp(codigo, tarifa, ArticuloPrecioTallaColor) As SqlClient.SqlDataReader
        myLog("getERP_getArticleTallaPvp no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns Nothing as a String. In VB, Nothing = "" evaluates True, so a caller testing the
    ''' price against "" sees an empty price, while calling a method such as Trim on the result
    ''' raises NullReferenceException.
    ''' </summary>
    Function getERP_getArticlePvp(codigo, tarifa, ArticuloPrecioTallaColor) As String
        myLog("getERP_getArticlePvp no implementado", True, True)
    End Function

    ''' <summary>
    ''' tarifas is one Object value and is never split or read. The result is Nothing for any
    ''' article and tariff list.
    ''' </summary>
    Function getERP_getArticleOfertas(codigo, tarifas) As SqlClient.SqlDataReader
        myLog("getERP_getArticleOfertas no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs and returns. No QR image is produced, and generarCodigoQR further down behaves the same
    ''' way.
    ''' </summary>
    Sub update_ArticleGenerarQR(codigo)
        myLog("update_ArticleGenerarQR no implementado", True, True)
    End Sub

    Sub update_ArticleMulticamEurowin(ByVal codigo, ByVal ValorMulticam)
        myLog("update_ArticleMulticamEurowin no implementado", True, True)
    End Sub
    ''' <summary>
    ''' nombre, foto, internet and codigo are positional Object parameters. None of them is written
    ''' anywhere.
    ''' </summary>
    Sub updateNombreMarca(nombre, foto, internet, codigo)
        myLog("updateNombreMarca no implementado", True, True)
    End Sub

    ''' <summary>
    ''' ref is typed String but unused, so reservations for any reference come back as Nothing.
    ''' </summary>
    Function getERP_productoReservas(ref As String) As Data.SqlClient.SqlDataReader
        myLog("getERP_productoReservas no implementado", True, True)
    End Function

    ''' <summary>
    ''' An Integer Function with no Return yields 0. A loop bounded by this count runs zero times,
    ''' and a progress ratio divided by it raises DivideByZeroException.
    ''' </summary>
    Function getERP_StockTallaColores_Count() As Integer
        myLog("getERP_StockTallaColores_Count no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing. This is consistent with the 0 from getERP_StockTallaColores_Count, so a
    ''' caller that checks the count first never reaches a Read on this result.
    ''' </summary>
    Function getERP_StockTallaColores() As SqlClient.SqlDataReader
        myLog("getERP_StockTallaColores no implementado", True, True)
    End Function

    ''' <summary>
    ''' op defaults to "=" and stock is a String, yet neither value is applied.
    ''' update_articulo_stockultimo("A1", "5") and the same call with op "+" both only log.
    ''' </summary>
    Sub update_articulo_stockultimo(ByVal articulo As String, ByVal stock As String, Optional ByVal op As String = "=")
        myLog("update_articulo_stockultimo no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Same shape as update_articulo_stockultimo, with talla and color added. The default op "=" is
    ''' also unused.
    ''' </summary>
    Sub update_pvpcol_stockultimo(ByVal articulo As String, ByVal talla As String, ByVal color As String, ByVal stock As String, Optional ByVal op As String = "=")
        myLog("update_pvpcol_stockultimo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Takes no arguments and changes no stock figures. The method only logs its name.
    ''' </summary>
    Sub update_stockdesdeTallasyColores()
        myLog("update_stockdesdeTallasyColores no implementado", True, True)
    End Sub

    ''' <summary>
    ''' No table is created or cleared. Code that runs after it and reads a stock table finds
    ''' whatever state that table already had.
    ''' </summary>
    Sub initStockTable()
        myLog("initStockTable no implementado", True, True)
    End Sub

    Function getERP_articulo_lotes() As SqlClient.SqlDataReader
        myLog("getERP_articulo_lotes no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns Nothing. The matching count function on the next member returns 0.
    ''' </summary>
    Function getERP_RestarStockMin() As SqlClient.SqlDataReader
        myLog("getERP_RestarStockMin no implementado", True, True)
    End Function

    ''' <summary>
    ''' The Integer result is 0 because there is no Return.
    ''' </summary>
    Function getERP_RestarStockMin_count() As Integer
        myLog("getERP_RestarStockMin_count no implementado", True, True)
    End Function

    ''' <summary>
    ''' Both this function and getERP_sumarPediCo return Nothing, so no order quantities are
    ''' subtracted or added through them.
    ''' </summary>
    Function getERP_RestarPedive() As SqlClient.SqlDataReader
        myLog("getERP_RestarPedive no implementado", True, True)
    End Function

    Function getERP_sumarPediCo() As SqlClient.SqlDataReader
        myLog("getERP_sumarPediCo no implementado", True, True)
    End Function

    ''' <summary>
    ''' cliente is a String that is never read. The result is Nothing for every customer.
    ''' </summary>
    Function getERP_newsletter(ByVal cliente As String) As SqlClient.SqlDataReader
        myLog("getERP_newsletter no implementado", True, True)
    End Function

    ''' <summary>
    ''' Despite the getERP prefix this is a Sub. It receives a customer code, email and name and
    ''' only logs.
    ''' </summary>
    Sub getERP_updateClientNewsletter(ByVal cliente As String, ByVal EmailCliente As String, ByVal NombreCliente As String)
        myLog("getERP_updateClientNewsletter no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Takes the customer code and returns without clearing anything.
    ''' </summary>
    Sub getERP_clearClientNewsletter(ByVal cliente As String)
        myLog("getERP_clearClientNewsletter no implementado", True, True)
    End Sub
    ''' <summary>
    ''' The three String arguments are accepted and discarded, so no newsletter customer is created.
    ''' </summary>
    Sub getERP_crearClienteNewsletter(ByVal cliente As String, ByVal EmailCliente As String, ByVal NombreCliente As String)
        myLog("getERP_crearClienteNewsletter no implementado", True, True)
    End Sub


    ''' <summary>
    ''' myfilter defaults to " 1=1 " and item is a DataRow. Neither is read, and the row passed in
    ''' is left unchanged.
    ''' </summary>
    Public Sub set_Article_category(item As DataRow, Optional myfilter As String = " 1=1 ")
        myLog("set_Article_category no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Logs its name. Stock values keep whatever they held before the call.
    ''' </summary>
    Public Sub empty_StockValues()
        myLog("empty_StockValues no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Returns Nothing as a String for any codigo. String.IsNullOrEmpty on the result is True.
    ''' </summary>
    Function getERP_getArticulo(codigo) As String
        myLog("getERP_getArticulo no implementado", True, True)
    End Function

    ''' <summary>
    ''' ListaReferencias is an untyped Object and is never parsed. The lookup result is Nothing.
    ''' </summary>
    Function getERP_findArticulo(ListaReferencias) As String
        myLog("getERP_findArticulo no implementado", True, True)
    End Function

    ''' <summary>
    ''' Although the name suggests setting a value, this Function only logs and returns Nothing. The
    ''' article name is left unchanged.
    ''' </summary>
    Function getERP_setNombreArticulo(codigo, nombre) As String
        myLog("getERP_setNombreArticulo no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns Nothing for any language code passed in idioma.
    ''' </summary>
    Function getERP_getObservacioArticulo(CodigoImportar, nombre, idioma) As String
        myLog("getERP_getObservacioArticulo no implementado", True, True)
    End Function

    ''' <summary>
    ''' The Sub partner of getERP_getObservacioArticulo. It receives the total observation text and
    ''' language and writes nothing.
    ''' </summary>
    Sub getERP_updateObservacioArticulo(CodigoImportar, ObservacionTotal, idioma)
        myLog("getERP_updateObservacioArticulo no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The parameters are all untyped and positional, so a caller that swaps two import fields,
    ''' such as a purchase discount and a sale tariff, gets no compiler error. None of the values is
    ''' used.
    ''' </summary>
    Sub getERP_importarDatos(CodigoImportar, Metatitulo, Metadescription, MetaKeywords, ImagenImportar, CodigoFamiliaImportar, CodigoSubfamiliaImportar, CodigoMarcaImportar, UltCosteImportar, UbicacionImportar, FechaBajaImportar, FechaAltaImportar, AmpliacionDef, CodigoCaracteristicaImportar, TarifaImportar, PvpImportar, BarrasImportar, ProveedorImportar, PcompraImportar, Dto1_compraImportar, DefinicionImportar, Tipo_ivaImportar, ObservacionCorta, ObservacionLarga, ReferproImportar, Dto2_compraImportar, Dto3_compraImportar, idioma)
        myLog("getERP_importarDatos no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Has the same untyped, positional parameter style as getERP_importarDatos, with warehouse,
    ''' stock and date fields. Nothing is imported.
    ''' </summary>
    Sub getERP_importardatos2(CodigoImportar, AlmacenImportar, StockImportar, FechaStockImportar, TarifaImportar, PvpImportar, BarrasImportar, ProveedorImportar, PcompraImportar, EmpresaImportar, UltCosteImportar, Dto1_compraImportar, LineaRegulari, DefinicionImportar, Tipo_ivaImportar, ObservacionCorta, ObservacionLarga, ReferproImportar, Dto2_compraImportar, Dto3_compraImportar, idioma)
        myLog("getERP_importardatos2 no implementado", True, True)
    End Sub

    ''' <summary>
    ''' TieneNombre2Articulo and the other Object parameters are ignored, and no empty article
    ''' record is created.
    ''' </summary>
    Sub getERP_importarVacioArticulo(TieneNombre2Articulo, CodigoImportar, DefinicionImportar, CodigoFamiliaImportar, CodigoSubfamiliaImportar, CodigoMarcaImportar, Tipo_ivaImportar, ObservacionCorta, ObservacionLarga, UltCosteImportar, UbicacionImportar, AmpliacionDef, CodigoCaracteristicaImportar, ImagenImportar)
        myLog("getERP_importarVacioArticulo no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Logs and returns. No article is inserted for CodigoImportar in the given idioma.
    ''' </summary>
    Sub getERP_insertArticulo(CodigoImportar, DefinicionImportar, idioma)
        myLog("getERP_insertArticulo no implementado", True, True)
    End Sub

    ''' <summary>
    ''' This and the lookup Functions that follow on tariff, supplier, family, subfamily, brand and
    ''' characteristic each return Nothing as a String for any codigo.
    ''' </summary>
    Function GetERP_getTarifa(codigo) As String
        myLog("GetERP_getTarifa no implementado", True, True)
    End Function

    Function getERP_getProveedor(codigo) As String
        myLog("getERP_getProveedor no implementado", True, True)
    End Function

    Function getERP_getFamilia(codigo) As String
        myLog("getERP_getFamilia no implementado", True, True)
    End Function

    Function getERP_getSubFamilia(codigo) As String
        myLog("getERP_getSubFamilia no implementado", True, True)
    End Function

    Function getERP_getMarca(codigo) As String
        myLog("getERP_getMarca no implementado", True, True)
    End Function

    Function getERP_getCaracteristica(codigo) As String
        myLog("getERP_getCaracteristica no implementado", True, True)
    End Function
    ''' <summary>
    ''' codigo is declared explicitly As Object, which matches the implicit type of the untyped
    ''' parameters elsewhere. The result is Nothing.
    ''' </summary>
    Function getERP_getTipo_iva(ByVal codigo As Object) As String
        myLog("getERP_getTipo_iva no implementado", True, True)
    End Function

    ''' <summary>
    ''' rate is a String and is never parsed, so "21" and "" give the same Nothing result.
    ''' </summary>
    Function getERP_getTipo_iva_byIVA(rate As String) As String
        myLog("getERP_getTipo_iva_byIVA no implementado", True, True)
    End Function

    ''' <summary>
    ''' Despite the set prefix this is a String Function. It writes nothing and returns Nothing.
    ''' </summary>
    Function getERP_setTipo_iva(ByVal codigo As Object, ByVal val As Object) As String
        myLog("getERP_setTipo_iva no implementado", True, True)
    End Function

    ''' <summary>
    ''' This creation Sub and the three that follow for subfamily, brand and characteristic each
    ''' take a single name and only log.
    ''' </summary>
    Sub GetERP_crearFamilia(NombreFamiliaImportar)
        myLog("GetERP_crearFamilia no implementado", True, True)
    End Sub

    Sub getERP_crearSubFamilia(NombreSubfamiliaImportar)
        myLog("getERP_crearSubFamilia no implementado", True, True)
    End Sub

    Sub getERP_crearMarca(NombreMarcaImportar)
        myLog("getERP_crearMarca no implementado", True, True)
    End Sub

    Sub getERP_crearCaracteristica(NombreCaracteristicaImportar)
        myLog("getERP_crearCaracteristica no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Runs no cleanup. Any data left by an export stays in place after the call.
    ''' </summary>
    Sub cleanupPostExport()
        myLog("cleanupPostExport no implementado", True, True)
    End Sub

    Function getERP_listatarifas() As SqlClient.SqlDataReader
        myLog("getERP_listatarifas no implementado", True, True)
    End Function

    ''' <summary>
    ''' Parameterless overload. getERP_tarifas(codigo As String) further down is chosen only when
    ''' one argument is passed, and both return Nothing.
    ''' </summary>
    Function getERP_tarifas() As SqlClient.SqlDataReader
        myLog("getERP_tarifas no implementado", True, True)
    End Function

    ''' <summary>
    ''' s is an untyped Object and unused. The country code reader is Nothing.
    ''' </summary>
    Function GetERP_codigosPaises(s) As SqlClient.SqlDataReader
        myLog("GetERP_codigosPaises no implementado", True, True)
    End Function

    Function getERP_codigosClientes(codigoew2) As SqlClient.SqlDataReader
        myLog("getERP_codigosClientes no implementado", True, True)
    End Function

    ''' <summary>
    ''' A different method from getERP_getTipo_iva: it takes no arguments and returns a reader,
    ''' which is Nothing.
    ''' </summary>
    Function getERP_tipo_iva() As SqlClient.SqlDataReader
        myLog("getERP_tipo_iva no implementado", True, True)
    End Function

    Sub GetERP_AsignamosCategoriaProd()
        myLog("GetERP_AsignamosCategoriaProd no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Logs only. No image path is stored for the brand.
    ''' </summary>
    Sub getERP_updateFotoMarca(marca As String, RutaimagenEuroWin As String)
        myLog("getERP_updateFotoMarca no implementado", True, True)
    End Sub
    Sub getERP_importarMarca(CodigoMarca As String, RutaimagenEuroWin As String, ByVal nombre As String)
        myLog("getERP_importarMarca no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns Nothing. getERP_marca2 below returns a String Nothing for a brand name.
    ''' </summary>
    Function getERP_marca(marca As String) As SqlClient.SqlDataReader
        myLog("getERP_marca no implementado", True, True)
    End Function
    Function getERP_marca2(ByVal nombre As String) As String
        myLog("getERP_marca2 no implementado", True, True)
    End Function
    Function getERP_foto(marca As String) As SqlClient.SqlDataReader
        myLog("getERP_foto no implementado", True, True)
    End Function
    Function getERP_codigosMarca() As SqlClient.SqlDataReader
        myLog("getERP_codigosMarca no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo defaults to "" and is never read, so the call with or without an article code
    ''' returns Nothing.
    ''' </summary>
    Function getERP_ArticulosASubir(Optional articulo As String = "") As SqlClient.SqlDataReader
        myLog("getERP_ArticulosASubir no implementado", True, True)
    End Function
    Function getERP_TarifaPVPR() As SqlClient.SqlDataReader
        myLog("getERP_TarifaPVPR no implementado", True, True)
    End Function
    Function getERP_imagen(articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_imagen no implementado", True, True)
    End Function


    Function getERP_multiImagen(articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_multiImagen no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns Nothing, in line with the 0 that getERP_escandallos_count returns.
    ''' </summary>
    Function getERP_escandallos() As SqlClient.SqlDataReader
        myLog("getERP_escandallos no implementado", True, True)
    End Function
    Function getERP_escandallos_count() As Integer
        myLog("getERP_escandallos_count no implementado", True, True)
    End Function

    ''' <summary>
    ''' Unlike getERP_getArticuloVideosYoutube, which queries ART_FOTO, this member only logs. A
    ''' caller that needs YouTube rows must use that member.
    ''' </summary>
    Function getERP_videosYoutube(ByVal articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_videosYoutube no implementado", True, True)
    End Function

    Function getERP_pvp_pvpr(articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_pvp_pvpr no implementado", True, True)
    End Function

    ''' <summary>
    ''' id_order is a String that is never read. Every order gets the Nothing result, so a
    ''' Nothing-means-not-cancelled check treats every order as not cancelled.
    ''' </summary>
    Function getERP_comprobarPedidoCancelado(id_order As String) As SqlClient.SqlDataReader
        myLog("getERP_comprobarPedidoCancelado no implementado", True, True)
    End Function

    Function getERP_comprobarPedidoEstado(id_order As String) As SqlClient.SqlDataReader
        myLog("getERP_comprobarPedidoEstado no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo and tarifa are unused, and the reader result is Nothing.
    ''' </summary>
    Function getERP_pvp_pvpr_montaje(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_pvp_pvpr_montaje no implementado", True, True)
    End Function

    Function getERP_preciostallasycolores(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_preciostallasycolores no implementado", True, True)
    End Function

    Function getERP_tieneReservas() As SqlClient.SqlDataReader
        myLog("getERP_tieneReservas no implementado", True, True)
    End Function

    Function getERP_docAsociados(articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_docAsociados no implementado", True, True)
    End Function

    Function getERP_multiIdiomas(articulo As String, idioma As String) As SqlClient.SqlDataReader
        myLog("getERP_multiIdiomas no implementado", True, True)
    End Function

    Function getERP_ofertasVigentes(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_ofertasVigentes no implementado", True, True)
    End Function

    Function getERP_subirOfertasTallasyColores(articulo As String, tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_subirOfertasTallasyColores no implementado", True, True)
    End Function

    ''' <summary>
    ''' Four String filters, article, size, colour and tariff list, are accepted and ignored. The
    ''' result is Nothing.
    ''' </summary>
    Function getERP_comprobarOfertasVigentesTallasyColores(articulo As String, talla As String, color As String, tarifas As String) As SqlClient.SqlDataReader
        myLog("getERP_comprobarOfertasVigentesTallasyColores no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs and returns. No QR code is generated for the article and codigo pair.
    ''' </summary>
    Sub generarCodigoQR(articulo As String, codigo As String)
        myLog("generarCodigoQR no implementado", True, True)
    End Sub
    ''' <summary>
    ''' ArticuloPrecioTallaColor is a typed Boolean here, unlike the untyped one in
    ''' getERP_getArticlePvp. Both values give the same Nothing result.
    ''' </summary>
    Function geterp_getPVP(articulo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlClient.SqlDataReader
        myLog("geterp_getPVP no implementado", True, True)
    End Function


    ''' <summary>
    ''' MultiIdi, DtProductoIdiomas and X are untyped and unread. No translated text is saved.
    ''' </summary>
    Sub guardarTextosTraducidos(codigo, MultiIdi, DtProductoIdiomas, X)
        myLog("guardarTextosTraducidos no implementado", True, True)
    End Sub
    Function getErp_datosMarca(codigo) As SqlClient.SqlDataReader
        myLog("getErp_datosMarca no implementado", True, True)
    End Function
    ''' <summary>
    ''' DataGridView17 and img are passed as Object and are not touched. The Sub only logs.
    ''' </summary>
    Sub guardarImagenes2(codigo, DataGridView17, img)
        myLog("guardarImagenes2 no implementado", True, True)
    End Sub
    Sub resetItemsPvpCol()
        myLog("resetItemsPvpCol no implementado", True, True)
    End Sub
    ''' <summary>
    ''' codigo is a String and is never checked against any data.
    ''' </summary>
    Sub checkPuntoVerde(codigo As String)
        myLog("checkPuntoVerde no implementado", True, True)
    End Sub

    Sub updatePVPTarifa(valor, codigo, tarifa)
        myLog("updatePVPTarifa no implementado", True, True)
    End Sub
    ''' <summary>
    ''' All the positional Object parameters, from Nombre through codigo, are ignored. No article
    ''' fields change.
    ''' </summary>
    Sub updatePuntoVerde(Nombre, familia, subfamilia, marca, carac, tipo_iva, baja, observa, lcolor, imagen, p_importe, pverde, codigo)
        myLog("updatePuntoVerde no implementado", True, True)
    End Sub
    Sub updateIcecatImgtoArt(ByVal RutaImagenLocal As String)
        myLog("updateIcecatImgtoArt no implementado", True, True)
    End Sub
    Sub updateIcecatObservaciotoArt(ByVal Observaciones As String)
        myLog("updateIcecatObservaciotoArt no implementado", True, True)
    End Sub
    ''' <summary>
    ''' A Boolean Function with no Return yields False, so any caller branching on this result
    ''' always takes the False path.
    ''' </summary>
    Function getERP_tallasCororesreferpro() As Boolean
        myLog("getERP_tallasCororesreferpro no implementado", True, True)
    End Function
    ''' <summary>
    ''' This and the two subfamily readers that follow return Nothing.
    ''' </summary>
    Function getERP_cargarFamilias() As SqlClient.SqlDataReader
        myLog("getERP_cargarFamilias no implementado", True, True)
    End Function
    Function getERP_cargarSubFamilias() As SqlClient.SqlDataReader
        myLog("getERP_cargarSubFamilias no implementado", True, True)
    End Function
    Function getERP_cargarSubFamiliasCombo() As SqlClient.SqlDataReader
        myLog("getERP_cargarSubFamiliasCombo no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing as the adapter. Filling a customer grid from it raises
    ''' NullReferenceException in the caller.
    ''' </summary>
    Function getErp_clientesERP() As SqlClient.SqlDataAdapter
        myLog("getErp_clientesERP no implementado", True, True)
    End Function
    ''' <summary>
    ''' Tipo is untyped and never read. The adapter result is Nothing.
    ''' </summary>
    Function CargarVentanaMultiAsignaciones(Tipo) As SqlClient.SqlDataAdapter
        myLog("CargarVentanaMultiAsignaciones no implementado", True, True)
    End Function
    Function getERP_CodigoBarrasArticulo(ByVal articulo As String) As SqlClient.SqlDataReader
        myLog("getERP_CodigoBarrasArticulo no implementado", True, True)
    End Function
    Sub update_textosNuevo(ByVal texto As String)
        myLog("update_textosNuevo no implementado", True, True)
    End Sub
    Sub GetERP_insertarlineastalla_color()
        myLog("GetERP_insertarlineastalla_color no implementado", True, True)
    End Sub
    ''' <summary>
    ''' NombreTablaLineas is a String table name that is never used, so no column or table is
    ''' created.
    ''' </summary>
    Sub create_libre1_pedive(ByVal NombreTablaLineas As String)
        myLog("create_libre1_pedive no implementado", True, True)
    End Sub
    Public Sub borrarimagendelArticulo(codigo As String)
        myLog("borrarimagendelArticulo no implementado", True, True)
    End Sub

    Sub importImagendelArticulo(codigo As String, RutaimagenEurowin As String)
        myLog("importImagendelArticulo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Z is an Integer that is unread along with codigo and the image path. The Sub logs and
    ''' returns.
    ''' </summary>
    Sub importImagen2delArticulo(codigo As String, RutaimagenEurowin As String, Z As Integer)
        myLog("importImagen2delArticulo no implementado", True, True)
    End Sub
    Public Sub comprobarCamposInternet()
        myLog("comprobarCamposInternet no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Private, so only code inside this class can call it. It is the one ComboBox loader not
    ''' visible outside, and it leaves ComboBox and Sql untouched.
    ''' </summary>
    Private Sub Cargar_Combo(ComboBox As ComboBox, Sql As String)
        myLog("Cargar_Combo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' This and the family, subfamily and brand combo loaders below leave the passed ComboBox items
    ''' unchanged.
    ''' </summary>
    Sub cargar_combo_idioma(combo As ComboBox)
        myLog("cargar_combo_idioma no implementado", True, True)
    End Sub
    Sub cargar_combo_familias(combo As ComboBox)
        myLog("cargar_combo_familias no implementado", True, True)
    End Sub
    Sub cargar_combo_subfamilias(combo As ComboBox)
        myLog("cargar_combo_subfamilias no implementado", True, True)
    End Sub
    Sub cargar_combo_marcas(combo As ComboBox)
        myLog("cargar_combo_marcas no implementado", True, True)
    End Sub


    Public Sub actualizarImagenIceCat(articulo, RutaImagenLocal)
        myLog("actualizarImagenIceCat no implementado", True, True)
    End Sub
    Public Sub actualizarImagenDetallesIceCat(articulo, Observaciones, Nombre)
        myLog("actualizarImagenDetallesIceCat no implementado", True, True)
    End Sub
    ''' <summary>
    ''' name is an untyped ByVal Object, and the adapter result is Nothing.
    ''' </summary>
    Public Function getERP_LlistarMovimientos(ByVal name) As SqlClient.SqlDataAdapter
        myLog("getERP_LlistarMovimientos no implementado", True, True)
    End Function
    ''' <summary>
    ''' Integer Function with no Return, so the code length it reports is always 0.
    ''' </summary>
    Public Function getERP_getLongitudCodigoCliente() As Integer
        myLog("getERP_getLongitudCodigoCliente no implementado", True, True)
    End Function
    Public Sub getERP_limpiarDatosMovimientos(TablaArticulos, baja)
        myLog("getERP_limpiarDatosMovimientos no implementado", True, True)
    End Sub
    ''' <summary>
    ''' No As clause on the Function, so under Option Strict Off the return type is Object and the
    ''' value is Nothing. ArticuloLocalizar defaults to "".
    ''' </summary>
    Function TextoInstruccionDataTable(NodoSeleccionado As String, tipo As Integer, Optional ArticuloLocalizar As String = "")
        myLog("TextoInstruccionDataTable no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing as the String count. Nothing = "0" is False in VB, so a caller comparing it
    ''' with "0" will not see zero.
    ''' </summary>
    Function ContarElementosCategoria(NodoSeleccionado As String) As String
        myLog("ContarElementosCategoria no implementado", True, True)
    End Function
    Function EncontrarCliente(ByVal codigo As String) As String
        myLog("EncontrarCliente no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs only. No price values are imported.
    ''' </summary>
    Sub importMulticamPVP()
        myLog("importMulticamPVP no implementado", True, True)
    End Sub

    Function getErp_mcampos() As SqlClient.SqlDataReader
        myLog("getErp_mcampos no implementado", True, True)
    End Function

    Function getErp_getmcamposNombre(codigo) As String
        myLog("getErp_getmcamposNombre no implementado", True, True)
    End Function

    Function getErp_mcampos2() As SqlClient.SqlDataAdapter
        myLog("getErp_mcampos2 no implementado", True, True)
    End Function

    ''' <summary>
    ''' Boolean result False for every Articulo. A caller that creates an article when this returns
    ''' False goes down that path each time.
    ''' </summary>
    Function getErp_existeArticulo(Articulo) As Boolean
        myLog("getErp_existeArticulo no implementado", True, True)
    End Function

    ''' <summary>
    ''' Returns False for every Campo value.
    ''' </summary>
    Function getErp_existeCampo(Campo) As Boolean
        myLog("getErp_existeCampo no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo, campo and valor are discarded, so no field value is inserted.
    ''' </summary>
    Sub getErp_insertarCampoArticulo(articulo, campo, valor)
        myLog("getErp_insertarCampoArticulo no implementado", True, True)
    End Sub

    Function barrasDataTable(almacen, barras) As SqlClient.SqlDataAdapter
        myLog("barrasDataTable no implementado", True, True)
    End Function

    ''' <summary>
    ''' familia, subfamilia, marca and dataGridView18 are untyped and unread. The export adapter is
    ''' Nothing.
    ''' </summary>
    Function exportarArticulosDataTable(familia, subfamilia, marca, dataGridView18) As SqlClient.SqlDataAdapter
        myLog("exportarArticulosDataTable no implementado", True, True)
    End Function

    ''' <summary>
    ''' CodigoNuevo and CodigoViejo are accepted but no colour codes change. recodificarTallas on
    ''' the next member does the same for sizes.
    ''' </summary>
    Sub recodificarColores(CodigoNuevo, CodigoViejo)
        myLog("recodificarColores no implementado", True, True)
    End Sub
    Sub recodificarTallas(CodigoNuevo, CodigoViejo)
        myLog("recodificarTallas no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Feature identifiers and values are received as Object and discarded.
    ''' </summary>
    Sub comandoIceCat(Id_product, CategoryFeature_ID, CategoryFeatureGroup_ID, Feature_ID, Value, Presentation_Value)
        myLog("comandoIceCat no implementado", True, True)
    End Sub
    ''' <summary>
    ''' None of the product attributes passed in, from Id_product to HighPic, is stored.
    ''' </summary>
    Sub insertarCaractIceCat(Id_product, Category, Name, Prod_id, Title, Suplier_Id, ShortSummaryDescription, LongSummaryDescription, ReleaseDate, EAN, HighPic)
        myLog("insertarCaractIceCat no implementado", True, True)
    End Sub
    Sub importCaractIceCat(Name, LowPic, Description, Category_ID, ParentCategory)
        myLog("importCaractIceCat no implementado", True, True)
    End Sub
    Sub insertarGrupoCaractIceCat(Name, LowPic, Description, Category_ID, ParentCategory, CategoryFeatureGroup_id, FeatureGroup_id)
        myLog("insertarGrupoCaractIceCat no implementado", True, True)
    End Sub
    Sub insertarFeatureCaractIceCat(Name, Description, Category_ID, ParentCategory, CategoryFeatureGroup_id, CategoryFeature_ID, FeatureGroup_id, ID_Medida, ID, Sign)
        myLog("insertarFeatureCaractIceCat no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns Nothing as the next line number for article images. Converting it with CInt gives 0.
    ''' </summary>
    Function getErp_NumNuevaLineaArt_foto(articulo As String) As String
        myLog("getErp_NumNuevaLineaArt_foto no implementado", True, True)
    End Function
    Sub getErp_Insertararticulo_barra_pvp_multicam(codigo As String, nombre As String)
        myLog("getErp_Insertararticulo_barra_pvp_multicam no implementado", True, True)
    End Sub
    Sub insertarRestricioCaractIceCat(ID, RestrictedValue)
        myLog("insertarRestricioCaractIceCat no implementado", True, True)
    End Sub
    Sub updateRestricioCaractIceCat(imagen, name, text)
        myLog("updateRestricioCaractIceCat no implementado", True, True)
    End Sub

    ''' <summary>
    ''' EmpresaPedidos is unread, and the fixed customer code is Nothing.
    ''' </summary>
    Function getErp_clienteFijo(EmpresaPedidos As String) As String
        myLog("getErp_clienteFijo no implementado", True, True)
    End Function

    Function getErp_clienteValor(cliente As String, valor As String) As String
        myLog("getErp_clienteValor no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo and valor are both unused. The String result is Nothing.
    ''' </summary>
    Function getErp_articuloValor(articulo As String, valor As String) As String
        myLog("getErp_articuloValor no implementado", True, True)
    End Function

    Public Function getErp_art_Familia_cuenta(articulo As String) As SqlClient.SqlDataReader
        myLog("getErp_art_Familia_cuenta no implementado", True, True)
    End Function

    Function getErp_articulos(articulo As String) As SqlClient.SqlDataReader
        myLog("getErp_articulos no implementado", True, True)
    End Function

    ''' <summary>
    ''' One-argument overload of getERP_tarifas. VB names are case-insensitive, so the log text's
    ''' getErp_tarifas spelling refers to the same method group, and this overload returns Nothing.
    ''' </summary>
    Function getERP_tarifas(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_tarifas no implementado", True, True)
    End Function

    Function getErp_stock() As SqlClient.SqlDataReader
        myLog("getErp_stock no implementado", True, True)
    End Function

    ''' <summary>
    ''' color is an untyped Object. A String argument binds to the String overload at
    ''' getErp_colores(codigo As String), while other argument types such as Integer widen to Object
    ''' and land here. Both overloads return Nothing.
    ''' </summary>
    Function getErp_colores(color) As SqlClient.SqlDataReader
        myLog("getErp_colores no implementado", True, True)
    End Function


    Function getErp_barras(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_barras no implementado", True, True)
    End Function

    ''' <summary>
    ''' Logs only. Barcodes for codigo are not removed, so calling insertBarras next does not start
    ''' from an empty set.
    ''' </summary>
    Public Sub delBarras(codigo As String)
        myLog("delBarras no implementado", True, True)
    End Sub

    ''' <summary>
    ''' unidades is a String and is never converted. No barcode row is written.
    ''' </summary>
    Sub insertBarras(codigo As String, barras As String, unidades As String)
        myLog("insertBarras no implementado", True, True)
    End Sub

    Function getErp_tallas(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_tallas no implementado", True, True)
    End Function

    ''' <summary>
    ''' String overload of getErp_colores, picked for String arguments. It returns Nothing like the
    ''' Object version.
    ''' </summary>
    Function getErp_colores(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_colores no implementado", True, True)
    End Function

    Sub guardarMantenimientos(nombre As String, imagen As String, codigo As String)
        myLog("guardarMantenimientos no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Returns Nothing for any codigo.
    ''' </summary>
    Function getErp_TyCparaStock(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_TyCparaStock no implementado", True, True)
    End Function

    Function getErp_ImagenesyDocs(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_ImagenesyDocs no implementado", True, True)
    End Function

    Function getErp_IcecatReemplazarProductoLista(ean As String) As SqlClient.SqlDataReader
        myLog("getErp_IcecatReemplazarProductoLista no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo, title and definicion are ignored, and no product data is replaced.
    ''' </summary>
    Sub getERP_replaceIceCatProducto(articulo As String, title As String, definicion As String)
        myLog("getERP_replaceIceCatProducto no implementado", True, True)
    End Sub

    Sub getErp_insertIceCat(nodename As String, nodetext As String)
        myLog("getErp_insertIceCat no implementado", True, True)
    End Sub

    Function iceCatProductDataset() As SqlClient.SqlDataAdapter
        myLog("iceCatProductDataset no implementado", True, True)
    End Function

    ''' <summary>
    ''' Eight untyped filters are accepted. The adapter is Nothing, and exportarExcelBaja below has
    ''' the identical signature and result.
    ''' </summary>
    Function exportarExcelalta(familia, subfamilia, marca, filtrarmulticam, proveedor, tarifa, idioma, almacen) As SqlClient.SqlDataAdapter
        myLog("exportarExcelalta no implementado", True, True)
    End Function

    Function exportarExcelBaja(familia, subfamilia, marca, filtrarmulticam, proveedor, tarifa, idioma, almacen) As SqlClient.SqlDataAdapter
        myLog("exportarExcelBaja no implementado", True, True)
    End Function

    ''' <summary>
    ''' val is a String and is never read. No preparation takes place, so later IceCat members see
    ''' no changed state.
    ''' </summary>
    Sub iceCat_prepare(val As String)
        myLog("iceCat_prepare no implementado", True, True)
    End Sub

    Sub getErp_delIceCat(nodename As String, nodetext As String)
        myLog("getErp_delIceCat no implementado", True, True)
    End Sub

    ''' <summary>
    ''' MultiIdi and codigo are unused. The adapter is Nothing.
    ''' </summary>
    Function getErp_IdiomaArticulos(MultiIdi As String, codigo As String) As SqlClient.SqlDataAdapter
        myLog("getErp_IdiomaArticulos no implementado", True, True)
    End Function


    Function getErp_art_Iva(ByVal articulo As String) As SqlClient.SqlDataReader
        myLog("getErp_art_Iva no implementado", True, True)
    End Function


    ''' <summary>
    ''' No parameters. The String result is Nothing, which compares equal to "" under VB string
    ''' rules.
    ''' </summary>
    Function getErp_Iva_inc() As String
        myLog("getErp_Iva_inc no implementado", True, True)
    End Function

    ''' <summary>
    ''' articulo, definicion and tipo_IVA are strings that are never written, so no article is
    ''' created.
    ''' </summary>
    Sub crear_Articulo(ByVal articulo As String, ByVal definicion As String, ByVal tipo_IVA As String)
        myLog("crear_Articulo no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The five String keys that identify the order and line table are unused. No escandallo lines
    ''' are reset.
    ''' </summary>
    Sub resetEscandallos(ByVal NombreTablaLineas As String, ByVal articulo As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        myLog("resetEscandallos no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Takes a long list of ByVal String order-line fields, so numeric values such as unidades or
    ''' precio arrive as text. None of them is written.
    ''' </summary>
    Sub Insertar_linea_Pedido_Escandallos(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("Insertar_linea_Pedido_Escandallos no implementado", True, True)
    End Sub

    ''' <summary>
    ''' product_reference is a Boolean and product_quantity an Integer. Neither changes the outcome,
    ''' and no pack lines are inserted.
    ''' </summary>
    Sub InsertarArticuloConPack(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("InsertarArticuloConPack no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Same parameter list as InsertarArticuloConPack. It also only logs.
    ''' </summary>
    Sub InsertarArticuloConEscandallo(ByVal product_reference As Boolean, ByVal product_quantity As Integer, ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal CodigoCombinacionMontaje As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String)
        myLog("InsertarArticuloConEscandallo no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Adds marca at the end compared with the escandallo variant. Positional callers must keep
    ''' that last slot, but the values are never used.
    ''' </summary>
    Sub Insertar_linea_Pedido(ByVal NombreTablaLineas As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal articulo As String, ByVal definicion As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal talla As String, ByVal color As String, ByVal unidades As String, ByVal dto1 As String, ByVal dto2 As String, ByVal precio As String, ByVal importe As String, ByVal tipo_iva As String, ByVal precioiva As String, ByVal importeiva As String, ByVal clientepedido As String, ByVal cuenta As String, ByVal familia As String, ByVal peso As String, ByVal FechaPedidoSinHora As String, ByVal PVerdeEcotax As String, ByVal Coste As String, ByVal marca As String)
        myLog("Insertar_linea_Pedido no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The parameters are untyped ByVal Object, and iteration defaults to 0. Passing any iteration
    ''' count produces the same single log call.
    ''' </summary>
    Public Sub InsertarNotaPedido(ByVal NombreTablaLineas, ByVal EmpresaPedidos, ByVal SeriePedidos, ByVal NumeroPedido, ByVal clientepedido, ByVal NombreCampoPredivIva, ByVal NombreCampoImpdivIva, ByVal texto, Optional iteration = 0)
        myLog("InsertarNotaPedido no implementado", True, True)
    End Sub

    ''' <summary>
    ''' GrupoEmpresa is a String and is never read. The fiscal year reader is Nothing.
    ''' </summary>
    Function getErp_recuperar_Ejercicios(ByVal GrupoEmpresa As String) As SqlClient.SqlDataReader
        myLog("getErp_recuperar_Ejercicios no implementado", True, True)
    End Function

    Function IcecatCategoriasCaracteristicas() As SqlClient.SqlDataAdapter
        myLog("IcecatCategoriasCaracteristicas no implementado", True, True)
    End Function
    Function IcecatGroupCategoriasCaracteristicas() As SqlClient.SqlDataAdapter
        myLog("IcecatGroupCategoriasCaracteristicas no implementado", True, True)
    End Function
    Function IcecatFeatureCategoriasCaracteristicas() As SqlClient.SqlDataAdapter
        myLog("IcecatFeatureCategoriasCaracteristicas no implementado", True, True)
    End Function
    ''' <summary>
    ''' Two overloads share this name. A call with two arguments can only reach this one, and either
    ''' overload returns Nothing.
    ''' </summary>
    Function IcecatBuscarCaracteristicas(ByVal name As String, Optional name2 As String = "") As SqlClient.SqlDataAdapter
        myLog("IcecatBuscarCaracteristicas no implementado", True, True)
    End Function
    Function IcecatBuscarCaracteristicas(ByVal name As String) As SqlClient.SqlDataAdapter
        myLog("IcecatBuscarCaracteristicas no implementado", True, True)
    End Function


    ''' <summary>
    ''' getErp_diasEntrega3, getERP_diasentrega and getErp_diasEntrega2 each return Nothing as a
    ''' String for any argument.
    ''' </summary>
    Function getErp_diasEntrega3(EmpresaPedidos As String) As String
        myLog("getErp_diasEntrega3 no implementado", True, True)
    End Function

    Function getERP_diasentrega(ByVal articulo As String) As String
        myLog("getERP_diasentrega no implementado", True, True)
    End Function
    Function getTarifasList() As SqlClient.SqlDataAdapter
        myLog("getTarifasList no implementado", True, True)
    End Function

    Function getERP_tarifasDatatable() As SqlClient.SqlDataAdapter
        myLog("getERP_tarifasDatatable no implementado", True, True)
    End Function

    Function getERP_montajesDatatable() As SqlClient.SqlDataAdapter
        myLog("getERP_montajesDatatable no implementado", True, True)
    End Function

    ''' <summary>
    ''' Takes no arguments, and the String result is Nothing, as it is for the sales account
    ''' function on the next member.
    ''' </summary>
    Function getERP_cuentaContableCompra() As String
        myLog("getERP_cuentaContableCompra no implementado", True, True)
    End Function

    Function getERP_cuentaContableVenta() As String
        myLog("getERP_cuentaContableVenta no implementado", True, True)
    End Function
    Function getERP_empresaStock() As String
        myLog("getERP_empresaStock no implementado", True, True)
    End Function

    ''' <summary>
    ''' TextoFiltrado is untyped and never applied as a filter. The adapter is Nothing.
    ''' </summary>
    Function getBuscarArticulosDatatable(TextoFiltrado) As SqlClient.SqlDataAdapter
        myLog("getBuscarArticulosDatatable no implementado", True, True)
    End Function

    Function getIdiomasDatatable() As SqlClient.SqlDataAdapter
        myLog("getIdiomasDatatable no implementado", True, True)
    End Function


    Function getERP_ProductosCategoriasDatatable() As SqlClient.SqlDataAdapter
        myLog("getERP_ProductosCategoriasDatatable no implementado", True, True)
    End Function

    Sub asignarAnchosColumnasyVariablesComunes()
        myLog("asignarAnchosColumnasyVariablesComunes no implementado", True, True)
    End Sub

    Function getSubfamiliasMontajes(ByVal articulo As String) As SqlClient.SqlDataAdapter
        myLog("getSubfamiliasMontajes no implementado", True, True)
    End Function

    Function getAtributosMontajes(ByVal articulo As String, ByVal subfamiliamontajeart As String) As SqlClient.SqlDataAdapter
        myLog("getAtributosMontajes no implementado", True, True)
    End Function

    Function getCamposAdicionales() As SqlClient.SqlDataAdapter
        myLog("getCamposAdicionales no implementado", True, True)
    End Function

    Function getFamiliasDatatable() As SqlClient.SqlDataAdapter
        myLog("getFamiliasDatatable no implementado", True, True)
    End Function
    Function getOtrosCamposDatatable() As SqlClient.SqlDataAdapter
        myLog("getOtrosCamposDatatable no implementado", True, True)
    End Function

    Function getIdiomasOtrosCamposDatatable() As SqlClient.SqlDataAdapter
        myLog("getIdiomasOtrosCamposDatatable no implementado", True, True)
    End Function
    ''' <summary>
    ''' ListaTablas is a String that is never split. The backup list adapter is Nothing.
    ''' </summary>
    Function getBackupsListDatatable(ListaTablas As String) As SqlClient.SqlDataAdapter
        myLog("getBackupsListDatatable no implementado", True, True)
    End Function

    Function getBackupsCamposListDatatable(tablename As String) As SqlClient.SqlDataAdapter
        myLog("getBackupsCamposListDatatable no implementado", True, True)
    End Function

    ''' <summary>
    ''' tabla is unread and no query runs, so every table name gives Nothing.
    ''' </summary>
    Function getContenidoTabla(ByVal tabla As String) As SqlClient.SqlDataReader
        myLog("getContenidoTabla no implementado", True, True)
    End Function

    ''' <summary>
    ''' Checkeado and the three names are untyped and ignored. No IceCat feature is switched on or
    ''' off.
    ''' </summary>
    Sub icecatActivateFeature(Checkeado, name1, name2, nodename)
        myLog("icecatActivateFeature no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The DataTable is received ByVal, which passes the reference. The Sub never touches it, so
    ''' its rows stay as they were.
    ''' </summary>
    Sub relacionarIDProductos(ByVal DtArticulos As DataTable)
        myLog("relacionarIDProductos no implementado", True, True)
    End Sub
    Sub relacionarTax_id(ByVal DtIdTax As DataTable)
        myLog("relacionarTax_id no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Integer Function with no Return, so the prepared row count it reports is 0.
    ''' </summary>
    Function prepararTablaArticulosaSubir() As Integer
        myLog("prepararTablaArticulosaSubir no implementado", True, True)

    End Function

    ''' <summary>
    ''' Takes no parameters and prepares nothing.
    ''' </summary>
    Sub PrepareERP()
        myLog("PrepareERP no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Returns Nothing as a String. No EAN row is created for articulo and Ean13.
    ''' </summary>
    Function createArticuloEAN(ByVal articulo As String, ByVal Ean13 As String) As String
        myLog("createArticuloEAN no implementado", True, True)
    End Function

    Function getErp_TablagestionPedidos(Ejercicio As String) As String
        myLog("getErp_TablagestionPedidos no implementado", True, True)
    End Function

    Sub insertarArticuloPortes(ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal clientePedido As String, ByVal fechaPedidoSinHora As String, ByVal IvaPrestashop As String, ByVal Articulo As String, ByVal Definicion As String, ByVal Coste As String, ByVal Precio As String, ByVal PrecioIva As String, ByVal Importe As String, ByVal ImporteIva As String, ByVal Dto1 As String, ByVal cuenta As String, ByVal familia As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        myLog("insertarArticuloPortes no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Boolean Function with no Return, so every order lookup reports False.
    ''' </summary>
    Function existePedido(NombreTablaPedidos, NumeroPedido, SeriePedidos, EmpresaPedidos) As Boolean
        myLog("existePedido no implementado", True, True)
    End Function

    Sub insertarPortesPedidoVenta(Cliente, TipoIvaPortesPedidos, Importe, Iva_Inc, TipoPortes_pedidos, EmpresaPedidos, SeriePedidos, NumeroPedido)
        myLog("insertarPortesPedidoVenta no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Single Function with no Return, so the stock figure is 0 for any article, size, colour and
    ''' warehouse. A check such as stock &gt; 0 is always False.
    ''' </summary>
    Function ComprobarStock(ByVal Articulo As String, ByVal Talla As String, ByVal Color As String, Almacen As String) As Single
        myLog("ComprobarStock no implementado", True, True)
    End Function

    Function obtenerTodosClientesGestion() As SqlClient.SqlDataAdapter
        myLog("obtenerTodosClientesGestion no implementado", True, True)
    End Function

    ''' <summary>
    ''' idclienteerp defaults to Nothing. The function returns the default of DatosClienteGestion
    ''' regardless of email or tax-ID list.
    ''' </summary>
    Function ObtenerClienteGestion(ByVal EmailCliente As String, ByVal ListadoCifsCliente As String, Optional idclienteerp As String = Nothing) As DatosClienteGestion
        myLog("ObtenerClienteGestion no implementado", True, True)
    End Function

    ''' <summary>
    ''' No As clause, so the return is Object and its value Nothing. All the address parts are
    ''' unused.
    ''' </summary>
    Public Function getERP_getEnv_Cli(ClientePedido As String, AliasDireccion As String, Nombre As String, DireccionTotal As String, Direccion1 As String, Poblacion As String, CodPost As String, Provincia As String, ProvinciaPais As String)
        myLog("getERP_getEnv_Cli no implementado", True, True)
    End Function

    ''' <summary>
    ''' Fourteen String header fields are received and none is written. No order header is inserted.
    ''' </summary>
    Sub getERP_insertPedive(ByVal EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, ClientePedido As String, FechaPedidoSinHora As String, FechaEntregaSinHora As String, TotalBasePedidoConPortes As String, Peso As String, Observacio As String, Fpag As String, Env_Cli As String, DtoPP As String, Nota As String, Cancelado As String)
        myLog("getERP_insertPedive no implementado", True, True)
    End Sub

    ''' <summary>
    ''' NombreTablaCabeceras, campo and valor are not used to build any update. The order header
    ''' stays as it was.
    ''' </summary>
    Sub getERP_actualizarCampoPedido(NombreTablaCabeceras As String, campo As String, valor As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarCampoPedido no implementado", True, True)
    End Sub

    Sub getERP_actualizarOperarioPedido(NombreTablaCabeceras As String, OperarioPedidos As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarOperarioPedido no implementado", True, True)
    End Sub
    Sub getERP_actualizarNumPedidoAmazon(NombreTablaCabeceras As String, mp_order_id As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarNumPedidoAmazon no implementado", True, True)
    End Sub
    Sub getERP_actualizarHoraCabecera(NombreTablaCabeceras As String, FechaPedido As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarHoraCabecera no implementado", True, True)
    End Sub

    ''' <summary>
    ''' FechaEntregaSinHora is a String and is never parsed or written to any line.
    ''' </summary>
    Sub getERP_actualizarEntregaLinea(NombreTablaLineas As String, FechaEntregaSinHora As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String)
        myLog("getERP_actualizarEntregaLinea no implementado", True, True)
    End Sub


    ''' <summary>
    ''' linea and sMensaje are Strings that are never inserted. No comment line is added to the
    ''' order.
    ''' </summary>
    Sub getERP_insertarComentarios(NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, linea As String, sMensaje As String, FechaPedidoSinHora As String)
        myLog("getERP_insertarComentarios no implementado", True, True)
    End Sub

    Sub comprobar_pvpymulticam()
        myLog("comprobar_pvpymulticam no implementado", True, True)
    End Sub

    Sub guardarEmailEnviadoEnAlbaran(MensajeEkomiEnviado As Boolean, EmpresaAlbaran As String, LetraAlbaran As String, NumeroAlbaran As String)
        myLog("guardarEmailEnviadoEnAlbaran no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Receives the address and contact fields of an order as positional Strings. This method and
    ''' insertarDireccionClienteContado below both only log.
    ''' </summary>
    Sub insertarDireccionClienteElectroTpv(Nombre As String, cif As String, DireccionTotal As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, ClientePedido As String, FechaPedidoSinHora As String, AliasDireccion As String, Telefono As String, CodPost As String, Poblacion As String, Provincia As String, CodigoPais As String, Mobil As String, EmailCliente As String)
        myLog("insertarDireccionClienteElectroTpv no implementado", True, True)
    End Sub

    Sub insertarDireccionClienteContado(Nombre As String, cif As String, DireccionTotal As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, ClientePedido As String, FechaPedidoSinHora As String, AliasDireccion As String, Telefono As String, CodPost As String, Poblacion As String, Provincia As String, CodigoPais As String, Mobil As String, EmailCliente As String)
        myLog("insertarDireccionClienteContado no implementado", True, True)
    End Sub

    Sub actualizarClienteCIF(CifCliente As String, Cliente As String)
        myLog("actualizarClienteCIF no implementado", True, True)
    End Sub

    ''' <summary>
    ''' NumeroLinea and FechaNacimiento are Strings and are never converted or stored. No address
    ''' changes.
    ''' </summary>
    Sub actualizarClienteDireccion(Cliente As String, DireccionClienteTotal As String, PoblacionCliente As String, CodpostCliente As String, ProvinciaCliente As String, CodigoPaisCliente As String, DireccionCliente1 As String, ProvinciaPaisCliente As String, TelefonoCliente As String, NombreDireccionCliente As String, AliasDireccionCliente As String, mobilCliente As String, NumeroLinea As String, FechaNacimiento As String)
        myLog("actualizarClienteDireccion no implementado", True, True)
    End Sub

    Sub mantenimientoPostCrearCliente()
        myLog("mantenimientoPostCrearCliente no implementado", True, True)
    End Sub
    ''' <summary>
    ''' OpcionNewsletter is an Integer whose value has no effect, so every option gives the same
    ''' single log call.
    ''' </summary>
    Sub actualizarClienteERPNewsletter(OpcionNewsletter As Integer, cliente As String, NombreCliente As String, EmailCliente As String)
        myLog("actualizarClienteERPNewsletter no implementado", True, True)
    End Sub

    ''' <summary>
    ''' No As clause, so the Function returns Object Nothing. No customer is created for the given
    ''' name and email.
    ''' </summary>
    Function crearClienteERP(ByVal NombreCliente, ByVal EmailCliente)
        myLog("crearClienteERP no implementado", True, True)
    End Function


    Sub getERP_insertarRecargoPedido(total_wrapping As String, Definicion As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, ClientePedido As String, FechaPedidoSinHora As String)
        myLog("getERP_insertarRecargoPedido no implementado", True, True)
    End Sub
    ''' <summary>
    ''' NombreFpag is a String that is never looked up. The payment code returned is Nothing.
    ''' </summary>
    Function updateFpag(NombreFpag As String) As String
        myLog("updateFpag no implementado", True, True)
    End Function

    Sub getERP_insertarDescuentoTotalPedido(ClientePedido As String, NombreTablaLineas As String, EmpresaPedidos As String, SeriePedidos As String, NumeroPedido As String, NombreCampoPredivIva As String, NombreCampoImpdivIva As String, FechaPedidoSinHora As String)
        myLog("getERP_insertarDescuentoTotalPedido no implementado", True, True)
    End Sub
    ''' <summary>
    ''' force defaults to False and is never read. Passing True behaves exactly like the default.
    ''' </summary>
    Sub crearEstructuras(Optional force As Boolean = False)
        myLog("crearEstructuras no implementado", True, True)
    End Sub
    ''' <summary>
    ''' id is a String and newVal a Boolean. Both are unused and no menu flag changes.
    ''' </summary>
    Sub UpdateCategoryMenu(id As String, newVal As Boolean)
        myLog("UpdateCategoryMenu no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Logs only. No size and colour combination is created.
    ''' </summary>
    Sub crear_Articulo_talla_color(ByVal articulo As String, ByVal talla As String, ByVal color As String, ByVal empresapedidos As String)
        myLog("crear_Articulo_talla_color no implementado", True, True)
    End Sub

    Function getERP_multicamListaValores(campo As String) As SqlClient.SqlDataReader
        myLog("getERP_multicamListaValores no implementado", True, True)
    End Function

    Function getERP_multicam(ByVal codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_multicam no implementado", True, True)
    End Function
    ''' <summary>
    ''' valor, codigo and campo are Strings that are never written.
    ''' </summary>
    Sub updateERP_multicam(valor As String, codigo As String, campo As String)
        myLog("updateERP_multicam no implementado", True, True)
    End Sub
    Function getERP_GetTarifasTallayColor(codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_GetTarifasTallayColor no implementado", True, True)
    End Function

    Function getERP_GetPrecioMaxTallayColor(ByVal codigo As String) As SqlClient.SqlDataReader
        myLog("getERP_GetPrecioMaxTallayColor no implementado", True, True)
    End Function

    Function getERP_tarifaPVPRWeb() As SqlClient.SqlDataReader
        myLog("getERP_tarifaPVPRWeb no implementado", True, True)
    End Function

    ''' <summary>
    ''' ArticuloPrecioTallaColor is a typed Boolean. The result is Nothing for any article and
    ''' tariff.
    ''' </summary>
    Function getERP_getTarifaWeb(codigo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlClient.SqlDataReader
        myLog("getERP_getTarifaWeb no implementado", True, True)
    End Function

    Function getERP_destacados() As SqlClient.SqlDataReader
        myLog("getERP_destacados no implementado", True, True)
    End Function

    Function getErp_Ofertas(codigo As String) As SqlClient.SqlDataReader
        myLog("getErp_Ofertas no implementado", True, True)
    End Function
    Function getErp_Descuentos(codigo As String) As SqlClient.SqlDataAdapter
        myLog("getErp_Descuentos no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing as a DataTable. Iterating its Rows in the caller raises
    ''' NullReferenceException.
    ''' </summary>
    Function getERP_tablaDescuentosCliente(ListaClientesWeb, ListaProductosWeb) As DataTable
        myLog("getERP_tablaDescuentosCliente no implementado", True, True)
    End Function

    ''' <summary>
    ''' client defaults to "" and is never used as a filter. DescuentosClienteLin_desc below also
    ''' has unused optional client and articulo defaults.
    ''' </summary>
    Function DescuentosClienteGeneral(Optional client As String = "") As SqlClient.SqlDataAdapter
        myLog("DescuentosClienteGeneral no implementado", True, True)
    End Function

    Function DescuentosClienteLin_desc(Optional client As String = "", Optional articulo As String = "") As SqlClient.SqlDataAdapter
        myLog("DescuentosClienteLin_desc no implementado", True, True)
    End Function

    Function getERP_tieneDescuentos(codigo As String, tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_tieneDescuentos no implementado", True, True)
    End Function
    Function getERP_Cat() As SqlClient.SqlDataReader
        myLog("getERP_Cat no implementado", True, True)
    End Function

    Function getERP_StockNumerosSerie() As SqlClient.SqlDataReader
        myLog("getERP_StockNumerosSerie no implementado", True, True)
    End Function
    Function getERP_TallasyColores() As SqlClient.SqlDataReader
        myLog("getERP_TallasyColores no implementado", True, True)
    End Function
    ''' <summary>
    ''' Parameterless overload. The next member takes articulo and codigobarras, the argument count
    ''' selects between them, and both return Nothing.
    ''' </summary>
    Function getERP_caracteristicas() As SqlClient.SqlDataReader
        myLog("getERP_caracteristicas no implementado", True, True)
    End Function
    Function getERP_caracteristicas(articulo As String, codigobarras As String) As SqlClient.SqlDataReader
        myLog("getERP_caracteristicas no implementado", True, True)
    End Function

    ''' <summary>
    ''' EmpresaPedidos is unread, and the cash customer code is Nothing.
    ''' </summary>
    Function getErp_clienteContado(ByVal EmpresaPedidos As String) As String
        myLog("getErp_clienteContado no implementado", True, True)
    End Function

    Function getERP_Categorias() As SqlClient.SqlDataReader
        myLog("getERP_Categorias no implementado", True, True)
    End Function
    Function getErp_diasEntrega2(EmpresaPedidos As String) As String
        myLog("getErp_diasEntrega2 no implementado", True, True)
    End Function

    Function getTallasyColores(ByVal articulo As String) As SqlClient.SqlDataAdapter
        myLog("getTallasyColores no implementado", True, True)
    End Function
    ''' <summary>
    ''' This member and the three that follow it each return Nothing as a String.
    ''' </summary>
    Function recuperarEjercicio() As String
        myLog("recuperarEjercicio no implementado", True, True)
    End Function

    Function recuperarGestion() As String
        myLog("recuperarGestion no implementado", True, True)
    End Function

    Function recuperarLotes() As String
        myLog("recuperarLotes no implementado", True, True)
    End Function

    Function recuperarMultiIdi() As String
        myLog("recuperarMultiIdi no implementado", True, True)
    End Function

    ''' <summary>
    ''' PaisCliente and LetraPaisCliente are Strings that are never compared, so the country code is
    ''' Nothing.
    ''' </summary>
    Function getCodigoPais(ByVal PaisCliente As String, ByVal LetraPaisCliente As String) As String
        myLog("getCodigoPais no implementado", True, True)
    End Function

    ''' <summary>
    ''' myRows is a DataGridViewRowCollection that is never enumerated. No configuration is saved.
    ''' </summary>
    Public Sub guardarConfiguracionCamposAdicionales(myRows As DataGridViewRowCollection)
        myLog("guardarConfiguracionCamposAdicionales no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Each ComboBox parameter is untyped and therefore Object. Passing controls in a different
    ''' order produces no compiler error, and their item lists are left unchanged.
    ''' </summary>
    Sub cargarComboBox(ComboBox1, ComboBox9, ComboBox31, ComboBox14, ComboBox2, ComboBox3, ComboBox4, ComboBox64, ComboBox61, ComboBox62, ComboBox16, ComboBox17, ComboBox18, ComboBox25, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox32, ComboBox42, ComboBox47, ComboBox33, ComboBox34, ComboBox35, ComboBox36, ComboBox38, ComboBox37, ComboBox41, ComboBox15)
        myLog("cargarComboBox no implementado", True, True)
    End Sub

    Sub CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)
        myLog("CargarCombosCategorias no implementado", True, True)
    End Sub

    ''' <summary>
    ''' This Sub overloads the parameterless getStockLotesUbica Function. Ten arguments select this
    ''' one, and its values are discarded.
    ''' </summary>
    Sub getStockLotesUbica(ByVal Almacen, ByVal Articulo, ByVal Talla, ByVal Colorart, ByVal Ubica, ByVal Lote, ByVal Unidades, ByVal Fecha, ByVal Primera_Fecha, ByVal tipo)
        myLog("getStockLotesUbica no implementado", True, True)
    End Sub
    Sub cleanUpStockLotesUbica()
        myLog("cleanUpStockLotesUbica no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Parameterless Function overload of getStockLotesUbica. It returns Nothing, and
    ''' cleanUpStockLotesUbica on the previous member clears nothing.
    ''' </summary>
    Function getStockLotesUbica() As SqlClient.SqlDataReader
        myLog("getStockLotesUbica no implementado", True, True)
    End Function
    ''' <summary>
    ''' Returns Nothing as the adapter for order invoices.
    ''' </summary>
    Function getPedidosFactura() As SqlClient.SqlDataAdapter
        myLog("getPedidosFactura no implementado", True, True)
    End Function

End Class
