' Fills lookup combos from tables in the databases named by Gestion and Comunes, and maintains a
' stock table keyed by warehouse, article, size, colour, location and lot in the Comunes database.
' cargarComboBox and CargarCombosCategorias both log an error and stop when Gestion is empty.
' Otherwise they build one query per combo that returns a codigo column and a nombre column, and
' pass it to Cargar_Combo. getStockLotesUbica inserts or updates a single stock row, and
' cleanUpStockLotesUbica removes rows left at zero or below. All of the stock SQL is built by
' string concatenation, so every value first passes through EscaparComillas or FormatearUnidades.
Imports System.Data.SqlClient
Imports System.Globalization

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Each parameter is untyped and late-bound. Every combo gets its own query, and none of the
    ''' loads depends on another, so reordering the calls changes nothing.
    ''' </summary>
    Public Sub cargarComboBox(ComboBox1, ComboBox9, ComboBox31, ComboBox14, ComboBox2, ComboBox3, ComboBox4, ComboBox64, ComboBox61, ComboBox62, ComboBox16, ComboBox17, ComboBox18, ComboBox25, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox32, ComboBox42, ComboBox47, ComboBox33, ComboBox34, ComboBox35, ComboBox36, ComboBox38, ComboBox37, ComboBox41, ComboBox15)

        ' Without a database name, every query would reference "[].dbo.…". The method therefore
        ' returns before touching any combo.
        If Gestion = "" Then
            myLog("Error cargando datos en cargarComboBox. [Gestion] no deberia estar vacio. Revise la configuración.", True, True)
            Return
        End If

        Cargar_Combo(ComboBox1, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        ' The "select top 1 … from tarifas" branch adds the two-space "..." placeholder only when
        ' tarifas has at least one row. An empty table leaves the combo empty, and the union also
        ' drops duplicate rows.
        Cargar_Combo(ComboBox9, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox31, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox14, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox2, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen union select top 1 '##' as codigo,'Todos' as nombre from [" & Gestion & "].dbo.almacen order by codigo")
        Cargar_Combo(ComboBox3, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.empresa order by codigo ")
        ' Letters and operators come from the Comunes database, not Gestion.
        Cargar_Combo(ComboBox4, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.letras order by codigo ")
        Cargar_Combo(ComboBox64, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.operario order by codigo ")
        Cargar_Combo(ComboBox61, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        Cargar_Combo(ComboBox62, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        ' These lists are sorted by nombre, and their placeholder uses an empty-string code rather
        ' than two spaces. Callers that test for "no value" must match the exact placeholder code
        ' of each combo.
        Cargar_Combo(ComboBox16, "select rtrim(t1.codigo) as codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox17, "select rtrim(t1.codigo) as codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox18, "select rtrim(t1.codigo) as codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        ' Unlike ComboBox18, this query does not rtrim codigo. Values therefore keep any trailing
        ' padding the column stores.
        Cargar_Combo(ComboBox25, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox19, "select rtrim(t1.codigo) as codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox20, "select rtrim(t1.codigo) as codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva en blanco' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")
        ' This list carries three kinds of rows: the real families, a '##' row with a single-space
        ' name and an empty-code blank row. All are sorted together by nombre.
        Cargar_Combo(ComboBox21, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox22, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox23, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox24, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.carac union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox32, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")
        Cargar_Combo(ComboBox42, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Comunes & "].dbo.colores t1 union select top 1 '' as codigo,'...Sin color' as nombre from [" & Comunes & "].dbo.colores order by nombre")

        Cargar_Combo(ComboBox47, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")

        ' The leading space in ' Todas' takes part in the nombre sort.
        Cargar_Combo(ComboBox33, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox34, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox35, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")

        Cargar_Combo(ComboBox36, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia no establecida' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox38, "select top 1 '  ' as codigo,'... tarifa no establecida' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")

        ' Unlike ComboBox20, the VAT names here are shown as codigo-nombre.
        Cargar_Combo(ComboBox37, "select t1.codigo,t1.codigo+'-'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva no establecido' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")

        Cargar_Combo(ComboBox41, "select top 1 '  ' as codigo,'... proveedor no establecido' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")

        Cargar_Combo(ComboBox15, "select top 1 '  ' as codigo,'... almacén no establecido' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")
    End Sub
    ''' <summary>
    ''' Reloads category combos while keeping each one's current selection. Every combo follows the
    ''' same save, reload and restore sequence.
    ''' </summary>
    Public Sub CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)

        If Gestion = "" Then
            myLog("Error cargando datos en CargarCombosCategorias. [Gestion] no deberia estar vacio. Revise la configuración.", True, True)
            Return
        End If

        ' The selection must be captured before Cargar_Combo repopulates the combo, because
        ' reloading replaces the items it refers to.
        Dim myValue11 As String = ComboBox11.SelectedValue
        ' Each subfamily code is composed as family code + '#@' + subfamily code. For example,
        ' subfamily S1 in family F01 gives "F01#@S1", shown as "FAMILYNAME#SUBNAME". A subfamily
        ' with no matching family gets the first LongitudCodigoFamilia characters of
        ' PrefijoFamiliasSubfamiliasMarcas as its family part, and the blank row '#@' follows the
        ' same pattern with both parts empty.
        Cargar_Combo(ComboBox11, "select coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "')+'#@'+t1.codigo as codigo,rtrim(coalesce(t2.nombre,'0-SIN DEFINIR FAMILIA'))+'#'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.subfam  union select top 1 '#@' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        ' VB compares a String with Nothing as if it were "". Both an unselected combo and an
        ' empty saved code therefore skip the restore, and "And" evaluates both sides either way.
        If ComboBox11.Items.Count > 0 And myValue11 <> Nothing Then
            ComboBox11.SelectedValue = myValue11
        End If

        Dim myValue5 As String = ComboBox5.SelectedValue
        Cargar_Combo(ComboBox5, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        If ComboBox5.Items.Count > 0 And myValue5 <> Nothing Then
            ComboBox5.SelectedValue = myValue5
        End If

        Dim myValue7 As String = ComboBox7.SelectedValue
        ' Here the blank marca row uses '#@' as its code, while the cargarComboBox marca lists use
        ' ''.
        Cargar_Combo(ComboBox7, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '#@' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        If ComboBox7.Items.Count > 0 And myValue7 <> Nothing Then
            ComboBox7.SelectedValue = myValue7
        End If

        Dim myValue8 As String = ComboBox8.SelectedValue
        Cargar_Combo(ComboBox8, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.carac union select top 1 '#@' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        If ComboBox8.Items.Count > 0 And myValue8 <> Nothing Then
            ComboBox8.SelectedValue = myValue8
        End If

        Dim myValue49 As String = ComboBox49.SelectedValue
        ' Only mcampos rows with articulo=1 are listed. ComboBox52 below is filled from the
        ' identical query.
        Cargar_Combo(ComboBox49, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.mcampos t1 where articulo=1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox49.Items.Count > 0 And myValue49 <> Nothing Then
            ComboBox49.SelectedValue = myValue49
        End If

        Dim myValue52 As String = ComboBox52.SelectedValue
        Cargar_Combo(ComboBox52, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.mcampos t1 where articulo=1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox52.Items.Count > 0 And myValue52 <> Nothing Then
            ComboBox52.SelectedValue = myValue52
        End If
    End Sub
    ''' <summary>
    ''' Upserts the row identified by almacen, articulo, talla, color, ubica and lote. It reads
    ''' first to decide between insert and update, then issues a separate write through execERP.
    ''' </summary>
    Public Sub getStockLotesUbica(Almacen, Articulo, Talla, Colorart, Ubica, Lote, Unidades, Fecha, Primera_Fecha, tipo)
        Dim consulta As String = "SELECT * FROM " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] WHERE almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) & "' and ubica='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'"
        Dim rdr As SqlDataReader = getERPdata(consulta, 0)

        ' The reader is closed on both paths before execERP runs, so it is not left open during
        ' the write.
        If Not rdr.HasRows Then
            rdr.Close()
            ' A new row gets grupo '01' and both dates. It takes Unidades exactly as given,
            ' whatever tipo is.
            execERP("insert into " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] (grupo,fecha,primera_fecha,almacen,articulo,talla,color,UBICA,lote,unidades) values ('01','" & EscaparComillas(Fecha) & "','" & EscaparComillas(Primera_Fecha) & "','" & EscaparComillas(Almacen) & "','" & EscaparComillas(Articulo) & "','" & EscaparComillas(Talla) & "','" & EscaparComillas(Colorart) & "','" & EscaparComillas(Ubica) & "','" & EscaparComillas(Lote) & "'," & FormatearUnidades(Unidades) & ")", 4)
        Else
            rdr.Close()
            ' "6-INI" and "7-REG" overwrite the quantity, while any other tipo, including Nothing,
            ' adds to it. For example, with 10 stored, "7-REG" with 4 leaves 4, but another tipo
            ' with -3 leaves 7.
            If tipo = "6-INI" Or tipo = "7-REG" Then
                ' Only unidades and fecha change on update, so primera_fecha keeps the value
                ' written at insert.
                execERP(" update " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] set unidades=" & FormatearUnidades(Unidades) & ", fecha='" & EscaparComillas(Fecha) & "' where  almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) & "' and UBICA='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'", 4)
            Else
                ' The addition happens in SQL ("unidades=unidades+x"), so the stored value is
                ' adjusted rather than recomputed here. A negative Unidades lowers the stock.
                execERP("update " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] set unidades=unidades+" & FormatearUnidades(Unidades) & ", fecha='" & EscaparComillas(Fecha) & "' where  almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) & "' and UBICA='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'", 4)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rows that additive updates push to zero or below stay in the table until this runs.
    ''' </summary>
    Public Sub cleanUpStockLotesUbica()
        execERP("delete " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] where unidades<=0", 4)
    End Sub
    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal. Nothing and DBNull become "".
    ''' </summary>
    Private Function EscaparComillas(valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then
            Return ""
        End If
        ' Doubling quotes keeps the literal closed correctly: O'Neil becomes O''Neil. Non-string
        ' values go through CStr, so dates and numbers take its culture-dependent text form.
        Return CStr(valor).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Turns a quantity into a SQL numeric literal. Strings are parsed with the current culture,
    ''' and the result is printed with a '.' decimal separator. Under a comma-decimal culture, "1,5"
    ''' becomes 1.5 and is written as "1.5".
    ''' </summary>
    Private Function FormatearUnidades(valor As Object) As String
        ' Convert.ToDecimal returns 0 for Nothing, which yields "0". DBNull, text that cannot be
        ' parsed, or values outside the decimal range throw, and the caller's SQL is then never
        ' run.
        Return Convert.ToDecimal(valor, CultureInfo.CurrentCulture).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
