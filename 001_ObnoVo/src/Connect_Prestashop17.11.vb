Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD
    Public Sub DelCategoryFromMenu(ByVal cat As String)
        ' An empty id returns before the configuration is read.
        If cat = "" Then Exit Sub
        Dim SubirMenu As Boolean = False
        Try
            ' Duplicates are removed along with the item. For example, cat "5" turns
            ' "CAT3,CAT5,CAT3,CMS1" into "CAT3,CMS1". The setting is written only when the list
            ' actually changed.
            cat = cat.Trim

            ' recupera valor actual de configuración de Blockmenu
            Dim initvalue As String = geteShopSingleValue(String.Format("select value FROM  {0}configuration  where name='MOD_BLOCKTOPMENU_ITEMS' ", PrefijoTablasBBDD))

            ' Borra categoria y repetidos previos
            Dim newvalue As String = Join(Linq.Enumerable.ToArray(Linq.Enumerable.Except(Linq.Enumerable.Distinct(initvalue.Split(",")), {String.Format("CAT{0}", cat)})), ",")

            ' si hay cambios... 
            If initvalue <> newvalue Then
                ' Actualiza configuración con nuevos datos de Blockmenu
                execeShop(String.Format("update  {0}configuration Set value='{1}' where name='MOD_BLOCKTOPMENU_ITEMS' ", PrefijoTablasBBDD, newvalue), 8)
            End If


        Catch ex As Exception
            myLog("Error in AddCategoryToMenu" & ex.ToString, True, True)
        End Try

    End Sub
    Public Sub insertCategoryDescatalogados()
        ' Stamped with FechaActualizacion so the cleanup in the same run treats it as up to date.
        ' The id_parent of 0 makes it a root, and a root survives the pre-1.5 delete.
        execeShop("insert into " & PrefijoTablasBBDD & "category (id_category,id_parent,position,nleft,nright,date_add,date_upd,active) values (" & CategoriaDescatalogados & ",0,2,0,0,'" & FechaActualizacion & "','" & FechaActualizacion & "',1)", 8)
        Dim mySQL As String
        If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,link_rewrite) values (" & CategoriaDescatalogados & "," & id_shop & "," & Id_lang_Principal & ",'Descatalogados','descatalogados')"
        Else
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_lang,name,link_rewrite) values (" & CategoriaDescatalogados & "," & Id_lang_Principal & ",'Descatalogados','descatalogados')"
        End If
        execeShop(mySQL, 8)
    End Sub
    Public Sub updateCategoryDescatalogados()
        ' Only the name is reset, and link_rewrite keeps whatever it had.
        execeShop("update " & PrefijoTablasBBDD & "category_lang set name='Descatalogados' where id_category=" & CategoriaDescatalogados & " and id_lang=" & Id_lang_Principal, 8)
    End Sub
    Public Sub insertCategoryDescatalogadosGroup()
        ' The group is fixed at 1 here, while the packs version takes the group as a parameter.
        execeShop("insert into " & PrefijoTablasBBDD & "category_group (id_category,id_group) values (" & CategoriaDescatalogados & ",1)", 8)
    End Sub
    Public Sub insertCategoryDescatalogadosLang(ByVal idioma)
        Dim mySQL As String
        If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,link_rewrite) values (" & CategoriaDescatalogados & "," & id_shop & "," & idioma & ",'Descatalogados','descatalogados')"
        Else
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_lang,name,link_rewrite) values (" & CategoriaDescatalogados & "," & idioma & ",'Descatalogados','descatalogados')"
        End If
        execeShop(mySQL, 8)
    End Sub
    Public Sub updateCategoryDescatalogadosLang(ByVal idioma)
        execeShop("update " & PrefijoTablasBBDD & "category_lang set name='Descatalogados' where id_category=" & CategoriaDescatalogados & " and id_lang=" & idioma, 8)
    End Sub
    Public Sub insertCategoryPacks()
        execeShop("insert into " & PrefijoTablasBBDD & "category (id_category,id_parent,position,nleft,nright,date_add,date_upd,active) values (" & CategoriaPacks & ",0,2,0,0,'" & FechaActualizacion & "','" & FechaActualizacion & "',1)", 8)
        Dim mySQL As String
        If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,link_rewrite) values (" & CategoriaPacks & "," & id_shop & "," & Id_lang_Principal & ",'Componentes packs','Componentes packs')"
        Else
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_lang,name,link_rewrite) values (" & CategoriaPacks & "," & Id_lang_Principal & ",'Componentes packs','Componentes packs')"
        End If
        execeShop(mySQL, 8)
    End Sub
    Public Sub updateCategoryPacks()
        execeShop("update " & PrefijoTablasBBDD & "category_lang set name='Componentes packs' where id_category=" & CategoriaPacks & " and id_lang=" & Id_lang_Principal, 8)
    End Sub
    Public Sub insertCategoryPacksGroup(ByVal idGrupo)
        execeShop("insert into " & PrefijoTablasBBDD & "category_group (id_category,id_group) values (" & CategoriaPacks & "," & idGrupo & ")", 8)
    End Sub
    Public Sub insertCategoryPacksLang(ByVal idioma)
        Dim mySQL As String
        If Left(Trim(VersionBBDD), 7) >= "1.6.1.0" Then
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_shop,id_lang,name,link_rewrite) values (" & CategoriaPacks & "," & id_shop & "," & idioma & ",'Componentes packs','Componentes packs')"
        Else
            mySQL = "insert into " & PrefijoTablasBBDD & "category_lang (id_category,id_lang,name,link_rewrite) values (" & CategoriaPacks & "," & idioma & ",'Componentes packs','Componentes packs')"
        End If
        execeShop(mySQL, 8)
    End Sub
    Public Sub updateCategoryPacksLang(ByVal idioma)
        execeShop("update " & PrefijoTablasBBDD & "category_lang set name='Componentes packs' where id_category=" & CategoriaPacks & " and id_lang=" & idioma, 8)
    End Sub
    Public Sub cleanupCategoryGroupObsolete(ByVal DtGruposCategorias)
        Dim mySQL As String, i As Integer
        For i = 0 To DtGruposCategorias.Rows.Count - 1
            ' Rows flagged existe = 0 are deleted. Each row needs id_category and id_group.
            If DtGruposCategorias.Rows(i)("existe") = 0 Then
                mySQL = "delete from " & PrefijoTablasBBDD & "category_group where id_category=" & DtGruposCategorias.Rows(i)("id_category") & " and id_group=" & DtGruposCategorias.Rows(i)("id_group")
                execeShop(mySQL, 8)
            End If
        Next
    End Sub
    ''' <summary>
    ''' DtCategorias rows need name, date_upd and id_category. DtIdiomasCategorias rows need
    ''' id_lang, id_category and existe.
    ''' </summary>
    Public Sub cleanupCategoryObsolete(ByVal DtCategorias, ByVal DtIdiomasCategorias)
        Dim i As Integer
        For i = 0 To DtCategorias.Rows.Count - 1
            DisplayAndLog_label4("Comprobando categoria: " & DtCategorias.Rows(i)("name"), False)
            ' Any category whose date_upd differs from FechaActualizacion was not touched by this
            ' sync and is deleted, so every category that must survive has to be stamped with
            ' FechaActualizacion first.
            If Not DtCategorias.Rows(i)("date_upd") = FechaActualizacion Then
                ' la categoria no se ha actualizado en esta sincronización -->  la borramos.

                ' a partir de Presta 1.4.x el borrado de Categoria requiere primero marcar como borrada  ( visible=0 ), ahora  al borrar las categorías hijas que derivan de un borrado. Hay que hacer esto en dos pasos:
                ' 1ª marcar para borrar ( en DescatalogarCategoria ) para que se muevan a Obsoletos, la renombre y active=0
                ' luego realizar aquí el borrado físico de la categoría:
                If Left(Trim(VersionBBDD), 3) >= "1.5" Then
                    ' cuando la primera presta madre es 1.5 ya no hay que marcar active=0. se ha quitado la columna active y se establece un campo deleted que realiza la misma tarea
                    execeShop("delete from " & PrefijoTablasBBDD & "category where id_category=" & DtCategorias.Rows(i)("id_category") & " and not id_category in (1,2)", 8)
                Else
                    ' Before 1.5 only roots are kept (id_parent=0). From 1.5 on, ids 1 and 2 are
                    ' kept instead.
                    execeShop("delete from " & PrefijoTablasBBDD & "category where id_category=" & DtCategorias.Rows(i)("id_category") & " and not id_parent=0", 8)
                End If
            End If
        Next
        ' borrado lenguajes obsoletos:
        execeShop("delete from " & PrefijoTablasBBDD & "category_lang where id_category not in (select id_category from " & PrefijoTablasBBDD & "category)", 8)
        ' Must run after the loop so that rows of the categories just deleted are removed as
        ' orphans.
        execeShop("delete from " & PrefijoTablasBBDD & "category_group where id_category not in (select id_category from " & PrefijoTablasBBDD & "category)", 8)

        ' When language upload is off or MultiIdi is empty, every non-main-language row is
        ' removed, including the extra languages added by the insert...Lang methods.
        If RecuperarValoresConfiguracion("IdiomasSubir", False).ToString = "True" And MultiIdi <> "" Then
            For i = 0 To DtIdiomasCategorias.Rows.Count - 1
                DisplayAndLog_label4("Comprobando idioma '" & DtIdiomasCategorias.Rows(i)("id_lang") & "' de la categoria '" & DtIdiomasCategorias.Rows(i)("id_category") & "'", False)
                ' Any existe value other than 1 removes that language row.
                If Not DtIdiomasCategorias.Rows(i)("existe") = 1 Then
                    execeShop("delete from " & PrefijoTablasBBDD & "category_lang where id_lang=" & DtIdiomasCategorias.Rows(i)("id_lang") & " and id_category=" & DtIdiomasCategorias.Rows(i)("id_category") & "", 8)
                End If
            Next
        Else
            ' borrado idiomas obsoletos:
            execeShop("delete from " & PrefijoTablasBBDD & "category_lang where not id_lang=" & Id_lang_Principal, 8)
        End If

        ' Prestashop 1.5 
        If Left(Trim(VersionBBDD), 3) >= "1.5" Then
            myLog(Now & " Cargamos tabla de categorias por tienda", True, True)
            ' The order matters: drop orphans, add missing rows for this shop, then copy
            ' positions. The join in the last step also realigns rows that already existed.
            execeShop("delete from " & PrefijoTablasBBDD & "category_shop where id_category not in (select id_category from " & PrefijoTablasBBDD & "category)", 8)
            execeShop("insert into " & PrefijoTablasBBDD & "category_shop (id_category,id_shop,position) select id_category," & id_shop & " as id_shop,position from " & PrefijoTablasBBDD & "category where id_category not in (select id_category from " & PrefijoTablasBBDD & "category_shop where id_shop=" & id_shop & ")", 8)
            execeShop("update " & PrefijoTablasBBDD & "category_shop t1 join " & PrefijoTablasBBDD & "category t2 on t1.id_category=t2.id_category set t1.position=t2.position", 8)
        End If


        ' Every version except 1.3 gets fixed dates on special prices. Only a from or to date that
        ' evaluates to zero, such as an all-zero datetime, is changed; the row's other date stays.
        If Left(Trim(VersionBBDD), 3) <> "1.3" Then
            ' actualmente hay que marcar precios habituales con fechas>2001 porque sino no se mostrará el precio antes del descuento en la portada,ficha de producto y listados de productos.
            ' marcamos como fecha inicio desde 01-01-2001 a final indefinido para que se muestren
            ' con el cambio que  hay que marcar también fechas en el PrestaCreate en el precio de venta, si no, el producto NO aparecerá en todas esas pantallas
            execeShop("update " & PrefijoTablasBBDD & "specific_price set `from`=if(date(`from`),`from`,'2001-01-01'),`to`=if(date(`to`),`to`,'2099-01-01 23:59:59') where not date(`from`) or not date(`to`)", 8)
        End If

    End Sub

End Class
