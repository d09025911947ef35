Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Ficha de producto"

    ''' <summary>
    ''' "Guardar" of the product record (Form1.Button61): the article's general data, its
    ''' observation (short ### long), main image and green dot (pverde, with its amount p_importe).
    ''' </summary>
    Public Sub updatePuntoVerde(Nombre, familia, subfamilia, marca, carac, tipo_iva, baja, observa, lcolor, imagen, p_importe, pverde, codigo)
        execERPParametros("update [" & Gestion & "].dbo.articulo set nombre=@nombre,familia=@familia,subfamilia=@subfamilia,marca=@marca,carac=@carac,tipo_iva=@tipo_iva,baja=@baja,observacio=@observacio,lcolor=@lcolor,imagen=@imagen,p_importe=@p_importe,pverde=@pverde where codigo=@codigo",
                          "@nombre", Left(Trim(Nombre & ""), IIf(LongitudNombreArticulo > 0, LongitudNombreArticulo, 80)), "@familia", Trim(familia & ""), "@subfamilia", Trim(subfamilia & ""), "@marca", Trim(marca & ""), "@carac", Trim(carac & ""),
                          "@tipo_iva", Trim(tipo_iva & ""), "@baja", IIf(CBool(baja), 1, 0), "@observacio", observa & "", "@lcolor", IIf(CBool(lcolor), 1, 0), "@imagen", Left(Trim(imagen & ""), IIf(LongitudImagen > 0, LongitudImagen, 120)),
                          "@p_importe", Val(Replace(p_importe & "", ",", ".")), "@pverde", IIf(CBool(pverde), 1, 0), "@codigo", Trim(codigo & ""))
    End Sub

    ''' <summary>
    ''' The pictures of the product record: the main one (img) and the grid of other pictures
    ''' (DataGridView17, the path in each row's tooltip and its line in LineaImagenes) replace the
    ''' article's jpg lines of art_foto. Other documents and the QR code (line 100) stay.
    ''' </summary>
    Public Sub guardarImagenes2(codigo As Object, DataGridView17 As Object, img As Object)
        execERPParametros("update [" & Gestion & "].dbo.articulo set imagen=@imagen where codigo=@codigo", "@imagen", Left(Trim(img & ""), IIf(LongitudImagen > 0, LongitudImagen, 120)), "@codigo", Trim(codigo & ""))
        execERPParametros("delete from [" & Gestion & "].dbo.art_foto where articulo=@codigo and not linea=100 and (lower(rtrim(imagen)) like '%.jpg' or lower(rtrim(imagen)) like '%.jpeg')", "@codigo", Trim(codigo & ""))
        For Each fila In DataGridView17.Rows
            If Not fila.IsNewRow AndAlso Trim(fila.Cells("OtrasImagenes").ToolTipText & "") <> "" Then
                importImagen2delArticulo(Trim(codigo & ""), Trim(fila.Cells("OtrasImagenes").ToolTipText & ""), Val(fila.Cells("LineaImagenes").Value & "") - 1)
            End If
        Next
    End Sub

#End Region

End Class
