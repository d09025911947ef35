' Prepares ERP data for upload and records barcodes, all through SQL sent to the ERP databases
' named by Gestion, Comunes and gestionPedido. PrepareERP should run first: it normalises article
' names, weights and families, adds the StockUltimo columns and seeds size/colour price rows, and
' sets a flag so it runs once. prepararTablaArticulosaSubir then rebuilds the per-store table
' TempPresta<Tienda_activa> from articles filtered by configuration, fills its extra columns from
' multicam, and returns its row count. getErp_TablagestionPedidos sets gestionPedido, which
' createArticuloEAN needs before it can look up or insert barcode rows.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Returns the number of rows left in TempPresta&lt;Tienda_activa&gt; after filtering, or 0 if
    ''' the count cannot be read.
    ''' </summary>
    Function prepararTablaArticulosaSubir() As Integer


        ' funcion que prepara los articulos a subir

        Dim i As Integer = 0
        Dim Sentencia As String
        Dim myReader3 As SqlDataReader
        Dim cadena As String

        'Borramos la anterior tabla temporal

        execERP("IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.objects WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[TempPresta" + Tienda_activa.ToString + "]') AND type in (N'U')) DROP TABLE [" + Gestion + "].[dbo].[TempPresta" + Tienda_activa.ToString + "]", 4)
        Try
            ' Any exception from this second, unconditional DROP is only logged, so preparation
            ' goes on whether or not the table was already gone.
            execERP("DROP TABLE [" + Gestion + "].[dbo].[TempPresta" + Tienda_activa.ToString + "]", 4)
        Catch ex As Exception
            myLog("Failed drop table TempPresta" + Tienda_activa.ToString + " ", True, True)
        End Try

        ' iniciamos el proceso montando la query de recuperacion e inserccion en la tabla temporal
        '_____________________________________________________________________________________________
        Sentencia = "select * from [" + Gestion + "].dbo.mcampos where codigo='###'"

        ' The multicam '###' filter is only used when mcampos defines that field and OpcPublicar
        ' is "False"; otherwise the internet flag decides publication.
        myReader3 = getERPdata(Sentencia, 0)
        If myReader3.Read And RecuperarValoresConfiguracion("OpcPublicar", False).ToString = "False" Then
            ' Missing values coalesce to '.F.', so with PorDefectoNoPublicar "True" (IN) an
            ' article without a value is left out, and with NOT IN it is included.
            cadena = " upper(rtrim(coalesce(t5.valor,'.F.')))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " IN ", " NOT IN ") & " ('TRUE','.T.','T','1') "
            myReader3.Close()
        Else
            cadena = " t1.internet=1 "
            myReader3.Close()
            ' In the internet-flag branch, every multicam '###' value is deleted.
            execERP("delete from [" + Gestion + "].dbo.multicam where campo='###'", 4)
        End If

        ' SELECT ... INTO creates the table, so it must not exist yet; that is why it is dropped
        ' above. The name falls back from multicam '#A3' to nombre to 'Varios'.
        Sentencia = "select  t1.codigo,rtrim(coalesce(t19.valor,coalesce(t1.nombre,'Varios'))) as nombre,coalesce(t2.codigo,'" + Strings.Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) + "') as familia," & vbCrLf
        Sentencia = Sentencia & " coalesce(t3.codigo,'" & Strings.Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "') as subfamilia,t1.marca,t1.peso,coalesce(t6.pvp,0) as pvp," & vbCrLf
        Sentencia = Sentencia & " coalesce(t12.pvp,0) as pvpr,coalesce(t17.pvp,0) as precioreserva,t1.tipo_iva,coalesce(t7.iva,0) as iva,t1.imagen,t1.observacio,coalesce(t1.StockUltimo,0) as StockUltimo,t1.Barras,t1.id_tax," & vbCrLf
        Sentencia = Sentencia & " t1.id_category,t1.name_category,t1.id_manufacturer,t1.name_manufactur,t1.PesoCat," & vbCrLf
        ' These empty varchar(255) columns are placeholders, filled later by the multicam update
        ' loop.
        Sentencia = Sentencia & " cast('' as  varchar(255)) as destacado,cast('' as  varchar(255)) as TextoDisponible,cast('' as  varchar(255)) as TextoNoDisponible," & vbCrLf
        ' Each Tiene* flag chooses between a real article column and a constant, so the SELECT
        ' still runs when the column is absent.
        Sentencia = Sentencia & " " & IIf(TieneTipo_PVPArticulo, "t1.tipo_pvp", "1") & " as tipo_pvp,t1.unicaja,t1.fechaalta,t1.carac as caracEW,t1.cost_ult1,cast('' as  varchar(255)) as pesoprestashop," & vbCrLf
        Sentencia = Sentencia & " cast('' as  varchar(255)) as meta_titulo,cast('' as  varchar(255)) as meta_keywords,cast('' as  varchar(255)) as meta_descripcion,cast('' as  varchar(255)) as No_Boton_Venta," & vbCrLf
        Sentencia = Sentencia & " t1.lcolor," & IIf(TieneActuaColo, "t1.actua_colo", "0 as actua_colo") & ",coalesce(t1.puntos,0) as puntos," & vbCrLf
        ' When TieneNombre2Articulo is False, definicion2 is used; otherwise nombre2 is used.
        Sentencia = Sentencia & " convert(varchar(250)," & IIf(TieneNombre2Articulo = False, "t1.definicion2", "t1.nombre2") & ") as ampliaciondefinicion, coalesce(t1.pverde,0) as pverde," & vbCrLf
        Sentencia = Sentencia & " coalesce(t1.p_importe,0) as p_importe,cast('' as  varchar(255)) as Additional_Shipping_Cost," & vbCrLf
        Sentencia = Sentencia & " left(coalesce(t1.ubicacion,''),64) as ubicacion," & vbCrLf
        Sentencia = Sentencia & " cast('' as  varchar(255)) as montaje "
        ' The dimension columns are appended only when their flags are set, so the columns of the
        ' temporary table vary between installations.
        Sentencia = Sentencia & IIf(TieneAnchoArticulo = True, ",t1.ancho ", " ")
        Sentencia = Sentencia & IIf(TieneAltoArticulo = True, ",t1.alto ", " ")
        Sentencia = Sentencia & IIf(TieneFondoArticulo = True, ",t1.fondo ", " ") & vbCrLf
        Sentencia = Sentencia & "into [" + Gestion + "].dbo.TempPresta" + Tienda_activa.ToString + " " & vbCrLf
        Sentencia = Sentencia & "from [" + Gestion + "].dbo.articulo t1 " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.familias t2 on t1.familia=t2.codigo " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.subfam t3 on t1.subfamilia=t3.codigo " & vbCrLf
        ' Multicam joins ignore blank values, so a blank value behaves like a missing one.
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.multicam t5 on t1.codigo=t5.codigo And t5.campo='###' and not rtrim(t5.valor)='' " & vbCrLf
        ' Prices come from the TarifaTienda tariff. An article with no row there gets pvp 0, and
        ' the price filter below removes it.
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.pvp t6 on t1.codigo=t6.articulo And t6.tarifa='" + RecuperarValoresConfiguracion("TarifaTienda", False).ToString + "' " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.tipo_iva t7 on t1.tipo_iva=t7.codigo " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.marcas t11 on t1.marca=t11.codigo " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.pvp t12 on t1.codigo=t12.articulo And t12.tarifa='" + RecuperarValoresConfiguracion("TarifaPVPR", False).ToString + "' " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.pvp t17 on t1.codigo=t17.articulo and t17.tarifa='" + RecuperarValoresConfiguracion("TarifaReserva", False).ToString + "' " & vbCrLf
        Sentencia = Sentencia & " left join [" + Gestion + "].dbo.multicam t19 on t1.codigo=t19.codigo and t19.campo='#A3' and not rtrim(t19.valor)='' " & vbCrLf
        ' Articles with a blank code or baja=1 are never included.
        Sentencia = Sentencia & " where not rtrim(t1.codigo)='' and not t1.baja=1  " & vbCrLf
        Sentencia = Sentencia & " and " + cadena + vbCrLf
        ' With SubirPreciosCero "False", a positive price is required. Articles with lcolor=1 and
        ' actua_colo=2 qualify if any pvpcol row has pvp>0; all others need t6.pvp>0.
        Sentencia = Sentencia & IIf(RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString = "False", " and " & IIf(TieneActuaColo, " ( ( t1.lcolor=1 and t1.actua_colo=2 and t1.codigo in (select distinct articulo from [" + Gestion + "].dbo.pvpcol where pvp>0 ) ) or ((not t1.lcolor=1 or not t1.actua_colo=2) and t6.pvp>0) ) ", " t6.pvp>0 "), " ") & vbCrLf

        ' With SubirSinStock "False", an article qualifies when its own StockUltimo or that of any
        ' of its pvpcol rows is above 0. GROUP BY returns each code once.
        Sentencia = Sentencia & IIf(RecuperarValoresConfiguracion("SubirSinStock", False).ToString = "False", " and t1.codigo in (select t90.codigo from [" + Gestion + "].dbo.articulo t90 left join [" + Gestion + "].dbo.pvpcol t91 on t90.codigo=t91.articulo where coalesce(t90.StockUltimo,0)>0 or coalesce(t91.StockUltimo,0)>0 group by t90.codigo ) ", " ") & vbCrLf
        ' This only rejects blank image paths; whether the file exists is checked after the table
        ' is built.
        Sentencia = Sentencia & IIf(RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True", " and ltrim(rtrim(t1.imagen))<>'' ", " ") & vbCrLf
        myLog("Consulta SQL articulos subir: " + Sentencia, True, True)

        execERP(Sentencia, 4)
        myLog("Campos adicionales ", True, True)
        ' Articles with no multicam '#A4' or '@##' value get an empty Additional_Shipping_Cost,
        ' never NULL.
        Sentencia = String.Format(" UPDATE T Set T.Additional_Shipping_Cost = coalesce(M.valor, '') " +
                                  "FROM [{0}].[dbo].[TempPresta{1}] T Left Join  [{2}].dbo.multicam M on T.codigo=M.codigo And ( (M.campo='#A4' and not rtrim(M.valor)='') OR (M.campo='@##' and not rtrim(M.valor)='')) ", Gestion, Tienda_activa, Gestion)

        execERP(Sentencia, 4)

        ' antiguo esquema, se usaba la tabla de preferencias
        Dim coleccion_campos As String = "#A0:meta_titulo;#A1:meta_keywords;#A2:meta_descripcion;@#@:destacado;#@#:TextoDisponible;##@:TextoNoDisponible;#@@:pesoprestashop;##$:No_Boton_Venta;#A5:montaje"

        'nuevo esquema, se toma de la configuracion ImportarCamposAdicionales
        If Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString()) <> "" Then
            ' The configuration value replaces the default list and must use the same
            ' "code:column;code:column" format.
            coleccion_campos = Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString())
        End If

        ' si es 0 se sale sin importar campos adicionales
        If Trim(RecuperarValoresConfiguracion("ImportarCamposAdicionales", False).ToString()) = "0" Then
            ' With "0" the list becomes empty; Split then yields one empty entry with no ':', so
            ' the loop does nothing.
            coleccion_campos = ""
        End If

        Dim campo_destino As String = ""
        Dim siglas_multicam As String = ""

        ' For example, the entry "#A0:meta_titulo" sets meta_titulo to each article's multicam
        ' '#A0' value, or '' if there is none. Entries without ':' are skipped.
        For Each campo_adicional As String In coleccion_campos.Split(";"c)
            Try
                If InStr(campo_adicional, ":") > 0 Then
                    siglas_multicam = campo_adicional.Split(":"c)(0)
                    campo_destino = campo_adicional.Split(":"c)(1)

                    ' The column name is put straight into the UPDATE, so it must be a column of
                    ' the temporary table. Otherwise the error is logged and the next entry is
                    ' processed.
                    Sentencia = String.Format(" UPDATE T Set T.{0} = coalesce(M.valor,'')  " +
                            "FROM [{1}].[dbo].[TempPresta{2}] T Left Join  [{3}].dbo.multicam M on T.codigo=M.codigo And M.campo='{4}' and not rtrim(M.valor)='' " _
                            , campo_destino, Gestion, Tienda_activa, Gestion, siglas_multicam)

                    execERP(Sentencia, 4)
                End If
            Catch ex As Exception
                myLog(String.Format("error processing multicam {0}:{1}  ", campo_destino, siglas_multicam) + ex.ToString, True, True)
            End Try

        Next

        Try
            ' nombre is never NULL here because of the 'Varios' fallback. If the ALTER fails, the
            ' error is logged and the column keeps the type it was created with.
            execERP("alter table [" + Gestion + "].dbo.TempPresta" + Tienda_activa.ToString + " ALTER COLUMN nombre [varchar](128) NOT NULL", 4)
        Catch ex As Exception
            myLog("error alter table TempPresta : " + ex.ToString, True, True)
        End Try

        If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then
            ' R568 No subimos articulos sin imagen si solo subirmos los que tienen imagen
            ' comprobamos si cada imagen existe. si no existe no se sube el producto
            myReader3 = getERPdata("Select codigo, imagen from [" + Gestion + "].dbo.TempPresta" + Tienda_activa.ToString + " ", 0)
            Try
                ' Each listed article whose image file cannot be found is deleted from the
                ' temporary table, so the final count excludes it.
                While myReader3.Read
                    Dim rutaimagen As String = (myReader3("imagen").ToString).Trim
                    ' Quotes are escaped for the SQL literal; for example O'X becomes
                    ' O'+char(39)+'X, which SQL joins back into O'X.
                    Dim codigo_articulo As String = myReader3("codigo").ToString.Trim.Replace("'", "'+char(39)+'")

                    ' A path without '\' or '/' is taken as relative to the default image folder, e.g.
                    ' "a.jpg" becomes CarpetaPredetImagenes + "\a.jpg".
                    If InStr(rutaimagen, "\") = 0 And InStr(rutaimagen, "/") = 0 Then rutaimagen = CarpetaPredetImagenes + "\" + rutaimagen.ToString.Trim
                    DisplayAndLog_label4("Comprobando imagen:  " + rutaimagen, False)
                    ' File.Exists also returns False for paths that cannot be accessed, so such
                    ' articles are removed as well.
                    If Not IO.File.Exists(rutaimagen) Then
                        execERP("delete from [" + Gestion + "].dbo.TempPresta" + Tienda_activa.ToString + " where codigo='" + codigo_articulo + "'", 4)
                        DisplayAndLog_listbox2("IMAGEN NO ENCONTRADA: No se sube el producto  " + codigo_articulo + " porque no se encuentra el fichero de la imagen en " + rutaimagen)
                    End If

                End While

            Catch ex As Exception
                myLog("Error prepararTabalArticulosASubir : " + ex.ToString, True, True)

            End Try

            myReader3.Close()
        End If

        i = 0

        Try
            Sentencia = "select count(*) as cantidad from [" + Gestion + "].dbo.TempPresta" + Tienda_activa.ToString + " "
            myReader3 = getERPdata(Sentencia, 0)
            If myReader3.Read Then
                ' This count is the function's result and reflects every deletion made above.
                i = CInt(myReader3("cantidad"))
                myLog("Subiremos un total de " & myReader3("cantidad") & " articulos", True, True)
            End If

        Catch ex As Exception
            myLog("error leyento TempPresta despues de rellenar la tabla" + ex.ToString, True, True)
        Finally
            If myReader3 IsNot Nothing Then myReader3.Close()
        End Try

        Return i

    End Function


    ''' <summary>
    ''' Steps are run in order, and each group has its own Try, so a failing group is logged and the
    ''' next one still runs.
    ''' </summary>
    Sub PrepareERP()
        'funcion que se ejehuta al inicio siempre que se importan o se suben productos
        'se hacen tareas que deben ser siempre previas 

        If prepareERPejecutado = True Then
            myLog("PrepareERP. Salimos porque se ha detectado ya una ejecucion en este entorno. No hace falta repetir", True, True)
            Return

        End If

        myLog(Now & " Reparamos articulos en Eurowin", True, True)

        ' Connection 0 is opened on the Comunes catalog, but every statement names its database
        ' explicitly.
        If ConexionERPDDBB(0).State = ConnectionState.Closed Then
            ConexionERPDDBB(0).ConnectionString = "data source=" + Instancia + "; initial catalog=" + Comunes + ";uid=" + UsuarioSQL + "; pwd=" + PwdSQL + "; integrated security=no"
            ConexionERPDDBB(0).Open()
        End If

        ' CommandTimeout is in seconds, so each statement may run for up to 120000 seconds.
        Dim cmd As New SqlCommand With {
            .CommandTimeout = 120000,
            .Connection = ConexionERPDDBB(0)
            }

        Try
            ' CR becomes ", " and LF becomes " ", so "A" CR LF "B" becomes "A,  B", and the
            ' double-space passes then make it "A, B".
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre=replace(nombre,char(13),', ')"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre=replace(nombre,char(10),' ')"
            cmd.ExecuteNonQuery()
            ' Each pass halves a run of spaces, rounding up, so three passes collapse runs of up
            ' to eight spaces (8→4→2→1).
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre=replace(nombre,'  ',' ')"
            cmd.ExecuteNonQuery()
            ' Weights with both separators lose their commas first, so "1,234.5" becomes "1234.5".
            ' The later update turns any remaining comma into a point, so "1,5" becomes "1.5". The
            ' reverse order would give "1.234.5".
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set peso=replace(peso,',','') where charindex(',',peso)>0 and charindex('.',peso)>0 "
            cmd.ExecuteNonQuery()
            ' The same two-step separator rule is applied to multicam '#@@' values, using the same
            ' order.
            cmd.CommandText = "update [" + Gestion + "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','') where campo='#@@' and charindex('.',convert(varchar(255),valor))>0 "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set peso=replace(peso,',','.') where charindex(',',peso)>0 "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.multicam set valor=replace(convert(varchar(255),valor),',','.') where campo='#@@' and charindex(',',convert(varchar(255),valor))>0 "
            cmd.ExecuteNonQuery()



        Catch ex As Exception
            myLog(cmd.CommandText.ToString + " " + ex.ToString, True, True)
        End Try

        'Borramos la anterior tabla temporal

        Try
            ' Dropping the temporary table here means a table left by an earlier run never reaches
            ' the upload.
            cmd.CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.objects WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[TempPresta" + Tienda_activa.ToString + "]') AND type in (N'U')) DROP TABLE [" + Gestion + "].[dbo].[TempPresta" + Tienda_activa.ToString + "]"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            'insertamos etiquetas de tallas y colores en PvpCOl desde Art-Tall y Art-Colo de Eurowin
            'insertamos la estructura minima del producto en PVPCOL y se actualizara despues
            If RecuperarValoresConfiguracion("TallasColores", False).ToString = "True" Then

                ' The join on 1=1 pairs every size/colour combination of each lcolor=1 article
                ' with every tariff. The isnull checks drop NULL sides, and the t5 check keeps
                ' only combinations that have no pvpcol row yet, each inserted with zero prices.
                cmd.CommandText = "insert into [" + Gestion + "].dbo.pvpcol (articulo,color, pvp,pvpiva,talla,tarifa) " +
                "select t1.codigo as articulo,t3.color,0 as pvp,0 as pvpiva,t2.talla,t4.codigo as tarifa from [" + Gestion + "].dbo.articulo t1 inner join [" + Comunes + "].dbo.art_tall t2 on " +
                "t1.codigo=t2.articulo inner join [" + Comunes + "].dbo.art_colo t3 on t1.codigo=t3.articulo full join [" + Gestion + "].dbo.tarifas t4 on 1=1 left join [" + Gestion + "].dbo.pvpcol t5 on " +
                "t1.codigo=t5.articulo and t2.talla=t5.talla and t3.color=t5.color and t4.codigo=t5.tarifa " +
                "where t1.lcolor=1 and isnull(t1.codigo,'#||#')<>'#||#' and isnull(t2.talla,'#||#')<>'#||#' and isnull(t3.color,'#||#')<>'#||#' and isnull(t4.codigo,'#||#')<>'#||#' and isnull(t5.articulo,'#||#')='#||#'"
                cmd.ExecuteNonQuery()
            End If


        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            myLog("Preparamos familias de Eurowin", True, True)
            'ahora tratamos a las familias y subfamilias
            'si la familia o la subfamilia de un producto está vacía, la cambiamos por 00
            'y metemos el familia 00 de articulos  y de subfamilia 00, si no existe
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set familia='" + Strings.Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) + "' where rtrim(familia)=''"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set subfamilia='" + Strings.Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) + "' where rtrim(subfamilia)=''"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.familias  set nombre='Sin definir' where rtrim(nombre)=''"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update [" + Gestion + "].dbo.subfam  set nombre='Sin definir' where rtrim(nombre)=''"
            cmd.ExecuteNonQuery()
            ' Blank names become 'Sin definir', so the later name fallbacks seldom apply.
            cmd.CommandText = "update [" + Gestion + "].dbo.articulo set nombre='Sin definir' where rtrim(nombre)=''"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        Try
            ' These columns are added only when missing; prepararTablaArticulosaSubir reads
            ' StockUltimo from both tables.
            cmd.CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='articulo' and column_name='StockUltimo') alter table [" + Gestion + "].[dbo].articulo add StockUltimo numeric(15, 6) default 0 null"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='pvpcol' and column_name='StockUltimo') alter table [" + Gestion + "].[dbo].pvpcol add StockUltimo numeric(15, 6) default 0 null"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

        prepareERPejecutado = True

    End Sub

    ''' <summary>
    ''' Returns the article code that owns the EAN, which is the existing owner if one is found, or
    ''' else the given code. gestionPedido must already be set by getErp_TablagestionPedidos.
    ''' </summary>
    Function createArticuloEAN(articulo As String, Ean13 As String) As String

        'R591
        'CREAMOS EL ARTICULO EN EUROWIN CON UN EAN
        'primero comprobamos si el EAN ya existe

        Dim Sentencia As String

        If Trim(Ean13) <> "" Then
            ' Ordering by baja and then newest fechaalta puts active and recent articles first,
            ' and only the first row is used.
            Sentencia = "select t1.articulo from [" + gestionPedido + "].dbo.barras t1 left join [" + gestionPedido + "].dbo.articulo t2 on t1.articulo=t2.codigo where ltrim(rtrim(t1.barras))='" + Replace(Trim(Ean13), "'", "'+char(39)+'") + "' order by t2.baja,t2.fechaalta desc"
            Dim myReader32 As SqlDataReader
            myReader32 = getERPdata(Sentencia, 0)
            If myReader32.Read Then
                If Trim(myReader32("articulo").ToString) <> "" Then
                    articulo = myReader32("articulo").ToString
                End If
            End If

            myReader32.Close()

        End If

        ' The barcode row is inserted with unidades 1 only if that exact pair is missing, so
        ' repeated calls add no duplicates. With a blank EAN the lookup is skipped, but this
        ' insert still runs.
        Sentencia = "if not exists (select articulo from [" + gestionPedido + "].dbo.barras where articulo='" + Replace(Trim(articulo), "'", "'+char(39)+'") + "' and barras='" + Replace(Trim(Ean13), "'", "'+char(39)+'") + "') insert into [" + gestionPedido + "].dbo.barras (articulo,barras,unidades) values ('" + Replace(Trim(articulo), "'", "'+char(39)+'") + "','" + Replace(Trim(Ean13), "'", "'+char(39)+'") + "',1)"
        execERP(Sentencia, 4)

        Return articulo

    End Function

    ''' <summary>
    ''' Besides returning the database name, this sets gestionPedido, which createArticuloEAN uses.
    ''' </summary>
    Function getErp_TablagestionPedidos(Ejercicio As String) As String
        ' Funcion que devuelve el nombre de la BBDD que contiene los pedidos del cliente
        ' es propio de cada ERP

        Dim Getconta_actual As String
        If modoConsola = False Then
            ' Outside console mode, the name is the fiscal year followed by the last two
            ' characters of Gestion; for example, Ejercicio "AB" with Gestion "GEST01" gives
            ' "AB01".
            Getconta_actual = Ejercicio + Right(Trim(Gestion), 2)
        Else
            Getconta_actual = Gestion.Trim
        End If

        gestionPedido = Getconta_actual
        Return Getconta_actual

    End Function

End Class
