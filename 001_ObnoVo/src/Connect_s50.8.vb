Imports ObnoVo.Module_CommonFunctions
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Renders a value as a SQL literal for the statements built in this class. Text that parses as
    ''' a plain invariant-culture decimal is returned bare. Anything else becomes a quoted string,
    ''' with each apostrophe turned into '+char(39)+' so SQL Server joins the pieces back together.
    ''' For example, " 12.5 " gives 12.5, "-3" gives -3, and "1,5" or "1e5" give '1,5' and '1e5',
    ''' because thousands separators and exponents are not allowed styles.
    ''' </summary>
    Private Function valorNumericoSQL(ByVal valor) As String
        ' Trimming first means padded numbers still count as numeric, and the trimmed text is also
        ' what gets quoted.
        Dim texto As String = Trim(CStr(valor))
        Dim numero As Decimal
        ' Only a leading sign and a decimal point are accepted, so the bare output is always a
        ' plain signed decimal literal.
        If Decimal.TryParse(texto, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, numero) Then
            Return texto
        End If
        ' Example: O'Neil becomes 'O'+char(39)+'Neil', which the server evaluates back to O'Neil.
        Return "'" & Replace(texto, "'", "'+char(39)+'") & "'"
    End Function

    ''' <summary>
    ''' Stores one product feature value. A row counts as existing when all four identifier columns
    ''' match, and an existing row keeps its old Value and Presentation_Value.
    ''' </summary>
    Sub comandoIceCat(ByVal Id_product, ByVal CategoryFeature_ID, ByVal CategoryFeatureGroup_ID, ByVal Feature_ID, ByVal Value, ByVal Presentation_Value)
        ' Both value columns are always sent quoted, so numeric-looking values are stored as text.
        Dim sql As String = "if not exists (select * from [" & Comunes & "].dbo.IcecatProductFeatures where Id_product=" & valorNumericoSQL(Id_product) & " and CategoryFeature_ID=" & valorNumericoSQL(CategoryFeature_ID) & " and CategoryFeatureGroup_ID=" & valorNumericoSQL(CategoryFeatureGroup_ID) & " and Feature_ID=" & valorNumericoSQL(Feature_ID) & ") " & _
         "insert into [" & Comunes & "].dbo.IcecatProductFeatures ( Id_product,CategoryFeature_ID,CategoryFeatureGroup_ID,Feature_ID,Value,Presentation_Value) values (" & valorNumericoSQL(Id_product) & "," & valorNumericoSQL(CategoryFeature_ID) & "," & valorNumericoSQL(CategoryFeatureGroup_ID) & "," & valorNumericoSQL(Feature_ID) & ",'" & Replace(Value, "'", "'+char(39)+'") & "','" & Replace(Presentation_Value, "'", "'+char(39)+'") & "')"

        execERP(sql, 4)

    End Sub

    ''' <summary>
    ''' Inserts a product header keyed only by Id_product. A repeated call for the same product
    ''' leaves the first stored data unchanged.
    ''' </summary>
    Sub insertarCaractIceCat(ByVal Id_product, ByVal Category, ByVal Name, ByVal Prod_id, ByVal Title, ByVal Suplier_Id, ByVal ShortSummaryDescription, ByVal LongSummaryDescription, ByVal ReleaseDate, ByVal EAN, ByVal HighPic)
        ' ReleaseDate has its hyphens stripped before quoting, so a dash-separated date reaches
        ' the column as a run of digits. Suplier_Id is written to the Supplier column.
        Dim sql As String = "if not exists (select * from [" & Comunes & "].dbo.IcecatProduct where Id_product=" & valorNumericoSQL(Id_product) & ") " & _
             "insert into [" & Comunes & "].dbo.IcecatProduct (Id_product,Category,Name,Prod_id,Title,Supplier,ShortSummaryDescription,LongSummaryDescription,ReleaseDate,EAN,HighPic) " & _
             "values (" & valorNumericoSQL(Id_product) & "," & valorNumericoSQL(Category) & ",'" & Replace(Name, "'", "'+char(39)+'") & "','" & Replace(Prod_id, "'", "'+char(39)+'") & "','" & Replace(Title, "'", "'+char(39)+'") & "'," & valorNumericoSQL(Suplier_Id) & ",'" & Replace(ShortSummaryDescription, "'", "'+char(39)+'") & "','" & Replace(LongSummaryDescription, "'", "'+char(39)+'") & "','" & Replace(Replace(ReleaseDate, "-", ""), "'", "'+char(39)+'") & "','" & Replace(EAN, "'", "'+char(39)+'") & "','" & Replace(HighPic, "'", "'+char(39)+'") & "')"

        execERP(sql, 4)

    End Sub

    ''' <summary>
    ''' Inserts a category once, keyed by id. ParentCategory is rendered as a number when it parses
    ''' as one.
    ''' </summary>
    Sub importCaractIceCat(ByVal Name, ByVal LowPic, ByVal Description, ByVal Category_ID, ByVal ParentCategory)
        Dim sql As String = "if not exists (select id from [" & Comunes & "].dbo.IcecatCategories where id=" & valorNumericoSQL(Category_ID) & ") " & _
                "insert into [" & Comunes & "].dbo.IcecatCategories (id,name,parentcategory,description,LowPic) values " & _
                "(" & valorNumericoSQL(Category_ID) & ",'" & Replace(Name, "'", "'+char(39)+'") & "'," & valorNumericoSQL(ParentCategory) & ",'" & Replace(Description, "'", "'+char(39)+'") & "','" & Replace(LowPic, "'", "'+char(39)+'") & "') "

        execERP(sql, 4)
    End Sub

    ''' <summary>
    ''' Runs two independent guarded inserts: the category-to-group link, then the group's own name
    ''' row. Each one checks its own existence, so the second still runs when the link already
    ''' existed. The group name is taken from the same Name as the link row.
    ''' </summary>
    Sub insertarGrupoCaractIceCat(ByVal Name, ByVal LowPic, ByVal Description, ByVal Category_ID, ByVal ParentCategory, ByVal CategoryFeatureGroup_id, ByVal FeatureGroup_id)
        Dim sql As String = "if not exists (select * from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup where CategoryFeatureGroup_id=" & valorNumericoSQL(CategoryFeatureGroup_id) & " and Category_id=" & valorNumericoSQL(Category_ID) & " and FeatureGroup_id=" & valorNumericoSQL(FeatureGroup_id) & ") " & _
                "insert into [" & Comunes & "].dbo.IcecatCategoryFeatureGroup (Category_Id,CategoryFeatureGroup_id,FeatureGroup_id,name,LowPic) values " & _
                "(" & valorNumericoSQL(Category_ID) & "," & valorNumericoSQL(CategoryFeatureGroup_id) & "," & valorNumericoSQL(FeatureGroup_id) & ",'" & Replace(Name, "'", "'+char(39)+'") & "','" & Replace(LowPic, "'", "'+char(39)+'") & "') "
        execERP(sql, 4)
        ' Keyed only by FeatureGroup_id, so the first name stored for a group wins over later
        ' ones.
        sql = "if not exists (select * from [" & Comunes & "].dbo.IcecatFeatureGroup where FeatureGroup_id=" & valorNumericoSQL(FeatureGroup_id) & ") " & _
                    "insert into [" & Comunes & "].dbo.IcecatFeatureGroup (FeatureGroup_id,name) values " & _
            "(" & valorNumericoSQL(FeatureGroup_id) & ",'" & Replace(Name, "'", "'+char(39)+'") & "') "

        execERP(sql, 4)

    End Sub

    ''' <summary>
    ''' Mirrors the group routine. It first inserts the category feature, keyed by group, category
    ''' feature and feature id. It then inserts the global feature name keyed by ID.
    ''' </summary>
    Sub insertarFeatureCaractIceCat(ByVal Name, ByVal Description, ByVal Category_ID, ByVal ParentCategory, ByVal CategoryFeatureGroup_id, ByVal CategoryFeature_ID, ByVal FeatureGroup_id, ByVal ID_Medida, ByVal ID, ByVal Sign)
        Dim sql As String = "if not exists (select * from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_id=" & valorNumericoSQL(CategoryFeatureGroup_id) & " and CategoryFeature_id=" & valorNumericoSQL(CategoryFeature_ID) & " and id=" & valorNumericoSQL(ID) & ") " & _
                             "insert into [" & Comunes & "].dbo.IcecatCategoryFeature (CategoryFeature_ID,CategoryFeatureGroup_ID,Id,name,ID_Medida,Sign) values (" & valorNumericoSQL(CategoryFeature_ID) & "," & valorNumericoSQL(CategoryFeatureGroup_id) & "," & valorNumericoSQL(ID) & ",'" & Replace(Name, "'", "'+char(39)+'") & "'," & valorNumericoSQL(ID_Medida) & ",'" & Replace(Sign, "'", "'+char(39)+'") & "') "
        execERP(sql, 4)
        ' ID serves here as Feature_ID, and the first Name seen for that id is kept.
        sql = "if not exists (select * from [" & Comunes & "].dbo.IcecatFeature where Feature_id=" & valorNumericoSQL(ID) & ") " & _
                        "insert into [" & Comunes & "].dbo.IcecatFeature (Feature_ID,name) values " & _
                "(" & valorNumericoSQL(ID) & ",'" & Replace(Name, "'", "'+char(39)+'") & "') "
        execERP(sql, 4)
    End Sub

    Function getErp_NumNuevaLineaArt_foto(ByVal articulo As String) As String
        Return getERPSingleValue("select coalesce(max(linea),0)+1 as linea from [" & Gestion & "].dbo.art_foto where articulo='" & articulo.Trim.Replace("'", "'+char(39)+'") & "'")

    End Function
    ''' <summary>
    ''' Creates a minimal article and its dependent rows, in a fixed order. The pvp and multicam
    ''' inserts select from articulo filtered by this code, so they produce rows only after the
    ''' article insert has run.
    ''' </summary>
    Sub getErp_Insertararticulo_barra_pvp_multicam(ByVal codigo As String, ByVal nombre As String)
        ' The family code is the first LongitudCodigoFamilia characters of
        ' PrefijoFamiliasSubfamiliasMarcas. The VAT type is fixed at '00'.
        execERP("insert into [" & Gestion & "].dbo.articulo (codigo,nombre,familia,tipo_iva,observacio,imagen) values ('" & codigo.Trim.Replace("'", "'+char(39)+'") & "','" & nombre.Trim.Replace("'", "'+char(39)+'") & "','" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "','00','','')", 4)
        ' Adds one barcode row with an empty code and 1 unit.
        execERP("insert into [" & Gestion & "].dbo.barras (articulo,barras,unidades) values ('" & codigo.Trim.Replace("'", "'+char(39)+'") & "','',1)", 4)
        ' Pairs the article with every tariff through a join on 1=1. The coalesce test keeps only
        ' pairs that have no pvp row yet, so each missing tariff gets a zero price and a rerun
        ' adds nothing.
        execERP("insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')='' and t1.codigo='" & codigo.Trim.Replace("'", "'+char(39)+'") & "'", 4)
        ' Adds an empty value for each extra field flagged with articulo=1 that the article lacks.
        ' Codes are compared trimmed, so padding differences do not create duplicates.
        execERP("insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t1.codigo='" & codigo.Trim.Replace("'", "'+char(39)+'") & "'", 4)
    End Sub

    ''' <summary>
    ''' Adds a permitted value for a feature once per id and value pair.
    ''' </summary>
    Sub insertarRestricioCaractIceCat(ByVal ID, ByVal RestrictedValue)
        Dim sql As String = "if not exists (select * from [" & Comunes & "].dbo.IcecatRestrictedValue where id=" & valorNumericoSQL(ID) & " and RestrictedValue='" & Replace(RestrictedValue, "'", "'+char(39)+'") & "' ) " & _
                      "insert into [" & Comunes & "].dbo.IcecatRestrictedValue (ID,RestrictedValue) values (" & valorNumericoSQL(ID) & ",'" & Replace(RestrictedValue, "'", "'+char(39)+'") & "') "
        execERP(sql, 4)

    End Sub

    ''' <summary>
    ''' The name argument is matched against id, and text is trimmed before matching. Only rows
    ''' whose stored value equals the trimmed text get the image.
    ''' </summary>
    Sub updateRestricioCaractIceCat(ByVal imagen, ByVal name, ByVal text)
        Dim sql As String = "update [" & Comunes & "].dbo.IcecatRestrictedValue set imagen='" & Replace(imagen, "'", "'+char(39)+'") & "' where id=" & valorNumericoSQL(name) & " and RestrictedValue='" & Replace(Trim(text), "'", "'+char(39)+'") & "'"
        execERP(sql, 4)

    End Sub

    ''' <summary>
    ''' Returns the client code configured under ClientePedido. It is returned only when factucnf
    ''' has a row for the given company and that client exists in clientes.
    ''' </summary>
    Function getErp_clienteFijo(ByVal EmpresaPedidos As String) As String
        Return getERPSingleValue("select coalesce(t2.codigo,'') as cliente from [" & Gestion & "].dbo.factucnf t1 left join [" & Gestion & "].dbo.clientes t2 on 1=1 where t1.empresa='" & Replace(EmpresaPedidos, "'", "'+char(39)+'") & "' and t2.codigo='" & RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim.Replace("'", "'+char(39)+'") & "'")

    End Function

    ''' <summary>
    ''' valor is spliced in unquoted as the select list, so it must be a column name or expression
    ''' of clientes.
    ''' </summary>
    Function getErp_clienteValor(ByVal cliente As String, ByVal valor As String) As String
        Return getERPSingleValue("select " & valor & " from [" & Gestion & "].dbo.clientes where codigo='" & Replace(cliente, "'", "'+char(39)+'") & "'")

    End Function

    ''' <summary>
    ''' As with clients, valor is spliced in raw as the select list of articulo.
    ''' </summary>
    Function getErp_articuloValor(ByVal articulo As String, ByVal valor As String) As String
        Return getERPSingleValue("select " & valor & " from [" & Gestion & "].dbo.articulo where codigo='" & Replace(articulo, "'", "'+char(39)+'") & "'")

    End Function

    ''' <summary>
    ''' Reads the article from the gestionPedido database, not Gestion. cta_venta comes back as an
    ''' empty string when the family has no match.
    ''' </summary>
    Function getErp_art_Familia_cuenta(ByVal articulo As String) As SqlDataReader
        Return getERPdata("select t1.familia,coalesce(t2.cta_venta,'') as cta_venta,t1.cost_ult1 from [" & gestionPedido & "].dbo.articulo t1 left join [" & gestionPedido & "].dbo.familias t2 on t1.familia=t2.codigo where t1.codigo='" & Replace(articulo, "'", "'+char(39)+'") & "'", 0)

    End Function
    ''' <summary>
    ''' The caller reads the article columns from the returned reader, which holds at most the rows
    ''' matching this code.
    ''' </summary>
    Function getErp_articulos(ByVal articulo As String) As SqlDataReader
        Return getERPdata("select codigo,nombre,familia,subfamilia,marca,carac,imagen,observacio,lcolor,baja,tipo_iva,P_importe from [" & Gestion & "].dbo.articulo where codigo='" & Replace(articulo, "'", "'+char(39)+'") & "'", 0)
    End Function

    ''' <summary>
    ''' The article filter sits in the join condition, so every tariff is listed. Tariffs with no
    ''' price for this article show 0. The label is built as code-name.
    ''' </summary>
    Function getERP_tarifas(ByVal codigo As String) As SqlDataReader
        Return getERPdata("select t1.codigo as codigotarifa,t1.codigo+'-'+t1.nombre as tarifa,coalesce(t2.pvp,0) as precio from [" & Gestion & "].dbo.tarifas t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.tarifa and t2.articulo='" & Replace(codigo, "'", "'+char(39)+'") & "'", 0)

    End Function

    ''' <summary>
    ''' Lists warehouse codes and names only; no quantities are read.
    ''' </summary>
    Function getErp_stock() As SqlDataReader
        Return getERPdata("select t1.codigo as codigoalmacen,t1.nombre as almacen from [" & Gestion & "].dbo.almacen t1", 0)

    End Function

    ''' <summary>
    ''' The parameter is untyped, so this overload takes Object. A String argument binds to the
    ''' String overload below, which returns the article's colours instead of a colour row.
    ''' </summary>
    Function getErp_colores(ByVal color) As SqlDataReader
        Return getERPdata("select * from [" & Comunes & "].dbo.colores where codigo='" & Replace(color, "'", "'+char(39)+'") & "'", 0)

    End Function

    ''' <summary>
    ''' Returns all barcodes with their unit counts for one article.
    ''' </summary>
    Function getErp_barras(ByVal codigo As String) As SqlDataReader
        Return getERPdata("select t1.barras,t1.unidades from [" & Gestion & "].dbo.barras t1 where t1.articulo='" & Replace(codigo, "'", "'+char(39)+'") & "'", 0)

    End Function

    ''' <summary>
    ''' Removes every barcode of the article, trimmed, so insertBarras can rebuild the set.
    ''' </summary>
    Sub delBarras(ByVal codigo As String)
        execERP("delete from [" & Gestion & "].dbo.barras where articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "'", 4)

    End Sub
    ''' <summary>
    ''' The article code is trimmed but the barcode is not. Units go through valorNumericoSQL, so
    ''' "6" is stored as the number 6.
    ''' </summary>
    Sub insertBarras(ByVal codigo As String, ByVal barras As String, ByVal unidades As String)
        execERP("insert into [" & Gestion & "].dbo.barras (articulo,barras,unidades) values ('" & Replace(Trim(codigo), "'", "'+char(39)+'") & "','" & Replace(barras, "'", "'+char(39)+'") & "'," & valorNumericoSQL(unidades) & ")", 4)

    End Sub

    ''' <summary>
    ''' Sizes come ordered by size code. The name is null when the size has no row in tallas.
    ''' </summary>
    Function getErp_tallas(ByVal codigo As String) As SqlDataReader
        Return getERPdata("select t1.talla,t2.nombre from [" & Comunes & "].dbo.art_tall t1 left join [" & Comunes & "].dbo.tallas t2 on t1.talla=t2.codigo where t1.articulo='" & Replace(codigo, "'", "'+char(39)+'") & "' order by t1.talla", 0)

    End Function

    ''' <summary>
    ''' Same pattern as the sizes query, for the colours linked to one article.
    ''' </summary>
    Function getErp_colores(ByVal codigo As String) As SqlDataReader
        Return getERPdata("select t1.color,t2.nombre from [" & Comunes & "].dbo.art_colo t1 left join [" & Comunes & "].dbo.colores t2 on t1.color=t2.codigo where t1.articulo='" & Replace(codigo, "'", "'+char(39)+'") & "' order by t1.color", 0)

    End Function
    ''' <summary>
    ''' Updates the name and image of an existing colour, with all values trimmed. An unknown code
    ''' matches no row, so nothing changes.
    ''' </summary>
    Sub guardarMantenimientos(ByVal nombre As String, ByVal imagen As String, ByVal codigo As String)
        execERP("update [" & Comunes & "].dbo.colores set nombre='" & Replace(Trim(nombre), "'", "'+char(39)+'") & "',imagen='" & Replace(Trim(imagen), "'", "'+char(39)+'") & "' where codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "'", 4)

    End Sub


End Class
