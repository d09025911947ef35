Imports MySql.Data.MySqlClient

Partial Public Class Connect_s50
    Inherits ObnoVo.Connect_ERP_BBDD

#Region "Descuentos de Cliente"

    'Devuekve una datatable
    Public Function getERP_tablaDescuentosCliente(ByVal ListaClientesWeb As Object, ByVal ListaProductosWeb As Object) As DataTable

        ' Both arguments are spliced verbatim into the SQL "in (...)" clauses below, so each must
        ' already be a comma-separated list of quoted SQL literals. An empty list turns into "in
        ' ()", which SQL Server rejects; that query then fails, is logged by the catch in the loop
        ' and is skipped. Customers are filtered only by the old discount queries, never by the
        ' discount-line ones.
        myLog("Creando la tabla de Descuentos Cliente (" & ListaClientesWeb & ", " & ListaProductosWeb & ")", True, True)
        ' One adapter is created per query inside the loop. Each one fills the same table t, so
        ' results from all the queries build up in t.
        Dim d As SqlClient.SqlDataAdapter
        ' This is the result table. Fill matches query columns to table columns by name, so every
        ' query aliases its output to exactly these names. An alias not listed here would be added
        ' as an extra column.
        Dim t As New DataTable
        ' Filled with the discount-line code from lin_desc by the line queries. The old
        ' per-customer queries on descuen always put an empty string here.
        t.Columns.Add("Linea", GetType(String))
        ' The line queries put the customer code from clientes here, or an empty string when
        ' SubirGruposLineas is True. The old queries copy descuen.cliente here.
        t.Columns.Add("Cliente", GetType(String))
        t.Columns.Add("Articulo", GetType(String))
        ' This is the highest pvp for the article at the customer's own tarifa, taken from pvp or,
        ' for size/colour articles, from pvpcol. It is 0 when no price row joins.
        t.Columns.Add("Precio_Tarifa_cliente", GetType(Decimal))
        ' This is the same price, but looked up at the tarifa passed in @TarifaTienda instead of
        ' the customer's. It is 0 when none is found.
        t.Columns.Add("Precio_Tarifa_Predeterminada", GetType(Decimal))
        t.Columns.Add("Fecha_in", GetType(DateTime))
        t.Columns.Add("Fecha_fin", GetType(DateTime))
        ' The line queries copy lin_desc.uni_ini here. The old queries copy descuen.uni_min when
        ' TieneDescuentoUniMin is True, otherwise they put 0.
        t.Columns.Add("Uni_Min", GetType(Double))
        ' This is the highest fixed pvp stored on the discount row itself, or 0 when it has none.
        t.Columns.Add("Precio_Descuento", GetType(Decimal))
        ' Two stacked percentages are compounded into one fraction, 1-(1-Dto1/100)*(1-Dto2/100).
        ' For example, 10 and 5 give 1-0.90*0.95 = 0.145, not 0.15. The minimum is taken across
        ' the grouped rows.
        t.Columns.Add("Dto", GetType(Decimal))
        ' This is the highest VAT value from tipo_iva for the article's tipo_iva code, or 0 when
        ' no code joins.
        t.Columns.Add("Iva", GetType(Decimal))
        ' This is the customer's tarifa code (max of clientes.tarifa over the group). It is null
        ' when no clientes row joined.
        t.Columns.Add("Tarifa", GetType(String))
        ' This comes from tarifas.iva_inc for the customer's tarifa, with a missing row treated as
        ' 0.
        t.Columns.Add("Iva_Inc_Tarifa_Cliente", GetType(Boolean))
        ' This comes from tarifas.iva_inc for the @TarifaTienda tarifa. It is 0 when no price row
        ' at that tarifa joined.
        t.Columns.Add("Iva_Inc_Tarifa_Predeterminada", GetType(Boolean))
        ' Every query below selects the constant 0 here. Nothing in this method sets a real value.
        t.Columns.Add("id_product", GetType(Decimal))
        ' The queries for size/colour articles fill this from pvpcol.talla, right-trimmed, or ''
        ' when no pvpcol row joined. All other queries put ''.
        t.Columns.Add("Talla", GetType(String))
        ' This follows the same rule as Talla, using pvpcol.color.
        t.Columns.Add("Color", GetType(String))

        ' The array has upper bound 6, so it holds seven key columns, indexes 0 to 6. Because t
        ' has a primary key, Fill merges an incoming row into an existing row with the same key
        ' instead of adding a duplicate. The query order set further down therefore decides which
        ' discount survives.
        Dim t_PrimaryKeyColumns(6) As DataColumn
        ' Key columns refuse nulls. A query row with a null customer, date, quantity, size or
        ' colour therefore raises an error during Fill, and that error ends up in the loop's
        ' catch.
        t_PrimaryKeyColumns(0) = t.Columns("Cliente")
        t_PrimaryKeyColumns(1) = t.Columns("Articulo")
        t_PrimaryKeyColumns(2) = t.Columns("Fecha_in")
        t_PrimaryKeyColumns(3) = t.Columns("Fecha_fin")
        t_PrimaryKeyColumns(4) = t.Columns("Uni_Min")
        t_PrimaryKeyColumns(5) = t.Columns("Talla")
        t_PrimaryKeyColumns(6) = t.Columns("Color")

        ' The setting is read as text and compared with "True", and the same test is repeated in
        ' every query string. When it is on, the line queries drop the customer code from their
        ' output and their GROUP BY, giving one row per line and article instead of one per
        ' customer.
        If RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True" Then
            ' The array grows from seven slots to eight so that index 7 exists for the next
            ' assignment.
            Array.Resize(t_PrimaryKeyColumns, t_PrimaryKeyColumns.Length + 1)
            ' In grouped mode every line row has an empty Cliente. Without Linea in the key, two
            ' different discount lines for the same article, dates and quantity would share a key,
            ' and the later query would overwrite the earlier one.
            t_PrimaryKeyColumns(7) = t.Columns("linea")
        End If
        ' The key must be set before any Fill call. Otherwise the rows would simply be appended,
        ' and later queries could no longer replace earlier matches.
        t.PrimaryKey = t_PrimaryKeyColumns

        ' This table is a work list of queries to run against t. Each row holds a priority, the
        ' complete SELECT text and a name for the log. Rows are added in source order but run in
        ' ascending Orden. A later query replaces an earlier row with the same key, so a higher
        ' Orden wins.
        Dim tDescuentos As New DataTable
        ' These are the priority values used below. The discount-line queries use 1 for family, 2
        ' for subfamily, 0 or 3 for brand and 4 for article. The old per-customer queries use 11
        ' for family, 12 for subfamily, 10 or 13 for brand and 14 for article. So old per-customer
        ' discounts override discount-line ones, and article-level discounts override broader
        ' ones.
        tDescuentos.Columns.Add("Orden", GetType(Int32))
        ' Each statement joins the discount rows to articles, customers, prices, tipo_iva and
        ' tarifas. It keeps only rows whose fecha_fin is not before today, written as yyyyMMdd;
        ' month 3 becomes Right("03", 2) = "03" and month 11 becomes Right("011", 2) = "11". Line
        ' queries for family, subfamily and brand also require lin_desc.codigo = '01', while line
        ' queries by article do not.
        tDescuentos.Columns.Add("Instruccion", GetType(String))
        ' This is only used in log messages. It does not affect which rows are loaded.
        tDescuentos.Columns.Add("Nombre", GetType(String))


        'Descuentos de cliente
        'Descuentos de cliente de escandallo por familia
        tDescuentos.Rows.Add(1, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.familia=t2.familia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.familia)<>'' AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por familia")

        'Descuentos de cliente de escandallo por familia y talla/color
        tDescuentos.Rows.Add(1, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.familia=t2.familia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.familia)<>'' AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por familia con tallas y colores")

        'Descuentos de cliente de escandallo por subfamilia
        tDescuentos.Rows.Add(2, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.subfamilia=t2.subfamilia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.subfamilia)<>''  AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por subfamilia")

        'Descuentos de cliente de escandallo por subfamilia y talla/color
        tDescuentos.Rows.Add(2, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.subfamilia=t2.subfamilia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.subfamilia)<>'' AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por subfamilia con tallas y colores")
        ' The two brand queries against lin_desc are added only when TieneLineaDescuentoMarca is
        ' True. Without them, brand discount lines never reach t.
        If TieneLineaDescuentoMarca Then
            ' When SubirPrioridadMarca is "True", brand lines get Orden 3. They then run after
            ' family (1) and subfamily (2) and override them, but still yield to article lines
            ' (4). Otherwise Orden 0 makes them run first, so any family, subfamily or article
            ' match replaces them.
            tDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 3, 0), "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                                "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                                "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                                "from [" & Gestion & "].dbo.lin_desc t1 " &
                                "left join [" & Gestion & "].dbo.articulo t2 on t1.marca=t2.marca " &
                                "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                                "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                                "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                                "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                                "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.marca)<>'' AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                                "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini " &
                                "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por marca")

            ' This is the size/colour variant of the brand query. Its WHERE picks articles with
            ' actua_colo=2 and lcolor=1, while the plain query takes the rest. The two queries at
            ' one priority therefore cover different articles, and their relative order does not
            ' change the outcome.
            tDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 3, 0), "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                                "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                                "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                                "from [" & Gestion & "].dbo.lin_desc t1 " &
                                "left join [" & Gestion & "].dbo.articulo t2 on t1.marca=t2.marca " &
                                "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                                "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                                "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                                "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                                "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.marca)<>'' AND t1.codigo='01' and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                                "group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color " &
                                "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por marca con tallas y colores")
        End If

        'Descuentos de cliente de escandallo por articulo
        tDescuentos.Rows.Add(4, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t1.articulo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t1.articulo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.articulo)<>''  and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            " group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por artículo")


        'Descuentos de cliente de escandallo por articulo con tallas y colores
        tDescuentos.Rows.Add(4, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min,coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.lin_desc t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.articulo)<>''  and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            " group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color " &
                            "order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por artículo con tallas y colores")


        'Descuentos de cliente por familia (antiguos)
        tDescuentos.Rows.Add(11, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.familia=t2.familia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.familia)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " " &
                            "order by t1.cliente", "Descuentos de cliente por familia")

        'Descuentos de cliente por familia con colores (antiguos)
        tDescuentos.Rows.Add(11, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.familia=t2.familia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.familia)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color " &
                            "order by t1.cliente", "Descuentos de cliente por familia con tallas y colores")

        'Descuentos de cliente por subfamilia (antiguos)
        tDescuentos.Rows.Add(12, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.subfamilia=t2.subfamilia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.subfamilia)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " " &
                            "order by t1.cliente", "Descuentos de cliente por subfamilia")

        'Descuentos de cliente por subfamilia con tallas y colores (antiguos)
        tDescuentos.Rows.Add(12, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.subfamilia=t2.subfamilia " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.subfamilia)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color " &
                            "order by t1.cliente", "Descuentos de cliente por subfamilia con tallas y colores")
        ' The two old brand queries on descuen are added only when TieneDescuentoMarca is True.
        ' With SubirPrioridadMarca set to "True" they get Orden 13: after family (11) and
        ' subfamily (12), before article (14). Otherwise they get Orden 10 and run first among the
        ' old queries, so any other old discount with the same key replaces them.
        If TieneDescuentoMarca Then
            'Descuentos de cliente por marca (antiguos)
            tDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 13, 10), "select '' as linea,t1.cliente,t2.codigo as articulo," &
                                "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                                "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                                "from [" & Gestion & "].dbo.descuen t1 " &
                                "left join [" & Gestion & "].dbo.articulo t2 on t1.marca=t2.marca " &
                                "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                                "left join [" & Gestion & "].dbo.pvp t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                                "left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo and t5.tarifa=@TarifaTienda " &
                                "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                                "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.marca)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                                "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " " &
                                "order by t1.cliente", "Descuentos de cliente por marca")

            'Descuentos de cliente por marcacon tallas y colores (antiguos)
            tDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 13, 10), "select '' as linea,t1.cliente,t2.codigo as articulo," &
                                "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                                "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                                "from [" & Gestion & "].dbo.descuen t1 " &
                                "left join [" & Gestion & "].dbo.articulo t2 on t1.marca=t2.marca " &
                                "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                                "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa " &
                                "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                                "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                                "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                                "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.marca)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                                "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color " &
                                "order by t1.cliente", "Descuentos de cliente por marcacon tallas y colores")
        End If
        'Descuentos de cliente por artículo (antiguos)
        tDescuentos.Rows.Add(14, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvp t4 on t1.articulo=t4.articulo and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvp t5 on t1.articulo=t5.articulo and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.articulo)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " " &
                            "order by t1.cliente", "Descuentos de cliente por artículo")

        'Descuentos de cliente por artículo con tallas y colores (antiguos)
        tDescuentos.Rows.Add(14, "select '' as linea,t1.cliente,t2.codigo as articulo," &
                            "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & ",coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," &
                            "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color " &
                            "from [" & Gestion & "].dbo.descuen t1 " &
                            "left join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo " &
                            "left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo " &
                            "left join [" & Gestion & "].dbo.pvpcol t4 on t2.codigo=t4.articulo and t1.talla=t4.talla and t1.color=t4.color and t3.tarifa=t4.tarifa " &
                            "left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda " &
                            "left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo " &
                            "left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo " &
                            "where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.articulo)<>'' and t1.cliente in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Day(Now), 2) & "' " &
                            "group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color " &
                            "order by t1.cliente", "Descuentos de cliente por artículo con tallas y colores")


        ' Sorting the default view sets the run order without reordering the rows themselves.
        ' Everything below reads through DefaultView, so the sort must be applied before the loop.
        tDescuentos.DefaultView.Sort = "orden asc"
        ' The loop runs 12 queries when neither brand flag is on and up to 16 when both are. X is
        ' the position in the sorted view, not the Orden value.
        For X = 0 To tDescuentos.DefaultView.Count - 1
            ' Each query gets its own try block, so a failing statement is logged and skipped.
            ' Rows already loaded by earlier queries stay in t.
            Try
                ' The number printed as the discount type is the loop position X, so it changes
                ' when the brand flags change.
                myLog(String.Format("Buscando descuentos tipo {0} ::  ", X) & tDescuentos.DefaultView.Item(X)("nombre"), True, True)
                ' getConexioLliure(0) supplies the connection for every query. A SqlDataAdapter
                ' opens a closed connection for Fill and closes it again afterwards.
                d = New SqlClient.SqlDataAdapter(tDescuentos.DefaultView.Item(X)("Instruccion"), getConexioLliure(0))
                ' Every statement refers to @TarifaTienda in its default-tariff joins, so the same
                ' configured value is bound to each query as a string. A statement without the
                ' parameter would simply ignore it.
                d.SelectCommand.Parameters.AddWithValue("@TarifaTienda", RecuperarValoresConfiguracion("TarifaTienda", False).ToString)
                ' The full SQL text, including the spliced customer and product lists, is written
                ' to the log before execution.
                myLog("Ejecutamos consulta: " & d.SelectCommand.CommandText.ToString, True, True)
                ' CommandTimeout is counted in seconds, so 120000 allows each query to run for
                ' 2000 minutes, about 33 hours.
                d.SelectCommand.CommandTimeout = 120000
                ' Rows are merged into t by primary key. A row whose key already exists overwrites
                ' that row's values, so a higher-priority query replaces a lower one for the same
                ' customer, article, dates, minimum quantity, size, colour and, when enabled,
                ' line.
                d.Fill(t)
                ' This shows the running total in t after the merge, not the number of rows this
                ' query returned. Rows that replaced existing ones do not increase it.
                myLog("Descuentos totales encontrados a aplicar:" & t.Rows.Count, True, True)
            Catch ex As Exception
                ' The full exception text is logged, and the loop goes on to the next query. The
                ' caller therefore receives no sign that a query failed.
                myLog(String.Format("Error en ejecutar la sql del comando {0}. No se pueden añadir estos descuentos a la lista de descuentos. ", X) & ex.ToString, True, True)
            End Try
        Next

        ' The table is returned even if some or all queries failed. In that case it may be partial
        ' or empty, but it always has the columns and primary key defined above.
        Return t

    End Function
#End Region

End Class
