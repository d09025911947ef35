Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports ObnoVo.Functions
Imports ObnoVo.Constants

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    Sub comandoIceCat(Id_product, CategoryFeature_ID, CategoryFeatureGroup_ID, Feature_ID, Value, Presentation_Value)

        Dim consulta As String

        ' Each apostrophe in a text value becomes '+char(39)+', so the literal is rebuilt by
        ' concatenation: O'Neil is sent as 'O'+char(39)+'Neil', which SQL Server evaluates back to
        ' O'Neil. The existence check and the insert go out as one batch, so calling again with
        ' the same four ids leaves the table unchanged and does not update Value. The ids are
        ' spliced in unquoted, so they must be numeric text.
        consulta = "if not exists (select * from [" & Comunes & "].dbo.IcecatProductFeatures where Id_product=" & Id_product & " and CategoryFeature_ID=" & CategoryFeature_ID & " and CategoryFeatureGroup_ID=" & CategoryFeatureGroup_ID & " and Feature_ID=" & Feature_ID & ") " & _
                   "insert into [" & Comunes & "].dbo.IcecatProductFeatures ( Id_product,CategoryFeature_ID,CategoryFeatureGroup_ID,Feature_ID,Value,Presentation_Value) values (" & Id_product & "," & CategoryFeature_ID & "," & CategoryFeatureGroup_ID & "," & Feature_ID & ",'" & Replace(Value, "'", "'+char(39)+'") & "','" & Replace(Presentation_Value, "'", "'+char(39)+'") & "')"
        execERP(consulta, 4)

    End Sub
    Public Sub insertarCaractIceCat(Id_product, Category, Name, Prod_id, Title, Suplier_Id, ShortSummaryDescription, LongSummaryDescription, ReleaseDate, EAN, HighPic)

        Dim consulta As String

        ' Only a missing Id_product gets a row, and an existing product keeps its old title and
        ' descriptions. ReleaseDate is not apostrophe-escaped. Instead its hyphens are stripped,
        ' so a year-month-day value written with hyphens is stored as eight digits. Category and
        ' Suplier_Id go in unquoted, and Suplier_Id fills the Supplier column.
        consulta = "if not exists (select * from [" & Comunes & "].dbo.IcecatProduct where Id_product=" & Id_product & ") " & _
            "insert into [" & Comunes & "].dbo.IcecatProduct (Id_product,Category,Name,Prod_id,Title,Supplier,ShortSummaryDescription,LongSummaryDescription,ReleaseDate,EAN,HighPic) " & _
            "values (" & Id_product & "," & Category & ",'" & Replace(Name, "'", "'+char(39)+'") & "','" & Replace(Prod_id, "'", "'+char(39)+'") & "','" & Replace(Title, "'", "'+char(39)+'") & "'," & Suplier_Id & ",'" & Replace(ShortSummaryDescription, "'", "'+char(39)+'") & "','" & Replace(LongSummaryDescription, "'", "'+char(39)+'") & "','" & Replace(ReleaseDate, "-", "") & "','" & Replace(EAN, "'", "'+char(39)+'") & "','" & Replace(HighPic, "'", "'+char(39)+'") & "')"
        execERP(consulta, 4)

    End Sub

    Public Sub importCaractIceCat(Name, LowPic, Description, Category_ID, ParentCategory)

        Dim consulta As String

        ' Categories are keyed by id alone. ParentCategory is inserted unquoted and must be
        ' numeric.
        consulta = "if not exists (select id from [" & Comunes & "].dbo.IcecatCategories where id=" & Category_ID & ") " & _
                   "insert into [" & Comunes & "].dbo.IcecatCategories (id,name,parentcategory,description,LowPic) values (" & Category_ID & ",'" & Replace(Name, "'", "'+char(39)+'") & "'," & ParentCategory & ",'" & Replace(Description, "'", "'+char(39)+'") & "','" & Replace(LowPic, "'", "'+char(39)+'") & "') "

        execERP(consulta, 4)

    End Sub

    ''' <summary>
    ''' Description and ParentCategory are accepted but not used here. The same Name fills both the
    ''' category link row and the feature group row.
    ''' </summary>
    Public Sub insertarGrupoCaractIceCat(Name, LowPic, Description, Category_ID, ParentCategory, CategoryFeatureGroup_id, FeatureGroup_id)
        Dim consulta As String
        ' The link between a category and a feature group counts as present only when all three
        ' ids match.
        consulta = "if not exists (select * from [" + Comunes + "].dbo.IcecatCategoryFeatureGroup " + _
                   "where CategoryFeatureGroup_id=" & CategoryFeatureGroup_id & _
                        " and Category_id=" & Category_ID & _
                        " and FeatureGroup_id=" & FeatureGroup_id & ") " & _
                   "insert into [" & Comunes & "].dbo.IcecatCategoryFeatureGroup " + _
                   "(Category_Id,CategoryFeatureGroup_id,FeatureGroup_id,name,LowPic)" + _
                   " values (" & Category_ID & _
                         "," & CategoryFeatureGroup_id & _
                         "," & FeatureGroup_id & _
                         ",'" & Replace(Name, "'", "'+char(39)+'") & "','" & Replace(LowPic, "'", "'+char(39)+'") & "') "
        execERP(consulta, 4)

        ' This second batch runs whether or not the first one inserted anything. A group that is
        ' already linked still gets its own IcecatFeatureGroup row if that row is missing. The
        ' group is keyed by FeatureGroup_id only.
        consulta = "if not exists (select * from [" + Comunes + "].dbo.IcecatFeatureGroup " + _
                   "where FeatureGroup_id=" & FeatureGroup_id & _
                   ") " & _
                   "insert into [" & Comunes & "].dbo.IcecatFeatureGroup " + _
                   "(FeatureGroup_id,name)" + _
                   " values (" &
                         FeatureGroup_id & _
                         ",'" & Replace(Name, "'", "'+char(39)+'") & "') "
        execERP(consulta, 4)
    End Sub

    ''' <summary>
    ''' Description, Category_ID, ParentCategory and FeatureGroup_id are not used. ID identifies the
    ''' feature in both tables, and ID_Medida goes in unquoted.
    ''' </summary>
    Public Sub insertarFeatureCaractIceCat(Name, Description, Category_ID, ParentCategory, CategoryFeatureGroup_id, CategoryFeature_ID, FeatureGroup_id, ID_Medida, ID, Sign)

        Dim consulta As String

        consulta = "if not exists (select * from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_id=" & CategoryFeatureGroup_id & " and CategoryFeature_id=" & CategoryFeature_ID & " and id=" & ID & ") " & _
          "insert into [" + Comunes & "].dbo.IcecatCategoryFeature (CategoryFeature_ID,CategoryFeatureGroup_ID,Id,name,ID_Medida,Sign) values (" & CategoryFeature_ID & "," & CategoryFeatureGroup_id & "," & ID & ",'" & Replace(Name, "'", "'+char(39)+'") & "'," & ID_Medida & ",'" & Replace(Sign, "'", "'+char(39)+'") & "') "
        execERP(consulta, 4)

        ' The feature itself is added once per ID, whatever category feature group it was first
        ' seen under.
        consulta = "if not exists (select * from [" & Comunes & "].dbo.IcecatFeature where Feature_id=" & ID & ") " & _
                   "insert into [" + Comunes & "].dbo.IcecatFeature (Feature_ID,name) values (" & ID & ",'" & Replace(Name, "'", "'+char(39)+'") & "') "
        execERP(consulta, 4)
    End Sub

    Function getErp_NumNuevaLineaArt_foto(articulo As String) As String

        Return getERPSingleValue("select coalesce(max(linea),0)+1 as linea from [" + Gestion + "].dbo.art_foto where articulo='" + articulo.Trim().Replace("'", "'+char(39)+'") + "'")

    End Function
    ''' <summary>
    ''' The insert into articulo must come first. The pvp and multicam inserts select the new code
    ''' from articulo, so without that row they would insert nothing. The family is the first
    ''' LongitudCodigoFamilia characters of PrefijoFamiliasSubfamiliasMarcas, and tipo_iva is fixed
    ''' at '00'.
    ''' </summary>
    Public Sub getErp_Insertararticulo_barra_pvp_multicam(codigo As String, nombre As String)

        execERP("insert into [" + Gestion + "].dbo.articulo (codigo,nombre,familia,tipo_iva,observacio,imagen) values ('" + codigo.Trim().Replace("'", "'+char(39)+'") + "','" + nombre.Trim().Replace("'", "'+char(39)+'") + "','" + Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) + "','00','','')", 4)
        execERP("insert into [" + Gestion + "].dbo.barras (articulo,barras,unidades) values ('" + codigo.Trim().Replace("'", "'+char(39)+'") + "','',1)", 4)
        ' The join on 1=1 pairs the article with every tariff. The left join to pvp and the
        ' coalesce tests keep only pairs that have no price yet, so each missing tariff gets a
        ' zero price and a rerun adds nothing.
        execERP("insert into [" + Gestion + "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" + Gestion + "].dbo.articulo t1 left join [" + Gestion + "].dbo.tarifas t2 on 1=1 left join [" + Gestion + "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')='' and t1.codigo='" + codigo.Trim().Replace("'", "'+char(39)+'") + "'", 4)
        ' A blank value is added for every custom field flagged articulo=1 that the article lacks.
        ' Codes are compared with spaces trimmed on both sides. The filter on t1.codigo makes the
        ' right join behave like an inner join.
        execERP("insert into [" + Gestion + "].dbo.multicam (fichero,codigo,campo,valor) select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" + Gestion + "].dbo.articulo t1 right join [" + Gestion + "].dbo.mcampos t2 on 1=1 left join [" + Gestion + "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t1.codigo='" + codigo.Trim().Replace("'", "'+char(39)+'") + "'", 4)

    End Sub

    Public Sub insertarRestricioCaractIceCat(ID, RestrictedValue)

        Dim consulta As String

        ' A restricted value is keyed by the pair of feature ID and value text, so one feature can
        ' hold many allowed values.
        consulta = "if not exists (select * from [" & Comunes & "].dbo.IcecatRestrictedValue where id=" & ID & " and RestrictedValue='" & Replace(RestrictedValue, "'", "'+char(39)+'") & "' ) " & _
          "insert into [" & Comunes & "].dbo.IcecatRestrictedValue (ID,RestrictedValue) values (" & ID & ",'" & Replace(RestrictedValue, "'", "'+char(39)+'") & "') "
        execERP(consulta, 4)

    End Sub

    Public Sub updateRestricioCaractIceCat(imagen, name, text)

        Dim consulta As String

        ' The name parameter carries the numeric id, trimmed and unquoted. The text is trimmed
        ' before matching, so only stored values equal to the trimmed text get the image.
        consulta = "update [" & Comunes & "].dbo.IcecatRestrictedValue" _
            & " set imagen='" & Replace(imagen, "'", "'+char(39)+'") _
            & "' where id=" & name.trim _
            & " and RestrictedValue='" & Replace(Trim(text), "'", "'+char(39)+'") & "'"
        execERP(consulta, 4)

    End Sub
    Function getErp_clienteFijo(EmpresaPedidos As String) As String

        ' The join on 1=1 pairs every factucnf row with every client. The filters then keep the
        ' configured ClientePedido code only when that client exists and the company
        ' EmpresaPedidos has a factucnf row.
        Return getERPSingleValue("select coalesce(t2.codigo,'') as cliente from [" + Gestion + "].dbo.factucnf t1 left join [" + Gestion + "].dbo.clientes t2 on 1=1 where t1.empresa='" + Replace(EmpresaPedidos, "'", "'+char(39)+'") + "' and t2.codigo='" + RecuperarValoresConfiguracion("ClientePedido", False).ToString.Trim.Replace("'", "'+char(39)+'") + "'")

    End Function
    Function getErp_clienteValor(cliente As String, valor As String) As String

        ' valor is placed verbatim in the select list, so it must be a valid column or expression
        ' of clientes; for example "nombre" returns the client's name.
        Return getERPSingleValue("select " + valor + " from [" + Gestion + "].dbo.clientes where codigo='" + Replace(cliente, "'", "'+char(39)+'") + "'")

    End Function
    Function getErp_articuloValor(articulo As String, valor As String) As String

        ' Works like getErp_clienteValor but on articulo. valor is again a verbatim column or
        ' expression.
        Return getERPSingleValue("select " + valor + " from [" + Gestion + "].dbo.articulo where codigo='" + Replace(articulo, "'", "'+char(39)+'") + "'")

    End Function
    Function getErp_art_Familia_cuenta(articulo As String) As SqlDataReader

        ' Reads from the gestionPedido database rather than Gestion. cta_venta comes back as ''
        ' when the article's family has no familias row.
        Return getERPdata("select t1.familia,coalesce(t2.cta_venta,'') as cta_venta,t1.cost_ult1 from [" + gestionPedido + "].dbo.articulo t1 left join [" + gestionPedido + "].dbo.familias t2 on t1.familia=t2.codigo where t1.codigo='" + Replace(articulo, "'", "'+char(39)+'") + "'", 0)

    End Function
    Function getErp_articulos(articulo As String) As SqlDataReader

        Return getERPdata("select codigo,nombre,familia,subfamilia,marca,carac,imagen,observacio,lcolor,baja,tipo_iva,P_importe from [" + Gestion + "].dbo.articulo where codigo='" + Replace(articulo, "'", "'+char(39)+'") + "'", 0)

    End Function
    Function getERP_tarifas(codigo As String) As SqlDataReader

        ' The article filter sits in the join condition, so every tariff is returned. Tariffs
        ' without a price for this article show 0, and the label reads code-name.
        Return getERPdata("select t1.codigo as codigotarifa,t1.codigo+'-'+t1.nombre as tarifa,coalesce(t2.pvp,0) as precio from [" + Gestion + "].dbo.tarifas t1 left join [" + Gestion + "].dbo.pvp t2 on t1.codigo=t2.tarifa and t2.articulo='" + Replace(codigo, "'", "'+char(39)+'") + "'", 0)

    End Function
    Function getErp_stock() As SqlDataReader

        ' Lists the code and name of every warehouse.
        Return getERPdata("select t1.codigo as codigoalmacen,t1.nombre as almacen from [" + Gestion + "].dbo.almacen t1", 0)

    End Function
    ''' <summary>
    ''' This overload takes an untyped parameter. A String argument binds to the String overload
    ''' below instead, so this one is reached only with other argument types.
    ''' </summary>
    Function getErp_colores(color) As SqlDataReader

        Return getERPdata("select * from [" & Comunes & "].dbo.colores where codigo='" & Replace(color, "'", "'+char(39)+'") & "'", 0)

    End Function
    Function getErp_barras(codigo As String) As SqlDataReader

        Return getERPdata("select t1.barras,t1.unidades from [" + Gestion + "].dbo.barras t1 where t1.articulo='" + Replace(codigo, "'", "'+char(39)+'") + "'", 0)

    End Function

    ''' <summary>
    ''' Deleting every barcode of the trimmed article code lets a later insertBarras series replace
    ''' the whole set.
    ''' </summary>
    Sub delBarras(codigo As String)
        execERP("delete from [" + Gestion + "].dbo.barras where articulo='" + Replace(Trim(codigo), "'", "'+char(39)+'") + "'", 4)
    End Sub

    Sub insertBarras(codigo As String, barras As String, unidades As String)
        ' unidades is spliced in unquoted and must be numeric text. The article code is trimmed,
        ' but the barcode text is not.
        execERP("insert into [" + Gestion + "].dbo.barras (articulo,barras,unidades) values ('" + Replace(Trim(codigo), "'", "'+char(39)+'") + "','" + Replace(barras, "'", "'+char(39)+'") + "'," + unidades + ")", 4)
    End Sub
    Function getErp_tallas(codigo As String) As SqlDataReader

        ' Sizes are ordered by size code. A size with no tallas row still appears, with a null
        ' name.
        Return getERPdata("select t1.talla,t2.nombre from [" + Comunes + "].dbo.art_tall t1 left join [" + Comunes + "].dbo.tallas t2 on t1.talla=t2.codigo where t1.articulo='" + Replace(codigo, "'", "'+char(39)+'") + "' order by t1.talla", 0)

    End Function
    Function getErp_colores(codigo As String) As SqlDataReader

        ' Colours are ordered by colour code. A colour missing from colores still appears, with a
        ' null name.
        Return getERPdata("select t1.color,t2.nombre from [" + Comunes + "].dbo.art_colo t1 left join [" + Comunes + "].dbo.colores t2 on t1.color=t2.codigo where t1.articulo='" + Replace(codigo, "'", "'+char(39)+'") + "' order by t1.color", 0)

    End Function
    Public Sub guardarMantenimientos(nombre As String, imagen As String, codigo As String)

        ' Name, image and code are all trimmed. An unknown code updates no row.
        execERP("update [" + Comunes + "].dbo.colores set nombre='" + Replace(Trim(nombre), "'", "'+char(39)+'") + "',imagen='" + Replace(Trim(imagen), "'", "'+char(39)+'") + "' where codigo='" + Replace(Trim(codigo), "'", "'+char(39)+'") + "'", 4)

    End Sub


End Class
