' Reads stock, fiscal-year and lookup data from the ERP databases named by Comunes and Gestion for
' the connect_Obnovo_middleDB partial class, and writes a few settings back.
' getERP_StockNumerosSerie first checks the schema of compras to see whether it has a talla
' column. It then builds a grouped count query whose warehouse filter comes from the configuration
' keys AlmacenTienda and AlmacenesExcluir, and hands back the reader from getERPdata.
' recuperarEjercicio reads the latest year from ejercici over the shared Conexion, and falls back
' to the calendar year. The configuration screen uses guardarConfiguracionCamposAdicionales to
' store grid checkboxes in mcampos, and cargarComboBox to fill its combo boxes through
' Cargar_Combo; that method needs Gestion set beforehand.
Imports System.Data.SqlClient

Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD
    Public Sub UpdateCategoryMenu(id As String, newVal As Boolean)
        Module_CommonFunctions.myLog("UpdateCategoryMenu no implementado", True, True)
    End Sub
    Public Sub crear_Articulo_talla_color(ByVal articulo As String, ByVal talla As String, ByVal color As String, ByVal empresapedidos As String)
        Module_CommonFunctions.myLog("crear_Articulo_talla_color no implementado", True, True)
    End Sub
    Public Function getERP_multicamListaValores(campo As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_multicamListaValores no implementado", True, True)
    End Function
    Public Function getERP_multicam(codigo As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_multicam no implementado", True, True)
    End Function
    Public Sub updateERP_multicam(valor As String, codigo As String, campo As String)
        Module_CommonFunctions.myLog("updateERP_multicam no implementado", True, True)
    End Sub
    Public Function getERP_GetTarifasTallayColor(codigo As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_GetTarifasTallayColor no implementado", True, True)
    End Function
    Public Function getERP_GetPrecioMaxTallayColor(codigo As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_GetPrecioMaxTallayColor no implementado", True, True)
    End Function
    Public Function getERP_tarifaPVPRWeb() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_tarifaPVPRWeb no implementado", True, True)
    End Function
    Public Function getERP_getTarifaWeb(codigo As String, tarifa As String, ArticuloPrecioTallaColor As Boolean) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_getTarifaWeb no implementado", True, True)
    End Function
    Public Function getERP_destacados() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_destacados no implementado", True, True)
    End Function
    Public Function getErp_Ofertas(codigo As String) As SqlDataReader
        Module_CommonFunctions.myLog("getErp_Ofertas no implementado", True, True)
    End Function
    Public Function getErp_Descuentos(codigo As String) As SqlDataAdapter
        Module_CommonFunctions.myLog("getErp_Descuentos no implementado", True, True)
    End Function
    Public Function getERP_tablaDescuentosCliente(ListaClientesWeb, ListaProductosWeb) As DataTable
        Module_CommonFunctions.myLog("getERP_tablaDescuentosCliente no implementado", True, True)
    End Function
    Public Function DescuentosClienteGeneral(Optional ByVal client As String = "") As SqlDataAdapter
        Module_CommonFunctions.myLog("DescuentosClienteGeneral no implementado", True, True)
    End Function
    Public Function DescuentosClienteLin_desc(Optional ByVal client As String = "", Optional ByVal articulo As String = "") As SqlDataAdapter
        Module_CommonFunctions.myLog("DescuentosClienteLin_desc no implementado", True, True)
    End Function
    Public Function getERP_tieneDescuentos(codigo As String, tarifa As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_tieneDescuentos no implementado", True, True)
    End Function
    Public Function getERP_Cat() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_Cat no implementado", True, True)
    End Function
    Public Function getERP_StockNumerosSerie() As SqlDataReader
        Dim Query As String = ""
        ' Looks in the INFORMATION_SCHEMA columns of compras for a column named talla. If one is
        ' found, stock is grouped per article, size and colour. If not, it is grouped per article
        ' only, with blank talla and color, so callers always get the columns articulo, talla,
        ' color and stock.
        Dim mdr As SqlDataReader = getERPdata("Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='compras' and column_name='talla'", 0)
        Try
            If mdr.Read Then
                ' Counts one row of compras per unit, joined to articulo and limited to
                ' venserie=1, blank baja and codempcom = EmpresaStock. Because the WHERE clause
                ' tests t2.venserie, purchase rows with no matching article drop out even with the
                ' left join. When AlmacenTienda is "##", the warehouses in AlmacenesExcluir are
                ' excluded instead of filtering on one warehouse. That text is pasted in verbatim,
                ' so it must already be a quoted, comma-separated list such as '01','02'.
                Query = "select t1.articulo,t1.talla,t1.color,count(*) as stock from [" & Comunes & "].dbo.compras t1 left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") & " group by t1.articulo,t1.talla,t1.color"
            Else
                ' Same count and filters as the talla branch, grouped by article alone; the
                ' literal '' columns keep the result shape unchanged.
                Query = "select t1.articulo,'' as talla,'' as color,count(*) as stock from [" & Comunes & "].dbo.compras t1 left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo where t2.venserie=1 and rtrim(t1.baja)='' and t1.codempcom='" & EmpresaStock & "' " & IIf(RecuperarValoresConfiguracion("AlmacenTienda", False).ToString = "##", " and almacen not in (" & IIf(Trim(RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) = "", "''", RecuperarValoresConfiguracion("AlmacenesExcluir", False).ToString) & ") ", " and almacen='" & RecuperarValoresConfiguracion("AlmacenTienda", False).ToString & "' ") & " group by t1.articulo"
            End If
        Catch ex As Exception
            ' A failure while reading the probe is logged rather than rethrown, so the method
            ' still goes on to run getERPdata with whatever Query holds.
            myLog("error getERP_StockNumerosSerie " & ex.ToString, True, True)
        End Try
        ' The probe reader is closed before the stock query runs. The reader returned below
        ' belongs to the caller, who has to read and close it.
        mdr.Close()
        Return getERPdata(Query, 0)
    End Function
    Public Function getERP_TallasyColores() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_TallasyColores no implementado", True, True)
    End Function
    Public Function getERP_caracteristicas() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_caracteristicas no implementado", True, True)
    End Function
    Public Function getERP_caracteristicas(articulo As String, codigobarras As String) As SqlDataReader
        Module_CommonFunctions.myLog("getERP_caracteristicas no implementado", True, True)
    End Function
    Public Function getErp_clienteContado(ByVal EmpresaPedidos As String) As String
        Module_CommonFunctions.myLog("getErp_clienteContado no implementado", True, True)
    End Function
    Public Function getERP_Categorias() As SqlDataReader
        Module_CommonFunctions.myLog("getERP_Categorias no implementado", True, True)
    End Function
    Public Function getErp_diasEntrega2(ByVal EmpresaPedidos As String) As String
        Module_CommonFunctions.myLog("getErp_diasEntrega2 no implementado", True, True)
    End Function
    Public Function getTallasyColores(articulo As String) As SqlDataAdapter
        Module_CommonFunctions.myLog("getTallasyColores no implementado", True, True)
    End Function
    ''' <summary>
    ''' Starts from the current calendar year as a string. Only when the shared Ejercicio is Nothing
    ''' does it query the highest [any] in ejercici, filtered by grupo when the GrupoEmpresa setting
    ''' is not blank. If Ejercicio is already set, no query runs and the calendar year comes back.
    ''' </summary>
    Function recuperarEjercicio() As String
        Dim myEjer = Year(Now).ToString
        Dim myGrupoEmpresa As String = RecuperarValoresConfiguracion("GrupoEmpresa", False).ToString

        Try
            Dim mcmd As New SqlClient.SqlCommand
            mcmd.Connection = Conexion
            ' CommandTimeout is measured in seconds, so this allows the query up to 12000 seconds.
            mcmd.CommandTimeout = 12000
            If IsNothing(Ejercicio) Then
                ' Example: GrupoEmpresa "" gives no WHERE clause, so the maximum is taken across
                ' all groups; GrupoEmpresa "G1" adds where grupo='G1'.
                mcmd.CommandText = "select max([any]) as ejercicio from [" & Comunes & "].dbo.ejercici" & IIf(myGrupoEmpresa.Trim = "", "", " where grupo='" & myGrupoEmpresa & "'")
                Dim mdr As SqlDataReader = mcmd.ExecuteReader
                Try
                    If mdr.Read Then
                        ' myEjer is inferred as String from Year(Now).ToString, so the column
                        ' value is converted to text. If no row matches, MAX returns NULL and
                        ' converting DBNull to String throws. The Finally block still closes the
                        ' reader, the outer Catch logs the error, and the calendar year is
                        ' returned.
                        myEjer = mdr.Item("ejercicio")
                    End If
                Finally
                    mdr.Close()
                End Try
            End If
        Catch ex As Exception
            myLog(Now & "recuperarEjercicio: " & ex.ToString, True, True)
        End Try

        Return myEjer
    End Function
    ''' <summary>
    ''' Returns a fixed database name with no lookup or configuration read.
    ''' </summary>
    Function recuperarGestion() As String
        Return "Obnovo_middleDB"
    End Function
    ''' <summary>
    ''' Returns a constant with no database access; recuperarMultiIdi below works the same way.
    ''' </summary>
    Function recuperarLotes() As String
        Return ""
    End Function
    Function recuperarMultiIdi() As String
        Return ""
    End Function
    Public Function getCodigoPais(ByVal PaisCliente As String, ByVal LetraPaisCliente As String) As String
        Module_CommonFunctions.myLog("getCodigoPais no implementado", True, True)
    End Function
    ''' <summary>
    ''' Runs one UPDATE per grid row, so only codes present in the grid are touched. A
    ''' SelCampoAdicional cell holding either True or 1 sets internet=1; any other value, including
    ''' an empty cell, sets internet=0. The code from CodigoCampoAdicional is trimmed before it goes
    ''' into the statement.
    ''' </summary>
    Sub guardarConfiguracionCamposAdicionales(myRows As DataGridViewRowCollection)
        For myRow As Integer = 0 To myRows.Count - 1
            If myRows(myRow).Cells("SelCampoAdicional").Value = True Or myRows(myRow).Cells("SelCampoAdicional").Value = 1 Then
                execERP("update [" & Gestion & "].dbo.mcampos set internet=1 where codigo='" & Trim(myRows(myRow).Cells("CodigoCampoAdicional").Value) & "'", 4)
            Else
                execERP("update [" & Gestion & "].dbo.mcampos set internet=0 where codigo='" & Trim(myRows(myRow).Cells("CodigoCampoAdicional").Value) & "'", 4)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The combo parameters are untyped and passed late-bound to Cargar_Combo, together with a
    ''' query that returns a codigo column and a nombre column. Each "select top 1 &lt;constant&gt;
    ''' from &lt;table&gt; union ..." adds one extra placeholder row, but only when that table has
    ''' at least one row; an empty table yields an empty list. UNION also removes duplicate rows.
    ''' </summary>
    Public Sub cargarComboBox(ComboBox1, ComboBox9, ComboBox31, ComboBox14, ComboBox2, ComboBox3, ComboBox4, ComboBox64, ComboBox61, ComboBox62, ComboBox16, ComboBox17, ComboBox18, ComboBox25, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox32, ComboBox42, ComboBox47, ComboBox33, ComboBox34, ComboBox35, ComboBox36, ComboBox38, ComboBox37, ComboBox41, ComboBox15)
        ' An empty Gestion would produce names like [].dbo.tarifas. The method therefore logs the
        ' problem and fills none of the combos.
        If Gestion = "" Then
            myLog("Error cargando datos en cargarComboBox. [Gestion] no deberia estar vacio. Revise la configuración.", True, True)
            Exit Sub
        End If

        ' Plain list of tariffs with no placeholder row, so every entry is a real tariff code.
        Cargar_Combo(ComboBox1, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        ' Tariff lists that start with a "..." entry whose code is two spaces. That code is not
        ' equal to "" when compared as a .NET string, so code reading the selection must test for
        ' the exact value.
        Cargar_Combo(ComboBox9, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox31, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox14, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox2, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen union select top 1 '##' as codigo,'Todos' as nombre from [" & Gestion & "].dbo.almacen order by codigo")
        Cargar_Combo(ComboBox3, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.empresa order by codigo ")
        ' Letras and operario are read from the Comunes database rather than from Gestion.
        Cargar_Combo(ComboBox4, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.letras order by codigo ")
        Cargar_Combo(ComboBox64, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.operario order by codigo ")
        ' Language lists with a two-space code labelled Principal, placed ahead of the real codes
        ' by the codigo ordering.
        Cargar_Combo(ComboBox61, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        Cargar_Combo(ComboBox62, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        ' Lookup lists sorted by name with one extra entry whose code is "", labelled as blank.
        Cargar_Combo(ComboBox16, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox17, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox18, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox25, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox19, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox20, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva en blanco' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")
        ' Three kinds of rows: real codes, a "##" row with a one-space name, and a "" row for the
        ' blank value. Callers have to tell "##" apart from "".
        Cargar_Combo(ComboBox21, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox22, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox23, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox24, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.carac union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox32, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")
        ' Colours come from Comunes, with a "" code labelled as no colour.
        Cargar_Combo(ComboBox42, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Comunes & "].dbo.colores t1 union select top 1 '' as codigo,'...Sin color' as nombre from [" & Comunes & "].dbo.colores order by nombre")
        Cargar_Combo(ComboBox47, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")
        ' Same three-way layout as above, but the "##" row is shown as " Todas".
        Cargar_Combo(ComboBox33, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox34, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox35, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        ' Remaining lists offer a "not set" placeholder: code "" for families and VAT types, and
        ' two spaces for tariffs, suppliers and warehouses.
        Cargar_Combo(ComboBox36, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia no establecida' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox38, "select top 1 '  ' as codigo,'... tarifa no establecida' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox37, "select t1.codigo,t1.codigo+'-'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva no establecido' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")
        Cargar_Combo(ComboBox41, "select top 1 '  ' as codigo,'... proveedor no establecido' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")
        Cargar_Combo(ComboBox15, "select top 1 '  ' as codigo,'... almacén no establecido' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")


    End Sub
End Class
