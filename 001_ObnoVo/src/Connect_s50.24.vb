Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Consulta de articulos y categorias"

    ''' <summary>
    ''' Busqueda de articulos de la ficha de producto (DataGridView19). TextoFiltrado es el where que
    ''' arma Form1 (alias t1, valores en sus parametros, que Form1 anade al comando).
    ''' </summary>
    Public Function getBuscarArticulosDatatable(ByVal TextoFiltrado) As SqlDataAdapter
        Return New SqlDataAdapter("select t1.codigo as Codigo,rtrim(t1.nombre) as Nombre,coalesce(rtrim(t2.nombre),'') as NombreFamilia,coalesce(rtrim(t3.nombre),'') as NombreSubfamilia,coalesce(rtrim(t5.nombre),'') as NombreCaracteristica,coalesce(rtrim(t4.nombre),'') as NombreMarca," &
                                  "t1.familia as CodigoFam,t1.subfamilia as CodigoSub,t1.marca as CodigoMar,t1.carac as CodigoCar from [" & Gestion & "].dbo.articulo t1 " &
                                  "left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo " &
                                  "left join [" & Gestion & "].dbo.marcas t4 on t1.marca=t4.codigo left join [" & Gestion & "].dbo.carac t5 on t1.carac=t5.codigo " & Convert.ToString(TextoFiltrado) & " order by t1.codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Filtro de articulos de una categoria sin el "and"/"or" inicial.
    ''' </summary>
    Private Function filtroCategoria(NodoSeleccionado As String) As String
        Dim filtro As String = Trim(myEU.EncontrarFiltrados(NodoSeleccionado, Tienda_activa))
        If Left(LCase(filtro), 3) = "or " Then filtro = Mid(filtro, 4)
        If Left(LCase(filtro), 4) = "and " Then filtro = Mid(filtro, 5)
        Return filtro
    End Function

    ''' <summary>
    ''' Articulos que caen en una categoria: tipo 1 un adaptador (vista previa en Form2), tipo 2 un
    ''' lector (lista de la categoria), con ArticuloLocalizar solo ese articulo. Columnas codigo,
    ''' nombre, pvp (tarifa de la tienda), imagen, opcionpublicar, baja y stock.
    ''' </summary>
    Public Function TextoInstruccionDataTable(ByVal NodoSeleccionado As String, ByVal tipo As Integer, Optional ByVal ArticuloLocalizar As String = "") As Object
        Dim filtro As String = filtroCategoria(NodoSeleccionado)
        Dim sql As String = "select t1.codigo,rtrim(t1.nombre) as nombre,coalesce(t2.pvp,0) as pvp,t1.imagen,coalesce(t3.valor,convert(varchar(1),t1.internet)) as opcionpublicar,t1.baja,coalesce(t1.StockUltimo,0) as stock " &
                            "from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa=@tarifa " &
                            "left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' where 1=1 " &
                            IIf(filtro <> "", " and (" & filtro & ") ", "") & IIf(Trim(ArticuloLocalizar) <> "", " and t1.codigo=@articulo ", "") & " order by t1.codigo"
        Dim pares() As Object = {"@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString, "@articulo", Trim(ArticuloLocalizar & "")}
        If tipo = 1 Then Return getERPdataAdapterParametros(sql, pares)
        Return getERPdataParametros(sql, pares)
    End Function

    ''' <summary>
    ''' Cuantos articulos de la categoria se subiran de todos los que la forman, por ejemplo
    ''' "subiran 12 de un total de 40 art."; "" si falla.
    ''' </summary>
    Function ContarElementosCategoria(ByVal NodoSeleccionado As String) As String
        Try
            Dim filtro As String = filtroCategoria(NodoSeleccionado)
            Dim desde As String = " from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa=@tarifa " &
                                  "left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' where 1=1 " & IIf(Len(filtro) > 5, " and (" & filtro & ") ", "")
            Dim pares() As Object = {"@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString}
            Dim total As String = getERPSingleValueParametros("select count(*)" & desde, pares)
            ' Las mismas reglas que la tabla de articulos a subir (prepararTablaArticulosaSubir).
            Dim condiciones As String = " and not t1.baja=1 "
            If RecuperarValoresConfiguracion("OpcPublicar", False).ToString = "False" And getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.mcampos where codigo='###'") <> "" Then
                condiciones &= " and upper(rtrim(coalesce(t3.valor,'.F.')))" & IIf(RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True", " in ", " not in ") & "('TRUE','.T.','T','1') "
            Else
                condiciones &= " and t1.internet=1 "
            End If
            If RecuperarValoresConfiguracion("SubirSinStock", False).ToString <> "True" Then condiciones &= " and coalesce(t1.StockUltimo,0)>0 "
            If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then condiciones &= " and len(rtrim(ltrim(t1.imagen)))>1 "
            If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString <> "True" Then condiciones &= " and coalesce(t2.pvp,0)>0 "
            Dim suben As String = getERPSingleValueParametros("select count(*)" & desde & condiciones, pares)
            Return String.Format("subiran {0} de un total de {1} art.", suben, total)
        Catch ex As Exception
            myLog("Error en contarElementosCategoria para nodo " & NodoSeleccionado & ". " & ex.ToString, True, True)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Articulos cuya familia no existe o cuya subfamilia no existe en esa familia (una subfamilia
    ''' sin familia vale para todas).
    ''' </summary>
    Public Function getFamiliasDatatable() As SqlDataAdapter
        Return New SqlDataAdapter("select t1.codigo,rtrim(t1.nombre) as nombre,t1.familia,t1.subfamilia from [" & Gestion & "].dbo.articulo t1 " &
                                  "where not exists (select codigo from [" & Gestion & "].dbo.familias where codigo=t1.familia) " &
                                  "or (rtrim(t1.subfamilia)<>'' and not exists (select codigo from [" & Gestion & "].dbo.subfam where codigo=t1.subfamilia and (familia=t1.familia or rtrim(coalesce(familia,''))=''))) order by t1.codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Combinaciones almacen, talla y color del articulo para su stock (DataGridView11).
    ''' </summary>
    Public Function getErp_TyCparaStock(ByVal codigo As String) As SqlDataReader
        Return getERPdataParametros("select t3.codigo as almacen,t1.talla,t2.color,rtrim(t3.nombre) as nombrealmacen,coalesce(rtrim(t4.nombre),'') as nombretalla,coalesce(rtrim(t5.nombre),'') as nombrecolor " &
                                  "from [" & Comunes & "].dbo.art_tall t1 inner join [" & Comunes & "].dbo.art_colo t2 on t1.articulo=t2.articulo inner join [" & Gestion & "].dbo.almacen t3 on 1=1 " &
                                  "left join [" & Comunes & "].dbo.tallas t4 on t1.talla=t4.codigo left join [" & Comunes & "].dbo.colores t5 on t2.color=t5.codigo " &
                                  "where t1.articulo=@articulo order by t3.codigo,t1.talla,t2.color", "@articulo", Trim(codigo))
    End Function

    ''' <summary>
    ''' Textos del articulo en cada idioma (DtProductoIdiomas): del modulo de idiomas si lo hay.
    ''' </summary>
    Public Function getErp_IdiomaArticulos(MultiIdi As String, codigo As String) As SqlDataAdapter
        If Trim(MultiIdi) <> "" Then
            Return getERPdataAdapterParametros("select t1.idioma,t1.articulo as codigo,t1.definicion as traduc,coalesce(t2.amplia,'') as amplia,coalesce(t2.observa,'') as observa,coalesce(t2.metatitulo,'') as metatitulo,coalesce(t2.metadescription,'') as metadescription,coalesce(t2.metakeywords,'') as metakeywords from [" & Gestion & "].dbo.[idi_art] t1 left join [" & MultiIdi & "].dbo.[articulo] t2 on t1.articulo=t2.codigo and t1.idioma=t2.idioma where t1.articulo=@codigo ", "@codigo", If(codigo, ""))
        End If
        Return getERPdataAdapterParametros("select idioma,[articulo] as codigo,[definicion] as traduc,coalesce(amplia,'') as amplia,coalesce(observa,'') as observa,coalesce(metatitulo,'') as metatitulo,coalesce(metadescription,'') as metadescription,coalesce(metakeywords,'') as metakeywords from [" & Gestion & "].dbo.[idi_art] where articulo=@codigo ", "@codigo", If(codigo, ""))
    End Function

    ''' <summary>
    ''' Imagenes y documentos del articulo por orden de linea (DataGridView17).
    ''' </summary>
    Public Function getErp_ImagenesyDocs(ByVal codigo As String) As SqlDataReader
        Return getERPdataParametros("select imagen,linea,orden from [" & Gestion & "].dbo.art_foto where articulo=@codigo and rtrim(imagen)<>'' order by linea", "@codigo", Trim(codigo))
    End Function

#End Region

#Region "Icecat"

    ''' <summary>
    ''' Codigos de barras con los que pedir fichas a Icecat (articulo, barras, abrev = marca): todos,
    ''' o solo el indicado; con almacenes excluidos (lista '01','03') solo articulos con stock en otro.
    ''' </summary>
    Public Function barrasDataTable(ByVal almacen, ByVal barras) As SqlDataAdapter
        Dim excluidos As String = "," & Replace(Replace(Convert.ToString(almacen), "'", ""), " ", "") & ","
        Return getERPdataAdapterParametros("select t1.articulo,replace(t1.barras,' ','') as barras,coalesce(rtrim(t3.nombre),'') as abrev from [" & Gestion & "].dbo.barras t1 " &
                            "inner join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo left join [" & Gestion & "].dbo.marcas t3 on t2.marca=t3.codigo " &
                            "where rtrim(t1.barras)<>'' and (rtrim(@barras)='' or rtrim(t1.barras)=rtrim(@barras)) " &
                            "and (@excluidos=',,' or t1.articulo in (select articulo from [" & Gestion & "].dbo.stocks where charindex(','+rtrim(almacen)+',',@excluidos)=0)) order by t1.articulo",
                            "@barras", Trim(Convert.ToString(barras)), "@excluidos", excluidos)
    End Function

    ''' <summary>
    ''' La imagen bajada de Icecat pasa a ser la imagen del articulo.
    ''' </summary>
    Public Sub actualizarImagenIceCat(ByVal articulo, ByVal RutaImagenLocal)
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo=@codigo", "@imagen", Left(Trim(Convert.ToString(RutaImagenLocal)), LongitudImagen), "@codigo", Trim(Convert.ToString(articulo)))
    End Sub

    ''' <summary>
    ''' Caracteristicas de Icecat como observacion del articulo y su titulo como nombre (con IcecatCambNombre).
    ''' </summary>
    Public Sub actualizarImagenDetallesIceCat(ByVal articulo, ByVal Observaciones, ByVal Nombre)
        Dim campos As String = "observacio=@observacio"
        If Trim(Convert.ToString(Nombre)) <> "" And RecuperarValoresConfiguracion("IcecatCambNombre", False).ToString = "True" Then campos &= ",nombre=@nombre"
        execERPParametros("update [" & Gestion & "].dbo.articulo set " & campos & " where codigo=@codigo", "@observacio", textoParametro(Observaciones),
                          "@nombre", Left(Trim(textoParametro(Nombre)), LongitudNombreArticulo), "@codigo", Trim(Convert.ToString(articulo)))
    End Sub

    ''' <summary>
    ''' Imagen de la ficha de Icecat en los articulos con el codigo de barras consultado (TextBox6).
    ''' </summary>
    Public Sub updateIcecatImgtoArt(ByVal RutaImagenLocal As String)
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo in (select articulo from [" & Gestion & "].dbo.barras where rtrim(barras)=@barras)",
                          "@imagen", Left(Trim(RutaImagenLocal), LongitudImagen), "@barras", Trim(Form1.TextBox6.Text))
    End Sub

    Public Sub updateIcecatObservaciotoArt(ByVal Observaciones As String)
        execERPParametros("update [" & Gestion & "].dbo.articulo set observacio=@observacio where codigo in (select articulo from [" & Gestion & "].dbo.barras where rtrim(barras)=@barras)",
                          "@observacio", textoParametro(Observaciones), "@barras", Trim(Form1.TextBox6.Text))
    End Sub

    ''' <summary>
    ''' Valores predeterminados de una caracteristica (TreeView8): Id, RestrictedValue, Imagen.
    ''' </summary>
    Public Function IcecatBuscarCaracteristicas(ByVal name As String, Optional ByVal name2 As String = "") As SqlDataAdapter
        Return getERPdataAdapterParametros("select ID as Id,RestrictedValue,coalesce(Imagen,'') as Imagen from [" & Comunes & "].dbo.IcecatRestrictedValue where ID=@id and (@valor='' or RestrictedValue=@valor) order by RestrictedValue",
                            "@id", Val(name), "@valor", Trim(name2 & ""))
    End Function

    ''' <summary>
    ''' Borra un valor predeterminado de una caracteristica (Button77).
    ''' </summary>
    Public Sub getErp_delIceCat(ByVal nodename As String, ByVal nodetext As String)
        execERPParametros("delete from [" & Comunes & "].dbo.IcecatRestrictedValue where ID=@id and RestrictedValue=@valor", "@id", Val(nodename), "@valor", Trim(nodetext))
    End Sub

    ''' <summary>
    ''' Caracteristicas de un grupo de caracteristicas de categoria (TreeView5 y TreeView7).
    ''' </summary>
    Public Function IcecatFeatureCategoriasCaracteristicas(ByVal grupo As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select ID as Id,rtrim(Name) as name,coalesce(Activo,0) as Activo from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_ID=@grupo order by Name", "@grupo", Val(grupo))
    End Function

    ''' <summary>
    ''' Marca (1) o desmarca (0) una caracteristica del grupo de la categoria.
    ''' </summary>
    Sub icecatActivateFeature(Checkeado, name1, name2, nodename)
        execERPParametros("update [" & Comunes & "].dbo.IcecatCategoryFeature set Activo=@activo where ID=@id and CategoryFeatureGroup_ID=@grupo " &
                          "and CategoryFeatureGroup_ID in (select CategoryFeatureGroup_id from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup where Category_Id=@categoria)",
                          "@activo", IIf(Val(Convert.ToString(Checkeado)) <> 0, 1, 0), "@id", Val(Convert.ToString(nodename)), "@grupo", Val(Convert.ToString(name2)), "@categoria", Val(Convert.ToString(name1)))
    End Sub

#End Region

#Region "Recodificar tallas y colores"

    ''' <summary>
    ''' Antes de recodificar quita las lineas de tallas y colores vacias (sin precio ni stock): si
    ''' el codigo nuevo tuviera una, la fila con precio del codigo viejo se borraria al fusionarlas.
    ''' </summary>
    Public Sub resetItemsPvpCol()
        execERP("delete from [" & Gestion & "].dbo.pvpcol where coalesce(pvp,0)=0 and coalesce(pvpiva,0)=0 and coalesce(StockUltimo,0)=0", 4)
    End Sub

    ''' <summary>
    ''' Vuelve a crear, sin precio, las lineas de talla, color y tarifa que falten de los articulos
    ''' con tallas y colores.
    ''' </summary>
    Public Sub GetERP_insertarlineastalla_color()
        execERP("insert into [" & Gestion & "].dbo.pvpcol (articulo,color,pvp,pvpiva,talla,tarifa) " &
                "select t1.codigo as articulo,t3.color,0 as pvp,0 as pvpiva,t2.talla,t4.codigo as tarifa " &
                "from [" & Gestion & "].dbo.articulo t1 inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo " &
                "inner join [" & Gestion & "].dbo.tarifas t4 on 1=1 " &
                "left join [" & Gestion & "].dbo.pvpcol t5 on t1.codigo=t5.articulo and t2.talla=t5.talla and t3.color=t5.color and t4.codigo=t5.tarifa " &
                "where t1.lcolor=1 and t5.articulo is null", 4)
    End Sub

#End Region

End Class
