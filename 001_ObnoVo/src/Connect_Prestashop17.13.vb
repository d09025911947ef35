Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD


    ''' <summary>
    ''' Both values are concatenated unquoted into the SQL, so callers must pass numeric literals,
    ''' for example 0 or 1 for active.
    ''' </summary>
    Public Sub updateCategoryActive(id, active)
        Me.execeShop("update " & PrefijoTablasBBDD & "category set active=" & active & " where id_category=" & id, 8)
    End Sub


    ''' <summary>
    ''' Rebuilds a product's search index from the given words, creating missing dictionary entries
    ''' in search_word along the way. An id_lang of -1 means the default language from
    ''' getLangDefault. Distinct only removes exact duplicates, so words such as "Rojo" and "rojo"
    ''' both reach the loop.
    ''' </summary>
    Public Sub insertSearchWords(IdArticulo As Integer, words() As String, Optional id_lang As Integer = -1, Optional xWeight As Integer = 1)
        If id_lang = -1 Then id_lang = getLangDefault()
        words = words.Distinct.ToArray
        ' Clearing every index row for the product first makes this call a replacement rather than
        ' a merge: afterwards the product is indexed only by this call's words, all with weight
        ' xWeight.
        Me.execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product = '" & IdArticulo & "'", 8)
        Dim miWord As String
        Dim id_word As Integer
        For Each at In words
            ' Straight apostrophes become acute accents, then the word is trimmed and lowercased,
            ' so "Don't " is stored as "don´t".
            miWord = at.Replace("'", "´").Trim.ToLower
            ' Words are capped at 15 characters, and the cut is trimmed again because it can end
            ' on a space: "abcdefghijklmn opq" keeps "abcdefghijklmn " and is stored as the
            ' 14-character "abcdefghijklmn".
            If miWord.Length > 15 Then
                miWord = Left(miWord, 15).Trim
            End If
            Dim miWordSQL As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(miWord)
            ' The lookup is case-insensitive and limited to this language. When no row exists the
            ' result is empty and Val returns 0, which sends control into the creation branch
            ' below.
            id_word = Val(Me.geteShopSingleValue("select id_word from " & PrefijoTablasBBDD & "search_word where lower(trim(word))='" & miWordSQL & "' and id_lang=" & id_lang & ""))
            If id_word = 0 Then
                ' The new id is one more than the highest id_word over all languages, and coalesce
                ' makes it 1 on an empty table.
                id_word = Val(myeShop.geteShopSingleValue("select coalesce(max(id_word),0)+1 as id_word from " & PrefijoTablasBBDD & "search_word"))
                Me.execeShop("insert into " & PrefijoTablasBBDD & "search_word (id_word,id_lang,word) values (" & id_word & "," & id_lang & ",'" & miWordSQL & "')", 8)
            End If
            ' This check stops duplicate index rows when two input words normalise to the same
            ' stored word. "Rojo" and "rojo" survive Distinct, but both map to one id_word, so
            ' only the first inserts.
            If (Me.geteShopSingleValue("select id_word from " & PrefijoTablasBBDD & "search_index where id_product = '" & IdArticulo & "' and id_word= '" & id_word & "' ")) = "" Then
                Me.execeShop("insert into " & PrefijoTablasBBDD & "search_index (id_product,id_word,weight) values (" & IdArticulo & "," & id_word & "," & xWeight & ") ", 8)
            End If
        Next
    End Sub
    ''' <summary>
    ''' An omitted or empty IdPalabra removes every index row of the product, and a DBNull IdPalabra
    ''' deletes nothing. Any other value removes only that one product/word pair.
    ''' </summary>
    Public Sub delSearchIndex(IdArticulo, Optional IdPalabra = "")
        If IsDBNull(IdPalabra) Then Exit Sub
        If IdPalabra = "" Then
            Me.execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product=" & IdArticulo, 8)
            Exit Sub
        End If
        Me.execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product=" & IdArticulo & " and id_word=" & IdPalabra, 8)
    End Sub

    Public Sub updateProductImageCover(cover, FechaParaSQL, IdArticulo, position)
        ' Any cover value other than "1" is written as SQL null, so an image row ends up either
        ' with cover=1 or with no cover.
        If cover.ToString <> "1" Then cover = "null"
        Dim miSQL As String = ""
        ' The row is located by product and position rather than by id_image, so every image of
        ' the product at that position is updated.
        miSQL = "update " & PrefijoTablasBBDD & "image set cover=" & cover & ",fecha='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(FechaParaSQL)) & "' where id_product=" & IdArticulo & " and position=" & position
        Me.execeShop(miSQL, 8)
    End Sub

    ''' <summary>
    ''' Inserts the legend for an image and language. If the insert hits an existing key, only the
    ''' legend is overwritten. Apostrophes are replaced before escaping, so stored legends hold "´"
    ''' instead.
    ''' </summary>
    Public Sub updateProductImageLegend(IdImagen, NombreImagen, Id_lang)
        myLog("IMG updateProductImageLegend ", True, True)
        Dim myNombreImagen As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Replace(NombreImagen, "'", "´"))
        Dim miSQL As String = "insert into " & PrefijoTablasBBDD & "image_lang (id_image,id_lang,legend) values (" & IdImagen & "," & Id_lang & ",'" & myNombreImagen & "') "
        miSQL &= " ON DUPLICATE KEY UPDATE legend='" & myNombreImagen & "'"
        Me.execeShop(miSQL, 8)
    End Sub

    ''' <summary>
    ''' Assigns the next id_image as max+1, or 1 on an empty table, inserts the image row, and then
    ''' links the image to the current id_shop with the same cover. cover is concatenated raw, so it
    ''' must already be an SQL literal such as 1 or null. The returned id is what callers pass to
    ''' updateProductImageLegend and insertProductAttributeImage.
    ''' </summary>
    Public Function insertProductImage(IdArticulo, position, cover, FechaParaSQL) As Integer
        myLog("IMG insertProductImage ", True, True)
        Dim newId As String = Me.geteShopSingleValue("select coalesce(max(id_image),0)+1 as newid from " & PrefijoTablasBBDD & "image ")
        Dim miSQL As String = ""
        Dim miFecha As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(FechaParaSQL))
        ' On a key collision the existing row keeps its product, position and cover, and only
        ' fecha is refreshed.
        miSQL = "insert into " & PrefijoTablasBBDD & "image (id_image,id_product,position,cover,fecha) VALUES (" & newId & "," & IdArticulo & "," & position & "," & cover & ",'" & miFecha & "' ) ON DUPLICATE KEY UPDATE fecha='" & miFecha & "' "
        Me.execeShop(miSQL, 8)
        ' The returned id is the one computed before the insert, even when the duplicate-key path
        ' was taken.
        Dim id_image As Integer = Val(newId)
        miSQL = "insert into " & PrefijoTablasBBDD & "image_shop (id_product,id_image,id_shop,cover) values (" & IdArticulo & "," & id_image & "," & id_shop & "," & cover & ") ON DUPLICATE KEY UPDATE id_image=" & id_image
        Me.execeShop(miSQL, 8)
        Return id_image
    End Function

    Public Sub deleteProductAttributeImage(myIdProductoAtributo, id_image)
        execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_image where id_product_attribute=" & myIdProductoAtributo & " and id_image=" & id_image, 8)
    End Sub
    Public Sub insertProductAttributeImage(myIdProductoAtributo, id_image)
        myLog("Public Sub insertProductAttributeImage", True, True)
        ' An id of 0 means there is no combination, so no link row is written.
        If myIdProductoAtributo = 0 Then
            Exit Sub
        End If
        ' INSERT IGNORE makes repeated calls for an existing combination/image pair a no-op.
        execeShop("insert IGNORE into " & PrefijoTablasBBDD & "product_attribute_image (id_product_attribute,id_image) values (" & myIdProductoAtributo.ToString & "," & id_image & ")", 8)
    End Sub
    ''' <summary>
    ''' Returns the next free id_product_attribute as max+1. An empty table gives 0+1=1, and an
    ''' empty or non-numeric lookup gives Val 0, which is raised to 1.
    ''' </summary>
    Public Function getProductAttributeImageId() As Integer
        Dim iRetorno As Integer = Val(geteShopSingleValue("select coalesce(max(id_product_attribute),0)+1 as id_product_attribute from " & PrefijoTablasBBDD & "product_attribute"))
        If iRetorno < 1 Then iRetorno = 1
        Return iRetorno
    End Function

    ''' <summary>
    ''' First removes pack rows whose pack or component product has a blank reference. It then
    ''' removes rows that point to products which no longer exist, on either side of the pack.
    ''' </summary>
    Public Sub cleanUpPacks()
        Me.execeShop("delete from " & PrefijoTablasBBDD & "pack where id_product_pack in (select id_product from " & PrefijoTablasBBDD & "product where trim(reference)='') or id_product_item in (select id_product from " & PrefijoTablasBBDD & "product where trim(reference)='')", 8)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "pack where id_product_pack not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "pack where id_product_item not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
    End Sub
    Public Function listPacks(reference As String) As MySql.Data.MySqlClient.MySqlDataAdapter
        ' The alias unitPack exposes the pack quantity separately from the product quantity column
        ' that select * also returns. A Nothing reference is searched as "". The WHERE on
        ' Pr.reference discards rows where the left join found no product.
        Return Me.getDataAdapter("select *,P.quantity as unitPack from " & PrefijoTablasBBDD & "pack P left join " & PrefijoTablasBBDD & "product Pr on Pr.id_product=P.id_product_pack where Pr.reference = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(reference, "")) & "'", 0)
    End Function
    Public Function getPacks() As MySql.Data.MySqlClient.MySqlDataAdapter
        ' The inner joins drop pack rows whose pack or component product is missing, so every
        ' returned row has both references.
        Return getDataAdapter("SELECT t1.id_product_pack,coalesce(t2.reference,'') as articulo,t1.id_product_item,coalesce(t3.reference,'') as componente,t1.quantity,0 as existe FROM " & PrefijoTablasBBDD & "pack t1 inner join " & PrefijoTablasBBDD & "product t2 on t1.id_product_pack=t2.id_product inner join " & PrefijoTablasBBDD & "product t3 on t1.id_product_item=t3.id_product", 0)
    End Function
    ''' <summary>
    ''' Resolves both references to product ids through a join, then inserts the pair or updates its
    ''' quantity if the key already exists. If either reference matches no product, the select
    ''' yields no rows and nothing changes. If a reference matches several products, one row is
    ''' written per matching pair. unidades is concatenated raw, so it must be numeric.
    ''' </summary>
    Public Sub insertPacks(unidades, articulo, componente)
        Dim miSQL As String = ""
        myLog("Combinación de escandallo se debe de subir", True, True)
        miSQL = "insert into " & PrefijoTablasBBDD & "pack (id_product_pack,id_product_item,quantity) SELECT t1.id_product as id_product_pack,t2.id_product as id_product_item," & unidades & " from " & PrefijoTablasBBDD & "product t1 inner join " & PrefijoTablasBBDD & "product t2 on t1.reference='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(articulo)) & "' and t2.reference='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(componente)) & "'"
        miSQL &= " ON DUPLICATE KEY UPDATE quantity=" & unidades
        Me.execeShop(miSQL, 8)
    End Sub
    Public Sub delPack(id_product_pack, id_product_item)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "pack where id_product_pack=" & id_product_pack & " and id_product_item=" & id_product_item, 8)
    End Sub
    ''' <summary>
    ''' Derives cache_is_pack from the current pack table: 1 for every product that appears as
    ''' id_product_pack, 0 for all others. It must therefore run after pack rows are added or
    ''' removed for the flags to match.
    ''' </summary>
    Public Sub activatePack()
        Me.execeShop("update " & PrefijoTablasBBDD & "product set cache_is_pack=1 where id_product in (select id_product_pack from " & PrefijoTablasBBDD & "pack group by id_product_pack)", 8)
        Me.execeShop("update " & PrefijoTablasBBDD & "product set cache_is_pack=0 where id_product not in (select id_product_pack from " & PrefijoTablasBBDD & "pack group by id_product_pack)", 8)
        Dim PS_PACK_FEATURE_ACTIVE As String = "null"
        ' PS_PACK_FEATURE_ACTIVE becomes 1 when at least one pack row exists, otherwise it is set
        ' to SQL null.
        If Val(geteShopSingleValue("select count(*) as cantidad from " & PrefijoTablasBBDD & "pack")) > 0 Then PS_PACK_FEATURE_ACTIVE = "1"
        Me.execeShop("update " & PrefijoTablasBBDD & "configuration set value=" & PS_PACK_FEATURE_ACTIVE & " where name='PS_PACK_FEATURE_ACTIVE'", 8)
    End Sub
    Public Sub postProductUpload()
        myLog("public sub postproductupload()", True, True)
        ' Actualizamos las imagenes por tienda
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then
            myLog("borramos imagenes por tienda", True, True)
            ' After all rows of this shop are deleted, the insert-select below copies every image,
            ' with its cover, into image_shop for the shop.
            Me.execeShop("delete from " & PrefijoTablasBBDD & "image_shop where id_shop=" & id_shop & "", 8)
            myLog("insert into image_shop", True, True)
            If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
                Me.execeShop(" insert into " & PrefijoTablasBBDD & "image_shop (id_product,id_image,id_shop,cover) select id_product,id_image," & id_shop & " as id_shop,cover from " & PrefijoTablasBBDD & "image where id_image not in (select id_image from " & PrefijoTablasBBDD & "image_shop where id_shop=" & id_shop & ")", 8)

            Else
                Me.execeShop(" insert into " & PrefijoTablasBBDD & "image_shop (id_image,id_shop,cover) select id_image," & id_shop & " as id_shop,cover from " & PrefijoTablasBBDD & "image where id_image not in (select id_image from " & PrefijoTablasBBDD & "image_shop where id_shop=" & id_shop & ")", 8)
            End If

        End If

        If Left(Trim(VersionBBDD), 3) >= "1.5" Then
            myLog("borramos product_attribute por tienda", True, True)
            Me.execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_shop where id_shop=" & id_shop & "", 8)
            myLog(Now & " insert into product_attribute_shop", True, True)
            If Left(Trim(VersionBBDD), 7) >= "1.6.1.2" Then
                Me.execeShop("insert into " & PrefijoTablasBBDD & "product_attribute_shop (id_product_attribute,id_product,id_shop,wholesale_price,price,ecotax,weight,unit_price_impact,default_on,minimal_quantity,available_date) select id_product_attribute,id_product," & id_shop & " as id_shop,wholesale_price,price,ecotax,weight,unit_price_impact,default_on,minimal_quantity,available_date from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_shop where id_shop=" & id_shop & ")", 8)
            Else
                Me.execeShop("insert into " & PrefijoTablasBBDD & "product_attribute_shop (id_product_attribute,id_shop,wholesale_price,price,ecotax,weight,unit_price_impact,default_on,minimal_quantity,available_date) select id_product_attribute," & id_shop & " as id_shop,wholesale_price,price,ecotax,weight,unit_price_impact,default_on,minimal_quantity,available_date from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute not in (select id_product_attribute from " & PrefijoTablasBBDD & "product_attribute_shop where id_shop=" & id_shop & ")", 8)
            End If
        End If
        myLog("Actualizo PVPR que estan a 0 con el precio estandard", True, True)
        ' Products whose pvpr is 0 or null take their current price as pvpr.
        Me.execeShop("update " & PrefijoTablasBBDD & "product  set pvpr=price where pvpr=0 or pvpr is null", 8)
        myLog("Limpiamos caracteristicas obsoletas", True, True)

    End Sub
    ''' <summary>
    ''' Removes rows whose parent row no longer exists. The order matters: images of missing
    ''' products are deleted before the image_lang cleanup, so their legends disappear in the same
    ''' call.
    ''' </summary>
    Public Sub cleanLangTables()
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "product_lang where id_product not in (select id_product from " & PrefijoTablasBBDD & "product) ", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "product_attribute where id_product not in (select id_product from " & PrefijoTablasBBDD & "product) ", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "attachment_lang where id_attachment not in (select id_attachment from " & PrefijoTablasBBDD & "attachment)", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "category_lang where id_category not in (select id_category from " & PrefijoTablasBBDD & "category)", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "image where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "image_lang where id_image not in (select id_image from " & PrefijoTablasBBDD & "image)", 8)
        Me.execeShop(" delete from " & PrefijoTablasBBDD & "search_index where id_product not in (select id_product from " & PrefijoTablasBBDD & "product)", 8)
    End Sub
    Public Function getImagesDataTable() As MySql.Data.MySqlClient.MySqlDataAdapter
        Return getDataAdapter("select id_image from " & PrefijoTablasBBDD & "image", 0)
    End Function
    Public Sub delAttachmentLang(id_Attachment, id_lang)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "attachment_lang where id_attachment=" & id_Attachment & " and id_lang=" & id_lang, 8)
    End Sub
    Public Sub delImageLang(id_image, id_lang)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "image_lang where id_image=" & id_image & " and id_lang=" & id_lang, 8)
    End Sub
    Public Sub delImage(id_image, id_product, position, cover)
        ' A cover given as Nothing, DBNull, blank or the text "null" (any case, trimmed) becomes
        ' "cover is null", since "cover=null" never matches in SQL. For example, "NULL " gives "is
        ' null", while 1 gives " and cover=1". The row is deleted only if all four values match.
        Dim coverSQL As String = If(cover Is Nothing OrElse IsDBNull(cover) OrElse cover.ToString.Trim = "" OrElse cover.ToString.Trim.ToLower = "null", " and cover is null", " and cover=" & cover)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "image where id_image=" & id_image & " and id_product=" & id_product & " and position=" & position & coverSQL, 8)
    End Sub
    Public Sub delProductAttachment(id_product, id_attachment)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "product_attachment where id_product=" & id_product & " and id_attachment=" & id_attachment, 8)
    End Sub

    ''' <summary>
    ''' Deletes only the index, product and product_shop rows. Images and language rows of the
    ''' product are left for cleanLangTables, which removes rows whose id_product is no longer in
    ''' product.
    ''' </summary>
    Public Sub delProduct(id_product)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product=" & id_product, 8)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "product where id_product=" & id_product, 8)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "product_shop where id_product=" & id_product, 8)
    End Sub
    ''' <summary>
    ''' Keeps the product but detaches it from the catalogue, as the lines below show.
    ''' </summary>
    Public Sub disableProduct(id_product)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "search_index where id_product=" & id_product, 8)
        ' Deleting every category link before the insert leaves the product in exactly one
        ' category, CategoriaDescatalogados, at position 0.
        Me.execeShop("delete from " & PrefijoTablasBBDD & "category_product where id_product=" & id_product, 8)
        Me.execeShop("insert into " & PrefijoTablasBBDD & "category_product (id_category,id_product,position) values (" & CategoriaDescatalogados & "," & id_product & ",0)", 8)
        ' The product is set as not orderable, not indexed and not visible, with a fixed date_add.
        ' active=0 is added only when the DesactivarProducto configuration lookup converts to the
        ' string "True".
        Me.execeShop("update " & PrefijoTablasBBDD & "product set id_category_default=" & CategoriaDescatalogadosDefault & ",id_manufacturer=0,available_for_order=0,date_add='2001-01-01',indexed=0,visibility='none'" & IIf(RecuperarValoresConfiguracion("DesactivarProducto", False).ToString = "True", ",active=0", "") & " where id_product=" & id_product, 8)
    End Sub
    Public Sub delAttribute(id_attribute)
        ' Language rows are removed before the attribute row itself.
        Me.execeShop("delete from " & PrefijoTablasBBDD & "attribute_lang where id_attribute=" & id_attribute, 8)
        Me.execeShop("delete from " & PrefijoTablasBBDD & "attribute where id_attribute=" & id_attribute, 8)
    End Sub
    Public Sub delProductAttribute(id_product)
        ' Despite its name, the argument is matched against id_product_attribute, so a single
        ' combination row is deleted.
        Me.execeShop("delete from " & PrefijoTablasBBDD & "product_attribute where id_product_attribute=" & id_product, 8)
    End Sub
    Public Sub delProductAttributeCombination(id_product_attribute, id_attribute)
        ' Both ids are escaped and quoted as strings, and MySQL converts them when comparing
        ' against the id columns.
        Me.execeShop("delete from " & PrefijoTablasBBDD & "product_attribute_combination where id_product_attribute='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(id_product_attribute)) & "' and id_attribute='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(id_attribute)) & "'", 8)
    End Sub
End Class
