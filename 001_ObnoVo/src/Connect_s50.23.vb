Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ' Articulo dado de alta por getERP_importarVacioArticulo en la fila de Excel en curso:
    ' getERP_importardatos2 le escribe todos los datos, no solo los que Form11 marca.
    Private articuloImportadoNuevo As String = ""

#Region "Busquedas de codigos"

    ''' <summary>
    ''' Existence check by exact code: the stored code comes back trimmed, so a caller can compare
    ''' it with its own trimmed input.
    ''' </summary>
    Public Function getERP_getArticulo(codigo As Object) As String
        Return Trim(getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.articulo where codigo=@codigo", "@codigo", Trim(Convert.ToString(codigo))))
    End Function

    ''' <summary>
    ''' Articulo con alguno de los codigos de la lista (SQL: 'a','b') como codigo de barras o como
    ''' referencia de proveedor; "" si ninguno.
    ''' </summary>
    Public Function getERP_findArticulo(ListaReferencias As Object) As String
        ' Each item between single quotes is one code, and doubled quotes inside it are unescaped,
        ' so "'84123','O''Neil'" gives 84123 and O'Neil; blank items are skipped.
        Dim codigos As New List(Of String)
        For Each codigo As Match In Regex.Matches(Convert.ToString(ListaReferencias), "'((?:[^']|'')*)'")
            If Trim(codigo.Groups(1).Value) <> "" Then codigos.Add(Trim(Replace(codigo.Groups(1).Value, "''", "'")))
        Next
        ' Codes are tried in list order and the first one that finds an article wins, so the list
        ' order counts for more than the barcode-versus-reference priority of the query.
        For Each codigo As String In codigos
            ' A barcode match (orden 1) sorts before a supplier reference match (orden 2), and
            ' ties go to the lowest article code; rtrim on the stored columns lets padded values
            ' still match the trimmed code.
            Dim articulo As String = Trim(getERPSingleValueParametros("select top 1 articulo from (select articulo,1 as orden from [" & Gestion & "].dbo.barras where rtrim(barras)=@codigo union select articulo,2 as orden from [" & Gestion & "].dbo.referpro where rtrim(referencia)=@codigo) t order by orden,articulo", "@codigo", codigo))
            If articulo <> "" Then Return articulo
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Unlike getERP_getArticulo, the value comes back as the query returns it, without Trim.
    ''' </summary>
    Public Function GetERP_getTarifa(codigo As Object) As String
        Return getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.tarifas where codigo=@codigo", "@codigo", Trim(Convert.ToString(codigo)))
    End Function

    ''' <summary>
    ''' Same exact-code check as GetERP_getTarifa, against the supplier table and without trimming
    ''' the result.
    ''' </summary>
    Public Function getERP_getProveedor(codigo As Object) As String
        Return getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.proveed where codigo=@codigo", "@codigo", Trim(Convert.ToString(codigo)))
    End Function

    ''' <summary>
    ''' Codigo de la familia con ese nombre o codigo; "" si no existe. Igual para subfamilias,
    ''' marcas y caracteristicas.
    ''' </summary>
    Public Function getERP_getFamilia(codigo As Object) As String
        ' All four lookups share codigoPorNombre and differ only in the table, so a name or a code
        ' in an Excel cell resolves the same way for each.
        Return codigoPorNombre("familias", codigo)
    End Function

    Public Function getERP_getSubFamilia(codigo As Object) As String
        Return codigoPorNombre("subfam", codigo)
    End Function

    Public Function getERP_getMarca(codigo As Object) As String
        Return codigoPorNombre("marcas", codigo)
    End Function

    Public Function getERP_getCaracteristica(codigo As Object) As String
        Return codigoPorNombre("carac", codigo)
    End Function

    ''' <summary>
    ''' Table names come only from the fixed literals of the four wrappers above.
    ''' </summary>
    Private Function codigoPorNombre(tabla As String, nombre As Object) As String
        ' A blank name returns "" without a query, so an empty cell never matches a row with a
        ' blank name or code.
        If Trim(Convert.ToString(nombre)) = "" Then Return ""
        ' An exact code match sorts first: if one row has codigo "01" and another has nombre "01",
        ' input "01" returns the first. Among several rows with the same name, the order sets no
        ' tie-break.
        Return getERPSingleValueParametros("select top 1 codigo from [" & Gestion & "].dbo." & tabla & " where nombre=@nombre or codigo=@nombre order by case when codigo=@nombre then 0 else 1 end", "@nombre", Trim(Convert.ToString(nombre)))
    End Function

    ''' <summary>
    ''' Exact-code check of the IVA type, used before writing it into an article.
    ''' </summary>
    Public Function getERP_getTipo_iva(codigo As Object) As String
        Return getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.tipo_iva where codigo=@codigo", "@codigo", Trim(Convert.ToString(codigo)))
    End Function

    ''' <summary>
    ''' Tipo de IVA con ese porcentaje (el de codigo menor); "" si ninguno.
    ''' </summary>
    Function getERP_getTipo_iva_byIVA(rate As String) As String
        ' Val reads the leading number, so "21", "21.00" and "21%" all look for rate 21. The
        ' coalesce turns the null that min gives over no rows into "".
        Return Trim(getERPSingleValueParametros("select coalesce(min(codigo),'') as codigo from [" & Gestion & "].dbo.tipo_iva where iva=@iva", "@iva", Val(rate)))
    End Function

#End Region

#Region "Importacion de articulos (Excel)"

    ''' <summary>
    ''' The update does not check that the IVA code exists, and the function always returns "".
    ''' </summary>
    Function getERP_setTipo_iva(codigo As Object, val As Object) As String
        execERPParametros("update [" & Gestion & "].dbo.articulo set tipo_iva=@tipo_iva where codigo=@codigo", "@tipo_iva", Trim(Convert.ToString(val)), "@codigo", Trim(Convert.ToString(codigo)))
        Return ""
    End Function

    ''' <summary>
    ''' The name is trimmed and then cut to LongitudNombreArticulo characters, the same limit used
    ''' when the article is created.
    ''' </summary>
    Public Function getERP_setNombreArticulo(codigo As Object, nombre As Object) As String
        execERPParametros("update [" & Gestion & "].dbo.articulo set nombre=@nombre where codigo=@codigo", "@nombre", Left(Trim(Convert.ToString(nombre)), LongitudNombreArticulo), "@codigo", Trim(Convert.ToString(codigo)))
        Return ""
    End Function

    ''' <summary>
    ''' Definicion del articulo en un idioma (idi_art y, con el modulo de idiomas, su tabla).
    ''' </summary>
    Sub getERP_insertArticulo(CodigoImportar As Object, DefinicionImportar As Object, idioma As Object)
        ' Both statements below take the same parameter array, so each must use exactly @codigo,
        ' @idioma and @definicion.
        Dim pares() As Object = {"@codigo", Trim(Convert.ToString(CodigoImportar)), "@idioma", Trim(Convert.ToString(idioma)), "@definicion", Trim(Convert.ToString(DefinicionImportar))}
        ' With a language module configured, the definition is written both to its table and to
        ' idi_art; without one, only idi_art is written.
        If Trim(MultiIdi) <> "" Then
            ' A new row gets the definition in traduc and blanks elsewhere; an existing row has
            ' only traduc changed, so its observations and metadata stay.
            execERPParametros("if not exists (select * from [" & MultiIdi & "].dbo.articulo where codigo=@codigo and idioma=@idioma) " &
                              "insert into [" & MultiIdi & "].dbo.articulo (idioma,codigo,traduc,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,@definicion,'','','','','') " &
                              "else update [" & MultiIdi & "].dbo.articulo set traduc=@definicion where codigo=@codigo and idioma=@idioma", pares)
        End If
        ' Same upsert on idi_art, keyed by articulo and idioma, with the definition in the
        ' definicion column.
        execERPParametros("if not exists (select * from [" & Gestion & "].dbo.idi_art where articulo=@codigo and idioma=@idioma) " &
                          "insert into [" & Gestion & "].dbo.idi_art (idioma,articulo,definicion,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,@definicion,'','','','','') " &
                          "else update [" & Gestion & "].dbo.idi_art set definicion=@definicion where articulo=@codigo and idioma=@idioma", pares)
    End Sub

    ''' <summary>
    ''' Observacion del articulo ("texto ### html"): la del articulo en el idioma principal (idioma en
    ''' blanco) o la del idioma.
    ''' </summary>
    Public Function getERP_getObservacioArticulo(CodigoImportar As Object, nombre As Object, idioma As Object) As String
        ' A blank language reads observacio of the article itself, the field that
        ' getERP_importarVacioArticulo fills on creation.
        If Trim(Convert.ToString(idioma)) = "" Then
            Return getERPSingleValueParametros("select observacio from [" & Gestion & "].dbo.articulo where codigo=@codigo", "@codigo", Trim(Convert.ToString(CodigoImportar)))
        End If
        ' The If picks the whole table-and-key fragment, language module table when MultiIdi is
        ' set, idi_art otherwise, and then " and idioma=@idioma" is appended to either one.
        Return getERPSingleValueParametros("select observa from [" & If(Trim(MultiIdi) <> "", MultiIdi & "].dbo.articulo where codigo=@codigo", Gestion & "].dbo.idi_art where articulo=@codigo") & " and idioma=@idioma",
                                  "@codigo", Trim(Convert.ToString(CodigoImportar)), "@idioma", Trim(Convert.ToString(idioma)))
    End Function

    ''' <summary>
    ''' This is the write side of getERP_getObservacioArticulo and picks the same table for each
    ''' case.
    ''' </summary>
    Public Sub getERP_updateObservacioArticulo(CodigoImportar As Object, ObservacionTotal As Object, idioma As Object)
        ' The observation is not trimmed, so the whitespace around the "text ### html" pair
        ' reaches the database as given.
        Dim pares() As Object = {"@codigo", Trim(Convert.ToString(CodigoImportar)), "@idioma", Trim(Convert.ToString(idioma)), "@observacio", Convert.ToString(ObservacionTotal)}
        ' The main language only updates the article, so nothing is written for a code that does
        ' not exist.
        If Trim(Convert.ToString(idioma)) = "" Then
            execERPParametros("update [" & Gestion & "].dbo.articulo set observacio=@observacio where codigo=@codigo", pares)
        ElseIf Trim(MultiIdi) <> "" Then
            execERPParametros("if not exists (select * from [" & MultiIdi & "].dbo.articulo where codigo=@codigo and idioma=@idioma) " &
                              "insert into [" & MultiIdi & "].dbo.articulo (idioma,codigo,traduc,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,'','',@observacio,'','','') " &
                              "else update [" & MultiIdi & "].dbo.articulo set observa=@observacio where codigo=@codigo and idioma=@idioma", pares)
        Else
            ' A row created here gets a blank definicion; a later getERP_insertArticulo fills it
            ' through its update branch.
            execERPParametros("if not exists (select * from [" & Gestion & "].dbo.idi_art where articulo=@codigo and idioma=@idioma) " &
                              "insert into [" & Gestion & "].dbo.idi_art (idioma,articulo,definicion,amplia,observa,metatitulo,metadescription,metakeywords) values (@idioma,@codigo,'','',@observacio,'','','') " &
                              "else update [" & Gestion & "].dbo.idi_art set observa=@observacio where articulo=@codigo and idioma=@idioma", pares)
        End If
    End Sub

    ''' <summary>
    ''' Valor de un campo adicional del articulo (se crea la fila si falta).
    ''' </summary>
    Private Sub guardarCampoAdicional(articulo As String, campo As String, valor As String)
        ' Upsert keyed by fichero ARTICULO, codigo and campo. Math.Max keeps the width at least 1,
        ' because Left raises an error on a negative length; with width 0 the first character is
        ' still kept.
        execERPParametros("if not exists (select codigo from [" & Gestion & "].dbo.multicam where fichero='ARTICULO' and codigo=@codigo and campo=@campo) " &
                          "insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) values ('ARTICULO',@codigo,@campo,@valor) " &
                          "else update [" & Gestion & "].dbo.multicam set valor=@valor where fichero='ARTICULO' and codigo=@codigo and campo=@campo",
                          "@codigo", articulo, "@campo", campo, "@valor", Left(valor, Math.Max(AnchoMaximoValorMulticam, 1)))
    End Sub

    ''' <summary>
    ''' Datos de la ficha de un articulo que ya existe, los que Form11 marca para actualizar
    ''' (nombre, IVA y observaciones los escribe Form1). Una celda vacia no borra el dato.
    ''' </summary>
    Public Sub getERP_importarDatos(CodigoImportar As Object, Metatitulo As Object, Metadescription As Object, MetaKeywords As Object, ImagenImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, UltCosteImportar As Object, UbicacionImportar As Object, FechaBajaImportar As Object, FechaAltaImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, Dto1_compraImportar As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        ' The SET list is built only from fields that are both ticked in Form11 and non-empty, so
        ' a single UPDATE carries exactly those columns.
        Dim codigo As String = Trim(Convert.ToString(CodigoImportar))
        Dim campos As New List(Of String)
        Dim pares As New List(Of Object) From {"@codigo", codigo}
        ' A value is skipped when its box is unticked, when it is a blank string, or when it is
        ' DBNull; numbers and dates that are not DBNull always pass.
        Dim poner = Sub(marcado As Boolean, columna As String, valor As Object)
                        If marcado AndAlso Not (TypeOf valor Is String AndAlso Trim(valor) = "") AndAlso Not IsDBNull(valor) Then
                            campos.Add(columna & "=@" & columna)
                            pares.Add("@" & columna) : pares.Add(valor)
                        End If
                    End Sub
        ' The image path is cut to LongitudImagen, as on creation.
        poner(Form11.CheckBox5.Checked, "imagen", Left(Trim(Convert.ToString(ImagenImportar)), LongitudImagen))
        poner(Form11.CheckBox10.Checked, "familia", Trim(Convert.ToString(CodigoFamiliaImportar)))
        poner(Form11.CheckBox11.Checked, "subfamilia", Trim(Convert.ToString(CodigoSubfamiliaImportar)))
        poner(Form11.CheckBox9.Checked, "marca", Trim(Convert.ToString(CodigoMarcaImportar)))
        poner(Form11.CheckBox19.Checked, "carac", Trim(Convert.ToString(CodigoCaracteristicaImportar)))
        poner(Form11.CheckBox7.Checked, "ubicacion", Trim(Convert.ToString(UbicacionImportar)))
        ' The column name depends on the TieneNombre2Articulo member, not on any parameter of this
        ' method.
        poner(Form11.CheckBox16.Checked, IIf(TieneNombre2Articulo, "nombre2", "definicion2"), Trim(Convert.ToString(AmpliacionDef)))
        ' A cell that fechaERP turns into DBNull is skipped by poner, so an empty date keeps the
        ' stored one.
        poner(Form11.CheckBox17.Checked, "fechaalta", fechaERP(FechaAltaImportar))
        ' A zero or non-numeric cost (Val gives 0) is dropped before the checkbox is even looked
        ' at.
        If Val(Convert.ToString(UltCosteImportar)) <> 0 Then poner(Form11.CheckBox8.Checked, "cost_ult1", Val(Convert.ToString(UltCosteImportar)))
        ' baja is always written when the box is ticked. fecha_baj is only set when a date is
        ' given, so reactivating an article keeps its old withdrawal date.
        If Form11.CheckBox14.Checked Then
            ' Con fecha de baja el articulo queda de baja desde esa fecha; sin ella vuelve a estar de alta.
            poner(True, "baja", IIf(IsDBNull(fechaERP(FechaBajaImportar)), 0, 1))
            ' The date is converted again by fechaERP rather than reusing the earlier result.
            If Not IsDBNull(fechaERP(FechaBajaImportar)) Then poner(True, "fecha_baj", fechaERP(FechaBajaImportar))
        End If
        ' With nothing ticked or everything blank there is no UPDATE at all.
        If campos.Count > 0 Then
            ' pares starts with @codigo and then holds one name/value pair per entry of campos, in
            ' the same order.
            execERPParametros("update [" & Gestion & "].dbo.articulo set " & String.Join(",", campos) & " where codigo=@codigo", pares.ToArray)
        End If

        ' Metadatos: los del idioma principal son los campos adicionales #A0, #A2 y #A1.
        If Trim(Convert.ToString(idioma)) = "" Then
            ' These metadata rows are upserted in multicam, so an article without the field row
            ' still gets it.
            If Form11.CheckBox22.Checked And Trim(Convert.ToString(Metatitulo)) <> "" Then guardarCampoAdicional(codigo, "#A0", Trim(Convert.ToString(Metatitulo)))
            If Form11.CheckBox21.Checked And Trim(Convert.ToString(Metadescription)) <> "" Then guardarCampoAdicional(codigo, "#A2", Trim(Convert.ToString(Metadescription)))
            If Form11.CheckBox20.Checked And Trim(Convert.ToString(MetaKeywords)) <> "" Then guardarCampoAdicional(codigo, "#A1", Trim(Convert.ToString(MetaKeywords)))
        Else
            ' Each tuple holds the Form11 flag, the column name (used as is in the SQL) and the
            ' cell value.
            For Each meta In {Tuple.Create(Form11.CheckBox22.Checked, "metatitulo", Metatitulo), Tuple.Create(Form11.CheckBox21.Checked, "metadescription", Metadescription), Tuple.Create(Form11.CheckBox20.Checked, "metakeywords", MetaKeywords)}
                If meta.Item1 And Trim(Convert.ToString(meta.Item3)) <> "" Then
                    ' Only an update: if the article has no row for this language yet, the
                    ' metadata is not stored. The table choice is the same one
                    ' getERP_getObservacioArticulo makes.
                    execERPParametros("update [" & If(Trim(MultiIdi) <> "", MultiIdi & "].dbo.articulo set " & meta.Item2 & "=@valor where codigo=@codigo", Gestion & "].dbo.idi_art set " & meta.Item2 & "=@valor where articulo=@codigo") & " and idioma=@idioma",
                                      "@valor", Trim(Convert.ToString(meta.Item3)), "@codigo", codigo, "@idioma", Trim(Convert.ToString(idioma)))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Precio del articulo en una tarifa: el precio es con IVA si la tarifa lo incluye, y la otra
    ''' columna se calcula con el IVA del articulo.
    ''' </summary>
    Private Sub actualizarPvpTarifa(articulo As String, tarifa As String, precio As Double)
        ' The rate comes from the article's own IVA type, so the IVA type must already be written
        ' before prices are set.
        Dim iva As Double = Val(getERPSingleValueParametros("select coalesce(t2.iva,0) from [" & Gestion & "].dbo.articulo t1 inner join [" & Gestion & "].dbo.tipo_iva t2 on t1.tipo_iva=t2.codigo where t1.codigo=@articulo", "@articulo", articulo))
        ' Only the text "True" counts as including IVA; any other result treats the price as net.
        Dim ivaIncluido As Boolean = getERPSingleValueParametros("select iva_inc from [" & Gestion & "].dbo.tarifas where codigo=@tarifa", "@tarifa", tarifa) = "True"
        ' With IVA included and a rate of 21, price 121 gives pvp 121/1.21 = 100 and pvpiva 121;
        ' without it, price 100 gives pvp 100 and pvpiva 121. Both are rounded to 6 decimals.
        Dim pvp As Double = IIf(ivaIncluido, Math.Round(precio / (1 + iva / 100), 6), precio)
        Dim pvpiva As Double = IIf(ivaIncluido, precio, Math.Round(precio * (1 + iva / 100), 6))
        ' Upsert keyed by articulo and tarifa, so both columns of an existing price row are
        ' overwritten.
        execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.pvp where articulo=@articulo and tarifa=@tarifa) " &
                          "insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) values (@articulo,@tarifa,@pvp,@pvpiva) " &
                          "else update [" & Gestion & "].dbo.pvp set pvp=@pvp,pvpiva=@pvpiva where articulo=@articulo and tarifa=@tarifa",
                          "@articulo", articulo, "@tarifa", tarifa, "@pvp", pvp, "@pvpiva", pvpiva)
    End Sub

    ''' <summary>
    ''' Precio de tarifa, codigo de barras, proveedor (precio, descuentos, referencia) y stock de una
    ''' fila de Excel: todo para el articulo recien creado, lo que marca Form11 para uno que ya
    ''' existia. El stock entra como regularizacion del almacen (por defecto el de Form1).
    ''' </summary>
    Public Sub getERP_importardatos2(CodigoImportar As Object, AlmacenImportar As Object, StockImportar As Object, FechaStockImportar As Object, TarifaImportar As Object, PvpImportar As Object, BarrasImportar As Object, ProveedorImportar As Object, PcompraImportar As Object, EmpresaImportar As Object, UltCosteImportar As Object, Dto1_compraImportar As Object, LineaRegulari As Object, DefinicionImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, ReferproImportar As Object, Dto2_compraImportar As Object, Dto3_compraImportar As Object, idioma As Object)
        Dim codigo As String = Trim(Convert.ToString(CodigoImportar))
        ' An article counts as new only when getERP_importarVacioArticulo created this same code
        ' just before, for this row; a blank code never counts as new.
        Dim nuevo As Boolean = (codigo <> "" And codigo = articuloImportadoNuevo)

        ' A tariff code and a non-zero price are both needed; a zero or non-numeric price leaves
        ' the tariff alone.
        If (nuevo Or Form11.CheckBox13.Checked) And Trim(Convert.ToString(TarifaImportar)) <> "" And Val(Convert.ToString(PvpImportar)) <> 0 Then
            actualizarPvpTarifa(codigo, Trim(Convert.ToString(TarifaImportar)), Val(Convert.ToString(PvpImportar)))
        End If

        ' Barcodes are only added, with unidades 1, when the pair is missing; the article's other
        ' barcodes stay.
        If (nuevo Or Form11.CheckBox3.Checked) And Trim(Convert.ToString(BarrasImportar)) <> "" Then
            execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.barras where articulo=@articulo and barras=@barras) insert into [" & Gestion & "].dbo.barras (articulo,barras,unidades) values (@articulo,@barras,1)",
                              "@articulo", codigo, "@barras", Trim(Convert.ToString(BarrasImportar)))
        End If

        Dim proveedor As String = Trim(Convert.ToString(ProveedorImportar))
        ' Either the price box or the reference box makes sure the referpro row exists first, so
        ' the updates below always have a row to change.
        If proveedor <> "" And (nuevo Or Form11.CheckBox4.Checked Or Form11.CheckBox6.Checked) Then
            Dim pares() As Object = {"@articulo", codigo, "@proveedor", proveedor}
            execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.referpro where articulo=@articulo and proveedor=@proveedor) insert into [" & Gestion & "].dbo.referpro (articulo,proveedor) values (@articulo,@proveedor)", pares)
            ' Blank discount cells become 0 through Val and overwrite the stored discounts
            ' whenever a purchase price is given.
            If (nuevo Or Form11.CheckBox4.Checked) And Val(Convert.ToString(PcompraImportar)) <> 0 Then
                execERPParametros("update [" & Gestion & "].dbo.referpro set precio=@precio,dto1=@dto1,dto2=@dto2,dto3=@dto3 where articulo=@articulo and proveedor=@proveedor",
                                  "@precio", Val(Convert.ToString(PcompraImportar)), "@dto1", Val(Convert.ToString(Dto1_compraImportar)), "@dto2", Val(Convert.ToString(Dto2_compraImportar)), "@dto3", Val(Convert.ToString(Dto3_compraImportar)), "@articulo", codigo, "@proveedor", proveedor)
            End If
            ' The supplier reference is written only when the cell has text, so an empty cell
            ' keeps the old one.
            If (nuevo Or Form11.CheckBox6.Checked) And Trim(Convert.ToString(ReferproImportar)) <> "" Then
                execERPParametros("update [" & Gestion & "].dbo.referpro set referencia=@referencia where articulo=@articulo and proveedor=@proveedor", "@referencia", Trim(Convert.ToString(ReferproImportar)), "@articulo", codigo, "@proveedor", proveedor)
            End If
        End If

        ' IsNumeric accepts "0", so a zero stock is recorded as a regularisation; blank or text
        ' cells skip the whole block.
        If (nuevo Or Form11.CheckBox15.Checked) And IsNumeric(Trim(Convert.ToString(StockImportar))) Then
            Dim almacen As String = Trim(Convert.ToString(AlmacenImportar))
            ' In console mode there is no fallback to the form, and a blank warehouse then skips
            ' the stock entry.
            If almacen = "" And Not modoConsola Then almacen = Trim(Convert.ToString(Form1.ComboBox15.SelectedValue))
            Dim empresa As String = Trim(Convert.ToString(EmpresaImportar))
            ' A blank company falls back to EmpresaStock.
            If empresa = "" Then empresa = EmpresaStock
            Dim fecha As Object = fechaERP(FechaStockImportar)
            ' A missing or invalid date counts the stock as of today.
            If IsDBNull(fecha) Then fecha = Today
            If almacen <> "" Then
                Dim linea As Integer = Val(Convert.ToString(LineaRegulari))
                If linea = 0 Then linea = Val(getERPSingleValueParametros("select coalesce(max(linia),0)+1 from [" & Gestion & "].dbo.regulari where empresa=@empresa and almacen=@almacen and fecha=@fecha", "@empresa", empresa, "@almacen", almacen, "@fecha", fecha))
                ' talla and color are left blank, so the stock applies to the article without
                ' variants.
                execERPParametros("insert into [" & Gestion & "].dbo.regulari (empresa,almacen,fecha,linia,articulo,talla,color,final) values (@empresa,@almacen,@fecha,@linia,@articulo,'','',@final)",
                                  "@empresa", empresa, "@almacen", almacen, "@fecha", fecha, "@linia", linea, "@articulo", codigo, "@final", Val(Trim(Convert.ToString(StockImportar))))
            End If
        End If
        ' The mark is cleared at the end of every call, so a later row with the same code is
        ' handled as an existing article.
        articuloImportadoNuevo = ""
    End Sub

    ''' <summary>
    ''' Alta del articulo de una fila de Excel que no existe en el ERP.
    ''' </summary>
    Public Sub getERP_importarVacioArticulo(TieneNombre2Articulo As Object, CodigoImportar As Object, DefinicionImportar As Object, CodigoFamiliaImportar As Object, CodigoSubfamiliaImportar As Object, CodigoMarcaImportar As Object, Tipo_ivaImportar As Object, ObservacionCorta As Object, ObservacionLarga As Object, UltCosteImportar As Object, UbicacionImportar As Object, AmpliacionDef As Object, CodigoCaracteristicaImportar As Object, ImagenImportar As Object)
        ' The code is trimmed and cut to LongitudCodigoArticulo before insert and before it is
        ' stored as the new-article mark.
        Dim codigo As String = Left(Trim(Convert.ToString(CodigoImportar)), LongitudCodigoArticulo)
        Dim observacio As String = ""
        ' With "Botas" and "<p>Piel</p>" the field becomes "Botas", a line break, "###", a line
        ' break, then "<p>Piel</p>"; with both cells blank it stays "".
        If Trim(Convert.ToString(ObservacionCorta)) <> "" Or Trim(Convert.ToString(ObservacionLarga)) <> "" Then observacio = Trim(Convert.ToString(ObservacionCorta)) & vbCrLf & "###" & vbCrLf & Trim(Convert.ToString(ObservacionLarga))
        ' Family, subfamily, brand and characteristic are inserted as given, so the create methods
        ' below must run earlier if those codes are new.
        If execERPParametros("insert into [" & Gestion & "].dbo.articulo (codigo,nombre,familia,subfamilia,marca,carac,tipo_iva,observacio,cost_ult1,ubicacion," & IIf(TieneNombre2Articulo = True, "nombre2", "definicion2") & ",imagen,fechaalta) " &
                             "values (@codigo,@nombre,@familia,@subfamilia,@marca,@carac,@tipo_iva,@observacio,@coste,@ubicacion,@ampliacion,@imagen,@fechaalta)",
                             "@codigo", codigo, "@nombre", Left(Trim(Convert.ToString(DefinicionImportar)), LongitudNombreArticulo), "@familia", Trim(Convert.ToString(CodigoFamiliaImportar)),
                             "@subfamilia", Trim(Convert.ToString(CodigoSubfamiliaImportar)), "@marca", Trim(Convert.ToString(CodigoMarcaImportar)), "@carac", Trim(Convert.ToString(CodigoCaracteristicaImportar)),
                             "@tipo_iva", Trim(Convert.ToString(Tipo_ivaImportar)), "@observacio", observacio, "@coste", Val(Convert.ToString(UltCosteImportar)), "@ubicacion", Trim(Convert.ToString(UbicacionImportar)),
                             "@ampliacion", Trim(Convert.ToString(AmpliacionDef)), "@imagen", Left(Trim(Convert.ToString(ImagenImportar)), LongitudImagen), "@fechaalta", Today) Then
            ' If the insert fails, for example on a duplicate code, the mark is not set and
            ' getERP_importardatos2 only writes what Form11 ticks.
            articuloImportadoNuevo = codigo
        End If
    End Sub

    ''' <summary>
    ''' Familia nueva con el nombre de la hoja; el codigo es el nombre seguido del prefijo, al largo
    ''' de los codigos de familia, y las cuentas las de las demas familias.
    ''' </summary>
    Sub GetERP_crearFamilia(NombreFamiliaImportar As Object)
        ' A blank name, or one that already matches a family by name or code, creates nothing, so
        ' repeated sheets are harmless.
        Dim nombre As String = Trim(Convert.ToString(NombreFamiliaImportar))
        If nombre = "" OrElse getERP_getFamilia(nombre) <> "" Then Exit Sub
        ' The name comes first and the prefix after it, then the text is cut to the code length
        ' and trimmed. With a code length of 4, "Calzado" gives "Calz"; a short name is padded
        ' with the prefix.
        execERPParametros("insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) values (@codigo,@nombre,@compra,@venta)",
                          "@codigo", Trim(Left(nombre & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia)), "@nombre", nombre, "@compra", getERP_cuentaContableCompra(), "@venta", getERP_cuentaContableVenta())
    End Sub

    ''' <summary>
    ''' Same rule as GetERP_crearFamilia, using the subfamily code length; the new subfamily is tied
    ''' to no family.
    ''' </summary>
    Sub getERP_crearSubFamilia(NombreSubfamiliaImportar As Object)
        Dim nombre As String = Trim(Convert.ToString(NombreSubfamiliaImportar))
        If nombre = "" OrElse getERP_getSubFamilia(nombre) <> "" Then Exit Sub
        execERPParametros("insert into [" & Gestion & "].dbo.subfam (codigo,nombre,familia) values (@codigo,@nombre,'')", "@codigo", Trim(Left(nombre & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia)), "@nombre", nombre)
    End Sub

    ''' <summary>
    ''' Same rule as GetERP_crearFamilia, using the brand code length and no accounting accounts.
    ''' </summary>
    Sub getERP_crearMarca(NombreMarcaImportar As Object)
        Dim nombre As String = Trim(Convert.ToString(NombreMarcaImportar))
        If nombre = "" OrElse getERP_getMarca(nombre) <> "" Then Exit Sub
        execERPParametros("insert into [" & Gestion & "].dbo.marcas (codigo,nombre) values (@codigo,@nombre)", "@codigo", Trim(Left(nombre & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca)), "@nombre", nombre)
    End Sub

    ''' <summary>
    ''' Here the width is read from the codigo column itself, and the code is padded with hyphens
    ''' instead of the prefix.
    ''' </summary>
    Sub getERP_crearCaracteristica(NombreCaracteristicaImportar As Object)
        Dim nombre As String = Trim(Convert.ToString(NombreCaracteristicaImportar))
        If nombre = "" OrElse getERP_getCaracteristica(nombre) <> "" Then Exit Sub
        Dim longitud As Integer = anchoColumna("carac", "codigo")
        ' A width of 0 falls back to 2: "A" gives "A-" and "Rojo" gives "Ro".
        If longitud = 0 Then longitud = 2
        execERPParametros("insert into [" & Gestion & "].dbo.carac (codigo,nombre) values (@codigo,@nombre)", "@codigo", Trim(Left(nombre & "---------", longitud)), "@nombre", nombre)
    End Sub

    ''' <summary>
    ''' Tras una importacion: sin codigos de barras vacios, todo articulo con fila en cada tarifa y
    ''' en cada campo adicional, y el proveedor unico de un articulo como predeterminado.
    ''' </summary>
    Sub cleanupPostExport()
        ' rtrim also catches barcodes made only of spaces.
        execERP("delete from [" & Gestion & "].dbo.barras where rtrim(barras)=''", 4)
        ' The join on 1=1 pairs every article with every tariff, and only the pairs with no pvp
        ' row are added, at price 0; existing prices are not touched.
        execERP("insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''", 4)
        ' Only fields of mcampos flagged for articles (articulo=1) are added, matched on trimmed
        ' code and field, with an empty value.
        execERP("insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1", 4)
        ' Articles with several suppliers are left as they are; only a sole supplier becomes the
        ' default.
        execERP("update [" & Gestion & "].dbo.referpro set predet=1 where articulo in ( select articulo from [" & Gestion & "].dbo.referpro group by articulo having count(*)=1)", 4)
    End Sub

#End Region

#Region "Importacion del catalogo de la tienda"

    ''' <summary>
    ''' The match ignores case; the reader returned must be closed by the caller.
    ''' </summary>
    Public Function getERP_marca(marca As String) As SqlDataReader
        Return getERPdataParametros("select * from [" & Gestion & "].dbo.marcas where upper(nombre)=upper(@nombre)", "@nombre", Trim(marca))
    End Function

    ''' <summary>
    ''' Same case-insensitive match as getERP_marca, returning only the trimmed code.
    ''' </summary>
    Public Function getERP_marca2(ByVal nombre As String) As String
        Return Trim(getERPSingleValueParametros("select codigo from [" & Gestion & "].dbo.marcas where upper(nombre)=upper(@nombre)", "@nombre", Trim(nombre)))
    End Function

    ''' <summary>
    ''' Upsert by code: an existing brand gets both its name and its photo overwritten.
    ''' </summary>
    Sub getERP_importarMarca(ByVal CodigoMarca As String, RutaimagenEuroWin As String, nombre As String)
        execERPParametros("if not exists (select codigo from [" & Gestion & "].dbo.marcas where codigo=@codigo) insert into [" & Gestion & "].dbo.marcas (codigo,nombre,foto) values (@codigo,@nombre,@foto) " &
                          "else update [" & Gestion & "].dbo.marcas set nombre=@nombre,foto=@foto where codigo=@codigo",
                          "@codigo", Trim(CodigoMarca), "@nombre", Trim(nombre), "@foto", Trim(RutaimagenEuroWin))
    End Sub

    ''' <summary>
    ''' The photo path is stored in upper case here, and every brand with that name, ignoring case,
    ''' is updated.
    ''' </summary>
    Public Sub getERP_updateFotoMarca(ByVal marca As String, RutaimagenEuroWin As String)
        execERPParametros("update [" & Gestion & "].dbo.marcas set foto=@foto where upper(nombre)=upper(@nombre)", "@foto", UCase(Trim(RutaimagenEuroWin)), "@nombre", Trim(marca))
    End Sub

    ''' <summary>
    ''' Quita las imagenes del articulo (no el QR, linea 100) antes de traer las de la tienda.
    ''' </summary>
    Public Sub borrarimagendelArticulo(ByVal codigo As String)
        ' The main image is cleared too, so importImagendelArticulo and importImagen2delArticulo
        ' rebuild both.
        execERPParametros("delete from [" & Gestion & "].dbo.art_foto where articulo=@codigo and not linea=100", "@codigo", Trim(codigo))
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen='' where codigo=@codigo", "@codigo", Trim(codigo))
    End Sub

    ''' <summary>
    ''' Imagen principal del articulo.
    ''' </summary>
    Public Sub importImagendelArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String)
        ' The path is cut to LongitudImagen, the same width used on import from Excel.
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo=@codigo", "@imagen", Left(Trim(RutaimagenEurowin), LongitudImagen), "@codigo", Trim(codigo))
    End Sub

    ''' <summary>
    ''' Imagen Z (0 la primera) entre las imagenes del articulo que se suben (orden 0), si aun no
    ''' la tiene.
    ''' </summary>
    Public Sub importImagen2delArticulo(ByVal codigo As String, ByVal RutaimagenEurowin As String, ByVal Z As Integer)
        execERPParametros("if not exists (select articulo from [" & Gestion & "].dbo.art_foto where articulo=@codigo and rtrim(imagen)=@imagen) " &
                          "insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) select @codigo,case when exists (select linea from [" & Gestion & "].dbo.art_foto where articulo=@codigo and linea=@linea) then coalesce(max(linea),0)+1 else @linea end,@imagen,0,1 from [" & Gestion & "].dbo.art_foto where articulo=@codigo",
                          "@codigo", Trim(codigo), "@imagen", Trim(RutaimagenEurowin), "@linea", Z + 1)
    End Sub

    ''' <summary>
    ''' Tras traer el catalogo: cada articulo con fila en cada campo adicional, y en la tarifa de la
    ''' tienda el precio escrito en pvp y pvpiva queda bien repartido segun la tarifa incluya el IVA.
    ''' </summary>
    Public Sub importMulticamPVP()
        ' Limiting t3 to fichero ARTICULO keeps rows of other files from counting as existing, and
        ' t1.codigo is not null drops the empty row the right join gives when there are no
        ' articles.
        execERP("insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) and t3.fichero='ARTICULO' where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t1.codigo is not null", 4)
        ' Both updates below touch only the tariff configured as TarifaTienda.
        Dim pares() As Object = {"@tarifa", RecuperarValoresConfiguracion("TarifaTienda", False).ToString}
        ' Only rows where pvp equals pvpiva are treated as unsplit, so running this again leaves
        ' them as they are. With IVA included at 21, 121 in both becomes pvp 100.
        execERPParametros("update t1 set t1.pvp=round(t1.pvpiva/(1+t3.iva/100),6) from [" & Gestion & "].dbo.pvp t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo inner join [" & Gestion & "].dbo.tipo_iva t3 on t2.tipo_iva=t3.codigo inner join [" & Gestion & "].dbo.tarifas t4 on t1.tarifa=t4.codigo " &
                          "where t1.tarifa=@tarifa and t4.iva_inc=1 and t1.pvp=t1.pvpiva and t3.iva<>0", pares)
        ' For a tariff without IVA, 100 in both becomes pvpiva 121. A rate of 0 is skipped, since
        ' pvp and pvpiva are already equal then.
        execERPParametros("update t1 set t1.pvpiva=round(t1.pvp*(1+t3.iva/100),6) from [" & Gestion & "].dbo.pvp t1 inner join [" & Gestion & "].dbo.articulo t2 on t1.articulo=t2.codigo inner join [" & Gestion & "].dbo.tipo_iva t3 on t2.tipo_iva=t3.codigo inner join [" & Gestion & "].dbo.tarifas t4 on t1.tarifa=t4.codigo " &
                          "where t1.tarifa=@tarifa and t4.iva_inc=0 and t1.pvp=t1.pvpiva and t3.iva<>0", pares)
    End Sub

#End Region

End Class
