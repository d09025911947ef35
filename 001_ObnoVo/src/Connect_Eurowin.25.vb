Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Importacion de articulos desde Excel"

    ''' <summary>
    ''' The code of the article, "" when it does not exist.
    ''' </summary>
    Public Function getERP_getArticulo(codigo As Object) As String
        Return getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.articulo where codigo=@codigo", "@codigo", Trim(codigo & "")).Trim
    End Function

    Public Function getERP_setNombreArticulo(codigo As Object, nombre As Object) As String
        Dim nuevo As String = Left(Trim(nombre & ""), IIf(LongitudNombreArticulo > 0, LongitudNombreArticulo, 80))
        execERPParametros("update [" & Gestion & "].dbo.articulo set nombre=@nombre where codigo=@codigo", "@nombre", nuevo, "@codigo", Trim(codigo & ""))
        Return nuevo
    End Function

    ''' <summary>
    ''' The stored observation of the article: its own in the main language (idioma blank), or the
    ''' translated one (MultiIdi when the company has it, idi_art otherwise).
    ''' </summary>
    Public Function getERP_getObservacioArticulo(CodigoImportar As Object, nombre As Object, idioma As Object) As String
        If Trim(idioma & "") = "" Then
            Return getERPSingleValueParametros("select convert(varchar(8000),observacio) from [" & Gestion & "].dbo.articulo where codigo=@codigo", "@codigo", Trim(CodigoImportar & ""))
        ElseIf MultiIdi.Trim <> "" Then
            Return getERPSingleValueParametros("select convert(varchar(8000),observa) from [" & MultiIdi & "].dbo.articulo where codigo=@codigo and idioma=@idioma", "@codigo", Trim(CodigoImportar & ""), "@idioma", Trim(idioma & ""))
        End If
        Return getERPSingleValueParametros("select convert(varchar(8000),observa) from [" & Gestion & "].dbo.idi_art where articulo=@codigo and idioma=@idioma", "@codigo", Trim(CodigoImportar & ""), "@idioma", Trim(idioma & ""))
    End Function

    ''' <summary>
    ''' Writes the observation where getERP_getObservacioArticulo reads it; a translation that did
    ''' not exist is created.
    ''' </summary>
    Public Sub getERP_updateObservacioArticulo(CodigoImportar As Object, ObservacionTotal As Object, idioma As Object)
        Dim v As Object() = {"@codigo", Trim(CodigoImportar & ""), "@idioma", Trim(idioma & ""), "@observa", ObservacionTotal & ""}
        If Trim(idioma & "") = "" Then
            execERPParametros("update [" & Gestion & "].dbo.articulo set observacio=@observa where codigo=@codigo", v)
            Exit Sub
        End If
        If MultiIdi.Trim <> "" Then
            execERPParametros("if not exists (select codigo from [" & MultiIdi & "].dbo.articulo where codigo=@codigo and idioma=@idioma) insert into [" & MultiIdi & "].dbo.articulo (idioma,codigo,traduc,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,'','',@observa,'','','') " &
                              "else update [" & MultiIdi & "].dbo.articulo set observa=@observa where codigo=@codigo and idioma=@idioma", v)
        End If
        execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.idi_art where articulo=@codigo and idioma=@idioma) insert into [" & Gestion & "].dbo.idi_art (idioma,articulo,definicion,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,'','',@observa,'','','') " &
                          "else update [" & Gestion & "].dbo.idi_art set observa=@observa where articulo=@codigo and idioma=@idioma", v)
    End Sub

    ''' <summary>
    ''' The observation as the import stores it: the short text, a line ###, and the long (HTML)
    ''' text.
    ''' </summary>
    Private Shared Function observacionCompleta(ObservacionCorta As Object, ObservacionLarga As Object) As String
        If Trim(ObservacionCorta & "") = "" And Trim(ObservacionLarga & "") = "" Then Return ""
        Return ObservacionCorta & vbCrLf & "###" & vbCrLf & ObservacionLarga
    End Function

    ''' <summary>
    ''' A new article from a row of the Excel import (columns A to AD of Button89).
    ''' </summary>
    Public Sub getERP_importarVacioArticulo(TieneNombre2Articulo As Object, CodigoImportar As Object, DefinicionImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, UltCosteImportar As Object, UbicacionImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, ImagenImportar As Object)
        execERPParametros("insert into [" & Gestion & "].dbo.articulo (codigo,nombre,familia,subfamilia,marca,tipo_iva,observacio,cost_ult1,ubicacion," & IIf(TieneNombre2Articulo = True, "nombre2", "definicion2") & ",carac,imagen,fechaalta) values (@codigo,@nombre,@familia,@subfamilia,@marca,@tipo_iva,@observacio,@coste,@ubicacion,@ampliacion,@carac,@imagen,@fechaalta)",
                          "@codigo", Trim(CodigoImportar & ""), "@nombre", Trim(DefinicionImportar & ""), "@familia", Trim(CodigoFamiliaImportar & ""), "@subfamilia", Trim(CodigoSubfamiliaImportar & ""), "@marca", Trim(CodigoMarcaImportar & ""), "@tipo_iva", Trim(Tipo_ivaImportar & ""),
                          "@observacio", observacionCompleta(ObservacionCorta, ObservacionLarga), "@coste", Val(UltCosteImportar & ""), "@ubicacion", Trim(UbicacionImportar & ""), "@ampliacion", Trim(AmpliacionDef & ""), "@carac", Trim(CodigoCaracteristicaImportar & ""), "@imagen", Trim(ImagenImportar & ""), "@fechaalta", Now.Date)
    End Sub

    ''' <summary>
    ''' The fields of an existing article the user chose to overwrite in Form11 (metas, image,
    ''' family, subfamily, brand, feature, last cost, location, discontinued, registration date,
    ''' extended definition). Name, VAT and observations are written by the caller; prices,
    ''' barcodes, supplier and stock by getERP_importardatos2. Blank values leave the field.
    ''' </summary>
    Public Sub getERP_importarDatos(CodigoImportar As Object, Metatitulo As Object, Metadescription As Object, MetaKeywords As Object, ImagenImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, UltCosteImportar As Object, UbicacionImportar As Object, FechaBajaImportar As Object, FechaAltaImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, Dto1_compraImportar As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        Dim codigo As String = Trim(CodigoImportar & "")
        Dim campos As New List(Of String)
        Dim pares As New List(Of Object) From {"@codigo", codigo}
        Dim poner = Sub(marcado As Boolean, columna As String, valor As Object)
                        If marcado And Trim(valor & "") <> "" Then
                            campos.Add(columna & "=@" & columna)
                            pares.Add("@" & columna)
                            pares.Add(valor)
                        End If
                    End Sub
        poner(Form11.CheckBox5.Checked, "imagen", Trim(ImagenImportar & ""))
        poner(Form11.CheckBox10.Checked, "familia", Trim(CodigoFamiliaImportar & ""))
        poner(Form11.CheckBox11.Checked, "subfamilia", Trim(CodigoSubfamiliaImportar & ""))
        poner(Form11.CheckBox9.Checked, "marca", Trim(CodigoMarcaImportar & ""))
        poner(Form11.CheckBox19.Checked, "carac", Trim(CodigoCaracteristicaImportar & ""))
        If Form11.CheckBox8.Checked And Trim(UltCosteImportar & "") <> "" Then poner(True, "cost_ult1", Val(UltCosteImportar & ""))
        poner(Form11.CheckBox7.Checked, "ubicacion", Trim(UbicacionImportar & ""))
        If Form11.CheckBox14.Checked And Trim(FechaBajaImportar & "") <> "" Then poner(True, "baja", 1)
        If Not IsDBNull(fechaParametro(FechaAltaImportar)) Then poner(Form11.CheckBox17.Checked, "fechaalta", fechaParametro(FechaAltaImportar))
        poner(Form11.CheckBox16.Checked, IIf(TieneNombre2Articulo, "nombre2", "definicion2"), Trim(AmpliacionDef & ""))
        If campos.Count > 0 Then execERPParametros("update [" & Gestion & "].dbo.articulo set " & String.Join(",", campos) & " where codigo=@codigo", pares.ToArray)

        Dim metas As Object()() = {New Object() {Form11.CheckBox22.Checked, "#A0", "metatitulo", Metatitulo}, New Object() {Form11.CheckBox21.Checked, "#A2", "metadescription", Metadescription}, New Object() {Form11.CheckBox20.Checked, "#A1", "metakeywords", MetaKeywords}}
        For Each meta As Object() In metas
            If meta(0) And Trim(meta(3) & "") <> "" Then
                If Trim(idioma & "") = "" Then
                    updateERP_multicam(Trim(meta(3) & ""), codigo, meta(1))
                Else
                    execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.idi_art where articulo=@codigo and idioma=@idioma) insert into [" & Gestion & "].dbo.idi_art (idioma,articulo,definicion,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,'','','','','','') " &
                                      "update [" & Gestion & "].dbo.idi_art set " & meta(2) & "=@valor where articulo=@codigo and idioma=@idioma", "@codigo", codigo, "@idioma", Trim(idioma & ""), "@valor", Trim(meta(3) & ""))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prices, barcode, supplier reference and stock of a row of the Excel import, for new and
    ''' existing articles. What is missing is created; what exists is overwritten only when ticked in
    ''' Form11 (tariff price, supplier reference, purchase price and discounts). With "Regularizar
    ''' stock" ticked the units become a regularisation of the warehouse on the stock date.
    ''' </summary>
    Public Sub getERP_importardatos2(CodigoImportar As Object, AlmacenImportar As Object, StockImportar As Object, FechaStockImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, EmpresaImportar As Object, UltCosteImportar As Object, Dto1_compraImportar As Object, LineaRegulari As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        Dim codigo As String = Trim(CodigoImportar & "")
        If Trim(TarifaImportar & "") <> "" Then
            Dim v As Object() = {"@articulo", codigo, "@tarifa", Trim(TarifaImportar & ""), "@pvp", Val(PvpImportar & "")}
            If getERPSingleValueParametros("select articulo from [" & Gestion & "].dbo.pvp where articulo=@articulo and tarifa=@tarifa", v) = "" Then
                execERPParametros("insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) values (@articulo,@tarifa,@pvp,@pvp)", v)
            ElseIf Form11.CheckBox13.Checked Then
                execERPParametros("update [" & Gestion & "].dbo.pvp set pvp=@pvp,pvpiva=@pvp where articulo=@articulo and tarifa=@tarifa", v)
            End If
        End If

        If Form11.CheckBox3.Checked And Trim(BarrasImportar & "") <> "" Then
            execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.barras where articulo=@articulo and barras=@barras) insert into [" & Gestion & "].dbo.barras (articulo,barras,unidades) values (@articulo,@barras,1)", "@articulo", codigo, "@barras", Trim(BarrasImportar & ""))
        End If

        If Trim(ProveedorImportar & "") <> "" Then
            Dim v As Object() = {"@articulo", codigo, "@proveedor", Trim(ProveedorImportar & ""), "@referencia", Trim(ReferproImportar & ""), "@precio", Val(PcompraImportar & ""), "@dto1", Val(Dto1_compraImportar & ""), "@dto2", Val(Dto2_compraImportar & ""), "@dto3", Val(Dto3_compraImportar & "")}
            If getERPSingleValueParametros("select articulo from [" & Gestion & "].dbo.referpro where articulo=@articulo and proveedor=@proveedor", v) = "" Then
                execERPParametros("insert into [" & Gestion & "].dbo.referpro (articulo,proveedor,referencia,precio,dto1,dto2,dto3,predet) select @articulo,@proveedor,@referencia,@precio,@dto1,@dto2,@dto3,case when count(*)=0 then 1 else 0 end from [" & Gestion & "].dbo.referpro where articulo=@articulo and predet=1", v)
            Else
                If Form11.CheckBox6.Checked And Trim(ReferproImportar & "") <> "" Then execERPParametros("update [" & Gestion & "].dbo.referpro set referencia=@referencia where articulo=@articulo and proveedor=@proveedor", v)
                If Form11.CheckBox4.Checked Then execERPParametros("update [" & Gestion & "].dbo.referpro set precio=@precio,dto1=@dto1,dto2=@dto2,dto3=@dto3 where articulo=@articulo and proveedor=@proveedor", v)
            End If
        End If

        If Form11.CheckBox15.Checked And Trim(AlmacenImportar & "") <> "" And Trim(StockImportar & "") <> "" And Not IsDBNull(fechaParametro(FechaStockImportar)) Then
            execERPParametros("insert into [" & Gestion & "].dbo.regulari (empresa,almacen,articulo,talla,color,fecha,final) values (@empresa,@almacen,@articulo,'','',@fecha,@final)",
                              "@empresa", Trim(EmpresaImportar & ""), "@almacen", Trim(AlmacenImportar & ""), "@articulo", codigo, "@fecha", fechaParametro(FechaStockImportar), "@final", Val(StockImportar & ""))
        End If
    End Sub

#End Region

#Region "Importacion de la tienda"

    ''' <summary>
    ''' The article that has one of the barcodes or supplier references of the list ('a','b'), ""
    ''' when none has.
    ''' </summary>
    Public Function getERP_findArticulo(ListaReferencias As Object) As String
        Dim pares As New List(Of Object)
        Dim lista As String = parametrosLista(ListaReferencias & "", "@ref", pares)
        If lista = "''" Then Return ""
        Return getERPSingleValueParametros("select min(articulo) from (select articulo from [" & Gestion & "].dbo.barras where rtrim(barras) in (" & lista & ") union select articulo from [" & Gestion & "].dbo.referpro where rtrim(referencia) in (" & lista & ")) t", pares.ToArray).Trim
    End Function

    ''' <summary>
    ''' The article's images before the shop's are imported again; the QR code (line 100) stays.
    ''' </summary>
    Public Sub borrarimagendelArticulo(ByVal codigo As String)
        execERPParametros("delete from [" & Gestion & "].dbo.art_foto where articulo=@codigo and not linea=100", "@codigo", Trim(codigo & ""))
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen='' where codigo=@codigo", "@codigo", Trim(codigo & ""))
    End Sub

    ''' <summary>
    ''' The shop's first image becomes the article's main image.
    ''' </summary>
    Public Sub importImagendelArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String)
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo=@codigo", "@imagen", Left(RutaimagenEurowin & "", IIf(LongitudImagen > 0, LongitudImagen, 120)), "@codigo", Trim(codigo & ""))
    End Sub

    ''' <summary>
    ''' Image Z of the shop product as line Z+1 of art_foto, published (orden 0).
    ''' </summary>
    Public Sub importImagen2delArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String, ByVal Z As Integer)
        execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo=@codigo and linea=@linea) insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) values (@codigo,@linea,@imagen,0,1) " &
                          "else update [" & Gestion & "].dbo.art_foto set imagen=@imagen where articulo=@codigo and linea=@linea", "@codigo", Trim(codigo & ""), "@linea", Z + 1, "@imagen", RutaimagenEurowin & "")
    End Sub

    ''' <summary>
    ''' The imported articles get their empty extra fields (multicam, for each article field of
    ''' mcampos) and a 0 price in each tariff they lack.
    ''' </summary>
    Public Sub importMulticamPVP()
        execERP("insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 inner join [" & Gestion & "].dbo.mcampos t2 on t2.articulo=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) and t3.fichero='ARTICULO' where t3.codigo is null", 4)
        execERP("insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 inner join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where t3.articulo is null", 4)
    End Sub

#End Region

#Region "Articulos y categorias en Form1"

    ''' <summary>
    ''' The articles for the search grid; filtro is the where the caller builds with its @
    ''' parameters, which it adds to the command.
    ''' </summary>
    Public Function getBuscarArticulosDatatable(ByVal TextoFiltrado) As SqlDataAdapter
        Return getERPdataAdapter("select t1.codigo as Codigo,rtrim(t1.nombre) as Nombre,rtrim(coalesce(t2.nombre,'')) as NombreFamilia,rtrim(coalesce(t3.nombre,'')) as NombreSubfamilia,rtrim(coalesce(t5.nombre,'')) as NombreCaracteristica,rtrim(coalesce(t4.nombre,'')) as NombreMarca,t1.familia as CodigoFam,t1.subfamilia as CodigoSub,t1.marca as CodigoMar,t1.carac as CodigoCar from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo left join [" & Gestion & "].dbo.marcas t4 on t1.marca=t4.codigo left join [" & Gestion & "].dbo.carac t5 on t1.carac=t5.codigo " & TextoFiltrado & " order by t1.codigo")
    End Function

    ''' <summary>
    ''' The condition of a category (EncontrarFiltrados) without its leading and/or, "1=1" when the
    ''' category filters nothing.
    ''' </summary>
    Private Function filtroCategoria(NodoSeleccionado As String) As String
        Dim filtro As String = Trim(myEU.EncontrarFiltrados(NodoSeleccionado, Tienda_activa))
        If Left(LCase(filtro), 3) = "or " Then filtro = Mid(filtro, 4)
        If Left(LCase(filtro), 4) = "and " Then filtro = Mid(filtro, 5)
        If Len(Trim(filtro)) <= 5 Then filtro = "1=1"
        Return filtro
    End Function

    ''' <summary>
    ''' The articles a category selects with what the preview shows of each (price in the shop
    ''' tariff, image, publish flag '###', discontinued): tipo 1 gives an adapter for a grid, tipo 2
    ''' an open reader. With ArticuloLocalizar only that article is looked for.
    ''' </summary>
    Public Function TextoInstruccionDataTable(ByVal NodoSeleccionado As String, ByVal tipo As Integer, Optional ByVal ArticuloLocalizar As String = "") As Object
        Dim sql As String = "select t1.codigo,rtrim(t1.nombre) as nombre,coalesce(t2.pvp,0) as pvp,t1.imagen,rtrim(coalesce(t3.valor,'')) as opcionpublicar,coalesce(t1.baja,0) as baja,t1.familia,t1.subfamilia,t1.marca from [" & Gestion & "].dbo.articulo t1 " &
            "left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa=@tarifa left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' where (" & filtroCategoria(NodoSeleccionado) & ")" &
            IIf(Trim(ArticuloLocalizar & "") <> "", " and rtrim(t1.codigo)=@articulo", "") & " order by t1.codigo"
        If tipo = 1 Then Return getERPdataAdapterParametros(sql, "@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString, "@articulo", Trim(ArticuloLocalizar & ""))
        Return getERPdataParametros(sql, "@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString, "@articulo", Trim(ArticuloLocalizar & ""))
    End Function

    ''' <summary>
    ''' "subiran X de un total de Y art.": Y articles the category selects, X of them that pass the
    ''' upload rules (not discontinued, publish flag, stock, image, price).
    ''' </summary>
    Public Function ContarElementosCategoria(ByVal NodoSeleccionado As String) As String
        Try
            Dim filtro As String = filtroCategoria(NodoSeleccionado)
            Dim desde As String = " from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.pvp t2 on t1.codigo=t2.articulo and t2.tarifa=@tarifa left join [" & Gestion & "].dbo.multicam t3 on rtrim(t3.codigo)=rtrim(t1.codigo) and t3.campo='###' "
            Dim tarifa As String = RecuperarValoresConfiguracion("TarifaTienda", False).ToString
            Dim total As String = getERPSingleValueParametros("select count(*)" & desde & "where (" & filtro & ")", "@tarifa", tarifa)
            Dim reglas As String = " where coalesce(t1.baja,0)<>1 "
            If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                reglas += " and upper(rtrim(coalesce(t3.valor,''))) in ('TRUE','.T.','T','1') "
            Else
                reglas += " and upper(rtrim(coalesce(t3.valor,''))) not in ('TRUE','.T.','T','1') "
            End If
            If RecuperarValoresConfiguracion("SubirSinStock", False).ToString <> "True" Then reglas += " and coalesce(t1.StockUltimo,0)>0 "
            If RecuperarValoresConfiguracion("NoSinImagen", False).ToString = "True" Then reglas += " and len(rtrim(ltrim(t1.imagen)))>1 "
            If RecuperarValoresConfiguracion("SubirPreciosCero", False).ToString <> "True" Then reglas += " and coalesce(t2.pvp,0)>0 "
            Dim suben As String = getERPSingleValueParametros("select count(*)" & desde & reglas & " and (" & filtro & ")", "@tarifa", tarifa)
            Return String.Format("subiran {0} de un total de {1} art.", suben, total)
        Catch ex As Exception
            myLog("Error en contarElementosCategoria para nodo " & NodoSeleccionado & ". " & ex.ToString, True, True)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Articles whose family does not exist, or whose subfamily does not exist in that family.
    ''' </summary>
    Public Function getFamiliasDatatable() As SqlDataAdapter
        Return getERPdataAdapter("select t1.codigo,rtrim(t1.nombre) as nombre,t1.familia,t1.subfamilia from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.familias t2 on t1.familia=t2.codigo left join [" & Gestion & "].dbo.subfam t3 on t1.subfamilia=t3.codigo and (t3.familia=t1.familia or rtrim(coalesce(t3.familia,''))='') where t2.codigo is null or (rtrim(t1.subfamilia)<>'' and t3.codigo is null) order by t1.codigo")
    End Function

    ''' <summary>
    ''' The article's other images and documents (art_foto), in line order.
    ''' </summary>
    Public Function getErp_ImagenesyDocs(ByVal codigo As String) As SqlDataReader
        Return getERPdataParametros("select imagen,linea,orden from [" & Gestion & "].dbo.art_foto where articulo=@codigo and rtrim(imagen)<>'' order by linea", "@codigo", Trim(codigo & ""))
    End Function

    ''' <summary>
    ''' Every warehouse with every size and colour of the article, for its stock grid.
    ''' </summary>
    Public Function getErp_TyCparaStock(ByVal codigo As String) As SqlDataReader
        Return getERPdataParametros("select t1.codigo as almacen,t2.talla,t3.color,rtrim(t1.nombre) as nombrealmacen,rtrim(coalesce(t4.nombre,'')) as nombretalla,rtrim(coalesce(t5.nombre,'')) as nombrecolor from [" & Gestion & "].dbo.almacen t1 inner join [" & Comunes & "].dbo.art_tall t2 on t2.articulo=@codigo inner join [" & Comunes & "].dbo.art_colo t3 on t3.articulo=@codigo left join [" & Comunes & "].dbo.tallas t4 on t2.talla=t4.codigo left join [" & Comunes & "].dbo.colores t5 on t3.color=t5.codigo order by t1.codigo,t2.talla,t3.color", "@codigo", Trim(codigo & ""))
    End Function

    ''' <summary>
    ''' The fields a category's extra filter can use: none, the article's name and observation, and
    ''' the article extra fields.
    ''' </summary>
    Public Function getErp_mcampos2() As SqlDataAdapter
        Return getERPdataAdapter("select '' as codigo,'' as nombre union select 'Nombre' as codigo,'Nombre del artículo' as nombre union select 'Observacio' as codigo,'Observación del artículo' as nombre union select codigo,rtrim(nombre) as nombre from [" & Gestion & "].dbo.mcampos where articulo=1 order by nombre")
    End Function

    Public Function getErp_getmcamposNombre(codigo) As String
        Return getERPSingleValueParametros("select rtrim(nombre) from [" & Gestion & "].dbo.mcampos where codigo=@codigo", "@codigo", Trim(codigo & ""))
    End Function

    ''' <summary>
    ''' Before sizes or colours are recoded, the size and colour price rows that hold nothing (0
    ''' price and no stock) are removed, so that recoding does not meet them on both codes;
    ''' GetERP_insertarlineastalla_color puts them back afterwards.
    ''' </summary>
    Public Sub resetItemsPvpCol()
        execERP("delete from [" & Gestion & "].dbo.pvpcol where coalesce(pvp,0)=0 and coalesce(pvpiva,0)=0 and coalesce(StockUltimo,0)=0", 4)
    End Sub

    ''' <summary>
    ''' A 0 price row in each tariff for every size and colour of the size and colour articles that
    ''' lacks one.
    ''' </summary>
    Public Sub GetERP_insertarlineastalla_color()
        execERP("insert into [" & Gestion & "].dbo.pvpcol (articulo,color,pvp,pvpiva,talla,tarifa) select t1.codigo as articulo,t3.color,0 as pvp,0 as pvpiva,t2.talla,t4.codigo as tarifa from [" & Gestion & "].dbo.articulo t1 inner join [" & Comunes & "].dbo.art_tall t2 on t1.codigo=t2.articulo inner join [" & Comunes & "].dbo.art_colo t3 on t1.codigo=t3.articulo inner join [" & Gestion & "].dbo.tarifas t4 on 1=1 left join [" & Gestion & "].dbo.pvpcol t5 on t1.codigo=t5.articulo and t2.talla=t5.talla and t3.color=t5.color and t4.codigo=t5.tarifa where t1.lcolor=1 and t5.articulo is null", 4)
    End Sub

    ''' <summary>
    ''' Turns the category's menu flag on or off in the active shop.
    ''' </summary>
    Public Sub UpdateCategoryMenu(id As String, newVal As Boolean)
        execERPParametros("update [" & Comunes & "].dbo.EWPrestaShopCategorias set menu=@menu where abs(coalesce(NumTienda,0))=@tienda and id=@id", "@menu", IIf(newVal, 1, 0), "@tienda", Tienda_activa, "@id", Val(id & ""))
    End Sub

#End Region

#Region "Copias de seguridad de las tablas de Obnovo"

    ''' <summary>
    ''' The Obnovo tables of the list ('ewprestashop','ewprestashopcategorias'...) that exist in
    ''' Comunes.
    ''' </summary>
    Public Function getBackupsListDatatable(ListaTablas As String) As SqlDataAdapter
        Dim pares As New List(Of Object)
        Dim lista As String = parametrosLista(LCase(ListaTablas & ""), "@tabla", pares)
        Return getERPdataAdapterParametros("SELECT table_catalog,table_name FROM [" & Comunes & "].INFORMATION_SCHEMA.tables where lower(table_name) in (" & lista & ")", pares.ToArray)
    End Function

    Public Function getBackupsCamposListDatatable(tablename As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("SELECT column_name,ordinal_position,is_nullable,data_type,collation_name FROM [" & Comunes & "].INFORMATION_SCHEMA.columns where table_name=@tablename order by ordinal_position", "@tablename", tablename & "")
    End Function

    ''' <summary>
    ''' The rows of an Obnovo table that belong to the active shop (a null shop counts as 0).
    ''' </summary>
    Public Function getContenidoTabla(ByVal tabla As String) As SqlDataReader
        If Not System.Text.RegularExpressions.Regex.IsMatch(tabla & "", "^[A-Za-z0-9_\-]+$") Then Return getERPdata("select 1 as id where 1=2", 0)
        Return getERPdataParametros("select * from [" & Comunes & "].dbo.[" & tabla & "] where abs(coalesce(NumTienda,0))=@tienda", "@tienda", Tienda_activa)
    End Function

#End Region

#Region "Icecat"

    ''' <summary>
    ''' The articles and barcodes to look up in Icecat: every non-discontinued article with a
    ''' barcode, or only the one given. With a list of excluded warehouses, only articles with stock
    ''' rows in the other warehouses. abrev (a language abbreviation to retry in) is left empty.
    ''' </summary>
    Public Function barrasDataTable(ByVal almacen, ByVal barras) As SqlDataAdapter
        Dim pares As New List(Of Object) From {"@barras", Trim(barras & "")}
        Dim sql As String = "select t1.articulo,rtrim(t1.barras) as barras,'' as abrev from [" & Gestion & "].dbo.barras t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo where rtrim(t1.barras)<>'' and coalesce(t2.baja,0)=0 and (@barras='' or rtrim(t1.barras)=@barras)"
        If Trim(almacen & "") <> "" Then
            sql &= " and t1.articulo in (select articulo from [" & Gestion & "].dbo.stocks where almacen not in (" & parametrosLista(almacen & "", "@excluir", pares) & "))"
        End If
        Return getERPdataAdapterParametros(sql & " order by t1.articulo", pares.ToArray)
    End Function

    Public Sub actualizarImagenIceCat(ByVal articulo, ByVal RutaImagenLocal)
        importImagendelArticulo(articulo & "", RutaImagenLocal & "")
    End Sub

    ''' <summary>
    ''' Icecat's features become the article's observation and its title the article's name (with IcecatCambNombre). The
    ''' features come prepared for a SQL literal.
    ''' </summary>
    Public Sub actualizarImagenDetallesIceCat(ByVal articulo, ByVal Observaciones, ByVal Nombre)
        execERPParametros("update [" & Gestion & "].dbo.articulo set observacio=@observacio where codigo=@codigo", "@observacio", textoParametro(Observaciones), "@codigo", Trim(articulo & ""))
        If Trim(Nombre & "") <> "" And RecuperarValoresConfiguracion("IcecatCambNombre", False).ToString = "True" Then getERP_setNombreArticulo(articulo, Nombre)
    End Sub

    ''' <summary>
    ''' The image downloaded for the barcode being looked up in Icecat (Form1's TextBox6) goes to
    ''' the article with that barcode.
    ''' </summary>
    Public Sub updateIcecatImgtoArt(ByVal RutaImagenLocal As String)
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo in (select articulo from [" & Gestion & "].dbo.barras where rtrim(barras)=@barras)", "@imagen", RutaImagenLocal & "", "@barras", Trim(Form1.TextBox6.Text))
    End Sub

    Public Sub updateIcecatObservaciotoArt(ByVal Observaciones As String)
        execERPParametros("update [" & Gestion & "].dbo.articulo set observacio=@observacio where codigo in (select articulo from [" & Gestion & "].dbo.barras where rtrim(barras)=@barras)", "@observacio", textoParametro(Observaciones), "@barras", Trim(Form1.TextBox6.Text))
    End Sub

    ''' <summary>
    ''' The restricted values of an Icecat feature (name), with their image; name2 narrows them to
    ''' the values that contain it.
    ''' </summary>
    Public Function IcecatBuscarCaracteristicas(ByVal name As String, Optional ByVal name2 As String = "") As SqlDataAdapter
        Return getERPdataAdapterParametros("select id as Id,rtrim(RestrictedValue) as RestrictedValue,rtrim(coalesce(imagen,'')) as Imagen from [" & Comunes & "].dbo.IcecatRestrictedValue where id=@id and (@texto='' or charindex(@texto,RestrictedValue)>0) order by RestrictedValue", "@id", Val(name & ""), "@texto", Trim(name2 & ""))
    End Function

    ''' <summary>
    ''' The features of an Icecat feature group of a category.
    ''' </summary>
    Public Function IcecatFeatureCategoriasCaracteristicas(ByVal grupo As String) As SqlDataAdapter
        Return getERPdataAdapterParametros("select id as Id,rtrim(name) as name,coalesce(activo,0) as activo from [" & Comunes & "].dbo.IcecatCategoryFeature where CategoryFeatureGroup_ID=@grupo order by name", "@grupo", Val(grupo & ""))
    End Function

    ''' <summary>
    ''' Ticks (1) or unticks (0) an Icecat feature of a category's group as one to upload.
    ''' </summary>
    Public Sub icecatActivateFeature(Checkeado, name1, name2, nodename)
        execERPParametros("update [" & Comunes & "].dbo.IcecatCategoryFeature set activo=@activo where id=@id and CategoryFeatureGroup_ID=@grupo and CategoryFeatureGroup_ID in (select CategoryFeatureGroup_id from [" & Comunes & "].dbo.IcecatCategoryFeatureGroup where Category_Id=@categoria)",
                          "@activo", IIf(Val(Checkeado & "") = 1, 1, 0), "@id", Val(nodename & ""), "@grupo", Val(name2 & ""), "@categoria", Val(name1 & ""))
    End Sub

#End Region

End Class
