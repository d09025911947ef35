' Keeps a PrestaShop MySQL catalogue in step with ERP data by running SQL against tables named
' with the PrefijoTablasBBDD prefix, through execeShop for writes and geteShopdata,
' geteShopSingleValue or getDataAdapter for reads. Stock, price and on-sale values are written to
' the base product and product_attribute tables, then copied into the per-shop tables
' stock_available and product_shop for the current id_shop and id_shop_group. Several steps run
' only when the first three characters of VersionBBDD compare as "1.5" or higher. Customer and
' price readers return adapters that include a zeroed "existe" column for later matching.
Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Both combination rows whose trimmed reference is this reference plus "·#·COMPRA" or
    ''' "·#·RESERVA" get the same quantity, so one call sets two rows at once.
    ''' </summary>
    Sub updateProductQtyRef(reference, CantidadEW)
        execeShop("update " & PrefijoTablasBBDD & "product_attribute set quantity='" & MySqlHelper.EscapeString(Convert.ToString(CantidadEW)) & "' where trim(reference) in ('" & MySqlHelper.EscapeString(Trim(reference.ToString)) & "·#·COMPRA','" & MySqlHelper.EscapeString(Trim(reference.ToString)) & "·#·RESERVA')", 8)
    End Sub
    Sub updateProductStockAttribute(id_product_attribute, CantidadEW)
        execeShop("update " & PrefijoTablasBBDD & "product_attribute set quantity='" & MySqlHelper.EscapeString(Convert.ToString(CantidadEW)) & "' where id_product_attribute='" & MySqlHelper.EscapeString(Convert.ToString(id_product_attribute)) & "'", 8)
    End Sub

    ''' <summary>
    ''' Removes combination links whose product_attribute row is gone, zeroes stock on discontinued
    ''' or inactive products, then rebuilds stock_available for this shop.
    ''' </summary>
    Public Sub cleanupPostCalcularSubirStock()
        myLog("Ejecutamos cleanup Post CalcularSubirStock", True, True)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute)", 8)
        execeShop("update " & PrefijoTablasBBDD & "product set quantity=0 where id_category_default=" & CategoriaDescatalogadosDefault & " or active=0", 8)
        ' The version check is a text comparison of the first three characters: "1.4.11" gives
        ' "1.4", which sorts below "1.5", so the per-shop rebuild is skipped.
        If Strings.Left(Trim(VersionBBDD), 3) < "1.5" Then Exit Sub

        'Recargar tablas ID_Shop
        myLog("Cargamos tabla id_shop", True, True)

        ' Blank parameters become "0" because they are pasted straight into the SELECT lists below
        ' and an empty value would break the SQL.
        Dim id_product_attribute As String = Parametres.id_product_attribute
        If id_product_attribute = "" Then id_product_attribute = "0"
        Dim depends_on_stock As String = Parametres.depends_on_stock
        If depends_on_stock = "" Then depends_on_stock = "0"

        ' Lets the UI process pending messages before the long delete and insert statements.
        Application.DoEvents()

        ' The shop's rows are deleted first so the two inserts rebuild them from scratch instead
        ' of adding duplicates.
        execeShop("delete from " & PrefijoTablasBBDD & "stock_available where id_shop=" & id_shop, 8)
        ' Adds one row per product, with the configured id_product_attribute value, usually 0.
        execeShop("insert into " & PrefijoTablasBBDD & "stock_available (id_product,id_product_attribute,id_shop,id_shop_group,quantity,depends_on_stock,out_of_stock) select id_product," & id_product_attribute & " as id_product_attribute," & id_shop & " as id_shop," & id_shop_group & " as id_shop_group,quantity," & depends_on_stock & " as depends_on_stock,out_of_stock from " & PrefijoTablasBBDD & "product", 8)
        ' Adds one row per combination; out_of_stock comes from the parent product through the
        ' left join and is null when no parent row matches.
        execeShop("insert into " & PrefijoTablasBBDD & "stock_available (id_product,id_product_attribute,id_shop,id_shop_group,quantity,depends_on_stock,out_of_stock) select t1.id_product,t1.id_product_attribute," & id_shop & " as id_shop," & id_shop_group & " as id_shop_group,t1.quantity," & depends_on_stock & " as depends_on_stock,t2.out_of_stock from " & PrefijoTablasBBDD & "product_attribute t1 left join " & PrefijoTablasBBDD & "product t2 on t1.id_product=t2.id_product", 8)
    End Sub

    Sub updateProductPrice(idArticulo, PVP_Principal, PVPR)

        ' A missing or non-positive recommended price falls back to the main price: PVPR 0 and
        ' PVP_Principal 12.5 store 12.5 in both columns.
        If Val(PVPR) <= 0 Then PVPR = PVP_Principal

        ' Str always writes a period as the decimal separator, so the numbers are valid SQL
        ' whatever the regional settings.
        execeShop("update " & PrefijoTablasBBDD & "product set price=" & Str(PVP_Principal) & " ,pvpr=" & Str(PVPR) & " where id_product='" & MySqlHelper.EscapeString(Convert.ToString(idArticulo)) & "'", 8)

    End Sub

    ''' <summary>
    ''' Returns the references of orderable products priced at or below zero, one per line, and
    ''' moves every such product into the discontinued category.
    ''' </summary>
    Function deactivateProductsPrice0() As String
        ' The list must be read before the next update, because that update clears
        ' available_for_order and the query would then find nothing.
        Dim DRproduct = geteShopdata("select reference from " & PrefijoTablasBBDD & "product where available_for_order=1 and price<=0", 0)
        Dim listado = ""
        While DRproduct.Read
            listado = listado & DRproduct!reference.ToString & vbNewLine
        End While
        DRproduct.Close()
        execeShop("update " & PrefijoTablasBBDD & "product set available_for_order=0 where price<=0", 8)
        ' The three statements that follow filter on products not yet in the discontinued default
        ' category, so they must run before the final update, which sets that category.
        execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product in (select id_product from " & PrefijoTablasBBDD & "product where price<=0 and not id_category_default=" & CategoriaDescatalogadosDefault & ")", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "category_product where id_product in (select id_product from " & PrefijoTablasBBDD & "product where price<=0 and not id_category_default=" & CategoriaDescatalogadosDefault & ")", 8)
        Application.DoEvents()
        ' Each affected product is linked to CategoriaDescatalogados at position 0, replacing the
        ' links deleted just above.
        execeShop("insert into " & PrefijoTablasBBDD & "category_product (id_category,id_product,position) select " & CategoriaDescatalogados & " as id_category,id_product,0 as position from " & PrefijoTablasBBDD & "product where price<=0 and not id_category_default=" & CategoriaDescatalogadosDefault & "", 8)
        execeShop("update " & PrefijoTablasBBDD & "product set id_category_default=" & CategoriaDescatalogadosDefault & ",id_manufacturer=0,available_for_order=0,date_add='2001-01-01',indexed=0,visibility='none' where price<=0 and not id_category_default=" & CategoriaDescatalogadosDefault & "", 8)
        Return listado
    End Function

    Sub updateMostarPrecio()
        ' Hides the price of products that cost nothing or are discontinued.
        execeShop("update " & PrefijoTablasBBDD & "product set show_price=0 where price<=0 or id_category_default=" & CategoriaDescatalogadosDefault & "", 8)
    End Sub
    ''' <summary>
    ''' Rebuilds this shop's product_shop rows by copying the per-product columns from the product
    ''' table; it does nothing below version 1.5.
    ''' </summary>
    Public Sub cargarTablasIdShop()
        myLog("Public Sub cargarTablasIdShop()", True, True)

        If Strings.Left(Trim(VersionBBDD), 3) < "1.5" Then Exit Sub

        execeShop("delete from " & PrefijoTablasBBDD & "product_shop where id_shop=" & id_shop & "", 8)
        execeShop("insert into " & PrefijoTablasBBDD & "product_shop (id_product,id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd) select id_product," & id_shop & " as id_shop,id_category_default,id_tax_rules_group,on_sale,online_only,ecotax,minimal_quantity,price,wholesale_price,unity,unit_price_ratio,additional_shipping_cost,customizable,uploadable_files,text_fields,active,available_for_order,available_date,`condition`,show_price,indexed,visibility,cache_default_attribute,advanced_stock_management,date_add,date_upd from " & PrefijoTablasBBDD & "product", 8)

    End Sub

    Public Sub setOnSaleSubirOfertas()
        myLog("Public Sub setOnSaleSubirOfertas()", True, True)
        ' Clears the flag on every product first, so only products that still have a specific
        ' price end up flagged.
        execeShop("update " & PrefijoTablasBBDD & "product set on_sale=0", 8)
        If Strings.Left(Trim(VersionBBDD), 3) < "1.5" Then
            execeShop("update " & PrefijoTablasBBDD & "product set on_sale=1 where id_product in (select id_product from " & PrefijoTablasBBDD & "specific_price)", 8)
        Else
            ' From 1.5 on, only specific prices with no customer and no group mark a product as on
            ' sale.
            execeShop("update " & PrefijoTablasBBDD & "product set on_sale=1 where id_product in (select id_product from " & PrefijoTablasBBDD & "specific_price where id_customer=0 and id_group=0)", 8)
        End If
    End Sub
    Public Function getERPClientID(eShopClienId As String) As String
        ' If() turns a Nothing id into an empty string before escaping; the result is this
        ' customer's idclienteerp.
        Return geteShopSingleValue("select idclienteerp from   " & PrefijoTablasBBDD & "customer WHERE id_customer = '" & MySqlHelper.EscapeString(If(eShopClienId, "")) & "' ")
    End Function
    Public Function getEshopClientID(ERPClienId As String) As String
        Return geteShopSingleValue("select id_customer from   " & PrefijoTablasBBDD & "customer WHERE idclienteerp = '" & MySqlHelper.EscapeString(If(ERPClienId, "")) & "' ")
    End Function
    Public Function getEshopClienttoERP() As MySqlDataAdapter
        ' Only customers that have an ERP code are returned, mapped as id_cliente to codigo.
        Return getDataAdapter("select id_customer as id_cliente,idclienteerp as codigo from   " & PrefijoTablasBBDD & "customer WHERE idclienteerp is not null and idclienteerp != '' ", 0)
    End Function

    Sub delDescuentosClientes()
        ' Deletes customer-specific prices for the current shop and shop group only; rows with
        ' id_customer 0 stay.
        execeShop("delete from " & PrefijoTablasBBDD & String.Format("specific_price WHERE id_customer<>0 and id_shop='{0}' and id_shop_group='{1}' ", id_shop, id_shop_group), 8)
    End Sub

    Public Function getMysqlClientesPrecios() As MySqlDataAdapter
        ' A seven-character group id is turned into two characters: 2065066 gives char(065) and
        ' char(066), "AB". Any other group id is returned with a trailing space.
        Return getDataAdapter("select t1.id_customer,lower(trim(t1.email)) as Email,if(length(t1.id_default_group)=7,concat(char(substr(t1.id_default_group,2,3)),char(right(t1.id_default_group,3))),concat(t1.id_default_group,' ')) as codigotarifaweb,'' as CodigoClienteEW,'' as TarifaEW,'' as LineaEW from " & PrefijoTablasBBDD & "customer t1", geteShopConexioLliure(0))
    End Function

    Public Function getCustomerGroup() As MySqlDataAdapter
        ' Only group ids from 2000000 to 2999999 are read; existe starts at 0 for the caller to
        ' set.
        Return getDataAdapter("select id_customer,id_group,0 as existe from " & PrefijoTablasBBDD & "customer_group where id_group between 2000000 and 2999999", 0)
    End Function

    Public Sub delCustomerGroup(id_customer, id_group)
        execeShop("delete from " & PrefijoTablasBBDD & "customer_group where id_customer='" & MySqlHelper.EscapeString(Convert.ToString(id_customer)) & "' and id_group='" & MySqlHelper.EscapeString(Convert.ToString(id_group)) & "'", 8)
    End Sub
    Public Function getProductosPrecios() As MySqlDataAdapter
        ' Returns one row per reference, holding the highest id_product when a reference is
        ' repeated.
        Return getDataAdapter("select max(t1.id_product) as id_product,t1.reference from " & PrefijoTablasBBDD & "product t1 group by  t1.reference", 0)
    End Function
    Public Function getProductosAtributos() As MySqlDataAdapter
        Return getDataAdapter("select max(t1.id_product_attribute) as id_product_attribute,t1.id_product,t1.reference from " & PrefijoTablasBBDD & "product_attribute t1 group by t1.id_product,t1.reference", 0)
    End Function

    Public Function getPreciosClientesActualWeb() As MySqlDataAdapter
        ' Customer-specific rows and rows for groups 2000000 to 2999999 are grouped on their key
        ' columns, and the remaining columns take their maximum values, giving one row per key.
        Return getDataAdapter("select  max(id_specific_price),id_customer,id_product,max(price),`from`,`to`,from_quantity,max(reduction),max(reduction_type),id_shop,max(id_currency),max(id_country),id_group,id_product_attribute,0 as existe from " & PrefijoTablasBBDD & "specific_price where not id_customer=0 or (id_group between 2000000 and 2999999) group by Id_Customer,Id_Group,id_shop,Id_product,Id_Product_Attribute,`from`,`to`,from_quantity", 0)
    End Function

    Public Sub ImportarTodosProductosDropship(Optional ByVal filter As String = "", Optional myDropShip As connect_Dropship = Nothing)
        ' With no connector supplied, one is built from the current group's row of TablaGrupos;
        ' Windows authentication is on only when the stored text is exactly "True".
        If IsNothing(myDropShip) Then
            Dim S50_ServerSQL As String = TablaGrupos.Rows(GrupoActual).Item("S50_ServerSQL")
            Dim S50_catalog As String = TablaGrupos.Rows(GrupoActual).Item("S50_catalog")
            Dim S50_userSQL As String = TablaGrupos.Rows(GrupoActual).Item("S50_userSQL")
            Dim S50_pwdSQL As String = TablaGrupos.Rows(GrupoActual).Item("S50_pwdSQL")
            Dim S50_userwindows As Boolean = IIf(TablaGrupos.Rows(GrupoActual).Item("S50_userwindows") = "True", True, False)
            myDropShip = New connect_Dropship(S50_ServerSQL, S50_catalog, S50_userSQL, S50_pwdSQL, S50_userwindows)
        End If
        ' The same connector is then passed to ImportarUnProductoDropship.
        ImportarUnProductoDropship("8435099523208", myDropShip)
    End Sub


End Class
