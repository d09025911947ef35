' Maintains the secondary PrestaShop tables written alongside products. It builds adapters over
' category group, translation and product-link rows, creates and renames attribute groups, and
' purges generated combinations, unused languages and orphaned rows. It also upserts tax records.
' Every statement prefixes the table name with PrefijoTablasBBDD; writes go through execeShop,
' while reads use geteShopdata readers or adapters on geteShopConexioLliure(0). The adapters add a
' constant existe column of 0, the same convention cleanupMontajesObsoletos uses to spot rows to
' delete. Several steps branch on the first three characters of VersionBBDD, compared as text.
Imports ObnoVo.Module_CommonFunctions
Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

#Region "Tablas secundarias"

#Region "Gruposconfiguracion"
    ''' <summary>
    ''' Returns one row per category/group link, with existe starting at 0 so the caller can mark
    ''' the links it still wants.
    ''' </summary>
    Function getGruposCategorias() As MySqlDataAdapter
        Return (New MySqlDataAdapter("select t1.id_category,t1.id_group,0 as existe from " & PrefijoTablasBBDD & "category_group t1 ", geteShopConexioLliure(0)))
    End Function

    Function getIdiomasCategorias() As MySqlDataAdapter
        ' Only secondary-language translations are returned: the where clause excludes
        ' Id_lang_Principal, so main-language rows never appear in this set.
        Return (New MySqlDataAdapter("select t1.id_category,t1.id_lang,t1.name,t1.description,t1.link_rewrite,t1.meta_title,t1.meta_keywords,t1.meta_description,0 as existe from " & PrefijoTablasBBDD & "category_lang t1 where not t1.id_lang=" & Id_lang_Principal & "", geteShopConexioLliure(0)))
    End Function

    Function getCategory_product() As MySqlDataAdapter
        ' A NULL position comes back as 0 through coalesce, so readers of position never get
        ' DBNull from this column.
        Return (New MySqlDataAdapter("select t1.id_category,t1.id_product,coalesce(t1.position,0) as position,0 as existe from " & PrefijoTablasBBDD & "category_product t1", geteShopConexioLliure(0)))
    End Function
#End Region

#Region "Funciones subfamilas/Familias"

    ''' <summary>
    ''' Renames an existing attribute group in the main language only and resets its type to select
    ''' with the given position; other languages' public_name values are left untouched.
    ''' </summary>
    Sub updateNombreSubfamilia(position, nombresubfamilia, id_attribute_group)
        execeShop("update " & PrefijoTablasBBDD & "attribute_group_lang set public_name='" & MySqlHelper.EscapeString(nombresubfamilia & "") & "' where id_attribute_group=" & id_attribute_group & " and id_lang=" & Id_lang_Principal, 8)
        execeShop("update " & PrefijoTablasBBDD & "attribute_group set group_type='select',position=" & position & " where id_attribute_group=" & id_attribute_group, 8)
    End Sub

    ''' <summary>
    ''' Allocates a new attribute group id in the range above 1000, inserts the group and its
    ''' main-language name row, and returns the new id.
    ''' </summary>
    Function insertNombreSubFamilia(position, codigosubfamilia, nombresubfamilia)

        ' Only ids of 1000 or more are considered, and coalesce falls back to 1000 when there are
        ' none. The first group created therefore gets 1001; with existing groups 1000 and 1005
        ' the next is 1006.
        Dim lector As MySqlDataReader = geteShopdata("select coalesce(max(id_attribute_group),1000) as id_attribute_group from " & PrefijoTablasBBDD & "attribute_group where id_attribute_group>=1000", 0)
        Dim id_attribute_group As Integer = 1000

        If lector.Read Then
            ' The numeric text is turned back into a number by VB's implicit conversion before
            ' adding 1, so "1005" yields 1006.
            id_attribute_group = lector.Item("id_attribute_group").ToString + 1
        End If
        lector.Close()

        execeShop("insert into " & PrefijoTablasBBDD & "attribute_group (id_attribute_group,is_color_group,position) values(" & id_attribute_group & ",0," & position & ")", 8)
        ' codigosubfamilia becomes the internal name and nombresubfamilia the public name;
        ' appending "" turns Nothing into an empty string before escaping.
        execeShop("insert into " & PrefijoTablasBBDD & "attribute_group_lang (id_attribute_group,id_lang,name,public_name) values(" & id_attribute_group & "," & Id_lang_Principal & ",concat('" & MySqlHelper.EscapeString(codigosubfamilia & "") & "'),concat('" & MySqlHelper.EscapeString(nombresubfamilia & "") & "'))", 8)

        Return id_attribute_group

    End Function

    ''' <summary>
    ''' Expects a table-like object exposing Rows with existe and id_attribute_group columns;
    ''' because it is late bound, a wrong type fails only at run time.
    ''' </summary>
    Sub cleanupMontajesObsoletos(ByVal DtMysqlSubfamiliasMontajesTodos As Object)
        Dim rowcount As Integer
        For rowcount = 0 To DtMysqlSubfamiliasMontajesTodos.Rows.Count() - 1
            ' Any row whose existe is not 1, such as the default 0, is treated as obsolete.
            If Not DtMysqlSubfamiliasMontajesTodos.Rows(rowcount)("existe") = 1 Then
                Dim id_attribute_group As Integer = DtMysqlSubfamiliasMontajesTodos.Rows(rowcount)("id_attribute_group")
                ' Language and shop rows are removed before the attribute_group row they belong
                ' to.
                execeShop("delete from " & PrefijoTablasBBDD & "attribute_group_lang where id_attribute_group=" & id_attribute_group, 8)
                execeShop("delete from " & PrefijoTablasBBDD & "attribute_group_shop where id_attribute_group=" & id_attribute_group, 8)
                execeShop("delete from " & PrefijoTablasBBDD & "attribute_group where id_attribute_group=" & id_attribute_group, 8)
            End If
        Next rowcount
    End Sub

    ''' <summary>
    ''' Removes every combination whose reference starts with the fixed 15-character marker,
    ''' together with the attribute values linked to those combinations.
    ''' </summary>
    Sub cleanupMontajes()
        ' Attribute rows are deleted first because their ids are found through
        ' product_attribute_combination, which is emptied later; reversing the order would leave
        ' those attributes unreachable by these subqueries.
        execeShop("delete from " & PrefijoTablasBBDD & "attribute_lang where id_attribute in " +
                  "(select id_attribute " +
                  "FROM " & PrefijoTablasBBDD & "product_attribute_combination t1 " +
                  "left join " & PrefijoTablasBBDD & "product_attribute t2 on t1.id_product_attribute=t2.id_product_attribute " +
                  "where left(t2.reference,15)='·COMBINATION·#·')", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "attribute where id_attribute in " +
                  "(select id_attribute " +
                  "FROM " & PrefijoTablasBBDD & "product_attribute_combination t1 " +
                  "left join " & PrefijoTablasBBDD & "product_attribute t2 on t1.id_product_attribute=t2.id_product_attribute " +
                  "where left(t2.reference,15)='·COMBINATION·#·')", 8)
        ' Text comparison on the first three characters: "1.6" and "1.7" pass, "1.4" does not.
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then
            execeShop("delete from " & PrefijoTablasBBDD & "attribute_shop where id_attribute in " +
                      "(select id_attribute " +
                      "FROM " & PrefijoTablasBBDD & "product_attribute_combination t1 " +
                      "left join " & PrefijoTablasBBDD & "product_attribute t2 on t1.id_product_attribute=t2.id_product_attribute " +
                      "where left(t2.reference,15)='·COMBINATION·#·')", 8)
        End If
        ' Link rows go before product_attribute so this subquery can still find their parents by
        ' reference.
        execeShop("delete FROM " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute in (SELECT id_product_attribute " +
                  "FROM " & PrefijoTablasBBDD & "product_attribute " +
                  "where left(reference,15)='·COMBINATION·#·')", 8)
        execeShop("delete FROM " & PrefijoTablasBBDD & "product_attribute where left(reference,15)='·COMBINATION·#·'", 8)
    End Sub


    ''' <summary>
    ''' Gives the current id_shop a row for every attribute it lacks, then drops shop rows whose
    ''' attribute no longer exists; a second run adds nothing new.
    ''' </summary>
    Sub loadAtributesPerShop()
        execeShop("insert into " & PrefijoTablasBBDD & "attribute_shop (id_attribute,id_shop) select id_attribute," & id_shop & " as id_shop from " & PrefijoTablasBBDD & "attribute where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute_shop where id_shop=" & id_shop & ")", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "attribute_shop where id_attribute not in (select id_attribute from " & PrefijoTablasBBDD & "attribute)", 8)
    End Sub


#End Region


#Region "Idiomas"

    ''' <summary>
    ''' Keeps translations only for the languages listed by leerTextoIdiomas plus the main language,
    ''' then removes search, price and category links whose product or word is gone.
    ''' </summary>
    Sub cleanupIdiomas()
        Dim TextoIdiomas As String = leerTextoIdiomas()
        execeShop("Delete from " & PrefijoTablasBBDD & "product_lang where not id_lang in (" & TextoIdiomas & "," & Id_lang_Principal & ")", 8)
        execeShop("Delete from " & PrefijoTablasBBDD & "category_lang where not id_lang in (" & TextoIdiomas & "," & Id_lang_Principal & ")", 8)
        execeShop("Delete from " & PrefijoTablasBBDD & "manufacturer_lang where not id_lang in (" & TextoIdiomas & "," & Id_lang_Principal & ")", 8)
        execeShop("Delete from " & PrefijoTablasBBDD & "image_lang where not id_lang in (" & TextoIdiomas & "," & Id_lang_Principal & ")", 8)
        execeShop("Delete from " & PrefijoTablasBBDD & "search_word where not id_lang in (" & TextoIdiomas & "," & Id_lang_Principal & ")", 8)
        ' Runs after the search_word purge so index entries for the words just deleted are removed
        ' too.
        execeShop("Delete from " & PrefijoTablasBBDD & "search_index where id_word not in (select id_word from " & PrefijoTablasBBDD & "search_word) or id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)

        ' specific_price is swept unless the version text begins with 1.3.
        If Left(Trim(VersionBBDD), 3) <> "1.3" Then
            execeShop("Delete from " & PrefijoTablasBBDD & "specific_price where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
        End If
        execeShop("Delete from " & PrefijoTablasBBDD & "category_product where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
    End Sub
#End Region

#Region "Tax"
    ''' <summary>
    ''' Deletes tax rows with no codigoew value, then the rows that pointed at them; whether zone or
    ''' rule tables are swept depends on whether the version starts with 1.3.
    ''' </summary>
    Sub cleanupTax()
        execeShop("Delete from " & PrefijoTablasBBDD & "tax  where isnull(codigoew)", 8)
        execeShop("Delete from " & PrefijoTablasBBDD & "tax_lang  where id_tax not in (select id_tax from " & PrefijoTablasBBDD & "tax)", 8)
        If Left(Trim(VersionBBDD), 3) = "1.3" Then
            execeShop("Delete from " & PrefijoTablasBBDD & "tax_zone  where id_tax not in (select id_tax from " & PrefijoTablasBBDD & "tax)", 8)
        Else
            execeShop("Delete from " & PrefijoTablasBBDD & "tax_rule  where id_tax not in (select id_tax from " & PrefijoTablasBBDD & "tax)", 8)
            ' Rule groups are matched against id_tax values, consistent with insertTax, which
            ' gives each rule group the same id as its tax.
            execeShop("Delete from " & PrefijoTablasBBDD & "tax_rules_group where id_tax_rules_group not in (select id_tax from " & PrefijoTablasBBDD & "tax)", 8)
        End If
    End Sub

    ''' <summary>
    ''' Same add-missing-then-drop-orphaned pattern as loadAtributesPerShop, applied to tax rule
    ''' groups for id_shop.
    ''' </summary>
    Sub loadTaxPerShop()
        execeShop("insert into " & PrefijoTablasBBDD & "tax_rules_group_shop (id_tax_rules_group,id_shop) select id_tax_rules_group," & id_shop & " as id_shop from " & PrefijoTablasBBDD & "tax_rules_group where id_tax_rules_group not in (select id_tax_rules_group from " & PrefijoTablasBBDD & "tax_rules_group_shop where id_shop=" & id_shop & ")", 8)
        execeShop("delete from " & PrefijoTablasBBDD & "tax_rules_group_shop where id_tax_rules_group not in (select id_tax_rules_group from " & PrefijoTablasBBDD & "tax_rules_group)", 8)

    End Sub

    ''' <summary>
    ''' Upserts a tax by its codigoew code: it updates the rate or inserts a row, writes the name
    ''' for the main language and optionally each upload language, then adds the 1.3 zone link or
    ''' the later rule group and rule, all keyed by one id.
    ''' </summary>
    Sub insertTax(ByVal nombre, ByVal codigo, ByVal tax)
        Dim lector As MySqlDataReader
        Dim ultimoid As String
        ' The stored codigoew is trimmed before comparing, so a value saved with surrounding
        ' spaces still matches.
        lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax where trim(codigoew)='" & MySqlHelper.EscapeString(codigo.ToString) & "'", 0)
        If lector.Read Then
            ultimoid = lector.Item("id_tax").ToString
            ' In both branches the reader is closed before the following statement runs.
            lector.Close()
            execeShop("update " & PrefijoTablasBBDD & "tax set rate=" & Str(tax.ToString) & " where trim(codigoew)='" & MySqlHelper.EscapeString(codigo.ToString) & "'", 8)
        Else
            lector.Close()
            ' A new id is max(id_tax)+1, which is 1 on an empty table because coalesce returns 0;
            ' the fallback of 2 applies only if no row comes back at all.
            lector = geteShopdata("select coalesce(max(id_tax),0) as ultimoid from " & PrefijoTablasBBDD & "tax", 0)
            If lector.Read Then
                ultimoid = lector.Item("ultimoid").ToString + 1
            Else
                ultimoid = 2
            End If
            lector.Close()
            execeShop("insert into " & PrefijoTablasBBDD & "tax (id_tax,rate,codigoew) values (" & ultimoid & "," & Str(tax.ToString) & ",'" & MySqlHelper.EscapeString(codigo.ToString) & "')", 8)
        End If

        ' ultimoid now holds the tax id from either branch. It is reused as the tax_lang key, the
        ' rule group id and the rule's id_tax.
        lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax_lang where id_tax=" & ultimoid & " and id_lang=" & Id_lang_Principal & "", 0)
        If lector.Read Then
            lector.Close()
            execeShop("update " & PrefijoTablasBBDD & "tax_lang set name='" & MySqlHelper.EscapeString(nombre.ToString) & "' where id_tax=" & ultimoid & " and id_lang=" & Id_lang_Principal & "", 8)
        Else
            lector.Close()
            execeShop("insert into " & PrefijoTablasBBDD & "tax_lang (id_tax,id_lang,name) values (" & ultimoid & "," & Id_lang_Principal & ",'" & MySqlHelper.EscapeString(nombre.ToString) & "')", 8)
        End If


        ' Extra languages are written only when the IdiomasSubir setting reads back as the text
        ' True; each RowsIdiomas entry supplies its id_lang_tabla.
        If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" Then
            Dim row As Integer
            For row = 0 To RowsIdiomas.Count - 1
                lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax_lang where id_tax=" & ultimoid & " and id_lang=" & RowsIdiomas(row).Item("id_lang_tabla").ToString & "", 0)
                If lector.Read Then
                    lector.Close()
                    execeShop("update " & PrefijoTablasBBDD & "tax_lang set name='" & MySqlHelper.EscapeString(nombre.ToString) & "' where id_tax=" & ultimoid & " and id_lang=" & RowsIdiomas(row).Item("id_lang_tabla").ToString & "", 8)
                Else
                    lector.Close()
                    execeShop("insert into " & PrefijoTablasBBDD & "tax_lang (id_tax,id_lang,name) values (" & ultimoid & "," & RowsIdiomas(row).Item("id_lang_tabla").ToString & ",'" & MySqlHelper.EscapeString(nombre.ToString) & "')", 8)
                End If
            Next
        End If

        If Left(Trim(VersionBBDD), 3) = "1.3" Then
            ' Zone 1 is linked once; an existing link is left as is.
            lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax_zone where id_tax=" & ultimoid & " and id_zone=1", 0)
            If lector.Read Then
                lector.Close()
            Else
                lector.Close()
                execeShop("insert into " & PrefijoTablasBBDD & "tax_zone (id_tax,id_zone) values (" & ultimoid & ",1)", 8)
            End If
        End If


        ' This is a text comparison, so any version text from "1.4" upward, such as "1.7", takes
        ' this branch.
        If Not Left(Trim(VersionBBDD), 3) < "1.4" Then
            lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax_rules_group where id_tax_rules_group=" & ultimoid & "", 0)
            If lector.Read Then
                lector.Close()
                execeShop("update " & PrefijoTablasBBDD & "tax_rules_group set name='" & MySqlHelper.EscapeString(nombre.ToString) & "' where id_tax_rules_group=" & ultimoid & "", 8)
            Else
                lector.Close()
                execeShop("insert into " & PrefijoTablasBBDD & "tax_rules_group (id_tax_rules_group,active,name) values (" & ultimoid & ",1,'" & MySqlHelper.EscapeString(nombre.ToString) & "')", 8)
            End If

            ' The rule is looked up by group, country 6 and state 0. An existing rule is updated
            ' in place; otherwise one is inserted for that country with an empty zipcode_from and
            ' id_tax equal to the group id.
            lector = geteShopdata("select * from " & PrefijoTablasBBDD & "tax_rule where id_tax_rules_group=" & ultimoid & " and id_country=6 and id_state=0", 0)
            If lector.Read Then
                lector.Close()
                execeShop("update " & PrefijoTablasBBDD & "tax_rule set id_tax_rules_group =" & ultimoid & ",id_state=0 where id_tax_rules_group=" & ultimoid & " and id_country=6 and id_state=0", 8)
            Else
                lector.Close()
                execeShop("insert into " & PrefijoTablasBBDD & "tax_rule (id_tax_rules_group,id_country,id_state,zipcode_from,id_tax) values (" & ultimoid & ",6,0,''," & ultimoid & ")", 8)
            End If
        End If

    End Sub

#End Region

#End Region

End Class
