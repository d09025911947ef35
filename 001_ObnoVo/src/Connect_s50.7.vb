' Renames a size code everywhere it appears in the ERP's SQL Server tables. recodificarTallas
' moves each reference from CodigoViejo to CodigoNuevo in a fixed order: first the size catalog,
' size groups and article sizes in the Comunes database, then prices, supplier references and
' warehouse stock in the Gestion database, and finally document line and stock tables. For keyed
' tables it checks each row for a row under the same key that already holds the new code. If one
' exists, the old row is deleted; otherwise the old row is renamed, so merging into an existing
' size never duplicates keys. No transaction wraps the steps, so an exception partway leaves the
' earlier tables already converted.
Imports MySql.Data.MySqlClient
Imports WinSCP
Imports Newtonsoft.Json
Imports System.Collections.Concurrent
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Both arguments are untyped and are turned into strings with &amp; "" when bound, so Nothing
    ''' becomes an empty code.
    ''' </summary>
    Sub recodificarTallas(CodigoNuevo, CodigoViejo)


        Dim sqlcomand1 As New SqlClient.SqlCommand

        Dim sqlcomand2 As New SqlClient.SqlCommand

        ' Two commands on separate connections: sqlcomand2 keeps a reader open over tallgrup while
        ' sqlcomand1 runs lookups and writes, which one connection cannot do with a reader still
        ' open unless multiple active result sets are enabled.
        sqlcomand1.Connection = getConexioLliure(0)
        ' CommandTimeout is in seconds, so long bulk updates are allowed; the adapters created
        ' below keep their own default timeout.
        sqlcomand1.CommandTimeout = 120000
        Dim sqlcomand1reader As SqlClient.SqlDataReader

        sqlcomand2.Connection = getConexioLliure(1)
        sqlcomand2.CommandTimeout = 120000
        Dim sqlcomand2reader As SqlClient.SqlDataReader
        Dim sqladapter As New SqlDataAdapter
        Dim sqldatatable As New DataTable


        ' Read once up front, and only used to decide whether referpro is recoded further down.
        Dim hayErp_tallasCororesreferpro As Boolean = myERP.getERP_tallasCororesreferpro

        ' Every parameter the later statements use is registered here with a placeholder. The
        ' loops only reassign .Value, because this one command and parameter collection serve
        ' every query while CommandText is swapped around them.
        sqlcomand1.Parameters.AddWithValue("@CodigoNuevo", CodigoNuevo & "")
        sqlcomand1.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")
        sqlcomand1.Parameters.AddWithValue("@grupo", "")
        sqlcomand1.Parameters.AddWithValue("@articulo", "")
        sqlcomand1.Parameters.AddWithValue("@tarifa", "")
        sqlcomand1.Parameters.AddWithValue("@color", "")
        sqlcomand1.Parameters.AddWithValue("@proveedor", "")
        sqlcomand1.Parameters.AddWithValue("@almacen", "")
        sqlcomand2.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")

        ' Catalog step. Renaming "XL" to "EX" when "EX" already exists deletes the "XL" row,
        ' leaving a single "EX"; otherwise the "XL" row itself becomes "EX".
        sqlcomand1.CommandText = "select * from [" & Comunes & "].dbo.tallas where codigo=@CodigoNuevo"
        sqlcomand1reader = sqlcomand1.ExecuteReader
        If sqlcomand1reader.Read = True Then
            ' The reader must be closed before ExecuteNonQuery can run on the same connection.
            sqlcomand1reader.Close()
            sqlcomand1.CommandText = "delete from [" & Comunes & "].dbo.tallas where codigo=@CodigoViejo"
            sqlcomand1.ExecuteNonQuery()
        Else
            sqlcomand1reader.Close()
            sqlcomand1.CommandText = "update [" & Comunes & "].dbo.tallas set codigo=@CodigoNuevo where rtrim(CODIGO)=@CodigoViejo"
            sqlcomand1.ExecuteNonQuery()
        End If
        Application.DoEvents()

        ' Walks the groups holding the old code on connection 1, while connection 0 checks and
        ' changes each group row inside the loop.
        sqlcomand2.CommandText = "select * from [" & Comunes & "].dbo.tallgrup where TALLA=@CodigoViejo"

        sqlcomand2reader = sqlcomand2.ExecuteReader
        Do While sqlcomand2reader.Read

            ' The group value from the current outer row scopes both the existence check and the
            ' delete-or-update for that group only.
            sqlcomand1.Parameters("@grupo").Value = sqlcomand2reader("grupo") & ""
            sqlcomand1.CommandText = "select * from [" & Comunes & "].dbo.tallgrup where grupo=@grupo and TALLA=@CodigoNuevo"
            sqlcomand1reader = sqlcomand1.ExecuteReader
            If sqlcomand1reader.Read = True Then
                sqlcomand1reader.Close()

                sqlcomand1.CommandText = "delete from [" & Comunes & "].dbo.tallgrup where grupo=@grupo and talla=@CodigoViejo"
                sqlcomand1.ExecuteNonQuery()
            Else
                sqlcomand1reader.Close()

                sqlcomand1.CommandText = "update [" & Comunes & "].dbo.tallgrup set TALLA=@CodigoNuevo where grupo=@grupo and rtrim(TALLA)=@CodigoViejo"
                sqlcomand1.ExecuteNonQuery()

            End If
        Loop
        sqlcomand2reader.Close()

        ' From here the rows are buffered in a DataTable through an adapter, so no reader stays
        ' open while sqlcomand1 reads and writes on connection 0. The adapter's select is its own
        ' command, so it needs its own @CodigoViejo.
        sqladapter = New SqlDataAdapter("select * from [" & Comunes & "].dbo.ART_TALL where TALLA=@CodigoViejo", getConexioLliure(0))
        sqladapter.SelectCommand.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")
        sqladapter.Fill(sqldatatable)
        Dim num_total_registros As Integer = sqldatatable.Rows.Count
        Dim contador_registros As Integer = 0

        ' If article A has both "XL" and "EX", its "XL" row is deleted. If article B has only
        ' "XL", that row is updated to "EX".
        For i = 0 To sqldatatable.Rows.Count - 1
            contador_registros = i + 1
            If modoConsola = False Then
                ' Progress text such as "3 de 10: A-EX"; it is shown only when not running in
                ' console mode, while DoEvents keeps the window responsive either way.
                Form1.Label127.Text = CStr(contador_registros) & " de " & CStr(num_total_registros) & ": " & Trim(sqldatatable.Rows(i)("articulo").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()

            ' articulo is converted with CStr, while the other key columns below are concatenated
            ' with "".
            sqlcomand1.Parameters("@articulo").Value = CStr(sqldatatable.Rows(i)("articulo"))
            sqlcomand1.CommandText = "select * from [" & Comunes & "].dbo.ART_TALL where articulo=@articulo and TALLA=@CodigoNuevo"
            sqlcomand1reader = sqlcomand1.ExecuteReader
            If sqlcomand1reader.Read = True Then
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "delete from [" & Comunes & "].dbo.ART_TALL where articulo=@articulo and talla=@CodigoViejo"
                sqlcomand1.ExecuteNonQuery()
            Else
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "update [" & Comunes & "].dbo.ART_TALL set TALLA=@CodigoNuevo where articulo=@articulo and rtrim(TALLA)=@CodigoViejo "
                sqlcomand1.ExecuteNonQuery()

            End If
        Next

        ' Prices are keyed by tarifa, articulo, color and talla, so all four are bound before the
        ' check. Clear drops the previous table's rows, so Rows.Count and the loop cover only
        ' pvpcol.
        sqladapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.pvpcol where TALLA=@CodigoViejo", getConexioLliure(0))
        sqladapter.SelectCommand.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")
        sqldatatable.Clear()
        sqladapter.Fill(sqldatatable)
        num_total_registros = sqldatatable.Rows.Count

        For i = 0 To sqldatatable.Rows.Count - 1
            contador_registros = i + 1
            If modoConsola = False Then
                Form1.Label127.Text = CStr(contador_registros) & " de " & CStr(num_total_registros) & ": " & Trim(sqldatatable.Rows(i)("tarifa").ToString) & "-" & Trim(sqldatatable.Rows(i)("articulo").ToString) & "-" & Trim(sqldatatable.Rows(i)("color").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()

            ' Reassigning only these three values reuses the @CodigoNuevo and @CodigoViejo bound
            ' at the start.
            sqlcomand1.Parameters("@tarifa").Value = sqldatatable.Rows(i)("tarifa") & ""
            sqlcomand1.Parameters("@articulo").Value = CStr(sqldatatable.Rows(i)("articulo"))
            sqlcomand1.Parameters("@color").Value = sqldatatable.Rows(i)("color") & ""
            sqlcomand1.CommandText = "select * from [" & Gestion & "].dbo.pvpcol where tarifa=@tarifa and articulo=@articulo and color=@color and TALLA=@CodigoNuevo"
            sqlcomand1reader = sqlcomand1.ExecuteReader
            If sqlcomand1reader.Read = True Then
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "delete from [" & Gestion & "].dbo.pvpcol where tarifa=@tarifa and articulo=@articulo and color=@color and talla=@CodigoViejo"
                sqlcomand1.ExecuteNonQuery()
            Else
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "update [" & Gestion & "].dbo.pvpcol set TALLA=@CodigoNuevo where tarifa=@tarifa and articulo=@articulo and color=@color and rtrim(TALLA)=@CodigoViejo "
                sqlcomand1.ExecuteNonQuery()

            End If
        Next
        ' Supplier references are recoded only when the ERP setting read at the start is True;
        ' otherwise referpro keeps the old code.
        If hayErp_tallasCororesreferpro = True Then

            sqladapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.referpro where TALLA=@CodigoViejo", getConexioLliure(0))
            sqladapter.SelectCommand.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")
            sqldatatable.Clear()
            sqladapter.Fill(sqldatatable)
            num_total_registros = sqldatatable.Rows.Count

            For i = 0 To sqldatatable.Rows.Count - 1
                contador_registros = i + 1
                If modoConsola = False Then
                    Form1.Label127.Text = CStr(contador_registros) & " de " & CStr(num_total_registros) & ": " & Trim(sqldatatable.Rows(i)("proveedor").ToString) & "-" & Trim(sqldatatable.Rows(i)("articulo").ToString) & "-" & Trim(sqldatatable.Rows(i)("color").ToString) & "-" & CodigoNuevo
                End If
                Application.DoEvents()

                ' Key here is proveedor, articulo, color and talla; @tarifa still holds its last
                ' value but is not referenced by these statements.
                sqlcomand1.Parameters("@proveedor").Value = sqldatatable.Rows(i)("proveedor") & ""
                sqlcomand1.Parameters("@articulo").Value = CStr(sqldatatable.Rows(i)("articulo"))
                sqlcomand1.Parameters("@color").Value = sqldatatable.Rows(i)("color") & ""
                sqlcomand1.CommandText = "select * from [" & Gestion & "].dbo.referpro where proveedor=@proveedor and articulo=@articulo and color=@color and TALLA=@CodigoNuevo"
                sqlcomand1reader = sqlcomand1.ExecuteReader
                If sqlcomand1reader.Read = True Then
                    sqlcomand1reader.Close()
                    sqlcomand1.CommandText = "delete from [" & Gestion & "].dbo.referpro where proveedor=@proveedor and articulo=@articulo and color=@color and talla=@CodigoViejo"
                    sqlcomand1.ExecuteNonQuery()

                Else
                    sqlcomand1reader.Close()
                    sqlcomand1.CommandText = "update [" & Gestion & "].dbo.referpro set TALLA=@CodigoNuevo where proveedor=@proveedor and articulo=@articulo and color=@color and rtrim(TALLA)=@CodigoViejo "
                    sqlcomand1.ExecuteNonQuery()

                End If
            Next
        End If
        ' Warehouse stock is filled through the class's Conexion rather than getConexioLliure(0).
        ' The per-row check and write still go through sqlcomand1.
        sqladapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.stoalmmm where TALLA=@CodigoViejo", Conexion)
        sqladapter.SelectCommand.Parameters.AddWithValue("@CodigoViejo", CodigoViejo & "")
        sqldatatable.Clear()
        sqladapter.Fill(sqldatatable)
        num_total_registros = sqldatatable.Rows.Count

        For i = 0 To sqldatatable.Rows.Count - 1
            contador_registros = i + 1
            If modoConsola = False Then
                Form1.Label127.Text = CStr(contador_registros) & " de " & CStr(num_total_registros) & ": " & Trim(sqldatatable.Rows(i)("almacen").ToString) & "-" & Trim(sqldatatable.Rows(i)("articulo").ToString) & "-" & Trim(sqldatatable.Rows(i)("color").ToString) & "-" & CodigoNuevo
            End If
            Application.DoEvents()

            ' Key is almacen, articulo, color and talla. Deleting the old row when the new one
            ' exists drops that old row's data instead of combining it into the kept row.
            sqlcomand1.Parameters("@almacen").Value = sqldatatable.Rows(i)("almacen") & ""
            sqlcomand1.Parameters("@articulo").Value = CStr(sqldatatable.Rows(i)("articulo"))
            sqlcomand1.Parameters("@color").Value = sqldatatable.Rows(i)("color") & ""
            sqlcomand1.CommandText = "select * from [" & Gestion & "].dbo.stoalmmm where almacen=@almacen and articulo=@articulo and color=@color and TALLA=@CodigoNuevo"
            sqlcomand1reader = sqlcomand1.ExecuteReader
            If sqlcomand1reader.Read = True Then
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "delete from [" & Gestion & "].dbo.stoalmmm where almacen=@almacen and articulo=@articulo and color=@color and talla=@CodigoViejo"
                sqlcomand1.ExecuteNonQuery()

            Else
                sqlcomand1reader.Close()
                sqlcomand1.CommandText = "update [" & Gestion & "].dbo.stoalmmm set TALLA=@CodigoNuevo where almacen=@almacen and articulo=@articulo and color=@color and rtrim(TALLA)=@CodigoViejo "
                sqlcomand1.ExecuteNonQuery()

            End If
        Next

        ' Any exception raised while pumping messages here is swallowed, and the method continues
        ' with the bulk updates.
        Try
            Application.DoEvents()
        Catch ex As Exception

        End Try
        Try
            Application.DoEvents()
        Catch ex As Exception

        End Try

        ' These tables are rewritten with one UPDATE each and no existence check, so every row
        ' with the old code takes the new one even if matching rows already use it. Each statement
        ' reuses sqlcomand1's @CodigoNuevo and @CodigoViejo, and runs only after the keyed tables
        ' above are done.
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_albven set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_presuv set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_pedive set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_precom set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_pedico set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_albcom set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_albdep set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.d_depcom set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()

        ' stockini and regulari are converted last in the same way, after the document line
        ' tables.
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.stockini set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()
        sqlcomand1.CommandText = "update [" & Gestion & "].dbo.regulari set TALLA=@CodigoNuevo where rtrim(talla)=@CodigoViejo"
        sqlcomand1.ExecuteNonQuery()
        Application.DoEvents()

    End Sub
End Class
