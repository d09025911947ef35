Imports ObnoVo.DataTableExtensions
Imports Newtonsoft.Json
Imports WinSCP
Imports System.IO.Compression

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD


#Region "Traducciones en idi_art"


    ''' <summary>
    ''' Upserts one product's translated texts for one language, read from row X of
    ''' DtProductoIdiomas, into SQL Server tables. When MultiIdi holds a database name, that
    ''' database's dbo.articulo table is written first. The dbo.idi_art table in the database named
    ''' by Gestion is written on every call. Each write is one T-SQL batch that looks for an
    ''' existing row by product code and language, inserts one if none exists and otherwise updates
    ''' it, and is run through execERP. The parameters are untyped, so calls such as Trim and Rows
    ''' are late-bound. DtProductoIdiomas must have the columns idioma, traduc, amplia, observa,
    ''' metatitulo, metadescription and metakeywords, and X must be a valid row index.
    ''' </summary>
    Public Sub guardarTextosTraducidos(ByVal codigo, ByVal MultiIdi, ByVal DtProductoIdiomas, ByVal X)

        ' A blank or whitespace-only MultiIdi skips only the articulo write; the idi_art write
        ' below still runs.
        If Not (MultiIdi.Trim = "") Then
            ' Every value is trimmed, and each single quote becomes '+char(39)+' so the SQL
            ' literal splits and rejoins around a char(39). For example, O'Neil becomes
            ' 'O'+char(39)+'Neil', which evaluates to O'Neil. The existence check and the update's
            ' WHERE clause use the same trimmed codigo and idioma. This keeps the update hitting
            ' the row the check looked for, giving at most one row per code and language from this
            ' path.
            Dim consulta As String = "if not exists (select * from [" & MultiIdi & "].dbo.articulo where codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' and idioma='" & Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "') " &
                                       "insert into [" & MultiIdi & "].dbo.articulo (codigo,traduc,amplia,observa,idioma,metatitulo,metadescription,metakeywords) values ('" & Replace(Trim(codigo), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("traduc").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("amplia").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("observa").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metatitulo").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metadescription").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metakeywords").ToString), "'", "'+char(39)+'") & "') " &
                                       "else update [" & MultiIdi & "].dbo.articulo set traduc='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("traduc").ToString), "'", "'+char(39)+'") & "',amplia='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("amplia").ToString), "'", "'+char(39)+'") & "',observa='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("observa").ToString), "'", "'+char(39)+'") & "',metatitulo='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metatitulo").ToString), "'", "'+char(39)+'") & "',metadescription='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metadescription").ToString), "'", "'+char(39)+'") & "',metakeywords='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metakeywords").ToString), "'", "'+char(39)+'") & "' where codigo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' and idioma='" & Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "'"

            ' The articulo batch runs before the idi_art batch, so a failure here can stop the
            ' method before the second write happens.
            execERP(consulta, 4)
        End If

        ' This batch mirrors the one above, with these differences. It targets idi_art, where the
        ' key column is articulo instead of codigo, and the traduc value is stored in the
        ' definicion column. It is built and run whether or not MultiIdi was set.
        Dim consulta2 As String = "if not exists (select * from [" & Gestion & "].dbo.idi_art where articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' and idioma='" & Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "') " &
                                        "insert into [" & Gestion & "].dbo.idi_art (articulo,definicion,amplia,observa,idioma,metatitulo,metadescription,metakeywords) values ('" & Replace(Trim(codigo), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("traduc").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("amplia").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("observa").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metatitulo").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metadescription").ToString), "'", "'+char(39)+'") & "','" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metakeywords").ToString), "'", "'+char(39)+'") & "') " &
                                       "else update [" & Gestion & "].dbo.idi_art set definicion='" & Replace(Trim(DtProductoIdiomas.Rows(X).Item("traduc").ToString), "'", "'+char(39)+'") & "',amplia='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("amplia").ToString), "'", "'+char(39)+'") & "',observa='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("observa").ToString), "'", "'+char(39)+'") & "',metatitulo='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metatitulo").ToString), "'", "'+char(39)+'") & "',metadescription='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metadescription").ToString), "'", "'+char(39)+'") & "',metakeywords='" &
                                       Replace(Trim(DtProductoIdiomas.Rows(X).Item("metakeywords").ToString), "'", "'+char(39)+'") & "' where articulo='" & Replace(Trim(codigo), "'", "'+char(39)+'") & "' and idioma='" & Replace(Trim(DtProductoIdiomas.Rows(X).Item("idioma").ToString), "'", "'+char(39)+'") & "'"


        ' Both batches pass the same second argument, 4, to execERP. No result is read, so callers
        ' learn of a failure only through whatever execERP does.
        execERP(consulta2, 4)

    End Sub
#End Region


End Class
