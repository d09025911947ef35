' Post-import maintenance and order/customer data access against the shop's MySQL database, all
' through table names built from Module_CommonFunctions.PrefijoTablasBBDD plus the base-class
' helpers execeShop, geteShopSingleValue, geteShopdata and geteShopConexioLliure. postImportarTodo
' runs after a product import: it adjusts discontinued products, rebuilds the new-products
' category and deletes rows left orphaned by removed products. The order functions find or create
' the shipped, cancelled and in-preparation order states by name in the main language, and
' getEstadosPedidos and getPedidosPendientes use the shipped and cancelled ids to exclude finished
' orders. The customer readers return open readers or unfilled adapters, so the caller must read
' or fill them.
Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    Public Sub postImportarTodo()
        Module_CommonFunctions.myLog("Public Sub postImportarTodo()", True, True)
        Dim Idiomas = leerTextoIdiomas()
        ' Products whose default category is CategoriaDescatalogadosDefault are deactivated only
        ' when DesactivarProducto reads exactly "True"; any other value, including empty,
        ' reactivates them.
        If RecuperarValoresConfiguracion("DesactivarProducto", False).ToString = "True" Then
            execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "product set active=0 where id_category_default=" & CategoriaDescatalogadosDefault, 8)
        Else
            execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "product set active=1 where id_category_default=" & CategoriaDescatalogadosDefault, 8)
        End If
        ' Whatever the branch above chose, these products are then hidden from the catalogue and
        ' search and back-dated, which also keeps them out of the new-products window computed
        ' below.
        execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "product set date_add='2011-01-01',indexed=0,visibility='none' where id_category_default=" & CategoriaDescatalogadosDefault & "", 8)

        'Novedades
        Module_CommonFunctions.myLog("**Tratamiento novedades", True, True)
        Dim CategoriaNovedades = Trim(RecuperarValoresConfiguracion("CategoriaNovedades", False).ToString)
        ' The setting only switches this block on and is logged; the category itself is looked up
        ' by the fixed name NOVEDADES in the main language and shop.
        If Not CategoriaNovedades = "" Then
            Module_CommonFunctions.myLog("**Tratamiento novedades Activo. Se ponen las novedades en " & CategoriaNovedades, True, True)
            Dim IdNovedades As Integer = geteShopSingleValue(String.Format("select id_category from {0}category_lang where id_shop='{1}' and id_lang='{2}' and name='NOVEDADES'", Module_CommonFunctions.PrefijoTablasBBDD, id_shop, Id_lang_Principal))
            ' Ids 0 and 1 are skipped, so a missing category does nothing.
            If IdNovedades > 1 Then
                Dim DiasNovedad As Integer = geteShopSingleValue(String.Format("select value from {0}configuration where name='PS_NB_DAYS_NEW_PRODUCT'", Module_CommonFunctions.PrefijoTablasBBDD))
                ' A missing or non-positive shop setting falls back to 30 days.
                If DiasNovedad < 1 Then DiasNovedad = 30
                ' The category is emptied first so the insert below rebuilds it from scratch
                ' without duplicate rows.
                execeShop(String.Format("delete from {0}category_product where id_category = '{1}'", Module_CommonFunctions.PrefijoTablasBBDD, IdNovedades), 8)
                ' DateDiff(date_add, Now()) is negative for past dates: with 30 days, a product
                ' added 10 days ago gives -10 > -30 and is included, one added 30 days ago gives
                ' -30 and is not. Position is set to the product id.
                execeShop(String.Format("insert into {0}category_product " + _
                                    "select  '{1}' As id_category, id_product, id_product As position " + _
                                    "from {2}product  where DateDiff(date_add, Now()) > -{3}", Module_CommonFunctions.PrefijoTablasBBDD, IdNovedades, Module_CommonFunctions.PrefijoTablasBBDD, DiasNovedad), 8)
            End If
        End If

        'Buscar portadas
        execeShop("update " & Module_CommonFunctions.PrefijoTablasBBDD & "product set cache_has_attachments=1 where id_product in (select id_product from " & Module_CommonFunctions.PrefijoTablasBBDD & "product_attachment)", 8)

        'Borrado de precios especificos de articulos obsoletos
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "specific_price where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)

        'First we drop obsolet categories
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "category_product where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)

        'First we eliminate the products not working
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_lang where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
        ' Each cleanup deletes rows whose id_product no longer exists in product, so the order
        ' among these statements does not matter.
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "image where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
        ' Feature links of removed products stay unless NoBorrarCaracteristicas is anything other
        ' than "True".
        If Not RecuperarValoresConfiguracion("NoBorrarCaracteristicas", False).ToString = "True" Then
            execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "feature_product where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
        End If

        'borrado de atributos
        If Not RecuperarValoresConfiguracion("NoBorrarAtributos", False).ToString = "True" Then

            ' Without sizes/colours, all attributes of groups 1 and 2 are removed and the deletes
            ' then cascade by hand: names, combination links, then product combinations left with
            ' no link. The order matters because each step selects against the table emptied by
            ' the previous one.
            If Not RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "attribute where id_attribute_group=1 or id_attribute_group=2", 8)
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "attribute_lang where id_attribute not in (select id_attribute from " + Module_CommonFunctions.PrefijoTablasBBDD + "attribute)", 8)
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute_combination where id_attribute not in (select id_attribute from " + Module_CommonFunctions.PrefijoTablasBBDD + "attribute)", 8)
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute where id_product_attribute not in (select id_product_attribute from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute_combination)", 8)
            End If

            ' With no reservation tariff configured, the buy/reserve attribute links are dropped
            ' and then the combinations left empty by that delete.
            If Trim(RecuperarValoresConfiguracion("TarifaReserva", False).ToString) = "" Then
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute_combination where id_attribute=" & AtributoComprar & " or id_attribute=" & AtributoReservar, 8)
                execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute where id_product_attribute not in (select id_product_attribute from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute_combination)", 8)
            End If

            ' Combinations of removed products go first, then links to those combinations, so the
            ' second statement sees the rows the first one freed.
            execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
            execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute_combination where id_product_attribute not in (select id_product_attribute from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute)", 8)
        End If

        'limpieza de búsquedas obsoletas
        Module_CommonFunctions.myLog("Limpiamos busquedas obsoletas", True, True)
        ' Idiomas must be a comma-separated list of language ids for this IN list to be valid;
        ' search words of every other language are removed.
        execeShop("Delete from " & Module_CommonFunctions.PrefijoTablasBBDD & "search_word where not id_lang in (" & Idiomas & "," & Id_lang_Principal & ")", 8)
        ' Index entries of removed products are deleted before words, so the next statement also
        ' drops words that were only referenced by those products.
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "search_index where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "search_word where id_word not in (select id_word from " + Module_CommonFunctions.PrefijoTablasBBDD + "search_index)", 8)

        'limpieza varias
        Module_CommonFunctions.myLog("Limpiamos tablas con datos de articulos borrados", True, True)
        ' Parents before children: product links, then attachments no longer linked, then their
        ' translations; the same holds for images before image_lang.
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attachment where id_product not in ( select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product )", 8)
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "attachment where id_attachment not in ( select id_attachment from " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attachment )", 8)
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "attachment_lang where id_attachment not in ( select id_attachment from " + Module_CommonFunctions.PrefijoTablasBBDD + "attachment )", 8)
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "image where id_product not in (select id_product from " + Module_CommonFunctions.PrefijoTablasBBDD + "product)", 8)
        execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "image_lang where id_image not in (select id_image from " + Module_CommonFunctions.PrefijoTablasBBDD + "image)", 8)

        'limpiar marcas
        Module_CommonFunctions.myLog("Limpiamos marcas obsoletas", True, True)
        ' Only the literal "False" deletes manufacturers; any other value, including empty, takes
        ' the Else branch and just deactivates them.
        If RecuperarValoresConfiguracion("NoBorrarMarcas", False).ToString = "False" Then
            ' Deletes manufacturers not used by any product, active or not; translations are
            ' cleaned afterwards against what remains.
            execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "manufacturer where id_manufacturer not in (select id_manufacturer from " + Module_CommonFunctions.PrefijoTablasBBDD + "product group by id_manufacturer)", 8)
            execeShop("delete from " + Module_CommonFunctions.PrefijoTablasBBDD + "manufacturer_lang where id_manufacturer not in (select id_manufacturer from " + Module_CommonFunctions.PrefijoTablasBBDD + "manufacturer)", 8)
        Else
            ' Keeps manufacturer rows but switches off those with no active product.
            execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "manufacturer set active=0 where id_manufacturer not in (select id_manufacturer from " + Module_CommonFunctions.PrefijoTablasBBDD + "product where active=1 group by id_manufacturer)", 8)
        End If
    End Sub

    ''' <summary>
    ''' Copies the assembly combination code from the product combination into each order line whose
    ''' reference starts with the 15-character combination marker and whose own code is still empty.
    ''' </summary>
    Public Sub prepareDescargaPedidos()

        Try
            ' The left join yields a null code when the combination no longer exists; ToString
            ' then writes an empty string, so that line keeps matching on later runs.
            Dim oDatasetCodCombinaciones As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT t1.id_order_detail,t2.CodigoCombinacionMontaje FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_detail t1 left join " + Module_CommonFunctions.PrefijoTablasBBDD + "product_attribute t2 on t1.product_attribute_id=t2.id_product_attribute where left(t1.product_reference,15)='·COMBINATION·#·' and coalesce(t1.CodigoCombinacionMontaje,'')=''", geteShopConexioLliure(0))
            Dim oTablaCodCombinaciones As New DataTable
            oDatasetCodCombinaciones.Fill(oTablaCodCombinaciones)
            For i = 0 To oTablaCodCombinaciones.Rows.Count - 1
                ' Backslashes are doubled before quotes so the value survives inside the
                ' single-quoted literal.
                execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "order_detail set CodigoCombinacionMontaje='" & oTablaCodCombinaciones.Rows(i)("CodigoCombinacionMontaje").ToString.Replace("\", "\\").Replace("'", "''") & "' where id_order_detail=" & oTablaCodCombinaciones.Rows(i)("id_order_detail").ToString, 8)
            Next
        Catch ex As Exception
            ' Errors are logged and swallowed; lines updated before the failure stay updated.
            myLog("Error en prepareDescargaPedidos " & ex.ToString, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the "Preparación en curso" state in the main language, creating it when the lookup
    ''' gives 0.
    ''' </summary>
    Public Function EstadoAlbaranado() As Integer
        Dim albaranado As Integer = Val(geteShopSingleValue("SELECT id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang where name='Preparación en curso' and id_lang=" & Id_lang_Principal & ""))
        If albaranado = 0 Then
            ' New id is the current maximum plus one, or 1 on an empty table: with max 14 the
            ' state gets 15.
            albaranado = Val(geteShopSingleValue("SELECT coalesce(max(id_order_state),0)+1 as id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state"))
            ' The state row and its main-language name are inserted separately; only the main
            ' language gets a name, so a lookup under another language would create it again.
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state (id_order_state,invoice,send_email,color,unremovable,hidden,logable,delivery) values (" & albaranado & ", 1, 1, '#FFDD99', 1, 0, 1, 1)", 8)
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang (id_order_state,id_lang,name,template) values (" & albaranado & ", " & Id_lang_Principal & ", 'Preparación en curso', 'preparation')", 8)
        End If
        Return albaranado
    End Function

    ''' <summary>
    ''' Same find-or-create pattern for "Cancelada", with flags that neither invoice, log nor mark
    ''' delivery.
    ''' </summary>
    Public Function EstadoCancelado() As Integer
        Dim Cancelado As Integer = Val(geteShopSingleValue("SELECT id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang where name='Cancelada' and id_lang=" & Id_lang_Principal & ""))
        If Cancelado = 0 Then
            Cancelado = Val(geteShopSingleValue("SELECT coalesce(max(id_order_state),0)+1 as id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state"))
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state (id_order_state,invoice,send_email,color,unremovable,hidden,logable,delivery) values (" & Cancelado & ", 0, 1, '#DADADA', 1, 0, 0, 0)", 8)
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang (id_order_state,id_lang,name,template) values (" & Cancelado & ", " & Id_lang_Principal & ", 'Cancelada', 'order_canceled')", 8)
        End If
        Return Cancelado
    End Function


    Public Sub repareOrderDates()
        ' History rows with timestamps below the cutoff are replaced by the current time.
        execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "order_history set date_add=now() where date_add<'1960-01-01 00:00:00'", 8)
    End Sub

    ''' <summary>
    ''' Same find-or-create pattern for "Enviado", with invoice, logable and delivery flags set.
    ''' </summary>
    Public Function EstadoFacturadoEnviado() As Integer
        Dim Facturado As Integer = Val(geteShopSingleValue("SELECT id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang where name='Enviado' and id_lang=" & Id_lang_Principal & ""))
        If Facturado = 0 Then
            Facturado = Val(geteShopSingleValue("SELECT coalesce(max(id_order_state),0)+1 as id_order_state FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state"))
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state (id_order_state,invoice,send_email,color,unremovable,hidden,logable,delivery) values (" & Facturado & ", 1, 1, '#EEDDFF', 1, 0, 1, 1)", 8)
            execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_state_lang (id_order_state,id_lang,name,template) values (" & Facturado & ", " & Id_lang_Principal & ", 'Enviado', 'shipped')", 8)
        End If
        Return Facturado
    End Function


    ''' <summary>
    ''' Returns every history row of orders that have never reached shipped or cancelled; the
    ''' adapter is not filled here.
    ''' </summary>
    Public Function getEstadosPedidos() As MySql.Data.MySqlClient.MySqlDataAdapter
        ' Building the query calls EstadoFacturadoEnviado and EstadoCancelado, which may insert
        ' those states as a side effect.
        Return New MySql.Data.MySqlClient.MySqlDataAdapter("select id_order_history, id_employee, id_order, id_order_state, date_add from " + Module_CommonFunctions.PrefijoTablasBBDD + "order_history where id_order not in (select id_order from " + Module_CommonFunctions.PrefijoTablasBBDD + "order_history where id_order_state=" & EstadoFacturadoEnviado() & " or id_order_state=" & EstadoCancelado() & ")", geteShopConexioLliure(0))
    End Function

    ''' <summary>
    ''' Orders not yet shipped or cancelled, with customer email and full name; the left join leaves
    ''' email and name null for orders whose customer row is missing.
    ''' </summary>
    Public Function getPedidosPendientes() As MySql.Data.MySqlClient.MySqlDataAdapter
        Return New MySql.Data.MySqlClient.MySqlDataAdapter("select t1.id_order,t2.email,concat(trim(t2.firstname),' ',trim(t2.lastname)) as nombre from " + Module_CommonFunctions.PrefijoTablasBBDD + "orders t1 left join " + Module_CommonFunctions.PrefijoTablasBBDD + "customer t2 on t1.id_customer=t2.id_customer where t1.id_order not in (select id_order from " + Module_CommonFunctions.PrefijoTablasBBDD + "order_history where id_order_state=" & EstadoFacturadoEnviado() & " or id_order_state=" & EstadoCancelado() & ")", geteShopConexioLliure(0))
    End Function

    ''' <summary>
    ''' The id_employee argument is accepted but the row records employee 0.
    ''' </summary>
    Public Sub insertOrderHistory(ByVal id_employee, ByVal id_order, ByVal id_order_state, ByVal FechaEstadoPedido)
        ' FechaEstadoPedido is concatenated as text inside quotes, so it must already be in a
        ' format MySQL accepts as a datetime.
        execeShop("insert into " + Module_CommonFunctions.PrefijoTablasBBDD + "order_history (id_employee, id_order, id_order_state, date_add) values (0, " & id_order & ", " & id_order_state & ",'" & FechaEstadoPedido & "')", 8)
    End Sub

    Public Function getClientDetails(ByVal Id_Cliente) As MySql.Data.MySqlClient.MySqlDataReader
        ' A zero or null birthday is returned as the current time so the column always holds a
        ' usable date.
        Return geteShopdata("select t1.email,concat(trim(t1.firstname),' ',trim(t1.lastname)) as NombreCliente,CASE WHEN t1.birthday=0 THEN now() ELSE coalesce(t1.birthday,now()) END   as birthday,t1.newsletter from " + Module_CommonFunctions.PrefijoTablasBBDD + "customer t1 where id_customer=" & Id_Cliente, 0)
    End Function

    ''' <summary>
    ''' Returns a customer's addresses: active, non-deleted ones with orden 1, then inactive or
    ''' deleted ones with orden 2.
    ''' </summary>
    Public Function getClientAdresses(ByVal Id_Cliente) As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSQL As String
        ' UNION without ALL drops duplicate rows, so the repeated active-address selects
        ' contribute one set of rows.
        sSQL = "select t1.*,t2.name as provincia,t3.name as pais,t4.iso_code,1 as orden" & _
            " from " + Module_CommonFunctions.PrefijoTablasBBDD + "address t1" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "state t2 on t1.id_state=t2.id_state" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country_lang t3 on t1.id_country=t3.id_country and t3.id_lang=" & Id_lang_Principal & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country t4 on t1.id_country=t4.id_country" & _
            " where t1.deleted=0 and t1.active=1 and t1.id_customer=" & Id_Cliente & " union" & _
            " select t1.*,t2.name as provincia,t3.name as pais,t4.iso_code,1 as orden" & _
           " from " + Module_CommonFunctions.PrefijoTablasBBDD + "address t1" & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "state t2 on t1.id_state=t2.id_state" & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country_lang t3 on t1.id_country=t3.id_country and t3.id_lang=" & Id_lang_Principal & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country t4 on t1.id_country=t4.id_country" & _
           " where t1.deleted=0 and t1.active=1 and t1.id_customer=" & Id_Cliente
        sSQL += " union "
        sSQL += " select t1.*,t2.name as provincia,t3.name as pais,t4.iso_code,2 as orden" & _
            " from " + Module_CommonFunctions.PrefijoTablasBBDD + "address t1" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "state t2 on t1.id_state=t2.id_state" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country_lang t3 on t1.id_country=t3.id_country and t3.id_lang=" & Id_lang_Principal & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country t4 on t1.id_country=t4.id_country" & _
            " where not (t1.deleted=0 and t1.active=1) and t1.id_customer=" & Id_Cliente & " union" & _
            " select t1.*,t2.name as provincia,t3.name as pais,t4.iso_code,1 as orden" & _
           " from " + Module_CommonFunctions.PrefijoTablasBBDD + "address t1" & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "state t2 on t1.id_state=t2.id_state" & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country_lang t3 on t1.id_country=t3.id_country and t3.id_lang=" & Id_lang_Principal & _
           " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "country t4 on t1.id_country=t4.id_country" & _
           " where t1.deleted=0 and t1.active=1 and t1.id_customer=" & Id_Cliente
        ' Sorting by orden then date_upd descending puts the most recently updated active address
        ' first.
        sSQL += " order by orden,date_upd desc"
        Return geteShopdata(sSQL, 0)
    End Function


    ''' <summary>
    ''' Returns all customers regardless of their newsletter flag; the caller reads newsletter per
    ''' row.
    ''' </summary>
    Public Function getClientsNewsletter() As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSQL As String
        sSQL = "select t1.email,concat(trim(t1.firstname),' ',trim(t1.lastname)) as NombreCliente,t1.birthday,t1.newsletter" & _
            " from " + Module_CommonFunctions.PrefijoTablasBBDD + "customer t1"
        Return geteShopdata(sSQL, 0)
    End Function

    ''' <summary>
    ''' Despite the name, the search is by email, upper-cased on both sides so it ignores case.
    ''' </summary>
    Public Function getClientbyCIF(ByVal EmailCliente As Object) As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSQL As String
        ' The address conditions in WHERE discard customers without an active, non-deleted
        ' address, so they yield no rows; the newest address's dni comes first.
        sSQL = "select t2.dni from " + Module_CommonFunctions.PrefijoTablasBBDD + "customer t1 left join " + Module_CommonFunctions.PrefijoTablasBBDD + "address t2 on t1.id_customer=t2.id_customer where upper(t1.email)='" & Replace(Replace(UCase(EmailCliente), "\", "\\"), "'", "''") & "' and t2.active=1 and t2.deleted=0 order by t2.date_upd desc"
        Return geteShopdata(sSQL, 0)
    End Function


    Public Function getLangs() As MySql.Data.MySqlClient.MySqlDataAdapter
        Return New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT id_lang,name FROM " + Module_CommonFunctions.PrefijoTablasBBDD + "lang", geteShopConexioLliure(0))
    End Function

    Public Function getDireccionesClientes() As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim sSQL As String
        ' Rewrites date_add values the date() check rejects before the select reads them as
        ' FechaAlta.
        execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "address set date_add=now() where not date(date_add)", 8)
        sSQL = "select t1.id_customer as Id,t1.id_address,t1.alias,t1.company,t1.dni,t1.firstname as Nombre,t1.lastname as Apellidos,concat(t1.address1,' ',t1.address2) as direccion,t1.postcode,t1.city,t2.name as provincia,t3.name as pais,t1.other,t1.phone,t1.phone_mobile,t1.date_add as FechaAlta" & _
            " from " + Module_CommonFunctions.PrefijoTablasBBDD + "address t1" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "state t2 on t1.id_state=t2.id_state" & _
            " left join  " + Module_CommonFunctions.PrefijoTablasBBDD + "country_lang t3 on t1.id_country=t3.id_country and t3.id_lang=" & Id_lang_Principal & ""
        Return New MySql.Data.MySqlClient.MySqlDataAdapter(sSQL, geteShopConexioLliure(0))
    End Function

    Public Function getClientes() As MySql.Data.MySqlClient.MySqlDataAdapter
        ' Same date_add normalisation on customers before they are read.
        execeShop("update " + Module_CommonFunctions.PrefijoTablasBBDD + "customer set date_add=now() where not date(date_add)", 8)
        ' A seven-digit id_default_group is turned into two characters from digits 2-4 and the
        ' last three: 1065066 gives char(65)char(66) = "AB"; any other length gives the id plus a
        ' trailing space, e.g. 3 gives "3 ".
        Return New MySql.Data.MySqlClient.MySqlDataAdapter("select t1.id_customer as Id,lower(trim(t1.email)) as Email,concat(t1.firstname,' ',t1.lastname) as NombreCliente,t1.date_add as FechaAlta,t1.newsletter,coalesce(t2.name,'') as tarifaweb,if(length(t1.id_default_group)=7,concat(char(substr(t1.id_default_group,2,3)),char(right(t1.id_default_group,3))),concat(t1.id_default_group,' ')) as codigotarifaweb,idclienteerp as codigoew,'' as TarifaEW" & _
            " from " + Module_CommonFunctions.PrefijoTablasBBDD + "customer t1" & _
            " left join " + Module_CommonFunctions.PrefijoTablasBBDD + "group_lang t2 on t1.id_default_group=t2.id_group and t2.id_lang=" & Id_lang_Principal & "", geteShopConexioLliure(0))
    End Function

End Class
