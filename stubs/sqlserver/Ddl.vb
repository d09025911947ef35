' Stand-in for SQL Server (stubs/sqlserver): the DDL and the other commands the code sends. CREATE/ALTER/
' DROP TABLE and INDEX keep the stand-in's catalog of declared types, keys and indexes and change the
' SQLite tables to match; sp_rename, TRUNCATE, BACKUP/RESTORE DATABASE (file copies) and the
' sp_tablecollations_100 call of SqlBulkCopy are here too. Errors carry SQL Server's numbers and texts.

Public Module Ddl

    Private Function Q(n As String) As String
        Return TableInfo.Q(n)
    End Function

    ''' <summary>The T-SQL text of a fragment, as written.</summary>
    Public Function TextOf(f As TSqlFragment) As String
        Dim sb As New StringBuilder
        For i = f.FirstTokenIndex To f.LastTokenIndex
            sb.Append(f.ScriptTokenStream(i).Text)
        Next
        Return sb.ToString()
    End Function

    Private Function RealTable(e As Engine, s As Session, n As SchemaObjectName) As TableInfo
        Dim t = New Translator(s).ResolveTable(n)
        If t.IsVirtual Then Throw New TSqlError(259, "Ad hoc updates to system catalogs are not allowed.")
        Return t
    End Function

    Private Function NewName(prefix As String, table As String) As String
        Dim t = If(table.Length > 8, table.Substring(0, 8), table)
        Return prefix & "__" & t & "__" & Guid.NewGuid().ToString("N").Substring(0, 16).ToUpperInvariant()
    End Function

    Private Function ObjectNameTaken(db As DatabaseInfo, name As String) As Boolean
        Return db.Tables.ContainsKey(name) OrElse db.Indexes.Any(Function(i) i.Kind <> "IX" AndAlso String.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>A column of CREATE TABLE / ALTER TABLE ADD, with its inline NULL, DEFAULT and key constraints.</summary>
    Private Function ColumnFrom(cd As ColumnDefinition, keys As List(Of UniqueConstraintDefinition)) As ColumnInfo
        ' Computed and IDENTITY columns are refused here, where SQL Server accepts both in CREATE
        ' TABLE and ALTER TABLE ADD.
        If cd.ComputedColumnExpression IsNot Nothing Then Throw Translator.Unsupported("computed columns")
        If cd.IdentityOptions IsNot Nothing Then Throw Translator.Unsupported("IDENTITY columns")
        Dim c As New ColumnInfo With {.Name = cd.ColumnIdentifier.Value, .Type = SqlType.FromReference(cd.DataType)}
        If cd.Collation IsNot Nothing Then c.Collation = cd.Collation.Value
        If cd.DefaultConstraint IsNot Nothing Then
            c.DefaultSql = TextOf(cd.DefaultConstraint.Expression)
            If cd.DefaultConstraint.ConstraintIdentifier IsNot Nothing Then c.DefaultName = cd.DefaultConstraint.ConstraintIdentifier.Value
        End If
        For Each k In cd.Constraints
            If TypeOf k Is NullableConstraintDefinition Then
                c.Nullable = DirectCast(k, NullableConstraintDefinition).Nullable
            ElseIf TypeOf k Is UniqueConstraintDefinition Then
                keys.Add(DirectCast(k, UniqueConstraintDefinition))
                If DirectCast(k, UniqueConstraintDefinition).IsPrimaryKey Then c.Nullable = False
            ElseIf TypeOf k Is DefaultConstraintDefinition Then
                c.DefaultSql = TextOf(DirectCast(k, DefaultConstraintDefinition).Expression)
            Else
                ' Any other column constraint, such as CHECK or FOREIGN KEY, is refused here,
                ' while SQL Server accepts them.
                Throw Translator.Unsupported("the column constraint " & k.GetType().Name.Replace("ConstraintDefinition", "").ToUpperInvariant())
            End If
        Next
        Return c
    End Function

    ''' <summary>Adds a PRIMARY KEY or UNIQUE constraint to the catalog and as a unique SQLite index.</summary>
    Private Sub AddKey(e As Engine, db As DatabaseInfo, t As TableInfo, k As UniqueConstraintDefinition, inlineColumn As String)
        Dim cols As New List(Of String)
        If k.Columns IsNot Nothing AndAlso k.Columns.Count > 0 Then
            For Each cw In k.Columns
                Dim n = cw.Column.MultiPartIdentifier.Identifiers.Last().Value
                Dim c = t.FindColumn(n)
                If c Is Nothing Then Throw New TSqlError(1911, "Column name '" & n & "' does not exist in the target table or view.")
                cols.Add(c.Name)
            Next
        Else
            cols.Add(inlineColumn)
        End If
        Dim kind = If(k.IsPrimaryKey, "PK", "UQ")
        If k.IsPrimaryKey Then
            Dim existing = db.Indexes.FirstOrDefault(Function(i) i.Kind = "PK" AndAlso String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase))
            If existing IsNot Nothing Then Throw New TSqlError(1779, "Table '" & t.Name & "' already has a primary key defined on it.")
            For Each cn In cols
                If t.FindColumn(cn).Nullable Then Throw New TSqlError(8111, "Cannot define PRIMARY KEY constraint on nullable column in table '" & t.Name & "'.")
            Next
        End If
        Dim name = If(k.ConstraintIdentifier IsNot Nothing, k.ConstraintIdentifier.Value, NewName(kind, t.Name))
        If ObjectNameTaken(db, name) Then Throw New TSqlError(2714, "There is already an object named '" & name & "' in the database.")
        Dim clustered = If(k.Clustered.HasValue, k.Clustered.Value, k.IsPrimaryKey)
        ' Here an explicit CLUSTERED key on a table that already has a clustered index quietly
        ' becomes nonclustered. SQL Server only does that for a PRIMARY KEY that asks for no kind,
        ' and refuses an explicit CLUSTERED with error 1902.
        If clustered AndAlso db.Indexes.Any(Function(i) i.Clustered AndAlso String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase)) Then clustered = False
        Dim ix As New IndexInfo With {.Name = name, .Table = t.Name, .Kind = kind, .Columns = cols, .IsUnique = True, .Clustered = clustered,
                                      .Id = e.Store.NewObjectId(db), .IndexId = NextIndexId(db, t, clustered)}
        Try
            e.Store.CreateSqliteIndex(t, ix)
        Catch ex As SqliteException When ex.Message.Contains("UNIQUE")
            Throw New TSqlError(1505, "The CREATE UNIQUE INDEX statement terminated because a duplicate key was found for the object name 'dbo." & t.Name & "' and the index name '" & name & "'.")
        End Try
        db.Indexes.Add(ix)
    End Sub

    Private Function NextIndexId(db As DatabaseInfo, t As TableInfo, clustered As Boolean) As Integer
        If clustered Then Return 1
        Dim used = db.Indexes.Where(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase)).Select(Function(i) i.IndexId).ToList()
        Dim n = 2
        While used.Contains(n)
            n += 1
        End While
        Return n
    End Function

    Private Function Run(e As Engine, work As Action) As Boolean
        Using tx = e.Store.Conn.BeginTransaction()
            work()
            tx.Commit()
        End Using
        Return True
    End Function

    ' ---------------------------------------------------------------- CREATE / DROP / TRUNCATE TABLE

    Public Sub CreateTable(e As Engine, s As Session, st As CreateTableStatement, outs As List(Of Outcome))
        If st.SelectStatement IsNot Nothing Then Throw Translator.Unsupported("CREATE TABLE AS SELECT")
        Dim tr As New Translator(s)
        Dim db = e.Store.GetDb(tr.DbOf(st.SchemaObjectName))
        Dim name = st.SchemaObjectName.BaseIdentifier.Value
        ' Temporary tables are refused here, while SQL Server creates #tables in tempdb.
        If name.StartsWith("#") Then Throw Translator.Unsupported("temporary tables (" & name & ")")
        If ObjectNameTaken(db, name) Then Throw New TSqlError(2714, "There is already an object named '" & name & "' in the database.")
        Dim t As New TableInfo With {.Db = db.Name, .Name = name}
        Dim keys As New List(Of Tuple(Of UniqueConstraintDefinition, String))
        For Each cd In st.Definition.ColumnDefinitions
            Dim ks As New List(Of UniqueConstraintDefinition)
            Dim c = ColumnFrom(cd, ks)
            If t.FindColumn(c.Name) IsNot Nothing Then Throw New TSqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & name & "' is specified more than once.")
            t.Columns.Add(c)
            keys.AddRange(ks.Select(Function(k) Tuple.Create(k, c.Name)))
        Next
        For Each k In st.Definition.TableConstraints
            If TypeOf k Is UniqueConstraintDefinition Then
                Dim u = DirectCast(k, UniqueConstraintDefinition)
                If u.IsPrimaryKey Then
                    For Each cw In u.Columns
                        Dim c = t.FindColumn(cw.Column.MultiPartIdentifier.Identifiers.Last().Value)
                        If c IsNot Nothing Then c.Nullable = False
                    Next
                End If
                keys.Add(Tuple.Create(u, CStr(Nothing)))
            ElseIf TypeOf k Is DefaultConstraintDefinition Then
                Dim d = DirectCast(k, DefaultConstraintDefinition)
                Dim c = t.FindColumn(d.Column.Value)
                If c Is Nothing Then Throw New TSqlError(1752, "Column '" & d.Column.Value & "' in table '" & name & "' is invalid for creating a default constraint.")
                c.DefaultSql = TextOf(d.Expression)
            Else
                ' CHECK, FOREIGN KEY and other table constraints are refused here, unlike SQL
                ' Server.
                Throw Translator.Unsupported("the table constraint " & k.GetType().Name.Replace("ConstraintDefinition", "").ToUpperInvariant())
            End If
        Next
        ' Inline INDEX clauses are refused here, though SQL Server accepts them in CREATE TABLE.
        If st.Definition.Indexes IsNot Nothing AndAlso st.Definition.Indexes.Count > 0 Then Throw Translator.Unsupported("inline INDEX in CREATE TABLE")
        If keys.Where(Function(k) k.Item1.IsPrimaryKey).Count() > 1 Then Throw New TSqlError(8110, "Cannot add multiple PRIMARY KEY constraints to table '" & name & "'.")
        Run(e, Sub()
                   t.Id = e.Store.NewObjectId(db)
                   db.Tables(name) = t
                   Try
                       e.Store.CreateSqliteTable(t)
                       For Each k In keys
                           AddKey(e, db, t, k.Item1, k.Item2)
                       Next
                       e.Store.SaveTable(t)
                   Catch
                       db.Tables.Remove(name)
                       db.Indexes.RemoveAll(Function(i) String.Equals(i.Table, name, StringComparison.OrdinalIgnoreCase))
                       Throw
                   End Try
               End Sub)
        outs.Add(New Outcome)
    End Sub

    Public Sub DropTable(e As Engine, s As Session, st As DropTableStatement, outs As List(Of Outcome))
        For Each n In st.Objects
            Dim t = New Translator(s).TryResolveTable(n)
            If t Is Nothing OrElse t.IsVirtual Then
                If st.IsIfExists Then Continue For
                Throw New TSqlError(3701, "Cannot drop the table '" & Translator.WrittenName(n) & "', because it does not exist or you do not have permission.")
            End If
            Dim db = e.Store.GetDb(t.Db)
            Run(e, Sub()
                       e.Store.Exec("DROP TABLE " & t.QualifiedSqlite())
                       db.Tables.Remove(t.Name)
                       db.Indexes.RemoveAll(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase))
                       e.Store.SaveTable(t)
                   End Sub)
        Next
        outs.Add(New Outcome)
    End Sub

    Public Sub Truncate(e As Engine, s As Session, st As TruncateTableStatement, outs As List(Of Outcome))
        Dim t = RealTable(e, s, st.TableName)
        e.Store.Exec("DELETE FROM " & t.QualifiedSqlite())
        outs.Add(New Outcome)
    End Sub

    ' ---------------------------------------------------------------- ALTER TABLE

    Public Sub AlterAdd(e As Engine, s As Session, st As AlterTableAddTableElementStatement, outs As List(Of Outcome))
        Dim t = RealTable(e, s, st.SchemaObjectName)
        Dim db = e.Store.GetDb(t.Db)
        Dim def = st.Definition
        If def.Indexes IsNot Nothing AndAlso def.Indexes.Count > 0 Then Throw Translator.Unsupported("ALTER TABLE ADD INDEX")
        Run(e, Sub()
                   Dim before = t.Columns.Select(Function(c) c.Clone()).ToList()
                   Dim beforeIx = db.Indexes.ToList()
                   Try
                       For Each cd In def.ColumnDefinitions
                           Dim ks As New List(Of UniqueConstraintDefinition)
                           Dim c = ColumnFrom(cd, ks)
                           If t.FindColumn(c.Name) IsNot Nothing Then Throw New TSqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & t.Name & "' is specified more than once.")
                           Dim hasRows = e.Store.Query("SELECT 1 FROM " & t.QualifiedSqlite() & " LIMIT 1").Count > 0
                           If Not c.Nullable AndAlso String.IsNullOrEmpty(c.DefaultSql) AndAlso hasRows Then
                               Throw New TSqlError(4901, "ALTER TABLE only allows columns to be added that can contain nulls, or have a DEFAULT definition specified, or the column being added is an identity or timestamp column, or alternatively if none of the previous conditions are satisfied the table must be empty to allow addition of this column. Column '" & c.Name & "' cannot be added to non-empty table '" & t.Name & "' because it does not satisfy these conditions.")
                           End If
                           e.Store.Exec("ALTER TABLE " & t.QualifiedSqlite() & " ADD COLUMN " & Store.SqliteColumn(c))
                           t.Columns.Add(c)
                           Dim withValues = cd.DefaultConstraint IsNot Nothing AndAlso cd.DefaultConstraint.WithValues
                           If hasRows AndAlso Not String.IsNullOrEmpty(c.DefaultSql) AndAlso (Not c.Nullable OrElse withValues) Then
                               Dim v = Functions.Coerce(e.DefaultValue(s, c), c.Type, c.Name, t.Db & ".dbo." & t.Name)
                               e.Store.Exec("UPDATE " & t.QualifiedSqlite() & " SET " & Q(c.Name) & "=@p0", v)
                           End If
                           For Each k In ks
                               AddKey(e, db, t, k, c.Name)
                           Next
                       Next
                       For Each k In def.TableConstraints
                           If TypeOf k Is UniqueConstraintDefinition Then
                               AddKey(e, db, t, DirectCast(k, UniqueConstraintDefinition), Nothing)
                           ElseIf TypeOf k Is DefaultConstraintDefinition Then
                               Dim d = DirectCast(k, DefaultConstraintDefinition)
                               Dim c = t.FindColumn(d.Column.Value)
                               If c Is Nothing Then Throw New TSqlError(1752, "Column '" & d.Column.Value & "' in table '" & t.Name & "' is invalid for creating a default constraint.")
                               If Not String.IsNullOrEmpty(c.DefaultSql) Then Throw New TSqlError(1781, "Column already has a DEFAULT bound to it.")
                               c.DefaultSql = TextOf(d.Expression)
                               If d.ConstraintIdentifier IsNot Nothing Then c.DefaultName = d.ConstraintIdentifier.Value
                           Else
                               ' ALTER TABLE ADD of CHECK, FOREIGN KEY or other constraint kinds
                               ' is refused here, while SQL Server adds them.
                               Throw Translator.Unsupported("ALTER TABLE ADD " & k.GetType().Name.Replace("ConstraintDefinition", "").ToUpperInvariant())
                           End If
                       Next
                       e.Store.SaveTable(t)
                   Catch
                       t.Columns.Clear()
                       t.Columns.AddRange(before)
                       db.Indexes.Clear()
                       db.Indexes.AddRange(beforeIx)
                       Throw
                   End Try
               End Sub)
        outs.Add(New Outcome)
    End Sub

    Public Sub AlterColumn(e As Engine, s As Session, st As AlterTableAlterColumnStatement, outs As List(Of Outcome))
        Dim t = RealTable(e, s, st.SchemaObjectName)
        Dim db = e.Store.GetDb(t.Db)
        Dim colName = st.ColumnIdentifier.Value
        Dim c = t.FindColumn(colName)
        If c Is Nothing Then Throw New TSqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & colName & "' does not exist in table '" & t.Name & "'.")
        ' ALTER COLUMN forms that give no data type (ADD/DROP ROWGUIDCOL, PERSISTED and the like)
        ' are refused here, while SQL Server runs them.
        If st.DataType Is Nothing Then Throw Translator.Unsupported("ALTER COLUMN " & st.AlterTableAlterColumnOption.ToString())
        Dim nc = c.Clone()
        nc.Type = SqlType.FromReference(st.DataType)
        nc.Nullable = st.AlterTableAlterColumnOption <> AlterTableAlterColumnOption.NotNull
        If st.Collation IsNot Nothing Then nc.Collation = st.Collation.Value
        ' SQL Server refuses to alter a column that a key uses, and one that an index uses unless it only widens a var type.
        For Each ix In db.Indexes.Where(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso i.Columns.Any(Function(x) String.Equals(x, c.Name, StringComparison.OrdinalIgnoreCase)))
            Dim sameVarType As Boolean = (ix.Kind = "IX") AndAlso (nc.Type.Name = c.Type.Name) AndAlso (c.Type.Name = "varchar" OrElse c.Type.Name = "nvarchar" OrElse c.Type.Name = "varbinary")
            Dim wider As Boolean = nc.Type.IsMax OrElse (Not c.Type.IsMax AndAlso nc.Type.Length >= c.Type.Length)
            Dim allowed As Boolean = sameVarType AndAlso wider AndAlso (nc.Nullable = c.Nullable)
            If Not allowed Then
                Throw New TSqlError(5074, "The " & If(ix.Kind = "IX", "index", "object") & " '" & ix.Name & "' is dependent on column '" & c.Name & "'. ALTER TABLE ALTER COLUMN " & c.Name & " failed because one or more objects access this column.")
            End If
        Next
        Dim newCols = t.Columns.Select(Function(x) If(x Is c, nc, x)).ToList()
        Rebuild(e, s, t, newCols, Nothing, "UPDATE")
        outs.Add(New Outcome)
    End Sub

    ''' <summary>Rebuilds a table with new column definitions, converting the stored values (as ALTER COLUMN does).</summary>
    Private Sub Rebuild(e As Engine, s As Session, t As TableInfo, newCols As List(Of ColumnInfo), dropped As String, what As String)
        Dim db = e.Store.GetDb(t.Db)
        Dim keep = t.Columns.Where(Function(x) dropped Is Nothing OrElse Not String.Equals(x.Name, dropped, StringComparison.OrdinalIgnoreCase)).ToList()
        Dim rows = e.Store.Query("SELECT " & String.Join(", ", keep.Select(Function(x) Q(x.Name))) & " FROM " & t.QualifiedSqlite())
        Dim fullName = t.Db & ".dbo." & t.Name
        Dim conv As New List(Of Object())
        For Each r In rows
            Dim nr(newCols.Count - 1) As Object
            For i = 0 To newCols.Count - 1
                Dim v = Functions.Coerce(r(i), newCols(i).Type, newCols(i).Name, fullName, keep(i).Type)
                If Functions.IsNull(v) AndAlso Not newCols(i).Nullable Then
                    Throw New TSqlError(515, "Cannot insert the value NULL into column '" & newCols(i).Name & "', table '" & fullName & "'; column does not allow nulls. " & what & " fails.")
                End If
                nr(i) = v
            Next
            conv.Add(nr)
        Next
        Dim tmp As New TableInfo With {.Db = t.Db, .Name = "_tds_rebuild_" & t.Name}
        tmp.Columns.AddRange(newCols)
        Run(e, Sub()
                   e.Store.CreateSqliteTable(tmp)
                   For Each nr In conv
                       e.Store.Exec("INSERT INTO " & tmp.QualifiedSqlite() & " VALUES (" & String.Join(", ", nr.Select(Function(x, i) "@p" & i)) & ")", nr)
                   Next
                   e.Store.Exec("DROP TABLE " & t.QualifiedSqlite())
                   e.Store.Exec("ALTER TABLE " & tmp.QualifiedSqlite() & " RENAME TO " & Q(t.Name))
                   t.Columns.Clear()
                   t.Columns.AddRange(newCols)
                   For Each ix In db.Indexes.Where(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase))
                       e.Store.CreateSqliteIndex(t, ix)
                   Next
                   e.Store.SaveTable(t)
               End Sub)
    End Sub

    Public Sub AlterDrop(e As Engine, s As Session, st As AlterTableDropTableElementStatement, outs As List(Of Outcome))
        Dim t = RealTable(e, s, st.SchemaObjectName)
        Dim db = e.Store.GetDb(t.Db)
        For Each el In st.AlterTableDropTableElements
            Dim name = el.Name.Value
            If el.TableElementType = TableElementType.Column Then
                Dim c = t.FindColumn(name)
                If c Is Nothing Then
                    If el.IsIfExists Then Continue For
                    Throw New TSqlError(4924, "ALTER TABLE DROP COLUMN failed because column '" & name & "' does not exist in table '" & t.Name & "'.")
                End If
                ' Only indexes and keys block the drop here. SQL Server also refuses, with error
                ' 5074, to drop a column that a DEFAULT constraint is bound to, but here such a
                ' column is dropped together with its default.
                Dim ix = db.Indexes.FirstOrDefault(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso i.Columns.Any(Function(x) String.Equals(x, c.Name, StringComparison.OrdinalIgnoreCase)))
                If ix IsNot Nothing Then Throw New TSqlError(5074, "The object '" & ix.Name & "' is dependent on column '" & c.Name & "'. ALTER TABLE DROP COLUMN " & c.Name & " failed because one or more objects access this column.")
                Rebuild(e, s, t, t.Columns.Where(Function(x) x IsNot c).ToList(), c.Name, "UPDATE")
            ElseIf el.TableElementType = TableElementType.Constraint OrElse el.TableElementType = TableElementType.NotSpecified Then
                Dim ix = db.Indexes.FirstOrDefault(Function(i) i.Kind <> "IX" AndAlso String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase))
                Dim dc = t.Columns.FirstOrDefault(Function(x) String.Equals(x.DefaultName, name, StringComparison.OrdinalIgnoreCase))
                If ix IsNot Nothing Then
                    Run(e, Sub()
                               e.Store.DropSqliteIndex(t, ix)
                               db.Indexes.Remove(ix)
                               e.Store.SaveTable(t)
                           End Sub)
                ElseIf dc IsNot Nothing Then
                    dc.DefaultSql = Nothing
                    dc.DefaultName = Nothing
                    e.Store.SaveTable(t)
                ElseIf Not el.IsIfExists Then
                    Throw New TSqlError(3728, "'" & name & "' is not a constraint. Could not drop constraint. See previous errors.")
                End If
            Else
                Throw Translator.Unsupported("ALTER TABLE DROP " & el.TableElementType.ToString().ToUpperInvariant())
            End If
        Next
        outs.Add(New Outcome)
    End Sub

    ' ---------------------------------------------------------------- indexes

    Public Sub CreateIndex(e As Engine, s As Session, st As CreateIndexStatement, outs As List(Of Outcome))
        Dim t = RealTable(e, s, st.OnName)
        Dim db = e.Store.GetDb(t.Db)
        Dim name = st.Name.Value
        If db.Indexes.Any(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase)) Then
            Throw New TSqlError(1913, "The operation failed because an index or statistics with name '" & name & "' already exists on table 'dbo." & t.Name & "'.")
        End If
        Dim cols As New List(Of String)
        For Each cw In st.Columns
            Dim n = cw.Column.MultiPartIdentifier.Identifiers.Last().Value
            Dim c = t.FindColumn(n)
            If c Is Nothing Then Throw New TSqlError(1911, "Column name '" & n & "' does not exist in the target table or view.")
            cols.Add(c.Name)
        Next
        Dim clustered = st.Clustered.HasValue AndAlso st.Clustered.Value
        If clustered AndAlso db.Indexes.Any(Function(i) i.Clustered AndAlso String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase)) Then
            Throw New TSqlError(1902, "Cannot create more than one clustered index on table 'dbo." & t.Name & "'. Drop the existing clustered index before creating another.")
        End If
        Dim ix As New IndexInfo With {.Name = name, .Table = t.Name, .Kind = "IX", .Columns = cols, .IsUnique = st.Unique, .Clustered = clustered, .IndexId = NextIndexId(db, t, clustered)}
        Run(e, Sub()
                   Try
                       e.Store.CreateSqliteIndex(t, ix)
                   Catch ex As SqliteException When ex.Message.Contains("UNIQUE")
                       Throw New TSqlError(1505, "The CREATE UNIQUE INDEX statement terminated because a duplicate key was found for the object name 'dbo." & t.Name & "' and the index name '" & name & "'.")
                   End Try
                   db.Indexes.Add(ix)
                   e.Store.SaveTable(t)
               End Sub)
        outs.Add(New Outcome)
    End Sub

    Public Sub DropIndex(e As Engine, s As Session, st As DropIndexStatement, outs As List(Of Outcome))
        For Each clause In st.DropIndexClauses
            Dim ixName As String, tableName As SchemaObjectName
            If TypeOf clause Is DropIndexClause Then
                ixName = DirectCast(clause, DropIndexClause).Index.Value
                tableName = DirectCast(clause, DropIndexClause).Object
            Else
                Dim b = DirectCast(clause, BackwardsCompatibleDropIndexClause).Index
                ixName = b.ChildIdentifier.Value
                tableName = New SchemaObjectName()
                For Each id In {b.ServerIdentifier, b.DatabaseIdentifier, b.SchemaIdentifier, b.BaseIdentifier}
                    If id IsNot Nothing Then tableName.Identifiers.Add(id)
                Next
            End If
            Dim t = New Translator(s).TryResolveTable(tableName)
            Dim db = If(t Is Nothing, Nothing, e.Store.GetDb(t.Db))
            Dim ix = If(db Is Nothing, Nothing, db.Indexes.FirstOrDefault(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(i.Name, ixName, StringComparison.OrdinalIgnoreCase)))
            If ix Is Nothing Then
                If st.IsIfExists Then Continue For
                Throw New TSqlError(3701, "Cannot drop the index '" & Translator.WrittenName(tableName) & "." & ixName & "', because it does not exist or you do not have permission.")
            End If
            If ix.Kind <> "IX" Then Throw New TSqlError(3723, "An explicit DROP INDEX is not allowed on index '" & t.Name & "." & ix.Name & "'. It is being used for " & If(ix.Kind = "PK", "PRIMARY KEY", "UNIQUE KEY") & " constraint enforcement.")
            Run(e, Sub()
                       e.Store.DropSqliteIndex(t, ix)
                       db.Indexes.Remove(ix)
                       e.Store.SaveTable(t)
                   End Sub)
        Next
        outs.Add(New Outcome)
    End Sub

    ' ---------------------------------------------------------------- EXEC: sp_rename, sp_tablecollations_100

    Private Function ArgText(p As ExecuteParameter) As String
        Dim v = p.ParameterValue
        If TypeOf v Is StringLiteral Then Return DirectCast(v, StringLiteral).Value
        If TypeOf v Is ColumnReferenceExpression Then Return Translator.WrittenName(DirectCast(v, ColumnReferenceExpression).MultiPartIdentifier)
        If TypeOf v Is Literal Then Return DirectCast(v, Literal).Value
        Throw Translator.Unsupported("this EXEC argument (" & v.GetType().Name & ")")
    End Function

    Public Sub Exec(e As Engine, s As Session, st As ExecuteStatement, outs As List(Of Outcome))
        Dim pr = TryCast(st.ExecuteSpecification.ExecutableEntity, ExecutableProcedureReference)
        ' EXEC of a string or a variable is refused here, while SQL Server runs dynamic SQL and
        ' procedures named by a variable.
        If pr Is Nothing OrElse pr.ProcedureReference.ProcedureReference Is Nothing Then Throw Translator.Unsupported("EXEC of a string or variable")
        Dim pname = pr.ProcedureReference.ProcedureReference.Name
        Dim proc = pname.BaseIdentifier.Value.ToLowerInvariant()
        Dim dbName = If(pname.DatabaseIdentifier IsNot Nothing AndAlso pname.DatabaseIdentifier.Value <> "", pname.DatabaseIdentifier.Value, s.CurrentDb)
        Dim args = pr.Parameters.Select(Function(p) ArgText(p)).ToList()
        Select Case proc
            Case "sp_rename"
                Rename(e, s, dbName, args, outs)
            Case "sp_tablecollations_100", "sp_tablecollations_90", "sp_tablecollations"
                Dim parts = Translator.SplitName(args(0))
                Dim db = e.Store.GetDb(dbName)
                Dim t As TableInfo = Nothing
                Dim rs As New ResultSet
                rs.Columns.Add(New OutColumn("colid", New SqlType("int")))
                rs.Columns.Add(New OutColumn("name", New SqlType("nvarchar", 128)))
                rs.Columns.Add(New OutColumn("tds_collation_100", New SqlType("varbinary", 5)))
                rs.Columns.Add(New OutColumn("collation_name", New SqlType("nvarchar", 128)))
                If db.Tables.TryGetValue(parts.Last(), t) Then
                    Dim i = 0
                    For Each c In t.Columns
                        i += 1
                        ' Each string column gets the same Tds.CollationBytes whatever its
                        ' declared collation, and collation_name is always NULL. SQL Server gives
                        ' each character column its own collation bytes and name.
                        rs.Rows.Add(New Object() {CLng(i), c.Name, If(c.Type.IsString, CObj(Tds.CollationBytes), DBNull.Value), DBNull.Value})
                    Next
                End If
                outs.Add(New Outcome With {.Result = rs, .RowCount = rs.Rows.Count})
            Case Else
                ' Every procedure other than sp_rename and the sp_tablecollations forms gives
                ' error 2812 here, including system procedures that exist in SQL Server.
                Throw New TSqlError(2812, "Could not find stored procedure '" & pname.BaseIdentifier.Value & "'.")
        End Select
    End Sub

    Private Sub Rename(e As Engine, s As Session, dbName As String, args As List(Of String), outs As List(Of Outcome))
        If args.Count < 2 Then Throw New TSqlError(201, "Procedure or function 'sp_rename' expects parameter '@newname', which was not supplied.")
        Dim kind = If(args.Count > 2, args(2).ToUpperInvariant(), "OBJECT")
        Dim parts = Translator.SplitName(args(0))
        Dim db = e.Store.GetDb(dbName)
        Dim newName = args(1)
        If kind = "COLUMN" Then
            Dim t As TableInfo = Nothing
            If parts.Count < 2 OrElse Not db.Tables.TryGetValue(parts(parts.Count - 2), t) OrElse t.FindColumn(parts.Last()) Is Nothing Then
                Throw New TSqlError(15248, "Either the parameter @objname is ambiguous or the claimed @objtype (COLUMN) is wrong.")
            End If
            Dim c = t.FindColumn(parts.Last())
            Run(e, Sub()
                       e.Store.Exec("ALTER TABLE " & t.QualifiedSqlite() & " RENAME COLUMN " & Q(c.Name) & " TO " & Q(newName))
                       For Each ix In db.Indexes.Where(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase))
                           ix.Columns = ix.Columns.Select(Function(x) If(String.Equals(x, c.Name, StringComparison.OrdinalIgnoreCase), newName, x)).ToList()
                       Next
                       c.Name = newName
                       e.Store.SaveTable(t)
                   End Sub)
        ElseIf kind = "OBJECT" Then
            Dim t As TableInfo = Nothing
            ' OBJECT looks only among tables. SQL Server's sp_rename also renames constraints,
            ' views and other objects under this type.
            If Not db.Tables.TryGetValue(parts.Last(), t) Then
                Throw New TSqlError(15248, "Either the parameter @objname is ambiguous or the claimed @objtype (" & kind & ") is wrong.")
            End If
            If ObjectNameTaken(db, newName) Then Throw New TSqlError(15335, "Error: The new name '" & newName & "' is already in use as a OBJECT name and would cause a duplicate that is not permitted.")
            Run(e, Sub()
                       Dim ixs = db.Indexes.Where(Function(i) String.Equals(i.Table, t.Name, StringComparison.OrdinalIgnoreCase)).ToList()
                       For Each ix In ixs
                           e.Store.DropSqliteIndex(t, ix)
                       Next
                       e.Store.Exec("ALTER TABLE " & t.QualifiedSqlite() & " RENAME TO " & Q(newName))
                       db.Tables.Remove(t.Name)
                       e.Store.SaveTable(t)
                       t.Name = newName
                       db.Tables(newName) = t
                       For Each ix In ixs
                           ix.Table = newName
                           e.Store.CreateSqliteIndex(t, ix)
                       Next
                       e.Store.SaveTable(t)
                   End Sub)
        Else
            ' INDEX, DATABASE, STATISTICS and USERDATATYPE renames are refused here, though SQL
            ' Server's sp_rename accepts them.
            Throw Translator.Unsupported("sp_rename of an " & kind)
        End If
        Dim o As New Outcome
        o.Infos.Add("Caution: Changing any part of an object name could break scripts and stored procedures.")
        outs.Add(o)
    End Sub

    ' ---------------------------------------------------------------- BACKUP / RESTORE

    ''' <summary>Where a server path of BACKUP/RESTORE lives: c:\Obnovo\X.bak is DATA/_disk/c/Obnovo/X.bak.</summary>
    Public Function DiskPath(e As Engine, p As String) As String
        If p.StartsWith("/") Then Return p
        Dim rest = p.Replace("\", "/")
        If rest.Length >= 2 AndAlso rest(1) = ":"c Then rest = rest.Substring(0, 1).ToLowerInvariant() & rest.Substring(2)
        Return Path.Combine(e.Store.DataDir, "_disk", rest.TrimStart("/"c))
    End Function

    Private Function DeviceOf(devices As IList(Of DeviceInfo)) As String
        If devices.Count <> 1 OrElse devices(0).PhysicalDevice Is Nothing Then Throw Translator.Unsupported("BACKUP/RESTORE to a logical device or to several devices")
        Dim v = devices(0).PhysicalDevice
        If TypeOf v Is StringLiteral Then Return DirectCast(v, StringLiteral).Value
        Throw Translator.Unsupported("BACKUP/RESTORE to a device given by a variable")
    End Function

    Public Sub Backup(e As Engine, s As Session, st As BackupDatabaseStatement, outs As List(Of Outcome))
        Dim db = e.Store.GetDb(st.DatabaseName.Value)
        Dim device = DeviceOf(st.Devices)
        Dim target = DiskPath(e, device)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        ' An existing file is replaced here. SQL Server's default, NOINIT, appends the backup set
        ' to the existing media instead. The WITH options of BACKUP are not read at all.
        If File.Exists(target) Then File.Delete(target)
        ' SQLite's backup, not VACUUM INTO: that attaches the file, beyond SQLite's ten attached databases.
        Using copy As New SqliteConnection("Data Source=" & target & ";Pooling=False")
            copy.Open()
            e.Store.Conn.BackupDatabase(copy, "main", db.Name)
        End Using
        Dim o As New Outcome
        ' SQL Server's message also reports the pages processed, the seconds taken and the rate.
        ' This one names only the database and the device.
        o.Infos.Add("BACKUP DATABASE successfully processed " & db.Name & " to '" & device & "'.")
        outs.Add(o)
    End Sub

    Public Sub Restore(e As Engine, s As Session, st As RestoreStatement, outs As List(Of Outcome), sessions As List(Of Session))
        If st.Kind <> RestoreStatementKind.Database Then Throw Translator.Unsupported("RESTORE " & st.Kind.ToString().ToUpperInvariant())
        Dim name = st.DatabaseName.Value
        Dim device = DeviceOf(st.Devices)
        Dim source = DiskPath(e, device)
        If Not File.Exists(source) Then
            Throw New TSqlError(3201, "Cannot open backup device '" & device & "'. Operating system error 2(The system cannot find the file specified.). RESTORE DATABASE is terminating abnormally.")
        End If
        If String.Equals(s.CurrentDb, name, StringComparison.OrdinalIgnoreCase) Then
            Throw New TSqlError(3102, "RESTORE cannot process database '" & name & "' because it is in use by this session. It is recommended that the master database be used when performing this operation. RESTORE DATABASE is terminating abnormally.")
        End If
        If sessions.Any(Function(x) x IsNot s AndAlso String.Equals(x.CurrentDb, name, StringComparison.OrdinalIgnoreCase)) Then
            Throw New TSqlError(3101, "Exclusive access could not be obtained because the database is in use. RESTORE DATABASE is terminating abnormally.")
        End If
        Dim existing = e.Store.Exists(name)
        Dim heldName As String = Nothing
        Using c As New SqliteConnection("Data Source=" & source & ";Mode=ReadOnly;Pooling=False")
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = "SELECT name FROM _tds_db"
                heldName = TryCast(cmd.ExecuteScalar(), String)
            End Using
        End Using
        ' The WITH options of RESTORE, including REPLACE and MOVE, are not read. So this error
        ' comes even where SQL Server's REPLACE would skip the check, and the file is always put
        ' at the store's own path.
        If existing AndAlso heldName IsNot Nothing AndAlso Not String.Equals(heldName, name, StringComparison.OrdinalIgnoreCase) Then
            Throw New TSqlError(3154, "The backup set holds a backup of a database other than the existing '" & name & "' database. RESTORE DATABASE is terminating abnormally.")
        End If
        Dim realName = If(existing, e.Store.GetDb(name).Name, name)
        If existing Then e.Store.Detach(realName)
        File.Copy(source, e.Store.FileOf(realName), True)
        e.Store.Attach(realName)
        e.Store.Exec("UPDATE " & Q(realName) & "._tds_db SET name=@p0", realName)
        Dim o As New Outcome
        o.Infos.Add("RESTORE DATABASE successfully processed " & realName & " from '" & device & "'.")
        outs.Add(o)
    End Sub
End Module
