' Stand-in for Microsoft SQL Server: turns the T-SQL this project sends into SQLite statements.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Friend Enum TK
    Word      ' identifier or keyword
    Quoted    ' [name] or "name"
    Var       ' @name
    Str       ' 'text' (Text holds the unescaped value)
    Num
    Op
    Group     ' ( ... ), Kids hold the content
    CaseExpr  ' CASE ... END, Kids hold what is between
End Enum

Friend Class Tok
    Public Kind As TK
    Public Text As String
    Public Kids As List(Of Tok)
    Public Scale As Integer = -1   ' set on ROUND(...) made from CAST(.. AS NUMERIC(p,s))

    Public Sub New(kind As TK, text As String, Optional kids As List(Of Tok) = Nothing)
        Me.Kind = kind : Me.Text = text : Me.Kids = kids
    End Sub

    Public Function Is_(word As String) As Boolean
        Return Kind = TK.Word AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
    End Function

    Public ReadOnly Property Up As String
        Get
            Return If(Kind = TK.Word OrElse Kind = TK.Quoted, Text.ToUpperInvariant(), Text)
        End Get
    End Property
End Class

Friend Module Rewriter
    ''' <summary>Splits a batch into statements (T-SQL needs no semicolons) and removes table hints.</summary>
    Public Function Split(sql As String) As List(Of List(Of Tok))
        Dim toks = Lex(sql)
        ' WITH(NOLOCK) and other table hints go before splitting, so WITH then only starts a CTE.
        For i = toks.Count - 4 To 0 Step -1
            If toks(i).Is_("WITH") AndAlso toks(i + 1).Text = "(" AndAlso toks(i + 2).Kind = TK.Word AndAlso
               {"NOLOCK", "ROWLOCK", "UPDLOCK", "READUNCOMMITTED", "HOLDLOCK"}.Contains(toks(i + 2).Up) AndAlso toks(i + 3).Text = ")" Then
                toks.RemoveRange(i, 4)
            End If
        Next
        Dim result As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0
        Dim seenValues = False, seenSelect = False, seenSet = False
        Dim starts = {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "CREATE", "DROP", "ALTER", "USE", "BEGIN", "COMMIT", "ROLLBACK", "WITH", "TRUNCATE", "GO"}
        For Each t In toks
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso t.Kind = TK.Op AndAlso t.Text = ";" Then
                If cur.Count > 0 Then result.Add(cur)
                cur = New List(Of Tok) : seenValues = False : seenSelect = False : seenSet = False
                Continue For
            End If
            If depth = 0 AndAlso t.Kind = TK.Word AndAlso cur.Count > 0 AndAlso starts.Contains(t.Up) Then
                Dim head = cur(0).Up, prev = cur(cur.Count - 1).Up
                Dim cont = {"UNION", "ALL", "EXCEPT", "INTERSECT", "AS"}.Contains(prev) OrElse
                    (t.Up = "SELECT" AndAlso head = "INSERT" AndAlso Not seenValues AndAlso Not seenSelect) OrElse
                    (t.Up = "SET" AndAlso head = "UPDATE" AndAlso Not seenSet) OrElse
                    (head = "WITH" AndAlso Not seenSelect AndAlso {"SELECT", "INSERT", "UPDATE", "DELETE"}.Contains(t.Up)) OrElse
                    (head = "BEGIN" AndAlso cur.Count = 1) OrElse (t.Up = "SELECT" AndAlso head = "CREATE" AndAlso prev = "AS")
                If Not cont Then
                    result.Add(cur) : cur = New List(Of Tok) : seenValues = False : seenSelect = False : seenSet = False
                End If
            End If
            If depth = 0 AndAlso t.Is_("VALUES") Then seenValues = True
            If depth = 0 AndAlso t.Is_("SET") Then seenSet = True
            If depth = 0 AndAlso cur.Count > 0 AndAlso {"SELECT", "INSERT", "UPDATE", "DELETE"}.Contains(t.Up) Then seenSelect = True
            cur.Add(t)
        Next
        If cur.Count > 0 Then result.Add(cur)
        Return result
    End Function

    Public Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        While i < s.Length
            Dim c = s(i)
            Dim nx As Char = If(i + 1 < s.Length, s(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < s.Length AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = s.IndexOf("*/", i + 2) : i = If(e < 0, s.Length, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < s.Length
                    If s(i) = "'"c Then
                        If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1
                r.Add(New Tok(TK.Str, NormDateLiteral(sb.ToString())))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c), e = s.IndexOf(close, i + 1)
                If e < 0 Then e = s.Length
                r.Add(New Tok(TK.Quoted, s.Substring(i + 1, e - i - 1))) : i = e + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim m = Regex.Match(s.Substring(i), "^\d*\.?\d*([eE][+-]?\d+)?")
                r.Add(New Tok(TK.Num, m.Value)) : i += m.Length
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                Dim st = i : i += 1
                While i < s.Length AndAlso (Char.IsLetterOrDigit(s(i)) OrElse "_#$@".IndexOf(s(i)) >= 0) : i += 1 : End While
                r.Add(New Tok(If(c = "@"c, TK.Var, TK.Word), s.Substring(st, i - st)))
            Else
                Dim two = If(i + 1 < s.Length, s.Substring(i, 2), "")
                If {"<>", ">=", "<=", "!=", "||", "+=", "!<", "!>"}.Contains(two) Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ''' <summary>'yyyyMMdd' and 'yyyyMMdd HH:mm[:ss]' strings become ISO text, the form dates are stored in.</summary>
    Public Function NormDateLiteral(v As String) As String
        Dim m = Regex.Match(v, "^(\d{4})(\d{2})(\d{2})( \d{1,2}:\d{2}(:\d{2}(\.\d+)?)?)?$")
        If Not m.Success Then Return v
        Dim d As Date
        If Not Date.TryParseExact(m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse d.Year < 1753 Then Return v
        Return If(m.Groups(4).Success, TSql.FormatDt(Date.Parse(d.ToString("yyyy-MM-dd") & m.Groups(4).Value, CultureInfo.InvariantCulture)), d.ToString("yyyy-MM-dd"))
    End Function

    ''' <summary>Nests ( ) into groups and CASE ... END into case nodes.</summary>
    Public Function Tree(toks As List(Of Tok)) As List(Of Tok)
        Dim pos = 0
        Return TreeOf(toks, pos, Nothing)
    End Function

    Private Function TreeOf(toks As List(Of Tok), ByRef pos As Integer, closer As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        While pos < toks.Count
            Dim t = toks(pos) : pos += 1
            If t.Kind = TK.Op AndAlso t.Text = "(" Then
                r.Add(New Tok(TK.Group, "(", TreeOf(toks, pos, ")")))
            ElseIf t.Is_("CASE") Then
                r.Add(New Tok(TK.CaseExpr, "CASE", TreeOf(toks, pos, "END")))
            ElseIf closer IsNot Nothing AndAlso (If(closer = ")", t.Kind = TK.Op AndAlso t.Text = ")", t.Is_("END"))) Then
                Return r
            Else
                r.Add(t)
            End If
        End While
        Return r
    End Function

    Public Function Emit(kids As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each t In kids
            If sb.Length > 0 Then sb.Append(" "c)
            Select Case t.Kind
                Case TK.Str : sb.Append("'").Append(t.Text.Replace("'", "''")).Append("'")
                Case TK.Quoted : sb.Append("""").Append(t.Text).Append("""")
                Case TK.Group : sb.Append("(").Append(Emit(t.Kids)).Append(")")
                Case TK.CaseExpr : sb.Append("CASE ").Append(Emit(t.Kids)).Append(" END")
                Case Else : sb.Append(t.Text)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Rewrites one statement tree in place for SQLite. resolve maps (db, name) to a table reference.</summary>
    Public Sub Rewrite(kids As List(Of Tok), resolve As Func(Of String, String, String))
        For Each t In kids
            If t.Kids IsNot Nothing Then Rewrite(t.Kids, resolve)
        Next
        Names(kids, resolve)
        Functions(kids)
        Top(kids)
        Plus(kids)
    End Sub

    Private Function IsName(t As Tok) As Boolean
        Return t.Kind = TK.Word OrElse t.Kind = TK.Quoted
    End Function

    Private Sub Names(k As List(Of Tok), resolve As Func(Of String, String, String))
        Dim i = 0
        While i < k.Count
            Dim t = k(i)
            Dim afterDot = i > 0 AndAlso k(i - 1).Text = "." AndAlso k(i - 1).Kind = TK.Op
            If IsName(t) AndAlso Not afterDot AndAlso i + 1 < k.Count AndAlso k(i + 1).Text = "." Then
                ' db..t, db.dbo.t, dbo.t
                If i + 3 < k.Count AndAlso k(i + 2).Text = "." AndAlso IsName(k(i + 3)) Then
                    k(i) = New Tok(TK.Word, resolve(t.Text, k(i + 3).Text)) : k.RemoveRange(i + 1, 3)
                ElseIf i + 4 < k.Count AndAlso IsName(k(i + 2)) AndAlso k(i + 2).Up = "DBO" AndAlso k(i + 3).Text = "." AndAlso IsName(k(i + 4)) Then
                    k(i) = New Tok(TK.Word, resolve(t.Text, k(i + 4).Text)) : k.RemoveRange(i + 1, 4)
                ElseIf t.Up = "DBO" AndAlso i + 2 < k.Count AndAlso IsName(k(i + 2)) Then
                    k.RemoveRange(i, 2) : Continue While
                ElseIf t.Kind = TK.Quoted OrElse Not IsKeyword(t.Up) Then
                    Dim r = resolve(Nothing, t.Text)
                    If r IsNot Nothing Then k(i) = New Tok(TK.Word, r)
                End If
            ElseIf IsName(t) AndAlso Not afterDot AndAlso (t.Kind = TK.Quoted OrElse Not IsKeyword(t.Up)) Then
                Dim r = resolve(Nothing, t.Text)
                If r IsNot Nothing Then k(i) = New Tok(TK.Word, r)
            End If
            If t.Kind = TK.Word AndAlso t.Up = "COLLATE" AndAlso i + 1 < k.Count Then k(i + 1) = New Tok(TK.Word, "TURKISH_CI_AS") : i += 1
            i += 1
        End While
    End Sub

    Private ReadOnly Keywords As New HashSet(Of String)(("SELECT FROM WHERE AND OR NOT AS ON JOIN INNER LEFT RIGHT OUTER CROSS FULL ORDER GROUP BY HAVING " &
        "UNION ALL EXCEPT INTERSECT WHEN THEN ELSE END CASE IS LIKE IN BETWEEN DISTINCT SET VALUES INTO INSERT UPDATE DELETE " &
        "LIMIT DESC ASC COLLATE ESCAPE EXISTS OVER PARTITION WITH TOP NULL").Split(" "c))

    Private Function IsKeyword(up As String) As Boolean
        Return Keywords.Contains(up)
    End Function

    Private Sub Functions(k As List(Of Tok))
        For i = 0 To k.Count - 2
            If k(i).Kind <> TK.Word OrElse k(i + 1).Kind <> TK.Group Then Continue For
            Dim args = k(i + 1).Kids
            Select Case k(i).Up
                Case "ISNULL" : k(i).Text = "IFNULL"
                Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP" : k(i).Text = "tsql_now"
                Case "SCOPE_IDENTITY" : k(i).Text = "last_insert_rowid"
                Case "RIGHT", "FORMAT" : k(i).Text = "tsql_" & k(i).Text.ToLowerInvariant()
                Case "DATEDIFF"
                    k(i).Text = "tsql_" & k(i).Text.ToLowerInvariant()
                    If args.Count > 0 AndAlso args(0).Kind = TK.Word Then args(0) = New Tok(TK.Str, args(0).Up)
                Case "CAST"
                    Dim a = args.FindLastIndex(Function(x) x.Is_("AS"))
                    If a > 0 Then Cast(k, i, args.GetRange(0, a), args.GetRange(a + 1, args.Count - a - 1))
                Case "CONVERT"
                    Dim c = args.FindIndex(Function(x) x.Kind = TK.Op AndAlso x.Text = ",")
                    If c > 0 Then
                        Dim rest = args.GetRange(c + 1, args.Count - c - 1)
                        Dim c2 = rest.FindIndex(Function(x) x.Kind = TK.Op AndAlso x.Text = ",")
                        If c2 >= 0 Then rest = rest.GetRange(0, c2)
                        Cast(k, i, rest, args.GetRange(0, c))
                    End If
            End Select
        Next
    End Sub

    ''' <summary>CAST(expr AS type) at k(i), k(i+1) becomes the SQLite expression for that type.</summary>
    Private Sub Cast(k As List(Of Tok), i As Integer, expr As List(Of Tok), type As List(Of Tok))
        Dim name = type(0).Up
        Dim g As New Tok(TK.Group, "(", New List(Of Tok)(expr))
        Select Case name
            Case "DATE" : k(i) = New Tok(TK.Word, "date")
            Case "DATETIME", "SMALLDATETIME", "DATETIME2"
                k(i) = New Tok(TK.Word, "tsql_conv") : g.Kids.AddRange({New Tok(TK.Op, ","), New Tok(TK.Str, "DATETIME")})
            Case "NUMERIC", "DECIMAL"
                Dim sc = 0
                If type.Count > 1 AndAlso type(1).Kind = TK.Group AndAlso type(1).Kids.Count = 3 Then sc = CInt(type(1).Kids(2).Text)
                k(i) = New Tok(TK.Word, "ROUND") With {.Scale = sc} : g.Kids.AddRange({New Tok(TK.Op, ","), New Tok(TK.Num, sc.ToString())})
            Case "INT", "BIGINT", "SMALLINT", "TINYINT", "BIT"
                k(i) = New Tok(TK.Word, "tsql_conv") : g.Kids.AddRange({New Tok(TK.Op, ","), New Tok(TK.Str, "INT")})
            Case "FLOAT", "REAL" : k(i) = New Tok(TK.Word, "CAST") : g.Kids.AddRange({New Tok(TK.Word, "AS"), New Tok(TK.Word, "REAL")})
            Case Else
                ' text: a NUMERIC(p,s) value prints with its scale, like SQL Server
                If expr.Count = 2 AndAlso expr(0).Scale >= 0 Then
                    k(i) = New Tok(TK.Word, "printf")
                    g.Kids.Insert(0, New Tok(TK.Op, ",")) : g.Kids.Insert(0, New Tok(TK.Str, "%." & expr(0).Scale & "f"))
                Else
                    k(i) = New Tok(TK.Word, "tsql_str")
                End If
        End Select
        k(i + 1) = g
    End Sub

    ''' <summary>SELECT [DISTINCT] TOP n ... becomes SELECT ... LIMIT n at the end of that SELECT.</summary>
    Private Sub Top(k As List(Of Tok))
        For i = 0 To k.Count - 1
            If Not k(i).Is_("SELECT") Then Continue For
            Dim j = i + 1
            If j < k.Count AndAlso (k(j).Is_("DISTINCT") OrElse k(j).Is_("ALL")) Then j += 1
            If j + 1 >= k.Count OrElse Not k(j).Is_("TOP") Then Continue For
            Dim n = k(j + 1)
            k.RemoveRange(j, 2)
            Dim e = j
            While e < k.Count AndAlso Not {"UNION", "EXCEPT", "INTERSECT"}.Contains(k(e).Up)
                e += 1
            End While
            k.InsertRange(e, {New Tok(TK.Word, "LIMIT"), n})
        Next
    End Sub

    ''' <summary>a + b + c chains become tsql_add(tsql_add(a, b), c): '+' adds numbers and joins strings.</summary>
    Private Sub Plus(k As List(Of Tok))
        Dim i = 0
        While i < k.Count
            If k(i).Kind = TK.Op AndAlso k(i).Text = "+" AndAlso i > 0 AndAlso Not IsBoundary(k(i - 1)) AndAlso Not IsOperator(k(i - 1)) Then
                Dim s = i - 1
                While s > 0 AndAlso Not IsBoundary(k(s - 1)) : s -= 1 : End While
                Dim e = i + 1
                While e < k.Count AndAlso Not IsBoundary(k(e)) : e += 1 : End While
                ' terms separated by binary + and - between s and e
                Dim terms As New List(Of List(Of Tok)), ops As New List(Of String), cur As New List(Of Tok)
                For p = s To e - 1
                    Dim t = k(p)
                    If t.Kind = TK.Op AndAlso (t.Text = "+" OrElse t.Text = "-") AndAlso cur.Count > 0 AndAlso Not IsOperator(cur(cur.Count - 1)) Then
                        terms.Add(cur) : ops.Add(t.Text) : cur = New List(Of Tok)
                    Else
                        cur.Add(t)
                    End If
                Next
                terms.Add(cur)
                Dim acc = terms(0)
                For p = 0 To ops.Count - 1
                    If ops(p) = "+" Then
                        Dim args As New List(Of Tok)(acc)
                        args.Add(New Tok(TK.Op, ",")) : args.AddRange(terms(p + 1))
                        acc = New List(Of Tok) From {New Tok(TK.Word, "tsql_add"), New Tok(TK.Group, "(", args)}
                    Else
                        acc = New List(Of Tok)(acc) : acc.Add(New Tok(TK.Op, "-")) : acc.AddRange(terms(p + 1))
                    End If
                Next
                k.RemoveRange(s, e - s) : k.InsertRange(s, acc)
                i = s + acc.Count
                Continue While
            End If
            i += 1
        End While
    End Sub

    Private Function IsOperator(t As Tok) As Boolean
        Return t.Kind = TK.Op AndAlso "+-*/%".Contains(t.Text)
    End Function

    Private Function IsBoundary(t As Tok) As Boolean
        If t.Kind = TK.Op Then Return Not ("+-*/%.".Contains(t.Text))
        Return t.Kind = TK.Word AndAlso t.Up <> "NULL" AndAlso IsKeyword(t.Up)
    End Function
End Module
