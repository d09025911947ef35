' Renames a colour code everywhere it is referenced, in the shared database
' (Module_CommonFunctions.Comunes) and in the management database
' (Module_CommonFunctions.Gestion). For the colour master and for each keyed table (article
' colours, tariff prices, supplier references when enabled, warehouse stock), the code first
' checks whether a row with the new code already exists for the same key. If it does, the old row
' is deleted, which merges into the existing row; if not, the old row is renamed. Document-line
' and stock tables are then renamed in bulk with no check. Progress goes to a form label unless in
' console mode, and Application.DoEvents runs on each row.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports WinSCP
Imports Newtonsoft
Imports Newtonsoft.Json

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Both parameters are untyped, so they arrive as Object; only String values are escaped below,
    ''' and any other value is concatenated into the SQL as its string form.
    ''' </summary>
    Public Sub recodificarColores(CodigoNuevo, CodigoViejo)
        Dim Tablasql As SqlDataReader
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataTable
        ' This flag from myERP is read once and decides whether the referpro table is processed
        ' later on.
        Dim UsaTarifas As Boolean = myERP.getERP_tallasCororesreferpro

        ' Single quotes are doubled so the codes can sit inside SQL literals, for example O'K
        ' becomes O''K; this escaped form is reused in every statement below.
        If TypeOf CodigoNuevo Is String Then CodigoNuevo = Replace(CodigoNuevo, "'", "''")
        If TypeOf CodigoViejo Is String Then CodigoViejo = Replace(CodigoViejo, "'", "''")

        ' The lookup matches the new code exactly, but the rename below matches the old code
        ' through rtrim, so an old code stored with trailing spaces is still found.
        Tablasql = getERPdata("select * from [" & Module_CommonFunctions.Comunes & "].dbo.colores where codigo='" & CodigoNuevo & "'", 0)
        ' When the new code already exists, the old master row is deleted rather than renamed, so
        ' the code is never stored twice.
        If Tablasql.Read = True Then
            Tablasql.Close()
            'tras la gestion ya no existe el codigo viejo.Lo elimino
            execERP("delete from [" & Module_CommonFunctions.Comunes & "].dbo.colores where codigo='" & CodigoViejo & "'", 4)
        Else
            Tablasql.Close()
            execERP("update [" & Module_CommonFunctions.Comunes & "].dbo.colores set codigo='" & CodigoNuevo & "' where rtrim(CODIGO)='" & CodigoViejo & "'", 4)
        End If

        Application.DoEvents()

        ' The rows to process are copied into a DataTable before the loop, so the deletes and
        ' updates inside the loop do not change the list being walked. This selection matches
        ' color exactly, not through rtrim.
        da = New SqlClient.SqlDataAdapter("select * from [" & Module_CommonFunctions.Comunes & "].dbo.ART_colo where color='" & CodigoViejo & "'", Conexion)
        da.Fill(ds)
        Dim total As Integer = ds.Rows.Count
        Dim progreso As Integer = 0

        ' Each article applies the same rule as the master: delete the old row when the article
        ' already has the new colour, otherwise rename it.
        For y = 0 To ds.Rows.Count - 1
            progreso = y + 1
            If Module_CommonFunctions.modoConsola = False Then
                ' With 10 rows, the third shows as "3 de 10: ART1-" followed by the new code, with
                ' the article trimmed.
                Form1.Label127.Text = progreso & " de " & total & ": " & Trim(ds.Rows(y).Item("articulo").ToString()) & "-" & CodigoNuevo
            End If

            Application.DoEvents()

            ' Article codes are escaped differently from other values: O'X becomes
            ' 'O'+char(39)+'X', which SQL Server joins back into the original text.
            Tablasql = getERPdata("select * from [" & Module_CommonFunctions.Comunes & "].dbo.ART_colo where articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and color='" & CodigoNuevo & "'", 0)
            If Tablasql.Read = True Then
                Tablasql.Close()
                'tras la gestion ya no existe el codigo viejo.Lo elimino
                execERP("delete from [" & Module_CommonFunctions.Comunes & "].dbo.ART_colo where articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and color='" & CodigoViejo & "'", 4)
            Else
                Tablasql.Close()
                execERP("update [" & Module_CommonFunctions.Comunes & "].dbo.ART_colo set color='" & CodigoNuevo & "' where articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
            End If
        Next

        '*************************************
        da = New SqlClient.SqlDataAdapter("select * from [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol where color='" & CodigoViejo & "'", Conexion)

        ' A new DataTable is needed because Fill on the old one would add the price rows to the
        ' ART_colo rows already there.
        ds = New DataTable
        da.Fill(ds)
        total = ds.Rows.Count

        ' Price rows are keyed by tarifa, articulo and talla. A row is deleted only when that
        ' exact combination already carries the new colour.
        For y = 0 To ds.Rows.Count - 1
            progreso = y + 1
            If Module_CommonFunctions.modoConsola = False Then
                Form1.Label127.Text = progreso & " de " & total & ": " & Trim(ds.Rows(y).Item("tarifa").ToString()) & "-" & Trim(ds.Rows(y).Item("articulo").ToString()) & "-" & Trim(ds.Rows(y).Item("talla").ToString()) & "-" & CodigoNuevo
            End If

            Application.DoEvents()

            ' Unlike the article-colour lookup, this one trims the stored colour before comparing
            ' it with the new code.
            Tablasql = getERPdata("select * from [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol where tarifa='" & Replace(ds.Rows(y).Item("tarifa").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
            If Tablasql.Read = True Then
                Tablasql.Close()
                'tras la gestion ya no existe el codigo viejo.Lo elimino
                execERP("delete from [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol where tarifa='" & Replace(ds.Rows(y).Item("tarifa").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
            Else
                Tablasql.Close()
                execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.pvpcol set color='" & CodigoNuevo & "' where tarifa='" & Replace(ds.Rows(y).Item("tarifa").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
            End If
        Next

        ' Supplier references are only rewritten when the flag read at the start is True.
        ' Otherwise referpro keeps the old code, even though the master row has already been
        ' renamed or deleted.
        If UsaTarifas = True Then

            '*************************************
            da = New SqlClient.SqlDataAdapter("select * from [" & Module_CommonFunctions.Gestion & "].dbo.referpro where color='" & CodigoViejo & "'", Conexion)

            ds = New DataTable
            da.Fill(ds)
            total = ds.Rows.Count

            ' Each supplier reference is keyed by proveedor, articulo and talla, using the same
            ' delete-or-rename rule as above.
            For y = 0 To ds.Rows.Count - 1
                progreso = y + 1
                If Module_CommonFunctions.modoConsola = False Then
                    Form1.Label127.Text = progreso & " de " & total & ": " & Trim(ds.Rows(y).Item("proveedor").ToString()) & "-" & Trim(ds.Rows(y).Item("articulo").ToString()) & "-" & Trim(ds.Rows(y).Item("talla").ToString()) & "-" & CodigoNuevo
                End If

                Application.DoEvents()

                ' The key values come from the snapshot, so a row already deleted in an earlier
                ' pass would simply not match the delete or the update.
                Tablasql = getERPdata("select * from [" & Module_CommonFunctions.Gestion & "].dbo.referpro where proveedor='" & Replace(ds.Rows(y).Item("proveedor").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
                If Tablasql.Read = True Then
                    Tablasql.Close()
                    'tras la gestion ya no existe el codigo viejo.Lo elimino
                    execERP("delete from [" & Module_CommonFunctions.Gestion & "].dbo.referpro where proveedor='" & Replace(ds.Rows(y).Item("proveedor").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
                Else
                    Tablasql.Close()
                    execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.referpro set color='" & CodigoNuevo & "' where proveedor='" & Replace(ds.Rows(y).Item("proveedor").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
                End If
            Next
        End If

        '*************************************
        da = New SqlClient.SqlDataAdapter("select * from [" & Module_CommonFunctions.Gestion & "].dbo.stoalmmm where color='" & CodigoViejo & "'", Conexion)

        ' The DataTable is replaced again, for the same reason as before the price rows.
        ds = New DataTable
        da.Fill(ds)
        total = ds.Rows.Count

        ' Stock rows are keyed by almacen, articulo and talla. If the new colour already has a
        ' stock row there, the old row is deleted and is not added into it.
        For y = 0 To ds.Rows.Count - 1
            progreso = y + 1
            If Module_CommonFunctions.modoConsola = False Then
                Form1.Label127.Text = progreso & " de " & total & ": " & Trim(ds.Rows(y).Item("almacen").ToString()) & "-" & Trim(ds.Rows(y).Item("articulo").ToString()) & "-" & Trim(ds.Rows(y).Item("talla").ToString()) & "-" & CodigoNuevo
            End If

            Application.DoEvents()

            ' The lookup result is used only for its presence; Read returning True is enough to
            ' choose the delete branch.
            Tablasql = getERPdata("select * from [" & Module_CommonFunctions.Gestion & "].dbo.stoalmmm where almacen='" & Replace(ds.Rows(y).Item("almacen").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
            If Tablasql.Read = True Then
                Tablasql.Close()
                'tras la gestion ya no existe el codigo viejo.Lo elimino
                execERP("delete from [" & Module_CommonFunctions.Gestion & "].dbo.stoalmmm where almacen='" & Replace(ds.Rows(y).Item("almacen").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
            Else
                Tablasql.Close()
                execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.stoalmmm set color='" & CodigoNuevo & "' where almacen='" & Replace(ds.Rows(y).Item("almacen").ToString(), "'", "''") & "' and articulo='" & Replace(ds.Rows(y).Item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(ds.Rows(y).Item("talla").ToString(), "'", "''") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)

            End If
        Next

        '*************************************

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_albven set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        ' From here on the tables are updated with one statement each and no existence check, so
        ' every row with the old code is renamed even if a row with the new code already exists.
        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_presuv set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_pedive set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_precom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_pedico set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_albcom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)


        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_albdep set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.d_depcom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        ' Opening stock and regularisation rows are renamed last. Nothing here runs inside a
        ' transaction, so a failure part way through leaves the earlier tables already changed.
        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.stockini set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

        execERP("update [" & Module_CommonFunctions.Gestion & "].dbo.regulari set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)

    End Sub

End Class
