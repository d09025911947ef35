Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Stock y precios"

    ''' <summary>
    ''' Pone a 0 el stock calculado de articulos y de tallas y colores antes de recalcularlo.
    ''' </summary>
    Sub empty_StockValues()
        execERP("update [" & Gestion & "].dbo.articulo set StockUltimo=0 ", 4)
        execERP("update [" & Gestion & "].dbo.pvpcol set StockUltimo=0 ", 4)
    End Sub

    ''' <summary>
    ''' Tarifas que se suben a la tienda: la de la tienda (predet=1) y, con SubirTarifas, las demas
    ''' que no estan en TarifasExcluir (predet=0). Columnas predet, codigo, nombre, iva_inc.
    ''' </summary>
    Public Function getERP_tarifasDatatable() As SqlDataAdapter
        Dim excluir As String = "," & Replace(Replace(RecuperarValoresConfiguracion("TarifasExcluir", False).ToString, "'", ""), " ", "") & ","
        Return getERPdataAdapterParametros("select case when codigo=@tienda then 1 else 0 end as predet,codigo,nombre,iva_inc from [" & Gestion & "].dbo.tarifas " &
                            "where codigo=@tienda or (@subir='True' and charindex(','+rtrim(codigo)+',',@excluir)=0) order by codigo",
                            "@tienda", RecuperarValoresConfiguracion("TarifaTienda", False).ToString, "@subir", RecuperarValoresConfiguracion("SubirTarifas", False).ToString, "@excluir", excluir)
    End Function

    ''' <summary>
    ''' Tarifas (tipo 1) y, con SubirGruposLineas, grupos de lineas de descuento (tipo 2) que se
    ''' crean como grupos de clientes de la tienda.
    ''' </summary>
    Public Function getERP_tarifas() As SqlDataReader
        Dim excluir As String = "," & Replace(Replace(RecuperarValoresConfiguracion("TarifasExcluir", False).ToString, "'", ""), " ", "") & ","
        Dim todas As Boolean = RecuperarValoresConfiguracion("SubirTarifas", False).ToString = "True" And RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString = "False"
        Return getERPdataParametros("select 1 as tipo,codigo,nombre,iva_inc from [" & Gestion & "].dbo.tarifas where " &
                                  IIf(todas, "charindex(','+rtrim(codigo)+',',@excluir)=0", "codigo=@tienda") &
                                  IIf(RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True", " union select 2 as tipo,codigo,nombre,convert(bit,0) as iva_inc from [" & Gestion & "].dbo.lineas", "") &
                                  " order by tipo,codigo", "@excluir", excluir, "@tienda", RecuperarValoresConfiguracion("TarifaTienda", False).ToString)
    End Function

    ''' <summary>
    ''' Tipos de IVA que usan articulos o clientes (los impuestos de la tienda).
    ''' </summary>
    Public Function getERP_tipo_iva() As SqlDataReader
        Return getERPdata("select * from [" & Gestion & "].dbo.tipo_iva where codigo in (select distinct(tipo_iva) from [" & Gestion & "].dbo.articulo) or codigo in (select distinct(tipo_iva) from [" & Gestion & "].dbo.clientes) order by codigo", 0)
    End Function

#End Region

#Region "Sincronizacion de articulos"

    ''' <summary>
    ''' Codigos de barras del articulo, primero los de longitud EAN.
    ''' </summary>
    Public Function getERP_CodigoBarrasArticulo(ByVal articulo As String) As SqlDataReader
        Return getERPdataParametros("select replace(barras,' ','') as barras,unidades from [" & Gestion & "].dbo.barras where articulo=@articulo and rtrim(barras)<>'' order by case when len(rtrim(barras)) in (12,13) then 0 else 1 end,barras", "@articulo", articulo & "")
    End Function

    ''' <summary>
    ''' Dias de entrega del proveedor predeterminado del articulo (o del primero si no hay
    ''' predeterminado); "" si no tiene proveedor.
    ''' </summary>
    Public Function getERP_diasentrega(ByVal articulo As String) As String
        Return getERPSingleValueParametros("select top 1 coalesce(t2.dias_ent,0) from [" & Gestion & "].dbo.referpro t1 inner join [" & Gestion & "].dbo.proveed t2 on t1.proveedor=t2.codigo where t1.articulo=@articulo order by t1.predet desc", "@articulo", articulo & "")
    End Function

    Public Function getERP_foto(ByVal marca As String) As SqlDataReader
        Return getERPdataParametros("select foto as imagen from [" & Gestion & "].dbo.marcas where not ltrim(foto)='' and codigo=@marca", "@marca", marca & "")
    End Function

    ''' <summary>
    ''' Tras asignar las categorias: los componentes de packs sin categoria van a la de packs y los
    ''' articulos sin marca a la marca por defecto.
    ''' </summary>
    Sub GetERP_AsignamosCategoriaProd()
        execERPParametros("update [" & Gestion & "].dbo.articulo set id_category=@categoria,name_category='Componentes packs' where desglose=1 and coalesce(id_category,0)=0 and codigo in (select componente from [" & Gestion & "].dbo.escandal) ", "@categoria", Val(CategoriaPacks))
        execERPParametros("update [" & Gestion & "].dbo.articulo set marca=@marca where rtrim(marca)=''", "@marca", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca))
        execERP("update [" & Gestion & "].dbo.marcas set nombre='Sin definir' where rtrim(nombre)=''", 4)
    End Sub

    ''' <summary>
    ''' Asigna la categoria de la tienda a los articulos que cumplen su filtro (condicion sobre
    ''' articulo sin alias). Las categorias llegan de menos a mas profundas, asi que cada articulo se
    ''' queda con la mas profunda que lo incluye.
    ''' </summary>
    Sub set_Article_category(item As System.Data.DataRow, Optional myfilter As String = " 1=1 ")
        If Trim(myfilter) = "" Then myfilter = " 1=1 "
        execERPParametros("update [" & Gestion & "].dbo.articulo set id_category=@id,name_category=@nombre,level_depth=@nivel where " & myfilter,
                          "@id", Val(item("id_category").ToString), "@nombre", Left(item("name_category").ToString, 128), "@nivel", Val(item("level_depth").ToString))
    End Sub

    ''' <summary>
    ''' Sustituye un texto de la tabla de textos de la tienda por su nuevo texto en el nombre y la
    ''' observacion de los articulos que se van a subir ("·#·" es un espacio).
    ''' </summary>
    Public Sub update_textosNuevo(ByVal texto As String)
        Dim nuevo As String = getERPSingleValueParametros("select top 1 nuevotexto from [" & Comunes & "].dbo.EWPrestaShopTextos where abs(coalesce(NumTienda,0))=@tienda and rtrim(texto)=@texto order by id", "@tienda", Tienda_activa, "@texto", Trim(texto))
        Dim buscado As String = Replace(Trim(texto), "·#·", " ")
        If buscado = "" Then Exit Sub
        nuevo = Replace(Trim(nuevo), "·#·", " ")
        execERPParametros("update [" & Gestion & "].dbo.TempPresta" & Tienda_activa & " set nombre=replace(nombre,@texto,@nuevo),observacio=replace(convert(varchar(max),observacio),@texto,@nuevo) where charindex(@texto,nombre)>0 or charindex(@texto,convert(varchar(max),observacio))>0", "@texto", buscado, "@nuevo", nuevo)
    End Sub

#End Region

#Region "Montajes (escandallos por subfamilias)"

    ''' <summary>
    ''' Subfamilias de los componentes de los articulos de montaje (campo adicional #A5): cada una
    ''' es un grupo de atributos de la tienda.
    ''' </summary>
    Public Function getERP_montajesDatatable() As SqlDataAdapter
        Return New SqlDataAdapter("select t3.codigo as codigosubfamilia,max(rtrim(t3.nombre)) as nombresubfamilia from [" & Gestion & "].dbo.escandal t1 " &
                                  "inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo inner join [" & Gestion & "].dbo.subfam t3 on t2.subfamilia=t3.codigo " &
                                  "inner join [" & Gestion & "].dbo.multicam t4 on t1.articulo=t4.codigo and t4.campo='#A5' " &
                                  "where upper(rtrim(t4.valor)) in ('TRUE','.T.','T','1') group by t3.codigo order by t3.codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Subfamilias de los componentes del escandallo del articulo.
    ''' </summary>
    Public Function getSubfamiliasMontajes(ByVal articulo As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select t3.codigo as codigosubfamilia,max(rtrim(t3.nombre)) as nombresubfamilia from [" & Gestion & "].dbo.escandal t1 " &
                            "inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo inner join [" & Gestion & "].dbo.subfam t3 on t2.subfamilia=t3.codigo " &
                            "where t1.articulo=@articulo group by t3.codigo order by t3.codigo", "@articulo", articulo & "")
    End Function

    ''' <summary>
    ''' Componentes del escandallo del articulo de una subfamilia: las opciones de ese atributo.
    ''' </summary>
    Public Function getAtributosMontajes(ByVal articulo As String, ByVal subfamiliamontajeart As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select t1.componente,rtrim(t2.nombre) as nombre,coalesce(t2.peso,0) as peso,coalesce(t2.StockUltimo,0) as stock,t2.subfamilia from [" & Gestion & "].dbo.escandal t1 " &
                            "inner join [" & Gestion & "].dbo.articulo t2 on t1.componente=t2.codigo where t1.articulo=@articulo and t2.subfamilia=@subfamilia order by t1.componente",
                            "@articulo", articulo & "", "@subfamilia", subfamiliamontajeart & "")
    End Function

#End Region

End Class
