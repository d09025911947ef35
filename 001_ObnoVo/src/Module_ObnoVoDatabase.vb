' Gives SQL Server access to an ERP database through a fixed array of 18 reusable connections plus
' one separate connection for non-query commands. A subclass adds product lookups from a
' configured dropship table. Reads go through getERPdata, which returns an open SqlDataReader and
' moves on to the next slot when the current one still has an unclosed reader. getConexioLliure
' does the same search by probing each slot with a trivial query. execERP runs every DDL and DML
' statement on the separate connection. Whenever a connection is found closed, its connection
' string is rebuilt from the credentials stored by the constructor, so callers must close each
' reader they get back to free its slot.
Imports System.Data.SqlClient

''' <summary>
''' Reads product rows from the table named by TablaDropship and shapes them into the fixed column
''' set returned by getProductDetails.
''' </summary>
Public Class connect_Dropship : Inherits Connect_ERP_BBDD
    Public TablaDropship As String

    Public Sub New(server, tabla, user, pwd, integratedSecurity)
        MyBase.New(server, tabla, user, pwd, integratedSecurity)
        ' The base constructor has already stored the credentials and tried to open its
        ' connections before myEU is built from the same arguments.
        myEU = New connect_Obnovo_Database(server, tabla, user, pwd, integratedSecurity)
        ' The table name is read from configuration once, at construction, and is then pasted
        ' unescaped inside brackets in every query.
        TablaDropship = RecuperarValoresConfiguracion("TablaDropshipParaPrestashop", False).ToString
    End Sub

    Public Sub fillTablaDropship()

    End Sub
    ''' <summary>
    ''' Returns rows whose product-id equals the trimmed reference, or Nothing if getERPdata fails.
    ''' The product-id is reused as both codigo and Barras, sku becomes nombre, and price fills pvp,
    ''' pvpr and precioreserva. Null price or quantity become 0, and most other columns are fixed
    ''' literals.
    ''' </summary>
    Public Function getProductDetails(reference) As SqlDataReader
        Dim theSql As String
        theSql = "select [product-id] as codigo,sku as nombre,'' as familia,'' as subfamilia, '' as marca," &
        "coalesce(price,0) as pvp,coalesce(price,0) as pvpr, coalesce(price,0) as precioreserva" &
        ",'A6' as tipo_iva, '21' as iva, '' as imagen,'My observacio' as observacio,coalesce(quantity,0) as StockUltimo, [product-id] as Barras" &
        ",'' as id_tax,'' as id_category,'' as name_category, '' as id_manufacturer,'' as name_manufactur" &
        ",upper(coalesce(t8.valor,'')) as destacado,'' as TextoDisponible,'' as TextoNoDisponible,1 as tipo_pvp, 1 as unicaja" &
        ",getdate() as fechaalta,'' as caracEW,t1.cost_ult1,'' as PesoCat,'' as peso,'0' as pesoprestashop" &
        ",'' as meta_titulo,'' as meta_keywords,'' as meta_descripcion,''  as No_Boton_Venta, '' as lcolor" &
        ",0 as actua_colo,0 as puntos,'' as ampliaciondefinicion,0 as pverde,0 as p_importe, 0 as Additional_Shipping_Cost,'' as ancho,'' as alto,'' as fondo " &
        " from [" + Comunes + "].dbo.[" + TablaDropship + "]   where [product-id]='" & Replace(CStr(reference.Trim), "'", "''") & "'"

        ' Runs on slot 0 by default, and the caller must close the reader or that slot stays busy.
        Return getERPdata(theSql)

    End Function


End Class
Public Class Connect_ERP_BBDD


    ''' <summary>
    ''' Eighteen slots, indexes 0 to 17, so UBound is 17 and ends both retry chains. Without MARS in
    ''' the connection string, each slot carries only one open reader at a time. That is why readers
    ''' spread across slots.
    ''' </summary>
    Friend ConexionERPDDBB() As SqlConnection = {New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection,
                                                 New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection,
                                                 New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection, New SqlConnection}
    ''' <summary>
    ''' Used by execERP for every command, opened early by the constructor, and handed out by
    ''' getConexioLliure as a last resort when no slot is free.
    ''' </summary>
    Friend ConexionERPDDBB_B As New SqlConnection
    Friend prepareERPejecutado As Boolean = False
    Friend prepareCategoriesERPejecutado As Boolean = False

    Friend gestionPedido As String

    ''' <summary>
    ''' These stored values are used to rebuild the connection string each time a slot or the
    ''' separate connection is found closed.
    ''' </summary>
    Private ReadOnly Instancia As String = ""
    Private ReadOnly BBDD As String = ""
    Private ReadOnly UsuarioSQL As String = ""
    Private ReadOnly PwdSQL As String = ""
    Private ReadOnly IntegratedSecurity As Boolean = False

    ''' <summary>
    ''' Stores the credentials and tries to open slot 0 and the separate connection at once. Any
    ''' failure is swallowed, and the connections are opened again later on demand.
    ''' </summary>
    Sub New(server As String, tabla As String, Optional user As String = "", Optional pwd As String = "", Optional i As Boolean = False)

        ' The array initializer already fills every slot, so this only matters if slot 0 has been
        ' set to Nothing.
        If IsNothing(ConexionERPDDBB(0)) Then ConexionERPDDBB(0) = New SqlConnection

        '*****************************************
        'Important, si en config està marcat el logSQL, millor no activar-ne perquè en comptes de millorar, empitjora...
        If My.Settings.EU_SQLPerformance Then
            ConexionERPDDBB_B.StatisticsEnabled = True
        Else
            ConexionERPDDBB_B.StatisticsEnabled = False
        End If
        If My.Settings.EU_SQLPerformance Then
            ConexionERPDDBB(0).StatisticsEnabled = True
        Else
            ConexionERPDDBB(0).StatisticsEnabled = False
        End If

        Instancia = server
        BBDD = tabla
        PwdSQL = pwd
        UsuarioSQL = user
        IntegratedSecurity = i
        ' Returns with nothing opened. Later calls still build connection strings from whatever
        ' was stored here.
        If IsNothing(Instancia) Or IsNothing(BBDD) Then Return
        ' A missing user is only accepted when integrated security is requested.
        If IsNothing(user) And (i = False) Then Return

        Try 'es per donar mes velocitat, agafem dos canals contra el SQL perquè si no s'encallen les inserts/updates
            If ConexionERPDDBB(0).State = ConnectionState.Closed Then
                ' This connection string uses the Comunes catalog, not the tabla argument.
                ' getERPdata and execERP only rewrite the connection string of a closed
                ' connection, so statements run in Comunes' context until the connection is closed
                ' and reopened.
                ConexionERPDDBB(0).ConnectionString = "data source=" & _
                Instancia & "; initial catalog=" & Comunes & _
                ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB(0).Open()
            End If
        Catch
        End Try

        Try 'es per donar mes velocitat
            If ConexionERPDDBB_B.State = ConnectionState.Closed Then
                ConexionERPDDBB_B.ConnectionString = "data source=" & _
                Instancia & "; initial catalog=" & Comunes & _
                ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB_B.Open()
            End If
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as a string, or "" when there are no rows. It also
    ''' returns "" on any error, including a Nothing reader or a DBNull value that can't convert.
    ''' modCol relies on "" meaning "no such row".
    ''' </summary>
    Public Function getERPSingleValue(theSql As String) As String

        Dim odr As SqlDataReader
        odr = getERPdata(theSql)
        getERPSingleValue = ""
        Try
            If odr.HasRows Then
                odr.Read()
                getERPSingleValue = odr.Item(0)
            End If
            odr.Close()
        Catch ex As Exception
            myLog("error reading " & theSql & vbCrLf & ex.ToString)
            getERPSingleValue = ""
        Finally
            ' Makes sure the reader is closed even after an exception, so the slot it held is
            ' freed for getERPdata and getConexioLliure.
            If odr IsNot Nothing AndAlso Not odr.IsClosed Then odr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds, but does not run, an adapter on the given connection or on a free slot. If
    ''' construction throws, the empty adapter created first is returned instead.
    ''' </summary>
    Public Function getERPdataAdapter(theSql As String, Optional conn As SqlConnection = Nothing) As SqlDataAdapter
        getERPdataAdapter = New SqlDataAdapter()

        Try
            If My.Settings.EU_LogSQLActivado Then myLog("getERPdataAdapter INFO: " & theSql)
            If My.Settings.EU_LogSQLMapper Then mySQLMapper(theSql)

            If Not conn Is Nothing Then
                getERPdataAdapter = New SqlDataAdapter(theSql, conn)
            Else 'sinó agafem una conn lliure
                getERPdataAdapter = New SqlDataAdapter(theSql, getConexioLliure())
            End If

        Catch ex As Exception
            myLog("ERROR getERPdataAdapter:" & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Returns an open reader on the requested slot, or on a later one if that slot is busy. It
    ''' returns Nothing on a SqlException or when every slot from connectionId to 17 is busy. The
    ''' command is disposed at the end of the Using block, but the reader stays open and keeps its
    ''' slot until the caller closes it.
    ''' </summary>
    Public Function getERPdata(theSql As String, Optional connectionId As Integer = 0) As SqlDataReader
        Dim miConexio As SqlConnection = Nothing
        getERPdata = Nothing

        If My.Settings.EU_LogSQLMapper Then mySQLMapper(theSql)

        ' An empty query is replaced by a one-row query, so the caller still gets a reader back.
        If theSql = "" Then theSql = "select 1 as id "

        If IsNothing(ConexionERPDDBB(connectionId)) Then ConexionERPDDBB(connectionId) = New SqlConnection

        Using ComandoERP As New SqlCommand
            Try
                If ConexionERPDDBB(connectionId).State = ConnectionState.Closed Then
                    ConexionERPDDBB(connectionId).ConnectionString = "data source=" & _
                    Instancia & "; initial catalog=" & BBDD & _
                    ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                    ConexionERPDDBB(connectionId).Open()

                    '*****************************************
                    'Important, si en config està marcat el logSQL, millor no activar-ne perquè en comptes de millorar, empitjora...
                    If My.Settings.EU_SQLPerformance Then
                        ConexionERPDDBB(connectionId).StatisticsEnabled = True
                    Else
                        ConexionERPDDBB_B.StatisticsEnabled = False
                    End If
                End If

                ' CommandTimeout is in seconds, so this allows about 33 hours.
                ComandoERP.CommandTimeout = 120000
                ComandoERP.Connection = ConexionERPDDBB(connectionId)
                ComandoERP.CommandText = theSql
                Try
                    getERPdata = ComandoERP.ExecuteReader()
                    If My.Settings.EU_LogSQLActivado Then myLog("getERPdata INFO: " & theSql)
                Catch ex As SqlException
                    myLog("ERROR getERPdata:" & theSql & vbCrLf & ex.ToString)
                Catch
                    If connectionId < UBound(ConexionERPDDBB) Then
                        getERPdata = getERPdata(theSql, connectionId + 1)
                    End If
                End Try

            Catch ex As Exception
                myLog("ERROR getERPdata:" & ex.ToString)
            End Try

        End Using

        ' Statistics are read from the slot this call started on. A recursive call has already
        ' logged those of the slot it used.
        If My.Settings.EU_SQLPerformance Then
            Try
                myLog("getERPdata EXEC STATS INFO: ", False)
                For Each valor In ConexionERPDDBB(connectionId).RetrieveStatistics()
                    myLog(valor.key & "=" & valor.value, False)
                Next
            Catch
                '...just ignore
            End Try
        End If

    End Function

    ''' <summary>
    ''' Runs a non-query on the separate connection and returns True on success. It returns False
    ''' for an empty string or any exception, after logging the query. The connectionId argument has
    ''' no effect on which connection is used.
    ''' </summary>
    Public Function execERP(theSql As String, Optional connectionId As Integer = 4) As Boolean

        If My.Settings.EU_LogSQLActivado Then myLog("execERP INFO: " & theSql)
        If My.Settings.EU_LogSQLMapper Then mySQLMapper(theSql)

        If theSql = "" Then Return False

        Dim ComandoERP As New SqlCommand

        If IsNothing(ConexionERPDDBB_B) Then ConexionERPDDBB_B = New SqlConnection

        Try
            If ConexionERPDDBB_B.State = ConnectionState.Closed Then
                ConexionERPDDBB_B.ConnectionString = "data source=" & _
                Instancia & "; initial catalog=" & BBDD & _
                ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")
                ConexionERPDDBB_B.Open()
            End If

            ' CommandTimeout is 1000 seconds, which leaves room for long DDL, backups and
            ' restores.
            ComandoERP.CommandTimeout = 1000
            ComandoERP.Connection = ConexionERPDDBB_B
            ComandoERP.CommandText = theSql
            Dim x As Integer = ComandoERP.ExecuteNonQuery()
            If My.Settings.EU_LogSQLActivado Then myLog("execERP INFO executed OK ==> rows affected =   " & x)

        Catch ex As Exception
            myLog("ERROR execERP:" & theSql & vbCrLf & ex.ToString)
            Return False
        End Try

        If My.Settings.EU_SQLPerformance Then
            Try
                myLog("execERP EXEC STATS INFO: ", False)
                For Each valor In ConexionERPDDBB_B.RetrieveStatistics()
                    myLog(valor.key & "=" & valor.value, False)
                Next
            Catch
                '...just ignore
            End Try
        End If

        Return True


    End Function


    ''' <summary>
    ''' The query must return at least two columns: the first becomes the combo's value and the
    ''' second its displayed text. The table is loaded through slot 0, or through a free slot found
    ''' after it.
    ''' </summary>
    Protected Sub Cargar_Combo(ByVal ComboBox As ComboBox, ByVal Sql As String)
        Dim ConexionGestion As New SqlConnection
        Try
            Dim Adaptador As New SqlDataAdapter(Sql, getConexioLliure(0))
            Dim Datos As New DataSet
            Adaptador.Fill(Datos)
            ComboBox.DataSource = Datos.Tables(0)
            ComboBox.DisplayMember = Datos.Tables(0).Columns(1).Caption.ToString
            ComboBox.ValueMember = Datos.Tables(0).Columns(0).Caption.ToString

        Catch ex As Exception
            myLog("error cargar combo" & ex.ToString, True, True)
        End Try
        If ConexionGestion.State = ConnectionState.Open Then ConexionGestion.Close()
    End Sub

    ''' <summary>
    ''' Returns the first usable connection from connectionID upward. A closed slot is opened and
    ''' returned. An open slot is returned only if a probe query succeeds; otherwise the next slot
    ''' is tried, falling back to the separate connection after slot 17. An empty (or Nothing)
    ''' server or database name, or any exception, returns Nothing.
    ''' </summary>
    Friend Function getConexioLliure(Optional connectionID As Integer = 0) As sqlconnection


        getConexioLliure = Nothing
        ' In VB a Nothing string compares equal to "", so a constructor that stored Nothing also
        ' ends up here.
        If Instancia = "" Or BBDD = "" Then
            myLog("ERROR GREU: getConexioLliure s'ha cridat sense Instancia o BBDD inicialitzada")
            Return getConexioLliure
        End If

        Try
            If ConexionERPDDBB(connectionID).State = ConnectionState.Closed Then

                ConexionERPDDBB(connectionID).ConnectionString = "data source=" & _
                Instancia & "; initial catalog=" & BBDD & _
                ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=" & If(IntegratedSecurity, "yes", "no")

                If My.Settings.EU_SQLPerformance Then
                    ConexionERPDDBB(connectionID).StatisticsEnabled = True
                Else
                    ConexionERPDDBB_B.StatisticsEnabled = False
                End If

                ConexionERPDDBB(connectionID).Open()
                getConexioLliure = ConexionERPDDBB(connectionID)
            Else

                If ConexionERPDDBB(connectionID).State = ConnectionState.Open Then
                    Dim isBuzy As Boolean = False

                    Try
                        Dim testCommand As New SqlCommand
                        Dim dr As SqlDataReader
                        testCommand.Connection = ConexionERPDDBB(connectionID)
                        ' The probe fails when the slot still has an open reader, which is what
                        ' marks it as busy. The probe reader is closed right away so it doesn't
                        ' occupy the slot itself.
                        testCommand.CommandText = "select 1"
                        dr = testCommand.ExecuteReader
                        dr.Close()
                        testCommand.Dispose()

                    Catch ex As Exception
                        isBuzy = True
                    End Try

                    If isBuzy = False Then
                        Return ConexionERPDDBB(connectionID)
                    Else
                        If connectionID < UBound(ConexionERPDDBB) Then
                            getConexioLliure = getConexioLliure(connectionID + 1)
                        Else
                            myLog("ERROR GREU: Arribat al limit maxim de conexionERPDDBB i no queden conexions lliures. connectionID=" & connectionID)
                            getConexioLliure = ConexionERPDDBB_B
                        End If
                    End If
                Else
                    ' A connection that is neither open nor closed, for example while connecting
                    ' or broken, is skipped the same way as a busy one.
                    getConexioLliure = If(connectionID < UBound(ConexionERPDDBB), getConexioLliure(connectionID + 1), ConexionERPDDBB_B)
                End If

            End If
        Catch ex As Exception
            myLog("ERROR getERPdata:" & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Backs up or restores the databases named by Gestion and Comunes, using one .bak file per
    ''' database in dir.
    ''' </summary>
    Public Sub BackupERP(Optional action As String = "backup", Optional ByVal dir As String = "") ' només ha de fer el backup, que es un mal necessari

        If dir = "" Then dir = "c:\Obnovo\"
        ' For example, dir "c:\Obnovo\" and Gestion "ABC" give "c:\Obnovo\ABC.bak". A custom
        ' dir therefore needs its trailing backslash.
        Dim Backupgestion As String = dir & Gestion.Trim & ".bak"
        Dim Backupcomunes As String = dir & Comunes.Trim & ".bak"

        Try


            If action = "backup" Then
                ' INIT overwrites the backup sets already in the file, so each .bak holds only the
                ' latest copy, and STATS = 10 reports progress every ten percent.
                execERP("BACKUP DATABASE [" & Gestion & "] TO disk=N'" & Backupgestion & "'  WITH NOFORMAT, INIT,  NAME = N'" & Gestion & "-Completa Base de datos Copia de seguridad', SKIP, NOREWIND, NOUNLOAD,  STATS = 10")
                execERP("BACKUP DATABASE [" & Comunes & "] TO disk=N'" & Backupcomunes & "'  WITH NOFORMAT, INIT,  NAME = N'" & Comunes & "-Completa Base de datos Copia de seguridad', SKIP, NOREWIND, NOUNLOAD,  STATS = 10")
            ElseIf action = "restore" Then
                ' These calls go through execERP, which logs and swallows SQL errors. A failed
                ' restore does not reach this Catch. Any action other than "backup" or "restore"
                ' does nothing.
                ' SQL Server won't restore a database that has open connections, and that
                ' includes this object's own connections to it.
                For Each conexio As SqlConnection In ConexionERPDDBB
                    If Not IsNothing(conexio) Then conexio.Close()
                Next
                ' Closing the slots only returns them to the pool. Clearing the pools is what
                ' drops the physical sessions.
                SqlConnection.ClearAllPools()
                ' USE [master] moves the separate connection itself off the database being
                ' restored, since that connection stays open for both restores.
                execERP("USE [master]; RESTORE DATABASE [" & Gestion & "] FROM disk=N'" & Backupgestion & "'")
                execERP("USE [master]; RESTORE DATABASE [" & Comunes & "] FROM disk=N'" & Backupcomunes & "'")
                ' After the restores this connection is still in master's context. Closing it
                ' makes the next execERP reopen it with the BBDD catalog.
                ConexionERPDDBB_B.Close()
            End If

        Catch ex As Exception
            myLog("Error quelBackup: " & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the table TableName in the Gestion database with the rows of dt. The steps are:
    ''' drop the table, recreate it from the column types, empty it, then bulk-copy. It returns
    ''' False only if an exception reaches the Catch. Failed drop, create or truncate statements are
    ''' only logged by execERP, and the bulk copy still runs.
    ''' </summary>
    Public Function bulkUpdateData(dt As DataTable, TableName As String) As Boolean


        Try

            ' INFORMATION_SCHEMA views describe the connection's current database. The existence
            ' test therefore only finds the table when that database is the one named by Gestion.
            execERP(String.Format("IF EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_CATALOG = '{0}' AND TABLE_NAME = '{1}' AND TABLE_SCHEMA = 'dbo') DROP TABLE  [{2}].dbo.[{3}]  ", Gestion, TableName, Gestion, TableName))

            Dim createTableSQL As String = String.Format("CREATE TABLE  [{0}].dbo.[{1}] (", Gestion, TableName)
            For Each column As DataColumn In dt.Columns
                Dim tipe As String = (NETtoSQL_datatypeConvert(column.DataType.ToString))
                ' Doubling ] keeps a column name such as a]b inside its bracketed identifier. The
                ' table name gets no such escaping.
                createTableSQL += String.Format(" [{0}] {1} ,", column.ColumnName.Replace("]", "]]"), tipe)
            Next
            ' This drops the trailing comma after the last column, e.g. "( [a] int , [b] text ,"
            ' becomes "( [a] int , [b] text ".
            createTableSQL = createTableSQL.Substring(0, createTableSQL.Length - 1)
            createTableSQL += ")"
            execERP(createTableSQL)

            'Buidem la taula
            execERP(String.Format("TRUNCATE TABLE  [{0}].dbo.[{1}] ", Gestion, TableName))


            'vamos a por el bulkCopy para meter la suciedad....
            Using s As SqlBulkCopy = New SqlBulkCopy(getConexioLliure())
                'Fem la taula des de ERP perquè ens el carreguem des d'es VB.Net
                s.BulkCopyTimeout = 660
                ' Columns are mapped by ordinal by default, which matches because the table was
                ' created from dt's columns in the same order.
                s.DestinationTableName = String.Format("[{0}].dbo.[{1}]", Gestion, TableName)
                s.WriteToServer(dt)
                s.Close()
            End Using

        Catch ex As Exception
            myLog("Error in bulkUpdateData" & ex.ToString)
            Return False

        End Try

        Return True

    End Function


    ''' <summary>
    ''' Adds the column if the Gestion or Comunes database (Comunes by default) has no column by
    ''' that name in that table, and otherwise changes its type to def. For example, modCol("t",
    ''' "c", "int") on an existing column runs ALTER TABLE [Comunes].[dbo].[t] ALTER COLUMN [c] int.
    ''' A failed lookup also yields "", which leads to an ADD attempt; execERP logs that failure.
    ''' </summary>
    Public Sub modCol(table_name As String, column_name As String, def As String, Optional db As String = "")
        If db = "" Then db = Comunes

        Try
            ' query a information_schema to check if a column already exist if not create it

            If getERPSingleValue(String.Format("Select column_name from [{0}].Information_Schema.Columns where table_name='{1}' and column_name='{2}' ", db, table_name, column_name)) = "" Then
                execERP(String.Format(" ALTER TABLE [{0}].[dbo].[{1}] ADD [{2}] {3} ", db, table_name, column_name, def))
            Else
                execERP(String.Format(" ALTER TABLE [{0}].[dbo].[{1}] ALTER COLUMN [{2}] {3} ", db, table_name, column_name, def))
            End If


        Catch ex As Exception
            myLog(String.Format("Error in erp addCol {0} {1} {2} {3} ", db, table_name, column_name, def) & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Matches the lowercased type name against fixed lists, and anything unlisted becomes text.
    ''' With a DataType.ToString argument, System.String gives varchar(max), System.Boolean gives
    ''' int, and System.Int64 or System.Double give text.
    ''' </summary>
    Private Function NETtoSQL_datatypeConvert(mytipe As String) As String


        Select Case mytipe.ToLower

            Case "sqlint32", "sqlint16", "int32", "int16", "system.uint32", "system.int32"
                Return "int"
            Case "sqldecimal", "decimal", "system.decimal"
                Return "decimal(38,10)"
            Case "datetime", "system.datetime"
                Return "datetime"
            Case "sqlchars", "sqlstring", "system.string", "string"
                Return "varchar(max)"
            Case "byte", "system.byte", "system.boolean", "boolean"
                Return "int"
            Case Else
                Return "text"
        End Select


    End Function




End Class
