Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Familias, subfamilias, marcas o caracteristicas (Tipo FamiliaEw, SubFamiliaEw, MarcaEw o
    ''' CaracEw) con codigo y nombre, para escoger varias en Form4 (Form1 Button48-51). Los codigos
    ''' son los de los combos de CargarCombosCategorias.
    ''' </summary>
    Public Function CargarVentanaMultiAsignaciones(Tipo) As SqlDataAdapter
        Select Case LCase(Tipo)
            Case "subfamiliaew"
                Return New SqlDataAdapter("select coalesce(t2.codigo,'" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia).Replace("'", "''") & "')+'#@'+t1.codigo as codigo,rtrim(coalesce(t2.nombre,'0-SIN DEFINIR FAMILIA'))+'#'+rtrim(t1.nombre) as nombre from [" & Gestion & "].dbo.subfam t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo order by nombre", getConexioLliure(0))
            Case "marcaew"
                Return New SqlDataAdapter("select codigo,rtrim(nombre) as nombre from [" & Gestion & "].dbo.marcas order by nombre", getConexioLliure(0))
            Case "caracew"
                Return New SqlDataAdapter("select codigo,rtrim(nombre) as nombre from [" & Gestion & "].dbo.carac order by nombre", getConexioLliure(0))
            Case Else
                Return New SqlDataAdapter("select codigo,rtrim(nombre) as nombre from [" & Gestion & "].dbo.familias order by nombre", getConexioLliure(0))
        End Select
    End Function

    ''' <summary>
    ''' Categorias de Icecat importadas (Form1 TreeView3): Id y name.
    ''' </summary>
    Public Function IcecatCategoriasCaracteristicas() As SqlDataAdapter
        Return New SqlDataAdapter("select ID as Id,rtrim(Name) as name from [" & Comunes & "].dbo.IcecatCategories order by Name", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Grupos de caracteristicas de la categoria de Icecat escogida en Form1.TreeView3: Id
    ''' (CategoryFeatureGroup_id) y name.
    ''' </summary>
    Public Function IcecatGroupCategoriasCaracteristicas() As SqlDataAdapter
        Dim cmd As New SqlCommand("select CategoryFeatureGroup_id as Id,rtrim(Name) as name from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup where Category_Id=@categoria order by Name", getConexioLliure(0))
        cmd.Parameters.AddWithValue("@categoria", Val(Form1.TreeView3.SelectedNode.Name))
        Return New SqlDataAdapter(cmd)
    End Function

End Class
