' Stand-in for Microsoft SQL Server: T-SQL data types, value conversions and the SQLite functions
' that give the translated SQL its T-SQL meaning.
Imports System.Globalization

''' <summary>A T-SQL type: base name (lower case), length (-1 = max), precision and scale.</summary>
Public Class SqlType
    Public Name As String, Len As Integer, Prec As Integer, Scale As Integer

    Public Shared Function Parse(t As String) As SqlType
        If t Is Nothing OrElse t = "" Then Return Nothing
        Dim r As New SqlType With {.Name = t.ToLower.Trim}
        Dim p = t.IndexOf("("c)
        If p > 0 Then
            r.Name = t.Substring(0, p).ToLower.Trim
            Dim a = t.Substring(p + 1).TrimEnd(")"c).Split(","c)
            If a(0).Trim.ToLower = "max" Then r.Len = -1 Else r.Len = CInt(Val(a(0)))
            If a.Length > 1 Then r.Prec = r.Len : r.Scale = CInt(Val(a(1))) : r.Len = 0
            If r.Name = "decimal" Or r.Name = "numeric" Then r.Prec = If(r.Prec = 0, r.Len, r.Prec) : r.Len = 0
        End If
        If r.Name = "sysname" Then r.Name = "nvarchar" : r.Len = 128
        Return r
    End Function

    Public Shared Function FromRef(d As DataTypeReference) As SqlType
        Dim n = String.Join(".", d.Name.Identifiers.Select(Function(i) i.Value)).ToLower
        If n.StartsWith("sys.") Then n = n.Substring(4)
        Dim ps = If(TryCast(d, ParameterizedDataTypeReference)?.Parameters, New List(Of Literal))
        Return Parse(n & If(ps.Count > 0, "(" & String.Join(",", ps.Select(Function(x) x.Value)) & ")", ""))
    End Function

    Public Overrides Function ToString() As String
        If Prec > 0 Then Return Name & "(" & Prec & "," & Scale & ")"
        If Len <> 0 Then Return Name & "(" & If(Len = -1, "max", Len.ToString) & ")"
        Return Name
    End Function

    Public ReadOnly Property IsStr As Boolean
        Get
            Return Name.Contains("char") Or Name = "text" Or Name = "ntext" Or Name = "xml" Or Name = "sql_variant"
        End Get
    End Property
    Public ReadOnly Property IsInt As Boolean
        Get
            Return Name = "int" Or Name = "bigint" Or Name = "smallint" Or Name = "tinyint" Or Name = "bit"
        End Get
    End Property
    Public ReadOnly Property IsNum As Boolean
        Get
            Return IsInt Or Name = "float" Or Name = "real" Or Name = "decimal" Or Name = "numeric" Or Name.Contains("money")
        End Get
    End Property
    Public ReadOnly Property IsDate As Boolean
        Get
            Return Name.Contains("date") Or Name = "time"
        End Get
    End Property
    Public ReadOnly Property IsBin As Boolean
        Get
            Return Name.Contains("binary") Or Name = "image" Or Name = "timestamp" Or Name = "rowversion"
        End Get
    End Property

    ''' <summary>The declared type given to SQLite: only its affinity matters (the catalog keeps the real type).</summary>
    Public Function Affinity() As String
        If IsStr Or Name = "uniqueidentifier" Then Return "T_TEXT COLLATE NOCASE"
        If IsBin Then Return "T_BLOB"
        If IsInt Then Return "T_INT"
        If Name = "float" Or Name = "real" Then Return "T_REAL"
        Return "T_NUM"
    End Function

    ''' <summary>SQL Server's type id (sys.types.user_type_id).</summary>
    Public Shared ReadOnly Ids As New Dictionary(Of String, Integer) From {
        {"image", 34}, {"text", 35}, {"uniqueidentifier", 36}, {"date", 40}, {"time", 41}, {"datetime2", 42}, {"tinyint", 48},
        {"smallint", 52}, {"int", 56}, {"smalldatetime", 58}, {"real", 59}, {"money", 60}, {"datetime", 61}, {"float", 62},
        {"ntext", 99}, {"bit", 104}, {"decimal", 106}, {"numeric", 108}, {"smallmoney", 122}, {"bigint", 127},
        {"varbinary", 165}, {"varchar", 167}, {"binary", 173}, {"char", 175}, {"timestamp", 189}, {"nvarchar", 231}, {"nchar", 239}}
End Class

''' <summary>Value conversions with T-SQL meaning, over the values SQLite stores (Long, Double, String, Byte(), DBNull).</summary>
Public Module Values
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss.fff"

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function ToText(v As Object) As String
        If IsNull(v) Then Return Nothing
        ' Doubles become fixed-point text with up to fifteen decimals here, unlike SQL Server,
        ' whose default float-to-string conversion keeps at most six significant digits and can
        ' switch to scientific notation.
        If TypeOf v Is Double Then Return CDbl(v).ToString("0.###############", Inv)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DateFmt, Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return Convert.ToString(v, Inv)
    End Function

    ''' <summary>A number from a value; Nothing when it is no number.</summary>
    Public Function ToNum(v As Object) As Object
        If IsNull(v) Then Return Nothing
        If TypeOf v Is Long Then Return v
        If TypeOf v Is Integer Or TypeOf v Is Short Or TypeOf v Is Byte Then Return CLng(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Double Or TypeOf v Is Single Or TypeOf v Is Decimal Then Return CDbl(v)
        Dim s = ToText(v).Trim
        Dim l As Long, d As Double
        If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
        If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
        Return Nothing
    End Function

    Public Function ToDate(v As Object) As Object
        If IsNull(v) Then Return Nothing
        If TypeOf v Is DateTime Then Return v
        If TypeOf v Is Long Or TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
        Dim s = ToText(v).Trim, d As DateTime
        If DateTime.TryParseExact(s, {DateFmt, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm",
                                   "yyyy-MM-dd", "yyyy/MM/dd", "yyyyMMdd", "yyyy/MM/dd HH:mm:ss", "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss", "HH:mm:ss", "HH:mm"},
                                  Inv, DateTimeStyles.None, d) Then Return d
        If DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
        Throw New SqlErr(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    ''' <summary>CAST / CONVERT: the stored form of v as type t; src is the static source type (for date styles).</summary>
    Public Function Cv(t As SqlType, v As Object, Optional style As Integer = 0, Optional src As SqlType = Nothing) As Object
        If IsNull(v) OrElse t Is Nothing Then Return If(IsNull(v), DBNull.Value, v)
        If t.IsStr Then
            Dim s As String
            If src IsNot Nothing AndAlso src.IsDate AndAlso Not TypeOf v Is Long Then
                s = DateStyle(CDate(ToDate(v)), style)
            Else
                s = ToText(v)
            End If
            If t.Len > 0 AndAlso s.Length > t.Len Then s = s.Substring(0, t.Len)
            If t.Len = 0 AndAlso s.Length > 30 AndAlso Not (t.Name.EndsWith("text") Or t.Name = "xml") Then s = s.Substring(0, 30)
            Return s
        End If
        If t.Name = "bit" Then
            Dim tx = ToText(v).Trim.ToLower
            If tx = "true" Then Return 1L
            If tx = "false" Then Return 0L
        End If
        If t.IsNum Then
            Dim n = ToNum(v)
            If n Is Nothing Then Throw New SqlErr(245, "Conversion failed when converting the varchar value '" & ToText(v) & "' to data type " & t.Name & ".")
            If t.Name = "bit" Then Return If(CDbl(n) <> 0, 1L, 0L)
            If t.IsInt Then Return If(TypeOf n Is Long, n, CLng(Math.Truncate(CDbl(n))))
            If t.Name = "decimal" Or t.Name = "numeric" Or t.Name.Contains("money") Then
                Dim sc = If(t.Name.Contains("money"), 4, If(t.Prec = 0, 0, t.Scale))
                Dim d = Math.Round(CDbl(n), sc, MidpointRounding.AwayFromZero)
                Return If(sc = 0, CObj(CLng(d)), d)
            End If
            Return CDbl(n)
        End If
        If t.IsDate Then
            Dim d = CDate(ToDate(v))
            ' smalldatetime is checked against the 1753 lower bound here, unlike SQL Server, which
            ' rejects smalldatetime values before 1900-01-01.
            If d.Year < 1753 AndAlso t.Name <> "date" AndAlso t.Name <> "datetime2" Then Throw New SqlErr(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.")
            If t.Name = "date" Then Return d.ToString("yyyy-MM-dd", Inv)
            If t.Name = "smalldatetime" Then d = d.AddSeconds(If(d.Second >= 30, 60 - d.Second, -d.Second)).AddMilliseconds(-d.Millisecond)
            Return d.ToString(DateFmt, Inv)
        End If
        If t.IsBin Then Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(ToText(v)))
        If t.Name = "uniqueidentifier" Then Return ToText(v).ToUpper
        Return v
    End Function

    Private Function DateStyle(d As DateTime, st As Integer) As String
        Dim f As String
        Select Case st Mod 100
            Case 1 : f = "MM/dd/yy"
            Case 2 : f = "yy.MM.dd"
            Case 3 : f = "dd/MM/yy"
            Case 8, 24 : f = "HH:mm:ss"
            Case 11 : f = "yy/MM/dd"
            Case 12 : f = "yyMMdd"
            Case 14 : f = "HH:mm:ss:fff"
            Case 20 : f = "yyyy-MM-dd HH:mm:ss"
            Case 21, 25 : f = "yyyy-MM-dd HH:mm:ss.fff"
            Case 23 : f = "yyyy-MM-dd"
            Case 26, 27 : f = "yyyy-MM-ddTHH:mm:ss.fff"
            Case Else : Return d.ToString("MMM dd yyyy  h:mmtt", Inv).Replace(" 0", "  ")
        End Select
        If st >= 100 AndAlso st < 112 Then f = f.Replace("yy", "yyyy")
        If st = 112 Then f = "yyyyMMdd"
        Return d.ToString(f, Inv)
    End Function

    ''' <summary>T-SQL '+': numbers add, strings concatenate, a string with a number adds as a number.</summary>
    Public Function Add(a As Object, b As Object) As Object
        If IsNull(a) Or IsNull(b) Then Return DBNull.Value
        If TypeOf a Is String And TypeOf b Is String Then Return CStr(a) & CStr(b)
        If TypeOf a Is Byte() Or TypeOf b Is Byte() Then Return ToText(a) & ToText(b)
        Dim x = ToNum(a), y = ToNum(b)
        If x Is Nothing Or y Is Nothing Then Return ToText(a) & ToText(b)
        If TypeOf x Is Long And TypeOf y Is Long Then Return CLng(x) + CLng(y)
        Return CDbl(x) + CDbl(y)
    End Function

    Public Function ToSqlite(v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        If TypeOf v Is Integer Or TypeOf v Is Short Or TypeOf v Is Byte Then Return CLng(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Or TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DateFmt, Inv)
        If TypeOf v Is Guid Then Return v.ToString.ToUpper
        If TypeOf v Is TimeSpan Then Return v.ToString
        Return v
    End Function

    ''' <summary>Built-in scalar functions that SQLite lacks or does differently.</summary>
    Public Function Fn(name As String, a() As Object) As Object
        Dim n0 = If(a.Length > 0, ToNum(a(0)), Nothing)
        Select Case name
            Case "right"
                If IsNull(a(0)) Or IsNull(a(1)) Then Return DBNull.Value
                Dim s = ToText(a(0)), k = CInt(ToNum(a(1)))
                Return If(k >= s.Length, s, If(k <= 0, "", s.Substring(s.Length - k)))
            Case "charindex"
                If IsNull(a(0)) Or IsNull(a(1)) Then Return DBNull.Value
                Dim st = If(a.Length > 2 AndAlso Not IsNull(a(2)), Math.Max(CInt(ToNum(a(2))), 1), 1)
                Dim s = ToText(a(1))
                If st > s.Length Then Return 0L
                Return CLng(s.IndexOf(ToText(a(0)), st - 1, StringComparison.OrdinalIgnoreCase) + 1)
            Case "len"
                If IsNull(a(0)) Then Return DBNull.Value
                Return CLng(ToText(a(0)).TrimEnd(" "c).Length)
            Case "replicate"
                If IsNull(a(0)) Or IsNull(a(1)) Then Return DBNull.Value
                Return String.Concat(Enumerable.Repeat(ToText(a(0)), Math.Max(0, CInt(ToNum(a(1))))))
            Case "space" : Return New String(" "c, Math.Max(0, CInt(n0)))
            Case "reverse" : Return If(IsNull(a(0)), DBNull.Value, CObj(StrReverse(ToText(a(0)))))
            Case "stuff"
                If IsNull(a(0)) Then Return DBNull.Value
                Dim s = ToText(a(0)), st = CInt(ToNum(a(1))) - 1, ln = CInt(ToNum(a(2)))
                ' A start one past the end of the string is accepted here and appends the insert,
                ' unlike SQL Server, whose STUFF returns NULL when the start is larger than the
                ' string's length.
                If st < 0 Or st > s.Length Then Return DBNull.Value
                Return s.Substring(0, st) & ToText(a(3)) & s.Substring(Math.Min(s.Length, st + ln))
            Case "replace"
                If IsNull(a(0)) Or IsNull(a(1)) Or IsNull(a(2)) Then Return DBNull.Value
                If ToText(a(1)) = "" Then Return ToText(a(0))
                Return Strings.Replace(ToText(a(0)), ToText(a(1)), ToText(a(2)), 1, -1, CompareMethod.Text)
            Case "isnumeric" : Return If(ToNum(a(0)) Is Nothing, 0L, 1L)
            Case "newid" : Return Guid.NewGuid.ToString.ToUpper
            Case "getdate" : Return Now.ToString(DateFmt, Inv)
            Case "str"
                If n0 Is Nothing Then Return DBNull.Value
                Dim w = If(a.Length > 1, CInt(ToNum(a(1))), 10), dc = If(a.Length > 2, CInt(ToNum(a(2))), 0)
                ' A result wider than the requested width is returned whole here, unlike SQL
                ' Server, whose STR fills the field with asterisks when the number does not fit.
                Return CDbl(n0).ToString("F" & dc, Inv).PadLeft(w)
            Case "round"
                If n0 Is Nothing Then Return DBNull.Value
                Dim p = CInt(ToNum(a(1))), f = Math.Pow(10, p), d = CDbl(n0)
                Dim r = If(a.Length > 2 AndAlso CInt(ToNum(a(2))) <> 0, Math.Truncate(d * f) / f, Math.Round(d * f, MidpointRounding.AwayFromZero) / f)
                Return If(TypeOf n0 Is Long, CObj(CLng(r)), r)
            Case "floor", "ceiling", "abs", "sign"
                If n0 Is Nothing Then Return DBNull.Value
                If TypeOf n0 Is Long Then Return If(name = "abs", Math.Abs(CLng(n0)), If(name = "sign", CLng(Math.Sign(CLng(n0))), n0))
                Dim d = CDbl(n0)
                Return If(name = "floor", Math.Floor(d), If(name = "ceiling", Math.Ceiling(d), If(name = "abs", Math.Abs(d), CDbl(Math.Sign(d)))))
            Case "power" : Return If(n0 Is Nothing, DBNull.Value, CObj(Math.Pow(CDbl(n0), CDbl(ToNum(a(1))))))
            Case "sqrt" : Return If(n0 Is Nothing, DBNull.Value, CObj(Math.Sqrt(CDbl(n0))))
            Case "year", "month", "day"
                If IsNull(a(0)) Then Return DBNull.Value
                Return DatePart(name, CDate(ToDate(a(0))))
            Case "datepart", "datename"
                If IsNull(a(1)) Then Return DBNull.Value
                Dim r = DatePart(ToText(a(0)).ToLower, CDate(ToDate(a(1))))
                ' DATENAME gives the number as text for every part in this stub, unlike SQL
                ' Server, which returns names such as the month or weekday name for those parts.
                Return If(name = "datename", CObj(ToText(r)), r)
            Case "dateadd"
                If IsNull(a(1)) Or IsNull(a(2)) Then Return DBNull.Value
                Dim d = CDate(ToDate(a(2))), k = CDbl(ToNum(a(1)))
                Select Case Part(ToText(a(0)))
                    Case "year" : d = d.AddYears(CInt(k))
                    Case "month" : d = d.AddMonths(CInt(k))
                    Case "day" : d = d.AddDays(Math.Truncate(k))
                    Case "week" : d = d.AddDays(7 * Math.Truncate(k))
                    Case "hour" : d = d.AddHours(Math.Truncate(k))
                    Case "minute" : d = d.AddMinutes(Math.Truncate(k))
                    Case "second" : d = d.AddSeconds(Math.Truncate(k))
                    Case Else : d = d.AddMilliseconds(k)
                End Select
                Return d.ToString(DateFmt, Inv)
            Case "datediff"
                If IsNull(a(1)) Or IsNull(a(2)) Then Return DBNull.Value
                Dim d1 = CDate(ToDate(a(1))), d2 = CDate(ToDate(a(2)))
                Select Case Part(ToText(a(0)))
                    Case "year" : Return CLng(d2.Year - d1.Year)
                    Case "month" : Return CLng((d2.Year - d1.Year) * 12 + d2.Month - d1.Month)
                    Case "day" : Return CLng((d2.Date - d1.Date).TotalDays)
                    ' Week differences are whole elapsed weeks here, unlike SQL Server, which
                    ' counts the Sunday boundaries crossed between the two dates.
                    Case "week" : Return CLng(Math.Floor((d2.Date - d1.Date).TotalDays / 7))
                    ' Hour and second differences are floored elapsed time here, unlike SQL
                    ' Server, which counts boundaries crossed: 10:59 to 11:01 gives 0 hours here
                    ' but 1 in SQL Server.
                    Case "hour" : Return CLng(Math.Floor((d2 - d1).TotalHours))
                    Case "minute" : Return CLng(Math.Floor((New DateTime(d2.Ticks - d2.Ticks Mod 600000000L) - New DateTime(d1.Ticks - d1.Ticks Mod 600000000L)).TotalMinutes))
                    Case "second" : Return CLng(Math.Floor((d2 - d1).TotalSeconds))
                    Case Else : Return CLng((d2 - d1).TotalMilliseconds)
                End Select
            Case "div"
                Dim d = ToNum(a(1))
                If n0 Is Nothing Or d Is Nothing Then Return DBNull.Value
                If CDbl(d) = 0 Then Throw New SqlErr(8134, "Divide by zero error encountered.")
                If TypeOf n0 Is Long And TypeOf d Is Long Then Return CLng(n0) \ CLng(d)
                Return CDbl(n0) / CDbl(d)
            Case "xor" : Return If(n0 Is Nothing Or IsNull(a(1)), DBNull.Value, CObj(CLng(n0) Xor CLng(ToNum(a(1)))))
        End Select
        Throw New SqlErr(195, "'" & name & "' is not a recognized built-in function name.")
    End Function

    Private Function Part(p As String) As String
        Select Case p.ToLower
            Case "yy", "yyyy", "year" : Return "year"
            Case "mm", "m", "month" : Return "month"
            ' dayofyear and y map to day, so DATEPART with them yields the day of the month in
            ' this stub, unlike SQL Server, which returns the day of the year.
            Case "dd", "d", "day", "dy", "y", "dayofyear" : Return "day"
            Case "wk", "ww", "week" : Return "week"
            Case "hh", "hour" : Return "hour"
            Case "mi", "n", "minute" : Return "minute"
            Case "ss", "s", "second" : Return "second"
        End Select
        Return p.ToLower
    End Function

    Private Function DatePart(p As String, d As DateTime) As Object
        Select Case Part(p)
            Case "year" : Return CLng(d.Year)
            Case "month" : Return CLng(d.Month)
            Case "day" : Return CLng(d.Day)
            Case "hour" : Return CLng(d.Hour)
            Case "minute" : Return CLng(d.Minute)
            Case "second" : Return CLng(d.Second)
            Case "dw", "weekday" : Return CLng(d.DayOfWeek) + 1
        End Select
        ' Any part not matched above, including week, yields the millisecond here, unlike SQL
        ' Server, which returns the week number for week and raises an error for an unknown part.
        Return CLng(d.Millisecond)
    End Function
End Module

''' <summary>An error reported to the client as SQL Server reports it.</summary>
Public Class SqlErr
    Inherits Exception
    Public Number As Integer, Severity As Byte = 16, State As Byte = 1
    Public Sub New(num As Integer, msg As String, Optional sev As Byte = 16)
        MyBase.New(msg) : Number = num : Severity = sev
    End Sub
End Class

''' <summary>One SQLite function for all T-SQL built-ins: _f('name', args...).</summary>
<SqliteFunction(Name:="_f", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnBuiltin
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return Guard(Function() Values.Fn(CStr(args(0)), args.Skip(1).ToArray))
    End Function
    ''' <summary>Errors raised inside SQLite callbacks are kept and thrown when the statement ends.</summary>
    Public Shared Function Guard(f As Func(Of Object)) As Object
        Try
            Return ToSqlite(f())
        Catch ex As Exception
            If Session.Current IsNot Nothing AndAlso Session.Current.Pending Is Nothing Then Session.Current.Pending = ex
            Return DBNull.Value
        End Try
    End Function
End Class

''' <summary>_add(a, b): T-SQL '+'.</summary>
<SqliteFunction(Name:="_add", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnAdd
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return Values.Add(args(0), args(1))
    End Function
End Class

''' <summary>_cv('type', value, style, 'source type'): CAST and CONVERT.</summary>
<SqliteFunction(Name:="_cv", Arguments:=4, FuncType:=FunctionType.Scalar)>
Public Class FnCv
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return FnBuiltin.Guard(Function() Cv(SqlType.Parse(CStr(args(0))), args(1), If(IsNull(args(2)), 0, CInt(ToNum(args(2)))), SqlType.Parse(ToText(args(3)))))
    End Function
End Class

''' <summary>_s('name', args...): functions that need the session (catalog, variables, user functions).</summary>
<SqliteFunction(Name:="_s", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnSession
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return FnBuiltin.Guard(Function() Session.Current.SessionFn(CStr(args(0)), args.Skip(1).ToArray))
    End Function
End Class
