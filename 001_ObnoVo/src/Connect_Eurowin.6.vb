Imports MetroFramework


Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Saves one row of translated product texts to up to two tables. Each save is a single T-SQL
    ''' batch that inserts a record when none exists for the article code and language, and updates
    ''' that record otherwise. Row X of DtProductoIdiomas supplies the texts, and codigo together
    ''' with that row's idioma forms the key. The articulo table in the MultiIdi database is written
    ''' only when MultiIdi is not blank, and it is written first. The idi_art table in the Gestion
    ''' database is written on every call.
    ''' </summary>
    Sub guardarTextosTraducidos(codigo, MultiIdi, DtProductoIdiomas, X)

        Dim SQL As String

        ' A MultiIdi made only of spaces counts as blank, so the articulo write is skipped but the
        ' idi_art write below still runs.
        If Not MultiIdi.Trim() = "" Then

            ' Key values escape a quote by doubling it. Text values replace each quote with
            ' '+char(39)+', which closes the literal, appends a quote character and reopens the
            ' literal, so O'Neil becomes 'O'+char(39)+'Neil' and the server stores O'Neil. Both
            ' forms give the same text, so the idioma inserted here equals the one the WHERE
            ' clause matches. Row X must have the columns traduc, amplia, observa, idioma,
            ' metatitulo, metadescription and metakeywords.
            SQL = "if not exists (select * from [" & MultiIdi & "].dbo.articulo where codigo='" & Replace(Trim(codigo), "'", "''") & "' and idioma='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "''") & "') " &
                    "insert into [" & MultiIdi & "].dbo.articulo (codigo,traduc,amplia,observa,idioma,metatitulo,metadescription,metakeywords) values ('" & Replace(Trim(codigo), "'", "''") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("traduc").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("amplia").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("observa").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metatitulo").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metadescription").ToString()), "'", "'+char(39)+'") & "','" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metakeywords").ToString()), "'", "'+char(39)+'") & "') " &
                    "else update [" & MultiIdi & "].dbo.articulo set traduc='" &
                     Replace(Trim(DtProductoIdiomas.Rows(X)("traduc").ToString()), "'", "'+char(39)+'") & "',amplia='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("amplia").ToString()), "'", "'+char(39)+'") & "',observa='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("observa").ToString()), "'", "'+char(39)+'") & "',metatitulo='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metatitulo").ToString()), "'", "'+char(39)+'") & "',metadescription='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metadescription").ToString()), "'", "'+char(39)+'") & "',metakeywords='" &
                    Replace(Trim(DtProductoIdiomas.Rows(X)("metakeywords").ToString()), "'", "'+char(39)+'") & "' where codigo='" & Replace(Trim(codigo), "'", "''") & "' and idioma='" & Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "''") & "'"

            ' Sends the articulo batch with the same second argument that the idi_art batch uses.
            execERP(SQL, 4)
        End If

        ' Builds the same kind of upsert for idi_art, where the key column is articulo instead of
        ' codigo. The row's traduc value goes into the definicion column, and the other texts map
        ' to columns of the same name. The quoting follows the rules of the articulo batch.
        SQL = "if not exists (select * from [" + Gestion + "].dbo.idi_art where articulo='" + Replace(Trim(codigo), "'", "''") + "' and idioma='" + Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "''") + "') " +
        "insert into [" + Gestion + "].dbo.idi_art (articulo,definicion,amplia,observa,idioma,metatitulo,metadescription,metakeywords) values ('" + Replace(Trim(codigo), "'", "''") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("traduc").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("amplia").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("observa").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metatitulo").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metadescription").ToString()), "'", "'+char(39)+'") + "','" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metakeywords").ToString()), "'", "'+char(39)+'") + "') " +
        "else update [" + Gestion + "].dbo.idi_art set definicion='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("traduc").ToString()), "'", "'+char(39)+'") + "',amplia='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("amplia").ToString()), "'", "'+char(39)+'") + "',observa='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("observa").ToString()), "'", "'+char(39)+'") + "',metatitulo='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metatitulo").ToString()), "'", "'+char(39)+'") + "',metadescription='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metadescription").ToString()), "'", "'+char(39)+'") + "',metakeywords='" +
        Replace(Trim(DtProductoIdiomas.Rows(X)("metakeywords").ToString()), "'", "'+char(39)+'") + "' where articulo='" + Replace(Trim(codigo), "'", "''") + "' and idioma='" + Replace(Trim(DtProductoIdiomas.Rows(X)("idioma").ToString()), "'", "''") + "'"

        ' This runs whatever the MultiIdi check decided, so idi_art gets each language row even
        ' when articulo does not.
        execERP(SQL, 4)
    End Sub

End Class
