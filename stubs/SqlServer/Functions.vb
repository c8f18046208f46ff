' Stand-in for Microsoft SQL Server: T-SQL value rules, and the functions and collation it registers in SQLite.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Friend Module TSql
    Public ReadOnly Tr As New CultureInfo("tr-TR")
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public ReadOnly Base1900 As New Date(1900, 1, 1)
    Private _registered As Boolean

    Public Sub Register()
        SyncLock Tr
            If _registered Then Return
            For Each t In {GetType(FAdd), GetType(FNow), GetType(FRight), GetType(FFormat), GetType(FDateDiff), GetType(FConv),
                           GetType(FStr), GetType(FTrk), GetType(FLike2), GetType(FLike3), GetType(CTurkish)}
                SqliteFunction.RegisterFunction(t)
            Next
            _registered = True
        End SyncLock
    End Sub

    Public Function FormatDt(d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    Private ReadOnly Formats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss.FFF",
        "yyyyMMdd HH:mm", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy HH:mm", "dd.MM.yyyy"}

    ''' <summary>A value as SQL Server would read it into a DATETIME ('' is 1900-01-01).</summary>
    Public Function ToDate(v As Object, ByRef d As Date) As Boolean
        Select Case True
            Case v Is Nothing OrElse v Is DBNull.Value : Return False
            Case TypeOf v Is Date : d = CDate(v) : Return True
            ' An integer from 17530101 to 99991231 is read as the digits yyyyMMdd, unlike SQL
            ' Server, which counts any integer as days from 1900-01-01.
            Case TypeOf v Is Long AndAlso CLng(v) >= 17530101 AndAlso CLng(v) <= 99991231
                Return Date.TryParseExact(v.ToString(), "yyyyMMdd", Inv, DateTimeStyles.None, d)
            Case TypeOf v Is Long OrElse TypeOf v Is Double : d = Base1900.AddDays(Convert.ToDouble(v)) : Return True
        End Select
        Dim s = v.ToString().Trim()
        If s = "" Then d = Base1900 : Return True
        Return Date.TryParseExact(s, Formats, Inv, DateTimeStyles.None, d) OrElse Date.TryParse(s, Tr, DateTimeStyles.None, d)
    End Function

    ''' <summary>Conversion into a column or CAST type: DATETIME, DATE or INT; unconvertible values stay.</summary>
    Public Function Conv(v As Object, type As String) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        Dim d As Date
        Select Case type
            Case "DATETIME" : Return If(ToDate(v, d), CObj(FormatDt(d)), v)
            Case "DATE" : Return If(ToDate(v, d), CObj(d.ToString("yyyy-MM-dd", Inv)), v)
        End Select
        If TypeOf v Is Long Then Return v
        If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
        Dim s = v.ToString().Trim(), n As Double
        If s = "" Then Return 0L
        If Boolean.TryParse(s, Nothing) Then Return If(Boolean.Parse(s), 1L, 0L)
        ' Strings such as '1.5', 'true' or '1e3' convert to an integer here, where SQL Server
        ' rejects them with error 245.
        If Double.TryParse(s, NumberStyles.Float, Inv, n) Then Return CLng(Math.Truncate(n))
        Throw New SqlError($"Conversion failed when converting the varchar value '{s}' to data type int.", 245)
    End Function

    Public Function Str(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString("0.######", Inv)
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Return Convert.ToString(v, Inv)
    End Function

    Public Function KindOf(type As String) As ColType
        type = Regex.Replace(type.ToUpperInvariant(), "^Q_|\(.*$", "").Trim()
        Select Case type
            Case "INT", "INTEGER", "SMALLINT", "TINYINT" : Return ColType.Int
            Case "BIGINT" : Return ColType.BigInt
            Case "BIT" : Return ColType.Bit
            Case "FLOAT", "REAL" : Return ColType.Float
            Case "DECIMAL", "NUMERIC", "MONEY" : Return ColType.Dec
            Case "DATETIME", "DATE", "SMALLDATETIME", "DATETIME2" : Return ColType.DateTime
            Case "VARBINARY", "BINARY", "IMAGE" : Return ColType.Bin
            Case "" : Return CType(-1, ColType)
        End Select
        Return ColType.Text
    End Function

    ''' <summary>Gives column i its type (declared, else from the values) and converts its values to it.</summary>
    Public Sub Type(res As SqlResult, i As Integer, decl As String)
        Dim col = res.Columns(i), vals = res.Rows.Select(Function(r) r(i)).Where(Function(v) v IsNot DBNull.Value AndAlso v IsNot Nothing).ToList()
        col.Type = KindOf(If(decl, ""))
        If col.Type < 0 Then
            Dim d As Date
            col.Type = If(vals.Count = 0, ColType.Text,
                If(vals.Any(Function(v) TypeOf v Is Byte()), ColType.Bin,
                If(vals.Any(Function(v) TypeOf v Is String), If(vals.All(Function(v) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$") AndAlso ToDate(v, d)), ColType.DateTime, ColType.Text),
                If(vals.Any(Function(v) TypeOf v Is Double), ColType.Float,
                If(vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), ColType.Int, ColType.BigInt)))))
        End If
        If col.Type = ColType.Dec Then
            Dim m = Regex.Match(decl, ",\s*(\d+)")
            col.Scale = If(m.Success, CInt(m.Groups(1).Value), 0)
        End If
        For Each r In res.Rows
            Dim v = r(i)
            If v Is DBNull.Value OrElse v Is Nothing Then r(i) = DBNull.Value : Continue For
            Dim d As Date
            Select Case col.Type
                Case ColType.Int : r(i) = CInt(Conv(v, "INT"))
                Case ColType.BigInt : r(i) = CLng(Conv(v, "INT"))
                Case ColType.Bit : r(i) = CLng(Conv(v, "INT")) <> 0
                Case ColType.Float : r(i) = Convert.ToDouble(If(TypeOf v Is String AndAlso CStr(v) = "", 0, v), Inv)
                Case ColType.Dec : r(i) = Math.Round(Convert.ToDecimal(If(TypeOf v Is String AndAlso CStr(v) = "", 0, v), Inv), col.Scale)
                ' A value that cannot be read as a date comes back as 1900-01-01 instead of
                ' raising a conversion error.
                Case ColType.DateTime : r(i) = If(ToDate(v, d), d, Base1900)
                Case ColType.Text : r(i) = Str(v)
                Case ColType.Bin : r(i) = If(TypeOf v Is Byte(), v, Text.Encoding.UTF8.GetBytes(Str(v)))
            End Select
        Next
    End Sub

    ''' <summary>T-SQL LIKE under a case-insensitive Turkish collation (%, _ and [..]).</summary>
    Public Function LikeMatch(pattern As Object, value As Object, esc As String) As Object
        If pattern Is Nothing OrElse value Is Nothing OrElse pattern Is DBNull.Value OrElse value Is DBNull.Value Then Return DBNull.Value
        Dim p = Str(pattern).ToUpper(Tr), sb As New Text.StringBuilder("^")
        Dim i = 0
        While i < p.Length
            Dim c = p(i)
            If esc IsNot Nothing AndAlso c = esc(0) AndAlso i + 1 < p.Length Then
                sb.Append(Regex.Escape(p(i + 1))) : i += 2 : Continue While
            End If
            Select Case c
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append(".")
                Case "["c
                    Dim e = p.IndexOf("]"c, i + 1)
                    ' A caret inside brackets is escaped, so [^a] matches a caret or A here, where
                    ' SQL Server matches any character but A.
                    If e < 0 Then sb.Append("\[") Else sb.Append("[").Append(p.Substring(i + 1, e - i - 1).Replace("\", "\\").Replace("^", "\^")).Append("]") : i = e
                Case Else : sb.Append(Regex.Escape(c))
            End Select
            i += 1
        End While
        Return If(Regex.IsMatch(Str(value).ToUpper(Tr), sb.Append("$").ToString(), RegexOptions.Singleline), 1L, 0L)
    End Function
End Module

<SqliteFunction(Name:="tsql_add", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FAdd
    Inherits SqliteFunction
    ''' <summary>'+': joins two strings, else adds numbers (a numeric string is converted).</summary>
    Public Overrides Function Invoke(a() As Object) As Object
        If a(0) Is DBNull.Value OrElse a(1) Is DBNull.Value OrElse a(0) Is Nothing OrElse a(1) Is Nothing Then Return DBNull.Value
        If TypeOf a(0) Is String AndAlso TypeOf a(1) Is String Then Return CStr(a(0)) & CStr(a(1))
        Dim x As Double, y As Double
        ' A number added to a non-numeric string is concatenated here, where SQL Server tries to
        ' convert the string to a number and fails.
        If Not Double.TryParse(TSql.Str(a(0)), NumberStyles.Float, CultureInfo.InvariantCulture, x) OrElse
           Not Double.TryParse(TSql.Str(a(1)), NumberStyles.Float, CultureInfo.InvariantCulture, y) Then Return TSql.Str(a(0)) & TSql.Str(a(1))
        If TypeOf a(0) Is Double OrElse TypeOf a(1) Is Double Then Return x + y
        Return CLng(x + y)
    End Function
End Class

<SqliteFunction(Name:="tsql_now", Arguments:=0, FuncType:=FunctionType.Scalar)>
Friend Class FNow
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        Return TSql.FormatDt(Date.Now)
    End Function
End Class

<SqliteFunction(Name:="tsql_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FRight
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        If a(0) Is DBNull.Value OrElse a(1) Is DBNull.Value Then Return DBNull.Value
        ' A negative length counts as zero here, whereas SQL Server's RIGHT raises an invalid
        ' length error.
        Dim s = TSql.Str(a(0)), n = Math.Max(0, CInt(a(1)))
        Return If(n >= s.Length, s, s.Substring(s.Length - n))
    End Function
End Class

<SqliteFunction(Name:="tsql_format", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FFormat
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        If a(0) Is DBNull.Value Then Return DBNull.Value
        Dim d As Date
        If TypeOf a(0) Is String AndAlso TSql.ToDate(a(0), d) Then Return d.ToString(CStr(a(1)), TSql.Tr)
        Return Convert.ToDouble(a(0), CultureInfo.InvariantCulture).ToString(CStr(a(1)), TSql.Tr)
    End Function
End Class

<SqliteFunction(Name:="tsql_datediff", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class FDateDiff
    Inherits SqliteFunction
    ''' <summary>DATEDIFF counts the unit boundaries crossed between the two values.</summary>
    Public Overrides Function Invoke(a() As Object) As Object
        Dim x As Date, y As Date
        If Not TSql.ToDate(a(1), x) OrElse Not TSql.ToDate(a(2), y) Then Return DBNull.Value
        Select Case CStr(a(0))
            Case "YEAR", "YY", "YYYY" : Return CLng(y.Year - x.Year)
            Case "MONTH", "MM", "M" : Return CLng((y.Year - x.Year) * 12 + y.Month - x.Month)
            Case "DAY", "DD", "D" : Return CLng((y.Date - x.Date).TotalDays)
        End Select
        ' Only hours and seconds are told apart from minutes, so WEEK, QUARTER or MILLISECOND
        ' count minutes here.
        Dim unit = If(CStr(a(0)).StartsWith("H"), TimeSpan.TicksPerHour, If(CStr(a(0)).StartsWith("S"), TimeSpan.TicksPerSecond, TimeSpan.TicksPerMinute))
        Return y.Ticks \ unit - x.Ticks \ unit
    End Function
End Class

<SqliteFunction(Name:="tsql_conv", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FConv
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        ' A failed conversion leaves the stored value unchanged and the insert or update still
        ' succeeds, where SQL Server would reject it.
        Try
            Return TSql.Conv(a(0), CStr(a(1)))
        Catch ex As SqlError
            Return a(0) ' an exception must not cross SQLite's native frames
        End Try
    End Function
End Class

<SqliteFunction(Name:="tsql_str", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FStr
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        Return If(a(0) Is DBNull.Value, DBNull.Value, CObj(TSql.Str(a(0))))
    End Function
End Class

<SqliteFunction(Name:="TRK", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FTrk
    Inherits SqliteFunction
    ''' <summary>dbo.TRK: the value in Turkish upper case.</summary>
    Public Overrides Function Invoke(a() As Object) As Object
        Return If(a(0) Is DBNull.Value, DBNull.Value, CObj(TSql.Str(a(0)).ToUpper(TSql.Tr)))
    End Function
End Class

<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FLike2
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        Return TSql.LikeMatch(a(0), a(1), Nothing)
    End Function
End Class

<SqliteFunction(Name:="like", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class FLike3
    Inherits SqliteFunction
    Public Overrides Function Invoke(a() As Object) As Object
        Return TSql.LikeMatch(a(0), a(1), TSql.Str(a(2)))
    End Function
End Class

<SqliteFunction(Name:="TURKISH_CI_AS", FuncType:=FunctionType.Collation)>
Friend Class CTurkish
    Inherits SqliteFunction
    ''' <summary>Turkish_CI_AS: case-insensitive with Turkish letters, trailing blanks ignored.</summary>
    Public Overrides Function Compare(x As String, y As String) As Integer
        x = x.TrimEnd(" "c) : y = y.TrimEnd(" "c)
        If String.Equals(x.ToUpper(TSql.Tr), y.ToUpper(TSql.Tr), StringComparison.Ordinal) Then Return 0
        Return String.Compare(x, y, TSql.Tr, CompareOptions.IgnoreCase)
    End Function
End Class
