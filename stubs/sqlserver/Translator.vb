' Stand-in for SQL Server (stubs/sqlserver): the translator. It turns ScriptDom's tree of a T-SQL query
' into SQLite SQL, resolving names against the catalog and working out the declared type of every
' result column (for COLMETADATA), of '+' (concatenate or add) and of date comparisons.

''' <summary>A translated scalar expression with its SQL Server type (Nothing when unknown).</summary>
Public Class Expr
    Public Sql As String
    Public Type As SqlType
    Public Collation As String
    Public LiteralText As String
    Public IsNullLiteral As Boolean
    Public IsColumn As Boolean

    Public Sub New(sql As String, Optional type As SqlType = Nothing)
        Me.Sql = sql
        Me.Type = type
    End Sub
End Class

''' <summary>A result column: its name as the client sees it and its declared type.</summary>
Public Class OutColumn
    Public Name As String
    Public Type As SqlType
    Public SqlName As String
    Public Sub New(name As String, type As SqlType, Optional sqlName As String = Nothing)
        Me.Name = name
        Me.Type = type
        Me.SqlName = If(sqlName, name)
    End Sub
End Class

''' <summary>A FROM item visible to the expressions of a query.</summary>
Public Class Source
    Public [Alias] As String
    Public BaseName As String
    Public Columns As New List(Of OutColumn)
    Public Table As TableInfo
End Class

Public Class Scope
    Public Parent As Scope
    Public Sources As New List(Of Source)
    Public Sub New(parent As Scope)
        Me.Parent = parent
    End Sub
End Class

Public Class Translation
    Public Sql As String
    Public Columns As New List(Of OutColumn)
End Class

''' <summary>A parameter of an sp_executesql call (or a value the engine binds).</summary>
Public Class ParamValue
    Public Value As Object
    Public Type As SqlType
End Class

Public Class Translator
    Private ReadOnly S As Session
    Public ReadOnly UsedParams As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(session As Session)
        S = session
    End Sub

    Private Shared Function QN(n As String) As String
        Return TableInfo.Q(n)
    End Function

    Public Shared Function Unsupported(what As String) As TSqlError
        Return New TSqlError(40000, "The SQL Server stand-in does not run " & what & ".")
    End Function

    ' ================================================================ names

    Public Shared Function WrittenName(n As MultiPartIdentifier) As String
        Return String.Join(".", n.Identifiers.Select(Function(i) i.Value))
    End Function

    ''' <summary>The database a name refers to: its own database part, or the session's current one.</summary>
    Public Function DbOf(n As SchemaObjectName) As String
        If n.DatabaseIdentifier IsNot Nothing AndAlso n.DatabaseIdentifier.Value <> "" Then Return n.DatabaseIdentifier.Value.TrimEnd(" "c)
        Return S.CurrentDb
    End Function

    ''' <summary>A table or catalog view, or error 208 (Invalid object name) as SQL Server gives it.</summary>
    Public Function ResolveTable(n As SchemaObjectName) As TableInfo
        Dim t = TryResolveTable(n)
        If t Is Nothing Then Throw New TSqlError(208, "Invalid object name '" & WrittenName(n) & "'.")
        Return t
    End Function

    Public Function TryResolveTable(n As SchemaObjectName) As TableInfo
        Dim dbName = DbOf(n)
        Dim db = S.Store.GetDb(dbName)
        Dim schema = If(n.SchemaIdentifier Is Nothing, "", n.SchemaIdentifier.Value)
        Dim baseName = n.BaseIdentifier.Value
        ' A name starting with # raises error 40000 here; SQL Server would resolve it as a
        ' temporary table.
        If baseName.StartsWith("#") Then Throw Unsupported("temporary tables (" & baseName & ")")
        Dim t As TableInfo = Nothing
        If schema = "" OrElse schema.Equals("dbo", StringComparison.OrdinalIgnoreCase) Then
            If db.Tables.TryGetValue(baseName, t) Then Return t
            schema = "dbo"
        End If
        Dim v As TableInfo = Nothing
        If Store.VirtualTables.TryGetValue(schema & "." & baseName, v) Then
            Dim copy As New TableInfo With {.Db = db.Name, .Name = v.Name, .SqliteName = v.SqliteName, .IsVirtual = True}
            copy.Columns.AddRange(v.Columns)
            Return copy
        End If
        If Not schema.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso Not schema.Equals("sys", StringComparison.OrdinalIgnoreCase) AndAlso
           Not schema.Equals("information_schema", StringComparison.OrdinalIgnoreCase) Then
            If db.Tables.TryGetValue(baseName, t) Then Return t
        End If
        Return Nothing
    End Function

    ' ================================================================ queries

    Public Function Query(q As QueryExpression, parent As Scope, Optional topLevel As Boolean = False) As Translation
        If TypeOf q Is QuerySpecification Then Return Spec(DirectCast(q, QuerySpecification), parent)
        If TypeOf q Is QueryParenthesisExpression Then
            Dim qp = DirectCast(q, QueryParenthesisExpression)
            Dim inner = Query(qp.QueryExpression, parent)
            If qp.OrderByClause IsNot Nothing Then
                inner.Sql = "SELECT * FROM (" & inner.Sql & ")" & CompoundOrderBy(qp.OrderByClause, inner.Columns)
            End If
            Return inner
        End If
        If TypeOf q Is BinaryQueryExpression Then
            Dim b = DirectCast(q, BinaryQueryExpression)
            Dim l = Query(b.FirstQueryExpression, parent)
            Dim r = Query(b.SecondQueryExpression, parent)
            If l.Columns.Count <> r.Columns.Count Then Throw New TSqlError(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.")
            Dim op As String
            Select Case b.BinaryQueryExpressionType
                Case BinaryQueryExpressionType.Union : op = If(b.All, " UNION ALL ", " UNION ")
                Case BinaryQueryExpressionType.Except : op = " EXCEPT "
                Case Else : op = " INTERSECT "
            End Select
            Dim t As New Translation
            For i = 0 To l.Columns.Count - 1
                t.Columns.Add(New OutColumn(l.Columns(i).Name, MergeTypes(l.Columns(i).Type, r.Columns(i).Type), l.Columns(i).SqlName))
            Next
            t.Sql = Part(b.FirstQueryExpression, l) & op & Part(b.SecondQueryExpression, r)
            If b.OrderByClause IsNot Nothing Then t.Sql &= CompoundOrderBy(b.OrderByClause, t.Columns)
            Return t
        End If
        Throw Unsupported(q.GetType().Name)
    End Function

    ''' <summary>A part of a UNION: SQLite takes ORDER BY/LIMIT of a part only inside a subquery.</summary>
    Private Function Part(q As QueryExpression, t As Translation) As String
        Dim spec = TryCast(q, QuerySpecification)
        If spec IsNot Nothing AndAlso spec.OrderByClause Is Nothing AndAlso spec.TopRowFilter Is Nothing Then Return t.Sql
        Return "SELECT * FROM (" & t.Sql & ")"
    End Function

    Private Function CompoundOrderBy(o As OrderByClause, cols As List(Of OutColumn)) As String
        Dim items As New List(Of String)
        For Each el In o.OrderByElements
            Dim e = el.Expression
            Dim idx As Integer = -1
            If TypeOf e Is ColumnReferenceExpression Then
                Dim name = DirectCast(e, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
                idx = cols.FindIndex(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            ElseIf TypeOf e Is IntegerLiteral Then
                idx = CInt(DirectCast(e, IntegerLiteral).Value) - 1
            End If
            If idx < 0 OrElse idx >= cols.Count Then Throw New TSqlError(104, "ORDER BY items must appear in the select list if the statement contains a UNION, INTERSECT or EXCEPT operator.")
            Dim item = (idx + 1).ToString()
            If cols(idx).Type Is Nothing OrElse cols(idx).Type.IsString Then item = QN(cols(idx).SqlName) & " COLLATE TSQL_CI_AS"
            items.Add(item & If(el.SortOrder = SortOrder.Descending, " DESC", ""))
        Next
        Return " ORDER BY " & String.Join(", ", items)
    End Function

    Public Shared Function MergeTypes(a As SqlType, b As SqlType) As SqlType
        If a Is Nothing Then Return b
        If b Is Nothing Then Return a
        If a.IsString AndAlso b.IsString Then
            Dim t = a.Clone()
            If a.IsMax OrElse b.IsMax Then
                t.Length = -1
            Else
                t.Length = Math.Max(a.Length, b.Length)
            End If
            If b.IsUnicode AndAlso Not a.IsUnicode Then t.Name = If(t.IsMax AndAlso a.Name = "text", "ntext", "nvarchar")
            If a.Name = "char" AndAlso b.Name <> "char" AndAlso Not t.IsUnicode Then t.Name = "varchar"
            Return t
        End If
        If a.IsNumeric AndAlso b.IsNumeric Then Return NumericResult(a, b)
        Return a
    End Function

    Public Function Spec(q As QuerySpecification, parent As Scope) As Translation
        Dim sc As New Scope(parent)
        Dim t As New Translation
        Dim fromSql = ""
        If q.FromClause IsNot Nothing Then
            fromSql = " FROM " & String.Join(", ", q.FromClause.TableReferences.Select(Function(r) FromItem(r, sc)))
        End If
        Dim parts As New List(Of String)
        Dim n = 0
        For Each el In q.SelectElements
            If TypeOf el Is SelectStarExpression Then
                Dim star = DirectCast(el, SelectStarExpression)
                Dim qual = If(star.Qualifier Is Nothing, Nothing, star.Qualifier.Identifiers.Last().Value)
                Dim any = False
                For Each src In sc.Sources
                    If qual IsNot Nothing AndAlso Not String.Equals(src.Alias, qual, StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(src.BaseName, qual, StringComparison.OrdinalIgnoreCase) Then Continue For
                    any = True
                    For Each c In src.Columns
                        n += 1
                        Dim sqlName = "_c" & n
                        parts.Add(QN(src.Alias) & "." & QN(c.SqlName) & " AS " & QN(sqlName))
                        t.Columns.Add(New OutColumn(c.Name, c.Type, sqlName))
                    Next
                Next
                If Not any Then
                    If qual IsNot Nothing Then Throw New TSqlError(4104, "The multi-part identifier """ & WrittenName(star.Qualifier) & """ could not be bound.")
                    Throw New TSqlError(263, "Must specify table to select from.")
                End If
            ElseIf TypeOf el Is SelectScalarExpression Then
                Dim se = DirectCast(el, SelectScalarExpression)
                Dim e = Expression(se.Expression, sc)
                Dim name As String = ""
                If se.ColumnName IsNot Nothing Then
                    name = se.ColumnName.Value
                ElseIf TypeOf se.Expression Is ColumnReferenceExpression Then
                    name = DirectCast(se.Expression, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
                End If
                n += 1
                Dim sqlName = If(name = "", "_c" & n, name)
                Dim sqlExpr = e.Sql
                If Not e.IsColumn AndAlso e.Type IsNot Nothing AndAlso e.Type.IsString AndAlso e.Collation Is Nothing Then sqlExpr = "(" & sqlExpr & ") COLLATE TSQL_CI_AS"
                parts.Add(sqlExpr & " AS " & QN(sqlName))
                t.Columns.Add(New OutColumn(name, e.Type, sqlName))
            Else
                Throw Unsupported("SELECT @variable = ... (" & el.GetType().Name & ")")
            End If
        Next
        Dim sb As New StringBuilder("SELECT ")
        If q.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
        sb.Append(String.Join(", ", parts))
        sb.Append(fromSql)
        If q.WhereClause IsNot Nothing Then
            If q.WhereClause.SearchCondition Is Nothing Then Throw Unsupported("WHERE CURRENT OF")
            sb.Append(" WHERE " & Bool(q.WhereClause.SearchCondition, sc))
        End If
        If q.GroupByClause IsNot Nothing Then
            Dim g As New List(Of String)
            For Each gs In q.GroupByClause.GroupingSpecifications
                Dim eg = TryCast(gs, ExpressionGroupingSpecification)
                If eg Is Nothing Then Throw Unsupported("GROUP BY " & gs.GetType().Name)
                Dim e = Expression(eg.Expression, sc)
                g.Add(If(Not e.IsColumn AndAlso e.Type IsNot Nothing AndAlso e.Type.IsString, "(" & e.Sql & ") COLLATE TSQL_CI_AS", e.Sql))
            Next
            sb.Append(" GROUP BY " & String.Join(", ", g))
        End If
        If q.HavingClause IsNot Nothing Then sb.Append(" HAVING " & Bool(q.HavingClause.SearchCondition, sc))
        If q.OrderByClause IsNot Nothing Then sb.Append(OrderBy(q.OrderByClause, sc, t.Columns))
        If q.TopRowFilter IsNot Nothing Then sb.Append(" LIMIT " & Top(q.TopRowFilter, sc))
        If q.OffsetClause IsNot Nothing Then
            If q.TopRowFilter Is Nothing Then sb.Append(" LIMIT " & Expression(q.OffsetClause.FetchExpression, sc).Sql)
            sb.Append(" OFFSET " & Expression(q.OffsetClause.OffsetExpression, sc).Sql)
        End If
        If q.ForClause IsNot Nothing Then Throw Unsupported("FOR XML/JSON/BROWSE")
        t.Sql = sb.ToString()
        Return t
    End Function

    Public Function Top(tf As TopRowFilter, sc As Scope) As String
        If tf.Percent Then Throw Unsupported("TOP ... PERCENT")
        If tf.WithTies Then Throw Unsupported("TOP ... WITH TIES")
        Return Expression(tf.Expression, sc).Sql
    End Function

    Private Function OrderBy(o As OrderByClause, sc As Scope, cols As List(Of OutColumn)) As String
        Dim items As New List(Of String)
        For Each el In o.OrderByElements
            Dim item As String = Nothing
            Dim type As SqlType = Nothing
            Dim cr = TryCast(el.Expression, ColumnReferenceExpression)
            If cr IsNot Nothing AndAlso cr.MultiPartIdentifier.Count = 1 Then
                Dim name = cr.MultiPartIdentifier.Identifiers(0).Value
                Dim oc = cols.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
                If oc IsNot Nothing AndAlso cols.Where(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)).Count() = 1 Then
                    item = QN(oc.SqlName)
                    type = oc.Type
                End If
            End If
            If item Is Nothing AndAlso TypeOf el.Expression Is IntegerLiteral Then
                item = DirectCast(el.Expression, IntegerLiteral).Value
            End If
            If item Is Nothing Then
                Dim e = Expression(el.Expression, sc)
                item = e.Sql
                type = e.Type
                If Not e.IsColumn AndAlso type IsNot Nothing AndAlso type.IsString Then item = "(" & item & ") COLLATE TSQL_CI_AS"
            ElseIf type IsNot Nothing AndAlso type.IsString Then
                item &= " COLLATE TSQL_CI_AS"
            End If
            items.Add(item & If(el.SortOrder = SortOrder.Descending, " DESC", ""))
        Next
        Return " ORDER BY " & String.Join(", ", items)
    End Function

    Private Function ResolvesInScope(cr As ColumnReferenceExpression, sc As Scope) As Boolean
        Dim name = cr.MultiPartIdentifier.Identifiers.Last().Value
        Return sc.Sources.Any(Function(s) s.Columns.Any(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)))
    End Function

    ' ================================================================ FROM

    Public Function SourceFor(t As TableInfo, [alias] As String) As Source
        Dim src As New Source With {.Alias = If([alias], t.Name), .BaseName = t.Name, .Table = t}
        For Each c In t.Columns
            src.Columns.Add(New OutColumn(c.Name, c.Type) With {.SqlName = c.Name})
        Next
        Return src
    End Function

    Public Function FromItem(r As TableReference, sc As Scope) As String
        If TypeOf r Is NamedTableReference Then
            Dim nt = DirectCast(r, NamedTableReference)
            Dim t = ResolveTable(nt.SchemaObject)
            Dim src = SourceFor(t, If(nt.Alias Is Nothing, Nothing, nt.Alias.Value))
            sc.Sources.Add(src)
            Return t.QualifiedSqlite() & " AS " & QN(src.Alias)
        End If
        If TypeOf r Is QualifiedJoin Then
            Dim j = DirectCast(r, QualifiedJoin)
            Dim a = FromItem(j.FirstTableReference, sc)
            Dim b = FromItem(j.SecondTableReference, sc)
            Dim jw As String
            Select Case j.QualifiedJoinType
                Case QualifiedJoinType.Inner : jw = " INNER JOIN "
                Case QualifiedJoinType.LeftOuter : jw = " LEFT JOIN "
                Case QualifiedJoinType.RightOuter : jw = " RIGHT JOIN "
                Case Else : jw = " FULL JOIN "
            End Select
            Return a & jw & b & " ON " & Bool(j.SearchCondition, sc)
        End If
        If TypeOf r Is UnqualifiedJoin Then
            Dim j = DirectCast(r, UnqualifiedJoin)
            If j.UnqualifiedJoinType <> UnqualifiedJoinType.CrossJoin Then Throw Unsupported(j.UnqualifiedJoinType.ToString() & " (APPLY)")
            Return FromItem(j.FirstTableReference, sc) & " CROSS JOIN " & FromItem(j.SecondTableReference, sc)
        End If
        If TypeOf r Is JoinParenthesisTableReference Then
            Return "(" & FromItem(DirectCast(r, JoinParenthesisTableReference).Join, sc) & ")"
        End If
        If TypeOf r Is QueryDerivedTable Then
            Dim d = DirectCast(r, QueryDerivedTable)
            Dim tr = Query(d.QueryExpression, sc.Parent)
            Dim src As New Source With {.Alias = d.Alias.Value, .BaseName = d.Alias.Value}
            Dim sqlText = tr.Sql
            If d.Columns IsNot Nothing AndAlso d.Columns.Count > 0 Then
                Dim renames As New List(Of String)
                For i = 0 To tr.Columns.Count - 1
                    Dim nm = d.Columns(i).Value
                    renames.Add(QN(tr.Columns(i).SqlName) & " AS " & QN(nm))
                    src.Columns.Add(New OutColumn(nm, tr.Columns(i).Type))
                Next
                sqlText = "SELECT " & String.Join(", ", renames) & " FROM (" & sqlText & ")"
            Else
                For Each c In tr.Columns
                    If c.Name = "" Then Throw New TSqlError(8155, "No column name was specified for column " & (tr.Columns.IndexOf(c) + 1) & " of '" & d.Alias.Value & "'.")
                    src.Columns.Add(New OutColumn(c.Name, c.Type, c.SqlName))
                Next
            End If
            sc.Sources.Add(src)
            Return "(" & sqlText & ") AS " & QN(src.Alias)
        End If
        Throw Unsupported("the table source " & r.GetType().Name)
    End Function

    ' ================================================================ boolean expressions

    Public Function Bool(b As BooleanExpression, sc As Scope) As String
        If TypeOf b Is BooleanComparisonExpression Then
            Dim c = DirectCast(b, BooleanComparisonExpression)
            Dim op As String
            Select Case c.ComparisonType
                Case BooleanComparisonType.Equals : op = "="
                Case BooleanComparisonType.NotEqualToBrackets, BooleanComparisonType.NotEqualToExclamation : op = "<>"
                Case BooleanComparisonType.GreaterThan : op = ">"
                Case BooleanComparisonType.LessThan : op = "<"
                Case BooleanComparisonType.GreaterThanOrEqualTo, BooleanComparisonType.NotLessThan : op = ">="
                Case BooleanComparisonType.LessThanOrEqualTo, BooleanComparisonType.NotGreaterThan : op = "<="
                Case Else : Throw Unsupported("the comparison " & c.ComparisonType.ToString())
            End Select
            Return Compare(Expression(c.FirstExpression, sc), op, Expression(c.SecondExpression, sc))
        End If
        If TypeOf b Is BooleanBinaryExpression Then
            Dim bb = DirectCast(b, BooleanBinaryExpression)
            Return "(" & Bool(bb.FirstExpression, sc) & If(bb.BinaryExpressionType = BooleanBinaryExpressionType.And, " AND ", " OR ") & Bool(bb.SecondExpression, sc) & ")"
        End If
        If TypeOf b Is BooleanNotExpression Then Return "(NOT " & Bool(DirectCast(b, BooleanNotExpression).Expression, sc) & ")"
        If TypeOf b Is BooleanParenthesisExpression Then Return "(" & Bool(DirectCast(b, BooleanParenthesisExpression).Expression, sc) & ")"
        If TypeOf b Is BooleanIsNullExpression Then
            Dim n = DirectCast(b, BooleanIsNullExpression)
            Return "(" & Expression(n.Expression, sc).Sql & If(n.IsNot, " IS NOT NULL)", " IS NULL)")
        End If
        If TypeOf b Is ExistsPredicate Then
            Return "EXISTS (" & Query(DirectCast(b, ExistsPredicate).Subquery.QueryExpression, sc).Sql & ")"
        End If
        If TypeOf b Is InPredicate Then
            Dim p = DirectCast(b, InPredicate)
            Dim left = Expression(p.Expression, sc)
            Dim items As String
            Dim rightType As SqlType = Nothing
            If p.Subquery IsNot Nothing Then
                Dim tq = Query(p.Subquery.QueryExpression, sc)
                If tq.Columns.Count <> 1 Then Throw New TSqlError(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
                items = tq.Sql
                rightType = tq.Columns(0).Type
                ' As in Compare, a number against strings compares as numbers (int outranks char).
                If left.Type IsNot Nothing AndAlso left.Type.IsNumeric AndAlso rightType IsNot Nothing AndAlso rightType.IsString Then
                    items = "SELECT tsql_tonum(" & QN(tq.Columns(0).SqlName) & ") FROM (" & items & ")"
                    rightType = New SqlType("float")
                End If
            Else
                Dim vals As New List(Of String)
                For Each v In p.Values
                    Dim e = Expression(v, sc)
                    If left.Type IsNot Nothing AndAlso left.Type.IsDate Then e = AsDate(e)
                    vals.Add(e.Sql)
                    If rightType Is Nothing Then rightType = e.Type
                Next
                items = String.Join(", ", vals)
            End If
            Dim l = left.Sql
            If NeedsCollation(left.Type, rightType) Then l = "(" & l & " COLLATE " & CollationFor(left.Collation) & ")"
            Return "(" & l & If(p.NotDefined, " NOT IN (", " IN (") & items & "))"
        End If
        If TypeOf b Is LikePredicate Then
            Dim p = DirectCast(b, LikePredicate)
            Dim a = Expression(p.FirstExpression, sc), pat = Expression(p.SecondExpression, sc)
            Dim likeCall = "tsql_like(" & a.Sql & ", " & pat.Sql & If(p.EscapeExpression IsNot Nothing, ", " & Expression(p.EscapeExpression, sc).Sql, "") & ")"
            Return "(" & likeCall & If(p.NotDefined, " = 0)", " = 1)")
        End If
        If TypeOf b Is BooleanTernaryExpression Then
            Dim t = DirectCast(b, BooleanTernaryExpression)
            Dim a = Expression(t.FirstExpression, sc), lo = Expression(t.SecondExpression, sc), hi = Expression(t.ThirdExpression, sc)
            Dim notPart = If(t.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, "NOT ", "")
            Return "(" & notPart & "(" & Compare(a, ">=", lo) & " AND " & Compare(a, "<=", hi) & "))"
        End If
        Throw Unsupported("the condition " & b.GetType().Name)
    End Function

    Private Shared Function NeedsCollation(a As SqlType, b As SqlType) As Boolean
        If a IsNot Nothing AndAlso (a.IsNumeric OrElse a.IsDate OrElse a.IsBinary) Then Return False
        If b IsNot Nothing AndAlso (b.IsNumeric OrElse b.IsDate OrElse b.IsBinary) Then Return False
        Return True
    End Function

    ''' <summary>A date operand: string literals become ISO text now, other strings at run time.</summary>
    Private Function AsDate(e As Expr) As Expr
        If e.Type IsNot Nothing AndAlso e.Type.IsDate Then Return e
        If e.IsNullLiteral Then Return e
        If e.LiteralText IsNot Nothing Then Return New Expr("'" & FormatDate(ToDate(e.LiteralText)) & "'", New SqlType("datetime"))
        Return New Expr("tsql_todate(" & e.Sql & ")", New SqlType("datetime"))
    End Function

    Public Function Compare(a As Expr, op As String, b As Expr) As String
        If a.Type IsNot Nothing AndAlso a.Type.IsDate Then b = AsDate(b)
        If b.Type IsNot Nothing AndAlso b.Type.IsDate Then a = AsDate(a)
        If a.Type IsNot Nothing AndAlso a.Type.IsNumeric AndAlso b.Type IsNot Nothing AndAlso b.Type.IsString Then b = New Expr("tsql_tonum(" & b.Sql & ")", New SqlType("float"))
        If b.Type IsNot Nothing AndAlso b.Type.IsNumeric AndAlso a.Type IsNot Nothing AndAlso a.Type.IsString Then a = New Expr("tsql_tonum(" & a.Sql & ")", New SqlType("float"))
        Dim l = a.Sql
        If NeedsCollation(a.Type, b.Type) Then l = "(" & l & " COLLATE " & CollationFor(If(a.Collation, b.Collation)) & ")"
        Return "(" & l & " " & op & " " & b.Sql & ")"
    End Function

    ' ================================================================ scalar expressions

    Public Function Expression(e As ScalarExpression, sc As Scope) As Expr
        Dim r = Expression0(e, sc)
        Dim pe = TryCast(e, PrimaryExpression)
        If pe IsNot Nothing AndAlso pe.Collation IsNot Nothing Then
            r = New Expr("(" & r.Sql & " COLLATE " & CollationFor(pe.Collation.Value) & ")", r.Type) With {.Collation = pe.Collation.Value, .LiteralText = r.LiteralText}
        End If
        Return r
    End Function

    Private Function Expression0(e As ScalarExpression, sc As Scope) As Expr
        If TypeOf e Is ColumnReferenceExpression Then Return Column(DirectCast(e, ColumnReferenceExpression), sc)
        If TypeOf e Is StringLiteral Then
            Dim sl = DirectCast(e, StringLiteral)
            Return New Expr("'" & sl.Value.Replace("'", "''") & "'", New SqlType(If(sl.IsNational, "nvarchar", "varchar"), Math.Max(1, sl.Value.Length))) With {.LiteralText = sl.Value}
        End If
        If TypeOf e Is IntegerLiteral Then
            Dim v = DirectCast(e, IntegerLiteral).Value
            Dim l As Long
            Long.TryParse(v, l)
            Return New Expr(v, New SqlType(If(l > Integer.MaxValue, "bigint", "int")))
        End If
        If TypeOf e Is NumericLiteral Then
            Dim v = DirectCast(e, NumericLiteral).Value
            Dim digits = v.Replace(".", "").Replace("-", "").Length
            Dim scale = If(v.Contains("."), v.Length - v.IndexOf("."c) - 1, 0)
            Return New Expr(v, New SqlType("numeric", 0, Math.Max(digits, 1), scale))
        End If
        If TypeOf e Is RealLiteral Then Return New Expr(DirectCast(e, RealLiteral).Value, New SqlType("float"))
        If TypeOf e Is MoneyLiteral Then Return New Expr(DirectCast(e, MoneyLiteral).Value.TrimStart("$"c), New SqlType("money"))
        If TypeOf e Is NullLiteral Then Return New Expr("NULL") With {.IsNullLiteral = True}
        If TypeOf e Is BinaryLiteral Then
            Dim v = DirectCast(e, BinaryLiteral).Value
            If v.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then v = v.Substring(2)
            Return New Expr("X'" & v & "'", New SqlType("varbinary", Math.Max(1, v.Length \ 2)))
        End If
        If TypeOf e Is DefaultLiteral Then Throw New TSqlError(102, "Incorrect syntax near the keyword 'DEFAULT'.")
        If TypeOf e Is VariableReference Then
            Dim name = DirectCast(e, VariableReference).Name
            Dim p As ParamValue = Nothing
            If S.Params Is Nothing OrElse Not S.Params.TryGetValue(name, p) Then Throw New TSqlError(137, "Must declare the scalar variable """ & name & """.")
            UsedParams.Add(name)
            Return New Expr(name, p.Type)
        End If
        If TypeOf e Is GlobalVariableExpression Then
            Select Case DirectCast(e, GlobalVariableExpression).Name.ToUpperInvariant()
                ' @@TRANCOUNT and @@ERROR are fixed at 0 in this stub. SQL Server reports the
                ' number of open transactions and the error number of the last statement.
                Case "@@TRANCOUNT", "@@ERROR", "@@NESTLEVEL" : Return New Expr("0", New SqlType("int"))
                Case "@@ROWCOUNT" : Return New Expr(S.LastRowCount.ToString(), New SqlType("int"))
                Case "@@SPID" : Return New Expr(S.Spid.ToString(), New SqlType("smallint"))
                ' @@IDENTITY is always NULL here, whereas SQL Server gives the last identity value
                ' inserted in the session.
                Case "@@IDENTITY" : Return New Expr("NULL", New SqlType("numeric", 0, 38, 0))
                Case "@@VERSION" : Return New Expr("'SQL Server stand-in (TDS 7.4 on SQLite)'", New SqlType("nvarchar", 300))
                Case "@@SERVERNAME" : Return New Expr("'STANDIN'", New SqlType("nvarchar", 128))
                Case Else : Throw Unsupported(DirectCast(e, GlobalVariableExpression).Name)
            End Select
        End If
        If TypeOf e Is ParenthesisExpression Then
            Dim inner = Expression(DirectCast(e, ParenthesisExpression).Expression, sc)
            Return New Expr("(" & inner.Sql & ")", inner.Type) With {.Collation = inner.Collation, .LiteralText = inner.LiteralText, .IsNullLiteral = inner.IsNullLiteral}
        End If
        If TypeOf e Is UnaryExpression Then
            Dim u = DirectCast(e, UnaryExpression)
            Dim inner = Expression(u.Expression, sc)
            Select Case u.UnaryExpressionType
                Case UnaryExpressionType.Negative : Return New Expr("(-" & inner.Sql & ")", inner.Type)
                Case UnaryExpressionType.Positive : Return inner
                Case Else : Return New Expr("(~" & inner.Sql & ")", inner.Type)
            End Select
        End If
        If TypeOf e Is BinaryExpression Then Return Binary(DirectCast(e, BinaryExpression), sc)
        If TypeOf e Is FunctionCall Then Return Func(DirectCast(e, FunctionCall), sc)
        If TypeOf e Is LeftFunctionCall Then
            Dim ps = DirectCast(e, LeftFunctionCall).Parameters
            Return LeftRight("tsql_left", ps, sc)
        End If
        If TypeOf e Is RightFunctionCall Then
            Dim ps = DirectCast(e, RightFunctionCall).Parameters
            Return LeftRight("tsql_right", ps, sc)
        End If
        If TypeOf e Is CastCall Then
            Dim c = DirectCast(e, CastCall)
            Return ConvertTo(Expression(c.Parameter, sc), SqlType.ForCast(c.DataType))
        End If
        If TypeOf e Is ConvertCall Then
            Dim c = DirectCast(e, ConvertCall)
            ' Any style argument raises error 40000 here; SQL Server uses the style to choose date
            ' and number formats.
            If c.Style IsNot Nothing Then Throw Unsupported("CONVERT with a style")
            Return ConvertTo(Expression(c.Parameter, sc), SqlType.ForCast(c.DataType))
        End If
        If TypeOf e Is CoalesceExpression Then
            Dim items = DirectCast(e, CoalesceExpression).Expressions.Select(Function(x) Expression(x, sc)).ToList()
            Return New Expr("coalesce(" & String.Join(", ", items.Select(Function(x) x.Sql)) & ")", CommonType(items))
        End If
        If TypeOf e Is NullIfExpression Then
            Dim ni = DirectCast(e, NullIfExpression)
            Dim a = Expression(ni.FirstExpression, sc), b = Expression(ni.SecondExpression, sc)
            Return New Expr("CASE WHEN " & Compare(a, "=", b) & " THEN NULL ELSE " & a.Sql & " END", a.Type)
        End If
        If TypeOf e Is IIfCall Then
            Dim ic = DirectCast(e, IIfCall)
            Dim a = Expression(ic.ThenExpression, sc), b = Expression(ic.ElseExpression, sc)
            Return New Expr("CASE WHEN " & Bool(ic.Predicate, sc) & " THEN " & a.Sql & " ELSE " & b.Sql & " END", CommonType({a, b}))
        End If
        If TypeOf e Is SearchedCaseExpression Then
            Dim ce = DirectCast(e, SearchedCaseExpression)
            Dim sb As New StringBuilder("CASE")
            Dim results As New List(Of Expr)
            For Each w In ce.WhenClauses
                Dim th = Expression(w.ThenExpression, sc)
                results.Add(th)
                sb.Append(" WHEN " & Bool(w.WhenExpression, sc) & " THEN " & th.Sql)
            Next
            If ce.ElseExpression IsNot Nothing Then
                Dim el = Expression(ce.ElseExpression, sc)
                results.Add(el)
                sb.Append(" ELSE " & el.Sql)
            End If
            sb.Append(" END")
            Return New Expr(sb.ToString(), CommonType(results))
        End If
        If TypeOf e Is SimpleCaseExpression Then
            Dim ce = DirectCast(e, SimpleCaseExpression)
            Dim input = Expression(ce.InputExpression, sc)
            Dim sb As New StringBuilder("CASE")
            Dim results As New List(Of Expr)
            For Each w In ce.WhenClauses
                Dim th = Expression(w.ThenExpression, sc)
                results.Add(th)
                sb.Append(" WHEN " & Compare(input, "=", Expression(w.WhenExpression, sc)) & " THEN " & th.Sql)
            Next
            If ce.ElseExpression IsNot Nothing Then
                Dim el = Expression(ce.ElseExpression, sc)
                results.Add(el)
                sb.Append(" ELSE " & el.Sql)
            End If
            sb.Append(" END")
            Return New Expr(sb.ToString(), CommonType(results))
        End If
        If TypeOf e Is ScalarSubquery Then
            Dim tq = Query(DirectCast(e, ScalarSubquery).QueryExpression, sc)
            If tq.Columns.Count <> 1 Then Throw New TSqlError(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
            Return New Expr("(" & tq.Sql & ")", tq.Columns(0).Type)
        End If
        If TypeOf e Is ParameterlessCall Then
            Select Case DirectCast(e, ParameterlessCall).ParameterlessCallType
                Case ParameterlessCallType.CurrentTimestamp : Return New Expr("tsql_getdate()", New SqlType("datetime"))
                ' Every parameterless call other than CURRENT_TIMESTAMP yields the fixed text
                ' 'dbo' in this stub. That covers CURRENT_USER, SESSION_USER, SYSTEM_USER and
                ' USER, where SQL Server returns the actual user or login name.
                Case Else : Return New Expr("'dbo'", New SqlType("nvarchar", 128))
            End Select
        End If
        Throw Unsupported("the expression " & e.GetType().Name)
    End Function

    Private Function Column(c As ColumnReferenceExpression, sc As Scope) As Expr
        If c.ColumnType = ColumnType.Wildcard Then Throw New TSqlError(102, "Incorrect syntax near '*'.")
        If c.MultiPartIdentifier Is Nothing Then Throw Unsupported("the column " & c.ColumnType.ToString())
        Dim ids = c.MultiPartIdentifier.Identifiers
        Dim colName = ids.Last().Value
        Dim qual As String = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        Dim s = sc
        Dim qualifierSeen = False
        While s IsNot Nothing
            Dim found As Source = Nothing
            Dim foundCol As OutColumn = Nothing
            Dim count = 0
            For Each src In s.Sources
                If qual IsNot Nothing Then
                    If Not String.Equals(src.Alias, qual, StringComparison.OrdinalIgnoreCase) AndAlso
                       Not (String.Equals(src.BaseName, qual, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(src.Alias, src.BaseName, StringComparison.OrdinalIgnoreCase)) Then Continue For
                    qualifierSeen = True
                End If
                Dim col = src.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, colName, StringComparison.OrdinalIgnoreCase))
                If col IsNot Nothing Then
                    count += 1
                    If found Is Nothing Then found = src : foundCol = col
                End If
            Next
            If count > 1 AndAlso qual Is Nothing Then Throw New TSqlError(209, "Ambiguous column name '" & colName & "'.")
            If found IsNot Nothing Then
                Dim tc = If(found.Table Is Nothing, Nothing, found.Table.FindColumn(colName))
                Return New Expr(QN(found.Alias) & "." & QN(foundCol.SqlName), foundCol.Type) With {.IsColumn = True, .Collation = If(tc Is Nothing, Nothing, tc.Collation)}
            End If
            If qualifierSeen Then Exit While
            s = s.Parent
        End While
        If qual IsNot Nothing AndAlso Not qualifierSeen Then Throw New TSqlError(4104, "The multi-part identifier """ & WrittenName(c.MultiPartIdentifier) & """ could not be bound.")
        Throw New TSqlError(207, "Invalid column name '" & colName & "'.")
    End Function

    Private Shared Function CommonType(items As IEnumerable(Of Expr)) As SqlType
        Dim t As SqlType = Nothing
        For Each i In items
            If i.IsNullLiteral Then Continue For
            If t Is Nothing Then
                t = i.Type
            ElseIf i.Type IsNot Nothing Then
                If t.IsString AndAlso i.Type.IsString Then t = MergeTypes(t, i.Type)
                If t.IsNumeric AndAlso i.Type.IsNumeric Then t = NumericResult(t, i.Type)
            End If
        Next
        Return t
    End Function

    Private Shared ReadOnly NumRank As String() = {"bit", "tinyint", "smallint", "int", "bigint", "smallmoney", "money", "decimal", "numeric", "real", "float"}

    ''' <summary>
    ''' When the higher-ranked type is exact, the result here is always numeric with precision 38
    ''' and the larger of the two scales. SQL Server derives both precision and scale from the
    ''' operands, so numeric(5,2) + numeric(5,2) gives numeric(6,2) there, not numeric(38,2).
    ''' </summary>
    Public Shared Function NumericResult(a As SqlType, b As SqlType) As SqlType
        Dim ra = Array.IndexOf(NumRank, a.Name), rb = Array.IndexOf(NumRank, b.Name)
        Dim hi = If(ra >= rb, a, b)
        If hi.IsExact Then
            Dim sc = Math.Max(If(a.IsExact, a.Scale, 0), If(b.IsExact, b.Scale, 0))
            Return New SqlType("numeric", 0, 38, sc)
        End If
        If hi.Name = "bit" OrElse hi.Name = "tinyint" OrElse hi.Name = "smallint" Then Return New SqlType("int")
        Return hi.Clone()
    End Function

    Private Function Binary(b As BinaryExpression, sc As Scope) As Expr
        Dim a = Expression(b.FirstExpression, sc), c = Expression(b.SecondExpression, sc)
        Dim op As String
        Select Case b.BinaryExpressionType
            Case BinaryExpressionType.Add
                If a.Type IsNot Nothing AndAlso c.Type IsNot Nothing Then
                    If a.Type.IsString AndAlso c.Type.IsString Then
                        Dim t = MergeTypes(a.Type, c.Type).Clone()
                        If t.Name = "char" Then t.Name = "varchar"
                        If t.Name = "nchar" Then t.Name = "nvarchar"
                        ' The length cap is 8000 even when the result is nvarchar. SQL Server caps
                        ' non-max nvarchar at 4000 characters.
                        If Not a.Type.IsMax AndAlso Not c.Type.IsMax Then t.Length = Math.Min(8000, a.Type.Length + c.Type.Length)
                        Return New Expr("(" & a.Sql & " || " & c.Sql & ")", t)
                    End If
                    If a.Type.IsNumeric AndAlso c.Type.IsNumeric Then Return New Expr("(" & a.Sql & " + " & c.Sql & ")", NumericResult(a.Type, c.Type))
                End If
                Dim rt As SqlType = Nothing
                If a.Type IsNot Nothing AndAlso a.Type.IsNumeric Then rt = a.Type
                If c.Type IsNot Nothing AndAlso c.Type.IsNumeric Then rt = c.Type
                If rt Is Nothing AndAlso ((a.Type IsNot Nothing AndAlso a.Type.IsString) OrElse (c.Type IsNot Nothing AndAlso c.Type.IsString)) AndAlso
                   (a.Type Is Nothing OrElse a.Type.IsString) AndAlso (c.Type Is Nothing OrElse c.Type.IsString) Then rt = New SqlType("varchar", 8000)
                Return New Expr("tsql_add(" & a.Sql & ", " & c.Sql & ")", rt)
            Case BinaryExpressionType.Subtract : op = "-"
            Case BinaryExpressionType.Multiply : op = "*"
            Case BinaryExpressionType.Divide : op = "/"
            Case BinaryExpressionType.Modulo : op = "%"
            Case BinaryExpressionType.BitwiseAnd : op = "&"
            Case BinaryExpressionType.BitwiseOr : op = "|"
            Case Else : Throw Unsupported("the operator " & b.BinaryExpressionType.ToString())
        End Select
        Dim ta = If(a.Type IsNot Nothing AndAlso a.Type.IsString, Nothing, a.Type)
        Dim tc = If(c.Type IsNot Nothing AndAlso c.Type.IsString, Nothing, c.Type)
        Dim sqlA = If(a.Type IsNot Nothing AndAlso a.Type.IsString, "tsql_tonum(" & a.Sql & ")", a.Sql)
        Dim sqlC = If(c.Type IsNot Nothing AndAlso c.Type.IsString, "tsql_tonum(" & c.Sql & ")", c.Sql)
        Dim rtype As SqlType = Nothing
        If ta IsNot Nothing AndAlso tc IsNot Nothing AndAlso ta.IsNumeric AndAlso tc.IsNumeric Then rtype = NumericResult(ta, tc) Else rtype = If(ta, tc)
        Return New Expr("(" & sqlA & " " & op & " " & sqlC & ")", rtype)
    End Function

    Private Function LeftRight(fn As String, ps As IList(Of ScalarExpression), sc As Scope) As Expr
        If ps.Count <> 2 Then Throw New TSqlError(174, "The " & fn.Substring(5) & " function requires 2 argument(s).")
        Dim a = Expression(ps(0), sc), n = Expression(ps(1), sc)
        Return New Expr(fn & "(" & a.Sql & ", " & n.Sql & ")", VarcharOf(a.Type))
    End Function

    Private Shared Function VarcharOf(t As SqlType) As SqlType
        If t Is Nothing Then Return New SqlType("varchar", 8000)
        If t.IsString Then
            Dim r = t.Clone()
            If r.Name = "char" Then r.Name = "varchar"
            If r.Name = "nchar" Then r.Name = "nvarchar"
            If r.Name = "text" Then r.Name = "varchar" : r.Length = 8000
            If r.Name = "ntext" Then r.Name = "nvarchar" : r.Length = 4000
            Return r
        End If
        Return New SqlType("varchar", 30)
    End Function

    Private Function ConvertTo(x As Expr, t As SqlType) As Expr
        Dim src = If(x.Type Is Nothing, "NULL", "'" & x.Type.Declaration() & "'")
        Return New Expr("tsql_convert(" & x.Sql & ", '" & t.Declaration() & "', " & src & ")", t)
    End Function

    Private Function Args(fc As FunctionCall, sc As Scope) As List(Of Expr)
        Return fc.Parameters.Select(Function(p) Expression(p, sc)).ToList()
    End Function

    Private Shared Sub Need(fc As FunctionCall, n As Integer, Optional max As Integer = -1)
        If max < 0 Then max = n
        If fc.Parameters.Count < n OrElse fc.Parameters.Count > max Then
            Throw New TSqlError(174, "The " & fc.FunctionName.Value & " function requires " & n & " argument(s).")
        End If
    End Sub

    Private Function Func(fc As FunctionCall, sc As Scope) As Expr
        If fc.CallTarget IsNot Nothing Then Throw Unsupported("the function call " & fc.FunctionName.Value & " on a target")
        Dim name = fc.FunctionName.Value.ToLowerInvariant()
        If fc.OverClause IsNot Nothing Then Return Window(fc, sc)
        Select Case name
            Case "count", "count_big", "sum", "avg", "min", "max"
                Return Aggregate(fc, name, sc)
            Case "rtrim", "ltrim", "trim", "upper", "lower"
                Need(fc, 1)
                Dim a = Expression(fc.Parameters(0), sc)
                Return New Expr("tsql_" & name & "(" & a.Sql & ")", VarcharOf(a.Type))
            Case "len"
                Need(fc, 1)
                Return New Expr("tsql_len(" & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType("int"))
            Case "datalength"
                Need(fc, 1)
                Dim a = Expression(fc.Parameters(0), sc)
                Return New Expr(If(a.Type IsNot Nothing AndAlso a.Type.IsUnicode, "2*length(" & a.Sql & ")", "length(CAST(" & a.Sql & " AS BLOB))"), New SqlType("int"))
            Case "left", "right"
                Return LeftRight("tsql_" & name, fc.Parameters, sc)
            Case "substring"
                Need(fc, 3)
                Dim a = Args(fc, sc)
                Return New Expr("tsql_substring(" & a(0).Sql & ", " & a(1).Sql & ", " & a(2).Sql & ")", VarcharOf(a(0).Type))
            Case "charindex"
                Need(fc, 2, 3)
                Return New Expr("tsql_charindex(" & String.Join(", ", Args(fc, sc).Select(Function(x) x.Sql)) & ")", New SqlType("int"))
            Case "replace"
                Need(fc, 3)
                Dim a = Args(fc, sc)
                Return New Expr("tsql_replace(" & a(0).Sql & ", " & a(1).Sql & ", " & a(2).Sql & ")", New SqlType(If(a(0).Type IsNot Nothing AndAlso a(0).Type.IsUnicode, "nvarchar", "varchar"), 8000))
            Case "str"
                Need(fc, 1, 3)
                Dim a = Args(fc, sc)
                Dim len = 10
                If fc.Parameters.Count > 1 AndAlso TypeOf fc.Parameters(1) Is IntegerLiteral Then len = CInt(DirectCast(fc.Parameters(1), IntegerLiteral).Value)
                Return New Expr("tsql_str(" & String.Join(", ", a.Select(Function(x) x.Sql)) & ")", New SqlType("varchar", len))
            Case "ascii", "unicode"
                Need(fc, 1)
                Return New Expr(If(name = "ascii", "tsql_ascii(", "unicode(") & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType("int"))
            Case "char", "nchar"
                Need(fc, 1)
                Return New Expr("tsql_" & name & "(" & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType(name, 1))
            Case "space"
                Need(fc, 1)
                Return New Expr("substr(printf('%8000s', ''), 1, " & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType("varchar", 8000))
            Case "replicate"
                Need(fc, 2)
                Dim a = Args(fc, sc)
                ' Only 8000 spaces are generated, so the repeat count is capped at 8000, and the
                ' declared type is always varchar(8000). SQL Server keeps the input string's type,
                ' so an nvarchar argument gives nvarchar there.
                Return New Expr("replace(substr(printf('%8000s', ''), 1, " & a(1).Sql & "), ' ', " & a(0).Sql & ")", New SqlType("varchar", 8000))
            Case "isnull"
                Need(fc, 2)
                Dim a = Args(fc, sc)
                Return New Expr("ifnull(" & a(0).Sql & ", " & a(1).Sql & ")", If(a(0).Type, a(1).Type))
            Case "coalesce"
                Dim a = Args(fc, sc)
                Return New Expr("coalesce(" & String.Join(", ", a.Select(Function(x) x.Sql)) & ")", CommonType(a))
            ' GETUTCDATE and SYSDATETIME share GETDATE's function and datetime type here. In SQL
            ' Server, GETUTCDATE returns UTC time and SYSDATETIME returns a datetime2(7).
            Case "getdate", "sysdatetime", "current_timestamp", "getutcdate"
                Need(fc, 0)
                Return New Expr("tsql_getdate()", New SqlType("datetime"))
            Case "year", "month", "day"
                Need(fc, 1)
                Return New Expr("tsql_datepart('" & name & "', " & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType("int"))
            Case "datepart"
                Need(fc, 2)
                Dim part = TryCast(fc.Parameters(0), ColumnReferenceExpression)
                If part Is Nothing Then Throw Unsupported("DATEPART with that first argument")
                Return New Expr("tsql_datepart('" & part.MultiPartIdentifier.Identifiers.Last().Value & "', " & Expression(fc.Parameters(1), sc).Sql & ")", New SqlType("int"))
            Case "isnumeric"
                Need(fc, 1)
                Return New Expr("tsql_isnumeric(" & Expression(fc.Parameters(0), sc).Sql & ")", New SqlType("int"))
            Case "abs"
                Need(fc, 1)
                Dim a = Expression(fc.Parameters(0), sc)
                If a.Type IsNot Nothing AndAlso a.Type.IsString Then Return New Expr("abs(tsql_tonum(" & a.Sql & "))", New SqlType("float"))
                Return New Expr("abs(" & a.Sql & ")", a.Type)
            Case "round"
                Need(fc, 2, 3)
                Dim a = Args(fc, sc)
                Return New Expr("tsql_round(" & String.Join(", ", a.Select(Function(x) x.Sql)) & ")", a(0).Type)
            Case "floor", "ceiling"
                Need(fc, 1)
                Dim a = Expression(fc.Parameters(0), sc)
                Return New Expr("tsql_" & name & "(" & a.Sql & ")", a.Type)
            Case "concat"
                ' The declared type is always varchar(8000) here. SQL Server returns nvarchar when
                ' any argument is nvarchar, and a max type when any argument is max.
                Return New Expr("tsql_concat(" & String.Join(", ", Args(fc, sc).Select(Function(x) x.Sql)) & ")", New SqlType("varchar", 8000))
            Case "newid"
                Return New Expr("tsql_newid()", New SqlType("uniqueidentifier"))
            Case "datediff"
                Need(fc, 3)
                Dim part = TryCast(fc.Parameters(0), ColumnReferenceExpression)
                ' Only day, dd and d are accepted; SQL Server's DATEDIFF also counts years,
                ' months, hours, minutes and the other date parts.
                If part Is Nothing OrElse Not {"day", "dd", "d"}.Contains(part.MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant()) Then Throw Unsupported("DATEDIFF other than by day")
                Return New Expr("tsql_datediff_day(" & AsDate(Expression(fc.Parameters(1), sc)).Sql & ", " & AsDate(Expression(fc.Parameters(2), sc)).Sql & ")", New SqlType("int"))
            Case "object_id"
                ' A second argument (the object type) is accepted but never read here, while SQL
                ' Server uses it to filter by object type.
                Need(fc, 1, 2)
                Dim lit = TryCast(fc.Parameters(0), StringLiteral)
                ' OBJECT_ID of a variable or other expression raises error 40000 here; SQL Server
                ' evaluates the expression.
                If lit Is Nothing Then Throw Unsupported("OBJECT_ID of an expression")
                Dim id = ObjectId(lit.Value)
                Return New Expr(If(id.HasValue, id.Value.ToString(), "NULL"), New SqlType("int"))
            Case "db_name"
                Return New Expr("'" & S.CurrentDb.Replace("'", "''") & "'", New SqlType("nvarchar", 128))
            ' These always return 'dbo' here instead of the current user or login name that SQL
            ' Server gives.
            Case "user_name", "suser_sname", "suser_name", "system_user"
                Return New Expr("'dbo'", New SqlType("nvarchar", 128))
            Case Else
                ' Any built-in not listed above gets error 195 in this stub, e.g. DATEADD, which
                ' SQL Server recognizes.
                Throw New TSqlError(195, "'" & fc.FunctionName.Value & "' is not a recognized built-in function name.")
        End Select
    End Function

    Private Function Aggregate(fc As FunctionCall, name As String, sc As Scope) As Expr
        Dim distinct = If(fc.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "")
        If name = "count" OrElse name = "count_big" Then
            Dim rt = New SqlType(If(name = "count", "int", "bigint"))
            If fc.Parameters.Count = 1 AndAlso TypeOf fc.Parameters(0) Is ColumnReferenceExpression AndAlso DirectCast(fc.Parameters(0), ColumnReferenceExpression).ColumnType = ColumnType.Wildcard Then
                Return New Expr("count(*)", rt)
            End If
            Need(fc, 1)
            Dim a0 = Expression(fc.Parameters(0), sc)
            Dim inner = a0.Sql
            If distinct <> "" AndAlso NeedsCollation(a0.Type, Nothing) Then inner = inner & " COLLATE TSQL_CI_AS"
            Return New Expr("count(" & distinct & inner & ")", rt)
        End If
        Need(fc, 1)
        Dim a = Expression(fc.Parameters(0), sc)
        Select Case name
            Case "sum"
                Dim t = If(a.Type Is Nothing, Nothing, If(a.Type.IsExact, New SqlType("numeric", 0, 38, a.Type.Scale), If(a.Type.IsInteger, New SqlType(If(a.Type.Name = "bigint", "bigint", "int")), a.Type)))
                Dim sx = If(a.Type IsNot Nothing AndAlso a.Type.IsString, "tsql_tonum(" & a.Sql & ")", a.Sql)
                Return New Expr("sum(" & distinct & sx & ")", t)
            Case "avg"
                If a.Type IsNot Nothing AndAlso a.Type.IsInteger Then Return New Expr("CAST(avg(" & distinct & a.Sql & ") AS INTEGER)", New SqlType("int"))
                ' For an exact argument the scale is fixed at 6 here. SQL Server's AVG over
                ' decimal(p,s) uses the larger of 6 and s, so decimal(10,8) keeps scale 8 there.
                Return New Expr("avg(" & distinct & a.Sql & ")", If(a.Type IsNot Nothing AndAlso a.Type.IsExact, New SqlType("numeric", 0, 38, 6), a.Type))
            Case Else
                Dim inner = a.Sql
                If a.Type IsNot Nothing AndAlso a.Type.IsString AndAlso Not a.IsColumn Then inner = inner & " COLLATE TSQL_CI_AS"
                Return New Expr(name & "(" & inner & ")", a.Type)
        End Select
    End Function

    Private Function Window(fc As FunctionCall, sc As Scope) As Expr
        Dim name = fc.FunctionName.Value.ToLowerInvariant()
        Dim ov = fc.OverClause
        Dim parts As New List(Of String)
        If ov.Partitions IsNot Nothing AndAlso ov.Partitions.Count > 0 Then
            parts.Add("PARTITION BY " & String.Join(", ", ov.Partitions.Select(Function(p) Expression(p, sc).Sql)))
        End If
        If ov.OrderByClause IsNot Nothing Then parts.Add(OrderBy(ov.OrderByClause, sc, New List(Of OutColumn)).Trim())
        If ov.WindowFrameClause IsNot Nothing Then Throw Unsupported("window frames (ROWS/RANGE)")
        Dim overSql = " OVER (" & String.Join(" ", parts) & ")"
        Select Case name
            Case "row_number", "rank", "dense_rank"
                Return New Expr(name & "()" & overSql, New SqlType("bigint"))
            Case "count", "sum", "min", "max", "avg"
                Dim agg = Aggregate(fc, name, sc)
                Return New Expr(agg.Sql & overSql, agg.Type)
            Case Else
                Throw Unsupported("the window function " & fc.FunctionName.Value)
        End Select
    End Function

    ''' <summary>OBJECT_ID('[db].[dbo].[name]'): a table or a key constraint, resolved in the current database unless named.</summary>
    Public Function ObjectId(written As String) As Integer?
        Dim parts = SplitName(written)
        If parts.Count = 0 Then Return Nothing
        Dim baseName = parts.Last()
        Dim dbName = If(parts.Count >= 3 AndAlso parts(parts.Count - 3) <> "", parts(parts.Count - 3), S.CurrentDb)
        If baseName.StartsWith("#") Then Return Nothing
        Dim db As DatabaseInfo = Nothing
        If Not S.Store.Databases.TryGetValue(dbName, db) Then Return Nothing
        Dim t As TableInfo = Nothing
        If db.Tables.TryGetValue(baseName, t) Then Return t.Id
        ' Only tables and PRIMARY KEY or UNIQUE constraints are found here. SQL Server's OBJECT_ID
        ' also finds views, procedures, functions and other kinds of constraints.
        Dim ix = db.Indexes.FirstOrDefault(Function(i) (i.Kind = "PK" OrElse i.Kind = "UQ") AndAlso String.Equals(i.Name, baseName, StringComparison.OrdinalIgnoreCase))
        If ix IsNot Nothing Then Return ix.Id
        Return Nothing
    End Function

    ''' <summary>Splits a written name like [a].dbo.[b c] into its parts, brackets and quotes removed.</summary>
    Public Shared Function SplitName(written As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim sb As New StringBuilder
        Dim i = 0
        Dim s = written.Trim()
        While i < s.Length
            Dim ch = s(i)
            If ch = "["c Then
                Dim j = s.IndexOf("]"c, i + 1)
                If j < 0 Then j = s.Length
                sb.Append(s.Substring(i + 1, j - i - 1))
                i = j + 1
            ElseIf ch = """"c Then
                Dim j = s.IndexOf(""""c, i + 1)
                If j < 0 Then j = s.Length
                sb.Append(s.Substring(i + 1, j - i - 1))
                i = j + 1
            ElseIf ch = "."c Then
                parts.Add(sb.ToString()) : sb.Clear() : i += 1
            Else
                sb.Append(ch) : i += 1
            End If
        End While
        parts.Add(sb.ToString())
        Return parts
    End Function
End Class
