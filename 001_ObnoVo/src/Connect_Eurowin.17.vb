' Reads discount, stock, size and colour, feature, category, company and country data from the ERP
' databases named by Gestion and Comunes, and writes a few settings back. Each method builds a SQL
' string and passes it to the shared helpers getERPdata, getERPdataAdapter, getERPSingleValue or
' execERP, or opens its own command or adapter. Text arguments placed in quotes have single quotes
' doubled first. Several queries read filters from RecuperarValoresConfiguracion or from state
' such as Tienda_activa, EmpresaStock and Ejercicio.
Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Funciones de Descuentos"


    ''' <summary>
    ''' Returns an adapter over a constant one-row query: a zero dto and empty text columns under
    ''' the names callers expect for customer discounts.
    ''' </summary>
    Public Function DescuentosClienteGeneral(Optional ByVal client As String = "") As SqlClient.SqlDataAdapter
        'Descuentos Por cliente
        Dim sql As String = "SELECT  0 as dto, '' as descu1, '' as  descu2, '' as  codigo,'' as id_cliente     "

        Return getERPdataAdapter(sql, Nothing)
    End Function
    ''' <summary>
    ''' Same pattern as DescuentosClienteGeneral: one constant row with a zero dto and empty
    ''' line-discount columns.
    ''' </summary>
    Function DescuentosClienteLin_desc(Optional ByVal client As String = "") As SqlClient.SqlDataAdapter
        'Descuentos Por cliente
        Dim sql As String = "SELECT  '' as  codigo,'' as lin_des , '' as articulo,'' as pvp,'' as dto1,'' as dto2, 0 as dto,'' as fecha_in,'' as fecha_fin,'' as pvp,'' as uni_ini,'' as uni_fin,'' as id_cliente "

        Return getERPdataAdapter(sql, Nothing)
    End Function


    Function getERP_tieneDescuentos(ByVal codigo As String, ByVal tarifa As String) As SqlClient.SqlDataReader
        myLog("getERP_tieneDescuentos(" & codigo & ", " & tarifa & " )", True, True)
        ' Today is written as yyyymmdd with a zero-padded month and day, so month 3 and day 5 give
        ' '…0305'. The string comparison with fecha_in and fecha_fin then keeps only offers in
        ' force today. With OfertasConCampoTarifa, rows for the given tariff or a blank tariff are
        ' kept, and tarifa desc sorts the specific tariff ahead of the blank one.
        Dim sql As String = "select t1.* from [" & Gestion & "].dbo.ofertas t1 where t1.articulo='" & Replace(codigo, "'", "''") & "' " & IIf(Es_EW_Electrodomesticos, "", " and t1.talla='' and t1.color='' ") & " and t1.fecha_in<='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Microsoft.VisualBasic.Day(Now), 2) & "' and t1.fecha_fin>='" & Year(Now) & Right("0" & Month(Now), 2) & Right("0" & Microsoft.VisualBasic.Day(Now), 2) & "' " & IIf(OfertasConCampoTarifa, "and rtrim(t1.tarifa) in ('" & Trim(Replace(tarifa, "'", "''")) & "','') and t1.pvp+t1.descuento>0 order by t1.tarifa desc,t1.desde asc,fecha_in desc", " order by t1.desde asc,fecha_in desc")
        Return getERPdata(sql, 0)
    End Function
#End Region


#Region "Funciones de Values"

    Function getERP_StockNumerosSerie() As SqlClient.SqlDataReader
        Dim sql As String = ""
        ' Information_Schema shows whether compras has a talla column. That decides whether stock
        ' is grouped by size and colour or returned with blank talla and color.
        Dim rd As SqlClient.SqlDataReader = getERPdata("Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='compras' and column_name='talla'", 0)
        Try
            If rd.Read Then
                ' AlmacenTienda "##" means every warehouse except those listed in
                ' AlmacenesExcluir. An empty list becomes '' so the NOT IN clause stays valid. Any
                ' other value restricts stock to that one warehouse.
                sql = "select t1.articulo,t1.talla,t1.color,count(*) as stock" & _
                      " from [" & Comunes & "].dbo.compras t1" & _
                      " left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo" & _
                      " where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " & _
                      IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") & _
                      " group by t1.articulo,t1.talla,t1.color"
            Else
                sql = "select t1.articulo,'' as talla,'' as color,count(*) as stock" & _
                      " from [" & Comunes & "].dbo.compras t1" & _
                      " left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo" & _
                      " where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " & _
                      IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") & _
                      " group by t1.articulo"
            End If
        Catch ex As Exception
            myLog("error getERP_StockNumerosSerie " & ex.ToString, True, True)
        End Try
        ' The schema reader is closed before the stock query runs on getERPdata.
        rd.Close()
        Return getERPdata(sql, 0)
    End Function

    Function getERP_TallasyColores() As SqlClient.SqlDataReader
        ' Sizes (grupo 1) and colours (grupo 2) share one result set with matching columns.
        ' Ordering by grupo desc lists colours before sizes, each group sorted by name.
        Dim sql As String = "select codigo,1 as grupo,nombre,orden,0 as color,'' as imagen from [" & Comunes & "].dbo.tallas where rtrim(ltrim(codigo))<>'' union select codigo,2 as grupo,nombre,0 as orden,rgb as color,imagen from [" & Comunes & "].dbo.colores where rtrim(ltrim(codigo))<>'' order by grupo desc,nombre asc"
        Return getERPdata(sql, 0)
    End Function

    Function getERP_caracteristicas() As SqlClient.SqlDataReader
        Dim sql As String = "select id as id,name COLLATE MODERN_SPANISH_CS_AS as name,1 as tipo from [" & Comunes & "].dbo.IcecatCategoryFeature where activo=1 group by id,name "
        ' The numeric id is '1' followed by the three-digit ASCII codes of the code's characters.
        ' For 'AB1' that is 1065066049; substring(codigo,2,2) yields 'B1', whose ascii is B's
        ' code. The same formula is used on multicam.campo in the overload below, so the ids line
        ' up.
        sql = sql & " union select abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(codigo,1,1))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(codigo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(codigo,3,1))))),3)) as id,nombre COLLATE MODERN_SPANISH_CS_AS as name,2 as tipo from [" & Gestion & "].dbo.mcampos where internet=1 and articulo=1"
        sql = sql & " order by name "
        Return getERPdata(sql, 0)
    End Function

    ''' <summary>
    ''' Icecat features are matched by EAN and limited to active category features (tipo 1). They
    ''' are combined with the article's non-empty extra-field values (tipo 2), whose Feature_id uses
    ''' the same ASCII-built formula.
    ''' </summary>
    Function getERP_caracteristicas(ByVal articulo As String, ByVal codigobarras As String) As SqlClient.SqlDataReader
        Dim sql As String = "select t1.Feature_id,Presentation_value,coalesce(t3.presta_id,0) as presta_id,coalesce(t3.imagen,'') as imagen,1 as tipo from [" & Comunes & "].dbo.IcecatProductFeatures t1 left join [" & Comunes & "].dbo.IcecatProduct t2 on t1.id_product=t2.id_product left join [" & Comunes & "].dbo.IcecatRestrictedValue t3 on t1.feature_id=t3.id and t1.presentation_value=t3.restrictedvalue where str(t2.category)+str(t1.CategoryFeatureGroup_ID)+str(t1.Feature_ID) in (select str(t1.category_id)+str(t1.CategoryFeatureGroup_ID)+str(t2.ID) from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup t1 left join [" & Comunes & "].dbo.IcecatCategoryFeature t2 on t1.CategoryFeatureGroup_id=t2.CategoryFeatureGroup_id where t2.activo=1) and t2.ean='" & Replace(codigobarras, "'", "''") & "' union select abs('1'+right(rtrim('000'+ltrim(str(ascii(substring(campo,1,1))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(campo,2,2))))),3)+right(rtrim('000'+ltrim(str(ascii(substring(campo,3,1))))),3)) as Feature_id,rtrim(valor) COLLATE MODERN_SPANISH_CS_AS as Presentation_value,0 as presta_id,'' as imagen,2 as tipo from [" & Gestion & "].dbo.multicam where not rtrim(valor)='' and campo in (select codigo from [" & Gestion & "].dbo.mcampos where articulo=1 and internet=1 ) and rtrim(codigo)='" & Replace(articulo, "'", "''") & "'"
        Return getERPdata(sql, 0)
    End Function


    Function getErp_clienteContado(ByVal EmpresaPedidos As String) As String
        ' The join on 1=1 pairs each factucnf row with the codcom rows, so clivarios comes from
        ' codcom while the company filter applies to factucnf.
        Dim sql As String = "select t2.clivarios " &
                   " from [" & Gestion & "].dbo.factucnf t1" &
                   " left join [" & Comunes & "].dbo.codcom t2 on 1=1" &
                   " where t1.empresa='" & Replace(EmpresaPedidos, "'", "''") & "'"
        Return getERPSingleValue(sql)
    End Function

    Function getERP_Categorias() As SqlClient.SqlDataReader

        ' Only categories of the active store are returned, ordered so that children of the same
        ' parent come together by position.
        Dim sql As String = "select id,padre,rtrim(nombre) as nombre,coalesce(descripcion,'') as descripcion,familiaew,subfamiliaew,marcaew,caracew,adicionalesew,coalesce(preciodesde,0) as preciodesde,coalesce(preciohasta,0) as preciohasta,imagen,seleccionado,coalesce(peso,0) as peso,position,nleft,nright,metatitulo,metakeywords,metadescripcion,ExcluirGrupos,coalesce(inactiva,0) as inactiva,menu from [" & Comunes & "].dbo.[EWPrestaShopCategorias] where NumTienda=" & Tienda_activa & " order by padre,position,nombre "
        Return getERPdata(sql, 0)
    End Function


    Function getErp_diasEntrega2(ByVal EmpresaPedidos As String) As String
        ' Uses the same join and company filter as getErp_clienteContado, but returns the delivery
        ' days from factucnf.
        Dim sql As String = "select t1.dias_entre " &
                   " from [" & Gestion & "].dbo.factucnf t1" &
                   " left join [" & Comunes & "].dbo.codcom t2 on 1=1" &
                   " where t1.empresa='" & Replace(EmpresaPedidos, "'", "''") & "'"
        Return getERPSingleValue(sql)
    End Function

#End Region

    Function getTallasyColores(ByVal articulo As String) As SqlClient.SqlDataAdapter
        ' The inner joins on art_tall and art_colo produce one row per size-and-colour pair of an
        ' article with lcolor=1. Each row takes its price from pvpcol when a matching row exists,
        ' and stock defaults to 0.
        Dim sql_t As String = "select t1.codigo,t2.talla,t3.color,t4.tarifa,t4.pvp,coalesce(t4.stockultimo,0) as StockUltimo,rtrim(coalesce(t5.nombre,'')) as nombrecolor,rtrim(coalesce(t6.nombre,'')) as nombretalla,0 as id_product_attribute"
        sql_t = sql_t & "       from [" & Gestion & "].dbo.articulo t1 "
        sql_t = sql_t & "          inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo "
        sql_t = sql_t & "          inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo "
        sql_t = sql_t & "          left outer join [" & Gestion & "].dbo.pvpcol t4 on t1.codigo=t4.articulo And t2.talla=t4.talla And t3.color=t4.color"
        sql_t = sql_t & "          left outer join [" & Comunes & "].dbo.colores t5 on t3.color=t5.codigo "
        sql_t = sql_t & "          left outer join [" & Comunes & "].dbo.tallas t6 on t2.talla=t6.codigo  "
        sql_t = sql_t & "     where t1.codigo='" & Replace(articulo, "'", "''") & "' "
        sql_t = sql_t & "            and t1.lcolor=1 "
        sql_t = sql_t & "            and rtrim(t2.talla)<>'' "
        sql_t = sql_t & "            and rtrim(t3.color)<>'' "
        myLog(sql_t, True, True)
        ' Unlike the other readers, this builds the adapter directly on getConexioLliure(0).
        Return New SqlClient.SqlDataAdapter(sql_t, getConexioLliure(0))
    End Function


    Public Function recuperarEjercicio() As String
        ' The current year is the fallback. The table is queried only when Ejercicio is Nothing,
        ' taking the highest year, limited to GrupoEmpresa when one is configured.
        Dim result As String = Year(Now).ToString
        Dim GrupoEx As String = RecuperarValoresConfiguracion("GrupoEmpresa", False).ToString
        Try
            Dim cmd As SqlCommand = New SqlCommand()
            cmd.Connection = Conexion
            cmd.CommandTimeout = 12000
            If IsNothing(Ejercicio) Then
                cmd.CommandText = "select max([any]) as ejercicio from [" & Comunes & "].dbo.ejercici" & IIf(GrupoEx.Trim = "", "", " where grupo='" & GrupoEx & "'")
                Dim rd1 As SqlDataReader = cmd.ExecuteReader

                If rd1.Read AndAlso Not IsDBNull(rd1("ejercicio")) Then
                    result = rd1("ejercicio")
                End If
                rd1.Close()
            End If

        Catch ex As Exception
            ' Errors are logged and the fallback year is returned.
            myLog(Now & "recuperarEjercicio: " & ex.ToString, True, True)
        End Try
        Return result
    End Function

    Public Function recuperarGestion() As String
        ' Returns the trimmed conexion value of the default exercise (predet=1), within
        ' GrupoEmpresa when set.
        Dim sql As String = "select conexion from [" & Comunes & "].dbo.ejercici where predet=1" & IIf(RecuperarValoresConfiguracion("GrupoEmpresa", False).Trim = "", "", " and grupo='" & RecuperarValoresConfiguracion("GrupoEmpresa", False) & "'")
        Return getERPSingleValue(sql).Trim
    End Function

    Public Function recuperarLotes() As String

        ' Returns the tablas column of the LOTES module row.
        Dim sql = "select tablas from [" & Comunes & "].dbo.modulos where nombre='LOTES'"
        Dim retorno As String = getERPSingleValue(sql)

        Return retorno
    End Function
    Public Function recuperarMultiIdi() As String
        ' Returns the tablas column of the MULTIIDI module row.
        Dim sql = "select tablas from [" & Comunes & "].dbo.modulos where nombre='MULTIIDI'"
        Dim retorno As String = getERPSingleValue(sql)
        Return retorno
    End Function
    Function getCodigoPais(ByVal PaisCliente As String, ByVal LetraPaisCliente As String) As String

        ' A blank country defaults to España with letter ES before the lookup.
        If Trim(PaisCliente) = "" Then
            PaisCliente = "España"
            LetraPaisCliente = "ES"
        End If

        ' The name is compared in upper case, so case differences still match an existing row.
        Dim rd As SqlClient.SqlDataReader = getERPdata("select * from [" & Comunes & "].dbo.paises where upper(nombre)='" & UCase(Replace(PaisCliente, "'", "''")) & "'", 0)
        If rd.Read Then
            Dim codigo = rd("codigo").ToString
            rd.Close()
            Return codigo
        Else
            rd.Close()

            Dim codigo As String = ""
            ' When the name is not found, the codes 000 to 999 are tried in order and the first
            ' unused one is inserted with the name and letter. If 000 and 001 exist, 002 is
            ' created. If every code is taken, the loop ends with "999" and nothing is inserted.
            For n = 0 To 999
                codigo = Right("000" & CStr(n), 3)
                Dim rd2 As SqlClient.SqlDataReader = getERPdata("select * from [" & Comunes & "].dbo.paises where upper(codigo)='" & UCase(codigo) & "'", 0)
                If Not rd2.Read Then
                    rd2.Close()
                    execERP("insert into [" & Comunes & "].dbo.paises  (codigo,nombre,letra) values  ('" & codigo & "','" & Replace(PaisCliente, "'", "''") & "','" & Replace(LetraPaisCliente, "'", "''") & "')", 4)
                    Exit For
                End If
                rd2.Close()
            Next
            Return codigo
        End If


    End Function


    Public Sub guardarConfiguracionCamposAdicionales(ByVal myRows As DataGridViewRowCollection)

        For n = 0 To myRows.Count - 1
            ' The checkbox cell may hold True or 1. Each row sets mcampos.internet to 1 or 0, and
            ' getERP_caracteristicas reads that flag to pick which extra fields it returns.
            If myRows(n).Cells("SelCampoAdicional").Value = True Or myRows(n).Cells("SelCampoAdicional").Value = 1 Then
                execERP("update [" & Gestion & "].dbo.mcampos set internet=1 where codigo='" & Replace(Trim(myRows(n).Cells("CodigoCampoAdicional").Value), "'", "''") & "'", 4)
            Else
                execERP("update [" & Gestion & "].dbo.mcampos set internet=0 where codigo='" & Replace(Trim(myRows(n).Cells("CodigoCampoAdicional").Value), "'", "''") & "'", 4)
            End If
        Next
    End Sub


End Class
