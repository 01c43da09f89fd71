' Stand-in for SQL Server: T-SQL types, SQL Server's implicit conversions, and the functions and the Japanese_CI_AS collation registered on SQLite.

''' <summary>A T-SQL type with its length/precision/scale; IsNullLit marks the type of a bare NULL.</summary>
Public Class TType
    Public T As SqlType = SqlType.VarChar
    Public Len As Integer = 30
    Public Prec As Integer = 18
    Public Scale As Integer = 0
    Public IsNullLit As Boolean

    Public Sub New(t As SqlType, Optional len As Integer = 30, Optional prec As Integer = 18, Optional scale As Integer = 0)
        Me.T = t : Me.Len = len : Me.Prec = prec : Me.Scale = scale
    End Sub

    Public Shared ReadOnly IntT As New TType(SqlType.Int)
    Public Shared ReadOnly NullT As New TType(SqlType.Int) With {.IsNullLit = True}

    Public ReadOnly Property IsStr As Boolean
        Get
            Return T = SqlType.VarChar OrElse T = SqlType.NVarChar OrElse T = SqlType.Char OrElse T = SqlType.NChar OrElse T = SqlType.Text OrElse T = SqlType.NText
        End Get
    End Property
    Public ReadOnly Property IsDate As Boolean
        Get
            Return T = SqlType.DateTime
        End Get
    End Property
    Public ReadOnly Property IsNum As Boolean
        Get
            Return Not IsStr AndAlso Not IsDate AndAlso T <> SqlType.VarBinary
        End Get
    End Property
    Public ReadOnly Property IsExact As Boolean
        Get
            Return T = SqlType.Int OrElse T = SqlType.BigInt OrElse T = SqlType.SmallInt OrElse T = SqlType.TinyInt OrElse T = SqlType.Bit
        End Get
    End Property

    ''' <summary>SQL Server's data type precedence (higher wins).</summary>
    Public ReadOnly Property Rank As Integer
        Get
            If IsNullLit Then Return 0
            Select Case T
                Case SqlType.DateTime : Return 20
                Case SqlType.Float : Return 19
                Case SqlType.Real : Return 18
                Case SqlType.Decimal : Return 17
                Case SqlType.Money : Return 16
                Case SqlType.BigInt : Return 15
                Case SqlType.Int : Return 14
                Case SqlType.SmallInt : Return 13
                Case SqlType.TinyInt : Return 12
                Case SqlType.Bit : Return 11
                Case SqlType.NText : Return 10
                Case SqlType.Text : Return 9
                Case SqlType.NVarChar : Return 8
                Case SqlType.NChar : Return 7
                Case SqlType.VarChar : Return 6
                Case SqlType.Char : Return 5
                Case Else : Return 4
            End Select
        End Get
    End Property

    Public Shared Function Higher(a As TType, b As TType) As TType
        If b Is Nothing Then Return a
        If a Is Nothing Then Return b
        If a.IsStr AndAlso b.IsStr Then
            Dim r = If(a.Rank >= b.Rank, a, b)
            Return New TType(r.T, Math.Max(a.Len, b.Len))
        End If
        Return If(b.Rank > a.Rank, b, a)
    End Function

    ''' <summary>Parses a T-SQL type name: "varchar(50)", "[decimal](18, 0)", "INTEGER" (SQLite's identity column).</summary>
    Public Shared Function Parse(decl As String, Optional castDefault As Boolean = False) As TType
        Dim m = Regex.Match(If(decl, "").Replace("[", "").Replace("]", ""), "^\s*(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?", RegexOptions.IgnoreCase)
        Dim name = m.Groups(1).Value.ToLowerInvariant()
        Dim a = m.Groups(2).Value, b = m.Groups(3).Value
        Dim n As Integer = If(a = "", If(castDefault, 30, 1), If(a.ToLowerInvariant() = "max", 0, CInt(Val(a))))
        Select Case name
            Case "int", "integer" : Return New TType(SqlType.Int)
            Case "bigint" : Return New TType(SqlType.BigInt)
            Case "smallint" : Return New TType(SqlType.SmallInt)
            Case "tinyint" : Return New TType(SqlType.TinyInt)
            Case "bit" : Return New TType(SqlType.Bit)
            Case "decimal", "numeric", "dec"
                Return New TType(SqlType.Decimal, 0, If(a = "", 18, CInt(Val(a))), If(b = "", 0, CInt(Val(b))))
            Case "money", "smallmoney" : Return New TType(SqlType.Money, 0, 19, 4)
            Case "float", "double", "real" : Return New TType(If(name = "real", SqlType.Real, SqlType.Float))
            ' date, datetime2 and time all become datetime here, so they share its 1753 lower
            ' bound and its millisecond text; SQL Server keeps them as distinct types with their
            ' own ranges, precision and precedence.
            Case "datetime", "smalldatetime", "date", "datetime2", "time" : Return New TType(SqlType.DateTime)
            Case "nvarchar", "sysname" : Return New TType(SqlType.NVarChar, If(name = "sysname", 128, n))
            Case "char" : Return New TType(SqlType.Char, n)
            Case "nchar" : Return New TType(SqlType.NChar, n)
            Case "text" : Return New TType(SqlType.Text, 0)
            Case "ntext" : Return New TType(SqlType.NText, 0)
            Case "varbinary", "binary", "image" : Return New TType(SqlType.VarBinary, n)
            ' uniqueidentifier becomes varchar(36) here, whereas SQL Server keeps it as a type of
            ' its own with its own precedence and conversion rules.
            Case "uniqueidentifier" : Return New TType(SqlType.VarChar, 36)
            Case "varchar" : Return New TType(SqlType.VarChar, n)
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>The declared type written into SQLite (its affinity follows from it).</summary>
    Public Function Decl() As String
        Select Case T
            Case SqlType.Decimal : Return "decimal(" & Prec & "," & Scale & ")"
            Case SqlType.VarChar, SqlType.NVarChar, SqlType.Char, SqlType.NChar, SqlType.VarBinary
                Return T.ToString().ToLowerInvariant() & "(" & If(Len = 0, "max", CStr(Len)) & ")"
            Case SqlType.Float : Return "float"
            Case SqlType.DateTime : Return "datetime"
            Case Else : Return T.ToString().ToLowerInvariant()
        End Select
    End Function

    Public Function ToColumn(name As String) As ColumnInfo
        Return New ColumnInfo With {.Name = name, .Type = T, .Length = If(IsStr AndAlso Len > 8000, 0, Len), .Precision = CByte(Math.Min(38, Prec)), .Scale = CByte(Scale)}
    End Function
End Class

''' <summary>An error raised inside the engine with SQL Server's number and text.</summary>
Public Class TsqlException
    Inherits Exception
    Public ReadOnly Err As SqlError
    Public Sub New(number As Integer, message As String, Optional severity As Byte = 16)
        MyBase.New("#TSQL#" & number & "#" & severity & "#" & message)
        Err = New SqlError(number, severity, message)
    End Sub
    ''' <summary>Gets the error back out of a message that went through SQLite.</summary>
    Public Shared Function FromMessage(msg As String) As SqlError
        Dim m = Regex.Match(If(msg, ""), "#TSQL#(\d+)#(\d+)#(.*?)('\.?)?$", RegexOptions.Singleline)
        If Not m.Success Then Return Nothing
        Dim text = m.Groups(3).Value
        Return New SqlError(CInt(m.Groups(1).Value), CByte(m.Groups(2).Value), text)
    End Function
End Class

''' <summary>SQL Server's conversions on SQLite storage values (Long, Double, String; datetimes as sortable text).</summary>
Public Module Conv
    ''' <summary>
    ''' Stored times keep exact milliseconds through this format, whereas SQL Server's datetime
    ''' rounds them to steps of .000, .003 or .007 seconds.
    ''' </summary>
    Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Months() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function TypeName(t As TType) As String
        Select Case t.T
            Case SqlType.Decimal : Return "numeric"
            Case Else : Return t.T.ToString().ToLowerInvariant()
        End Select
    End Function

    ''' <summary>Parses the date strings SQL Server accepts (year first as y/m/d, yyyymmdd, m/d/yyyy, '' = 1900-01-01).</summary>
    Public Function ParseDate(s As String) As Date
        s = s.Trim()
        If s = "" Then Return New Date(1900, 1, 1)
        Dim d As Date
        ' Day and month order is fixed here: separated year-first forms are read as y-m-d and the
        ' rest as m/d/y, whereas SQL Server reads separated forms according to the session's SET
        ' DATEFORMAT and SET LANGUAGE.
        Dim m = Regex.Match(s, "^(\d{4})[/\-.](\d{1,2})[/\-.](\d{1,2})(?:(?:T|\s+)(.*))?$")
        If Not m.Success Then m = Regex.Match(s, "^(\d{4})(\d{2})(\d{2})(?:\s+(.*))?$")
        Dim y, mo, dd As Integer
        Dim rest As String
        If m.Success Then
            y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : dd = CInt(m.Groups(3).Value) : rest = m.Groups(4).Value
        Else
            m = Regex.Match(s, "^(\d{1,2})[/\-.](\d{1,2})[/\-.](\d{4})(?:\s+(.*))?$")
            If m.Success Then
                mo = CInt(m.Groups(1).Value) : dd = CInt(m.Groups(2).Value) : y = CInt(m.Groups(3).Value) : rest = m.Groups(4).Value
            ElseIf Date.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then
                Return d
            Else
                Dim tm = ParseTime(s)
                If tm.HasValue Then Return New Date(1900, 1, 1).Add(tm.Value)
                Throw New TsqlException(241, "Conversion failed when converting date and/or time from character string.")
            End If
        End If
        If y < 1753 OrElse mo < 1 OrElse mo > 12 OrElse dd < 1 OrElse dd > Date.DaysInMonth(y, mo) Then
            Throw New TsqlException(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.")
        End If
        d = New Date(y, mo, dd)
        If rest <> "" Then
            Dim tm = ParseTime(rest)
            If Not tm.HasValue Then Throw New TsqlException(241, "Conversion failed when converting date and/or time from character string.")
            d = d.Add(tm.Value)
        End If
        Return d
    End Function

    Private Function ParseTime(s As String) As TimeSpan?
        Dim m = Regex.Match(s.Trim(), "^(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,3})\d*)?)?\s*(AM|PM)?$", RegexOptions.IgnoreCase)
        If Not m.Success Then Return Nothing
        Dim h = CInt(m.Groups(1).Value)
        Dim ap = m.Groups(5).Value.ToUpperInvariant()
        If ap = "PM" AndAlso h < 12 Then h += 12
        If ap = "AM" AndAlso h = 12 Then h = 0
        Dim ms = If(m.Groups(4).Value = "", 0, CInt(m.Groups(4).Value.PadRight(3, "0"c)))
        Dim sec = If(m.Groups(3).Value = "", 0, CInt(m.Groups(3).Value))
        If h > 23 OrElse CInt(m.Groups(2).Value) > 59 OrElse sec > 59 Then Return Nothing
        Return New TimeSpan(0, h, CInt(m.Groups(2).Value), sec, ms)
    End Function

    Public Function ToDate(v As Object) As Date
        If TypeOf v Is Date Then Return CDate(v)
        If TypeOf v Is String Then Return ParseDate(CStr(v))
        Return New Date(1900, 1, 1).AddDays(Convert.ToDouble(v, Inv))
    End Function

    Public Function DateText(d As Date) As String
        Return d.ToString(DateFmt, Inv)
    End Function

    Private Function NumText(v As Object, src As TType) As String
        If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
            Dim dv = Convert.ToDouble(v, Inv)
            If src IsNot Nothing AndAlso (src.T = SqlType.Decimal OrElse src.T = SqlType.Money) Then
                Return Math.Round(CDec(dv), If(src.T = SqlType.Money, 2, src.Scale)).ToString("F" & If(src.T = SqlType.Money, 2, src.Scale), Inv)
            End If
            If src IsNot Nothing AndAlso src.IsExact Then Return CLng(Math.Truncate(dv)).ToString(Inv)
            ' A float becomes round-trip text here, so 1234567.0 gives "1234567"; SQL Server's
            ' default style shows at most six significant digits and gives "1.23457e+006".
            Return dv.ToString("R", Inv)
        End If
        Return Convert.ToString(v, Inv)
    End Function

    Private Function DateToText(d As Date, style As Integer) As String
        Select Case style
            Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
            Case 112 : Return d.ToString("yyyyMMdd", Inv)
            Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
            Case 120, 20 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
            Case 121, 21 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 108, 8 : Return d.ToString("HH:mm:ss", Inv)
            Case 11 : Return d.ToString("yy/MM/dd", Inv)
            Case 12 : Return d.ToString("yyMMdd", Inv)
            ' Any style not listed falls back to the "mon dd yyyy hh:miAM" text of style 0,
            ' whereas SQL Server rejects a style it does not support with an error.
            Case Else
                Dim h = d.Hour Mod 12 : If h = 0 Then h = 12
                Return Months(d.Month - 1) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " & h.ToString().PadLeft(2) & ":" & d.ToString("mm", Inv) & If(d.Hour < 12, "AM", "PM")
        End Select
    End Function

    ''' <summary>Converts a storage value to the target type as SQL Server's CONVERT/CAST/implicit conversion does; gives a storage value.</summary>
    Public Function ConvertTo(v As Object, target As TType, Optional style As Integer = -1, Optional src As TType = Nothing, Optional explicitCast As Boolean = True) As Object
        If IsNull(v) Then Return DBNull.Value
        If TypeOf v Is Byte() Then v = Encoding.UTF8.GetString(CType(v, Byte()))
        Dim srcIsDate = src IsNot Nothing AndAlso src.IsDate
        If TypeOf v Is Date Then v = DateText(CDate(v)) : srcIsDate = True
        If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then v = CDbl(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then v = CLng(v)
        Dim s = TryCast(v, String)
        Select Case target.T
            Case SqlType.VarChar, SqlType.NVarChar, SqlType.Char, SqlType.NChar, SqlType.Text, SqlType.NText
                Dim r As String
                If s Is Nothing Then
                    r = NumText(v, src)
                ElseIf srcIsDate Then
                    r = DateToText(ParseDate(s), style)
                Else
                    r = s
                End If
                If explicitCast AndAlso target.Len > 0 AndAlso r.Length > target.Len Then r = r.Substring(0, target.Len)
                If (target.T = SqlType.Char OrElse target.T = SqlType.NChar) AndAlso target.Len > 0 Then r = r.PadRight(target.Len)
                Return r
            Case SqlType.DateTime
                Return DateText(ToDate(v))
            Case SqlType.Int, SqlType.BigInt, SqlType.SmallInt, SqlType.TinyInt, SqlType.Bit
                Dim r As Long
                If s IsNot Nothing Then
                    Dim t = s.Trim()
                    ' A datetime converted to an integer is floored to whole days from 1900-01-01,
                    ' so noon on a day stays that day; SQL Server rounds instead, so times from
                    ' noon give the next day.
                    If srcIsDate Then Return CLng(Math.Floor((ParseDate(t) - New Date(1900, 1, 1)).TotalDays))
                    If t = "" Then
                        r = 0
                    ElseIf target.T = SqlType.Bit AndAlso (t.ToLowerInvariant() = "true" OrElse t.ToLowerInvariant() = "false") Then
                        r = If(t.ToLowerInvariant() = "true", 1, 0)
                    ElseIf Not Long.TryParse(t, NumberStyles.AllowLeadingSign, Inv, r) Then
                        Throw New TsqlException(245, "Conversion failed when converting the varchar value '" & s & "' to data type " & TypeName(target) & ".")
                    End If
                ElseIf TypeOf v Is Double Then
                    r = CLng(Math.Truncate(CDbl(v)))
                Else
                    r = CLng(v)
                End If
                If target.T = SqlType.Bit Then Return If(r <> 0, 1L, 0L)
                ' Only int gets a range check here, so out-of-range smallint and tinyint values
                ' pass and later fail as .NET overflows in ToClr's CShort or CByte; SQL Server
                ' raises an arithmetic overflow error for them.
                If target.T = SqlType.Int AndAlso (r > Integer.MaxValue OrElse r < Integer.MinValue) Then
                    Throw New TsqlException(8115, "Arithmetic overflow error converting expression to data type int.")
                End If
                Return r
            Case Else ' decimal, money, float, real
                ' Decimal and money go through Double, so digits beyond about 15 to 17 significant
                ' ones are lost and the declared precision is never checked; SQL Server keeps
                ' these values exact and raises an overflow when a value exceeds the precision.
                Dim d As Double
                If s IsNot Nothing Then
                    Dim t = s.Trim()
                    If t = "" AndAlso target.T <> SqlType.Decimal Then
                        d = 0
                    ElseIf Not Double.TryParse(t, NumberStyles.Float, Inv, d) Then
                        If target.T = SqlType.Decimal Then Throw New TsqlException(8114, "Error converting data type varchar to numeric.")
                        Throw New TsqlException(8114, "Error converting data type varchar to " & TypeName(target) & ".")
                    End If
                Else
                    d = Convert.ToDouble(v, Inv)
                End If
                If target.T = SqlType.Decimal Then d = Math.Round(d, target.Scale, MidpointRounding.AwayFromZero)
                If target.T = SqlType.Money Then d = Math.Round(d, 4, MidpointRounding.AwayFromZero)
                If target.T = SqlType.Decimal AndAlso target.Scale = 0 AndAlso Math.Abs(d) < 9.2E+18 Then Return CLng(d)
                Return d
        End Select
    End Function

    ''' <summary>A storage value as the .NET value a client gets for a column of type t.</summary>
    Public Function ToClr(v As Object, t As TType) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim s = ConvertTo(v, t, -1, Nothing, False)
        Select Case t.T
            Case SqlType.Int : Return CInt(CLng(s))
            Case SqlType.BigInt : Return CLng(s)
            Case SqlType.SmallInt : Return CShort(CLng(s))
            Case SqlType.TinyInt : Return CByte(CLng(s))
            Case SqlType.Bit : Return CLng(s) <> 0
            Case SqlType.Decimal : Return Math.Round(Convert.ToDecimal(s, Inv), t.Scale)
            Case SqlType.Money : Return Math.Round(Convert.ToDecimal(s, Inv), 4)
            Case SqlType.Float : Return Convert.ToDouble(s, Inv)
            Case SqlType.Real : Return Convert.ToSingle(s, Inv)
            Case SqlType.DateTime : Return ParseDate(CStr(s))
            Case SqlType.VarBinary : Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(CStr(s)))
            Case Else : Return CStr(s)
        End Select
    End Function

    ''' <summary>A parameter value as a SQLite storage value.</summary>
    Public Function ToStorage(v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        If TypeOf v Is Date Then Return DateText(CDate(v))
        If TypeOf v Is Decimal Then
            Dim d = CDec(v)
            If d = Decimal.Truncate(d) AndAlso Math.Abs(d) < 9.2E+18D Then Return CLng(d)
            Return CDbl(d)
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Single Then Return CDbl(v)
        Return v
    End Function

    ' ---- Japanese_CI_AS: case, width and kana type are ignored; trailing blanks too ----
    Public Function CiKey(s As String) As String
        If s Is Nothing Then Return Nothing
        s = s.TrimEnd(" "c)
        Dim ascii = True
        For Each c In s
            If AscW(c) > 127 Then ascii = False : Exit For
        Next
        If ascii Then Return s.ToUpperInvariant()
        s = s.Normalize(NormalizationForm.FormKC)
        Dim sb As New StringBuilder(s.Length)
        For Each c In s
            Dim code = AscW(c)
            If code >= &H3041 AndAlso code <= &H3096 Then c = ChrW(code + &H60)
            sb.Append(c)
        Next
        Return sb.ToString().ToUpperInvariant()
    End Function

    Public Function CiCompare(a As String, b As String) As Integer
        ' Ordering compares the code points of the folded keys, whereas SQL Server's
        ' Japanese_CI_AS orders by the collation's linguistic weights, so the sort order of
        ' punctuation, digits and letters against each other can differ.
        Return String.CompareOrdinal(CiKey(a), CiKey(b))
    End Function

    Private ReadOnly LikeCache As New Concurrent.ConcurrentDictionary(Of String, Regex)

    ''' <summary>T-SQL LIKE (%, _, [..], [^..], ESCAPE) under Japanese_CI_AS.</summary>
    Public Function TsqlLike(value As Object, pattern As Object, esc As Object) As Object
        If IsNull(value) OrElse IsNull(pattern) Then Return DBNull.Value
        Dim e As String = If(IsNull(esc), "", CStr(esc))
        Dim p = CStr(ConvertTo(pattern, New TType(SqlType.VarChar, 0), -1, Nothing, False))
        Dim rx = LikeCache.GetOrAdd(e & ChrW(0) & p, Function(k) BuildLike(p, e))
        Dim s = CStr(ConvertTo(value, New TType(SqlType.VarChar, 0), -1, Nothing, False))
        Return If(rx.IsMatch(CiKey(s)), 1L, 0L)
    End Function

    Private Function BuildLike(p As String, esc As String) As Regex
        Dim sb As New StringBuilder("^")
        Dim i = 0
        While i < p.Length
            Dim c = p(i)
            If esc <> "" AndAlso c = esc(0) AndAlso i + 1 < p.Length Then
                sb.Append(Regex.Escape(CiKey(p(i + 1).ToString()))) : i += 2 : Continue While
            End If
            Select Case c
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append(".")
                Case "["c
                    Dim j = p.IndexOf("]"c, i + 1)
                    If j < 0 Then
                        sb.Append("\[")
                    Else
                        Dim body = p.Substring(i + 1, j - i - 1)
                        Dim neg = body.StartsWith("^")
                        If neg Then body = body.Substring(1)
                        sb.Append("[" & If(neg, "^", "") & Regex.Escape(CiKey(body)).Replace("\-", "-").Replace("]", "\]") & "]")
                        i = j
                    End If
                Case Else : sb.Append(Regex.Escape(CiKey(c.ToString())))
            End Select
            i += 1
        End While
        sb.Append("$")
        Return New Regex(sb.ToString(), RegexOptions.Singleline Or RegexOptions.CultureInvariant)
    End Function

    ' ---- date and string functions ----
    Private Function Part(p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "yyyy", "yy", "year" : Return "y"
            Case "qq", "q", "quarter" : Return "q"
            Case "mm", "m", "month" : Return "m"
            Case "dd", "d", "day" : Return "d"
            Case "dy", "y", "dayofyear" : Return "dy"
            Case "wk", "ww", "week" : Return "wk"
            Case "dw", "w", "weekday" : Return "dw"
            Case "hh", "hour" : Return "h"
            Case "mi", "n", "minute" : Return "mi"
            Case "ss", "s", "second" : Return "s"
            Case "ms", "millisecond" : Return "ms"
            ' Parts such as microsecond, nanosecond and iso_week fall through to error 155 here,
            ' though SQL Server accepts them.
            Case Else : Throw New TsqlException(155, "'" & CStr(p) & "' is not a recognized datepart option.", 15)
        End Select
    End Function

    Public Function DatePart(p As Object, v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim d = ToDate(v)
        Select Case Part(p)
            Case "y" : Return CLng(d.Year)
            Case "q" : Return CLng((d.Month + 2) \ 3)
            Case "m" : Return CLng(d.Month)
            Case "d" : Return CLng(d.Day)
            Case "dy" : Return CLng(d.DayOfYear)
            ' Weeks and weekdays always count from Sunday here, whatever SET DATEFIRST says; SQL
            ' Server's week and weekday parts follow that setting, which gives Sunday only under
            ' us_english and similar defaults.
            Case "wk" : Return CLng((d.DayOfYear + CInt(New Date(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1)
            Case "dw" : Return CLng(d.DayOfWeek) + 1
            Case "h" : Return CLng(d.Hour)
            Case "mi" : Return CLng(d.Minute)
            Case "s" : Return CLng(d.Second)
            Case Else : Return CLng(d.Millisecond)
        End Select
    End Function

    Public Function DateAdd(p As Object, n As Object, v As Object) As Object
        If IsNull(v) OrElse IsNull(n) Then Return DBNull.Value
        Dim d = ToDate(v)
        Dim k = CInt(Math.Truncate(Convert.ToDouble(ConvertTo(n, New TType(SqlType.Float)), Inv)))
        Select Case Part(p)
            Case "y" : d = d.AddYears(k)
            Case "q" : d = d.AddMonths(3 * k)
            Case "m" : d = d.AddMonths(k)
            Case "d", "dy", "dw" : d = d.AddDays(k)
            Case "wk" : d = d.AddDays(7 * k)
            Case "h" : d = d.AddHours(k)
            Case "mi" : d = d.AddMinutes(k)
            Case "s" : d = d.AddSeconds(k)
            Case Else : d = d.AddMilliseconds(k)
        End Select
        ' A result past .NET's date range throws ArgumentOutOfRangeException instead of SQL
        ' Server's error 517, and a result before 1753 is returned as text, where SQL Server's
        ' datetime would overflow.
        Return DateText(d)
    End Function

    Public Function DateDiff(p As Object, a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return DBNull.Value
        Dim x = ToDate(a), y = ToDate(b)
        Select Case Part(p)
            Case "y" : Return CLng(y.Year - x.Year)
            Case "q" : Return CLng((y.Year * 4 + (y.Month - 1) \ 3) - (x.Year * 4 + (x.Month - 1) \ 3))
            Case "m" : Return CLng((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month))
            Case "d", "dy", "dw" : Return CLng((y.Date - x.Date).TotalDays)
            Case "wk" : Return CLng((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7)
            Case "h" : Return CLng(Math.Floor((y - x.Date.AddHours(x.Hour)).TotalHours))
            Case "mi" : Return CLng(Math.Floor((y - x.Date.AddHours(x.Hour).AddMinutes(x.Minute)).TotalMinutes))
            Case "s" : Return CLng(Math.Floor((y - x.AddMilliseconds(-x.Millisecond)).TotalSeconds))
            Case Else : Return CLng((y - x).TotalMilliseconds)
        End Select
    End Function

    ''' <summary>SUBSTRING(s, start, len): characters start..start+len-1 that lie at 1 or beyond.</summary>
    Public Function Substr(s As Object, start As Object, len As Object) As Object
        If IsNull(s) OrElse IsNull(start) OrElse IsNull(len) Then Return DBNull.Value
        Dim t = CStr(ConvertTo(s, New TType(SqlType.VarChar, 0), -1, Nothing, False))
        Dim st = CLng(ConvertTo(start, TType.IntT)), ln = CLng(ConvertTo(len, TType.IntT))
        If ln < 0 Then Throw New TsqlException(537, "Invalid length parameter passed to the LEFT or SUBSTRING function.")
        Dim from = Math.Max(1L, st), upto = Math.Min(CLng(t.Length), st + ln - 1)
        If upto < from Then Return ""
        Return t.Substring(CInt(from - 1), CInt(upto - from + 1))
    End Function

    Public Function TLen(s As Object) As Object
        If IsNull(s) Then Return DBNull.Value
        Return CLng(CStr(ConvertTo(s, New TType(SqlType.VarChar, 0), -1, Nothing, False)).TrimEnd(" "c).Length)
    End Function

    ''' <summary>Registers the collation JP and the t_* functions the rewritten SQL calls.</summary>
    Public Sub Register(c As SqliteConnection)
        c.CreateCollation("JP", Function(a As String, b As String) CiCompare(a, b))
        c.CreateFunction("t_conv", Function(v As Object, t As String, st As Object, src As String) ConvertTo(v, TType.Parse(t, True), If(IsNull(st), -1, CInt(CLng(st))), TType.Parse(src)), True)
        c.CreateFunction("t_iconv", Function(v As Object, t As String) ConvertTo(v, TType.Parse(t), -1, Nothing, False), True)
        c.CreateFunction("t_like", Function(v As Object, p As Object, e As Object) TsqlLike(v, p, e), True)
        c.CreateFunction("t_datepart", Function(p As String, v As Object) DatePart(p, v), True)
        c.CreateFunction("t_dateadd", Function(p As String, n As Object, v As Object) DateAdd(p, n, v), True)
        c.CreateFunction("t_datediff", Function(p As String, a As Object, b As Object) DateDiff(p, a, b), True)
        c.CreateFunction("t_substr", Function(s As Object, a As Object, b As Object) Substr(s, a, b), True)
        c.CreateFunction("t_len", Function(s As Object) TLen(s), True)
        c.CreateFunction("t_getdate", Function() DateText(Date.Now), False)
        c.CreateFunction("t_upper", Function(s As Object) If(IsNull(s), CObj(DBNull.Value), CStr(ConvertTo(s, New TType(SqlType.VarChar, 0))).ToUpperInvariant()), True)
        c.CreateFunction("t_lower", Function(s As Object) If(IsNull(s), CObj(DBNull.Value), CStr(ConvertTo(s, New TType(SqlType.VarChar, 0))).ToLowerInvariant()), True)
    End Sub
End Module
