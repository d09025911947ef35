' Fills the form's lookup combo boxes from SQL Server tables in the Gestion and Comunes databases,
' and keeps a per-location, per-lot stock table in Comunes up to date. Every combo is loaded
' through Cargar_Combo, with codigo as the value and nombre as the display text. Many queries add
' marker rows with codes such as '##', '#@', '' or '  ' so the form can offer "all", "blank" or
' "not set" choices. CargarCombosCategorias reloads the category combos without losing what the
' user had picked. Stock rows are inserted or updated one at a time by getStockLotesUbica, and
' cleanUpStockLotesUbica later deletes rows whose units reached zero or below.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports MetroFramework

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Each argument is filled by exactly one query, so the argument order must match the controls
    ''' the caller passes in. Parameters are untyped, so they are late-bound at run time.
    ''' </summary>
    Public Sub cargarComboBox(ComboBox1, ComboBox9, ComboBox31, ComboBox14, ComboBox2, ComboBox3, ComboBox4, ComboBox64, ComboBox61, ComboBox62, ComboBox16, ComboBox17, ComboBox18, ComboBox25, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox32, ComboBox42, ComboBox47, ComboBox33, ComboBox34, ComboBox35, ComboBox36, ComboBox38, ComboBox37, ComboBox41, ComboBox15)

        ' Only this tariff combo, the company, letras and operario combos have no marker row; the
        ' user can only pick real codes.
        Cargar_Combo(ComboBox1, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        ' The marker row comes from "select top 1 ... from tarifas", so it appears only when
        ' tarifas has at least one row; with an empty table the combo is empty. UNION also drops
        ' duplicate rows. Ordering by codigo places the '  ' marker by how blanks compare under
        ' the database collation.
        Cargar_Combo(ComboBox9, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox31, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox14, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        Cargar_Combo(ComboBox2, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen union select top 1 '##' as codigo,'Todos' as nombre from [" & Gestion & "].dbo.almacen order by codigo")
        Cargar_Combo(ComboBox3, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.empresa order by codigo ")
        Cargar_Combo(ComboBox4, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.letras order by codigo ")
        Cargar_Combo(ComboBox64, "select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Comunes & "].dbo.operario order by codigo ")
        ' The two-space code labelled 'Principal' stands for the main language, next to the real
        ' idioma codes.
        Cargar_Combo(ComboBox61, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        Cargar_Combo(ComboBox62, "select top 1 '  ' as codigo,'Principal' as nombre from [" & Gestion & "].dbo.idioma union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.idioma order by codigo ")
        ' These combos sort by nombre, not codigo, so the '...' marker's position depends on how
        ' '.' compares with the real names under the collation. Selecting it yields an empty code.
        Cargar_Combo(ComboBox16, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox17, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox18, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox25, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox19, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox20, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva en blanco' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")
        ' Three kinds of row share one list: real families, '##' with a single-space name, and ''
        ' for a blank family. Callers must tell apart '##' and '' when reading SelectedValue.
        Cargar_Combo(ComboBox21, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox22, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox23, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox24, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.carac union select top 1 '' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        Cargar_Combo(ComboBox32, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")
        ' Colours come from Comunes, not Gestion. The '' code is shown as '...Sin color'.
        Cargar_Combo(ComboBox42, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Comunes & "].dbo.colores t1 union select top 1 '' as codigo,'...Sin color' as nombre from [" & Comunes & "].dbo.colores order by nombre")
        Cargar_Combo(ComboBox47, "select top 1 '  ' as codigo,'...' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")
        ' Same shape as ComboBox21, but the '##' row is labelled ' Todas'. The leading space in
        ' the name affects where it sorts.
        Cargar_Combo(ComboBox33, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.familias union select top 1 '' as codigo,'...Familia en blanco' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox34, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.subfam union select top 1 '' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        Cargar_Combo(ComboBox35, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' Todas' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        Cargar_Combo(ComboBox36, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '' as codigo,'...Familia no establecida' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        Cargar_Combo(ComboBox38, "select top 1 '  ' as codigo,'... tarifa no establecida' as nombre from [" & Gestion & "].dbo.tarifas union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.tarifas order by codigo ")
        ' Unlike ComboBox20, the display text here is prefixed with the code, as in "code-name".
        Cargar_Combo(ComboBox37, "select t1.codigo,t1.codigo+'-'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.tipo_iva t1 union select top 1 '' as codigo,'...Tipo Iva no establecido' as nombre from [" & Gestion & "].dbo.tipo_iva order by nombre")
        Cargar_Combo(ComboBox41, "select top 1 '  ' as codigo,'... proveedor no establecido' as nombre from [" & Gestion & "].dbo.proveed union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.proveed order by codigo ")
        Cargar_Combo(ComboBox15, "select top 1 '  ' as codigo,'... almacén no establecido' as nombre from [" & Gestion & "].dbo.almacen union select codigo,codigo+'-'+rtrim(nombre) as nombre from [" & Gestion & "].dbo.almacen order by codigo ")
    End Sub

    ''' <summary>
    ''' Each combo is reloaded the same way. Its current SelectedValue is saved into cat, the combo
    ''' is refilled, and the old value is put back. A value no longer in the new list is not found.
    ''' </summary>
    Public Sub CargarCombosCategorias(ComboBox11, ComboBox5, ComboBox7, ComboBox8, ComboBox49, ComboBox52)
        Dim cat As String

        'Cargamos los combos de categorias
        'Cargamos el combo de subfamilias
        cat = ComboBox11.SelectedValue
        ' Subfamily values join family and subfamily as family+'#@'+subfam. For example, family
        ' F01 "ROPA" with subfamily S1 "CAMISAS" gives codigo 'F01#@S1' and nombre 'ROPA#CAMISAS'.
        ' The LEFT JOIN keeps subfamilies with no matching family. Those use the first
        ' LongitudCodigoFamilia characters of PrefijoFamiliasSubfamiliasMarcas as the family part,
        ' with the name '0-SIN DEFINIR FAMILIA'. The blank row '#@' has an empty family and
        ' subfamily.
        Cargar_Combo(ComboBox11, "select coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "')+'#@'+t1.codigo as codigo,rtrim(coalesce(t2.nombre,'0-SIN DEFINIR FAMILIA'))+'#'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.subfam  union select top 1 '#@' as codigo,'...Subfamilia en blanco' as nombre from [" & Gestion & "].dbo.subfam order by nombre")
        ' cat is a String, so comparing it with Nothing treats Nothing as "". An empty previous
        ' selection is therefore not restored either. `And` evaluates both sides, but neither side
        ' has effects.
        If ComboBox11.Items.Count > 0 And cat <> Nothing Then ComboBox11.SelectedValue = cat
        'Cargamos el combo de familias
        cat = ComboBox5.SelectedValue
        Cargar_Combo(ComboBox5, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.familias t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.familias order by nombre")
        If ComboBox5.Items.Count > 0 And cat <> Nothing Then ComboBox5.SelectedValue = cat
        'Cargamos el combo de marcas
        cat = ComboBox7.SelectedValue
        Cargar_Combo(ComboBox7, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.marcas t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.marcas union select top 1 '#@' as codigo,'...Marca en blanco' as nombre from [" & Gestion & "].dbo.marcas order by nombre")
        If ComboBox7.Items.Count > 0 And cat <> Nothing Then ComboBox7.SelectedValue = cat
        'Cargamos el combo de Carac1
        cat = ComboBox8.SelectedValue
        Cargar_Combo(ComboBox8, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.carac t1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.carac union select top 1 '#@' as codigo,'...Característica en blanco' as nombre from [" & Gestion & "].dbo.carac order by nombre")
        If ComboBox8.Items.Count > 0 And cat <> Nothing Then ComboBox8.SelectedValue = cat
        'Cargamos el combo de Material
        cat = ComboBox49.SelectedValue
        ' Both this combo and ComboBox52 list the same rows from mcampos where articulo=1, plus a
        ' '##' row with a blank name.
        Cargar_Combo(ComboBox49, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.mcampos t1 where articulo=1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox49.Items.Count > 0 And cat <> Nothing Then ComboBox49.SelectedValue = cat
        'Cargamos el combo de Estacion
        cat = ComboBox52.SelectedValue
        Cargar_Combo(ComboBox52, "select t1.codigo,rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.mcampos t1 where articulo=1 union select top 1 '##' as codigo,' ' as nombre from [" & Gestion & "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox52.Items.Count > 0 And cat <> Nothing Then ComboBox52.SelectedValue = cat

    End Sub

    ''' <summary>
    ''' Despite the name, nothing is returned. It upserts the row keyed by warehouse, article, size,
    ''' colour, location and lot. Whether units are replaced or added depends on tipo.
    ''' </summary>
    Public Sub getStockLotesUbica(Almacen, Articulo, Talla, Colorart, Ubica, Lote, Unidades, Fecha, Primera_Fecha, tipo)
        Dim sSQL As String

        ' Every text key goes through EscaparComillas, so quotes inside values stay within their
        ' SQL literals.
        sSQL = "SELECT * FROM " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] WHERE almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) _
                & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) & "' and ubica='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'"
        Dim RdLotes As SqlDataReader = getERPdata(sSQL, 0)
        ' No matching row means a new one is inserted with grupo '01' and both dates. Unidades is
        ' concatenated unquoted, so its string form has to be a valid SQL number.
        If Not RdLotes.HasRows Then
            RdLotes.Close()
            execERP("insert into " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] (grupo,fecha,primera_fecha,almacen,articulo,talla,color,UBICA,lote,unidades) values ('01','" & EscaparComillas(Fecha) & "','" & EscaparComillas(Primera_Fecha) & "','" & EscaparComillas(Almacen) & "','" & EscaparComillas(Articulo) _
                    & "','" & EscaparComillas(Talla) & "','" & EscaparComillas(Colorart) & "','" & EscaparComillas(Ubica) & "','" & EscaparComillas(Lote) & "'," & Unidades & ")", 4)
        Else
            ' The reader is closed on both branches before any write runs, so it is not left open
            ' during execERP.
            RdLotes.Close()
            ' For "6-INI" and "7-REG" the units are overwritten. With 5 stored and Unidades 3, the
            ' row ends at 3. The date is updated in either case, but primera_fecha is only set on
            ' insert.
            If tipo = "6-INI" Or tipo = "7-REG" Then
                execERP(" update " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] set unidades=" & Unidades & ", fecha='" & EscaparComillas(Fecha) _
                  & "' where  almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) _
                  & "' and UBICA='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'", 4)
            Else
                ' For any other tipo the units are added. With 5 stored and Unidades 3 the row
                ' becomes 8, and with Unidades -5 it becomes 0. Zero or negative rows stay until
                ' cleanUpStockLotesUbica runs.
                execERP("update " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] set unidades=unidades+" & Unidades & ", fecha='" & EscaparComillas(Fecha) _
                  & "' where  almacen='" & EscaparComillas(Almacen) & "' and ARTICULO='" & EscaparComillas(Articulo) & "' and talla='" & EscaparComillas(Talla) & "' and color='" & EscaparComillas(Colorart) _
                  & "' and UBICA='" & EscaparComillas(Ubica) & "' and lote='" & EscaparComillas(Lote) & "'", 4)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The delete also removes negative totals, not only exact zeros. It is table-wide, not limited
    ''' to one warehouse or article.
    ''' </summary>
    Public Sub cleanUpStockLotesUbica()
        ' elimina los registros que ha quedado a cero después de algún proceso
        execERP("delete " & Comunes & ".[dbo].[EW-Prestashop_StockLotesUbica] where unidades<=0", 4)
    End Sub

    ''' <summary>
    ''' Shared and private, so only this class uses it to build SQL literals.
    ''' </summary>
    Private Shared Function EscaparComillas(valor As Object) As String
        ' Concatenating with "" turns Nothing into an empty string and any other value into its
        ' text. Each single quote is then doubled, so O'Neil becomes O''Neil.
        Return Replace(valor & "", "'", "''")
    End Function
End Class
