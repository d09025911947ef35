' Keeps attribute groups, attributes, combinations and categories of a PrestaShop-style MySQL
' schema in step by running SQL built from strings, with each table name prefixed by
' PrefijoTablasBBDD and each text written for the language Id_lang_Principal. Setup methods upsert
' fixed ids: attribute groups 1 and 2 for Talla and Color, group 3 for the purchase and
' reservation options, and attributes 1 and 2 inside group 3. Cleanup methods delete attribute
' rows and then sweep the combination, product_attribute, image and specific_price tables, so that
' no combination is left pointing at a missing row. Most getters return an unfilled
' MySqlDataAdapter whose rows carry a constant column existe = 0, which callers can change to mark
' rows that still exist. Writes go through execeShop, and reads go through geteShopdata,
' geteShopSingleValue or the adapters.
Imports MySql.Data.MySqlClient
Imports System.Net.Http
Imports System.ComponentModel
Imports Newtonsoft.Json

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Upserts a customer group's name in the main language. If a row for that group and language
    ''' already exists, only the name is overwritten. IdGrupoTarifa goes into the SQL unquoted, so
    ''' it must be numeric text. Only cod is escaped.
    ''' </summary>
    Public Sub updateGroupLang(IdGrupoTarifa As String, cod As String)
        Dim SQL As String
        Dim codSQL As String = MySqlHelper.EscapeString(Convert.ToString(cod))
        SQL = "insert into " & PrefijoTablasBBDD & "group_lang (id_group,id_lang,name) values (" & IdGrupoTarifa & "," & Id_lang_Principal & ",'" & codSQL & "')"
        SQL = SQL & "on duplicate key update  name='" & codSQL & "' "
        execeShop(SQL, 8)
    End Sub
    ''' <summary>
    ''' Gives attribute group 3 its label in the main language.
    ''' </summary>
    Public Sub updateAttributeGroupLang()
        Dim SQL As String
        ' Both labels are read from the same configuration key, then trimmed and escaped, so name
        ' and public_name always get the same text.
        Dim name As String = MySqlHelper.EscapeString(Trim(RecuperarValoresConfiguracion("TextoCompraReserva", False).ToString))
        Dim public_name As String = MySqlHelper.EscapeString(Trim(RecuperarValoresConfiguracion("TextoCompraReserva", False).ToString))
        SQL = "insert into " & PrefijoTablasBBDD & "attribute_group_lang (id_attribute_group,id_lang,name,public_name) values(3," & Id_lang_Principal & ",'" & name & "','" & public_name & "')"
        SQL = SQL & " on duplicate key update  name='" & name & "', public_name='" & public_name & "'  "
        execeShop(SQL, 8)
    End Sub
    ''' <summary>
    ''' Creates group 3 as a non-color 'select' group. If the group already exists, only
    ''' is_color_group is reset, and its group_type and position stay as they were.
    ''' </summary>
    Public Sub updateAttributeGroup()
        Dim SQL As String
        SQL = "insert into " & PrefijoTablasBBDD & "attribute_group (id_attribute_group,is_color_group,group_type,position) values(3,0,'select',0)"
        SQL = SQL & " on duplicate key update  is_color_group=0 "
        execeShop(SQL, 8)
    End Sub
    ''' <summary>
    ''' Makes sure that attribute 1 exists inside group 3 and that its main-language name matches
    ''' the configured TextoCompra. Each row is read first and written only when it is missing or
    ''' different.
    ''' </summary>
    Public Sub updateAttributeComprar()

        Try

            Dim idatributo As Integer = 1
            Dim atributo As String = Trim(RecuperarValoresConfiguracion("TextoCompra", False).ToString)
            Dim result_compra As MySqlDataReader
            ' The reader is closed in each branch before execeShop runs, so it is never still open
            ' when the write starts.
            result_compra = geteShopdata("select t1.id_attribute,t1.id_attribute_group from " & PrefijoTablasBBDD & "attribute t1 where t1.id_attribute=" & idatributo, 0)
            If result_compra.Read Then
                ' An existing attribute 1 that sits in another group is moved to group 3. Its
                ' color and position are kept.
                If Not result_compra("id_attribute_group") = 3 Then
                    result_compra.Close()
                    execeShop("update " & PrefijoTablasBBDD & "attribute set id_attribute_group=3 where id_attribute=" & idatributo, 8)
                Else
                    result_compra.Close()
                End If
            Else
                result_compra.Close()
                myLog("Insert nou atribut " & idatributo, True, True)
                ' A new attribute 1 is inserted as black, at position 0.
                execeShop("insert into " & PrefijoTablasBBDD & "attribute (id_attribute,id_attribute_group,color,position) values (" & idatributo & ",3,'#000000',0)", 8)
            End If

            result_compra = geteShopdata("select t1.id_attribute,t1.name from " & PrefijoTablasBBDD & "attribute_lang t1 where t1.id_lang=" & Id_lang_Principal & " and t1.id_attribute=" & idatributo, 0)

            If result_compra.Read Then
                ' The stored name is compared with the raw configured text. Equal names skip the
                ' write.
                If Not result_compra("name").ToString = atributo Then
                    result_compra.Close()
                    ' Each single quote becomes ',char(39),' inside concat. For example, L'ou
                    ' becomes concat('L',char(39),'ou'), which MySQL joins back into L'ou.
                    execeShop("update " & PrefijoTablasBBDD & "attribute_lang set name=concat('" & Replace(atributo, "'", "',char(39),'") & "') where id_lang=" & Id_lang_Principal & " and id_attribute=" & idatributo, 8)
                Else
                    result_compra.Close()
                End If
            Else
                result_compra.Close()
                execeShop("insert into " & PrefijoTablasBBDD & "attribute_lang (id_attribute,id_lang,name) values (" & idatributo & "," & Id_lang_Principal & ",concat('" & Replace(atributo, "'", "',char(39),'") & "'))", 8)
            End If

        Catch ex As Exception
            myLog("Error updateAttributeComprar. " & ex.ToString, True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Does the same job as updateAttributeComprar for attribute 2 and TextoReserva. Here two
    ''' upserts replace the read-then-write steps.
    ''' </summary>
    Public Sub updateAttributeReservar()

        Try

            Dim AtributoCOMBI As String = ""
            Dim atributo As String
            Dim idatributo As Integer = 2

            ' The quote rewrite is done once here, and its result is reused in both the insert
            ' part and the update part of the next statement.
            atributo = Trim(RecuperarValoresConfiguracion("TextoReserva", False).ToString).Replace("'", "',char(39),'")

            execeShop("insert into " & PrefijoTablasBBDD & "attribute (id_attribute,id_attribute_group,color,position) values (" & idatributo & ",3,'#000000',0) ON DUPLICATE KEY UPDATE id_attribute_group=3,color='#000000' ", 8)
            execeShop("insert into " & PrefijoTablasBBDD & "attribute_lang (id_attribute,id_lang,name) values (" & idatributo & "," & Id_lang_Principal & ",concat('" & atributo & "')) ON DUPLICATE KEY UPDATE name=concat('" & atributo & "')  ", 8)

        Catch ex As Exception
            myLog("Error updateAttributeReservar. " & ex.ToString, True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Removes every combination that uses attribute 1 or 2.
    ''' </summary>
    Public Sub cleanupAttributesReserva()

        Dim idatributoCompra As Integer = 1
        Dim idatributoReserva As Integer = 2

        ' Combination links must be deleted first. The next statement removes product_attribute
        ' rows that no longer have any link, and it would find none if the order were reversed.
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_attribute=" & idatributoCompra & " or id_attribute=" & idatributoReserva, 8)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)

        ' Compares the first three characters as strings. A VersionBBDD of "1.7.8" gives "1.7",
        ' which is not below "1.5", so the specific_price sweep runs. A value such as "1.4" skips
        ' it.
        If Not Strings.Left(Trim(VersionBBDD), 3) < "1.5" Then
            ' Only prices tied to a combination (id_product_attribute > 0) are removed.
            ' Product-level prices, which use 0, are kept.
            execeShop("delete from " & PrefijoTablasBBDD & "specific_price where id_product_attribute>0 and id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)
        End If

    End Sub

    ''' <summary>
    ''' Selects the combinations whose trimmed reference ends with the 9-character marker
    ''' '·#·COMPRA' or the 10-character marker '·#·RESERVA'. The lengths passed to right() match
    ''' those markers in characters.
    ''' </summary>
    Public Function tarifasReservas() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select t1.id_product_attribute,t1.id_product,t1.reference,t1.wholesale_price,t1.price,t1.quantity,t1.weight,0 as existe" _
            & " from " & PrefijoTablasBBDD & "product_attribute t1" _
            & " where right(trim(t1.reference),9)='·#·COMPRA' or right(trim(t1.reference),10)='·#·RESERVA'"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function

    ''' <summary>
    ''' Lists the size and color attributes (groups 1 and 2) with their main-language names. The
    ''' left join keeps attributes that have no name, returning a null name, and a null position
    ''' comes back as 0.
    ''' </summary>
    Public Function tallesColors() As MySqlDataAdapter

        myLog("Public Function tallesColors()", True, True)

        Dim SQL As String
        SQL = "select t1.id_attribute,t1.id_attribute_group,t1.color,t2.name,coalesce(t1.position,0) as position,0 as existe" _
            & " from " & PrefijoTablasBBDD & "attribute t1" _
            & " left join " & PrefijoTablasBBDD & "attribute_lang t2 on t1.id_attribute=t2.id_attribute and t2.id_lang=" & Id_lang_Principal _
            & " where t1.id_attribute_group=1 or t1.id_attribute_group=2"
        Return getDataAdapter(SQL, 0)

    End Function

    ''' <summary>
    ''' Creates or refreshes group 1 as 'Talla', a non-color group, and group 2 as 'Color', with
    ''' is_color_group = 1. Both get matching names in the main language.
    ''' </summary>
    Public Sub preparaTallasColors()

        '//////////////////////////////////////////////// GRUPO DE ATRIBUTOS
        Try
            Dim SQL As String
            SQL = "insert into " & PrefijoTablasBBDD & "attribute_group_lang (id_attribute_group,id_lang,name,public_name) values(1," & Id_lang_Principal & ",'Talla','Talla')"
            SQL = SQL & " on duplicate key update name='Talla',public_name='Talla' "
            execeShop(SQL, 8)
            SQL = "insert into " & PrefijoTablasBBDD & "attribute_group (id_attribute_group,is_color_group,group_type,position) values(1,0,'select',0)"
            SQL = SQL & " on duplicate key update is_color_group=0 "
            execeShop(SQL, 8)
            SQL = "insert into " & PrefijoTablasBBDD & "attribute_group_lang (id_attribute_group,id_lang,name,public_name) values(2," & Id_lang_Principal & ",'Color','Color')"
            SQL = SQL & " on duplicate key update name='Color',public_name='Color' "
            execeShop(SQL, 8)
            SQL = "insert into " & PrefijoTablasBBDD & "attribute_group (id_attribute_group,is_color_group,group_type,position) values(2,1,'select',0)"
            SQL = SQL & " on duplicate key update is_color_group=1 "
            execeShop(SQL, 8)


        Catch ex As Exception
            myLog("Error preparaTallasColors. " & ex.ToString, True, True)
        End Try


    End Sub
    ''' <summary>
    ''' Expects rows shaped like those from tallesColors. Every row whose existe is still 0 has its
    ''' attribute deleted from the attribute, attribute_lang, attribute_impact and combination
    ''' tables.
    ''' </summary>
    Public Sub cleanupTallesiColors(DtTallasColores As DataTable)

        Dim i As Integer
        For i = 0 To DtTallasColores.Rows.Count - 1
            If DtTallasColores.Rows(i)("existe") = 0 Then
                execeShop("delete from " & PrefijoTablasBBDD & "attribute where id_attribute=" & DtTallasColores.Rows(i)("id_attribute"), 8)
                execeShop("delete from " & PrefijoTablasBBDD & "attribute_lang where id_attribute=" & DtTallasColores.Rows(i)("id_attribute"), 8)
                execeShop("delete from " & PrefijoTablasBBDD & "attribute_impact where id_attribute=" & DtTallasColores.Rows(i)("id_attribute"), 8)
                execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_attribute=" & DtTallasColores.Rows(i)("id_attribute"), 8)
            End If
        Next

        ' These sweeps run in order. First, links to missing combinations go. Then combinations
        ' with no links go. Last, images of combinations that no longer have links go.
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_image where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)

    End Sub
    ''' <summary>
    ''' Deletes every attribute of groups 1 and 2, without looking at any table. Each later
    ''' statement reads attribute after that delete, so it removes the language rows, impacts and
    ''' combination links that pointed to those attributes. Finally it removes combinations left
    ''' with no links.
    ''' </summary>
    Public Sub cleanupTallesiColors()
        execeShop("delete from " & PrefijoTablasBBDD & "attribute where id_attribute_group in (1,2)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "attribute_lang where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "attribute_impact where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute)", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination)", 8)

    End Sub
    ''' <summary>
    ''' Parameters are untyped, so the id goes into the SQL as text. The name gets the char(39)
    ''' quote rewrite.
    ''' </summary>
    Public Sub updateAtributeLang(IdAtributo, NombreAtributo)

        NombreAtributo = Replace(NombreAtributo, "'", "',char(39),'")

        ' If the lookup returns an existing row, the name is updated. Otherwise it is inserted,
        ' and the insert still carries ON DUPLICATE KEY UPDATE, so a row that already exists is
        ' updated instead of causing an error.
        If Not geteShopSingleValue("select id_attribute from " & PrefijoTablasBBDD & "attribute_lang where id_attribute=" & IdAtributo & " and id_lang=" & Id_lang_Principal & "") = "" Then
            execeShop("update " & PrefijoTablasBBDD & "attribute_lang set name=concat('" & NombreAtributo & "') where id_attribute=" & IdAtributo & " and id_lang=" & Id_lang_Principal & "", 8)
        Else
            execeShop("insert into " & PrefijoTablasBBDD & "attribute_lang (id_attribute,id_lang,name) values (" & IdAtributo & "," & Id_lang_Principal & ",concat('" & NombreAtributo & "')) ON DUPLICATE KEY UPDATE name=concat('" & NombreAtributo & "') ", 8)
        End If

    End Sub
    ''' <summary>
    ''' Inserts an attribute into the given group. If the id already exists, only color and position
    ''' change, and the existing row keeps its group.
    ''' </summary>
    Public Sub createAtribute(IdAtributo, grupo, ColorHex, PosicionTallaColor)

        Dim colorSQL As String = MySqlHelper.EscapeString(Convert.ToString(ColorHex))
        execeShop("insert into " & PrefijoTablasBBDD & "attribute (id_attribute,id_attribute_group,color,position) values (" & IdAtributo & "," & grupo & ",'" & colorSQL & "'," & PosicionTallaColor & ") ON DUPLICATE KEY  UPDATE color = '" & colorSQL & "',position = '" & PosicionTallaColor & "' ", 8)

    End Sub
    ''' <summary>
    ''' Unlike createAtribute, this also moves the attribute into grupo. If no row has this id,
    ''' nothing is written.
    ''' </summary>
    Public Sub updateAtribute(IdAtributo, grupo, ColorHex, PosicionTallaColor)

        execeShop("update " & PrefijoTablasBBDD & "attribute set id_attribute_group=" & grupo & ",color='" & MySqlHelper.EscapeString(Convert.ToString(ColorHex)) & "',position=" & PosicionTallaColor & " where id_attribute=" & IdAtributo, 8)

    End Sub
    ''' <summary>
    ''' Lists combinations that have at least one link to an attribute in group 1 or 2. The filter
    ''' on t2 drops unmatched left-join rows, so that join acts as an inner join.
    ''' </summary>
    Public Function getTallasColores() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select t1.id_product_attribute,t1.id_product,t1.reference,t1.wholesale_price,t1.price,t1.quantity,t1.weight,default_on,0 as existe" _
            & " from " & PrefijoTablasBBDD & "product_attribute t1" _
            & " where t1.id_product_attribute in (select t1.id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination t1 left join " & PrefijoTablasBBDD & "attribute t2 on t1.id_attribute=t2.id_attribute where t2.id_attribute_group in (1,2))"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function

    ''' <summary>
    ''' Lists the image links of those same size/color combinations, with id_product taken from the
    ''' combination row.
    ''' </summary>
    Public Function getImagenesTallasColores() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select t1.id_product_attribute,t1.id_image,t2.id_product,0 as existe" _
            & " from " & PrefijoTablasBBDD & "product_attribute_image t1" _
            & " left join " & PrefijoTablasBBDD & "product_attribute t2 on t1.id_product_attribute=t2.id_product_attribute" _
            & " where t1.id_product_attribute in (select t1.id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_combination t1 left join " & PrefijoTablasBBDD & "attribute t2 on t1.id_attribute=t2.id_attribute where t2.id_attribute_group in (1,2))"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function

    ''' <summary>
    ''' Adds the column CodigoCombinacionMontaje to order_detail. Any exception from addCol is
    ''' ignored, so the query below runs either way.
    ''' </summary>
    Public Function getPedidosMontajes() As MySqlDataAdapter

        '//////////////////////////////////////////////////////// ORDER_DETAIL
        Try
            addCol("order_detail", "CodigoCombinacionMontaje", "text null")    ' 20210219
        Catch
        End Try


        ' Selects order lines whose product reference starts with the 15-character marker
        ' '·COMBINATION·#·' and whose code is still null or empty. Each is paired with the code
        ' stored on its combination.
        Dim SQL = "SELECT t1.id_order_detail,t2.CodigoCombinacionMontaje FROM " & PrefijoTablasBBDD & "order_detail t1" _
            & " left join " & PrefijoTablasBBDD & "product_attribute t2 on t1.product_attribute_id=t2.id_product_attribute" _
            & " where left(t1.product_reference,15)='·COMBINATION·#·' and coalesce(t1.CodigoCombinacionMontaje,'')=''"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function
    ''' <summary>
    ''' Takes the table returned by getPedidosMontajes and writes each row's code back to its order
    ''' line. The code is escaped, and the id is concatenated unquoted.
    ''' </summary>
    Public Sub updateCodigoMontajeenPedido(DtMysqlPedidos)

        Dim i As Integer

        For i = 0 To DtMysqlPedidos.Rows.Count - 1

            execeShop("update " & PrefijoTablasBBDD & "order_detail set CodigoCombinacionMontaje='" & MySqlHelper.EscapeString(DtMysqlPedidos.Rows(i)("CodigoCombinacionMontaje").ToString) & "' where id_order_detail=" & DtMysqlPedidos.Rows(i)("id_order_detail").ToString, 8)

        Next

    End Sub

    ''' <summary>
    ''' Lists attribute groups with id 1000 or higher. The filter on t2.id_lang in the WHERE clause
    ''' drops groups that have no name in the main language.
    ''' </summary>
    Public Function getSubfamiliasMontajesTodos() As MySqlDataAdapter

        Dim SQL As String
        SQL = "SELECT t1.*,t2.name,t2.public_name,0 as existe FROM " & PrefijoTablasBBDD & "attribute_group t1" _
            & " left join " & PrefijoTablasBBDD & "attribute_group_lang t2 on t1.id_attribute_group=t2.id_attribute_group" _
            & " where t1.id_attribute_group>=1000 and t2.id_lang=" & Id_lang_Principal

        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function
    ''' <summary>
    ''' Lists the attributes in groups 1000 and up. Because the language filter is in the WHERE
    ''' clause, attributes without a main-language name are excluded.
    ''' </summary>
    Public Function getAtributoMontaje() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select t1.id_attribute,t1.id_attribute_group,t1.color,t1.position,t2.id_lang,t2.name,0 as existe" _
            & " from " & PrefijoTablasBBDD & "attribute t1" _
            & " left join " & PrefijoTablasBBDD & "attribute_lang t2 on t1.id_attribute=t2.id_attribute" _
            & " where t1.id_attribute_group>=1000 and t2.id_lang=" & Id_lang_Principal

        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter
    End Function
    ''' <summary>
    ''' Lists combinations whose reference starts with the '·COMBINATION·#·' marker, including the
    ''' CodigoCombinacionMontaje column.
    ''' </summary>
    Public Function getAtributoMontajeArticulo() As MySqlDataAdapter
        Dim SQL As String
        SQL = "SELECT id_product_attribute,id_product,reference,supplier_reference,location,ean13,upc,wholesale_price,price,ecotax,quantity,weight,unit_price_impact,default_on,minimal_quantity,CodigoCombinacionMontaje,0 as existe" _
            & " FROM " & PrefijoTablasBBDD & "product_attribute" _
            & " where left(reference,15)='·COMBINATION·#·'"

        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter
    End Function

    ''' <summary>
    ''' Lists the attribute links of the marked combinations.
    ''' </summary>
    Public Function getAtributoMontajeCombinaciones() As MySqlDataAdapter

        Dim SQL As String
        SQL = "SELECT t1.*,0 as existe" _
            & " FROM " & PrefijoTablasBBDD & "product_attribute_combination t1" _
            & " where t1.id_product_attribute in (SELECT id_product_attribute FROM " & PrefijoTablasBBDD & "product_attribute where left(reference,15)='·COMBINATION·#·')"

        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter
    End Function

    ''' <summary>
    ''' Lists the specific prices attached to the marked combinations.
    ''' </summary>
    Public Function getPreciosAtributosMontaje() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select *,0 as existe from " & PrefijoTablasBBDD & "specific_price where id_product_attribute in (SELECT t1.id_product_attribute FROM " & PrefijoTablasBBDD & "product_attribute t1 where left(reference,15)='·COMBINATION·#·')"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter
    End Function
    ''' <summary>
    ''' By default returns only image types used for products. The false option returns all types.
    ''' Ordering by height descending puts the tallest type first.
    ''' </summary>
    Public Function getTipoImagen(Optional NomesProductes As Boolean = True) As MySqlDataAdapter
        Dim SQL As String = ""
        If NomesProductes Then
            SQL = "select id_image_type,name,width,height,name,products,categories,manufacturers from " & PrefijoTablasBBDD & "image_type where products=1 order by height desc"
        Else
            SQL = "select id_image_type,name,width,height,name,products,categories,manufacturers " _
                & " from " & PrefijoTablasBBDD & "image_type " _
                & "   order by height desc"
        End If
        Return getDataAdapter(SQL, 0)
    End Function

    ''' <summary>
    ''' Each category comes with its main-language texts. Because category_group is joined only on
    ''' group 1, id_group is either 1 or null. A null fechaimagen becomes the current time, and
    ''' date_upd is returned as a constant empty text.
    ''' </summary>
    Public Function getCategorias() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select coalesce(t1.fechaimagen,now()) as fechaimagen,t1.id_category,t1.level_depth,coalesce(t1.position,0) as position,t1.nleft,t1.nright,t1.familiaew,t1.subfamiliaew,t1.marcaew,t1.caracew,t1.peso,t2.id_lang,t2.name,t2.description,t2.link_rewrite,t2.meta_title,t2.meta_keywords,t2.meta_description,t1.id_parent,t1.active,t3.id_group,'' as date_upd" _
            & " from " & PrefijoTablasBBDD & "category t1" _
            & " left join " & PrefijoTablasBBDD & "category_lang t2 on t1.id_category=t2.id_category and t2.id_lang=" & Id_lang_Principal _
            & " left join " & PrefijoTablasBBDD & "category_group t3 on t1.id_category=t3.id_category and t3.id_group=1" _
            & " left join " & PrefijoTablasBBDD & "category t4 on t1.id_parent=t4.id_category"

        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function
    ''' <summary>
    ''' Ordering by level_depth ascending returns shallower categories before deeper ones. Nullable
    ''' texts and weight come back as empty text or 0, and the stored date_upd is returned.
    ''' </summary>
    Public Function getCategorias2() As MySqlDataAdapter

        Dim SQL As String
        SQL = "select t1.id_category,t1.level_depth,coalesce(t2.name,'') as name_category,coalesce(t2.meta_title,'') as meta_title,coalesce(t2.meta_keywords,'') as meta_keywords,t1.familiaew,t1.subfamiliaew,t1.marcaew,t1.caracew,coalesce(t1.peso,0) as peso,coalesce(t2.name,'') as name,t1.id_parent,t1.active,t3.id_group,t1.date_upd,coalesce(t1.position,0) as position" _
            & " from " & PrefijoTablasBBDD & "category t1" _
            & " left join " & PrefijoTablasBBDD & "category_lang t2 on t1.id_category=t2.id_category and t2.id_lang=" & Id_lang_Principal _
            & " left join " & PrefijoTablasBBDD & "category_group t3 on t1.id_category=t3.id_category and t3.id_group=1" _
            & " order by t1.level_depth asc"
        Dim dataAdapter As New MySqlDataAdapter(SQL, geteShopConexioLliure(0))
        Return dataAdapter

    End Function

End Class
