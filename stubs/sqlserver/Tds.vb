' Stand-in for SQL Server (stubs/sqlserver): the TDS 7.4 protocol on a loopback TCP port. PRELOGIN
' without encryption, LOGIN7 with SQL authentication (any login accepted, the database must exist), SQL
' batches, RPC sp_executesql with parameters, attention, and the bulk load of SqlBulkCopy. Every
' response is built in full before it is sent, so a client that leaves a reader open blocks only itself.

Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Threading

''' <summary>
''' Imitates the server end of SQL Server's TDS protocol. Listen accepts TCP clients and gives each
''' one a TdsConnection on its own background thread. That connection reads whole messages,
''' dispatches them by packet type to the engine, and returns each reply as a token stream built
''' with TokenWriter. TdsReader and TdsTypeInfo decode the parameters and bulk rows that clients
''' send. Unlike SQL Server, it offers no encryption or MARS, checks no password, and runs no stored
''' procedure but sp_executesql.
''' </summary>
Public Class Tds
    ''' <summary>The server collation sent to the client: Latin1 code page 1252, case-insensitive.</summary>
    Public Shared ReadOnly CollationBytes As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly engine As Engine

    Public Sub New(engine As Engine)
        Me.engine = engine
    End Sub

    Public Sub Listen(host As String, port As Integer)
        Dim listener As New TcpListener(IPAddress.Parse(host), port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on " & host & "," & port & ", data in " & engine.Store.DataDir)
        While True
            Dim client = listener.AcceptTcpClient()
            Dim conn As New TdsConnection(engine, client)
            Dim th As New Thread(AddressOf conn.Serve) With {.IsBackground = True}
            th.Start()
        End While
    End Sub
End Class

''' <summary>Builds a TDS token stream (little-endian).</summary>
Public Class TokenWriter
    Public ReadOnly Ms As New MemoryStream
    Public ReadOnly W As New BinaryWriter(Ms)

    Public Sub BVarChar(s As String)
        s = If(s, "")
        W.Write(CByte(s.Length))
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub USVarChar(s As String)
        s = If(s, "")
        W.Write(CUShort(s.Length))
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Byte, status As UShort, curCmd As UShort, count As Long)
        W.Write(token)
        W.Write(status)
        W.Write(curCmd)
        W.Write(CULng(Math.Max(0, count)))
    End Sub

    Public Sub Message(token As Byte, number As Integer, state As Byte, cls As Byte, text As String)
        Dim body As New TokenWriter
        body.W.Write(number)
        body.W.Write(state)
        body.W.Write(cls)
        body.USVarChar(text)
        body.BVarChar("STANDIN")
        body.BVarChar("")
        ' The line number is always 1 in this stub, whereas SQL Server reports the line of the
        ' batch that raised the message.
        body.W.Write(1)
        Dim b = body.Ms.ToArray()
        W.Write(token)
        W.Write(CUShort(b.Length))
        W.Write(b)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Dim body As New TokenWriter
        body.W.Write(type)
        body.BVarChar(newValue)
        body.BVarChar(oldValue)
        Dim b = body.Ms.ToArray()
        W.Write(CByte(&HE3))
        W.Write(CUShort(b.Length))
        W.Write(b)
    End Sub

    Public Function ToArray() As Byte()
        W.Flush()
        Return Ms.ToArray()
    End Function
End Class

Public Class TdsConnection
    Private ReadOnly engine As Engine
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private session As Session
    Private loginDb As String
    Private lastStatus As Byte

    Private Const DONE_MORE As UShort = 1, DONE_ERROR As UShort = 2, DONE_COUNT As UShort = &H10, DONE_ATTN As UShort = &H20

    Public Sub New(engine As Engine, client As TcpClient)
        Me.engine = engine
        Me.client = client
        client.NoDelay = True
        stream = client.GetStream()
    End Sub

    Public Sub Serve()
        Try
            While True
                Dim type As Byte
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit While
                ' Bits 0x08 and 0x10 of the first packet's status ask for a connection reset. This
                ' stub only restores the login database and clears FmtOnly, whereas SQL Server
                ' resets the whole session first, dropping temporary tables and restoring SET
                ' options.
                If (lastStatus And &H18) <> 0 AndAlso session IsNot Nothing Then
                    session.CurrentDb = loginDb
                    session.FmtOnly = False
                End If
                Select Case type
                    Case &H12 : Send(&H4, Prelogin())
                    Case &H10 : Send(&H4, Login(msg))
                    Case &H1 : Send(&H4, Batch(msg))
                    Case &H3 : Send(&H4, Rpc(msg))
                    ' Attention is answered at once with DONE_ATTN. Every earlier reply was
                    ' already sent in full, so nothing is cancelled, unlike SQL Server, which
                    ' stops the running request.
                    Case &H6
                        Dim tw As New TokenWriter
                        tw.Done(&HFD, DONE_ATTN, 0, 0)
                        Send(&H4, tw.ToArray())
                    Case &H7 : Send(&H4, BulkLoad(msg))
                    ' A transaction manager request gets a bare DONE and changes nothing in this
                    ' stub, whereas SQL Server begins, commits or rolls back the transaction the
                    ' request names.
                    Case &HE
                        Dim tw As New TokenWriter
                        tw.Done(&HFD, 0, 0, 0)
                        Send(&H4, tw.ToArray())
                    Case Else
                        Exit While
                End Select
            End While
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("TDS connection ended: " & ex.ToString())
        Finally
            If session IsNot Nothing Then engine.CloseSession(session)
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim r = stream.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        While True
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then
                type = h(0)
                lastStatus = h(1)
                first = False
            End If
            Dim len = (CInt(h(2)) << 8) Or h(3)
            If len < 8 Then Return Nothing
            If len > 8 Then
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (h(1) And 1) = 1 Then Exit While
        End While
        Return ms.ToArray()
    End Function

    Private packetId As Byte = 1

    Private Sub Send(type As Byte, payload As Byte())
        Dim max = packetSize - 8
        Dim off = 0
        Do
            Dim n = Math.Min(max, payload.Length - off)
            Dim last = off + n >= payload.Length
            Dim h(7) As Byte
            h(0) = type
            h(1) = If(last, CByte(1), CByte(0))
            h(2) = CByte(((n + 8) >> 8) And &HFF)
            h(3) = CByte((n + 8) And &HFF)
            h(4) = 0 : h(5) = If(session Is Nothing, CByte(0), CByte(session.Spid And &HFF))
            h(6) = packetId : h(7) = 0
            packetId = CByte((packetId + 1) And &HFF)
            stream.Write(h, 0, 8)
            stream.Write(payload, off, n)
            off += n
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---------------------------------------------------------------- PRELOGIN / LOGIN7

    Private Function Prelogin() As Byte()
        ' options: VERSION (6 bytes), ENCRYPTION = NOT_SUP, INSTOPT, THREADID, MARS = off
        Dim opts As New List(Of Tuple(Of Byte, Byte()))
        opts.Add(Tuple.Create(CByte(0), New Byte() {16, 0, 3, &HE8, 0, 0}))
        ' Encryption is reported as not supported, so the stub never switches to TLS, unlike SQL
        ' Server, which can encrypt the login or the whole connection.
        opts.Add(Tuple.Create(CByte(1), New Byte() {2}))
        opts.Add(Tuple.Create(CByte(2), New Byte() {0}))
        opts.Add(Tuple.Create(CByte(3), New Byte() {}))
        ' MARS is always reported off, while SQL Server grants it when the client asks.
        opts.Add(Tuple.Create(CByte(4), New Byte() {0}))
        Dim headerLen = opts.Count * 5 + 1
        Dim ms As New MemoryStream
        Dim offset = headerLen
        For Each o In opts
            ms.WriteByte(o.Item1)
            ms.WriteByte(CByte(offset >> 8)) : ms.WriteByte(CByte(offset And &HFF))
            ms.WriteByte(CByte(o.Item2.Length >> 8)) : ms.WriteByte(CByte(o.Item2.Length And &HFF))
            offset += o.Item2.Length
        Next
        ms.WriteByte(&HFF)
        For Each o In opts
            ms.Write(o.Item2, 0, o.Item2.Length)
        Next
        Return ms.ToArray()
    End Function

    Private Shared Function LoginString(m As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(m, at)
        Dim len = BitConverter.ToUInt16(m, at + 2)
        If len = 0 OrElse off + len * 2 > m.Length Then Return ""
        Return Encoding.Unicode.GetString(m, off, len * 2)
    End Function

    ''' <summary>
    ''' The user name is read only for the failure message and the password is never read, so any
    ''' credentials are accepted, unlike SQL Server's SQL authentication. Only an error from
    ''' OpenSession makes the login fail.
    ''' </summary>
    Private Function Login(m As Byte()) As Byte()
        Dim tw As New TokenWriter
        Dim requested = BitConverter.ToInt32(m, 8)
        Dim database = LoginString(m, 68)
        If database = "" Then database = "master"
        Try
            session = engine.OpenSession(database)
        Catch ex As TSqlError
            tw.Message(&HAA, 4060, 1, 11, "Cannot open database """ & database & """ requested by the login. The login failed.")
            tw.Message(&HAA, 18456, 1, 14, "Login failed for user '" & LoginString(m, 40) & "'.")
            tw.Done(&HFD, DONE_ERROR, 0, 0)
            Return tw.ToArray()
        End Try
        loginDb = session.CurrentDb
        tw.EnvChange(1, session.CurrentDb, "master")
        tw.Message(&HAB, 5701, 2, 0, "Changed database context to '" & session.CurrentDb & "'.")
        ' collation
        Dim body As New TokenWriter
        body.W.Write(CByte(7))
        body.W.Write(CByte(5))
        body.W.Write(Tds.CollationBytes)
        body.W.Write(CByte(0))
        Dim b = body.ToArray()
        tw.W.Write(CByte(&HE3)) : tw.W.Write(CUShort(b.Length)) : tw.W.Write(b)
        tw.EnvChange(2, "us_english", "")
        ' LOGINACK
        Dim ack As New TokenWriter
        ack.W.Write(CByte(1))
        ack.W.Write(New Byte() {&H74, 0, 0, 4})
        ack.BVarChar("Microsoft SQL Server")
        ack.W.Write(New Byte() {16, 0, 3, &HE8})
        Dim a = ack.ToArray()
        tw.W.Write(CByte(&HAD)) : tw.W.Write(CUShort(a.Length)) : tw.W.Write(a)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        tw.EnvChange(4, packetSize.ToString(), "4096")
        tw.Done(&HFD, 0, 0, 0)
        Return tw.ToArray()
    End Function

    ' ---------------------------------------------------------------- SQL batch / RPC

    Private Shared Function SkipHeaders(m As Byte()) As Integer
        If m.Length >= 4 Then
            Dim total = BitConverter.ToInt32(m, 0)
            If total >= 4 AndAlso total <= m.Length AndAlso total < 1024 Then Return total
        End If
        Return 0
    End Function

    Private Function Batch(m As Byte()) As Byte()
        Dim start = SkipHeaders(m)
        Dim sql = Encoding.Unicode.GetString(m, start, m.Length - start)
        Dim tw As New TokenWriter
        If session Is Nothing Then
            tw.Message(&HAA, 18456, 1, 14, "Login failed.")
            tw.Done(&HFD, DONE_ERROR, 0, 0)
            Return tw.ToArray()
        End If
        Dim outs = Run(Function() engine.ExecuteBatch(session, sql))
        WriteOutcomes(tw, outs, &HFD)
        If outs.Count = 0 Then tw.Done(&HFD, 0, 0, 0)
        Return tw.ToArray()
    End Function

    Private Function Run(f As Func(Of List(Of Outcome))) As List(Of Outcome)
        Try
            Return f()
        Catch ex As TSqlError
            Return New List(Of Outcome) From {New Outcome With {.Error = ex}}
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            Return New List(Of Outcome) From {New Outcome With {.Error = New TSqlError(40002, "The SQL Server stand-in failed: " & ex.Message)}}
        End Try
    End Function

    Private Sub WriteOutcomes(tw As TokenWriter, outs As List(Of Outcome), doneToken As Byte)
        For i = 0 To outs.Count - 1
            Dim o = outs(i)
            Dim more As UShort = If(i < outs.Count - 1 OrElse doneToken <> &HFD, DONE_MORE, CUShort(0))
            If o.NewDatabase IsNot Nothing Then tw.EnvChange(1, o.NewDatabase, "")
            For Each info In o.Infos
                tw.Message(&HAB, 0, 1, 0, info)
            Next
            If o.Error IsNot Nothing Then
                tw.Message(&HAA, o.Error.Number, CByte(o.Error.State), CByte(o.Error.Severity), o.Error.Message)
                tw.Done(doneToken, more Or DONE_ERROR, 0, 0)
                Continue For
            End If
            If o.Result IsNot Nothing Then
                Dim err = WriteResult(tw, o.Result)
                If err IsNot Nothing Then
                    tw.Message(&HAA, err.Number, 1, 16, err.Message)
                    tw.Done(doneToken, more Or DONE_ERROR, &HC1, 0)
                Else
                    tw.Done(doneToken, more Or DONE_COUNT, &HC1, o.Result.Rows.Count)
                End If
                Continue For
            End If
            If o.RowCount >= 0 Then
                tw.Done(doneToken, more Or DONE_COUNT, 0, o.RowCount)
            Else
                tw.Done(doneToken, more, 0, 0)
            End If
        Next
    End Sub

    Private Function Rpc(m As Byte()) As Byte()
        Dim tw As New TokenWriter
        Dim r As New TdsReader(m, SkipHeaders(m))
        Dim nameLen = r.U16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim id = r.U16()
            procName = If(id = 10, "sp_executesql", "#" & id)
        Else
            procName = r.Unicode(nameLen)
        End If
        r.U16() ' option flags
        Dim pars As New List(Of Tuple(Of String, ParamValue))
        While Not r.AtEnd
            If r.PeekByte() = &H80 OrElse r.PeekByte() = &HFF Then Exit While
            Dim pname = r.Unicode(r.Byte1())
            ' The status byte is skipped, so output parameters never get values back, unlike SQL
            ' Server, which returns them in RETURNVALUE tokens.
            r.Byte1() ' status
            Dim ti = r.TypeInfo(False)
            Dim v = r.Value(ti, False)
            pars.Add(Tuple.Create(pname, New ParamValue With {.Value = v, .Type = ti.SqlTypeOf()}))
        End While
        Dim outs As List(Of Outcome)
        ' Any procedure other than sp_executesql fails with error 2812 here, where SQL Server
        ' would run it.
        If Not procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            outs = New List(Of Outcome) From {New Outcome With {.Error = New TSqlError(2812, "Could not find stored procedure '" & procName & "'.")}}
        ElseIf pars.Count = 0 Then
            outs = New List(Of Outcome) From {New Outcome With {.Error = New TSqlError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")}}
        Else
            Dim sql = Functions.ToText(pars(0).Item2.Value)
            Dim values As New Dictionary(Of String, ParamValue)(StringComparer.OrdinalIgnoreCase)
            ' Starting at index 2 skips the @params declaration string. Parameters therefore keep
            ' the types the client sent in TDS, and a parameter missing from that declaration is
            ' still accepted. SQL Server instead types parameters by @params and rejects any
            ' parameter it does not declare.
            For i = 2 To pars.Count - 1
                Dim n = pars(i).Item1
                If Not n.StartsWith("@") Then n = "@" & n
                values(n) = pars(i).Item2
            Next
            outs = Run(Function() engine.ExecuteBatch(session, sql, values))
        End If
        WriteOutcomes(tw, outs, &HFF)
        tw.W.Write(CByte(&H79))
        tw.W.Write(If(outs.Any(Function(o) o.Error IsNot Nothing), -6, 0))
        tw.Done(&HFE, If(outs.Any(Function(o) o.Error IsNot Nothing), DONE_ERROR, CUShort(0)), 0, 0)
        Return tw.ToArray()
    End Function

    ' ---------------------------------------------------------------- bulk load

    Private Function BulkLoad(m As Byte()) As Byte()
        Dim tw As New TokenWriter
        Dim r As New TdsReader(m, 0)
        Dim cols As New List(Of TdsTypeInfo)
        Dim names As New List(Of String)
        Dim rows As New List(Of Object())
        Dim outcome As Outcome
        Try
            While Not r.AtEnd
                Dim token = r.Byte1()
                Select Case token
                    Case &H81
                        Dim count = r.U16()
                        If count = &HFFFF Then Continue While
                        For i = 1 To count
                            r.Skip(4) ' user type
                            r.U16() ' flags
                            Dim ti = r.TypeInfo(True)
                            cols.Add(ti)
                            names.Add(r.Unicode(r.Byte1()))
                        Next
                    Case &HD1
                        Dim row(cols.Count - 1) As Object
                        For i = 0 To cols.Count - 1
                            row(i) = r.Value(cols(i), True)
                        Next
                        rows.Add(row)
                    Case &HD2
                        Dim bitmap = r.Bytes((cols.Count + 7) \ 8)
                        Dim row(cols.Count - 1) As Object
                        For i = 0 To cols.Count - 1
                            row(i) = If((bitmap(i \ 8) And (1 << (i Mod 8))) <> 0, DBNull.Value, r.Value(cols(i), True))
                        Next
                        rows.Add(row)
                    Case &HFD, &HFE, &HFF
                        Exit While
                    Case Else
                        Throw New TSqlError(4804, "While reading current row from host, a premature end-of-message was encountered in the incoming data stream.")
                End Select
            End While
            outcome = engine.BulkInsert(session, names, rows)
        Catch ex As TSqlError
            outcome = New Outcome With {.Error = ex}
        End Try
        WriteOutcomes(tw, New List(Of Outcome) From {outcome}, &HFD)
        Return tw.ToArray()
    End Function

    ' ---------------------------------------------------------------- result sets

    ''' <summary>Converts the stored values to what goes on the wire; a value that does not convert is an error.</summary>
    Private Shared Function WireValue(t As SqlType, v As Object) As Object
        If Functions.IsNull(v) Then Return Nothing
        If t.IsInteger Then
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            Dim n = Functions.ToNumber(v)
            If TypeOf n Is Double Then Return CLng(Math.Truncate(CDbl(n)))
            Return Convert.ToInt64(n)
        End If
        If t.IsExact Then Return Math.Round(CDec(Functions.ToDouble(v)), Math.Min(t.Scale, 28), MidpointRounding.AwayFromZero)
        If t.IsNumeric Then Return Functions.ToDouble(v)
        If t.IsDate Then Return Functions.ToDate(v)
        If t.Name = "uniqueidentifier" Then
            Dim g As Guid
            If TypeOf v Is Guid Then Return v
            If Guid.TryParse(Functions.ToText(v), g) Then Return g
            Throw New TSqlError(8169, "Conversion failed when converting from a character string to uniqueidentifier.")
        End If
        If t.IsBinary Then
            If TypeOf v Is Byte() Then Return v
            Return Cp1252.GetBytes(Functions.ToText(v))
        End If
        Return Functions.ToText(v)
    End Function

    Private Shared Function ByteLength(t As SqlType, v As Object) As Integer
        If TypeOf v Is String Then Return If(t.IsUnicode, DirectCast(v, String).Length * 2, Cp1252.GetByteCount(DirectCast(v, String)))
        If TypeOf v Is Byte() Then Return DirectCast(v, Byte()).Length
        Return 0
    End Function

    Private Function WriteResult(tw As TokenWriter, rs As ResultSet) As TSqlError
        ' convert first, so a conversion error is reported before any column metadata
        Dim types = rs.Columns.Select(Function(c) WireType(c.Type)).ToList()
        Dim rows As New List(Of Object())
        Try
            For Each row In rs.Rows
                Dim w(types.Count - 1) As Object
                For i = 0 To types.Count - 1
                    w(i) = WireValue(types(i), row(i))
                    If w(i) IsNot Nothing AndAlso (types(i).IsString OrElse types(i).IsBinary) AndAlso Not types(i).IsMax Then
                        Dim bl = ByteLength(types(i), w(i))
                        Dim maxBytes = If(types(i).IsUnicode, types(i).Length * 2, types(i).Length)
                        If bl > maxBytes Then
                            If bl > 8000 Then types(i).Length = -1 Else types(i).Length = If(types(i).IsUnicode, (bl + 1) \ 2, bl)
                        End If
                    End If
                Next
                rows.Add(w)
            Next
        Catch ex As TSqlError
            Return ex
        End Try
        tw.W.Write(CByte(&H81))
        tw.W.Write(CUShort(types.Count))
        For i = 0 To types.Count - 1
            tw.W.Write(0)                 ' user type
            tw.W.Write(CUShort(&H9))      ' nullable, updatable unknown
            WriteTypeInfo(tw.W, types(i))
            tw.BVarChar(rs.Columns(i).Name)
        Next
        For Each row In rows
            tw.W.Write(CByte(&HD1))
            For i = 0 To types.Count - 1
                WriteValue(tw.W, types(i), row(i))
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>The type sent for a declared type: text as varchar(max), dates as datetime, money as decimal.</summary>
    Private Shared Function WireType(t As SqlType) As SqlType
        If t Is Nothing Then Return New SqlType("nvarchar", 4000)
        Select Case t.Name
            Case "text" : Return New SqlType("varchar", -1)
            Case "ntext", "xml" : Return New SqlType("nvarchar", -1)
            Case "image" : Return New SqlType("varbinary", -1)
            Case "money", "smallmoney" : Return New SqlType("decimal", 0, t.Precision, 4)
            Case "smalldatetime", "date", "datetime2", "time", "datetimeoffset" : Return New SqlType("datetime")
            Case "sql_variant" : Return New SqlType("nvarchar", 4000)
        End Select
        Return t.Clone()
    End Function

    Private Shared Function DecimalLen(precision As Integer) As Byte
        ' Always 17: SqlBulkCopy writes sign + 16 bytes whatever length the metadata gives.
        Return 17
    End Function

    Private Shared Sub WriteTypeInfo(w As BinaryWriter, t As SqlType)
        Select Case t.Name
            Case "bit" : w.Write(CByte(&H68)) : w.Write(CByte(1))
            Case "tinyint" : w.Write(CByte(&H26)) : w.Write(CByte(1))
            Case "smallint" : w.Write(CByte(&H26)) : w.Write(CByte(2))
            Case "int" : w.Write(CByte(&H26)) : w.Write(CByte(4))
            Case "bigint" : w.Write(CByte(&H26)) : w.Write(CByte(8))
            Case "float" : w.Write(CByte(&H6D)) : w.Write(CByte(8))
            Case "real" : w.Write(CByte(&H6D)) : w.Write(CByte(4))
            Case "decimal", "numeric"
                w.Write(CByte(If(t.Name = "decimal", &H6A, &H6C)))
                w.Write(DecimalLen(t.Precision)) : w.Write(CByte(t.Precision)) : w.Write(CByte(t.Scale))
            Case "datetime" : w.Write(CByte(&H6F)) : w.Write(CByte(8))
            Case "uniqueidentifier" : w.Write(CByte(&H24)) : w.Write(CByte(16))
            Case "char", "varchar"
                w.Write(CByte(If(t.Name = "char", &HAF, &HA7)))
                w.Write(If(t.IsMax, CUShort(&HFFFF), CUShort(t.Length)))
                w.Write(Tds.CollationBytes)
            Case "nchar", "nvarchar"
                w.Write(CByte(If(t.Name = "nchar", &HEF, &HE7)))
                w.Write(If(t.IsMax, CUShort(&HFFFF), CUShort(t.Length * 2)))
                w.Write(Tds.CollationBytes)
            Case "binary", "varbinary"
                w.Write(CByte(If(t.Name = "binary", &HAD, &HA5)))
                w.Write(If(t.IsMax, CUShort(&HFFFF), CUShort(t.Length)))
            Case Else
                Throw New TSqlError(40003, "The SQL Server stand-in cannot send the type " & t.Name & ".")
        End Select
    End Sub

    Private Shared Sub WriteValue(w As BinaryWriter, t As SqlType, v As Object)
        Select Case t.Name
            Case "bit", "tinyint", "smallint", "int", "bigint"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                Dim l = CLng(v)
                Select Case t.Name
                    Case "bit" : w.Write(CByte(1)) : w.Write(CByte(If(l <> 0, 1, 0)))
                    Case "tinyint" : w.Write(CByte(1)) : w.Write(CByte(l And &HFF))
                    Case "smallint" : w.Write(CByte(2)) : w.Write(CShort(l))
                    Case "int" : w.Write(CByte(4)) : w.Write(CInt(l))
                    Case Else : w.Write(CByte(8)) : w.Write(l)
                End Select
            Case "float"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                w.Write(CByte(8)) : w.Write(CDbl(v))
            Case "real"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                w.Write(CByte(4)) : w.Write(CSng(v))
            Case "decimal", "numeric"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                Dim d = CDec(v)
                Dim len = DecimalLen(t.Precision)
                Dim scaled = New BigInteger(Math.Abs(Math.Round(d * CDec(Math.Pow(10, t.Scale)), 0, MidpointRounding.AwayFromZero)))
                Dim bytes = scaled.ToByteArray()
                w.Write(len)
                w.Write(CByte(If(d < 0, 0, 1)))
                For i = 0 To len - 2
                    w.Write(If(i < bytes.Length, bytes(i), CByte(0)))
                Next
            Case "datetime"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                Dim d = CDate(v)
                Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks = CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                w.Write(CByte(8)) : w.Write(days) : w.Write(ticks)
            Case "uniqueidentifier"
                If v Is Nothing Then w.Write(CByte(0)) : Return
                w.Write(CByte(16)) : w.Write(DirectCast(v, Guid).ToByteArray())
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                Dim bytes As Byte() = Nothing
                If v IsNot Nothing Then
                    If TypeOf v Is Byte() Then
                        bytes = DirectCast(v, Byte())
                    Else
                        bytes = If(t.IsUnicode, Encoding.Unicode.GetBytes(CStr(v)), Cp1252.GetBytes(CStr(v)))
                    End If
                End If
                If t.IsMax Then
                    If bytes Is Nothing Then w.Write(ULong.MaxValue) : Return
                    w.Write(CULng(bytes.Length))
                    If bytes.Length > 0 Then w.Write(CUInt(bytes.Length)) : w.Write(bytes)
                    w.Write(CUInt(0))
                Else
                    If bytes Is Nothing Then w.Write(CUShort(&HFFFF)) : Return
                    w.Write(CUShort(bytes.Length)) : w.Write(bytes)
                End If
        End Select
    End Sub
End Class

''' <summary>A type as a client describes it (RPC parameters, bulk-load column metadata).</summary>
Public Class TdsTypeInfo
    Public Type As Byte
    Public MaxLen As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public IsPlp As Boolean

    Public Function SqlTypeOf() As SqlType
        Select Case Type
            Case &HE7, &HEF, &H63 : Return New SqlType("nvarchar", If(IsPlp OrElse Type = &H63, -1, Math.Max(1, MaxLen \ 2)))
            Case &HA7, &HAF, &H23 : Return New SqlType("varchar", If(IsPlp OrElse Type = &H23, -1, Math.Max(1, MaxLen)))
            Case &H30 : Return New SqlType("tinyint")
            Case &H34 : Return New SqlType("smallint")
            Case &H38 : Return New SqlType("int")
            Case &H7F : Return New SqlType("bigint")
            Case &H26 : Return New SqlType(If(MaxLen = 1, "tinyint", If(MaxLen = 2, "smallint", If(MaxLen = 8, "bigint", "int"))))
            Case &H32, &H68 : Return New SqlType("bit")
            Case &H3E, &H3B, &H6D : Return New SqlType("float")
            Case &H6A, &H6C, &H37, &H3F : Return New SqlType("decimal", 0, Precision, Scale)
            Case &H3C, &H7A, &H6E : Return New SqlType("money")
            Case &H24 : Return New SqlType("uniqueidentifier")
            Case &HA5, &HAD, &H22 : Return New SqlType("varbinary", If(IsPlp OrElse Type = &H22, -1, Math.Max(1, MaxLen)))
            Case Else : Return New SqlType("datetime")
        End Select
    End Function
End Class

''' <summary>Reads TDS types and values (little-endian).</summary>
Public Class TdsReader
    Private ReadOnly m As Byte()
    Private p As Integer

    Public Sub New(m As Byte(), start As Integer)
        Me.m = m
        p = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return p >= m.Length
        End Get
    End Property

    Private Sub Need(n As Integer)
        If p + n > m.Length Then Throw New TSqlError(4804, "While reading current row from host, a premature end-of-message was encountered in the incoming data stream.")
    End Sub

    Public Function PeekByte() As Byte
        Return m(p)
    End Function

    Public Function Byte1() As Byte
        Need(1)
        p += 1
        Return m(p - 1)
    End Function

    Public Function U16() As Integer
        Need(2)
        p += 2
        Return BitConverter.ToUInt16(m, p - 2)
    End Function

    Public Sub Skip(n As Integer)
        Need(n)
        p += n
    End Sub

    Public Function Bytes(n As Integer) As Byte()
        Need(n)
        Dim b(n - 1) As Byte
        Array.Copy(m, p, b, 0, n)
        p += n
        Return b
    End Function

    Public Function Unicode(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    Public Function TypeInfo(inMetadata As Boolean) As TdsTypeInfo
        Dim ti As New TdsTypeInfo With {.Type = Byte1()}
        Select Case ti.Type
            Case &H30, &H32 : ti.MaxLen = 1
            Case &H34 : ti.MaxLen = 2
            Case &H38, &H3B, &H3A, &H7A : ti.MaxLen = 4
            Case &H7F, &H3E, &H3D, &H3C : ti.MaxLen = 8
            Case &H1F : ti.MaxLen = 0
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24 : ti.MaxLen = Byte1()
            Case &H6A, &H6C, &H37, &H3F
                ti.MaxLen = Byte1() : ti.Precision = Byte1() : ti.Scale = Byte1()
            Case &H28 : ti.MaxLen = 3
            Case &H29, &H2A, &H2B : ti.Scale = Byte1()
            Case &HA7, &HAF, &HE7, &HEF
                ti.MaxLen = U16() : ti.IsPlp = ti.MaxLen = &HFFFF
                Skip(5)
            Case &HA5, &HAD
                ti.MaxLen = U16() : ti.IsPlp = ti.MaxLen = &HFFFF
            Case &H23, &H63, &H22
                ti.MaxLen = BitConverter.ToInt32(Bytes(4), 0)
                If ti.Type <> &H22 Then Skip(5)
                If inMetadata Then
                    Dim parts = Byte1()
                    For i = 1 To parts
                        Dim n = U16()
                        Skip(n * 2)
                    Next
                End If
            Case Else
                Throw New TSqlError(8016, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. The type 0x" & ti.Type.ToString("X2") & " is not supported by the stand-in.")
        End Select
        Return ti
    End Function

    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(Bytes(8), 0)
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        While True
            Dim n = BitConverter.ToUInt32(Bytes(4), 0)
            If n = 0 Then Exit While
            Dim b = Bytes(CInt(n))
            ms.Write(b, 0, b.Length)
        End While
        Return ms.ToArray()
    End Function

    Private Function Text(ti As TdsTypeInfo, b As Byte()) As String
        If ti.Type = &HE7 OrElse ti.Type = &HEF OrElse ti.Type = &H63 Then Return Encoding.Unicode.GetString(b)
        Return Cp1252.GetString(b)
    End Function

    Private Shared Function FromDays(days As Integer) As DateTime
        Return New DateTime(1, 1, 1).AddDays(days)
    End Function

    Private Function TimePart(scale As Integer, len As Integer) As TimeSpan
        Dim b = Bytes(len)
        Dim v As ULong = 0
        For i = len - 1 To 0 Step -1
            v = (v << 8) Or b(i)
        Next
        Return TimeSpan.FromTicks(CLng(v * CULng(Math.Pow(10, 7 - scale))))
    End Function

    Private Shared Function TimeLen(scale As Integer) As Integer
        If scale <= 2 Then Return 3
        If scale <= 4 Then Return 4
        Return 5
    End Function

    Public Function Value(ti As TdsTypeInfo, inRow As Boolean) As Object
        Dim len As Integer
        Select Case ti.Type
            Case &H30, &H32, &H34, &H38, &H7F, &H3E, &H3B, &H3D, &H3A, &H3C, &H7A
                len = ti.MaxLen
            Case &H1F : Return DBNull.Value
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24, &H6A, &H6C, &H37, &H3F, &H28
                len = Byte1()
                If len = 0 Then Return DBNull.Value
            Case &H29, &H2A, &H2B
                len = Byte1()
                If len = 0 Then Return DBNull.Value
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim b As Byte()
                If ti.IsPlp Then
                    b = Plp()
                    If b Is Nothing Then Return DBNull.Value
                Else
                    Dim l = U16()
                    If l = &HFFFF Then Return DBNull.Value
                    b = Bytes(l)
                End If
                If ti.Type = &HA5 OrElse ti.Type = &HAD Then Return b
                Return Text(ti, b)
            Case &H23, &H63, &H22
                If inRow Then
                    Dim ptr = Byte1()
                    If ptr = 0 Then Return DBNull.Value
                    Skip(ptr + 8)
                End If
                Dim l = BitConverter.ToInt32(Bytes(4), 0)
                If l < 0 Then Return DBNull.Value
                Dim b = Bytes(l)
                If ti.Type = &H22 Then Return b
                Return Text(ti, b)
        End Select
        Select Case ti.Type
            Case &H30 : Return CLng(Byte1())
            Case &H32, &H68 : Return Byte1() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
            Case &H38 : Return CLng(BitConverter.ToInt32(Bytes(4), 0))
            Case &H7F : Return BitConverter.ToInt64(Bytes(8), 0)
            Case &H26
                Dim b = Bytes(len)
                Select Case len
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H3E, &H3B, &H6D
                Dim b = Bytes(len)
                Return If(len = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H3C, &H7A, &H6E
                Dim b = Bytes(len)
                If len = 4 Then Return CDec(BitConverter.ToInt32(b, 0)) / 10000D
                Dim hi = BitConverter.ToInt32(b, 0), lo = BitConverter.ToUInt32(b, 4)
                Return CDec((CLng(hi) << 32) Or lo) / 10000D
            Case &H3D, &H6F, &H3A
                Dim b = Bytes(len)
                If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
            Case &H24 : Return New Guid(Bytes(16))
            Case &H6A, &H6C, &H37, &H3F
                Dim sign = Byte1()
                Dim mag = Bytes(len - 1)
                Dim bi As New BigInteger(mag.Concat(New Byte() {0}).ToArray())
                Dim d = CDec(bi) / CDec(Math.Pow(10, ti.Scale))
                Return If(sign = 0, -d, d)
            Case &H28
                Dim b = Bytes(3)
                Return FromDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &H29
                Return New DateTime(1900, 1, 1).Add(TimePart(ti.Scale, len))
            Case &H2A, &H2B
                Dim tl = TimeLen(ti.Scale)
                Dim t = TimePart(ti.Scale, tl)
                Dim b = Bytes(3)
                Dim d = FromDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16)).Add(t)
                If ti.Type = &H2B Then
                    Dim off = BitConverter.ToInt16(Bytes(2), 0)
                    d = d.AddMinutes(off)
                End If
                Return d
        End Select
        Throw New TSqlError(8016, "The stand-in cannot read a value of type 0x" & ti.Type.ToString("X2") & ".")
    End Function
End Class
