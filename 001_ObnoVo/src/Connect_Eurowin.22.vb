Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Subida de articulos"

    ''' <summary>
    ''' Assembly articles are those with the extra field '#A5' (Artículo Montaje) set to true, as
    ''' prepararTablaArticulosaSubir copies it into the montaje column.
    ''' </summary>
    Private Function articulosMontaje() As String
        Return "select codigo from [" & Gestion & "].dbo.multicam where campo='#A5' and upper(rtrim(ltrim(valor))) in ('TRUE','.T.','T','1')"
    End Function

    ''' <summary>
    ''' The subfamilies the components of the assembly articles belong to: each one is an attribute
    ''' group of the shop, in code order.
    ''' </summary>
    Public Function getERP_montajesDatatable() As SqlDataAdapter
        Return getERPdataAdapter("select t3.codigo as codigosubfamilia,rtrim(t3.nombre) as nombresubfamilia from [" & Gestion & "].dbo.escandal t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo inner join [" & Gestion & "].dbo.subfam t3 on t2.subfamilia=t3.codigo where t1.articulo in (" & articulosMontaje() & ") group by t3.codigo,t3.nombre order by t3.codigo")
    End Function

    ''' <summary>
    ''' The subfamilies of one assembly article's components.
    ''' </summary>
    Public Function getSubfamiliasMontajes(ByVal articulo As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select t3.codigo as codigosubfamilia,rtrim(t3.nombre) as nombresubfamilia from [" & Gestion & "].dbo.escandal t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo inner join [" & Gestion & "].dbo.subfam t3 on t2.subfamilia=t3.codigo where t1.articulo=@articulo group by t3.codigo,t3.nombre order by t3.codigo", "@articulo", Trim(articulo & ""))
    End Function

    ''' <summary>
    ''' The components of the assembly article in one subfamily: the options of that attribute.
    ''' </summary>
    Public Function getAtributosMontajes(ByVal articulo As String, ByVal subfamiliamontajeart As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select t1.componente,rtrim(t2.nombre) as nombre,coalesce(t2.peso,0) as peso,coalesce(t2.StockUltimo,0) as stock,t2.subfamilia from [" & Gestion & "].dbo.escandal t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo where t1.articulo=@articulo and t2.subfamilia=@subfamilia order by t1.componente", "@articulo", Trim(articulo & ""), "@subfamilia", Trim(subfamiliamontajeart & ""))
    End Function

    ''' <summary>
    ''' Writes on each article the id of the shop product whose reference is its code. Articles
    ''' that are not in the shop end with id_product 0.
    ''' </summary>
    Public Sub relacionarIDProductos(DtArticulos As DataTable)
        If RecuperarValoresConfiguracion("NoRelacionarArticulos", False).ToString = "True" Then Exit Sub
        myLog(Now & " Actualizando id_product en articulos")
        If modoConsola = False Then Form1.SyncActionLabel.Text = "Articulos"
        If modoConsola = False Then Form1.SyncProgressBar.Maximum = DtArticulos.Rows.Count
        execERP("update [" & Gestion & "].dbo.articulo set id_product=0 ", 4)
        Dim hecho As Boolean = False
        Try
            If bulkUpdateData(DtArticulos, "Temp_DtArticulos" & Tienda_activa) Then
                hecho = execERP(String.Format("update AA set AA.id_product=T.id_product from [{0}].dbo.articulo AA inner join [{0}].dbo.Temp_DtArticulos{1} T on AA.codigo COLLATE Modern_Spanish_CI_AI=T.reference COLLATE Modern_Spanish_CI_AI", Gestion, Tienda_activa), 4)
            End If
        Catch ex As Exception
            myLog("relacionarIDProductos could not do bulk update" & ex.ToString)
        End Try
        If hecho Then Exit Sub
        ' One by one when the bulk copy could not be made.
        For X = 0 To DtArticulos.Rows.Count - 1
            If PararProceso = True Then Exit Sub
            If modoConsola = False Then Form1.SyncProgressBar.Value = X
            execERPParametros("update [" & Gestion & "].dbo.articulo set id_product=@id where codigo=@codigo", "@id", Val(DtArticulos.Rows(X).Item("id_product").ToString), "@codigo", Trim(DtArticulos.Rows(X).Item("reference").ToString))
        Next
    End Sub

    ''' <summary>
    ''' Writes on each article the shop tax whose ERP code (codigoew) is the article's VAT type.
    ''' </summary>
    Public Sub relacionarTax_id(DtIdTax As DataTable)
        Try
            execERP("update [" & Gestion & "].dbo.articulo set id_tax=0", 4)
            For X = 0 To DtIdTax.Rows.Count - 1
                If PararProceso = True Then Exit Sub
                execERPParametros("update [" & Gestion & "].dbo.articulo set id_tax=@id_tax where tipo_iva=@tipo_iva", "@id_tax", Val(DtIdTax.Rows(X).Item("id_tax").ToString), "@tipo_iva", Trim(DtIdTax.Rows(X).Item("codigoew").ToString))
            Next X
        Catch ex As Exception
            myLog("relacionarTax_id " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the shop category of item (id_category, name_category, level_depth) on the articles the
    ''' category's filter selects. myfilter is the condition EncontrarFiltrados builds from the
    ''' category's families, brands and fields.
    ''' </summary>
    Public Sub set_Article_category(item As System.Data.DataRow, Optional myfilter As String = " 1=1 ")
        execERPParametros("update [" & Gestion & "].dbo.articulo set id_category=@id_category,name_category=@name_category,level_depth=@level_depth where " & myfilter,
                          "@id_category", Val(item("id_category").ToString), "@name_category", item("name_category").ToString, "@level_depth", Val(item("level_depth").ToString))
    End Sub

    ''' <summary>
    ''' Applies one text substitution of the shop (EWPrestaShopTextos) to the names and observations
    ''' of the articles about to be uploaded, in TempPresta of the active shop. '·#·' in a stored
    ''' text stands for a space.
    ''' </summary>
    Public Sub update_textosNuevo(ByVal texto As String)
        Dim nuevo As String = getERPSingleValueParametros("select nuevotexto from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=@tienda and rtrim(texto)=@texto", "@tienda", Tienda_activa, "@texto", Trim(texto & ""))
        Dim buscado As String = Replace(Trim(texto & ""), "·#·", " ")
        If buscado = "" Then Exit Sub
        nuevo = Replace(Trim(nuevo), "·#·", " ")
        execERPParametros("update [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " set nombre=replace(nombre,@texto,@nuevo) where charindex(@texto,nombre)>0", "@texto", buscado, "@nuevo", nuevo)
        execERPParametros("update [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " set observacio=replace(convert(varchar(8000),observacio),@texto,@nuevo) where charindex(@texto,convert(varchar(8000),observacio))>0", "@texto", buscado, "@nuevo", nuevo)
    End Sub

    ''' <summary>
    ''' The barcodes of the article; the first one is the product's EAN.
    ''' </summary>
    Public Function getERP_CodigoBarrasArticulo(ByVal articulo As String) As SqlDataReader
        Return getERPdataParametros("select barras,unidades from [" & Gestion & "].dbo.barras where articulo=@articulo and rtrim(barras)<>'' order by barras", "@articulo", Trim(articulo & ""))
    End Function

    ''' <summary>
    ''' Delivery days of the article's default supplier, "" when it has none.
    ''' </summary>
    Public Function getERP_diasentrega(ByVal articulo As String) As String
        Return getERPSingleValueParametros("select dias_ent from [" & Gestion & "].dbo.proveed where codigo in (select proveedor from [" & Gestion & "].dbo.referpro where predet=1 and articulo=@articulo)", "@articulo", Trim(articulo & ""))
    End Function

#End Region

End Class
