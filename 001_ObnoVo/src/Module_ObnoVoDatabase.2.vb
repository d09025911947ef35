Imports System.Data.SqlClient

Partial Public Class Connect_ERP_BBDD

#Region "Valores como parametros"

    ''' <summary>
    ''' Builds a command on a free pooled connection with every value as a parameter. pares holds
    ''' names and values in turn, for example "@articulo", codigo, "@tarifa", tarifa. Nothing goes as
    ''' "", as the rest of the class writes an empty text.
    ''' </summary>
    Protected Function comandoERP(sql As String, ParamArray pares() As Object) As SqlCommand
        If My.Settings.EU_LogSQLActivado Then myLog("comandoERP INFO: " & sql)
        Dim cmd As New SqlCommand(sql, getConexioLliure(0))
        cmd.CommandTimeout = 120000
        For i As Integer = 0 To UBound(pares) - 1 Step 2
            cmd.Parameters.AddWithValue(CStr(pares(i)), If(IsNothing(pares(i + 1)), "", pares(i + 1)))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' As execERP, with the values as parameters: False when the statement fails, which is logged.
    ''' </summary>
    Protected Function execERPParametros(sql As String, ParamArray pares() As Object) As Boolean
        Try
            comandoERP(sql, pares).ExecuteNonQuery()
        Catch ex As Exception
            myLog("ERROR execERP:" & sql & vbCrLf & ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' As getERPdata, with the values as parameters. The caller closes the reader; Nothing when the
    ''' query fails, which is logged.
    ''' </summary>
    Protected Function getERPdataParametros(sql As String, ParamArray pares() As Object) As SqlDataReader
        Try
            Return comandoERP(sql, pares).ExecuteReader()
        Catch ex As Exception
            myLog("ERROR getERPdata:" & sql & vbCrLf & ex.ToString)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' As getERPSingleValue: the first column of the first row as text, "" when there is no row,
    ''' the value is null or the query fails.
    ''' </summary>
    Protected Function getERPSingleValueParametros(sql As String, ParamArray pares() As Object) As String
        Dim valor As String = ""
        Dim dr As SqlDataReader = getERPdataParametros(sql, pares)
        If IsNothing(dr) Then Return ""
        Try
            If dr.Read() AndAlso Not IsDBNull(dr(0)) Then valor = dr(0).ToString
        Catch ex As Exception
            myLog("error reading " & sql & vbCrLf & ex.ToString)
        End Try
        dr.Close()
        Return valor
    End Function

    Protected Function getERPdataAdapterParametros(sql As String, ParamArray pares() As Object) As SqlDataAdapter
        Return New SqlDataAdapter(comandoERP(sql, pares))
    End Function

    ''' <summary>
    ''' Texts the callers have already prepared for a SQL literal ('+char(39)+' for each quote) are
    ''' given back their quotes before they go as a parameter.
    ''' </summary>
    Protected Shared Function textoParametro(valor As Object) As String
        Return Replace(valor & "", "'+char(39)+'", "'")
    End Function
#End Region

End Class
