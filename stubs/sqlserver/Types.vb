' Stand-in for SQL Server (stubs/sqlserver): the declared SQL Server types and the catalog records
' (tables, columns, keys, indexes) that the stand-in keeps next to the SQLite data.

Imports System.Globalization

''' <summary>A declared SQL Server type: name, length (characters, -1 for max), precision and scale.</summary>
Public Class SqlType
    Public Name As String = "nvarchar"
    Public Length As Integer = 4000
    Public Precision As Integer
    Public Scale As Integer

    Public Sub New()
    End Sub

    Public Sub New(name As String, Optional length As Integer = 0, Optional precision As Integer = 0, Optional scale As Integer = 0)
        Me.Name = name.ToLowerInvariant()
        Me.Length = length
        Me.Precision = precision
        Me.Scale = scale
        Normalise()
    End Sub

    Private Sub Normalise()
        Select Case Name
            Case "integer" : Name = "int"
            Case "character" : Name = "char"
            Case "double precision" : Name = "float"
            Case "sysname" : Name = "nvarchar" : Length = 128
            Case "timestamp", "rowversion" : Name = "binary" : Length = 8
        End Select
        Select Case Name
            Case "decimal", "numeric"
                If Precision = 0 Then Precision = 18
            Case "money" : Precision = 19 : Scale = 4
            Case "smallmoney" : Precision = 10 : Scale = 4
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                If Length = 0 Then Length = 1
            Case "text", "ntext", "image"
                Length = -1
        End Select
    End Sub

    Public Function Clone() As SqlType
        Return New SqlType(Name, Length, Precision, Scale)
    End Function

    Public ReadOnly Property IsString As Boolean
        Get
            Return Name = "char" OrElse Name = "varchar" OrElse Name = "nchar" OrElse Name = "nvarchar" OrElse Name = "text" OrElse Name = "ntext" OrElse Name = "uniqueidentifier" OrElse Name = "xml"
        End Get
    End Property

    Public ReadOnly Property IsUnicode As Boolean
        Get
            Return Name = "nchar" OrElse Name = "nvarchar" OrElse Name = "ntext" OrElse Name = "xml"
        End Get
    End Property

    Public ReadOnly Property IsFixedChar As Boolean
        Get
            Return Name = "char" OrElse Name = "nchar"
        End Get
    End Property

    Public ReadOnly Property IsInteger As Boolean
        Get
            Return Name = "int" OrElse Name = "bigint" OrElse Name = "smallint" OrElse Name = "tinyint" OrElse Name = "bit"
        End Get
    End Property

    Public ReadOnly Property IsExact As Boolean
        Get
            Return Name = "decimal" OrElse Name = "numeric" OrElse Name = "money" OrElse Name = "smallmoney"
        End Get
    End Property

    Public ReadOnly Property IsNumeric As Boolean
        Get
            Return IsInteger OrElse IsExact OrElse Name = "float" OrElse Name = "real"
        End Get
    End Property

    Public ReadOnly Property IsDate As Boolean
        Get
            Return Name = "datetime" OrElse Name = "smalldatetime" OrElse Name = "date" OrElse Name = "datetime2" OrElse Name = "datetimeoffset" OrElse Name = "time"
        End Get
    End Property

    Public ReadOnly Property IsBinary As Boolean
        Get
            Return Name = "binary" OrElse Name = "varbinary" OrElse Name = "image"
        End Get
    End Property

    ''' <summary>True for the large types sent as (max) values: text, ntext, image, varchar(max)...</summary>
    Public ReadOnly Property IsMax As Boolean
        Get
            Return Length = -1
        End Get
    End Property

    ''' <summary>SQLite column type giving the storage affinity.</summary>
    Public Function Affinity() As String
        If IsInteger Then Return "INTEGER"
        If IsNumeric Then Return "REAL"
        If IsBinary Then Return "BLOB"
        Return "TEXT"
    End Function

    ''' <summary>The type as T-SQL writes it, e.g. char(10), varchar(max), decimal(15,6).</summary>
    Public Function Declaration() As String
        Select Case Name
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                Return Name & "(" & If(Length = -1, "max", Length.ToString()) & ")"
            Case "decimal", "numeric"
                Return Name & "(" & Precision & "," & Scale & ")"
            Case Else
                Return Name
        End Select
    End Function

    Public Overrides Function ToString() As String
        Return Declaration()
    End Function

    ''' <summary>Reads a declaration such as "char(10)", "[varchar](max)", "numeric(15, 6)" or "int".</summary>
    Public Shared Function Parse(decl As String) As SqlType
        Dim s = decl.Replace("[", "").Replace("]", "").Trim().ToLowerInvariant()
        Dim p = s.IndexOf("("c)
        If p < 0 Then Return New SqlType(s)
        Dim name = s.Substring(0, p).Trim()
        Dim args = s.Substring(p + 1).TrimEnd(")"c).Split(","c).Select(Function(a) a.Trim()).ToArray()
        Dim t As New SqlType With {.Name = name}
        Select Case name
            Case "decimal", "numeric"
                Return New SqlType(name, 0, CInt(args(0)), If(args.Length > 1, CInt(args(1)), 0))
            Case "float", "real", "datetime2", "time", "datetimeoffset"
                Return New SqlType(name)
            Case Else
                Return New SqlType(name, If(args(0) = "max", -1, CInt(args(0))))
        End Select
    End Function

    ''' <summary>Turns ScriptDom's data type reference into a declared type.</summary>
    Public Shared Function FromReference(ref As DataTypeReference) As SqlType
        Dim name As String = ref.Name.BaseIdentifier.Value.ToLowerInvariant()
        Dim pars As New List(Of Literal)
        Dim sref = TryCast(ref, ParameterizedDataTypeReference)
        If sref IsNot Nothing Then pars.AddRange(sref.Parameters)
        Dim first As Integer = 0, second As Integer = 0
        Dim isMax As Boolean = False
        If pars.Count > 0 Then
            If TypeOf pars(0) Is MaxLiteral Then isMax = True Else first = CInt(pars(0).Value)
        End If
        If pars.Count > 1 Then second = CInt(pars(1).Value)
        Select Case name
            Case "decimal", "numeric", "dec"
                Return New SqlType(If(name = "dec", "decimal", name), 0, first, second)
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary", "character"
                Return New SqlType(name, If(isMax, -1, If(pars.Count = 0, If(name.StartsWith("var") Or name.StartsWith("nvar"), 1, 1), first)))
            Case "float"
                If pars.Count > 0 AndAlso first <= 24 Then Return New SqlType("real")
                Return New SqlType("float")
            Case "int", "integer", "bigint", "smallint", "tinyint", "bit", "real", "money", "smallmoney", "datetime", "smalldatetime", "date",
                 "datetime2", "time", "datetimeoffset", "text", "ntext", "image", "uniqueidentifier", "sysname", "timestamp", "rowversion", "xml", "sql_variant"
                Return New SqlType(name)
            Case Else
                Throw New TSqlError(2715, "Column, parameter, or variable: Cannot find data type " & name & ".")
        End Select
    End Function

    ''' <summary>Default length that CONVERT/CAST give when the declaration has none: varchar = 30.</summary>
    Public Shared Function ForCast(ref As DataTypeReference) As SqlType
        Dim t = FromReference(ref)
        Dim sref = TryCast(ref, ParameterizedDataTypeReference)
        If t.IsString AndAlso Not t.IsMax AndAlso (sref Is Nothing OrElse sref.Parameters.Count = 0) AndAlso t.Name <> "uniqueidentifier" Then t.Length = 30
        Return t
    End Function
End Class

''' <summary>An error the way SQL Server reports it: number, severity class 16, message.</summary>
Public Class TSqlError
    Inherits Exception
    Public Number As Integer
    Public Severity As Integer = 16
    Public State As Integer = 1
    Public Sub New(number As Integer, message As String, Optional severity As Integer = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Severity = severity
    End Sub
End Class

''' <summary>A column as declared in a CREATE/ALTER TABLE.</summary>
Public Class ColumnInfo
    Public Name As String
    Public Type As SqlType
    Public Nullable As Boolean = True
    Public DefaultSql As String    ' the T-SQL text of the default, e.g. ((0)) or ''
    Public DefaultName As String   ' the name of the default constraint, when one was given
    Public Collation As String     ' explicit COLLATE of the column, or Nothing

    Public Function Clone() As ColumnInfo
        Return New ColumnInfo With {.Name = Name, .Type = Type.Clone(), .Nullable = Nullable, .DefaultSql = DefaultSql, .DefaultName = DefaultName, .Collation = Collation}
    End Function

    ''' <summary>The SQLite collation of a text column (case, accents, trailing blanks as SQL Server).</summary>
    Public Function SqliteCollation() As String
        Return Functions.CollationFor(Collation)
    End Function
End Class

''' <summary>A primary key, unique constraint or index.</summary>
Public Class IndexInfo
    Public Name As String
    Public Table As String
    Public Kind As String   ' PK, UQ or IX
    Public Columns As New List(Of String)
    Public Id As Integer    ' object id (PK/UQ are objects in sysobjects)
    Public IndexId As Integer
    Public IsUnique As Boolean
    Public Clustered As Boolean
End Class

''' <summary>A table of one database, with its declared columns.</summary>
Public Class TableInfo
    Public Db As String
    Public Name As String
    Public Id As Integer
    Public Created As DateTime = DateTime.Now
    Public Columns As New List(Of ColumnInfo)
    ''' <summary>For the catalog views: the SQLite object that holds the rows.</summary>
    Public SqliteName As String
    Public IsVirtual As Boolean

    Public Function FindColumn(name As String) As ColumnInfo
        For Each c In Columns
            If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
        Next
        Return Nothing
    End Function

    Public Function QualifiedSqlite() As String
        Return Q(Db) & "." & Q(If(SqliteName, Name))
    End Function

    Public Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
End Class

''' <summary>The state of one client connection: current database, parameters of the running call.</summary>
Public Class Session
    Public Store As Store
    Public CurrentDb As String
    Public Params As Dictionary(Of String, ParamValue)
    Public LastRowCount As Long
    Public Spid As Integer
    Public FmtOnly As Boolean
End Class
