' Fills six combo boxes from the subfamily, family, brand, characteristic and field tables of the
' database named by gestion. Each combo is filled through Cargar_Combo with a union query that
' adds a '##' single-space row, and some combos also get a '#@' blank-value row. Each combo's
' selected value is saved before its reload and assigned back afterwards, so a refresh keeps the
' user's choice. The remaining members write a log entry and return at once.
Imports System.Data.SqlClient
Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD

#Region "Funciones propias de Obnovo_middleDB"

    'Proposito: Carga los valores de los combos de codigos de Familias, Subfamilias del menu de la ventana menu.
    Public Sub CargarCombosCategorias(ByVal ComboBox11 As Object, ByVal ComboBox5 As Object,
                                      ByVal ComboBox7 As Object, ByVal ComboBox8 As Object, ByVal ComboBox49 As Object, ByVal ComboBox52 As Object)


        ' Without a database name every query below would point at an empty bracketed name, so the
        ' method logs and leaves before any combo is touched.
        If gestion = "" Then
            myLog("Error cargando datos en CargarCombosCategorias. [Gestion] no deberia estar vacio. Revise la configuración.", True, True)
            Exit Sub
        End If

        ' Doubling ']' keeps the name inside the bracketed identifier, so a name like Db]X becomes
        ' [Db]]X] in the SQL.
        Dim gestionSql As String = Replace(gestion, "]", "]]")
        ' Takes the first LongitudCodigoFamilia characters of the prefix and doubles single quotes
        ' for the string literal: prefix AB'C with length 3 gives AB' and then AB''.
        Dim prefijoSql As String = Replace(Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia), "'", "''")

        ' Reused by every block to carry one combo's selection across its reload.
        Dim keepValueBeforeClean As String

#Region "Subfamilias"
        ' Codes are built as family code + '#@' + subfamily code, and a subfamily with no matching
        ' family takes the prefix as its family code and the name 0-SIN DEFINIR FAMILIA. The 'top
        ' 1' selects only produce the '##' and '#@' rows when the table has at least one row.
        keepValueBeforeClean = ComboBox11.SelectedValue
        Me.Cargar_Combo(ComboBox11,
                         "select coalesce(t2.codigo,'" + prefijoSql + "')+'#@'+t1.codigo as codigo," +
                         "rtrim(coalesce(t2.nombre,'0-SIN DEFINIR FAMILIA'))+'#'+rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.subfam t1 " +
                         "left join [" + gestionSql + "].dbo.familias t2 on t1.familia=t2.codigo " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.subfam  " +
                         "union select top 1 '#@' as codigo,'...Subfamilia en blanco' as nombre from [" + gestionSql + "].dbo.subfam order by nombre")
        ' VB compares a String with Nothing as if it were "", so an empty previous selection is
        ' not reassigned. And evaluates both sides.
        If ComboBox11.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox11.SelectedValue = keepValueBeforeClean
        End If
#End Region

#Region "Familias"
        ' Families get only the '##' extra row, with no '#@' blank option.
        keepValueBeforeClean = ComboBox5.SelectedValue
        Me.Cargar_Combo(ComboBox5,
                         "select t1.codigo,rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.familias t1 " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.familias order by nombre")
        If ComboBox5.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox5.SelectedValue = keepValueBeforeClean
        End If
#End Region

#Region "Marcas"
        ' Brands get both extra rows, and '#@' is shown as ...Marca en blanco.
        keepValueBeforeClean = ComboBox7.SelectedValue
        Me.Cargar_Combo(ComboBox7,
                         "select t1.codigo,rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.marcas t1 " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.marcas " +
                         "union select top 1 '#@' as codigo,'...Marca en blanco' as nombre from [" + gestionSql + "].dbo.marcas order by nombre")
        If ComboBox7.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox7.SelectedValue = keepValueBeforeClean
        End If
#End Region

#Region "Caracteristicas (temporada)"
        ' Characteristics get both extra rows, and '#@' is shown as ...Característica en blanco.
        keepValueBeforeClean = ComboBox8.SelectedValue
        Me.Cargar_Combo(ComboBox8,
                         "select t1.codigo,rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.carac t1 " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.carac " +
                         "union select top 1 '#@' as codigo,'...Característica en blanco' as nombre from [" + gestionSql + "].dbo.carac order by nombre")
        If ComboBox8.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox8.SelectedValue = keepValueBeforeClean
        End If
#End Region

#Region "Campos Numericos ficha Articulo"
        ' Only mcampos rows with articulo=1 are listed, and the '##' row is also taken from that
        ' filtered set.
        keepValueBeforeClean = ComboBox49.SelectedValue
        Me.Cargar_Combo(ComboBox49,
                         "select t1.codigo,rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.mcampos t1 where articulo=1 " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox49.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox49.SelectedValue = keepValueBeforeClean
        End If
#End Region

#Region "Campos Marcas"
        keepValueBeforeClean = ComboBox52.SelectedValue
        ' Runs the same mcampos query, filtered on articulo=1, as the previous block.
        Me.Cargar_Combo(ComboBox52,
                         "select t1.codigo,rtrim(t1.nombre) as nombre from [" + gestionSql + "].dbo.mcampos t1 where articulo=1 " +
                         "union select top 1 '##' as codigo,' ' as nombre from [" + gestionSql + "].dbo.mcampos where articulo=1 order by nombre")
        If ComboBox52.Items.Count > 0 And keepValueBeforeClean <> Nothing Then
            ComboBox52.SelectedValue = keepValueBeforeClean
        End If
#End Region

    End Sub
    'no implementado
    Public Overloads Sub getStockLotesUbica(ByVal Almacen As Object, ByVal Articulo As Object, ByVal Talla As Object, ByVal Colorart As Object, ByVal Ubica As Object, ByVal Lote As Object, ByVal Unidades As Object, ByVal Fecha As Object, ByVal Primera_Fecha As Object, ByVal tipo As Object)

        myLog("getStockLotesUbica no implementado", True, True)
        Exit Sub
    End Sub
    'no implementado
    Public Sub cleanUpStockLotesUbica()

        myLog("cleanUpStockLotesUbica no implementado", True, True)
        Exit Sub
    End Sub
    'no implementado
    Public Overloads Function getStockLotesUbica() As SqlDataReader

        myLog("getStockLotesUbica no implementado", True, True)
        Exit Function

    End Function
    'no implementado
    Public Overloads Function getPedidosFactura() As SqlDataAdapter
        myLog("getPedidosFactura no implementado", True, True)
        Exit Function
    End Function
#End Region

End Class
