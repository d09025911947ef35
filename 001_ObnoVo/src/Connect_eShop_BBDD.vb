' Keeps a fixed pool of eighteen MySQL connections to the shop database and sends reads, commands
' and schema changes through them. The constructor opens slot 0. Later calls reopen any closed
' slot on demand with the connection string from recuperarBBDDMysqlPrestashop. Readers start at
' slot 0 and commands at slot 8. When a statement throws, the same SQL is retried one slot higher
' until the last slot. addCol and modCol combine geteShopSingleValue and execeShop so that a
' column is changed only after information_schema has been checked. close disposes every slot and
' clears isConnected.
Imports MySql.Data.MySqlClient

Public Class Connect_eShop_BBDD

    ''' <summary>
    ''' Slots 0 to 17. The retry methods compare against UBound of this array, so resizing it
    ''' changes how far a failing call can climb.
    ''' </summary>
    Friend ConShopBBDD(17) As MySqlConnection
    ''' <summary>
    ''' Only the constructor sets this True, and only when it opens slot 0. The other methods reopen
    ''' slots without updating it, and close resets it.
    ''' </summary>
    Public Property isConnected As Boolean = False

    Public Sub New()

        '' agrupem les conexions a un array de conexions. 
        '' les conexions 0-7 son reservades.
        '' des de la 8 fins a la 17 son disponibles

        Dim x As Integer
        ' Each slot gets an unopened connection, so the State checks in the other methods find an
        ' object in every slot.
        For x = 0 To 17
            ConShopBBDD(x) = New MySqlConnection
        Next

        If IsNothing(ConShopBBDD(0)) Then ConShopBBDD(0) = New MySqlConnection
        ' An empty string from this lookup skips the open attempt and leaves isConnected False.
        Dim strConn = recuperarBBDDMysqlPrestashop(True)

        myLog("[CONN-STRING]:********", True, True)
        If Not (strConn = "") Then
            myLog("connecting using connStr=********", True, True)
            Try
                ' A failed Open is only logged. isConnected then stays False, so callers need to
                ' check it.
                If Me.ConShopBBDD(0).State = ConnectionState.Closed Then
                    Me.ConShopBBDD(0).ConnectionString = strConn
                    Me.ConShopBBDD(0).Open()
                    Me.isConnected = True
                End If
            Catch ex As Exception
                myLog("Error in connect_eShop_BBDD new. " & ex.ToString(), True, True)
            End Try
        Else
            myLog("  connect_eShop_BBDD new NO connecta. connStr='" & strConn & "' ", True, True)
            Me.isConnected = False
        End If
    End Sub

    Public Sub close()
        Dim x As MySqlConnection
        For Each x In Me.ConShopBBDD
            Try

                ' Errors are swallowed per slot, so one bad connection does not stop the rest from
                ' being closed.
                If x.State <> ConnectionState.Closed Then x.Close()
                x.Dispose()

                x = Nothing

            Catch
            End Try
        Next
        Me.isConnected = False
    End Sub

    ''' <summary>
    ''' Logs the SQL when the setting is on, then builds the adapter on the connection that
    ''' geteShopConexioLliure returns when starting from slot 0. If construction throws, an adapter
    ''' with no command is returned instead of Nothing.
    ''' </summary>
    Friend Function getDataAdapter(theSql, Optional conn = 0) As MySqlDataAdapter
        If My.Settings.EU_LogSQLActivado Then
            myLog("getDataAdapter INFO: " & theSql, True, True)
        End If
        Try
            Return New MySqlDataAdapter(theSql, geteShopConexioLliure(0))
        Catch ex As Exception
            myLog("ERROR getDataAdapter:" & theSql & vbCrLf & ex.ToString(), True, True)
            Return New MySqlDataAdapter()
        End Try

    End Function

    ''' <summary>
    ''' Returns column 0 of the first row, or an empty string when there are no rows or the read
    ''' fails. A Nothing reader from geteShopdata also lands in the Catch and gives an empty string.
    ''' addCol and modCol read the empty string as "column absent".
    ''' </summary>
    Friend Function geteShopSingleValue(ByVal theSql As String) As String
        Dim dataReader As MySqlDataReader = geteShopdata(theSql, 0)
        Dim valor = ""
        Try
            If dataReader.HasRows Then
                dataReader.Read()
                valor = dataReader(0)
            End If
        Catch ex As Exception
            myLog("error reading " & theSql & vbCrLf & ex.ToString(), True, True)
            valor = ""
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try

        Return valor
    End Function

    Friend Function geteShopdata(ByVal theSql As String, Optional connectionId As Integer = 0) As MySqlDataReader
        Dim dataReader As MySqlDataReader = Nothing
        ' An empty query is replaced with a one-row query, so the command always has text.
        If theSql = "" Then
            theSql = "select 1 as id "
        End If
        If IsNothing(Me.ConShopBBDD(connectionId)) Then Me.ConShopBBDD(connectionId) = New MySqlConnection
        Using mySqlCmd As New MySqlCommand
            Try
                ' Only closed slots are reopened. If this slot still has an unclosed reader,
                ' ExecuteReader throws and the Catch retries one slot up. For example, a caller
                ' still holding a reader on slot 0 makes the next call land on slot 1.
                If Me.ConShopBBDD(connectionId).State = ConnectionState.Closed Then
                    Me.ConShopBBDD(connectionId).ConnectionString = recuperarBBDDMysqlPrestashop(False)
                    Me.ConShopBBDD(connectionId).Open()
                End If
                ' CommandTimeout is in seconds, so 120000 allows more than 33 hours.
                mySqlCmd.CommandTimeout = 120000
                mySqlCmd.Connection = Me.ConShopBBDD(connectionId)
                mySqlCmd.CommandText = theSql
                Try
                    dataReader = mySqlCmd.ExecuteReader()
                    If My.Settings.EU_LogSQLActivado Then
                        myLog("geteShopdata[" & connectionId & "] INFO: " & theSql, True, True)
                    End If
                Catch ex As Exception
                    ' The last slot has no successor, so dataReader stays Nothing and the caller
                    ' receives Nothing.
                    If connectionId < UBound(Me.ConShopBBDD) Then
                        myLog("geteShopdata INFO: active additional conexion num " & connectionId + 1 & " sql=" & theSql & " : exception given = " & ex.Message, True, True)
                        dataReader = geteShopdata(theSql, connectionId + 1)
                    End If

                End Try
            Catch ex As Exception
                myLog("ERROR geteShopdata:" & ex.ToString(), True, True)
            End Try
            Return dataReader
        End Using
    End Function

    ''' <summary>
    ''' Runs a non-query and returns True on success. It starts at slot 8 and climbs one slot per
    ''' failure. It returns False at once if the connection string or the SQL is empty.
    ''' </summary>
    Friend Function execeShop(ByVal theSql As String, Optional connectionId As Integer = 8) As Boolean
        Dim connStr = recuperarBBDDMysqlPrestashop(False)

        If connStr = "" Then
            myLog(String.Format("execeShop ERROR: connStr='{0}' ", connStr), True, True)
            Return False
        Else
            If My.Settings.EU_LogSQLActivado Then
                myLog("execeShop INFO: " & theSql, True, True)
            End If
        End If

        If theSql = "" Then Return False
        Dim theCommand As New MySqlCommand
        Dim rowsaffected As Integer

        If IsNothing(Me.ConShopBBDD(connectionId)) Then Me.ConShopBBDD(connectionId) = New MySqlConnection
        Try
            If Me.ConShopBBDD(connectionId).State = ConnectionState.Closed Then
                Me.ConShopBBDD(connectionId).ConnectionString = connStr
                Me.ConShopBBDD(connectionId).Open()
            End If
            ' Seconds as well: 5000 is roughly 83 minutes, far shorter than the reader timeout.
            theCommand.CommandTimeout = 5000
            theCommand.Connection = Me.ConShopBBDD(connectionId)
            theCommand.CommandText = theSql
            Try
                rowsaffected = theCommand.ExecuteNonQuery()
                If My.Settings.EU_LogSQLActivado Then
                    myLog("execeShop INFO executed OK with connectionId " & connectionId & " ==> rows affected =   " & rowsaffected, True, True)
                End If
                Return True
            Catch ex As Exception
                ' Starting from slot 8, a statement that keeps failing is tried on slots 8 through
                ' 17, ten attempts in all, before it gives up.
                If connectionId < UBound(Me.ConShopBBDD) Then
                    myLog("execeShop INFO: active additional connection num " & connectionId + 1 & " : sql=" & theSql & " : exception given = " & ex.Message, True, True)
                    Return Me.execeShop(theSql, connectionId + 1)
                Else
                    myLog("execeShop ERROR: LAST conexion reached " & connectionId + 1 & " Por la sql=" & theSql _
                        & " exception dada = " & ex.ToString(), True, True)
                    ' Reached only at the last slot. It disposes slots 17 down to 8 and leaves
                    ' slots 0 to 7 untouched.
                    For x = connectionId To 8 Step -1
                        Me.ConShopBBDD(x).Dispose()
                        myLog("execeShop INFO: conexion " & x & " closed and disposed", True, True)
                    Next
                End If
            End Try
            Return False
        Catch ex As Exception
            myLog("ERROR execeShop:" & theSql & vbCrLf & ex.ToString(), True, True)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns a usable connection starting at the given slot. A closed slot is opened. An open
    ''' slot is probed with select 1. A failed probe or any other state, such as connecting or
    ''' executing, moves on to the next slot. Nothing is returned when Instancia or BBDD is empty or
    ''' when an exception escapes.
    ''' </summary>
    Friend Function geteShopConexioLliure(Optional connectionID As Integer = 0) As MySqlConnection
        Dim conx As MySqlConnection = Nothing

        If Instancia = "" Or BBDD = "" Then
            myLog("ERROR GREU: geteShopConexioLliure s'ha cridat sense Instancia o BBDD inicialitzada", True, True)
            Return conx
        End If
        Try
            myLog("geteShopConexioLliure:" & Me.ConShopBBDD(connectionID).State.ToString(), True, True)
            If Me.ConShopBBDD(connectionID).State = ConnectionState.Closed Then
                Me.ConShopBBDD(connectionID).ConnectionString = recuperarBBDDMysqlPrestashop(False)
                Me.ConShopBBDD(connectionID).Open()
                conx = Me.ConShopBBDD(connectionID)
            ElseIf Me.ConShopBBDD(connectionID).State = ConnectionState.Open Then
                ' The state can still read Open after the server has dropped the link, so only a
                ' real round trip shows whether this slot works.
                Dim isConxClosed As Boolean = False
                ' intentem executar una query per veure si la conexio ha caigut
                Try
                    Dim theCommand As New MySqlCommand
                    theCommand.Connection = Me.ConShopBBDD(connectionID)
                    theCommand.CommandText = "select 1"
                    Dim dataReader As MySqlDataReader = theCommand.ExecuteReader()
                    dataReader.Close()
                    theCommand.Dispose()
                Catch ex As Exception
                    isConxClosed = True
                End Try

                If isConxClosed = False Then
                    conx = Me.ConShopBBDD(connectionID)
                Else
                    If connectionID < UBound(Me.ConShopBBDD) Then
                        myLog("conexio adicional en geteShopConexioLLiure: " & connectionID + 1, True, True)
                        conx = Me.geteShopConexioLliure(connectionID + 1)
                    Else
                        myLog("ERROR GREU: Arribat al limit maxim de ConShopBBDD i no queden conexions lliures. connectionID=" & connectionID, True, True)
                        ' At the last slot the connection is handed back even though its probe
                        ' failed.
                        conx = Me.ConShopBBDD(connectionID)
                    End If
                End If
            Else
                myLog("Obro connexio nova ja que la " & connectionID & " esta ocupada", True, True)
                ' This branch has no upper-bound check. At slot 17 the index 18 throws, and the
                ' Catch below returns Nothing.
                conx = Me.geteShopConexioLliure(connectionID + 1)
            End If
        Catch ex As Exception
            myLog("ERROR geteShopConexioLliure:" & connectionID & " " & ex.ToString(), True, True)
        End Try
        Return conx
    End Function

    ''' <summary>
    ''' Adds the column only when information_schema has no row for the prefixed table and column in
    ''' the current database. data is appended as the column definition. For example, table
    ''' "orders", colum "x" and data "INT" give "alter table &lt;prefix&gt;orders add column x INT".
    ''' </summary>
    Friend Sub addCol(table, colum, data)
        Try
            If geteShopSingleValue("SELECT * FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" _
           & MySqlHelper.EscapeString(PrefijoTablasBBDD & table) & "' AND COLUMN_NAME = '" _
           & MySqlHelper.EscapeString(colum) & "'") = "" Then
                DisplayAndLog_label4("Insertando columna " & colum, False)
                Me.execeShop("alter table " & PrefijoTablasBBDD & table _
               & " add column " _
               & colum _
               & " " _
               & data)
            End If
        Catch ex As Exception
            myLog("Error adding column in connect_eshop_BBDD. Table=" & table & " column=" & colum & " data=" & data & " ex=" & ex.ToString(), True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Modifies the column if it exists and otherwise delegates to addCol, so one call covers both
    ''' cases. A failed lookup also returns an empty string and so takes the addCol path.
    ''' </summary>
    Friend Sub modCol(table, colum, data)
        Try
            If geteShopSingleValue("SELECT * FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" _
           & MySqlHelper.EscapeString(PrefijoTablasBBDD & table) & "' AND COLUMN_NAME = '" _
           & MySqlHelper.EscapeString(colum) & "'") <> "" Then
                DisplayAndLog_label4("Insertando columna " & colum, False)
                Me.execeShop("alter table " & PrefijoTablasBBDD & table _
               & " modify column " _
               & colum _
               & " " _
               & data)
            Else
                Me.addCol(table, colum, data)
            End If
        Catch ex As Exception
            myLog("Error modifying column in connect_eshop_BBDD. Table=" & table & " column=" & colum & " data=" & data & " ex=" & ex.ToString(), True, True)
        End Try

    End Sub
End Class
