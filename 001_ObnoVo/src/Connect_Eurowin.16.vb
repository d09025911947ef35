Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' Builds one DataTable of current discount prices for the given web clients and products by
    ''' running a series of SQL queries against the management database named by Gestion and merging
    ''' their rows into it. The queries are first stored with an order number in a second table.
    ''' They cover discount lines (lin_desc) and per-client discounts (descuen), matched by family,
    ''' subfamily, brand and article, and each comes as a plain-price version and a size-and-colour
    ''' version. They then run in ascending order and fill the result table, whose primary key makes
    ''' a later row with the same key overwrite an earlier one, so higher-ordered discounts win. The
    ''' SubirGruposLineas and SubirPrioridadMarca settings and the TieneLineaDescuentoMarca,
    ''' TieneDescuentoMarca and TieneDescuentoUniMin flags change the key, the SQL text and which
    ''' queries run, while ListaClientesWeb and ListaProductosWeb are pasted straight into SQL IN
    ''' lists and so must already be comma-separated SQL values.
    ''' </summary>
    Public Function getERP_tablaDescuentosCliente(ListaClientesWeb, ListaProductosWeb) As DataTable

        ' Declared once and replaced on each pass of the loop below, so there is one adapter per
        ' query.
        Dim adaptador1 As SqlClient.SqlDataAdapter

        ' Result table that every query fills; its column names match the SQL aliases apart from
        ' case, so Fill can place each value by name without explicit mappings.
        Dim TablaDescuentosCliente As New DataTable
        ' Line code from lin_desc (t1.codigo) for line discounts; the per-client queries always
        ' return '' here.
        TablaDescuentosCliente.Columns.Add("Linea", GetType(String))
        ' Client code; the line queries return '' instead when SubirGruposLineas is "True",
        ' because they then aggregate all clients of a line into one row.
        TablaDescuentosCliente.Columns.Add("Cliente", GetType(String))
        ' Article code taken from the articulo row the discount matched, so a family, subfamily or
        ' brand discount expands into one row per matching article in ListaProductosWeb.
        TablaDescuentosCliente.Columns.Add("Articulo", GetType(String))
        ' Highest price of the article in the client's own tarifa (t3.tarifa), or 0 when the
        ' article has no price in that tarifa.
        TablaDescuentosCliente.Columns.Add("Precio_Tarifa_cliente", GetType(Decimal))
        ' Highest price of the article in the tarifa given by the TarifaTienda setting, or 0 when
        ' the article has no price there.
        TablaDescuentosCliente.Columns.Add("Precio_Tarifa_Predeterminada", GetType(Decimal))
        ' Fecha_in and Fecha_fin are the discount's validity dates; the queries load only rows
        ' whose Fecha_fin is today or later and do not filter on Fecha_in.
        TablaDescuentosCliente.Columns.Add("Fecha_in", GetType(Date))
        TablaDescuentosCliente.Columns.Add("Fecha_fin", GetType(Date))
        ' Minimum units: uni_ini for line discounts, and for client discounts either uni_min or a
        ' constant 0, depending on TieneDescuentoUniMin.
        TablaDescuentosCliente.Columns.Add("Uni_Min", GetType(Double))
        ' Fixed discount price stored on the discount row, or 0 when it is null.
        TablaDescuentosCliente.Columns.Add("Precio_Descuento", GetType(Decimal))
        ' Combined discount stored as a fraction, not a percentage, built from the two stacked
        ' discount percentages of the source row.
        TablaDescuentosCliente.Columns.Add("Dto", GetType(Decimal))
        ' VAT rate of the article's tipo_iva, or 0 when the article has no matching VAT type.
        TablaDescuentosCliente.Columns.Add("Iva", GetType(Decimal))
        ' Tarifa code of the client; when several clients are grouped together the highest code is
        ' kept.
        TablaDescuentosCliente.Columns.Add("Tarifa", GetType(String))
        ' Taken from tarifas.iva_inc for the client's tarifa, or 0 when that tarifa is not found.
        TablaDescuentosCliente.Columns.Add("Iva_Inc_Tarifa_Cliente", GetType(Boolean))
        ' Taken from tarifas.iva_inc for the shop tarifa, or 0 when the article has no price in
        ' it.
        TablaDescuentosCliente.Columns.Add("Iva_Inc_Tarifa_Predeterminada", GetType(Boolean))
        ' Every query here selects 0 for id_product, so all rows this method produces carry 0.
        TablaDescuentosCliente.Columns.Add("id_product", GetType(Decimal))
        'propiedades para filtrar tall y color
        TablaDescuentosCliente.Columns.Add("Talla", GetType(String))
        ' Talla and Color are '' for articles priced without variants, and otherwise hold the
        ' trimmed pvpcol size and colour, which makes each variant its own key.
        TablaDescuentosCliente.Columns.Add("Color", GetType(String))

        ' keys(6) declares indices 0 to 6, which gives seven key columns.
        Dim keys(6) As DataColumn
        ' The key combines client, article, validity dates, minimum units, size and colour, so two
        ' query rows that agree on all of these count as the same discount.
        keys(0) = TablaDescuentosCliente.Columns("Cliente")
        keys(1) = TablaDescuentosCliente.Columns("Articulo")
        keys(2) = TablaDescuentosCliente.Columns("Fecha_in")
        keys(3) = TablaDescuentosCliente.Columns("Fecha_fin")
        keys(4) = TablaDescuentosCliente.Columns("Uni_Min")
        keys(5) = TablaDescuentosCliente.Columns("Talla")
        keys(6) = TablaDescuentosCliente.Columns("Color")

        ' The setting is compared through its string form with "True". The same test is repeated
        ' inside every line query text, so the key and the SQL only stay in step if the setting
        ' does not change while this method runs.
        If RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True" Then
            ' keys.Length is 7 at this point, so the ReDim widens the array to indices 0 to 7 and
            ' Preserve keeps the seven columns already set.
            ReDim Preserve keys(keys.Length)
            ' In this mode the line queries return '' as cliente and group without t3.codigo,
            ' which collapses all clients of a line into one row per line and takes max(t3.tarifa)
            ' and max(t4.pvp) across them. Adding Linea to the key keeps rows from different lines
            ' for the same article, dates, quantity, size and colour apart instead of letting them
            ' overwrite each other.
            keys(7) = TablaDescuentosCliente.Columns("linea")
        End If

        ' Assigning PrimaryKey makes the key columns reject DBNull and duplicate combinations, and
        ' it is what turns each Fill below into an insert-or-replace.
        TablaDescuentosCliente.PrimaryKey = keys

        ' List of queries to run, built up first and executed afterwards in Orden sequence.
        Dim TablaInstruccionesDescuentos As New DataTable
        ' Orden is the run position: higher numbers run later and win when their rows clash on the
        ' key.
        TablaInstruccionesDescuentos.Columns.Add("Orden", GetType(Integer))
        ' Complete SQL text of the query, with only @TarifaTienda left as a parameter.
        TablaInstruccionesDescuentos.Columns.Add("Instruccion", GetType(String))
        ' Label shown in the status bar while the query runs.
        TablaInstruccionesDescuentos.Columns.Add("Nombre", GetType(String))

        '------------------------------------------------------------------------------------------
        '-----------------------------Descuentos de Cliente por Linea ------------------------------
        '------------------------------------------------------------------------------------------
        'Agrupamos los descuentos de linea de cliente y el pvp de la linea de descuento
        'porque car ocasionar lineas de descuento duplicadas en caso de q haya dos lineas con el mismo clinet id y la misma familia es mas eficaz
        '------------------------------------------------------------------------------------------
        'familia
        TablaInstruccionesDescuentos.Rows.Add(1, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                            & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                            & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                            & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                            & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                            & "t1.familia=t2.familia left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvp t4 " _
                                            & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                            & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                            & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.familia)<>'' and " _
                                            & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                            & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por familia")


        ' Each query follows one shape. It starts from the discount table t1 and reaches articles
        ' (t2) through the column it targets, then clients (t3) through LIN_DES, the client tarifa
        ' price (t4), the shop tarifa price (t5), the VAT type (t6) and both tarifas' VAT flags
        ' (t7, t8). Because the WHERE clause filters on t2 and t3 columns, rows where those joins
        ' found nothing are dropped despite the left joins. This variant is for articles with
        ' actua_colo=2 and lcolor=1 and reads pvpcol per size and colour. The plain query above
        ' rejects exactly that combination, so an article never appears in both.
        TablaInstruccionesDescuentos.Rows.Add(1, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                            & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                            & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                            & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                            & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                            & "t1.familia=t2.familia left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvpcol t4 " _
                                            & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                            & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.familia)<>'' and " _
                                            & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                            & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por familia con tallas y colores")


        'subfamilia
        TablaInstruccionesDescuentos.Rows.Add(2, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.subfamilia=t2.subfamilia left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.subfamilia)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por subfamilia")


        ' The fecha_fin filter compares against today written as yyyymmdd, where Right("0" &
        ' Month(Now()), 2) pads month 3 to "03" and trims "011" to "11" for month 11. Like every
        ' line query, this one groups by line code, article, both dates and uni_ini, plus size and
        ' colour in this variant and plus client unless SubirGruposLineas is "True". Its ORDER BY
        ' only affects arrival order, not which row wins.
        TablaInstruccionesDescuentos.Rows.Add(2, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.subfamilia=t2.subfamilia left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.subfamilia)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por subfamilia con tallas y colores")


        'marca
        If TieneLineaDescuentoMarca Then

            ' Brand line discounts get Orden 3 when SubirPrioridadMarca is "True", which places
            ' them after subfamily (2) and before article (4). Otherwise they get 0, so they run
            ' first and any family, subfamily or article line row with the same key overwrites
            ' them. The whole brand pair is added only when TieneLineaDescuentoMarca is set.
            TablaInstruccionesDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 3, 0), "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.marca=t2.marca left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.marca)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por marca")


            ' dto merges the two stacked percentages into one fraction. With Dto1 = 10 and Dto2 =
            ' 5 it is 1 - 0.90 * 0.95 = 0.145, a 14.5% total discount. When several t1 rows fall
            ' into one group, min() keeps the smallest combined discount while max(t1.pvp) keeps
            ' the highest fixed price, and coalesce turns a missing price into 0.
            TablaInstruccionesDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 3, 0), "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.marca=t2.marca left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.marca)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por marca con tallas y colores")

        End If

        'Articulo
        TablaInstruccionesDescuentos.Rows.Add(4, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.articulo=t2.codigo left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t1.articulo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t1.articulo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.articulo)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por artículo")


        ' Article line discounts filter t1.articulo, not t2.codigo, against ListaProductosWeb.
        ' With Orden 4 they run after every other line query, so a line that names the article
        ' directly overrides a family, subfamily or brand line that produced the same key.
        TablaInstruccionesDescuentos.Rows.Add(4, "select t1.codigo as linea," & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "''", "t3.codigo") & " as cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin,t1.uni_ini as uni_min," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.lin_desc t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.articulo=t2.codigo left join [" & Gestion & "].dbo.clientes t3 on t1.codigo=t3.LIN_DES left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.articulo)<>'' and " _
                                             & "t3.codigo in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & ",t2.codigo,t1.fecha_in,t1.fecha_fin,t1.uni_ini,t4.talla,t4.color order by t1.codigo" & IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", "", ",t3.codigo") & "", "Lineas de descuento por artículo con tallas y colores")

        '------------------------------------------------------------------------------------------
        '-----------------------------Descuentos de Cliente por Cliente Individual ----------------
        '------------------------------------------------------------------------------------------
        TablaInstruccionesDescuentos.Rows.Add(11, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.familia=t2.familia left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.familia)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " order by t1.cliente", "Descuentos de cliente por familia")

        ' Per-client discounts come from descuen, are joined to clients on t1.cliente directly and
        ' are returned with Linea ''. Their Orden values (10 to 14) are above every line query.
        ' When SubirGruposLineas is not "True", a client row with the same client, article, dates,
        ' quantity, size and colour therefore replaces the line row. When it is "True", line rows
        ' carry Cliente '' with a line code while client rows carry the opposite, so their keys
        ' differ and both remain.
        TablaInstruccionesDescuentos.Rows.Add(11, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.familia=t2.familia left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.familia)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color order by t1.cliente", "Descuentos de cliente por familia con tallas y colores")

        ' When TieneDescuentoUniMin is false, uni_min is a constant 0 and t1.uni_min is neither
        ' read nor grouped, so all rows of one client, article and date range collapse into a
        ' single result row. When it is true, each t1.uni_min value gets its own group and its own
        ' key.
        TablaInstruccionesDescuentos.Rows.Add(12, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.subfamilia=t2.subfamilia left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.subfamilia)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " order by t1.cliente", "Descuentos de cliente por subfamilia")


        ' Orden 12 puts client subfamily discounts after client family (11), after client brand
        ' when that brand pair has Orden 10, and before client article (14).
        TablaInstruccionesDescuentos.Rows.Add(12, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.subfamilia=t2.subfamilia left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.subfamilia)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color order by t1.cliente", "Descuentos de cliente por subfamilia con tallas y colores")


        'marca
        If TieneDescuentoMarca Then

            ' Client brand discounts get 13 when SubirPrioridadMarca is "True", which places them
            ' between subfamily (12) and article (14). Otherwise they get 10 and run before every
            ' other client query, so client family and subfamily rows with the same key override
            ' them. The pair is added only when TieneDescuentoMarca is set.
            TablaInstruccionesDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 13, 10), "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                   & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                   & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                   & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                   & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                   & "t1.marca=t2.marca left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvp t4 " _
                                   & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t2.codigo=t5.articulo " _
                                   & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                   & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.marca)<>'' and " _
                                   & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                   & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " order by t1.cliente", "Descuentos de cliente por marca")

            ' In the size-and-colour queries t5 is matched on t4's article, size and colour, so
            ' the shop price belongs to the same variant. Where no t4 row exists, t5 has nothing
            ' to join to and Precio_Tarifa_Predeterminada coalesces to 0.
            TablaInstruccionesDescuentos.Rows.Add(IIf(RecuperarValoresConfiguracion("SubirPrioridadMarca", False).ToString = "True", 13, 10), "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                   & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                   & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                   & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                   & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                   & "t1.marca=t2.marca left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvpcol t4 " _
                                   & "on t2.codigo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                   & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.marca)<>'' and " _
                                   & "t1.cliente in (" & ListaClientesWeb & ") and t2.codigo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                   & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color order by t1.cliente", "Descuentos de cliente por marcacon tallas y colores")

        End If

        'Articulo
        TablaInstruccionesDescuentos.Rows.Add(14, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,'' as talla,'' as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.articulo=t2.codigo left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvp t4 " _
                                             & "on t1.articulo=t4.articulo and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvp t5 on t1.articulo=t5.articulo " _
                                             & "and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where (not t2.actua_colo=2 or coalesce(t2.lcolor,0)=0) and rtrim(t1.articulo)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & " order by t1.cliente", "Descuentos de cliente por artículo")


        ' Unlike the other size-and-colour queries, this one also matches t4 on t1.talla and
        ' t1.color, so only the variant named on the client discount picks up the client tarifa
        ' price. If no pvpcol row matches, Talla and Color come back as '' and both prices as 0.
        TablaInstruccionesDescuentos.Rows.Add(14, "select '' as linea,t1.cliente,t2.codigo as articulo," _
                                             & "coalesce(max(t4.pvp),0) as precio_tarifa_cliente,coalesce(max(t5.pvp),0) as precio_tarifa_predeterminada,t1.fecha_in,t1.fecha_fin," & IIf(TieneDescuentoUniMin, "t1.uni_min", "0 as uni_min") & "," _
                                             & "coalesce(max(t1.pvp),0) as precio_descuento,min(1-(1-t1.Dto1/100) * (1-t1.Dto2/100)) as dto,max(coalesce(t6.iva,0)) as iva,max(t3.tarifa) as tarifa," _
                                             & "max(coalesce(t7.iva_inc,0)) as iva_inc_tarifa_cliente,max(coalesce(t8.iva_inc,0)) as iva_inc_tarifa_predeterminada,0 as id_product,rtrim(coalesce(t4.talla,'')) as talla,rtrim(coalesce(t4.color,'')) as color" _
                                             & " from [" & Gestion & "].dbo.descuen t1 left join [" & Gestion & "].dbo.articulo t2 on " _
                                             & "t1.articulo=t2.codigo left join [" & Gestion & "].dbo.clientes t3 on t1.cliente=t3.codigo left join [" & Gestion & "].dbo.pvpcol t4 " _
                                             & "on t2.codigo=t4.articulo and t1.talla=t4.talla and t1.color=t4.color and t3.tarifa=t4.tarifa left join [" & Gestion & "].dbo.pvpcol t5 on t4.articulo=t5.articulo and t4.talla=t5.talla and t4.color=t5.color and t5.tarifa=@TarifaTienda left join [" & Gestion & "].dbo.tipo_iva t6 on t2.tipo_iva=t6.codigo " _
                                             & "left join [" & Gestion & "].dbo.tarifas t7 on t3.tarifa=t7.codigo left join [" & Gestion & "].dbo.tarifas t8 on t5.tarifa=t8.codigo where t2.actua_colo=2 and coalesce(t2.lcolor,0)=1 and rtrim(t1.articulo)<>'' and " _
                                             & "t1.cliente in (" & ListaClientesWeb & ") and t1.articulo in (" & ListaProductosWeb & ") and t1.fecha_fin>='" _
                                             & Year(Now()) & Right("0" & Month(Now()), 2) & Right("0" & Day(Now()), 2) & "' group by t1.cliente,t2.codigo,t1.fecha_in,t1.fecha_fin" & IIf(TieneDescuentoUniMin, ",t1.uni_min", "") & ",t4.talla,t4.color order by t1.cliente", "Descuentos de cliente por artículo con tallas y colores")

        ' Sorting by Orden fixes the run order that sets priority, because later queries overwrite
        ' earlier rows with the same key during Fill. Queries that share an Orden are a plain and
        ' a size-and-colour pair whose article sets never overlap, so their order relative to each
        ' other does not change the result.
        TablaInstruccionesDescuentos.DefaultView.Sort = "orden asc"

        ' X walks the sorted view; the underlying rows stay in the order they were added.
        For X = 0 To TablaInstruccionesDescuentos.DefaultView.Count() - 1

            ' Only outside console mode is there a form label to update.
            If (modoConsola = False) Then
                ' Shows the query's Nombre so the user can see which discount source is loading.
                Form1.SyncStatusLabel.Text = TablaInstruccionesDescuentos.DefaultView(X)("nombre")
            End If

            ' A new adapter is built for each query on the connection returned by
            ' getConexioLliure(0).
            adaptador1 = New SqlClient.SqlDataAdapter(TablaInstruccionesDescuentos.DefaultView(X)("Instruccion"), getConexioLliure(0))
            ' @TarifaTienda is the only bound parameter. Every query uses it to select the shop
            ' tarifa prices (t5) that feed Precio_Tarifa_Predeterminada, and its value is the
            ' TarifaTienda setting as a string.
            adaptador1.SelectCommand.Parameters.AddWithValue("@TarifaTienda", RecuperarValoresConfiguracion("TarifaTienda", False).ToString)

            ' Logs the complete SQL text before it runs.
            myLog("ejecutamos " & adaptador1.SelectCommand.CommandText, True, True)

            ' SqlCommand.CommandTimeout is counted in seconds.
            adaptador1.SelectCommand.CommandTimeout() = 120000
            ' Fill places each returned column by name. Because the table has a primary key, a row
            ' whose key matches an existing row replaces that row's values instead of being added,
            ' and this is what lets later queries override earlier ones.
            adaptador1.Fill(TablaDescuentosCliente)

            ' Lets the application process pending messages between queries, so the label change
            ' is painted and the window stays responsive during long runs.
            Application.DoEvents()

        Next

        ' The returned table holds one row per key value, carrying the values of the last query
        ' that produced that key.
        Return TablaDescuentosCliente

    End Function

End Class
