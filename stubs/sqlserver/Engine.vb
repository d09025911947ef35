' Stand-in for SQL Server (stubs/sqlserver): the engine. It parses a T-SQL batch with ScriptDom and runs
' each statement on SQLite through the translator: queries, INSERT/UPDATE/DELETE with SQL Server's
' conversions (char(n) padded, dates, NOT NULL, keys), IF [NOT] EXISTS ... ELSE, the DDL the code sends
' (kept in the stand-in's own catalog), sp_rename, BACKUP/RESTORE DATABASE as file copies.

Imports System.Text.RegularExpressions

''' <summary>The rows of one result set.</summary>
Public Class ResultSet
    ''' <summary>
    ''' Runs parsed T-SQL batches on one shared SQLite connection while holding Store.Lock.
    ''' ExecuteBatch parses the batch, then Execute sends each statement to a Do* handler or to Ddl
    ''' and collects one Outcome per statement. Writers first read the affected rows or values
    ''' through a fresh Translator, then write them inside a SQLite transaction, converting each
    ''' value to its column's type. Session parameters sit in s.Params only while a batch runs. Bulk
    ''' loads take two calls: INSERT BULK records the target table, and BulkInsert then uses it up.
    ''' </summary>
    Public Columns As New List(Of OutColumn)
    Public Rows As New List(Of Object())
End Class

''' <summary>What one statement reports back: rows, a row count, an error, messages.</summary>
Public Class Outcome
    Public Result As ResultSet
    Public RowCount As Long = -1
    Public [Error] As TSqlError
    Public Infos As New List(Of String)
    Public NewDatabase As String
End Class

Public Class Engine
    Public ReadOnly Store As Store
    Private ReadOnly Sessions As New List(Of Session)
    Private nextSpid As Integer = 51

    ''' <summary>Marks DEFAULT in a VALUES list.</summary>
    Private Shared ReadOnly DefaultMarker As New Object

    Public Sub New(store As Store)
        Me.Store = store
    End Sub

    Public Function OpenSession(database As String) As Session
        SyncLock Store.Lock
            Store.RefreshIfChanged()
            Dim db = Store.GetDb(database)
            Dim s As New Session With {.Store = Store, .CurrentDb = db.Name, .Spid = nextSpid}
            nextSpid += 1
            Sessions.Add(s)
            Return s
        End SyncLock
    End Function

    Public Sub CloseSession(s As Session)
        SyncLock Store.Lock
            Sessions.Remove(s)
        End SyncLock
    End Sub

    Private Shared Function Q(n As String) As String
        Return TableInfo.Q(n)
    End Function

    ' ================================================================ batches

    Public Shared Function Parse(sql As String, ByRef errors As IList(Of ParseError)) As TSqlScript
        Dim parser As New TSql160Parser(True)
        Return DirectCast(parser.Parse(New StringReader(sql), errors), TSqlScript)
    End Function

    ''' <summary>Runs a batch and returns one outcome per statement that reports something.</summary>
    Public Function ExecuteBatch(s As Session, sql As String, Optional params As Dictionary(Of String, ParamValue) = Nothing) As List(Of Outcome)
        Dim outs As New List(Of Outcome)
        Dim errors As IList(Of ParseError) = Nothing
        Dim script = Parse(sql, errors)
        If errors IsNot Nothing AndAlso errors.Count > 0 Then
            Dim pe = errors(0)
            ' Any syntax error rejects the whole batch as number 102 with only the first parser
            ' message, whereas SQL Server also uses other numbers, such as 156 for a misplaced
            ' keyword.
            outs.Add(New Outcome With {.Error = New TSqlError(102, pe.Message & " (line " & pe.Line & ")")})
            Return outs
        End If
        SyncLock Store.Lock
            Store.RefreshIfChanged()
            s.Params = params
            For Each batch In script.Batches
                For Each st In batch.Statements
                    If Not RunStatement(s, st, outs) Then Exit For
                Next
            Next
            s.Params = Nothing
        End SyncLock
        Return outs
    End Function

    ''' <summary>Runs one statement; an error is reported and the batch goes on, as for a statement-level error.</summary>
    Private Function RunStatement(s As Session, st As TSqlStatement, outs As List(Of Outcome)) As Boolean
        Try
            LastFunctionError = Nothing
            Execute(s, st, outs)
        Catch ex As TSqlError
            outs.Add(New Outcome With {.Error = ex})
            Return ex.Number <> 245 AndAlso ex.Number <> 241 AndAlso ex.Number <> 8114 ' conversion errors end the batch
        Catch ex As SqliteException
            outs.Add(New Outcome With {.Error = MapSqlite(ex)})
        End Try
        Return True
    End Function

    <ThreadStatic> Public Shared LastFunctionError As TSqlError

    Private Function MapSqlite(ex As SqliteException) As TSqlError
        Dim m = ex.Message
        Dim inner = TryCast(ex.InnerException, TSqlError)
        If inner IsNot Nothing Then Return inner
        Dim mm = Regex.Match(m, "'(.*)'\.?$", RegexOptions.Singleline)
        Dim text = If(mm.Success, mm.Groups(1).Value, m)
        Dim known = MessageNumbers.FirstOrDefault(Function(k) text.StartsWith(k.Value, StringComparison.Ordinal))
        If known.Value IsNot Nothing Then Return New TSqlError(known.Key, text)
        ' Any other UNIQUE failure is reported as a PRIMARY KEY violation 2627, even where SQL
        ' Server would name a unique index with 2601.
        If m.Contains("UNIQUE constraint failed") Then Return New TSqlError(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key (" & m & ").")
        Return New TSqlError(40001, "The SQL Server stand-in failed on SQLite: " & m)
    End Function

    Private Shared ReadOnly MessageNumbers As New Dictionary(Of Integer, String) From {
        {245, "Conversion failed when converting the varchar value"}, {241, "Conversion failed when converting date"},
        {8114, "Error converting data type"}, {8115, "Arithmetic overflow"}, {220, "Arithmetic overflow error for data type"},
        {536, "Invalid length parameter passed to the"}, {537, "Invalid length parameter passed to the LEFT"},
        {515, "Cannot insert the value NULL"}, {155, "is not a recognized datepart"}, {2628, "String or binary data would be truncated"}}

    Public Sub Execute(s As Session, st As TSqlStatement, outs As List(Of Outcome))
        Select Case True
            Case TypeOf st Is SelectStatement : DoSelect(s, DirectCast(st, SelectStatement), outs)
            Case TypeOf st Is InsertStatement : DoInsert(s, DirectCast(st, InsertStatement), outs)
            Case TypeOf st Is UpdateStatement : DoUpdate(s, DirectCast(st, UpdateStatement), outs)
            Case TypeOf st Is DeleteStatement : DoDelete(s, DirectCast(st, DeleteStatement), outs)
            Case TypeOf st Is IfStatement : DoIf(s, DirectCast(st, IfStatement), outs)
            Case TypeOf st Is BeginEndBlockStatement
                For Each inner In DirectCast(st, BeginEndBlockStatement).StatementList.Statements
                    Execute(s, inner, outs)
                Next
            Case TypeOf st Is CreateTableStatement : Ddl.CreateTable(Me, s, DirectCast(st, CreateTableStatement), outs)
            Case TypeOf st Is AlterTableAddTableElementStatement : Ddl.AlterAdd(Me, s, DirectCast(st, AlterTableAddTableElementStatement), outs)
            Case TypeOf st Is AlterTableAlterColumnStatement : Ddl.AlterColumn(Me, s, DirectCast(st, AlterTableAlterColumnStatement), outs)
            Case TypeOf st Is AlterTableDropTableElementStatement : Ddl.AlterDrop(Me, s, DirectCast(st, AlterTableDropTableElementStatement), outs)
            Case TypeOf st Is DropTableStatement : Ddl.DropTable(Me, s, DirectCast(st, DropTableStatement), outs)
            Case TypeOf st Is TruncateTableStatement : Ddl.Truncate(Me, s, DirectCast(st, TruncateTableStatement), outs)
            Case TypeOf st Is CreateIndexStatement : Ddl.CreateIndex(Me, s, DirectCast(st, CreateIndexStatement), outs)
            Case TypeOf st Is DropIndexStatement : Ddl.DropIndex(Me, s, DirectCast(st, DropIndexStatement), outs)
            Case TypeOf st Is ExecuteStatement : Ddl.Exec(Me, s, DirectCast(st, ExecuteStatement), outs)
            Case TypeOf st Is BackupDatabaseStatement : Ddl.Backup(Me, s, DirectCast(st, BackupDatabaseStatement), outs)
            Case TypeOf st Is RestoreStatement : Ddl.Restore(Me, s, DirectCast(st, RestoreStatement), outs, Sessions)
            Case TypeOf st Is InsertBulkStatement : BulkTarget(s, DirectCast(st, InsertBulkStatement), outs)
            Case TypeOf st Is UseStatement
                Dim db = Store.GetDb(DirectCast(st, UseStatement).DatabaseName.Value)
                s.CurrentDb = db.Name
                outs.Add(New Outcome With {.NewDatabase = db.Name})
            Case TypeOf st Is PredicateSetStatement
                Dim ps = DirectCast(st, PredicateSetStatement)
                ' Only FMTONLY has an effect here; other predicate options, such as NOCOUNT or
                ' ANSI_NULLS, are accepted and ignored, unlike SQL Server, which applies them.
                If (ps.Options And SetOptions.FmtOnly) <> 0 Then s.FmtOnly = ps.IsOn
                outs.Add(New Outcome)
            Case TypeOf st Is SetCommandStatement, TypeOf st Is SetTransactionIsolationLevelStatement, TypeOf st Is SetOnOffStatement
                outs.Add(New Outcome)
            ' Transaction statements do nothing here: each write commits in its own SQLite
            ' transaction, so ROLLBACK undoes nothing, unlike SQL Server.
            Case TypeOf st Is BeginTransactionStatement, TypeOf st Is CommitTransactionStatement, TypeOf st Is RollbackTransactionStatement
                outs.Add(New Outcome)
            Case TypeOf st Is PrintStatement
                Dim o As New Outcome
                o.Infos.Add(Functions.ToText(EvalScalar(s, DirectCast(st, PrintStatement).Expression)))
                outs.Add(o)
            Case Else
                ' Any statement type not listed fails with an error rather than running as it
                ' would on SQL Server.
                Throw Translator.Unsupported("the statement " & st.GetType().Name.Replace("Statement", "").ToUpperInvariant())
        End Select
    End Sub

    ' ================================================================ running SQLite

    Public Function Command(sql As String, s As Session, tr As Translator) As SqliteCommand
        Dim cmd = Store.Conn.CreateCommand()
        cmd.CommandText = sql
        If tr IsNot Nothing Then
            For Each name In tr.UsedParams
                Dim p = s.Params(name)
                cmd.Parameters.AddWithValue(name, StorageValue(p))
            Next
        End If
        Return cmd
    End Function

    ''' <summary>A parameter as SQLite holds it: dates as ISO text, booleans as 0/1.</summary>
    Private Shared Function StorageValue(p As ParamValue) As Object
        Dim v = p.Value
        If Functions.IsNull(v) Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return FormatDate(DirectCast(v, DateTime))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        Return v
    End Function

    Public Function Rows(sql As String, s As Session, tr As Translator) As List(Of Object())
        Dim list As New List(Of Object())
        Using cmd = Command(sql, s, tr)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    r.GetValues(row)
                    list.Add(row)
                End While
            End Using
        End Using
        Return list
    End Function

    ''' <summary>Runs a translated query; the types the translator could not tell come from the values.</summary>
    Public Function Run(t As Translation, s As Session, tr As Translator) As ResultSet
        Dim rs As New ResultSet
        rs.Columns.AddRange(t.Columns.Select(Function(c) New OutColumn(c.Name, c.Type, c.SqlName)))
        ' With FMTONLY on, no rows are read, so any column the translator left untyped falls back
        ' to nvarchar(4000).
        If Not s.FmtOnly Then rs.Rows = Rows(t.Sql, s, tr)
        For i = 0 To rs.Columns.Count - 1
            If rs.Columns(i).Type IsNot Nothing Then Continue For
            Dim found As SqlType = Nothing
            Dim maxLen = 1
            Dim isText = False
            For Each row In rs.Rows
                Dim v = row(i)
                If Functions.IsNull(v) Then Continue For
                If TypeOf v Is String Then
                    isText = True
                    maxLen = Math.Max(maxLen, DirectCast(v, String).Length)
                    Continue For
                End If
                Dim vt = Functions.TypeOfValue(v)
                If found Is Nothing OrElse (vt IsNot Nothing AndAlso (vt.Name = "float" OrElse vt.Name = "bigint") AndAlso found.Name = "int") Then found = vt
            Next
            ' Untyped columns get their type from the values read, whereas SQL Server fixes it
            ' from the query; for example, a text value 5000 characters long makes the column
            ' nvarchar(max), and shorter text gives nvarchar(4000).
            If isText Then
                rs.Columns(i).Type = New SqlType("nvarchar", If(maxLen > 4000, -1, 4000))
            Else
                rs.Columns(i).Type = If(found, If(rs.Rows.Count = 0, New SqlType("nvarchar", 4000), New SqlType("int")))
            End If
        Next
        Return rs
    End Function

    Public Function EvalScalar(s As Session, e As ScalarExpression) As Object
        Dim tr As New Translator(s)
        Dim x = tr.Expression(e, New Scope(Nothing))
        Dim r = Rows("SELECT " & x.Sql, s, tr)
        Return r(0)(0)
    End Function

    Public Function EvalCondition(s As Session, b As BooleanExpression) As Boolean
        Dim tr As New Translator(s)
        Dim c = tr.Bool(b, New Scope(Nothing))
        Dim r = Rows("SELECT CASE WHEN " & c & " THEN 1 ELSE 0 END", s, tr)
        Return CLng(r(0)(0)) = 1
    End Function

    ''' <summary>The value of a column default: its stored T-SQL text evaluated now.</summary>
    Public Function DefaultValue(s As Session, c As ColumnInfo) As Object
        If String.IsNullOrEmpty(c.DefaultSql) Then Return DBNull.Value
        Dim errors As IList(Of ParseError) = Nothing
        Dim parser As New TSql160Parser(True)
        Dim e = parser.ParseExpression(New StringReader(c.DefaultSql), errors)
        If errors.Count > 0 Then Throw New TSqlError(102, "Incorrect syntax in the default of column '" & c.Name & "': " & c.DefaultSql)
        Dim saved = s.Params
        s.Params = Nothing
        Try
            Return EvalScalar(s, e)
        Finally
            s.Params = saved
        End Try
    End Function

    Private Sub InTransaction(work As Action)
        Using tx = Store.Conn.BeginTransaction()
            work()
            tx.Commit()
        End Using
    End Sub

    ' ================================================================ SELECT

    Private Sub DoSelect(s As Session, st As SelectStatement, outs As List(Of Outcome))
        ' Common table expressions are rejected, though SQL Server accepts them.
        If st.WithCtesAndXmlNamespaces IsNot Nothing Then Throw Translator.Unsupported("WITH (common table expressions)")
        Dim tr As New Translator(s)
        Dim t = tr.Query(st.QueryExpression, Nothing, True)
        If st.Into IsNot Nothing Then
            SelectInto(s, st.Into, t, tr, outs)
            Return
        End If
        Dim rs = Run(t, s, tr)
        outs.Add(New Outcome With {.Result = rs, .RowCount = rs.Rows.Count})
        s.LastRowCount = rs.Rows.Count
    End Sub

    Private Sub SelectInto(s As Session, into As SchemaObjectName, t As Translation, tr As Translator, outs As List(Of Outcome))
        Dim db = Store.GetDb(tr.DbOf(into))
        Dim name = into.BaseIdentifier.Value
        If db.Tables.ContainsKey(name) Then Throw New TSqlError(2714, "There is already an object named '" & name & "' in the database.")
        Dim rs = Run(t, s, tr)
        Dim table As New TableInfo With {.Db = db.Name, .Name = name}
        For i = 0 To rs.Columns.Count - 1
            Dim c = rs.Columns(i)
            If c.Name = "" Then Throw New TSqlError(1038, "An object or column name is missing or empty. For SELECT INTO statements, verify each column has a name.")
            If table.FindColumn(c.Name) IsNot Nothing Then Throw New TSqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & name & "' is specified more than once.")
            table.Columns.Add(New ColumnInfo With {.Name = c.Name, .Type = c.Type.Clone(), .Nullable = True})
        Next
        InTransaction(Sub()
                          table.Id = Store.NewObjectId(db)
                          db.Tables(name) = table
                          Store.CreateSqliteTable(table)
                          Store.SaveTable(table)
                          InsertRows(s, table, table.Columns, rs.Rows, rs.Columns.Select(Function(c) c.Type).ToList())
                      End Sub)
        outs.Add(New Outcome With {.RowCount = rs.Rows.Count})
        s.LastRowCount = rs.Rows.Count
    End Sub

    ' ================================================================ INSERT

    Public Function TargetTable(tr As Translator, r As TableReference) As TableInfo
        Dim nt = TryCast(r, NamedTableReference)
        If nt Is Nothing Then Throw Translator.Unsupported("INSERT into " & r.GetType().Name)
        Dim t = tr.ResolveTable(nt.SchemaObject)
        If t.IsVirtual Then Throw New TSqlError(259, "Ad hoc updates to system catalogs are not allowed.")
        Return t
    End Function

    Private Sub DoInsert(s As Session, st As InsertStatement, outs As List(Of Outcome))
        Dim spec = st.InsertSpecification
        ' OUTPUT and INSERT TOP are rejected here, though SQL Server supports both.
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Translator.Unsupported("INSERT ... OUTPUT")
        If spec.TopRowFilter IsNot Nothing Then Throw Translator.Unsupported("INSERT TOP")
        Dim tr As New Translator(s)
        Dim table = TargetTable(tr, spec.Target)
        Dim cols As New List(Of ColumnInfo)
        If spec.Columns.Count > 0 Then
            For Each c In spec.Columns
                Dim name = c.MultiPartIdentifier.Identifiers.Last().Value
                Dim ci = table.FindColumn(name)
                If ci Is Nothing Then Throw New TSqlError(207, "Invalid column name '" & name & "'.")
                cols.Add(ci)
            Next
        Else
            cols.AddRange(table.Columns)
        End If
        Dim rowsIn As New List(Of Object())
        Dim srcTypes As New List(Of SqlType)
        If TypeOf spec.InsertSource Is ValuesInsertSource Then
            Dim vs = DirectCast(spec.InsertSource, ValuesInsertSource)
            If vs.IsDefaultValues Then
                rowsIn.Add(New Object() {})
                cols.Clear()
            Else
                For Each rv In vs.RowValues
                    If rv.ColumnValues.Count <> cols.Count Then
                        Throw New TSqlError(If(rv.ColumnValues.Count > cols.Count, 110, 109), "There are " & If(rv.ColumnValues.Count > cols.Count, "more", "fewer") & " columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
                    End If
                    Dim exprs As New List(Of String)
                    Dim defaults As New List(Of Integer)
                    Dim types As New List(Of SqlType)
                    For i = 0 To rv.ColumnValues.Count - 1
                        Dim v = rv.ColumnValues(i)
                        If TypeOf v Is DefaultLiteral Then
                            exprs.Add("NULL") : defaults.Add(i) : types.Add(Nothing)
                        Else
                            Dim x = tr.Expression(v, New Scope(Nothing))
                            exprs.Add(x.Sql) : types.Add(x.Type)
                        End If
                    Next
                    ' Each VALUES row is read by its own SELECT; DEFAULT slots come back as NULL
                    ' and are then marked so that InsertRows uses the column default.
                    Dim row = Rows("SELECT " & String.Join(", ", exprs), s, tr)(0)
                    For Each d In defaults
                        row(d) = DefaultMarker
                    Next
                    rowsIn.Add(row)
                    If srcTypes.Count = 0 Then srcTypes = types
                Next
            End If
        ElseIf TypeOf spec.InsertSource Is SelectInsertSource Then
            Dim q = tr.Query(DirectCast(spec.InsertSource, SelectInsertSource).Select, Nothing)
            If q.Columns.Count <> cols.Count Then
                Throw New TSqlError(If(q.Columns.Count > cols.Count, 121, 120), "The select list for the INSERT statement contains " & If(q.Columns.Count > cols.Count, "more", "fewer") & " items than the insert list. The number of SELECT values must match the number of INSERT columns.")
            End If
            rowsIn = Rows(q.Sql, s, tr)
            srcTypes = q.Columns.Select(Function(c) c.Type).ToList()
        Else
            ' INSERT ... EXEC is rejected here, though SQL Server supports it.
            Throw Translator.Unsupported("INSERT ... EXEC")
        End If
        InTransaction(Sub() InsertRows(s, table, cols, rowsIn, srcTypes))
        outs.Add(New Outcome With {.RowCount = rowsIn.Count})
        s.LastRowCount = rowsIn.Count
    End Sub

    ''' <summary>Inserts rows given for some columns: the others take their defaults; every value is converted to its column's type.</summary>
    Public Sub InsertRows(s As Session, table As TableInfo, cols As List(Of ColumnInfo), rowsIn As List(Of Object()), srcTypes As List(Of SqlType))
        Dim fullName = table.Db & ".dbo." & table.Name
        Dim defaults As New Dictionary(Of ColumnInfo, Object)
        Using cmd = Store.Conn.CreateCommand()
            cmd.CommandText = "INSERT INTO " & table.QualifiedSqlite() & " (" & String.Join(", ", table.Columns.Select(Function(c) Q(c.Name))) & ") VALUES (" &
                              String.Join(", ", table.Columns.Select(Function(c, i) "@v" & i)) & ")"
            Dim ps As New List(Of SqliteParameter)
            For i = 0 To table.Columns.Count - 1
                ps.Add(cmd.Parameters.Add("@v" & i, SqliteType.Text))
            Next
            For Each row In rowsIn
                For i = 0 To table.Columns.Count - 1
                    Dim c = table.Columns(i)
                    Dim idx = cols.IndexOf(c)
                    Dim v As Object
                    Dim src As SqlType = Nothing
                    If idx >= 0 AndAlso row(idx) IsNot DefaultMarker Then
                        v = row(idx)
                        If srcTypes IsNot Nothing AndAlso idx < srcTypes.Count Then src = srcTypes(idx)
                    Else
                        ' A default is evaluated once per column for the whole statement, so a
                        ' NEWID() default gives every inserted row the same value, unlike SQL
                        ' Server, which evaluates it per row.
                        If Not defaults.TryGetValue(c, v) Then
                            v = DefaultValue(s, c)
                            defaults(c) = v
                        End If
                    End If
                    v = Functions.Coerce(v, c.Type, c.Name, fullName, src)
                    If Functions.IsNull(v) AndAlso Not c.Nullable Then
                        Throw New TSqlError(515, "Cannot insert the value NULL into column '" & c.Name & "', table '" & fullName & "'; column does not allow nulls. INSERT fails.")
                    End If
                    ps(i).SqliteType = If(TypeOf v Is Long, SqliteType.Integer, If(TypeOf v Is Double, SqliteType.Real, If(TypeOf v Is Byte(), SqliteType.Blob, SqliteType.Text)))
                    ps(i).Value = v
                Next
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqliteException When ex.Message.Contains("UNIQUE constraint failed")
                    Throw DuplicateKey(table, row, cols)
                End Try
            Next
        End Using
    End Sub

    Private Function DuplicateKey(table As TableInfo, row As Object(), cols As List(Of ColumnInfo)) As TSqlError
        Dim db = Store.GetDb(table.Db)
        ' A primary key is picked ahead of other unique indexes, so the message may name a
        ' different constraint from the one SQLite actually hit, while SQL Server names the
        ' violated one.
        Dim ix = db.Indexes.Where(Function(i) i.IsUnique AndAlso String.Equals(i.Table, table.Name, StringComparison.OrdinalIgnoreCase)).OrderBy(Function(i) If(i.Kind = "PK", 0, 1)).FirstOrDefault()
        If ix Is Nothing Then Return New TSqlError(2627, "Violation of a unique constraint in object 'dbo." & table.Name & "'.")
        Dim vals = ix.Columns.Select(Function(cn)
                                         Dim idx = cols.FindIndex(Function(c) String.Equals(c.Name, cn, StringComparison.OrdinalIgnoreCase))
                                         Return If(idx >= 0 AndAlso row IsNot Nothing, If(Functions.ToText(row(idx)), "<NULL>").TrimEnd(), "?")
                                     End Function)
        Dim dup = " The duplicate key value is (" & String.Join(", ", vals) & ")."
        If ix.Kind = "IX" Then Return New TSqlError(2601, "Cannot insert duplicate key row in object 'dbo." & table.Name & "' with unique index '" & ix.Name & "'." & dup)
        Return New TSqlError(2627, "Violation of " & If(ix.Kind = "PK", "PRIMARY KEY", "UNIQUE KEY") & " constraint '" & ix.Name & "'. Cannot insert duplicate key in object 'dbo." & table.Name & "'." & dup)
    End Function

    ' ================================================================ UPDATE / DELETE

    ''' <summary>The FROM of an UPDATE/DELETE and the source that is the target table (alias or name).</summary>
    Private Function TargetAndFrom(tr As Translator, target As TableReference, from As FromClause, sc As Scope, ByRef fromSql As String) As Source
        Dim nt = TryCast(target, NamedTableReference)
        If nt Is Nothing Then Throw Translator.Unsupported("UPDATE/DELETE of " & target.GetType().Name)
        If from IsNot Nothing Then
            fromSql = " FROM " & String.Join(", ", from.TableReferences.Select(Function(r) tr.FromItem(r, sc)))
            Dim n = nt.SchemaObject
            If n.DatabaseIdentifier Is Nothing AndAlso (n.SchemaIdentifier Is Nothing OrElse n.SchemaIdentifier.Value = "") Then
                Dim byAlias = sc.Sources.FirstOrDefault(Function(x) String.Equals(x.Alias, n.BaseIdentifier.Value, StringComparison.OrdinalIgnoreCase))
                If byAlias IsNot Nothing Then Return byAlias
            End If
            Dim t = tr.ResolveTable(n)
            Dim same = sc.Sources.FirstOrDefault(Function(x) x.Table IsNot Nothing AndAlso x.Table Is t)
            If same IsNot Nothing Then Return same
            Dim src = tr.SourceFor(t, If(nt.Alias Is Nothing, Nothing, nt.Alias.Value))
            sc.Sources.Add(src)
            fromSql &= ", " & t.QualifiedSqlite() & " AS " & Q(src.Alias)
            Return src
        Else
            Dim t = tr.ResolveTable(nt.SchemaObject)
            Dim src = tr.SourceFor(t, If(nt.Alias Is Nothing, Nothing, nt.Alias.Value))
            sc.Sources.Add(src)
            fromSql = " FROM " & t.QualifiedSqlite() & " AS " & Q(src.Alias)
            Return src
        End If
    End Function

    Private Sub DoUpdate(s As Session, st As UpdateStatement, outs As List(Of Outcome))
        Dim spec = st.UpdateSpecification
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Translator.Unsupported("UPDATE ... OUTPUT")
        If st.WithCtesAndXmlNamespaces IsNot Nothing Then Throw Translator.Unsupported("WITH (common table expressions)")
        Dim tr As New Translator(s)
        Dim sc As New Scope(Nothing)
        Dim fromSql As String = ""
        Dim target = TargetAndFrom(tr, spec.Target, spec.FromClause, sc, fromSql)
        If target.Table Is Nothing OrElse target.Table.IsVirtual Then Throw New TSqlError(259, "Ad hoc updates to system catalogs are not allowed.")
        Dim table = target.Table
        Dim setCols As New List(Of ColumnInfo)
        Dim exprs As New List(Of String)
        Dim types As New List(Of SqlType)
        For Each sclause In spec.SetClauses
            Dim a = TryCast(sclause, AssignmentSetClause)
            ' SET @variable and any compound assignment other than += are rejected here, though
            ' SQL Server accepts them.
            If a Is Nothing OrElse a.Column Is Nothing Then Throw Translator.Unsupported("SET @variable in UPDATE")
            Dim name = a.Column.MultiPartIdentifier.Identifiers.Last().Value
            Dim ci = table.FindColumn(name)
            If ci Is Nothing Then Throw New TSqlError(207, "Invalid column name '" & name & "'.")
            Dim x = tr.Expression(a.NewValue, sc)
            Select Case a.AssignmentKind
                Case AssignmentKind.Equals
                Case AssignmentKind.AddEquals
                    x = New Expr("tsql_add(" & Q(target.Alias) & "." & Q(ci.Name) & ", " & x.Sql & ")", ci.Type)
                Case Else
                    Throw Translator.Unsupported("the assignment " & a.AssignmentKind.ToString())
            End Select
            setCols.Add(ci)
            exprs.Add(x.Sql)
            types.Add(x.Type)
        Next
        Dim sql = "SELECT " & Q(target.Alias) & ".rowid" & String.Concat(exprs.Select(Function(e) ", " & e)) & fromSql
        If spec.WhereClause IsNot Nothing Then sql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        If spec.TopRowFilter IsNot Nothing Then sql &= " LIMIT " & tr.Top(spec.TopRowFilter, sc)
        Dim found = Rows(sql, s, tr)
        Dim fullName = table.Db & ".dbo." & table.Name
        Dim seen As New HashSet(Of Long)
        InTransaction(Sub()
                          Using cmd = Store.Conn.CreateCommand()
                              cmd.CommandText = "UPDATE " & table.QualifiedSqlite() & " SET " & String.Join(", ", setCols.Select(Function(c, i) Q(c.Name) & "=@v" & i)) & " WHERE rowid=@rid"
                              Dim ps = setCols.Select(Function(c, i) cmd.Parameters.Add("@v" & i, SqliteType.Text)).ToList()
                              Dim rid = cmd.Parameters.Add("@rid", SqliteType.Integer)
                              For Each row In found
                                  Dim id = CLng(row(0))
                                  If Not seen.Add(id) Then Continue For
                                  For i = 0 To setCols.Count - 1
                                      Dim c = setCols(i)
                                      Dim v = Functions.Coerce(row(i + 1), c.Type, c.Name, fullName, types(i))
                                      If Functions.IsNull(v) AndAlso Not c.Nullable Then
                                          Throw New TSqlError(515, "Cannot insert the value NULL into column '" & c.Name & "', table '" & fullName & "'; column does not allow nulls. UPDATE fails.")
                                      End If
                                      ps(i).SqliteType = If(TypeOf v Is Long, SqliteType.Integer, If(TypeOf v Is Double, SqliteType.Real, If(TypeOf v Is Byte(), SqliteType.Blob, SqliteType.Text)))
                                      ps(i).Value = v
                                  Next
                                  rid.Value = id
                                  Try
                                      cmd.ExecuteNonQuery()
                                  Catch ex As SqliteException When ex.Message.Contains("UNIQUE constraint failed")
                                      Throw DuplicateKey(table, row.Skip(1).ToArray(), setCols)
                                  End Try
                              Next
                          End Using
                      End Sub)
        outs.Add(New Outcome With {.RowCount = seen.Count})
        s.LastRowCount = seen.Count
    End Sub

    Private Sub DoDelete(s As Session, st As DeleteStatement, outs As List(Of Outcome))
        Dim spec = st.DeleteSpecification
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Translator.Unsupported("DELETE ... OUTPUT")
        Dim tr As New Translator(s)
        Dim sc As New Scope(Nothing)
        Dim fromSql As String = ""
        Dim target = TargetAndFrom(tr, spec.Target, spec.FromClause, sc, fromSql)
        If target.Table Is Nothing OrElse target.Table.IsVirtual Then Throw New TSqlError(259, "Ad hoc updates to system catalogs are not allowed.")
        Dim inner = "SELECT " & Q(target.Alias) & ".rowid" & fromSql
        If spec.WhereClause IsNot Nothing Then inner &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        If spec.TopRowFilter IsNot Nothing Then inner &= " LIMIT " & tr.Top(spec.TopRowFilter, sc)
        Dim n As Integer
        InTransaction(Sub()
                          Using cmd = Command("DELETE FROM " & target.Table.QualifiedSqlite() & " WHERE rowid IN (" & inner & ")", s, tr)
                              n = cmd.ExecuteNonQuery()
                          End Using
                      End Sub)
        outs.Add(New Outcome With {.RowCount = n})
        s.LastRowCount = n
    End Sub

    ' ================================================================ IF

    Private Sub DoIf(s As Session, st As IfStatement, outs As List(Of Outcome))
        If EvalCondition(s, st.Predicate) Then
            Execute(s, st.ThenStatement, outs)
        ElseIf st.ElseStatement IsNot Nothing Then
            Execute(s, st.ElseStatement, outs)
        End If
    End Sub

    ' ================================================================ bulk load (SqlBulkCopy)

    ''' <summary>The table named by the last INSERT BULK of each session; the rows follow in a bulk-load message.</summary>
    Public ReadOnly BulkTargets As New Dictionary(Of Session, TableInfo)

    Private Sub BulkTarget(s As Session, st As InsertBulkStatement, outs As List(Of Outcome))
        Dim tr As New Translator(s)
        Dim t = tr.ResolveTable(st.To)
        If t.IsVirtual Then Throw New TSqlError(259, "Ad hoc updates to system catalogs are not allowed.")
        BulkTargets(s) = t
        outs.Add(New Outcome)
    End Sub

    ''' <summary>Inserts the rows of a bulk-load message into the table of the session's INSERT BULK.</summary>
    Public Function BulkInsert(s As Session, columnNames As List(Of String), rowsIn As List(Of Object())) As Outcome
        SyncLock Store.Lock
            Try
                Dim t As TableInfo = Nothing
                ' Rows sent without a prior INSERT BULK in the same session fail with 4022; the
                ' target is removed before the insert, so each INSERT BULK serves a single load.
                If Not BulkTargets.TryGetValue(s, t) Then Throw New TSqlError(4022, "Bulk load data was expected but not sent. The batch will be terminated.")
                BulkTargets.Remove(s)
                Dim cols As New List(Of ColumnInfo)
                For Each n In columnNames
                    Dim c = t.FindColumn(n)
                    If c Is Nothing Then Throw New TSqlError(207, "Invalid column name '" & n & "'.")
                    cols.Add(c)
                Next
                Dim converted = rowsIn.Select(Function(r) r.Select(Function(v) If(TypeOf v Is DateTime, CObj(FormatDate(DirectCast(v, DateTime))), If(TypeOf v Is Decimal, CObj(CDbl(v)), If(TypeOf v Is Boolean, CObj(If(CBool(v), 1L, 0L)), v)))).ToArray()).ToList()
                InTransaction(Sub() InsertRows(s, t, cols, converted, Nothing))
                Return New Outcome With {.RowCount = rowsIn.Count}
            Catch ex As TSqlError
                Return New Outcome With {.Error = ex}
            Catch ex As SqliteException
                Return New Outcome With {.Error = MapSqlite(ex)}
            End Try
        End SyncLock
    End Function
End Class
