' Renames a colour code across the ERP databases, moving every reference from the old code to the
' new one. The single method first merges the colour catalogue in the Comunes database. It then
' walks ART_colo, pvpcol, referpro (only when a flag allows it) and stoalmmm row by row, and
' finishes by bulk-updating document-line and stock tables in Gestion. For each keyed table it
' loads the rows that hold the old code into one reused DataTable and checks with getERPdata
' whether the same key already exists under the new code. It closes that reader, then has execERP
' delete or rename the old row. Progress goes to Form1.Label127 unless modoConsola is set.
Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Both parameters are untyped and passed ByVal, so the escaped copies made below stay local
    ''' and the caller's values are unchanged.
    ''' </summary>
    Public Sub recodificarColores(ByVal CodigoNuevo, ByVal CodigoViejo)
        Dim mydata_reader As SqlDataReader
        Dim mydata_adapter As New System.Data.SqlClient.SqlDataAdapter
        Dim mydata_table As New System.Data.DataTable
        ' The flag is read once, before any write, and only decides whether the referpro block
        ' runs.
        Dim modificar_referpro As Boolean = myERP.getERP_tallasCororesreferpro
        ' Escapes quotes for the string-built SQL: O'B becomes O'+char(39)+'B, which inside the
        ' surrounding quotes evaluates back to O'B; appending "" first turns Nothing into an empty
        ' string. These escaped values are used in every statement below.
        CodigoNuevo = Replace(CodigoNuevo & "", "'", "'+char(39)+'")
        CodigoViejo = Replace(CodigoViejo & "", "'", "'+char(39)+'")
        ' Catalogue merge: if the new code already exists, the old catalogue row is just deleted;
        ' otherwise the old row is renamed, so the catalogue never ends up holding both codes.
        mydata_reader = getERPdata("select * from [" & Comunes & "].dbo.colores where codigo='" & CodigoNuevo & "'", 0)
        If mydata_reader.Read() = True Then
            mydata_reader.Close()
            execERP("delete from [" & Comunes & "].dbo.colores where codigo='" & CodigoViejo & "'", 4)
        Else
            mydata_reader.Close()
            execERP("update [" & Comunes & "].dbo.colores set codigo='" & CodigoNuevo & "' where rtrim(CODIGO)='" & CodigoViejo & "'", 4)
        End If
        ' DoEvents is called between steps and inside every loop so the window keeps repainting
        ' while this method runs.
        Application.DoEvents()

        ' The rows are loaded into memory first so that each one can be checked and rewritten
        ' separately during the loop.
        mydata_adapter = New SqlDataAdapter("select * from [" & Comunes & "].dbo.ART_colo where color='" & CodigoViejo & "'", Conexion)
        mydata_adapter.Fill(mydata_table)
        Dim Total As Integer = mydata_table.Rows.Count
        Dim contador As Integer = 0
        ' Per-row merge: for article A, if a row A/new exists, the row A/old is deleted and A/new
        ' is kept; if not, A/old is renamed to A/new.
        For n As Integer = 0 To mydata_table.Rows.Count - 1
            contador = n + 1
            If modoConsola = False Then
                ' Shows progress such as "3 de 10: ART1-NEW", counting from 1 and built from the
                ' trimmed article and the new code.
                Form1.Label127.Text = CStr(contador) + " de " + CStr(Total) + ": " + Trim(mydata_table.Rows(n).item("articulo").ToString()) + "-" & CodigoNuevo
            End If
            Application.DoEvents()
            mydata_reader = getERPdata("select * from [" & Comunes & "].dbo.ART_colo where articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and color='" & CodigoNuevo & "'", 0)
            ' The reader is closed in both branches before execERP runs, so it is never left open
            ' during the write.
            If mydata_reader.Read() = True Then
                mydata_reader.Close()
                execERP("delete from [" & Comunes & "].dbo.ART_colo where articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and color='" & CodigoViejo & "'", 4)
            Else
                mydata_reader.Close()
                execERP("update [" & Comunes & "].dbo.ART_colo set color='" & CodigoNuevo & "' where articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
            End If
        Next

        ' Clear removes the rows but keeps the earlier columns; Fill adds this table's columns
        ' beside them, and only columns read by name are used.
        mydata_table.Clear()
        ' Same merge as above, for pvpcol in the Gestion database.
        mydata_adapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.pvpcol where color='" & CodigoViejo & "'", Conexion)
        mydata_adapter.Fill(mydata_table)
        Total = mydata_table.Rows.Count
        contador = 0
        For n As Integer = 0 To mydata_table.Rows.Count - 1
            contador = n + 1
            If modoConsola = False Then
                Form1.Label127.Text = CStr(contador) + " de " + CStr(Total) + ": " + Trim(mydata_table.Rows(n).item("tarifa").ToString()) + "-" + Trim(mydata_table.Rows(n).item("articulo").ToString()) + "-" + Trim(mydata_table.Rows(n).item("talla").ToString()) + "-" & CodigoNuevo
            End If

            Application.DoEvents()
            ' In pvpcol a row is identified by tarifa, articulo and talla together with the
            ' colour, so all four take part in the existence check.
            mydata_reader = getERPdata("select * from [" & Gestion & "].dbo.pvpcol where tarifa='" & Replace(mydata_table.Rows(n).item("tarifa") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
            If mydata_reader.Read() = True Then
                mydata_reader.Close()
                ' Deletes only the old-colour row for this exact tarifa/articulo/talla, because
                ' the new-colour row with the same key was found above.
                execERP("delete from [" & Gestion & "].dbo.pvpcol where tarifa='" & Replace(mydata_table.Rows(n).item("tarifa") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
            Else
                mydata_reader.Close()
                execERP("update [" & Gestion & "].dbo.pvpcol set color='" & CodigoNuevo & "' where tarifa='" & Replace(mydata_table.Rows(n).item("tarifa") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
            End If
        Next

        ' referpro is only rewritten when the flag read at the start is True; otherwise its colour
        ' values stay untouched.
        If modificar_referpro = True Then
            mydata_table.Clear()
            mydata_adapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.referpro where color='" & CodigoViejo & "'", Conexion)
            mydata_adapter.Fill(mydata_table)
            Total = mydata_table.Rows.Count
            contador = 0
            For n As Integer = 0 To mydata_table.Rows.Count - 1
                contador = n + 1
                If modoConsola = False Then
                    Form1.Label127.Text = CStr(contador) + " de " + CStr(Total) + ": " + Trim(mydata_table.Rows(n).item("proveedor").ToString()) + "-" + Trim(mydata_table.Rows(n).item("articulo").ToString()) + "-" + Trim(mydata_table.Rows(n).item("talla").ToString()) + "-" & CodigoNuevo
                End If

                Application.DoEvents()
                ' In referpro the key is proveedor, articulo and talla plus the colour.
                mydata_reader = getERPdata("select * from [" & Gestion & "].dbo.referpro where proveedor='" & Replace(mydata_table.Rows(n).item("proveedor") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
                If mydata_reader.Read() = True Then
                    mydata_reader.Close()
                    execERP("delete from [" & Gestion & "].dbo.referpro where proveedor='" & Replace(mydata_table.Rows(n).item("proveedor") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
                Else
                    mydata_reader.Close()
                    execERP("update [" & Gestion & "].dbo.referpro set color='" & CodigoNuevo & "' where proveedor='" & Replace(mydata_table.Rows(n).item("proveedor") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
                End If
            Next
        End If

        mydata_table.Clear()
        ' Same merge again, for the stoalmmm rows that hold the old code.
        mydata_adapter = New SqlDataAdapter("select * from [" & Gestion & "].dbo.stoalmmm where color='" & CodigoViejo & "'", Conexion)
        mydata_adapter.Fill(mydata_table)
        Total = mydata_table.Rows.Count
        contador = 0
        For n As Integer = 0 To mydata_table.Rows.Count - 1
            contador = n + 1
            If modoConsola = False Then
                Form1.Label127.Text = CStr(contador) + " de " + CStr(Total) + ": " + Trim(mydata_table.Rows(n).item("almacen").ToString()) + "-" + Trim(mydata_table.Rows(n).item("articulo").ToString()) + "-" + Trim(mydata_table.Rows(n).item("talla").ToString()) + "-" & CodigoNuevo
            End If
            Application.DoEvents()
            ' In stoalmmm the key is almacen, articulo and talla plus the colour, checked under
            ' the new code.
            mydata_reader = getERPdata("select * from [" & Gestion & "].dbo.stoalmmm where almacen='" & Replace(mydata_table.Rows(n).item("almacen") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoNuevo & "'", 0)
            If mydata_reader.Read() = True Then
                mydata_reader.Close()
                execERP("delete from [" & Gestion & "].dbo.stoalmmm where almacen='" & Replace(mydata_table.Rows(n).item("almacen") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "'", 4)
            Else
                mydata_reader.Close()
                execERP("update [" & Gestion & "].dbo.stoalmmm set color='" & CodigoNuevo & "' where almacen='" & Replace(mydata_table.Rows(n).item("almacen") & "", "'", "'+char(39)+'") & "' and articulo='" & Replace(mydata_table.Rows(n).item("articulo"), "'", "'+char(39)+'") & "' and talla='" & Replace(mydata_table.Rows(n).item("talla") & "", "'", "'+char(39)+'") & "' and rtrim(color)='" & CodigoViejo & "' ", 4)
            End If
        Next

        ' The document-line tables are renamed in bulk with no existence check, so rows that
        ' already carry the new code stay next to the renamed ones.
        execERP("update [" & Gestion & "].dbo.d_albven set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_presuv set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_pedive set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_precom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_pedico set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_albcom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_albdep set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.d_depcom set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        ' stockini and regulari get the same unconditional rename as the document-line tables
        ' above, and this is the last step.
        execERP("update [" & Gestion & "].dbo.stockini set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
        execERP("update [" & Gestion & "].dbo.regulari set color='" & CodigoNuevo & "' where rtrim(color)='" & CodigoViejo & "'", 4)
    End Sub

End Class
