' Renames a size code from an old value to a new one across the size, size-group, article-size,
' price, supplier-reference, stock and document-line tables of two databases, whose names come
' from Comunes and Gestion. For each keyed table it reads the rows that hold the old code, checks
' per key whether the new code already exists, and then deletes the old row or updates it to the
' new code. Document-line tables are updated in bulk afterwards. No transaction wraps the
' statements, so each one commits on its own and a failure partway leaves the earlier tables
' already changed.
Imports ObnoVo.Connect_ERP_BBDD
Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Both codes are untyped and are appended to an empty string, so Nothing becomes an empty
    ''' string. For example, with old "XL" and new "XXL", an article that already has an XXL row
    ''' loses its XL row, while an article without one has its XL row relabelled XXL.
    ''' </summary>
    Sub recodificarTallas(CodigoNuevo, CodigoViejo)
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        Dim cmd1 As New SqlCommand
        Dim dr1 As SqlDataReader
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim i As Integer = 0

        ' cmd1 gets a different connection because its reader stays open through the tallgrup loop
        ' while cmd runs queries, and SqlClient rejects a second command on a connection with an
        ' open reader.
        cmd.Connection = getConexioLliure(0)
        ' CommandTimeout is in seconds, so 120000 allows about 33 hours per statement.
        cmd.CommandTimeout = 120000

        cmd1.Connection = getConexioLliure(1)
        cmd1.CommandTimeout = 120000

        ' These parameters stay on cmd for every later statement. The per-row keys are added to
        ' the same command by asignarParametroTalla.
        cmd.Parameters.AddWithValue("@nuevo", CodigoNuevo & "")
        cmd.Parameters.AddWithValue("@viejo", CodigoViejo & "")
        cmd1.Parameters.AddWithValue("@viejo", CodigoViejo & "")

        ' This flag decides whether the referpro table is processed further down.
        Dim ERP_tallasCororesreferpro As Boolean = myERP.getERP_tallasCororesreferpro

        '******************************Tabla tallas**************************************
        cmd.CommandText = "select * from [" & Comunes & "].dbo.tallas where codigo=@nuevo"
        ' Only existence matters here. If any tallas row already carries the new code, the old row
        ' is deleted instead of renamed, so the new code is never left duplicated.
        dr = cmd.ExecuteReader
        If dr.Read Then
            dr.Close()
            cmd.CommandText = "delete from [" & Comunes & "].dbo.tallas where codigo=@viejo"
            cmd.ExecuteNonQuery()
        Else
            dr.Close()
            ' The rename compares the right-trimmed stored code with @viejo.
            cmd.CommandText = "update [" & Comunes & "].dbo.tallas set codigo=@nuevo where rtrim(CODIGO)=@viejo"
            cmd.ExecuteNonQuery()
        End If
        ' Lets pending window messages run between statements so the form keeps repainting during
        ' the long run.
        Application.DoEvents()
        '******************************Tabla tallgrup**************************************
        cmd1.CommandText = "select * from [" & Comunes & "].dbo.tallgrup where TALLA=@viejo"
        ' Each group that contains the old size is handled separately. The same group may already
        ' hold the new size, in which case only the old entry is removed.
        dr1 = cmd1.ExecuteReader
        While dr1.Read

            ' The helper overwrites @grupo on later iterations instead of adding it again.
            asignarParametroTalla(cmd, "@grupo", dr1("grupo") & "")
            cmd.CommandText = "select * from [" & Comunes & "].dbo.tallgrup where grupo=@grupo and TALLA=@nuevo"
            dr = cmd.ExecuteReader
            If dr.Read Then
                dr.Close()
                cmd.CommandText = "delete from [" & Comunes & "].dbo.tallgrup where grupo=@grupo and talla=@viejo"
                cmd.ExecuteNonQuery()
            Else
                dr.Close()
                cmd.CommandText = "update [" & Comunes & "].dbo.tallgrup set TALLA=@nuevo where grupo=@grupo and rtrim(TALLA)=@viejo"
                cmd.ExecuteNonQuery()
            End If
        End While
        dr1.Close()
        '******************************Tabla ART_TALL**************************************
        da = New SqlDataAdapter("select * from [" & Comunes & "].dbo.ART_TALL where TALLA=@viejo", getConexioLliure(0))
        da.SelectCommand.Parameters.AddWithValue("@viejo", CodigoViejo & "")
        da.Fill(dt)
        Dim c As Integer = dt.Rows.Count
        Dim j As Integer = 0
        For i = 0 To dt.Rows.Count - 1
            j = i + 1
            If Not modoConsola Then
                ' Progress shows the 1-based position, the total, the article and the new code.
                ' For example, the third of ten rows for article A reads "3 de 10: A-XXL". The
                ' label is skipped in console mode.
                Form1.Label127.Text = j & " de " & c & ": " & Trim(dt.Rows(i).Item("articulo").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()
            ' An article's ART_TALL row is deleted when that article already has the new size, and
            ' renamed otherwise.
            asignarParametroTalla(cmd, "@articulo", dt.Rows(i).Item("articulo") & "")
            cmd.CommandText = "select * from [" & Comunes & "].dbo.ART_TALL where articulo=@articulo and TALLA=@nuevo"
            dr = cmd.ExecuteReader
            If dr.Read Then
                dr.Close()
                cmd.CommandText = "delete from [" & Comunes & "].dbo.ART_TALL where articulo=@articulo and talla=@viejo"
                cmd.ExecuteNonQuery()
            Else
                dr.Close()
                cmd.CommandText = "update [" & Comunes & "].dbo.ART_TALL set TALLA=@nuevo where articulo=@articulo and rtrim(TALLA)=@viejo "
                cmd.ExecuteNonQuery()
            End If
        Next
        '******************************Tabla pvpcol**************************************
        da = New SqlDataAdapter("select * from [" & Gestion & "].dbo.pvpcol where TALLA=@viejo", getConexioLliure(0))
        ' pvpcol rows are keyed by tarifa, articulo and color together. The duplicate check and
        ' the delete or update all use that full key plus the size.
        da.SelectCommand.Parameters.AddWithValue("@viejo", CodigoViejo & "")
        ' A fresh DataTable is needed because Fill would otherwise append these rows to the
        ' ART_TALL rows already loaded.
        dt = New DataTable
        da.Fill(dt)
        c = dt.Rows.Count
        For i = 0 To dt.Rows.Count - 1
            j = i + 1
            If Not modoConsola Then
                ' The label shows tarifa, article, colour and the new code, all trimmed.
                Form1.Label127.Text = j & " de " & c & ": " & Trim(dt.Rows(i).Item("tarifa").ToString) & "-" & Trim(dt.Rows(i).Item("articulo").ToString) & "-" & Trim(dt.Rows(i).Item("color").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()
            asignarParametroTalla(cmd, "@tarifa", dt.Rows(i).Item("tarifa") & "")
            asignarParametroTalla(cmd, "@articulo", dt.Rows(i).Item("articulo") & "")
            asignarParametroTalla(cmd, "@color", dt.Rows(i).Item("color") & "")
            cmd.CommandText = "select * from [" & Gestion & "].dbo.pvpcol where tarifa=@tarifa and articulo=@articulo and color=@color and TALLA=@nuevo"
            dr = cmd.ExecuteReader
            If dr.Read Then
                dr.Close()
                cmd.CommandText = "delete from [" & Gestion & "].dbo.pvpcol where tarifa=@tarifa and articulo=@articulo and color=@color and talla=@viejo"
                cmd.ExecuteNonQuery()
            Else
                dr.Close()
                cmd.CommandText = "update [" & Gestion & "].dbo.pvpcol set TALLA=@nuevo where tarifa=@tarifa and articulo=@articulo and color=@color and rtrim(TALLA)=@viejo "
                cmd.ExecuteNonQuery()
            End If
        Next
        '******************************Tabla referpro**************************************

        If ERP_tallasCororesreferpro Then
            ' Runs only when the flag read at the start is set. Rows are keyed by proveedor,
            ' articulo and color.
            da = New SqlDataAdapter("select * from [" & Gestion & "].dbo.referpro where TALLA=@viejo", getConexioLliure(0))
            da.SelectCommand.Parameters.AddWithValue("@viejo", CodigoViejo & "")
            dt = New DataTable
            da.Fill(dt)
            c = dt.Rows.Count
            For i = 0 To dt.Rows.Count - 1
                j = i + 1
                If Not modoConsola Then
                    Form1.Label127.Text = j & " de " & c & ": " & Trim(dt.Rows(i).Item("proveedor").ToString) & "-" & Trim(dt.Rows(i).Item("articulo").ToString) & "-" & Trim(dt.Rows(i).Item("color").ToString) & "-" & CodigoNuevo
                End If
                Application.DoEvents()
                asignarParametroTalla(cmd, "@proveedor", dt.Rows(i).Item("proveedor") & "")
                asignarParametroTalla(cmd, "@articulo", dt.Rows(i).Item("articulo") & "")
                asignarParametroTalla(cmd, "@color", dt.Rows(i).Item("color") & "")
                cmd.CommandText = "select * from [" & Gestion & "].dbo.referpro where proveedor=@proveedor and articulo=@articulo and color=@color and TALLA=@nuevo"
                dr = cmd.ExecuteReader
                If dr.Read Then
                    dr.Close()
                    cmd.CommandText = "delete from [" & Gestion & "].dbo.referpro where proveedor=@proveedor and articulo=@articulo and color=@color and talla=@viejo"
                    cmd.ExecuteNonQuery()
                Else
                    dr.Close()
                    cmd.CommandText = "update [" & Gestion & "].dbo.referpro set TALLA=@nuevo where proveedor=@proveedor and articulo=@articulo and color=@color and rtrim(TALLA)=@viejo "
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If

        '******************************Tabla stoalmmm**************************************
        da = New SqlDataAdapter("select * from [" & Gestion & "].dbo.stoalmmm where TALLA=@viejo", conexion)
        ' stoalmmm rows are matched per almacen, articulo and color. The adapter uses the conexion
        ' connection instead of one from getConexioLliure.
        da.SelectCommand.Parameters.AddWithValue("@viejo", CodigoViejo & "")
        dt = New DataTable
        da.Fill(dt)
        c = dt.Rows.Count
        For i = 0 To dt.Rows.Count - 1
            j = i + 1
            If Not modoConsola Then
                Form1.Label127.Text = j & " de " & c & ": " & Trim(dt.Rows(i).Item("almacen").ToString) & "-" & Trim(dt.Rows(i).Item("articulo").ToString) & "-" & Trim(dt.Rows(i).Item("color").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()
            asignarParametroTalla(cmd, "@almacen", dt.Rows(i).Item("almacen") & "")
            asignarParametroTalla(cmd, "@articulo", dt.Rows(i).Item("articulo") & "")
            asignarParametroTalla(cmd, "@color", dt.Rows(i).Item("color") & "")
            cmd.CommandText = "select * from [" & Gestion & "].dbo.stoalmmm where almacen=@almacen and articulo=@articulo and color=@color and TALLA=@nuevo"
            dr = cmd.ExecuteReader
            ' When the target key already has stock under the new size, the old-size stock row is
            ' deleted, not added to it.
            If dr.Read Then
                dr.Close()
                cmd.CommandText = "delete from [" & Gestion & "].dbo.stoalmmm where almacen=@almacen and articulo=@articulo and color=@color and talla=@viejo"
                cmd.ExecuteNonQuery()
            Else
                dr.Close()
                cmd.CommandText = "update [" & Gestion & "].dbo.stoalmmm set TALLA=@nuevo where almacen=@almacen and articulo=@articulo and color=@color and rtrim(TALLA)=@viejo "
                cmd.ExecuteNonQuery()
            End If
        Next

        '******************************Tablas movimiento caza pistola**************************************
        Try
            Application.DoEvents()
        Catch ex As Exception

        End Try

        Try
            Application.DoEvents()
        Catch ex As Exception

        End Try

        ' The document-line tables, stockini and regulari get a plain bulk update with no
        ' duplicate check. Every row whose trimmed size equals the old code takes the new code,
        ' and rows that already hold the new code are left as they are.
        cmd.CommandText = "update [" & Gestion & "].dbo.d_albven set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_presuv set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_pedive set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_precom set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_pedico set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_albcom set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_albdep set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.d_depcom set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        cmd.CommandText = "update [" & Gestion & "].dbo.stockini set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

        ' This is the last table touched. The parameters accumulated on cmd are not cleared when
        ' the method ends.
        cmd.CommandText = "update [" & Gestion & "].dbo.regulari set TALLA=@nuevo where rtrim(talla)=@viejo"
        cmd.ExecuteNonQuery()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Calling AddWithValue again for a name the command already holds would add a second parameter
    ''' with that name. The helper therefore updates the existing value and adds the parameter only
    ''' the first time, which lets one command be reused across loop iterations.
    ''' </summary>
    Private Sub asignarParametroTalla(cmd As SqlCommand, nombre As String, valor As Object)
        If cmd.Parameters.Contains(nombre) Then
            cmd.Parameters(nombre).Value = valor
        Else
            cmd.Parameters.AddWithValue(nombre, valor)
        End If
    End Sub

End Class
