Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Ficha de producto"

    ''' <summary>
    ''' "Guardar" de la ficha de producto: datos generales del articulo con el punto verde (importe y
    ''' marca de si lo lleva). Las descripciones llegan juntas en observa, separadas por "###". Sin
    ''' imagen (la de la ficha no se pudo cargar) se conserva la que tenia.
    ''' </summary>
    Public Sub updatePuntoVerde(Nombre, familia, subfamilia, marca, carac, tipo_iva, baja, observa, lcolor, imagen, p_importe, pverde, codigo)
        execERPParametros("update [" & Gestion & "].dbo.articulo set nombre=@nombre,familia=@familia,subfamilia=@subfamilia,marca=@marca,carac=@carac,tipo_iva=@tipo_iva," &
                          "baja=@baja,observacio=@observacio,lcolor=@lcolor,imagen=case when @imagen='' then imagen else @imagen end,p_importe=@p_importe,pverde=@pverde where codigo=@codigo",
                          "@nombre", Trim(Convert.ToString(Nombre)), "@familia", Trim(Convert.ToString(familia)), "@subfamilia", Trim(Convert.ToString(subfamilia)),
                          "@marca", Trim(Convert.ToString(marca)), "@carac", Trim(Convert.ToString(carac)), "@tipo_iva", Trim(Convert.ToString(tipo_iva)),
                          "@baja", CBool(baja), "@observacio", Convert.ToString(observa), "@lcolor", CBool(lcolor),
                          "@imagen", Left(Trim(Convert.ToString(imagen)), If(LongitudImagen > 0, LongitudImagen, 150)),
                          "@p_importe", Val(Replace(Convert.ToString(p_importe), ",", ".")), "@pverde", If(CBool(pverde), 1, 0), "@codigo", Trim(Convert.ToString(codigo)))
    End Sub

    ''' <summary>
    ''' Las otras imagenes de la ficha (DataGridView17: la imagen en OtrasImagenes, su ruta en el
    ''' tooltip, su linea en LineaImagenes) pasan a art_foto en el orden de la lista. La ficha solo
    ''' muestra jpg/jpeg: los documentos del articulo y su codigo QR (linea 100, de generarCodigoQR)
    ''' se conservan. La imagen principal (img) no se repite como otra imagen; una linea ya usada (dos
    ''' imagenes anadidas sin guardar) toma la siguiente.
    ''' </summary>
    Public Sub guardarImagenes2(codigo As Object, DataGridView17 As Object, img As Object)
        Dim articulo As String = Trim(Convert.ToString(codigo))
        Dim ancho As Integer = anchoColumna("art_foto", "imagen")
        execERPParametros("delete from [" & Gestion & "].dbo.art_foto where articulo=@codigo and linea<>100 and (lower(rtrim(imagen)) like '%.jpg' or lower(rtrim(imagen)) like '%.jpeg')", "@codigo", articulo)
        Dim usadas As New List(Of Integer)
        Dim mayor As Integer = 0
        Dim lector As SqlDataReader = getERPdataParametros("select linea from [" & Gestion & "].dbo.art_foto where articulo=@codigo", "@codigo", articulo)
        If Not IsNothing(lector) Then
            Do While lector.Read
                usadas.Add(lector.GetInt32(0))
                mayor = Math.Max(mayor, lector.GetInt32(0))
            Loop
            lector.Close()
        End If
        Dim orden As Integer = 0
        For Each fila As DataGridViewRow In DataGridView17.Rows
            Dim ruta As String = Trim(fila.Cells("OtrasImagenes").ToolTipText)
            If ruta = "" OrElse ruta = Trim(Convert.ToString(img)) Then Continue For
            Dim linea As Integer = Val(Convert.ToString(fila.Cells("LineaImagenes").Value))
            If linea = 100 Then Continue For
            If linea <= 0 OrElse usadas.Contains(linea) Then linea = mayor + 1
            usadas.Add(linea)
            mayor = Math.Max(mayor, linea)
            orden += 1
            execERPParametros("insert into [" & Gestion & "].dbo.art_foto (articulo,linea,imagen,orden,vista) values (@codigo,@linea,@imagen,@orden,1)",
                              "@codigo", articulo, "@linea", linea, "@imagen", If(ancho > 0, Left(ruta, ancho), ruta), "@orden", orden)
        Next
    End Sub

#End Region

End Class
