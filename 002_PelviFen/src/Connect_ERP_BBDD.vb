' Wraps access to one SQL Server database through an array of reusable connection slots plus a
' separate connection reserved for non-query statements. The constructor stores the server,
' catalog and credentials and tries to open slot 0 and the separate connection. Later calls
' rebuild the same connection string whenever a connection they touch is closed. Reads go through
' getERPdata, which returns an open SqlDataReader and moves to the next slot on non-SQL failures,
' or through getConexioLliure, which probes open slots and walks past broken ones. Writes, backups
' and restores run through execERP on the separate connection, while updateTable opens its own
' short-lived connection on another catalog.
Imports System.Data.SqlClient
Imports System.Web



Public Class Connect_ERP_BBDD

    ''' <summary>
    ''' Slots are addressed by connectionId; getERPdata and getConexioLliure fall through to the
    ''' next index when a slot fails, stopping at UBound.
    ''' </summary>
    Friend ConexionERPDDBB() As SqlClient.SqlConnection = {New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection, New SqlClient.SqlConnection}
    ''' <summary>
    ''' Used by execERP for every non-query, and handed out by getConexioLliure once no slot is
    ''' usable.
    ''' </summary>
    Friend ConexionERPDDBB_B As New SqlClient.SqlConnection
    ' multi Connexions, per cas la una peta
    Friend prepareERPejecutado As Boolean = False
    Friend prepareCategoriesERPejecutado As Boolean = False
    Friend gestionPedido As String
    ''' <summary>
    ''' Fixed in the constructor; every method that reopens a connection rebuilds the same
    ''' connection string from these, except updateTable, which swaps the catalog.
    ''' </summary>
    Private ReadOnly Instancia As String = ""
    Private ReadOnly BBDD As String = ""
    Private ReadOnly UsuarioSQL As String = ""
    Private ReadOnly PwdSQL As String = ""
    Private ReadOnly IntegratedSecurity As Boolean = False

    Public Sub New(ByVal server As String, ByVal tabla As String, Optional ByVal user As String = "", Optional ByVal pwd As String = "", Optional ByVal i As Boolean = False)
        ' server: instancia del SQL tipus SERVIDOR\INSTANCIA, tabla: tabla de la BBDD del ERP, user, pwd: usuari i password de l'ERP
        If IsNothing(ConexionERPDDBB(0)) Then ConexionERPDDBB(0) = New SqlClient.SqlConnection
        ' Statistics are switched on or off before any open, so RetrieveStatistics in getERPdata
        ' and execERP reports on these connections from the start.
        If My.Settings.EU_SQLPerformance = True Then
            ConexionERPDDBB_B.StatisticsEnabled = True
        Else
            ConexionERPDDBB_B.StatisticsEnabled = False
        End If
        If My.Settings.EU_SQLPerformance = True Then
            ConexionERPDDBB(0).StatisticsEnabled = True
        Else
            ConexionERPDDBB(0).StatisticsEnabled = False
        End If


        Instancia = server
        BBDD = tabla
        PwdSQL = pwd
        UsuarioSQL = user
        IntegratedSecurity = i
        ' Only Nothing stops here: empty strings still reach an open attempt. Returning early
        ' keeps the settings, and the other methods will still try to open on demand.
        If IsNothing(Instancia) Or IsNothing(BBDD) Then Exit Sub
        If IsNothing(user) And i = False Then Exit Sub

        ' Open failures are swallowed; the connection stays closed, and the next getERPdata or
        ' execERP call retries the open.
        Try
            If ConexionERPDDBB(0).State = ConnectionState.Closed Then
                ' This opens on the tabla catalog. Later calls only set a
                ' connection string on a closed connection, so while this one stays open it
                ' keeps this catalog.
                ConexionERPDDBB(0).ConnectionString = "data source=" & Instancia & "; initial catalog=" & BBDD & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB(0).Open()
            End If
        Catch
        End Try


        Try
            If ConexionERPDDBB_B.State = ConnectionState.Closed Then
                ConexionERPDDBB_B.ConnectionString = "data source=" & Instancia & "; initial catalog=" & BBDD & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB_B.Open()
            End If

        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Reads slot 0 through getERPdata and returns the first column of the first row as a String.
    ''' It returns "" when there are no rows, when no reader came back (dr is Nothing and the call
    ''' throws), or when the value cannot convert, such as DBNull.
    ''' </summary>
    Public Function getERPSingleValue(theSql As String) As String ' retorna el primer valor de una consulta a l'ERP

        Dim dr As SqlDataReader = getERPdata(theSql)
        Dim theValue As String = ""

        Try
            If dr.HasRows = True Then
                dr.Read()
                theValue = dr.Item(0)
            End If


            ' Closing the reader frees slot 0 for the next reader.
            dr.Close()

        Catch ex As Exception
            myLog("error reading " & theSql & vbCrLf & ex.ToString, True, True)
            If Not IsNothing(dr) AndAlso Not dr.IsClosed Then dr.Close()
            theValue = ""

        End Try
        Return theValue

    End Function

    ''' <summary>
    ''' The adapter is bound to whatever connection getConexioLliure finds usable. On failure, the
    ''' adapter is returned without a select command.
    ''' </summary>
    Public Function getERPdataAdapter(theSql As String) As SqlDataAdapter

        Dim theAdapter As New SqlDataAdapter

        Try
            If My.Settings.EU_LogSQLActivado Then myLog("getERPdataAdapter INFO: " & theSql, True, True)

            theAdapter = New SqlDataAdapter(theSql, getConexioLliure())

        Catch ex As Exception
            myLog("ERROR getERPdataAdapter:" & ex.ToString, True, True)

        End Try
        Return theAdapter

    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it. The command is disposed at the end of
    ''' Using, but the reader stays open on its slot. Empty SQL is replaced by a trivial select, so
    ''' the caller still gets a reader.
    ''' </summary>
    Public Function getERPdata(theSql As String, Optional connectionId As Integer = 0) As SqlDataReader
        ' retorna datareader d'una consulta


        Dim dr As SqlDataReader = Nothing
        If theSql = "" Then theSql = "select 1 as id " ' per evitar els que es reveng quan no hi ha SQL
        If IsNothing(ConexionERPDDBB(connectionId)) Then ConexionERPDDBB(connectionId) = New SqlClient.SqlConnection
        Dim cmd As SqlCommand = New SqlCommand
        Using (cmd)
            Try
                If ConexionERPDDBB(connectionId).State = ConnectionState.Closed Then
                    ConexionERPDDBB(connectionId).ConnectionString = "data source=" & Instancia & "; initial catalog=" & BBDD & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                    ConexionERPDDBB(connectionId).Open()
                    If My.Settings.EU_SQLPerformance = True Then
                        ConexionERPDDBB(connectionId).StatisticsEnabled = True
                    Else
                        ConexionERPDDBB_B.StatisticsEnabled = False
                    End If

                End If

                ' CommandTimeout is in seconds: 120000 s is about 33 hours.
                cmd.CommandTimeout = 120000

                cmd.Connection = ConexionERPDDBB(connectionId)
                cmd.CommandText = theSql
                Try
                    dr = cmd.ExecuteReader
                    If My.Settings.EU_LogSQLActivado Then myLog("getERPdata INFO: " & theSql, True, True)

                Catch ex As SqlException
                    myLog("ERROR getERPdata:" & theSql & vbCrLf & ex.ToString, True, True)
                Catch
                    ' At the last slot there is no further retry, and Nothing is returned.
                    If connectionId < UBound(ConexionERPDDBB) Then
                        dr = getERPdata(theSql, connectionId + 1)
                    End If

                End Try


            Catch ex As Exception
                myLog("ERROR getERPdata:" & ex.ToString, True, True)

            End Try
        End Using
        ' Statistics are read from the slot passed to this call.
        If My.Settings.EU_SQLPerformance = True Then
            Try
                myLog("getERPdata EXEC STATS INFO: ", False, False)
                For Each key In ConexionERPDDBB(connectionId).RetrieveStatistics()
                    myLog(key.key & "=" & key.value, False, False)
                Next

            Catch
            End Try
        End If


        Return dr
    End Function

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes without an exception; empty SQL returns
    ''' False before any connection is touched. Statements always run on the separate connection, so
    ''' they do not compete with readers left open on the slots.
    ''' </summary>
    Public Function execERP(theSql As String, Optional connectionId As Integer = 4) As Boolean
        If My.Settings.EU_LogSQLActivado Then myLog("execERP INFO: " & theSql, True, True)
        Dim rowsAffected As Integer

        If theSql = "" Then
            Return False
        End If

        Dim cmd As SqlCommand = New SqlCommand

        If IsNothing(ConexionERPDDBB_B) Then ConexionERPDDBB_B = New SqlClient.SqlConnection

        Try
            If ConexionERPDDBB_B.State = ConnectionState.Closed Then
                ConexionERPDDBB_B.ConnectionString = "data source=" & Instancia & "; initial catalog=" & BBDD & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB_B.Open()
            End If

            ' 1000 seconds is about 16.7 minutes.
            cmd.CommandTimeout = 1000
            cmd.Connection = ConexionERPDDBB_B
            cmd.CommandText = theSql

            rowsAffected = cmd.ExecuteNonQuery
            If My.Settings.EU_LogSQLActivado Then myLog("execERP INFO executed OK ==> rows affected =   " & rowsAffected, True, True)


        Catch ex As Exception
            myLog("ERROR execERP:" & theSql & vbCrLf & ex.ToString, True, True)

            Return False


        End Try
        If My.Settings.EU_SQLPerformance = True Then
            Try
                myLog("execERP EXEC STATS INFO: ", False, False)
                For Each key In ConexionERPDDBB_B.RetrieveStatistics()
                    myLog(key.key & "=" & key.value, False, False)
                Next

            Catch
            End Try
        End If

        Return True
    End Function


    ''' <summary>
    ''' Returns a usable connection, starting at connectionID. A closed slot is opened and returned.
    ''' An open slot is probed with "select 1" and skipped if the probe fails, for example when a
    ''' reader is still open on it. Any other state skips ahead. Past the last slot, the separate
    ''' connection is returned. The result is Nothing when server or catalog is empty, or when the
    ''' open throws.
    ''' </summary>
    Friend Function getConexioLliure(Optional connectionID As Integer = 0) As SqlClient.SqlConnection

        Dim objReturn As SqlClient.SqlConnection = Nothing

        ' Here empty strings count as missing, unlike the constructor's Nothing check.
        If Instancia = "" Or BBDD = "" Then
            myLog("ERROR GREU: getConexioLliure s'ha cridat sense Instancia o BBDD inicialitzada", True, True)
            Return objReturn
        End If

        Try
            If ConexionERPDDBB(connectionID).State = ConnectionState.Closed Then
                ConexionERPDDBB(connectionID).ConnectionString = "data source=" & Instancia & "; initial catalog=" & BBDD & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                If My.Settings.EU_SQLPerformance = True Then
                    ConexionERPDDBB(connectionID).StatisticsEnabled = True
                Else
                    ConexionERPDDBB_B.StatisticsEnabled = False
                End If
                ConexionERPDDBB(connectionID).Open()
                objReturn = ConexionERPDDBB(connectionID)

            ElseIf ConexionERPDDBB(connectionID).State = ConnectionState.Open Then
                ' comprovar que la conexio existent esta activa, 
                ' ja que si reiniciem SQL o el PC, nomes el NetState canvia a conectat 
                ' despres que hem hagut de cridar SQL amb Open
                Dim BrokenConnection As Boolean = False
                Try
                    Dim dr As SqlDataReader
                    Dim cmd As SqlCommand = New SqlCommand
                    cmd.Connection = ConexionERPDDBB(connectionID)
                    cmd.CommandText = "select 1"
                    dr = cmd.ExecuteReader
                    ' The probe reader is closed at once, so the slot is free when handed to the
                    ' caller.
                    dr.Close()
                    cmd.Dispose()


                Catch ex As Exception
                    BrokenConnection = True

                End Try

                If Not BrokenConnection Then
                    objReturn = ConexionERPDDBB(connectionID)
                Else


                    If connectionID < UBound(ConexionERPDDBB) Then
                        ' hem de buscar en la seguent connexio de la llista
                        objReturn = getConexioLliure(connectionID + 1)
                    Else
                        myLog("ERROR GREU: Arribat al limit maxim de conexionERPDDBB i no queden conexions lliures. connectionID=" & connectionID, True, True)
                        objReturn = ConexionERPDDBB_B
                    End If


                End If

            Else
                ' hem de buscar en la seguent connexio d'aquest objecte
                objReturn = If(connectionID < UBound(ConexionERPDDBB), getConexioLliure(connectionID + 1), ConexionERPDDBB_B)

            End If
        Catch ex As Exception
            myLog("ERROR getERPdata:" & ex.ToString, True, True)

        End Try
        Return objReturn
    End Function

    ''' <summary>
    ''' Backup writes the gestion and comunes databases into dir as name.bak: dir "d:\bk\" and
    ''' gestion "X " give "d:\bk\X.bak", since only the file name is trimmed. Restore reads the same
    ''' files. The execERP results are ignored, so failures show only in its log.
    ''' </summary>
    Public Sub BackupERP(Optional action As String = "backup", Optional dir As String = "")
        '' backup de las BB DD
        If dir = "" Then
            ' Default directory when none is given; dir must end with a backslash, because the
            ' file name is appended directly.
            dir = "c:\Obnovo\"
        End If

        Dim filenameGestion As String = dir & gestion.Trim & ".bak"
        Dim filenameComunes As String = dir & comunes.Trim & ".bak"


        Try
            If action = "backup" Then
                execERP("BACKUP DATABASE [" & gestion & "] TO disk=N'" & filenameGestion & "'  WITH NOFORMAT, INIT,  NAME = N'" & gestion & "-Completa Base de datos Copia de seguridad', SKIP, NOREWIND, NOUNLOAD,  STATS = 10")
                execERP("BACKUP DATABASE [" & comunes & "] TO disk=N'" & filenameComunes & "'  WITH NOFORMAT, INIT,  NAME = N'" & comunes & "-Completa Base de datos Copia de seguridad', SKIP, NOREWIND, NOUNLOAD,  STATS = 10")

            ElseIf action = "restore" Then
                ' Closing every slot and clearing the pools releases pooled sessions that would
                ' otherwise keep the databases in use and block RESTORE.
                For Each conexio As SqlClient.SqlConnection In ConexionERPDDBB
                    If Not IsNothing(conexio) Then conexio.Close()
                Next
                SqlConnection.ClearAllPools()
                ' USE master moves the separate connection's own session out of the databases
                ' being restored.
                execERP("USE [master]; RESTORE DATABASE [" & gestion & "] FROM disk=N'" & filenameGestion & "'")
                execERP("USE [master]; RESTORE DATABASE [" & comunes & "] FROM disk=N'" & filenameComunes & "'")
                ' The next execERP reopens this connection on the BBDD catalog.
                ConexionERPDDBB_B.Close()

            End If


        Catch ex As Exception
            myLog("Error quelBackup: " & ex.ToString, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a non-query against the comunes catalog on a fresh connection that is opened and closed
    ''' within the call, independent of the slots. Errors are only logged, and the caller gets no
    ''' result.
    ''' </summary>
    Public Sub updateTable(theSql As String)

        Dim ConexioActual As New SqlClient.SqlConnection
        Dim cmd As SqlCommand = New SqlCommand

        Try
            ConexioActual.ConnectionString = "data source=" & Instancia & "; initial catalog=" & comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
            cmd.Connection = ConexioActual
            ConexioActual.Open()
            cmd.CommandText = theSql
            cmd.ExecuteNonQuery()
            ConexioActual.Close()

        Catch ex As Exception
            ConexioActual.Close()
            myLog("Error editing cell: " & ex.ToString, True, True)

        End Try
    End Sub

End Class
