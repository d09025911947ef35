''' <summary>
''' Reads and writes the store's category, translation, configuration, scheduled-task and listing
''' tables in the Comunes database, and article data in the Gestion database. Each method builds
''' T-SQL text and passes it to the inherited execERP, getERPdata, getERPSingleValue and
''' getERPdataAdapter helpers. Most queries limit rows to the current store with
''' abs(coalesce(NumTienda,0))=Tienda_activa. TextoSQL and many inline Replace calls rewrite each
''' single quote as '+char(39)+' before text goes into a literal. Saves follow a mark-and-sweep
''' order: clear a flag (existe or seleccionado) for the store, upsert each incoming row with the
''' flag set, then delete rows still unflagged. Configuration values are cached in
''' ValoresConfiguracion, and EncontrarFiltrados turns a category's settings into the article filter
''' that getERP_ProductosCategoriasSubirOrdenadoDatatable ranks.
''' </summary>
Public Class connect_Obnovo_Database
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Passes every argument unchanged to the Connect_ERP_BBDD constructor. The class declares no
    ''' fields of its own. It works through the inherited connection helpers and shared values such
    ''' as Comunes, Gestion and Tienda_activa.
    ''' </summary>
    Public Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)
        MyBase.New(server, tabla, user, pwd, i)
    End Sub

    ''' <summary>
    ''' Prepares a value for use between single quotes in T-SQL by rewriting each quote as
    ''' '+char(39)+'. This splits the literal and rejoins it around char(39). For example, O'Neil
    ''' becomes O'+char(39)+'Neil, and inside 'O'+char(39)+'Neil' SQL Server evaluates that back to
    ''' O'Neil. The caller must still supply the surrounding quotes.
    ''' </summary>
    Private Function TextoSQL(valor As Object) As String
        ' Nothing and DBNull both come back as the empty string, so a null source value is stored
        ' as '' rather than as SQL NULL.
        If IsNothing(valor) OrElse IsDBNull(valor) Then Return ""
        Return valor.ToString.Replace("'", "'+char(39)+'")
    End Function

    ''' <summary>
    ''' Sets the image path of one category of the active store, but only while its stored image is
    ''' blank (rtrim(imagen)=''). An image already assigned is never overwritten. Both parameters
    ''' are untyped, and IdCategoria goes into the SQL unquoted, so it must be numeric text.
    ''' </summary>
    Sub updateImagenCategoria(RutaImagen, IdCategoria)
        execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set imagen='" & TextoSQL(Trim(RutaImagen)) & "' where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and rtrim(imagen)='' and id=" & IdCategoria, 4)
    End Sub

    ''' <summary>
    ''' Returns a reader over the active store's replacement pairs (texto to nuevotexto), ordered by
    ''' id. The caller owns the reader and must close it. The stored texts hold ·#· where the user
    ''' typed a space, as written by guardarPalabrasASustituir.
    ''' </summary>
    Function getERP_textosSustituir() As SqlClient.SqlDataReader
        Dim Rs As SqlClient.SqlDataReader
        Rs = getERPdata("select id,texto,nuevotexto from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by id", 0)
        Return Rs
    End Function

    ''' <summary>
    ''' The delete has no NumTienda condition, so it removes the category rows of every store, not
    ''' only those of Tienda_activa.
    ''' </summary>
    Sub delEWPrestaShopCategorias()
        execERP("delete from [" & Comunes & "].dbo.EWPrestaShopCategorias", 4)
    End Sub

    ''' <summary>
    ''' Upserts one category taken from row X of DtMysql in a single IF NOT EXISTS insert ELSE
    ''' update batch. Both branches set seleccionado=1, active=1 and Inactiva=0. They also reset
    ''' FamiliaEw, SubFamiliaEw, MarcaEw, CaracEw, AdicionalesEW, the price bounds and all sort
    ''' settings to empty or zero, so an import replaces any mapping previously set on that
    ''' category. The existence test and the update compare NumTienda exactly rather than through
    ''' abs(coalesce()).
    ''' </summary>
    Sub importarCategorias(RutaimagenEuroWin As String, DtMysql As DataTable, X As Integer)
        Dim cmd As String = "if not exists ( select * from [" & Comunes & "].dbo.EWPrestaShopCategorias where [NumTienda]=" & Tienda_activa & " and id=" & DtMysql.Rows(X)("id_category").ToString & " ) insert into [" & Comunes & "].dbo.EWPrestaShopCategorias " _
                &
                "([Id],[Padre],[Nombre],[FamiliaEw],[SubFamiliaEw],[MarcaEw],[CaracEw],[imagen],[seleccionado],[Peso],[Position],[nleft],[nright],[MetaTitulo],[MetaKeywords],[MetaDescripcion],[NumTienda],[AdicionalesEW],[PrecioDesde],[PrecioHasta],[Descripcion],[OrdenProductos],[OrdenProdAscDes],[OrdenProdCampoAdi],[OrdenProductos2],[OrdenProdAscDes2],[OrdenProdCampoAdi2],[Inactiva],[active]) " _
                &
                "values (" & DtMysql.Rows(X)("id_category").ToString & "," & DtMysql.Rows(X)("id_parent").ToString & ",'" & DtMysql.Rows(X)("name").ToString.Replace("'", "'+char(39)+'") & "','','','','','" & RutaimagenEuroWin & "',1,0," & DtMysql.Rows(X)("position").ToString & "," & DtMysql.Rows(X)("nleft").ToString & "," & DtMysql.Rows(X)("nright").ToString & ",'" & DtMysql.Rows(X)("meta_title").ToString.Replace("'", "'+char(39)+'") & "','" & DtMysql.Rows(X)("meta_keywords").ToString.Replace("'", "'+char(39)+'") & "','" & DtMysql.Rows(X)("meta_description").ToString.Replace("'", "'+char(39)+'") & "'," & Tienda_activa & ",'',0,0,'" & DtMysql.Rows(X)("description").ToString.Replace("'", "'+char(39)+'") & "',0,0,0,0,0,0,0,1) else update [" & Comunes & "].dbo.EWPrestaShopCategorias set [Padre]=" & DtMysql.Rows(X)("id_parent").ToString & ",[Nombre]='" & DtMysql.Rows(X)("name").ToString.Replace("'", "'+char(39)+'") & "'," _
                &
                "[FamiliaEw]='',[SubFamiliaEw]='',[MarcaEw]='',[CaracEw]='',[imagen]='" & RutaimagenEuroWin & "',[seleccionado]=1,[Peso]=0,[Position]=" & DtMysql.Rows(X)("position").ToString & ",[nleft]=" & DtMysql.Rows(X)("nleft").ToString & ",[nright]=" & DtMysql.Rows(X)("nright").ToString & ",[MetaTitulo]='" & DtMysql.Rows(X)("meta_title").ToString.Replace("'", "'+char(39)+'") & "',[MetaKeywords]='" & DtMysql.Rows(X)("meta_keywords").ToString.Replace("'", "'+char(39)+'") & "',[MetaDescripcion]='" & DtMysql.Rows(X)("meta_description").ToString.Replace("'", "'+char(39)+'") & "',[AdicionalesEW]='',[PrecioDesde]=0,[PrecioHasta]=0,[Descripcion]='" & DtMysql.Rows(X)("description").ToString.Replace("'", "'+char(39)+'") & "',[OrdenProductos]=0,[OrdenProdAscDes]=0,[OrdenProdCampoAdi]=0,[OrdenProductos2]=0,[OrdenProdAscDes2]=0,[OrdenProdCampoAdi2]=0,[Inactiva]=0,[active]=1 where [NumTienda]=" _
                &
                ' id_category, id_parent, position, nleft and nright are placed unquoted in the
                ' SQL, so each must hold a number; an empty value would leave a gap in the
                ' statement.
                Tienda_activa & " and id=" & DtMysql.Rows(X)("id_category").ToString
        execERP(cmd, 4)
    End Sub

    ''' <summary>
    ''' Returns the trimmed UrlInicialWeb setting of the given store, whose number is compared
    ''' exactly with NumTienda and placed unquoted. The isnull only replaces a null valor in an
    ''' existing row with 'No configurada'.
    ''' </summary>
    Function getNombreTienda(idTienda As String) As String
        Dim cmd As String = "select isnull(valor,'No configurada') as valor from [" & Comunes & "].dbo.EWPrestaShop where configuracion='UrlInicialWeb' and NumTienda=" & idTienda
        Dim ret As String = getERPSingleValue(cmd)
        Return ret.Trim
    End Function

    ''' <summary>
    ''' Counts the parent links between a category and the top by following padre until the id drops
    ''' to 1 or below. Example: category 7 has padre 3, and 3 has padre 1. Then 7 becomes 3 (depth
    ''' 1), 3 becomes 1 (depth 2), and the loop ends, returning 2. The lookup has no NumTienda
    ''' condition.
    ''' </summary>
    Function categoriaProfundidadNodo(idCategoria As String) As Integer
        Dim deep As Integer = 0
        ' idCategoria is converted implicitly to Integer, so non-numeric text throws here; an id
        ' of 1 or less returns 0 without querying.
        Dim Id As Integer = idCategoria
        ' The returned padre becomes the next id, so a top category whose padre is 0 also ends the
        ' walk after its own step.
        Do While Id > 1
            Id = getERPSingleValue("select padre from [" & Comunes & "].dbo.EWPrestaShopCategorias WHERE id='" & Id & "' ")
            deep += 1
        Loop
        Return deep
    End Function

    ''' <summary>
    ''' Returns the same id, texto and nuevotexto reader as getERP_textosSustituir, for the same
    ''' store and order; the caller must close it.
    ''' </summary>
    Function getTextosSubstituir() As SqlClient.SqlDataReader
        Return getERPdata("select id,texto,nuevotexto from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by id", 0)
    End Function

    ''' <summary>
    ''' Returns an adapter over every row of EU_AmazonFiltros, with no store condition, on the
    ''' connection from getConexioLliure(0).
    ''' </summary>
    Function getAmazonFiltros() As SqlClient.SqlDataAdapter
        Dim cmd As String = "select [id],[campo],[valorFiltrado] ,[operador],[proveedor] from [" & Comunes & "].[dbo].[EU_AmazonFiltros] "
        getAmazonFiltros = getERPdataAdapter(cmd, getConexioLliure(0))
    End Function

    Function getSubFamiliasSinAsignarDatatable() As SqlClient.SqlDataAdapter
        getSubFamiliasSinAsignarDatatable = getERPdataAdapter("select coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "')+'#@'+t1.codigo as codigo,rtrim(coalesce(t2.nombre,'0-SIN DEFINIR FAMILIA'))+'#'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo where coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "')+'#@'+t1.codigo not in (select subfamiliaew collate Modern_Spanish_CS_AI from [" & Comunes & "].dbo.EWPrestaShopCategorias) and coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "')+'#@'+t1.codigo not in (select subfamiliaew collate Modern_Spanish_CS_AI from [" & Comunes & "].dbo.EWPrestaShopMultAsign) order by nombre", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Lists families whose codigo is used as familiaew neither by any category nor by any
    ''' multi-assignment, across all stores, ordered by name.
    ''' </summary>
    Function getFamiliasSinAsignarDatatable() As SqlClient.SqlDataAdapter
        getFamiliasSinAsignarDatatable = getERPdataAdapter("select t1.codigo,t1.nombre from [" & Gestion & "].dbo.familias t1 where t1.codigo not in (select familiaew collate Modern_Spanish_CS_AI from [" & Comunes & "].dbo.EWPrestaShopCategorias) and t1.codigo not in (select familiaew collate Modern_Spanish_CS_AI from [" & Comunes & "].dbo.EWPrestaShopMultAsign) order by nombre", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Returns an adapter over the active store's extra-field translations (campo, idioma,
    ''' otrocampo, traduccion) together with the existe flag that guardarIdiomas uses for its mark
    ''' and sweep.
    ''' </summary>
    Function getIdiomasAdicionales() As SqlClient.SqlDataAdapter
        getIdiomasAdicionales = getERPdataAdapter("select campo,idioma,otrocampo,traduccion,numtienda,existe from [" & Comunes & "].dbo.EWPrestaShopAdiIdioma where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by idioma", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Chooses the display name of a feature in language nombre. A non-blank traduccion wins, then
    ''' a non-blank name. If both are blank or no row is found, RsSubir's own name is used. RsSubir
    ''' must be positioned on a row with tipo, id and name columns. The nombre parameter only
    ''' selects the language and seeds ret, which every path then overwrites.
    ''' </summary>
    Function getERP_NombreCampoTraducido(nombre As String, RsSubir As SqlClient.SqlDataReader) As String
        Dim Rs2 As SqlClient.SqlDataReader
        Dim cmd As String
        Dim ret As String = nombre
        ' For tipo 2 the feature is an extra field, and its campo code is turned into a number to
        ' compare with RsSubir id. Each of the first three characters gives its ASCII code padded
        ' to three digits, after a leading '1'. For campo 'ABC' this is '1'+'065'+'066'+'067',
        ' which abs converts to 1065066067. ascii(substring(campo,2,2)) still reads only the
        ' second character, because ascii looks at the first character of its argument.
        If RsSubir("tipo") = 2 Then
            ' The left join to mcampos supplies the field's own name as the fallback when no
            ' translation text is stored, with both sides of the join forced to
            ' Modern_Spanish_CS_AI.
            cmd = "select coalesce(t2.nombre,'') as name,coalesce(t1.traduccion,'') as traduccion from [" & Comunes & "].dbo.EWPrestaShopAdiIdioma t1 left join [" & Gestion & "].dbo.mcampos t2 on t1.otrocampo collate Modern_Spanish_CS_AI=t2.codigo "
            cmd = cmd & " collate Modern_Spanish_CS_AI where abs(coalesce(NumTienda,0))=" & Tienda_activa & " And abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,1,1))))),3)+"
            cmd = cmd & " right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,3,1))))),3))=" & RsSubir("id") & " and t1.idioma='" & TextoSQL(nombre) & "'"
        Else
            ' Any other tipo looks the feature up by numeric id in IcecatCategoryFeature. That
            ' table has no translation column, so traduccion is always '' on this path and only
            ' name can be chosen.
            cmd = "select coalesce(name,'') COLLATE MODERN_SPANISH_CS_AS as name,'' as traduccion from [" & Comunes & "].dbo.IcecatCategoryFeature where id=" & RsSubir("id")
        End If
        Rs2 = getERPdata(cmd, 0)
        ' Only the first row is used. With several matching translations, whichever row SQL Server
        ' returns first wins, because the query has no ORDER BY.
        If Rs2.Read Then
            ' A row whose name and traduccion are both blank is treated the same as no row, so
            ' RsSubir's name is kept.
            If Trim(Rs2("name")) <> "" Or Trim(Rs2("traduccion")) <> "" Then
                If Trim(Rs2("traduccion")) <> "" Then
                    ret = Trim(Rs2("traduccion"))
                Else
                    ret = Trim(Rs2("name"))
                End If
            Else
                ret = Trim(RsSubir("name"))
            End If
        Else
            ret = Trim(RsSubir("name"))
        End If
        Rs2.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Returns a reader of Presentation_value rows for one article feature in one language; the
    ''' caller must read and close it. For tipo 2 the values come from the article's multicam
    ''' entries for the extra field whose encoded campo equals feature_id, using the same ASCII
    ''' encoding as getERP_NombreCampoTraducido. Otherwise they come from IcecatProductFeatures
    ''' joined to IcecatProduct by the trimmed ean.
    ''' </summary>
    Function getERP_caracteristicasTraduccion(articulo As String, tipo As String, ean As String, feature_id As String, idioma As String) As SqlClient.SqlDataReader
        Dim cmd As String
        ' tipo is a String compared with the number 2, so VB converts it to a number: '2' and ' 2'
        ' both take this branch, and non-numeric text throws.
        If tipo = 2 Then
            ' Although multicam is left-joined, the WHERE conditions on t2.codigo and t2.valor
            ' drop unmatched rows. Only extra fields that hold a non-blank value for this article
            ' are returned.
            cmd = "select coalesce(t2.valor,'') as Presentation_value from [" & Comunes & "].dbo.EWPrestaShopAdiIdioma t1 left join [" & Gestion & "].dbo.multicam t2 on t1.otrocampo collate Modern_Spanish_CS_AI=t2.campo collate Modern_Spanish_CS_AI where rtrim(t2.codigo)='" & TextoSQL(articulo) & "' and not rtrim(t2.valor)='' and abs(coalesce(NumTienda,0))=" & Tienda_activa & " and abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,1,1))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(t1.campo,3,1))))),3))=" & feature_id & " and t1.idioma='" & TextoSQL(idioma) & "'"
        Else
            cmd = "select Presentation_value COLLATE MODERN_SPANISH_CS_AS as Presentation_value from [" & Comunes & "].dbo.IcecatProductFeatures t1 left join [" & Comunes & "].dbo.IcecatProduct t2 on t1.id_product=t2.id_product where t2.ean='" & TextoSQL(Trim(ean)) & "' and t1.Feature_id=" & feature_id
        End If
        Return getERPdata(cmd, 0)
    End Function

    ''' <summary>
    ''' Reads one category by id, without a store condition, together with its name in the given
    ''' language. The left join keeps the category when no translation exists, and nombreidioma is
    ''' then ''. The returned padre lets a caller climb the tree one call per level.
    ''' </summary>
    Function getERP_CategoriasIdiomaLink(IdPadreCategoria As String, idiomas As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select t1.id,t1.padre,coalesce(t1.nombre,'') as nombre,coalesce(t2.nombre,'') as nombreidioma from [" & Comunes & "].dbo.EWPrestaShopCategorias t1 left join [" & Comunes & "].dbo.EWPrestaShopCatIdioma t2 on t1.id=t2.id and t2.idioma='" & TextoSQL(idiomas) & "' where t1.id=" & IdPadreCategoria
        Return getERPdata(cmd, 0)
    End Function

    ''' <summary>
    ''' Returns the same rows as getERP_textosSustituir but with every column (select *), ordered by
    ''' id; the caller must close the reader.
    ''' </summary>
    Function getERP_TextosNuevos() As SqlClient.SqlDataReader
        Dim cmd As String = "select * from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by id"
        Return getERPdata(cmd, 0)
    End Function

    ''' <summary>
    ''' Returns a reader over the translated name, description and meta fields of one category in
    ''' one language, with no store condition. It is empty when no translation is stored.
    ''' </summary>
    Function getERP_CategoriasIdioma(IdCategoria As String, idiomas As String) As SqlClient.SqlDataReader
        Dim cmd As String = "select id,nombre,descripcion,MetaTitulo,MetaKeywords,MetaDescripcion from [" & Comunes & "].dbo.EWPrestaShopCatIdioma where id=" & IdCategoria & " and idioma='" & TextoSQL(idiomas) & "'"
        Return getERPdata(cmd, 0)
    End Function

    ''' <summary>
    ''' Copies each store's UrlInicialWeb value into the current group row of TablaGrupos, in a
    ''' column named NombreTienda plus the store number. Store 2, for example, fills NombreTienda2.
    ''' The method runs its own command on the connection returned by getEurowinPwd and returns
    ''' quietly when that is Nothing. A store number with no matching column throws; the catch logs
    ''' it, and the remaining stores are left unfilled.
    ''' </summary>
    Sub RecuperarTiendas()
        Dim cmdR As New System.Data.SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        Try
            cmdR.Connection = getEurowinPwd()
            If IsNothing(cmdR.Connection) Then Exit Sub
            cmdR.CommandText = "select [configuracion],[valor],[numtienda] from [" & Comunes & "].dbo.EWPrestaShop where [configuracion] = 'UrlInicialWeb'  "
            Rs = cmdR.ExecuteReader
            Do While Rs.Read
                TablaGrupos.Rows(GrupoActual)("NombreTienda" & Trim(Rs("numtienda"))) = Trim(Rs("valor"))
            Loop
            Rs.Close()
            Rs = Nothing
            cmdR = Nothing
        Catch ex As Exception
            myLog("Error en RecuperarTiendas  " & ex.Message, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Loads every configuration row of Tienda_activa into ValoresConfiguracion, keyed by
    ''' configuration name followed by store number. TarifaTienda for store 1 becomes TarifaTienda1,
    ''' the same key RecuperarValoresConfiguracion builds. Existing keys are overwritten and new
    ''' ones added. With force the whole cache is cleared first, which also drops entries cached for
    ''' other stores.
    ''' </summary>
    Sub RecuperarTodosValoresConfiguracionEurowin(Optional ByVal force As Boolean = False)
        Dim Rs As SqlClient.SqlDataReader

        If force Then ValoresConfiguracion.Clear()
        Try
            ' getEurowinPwd runs only when Instancia or PwdSQL is Nothing, and its return value is
            ' discarded.
            If IsNothing(Instancia) Or IsNothing(PwdSQL) Then getEurowinPwd()
            ' This query matches numtienda exactly, so rows stored with a null or negative store
            ' number are not loaded here. The single-value lookup in RecuperarValoresConfiguracion
            ' does find them through abs(coalesce()).
            Rs = getERPdata("select [configuracion],[valor],[numtienda] from [" & Comunes & "].dbo.EWPrestaShop where numtienda = " & Tienda_activa, 0)
            Do While Rs.Read
                ' Both parts of the key are trimmed, so padded values in the table still produce
                ' the same key that the lookup builds.
                If ValoresConfiguracion.ContainsKey(Trim(Rs("configuracion")) & Trim(Rs("numtienda"))) Then
                    ValoresConfiguracion(Trim(Rs("configuracion")) & Trim(Rs("numtienda"))) = Trim(Rs("valor"))
                Else
                    ValoresConfiguracion.Add(Trim(Rs("configuracion")) & Trim(Rs("numtienda")), Trim(Rs("valor")))
                End If
                myLog("READ CONFIG " & Trim(Rs("configuracion")) & Trim(Rs("numtienda")) & " = " & Trim(Rs("valor")), True, True)
                ' Parametres receives the bare configuration name, without the store number used
                ' in the cache key. A failure for one setting is logged, and the loop goes on with
                ' the next row.
                Try
                    'codigo nuevo para que los valores de la configuracion se pasen como propiedades del objeto Parametres
                    Parametres.SetProperty(Trim(Rs("configuracion")), Trim(Rs("valor")))
                Catch ex As Exception
                    myLog("Error reading property " & ex.ToString, True, True)
                End Try
            Loop
            Rs.Close()
            Rs = Nothing
        Catch ex As Exception
            myLog("Error en RecuperarTodosValoresConfiguracionEurowin  " & ex.Message, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Returns one configuration value of Tienda_activa from the ValoresConfiguracion cache when
    ''' present and force is False, turning a cached Nothing into ''. Otherwise it reads the value
    ''' with getERPSingleValue, adds it to the cache and returns it. Any error is logged and '' is
    ''' returned. No return type is declared, so the result is an Object.
    ''' </summary>
    Function RecuperarValoresConfiguracion(ConfiguracionObtener As String, Optional ByVal force As Boolean = False)
        If ValoresConfiguracion.ContainsKey(ConfiguracionObtener & Tienda_activa) And force = False Then
            If IsNothing(ValoresConfiguracion(ConfiguracionObtener & Tienda_activa)) Then
                RecuperarValoresConfiguracion = ""
            Else
                RecuperarValoresConfiguracion = ValoresConfiguracion(ConfiguracionObtener & Tienda_activa)
            End If
        Else
            myLog("RecuperarValoresConfiguracion: Leyendo valores para " & ConfiguracionObtener & vbCrLf, True, True)
            Try
                ' The setting name is matched after trimming both sides, and the store through
                ' abs(coalesce(NumTienda,0)), so rows stored with a null store number count as
                ' store 0.
                Dim ret As String = getERPSingleValue("select valor from [" & Comunes & "].dbo.EWPrestaShop where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and rtrim(ltrim(configuracion))='" & TextoSQL(ConfiguracionObtener) & "'")
                ValoresConfiguracion.Add(ConfiguracionObtener & Tienda_activa, ret)
                RecuperarValoresConfiguracion = ret
            Catch ex As Exception
                myLog("Error RecuperarValoresConfiguracion: " & ex.ToString, True, True)
                RecuperarValoresConfiguracion = ""
            End Try
        End If
    End Function

    ''' <summary>
    ''' Writes one configuration value for Tienda_activa in a single IF EXISTS update ELSE insert
    ''' batch. It then mirrors the value into ValoresConfiguracion under name plus store number, so
    ''' later RecuperarValoresConfiguracion calls see it without a database read. When execERP
    ''' reports failure it returns False and leaves the cache untouched; otherwise it returns True,
    ''' typed as Object.
    ''' </summary>
    Function GuardarConfiguraciones(Configuracion As String, Valor As String)
        ' Here abs(coalesce()) wraps Tienda_activa rather than the NumTienda column, so the
        ' existence test matches NumTienda exactly. A row stored with a null store number is not
        ' found, and a second row is inserted.
        Dim cmd As Boolean = execERP("if exists (select * from [" & Comunes & "].[dbo].EWPrestaShop where NumTienda=abs(coalesce(" & Tienda_activa & ",0)) and configuracion='" & TextoSQL(Configuracion) & "') update [" & Comunes & "].[dbo].EWPrestaShop set valor='" & Replace(Valor, "'", "'+char(39)+'") & "' where NumTienda=abs(coalesce(" & Tienda_activa & ",0)) and configuracion='" & TextoSQL(Configuracion) & "' else insert into [" & Comunes & "].[dbo].EWPrestaShop (NumTienda,configuracion,valor) values (" & Tienda_activa & ",'" & TextoSQL(Configuracion) & "','" & Replace(Valor, "'", "'+char(39)+'") & "')", 4)
        If cmd Then
            If ValoresConfiguracion.ContainsKey(Configuracion & Tienda_activa) Then
                ValoresConfiguracion(Configuracion & Tienda_activa) = Valor
            Else
                ValoresConfiguracion.Add(Configuracion & Tienda_activa, Valor)
            End If
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Replaces the active store's replacement list with the grid contents. All the store's rows
    ''' are deleted first, then each row with a non-blank Texto is inserted with its grid index as
    ''' id. Spaces in both texts are stored as ·#·. Example: rows 0 'a b'→'c', 1 blank and 2 'x'→''
    ''' give ids 0 and 2, with texto 'a·#·b'. The delete commits before any insert, so a failure
    ''' part-way leaves the list short.
    ''' </summary>
    Sub guardarPalabrasASustituir(myRows As DataGridViewRowCollection)
        execERP("delete from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
        For X As Integer = 0 To myRows.Count - 1
            If Trim(myRows(X).Cells("Texto").Value) <> "" Then
                Dim linea As String = Replace(Replace(CStr(myRows(X).Cells("Texto").Value), "'", "'+char(39)+'"), " ", "·#·")
                ' CStr of an empty cell gives '', so a row with Texto but no NuevoTexto is stored
                ' with an empty replacement.
                Dim linea2 As String = Replace(Replace(CStr(myRows(X).Cells("NuevoTexto").Value), "'", "'+char(39)+'"), " ", "·#·")
                execERP("insert into [" & Comunes & "].dbo.EWPrestaShopTextos (NumTienda,id,texto,nuevotexto) values (" & Tienda_activa & "," & X & ",'" & linea & "','" & linea2 & "')", 4)
            End If
        Next
    End Sub

    ''' <summary>
    ''' First updates each language row of the Gestion idioma table from the grid; id_lang goes
    ''' through Val, so non-numeric text becomes 0. Then it synchronises the store's extra-field
    ''' translations by mark and sweep: existe=0 for all, an upsert with existe=1 per DataRow keyed
    ''' by campo and idioma, and a final delete of rows still at 0. Any translation absent from
    ''' myRowsIdiomasAdicionales is removed.
    ''' </summary>
    Sub guardarIdiomas(myRows As DataGridViewRowCollection, myRowsIdiomasAdicionales As DataRowCollection)
        For X As Integer = 0 To myRows.Count - 1
            ' Languages are matched by codigo, and this is an update only, so a grid code with no
            ' idioma row changes nothing.
            execERP("update [" & Gestion & "].dbo.idioma set id_lang=" & Val(myRows(X).Cells("id_lang_tabla").Value.ToString) & ",name_lang='" & Replace(myRows(X).Cells("name_lang_tabla").Value.ToString, "'", "'+char(39)+'") & "' where codigo='" & Replace(myRows(X).Cells("codigoidioma").Value.ToString, "'", "'+char(39)+'") & "'", 4)
        Next
        ' Pumps pending window messages between the language update and the translation sweep, so
        ' the form can repaint.
        Application.DoEvents()
        execERP("update [" & Comunes & "].dbo.EWPrestaShopAdiIdioma set existe=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
        Dim cmd As String
        For X As Integer = 0 To myRowsIdiomasAdicionales.Count - 1
            ' Rows are keyed by campo, idioma and store. Two incoming rows with the same key
            ' update one table row twice, and the later values win.
            cmd = "if not exists (select * from [" & Comunes & "].dbo.EWPrestaShopAdiIdioma where campo='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("campo")) & "' and idioma='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("idioma")) & "' and abs(coalesce(NumTienda,0))=" & Tienda_activa & ") "
            cmd = cmd & "insert into [" & Comunes & "].dbo.EWPrestaShopAdiIdioma (campo,idioma,otrocampo,Traduccion,numtienda,existe) values ('" & TextoSQL(myRowsIdiomasAdicionales(X).Item("campo")) & "','" & TextoSQL(myRowsIdiomasAdicionales(X).Item("idioma")) & "','" & TextoSQL(myRowsIdiomasAdicionales(X).Item("otrocampo")) & "','" & TextoSQL(myRowsIdiomasAdicionales(X).Item("traduccion")) & "'," & Tienda_activa & ",1) else "
            cmd = cmd & "update [" & Comunes & "].dbo.EWPrestaShopAdiIdioma set existe=1,otrocampo='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("otrocampo")) & "',Traduccion='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("traduccion")) & "' where campo='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("campo")) & "' and idioma='" & TextoSQL(myRowsIdiomasAdicionales(X).Item("idioma")) & "' and abs(coalesce(NumTienda,0))=" & Tienda_activa & " "
            execERP(cmd, 4)
        Next
        ' Runs only after every upsert, so the rows removed are exactly those not present in
        ' myRowsIdiomasAdicionales.
        execERP("delete from [" & Comunes & "].dbo.EWPrestaShopAdiIdioma where existe=0 and abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
    End Sub

    ''' <summary>
    ''' Saves the cron grid for Tienda_activa with the existe mark and sweep: clear existe, upsert
    ''' each row by IdCron with existe=1, then delete rows still at 0. Empty cells become '' for the
    ''' text fields and 0 for tipo and momento, which go into the SQL unquoted as numbers.
    ''' Everything sits in one Try. An error shows a message box and skips the final delete, so rows
    ''' not yet re-flagged stay in the table with existe=0.
    ''' </summary>
    Sub guardarTareasCron(myRows As DataGridViewRowCollection)
        Dim cmd As String
        Dim IdCron As Integer
        Dim nombrecron As String
        Dim tipocron As String
        Dim momentocron As String
        Dim instruccioncron As String
        Try
            execERP("update [" & Comunes & "].dbo.EwPrestashopCron set existe=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
            For X = 0 To myRows.Count - 1
                ' The value is converted to Integer on assignment, so a non-numeric cell throws
                ' and ends the save through the catch.
                IdCron = myRows(X).Cells("IdCron").Value
                If myRows(X).Cells("nombrecron").Value = Nothing Then nombrecron = "" Else nombrecron = myRows(X).Cells("nombrecron").Value
                ' tipocron is a String, so the fallback 0 becomes the text '0'; tipo and momento
                ' are then placed without quotes and must hold numbers.
                If myRows(X).Cells("tipocron").Value = Nothing Then tipocron = 0 Else tipocron = myRows(X).Cells("tipocron").Value
                If myRows(X).Cells("momentocron").Value = Nothing Then momentocron = 0 Else momentocron = myRows(X).Cells("momentocron").Value
                If myRows(X).Cells("instruccioncron").Value = Nothing Then instruccioncron = "" Else instruccioncron = myRows(X).Cells("instruccioncron").Value
                ' Rows are keyed by id and store, so two grid rows with the same IdCron end as one
                ' table row holding the later row's values.
                cmd = "if not exists (select * from [" & Comunes & "].dbo.EwPrestashopCron where id=" & IdCron & " and abs(coalesce(NumTienda,0))=" & Tienda_activa & ") "
                cmd = cmd & "insert into [" & Comunes & "].dbo.EwPrestashopCron (id,nombre,tipo,momento,instruccion,numtienda,existe) values (" & IdCron & ",'" & Replace(nombrecron, "'", "'+char(39)+'") & "'," & Replace(tipocron, "'", "'+char(39)+'") & "," & Replace(momentocron, "'", "'+char(39)+'") & ",'" & Replace(instruccioncron, "'", "'+char(39)+'") & "'," & Tienda_activa & ",1) else "
                cmd = cmd & "update [" & Comunes & "].dbo.EwPrestashopCron set existe=1,nombre='" & Replace(nombrecron, "'", "'+char(39)+'") & "',tipo=" & Replace(tipocron, "'", "'+char(39)+'") & ",momento=" & Replace(momentocron, "'", "'+char(39)+'") & ",instruccion='" & Replace(instruccioncron, "'", "'+char(39)+'") & "' where id=" & IdCron & " and abs(coalesce(NumTienda,0))=" & Tienda_activa & " "
                execERP(cmd, 4)
            Next
            execERP("delete from [" & Comunes & "].dbo.EwPrestashopCron where existe=0 and abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
        Catch ex As Exception
            myLog_msgBox("Error GuardarTareasCron:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same mark and sweep as guardarTareasCron to the listing grid, with extra columns
    ''' for file type, address, user, password and a titles flag. IdListado is a String placed
    ''' unquoted, so it must hold a number. DoEvents runs once per row so the form stays responsive
    ''' during long saves. An error shows a message box and skips the final delete.
    ''' </summary>
    Sub guardarTareasListados(myRows As DataGridViewRowCollection)
        Dim cmd As String
        Dim IdListado As String
        Dim nombreListado As String
        Dim tipoListado As String
        Dim tipoListad As String
        Dim momentoListado As String
        Dim instruccionListado As String
        Dim Direccion As String
        Dim Usuario As String
        Dim Contrasena As String
        Dim TituloListado As String
        Try
            execERP("update [" & Comunes & "].dbo.EwPrestashopListado set existe=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
            For X = 0 To myRows.Count - 1
                IdListado = myRows(X).Cells("IdListado").Value
                Application.DoEvents()
                If myRows(X).Cells("nombreListado").Value = Nothing Then nombreListado = "" Else nombreListado = myRows(X).Cells("nombreListado").Value
                If myRows(X).Cells("tipoListado").Value = Nothing Then tipoListado = 0 Else tipoListado = myRows(X).Cells("tipoListado").Value
                ' The TipoArchivo cell feeds tipoListad, which is written to the tipoarchivo
                ' column; tipoListado holds the separate tipo column.
                If myRows(X).Cells("TipoArchivo").Value = Nothing Then tipoListad = 0 Else tipoListad = myRows(X).Cells("TipoArchivo").Value
                If myRows(X).Cells("momentoListado").Value = Nothing Then momentoListado = 0 Else momentoListado = myRows(X).Cells("momentoListado").Value
                If myRows(X).Cells("instruccionListado").Value = Nothing Then instruccionListado = "" Else instruccionListado = myRows(X).Cells("instruccionListado").Value
                If myRows(X).Cells("DireccionListado").Value = Nothing Then Direccion = "" Else Direccion = myRows(X).Cells("DireccionListado").Value
                If myRows(X).Cells("UsuarioListado").Value = Nothing Then Usuario = "" Else Usuario = myRows(X).Cells("UsuarioListado").Value
                If myRows(X).Cells("ContrasenaListado").Value = Nothing Then Contrasena = "" Else Contrasena = myRows(X).Cells("ContrasenaListado").Value
                ' TitulosListado becomes '1' when the cell holds True or 1 and '0' for anything
                ' else, including an empty cell. It is written unquoted into a numeric position.
                If myRows(X).Cells("TitulosListado").Value = Nothing Then
                    TituloListado = "0"
                Else
                    If myRows(X).Cells("TitulosListado").Value = True Or myRows(X).Cells("TitulosListado").Value = 1 Then TituloListado = "1" Else TituloListado = "0"
                End If
                cmd = "if not exists (select * from [" & Comunes & "].dbo.EwPrestashopListado where id=" & IdListado & " and abs(coalesce(NumTienda,0))=" & Tienda_activa & ") "
                cmd = cmd & "insert into [" & Comunes & "].dbo.EwPrestashopListado (id,nombre,tipo,tipoarchivo,momento,instruccion,direccion,usuario,contrasena,numtienda,TitulosListado,existe) values (" & IdListado & ",'" & Replace(nombreListado, "'", "'+char(39)+'") & "'," & Replace(tipoListado, "'", "'+char(39)+'") & "," & Replace(tipoListad, "'", "'+char(39)+'") & "," & Replace(momentoListado, "'", "'+char(39)+'") & ",'" & Replace(instruccionListado, "'", "'+char(39)+'") & "','" & Replace(Direccion, "'", "'+char(39)+'") & "','" & Replace(Usuario, "'", "'+char(39)+'") & "','" & Replace(Contrasena, "'", "'+char(39)+'") & "'," & Tienda_activa & "," & TituloListado & ",1) else "
                cmd = cmd & "update [" & Comunes & "].dbo.EwPrestashopListado set existe=1,nombre='" & Replace(nombreListado, "'", "'+char(39)+'") & "',tipo=" & Replace(tipoListado, "'", "'+char(39)+'") & ",tipoarchivo=" & Replace(tipoListad, "'", "'+char(39)+'") & ",momento=" & Replace(momentoListado, "'", "'+char(39)+'") & ",instruccion='" & Replace(instruccionListado, "'", "'+char(39)+'") & "',direccion='" & Replace(Direccion, "'", "'+char(39)+'") & "',usuario='" & Replace(Usuario, "'", "'+char(39)+'") & "',contrasena='" & Replace(Contrasena, "'", "'+char(39)+'") & "',TitulosListado=" & TituloListado & " where id=" & IdListado & " and abs(coalesce(NumTienda,0))=" & Tienda_activa & " "
                execERP(cmd, 4)
            Next
            execERP("delete from [" & Comunes & "].dbo.EwPrestashopListado where existe=0 and abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
        Catch ex As Exception
            myLog_msgBox("Error guardarTareasListados: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns an adapter over the store's cron tasks ordered by id, with a null nombre or
    ''' instruccion returned as ''.
    ''' </summary>
    Function getCronList() As SqlClient.SqlDataAdapter
        Dim cmd As String = "select id,coalesce(nombre,'') as nombre,momento,tipo,coalesce(instruccion,'') as instruccion from [" & Comunes & "].dbo.EwPrestashopCron where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by id"
        getCronList = getERPdataAdapter(cmd, getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Returns an adapter over the store's listings ordered by id. A null tipoarchivo is returned
    ''' as 0, and a null nombre or instruccion as ''.
    ''' </summary>
    Function getListadoList() As SqlClient.SqlDataAdapter
        Dim cmd As String = "select id,coalesce(nombre,'') as nombre,tipo,coalesce(tipoarchivo,0) as tipoarchivo,momento,coalesce(instruccion,'') as instruccion,direccion,usuario,contrasena,TitulosListado from [" & Comunes & "].dbo.EwPrestashopListado where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by id"
        getListadoList = getERPdataAdapter(cmd, getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Returns a reader over the store's cron tasks whose momento equals the given value; the
    ''' caller must close it. Momento is placed unquoted, so it must be numeric text.
    ''' </summary>
    Function getComandoCrons(Momento As String) As SqlClient.SqlDataReader
        Return getERPdata("select numtienda,id,nombre,tipo,momento,instruccion,existe from [" & Comunes & "].dbo.EwPrestashopCron where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and momento=" & Momento, 0)
    End Function

    ''' <summary>
    ''' Clears active on every category of Tienda_activa, so activation can then be rebuilt from
    ''' scratch with activar_categoria and activar_categoriaPadre.
    ''' </summary>
    Sub reset_Desactivar_categoria()
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " ", 4)
    End Sub

    ''' <summary>
    ''' Sets active=1 on every category of Tienda_activa, the reverse of reset_Desactivar_categoria.
    ''' </summary>
    Sub set_Activar_categoria()
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " ", 4)
    End Sub

    ''' <summary>
    ''' Activates one category of Tienda_activa. cat is placed unquoted and must be a numeric id.
    ''' </summary>
    Sub activar_categoria(cat As String)
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & cat, 4)
    End Sub

    ''' <summary>
    ''' Activates every category that is the padre of an active category, climbing one level per
    ''' call. Example: only leaf 10 is active, its padre is 5, and 5's padre is 2. The first call
    ''' activates 5, and a second call activates 2. Repeat the call until nothing changes to
    ''' activate the whole chain.
    ''' </summary>
    Sub activar_categoriaPadre()
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id in (select padre from [" & Comunes & "].[dbo].[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and active=1)", 4)
    End Sub

    ''' <summary>
    ''' Turns active off for categories flagged inactiva=1. Running it after the parent-activation
    ''' passes keeps those categories off even when they are parents of active ones.
    ''' </summary>
    Sub desactivarCat_inactivas()
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and inactiva=1 and active=1", 4)
    End Sub

    ''' <summary>
    ''' valor True writes active=0 and False writes active=1; the inactiva column itself is not
    ''' written.
    ''' </summary>
    Sub setCat_inactiva(cat As String, valor As Boolean)
        execERP("update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set active=" & IIf(valor, 0, 1) & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & cat, 4)
    End Sub

    ''' <summary>
    ''' Returns a reader over id, padre, active and inactiva of every category of the store, enough
    ''' to rebuild the tree and its flags in memory.
    ''' </summary>
    Function getERP_Cat() As SqlClient.SqlDataReader
        Return getERPdata("select id,padre,active,inactiva from [" & Comunes & "].[dbo].[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 0)
    End Function

    ''' <summary>
    ''' Adapter form of getComandoCrons with the same unquoted momento filter, on the connection
    ''' from getConexioLliure(0).
    ''' </summary>
    Function cronsDatatable(momento As String) As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select id,numtienda,nombre,tipo,momento,instruccion,existe from [" & Comunes & "].dbo.EwPrestashopCron where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and momento=" & momento, getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Returns a reader over the store's listings for one momento, with tipoarchivo defaulting to
    ''' 0; the caller must close it. Address, user and password are not selected.
    ''' </summary>
    Function getlistados(momento As String) As SqlClient.SqlDataReader
        Return getERPdata("select numtienda,id,nombre,tipo,coalesce(tipoarchivo,0) as tipoarchivo,momento,TitulosListado,instruccion,existe from [" & Comunes & "].dbo.EwPrestashopListado where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and momento=" & momento, 0)
    End Function

    ''' <summary>
    ''' Adapter version of getlistados that also returns direccion, usuario and contrasena, without
    ''' defaulting tipoarchivo.
    ''' </summary>
    Function listadosDatatable(momento As String) As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select id,numtienda,nombre,tipo,tipoarchivo,momento,instruccion,direccion,usuario,contrasena,TitulosListado,existe from [" & Comunes & "].dbo.EwPrestashopListado where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and momento=" & momento, getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Clears seleccionado on all categories of Tienda_activa. updateCatTipoPrestashop sets it back
    ''' to 1 for each category it saves, and the delete at the end of categoriaInsertarPadre removes
    ''' the rest. These three steps must run in that order. The store number is compared as quoted
    ''' text, which SQL Server converts to a number.
    ''' </summary>
    Sub resetCatTipoPrestashop()
        execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set seleccionado=0 where abs(coalesce(NumTienda,0))='" & Tienda_activa & "'", 4)
    End Sub

    ''' <summary>
    ''' First step of a per-article mark and sweep over EWPrestaShopCatArt: clears seleccionado on
    ''' all category links of one article. importarCatdelArticulo then re-flags the links still
    ''' wanted, and borrarCatNoExistentedelArticulo deletes the rest.
    ''' </summary>
    Sub marcarCatdelArticulo(codigo As String)
        execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set seleccionado=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and articulo='" & codigo.Replace("'", "'+char(39)+'") & "'", 4)
    End Sub

    ''' <summary>
    ''' Final step of that sweep: removes the article's links still at seleccionado=0. Without the
    ''' preceding steps, any link left unflagged by earlier work is deleted too.
    ''' </summary>
    Sub borrarCatNoExistentedelArticulo(codigo As String)
        execERP("delete from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and articulo='" & codigo.Replace("'", "'+char(39)+'") & "' and seleccionado=0", 4)
    End Sub

    ''' <summary>
    ''' Inserts a category link for an article with seleccionado=1 without first looking for an
    ''' existing row. Repeated calls therefore add rows unless the table's keys reject them. name is
    ''' the category id and is placed unquoted.
    ''' </summary>
    Sub ubicarCategoriaArticulo(name As String, ArticuloLocalizar As String)
        execERP("insert into [" & Comunes & "].dbo.[EWPrestaShopCatArt] (NumTienda,Id,Articulo,Seleccionado) values (" & Tienda_activa & "," & name & ",'" & TextoSQL(Trim(ArticuloLocalizar)) & "',1)", 4)
    End Sub

    ''' <summary>
    ''' Keeps one category link of an article: re-flags it with seleccionado=1 when it exists,
    ''' otherwise inserts it flagged. In both branches the reader is closed before execERP runs, so
    ''' no reader from getERPdata stays open during the write.
    ''' </summary>
    Sub importarCatdelArticulo(codigo As String, Id_category As Integer)
        Dim Rs As SqlClient.SqlDataReader
        Rs = getERPdata("select * from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_category & " and rtrim(articulo)='" & codigo.Replace("'", "'+char(39)+'") & "'", 0)
        If Rs.Read Then
            Rs.Close()
            execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set seleccionado=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_category & " and rtrim(articulo)='" & codigo.Replace("'", "'+char(39)+'") & "'", 4)
        Else
            Rs.Close()
            execERP("insert into [" & Comunes & "].dbo.[EWPrestaShopCatArt] (NumTienda,Id,Articulo,Seleccionado) values (" & Tienda_activa & "," & Id_category & ",'" & codigo.Replace("'", "'+char(39)+'") & "',1)", 4)
        End If
    End Sub

    ''' <summary>
    ''' Upserts one category held in a DataRow and always sets seleccionado=1, which keeps the row
    ''' out of the delete in categoriaInsertarPadre. Column names match those returned by
    ''' categoriasTipoPrestashopDatatable. A null peso or price becomes 0. Non-null values pass
    ''' through Str, which always uses '.' as the decimal separator and adds a leading space to
    ''' positive numbers, whatever the current culture.
    ''' </summary>
    Sub updateCatTipoPrestashop(itm As DataRow)
        Dim peso As String
        Dim precioDesde As String
        Dim precioHasta As String
        If IsDBNull(itm("peso")) Then peso = 0 Else peso = Str(itm("peso").ToString)
        ' Example: PrecioDesde 12.34567 is rounded by Math.Round to 12.3457 and written as '
        ' 12.3457'. A null PrecioDesde makes the String variable hold '0'.
        If IsDBNull(itm("PrecioDesde")) Then precioDesde = 0 Else precioDesde = Str(Math.Round(itm("PrecioDesde"), 4))
        If IsDBNull(itm("PrecioHasta")) Then precioHasta = 0 Else precioHasta = Str(Math.Round(itm("PrecioHasta"), 4))
        Dim cmd As String = "if not exists(select id from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & itm("id").ToString & ") " _
            &
            "insert into [" & Comunes & "].dbo.[EWPrestaShopCategorias] (NumTienda,id,padre,nombre,Descripcion,FamiliaEw,SubfamiliaEw,MarcaEw,CaracEw,AdicionalesEW,preciodesde,preciohasta,Peso,Imagen,position,nleft,nright,MetaTitulo,MetaKeywords,MetaDescripcion,inactiva,ordenproductos,OrdenProdAscDes,OrdenProdCampoAdi,ordenproductos2,OrdenProdAscDes2,OrdenProdCampoAdi2,excluirgrupos,seleccionado) values (" & Tienda_activa & "," & itm("id").ToString & "," & itm("padre").ToString() & ",'" & Replace(itm("nombre").ToString, "'", "'+char(39)+'") & "','" & Replace(itm("Descripcion").ToString, "'", "'+char(39)+'") & "','" & itm("FamiliaEw").ToString.Replace("'", "'+char(39)+'") & "','" & itm("SubfamiliaEw").ToString.Replace("'", "'+char(39)+'") & "','" & itm("MarcaEw").ToString.Replace("'", "'+char(39)+'") & "','" & itm("CaracEw").ToString.Replace("'", "'+char(39)+'") & "','" & Replace(itm("AdicionalesEw").ToString, "'", "'+char(39)+'") & "'," & precioDesde & "," & precioHasta & "," & peso & ",'" & itm("Imagen").ToString.Replace("'", "'+char(39)+'") & "'," & itm("position").ToString() & ",0,0,'" & Replace(itm("Metatitulo").ToString, "'", "'+char(39)+'") & "','" & Replace(itm("MetaKeywords").ToString, "'", "'+char(39)+'") & "','" & Replace(itm("MetaDescripcion").ToString, "'", "'+char(39)+'") & "'," & itm("inactiva").ToString() & "," & itm("ordenproductos").ToString() & "," & itm("OrdenProdAscDes").ToString() & ",'" & TextoSQL(itm("OrdenProdCampoAdi")) & "'," & itm("ordenproductos2").ToString() & "," & itm("OrdenProdAscDes2").ToString() & ",'" & TextoSQL(itm("OrdenProdCampoAdi2")) & "','" & TextoSQL(itm("excluirgrupos")) & "',1) else "
        ' In the update branch, position, nleft and nright are written as '0' followed by the
        ' value. So 5 becomes 05, which SQL reads as 5, and an empty value becomes plain 0 rather
        ' than a gap in the statement. The insert branch writes nleft and nright as 0 and position
        ' as it stands.
        cmd += "update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set seleccionado=1,padre=" & itm("padre").ToString() & " ,nombre='" & Replace(itm("nombre").ToString, "'", "'+char(39)+'") & "',Descripcion='" & Replace(itm("Descripcion").ToString, "'", "'+char(39)+'") & "' ,FamiliaEw='" & itm("FamiliaEw").ToString.Replace("'", "'+char(39)+'") & "'," & "SubfamiliaEw='" & itm("SubfamiliaEw").ToString.Replace("'", "'+char(39)+'") & "' ,MarcaEw='" & itm("MarcaEw").ToString.Replace("'", "'+char(39)+'") & "' ,CaracEw='" & itm("CaracEw").ToString.Replace("'", "'+char(39)+'") & "' ,AdicionalesEw='" & Replace(itm("AdicionalesEw").ToString, "'", "'+char(39)+'") & "',PrecioDesde=" & precioDesde & " ,PrecioHasta=" & precioHasta & " ,Peso=" & peso & ",Imagen='" & itm("Imagen").ToString.Replace("'", "'+char(39)+'") & "'," & "position=0" & itm("position").ToString() & ",nleft=0" & itm("nleft").ToString() & ",nright=0" & itm("nright").ToString() & ", metatitulo='" & Replace(itm("MetaTitulo").ToString, "'", "'+char(39)+'") & "' ,metakeywords='" & Replace(itm("MetaKeywords").ToString, "'", "'+char(39)+'") & "' ,metadescripcion='" & Replace(itm("MetaDescripcion").ToString, "'", "'+char(39)+'") & "',inactiva=" & itm("inactiva").ToString() & ",ordenproductos=" & itm("ordenproductos").ToString() & ",OrdenProdAscDes=" & itm("OrdenProdAscDes").ToString() & ",OrdenProdCampoAdi='" & TextoSQL(itm("OrdenProdCampoAdi")) & "',ordenproductos2=" & itm("ordenproductos2").ToString() & ",OrdenProdAscDes2=" & itm("OrdenProdAscDes2").ToString() & ",OrdenProdCampoAdi2='" & TextoSQL(itm("OrdenProdCampoAdi2")) & "',excluirgrupos='" & TextoSQL(itm("excluirgrupos")) & "' where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & itm("id").ToString
        execERP(cmd, 4)
    End Sub

    ''' <summary>
    ''' Saves all category translations of Tienda_activa by mark and sweep on seleccionado. It
    ''' clears the flag for the store, then updates or inserts each row with a non-blank idioma,
    ''' matched on id and trimmed language, with seleccionado=1. Finally it deletes what stayed at
    ''' 0. Incoming rows with a blank idioma are skipped.
    ''' </summary>
    Sub categoriasGuardarOtrosIdiomas(DtCategoriasIdiomas As DataTable)
        execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] set seleccionado=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & "", 4)
        Dim Rs As SqlClient.SqlDataReader
        For X = 0 To DtCategoriasIdiomas.Rows.Count - 1
            If Trim(DtCategoriasIdiomas.Rows(X)("idioma").ToString) <> "" Then
                ' The read only decides between update and insert; the reader is closed before
                ' execERP in both branches.
                Rs = getERPdata("select * from [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasIdiomas.Rows(X)("Id") & " and rtrim(idioma)='" & TextoSQL(Trim(DtCategoriasIdiomas.Rows(X)("idioma"))) & "'", 0)
                If Rs.Read Then
                    Rs.Close()
                    execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] set seleccionado=1,[Nombre]='" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("nombre")), "'", "'+char(39)+'") & "',[Descripcion]='" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("descripcion")), "'", "'+char(39)+'") & "',[MetaTitulo]='" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaTitulo")), "'", "'+char(39)+'") & "',[MetaKeywords]='" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaKeywords")), "'", "'+char(39)+'") & "',[MetaDescripcion]='" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaDescripcion")), "'", "'+char(39)+'") & "' where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasIdiomas.Rows(X)("Id") & " and rtrim(idioma)='" & TextoSQL(Trim(DtCategoriasIdiomas.Rows(X)("idioma"))) & "'", 4)
                Else
                    Rs.Close()
                    execERP("insert into [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] ([Id],[Idioma],[NumTienda],[Nombre],[Descripcion],[MetaTitulo],[MetaKeywords],[MetaDescripcion],[Seleccionado]) values (" & DtCategoriasIdiomas.Rows(X)("Id") & ",'" & Trim(DtCategoriasIdiomas.Rows(X)("idioma")).Replace("'", "'+char(39)+'") & "'," & Tienda_activa & ",'" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("nombre")), "'", "'+char(39)+'") & "','" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("descripcion")), "'", "'+char(39)+'") & "','" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaTitulo")), "'", "'+char(39)+'") & "','" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaKeywords")), "'", "'+char(39)+'") & "','" & Replace(Trim(DtCategoriasIdiomas.Rows(X)("MetaDescripcion")), "'", "'+char(39)+'") & "',1)", 4)
                End If
            End If
            Application.DoEvents()
        Next
        execERP("delete from [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and seleccionado=0", 4)
    End Sub

    ''' <summary>
    ''' Saves all explicit article-to-category links of Tienda_activa from DtCategoriasArticulos by
    ''' mark and sweep on seleccionado, logging each statement. Every statement runs through one
    ''' SqlCommand on ConexionERPDDBB(0), which must already be open. Each reader is closed before
    ''' the next ExecuteNonQuery, because a SqlConnection cannot run another command while a reader
    ''' is open unless multiple active result sets are enabled. Nothing catches here, so an
    ''' exception propagates and the final delete does not run.
    ''' </summary>
    Sub categoriaAsignacionesArt(DtCategoriasArticulos As DataTable)
        Dim cmdAux2 As New System.Data.SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        cmdAux2.Connection = ConexionERPDDBB(0)
        cmdAux2.CommandText = "update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set seleccionado=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & ""
        myLog(cmdAux2.CommandText, True, True)
        cmdAux2.ExecuteNonQuery()
        For X = 0 To DtCategoriasArticulos.Rows.Count - 1
            ' Rows are matched on id and trimmed articulo, so a duplicate pair in the DataTable
            ' just re-flags the row inserted for its first occurrence.
            cmdAux2.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasArticulos.Rows(X)("Id") & " and rtrim(articulo)='" & TextoSQL(Trim(DtCategoriasArticulos.Rows(X)("articulo"))) & "'"
            myLog(cmdAux2.CommandText, True, True)
            Rs = cmdAux2.ExecuteReader
            If Rs.Read Then
                Rs.Close()
                cmdAux2.CommandText = "update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set seleccionado=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasArticulos.Rows(X)("Id") & " and rtrim(articulo)='" & TextoSQL(Trim(DtCategoriasArticulos.Rows(X)("articulo"))) & "'"
                myLog(cmdAux2.CommandText, True, True)
                cmdAux2.ExecuteNonQuery()
            Else
                Rs.Close()
                cmdAux2.CommandText = "insert into [" & Comunes & "].dbo.[EWPrestaShopCatArt] (NumTienda,Id,Articulo,Seleccionado) values (" & Tienda_activa & "," & DtCategoriasArticulos.Rows(X)("Id") & ",'" & TextoSQL(Trim(DtCategoriasArticulos.Rows(X)("Articulo"))) & "',1)"
                myLog(cmdAux2.CommandText, True, True)
                cmdAux2.ExecuteNonQuery()
            End If
            Application.DoEvents()
        Next
        cmdAux2.CommandText = "delete from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and seleccionado=0"
        ' Removes the store's links that were not in DtCategoriasArticulos. Unlike the other
        ' statements, this delete is not logged.
        cmdAux2.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Applies the same mark and sweep as categoriaAsignacionesArt to the extra family, subfamily,
    ''' brand and characteristic assignments of each category. EncontrarFiltrados reads these rows
    ''' to extend each category's own familiaew, subfamiliaew, marcaew and caracew.
    ''' </summary>
    Sub categoriaInsertarMultiAsignaciones(DtCategoriasMultAsign As DataTable)
        Dim cmdAux2 As New System.Data.SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        cmdAux2.Connection = ConexionERPDDBB(0)
        cmdAux2.CommandText = "update [" & Comunes & "].dbo.[EWPrestaShopMultAsign] set seleccionado=0 where abs(coalesce(NumTienda,0))=" & Tienda_activa & ""
        myLog(cmdAux2.CommandText, True, True)
        cmdAux2.ExecuteNonQuery()
        For X = 0 To DtCategoriasMultAsign.Rows.Count - 1
            ' Rows are matched on id plus all four trimmed values, so changing any one of them
            ' amounts to deleting the old row and inserting a new one.
            cmdAux2.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasMultAsign.Rows(X)("Id") & " and rtrim(familiaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("familiaew"))) & "' and rtrim(subfamiliaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("subfamiliaew"))) & "' and rtrim(marcaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("marcaew"))) & "' and rtrim(caracEW)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("caracEW"))) & "'"
            myLog(cmdAux2.CommandText, True, True)
            Rs = cmdAux2.ExecuteReader
            If Rs.Read Then
                Rs.Close()
                cmdAux2.CommandText = "update [" & Comunes & "].dbo.[EWPrestaShopMultAsign] set seleccionado=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasMultAsign.Rows(X)("Id") & " and rtrim(familiaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("familiaew"))) & "' and rtrim(subfamiliaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("subfamiliaew"))) & "' and rtrim(marcaew)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("marcaew"))) & "' and rtrim(caracEW)='" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("caracEW"))) & "'"
                myLog(cmdAux2.CommandText, True, True)
                cmdAux2.ExecuteNonQuery()
            Else
                Rs.Close()
                cmdAux2.CommandText = "insert into [" & Comunes & "].dbo.[EWPrestaShopMultAsign] (NumTienda,Id,FamiliaEw,SubFamiliaEw,MarcaEw,CaracEw,Seleccionado) values (" & Tienda_activa & "," & DtCategoriasMultAsign.Rows(X)("Id") & ",'" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("familiaew"))) & "','" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("subfamiliaew"))) & "','" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("marcaew"))) & "','" & TextoSQL(Trim(DtCategoriasMultAsign.Rows(X)("caracEW"))) & "',1)"
                myLog(cmdAux2.CommandText, True, True)
                cmdAux2.ExecuteNonQuery()
            End If
            Application.DoEvents()
        Next
        cmdAux2.CommandText = "delete from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and seleccionado=0"
        cmdAux2.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Makes sure the store's category tree has a row with padre=0, then purges categories left at
    ''' seleccionado=0. When no row has padre 0, a row named INICIO is inserted with seleccionado=1,
    ''' so it survives the purge. Its id is the smallest padre in use. Example: padres 2, 2 and 7 in
    ''' use with none equal to 0 give INICIO with id 2 and padre 0.
    ''' </summary>
    Sub categoriaInsertarPadre()
        Dim cmdAux As New System.Data.SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        cmdAux.Connection = ConexionERPDDBB(0)
        cmdAux.CommandText = "select id from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and padre=0"
        Rs = cmdAux.ExecuteReader
        If Not Rs.Read Then
            Rs.Close()
            ' min always returns one row. It is null when the store has no categories, and
            ' coalesce then yields id 1.
            cmdAux.CommandText = "select coalesce(min(padre),1) as id from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & ""
            myLog(cmdAux.CommandText, True, True)
            Rs = cmdAux.ExecuteReader
            If Rs.Read Then
                cmdAux.CommandText = "insert into [" & Comunes & "].dbo.[EWPrestaShopCategorias] (NumTienda,id,padre,nombre,descripcion,FamiliaEw,SubfamiliaEw,MarcaEw,caracEW,Peso,Imagen,inactiva,ordenproductos,OrdenProdAscDes,OrdenProdCampoAdi,ordenproductos2,OrdenProdAscDes2,OrdenProdCampoAdi2,seleccionado) values (" & Tienda_activa & "," & Rs("id") & ",0,'INICIO','','','','','',0,'',0,0,0,'',0,0,'',1) "
                ' Rs("id") has already been copied into the command text, so the reader can be
                ' closed before the insert runs on the same connection.
                Rs.Close()
                myLog(cmdAux.CommandText, True, True)
                cmdAux.ExecuteNonQuery()
            Else
                Rs.Close()
            End If
        Else
            Rs.Close()
        End If
        ' Runs whether or not a top row was added. After resetCatTipoPrestashop and the
        ' updateCatTipoPrestashop calls, this removes every category not saved in the current
        ' pass.
        cmdAux.CommandText = "delete from  [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and seleccionado=0"
        myLog(cmdAux.CommandText, True, True)
        cmdAux.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes ContadorNodos into the column named by col for one category. col is placed as a bare
    ''' column name and name as an unquoted id, so both must be valid for the table.
    ''' </summary>
    Sub updateTreeViewNodo(ContadorNodos As Integer, col As String, name As String)
        execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set " & col & "=" & ContadorNodos & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & name, 4)
    End Sub

    ''' <summary>
    ''' Returns an adapter over all multi-assignment rows of the store, passing Nothing as the
    ''' connection so getERPdataAdapter decides which to use.
    ''' </summary>
    Function categoriasMultiAsignacionesDatatable() As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))='" & Tienda_activa & "'", Nothing)
    End Function

    ''' <summary>
    ''' Returns an adapter over the store's article links with the same id and articulo columns that
    ''' categoriaAsignacionesArt reads back from its DataTable.
    ''' </summary>
    Function categoriasArtAsignacionesACatDatatable() As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select id,articulo,seleccionado from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))='" & Tienda_activa & "'", Nothing)
    End Function

    ''' <summary>
    ''' Loads the store's categories with the column names updateCatTipoPrestashop reads. Most
    ''' nullable columns are coalesced to 0 or '', seleccionado is always returned as 1, and cargado
    ''' as 0. Rows are ordered by padre, position and nombre, so siblings come together.
    ''' PrecioDesde, PrecioHasta, nleft and nright are not coalesced; updateCatTipoPrestashop
    ''' handles null prices itself.
    ''' </summary>
    Function categoriasTipoPrestashopDatatable() As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select id,padre,nombre,descripcion,FamiliaEw,SubfamiliaEw,MarcaEw,CaracEw,AdicionalesEW,PrecioDesde,PrecioHasta,Peso,Imagen,1 as seleccionado,coalesce(position,0) as position,nleft,nright,coalesce(MetaTitulo,'') as MetaTitulo,coalesce(MetaKeywords,'') as MetaKeywords,coalesce(MetaDescripcion,'') as MetaDescripcion,coalesce(inactiva,0) as inactiva,coalesce(ordenproductos,0) as ordenproductos,coalesce(OrdenProdAscDes,0) as OrdenProdAscDes,coalesce(OrdenProdCampoAdi,'') as OrdenProdCampoAdi,coalesce(ordenproductos2,0) as ordenproductos2,coalesce(OrdenProdAscDes2,0) as OrdenProdAscDes2,coalesce(OrdenProdCampoAdi2,'') as OrdenProdCampoAdi2,coalesce(Excluirgrupos,'') as Excluirgrupos,0 as cargado,  menu from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " order by padre,position,nombre", Nothing)
    End Function

    ''' <summary>
    ''' Returns a reader over one category's own filter settings, with AdicionalesEW defaulting to
    ''' '' and the price bounds to 0; the caller must close it.
    ''' </summary>
    Function getErp_familiasNodo(NodoSeleccionado As String) As SqlClient.SqlDataReader
        Return getERPdata("select familiaew,subfamiliaew,marcaew,caracew,coalesce(AdicionalesEW,'') as AdicionalesEW,coalesce(Preciodesde,0) as Preciodesde,coalesce(PrecioHasta,0) as PrecioHasta from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & NodoSeleccionado, 0)
    End Function

    ''' <summary>
    ''' Returns an adapter over every stored category translation of the store, with the Id, Idioma
    ''' and text columns that categoriasGuardarOtrosIdiomas reads.
    ''' </summary>
    Function categoriasIdiomasDatatable() As SqlClient.SqlDataAdapter
        Return getERPdataAdapter("select [Id],[Idioma],[Nombre],[Descripcion],[MetaTitulo],[MetaKeywords],[MetaDescripcion],[Seleccionado] from [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] where abs(coalesce(NumTienda,0))='" & Tienda_activa & "'", Nothing)
    End Function

    ''' <summary>
    ''' Returns an adapter listing the articles of one category with a position. EncontrarFiltrados
    ''' supplies the filter. The category's two sort keys and directions become a ROW_NUMBER
    ''' ordering over articulo, joined with its TarifaTienda price, tariff and VAT type. When the
    ''' filter is empty or anything throws, the placeholder query is kept. DtCategoriasItem is
    ''' untyped and must expose id_category.
    ''' </summary>
    Function getERP_ProductosCategoriasSubirOrdenadoDatatable(DtCategoriasItem) As SqlClient.SqlDataAdapter
        Dim orderby As String = ""
        Dim orderby2 As String = ""
        Dim JoinDbOrderby As String = ""
        Dim joindb As String = ""
        ' This placeholder returns the codigo and id_category columns but no rows, because of
        ' WHERE 1=2.
        Dim cmd As String = "select '' as codigo,0 as id_category from [" & Gestion & "].dbo.articulo where 1=2"
        Try
            Dim where As String = Trim(EncontrarFiltrados(DtCategoriasItem("id_category").ToString, Tienda_activa))
            ' wheredel is the same filter with t1.codigo rewritten as plain codigo, and it is what
            ' set_Article_category receives.
            Dim wheredel As String = where.Replace("t1.codigo", "codigo")
            If wheredel <> "" Then
                ' Only one leading joiner is cut, testing 'or ' first and then 'and '. A filter
                ' made only of explicit articles arrives as 'or rtrim(t1.codigo) in (...)' and
                ' becomes 'rtrim(t1.codigo) in (...)'.
                If Left(LCase(wheredel), 3) = "or " Then wheredel = Right(wheredel, Len(wheredel) - 3)
                If Left(LCase(wheredel), 4) = "and " Then wheredel = Right(wheredel, Len(wheredel) - 4)
                If Left(LCase(where), 3) = "or " Then where = Right(where, Len(where) - 3)
                If Left(LCase(where), 4) = "and " Then where = Right(where, Len(where) - 4)
                DisplayAndLog_label4("Encontrados Filtrados TotalFiltradosUpdate=" & wheredel & " :: TotalFiltradosSelect=" & where, False)
                myERP.set_Article_category(DtCategoriasItem, wheredel)
                Dim cmdAux As String
                Dim Rs As SqlClient.SqlDataReader
                cmdAux = "select id,coalesce([OrdenProductos],0) as OrdenProductos,coalesce([OrdenProdAscDes],0) as OrdenProdAscDes,coalesce([OrdenProdCampoAdi],'') as OrdenProdCampoAdi, "
                cmdAux = cmdAux & " coalesce([OrdenProductos2],0) as OrdenProductos2,coalesce([OrdenProdAscDes2],0) as OrdenProdAscDes2,coalesce([OrdenProdCampoAdi2],'') as OrdenProdCampoAdi2 "
                cmdAux = cmdAux & " from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & DtCategoriasItem("id_category").ToString
                Rs = getERPdata(cmdAux, 0)
                If Rs.Read Then
                    ' OrdenProductos codes: 0 name; 1 t2.pvp minus t1.cost_ult1; 2 pvp divided by
                    ' (1+iva/100*iva_inc), minus cost, over pvp+0.01; 3 the same difference over
                    ' cost_ult1+0.01; 4 pvp; 5 fechaalta; 6 a multicam value. The +0.01 keeps a
                    ' zero divisor from failing. Example with iva_inc 0, pvp 120 and cost 50: code
                    ' 1 gives 70, code 2 70/120.01≈0.583, code 3 70/50.01≈1.40.
                    If Rs("OrdenProductos") = 0 Then orderby = orderby & " t1.nombre "
                    If Rs("OrdenProductos") = 1 Then orderby = orderby & " (t2.pvp-t1.cost_ult1) "
                    If Rs("OrdenProductos") = 2 Then orderby = orderby & " ((t2.pvp/(1+(t4.iva/100*t3.iva_inc))-t1.cost_ult1)/(t2.pvp+0.01)) "
                    If Rs("OrdenProductos") = 3 Then orderby = orderby & " ((t2.pvp/(1+(t4.iva/100*t3.iva_inc))-t1.cost_ult1)/(t1.cost_ult1+0.01)) "
                    If Rs("OrdenProductos") = 4 Then orderby = orderby & " (t2.pvp) "
                    If Rs("OrdenProductos") = 5 Then orderby = orderby & " (t1.fechaalta) "
                    ' Code 6 adds a left join, alias t5, to multicam for the field named in
                    ' OrdenProdCampoAdi and sorts on its valor. With no field named, it falls back
                    ' to name order.
                    If Rs("OrdenProductos") = 6 Then
                        If Rs("OrdenProdCampoAdi").ToString <> "" Then
                            JoinDbOrderby = " left join [" & Gestion & "].dbo.multicam t5 on rtrim(t1.codigo)=rtrim(t5.codigo) and t5.campo='" & TextoSQL(Rs("OrdenProdCampoAdi")) & "'"
                            orderby = orderby & " t5.valor "
                        Else
                            JoinDbOrderby = ""
                            orderby = orderby & " t1.nombre "
                        End If
                    End If
                    ' Direction 0 sorts ascending; any other value sorts descending.
                    If Rs("OrdenProdAscDes") = 0 Then orderby = orderby & " asc " Else orderby = orderby & " desc "
                    ' The second key repeats the same codes but joins multicam as t6, so the two
                    ' keys can sort on different extra fields.
                    If Rs("OrdenProductos2") = 0 Then orderby2 = orderby2 & " t1.nombre "
                    If Rs("OrdenProductos2") = 1 Then orderby2 = orderby2 & " (t2.pvp-t1.cost_ult1) "
                    If Rs("OrdenProductos2") = 2 Then orderby2 = orderby2 & " ((t2.pvp/(1+(t4.iva/100*t3.iva_inc))-t1.cost_ult1)/(t2.pvp+0.01)) "
                    If Rs("OrdenProductos2") = 3 Then orderby2 = orderby2 & " ((t2.pvp/(1+(t4.iva/100*t3.iva_inc))-t1.cost_ult1)/(t1.cost_ult1+0.01)) "
                    If Rs("OrdenProductos2") = 4 Then orderby2 = orderby2 & " (t2.pvp) "
                    If Rs("OrdenProductos2") = 5 Then orderby2 = orderby2 & " (t1.fechaalta) "
                    If Rs("OrdenProductos2") = 6 Then
                        If Rs("OrdenProdCampoAdi2").ToString <> "" Then
                            Try
                                joindb = " left join [" & Gestion & "].dbo.multicam t6 on rtrim(t1.codigo)=rtrim(t6.codigo) and t6.campo='" & TextoSQL(Rs("OrdenProdCampoAdi2")) & "'"
                                orderby2 = orderby2 & " t6.valor "
                            Catch ex As Exception
                                myLog(Now & "ERROR in getERP_productosCategoriasSubirOrdenadoDatatable: JOIN-> " & joindb.ToString & vbCrLf & ex.ToString, True, True)
                            End Try
                        Else
                            orderby2 = orderby2 & " t1.nombre "
                        End If
                    End If
                    If Rs("OrdenProdAscDes2") = 0 Then orderby2 = orderby2 & " asc " Else orderby2 = orderby2 & " desc "
                End If
                Rs.Close()
                ' Both orderings stay empty only when the category row was not found, and every
                ' article then gets position 1.
                If orderby = "" Or orderby2 = "" Then
                    cmd = "select t1.codigo," & DtCategoriasItem("id_category") & " as id_category,1 as position from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa='" & TextoSQL(RecuperarValoresConfiguracion("TarifaTienda")) & "' left join [" & Gestion & "].dbo.tarifas t3 on t2.tarifa=t3.codigo left join [" & Gestion & "].dbo.tipo_iva t4 on t1.tipo_iva=t4.codigo " & JoinDbOrderby & " " & joindb & " where " & where
                Else
                    ' ROW_NUMBER numbers the filtered articles 1, 2, 3 and so on by the first key,
                    ' using the second key to break ties.
                    cmd = "select t1.codigo," & DtCategoriasItem("id_category") & " as id_category,ROW_NUMBER() over (order by " & orderby & "," & orderby2 & ") as position from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa='" & TextoSQL(RecuperarValoresConfiguracion("TarifaTienda")) & "' left join [" & Gestion & "].dbo.tarifas t3 on t2.tarifa=t3.codigo left join [" & Gestion & "].dbo.tipo_iva t4 on t1.tipo_iva=t4.codigo " & JoinDbOrderby & " " & joindb & " where " & where
                End If
                myLog(cmd, True, True)
            End If
        Catch ex As Exception
            myLog("Error en getERP_ProductosCategoriasSubirOrdenadoDatatable " & ex.ToString, True, True)
        End Try
        Return getERPdataAdapter(cmd, Nothing)
    End Function

    ''' <summary>
    ''' Converts the store's category tree, while prepareCategoriesERPejecutado is False, so that id
    ''' 1 becomes a 'Root' row above the former top category. It then adds missing columns to the
    ''' articulo table. The flag is set at the end even when an error was logged, so later calls
    ''' return at once without retrying.
    ''' </summary>
    Sub prepareCategoriesERP()
        Dim cmdAUXX2 As New System.Data.SqlClient.SqlCommand
        Dim cmdAUXX3 As New System.Data.SqlClient.SqlCommand
        Dim RsAUXX2 As SqlClient.SqlDataReader
        If prepareCategoriesERPejecutado Then
            myLog("prepareCategoriesERP. Salimos porque se ha detectado ya una ejecucion en este entorno. No hace falta repetir", True, True)
            Exit Sub
        End If
        Try
            ' CommandTimeout is in seconds, so 120000 allows more than 33 hours per command.
            cmdAUXX2.CommandTimeout = 120000
            cmdAUXX2.Connection = getConexioLliure(0)
            cmdAUXX3.CommandTimeout = 120000
            cmdAUXX3.Connection = getConexioLliure(0)
            Dim nRight As Integer
            myLog(Now & " Comprobamos si estan adaptadas las categorias a 1.5", True, True)
            cmdAUXX2.CommandText = "select id,padre,nombre,descripcion,nleft,nright,position from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1"
            RsAUXX2 = cmdAUXX2.ExecuteReader
            If RsAUXX2.Read Then
                Try
                    ' If category 1 is already named ROOT in any case, the tree is treated as
                    ' converted, and only its descripcion is set to 'Root' when different.
                    If UCase(RsAUXX2("Nombre").ToString.Trim) = "ROOT" Then
                        If UCase(RsAUXX2("Descripcion").ToString.Trim) <> "ROOT" Then
                            cmdAUXX3.CommandText = "update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set descripcion='Root' where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1"
                            cmdAUXX3.ExecuteNonQuery()
                        End If
                    Else
                        ' Otherwise, id_padre is the smallest positive id other than 1 (2 if
                        ' none). id_Inicial is one more than the largest id below
                        ' CategoriaDescatalogados (3 if none).
                        Dim id_padre As Integer = 0
                        id_padre = myEU.getERPSingleValue("select coalesce(min(id),2) as id from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id>0 and not id=1")

                        Dim id_Inicial As Integer = 0
                        id_Inicial = myEU.getERPSingleValue("select coalesce(max(id),2)+1 as id from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id<" & CategoriaDescatalogados)
                        ' Moves category id_padre, with its translations, multi-assignments and
                        ' article links, to the free id id_Inicial under padre 2. This must happen
                        ' before id 1 moves to 2, because id_padre can itself be 2. Example with
                        ' ids 1, 2 and 5, and CategoriaDescatalogados above 5: id_padre is 2,
                        ' id_Inicial is 6, and category 2 becomes 6 under padre 2.
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] set id=" & id_Inicial & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & id_padre, 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopMultAsign] set id=" & id_Inicial & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & id_padre, 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set id=" & id_Inicial & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & id_padre, 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set id=" & id_Inicial & ",padre=2 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & id_padre, 4)
                        ' Children of the moved category follow it to id_Inicial.
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set padre=" & id_Inicial & " where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and padre=" & id_padre, 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatIdioma] set id=2 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1", 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopMultAsign] set id=2 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1", 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCatArt] set id=2 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1", 4)
                        ' Children of 1 are reparented to 2 before the row itself gets padre 1.
                        ' Otherwise this update would also catch the moved row and point it at its
                        ' own id. In the example, old category 1 becomes 2 under the new Root.
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set padre=2 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and padre=1", 4)
                        myEU.execERP("update [" & Comunes & "].dbo.[EWPrestaShopCategorias] set id=2,padre=1 where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=1", 4)
                        ' nright comes from the row read before the renumbering. The new Root
                        ' spans it plus 2, starting at nleft 1, and is inserted with active 1 and
                        ' seleccionado 0.
                        nRight = RsAUXX2("nright") + 2
                        myEU.execERP("insert into [" & Comunes & "].dbo.[EWPrestaShopCategorias] (id,padre,nombre,descripcion,familiaew,subfamiliaew,marcaew,caracew,imagen,peso,seleccionado,position,nleft,nright,active,MetaTitulo,MetaKeywords,MetaDescripcion,NumTienda,AdicionalesEW,PrecioDesde,Preciohasta,OrdenProductos,OrdenProdAscDes,OrdenProdCampoAdi,OrdenProductos2,OrdenProdAscDes2,OrdenProdCampoAdi2,inactiva) values (1, 0,'Root','Root','','','','','',0,0,0,1," & nRight & ",1,'','',''," & Tienda_activa & ",'',0,0,0,0,'',0,0,'',0)", 4)
                        ' Each ALTER runs only when Information_Schema lacks the column, so
                        ' repeated runs add nothing. Existing rows get null in the new nullable
                        ' columns because WITH VALUES is not used.
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Barras') alter table [" & Gestion & "].[dbo].articulo add Barras varchar(20) default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Id_tax') alter table [" & Gestion & "].[dbo].articulo add Id_tax integer default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Id_category') alter table [" & Gestion & "].[dbo].articulo add Id_category integer default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Level_Depth') alter table [" & Gestion & "].[dbo].articulo add Level_Depth integer default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Name_category') alter table [" & Gestion & "].[dbo].articulo add Name_category char(400) default '' null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Id_manufacturer') alter table [" & Gestion & "].[dbo].articulo add Id_manufacturer integer default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Name_manufactur') alter table [" & Gestion & "].[dbo].articulo add Name_manufactur char(254) default '' null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='Id_product') alter table [" & Gestion & "].[dbo].articulo add Id_product integer default 0 null", 4)
                        myEU.execERP("if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='PesoCat') alter table [" & Gestion & "].[dbo].articulo add PesoCat numeric(10,2) default 0 null", 4)
                        RsAUXX2.Close()
                        If Not modoConsola Then Form1.mybutton15()
                    End If
                Catch ex As Exception
                    myLog("Error en prepareCategoriesERP. Err1.  " & ex.ToString, True, True)
                End Try
            End If
            RsAUXX2.Close()
        Catch ex As Exception
            myLog("Error en prepareCategoriesERP" & ex.ToString, True, True)
        End Try
        prepareCategoriesERPejecutado = True
    End Sub

    ''' <summary>
    ''' Builds the article filter for one category as a WHERE fragment on articulo alias t1. It
    ''' combines the category row and its multi-assignments: families, subfamilies, brands and
    ''' characteristics become IN lists joined by and; extra-field rules become subqueries joined by
    ''' and or or; a price range and explicitly linked articles are added last. Each piece carries
    ''' its own joiner, so the caller strips the leading one. '' is returned for an unknown category
    ''' or on any error.
    ''' </summary>
    Function EncontrarFiltrados(Id_categoria As Integer, NumeroTienda As Integer) As String
        'obtenemos los valores utilizados para filtrar para cada categoria
        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        Dim DtCat As DataTable
        Dim DaCat As SqlClient.SqlDataAdapter
        Dim WhereEven As String
        Try
            cmd = New System.Data.SqlClient.SqlCommand
            cmd.Connection = ConexionERPDDBB(0)
            ' The category row supplies one value each for familiaew, subfamiliaew, marcaew and
            ' caracew; the multi-assignment rows add further values to the same lists.
            DaCat = getERPdataAdapter("select * from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria, getConexioLliure(0))
            DtCat = New DataTable
            DaCat.Fill(DtCat)
            If DtCat.Rows.Count > 0 Then
                ' The status label updates only report progress and are skipped in console mode.
                ' DoEvents still runs so pending window messages are handled.
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado familias"
                End If
                Application.DoEvents()
                WhereEven = ""
                cmd.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & " and not rtrim(familiaew)=''"
                Rs = cmd.ExecuteReader
                Do While Rs.Read
                    ' In multi-assignment rows '@#' stands for an empty family and adds ''. The
                    ' category's own value is handled the same way, except that '##' or blank adds
                    ' nothing.
                    If Trim(Rs("familiaew")) = "@#" Then
                        WhereEven = WhereEven & ",''"
                    Else
                        WhereEven = WhereEven & ",'" & TextoSQL(Trim(Rs("familiaew"))) & "'"
                    End If
                Loop
                Rs.Close()
                ' Comparing a String with Nothing treats Nothing as '', so this test is the same
                ' as <> ''.
                If Trim(DtCat.Rows(0)("familiaew").ToString) <> Nothing Then
                    If Trim(DtCat.Rows(0)("familiaew").ToString) <> "" And Trim(DtCat.Rows(0)("familiaew").ToString) <> "##" Then
                        If Trim(DtCat.Rows(0)("familiaew").ToString) = "@#" Then
                            WhereEven = WhereEven & ",''"
                        Else
                            WhereEven = WhereEven & ",'" & TextoSQL(Trim(DtCat.Rows(0)("familiaew").ToString)) & "'"
                        End If
                    End If
                End If
                ' Example: multi-assignments F1 and F2 plus category family F3 give " and
                ' rtrim(familia) in ('F1','F2','F3') ".
                If WhereEven <> "" Then
                    If Left(WhereEven, 1) = "," Then WhereEven = Right(WhereEven, Len(WhereEven) - 1)
                    WhereEven = " and rtrim(familia) in (" & Trim(WhereEven) & ") "
                End If
                Dim pos As Integer = 0
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado subfamilias paso 1"
                End If
                Application.DoEvents()
                Dim WhereEven1 As String = ""
                Dim WhereEven2 As String = ""
                cmd.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & " and not rtrim(subfamiliaew)=''"
                Rs = cmd.ExecuteReader
                Do While Rs.Read
                    If Trim(Rs("subfamiliaew")) = "@#" Then
                        WhereEven1 = WhereEven1 & ",''"
                    Else
                        ' Subfamily values have the form family#@subfamily. When the family part
                        ' equals the start of PrefijoFamiliasSubfamiliasMarcas, which is how
                        ' subfamilies without a family are coded, only the subfamily is matched
                        ' (WhereEven2). Otherwise the full value is matched (WhereEven1). Example:
                        ' 'A1#@S5' gives pos 3, and if the prefix starts with 'A1', 'S5' goes to
                        ' WhereEven2.
                        pos = InStr(Trim(Rs("subfamiliaew")), "#@")
                        ' A value without '#@' gives pos 0, and Left with length -1 throws, so the
                        ' whole filter comes back as '' through the outer catch.
                        If Left(Trim(Rs("subfamiliaew")), pos - 1) = Left(PrefijoFamiliasSubfamiliasMarcas, pos - 1) Then
                            WhereEven2 = WhereEven2 & ",'" & TextoSQL(Right(Trim(Rs("subfamiliaew")), Len(Trim(Rs("subfamiliaew"))) - pos - 1)) & "'"
                        Else
                            WhereEven1 = WhereEven1 & ",'" & TextoSQL(Trim(Rs("subfamiliaew"))) & "'"
                        End If
                    End If
                Loop
                Rs.Close()
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado subfamilias paso 2"
                End If
                Application.DoEvents()
                ' The category's own subfamily goes through the same '@#' and prefix tests, with
                ' '##' and blank ignored.
                If Trim(DtCat.Rows(0)("subfamiliaew").ToString) <> Nothing Then
                    If Trim(DtCat.Rows(0)("subfamiliaew").ToString) <> "" And Trim(DtCat.Rows(0)("subfamiliaew").ToString) <> "##" Then
                        If Trim(DtCat.Rows(0)("subfamiliaew").ToString) = "@#" Then
                            WhereEven1 = WhereEven1 & ",''"
                        Else
                            pos = InStr(Trim(DtCat.Rows(0)("subfamiliaew").ToString), "#@")
                            If Left(Trim(DtCat.Rows(0)("subfamiliaew").ToString), pos - 1) = Left(PrefijoFamiliasSubfamiliasMarcas, pos - 1) Then
                                WhereEven2 = WhereEven2 & ",'" & TextoSQL(Right(Trim(DtCat.Rows(0)("subfamiliaew").ToString), Len(Trim(DtCat.Rows(0)("subfamiliaew").ToString)) - pos - 1)) & "'"
                            Else
                                WhereEven1 = WhereEven1 & ",'" & TextoSQL(Trim(DtCat.Rows(0)("subfamiliaew").ToString)) & "'"
                            End If
                        End If
                    End If
                End If
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado subfamilias paso 3"
                End If
                Application.DoEvents()
                If WhereEven1 <> "" Then
                    If Left(WhereEven1, 1) = "," Then WhereEven1 = Right(WhereEven1, Len(WhereEven1) - 1)
                    ' familia+'#@'+subfamilia rebuilds the stored form so that full values can be
                    ' compared directly.
                    WhereEven1 = " rtrim(familia+'#@'+subfamilia) in (" & Trim(WhereEven1) & ") "
                End If
                If WhereEven2 <> "" Then
                    If Left(WhereEven2, 1) = "," Then WhereEven2 = Right(WhereEven2, Len(WhereEven2) - 1)
                    WhereEven2 = " rtrim(subfamilia) in (" & Trim(WhereEven2) & ") "
                End If
                ' With both kinds present, the result is " and (full in (...) or subfamily in
                ' (...) ) ", so an article matching either form passes.
                If WhereEven1 <> "" And WhereEven2 <> "" Then WhereEven1 = " and (" & WhereEven1 & " or " & WhereEven2 & " ) "
                If WhereEven1 <> "" And WhereEven2 = "" Then WhereEven1 = " and " & WhereEven1 & " "
                If WhereEven1 = "" And WhereEven2 <> "" Then WhereEven1 = " and " & WhereEven2 & " "
                '------------------------------------------ marcas
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado marcas"
                End If
                Application.DoEvents()
                Dim WhereEven3 = ""
                cmd.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & " and not rtrim(marcaew)=''"
                Rs = cmd.ExecuteReader
                Do While Rs.Read
                    If Trim(Rs("marcaew")) = "@#" Then
                        WhereEven3 = WhereEven3 & ",''"
                    Else
                        WhereEven3 = WhereEven3 & ",'" & TextoSQL(Trim(Rs("marcaew"))) & "'"
                    End If
                Loop
                Rs.Close()
                If Trim(DtCat.Rows(0)("marcaew").ToString) <> Nothing Then
                    If Trim(DtCat.Rows(0)("marcaew").ToString) <> "" And Trim(DtCat.Rows(0)("marcaew").ToString) <> "##" Then
                        ' For the category's own brand, '#@' is the empty marker that adds '',
                        ' whereas the multi-assignment rows read above use '@#'.
                        If Trim(DtCat.Rows(0)("marcaew").ToString) = "#@" Then
                            WhereEven3 = WhereEven3 & ",''"
                        Else
                            WhereEven3 = WhereEven3 & ",'" & TextoSQL(Trim(DtCat.Rows(0)("marcaew").ToString)) & "'"
                        End If
                    End If
                End If
                If WhereEven3 <> "" Then
                    If Left(WhereEven3, 1) = "," Then WhereEven3 = Right(WhereEven3, Len(WhereEven3) - 1)
                    WhereEven3 = " and rtrim(marca) in (" & Trim(WhereEven3) & ") "
                End If
                '-------------------------------------------- caracteristicas
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado características"
                End If
                Application.DoEvents()
                Dim WhereEven4 = ""
                cmd.CommandText = "select * from [" & Comunes & "].dbo.[EWPrestaShopMultAsign] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & " and not rtrim(caracEW)=''"
                Rs = cmd.ExecuteReader
                Do While Rs.Read
                    If Trim(Rs("caracEW")) = "@#" Then
                        WhereEven4 = WhereEven4 & ",''"
                    Else
                        WhereEven4 = WhereEven4 & ",'" & TextoSQL(Trim(Rs("caracEW"))) & "'"
                    End If
                Loop
                Rs.Close()
                ' The category's own characteristic follows the same markers as the brand: '#@'
                ' adds '', and '##' or blank adds nothing.
                If Trim(DtCat.Rows(0)("caracew").ToString) <> Nothing Then
                    If Trim(DtCat.Rows(0)("caracew").ToString) <> "" And Trim(DtCat.Rows(0)("caracew").ToString) <> "##" Then
                        If Trim(DtCat.Rows(0)("caracew").ToString) = "#@" Then
                            WhereEven4 = WhereEven4 & ",''"
                        Else
                            WhereEven4 = WhereEven4 & ",'" & TextoSQL(Trim(DtCat.Rows(0)("caracew").ToString)) & "'"
                        End If
                    End If
                End If
                If WhereEven4 <> "" Then
                    If Left(WhereEven4, 1) = "," Then WhereEven4 = Right(WhereEven4, Len(WhereEven4) - 1)
                    WhereEven4 = " and rtrim(carac) in (" & Trim(WhereEven4) & ") "
                End If
                '--------------------------------------------- ADICIONALES
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado adicionales"
                End If
                Application.DoEvents()
                Dim WhereEven5 = ""
                Dim AdicionalesEW As String = ""
                Dim PrecioDesde = "0"
                Dim PrecioHasta = "0"
                cmd.CommandText = "select coalesce(adicionalesew,'') as adicionalesew,coalesce(preciodesde,0) as preciodesde,coalesce(preciohasta,0) as preciohasta from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & ""
                Rs = cmd.ExecuteReader
                ' Missing category data leaves AdicionalesEW empty and both price bounds at "0",
                ' which produces no extra-field or price condition.
                If Rs.Read Then
                    AdicionalesEW = Rs("adicionalesew").ToString
                    PrecioDesde = Str(Rs("preciodesde").ToString)
                    PrecioHasta = Str(Rs("PrecioHasta").ToString)
                End If
                Rs.Close()
                ' AdicionalesEW holds one rule per CRLF-separated entry, with fields split by
                ' ·|#|·. The fields are the joiner, the field name, the operator (=, <>, instr,
                ' noinstr, >, <, >=, <=) and the value. Entries without the separator are ignored,
                ' and an unknown operator adds a group with no values and so no condition.
                If Trim(AdicionalesEW) <> "" Then
                    Dim campo As String = ""
                    Dim operador As String = ""
                    Dim String1 As String = ""
                    Dim proveedorAux As String = ""
                    Dim DtCamposFiltrar As New DataTable
                    DtCamposFiltrar.Columns.Clear()
                    DtCamposFiltrar.Columns.Add("OpcionCampoFiltrado")
                    DtCamposFiltrar.Columns.Add("CampoFiltrado")
                    DtCamposFiltrar.Columns.Add("ValoresIgual")
                    DtCamposFiltrar.Columns.Add("ValoresDiferente")
                    DtCamposFiltrar.Columns.Add("ValoresContenga")
                    DtCamposFiltrar.Columns.Add("ValoresNoContenga")
                    DtCamposFiltrar.Columns.Add("ValoresMayor")
                    DtCamposFiltrar.Columns.Add("ValoresMenor")
                    DtCamposFiltrar.Columns.Add("ValoresMayorIgual")
                    DtCamposFiltrar.Columns.Add("ValoresMenorIgual")
                    DtCamposFiltrar.Rows.Clear()
                    Dim Filtros As String()
                    Filtros = Split(AdicionalesEW, vbCrLf)
                    For X As Integer = 0 To UBound(Filtros)
                        If InStr(Filtros(X), "·|#|·") > 0 Then
                            Dim Filtro As String()
                            Filtro = Split(Filtros(X), "·|#|·")
                            ' Only an exact 'O' selects or; any other text, including blank, gives
                            ' and.
                            If CStr(Filtro(0)).Trim = "O" Then
                                operador = "or"
                            Else
                                operador = "and"
                            End If
                            campo = CStr(Filtro(1)).Trim
                            String1 = CStr(Filtro(2)).Trim
                            ' The value is uppercased here, and every comparison below wraps the
                            ' field in upper, so letter case in either side does not affect the
                            ' match.
                            proveedorAux = UCase(CStr(Filtro(3)).Trim)
                            Dim ValoresIgual As String = ""
                            Dim ValoresDiferente As String = ""
                            Dim ValoresContenga As String = ""
                            Dim ValoresNoContenga As String = ""
                            Dim ValoresMayor As String = ""
                            Dim ValoresMenor As String = ""
                            Dim ValoresMayorIgual As String = ""
                            Dim ValoresMenorIgual As String = ""
                            If String1 = "=" Then ValoresIgual = "·|#|·" & proveedorAux
                            If String1 = "<>" Then ValoresDiferente = "·|#|·" & proveedorAux
                            If String1 = "instr" Then ValoresContenga = "·|#|·" & proveedorAux
                            If String1 = "noinstr" Then ValoresNoContenga = "·|#|·" & proveedorAux
                            If String1 = ">" Then ValoresMayor = "·|#|·" & proveedorAux
                            If String1 = "<" Then ValoresMenor = "·|#|·" & proveedorAux
                            If String1 = ">=" Then ValoresMayorIgual = "·|#|·" & proveedorAux
                            If String1 = "<=" Then ValoresMenorIgual = "·|#|·" & proveedorAux
                            Dim DtCamposFiltrarf() As DataRow
                            ' Rules are grouped per field and joiner, and each operator column
                            ' accumulates '·|#|·' plus the value. Field Color with '=' red and '='
                            ' blue ends as '·|#|·RED·|#|·BLUE'. Splitting that yields an empty
                            ' first element, which is why the loops below start at index 1.
                            DtCamposFiltrarf = DtCamposFiltrar.Select("CampoFiltrado='" & campo & "' and OpcionCampoFiltrado='" & operador & "'")
                            Dim dr As DataRow
                            If DtCamposFiltrarf.Length > 0 Then
                                dr = DtCamposFiltrarf(0)
                                dr("ValoresIgual") = dr("ValoresIgual") + ValoresIgual
                                dr("ValoresDiferente") = dr("ValoresDiferente") + ValoresDiferente
                                dr("ValoresContenga") = dr("ValoresContenga") + ValoresContenga
                                dr("ValoresNoContenga") = dr("ValoresNoContenga") + ValoresNoContenga
                                dr("ValoresMayor") = dr("ValoresMayor") + ValoresMayor
                                dr("ValoresMenor") = dr("ValoresMenor") + ValoresMenor
                                dr("ValoresMayorIgual") = dr("ValoresMayorIgual") + ValoresMayorIgual
                                dr("ValoresMenorIgual") = dr("ValoresMenorIgual") + ValoresMenorIgual
                            Else
                                DtCamposFiltrar.Rows.Add(operador, campo, ValoresIgual, ValoresDiferente, ValoresContenga, ValoresNoContenga, ValoresMayor, ValoresMenor, ValoresMayorIgual, ValoresMenorIgual)
                            End If
                        End If
                    Next
                    For X As Integer = 0 To DtCamposFiltrar.Rows.Count - 1
                        operador = DtCamposFiltrar.Rows(X)("OpcionCampoFiltrado").ToString.Trim
                        campo = DtCamposFiltrar.Rows(X)("CampoFiltrado").ToString.Trim
                        Dim cmp As String
                        ' Nombre and Observacio are tested on the articulo table itself, with
                        ' Observacio converted to varchar(8000) first; any other field name is
                        ' looked up as a multicam valor.
                        If campo = "Nombre" Or campo = "Observacio" Then
                            cmp = ""
                            If campo = "Nombre" Then cmp = "Nombre"
                            If campo = "Observacio" Then cmp = "convert(varchar(8000),Observacio)"
                        Else
                            cmp = "valor"
                        End If
                        Dim WhereComodin As String() = Split(DtCamposFiltrar.Rows(X)("ValoresIgual").ToString, "·|#|·")
                        Dim WhereComodinNoIgual As String() = Split(DtCamposFiltrar.Rows(X)("ValoresDiferente").ToString, "·|#|·")
                        Dim WhereComodinContiene As String() = Split(DtCamposFiltrar.Rows(X)("ValoresContenga").ToString, "·|#|·")
                        Dim WhereComodinNoContiene As String() = Split(DtCamposFiltrar.Rows(X)("ValoresNoContenga").ToString, "·|#|·")
                        Dim WhereComodinMayor As String() = Split(DtCamposFiltrar.Rows(X)("ValoresMayor").ToString, "·|#|·")
                        Dim WhereComodinMenor As String() = Split(DtCamposFiltrar.Rows(X)("ValoresMenor").ToString, "·|#|·")
                        Dim WhereComodinMayorIgual As String() = Split(DtCamposFiltrar.Rows(X)("ValoresMayorIgual").ToString, "·|#|·")
                        Dim WhereComodinMenorIgual As String() = Split(DtCamposFiltrar.Rows(X)("ValoresMenorIgual").ToString, "·|#|·")
                        Dim W1 As String = ""
                        Dim W2 As String = ""
                        Dim W3 As String = ""
                        Dim W4 As String = ""
                        Dim W5 As String = ""
                        Dim W6 As String = ""
                        Dim W7 As String = ""
                        Dim W8 As String = ""
                        ' Values for = become an IN list and values for <> a NOT IN list on
                        ' upper(field).
                        For y = 1 To UBound(WhereComodin)
                            If W1 <> "" Then W1 = W1 & ","
                            W1 = W1 & "'" & WhereComodin(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        If W1 <> "" Then
                            W1 = " and upper(" & cmp & ") in (" & W1 & ")"
                        End If
                        For y = 1 To UBound(WhereComodinNoIgual)
                            If W2 <> "" Then W2 = W2 & ","
                            W2 = W2 & "'" & WhereComodinNoIgual(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        If W2 <> "" Then
                            W2 = " and upper(" & cmp & ") not in (" & W2 & ")"
                        End If
                        ' For instr the builder creates 0+charindex(v1,...)+charindex(v2,...) > 0,
                        ' which holds when any value occurs. noinstr uses the same sum = 0, which
                        ' holds only when none occurs.
                        For y = 1 To UBound(WhereComodinContiene)
                            If W3 = "" Then W3 = W3 & "0"
                            W3 = W3 & "+charindex('" & WhereComodinContiene(y).Replace("'", "'+char(39)+'") & "',upper(" & cmp & "))"
                        Next
                        If W3 <> "" Then W3 = " and " & W3 & ">0 "
                        For y = 1 To UBound(WhereComodinNoContiene)
                            If W4 = "" Then W4 = W4 & "0"
                            W4 = W4 & "+charindex('" & WhereComodinNoContiene(y).Replace("'", "'+char(39)+'") & "',upper(" & cmp & "))"
                        Next
                        If W4 <> "" Then W4 = " and " & W4 & "=0 "
                        ' Ordered comparisons are textual on upper(field), so '9' > '10' holds;
                        ' each value adds its own and-condition.
                        For y = 1 To UBound(WhereComodinMayor)
                            W5 = W5 & " and upper(" & cmp & ")>'" & WhereComodinMayor(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        For y = 1 To UBound(WhereComodinMenor)
                            W6 = W6 & " and upper(" & cmp & ")<'" & WhereComodinMenor(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        For y = 1 To UBound(WhereComodinMayorIgual)
                            W7 = W7 & " and upper(" & cmp & ")>='" & WhereComodinMayorIgual(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        For y = 1 To UBound(WhereComodinMenorIgual)
                            W8 = W8 & " and upper(" & cmp & ")<='" & WhereComodinMenorIgual(y).Replace("'", "'+char(39)+'") & "'"
                        Next
                        Dim WComodin As String = W1 & W2 & W3 & W4 & W5 & W6 & W7 & W8
                        ' For articulo fields the leading 'and' is cut because the conditions
                        ' follow WHERE directly; for multicam they follow campo='...' and keep it.
                        ' The piece is prefixed with the rule's joiner, giving for example " and
                        ' t1.codigo in (select rtrim(codigo) from ...multicam where
                        ' fichero='ARTICULO' and campo='Color'  and upper(valor) in ('RED') )".
                        If WComodin <> "" Then
                            If campo = "Nombre" Or campo = "Observacio" Then
                                If Left(WComodin.Trim, 2) = "or" Then
                                    WComodin = Right(WComodin.Trim, WComodin.Trim.Length - 2)
                                End If
                                If Left(WComodin.Trim, 3) = "and" Then
                                    WComodin = Right(WComodin.Trim, WComodin.Trim.Length - 3)
                                End If
                                WhereEven5 = WhereEven5 & " " & operador & " t1.codigo in (select rtrim(codigo) from [" & Gestion & "].dbo.articulo where " & WComodin & " )"
                            Else
                                WhereEven5 = WhereEven5 & " " & operador & " t1.codigo in (select rtrim(codigo) from [" & Gestion & "].dbo.multicam where fichero='ARTICULO' and campo='" & Replace(campo, "'", "'+char(39)+'") & "' " & WComodin & " )"
                            End If
                        End If
                    Next
                End If
                '---------------------------------------- PRECIOS
                If Not modoConsola Then
                    Form1.SyncStatusLabel.Text = "Filtrado precio"
                End If
                Application.DoEvents()
                Dim WhereEven6 = ""
                ' A price condition is added when either bound is non-zero, and the upper bound
                ' applies only when non-zero. So 10 and 0 mean pvp >= 10 with no ceiling, and 0
                ' and 50 mean pvp between 0 and 50, on the TarifaTienda tariff.
                If Val(PrecioDesde) <> 0 Or Val(PrecioHasta) <> 0 Then
                    WhereEven6 = " and t1.codigo in (select articulo from [" & Gestion & "].dbo.pvp where tarifa='" & TextoSQL(RecuperarValoresConfiguracion("TarifaTienda")) & "' and pvp>=" & PrecioDesde & If(Val(PrecioHasta) <> 0, " and pvp<=" & PrecioHasta, "") & ") "
                End If
                Dim WhereEven7 = ""
                Dim WhereEven8 = ""
                Dim OrIdArt As Boolean = True
                ' seleccionado is not tested, so every stored link of the category counts,
                ' including rows flagged 0 by an unfinished sweep.
                cmd.CommandText = "select id,articulo,seleccionado from [" & Comunes & "].dbo.[EWPrestaShopCatArt] where abs(coalesce(NumTienda,0))=" & Tienda_activa & " and id=" & Id_categoria & ""
                Rs = cmd.ExecuteReader
                Do While Rs.Read
                    WhereEven7 = WhereEven7 & ",'" & TextoSQL(Trim(Rs("articulo"))) & "'"
                Loop
                Rs.Close()
                If WhereEven7 <> "" Then
                    If Left(WhereEven7, 1) = "," Then WhereEven7 = Right(WhereEven7, Len(WhereEven7) - 1)
                    WhereEven8 = " or rtrim(t1.codigo) in (" & Trim(WhereEven7) & ") "
                End If

                ' The explicit-article piece comes last and starts with or. SQL binds AND tighter
                ' than OR, so 'A and B or C' means '(A and B) or C', and linked articles are
                ' included whatever the other filters say. Extra-field rules joined with or follow
                ' the same precedence against the pieces before them.
                Dim where As String = Trim(WhereEven & WhereEven1 & WhereEven3 & WhereEven4 & WhereEven5 & WhereEven6 & WhereEven8)
                myLog(where, True, True)
                Return where
            Else
                ' For an unknown category there is no filter, and the caller then keeps its empty
                ' placeholder query.
                Return ""
            End If
        Catch ex As Exception
            ' Any failure, including a malformed subfamily or extra-field entry, is logged, and ''
            ' is returned, which the caller treats as no filter.
            myLog("Error EncontrarFiltrados" & ex.ToString, True, True)
            Return ""
        End Try
    End Function
End Class
