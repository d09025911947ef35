' Builds SQL text against the ERP databases named by Gestion and Comunes and returns readers,
' adapters or single values for discounts, offers, serial-number stock, sizes and colours, product
' features, categories, countries and fiscal years. Each method concatenates its query, doubling
' single quotes in most caller-supplied values, and passes it to the inherited helpers getERPdata,
' getERPdataAdapter, getERPSingleValue or execERP. Several queries change shape according to
' configuration values, the flags Es_EW_Electrodomesticos and OfertasConCampoTarifa, or whether
' the EW_temp mapping tables hold rows. The internet flag written by
' guardarConfiguracionCamposAdicionales decides which additional fields both
' getERP_caracteristicas overloads return.
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Compounds the two client discounts into one fraction, not a percentage: descu1=10 and
    ''' descu2=5 give 1-(0.9*0.95)=0.145. Grouping by descu1, descu2 and codigo leaves min with one
    ''' value per group. Only clients with a positive discount are returned, and id_cliente is
    ''' always blank so the columns match DescuentosClienteLin_desc.
    ''' </summary>
    Public Function DescuentosClienteGeneral(Optional client As String = "") As SqlDataAdapter
        Dim sWhere As String
        sWhere = "SELECT  min(1-(1-descu1/100) * (1-descu2/100)) as dto, descu1,descu2,codigo,'' as id_cliente   FROM [" & Gestion & "].[dbo].[clientes] where  (descu1 >0 or descu2>0) "

        ' An empty client means no filter, so every discounted client is returned.
        If client <> "" Then sWhere &= String.Format(" and codigo='{0}' ", Replace(client, "'", "''"))

        sWhere &= " group by descu1,descu2,codigo"
        Return getERPdataAdapter(sWhere, Nothing)
    End Function

    Public Function DescuentosClienteLin_desc(Optional client As String = "", Optional articulo As String = "") As SqlDataAdapter

        ' The value read is used only to test whether the mapping table has rows; an empty result
        ' means no product restriction below.
        Dim sReferenceProduct As String = getERPSingleValue(String.Format("SELECT reference   FROM [{0}].[dbo].[EW_temp_ProductIDtoERPID]", Gestion))

        ' Same emptiness test for the client mapping table; it decides both the extra join and the
        ' id_cliente source.
        Dim sCodigoCliente As String = getERPSingleValue(String.Format("SELECT codigo   FROM [{0}].[dbo].[EW_temp_ClientIDtoERPID]", Gestion))


        ' dto is compounded from dto1 and dto2 in the same way as DescuentosClienteGeneral.
        Dim sWhere As String = "SELECT   c.codigo,lin_des , l.articulo,pvp,dto1,dto2, min(1-(1-dto1/100) * (1-dto2/100)) as dto,fecha_in,fecha_fin,pvp,uni_ini,uni_fin,"
        If sCodigoCliente = "" Then
            sWhere &= "'' as id_cliente "

        Else
            sWhere &= "x.id_cliente   id_cliente "
        End If

        sWhere &= String.Format(" FROM [{0}].[dbo].[clientes] c 
                        LEFT JOIN [{1}].[dbo].[lin_desc] l ON c.lin_des=l.codigo ", Gestion, Gestion)
        If sCodigoCliente <> "" Then   ' pero si se insertaron clientes con idclientewp en el previo a la sync, si estan en la tabla temporal de referencias ewp para enviar ahora a la tienda
            ' Both sides are forced to one collation so the comparison does not fail when the two
            ' columns are declared with different collations.
            sWhere &= String.Format(" LEFT JOIN [{0}].[dbo].[EW_temp_ClientIDtoERPID] x ON c.codigo COLLATE Modern_Spanish_CS_AI = x.codigo COLLATE Modern_Spanish_CS_AI  ", Gestion)
        End If
        ' The LEFT JOIN yields a null articulo for clients whose discount line has no rows, so
        ' those are dropped, as are lines whose end date has already passed.
        sWhere &= " WHERE c.lin_des <>''  and articulo is not null and fecha_fin>getdate() "

        If sReferenceProduct <> "" Then sWhere &= String.Format("     and articulo in (SELECT reference COLLATE Modern_Spanish_CS_AI   FROM [{0}].[dbo].[EW_temp_ProductIDtoERPID] ) ", Gestion)
        If sCodigoCliente <> "" Then sWhere &= String.Format("     and c.codigo in (SELECT   [codigo] COLLATE Modern_Spanish_CS_AI  FROM [{0}].[dbo].[EW_temp_ClientIDtoERPID] ) ", Gestion)

        If client <> "" Then sWhere &= String.Format("     and c.codigo ='{0}' ", Replace(client, "'", "''"))
        If articulo <> "" Then sWhere &= String.Format("     and  l.articulo ='{0}' ", Replace(articulo, "'", "''"))
        sWhere &= "  GROUP BY c.codigo,lin_des , l.articulo,pvp,dto1,dto2,fecha_in,fecha_fin,pvp,uni_ini,uni_fin"

        ' x.id_cliente is selected only when the join exists, so it must join the GROUP BY only in
        ' that case.
        If sCodigoCliente <> "" Then sWhere &= ",x.id_cliente"

        Return getERPdataAdapter(sWhere, Nothing)
    End Function

    Public Function getERP_tieneDescuentos(codigo As String, tarifa As String) As SqlDataReader
        Dim sWhere As String

        ' Builds today as yyyymmdd, padding month and day to two digits (month 3 becomes "03"), so
        ' the string comparison against fecha_fin below orders correctly.
        Dim anyo As String = Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Day(Now), 2)

        ' Returns offers for the article that have not yet expired; unless Es_EW_Electrodomesticos
        ' is set, only offers without size or colour are included. With OfertasConCampoTarifa,
        ' offers for the given tariff or with a blank tariff are kept, and tarifa desc puts the
        ' specific tariff before blank ones, then lowest desde and newest fecha_in first.
        sWhere = "select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(codigo, "'", "''") & "' " & IIf(Es_EW_Electrodomesticos, "", " and t1.talla='' and t1.color='' ") &
             "  and t1.fecha_fin>='" & anyo & "' " &
             IIf(OfertasConCampoTarifa, "and rtrim(t1.tarifa) in ('" & Replace(Trim(tarifa), "'", "''") & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc")


        Return getERPdata(sWhere, 0)

    End Function

    Public Function getERP_StockNumerosSerie() As SqlDataReader

        Dim sWhere As String = ""
        Dim myReaderComps As SqlDataReader
        ' Checks the schema for a talla column in compras; its presence decides whether stock is
        ' counted per size and colour or per article only.
        myReaderComps = getERPdata("Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='compras' and column_name='talla'", 0)
        Try
            If (myReaderComps.Read()) Then
                ' Stock is the count of purchase rows not marked as removed for serial-numbered
                ' articles of EmpresaStock. AlmacenTienda "##" means all warehouses except those
                ' in AlmacenesExcluir, inserted as raw SQL list text, with an empty list becoming
                ' ('') ; any other value restricts to that single warehouse.
                sWhere = "select t1.articulo,t1.talla,t1.color,count(*) as stock from [" & Comunes & "].dbo.compras t1 left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " &
                    IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString() = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString() & "' ") & " group by t1.articulo,t1.talla,t1.color"
            Else
                ' Same count without size or colour, which are returned blank so callers see the
                ' same columns.
                sWhere = "select t1.articulo,'' as talla,'' as color,count(*) as stock from [" & Comunes & "].dbo.compras t1 left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " &
                    IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString() = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString()) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString() & "' ") & " group by t1.articulo"
            End If
        Catch ex As Exception
            myLog("error getERP_StockNumerosSerie " & ex.ToString, True, True)
        End Try
        myReaderComps.Close()
        Return getERPdata(sWhere, 0)
    End Function

    Public Function getERP_TallasyColores() As SqlDataReader

        Dim sWhere As String
        ' Sizes come as grupo 1 with their orden, colours as grupo 2 with rgb and imagen; grupo
        ' desc lists colours first, each group sorted by name, and blank codes are excluded.
        sWhere = "select codigo,1 as grupo,nombre,orden,0 as color,'' as imagen from [" & Comunes & "].dbo.tallas where rtrim(ltrim(codigo))<>'' union select codigo,2 as grupo,nombre,0 as orden,rgb as color,imagen from [" & Comunes & "].dbo.colores where rtrim(ltrim(codigo))<>'' " &
            "order by grupo desc,nombre asc"

        Return getERPdata(sWhere, 0)
    End Function

    Public Function getERP_caracteristicas() As SqlDataReader

        Dim sWhere As String
        ' Features from two sources: active catalogue features as tipo 1 and additional fields
        ' flagged for internet and articles as tipo 2.
        sWhere = "select id as id,name COLLATE MODERN_SPANISH_CS_AS as name,1 as tipo from [" & Comunes & "].dbo.IcecatCategoryFeature where activo=1 group by id,name "
        ' Synthesises a numeric id from the first three characters of codigo: '1' followed by each
        ' character's ASCII code padded to three digits, so "ABC" gives '1065066067', turned into
        ' a number by abs. ascii reads only the first character of substring(codigo,2,2).
        sWhere = sWhere & " union select abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(codigo,1,1))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(codigo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(codigo,3,1))))),3)) as id,nombre COLLATE MODERN_SPANISH_CS_AS as name,2 as tipo " &
            "from [" & Gestion & "].dbo.mcampos where internet=1 and articulo=1"
        sWhere = sWhere & " order by name "
        Return getERPdata(sWhere, 0)
    End Function

    Public Function getERP_caracteristicas(articulo As String, codigobarras As String) As SqlDataReader

        Dim sWhere As String
        ' Tipo 1 values are matched by barcode and kept only when the category, group and feature
        ' triple, compared as concatenated str() text, belongs to an active feature; presta_id and
        ' imagen fall back to 0 and '' when no restricted value matches.
        sWhere = "select t1.Feature_id,Presentation_value,coalesce(t3.presta_id,0) as presta_id," &
            "coalesce(t3.imagen,'') as imagen,1 as tipo from [" & Comunes & "].dbo.IcecatProductFeatures t1 " &
            "left join [" & Comunes & "].dbo.IcecatProduct t2 on t1.id_product=t2.id_product left join [" & Comunes & "].dbo.IcecatRestrictedValue t3 on t1.feature_id=t3.id and t1.presentation_value=t3.restrictedvalue where " &
            "str(t2.category)+str(t1.CategoryFeatureGroup_ID)+str(t1.Feature_ID) in (select str(t1.category_id)+str(t1.CategoryFeatureGroup_ID)+str(t2.ID) from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup t1 left join [" & Comunes & "].dbo.IcecatCategoryFeature t2 on t1.CategoryFeatureGroup_id=t2.CategoryFeatureGroup_id where t2.activo=1) and t2.ean='" & Replace(codigobarras, "'", "''") & "' " &
            "union select abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(campo,1,1))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(campo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(campo,3,1))))),3)) as Feature_id,rtrim(valor) COLLATE MODERN_SPANISH_CS_AS as Presentation_value,0 as presta_id,'' as imagen,2 as tipo " &
            "from [" & Gestion & "].dbo.multicam where not rtrim(valor)='' and campo in (select codigo from [" & Gestion & "].dbo.mcampos where articulo=1 and internet=1 ) and rtrim(codigo)='" & Replace(articulo, "'", "''") & "'"


        Return getERPdata(sWhere, 0)
    End Function


    Public Function getErp_clienteContado(EmpresaPedidos As String) As String

        ' The ON 1=1 join attaches the codcom columns to the company's factucnf row so clivarios
        ' can be read alongside it.
        Return getERPSingleValue("select t2.clivarios  from [" & Gestion & "].dbo.factucnf t1 left join [" & Comunes & "].dbo.codcom t2 on 1=1 where t1.empresa='" & Replace(EmpresaPedidos, "'", "''") & "'")
    End Function

    Public Function getERP_Categorias() As SqlDataReader
        Dim sWhere As String
        ' Reads the categories of the active shop, replacing nulls with 0 or '', ordered so
        ' siblings under one parent come together by position and then name.
        sWhere = "select id,padre,rtrim(nombre) as nombre,coalesce(descripcion,'') as descripcion,familiaew,subfamiliaew,marcaew," &
                 "caracew,adicionalesew,coalesce(preciodesde,0) as preciodesde,coalesce(preciohasta,0) as preciohasta," &
                 "imagen,seleccionado,coalesce(peso,0) as peso,position,nleft,nright,metatitulo,metakeywords,metadescripcion,ExcluirGrupos,coalesce(inactiva,0) as inactiva,menu from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where NumTienda=" & Tienda_activa & " order by padre,position,nombre "

        Return getERPdata(sWhere, 0)
    End Function

    Public Function getErp_diasEntrega2(EmpresaPedidos As String) As String

        ' Same join as getErp_clienteContado, but the value read comes from factucnf itself.
        Return getERPSingleValue("select t1.dias_entre  from [" & Gestion & "].dbo.factucnf t1 left join [" & Comunes & "].dbo.codcom t2 on 1=1 where t1.empresa='" & Replace(EmpresaPedidos, "'", "''") & "'")
    End Function

    Public Function getTallasyColores(articulo As String) As SqlDataAdapter
        Dim sWhere As String
        ' The two inner joins produce every size-by-colour combination of the article, only when
        ' lcolor=1; price columns are null when pvpcol has no row, and id_product_attribute is
        ' always 0 here.
        sWhere = "select t1.codigo,t2.talla,t3.color,t4.tarifa,t4.pvp,coalesce(t4.stockultimo,0) as StockUltimo,rtrim(coalesce(t5.nombre,'')) as nombrecolor,rtrim(coalesce(t6.nombre,'')) as nombretalla,0 as id_product_attribute"
        sWhere &= "       from [" & Gestion & "].dbo.articulo t1 "
        sWhere &= "          inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo "
        sWhere &= "          inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo "
        sWhere &= "          left outer join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo And t2.talla=t4.talla And t3.color=t4.color"
        sWhere &= "          left outer join [" & Comunes & "].dbo.colores t5 on t3.color=t5.codigo "
        sWhere &= "          left outer join [" & Comunes & "].dbo.tallas t6 on t2.talla=t6.codigo  "
        sWhere &= "     where t1.codigo='" & Replace(articulo, "'", "''") & "' "
        sWhere &= "            and t1.lcolor=1 "
        sWhere &= "            and rtrim(t2.talla)<>'' "
        sWhere &= "            and rtrim(t3.color)<>'' "

        myLog("getTallasyColores:thesql=" & sWhere, True, True)
        ' Builds the adapter on getConexioLliure(0) instead of getERPdataAdapter.
        Return New SqlDataAdapter(sWhere, getConexioLliure(0))

    End Function

    Public Function recuperarEjercicio() As String
        Dim Ejercicio As String
        ' The current year is the fallback result whenever the query is skipped or fails.
        Ejercicio = Year(Now).ToString()
        Dim gr As String

        gr = RecuperarValoresConfiguracion("GrupoEmpresa", False).ToString()
        Try
            Dim cmdu As New SqlCommand
            cmdu.Connection() = Conexion
            cmdu.CommandTimeout = 12000
            ' Only queried when ObnoVo.Ejercicio is Nothing; otherwise the current year is
            ' returned.
            If IsNothing(ObnoVo.Ejercicio) Then

                ' When GrupoEmpresa is set, only that group's years are considered and the highest
                ' is taken.
                cmdu.CommandText = "select max([any]) as ejercicio from [" & Comunes & "].dbo.ejercici" &
                 IIf(gr.Trim() = "", "", " where grupo='" & gr & "'")
                Using readeru As SqlDataReader = cmdu.ExecuteReader()
                If readeru.Read() Then
                    ' If no row matches, max returns NULL; the conversion then raises, the Catch
                    ' logs it and the current year is returned.
                    Ejercicio = readeru.Item("ejercicio")
                End If
                readeru.Close()
                End Using


            End If
        Catch ex As Exception
            myLog(Now & "recuperarEjercicio: " & ex.ToString, True, True)
        End Try

        Return Ejercicio

    End Function

    Public Function recuperarGestion() As String
        ' Reads the connection name of the year marked predet=1, limited to the GrupoEmpresa group
        ' when that value is not blank.
        Dim queryGestion As String = "select conexion from [" & Comunes & "].dbo.ejercici where predet=1" &
          IIf(RecuperarValoresConfiguracion("GrupoEmpresa", False).Trim() = "", "", " and grupo='" & RecuperarValoresConfiguracion("GrupoEmpresa", False) & "'")

        Dim sGestion As String = getERPSingleValue(queryGestion).Trim()


        ' An empty name shows a message, but the empty string is still returned to the caller.
        If sGestion = "" Then
            myLog_msgBox("ERROR no se puede recuperar cual es la tabla apropiada de Gestión. verificar la configuracion de la base de datos usada del S50 y de la varialbe [GrupoEmpresa] en parametros")
        End If

        Return sGestion
    End Function

    Public Function recuperarLotes() As String
        ' Returns the tablas value recorded for the module, as returned by getERPSingleValue.
        Return getERPSingleValue("select tablas from [" & Comunes & "].dbo.modulos where nombre='LOTES'")
    End Function

    Public Function recuperarMultiIdi() As String
        Return getERPSingleValue("select tablas from [" & Comunes & "].dbo.modulos where nombre='MULTIIDI'")
    End Function

    Public Function getCodigoPais(PaisCliente As String, LetraPaisCliente As String) As String
        Dim PaisCodigo As String
        ' A blank country defaults to Spain with letter code ES before the lookup.
        If Trim(PaisCliente) = "" Then
            PaisCliente = "España"
            LetraPaisCliente = "ES"
        End If

        Dim myreaderPais As SqlDataReader
        Dim iNumCountry As Integer
        ' Name matching is case-insensitive because both sides are upper-cased.
        myreaderPais = getERPdata("select * from [" & Comunes & "].dbo.paises where upper(nombre)='" & Replace(UCase(PaisCliente), "'", "''") & "'", 0)
        If (myreaderPais.Read()) Then
            PaisCodigo = myreaderPais("codigo").ToString()
            myreaderPais.Close()
        Else
            myreaderPais.Close()

            PaisCodigo = ""
            ' For an unknown country, the first free three-digit code is taken: if 000 and 001
            ' exist, 002 is inserted with the given name and letter and returned.
            For iNumCountry = 0 To 999
                ' Pads the counter to three digits, so 7 becomes "007".
                PaisCodigo = Right("000" & iNumCountry, 3)
                myreaderPais = getERPdata("select * from [" & Comunes & "].dbo.paises where upper(codigo)='" & UCase(PaisCodigo) & "'", 0)
                If Not myreaderPais.Read() Then
                    myreaderPais.Close()
                    execERP("insert into [" & Comunes & "].dbo.paises  (codigo,nombre,letra) values  ('" & PaisCodigo & "','" & Replace(PaisCliente, "'", "''") & "','" & Replace(LetraPaisCliente, "'", "''") & "')", 4)
                    Exit For
                Else
                    myreaderPais.Close()
                End If
            Next
        End If
        Return PaisCodigo
    End Function


    Public Sub guardarConfiguracionCamposAdicionales(myRows As Windows.Forms.DataGridViewRowCollection)
        Dim iRow As Integer
        For iRow = 0 To myRows.Count - 1
            ' A cell value of True or 1 sets the field's internet flag to 1; any other value sets
            ' it to 0, one update per grid row.
            If (myRows(iRow).Cells("SelCampoAdicional").Value = True Or myRows(iRow).Cells("SelCampoAdicional").Value = 1) Then
                execERP("update [" & Gestion & "].dbo.mcampos set internet=1 where codigo='" & Trim(myRows(iRow).Cells("CodigoCampoAdicional").Value) & "'", 4)
            Else
                execERP("update [" & Gestion & "].dbo.mcampos set internet=0 where codigo='" & Trim(myRows(iRow).Cells("CodigoCampoAdicional").Value) & "'", 4)
            End If

        Next
    End Sub

End Class
