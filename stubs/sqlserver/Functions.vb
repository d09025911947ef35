' Stand-in for SQL Server (stubs/sqlserver): the T-SQL built-in functions, comparison rules and value
' conversions, registered on the SQLite connection as custom functions and collations.

Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module Functions

    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Spanish As CompareInfo = New CultureInfo("es-ES").CompareInfo
    Public ReadOnly Cp1252 As Encoding = GetCp1252()

    Private Function GetCp1252() As Encoding
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Return Encoding.GetEncoding(1252)
    End Function

    ' ---------------------------------------------------------------- collations

    ''' <summary>The SQLite collation for a SQL Server collation name (Nothing = the server's default, CI_AS).</summary>
    Public Function CollationFor(sqlCollation As String) As String
        If String.IsNullOrEmpty(sqlCollation) Then Return "TSQL_CI_AS"
        Dim u = sqlCollation.ToUpperInvariant()
        If u.Contains("_BIN") Then Return "TSQL_BIN"
        Return "TSQL_" & If(u.Contains("_CS"), "CS", "CI") & "_" & If(u.Contains("_AI"), "AI", "AS")
    End Function

    Private Function RemoveAccents(s As String) As String
        Dim d = s.Normalize(NormalizationForm.FormD)
        Dim sb As New StringBuilder(d.Length)
        For Each ch In d
            If CharUnicodeInfo.GetUnicodeCategory(ch) <> UnicodeCategory.NonSpacingMark Then sb.Append(ch)
        Next
        Return sb.ToString().Normalize(NormalizationForm.FormC)
    End Function

    ''' <summary>The comparison key: trailing blanks ignored, case folded for CI, accents removed for AI.</summary>
    Public Function CompareKey(s As String, ci As Boolean, ai As Boolean) As String
        Dim k = s.TrimEnd(" "c)
        If ai Then k = RemoveAccents(k)
        If ci Then k = k.ToUpperInvariant()
        Return k
    End Function

    Public Function CompareText(a As String, b As String, ci As Boolean, ai As Boolean) As Integer
        Dim ka = CompareKey(a, ci, ai), kb = CompareKey(b, ci, ai)
        If String.Equals(ka, kb, StringComparison.Ordinal) Then Return 0
        Dim opts = CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth
        If ci Then opts = opts Or CompareOptions.IgnoreCase
        If ai Then opts = opts Or CompareOptions.IgnoreNonSpace
        Dim c = Spanish.Compare(ka, kb, opts)
        If c = 0 Then c = String.CompareOrdinal(ka, kb)
        Return c
    End Function

    ''' <summary>Equality under the server's default rules (CI_AS, trailing blanks ignored).</summary>
    Public Function TextEquals(a As String, b As String) As Boolean
        Return CompareText(a, b, True, False) = 0
    End Function

    ' ---------------------------------------------------------------- registration

    Public Sub Register(c As SqliteConnection)
        c.CreateCollation("TSQL_CI_AS", Function(a As String, b As String) CompareText(a, b, True, False))
        c.CreateCollation("TSQL_CI_AI", Function(a As String, b As String) CompareText(a, b, True, True))
        c.CreateCollation("TSQL_CS_AS", Function(a As String, b As String) CompareText(a, b, False, False))
        c.CreateCollation("TSQL_CS_AI", Function(a As String, b As String) CompareText(a, b, False, True))
        c.CreateCollation("TSQL_BIN", Function(a As String, b As String) String.CompareOrdinal(a, b))

        c.CreateFunction(Of Object, Object, Object)("tsql_add", AddressOf TAdd, True)
        c.CreateFunction(Of Object, Object)("tsql_len", AddressOf TLen, True)
        c.CreateFunction(Of Object, Object, Object)("tsql_left", AddressOf TLeft, True)
        c.CreateFunction(Of Object, Object, Object)("tsql_right", AddressOf TRight, True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_substring", AddressOf TSubstring, True)
        c.CreateFunction(Of Object, Object, Object)("tsql_charindex", Function(a, b) TCharindex(a, b, 1), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_charindex", AddressOf TCharindex, True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_replace", AddressOf TReplace, True)
        c.CreateFunction(Of Object, Object)("tsql_str", Function(a) TStr(a, 10, 0), True)
        c.CreateFunction(Of Object, Object, Object)("tsql_str", Function(a, l) TStr(a, l, 0), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_str", AddressOf TStr, True)
        c.CreateFunction(Of Object, Object)("tsql_ascii", AddressOf TAscii, True)
        c.CreateFunction(Of Object, Object)("tsql_char", AddressOf TChar, True)
        c.CreateFunction(Of Object, Object)("tsql_nchar", AddressOf TNChar, True)
        c.CreateFunction(Of Object, Object)("tsql_upper", Function(a) If(IsNull(a), CObj(DBNull.Value), ToText(a).ToUpperInvariant()), True)
        c.CreateFunction(Of Object, Object)("tsql_lower", Function(a) If(IsNull(a), CObj(DBNull.Value), ToText(a).ToLowerInvariant()), True)
        c.CreateFunction(Of Object, Object)("tsql_ltrim", Function(a) If(IsNull(a), CObj(DBNull.Value), ToText(a).TrimStart(" "c)), True)
        c.CreateFunction(Of Object, Object)("tsql_rtrim", Function(a) If(IsNull(a), CObj(DBNull.Value), ToText(a).TrimEnd(" "c)), True)
        c.CreateFunction(Of Object, Object)("tsql_trim", Function(a) If(IsNull(a), CObj(DBNull.Value), ToText(a).Trim(" "c)), True)
        c.CreateFunction(Of Object)("tsql_getdate", Function() CObj(FormatDate(DateTime.Now)), False)
        c.CreateFunction(Of Object, Object, Object)("tsql_datepart", AddressOf TDatePart, True)
        c.CreateFunction(Of Object, Object)("tsql_isnumeric", AddressOf TIsNumeric, True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_convert", AddressOf TConvert, True)
        c.CreateFunction(Of Object, Object, Object)("tsql_like", Function(a, p) TLike(a, p, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_like", AddressOf TLike, True)
        c.CreateFunction(Of Object, Object)("tsql_todate", Function(a) If(IsNull(a), CObj(DBNull.Value), CObj(FormatDate(ToDate(a)))), True)
        c.CreateFunction(Of Object, Object)("tsql_tonum", AddressOf TToNum, True)
        c.CreateFunction(Of Object, Object, Object)("tsql_round", Function(a, n) TRound(a, n, 0), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_round", AddressOf TRound, True)
        c.CreateFunction(Of Object, Object)("tsql_floor", Function(a) If(IsNull(a), CObj(DBNull.Value), NumResult(Math.Floor(ToDouble(a)), a)), True)
        c.CreateFunction(Of Object, Object)("tsql_ceiling", Function(a) If(IsNull(a), CObj(DBNull.Value), NumResult(Math.Ceiling(ToDouble(a)), a)), True)
        c.CreateFunction("tsql_concat", New Func(Of Object(), Object)(Function(args) CObj(String.Concat(args.Select(Function(x) If(IsNull(x), "", ToText(x)))))), True)
        c.CreateFunction(Of Object)("tsql_newid", Function() CObj(Guid.NewGuid().ToString().ToUpperInvariant()), False)
        c.CreateFunction(Of Object, Object, Object)("tsql_datediff_day", Function(a, b) If(IsNull(a) OrElse IsNull(b), CObj(DBNull.Value), CObj(CLng((ToDate(b).Date - ToDate(a).Date).TotalDays))), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_notnull", AddressOf TNotNull, True)
    End Sub

    ' ---------------------------------------------------------------- helpers

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function Fail(number As Integer, message As String) As Exception
        ' The marker survives SQLite's error path, so the engine can give the SQL Server number back.
        Return New TSqlError(number, message)
    End Function

    ''' <summary>Text of a value the way SQL Server converts it to varchar.</summary>
    Public Function ToText(v As Object, Optional src As SqlType = Nothing) As String
        If IsNull(v) Then Return Nothing
        If TypeOf v Is String Then
            If src IsNot Nothing AndAlso src.IsDate Then Return DateStyle0(ToDate(v))
            Return DirectCast(v, String)
        End If
        ' For float and real with no exact source type, the text is plain fixed-point with up to
        ' sixteen decimals. SQL Server's default conversion of float to varchar keeps at most six
        ' significant digits and switches to scientific notation for larger or smaller magnitudes.
        If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
            Dim d = Convert.ToDecimal(v)
            If src IsNot Nothing AndAlso src.IsExact Then Return Math.Round(d, src.Scale).ToString("F" & src.Scale, Inv)
            Dim dbl = Convert.ToDouble(v)
            Return dbl.ToString("0.################", Inv)
        End If
        If TypeOf v Is DateTime Then Return DateStyle0(DirectCast(v, DateTime))
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is Byte() Then Return Cp1252.GetString(DirectCast(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    Public Function DateStyle0(d As DateTime) As String
        Dim h = d.Hour Mod 12
        If h = 0 Then h = 12
        Return d.ToString("MMM", Inv) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " & h.ToString().PadLeft(2) & ":" & d.ToString("mm", Inv) & If(d.Hour < 12, "AM", "PM")
    End Function

    Public Function FormatDate(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.fff",
        "yyyyMMdd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss.fffffff", "yyyy-MM-dd HH:mm:ss.ff", "yyyy-MM-dd HH:mm:ss.f",
        "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss", "M/d/yyyy", "M/d/yyyy H:mm:ss", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "MMM d yyyy h:mmtt", "MMM d yyyy", "yyyy-MM-ddTHH:mm:ss.fffffff"}

    ''' <summary>A datetime from a stored or literal value; an unreadable string raises error 241.</summary>
    Public Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
        If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))
        Dim s = ToText(v).Trim()
        If s = "" Then Return New DateTime(1900, 1, 1)
        Dim d As DateTime
        If DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowInnerWhite, d) Then Return d
        If DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
        Throw Fail(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    Public Function ToDouble(v As Object) As Double
        If TypeOf v Is String Then
            Dim s = DirectCast(v, String).Trim()
            If s = "" Then Return 0
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
            Throw Fail(8114, "Error converting data type varchar to float.")
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        Return Convert.ToDouble(v, Inv)
    End Function

    Private Function NumResult(d As Double, sample As Object) As Object
        If TypeOf sample Is Long Then Return CLng(d)
        Return d
    End Function

    ''' <summary>A number from a value; for text, an integer if it reads as one (SQL Server's int over varchar).</summary>
    Public Function ToNumber(v As Object) As Object
        If TypeOf v Is String Then
            Dim s = DirectCast(v, String).Trim()
            If s = "" Then Return 0L
            Dim l As Long
            If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
            Throw Fail(245, "Conversion failed when converting the varchar value '" & s & "' to data type int.")
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return Convert.ToInt64(v)
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
        Return v
    End Function

    ' ---------------------------------------------------------------- functions

    Private Function TAdd(a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return DBNull.Value
        If TypeOf a Is String AndAlso TypeOf b Is String Then Return DirectCast(a, String) & DirectCast(b, String)
        Dim x = ToNumber(a), y = ToNumber(b)
        If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) + CLng(y)
        Return Convert.ToDouble(x) + Convert.ToDouble(y)
    End Function

    Private Function TToNum(a As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        Return ToNumber(a)
    End Function

    Private Function TLen(a As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        Return CLng(ToText(a).TrimEnd(" "c).Length)
    End Function

    Private Function TLeft(a As Object, n As Object) As Object
        If IsNull(a) OrElse IsNull(n) Then Return DBNull.Value
        Dim s = ToText(a), k = CInt(ToDouble(n))
        If k < 0 Then Throw Fail(536, "Invalid length parameter passed to the left function.")
        Return If(k >= s.Length, s, s.Substring(0, k))
    End Function

    Private Function TRight(a As Object, n As Object) As Object
        If IsNull(a) OrElse IsNull(n) Then Return DBNull.Value
        Dim s = ToText(a), k = CInt(ToDouble(n))
        If k < 0 Then Throw Fail(536, "Invalid length parameter passed to the right function.")
        Return If(k >= s.Length, s, s.Substring(s.Length - k))
    End Function

    Private Function TSubstring(a As Object, st As Object, ln As Object) As Object
        If IsNull(a) OrElse IsNull(st) OrElse IsNull(ln) Then Return DBNull.Value
        Dim s = ToText(a)
        Dim start = CLng(ToDouble(st)), len = CLng(ToDouble(ln))
        If len < 0 Then Throw Fail(537, "Invalid length parameter passed to the LEFT or SUBSTRING function.")
        Dim first = Math.Max(start, 1), last = start + len - 1
        If last > s.Length Then last = s.Length
        If last < first Then Return ""
        Return s.Substring(CInt(first - 1), CInt(last - first + 1))
    End Function

    Private Function TCharindex(find As Object, inText As Object, start As Object) As Object
        If IsNull(find) OrElse IsNull(inText) Then Return DBNull.Value
        Dim f = ToText(find), s = ToText(inText)
        Dim st = If(IsNull(start), 1, CInt(ToDouble(start)))
        If st < 1 Then st = 1
        If f = "" OrElse st > s.Length Then Return 0L
        ' Matching here always ignores case, whatever collation the operands carry. SQL Server's
        ' CHARINDEX follows the input collation, so under a case-sensitive collation it can return
        ' 0 where this returns a position.
        Dim p = s.IndexOf(f, st - 1, StringComparison.OrdinalIgnoreCase)
        Return CLng(p + 1)
    End Function

    Private Function TReplace(a As Object, f As Object, r As Object) As Object
        If IsNull(a) OrElse IsNull(f) OrElse IsNull(r) Then Return DBNull.Value
        Dim s = ToText(a), fs = ToText(f)
        If fs = "" Then Return s
        ' The search ignores case under every collation. SQL Server's REPLACE compares according
        ' to the input's collation, so under a case-sensitive collation it leaves differently
        ' cased matches untouched.
        Return Regex.Replace(s, Regex.Escape(fs), ToText(r).Replace("$", "$$"), RegexOptions.IgnoreCase)
    End Function

    Private Function TStr(a As Object, l As Object, dec As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        Dim length = If(IsNull(l), 10, CInt(ToDouble(l)))
        Dim decimals = If(IsNull(dec), 0, Math.Min(16, CInt(ToDouble(dec))))
        Dim d = ToDouble(a)
        Dim s = Math.Round(d, decimals, MidpointRounding.AwayFromZero).ToString("F" & decimals, Inv)
        If s.Length > length AndAlso decimals > 0 Then
            Dim intLen = Math.Round(d, 0, MidpointRounding.AwayFromZero).ToString("F0", Inv).Length
            If intLen <= length Then
                Dim fit = Math.Max(0, length - intLen - 1)
                s = Math.Round(d, fit, MidpointRounding.AwayFromZero).ToString("F" & fit, Inv)
            End If
        End If
        If s.Length > length Then Return New String("*"c, length)
        Return s.PadLeft(length)
    End Function

    Private Function TAscii(a As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        Dim s = ToText(a)
        If s = "" Then Return DBNull.Value
        Dim b = Cp1252.GetBytes(s.Substring(0, 1))
        Return CLng(b(0))
    End Function

    Private Function TChar(a As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        Dim n = CInt(ToDouble(a))
        If n < 0 OrElse n > 255 Then Return DBNull.Value
        Return Cp1252.GetString(New Byte() {CByte(n)})
    End Function

    Private Function TNChar(a As Object) As Object
        If IsNull(a) Then Return DBNull.Value
        ' SQL Server's NCHAR returns NULL for a code outside 0 to 65535. Here ChrW throws for
        ' codes above 65535, and it maps codes from -32768 to -1 onto the characters 65536 higher,
        ' returning them instead of NULL.
        Return ChrW(CInt(ToDouble(a))).ToString()
    End Function

    Private Function TDatePart(part As Object, d As Object) As Object
        If IsNull(d) Then Return DBNull.Value
        Dim dt = ToDate(d)
        Select Case ToText(part).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return CLng(dt.Year)
            Case "month", "mm", "m" : Return CLng(dt.Month)
            Case "day", "dd", "d" : Return CLng(dt.Day)
            Case "hour", "hh" : Return CLng(dt.Hour)
            Case "minute", "mi", "n" : Return CLng(dt.Minute)
            Case "second", "ss", "s" : Return CLng(dt.Second)
            ' The weekday number always counts Sunday as 1 and ignores SET DATEFIRST, which SQL
            ' Server applies. Date parts that SQL Server accepts, such as quarter, week and
            ' millisecond, fall through to error 155 here.
            Case "weekday", "dw" : Return CLng(dt.DayOfWeek) + 1
            Case "dayofyear", "dy", "y" : Return CLng(dt.DayOfYear)
            Case Else : Throw Fail(155, "'" & ToText(part) & "' is not a recognized datepart option.")
        End Select
    End Function

    Private Function TIsNumeric(a As Object) As Object
        If IsNull(a) Then Return 0L
        If Not TypeOf a Is String Then Return 1L
        Dim s = DirectCast(a, String).Trim()
        If s = "" OrElse s = "." OrElse s = "-" OrElse s = "+" Then Return 0L
        Dim d As Decimal
        Return If(Decimal.TryParse(s.TrimStart("$"c), NumberStyles.Number Or NumberStyles.AllowExponent Or NumberStyles.AllowCurrencySymbol, Inv, d), 1L, 0L)
    End Function

    Private Function TRound(a As Object, n As Object, f As Object) As Object
        If IsNull(a) OrElse IsNull(n) Then Return DBNull.Value
        Dim digits = CInt(ToDouble(n))
        Dim d = CDec(ToDouble(a))
        Dim factor = CDec(Math.Pow(10, Math.Abs(digits)))
        Dim r As Decimal
        Dim truncate = Not IsNull(f) AndAlso ToDouble(f) <> 0
        If digits >= 0 Then
            r = If(truncate, Math.Truncate(d * factor) / factor, Math.Round(d, Math.Min(digits, 28), MidpointRounding.AwayFromZero))
        Else
            r = If(truncate, Math.Truncate(d / factor) * factor, Math.Round(d / factor, MidpointRounding.AwayFromZero) * factor)
        End If
        If TypeOf a Is Long Then Return CLng(r)
        Return CDbl(r)
    End Function

    Private Function TConvert(v As Object, typeDecl As Object, srcDecl As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim t = SqlType.Parse(ToText(typeDecl))
        Dim src = If(IsNull(srcDecl), Nothing, SqlType.Parse(ToText(srcDecl)))
        Return Coerce(v, t, Nothing, Nothing, src, True)
    End Function

    Private Function TNotNull(v As Object, col As Object, tbl As Object) As Object
        If IsNull(v) Then Throw Fail(515, "Cannot insert the value NULL into column '" & ToText(col) & "', table '" & ToText(tbl) & "'; column does not allow nulls. UPDATE fails.")
        Return v
    End Function

    Private ReadOnly LikeCache As New Dictionary(Of String, Regex)

    Private Function TLike(a As Object, p As Object, esc As Object) As Object
        If IsNull(a) OrElse IsNull(p) Then Return DBNull.Value
        Dim pattern = ToText(p)
        Dim escChar As Char = If(IsNull(esc) OrElse ToText(esc) = "", ChrW(0), ToText(esc)(0))
        Dim key = pattern & ChrW(1) & escChar
        Dim rx As Regex = Nothing
        SyncLock LikeCache
            If Not LikeCache.TryGetValue(key, rx) Then
                rx = New Regex(LikeToRegex(pattern, escChar), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
                LikeCache(key) = rx
            End If
        End SyncLock
        Return If(rx.IsMatch(ToText(a)), 1L, 0L)
    End Function

    Private Function LikeToRegex(p As String, esc As Char) As String
        Dim sb As New StringBuilder("^")
        Dim i = 0
        While i < p.Length
            Dim ch = p(i)
            If esc <> ChrW(0) AndAlso ch = esc AndAlso i + 1 < p.Length Then
                sb.Append(Regex.Escape(p(i + 1).ToString())) : i += 2 : Continue While
            End If
            Select Case ch
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append(".")
                Case "["c
                    Dim j = p.IndexOf("]"c, i + 1)
                    If j < 0 Then
                        sb.Append("\[")
                    Else
                        Dim inner = p.Substring(i + 1, j - i - 1)
                        If inner.StartsWith("^") Then inner = "^" & inner.Substring(1).Replace("\", "\\") Else inner = inner.Replace("\", "\\")
                        sb.Append("[" & inner & "]")
                        i = j
                    End If
                Case Else : sb.Append(Regex.Escape(ch.ToString()))
            End Select
            i += 1
        End While
        ' SQL Server ignores trailing blanks of the value when the pattern ends without them.
        sb.Append(" *$")
        Return sb.ToString()
    End Function

    ' ---------------------------------------------------------------- conversion to a declared type

    ''' <summary>
    ''' The stored form of a value converted to a declared type: char(n) padded, dates as ISO text,
    ''' numbers as numbers. With column given, a value too long raises 2628 as an INSERT/UPDATE does;
    ''' CONVERT/CAST (silent) cut it instead.
    ''' </summary>
    Public Function Coerce(v As Object, t As SqlType, column As String, table As String, Optional src As SqlType = Nothing, Optional silent As Boolean = False) As Object
        If IsNull(v) Then Return DBNull.Value
        If t Is Nothing Then Return v
        If t.IsString Then
            Dim s = ToText(v, src)
            If t.Name = "uniqueidentifier" Then Return s
            If Not t.IsMax Then
                If s.Length > t.Length Then
                    Dim trimmed = s.TrimEnd(" "c)
                    If trimmed.Length > t.Length Then
                        If silent Then
                            s = s.Substring(0, t.Length)
                        Else
                            Throw Fail(2628, "String or binary data would be truncated in table '" & table & "', column '" & column & "'. Truncated value: '" & s.Substring(0, t.Length) & "'.")
                        End If
                    Else
                        s = trimmed
                    End If
                End If
                If t.IsFixedChar AndAlso s.Length < t.Length Then s = s.PadRight(t.Length)
            End If
            Return s
        End If
        If t.IsInteger Then
            Dim l As Long
            If TypeOf v Is String Then
                Dim s = DirectCast(v, String).Trim()
                If t.Name = "bit" Then
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                End If
                If s = "" Then
                    l = 0
                ElseIf Not Long.TryParse(s, NumberStyles.AllowLeadingSign Or NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite, Inv, l) Then
                    Dim d As Double
                    If t.Name = "bit" AndAlso Double.TryParse(s, NumberStyles.Float, Inv, d) Then
                        l = If(d <> 0, 1, 0)
                    Else
                        Throw Fail(245, "Conversion failed when converting the varchar value '" & s & "' to data type " & t.Name & ".")
                    End If
                End If
            ElseIf TypeOf v Is Boolean Then
                l = If(CBool(v), 1, 0)
            ElseIf TypeOf v Is DateTime Then
                l = CLng((DirectCast(v, DateTime) - New DateTime(1900, 1, 1)).TotalDays)
            Else
                l = CLng(Math.Truncate(Convert.ToDouble(v, Inv)))
            End If
            Select Case t.Name
                Case "bit" : l = If(l <> 0, 1, 0)
                Case "tinyint" : If l < 0 Or l > 255 Then Throw Fail(220, "Arithmetic overflow error for data type tinyint, value = " & l & ".")
                Case "smallint" : If l < Short.MinValue Or l > Short.MaxValue Then Throw Fail(220, "Arithmetic overflow error for data type smallint, value = " & l & ".")
                Case "int" : If l < Integer.MinValue Or l > Integer.MaxValue Then Throw Fail(8115, "Arithmetic overflow error converting expression to data type int.")
            End Select
            Return l
        End If
        If t.IsNumeric Then
            Dim d As Double
            If TypeOf v Is String Then
                Dim s = DirectCast(v, String).Trim()
                If s = "" AndAlso (t.Name = "float" OrElse t.Name = "real") Then Return 0.0
                If Not Double.TryParse(s, NumberStyles.Float, Inv, d) Then Throw Fail(8114, "Error converting data type varchar to " & t.Name & ".")
            ElseIf TypeOf v Is DateTime Then
                d = (DirectCast(v, DateTime) - New DateTime(1900, 1, 1)).TotalDays
            Else
                d = Convert.ToDouble(v, Inv)
            End If
            ' Exact numeric types are rounded to their scale and range-checked, but the result is
            ' still returned as a Double. Unlike SQL Server's decimal, the value therefore keeps
            ' only double precision, about fifteen to seventeen significant digits.
            If t.IsExact Then
                d = Math.Round(d, t.Scale, MidpointRounding.AwayFromZero)
                If Math.Abs(d) >= Math.Pow(10, t.Precision - t.Scale) Then Throw Fail(8115, "Arithmetic overflow error converting " & If(src IsNot Nothing, src.Name, "varchar") & " to data type numeric.")
            End If
            Return d
        End If
        If t.IsDate Then
            Dim dt = ToDate(v)
            If t.Name = "date" Then dt = dt.Date
            If t.Name = "smalldatetime" Then dt = New DateTime(dt.Year, dt.Month, dt.Day, dt.Hour, dt.Minute, 0).AddMinutes(If(dt.Second >= 30, 1, 0))
            Return FormatDate(dt)
        End If
        If t.IsBinary Then
            If TypeOf v Is Byte() Then Return v
            Return Cp1252.GetBytes(ToText(v))
        End If
        Return v
    End Function

    ''' <summary>The type of a value read back from SQLite when nothing declared it.</summary>
    Public Function TypeOfValue(v As Object) As SqlType
        If TypeOf v Is Long OrElse TypeOf v Is Integer Then
            Dim l = Convert.ToInt64(v)
            Return If(l > Integer.MaxValue OrElse l < Integer.MinValue, New SqlType("bigint"), New SqlType("int"))
        End If
        If TypeOf v Is Double Then Return New SqlType("float")
        If TypeOf v Is Byte() Then Return New SqlType("varbinary", -1)
        Return Nothing
    End Function
End Module
