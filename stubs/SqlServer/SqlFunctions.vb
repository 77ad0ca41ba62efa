' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' SqlFunctions: the T-SQL functions SQLite lacks, added to SQLite under their T-SQL names (or the tsql_ names
' the rewriter gives them). Dates are kept as text 'yyyy-MM-dd HH:mm:ss.fff'.
' STUFF, REPLICATE, tsql_dateplus (a datetime + text, as the rewriter makes it), tsql_xml_concat (FOR XML PATH('')), STDEV and STDEVP too.

Friend Module SqlFunctions

    Public Sub Register()
        For Each t In GetType(SqlFunctions).Assembly.GetTypes()
            If t.IsSubclassOf(GetType(SqliteFunction)) Then SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    Public Function FormatDate(ByVal d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm",
        "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss"}

    ''' <summary>A date from a value SQLite holds: text, a Date, or a number of days since 1900-01-01.</summary>
    Public Function ToDate(ByVal v As Object, Optional ByVal style As Integer = 0) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is Date Then Return v
        If TypeOf v Is String Then
            Dim s As String = CStr(v).Trim()
            Dim d As Date
            If style = 103 OrElse style = 3 Then
                If Date.TryParseExact(s, {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            End If
            If Date.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            If Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        Return New Date(1900, 1, 1).AddDays(Convert.ToDouble(v, CultureInfo.InvariantCulture))
    End Function

    Private Function Part(ByVal p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
        End Select
        ' SQL Server also accepts microsecond, nanosecond, iso_week and tzoffset, but here they
        ' fall through to error 155.
        Throw New SqlError(155, "'" & CStr(p) & "' is not a recognized datepart option.")
    End Function

    Private Function IsNull(ByVal ParamArray v() As Object) As Boolean
        Return v.Any(Function(x) x Is Nothing OrElse TypeOf x Is DBNull)
    End Function

    Public Function DateAdd(ByVal p As Object, ByVal n As Object, ByVal d As Object) As Object
        If IsNull(n, d) Then Return DBNull.Value
        Dim dt As Date = CDate(ToDate(d))
        Dim k As Double = Convert.ToDouble(n, CultureInfo.InvariantCulture)
        Dim i As Integer = CInt(Math.Truncate(k))
        Select Case Part(p)
            Case "year" : dt = dt.AddYears(i)
            Case "quarter" : dt = dt.AddMonths(3 * i)
            Case "month" : dt = dt.AddMonths(i)
            Case "day", "dayofyear", "weekday" : dt = dt.AddDays(i)
            Case "week" : dt = dt.AddDays(7 * i)
            Case "hour" : dt = dt.AddHours(i)
            Case "minute" : dt = dt.AddMinutes(i)
            Case "second" : dt = dt.AddSeconds(i)
            Case "millisecond" : dt = dt.AddMilliseconds(i)
        End Select
        Return FormatDate(dt)
    End Function

    ''' <summary>As T-SQL: the number of part boundaries crossed from a to b.</summary>
    Public Function DateDiff(ByVal p As Object, ByVal a As Object, ByVal b As Object) As Object
        If IsNull(a, b) Then Return DBNull.Value
        Dim x As Date = CDate(ToDate(a))
        Dim y As Date = CDate(ToDate(b))
        Select Case Part(p)
            Case "year" : Return CLng(y.Year - x.Year)
            Case "quarter" : Return CLng((y.Year * 4 + (y.Month - 1) \ 3) - (x.Year * 4 + (x.Month - 1) \ 3))
            Case "month" : Return CLng((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month))
            Case "day", "dayofyear", "weekday" : Return CLng((y.Date - x.Date).TotalDays)
            Case "week" : Return CLng((y.Date.AddDays(-y.DayOfWeek) - x.Date.AddDays(-x.DayOfWeek)).TotalDays / 7)
            ' Results are Long with no range check. SQL Server's DATEDIFF returns int and raises
            ' an overflow error, for example for milliseconds between dates more than about 24.9
            ' days apart.
            Case "hour" : Return y.Ticks \ TimeSpan.TicksPerHour - x.Ticks \ TimeSpan.TicksPerHour
            Case "minute" : Return y.Ticks \ TimeSpan.TicksPerMinute - x.Ticks \ TimeSpan.TicksPerMinute
            Case "second" : Return y.Ticks \ TimeSpan.TicksPerSecond - x.Ticks \ TimeSpan.TicksPerSecond
            Case Else : Return y.Ticks \ TimeSpan.TicksPerMillisecond - x.Ticks \ TimeSpan.TicksPerMillisecond
        End Select
    End Function

    Public Function DatePart(ByVal p As Object, ByVal d As Object) As Object
        If IsNull(d) Then Return DBNull.Value
        Dim dt As Date = CDate(ToDate(d))
        Select Case Part(p)
            Case "year" : Return CLng(dt.Year)
            Case "quarter" : Return CLng((dt.Month - 1) \ 3 + 1)
            Case "month" : Return CLng(dt.Month)
            Case "dayofyear" : Return CLng(dt.DayOfYear)
            Case "day" : Return CLng(dt.Day)
            ' Weeks start on Sunday, as in SQL Server under its default SET DATEFIRST 7, but SET
            ' DATEFIRST never changes week or weekday here. For example, 2024-01-07 (with
            ' 2024-01-01 a Monday) gives (6 + 1) \ 7 + 1 = 2.
            Case "week" : Return CLng((dt.DayOfYear - 1 + CInt(New Date(dt.Year, 1, 1).DayOfWeek)) \ 7 + 1)
            Case "weekday" : Return CLng(dt.DayOfWeek) + 1
            Case "hour" : Return CLng(dt.Hour)
            Case "minute" : Return CLng(dt.Minute)
            Case "second" : Return CLng(dt.Second)
            Case Else : Return CLng(dt.Millisecond)
        End Select
    End Function

    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {101, "MM/dd/yyyy"}, {2, "yy.MM.dd"}, {102, "yyyy.MM.dd"}, {3, "dd/MM/yy"}, {103, "dd/MM/yyyy"},
        {4, "dd.MM.yy"}, {104, "dd.MM.yyyy"}, {5, "dd-MM-yy"}, {105, "dd-MM-yyyy"}, {10, "MM-dd-yy"}, {110, "MM-dd-yyyy"},
        {11, "yy/MM/dd"}, {111, "yyyy/MM/dd"}, {12, "yyMMdd"}, {112, "yyyyMMdd"}, {8, "HH:mm:ss"}, {108, "HH:mm:ss"},
        {14, "HH:mm:ss:fff"}, {114, "HH:mm:ss:fff"}, {20, "yyyy-MM-dd HH:mm:ss"}, {120, "yyyy-MM-dd HH:mm:ss"},
        {21, "yyyy-MM-dd HH:mm:ss.fff"}, {121, "yyyy-MM-dd HH:mm:ss.fff"}, {23, "yyyy-MM-dd"}, {126, "yyyy-MM-ddTHH:mm:ss.fff"}}

    Private ReadOnly StoredDate As New System.Text.RegularExpressions.Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{1,7})?$")

    Public Function IsStoredDate(ByVal s As String) As Boolean
        Return s.Length >= 19 AndAlso StoredDate.IsMatch(s)
    End Function

    ''' <summary>
    ''' A style not in the table, such as 106 or 113, falls back to the style 0 form 'Jan  2 2024
    ''' 12:00AM'. SQL Server has a form of its own for each of these styles.
    ''' </summary>
    Private Function DateText(ByVal d As Date, ByVal style As Integer) As String
        If Styles.ContainsKey(style) Then Return d.ToString(Styles(style), CultureInfo.InvariantCulture)
        Dim h As Integer = d.Hour Mod 12
        Return d.ToString("MMM", CultureInfo.InvariantCulture) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " &
            If(h = 0, 12, h).ToString().PadLeft(2) & ":" & d.ToString("mm") & If(d.Hour < 12, "AM", "PM")
    End Function

    Public Function NumberText(ByVal v As Object) As String
        ' SQL Server's CONVERT(varchar, float) keeps at most six significant digits, so 1234567.0
        ' gives '1.23457e+006' there but '1234567' here.
        If TypeOf v Is Double OrElse TypeOf v Is Single Then
            Dim x As Double = Convert.ToDouble(v)
            If x = Math.Truncate(x) AndAlso Math.Abs(x) < 1.0E+15 Then Return x.ToString("0", CultureInfo.InvariantCulture)
            Return x.ToString("R", CultureInfo.InvariantCulture)
        End If
        If TypeOf v Is Date Then Return FormatDate(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>CONVERT(type, value[, style]) and CAST(value AS type), into the form the stand-in keeps.</summary>
    Public Function ConvertTo(ByVal typ As String, ByVal v As Object, ByVal style As Integer) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim t As String = typ.ToLowerInvariant().Trim()
        Dim args As String() = {}
        Dim p As Integer = t.IndexOf("("c)
        If p > 0 Then
            args = t.Substring(p + 1).TrimEnd(")"c, " "c).Split(","c).Select(Function(x) x.Trim()).ToArray()
            t = t.Substring(0, p).Trim()
        End If
        Try
            Select Case t
                ' No range check is made, so CAST(300 AS tinyint) gives 300 here. SQL Server
                ' raises an arithmetic overflow error.
                Case "int", "integer", "bigint", "smallint", "tinyint"
                    If TypeOf v Is String Then
                        Dim l As Long
                        If Long.TryParse(CStr(v).Trim(), NumberStyles.AllowLeadingSign Or NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite, CultureInfo.InvariantCulture, l) Then Return l
                        Throw New SqlError(245, "Conversion failed when converting the varchar value '" & CStr(v) & "' to data type " & t & ".")
                    End If
                    Return CLng(Math.Truncate(Convert.ToDouble(v, CultureInfo.InvariantCulture)))
                Case "decimal", "numeric", "money", "smallmoney"
                    ' The value stays a Double and the precision is never read, so nothing
                    ' overflows. SQL Server raises an overflow error when the digits exceed the
                    ' precision.
                    Dim scale As Integer = If(t.EndsWith("money"), 4, If(args.Length > 1, CInt(args(1)), 0))
                    Dim x As Double = Math.Round(Convert.ToDouble(v, CultureInfo.InvariantCulture), scale, MidpointRounding.AwayFromZero)
                    If scale = 0 Then Return CLng(x)
                    Return x
                Case "float", "real"
                    Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
                Case "bit"
                    ' Any text other than 'false', '0' and the empty text gives 1, so 'abc'
                    ' becomes 1 here. SQL Server raises conversion error 245.
                    If TypeOf v Is String Then
                        Dim s As String = CStr(v).Trim().ToLowerInvariant()
                        Return If(s = "true" OrElse (s <> "false" AndAlso s <> "0" AndAlso s <> ""), 1L, 0L)
                    End If
                    Return If(Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0, 1L, 0L)
                ' smalldatetime is not rounded to the minute, nor datetime to 1/300 s steps. Both
                ' keep the milliseconds as FormatDate writes them.
                Case "datetime", "smalldatetime", "datetime2", "date"
                    Dim d As Date = CDate(ToDate(v, style))
                    Return FormatDate(If(t = "date", d.Date, d))
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname"
                    Dim s As String
                    ' Text in the stored date form is restyled, so CONVERT(varchar, '2024-01-02
                    ' 00:00:00') gives 'Jan  2 2024 12:00AM' here. SQL Server leaves text
                    ' converted to text as it was.
                    If TypeOf v Is String AndAlso IsStoredDate(CStr(v)) Then
                        s = DateText(CDate(ToDate(v)), style)
                    ElseIf TypeOf v Is Byte() Then
                        s = Encoding.Default.GetString(CType(v, Byte()))
                    Else
                        s = NumberText(v)
                    End If
                    Dim n As Integer = 30
                    If args.Length > 0 AndAlso Not Integer.TryParse(args(0), n) Then n = Integer.MaxValue
                    If t = "text" OrElse t = "ntext" Then n = Integer.MaxValue
                    If t.EndsWith("char") AndAlso Not t.EndsWith("varchar") AndAlso s.Length < n AndAlso n < 8000 Then s = s.PadRight(n)
                    ' Too-long values are cut for every type. SQL Server instead gives '*' for an
                    ' int that does not fit, as in CAST(12345 AS varchar(3)).
                    Return If(s.Length > n, s.Substring(0, n), s)
                Case "uniqueidentifier"
                    Return New Guid(CStr(v)).ToString().ToUpperInvariant()
                Case "varbinary", "binary", "image"
                    If TypeOf v Is String Then Return Encoding.Default.GetBytes(CStr(v))
                    Return v
            End Select
        Catch ex As SqlError
            Throw
        Catch ex As Exception
            Throw New SqlError(245, "Conversion failed when converting the value '" & Convert.ToString(v, CultureInfo.InvariantCulture) & "' to data type " & t & ".")
        End Try
        Return v
    End Function

    Private Function Str(ByVal v As Object) As String
        Return NumberText(v)
    End Function

    <SqliteFunction(Name:="getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Public Class FnGetDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            ' At SQL Server's datetime precision (1/300 s), as the time is read back through TDS: a time kept by GETDATE()
            ' and compared again with the value read (the UPC history's SavedDttm) is found.
            Dim n As Date = Date.Now
            Return FormatDate(n.Date.AddMilliseconds(Math.Round(Math.Round(n.TimeOfDay.TotalMilliseconds * 0.3) / 0.3)))
        End Function
    End Class

    <SqliteFunction(Name:="getutcdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Public Class FnGetUtcDate
        Inherits SqliteFunction
        ''' <summary>
        ''' Unlike FnGetDate, this time is not rounded to 1/300 s, so it can hold milliseconds such
        ''' as .001. A SQL Server datetime never holds these.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return FormatDate(Date.UtcNow)
        End Function
    End Class

    <SqliteFunction(Name:="dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class FnDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateAdd(args(0), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="datediff", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class FnDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateDiff(args(0), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="datepart", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnDatePart
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DatePart(args(0), args(1))
        End Function
    End Class

    <SqliteFunction(Name:="datename", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnDateName
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(1)) Then Return DBNull.Value
            Select Case Part(args(0))
                Case "month" : Return CDate(ToDate(args(1))).ToString("MMMM", CultureInfo.InvariantCulture)
                Case "weekday" : Return CDate(ToDate(args(1))).ToString("dddd", CultureInfo.InvariantCulture)
            End Select
            Return Str(DatePart(args(0), args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DatePart("year", args(0))
        End Function
    End Class

    <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DatePart("month", args(0))
        End Function
    End Class

    <SqliteFunction(Name:="day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DatePart("day", args(0))
        End Function
    End Class

    <SqliteFunction(Name:="tsql_convert", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class FnConvert
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim style As Integer = 0
            If args.Length > 2 AndAlso Not IsNull(args(2)) Then style = Convert.ToInt32(args(2), CultureInfo.InvariantCulture)
            Return ConvertTo(CStr(args(0)), args(1), style)
        End Function
    End Class

    <SqliteFunction(Name:="tsql_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            ' A negative length gives empty text here. SQL Server's LEFT raises an invalid length
            ' error, and RIGHT below differs the same way.
            Return s.Substring(0, Math.Max(0, Math.Min(s.Length, Convert.ToInt32(args(1)))))
        End Function
    End Class

    ''' <summary>REPLICATE(text, n): the text n times; NULL for a negative n.</summary>
    <SqliteFunction(Name:="replicate", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnReplicate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0), args(1)) OrElse Convert.ToInt32(args(1)) < 0 Then Return DBNull.Value
            Return String.Concat(Enumerable.Repeat(Str(args(0)), Convert.ToInt32(args(1))))
        End Function
    End Class

    ' STR(number [, length [, decimals]]): the number rounded to its decimals, right-aligned in length characters
    ' (10 and 0 by default); a number that does not fit gives length asterisks.
    <SqliteFunction(Name:="str", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class FnStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Dim length As Integer = If(args.Length > 1, Convert.ToInt32(args(1)), 10)
            Dim text As String = Convert.ToDouble(args(0), CultureInfo.InvariantCulture).ToString("F" & If(args.Length > 2, Convert.ToInt32(args(2)), 0), CultureInfo.InvariantCulture)
            Return If(text.Length > length, New String("*"c, length), text.PadLeft(length))
        End Function
    End Class

    <SqliteFunction(Name:="tsql_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnRight
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            Dim n As Integer = Math.Max(0, Math.Min(s.Length, Convert.ToInt32(args(1))))
            Return s.Substring(s.Length - n)
        End Function
    End Class

    <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnLen
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args) Then Return DBNull.Value
            Return CLng(Str(args(0)).TrimEnd(" "c).Length)
        End Function
    End Class

    ''' <summary>DATALENGTH: the bytes of a value, trailing spaces kept (text counted as varchar, one byte a character).</summary>
    <SqliteFunction(Name:="datalength", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnDataLength
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args) Then Return DBNull.Value
            If TypeOf args(0) Is Byte() Then Return CLng(CType(args(0), Byte()).Length)
            ' Numbers are counted as the bytes of their text, so DATALENGTH(12345) gives 5 here
            ' but 4 in SQL Server.
            Return CLng(Encoding.Default.GetByteCount(Str(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="charindex", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class FnCharIndex
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0), args(1)) Then Return DBNull.Value
            Dim start As Integer = If(args.Length > 2, Math.Max(1, Convert.ToInt32(args(2))), 1)
            Dim s As String = Str(args(1))
            If start > s.Length Then Return 0L
            Return CLng(s.IndexOf(Str(args(0)), start - 1, StringComparison.OrdinalIgnoreCase) + 1)
        End Function
    End Class

    ''' <summary>
    ''' STUFF(text, start, length, replace): the text with length characters from start (1-based) taken out and
    ''' replace put in their place. As SQL Server: NULL when start is below 1 or past the text's end, or length is
    ''' below 0; a length past the end takes out the rest; a NULL replace only takes out.
    ''' </summary>
    <SqliteFunction(Name:="stuff", Arguments:=4, FuncType:=FunctionType.Scalar)>
    Public Class FnStuff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0), args(1), args(2)) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            Dim start As Long = Convert.ToInt64(args(1), CultureInfo.InvariantCulture)
            Dim n As Long = Convert.ToInt64(args(2), CultureInfo.InvariantCulture)
            If start < 1 OrElse start > s.Length OrElse n < 0 Then Return DBNull.Value
            Dim put As String = If(IsNull(args(3)), "", Str(args(3)))
            Dim cut As Integer = CInt(Math.Min(n, s.Length - start + 1))
            Return s.Substring(0, CInt(start) - 1) & put & s.Substring(CInt(start) - 1 + cut)
        End Function
    End Class

    Private ReadOnly TimeFormats As String() = {"H:mm", "H:mm:ss", "H:mm:ss.FFFFFFF", "h:mmtt", "h:mm tt", "h:mm:sstt", "h:mm:ss tt"}

    ''' <summary>
    ''' A datetime plus a text, as SQL Server adds them: the text becomes a datetime (a time alone, '09:00', is that
    ''' time on 1900-01-01, day 0) and the two are added as days since 1900-01-01. So APPOINTMENTDATE + '09:00' is
    ''' that date at 09:00. Either argument may be the text; NULL when either is NULL.
    ''' </summary>
    Public Function DatePlus(ByVal a As Object, ByVal b As Object) As Object
        If IsNull(a, b) Then Return DBNull.Value
        Dim base As New Date(1900, 1, 1)
        Return FormatDate(base.Add(DaysOf(a) - base).Add(DaysOf(b) - base))
    End Function

    Private Function DaysOf(ByVal v As Object) As Date
        If TypeOf v Is String Then
            Dim d As Date
            If Date.TryParseExact(CStr(v).Trim(), TimeFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return New Date(1900, 1, 1).Add(d.TimeOfDay)
        End If
        Return CDate(ToDate(v))
    End Function

    <SqliteFunction(Name:="tsql_dateplus", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FnDatePlus
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DatePlus(args(0), args(1))
        End Function
    End Class

    ''' <summary>STDEV: the sample standard deviation of the values not NULL; NULL for fewer than two.</summary>
    <SqliteFunction(Name:="stdev", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Public Class FnStdev
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If contextData Is Nothing Then contextData = New List(Of Double)
            If Not IsNull(args(0)) Then CType(contextData, List(Of Double)).Add(Convert.ToDouble(args(0), CultureInfo.InvariantCulture))
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return Deviation(TryCast(contextData, List(Of Double)), 1)
        End Function
    End Class

    ''' <summary>STDEVP: the population standard deviation of the values not NULL; NULL for none.</summary>
    <SqliteFunction(Name:="stdevp", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Public Class FnStdevP
        Inherits FnStdev
        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return Deviation(TryCast(contextData, List(Of Double)), 0)
        End Function
    End Class

    Private Function Deviation(ByVal values As List(Of Double), ByVal lessBy As Integer) As Object
        If values Is Nothing OrElse values.Count - lessBy < 1 Then Return DBNull.Value
        Dim mean As Double = values.Average()
        Return Math.Sqrt(values.Sum(Function(v) (v - mean) * (v - mean)) / (values.Count - lessBy))
    End Function

    ''' <summary>
    ''' tsql_xml_concat(escape, value, dir1, key1, ...): the aggregate the rewriter puts for FOR XML PATH(''): the
    ''' rows' values (NULLs left out) joined without separator in the order of the keys ('A' ascending, 'D'
    ''' descending; text without regard to case), XML-escaped when escape is 1; NULL for no rows.
    ''' </summary>
    <SqliteFunction(Name:="tsql_xml_concat", Arguments:=-1, FuncType:=FunctionType.Aggregate)>
    Public Class FnXmlConcat
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If contextData Is Nothing Then contextData = New List(Of Object())
            CType(contextData, List(Of Object())).Add(CType(args.Clone(), Object()))
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Dim rows = TryCast(contextData, List(Of Object()))
            If rows Is Nothing OrElse rows.Count = 0 Then Return DBNull.Value
            rows.Sort(Function(a, b)
                          For k = 2 To a.Length - 2 Step 2
                              Dim r As Integer = CompareValues(a(k + 1), b(k + 1))
                              If r <> 0 Then Return If(Str(a(k)) = "D", -r, r)
                          Next
                          Return 0
                      End Function)
            Dim sb As New StringBuilder
            For Each r In rows
                If IsNull(r(1)) Then Continue For
                Dim v As String = Str(r(1))
                If Convert.ToInt64(r(0)) = 1 Then v = v.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
                sb.Append(v)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            If IsNull(a) Then Return If(IsNull(b), 0, -1)
            If IsNull(b) Then Return 1
            If TypeOf a Is String OrElse TypeOf b Is String Then Return String.Compare(Str(a), Str(b), StringComparison.OrdinalIgnoreCase)
            Return Convert.ToDouble(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDouble(b, CultureInfo.InvariantCulture))
        End Function
    End Class

    <SqliteFunction(Name:="newid", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Public Class FnNewId
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return Guid.NewGuid().ToString().ToUpperInvariant()
        End Function
    End Class

    ''' <summary>ISNUMERIC: 1 where the text reads as a number (059 ViolationTypeManagement's next violation type id), else 0.</summary>
    <SqliteFunction(Name:="isnumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FnIsNumeric
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Double
            Return If(Not IsNull(args) AndAlso Double.TryParse(Str(args(0)), NumberStyles.Any, CultureInfo.InvariantCulture, d), 1L, 0L)
        End Function
    End Class

End Module
