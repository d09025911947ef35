Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Upserts a category. The category row is updated if its id already exists, or else inserted
    ''' with active=1 and both dates set to FechaActualizacion. Then the category_lang row for the
    ''' main language is updated or inserted the same way. The parameters are untyped, so each one
    ''' goes into the SQL as its string form.
    ''' </summary>
    Public Sub insertCategory(IdCategoria, Posicion, Nombre, nleft, nright, padre, level_depth, familiaew, subfamiliaew, marcaew, caracew, peso, DescripcionCategoria, UrlAmigable, MetaTitleCategoria, MetaKeyWordsCategoria, MetaDescripcionCategoria)

        Dim myreferencia As String

        ' The existence test counts on geteShopSingleValue returning an empty string when no row
        ' matches; any non-empty id takes the update branch.
        If Me.geteShopSingleValue("select id_category from " & PrefijoTablasBBDD & "category where id_category=" & IdCategoria) <> "" Then
            ' Text fields are trimmed and escaped. nleft and nright pass through Val, so
            ' non-numeric input becomes 0. peso passes through Str, which uses a period as the
            ' decimal separator and adds a leading space for positives; Trim removes that space,
            ' so 2.5 gives "2.5". This update leaves active and date_add unchanged.
            execeShop("update " & PrefijoTablasBBDD & "category set date_upd='" & FechaActualizacion & "',position=" & Posicion & ",nleft=" & Val(nleft.ToString) & ",nright=" & Val(nright.ToString) & ",id_parent=" & padre.ToString & ",level_depth=" & level_depth & ",familiaew='" & MySqlHelper.EscapeString(Trim(familiaew)) & "',subfamiliaew='" & MySqlHelper.EscapeString(Trim(subfamiliaew)) & "',marcaew='" & MySqlHelper.EscapeString(Trim(marcaew)) & "' ,caracew='" & MySqlHelper.EscapeString(Trim(caracew)) & "',peso=" & Trim(Str(peso)) & " where id_category=" & IdCategoria, 8)
        Else
            ' Appending "" turns a Nothing value into an empty string before escaping; unlike the
            ' update branch, these text values are not trimmed.
            myreferencia = "insert into " & PrefijoTablasBBDD & "category (id_category,id_shop_default,id_parent,level_depth,active,date_add,date_upd,position,familiaew,subfamiliaew,marcaew,caracew,peso,nleft,nright) values (" & IdCategoria & ",'" & id_shop & "'," & padre.ToString() & "," & level_depth & ",1,'" & FechaActualizacion & "','" & FechaActualizacion & "'," & Posicion & ",'" & MySqlHelper.EscapeString(familiaew & "") & "','" & MySqlHelper.EscapeString(subfamiliaew & "") & "','" & MySqlHelper.EscapeString(marcaew & "") & "','" & MySqlHelper.EscapeString(caracew & "") & "'," & Trim(Str(peso)) & "," & Val(nleft.ToString) & "," & Val(nright.ToString) & ")"
            execeShop(myreferencia, 8)

        End If

        ' The lookup filters by shop and language, but the update below filters only by category
        ' and language, so it rewrites the matching row in every shop.
        If Me.geteShopSingleValue("select id_category from " & PrefijoTablasBBDD & "category_lang where id_category='" & IdCategoria & "' and id_shop='" & id_shop & "' and id_lang=" & Id_lang_Principal & "") <> "" Then
            ' The setting is compared as the string "False"; when SEO is disabled, only name and
            ' link_rewrite are rewritten and the description and meta fields keep their values.
            If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "False" Then
                ' Each single quote is replaced so that it reaches MySQL as a CHAR(39) argument of
                ' concat; for example, O'Brien becomes concat('O',char(39),'Brien').
                myreferencia = "update " & PrefijoTablasBBDD & "category_lang set name=concat('" & Replace(Trim(Nombre.ToString()), "'", "',char(39),'") & "'),description=concat('" & Replace(DescripcionCategoria, "'", "',char(39),'") & "'),link_rewrite=concat('" & Replace(UrlAmigable, "'", "',char(39),'") & "'),meta_title=concat('" & Replace(MetaTitleCategoria, "'", "',char(39),'") & "'),meta_keywords=concat('" & Replace(MetaKeyWordsCategoria, "'", "',char(39),'") & "'),meta_description=concat('" & Replace(MetaDescripcionCategoria, "'", "',char(39),'") & "') where id_category=" & IdCategoria & " and id_lang=" & Id_lang_Principal & ""
            Else
                myreferencia = "update " & PrefijoTablasBBDD & "category_lang set name=concat('" & Replace(Trim(Nombre.ToString()), "'", "',char(39),'") & "'),link_rewrite=concat('" & Replace(UrlAmigable, "'", "',char(39),'") & "') where id_category=" & IdCategoria & " and id_lang=" & Id_lang_Principal & ""
            End If

            execeShop(myreferencia, 8)
        Else
            ' The database version is logged each time a new main-language row is about to be
            ' inserted.
            myLog(Now & " VER " & Trim(VersionBBDD.ToString()), True, True)

            ' The insert always writes every SEO field, whatever DesactivarSEO says.
            myreferencia = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,description,LINK_REWRITE,meta_title,meta_keywords,meta_description) values (" & IdCategoria & "," & id_shop & "," & Id_lang_Principal & ",concat('" & Replace(Trim(Nombre.ToString()), "'", "',char(39),'") & "'),concat('" & Replace(DescripcionCategoria, "'", "',char(39),'") & "'),concat('" & Replace(UrlAmigable, "'", "',char(39),'") & "'),concat('" & Replace(MetaTitleCategoria, "'", "',char(39),'") & "'),concat('" & Replace(MetaKeyWordsCategoria, "'", "',char(39),'") & "'),concat('" & Replace(MetaDescripcionCategoria, "'", "',char(39),'") & "'))"
            execeShop(myreferencia, 8)
        End If

    End Sub

    ''' <summary>
    ''' INSERT IGNORE makes MySQL skip a row that would duplicate a key instead of raising an error.
    ''' </summary>
    Public Sub insertCategoryGroup(IdCategoria, IdGrupo)
        Dim myreferencia As String

        myreferencia = "insert IGNORE into " & PrefijoTablasBBDD & "category_group (id_category,id_group) values (" & IdCategoria & "," & IdGrupo & ")   "

        execeShop(myreferencia, 8)

    End Sub

    ''' <summary>
    ''' Always inserts, with no existence check; updateCategoryGroupLang is the matching update.
    ''' </summary>
    Public Sub insertCategoryGroupLang(IdCategoria, idioma, NameIdiCat, DescriptionIdiCat, link_rewriteIdiCat, meta_titleIdiCat, meta_keywordsIdiCat, meta_descriptionIdiCat)

        Dim myreferencia As String

        If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
            myreferencia = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,description,LINK_REWRITE,meta_title,meta_keywords,meta_description) values (" & IdCategoria & "," & id_shop & "," & idioma & ",concat('" & Replace(NameIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(DescriptionIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(link_rewriteIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_titleIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_keywordsIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_descriptionIdiCat, "'", "',char(39),'") & "'))"
        Else
            myreferencia = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_lang,name,description,LINK_REWRITE,meta_title,meta_keywords,meta_description) values (" & IdCategoria & "," & idioma & ",concat('" & Replace(NameIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(DescriptionIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(link_rewriteIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_titleIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_keywordsIdiCat, "'", "',char(39),'") & "'),concat('" & Replace(meta_descriptionIdiCat, "'", "',char(39),'") & "'))"
        End If
        execeShop(myreferencia, 8)

    End Sub

    ''' <summary>
    ''' Updates the row for the category and language in every shop. With DesactivarSEO on, only the
    ''' name changes; unlike insertCategory, link_rewrite is also left alone.
    ''' </summary>
    Public Sub updateCategoryGroupLang(IdCategoria, idioma, NameIdiCat, DescriptionIdiCat, link_rewriteIdiCat, meta_titleIdiCat, meta_keywordsIdiCat, meta_descriptionIdiCat)

        Dim myreferencia As String
        If RecuperarValoresConfiguracion("DesactivarSEO", False).ToString = "False" Then
            myreferencia = "update " & PrefijoTablasBBDD & "category_lang set name=concat('" & Replace(NameIdiCat, "'", "',char(39),'") & "'),description=concat('" & Replace(DescriptionIdiCat, "'", "',char(39),'") & "'),link_rewrite=concat('" & Replace(link_rewriteIdiCat, "'", "',char(39),'") & "'),meta_title=concat('" & Replace(meta_titleIdiCat, "'", "',char(39),'") & "'),meta_keywords=concat('" & Replace(meta_keywordsIdiCat, "'", "',char(39),'") & "'),meta_description=concat('" & Replace(meta_descriptionIdiCat, "'", "',char(39),'") & "') where id_category=" & IdCategoria & " and id_lang=" & idioma
        Else
            myreferencia = "update " & PrefijoTablasBBDD & "category_lang set name=concat('" & Replace(NameIdiCat, "'", "',char(39),'") & "') where id_category=" & IdCategoria & " and id_lang=" & idioma
        End If
        execeShop(myreferencia, 8)

    End Sub

    ''' <summary>
    ''' FechaParaSQL is placed between quotes as given, so it must already be in a date format MySQL
    ''' accepts.
    ''' </summary>
    Public Sub updateCategoryImageDate(IdCategoria, FechaParaSQL)
        Dim myreferencia As String

        myreferencia = "update " & PrefijoTablasBBDD & "category set fechaimagen='" & FechaParaSQL & "' where id_category=" & IdCategoria

        execeShop(myreferencia, 8)
    End Sub

    ''' <summary>
    ''' Replaces the whole MOD_BLOCKTOPMENU_ITEMS value with the given categories. For example,
    ''' {"3","7"} gives "CAT3,CAT7". Existing menu entries are overwritten, whereas
    ''' AddCategoryToMenu appends.
    ''' </summary>
    Public Sub AddCategoriesToMenu(items As List(Of String))
        ' The early return for an empty list keeps the Substring below from running on an empty
        ' string.
        If items.Count <= 0 Then Return
        Dim myreferencia As String
        Dim seoUri As String = ""
        Try

            For Each item As String In items
                seoUri &= String.Format("CAT{0},", item)
            Next
            ' Removes the trailing comma left by the loop.
            seoUri = seoUri.Substring(0, seoUri.Length - 1)
            myreferencia = String.Format("update  {0}configuration set value='{1}' where name='MOD_BLOCKTOPMENU_ITEMS' ", PrefijoTablasBBDD, seoUri)

            execeShop(myreferencia, 8)
        Catch ex As Exception
            myLog("Error in AddCategoriesToMenu" & ex.ToString, True, True)

        End Try
        'borramos el archivo json 
        Try

            ' This runs in its own Try, so a failed delete is only logged and the configuration
            ' update above stands. SFTP is used only when the setting's text is exactly "True";
            ' otherwise FTP is used.
            If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                mySFtp.deleteFile(String.Format("/var/cache/prod/ps_mainmenu/{0}/MOD_BLOCKTOPMENU_MENU_JSON_1_1_1.json", id_shop))
            Else

                myFtp.DeleteFile(String.Format("/var/cache/prod/ps_mainmenu/{0}/MOD_BLOCKTOPMENU_MENU_JSON_1_1_1.json", id_shop))
            End If
        Catch ex As Exception
            myLog("Error in AddCategoriesToMenu delete cache via ftp " & ex.ToString, True, True)

        End Try
    End Sub

    ''' <summary>
    ''' Appends one category to the existing menu list without duplicating it. Unlike
    ''' AddCategoriesToMenu, it does not delete the cached menu file.
    ''' </summary>
    Public Sub AddCategoryToMenu(cat As String)
        ' Blank input returns before any query is sent; a value of only spaces is not caught here
        ' and becomes "CAT" after trimming.
        If cat = "" Then Return
        Dim myreferencia As String

        Try
            cat = cat.Trim()

            Dim seoUri As String = geteShopSingleValue(String.Format("select value FROM  {0}configuration  where name='MOD_BLOCKTOPMENU_ITEMS' ", PrefijoTablasBBDD)) & String.Format(",CAT{0}", cat)
            ' Splitting, dropping empty entries and applying Distinct removes the duplicates while
            ' keeping first-seen order. For example, "CAT3,CAT7" plus ",CAT7" gives "CAT3,CAT7".
            ' With no stored value, the leading comma is dropped, leaving "CAT7".
            seoUri = Join(seoUri.Split(","c).Where(Function(s) s <> "").Distinct.ToArray, ",")
            myreferencia = String.Format("update  {0}configuration set value='{1}' where name='MOD_BLOCKTOPMENU_ITEMS' ", PrefijoTablasBBDD, seoUri)
            execeShop(myreferencia, 8)
        Catch ex As Exception
            ' Any failure in the lookup or the update is logged and not rethrown, so the caller is
            ' not told.
            myLog("Error in AddCategoryToMenu" & ex.ToString, True, True)

        End Try

    End Sub


End Class
