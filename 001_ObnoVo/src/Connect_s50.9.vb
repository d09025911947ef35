' Links ERP articles to shop product ids and tax ids, then builds the per-store staging table
' TempPresta plus Tienda_activa, which holds the articles to upload. All SQL runs against the
' database named by Gestion, and per-store tables carry the Tienda_activa suffix.
' relacionarIDProductos and relacionarTax_id first reset a column on every articulo row and then
' fill it from the DataTable they receive. prepararTablaArticulosaSubir rebuilds the staging table
' with SELECT INTO, filtered by configuration values, fills its placeholder columns from multicam,
' drops rows whose image file is missing and returns the row count. The staging table copies
' id_tax from articulo when it is built, so it only holds values from relacionarTax_id if that
' method ran first.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.IO
Imports Newtonsoft.JSON

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' DtArticulos needs "reference" and "id_product" columns. The bulk path matches codigo to
    ''' reference ignoring case and accents (Modern_Spanish_CI_AI), while the fallback loop compares
    ''' the trimmed values exactly.
    ''' </summary>
    Public Sub relacionarIDProductos(DtArticulos As DataTable)
        ' Only the exact string "True" skips the method; any other value lets it run.
        If RecuperarValoresConfiguracion("NoRelacionarArticulos", False) = "True" Then Exit Sub
        Dim ResOK As Boolean = False
        myLog(Now & " Actualizando id_product en articulos")

        If modoConsola = False Then Form1.SyncActionLabel.Text = "Articulos"
        If modoConsola = False Then Form1.SyncProgressBar.Maximum = DtArticulos.Rows.Count

        ' Every article is reset to 0 first, so articles missing from DtArticulos end at 0, and if
        ' both paths fail every article stays at 0.
        execERP("update [" & Gestion & "].dbo.articulo set id_product=0 ")
        'bulk table update
        Try
            ' The joined update runs only when bulkUpdateData returns True; the join then reads
            ' Temp_DtArticulos plus the store suffix from the Gestion database.
            If bulkUpdateData(DtArticulos, "Temp_DtArticulos" & Tienda_activa) = True Then
                ResOK = execERP(String.Format("update [{0}].dbo.articulo  SET id_product=T.id_product FROM [{1}].dbo.articulo AA INNER JOIN [{2}].dbo.Temp_DtArticulos{3} T ON AA.codigo  COLLATE Modern_Spanish_CI_AI =T.reference  COLLATE Modern_Spanish_CI_AI  ", Gestion, Gestion, Gestion, Tienda_activa))
                myLog(String.Format("Updated products using bulkupdate method:: {0}", ResOK))
            End If
        Catch ex As Exception
            myLog("relacionarIDProductos could not do bulk update" & ex.ToString)
        End Try

        'update one by one if bulk update failed or did not run
        Try
            ' ResOK is still False when the bulk copy returned False or threw, or when the joined
            ' update returned False.
            If ResOK = False Then
                myLog("bulkupdate is false, doing matches by loop one by one")
                For X = 0 To DtArticulos.Rows.Count - 1
                    ' Stopping here leaves the rows not yet processed at the 0 set above.
                    If PararProceso = True Then Exit Sub
                    If modoConsola = False Then Form1.SyncProgressBar.Value = X
                    DisplayAndLog_label4("Articulo: " & Trim(DtArticulos.Rows(X).Item("reference").ToString) & "= " & Trim(DtArticulos.Rows(X).Item("id_product").ToString))
                    ' Single quotes are doubled so that values such as AB'C stay inside the SQL
                    ' literal.
                    execERP("update [" & Gestion & "].dbo.articulo set id_product='" & Trim(DtArticulos.Rows(X).Item("id_product").ToString).Replace("'", "''") & "' where codigo='" & Trim(DtArticulos.Rows(X).Item("reference").ToString).Replace("'", "''") & "'")
                Next
            End If
        Catch ex As Exception
            myLog("relacionarIDProductos " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' DtIdTax needs "id_tax" and "codigoew" columns. Each row sets id_tax on all articles whose
    ''' tipo_iva equals the trimmed codigoew, so a later row with the same codigoew overwrites an
    ''' earlier one. One exception stops all remaining rows because the whole loop is inside a
    ''' single Try.
    ''' </summary>
    Public Sub relacionarTax_id(DtIdTax As DataTable)
        Try
            ' Articles whose tipo_iva matches no row keep 0.
            execERP("update [" & Gestion & "].dbo.articulo set id_tax=0")
            Dim X As Integer
            For X = 0 To DtIdTax.Rows.Count - 1
                If PararProceso = True Then Exit Sub
                execERP("update [" & Gestion & "].dbo.articulo set id_tax='" & DtIdTax.Rows(X).Item("id_tax").ToString.Replace("'", "''") & "' where tipo_iva='" & Trim(DtIdTax.Rows(X).Item("codigoew").ToString).Replace("'", "''") & "'")
            Next X
        Catch ex As Exception
            myLog("relacionarTax_id " & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the number of rows left in the staging table after all filters and deletions, or 0
    ''' if the count cannot be read.
    ''' </summary>
    Public Function prepararTablaArticulosaSubir() As Integer
        Dim Condicion As String
        Dim CantidadRegistros As Integer
        Dim SQL, camposOpcionales As String
        'Si existe, borramos la tabla TempPresta
        execERP("IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[TempPresta" & Tienda_activa & "]') AND type in (N'U')) DROP TABLE [" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]")

        'Table cache seems to be cached.. drop it
        Try
            ' When the conditional drop above has already removed the table, this statement fails,
            ' and the failure is only logged.
            execERP("DROP TABLE [" & Gestion & "].[dbo].[TempPresta" & Tienda_activa & "]")
        Catch ex As Exception
            myLog("Failed drop table TempPresta" & Tienda_activa & " ")
        End Try

        'Selección del parametro OpcPublicar=FALSE para trabajar con el campo adicional '###' de la tabla MULTICAM o TRUE para trabajar con el campo 'internet' de la tabla ARTICULO
        SQL = "select * from [" & Gestion & "].dbo.mcampos where codigo='###'"
        Dim lector As SqlDataReader
        lector = getERPdata(SQL)
        ' The multicam filter is used only when a mcampos row with code '###' exists and
        ' OpcPublicar is "False". With PorDefectoNoPublicar "True" the clause is IN, so an article
        ' with no value (coalesced to '.F.') is left out and only values such as 'T' or '1' are
        ' included. With any other setting the clause is NOT IN, so those values exclude the
        ' article and unset ones pass.
        If lector.Read And RecuperarValoresConfiguracion("OpcPublicar", False).ToString = "False" Then
            Condicion = " upper(rtrim(coalesce(t5.valor,'.F.')))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " IN ", " NOT IN ") & " ('TRUE','.T.','T','1') "

            lector.Close()
        Else
            ' In this branch the filter is on articulo.internet, and the unused '###' multicam
            ' rows are deleted.
            Condicion = " t1.internet=1 "

            lector.Close()
            execERP("delete from [" & Gestion & "].dbo.multicam where campo='###'")
        End If

        ' The name prefers the multicam '#A3' value, then nombre, then 'Varios'. A missing family
        ' or subfamily falls back to the prefix cut to the code length; for example, prefix "ZZZZ"
        ' with length 2 gives 'ZZ'. The empty varchar(255) columns are placeholders that the
        ' multicam updates below fill.
        SQL = "select  t1.codigo,rtrim(coalesce(t19.valor,coalesce(t1.nombre,'Varios'))) as nombre,coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "') as familia," & vbCrLf
        SQL = SQL & " coalesce(t3.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "') as subfamilia,t1.marca,t1.peso,coalesce(t6.pvp,0) as pvp," & vbCrLf
        SQL = SQL & " coalesce(t12.pvp,0) as pvpr,coalesce(t17.pvp,0) as precioreserva,t1.tipo_iva,coalesce(t7.iva,0) as iva,t1.imagen,t1.observacio,coalesce(t1.StockUltimo,0) as StockUltimo,t1.Barras,t1.id_tax," & vbCrLf
        SQL = SQL & " t1.id_category,t1.name_category,t1.id_manufacturer,t1.name_manufactur,t1.PesoCat," & vbCrLf
        SQL = SQL & " cast('' as  varchar(255)) as destacado,cast('' as  varchar(255)) as TextoDisponible,cast('' as  varchar(255)) as TextoNoDisponible," & vbCrLf
        ' The IIf switches keep articulo columns that the Tiene* flags mark as absent out of the
        ' query, using constants or other columns in their place.
        SQL = SQL & " " & IIf(TieneTipo_PVPArticulo = True, "t1.tipo_pvp", "1") & " as tipo_pvp,t1.unicaja,t1.fechaalta,t1.carac as caracEW,t1.cost_ult1,cast('' as  varchar(255)) as pesoprestashop," & vbCrLf
        SQL = SQL & " cast('' as  varchar(255)) as meta_titulo,cast('' as  varchar(255)) as meta_keywords,cast('' as  varchar(255)) as meta_descripcion,cast('' as  varchar(255)) as No_Boton_Venta," & vbCrLf
        SQL = SQL & " t1.lcolor," & IIf(TieneActuaColo = True, "t1.actua_colo", "0 as actua_colo") & ",coalesce(t1.puntos,0) as puntos," & vbCrLf
        SQL = SQL & " convert(varchar(250)," & IIf(TieneNombre2Articulo = False, "t1.definicion2", "t1.nombre2") & ") as ampliaciondefinicion, coalesce(t1.pverde,0) as pverde," & vbCrLf
        SQL = SQL & " coalesce(t1.p_importe,0) as p_importe,cast('' as  varchar(255)) as Additional_Shipping_Cost," & vbCrLf
        SQL = SQL & " left(coalesce(t1.ubicacion,''),64) as ubicacion," & vbCrLf
        SQL = SQL & " cast('' as  varchar(255)) as montaje "
        SQL = SQL & IIf(TieneAnchoArticulo = True, ",t1.ancho ", " ")
        SQL = SQL & IIf(TieneAltoArticulo = True, ",t1.alto ", " ")
        SQL = SQL & IIf(TieneFondoArticulo = True, ",t1.fondo ", " ") & vbCrLf
        SQL = SQL & "into [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " " & vbCrLf
        SQL = SQL & "from [" & Gestion & "].dbo.articulo t1 " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.multicam t5 on t1.codigo=t5.codigo And t5.campo='###' and not rtrim(t5.valor)='' " & vbCrLf
        ' Three joins on pvp, each for a configured tariff, give pvp, pvpr and precioreserva; a
        ' missing price row yields 0.
        SQL = SQL & " left join [" & Gestion & "].dbo.pvp t6 on t1.codigo=t6.articulo And t6.tarifa='" & RecuperarValoresConfiguracion("TarifaTienda", False).ToString & "' " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.marcas t11 on t1.marca=t11.codigo " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.pvp t12 on t1.codigo=t12.articulo And t12.tarifa='" & RecuperarValoresConfiguracion("TarifaPVPR", False).ToString & "' " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.pvp t17 on t1.codigo=t17.articulo and t17.tarifa='" & RecuperarValoresConfiguracion("TarifaReserva", False).ToString & "' " & vbCrLf
        SQL = SQL & " left join [" & Gestion & "].dbo.multicam t19 on t1.codigo=t19.codigo and t19.campo='#A3' and not rtrim(t19.valor)='' " & vbCrLf
        ' Articles with a blank code or baja=1 are always excluded, whatever the configuration.
        SQL = SQL & " where not rtrim(t1.codigo)='' and not t1.baja=1  " & vbCrLf
        SQL = SQL & " and " & Condicion & vbCrLf
        ' With SubirPreciosCero "False", colour-managed articles (lcolor=1 and actua_colo=2) need
        ' some pvpcol row with pvp>0, and all other articles need a store tariff price above 0.
        ' Because t6 is a left join, an article with no store tariff row fails t6.pvp>0.
        SQL = SQL & IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo = True, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select distinct articulo from [" & Gestion & "].dbo.pvpcol where pvp>0 ) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") & vbCrLf
        ' With SubirSinStock "False", an article passes if its own StockUltimo or any of its
        ' pvpcol rows' StockUltimo is above 0.
        SQL = SQL & IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" & Gestion & "].dbo.articulo t90 left join [" & Gestion & "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") & vbCrLf
        ' This only rejects blank image names; whether the file exists is checked after the table
        ' is built.
        SQL = SQL & IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") & vbCrLf

        myLog("Consulta SQL articulos subir: " & SQL)
        execERP(SQL)

        'Campos adicionales
        myLog("Campos adicionales ")
        ' Rows with no '#A4' or '@##' value get '' through the left join and coalesce.
        SQL = String.Format(" UPDATE T Set T.Additional_Shipping_Cost = coalesce(M.valor, '') FROM [{0}].[dbo].[TempPresta{1}] T Left Join  [{2}].dbo.multicam M on T.codigo=M.codigo And ( (M.campo='#A4' and not rtrim(M.valor)='') OR (M.campo='@##' and not rtrim(M.valor)='')) ", Gestion, Tienda_activa, Gestion)
        execERP(SQL)

        'Relleno campos adicionales CAMPOADICIONAL:campoprestashop.
        ' Valores por defecto:
        camposOpcionales = "#A0:meta_titulo;#A1:meta_keywords;#A2:meta_descripcion;@#@:destacado;#@#:TextoDisponible;##@:TextoNoDisponible;#@@:pesoprestashop;##$:No_Boton_Venta;#A5:montaje"
        ' Los valores del parámetro ocultan a los valores por defecto:
        If Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString) <> "" Then
            ' A non-empty ImportarCamposAdicionales replaces the whole default list; it is not
            ' merged. The value "0" disables all entries. Entries are "field:column" separated by
            ' ';'.
            camposOpcionales = Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString)
        End If
        'Lanzamos la actualización sobre la tabla TempPresta con todos los campos opcionales
        If Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString) = "0" Then camposOpcionales = ""

        Dim campoprestashop As String = ""
        Dim campoadicional As String = ""
        ' Entries without ':' are skipped. In each entry, the text before the colon is the
        ' multicam campo and the text after it is a TempPresta column name placed into the SQL as
        ' written. For example, "#A0:meta_titulo" copies campo '#A0' into meta_titulo. A failing
        ' entry is logged and the loop goes on.
        For Each campo In camposOpcionales.Split(";")
            Try
                If InStr(campo, ":") > 0 Then
                    campoadicional = campo.Split(":")(0)
                    campoprestashop = campo.Split(":")(1)

                    SQL = String.Format(" UPDATE T Set T.{0} = coalesce(M.valor,'')  FROM [{1}].[dbo].[TempPresta{2}] T Left Join  [{3}].dbo.multicam M on T.codigo=M.codigo And M.campo='{4}' and not rtrim(M.valor)='' ",
                                                campoprestashop, Gestion, Tienda_activa, Gestion, campoadicional)
                    execERP(SQL)
                End If
            Catch ex As Exception
                myLog(String.Format("error processing multicam {0}:{1}  ", campoprestashop, campoadicional) & ex.ToString)
            End Try
        Next

        Try
            ' The ALTER fails if nombre holds a value that does not fit varchar(128); the failure
            ' is only logged and the build continues.
            execERP("alter table [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " ALTER COLUMN nombre [varchar](128) NOT NULL")
        Catch ex As Exception
            myLog("error alter table TempPresta : " & ex.ToString)
        End Try

        '28/02/18 Verificamos si hay imagenes en el campo imagen que no estén en las carpetas indicadas
        'Como no se encuentre la imagen el producto no se subirá.
        If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then
            ' Every row is checked one at a time, and each missing image deletes just that
            ' article's row.
            lector = getERPdata("Select codigo, imagen from [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " ")
            Try
                Dim ImgMarca, codigoProducto As String
                While lector.Read
                    ImgMarca = lector("imagen").ToString.Trim
                    ' Quotes become '+char(39)+' so the code can sit inside the literal in the
                    ' delete below; AB'C becomes 'AB'+char(39)+'C'.
                    codigoProducto = lector("codigo").ToString.Trim.Replace("'", "'+char(39)+'")
                    ' Image names without a backslash or slash are looked up under CarpetaPredetImagenes.
                    If InStr(ImgMarca, "\") = 0 And InStr(ImgMarca, "/") = 0 Then ImgMarca = CarpetaPredetImagenes & "\" & ImgMarca.ToString.Trim
                    DisplayAndLog_label4("Comprobando imagen:  " & ImgMarca)
                    ' The check runs on the machine executing this process, so the image paths
                    ' must be reachable from there.
                    If Not File.Exists(ImgMarca) Then
                        execERP("delete from [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " where codigo='" & codigoProducto & "'")
                        DisplayAndLog_listbox2("IMAGEN NO ENCONTRADA: No se sube el producto  " & codigoProducto & " porque no se encuentra el fichero de la imagen en " & ImgMarca)
                    End If
                End While
            Catch ex As Exception
                myLog("Error prepararTabalArticulosASubir : " & ex.ToString)
            End Try
            lector.Close()
        End If

        'Count number of records to be uploaded

        CantidadRegistros = 0
        Try
            lector = getERPdata("select count(*) as cantidad from [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " ")
            If lector.Read Then
                ' This count is taken after the image deletions, so it matches the rows that will
                ' actually be uploaded.
                CantidadRegistros = lector("cantidad")
                myLog("Subiremos un total de " & lector("cantidad") & " articulos")
            End If
        Catch ex As Exception
            myLog("error leyento TempPresta despues de rellenar la tabla" & ex.ToString)
        Finally
            ' The reader is closed in Finally so it is released even when the count query throws.
            If lector IsNot Nothing Then lector.Close()
        End Try
        Return CantidadRegistros
    End Function

End Class
