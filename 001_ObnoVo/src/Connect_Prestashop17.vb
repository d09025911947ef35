' Connects the program to a PrestaShop MySQL store database. It reads the shop and group ids from
' configuration, alters columns and removes orphaned rows before a sync, and reads the default
' language and country. It also builds MySqlDataAdapters over the feature, feature-value and
' attachment tables. Most queries filter on Id_lang_Principal, which getLangDefault sets. Queries
' for secondary languages use the id list from leerTextoIdiomas. Each adapter adds an existe
' column fixed at 0, which updateCaracteristiques and updateIdiomaCaracteristica set to 1 on
' matched rows. getNumberofOrders counts orders whose sync column, chosen in
' AdaptarTablasPrestashop, is still null.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Reads id_shop and id_shop_group from configuration and falls back to 1 and 0 when the
    ''' trimmed setting is blank. Val takes the leading number of the text, so ' 2 ' gives 2, and a
    ''' setting with no leading digits gives 0.
    ''' </summary>
    Public Sub New()
        If Trim(RecuperarValoresConfiguracion("id_shop", False)) = "" Or Not IsNumeric(Val(Trim(RecuperarValoresConfiguracion("id_shop", False)))) Then
            id_shop = 1
        Else
            id_shop = Val(Trim(RecuperarValoresConfiguracion("id_shop", False)))
        End If

        If Trim(RecuperarValoresConfiguracion("id_shop_group", False)) = "" Or Not IsNumeric(Val(Trim(RecuperarValoresConfiguracion("id_shop_group", False)))) Then
            id_shop_group = 0
        Else
            id_shop_group = Val(Trim(RecuperarValoresConfiguracion("id_shop_group", False)))
        End If
    End Sub

    ''' <summary>
    ''' Alters the store schema before a sync and does nothing in console mode. Each helper call
    ''' passes a table name, a column name and a MySQL column definition.
    ''' </summary>
    Public Sub AdaptarTablasPrestashop()
        If modoConsola Then Return
        myLog(Now & " Adaptando tablas", True, True)

        ' These five calls give new definitions to existing columns, moving the description and
        ' word text columns to the latin1 character set.
        modCol("product_lang", "description_short", "TEXT CHARACTER SET latin1 COLLATE latin1_general_ci")
        modCol("product_lang", "description", "TEXT CHARACTER SET latin1 COLLATE latin1_general_ci")
        modCol("category_lang", "description", "TEXT CHARACTER SET latin1 COLLATE latin1_general_ci")
        modCol("search_word", "word", "VARCHAR(15) CHARACTER SET latin1 COLLATE latin1_general_ci")
        modCol("address", "alias", "char(80) default null")

        ' From here on, the calls name columns to add with their definitions and defaults.
        addCol("manufacturer", "codigoew", "varchar(10) default null")
        addCol("category", "position", "int default null")
        addCol("category", "codigoew", "varchar(10) default null")
        addCol("category", "familiaew", "varchar(18) default null")
        addCol("category", "subfamiliaew", "varchar(18) default null")
        addCol("category", "marcaew", "varchar(18) default null")
        addCol("category", "caracEW", "varchar(18) default null")
        addCol("category", "Peso", "numeric(10,2) default null")
        addCol("product", "Additional_Shipping_Cost", "numeric(10,2) default null")

        addCol("tax", "codigoew", "varchar(10) default null")
        addCol("manufacturer", "codigoew", "varchar(10) default null")

        addCol("manufacturer", "active", "TINYINT(1) default null")

        addCol("product", "available_for_order", "TINYINT(1) default null")

        addCol("product", "available_date", "date default null")
        addCol("product", "visibility", "ENUM('both','catalog','search','none') null default 'both'")
        addCol("product", "pvpr", "DECIMAL(20,6) default null")
        addCol("product", "youtube_videos", "VARCHAR(1000) default null")
        addCol("product", "puntos", "DECIMAL(20,6) default 0")
        addCol("attribute_lang", "id_attribute", "double")
        addCol("attribute", "id_attribute", "double")
        addCol("attribute", "position", "int default null")
        addCol("attribute_shop", "id_attribute", "double")
        addCol("product_attribute_combination", "id_attribute", "double")
        addCol("layered_product_attribute", "id_attribute", "double")
        addCol("product_attribute", "CodigoCombinacionMontaje", " text null")
        addCol("image", "fecha", "datetime null")
        addCol("category", "fechaimagen", "datetime null")
        addCol("manufacturer", "fechaimagen", "datetime null")
        addCol("customer", "fechaimew_nombre_comercialgen", "VARCHAR(255) default null")
        addCol("customer", "idclienteerp", "VARCHAR(50) default null")
        addCol("customer", "company", "VARCHAR(64) default null")
        addCol("customer", "idclienteerp", "VARCHAR(50) default null")
        addCol("address", "company", "VARCHAR(64) default null")
        addCol("address", "ew_tipo", "int default null")
        addCol("product_attribute", "CodigoCombinacionMontaje", "text null")

        ' Only the text 'True' for RepliPedido selects the ew2 column, and any other value selects
        ' fechasincronizacion_ew. getNumberofOrders filters on whichever name is stored in
        ' CampoTablaPedidos.
        If RecuperarValoresConfiguracion("RepliPedido", False).ToString = "True" Then
            CampoTablaPedidos = "fechasincronizacion_ew2"
        Else
            CampoTablaPedidos = "fechasincronizacion_ew"
        End If

        ' The chosen sync column goes to both orders and order_detail as a nullable datetime.
        addCol("orders", CampoTablaPedidos, "datetime default null")
        addCol("orders", CampoTablaPedidos, " datetime default null ")
        addCol("order_detail", CampoTablaPedidos, " datetime default null ")
        addCol("order_detail", "CodigoCombinacionMontaje", "text null")

        ' Redefines id_stock_available as an unsigned, non-null auto-increment integer.
        modCol("stock_available", "id_stock_available", "int(11) unsigned NOT NULL AUTO_INCREMENT ")
        addCol("feature_value_lang", "extension_imagen", " varchar(10) default null")

    End Sub

    ''' <summary>
    ''' Resets some values and deletes orphaned rows before a sync, and does nothing in console
    ''' mode. Each group of statements has its own Try, so a failure is logged and the later groups
    ''' still run. Only the final update has no handler, so its exception reaches the caller.
    ''' </summary>
    Public Sub AdaptarDatosPrestashop()
        Dim sqlstring As String
        If modoConsola Then Return
        'Ponerle la fecha mas vieja
        myLog(Now & " limpiamos adjuntos, textos y attachments  de productos no existentes", True, True)
        Try
            ' Products whose default category is CategoriaDescatalogadosDefault get a fixed old
            ' date_add. The deletes that follow go from child to parent. First go the
            ' product_attachment rows of missing products, which orphans attachments whose only
            ' links were those rows. Those attachments are removed next, and attachment_lang goes
            ' last, once its attachment rows are gone.
            execeShop("update " & PrefijoTablasBBDD & "product set date_add='2011-01-01' where id_category_default=" & CategoriaDescatalogadosDefault & "", 8)
            'Borramos antes los adjuntos de productos no exitentes
            execeShop("delete from " & PrefijoTablasBBDD & "product_attachment where id_product not in ( select id_product from " & PrefijoTablasBBDD & "product )", 8)
            'Borramos los Attachments que no tienen productos asociados
            execeShop("delete from " & PrefijoTablasBBDD & "attachment where id_attachment not in ( select id_attachment from " & PrefijoTablasBBDD & "product_attachment )", 8)
            execeShop("delete from " & PrefijoTablasBBDD & "attachment_lang where id_attachment not in ( select id_attachment from " & PrefijoTablasBBDD & "attachment )", 8)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            ' The feature tables are wiped only when NoBorrarCaracteristicas is not 'True' and
            ' ImportarCaract is exactly 'False'. A blank or any other ImportarCaract value keeps
            ' them.
            If RecuperarValoresConfiguracion("NoBorrarCaracteristicas", False).ToString <> "True" Then
                If RecuperarValoresConfiguracion("ImportarCaract", False).ToString = "False" Then
                    myLog(" NoBorrarCaracteristicas=False y ImportarCaract=False -> limpiamos tablas feature, feature_lang, feature_value y feature_product", True, True)
                    ' Si ImportarCaract = False,  el script no transfiere las características de EW porque el cliente no lo quiere, en algunos casos las caracteristicas de la web PS pueden no estar correctamente asociadas.
                    ' En este caso el cliente digitiza libremente sus propias caracteristicas y tambien quiere limpiar al principio las tablas feature, feature_lang, feature_value y feature_product
                    execeShop("delete from " & PrefijoTablasBBDD & "feature", 8)
                    execeShop("delete from " & PrefijoTablasBBDD & "feature_lang", 8)
                    execeShop("delete from " & PrefijoTablasBBDD & "feature_value", 8)
                    execeShop("delete from " & PrefijoTablasBBDD & "feature_value_lang", 8)
                    execeShop("delete from " & PrefijoTablasBBDD & "feature_product", 8)
                End If
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            ' This block also runs right after the wipe above. In that case feature is empty, so
            ' the feature_shop delete below removes every row.
            If RecuperarValoresConfiguracion("NoBorrarCaracteristicas", False).ToString <> "True" Then
                myLog(" NoBorrarCaracteristicas=False. -> BORRAMOS CARACTERISTICAS DE ARTICULO OBSOLETAS", True, True)
                ' las borramos siempre  aunque ImportarCaract=False porque puede que el cliente haya desactivado ekl import de caracteristicas posteriormente
                ' para evitar incurrir en duplicidades en caracteristicas ya capturadas por el cliente en el formplory no se debe de dejar caracteristicas repetidas
                ' en la misma blanza de las tablas features se tienen que eliminar caracteristicas de articulos que ya no existen
                execeShop("delete from " & PrefijoTablasBBDD & "feature_product where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
                ' recuperada para el upgrade 2.4

                execeShop("insert into " & PrefijoTablasBBDD & "feature_shop (id_feature,id_shop) select id_feature," & id_shop & " as id_shop from " & PrefijoTablasBBDD & "feature where id_feature not in (select id_feature from " & PrefijoTablasBBDD & "feature_shop where id_shop=" & id_shop & ")", 8)
                ' The insert just above gives each feature that has no feature_shop row for
                ' id_shop a row for that shop. For example, features 1, 2 and 3 with only 1 linked
                ' to shop 1 gain rows (2,1) and (3,1). This delete then drops feature_shop rows,
                ' for any shop, whose feature no longer exists. The next statement removes
                ' translations whose feature_value is gone.
                execeShop("delete from " & PrefijoTablasBBDD & "feature_shop where id_feature not in (select id_feature from " & PrefijoTablasBBDD & "feature)", 8)
                execeShop("delete from " & PrefijoTablasBBDD & "feature_value_lang where id_feature_value not in (select id_feature_value from " & PrefijoTablasBBDD & "feature_value)", 8)
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            ' The lookup is limited to the store's own schema.
            If geteShopSingleValue("SELECT * FROM information_schema.statistics  WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" & PrefijoTablasBBDD & "product_attribute' AND COLUMN_NAME = 'product_default'") <> "" Then
                ' si existe el indice se borra, en caso contrario a la siguente llamada a crear tablas se va a crear duplicado y da error al ejecutar el SQL
                myLog("product_attribute:: se elimina indice product_default", True, True)
                ' The check matches on the indexed column named product_default, and the drop
                ' removes the index with that name.
                execeShop("ALTER TABLE `" & PrefijoTablasBBDD & "product_attribute` DROP INDEX `product_default`", 8)
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        myLog("se pone fechaimagen=20010101 donde no haya datos, para evitar nulls", True, True)
        ' Null fechaimagen values get a fixed early value so later reads find a date. This
        ' statement has no Try, so a failure propagates to the caller.
        sqlstring = "update " & PrefijoTablasBBDD & "category set fechaimagen='20010101' where fechaimagen is null or not date(fechaimagen)"
        execeShop(sqlstring, 8)
    End Sub

    ''' <summary>
    ''' Reads PS_LANG_DEFAULT from the configuration table of the schema named by the BDMysql
    ''' setting. It stores the value in Id_lang_Principal and returns it, falling back to 3 when the
    ''' result is empty. The adapter queries and leerTextoIdiomas use whatever Id_lang_Principal
    ''' holds when they run, so calling this first makes them use the store's language.
    ''' </summary>
    Public Function getLangDefault() As Integer

        myLog("Obtenemos idioma principal", True, True)

        Dim sqlstring = "select value from `" & Trim(RecuperarValoresConfiguracion("BDMysql", False).ToString) & "`.`" & PrefijoTablasBBDD & "configuration` where name='PS_LANG_DEFAULT'"
        Dim Result = geteShopSingleValue(sqlstring)
        If Result = "" Then
            Id_lang_Principal = 3
        Else
            Id_lang_Principal = Val(Result)
        End If
        Return Id_lang_Principal
    End Function
    ''' <summary>
    ''' Does the same lookup for PS_COUNTRY_DEFAULT and returns 6 when the result is empty. Unlike
    ''' getLangDefault, it stores nothing in a field.
    ''' </summary>
    Public Function getCountryDefault() As Integer

        myLog("Obtenemos pais principal", True, True)

        Dim sqlstring = "select value from `" & Trim(RecuperarValoresConfiguracion("BDMysql", False).ToString) & "`.`" & PrefijoTablasBBDD & "configuration` where name='PS_COUNTRY_DEFAULT'"
        Dim Result = geteShopSingleValue(sqlstring)
        If Result = "" Then
            Return 6
        Else
            Return Val(Result)
        End If
    End Function

    ''' <summary>
    ''' Builds a comma-separated list of secondary language ids for the IN (...) clauses of the
    ''' adapters. The list always starts with 0, so it is never empty, even when IdiomasSubir is not
    ''' 'True' or no other languages exist. With principal 1 and id_lang_tabla values 1, 2 and 4,
    ''' the result is '0,2,4'.
    ''' </summary>
    Public Function leerTextoIdiomas()
        Dim IdiomasAtraducir As String = "0"

        Dim Traducir As String = ""
        Try
            ' RowsIdiomas keeps the filtered rows whatever IdiomasSubir says. On an error, the
            ' list built so far is returned.
            RowsIdiomas = TablaIdiomas.Select("id_lang_tabla>0 and id_lang_tabla<>" & Id_lang_Principal)
            If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
                For i As Integer = 0 To RowsIdiomas.Count - 1
                    If Not RowsIdiomas(i)("id_lang_tabla") = Id_lang_Principal Then
                        IdiomasAtraducir += IIf(IdiomasAtraducir = "", "", ",") & RowsIdiomas(i)("id_lang_tabla").ToString
                    End If
                Next
            End If
        Catch ex As Exception
            myLog("Error en guardar configuraciones leerTextoIdiomas " & ex.Message, True, True)
        End Try

        Return IdiomasAtraducir
    End Function

    ''' <summary>
    ''' Lists every feature value with its principal-language text. The left join keeps values that
    ''' have no translation, with null value and extension_imagen.
    ''' </summary>
    Public Function Caracteristiques() As MySqlDataAdapter
        Return (New MySqlDataAdapter("SELECT t1.id_feature_value,t1.id_feature,t1.custom,t2.id_lang,t2.value,t2.extension_imagen,0 as existe FROM " & PrefijoTablasBBDD & "feature_value t1 left join " & PrefijoTablasBBDD & "feature_value_lang t2 on t1.id_feature_value=t2.id_feature_value and t2.id_lang=" & Id_lang_Principal, geteShopConexioLliure(0)))
    End Function

    ''' <summary>
    ''' Reads feature_value_lang rows for the languages from leerTextoIdiomas and joins back to
    ''' feature_value for id_feature and custom. When the list is only '0', it matches only rows
    ''' with id_lang 0.
    ''' </summary>
    Public Function IdiomesCaracteristiques2() As MySqlDataAdapter
        Dim IdiomasAtraducir As String = leerTextoIdiomas()

        Return (New MySqlDataAdapter("select t1.id_feature_value,t1.id_lang,t1.value,t2.id_feature,t2.custom,0 as existe from " & PrefijoTablasBBDD & "feature_value_lang t1 left join " & PrefijoTablasBBDD & "feature_value t2 on t1.id_feature_value=t2.id_feature_value where t1.id_lang in (" & IdiomasAtraducir & ") order by t1.value", geteShopConexioLliure(0)))

    End Function

    ''' <summary>
    ''' Returns one row per feature_product link, with the principal-language text of its feature
    ''' value.
    ''' </summary>
    Public Function productesCaracteristiques2() As MySqlDataAdapter
        Return (New MySqlDataAdapter("SELECT t1.*,t2.id_lang,t2.value,0 as existe FROM " & PrefijoTablasBBDD & "feature_product t1 left join " & PrefijoTablasBBDD & "feature_value_lang t2 on t1.id_feature_value=t2.id_feature_value and t2.id_lang=" & Id_lang_Principal, geteShopConexioLliure(0)))

    End Function

    ''' <summary>
    ''' Returns every attachment with its principal-language name and description, or nulls when it
    ''' has none.
    ''' </summary>
    Public Function arxiusAssociats() As MySqlDataAdapter
        Return (New MySqlDataAdapter("SELECT t1.*,t2.id_lang,t2.name,t2.description,0 as existe FROM " & PrefijoTablasBBDD & "attachment t1 left join " & PrefijoTablasBBDD & "attachment_lang t2 on t1.id_attachment=t2.id_attachment and t2.id_lang=" & Id_lang_Principal & "", geteShopConexioLliure(0)))
    End Function

    ''' <summary>
    ''' Returns attachment names and descriptions in the secondary languages only.
    ''' </summary>
    Public Function idiomesArxiudAssociats() As MySqlDataAdapter
        Dim IdiomasAtraducir As String = leerTextoIdiomas()

        Return (New MySqlDataAdapter("select t1.id_attachment,t1.id_lang,t1.name,t1.description,0 as existe from " & PrefijoTablasBBDD & "attachment_lang t1 where t1.id_lang in (" & IdiomasAtraducir & ")", geteShopConexioLliure(0)))
    End Function

    ''' <summary>
    ''' Returns every product-to-attachment link, each with existe set to 0.
    ''' </summary>
    Public Function productesArxiudAssociats() As MySqlDataAdapter
        Return (New MySqlDataAdapter("SELECT t1.*,0 as existe FROM " & PrefijoTablasBBDD & "product_attachment t1", geteShopConexioLliure(0)))
    End Function


    ''' <summary>
    ''' Reads feature names from feature_lang in the principal language, sorted by id_feature.
    ''' </summary>
    Public Function productesCaracteristiques() As MySqlDataAdapter
        Return (New MySqlDataAdapter("select *,0 as existe from " & PrefijoTablasBBDD & "feature_lang where id_lang=" & Id_lang_Principal & " order by id_feature", geteShopConexioLliure(0)))
    End Function

    ''' <summary>
    ''' Reads feature names from feature_lang for the secondary languages from leerTextoIdiomas.
    ''' </summary>
    Public Function idiomesCaracteristiques() As MySqlDataAdapter
        Dim IdiomasAtraducir As String = leerTextoIdiomas()

        Return (New MySqlDataAdapter("select *,0 as existe from " & PrefijoTablasBBDD & "feature_lang where id_lang in (" & IdiomasAtraducir & ")", geteShopConexioLliure(0)))
    End Function

    ''' <summary>
    ''' Syncs one feature name in the principal language. RowCaracteristicas holds the caller's
    ''' matching rows. If there are any, the first gets Existe=1, and the database row is updated
    ''' only when its trimmed name differs. If there are none, a new feature_lang row is inserted.
    ''' idCaracteristica goes into the SQL unquoted, so it has to be numeric text.
    ''' </summary>
    Public Sub updateCaracteristiques(ByVal idCaracteristica As String, ByVal NombreCaracteristica As String, ByVal RowCaracteristicas() As DataRow)
        If RowCaracteristicas.Count > 0 Then
            Try
                RowCaracteristicas(0)("Existe") = 1
                If Trim(RowCaracteristicas(0)("name").ToString) <> NombreCaracteristica Then
                    ' The name goes as a parameter, so a quote or a backslash in it is stored as written.
                    execeShopParametros("update " & PrefijoTablasBBDD & "feature_lang set name=@name where id_feature=" & idCaracteristica & " and id_lang=" & Id_lang_Principal & "", New MySqlParameter("@name", NombreCaracteristica))
                End If
            Catch ex As Exception
                myLog("Error actualizando la caracteristica de producto. " & ex.ToString, True, True)
            End Try
        Else
            Try
                execeShopParametros("insert into " & PrefijoTablasBBDD & "feature_lang (id_feature,id_lang,name) values (" & idCaracteristica & "," & Id_lang_Principal & ",@name)", New MySqlParameter("@name", NombreCaracteristica))
                ' The table is looked up in the store's own schema only.
                If geteShopSingleValue("SELECT table_name FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = '" & PrefijoTablasBBDD & "pf_show_features'") <> "" Then
                    Try
                        Dim dr As MySqlDataReader = geteShopdata("select * from " & PrefijoTablasBBDD & "pf_show_features where feature_id=" & idCaracteristica, 0)
                        ' The reader is closed on both paths before any other statement runs.
                        If Not dr.Read Then
                            dr.Close()
                            '  a causa del modul de busquades blocs queda en pf_show_features la referencia de la caracteristica a EAN o REF
                            '  enla tabla aquesta de columnes idperfil feature_id show  anem hasta que es reseteen los perfiles del modul.
                            execeShop("insert into " & PrefijoTablasBBDD & "pf_show_features (feature_id,`show`) values(" & idCaracteristica & ",0)", 8)
                        Else
                            dr.Close()
                        End If
                    Catch ex As Exception
                        ' Failures here log only a fixed message and leave the feature_lang insert
                        ' already done.
                        myLog("Error probando de actualizar pf_show_features en updateCaracteristiques. Hi ha modul adicional de busqueda?", True, True)
                    End Try
                End If
            Catch ex As Exception
                myLog("Error insertando la caracteristica de producto. " & ex.ToString, True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same check-then-write as updateCaracteristiques, for one secondary language. An
    ''' empty row array leads to an insert. Otherwise the first row is marked existe=1 and updated
    ''' only if its trimmed name differs. There is no Try here, so database errors reach the caller.
    ''' </summary>
    Public Sub updateIdiomaCaracteristica(ByVal idCaracteristica As String, ByVal id_lang As String, ByVal NombreCaracteristica As String, ByVal RowsTablaIdiomasfeature() As DataRow)
        If RowsTablaIdiomasfeature.Count = 0 Then
            execeShopParametros("insert into " & PrefijoTablasBBDD & "feature_lang (id_feature,id_lang,name) values (" & idCaracteristica & "," & id_lang & ",@name)", New MySqlParameter("@name", NombreCaracteristica))
        Else
            RowsTablaIdiomasfeature(0)("existe") = 1
            If Trim(RowsTablaIdiomasfeature(0)("name").ToString) <> NombreCaracteristica Then
                execeShopParametros("update " & PrefijoTablasBBDD & "feature_lang set name=@name where id_feature=" & idCaracteristica & " and id_lang=" & id_lang & "", New MySqlParameter("@name", NombreCaracteristica))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up mp_order_id for a shop order in marketplace_orders. OrderId is quoted after
    ''' doubling its backslashes and then its quotes, so O'1 becomes 'O''1'. Any exception is logged
    ''' and returns an empty string.
    ''' </summary>
    Public Function getAmazonOrderId(ByVal OrderId As String) As String
        Dim sqlstring As String
        sqlstring = "select mp_order_id from " & PrefijoTablasBBDD & "marketplace_orders where id_order='" & Replace(Replace(OrderId, "\", "\\"), "'", "''") & "'"
        Try
            Return geteShopSingleValue(sqlstring)
        Catch ex As Exception
            myLog("Error en pedir amazon order id. " & ex.ToString, True, True)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Counts orders with no value in the CampoTablaPedidos column that have at least one
    ''' order_detail row. A VersionBBDD starting with '1.3', such as '1.3.7', takes the first query.
    ''' Any other version takes the second, which also joins the invoice address country.
    ''' </summary>
    Public Function getNumberofOrders() As Integer
        Dim sqlstring As String
        Dim NumberofOrders As Integer

        If Left(Trim(VersionBBDD), 3) = "1.3" Then
            sqlstring = "SELECT  count(*) FROM " & PrefijoTablasBBDD & "orders t1 left join " & PrefijoTablasBBDD & "customer t2 on t1.id_customer=t2.id_customer left join " & PrefijoTablasBBDD & "address t3 on t1.id_address_delivery=t3.id_address " &
                "left join " & PrefijoTablasBBDD & "country_lang t4 on t3.id_country=t4.id_country and t4.id_lang=" & Id_lang_Principal & " left join " & PrefijoTablasBBDD & "address t5 on t1.id_address_invoice=t5.id_address " &
                "left join " & PrefijoTablasBBDD & "country_lang t6 on t5.id_country=t6.id_country and t6.id_lang=" & Id_lang_Principal & " left join " & PrefijoTablasBBDD & "state t7 on t3.id_state=t7.id_state " &
                "left join " & PrefijoTablasBBDD & "state t8 on t5.id_state=t8.id_state  left join " & PrefijoTablasBBDD & "group t9 on t2.id_default_group=t9.id_group " &
                "left join " & PrefijoTablasBBDD & "country t10 on t3.id_country=t10.id_country " & "left join " & PrefijoTablasBBDD & "carrier_lang t13 on t1.id_carrier=t13.id_carrier and t13.id_lang=" & Id_lang_Principal &
                " where isnull(" & CampoTablaPedidos & ") and t1.id_order in (select id_order from " & PrefijoTablasBBDD & "order_detail)"
        Else
            sqlstring = "SELECT count(*) FROM " & PrefijoTablasBBDD & "orders t1 left join " & PrefijoTablasBBDD & "customer t2 on t1.id_customer=t2.id_customer left join " & PrefijoTablasBBDD & "address t3 on t1.id_address_delivery=t3.id_address " &
                "left join " & PrefijoTablasBBDD & "country_lang t4 on t3.id_country=t4.id_country and t4.id_lang=" & Id_lang_Principal & " left join " & PrefijoTablasBBDD & "address t5 on t1.id_address_invoice=t5.id_address " &
                "left join " & PrefijoTablasBBDD & "country_lang t6 on t5.id_country=t6.id_country and t6.id_lang=" & Id_lang_Principal & " left join " & PrefijoTablasBBDD & "state t7 on t3.id_state=t7.id_state " &
                "left join " & PrefijoTablasBBDD & "state t8 on t5.id_state=t8.id_state left join " & PrefijoTablasBBDD & "group t9 on t2.id_default_group=t9.id_group " &
                "left join " & PrefijoTablasBBDD & "country t10 on t3.id_country=t10.id_country " &
                "left join " & PrefijoTablasBBDD & "country t11 on t5.id_country=t11.id_country " & "left join " & PrefijoTablasBBDD & "carrier_lang t13 on t1.id_carrier=t13.id_carrier and t13.id_lang=" & Id_lang_Principal &
                " where isnull(" & CampoTablaPedidos & ") and t1.id_order in (select id_order from " & PrefijoTablasBBDD & "order_detail)"
        End If

        ' Val turns an empty or non-numeric result into 0.
        NumberofOrders = Val(geteShopSingleValue(sqlstring))

        Return NumberofOrders
    End Function

End Class
