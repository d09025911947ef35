' Stand-in for SQL Server (stubs/sqlserver): the command line.
'   --listen 127.0.0.1,14330 --data DIR [--seed stubs/sqlserver/seed]   serve TDS on that address
'   --data DIR --exec FILE.sql [--database NAME] [--seed DIR]            run a T-SQL script, no listening
' Each seed file NAME.sql creates database NAME (a SQLite file DIR/NAME.sqlite) when it does not exist yet;
' a seed file that names its databases itself ([COMUNES].[dbo].x) is a script over them, run after.

Imports System.Text.RegularExpressions

Module Program

    Private Function Arg(args As String(), name As String) As String
        Dim i = Array.FindIndex(args, Function(a) a.Equals(name, StringComparison.OrdinalIgnoreCase))
        If i < 0 OrElse i + 1 >= args.Length Then Return Nothing
        Return args(i + 1)
    End Function

    Function Main(args As String()) As Integer
        Dim listen = Arg(args, "--listen")
        Dim data = Arg(args, "--data")
        Dim seed = Arg(args, "--seed")
        Dim exec = Arg(args, "--exec")
        If data Is Nothing OrElse (listen Is Nothing AndAlso exec Is Nothing) Then
            Console.Error.WriteLine("usage: SqlServerStandIn --listen HOST,PORT --data DIR [--seed DIR]" & vbLf &
                                    "       SqlServerStandIn --data DIR --exec FILE.sql [--database NAME] [--seed DIR]")
            Return 2
        End If
        Dim store As New Store(data)
        Dim engine As New Engine(store)
        Dim failures = 0
        ' The server's own database, where a login that names no catalog lands.
        If Not store.Exists("master") Then store.CreateDatabase("master")
        If seed IsNot Nothing Then failures += ApplySeed(engine, seed)
        If exec IsNot Nothing Then
            Dim database = Arg(args, "--database")
            If database Is Nothing Then database = If(store.Exists("COMUNES"), "COMUNES", store.Databases.Keys.FirstOrDefault())
            If database Is Nothing Then
                Console.Error.WriteLine("no database in " & store.DataDir)
                Return 1
            End If
            failures += RunScript(engine, database, File.ReadAllText(exec), True)
            Return If(failures > 0, 1, 0)
        End If
        Dim comma = listen.LastIndexOf(","c)
        If comma < 0 Then comma = listen.LastIndexOf(":"c)
        Call New Tds(engine).Listen(listen.Substring(0, comma), CInt(listen.Substring(comma + 1)))
        Return 0
    End Function

    ''' <summary>
    ''' Creates each database of the seed folder that does not exist yet and runs its script; then, when it
    ''' made one, runs the seed's scripts over the databases they name (as S50_EXTRA.sql), from master.
    ''' </summary>
    Private Function ApplySeed(engine As Engine, seedDir As String) As Integer
        Dim files = Directory.GetFiles(seedDir, "*.sql").OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase).ToList()
        Dim scripts = files.Where(Function(f) Regex.IsMatch(File.ReadAllText(f), "\[[^\]]+\]\.(\[dbo\]|dbo|Information_Schema)\.", RegexOptions.IgnoreCase)).ToList()
        Dim fresh As New List(Of String)
        For Each f In files.Except(scripts)
            Dim name = Path.GetFileNameWithoutExtension(f)
            If Not engine.Store.Exists(name) Then
                engine.Store.CreateDatabase(name)
                fresh.Add(f)
            End If
        Next
        Dim failures = 0
        For Each f In fresh
            failures += RunScript(engine, Path.GetFileNameWithoutExtension(f), File.ReadAllText(f), False)
            Console.WriteLine("seeded " & Path.GetFileNameWithoutExtension(f))
        Next
        If fresh.Count = 0 Then Return failures
        For Each f In scripts
            failures += RunScript(engine, "master", File.ReadAllText(f), False)
            Console.WriteLine("ran " & Path.GetFileName(f))
        Next
        Return failures
    End Function

    ''' <summary>Runs a script (GO separates batches) and prints errors, messages and, if asked, the result sets.</summary>
    Private Function RunScript(engine As Engine, database As String, sql As String, printRows As Boolean) As Integer
        Dim s = engine.OpenSession(database)
        Dim failures = 0
        Try
            For Each o In engine.ExecuteBatch(s, sql)
                For Each m In o.Infos
                    Console.WriteLine(m)
                Next
                If o.Error IsNot Nothing Then
                    Console.Error.WriteLine("Msg " & o.Error.Number & ", Level " & o.Error.Severity & ": " & o.Error.Message)
                    failures += 1
                ElseIf o.Result IsNot Nothing AndAlso printRows Then
                    Console.WriteLine(String.Join(vbTab, o.Result.Columns.Select(Function(c) c.Name)))
                    For Each r In o.Result.Rows
                        Console.WriteLine(String.Join(vbTab, r.Select(Function(v) If(Functions.IsNull(v), "NULL", Functions.ToText(v)))))
                    Next
                    Console.WriteLine("(" & o.Result.Rows.Count & " rows affected)")
                ElseIf o.RowCount >= 0 AndAlso printRows Then
                    Console.WriteLine("(" & o.RowCount & " rows affected)")
                End If
            Next
        Finally
            engine.CloseSession(s)
        End Try
        Return failures
    End Function
End Module
