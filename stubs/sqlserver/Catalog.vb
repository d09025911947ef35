' Stand-in for SQL Server (stubs/sqlserver): the store. One SQLite file per database name in the data
' folder, all attached to one SQLite connection, and in each file the stand-in's own catalog of the
' declared SQL Server types (_tds_* tables) with the views that answer INFORMATION_SCHEMA, sysobjects,
' sys.objects, sys.indexes and sysdatabases.

Public Class DatabaseInfo
    Public Name As String
    Public FilePath As String
    Public Tables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
    Public Indexes As New List(Of IndexInfo)
    Public NextId As Integer
    Public DataVersion As Long

    Public Function FindIndex(name As String) As IndexInfo
        Return Indexes.FirstOrDefault(Function(i) String.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class Store
    Public ReadOnly Conn As SqliteConnection
    Public ReadOnly DataDir As String
    Public ReadOnly Databases As New Dictionary(Of String, DatabaseInfo)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Every statement runs under this lock: one engine, many client connections.</summary>
    Public ReadOnly Lock As New Object

    Public Const Ext As String = ".sqlite"

    Public Sub New(dataDir As String)
        Me.DataDir = Path.GetFullPath(dataDir)
        Directory.CreateDirectory(Me.DataDir)
        Conn = New SqliteConnection("Data Source=:memory:;Default Timeout=30")
        Conn.Open()
        Functions.Register(Conn)
        For Each f In Directory.GetFiles(Me.DataDir, "*" & Ext)
            Attach(Path.GetFileNameWithoutExtension(f))
        Next
    End Sub

    Public Function FileOf(name As String) As String
        Return Path.Combine(DataDir, name & Ext)
    End Function

    Public Function Exists(name As String) As Boolean
        Return Databases.ContainsKey(name)
    End Function

    ''' <summary>The database of that name (trailing spaces ignored, as SQL Server compares names), or error 911 as SQL Server gives it.</summary>
    Public Function GetDb(name As String) As DatabaseInfo
        Dim db As DatabaseInfo = Nothing
        If Databases.TryGetValue(name.TrimEnd(" "c), db) Then Return db
        Throw New TSqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
    End Function

    ' ---------------------------------------------------------------- SQLite helpers

    Public Function Exec(sql As String, ParamArray args As Object()) As Integer
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Query(sql As String, ParamArray args As Object()) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    r.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    ' ---------------------------------------------------------------- databases

    ''' <summary>Creates the file of a new database with the catalog tables and views.</summary>
    Public Function CreateDatabase(name As String) As DatabaseInfo
        If Exists(name) Then Throw New TSqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
        Attach(name)
        Dim db = Databases(name)
        Exec("DELETE FROM " & TableInfo.Q(name) & "._tds_db")
        db.NextId = StartId(name)
        Exec("INSERT INTO " & TableInfo.Q(name) & "._tds_db(name, next_id) VALUES (@p0, @p1)", name, db.NextId)
        Return db
    End Function

    ''' <summary>
    ''' Object ids here come from the database name: 100000000 plus 10000 times a 16-bit hash of the
    ''' upper-cased name, after which NewObjectId adds one per object. A database named "A" (hash
    ''' 7*31+65 = 282) starts at 102820000, and its first object gets 102820001. SQL Server does not
    ''' derive object ids from the database name.
    ''' </summary>
    Private Shared Function StartId(name As String) As Integer
        Dim h As Integer = 7
        For Each ch In name.ToUpperInvariant()
            h = (h * 31 + AscW(ch)) And &HFFFF
        Next
        Return 100000000 + h * 10000
    End Function

    Public Sub Attach(name As String)
        Dim q = TableInfo.Q(name)
        Exec("ATTACH DATABASE @p0 AS " & q, FileOf(name))
        Exec("CREATE TABLE IF NOT EXISTS " & q & "._tds_db(name TEXT, next_id INTEGER)")
        Exec("CREATE TABLE IF NOT EXISTS " & q & "._tds_tables(name TEXT COLLATE NOCASE PRIMARY KEY, id INTEGER, crdate TEXT)")
        Exec("CREATE TABLE IF NOT EXISTS " & q & "._tds_columns(tbl TEXT COLLATE NOCASE, ord INTEGER, name TEXT, type TEXT, length INTEGER, prec INTEGER, scale INTEGER, nullable INTEGER, dflt TEXT, dfltname TEXT, collation TEXT)")
        Exec("CREATE TABLE IF NOT EXISTS " & q & "._tds_indexes(name TEXT, tbl TEXT COLLATE NOCASE, kind TEXT, cols TEXT, id INTEGER, index_id INTEGER, is_unique INTEGER, clustered INTEGER)")
        For Each v In VirtualTables.Values
            Exec("CREATE VIEW IF NOT EXISTS " & q & "." & TableInfo.Q(v.SqliteName) & " AS " & ViewSql(v.SqliteName))
        Next
        Dim db As New DatabaseInfo With {.Name = name, .FilePath = FileOf(name)}
        Databases(name) = db
        LoadCatalog(db)
    End Sub

    Public Sub Detach(name As String)
        Exec("DETACH DATABASE " & TableInfo.Q(name))
        Databases.Remove(name)
    End Sub

    Public Sub LoadCatalog(db As DatabaseInfo)
        Dim q = TableInfo.Q(db.Name)
        db.Tables.Clear()
        db.Indexes.Clear()
        Dim info = Query("SELECT next_id FROM " & q & "._tds_db")
        db.NextId = If(info.Count > 0, CInt(info(0)(0)), StartId(db.Name))
        For Each r In Query("SELECT name, id, crdate FROM " & q & "._tds_tables")
            Dim t As New TableInfo With {.Db = db.Name, .Name = CStr(r(0)), .Id = CInt(r(1))}
            DateTime.TryParse(CStr(r(2)), Inv, Globalization.DateTimeStyles.None, t.Created)
            db.Tables(t.Name) = t
        Next
        For Each r In Query("SELECT tbl, name, type, length, prec, scale, nullable, dflt, dfltname, collation FROM " & q & "._tds_columns ORDER BY tbl, ord")
            Dim t As TableInfo = Nothing
            If Not db.Tables.TryGetValue(CStr(r(0)), t) Then Continue For
            t.Columns.Add(New ColumnInfo With {.Name = CStr(r(1)), .Type = New SqlType(CStr(r(2)), CInt(r(3)), CInt(r(4)), CInt(r(5))),
                          .Nullable = CLng(r(6)) <> 0, .DefaultSql = TryCast(r(7), String), .DefaultName = TryCast(r(8), String), .Collation = TryCast(r(9), String)})
        Next
        For Each r In Query("SELECT name, tbl, kind, cols, id, index_id, is_unique, clustered FROM " & q & "._tds_indexes")
            db.Indexes.Add(New IndexInfo With {.Name = CStr(r(0)), .Table = CStr(r(1)), .Kind = CStr(r(2)), .Columns = CStr(r(3)).Split(","c).ToList(),
                           .Id = CInt(r(4)), .IndexId = CInt(r(5)), .IsUnique = CLng(r(6)) <> 0, .Clustered = CLng(r(7)) <> 0})
        Next
        db.DataVersion = DataVersion(db.Name)
    End Sub

    Private Function DataVersion(name As String) As Long
        Return CLng(Query("PRAGMA " & TableInfo.Q(name) & ".data_version")(0)(0))
    End Function

    ''' <summary>Reloads the catalog of a database that another process (an --exec run) has changed.</summary>
    Public Sub RefreshIfChanged()
        For Each db In Databases.Values
            If DataVersion(db.Name) <> db.DataVersion Then LoadCatalog(db)
        Next
        For Each f In Directory.GetFiles(DataDir, "*" & Ext)
            Dim n = Path.GetFileNameWithoutExtension(f)
            If Not Databases.ContainsKey(n) Then Attach(n)
        Next
    End Sub

    Public Function NewObjectId(db As DatabaseInfo) As Integer
        db.NextId += 1
        Exec("UPDATE " & TableInfo.Q(db.Name) & "._tds_db SET next_id=@p0", db.NextId)
        Return db.NextId
    End Function

    ''' <summary>Writes the catalog rows of one table (columns, keys and indexes) after a DDL change.</summary>
    Public Sub SaveTable(t As TableInfo)
        Dim q = TableInfo.Q(t.Db)
        Dim db = GetDb(t.Db)
        Exec("DELETE FROM " & q & "._tds_tables WHERE name=@p0", t.Name)
        Exec("DELETE FROM " & q & "._tds_columns WHERE tbl=@p0", t.Name)
        Exec("DELETE FROM " & q & "._tds_indexes WHERE tbl=@p0", t.Name)
        If Not db.Tables.ContainsKey(t.Name) Then Return
        Exec("INSERT INTO " & q & "._tds_tables(name, id, crdate) VALUES (@p0,@p1,@p2)", t.Name, t.Id, FormatDate(t.Created))
        Dim ord = 0
        For Each c In t.Columns
            ord += 1
            Exec("INSERT INTO " & q & "._tds_columns(tbl, ord, name, type, length, prec, scale, nullable, dflt, dfltname, collation) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)",
                 t.Name, ord, c.Name, c.Type.Name, c.Type.Length, c.Type.Precision, c.Type.Scale, If(c.Nullable, 1, 0), c.DefaultSql, c.DefaultName, c.Collation)
        Next
        For Each i In db.Indexes.Where(Function(x) String.Equals(x.Table, t.Name, StringComparison.OrdinalIgnoreCase))
            Exec("INSERT INTO " & q & "._tds_indexes(name, tbl, kind, cols, id, index_id, is_unique, clustered) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7)",
                 i.Name, t.Name, i.Kind, String.Join(",", i.Columns), i.Id, i.IndexId, If(i.IsUnique, 1, 0), If(i.Clustered, 1, 0))
        Next
    End Sub

    ''' <summary>The SQLite column definition of a declared column.</summary>
    Public Shared Function SqliteColumn(c As ColumnInfo) As String
        Dim s = TableInfo.Q(c.Name) & " " & c.Type.Affinity()
        If c.Type.IsString Then s &= " COLLATE " & c.SqliteCollation()
        Return s
    End Function

    Public Sub CreateSqliteTable(t As TableInfo)
        Exec("CREATE TABLE " & t.QualifiedSqlite() & " (" & String.Join(", ", t.Columns.Select(Function(c) SqliteColumn(c))) & ")")
    End Sub

    Public Sub CreateSqliteIndex(t As TableInfo, i As IndexInfo)
        Dim cols = String.Join(", ", i.Columns.Select(Function(c) TableInfo.Q(c)))
        Exec("CREATE " & If(i.IsUnique, "UNIQUE ", "") & "INDEX " & TableInfo.Q(t.Db) & "." & TableInfo.Q("ix_" & t.Name & "_" & i.Name) & " ON " & TableInfo.Q(t.Name) & " (" & cols & ")")
    End Sub

    Public Sub DropSqliteIndex(t As TableInfo, i As IndexInfo)
        Exec("DROP INDEX IF EXISTS " & TableInfo.Q(t.Db) & "." & TableInfo.Q("ix_" & t.Name & "_" & i.Name))
    End Sub

    ' ---------------------------------------------------------------- catalog views

    Private Shared Function Col(name As String, type As String) As ColumnInfo
        Return New ColumnInfo With {.Name = name, .Type = SqlType.Parse(type)}
    End Function

    Private Shared Function View(name As String, sqliteName As String, ParamArray cols As ColumnInfo()) As TableInfo
        Dim t As New TableInfo With {.Name = name, .SqliteName = sqliteName, .IsVirtual = True}
        t.Columns.AddRange(cols)
        Return t
    End Function

    ''' <summary>The catalog views, by "schema.name" as T-SQL names them.</summary>
    Public Shared ReadOnly VirtualTables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase) From {
        {"information_schema.tables", View("TABLES", "_tds_v_tables", Col("TABLE_CATALOG", "nvarchar(128)"), Col("TABLE_SCHEMA", "nvarchar(128)"), Col("TABLE_NAME", "nvarchar(128)"), Col("TABLE_TYPE", "varchar(10)"))},
        {"information_schema.columns", View("COLUMNS", "_tds_v_columns", Col("TABLE_CATALOG", "nvarchar(128)"), Col("TABLE_SCHEMA", "nvarchar(128)"), Col("TABLE_NAME", "nvarchar(128)"),
            Col("COLUMN_NAME", "nvarchar(128)"), Col("ORDINAL_POSITION", "int"), Col("COLUMN_DEFAULT", "nvarchar(4000)"), Col("IS_NULLABLE", "varchar(3)"), Col("DATA_TYPE", "nvarchar(128)"),
            Col("CHARACTER_MAXIMUM_LENGTH", "int"), Col("NUMERIC_PRECISION", "tinyint"), Col("NUMERIC_SCALE", "int"), Col("COLLATION_NAME", "nvarchar(128)"))},
        {"dbo.sysobjects", View("sysobjects", "_tds_v_sysobjects", Col("name", "nvarchar(128)"), Col("id", "int"), Col("xtype", "char(2)"), Col("uid", "smallint"),
            Col("parent_obj", "int"), Col("crdate", "datetime"), Col("type", "char(2)"))},
        {"sys.objects", View("objects", "_tds_v_objects", Col("name", "nvarchar(128)"), Col("object_id", "int"), Col("principal_id", "int"), Col("schema_id", "int"),
            Col("parent_object_id", "int"), Col("type", "char(2)"), Col("type_desc", "nvarchar(60)"), Col("create_date", "datetime"), Col("modify_date", "datetime"), Col("is_ms_shipped", "bit"))},
        {"sys.tables", View("tables", "_tds_v_systables", Col("name", "nvarchar(128)"), Col("object_id", "int"), Col("schema_id", "int"), Col("type", "char(2)"),
            Col("type_desc", "nvarchar(60)"), Col("create_date", "datetime"))},
        {"dbo.sysdatabases", View("sysdatabases", "_tds_v_sysdatabases", Col("name", "nvarchar(128)"), Col("dbid", "smallint"))},
        {"sys.indexes", View("indexes", "_tds_v_indexes", Col("object_id", "int"), Col("name", "nvarchar(128)"), Col("index_id", "int"), Col("type", "tinyint"),
            Col("type_desc", "nvarchar(60)"), Col("is_unique", "bit"), Col("is_primary_key", "bit"), Col("is_unique_constraint", "bit"))}
    }

    Private Shared Function ViewSql(name As String) As String
        Select Case name
            Case "_tds_v_tables"
                ' Every table is reported in schema dbo with type BASE TABLE, and only the tables
                ' in _tds_tables appear. SQL Server's INFORMATION_SCHEMA.TABLES also lists views,
                ' with type VIEW.
                Return "SELECT (SELECT name FROM _tds_db) AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, 'BASE TABLE' AS TABLE_TYPE FROM _tds_tables"
            Case "_tds_v_columns"
                ' A string column with no stored collation reports Modern_Spanish_CI_AS, whatever
                ' the database was created with. SQL Server reports the collation the column
                ' actually has, which is the database default when none was declared.
                Return "SELECT (SELECT name FROM _tds_db) AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, c.tbl AS TABLE_NAME, c.name AS COLUMN_NAME, c.ord AS ORDINAL_POSITION, c.dflt AS COLUMN_DEFAULT, " &
                       "CASE WHEN c.nullable THEN 'YES' ELSE 'NO' END AS IS_NULLABLE, c.type AS DATA_TYPE, " &
                       "CASE WHEN c.type IN ('char','varchar','nchar','nvarchar','binary','varbinary') THEN c.length WHEN c.type IN ('text','image') THEN 2147483647 WHEN c.type='ntext' THEN 1073741823 END AS CHARACTER_MAXIMUM_LENGTH, " &
                       "CASE WHEN c.type IN ('decimal','numeric','money','smallmoney') THEN c.prec WHEN c.type='int' THEN 10 WHEN c.type='bigint' THEN 19 WHEN c.type='smallint' THEN 5 WHEN c.type='tinyint' THEN 3 WHEN c.type='float' THEN 53 END AS NUMERIC_PRECISION, " &
                       "CASE WHEN c.type IN ('decimal','numeric','money','smallmoney') THEN c.scale WHEN c.type IN ('int','bigint','smallint','tinyint') THEN 0 END AS NUMERIC_SCALE, " &
                       "CASE WHEN c.type IN ('char','varchar','text','nchar','nvarchar','ntext') THEN coalesce(c.collation, 'Modern_Spanish_CI_AS') END AS COLLATION_NAME " &
                       "FROM _tds_columns c JOIN _tds_tables t ON t.name = c.tbl"
            Case "_tds_v_sysobjects"
                Return "SELECT name, id, 'U ' AS xtype, 1 AS uid, 0 AS parent_obj, crdate, 'U ' AS type FROM _tds_tables " &
                       "UNION ALL SELECT i.name, i.id, i.kind, 1, t.id, t.crdate, i.kind FROM _tds_indexes i JOIN _tds_tables t ON t.name = i.tbl WHERE i.kind IN ('PK','UQ')"
            Case "_tds_v_objects"
                ' modify_date is always the creation date here, and key constraints take their
                ' table's dates. In SQL Server, modify_date moves on when the object is altered.
                Return "SELECT name, id AS object_id, NULL AS principal_id, 1 AS schema_id, 0 AS parent_object_id, 'U ' AS type, 'USER_TABLE' AS type_desc, crdate AS create_date, crdate AS modify_date, 0 AS is_ms_shipped FROM _tds_tables " &
                       "UNION ALL SELECT i.name, i.id, NULL, 1, t.id, i.kind, CASE i.kind WHEN 'PK' THEN 'PRIMARY_KEY_CONSTRAINT' ELSE 'UNIQUE_CONSTRAINT' END, t.crdate, t.crdate, 0 FROM _tds_indexes i JOIN _tds_tables t ON t.name = i.tbl WHERE i.kind IN ('PK','UQ')"
            Case "_tds_v_systables"
                Return "SELECT name, id AS object_id, 1 AS schema_id, 'U ' AS type, 'USER_TABLE' AS type_desc, crdate AS create_date FROM _tds_tables"
            Case "_tds_v_indexes"
                ' Only declared keys and indexes appear here. SQL Server's sys.indexes also has a
                ' row with index_id 0 and type 0 (HEAP) for each table without a clustered index,
                ' and this view never returns one.
                Return "SELECT t.id AS object_id, i.name, i.index_id, CASE WHEN i.clustered THEN 1 ELSE 2 END AS type, CASE WHEN i.clustered THEN 'CLUSTERED' ELSE 'NONCLUSTERED' END AS type_desc, " &
                       "i.is_unique, CASE WHEN i.kind='PK' THEN 1 ELSE 0 END AS is_primary_key, CASE WHEN i.kind='UQ' THEN 1 ELSE 0 END AS is_unique_constraint FROM _tds_indexes i JOIN _tds_tables t ON t.name = i.tbl"
            Case "_tds_v_sysdatabases"
                ' Only the attached database files are listed, with dbid taken from SQLite's
                ' attachment sequence number. SQL Server's sysdatabases also lists master, tempdb,
                ' model and msdb, which hold dbid 1 to 4.
                Return "SELECT name, seq AS dbid FROM pragma_database_list WHERE name NOT IN ('main', 'temp')"
        End Select
        Throw New ArgumentException(name)
    End Function
End Class
