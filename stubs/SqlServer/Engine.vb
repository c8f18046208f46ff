' Stand-in for Microsoft SQL Server: the SQLite side. One SQLite file per database, T-SQL semantics
' (variables, synonyms, transactions, typed results) kept per connection.
Imports System.Globalization
Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>Column types the stand-in sends back.</summary>
Public Enum ColType
    Int
    BigInt
    Bit
    Float
    Dec
    DateTime
    Text
    Bin
End Enum

Public Class Column
    Public Name As String
    Public Type As ColType
    Public Scale As Integer
End Class

''' <summary>What one statement gave: rows (Columns set) or a row count.</summary>
Public Class SqlResult
    Public Columns As List(Of Column)
    Public Rows As New List(Of Object())
    Public Count As Integer = -1
End Class

''' <summary>The data folder and the synonyms of all its databases.</summary>
Public Class Catalog
    Public ReadOnly Folder As String
    Private ReadOnly _synonyms As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)

    Public Sub New(folder As String)
        Me.Folder = Path.GetFullPath(folder)
        Directory.CreateDirectory(Me.Folder)
        TSql.Register()
    End Sub

    Public Function FileOf(db As String) As String
        Return Path.Combine(Folder, db.ToUpperInvariant() & ".db")
    End Function

    Public Function Databases() As String()
        Return Directory.GetFiles(Folder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).ToArray()
    End Function

    Public Function Synonym(db As String, name As String) As String()
        SyncLock _synonyms
            Dim r As String() = Nothing
            Return If(_synonyms.TryGetValue(db & "|" & name, r), r, Nothing)
        End SyncLock
    End Function

    Public Sub AddSynonym(db As String, name As String, targetDb As String, target As String)
        SyncLock _synonyms
            _synonyms(db & "|" & name) = {targetDb, target}
        End SyncLock
    End Sub
End Class

''' <summary>One client connection's view: the current database, its transaction and batch variables.</summary>
Public Class Engine
    Implements IDisposable
    Private ReadOnly _cat As Catalog
    Private _conn As SqliteConnection
    Private _vars As Dictionary(Of String, Object)
    Private _varTypes As Dictionary(Of String, String)
    Public Property Database As String
    Public Property InTran As Boolean

    Public Sub New(cat As Catalog, db As String)
        _cat = cat
        Open(db)
    End Sub

    Private Sub Open(db As String)
        If Not File.Exists(_cat.FileOf(db)) Then Throw New SqlError($"Cannot open database ""{db}"" requested by the login. The login failed.", 4060)
        _conn?.Dispose()
        _conn = New SqliteConnection("Data Source=" & _cat.FileOf(db) & ";Version=3")
        _conn.Open()
        Database = _cat.Databases().First(Function(d) d.Equals(db, StringComparison.OrdinalIgnoreCase))
        Run("PRAGMA busy_timeout=30000")
        For Each d In _cat.Databases()
            Attach(d)
        Next
    End Sub

    Public Shared Sub CreateFile(cat As Catalog, db As String)
        Using c As New SqliteConnection("Data Source=" & cat.FileOf(db) & ";Version=3")
            c.Open()
            Using cmd As New SqliteCommand("PRAGMA journal_mode=WAL", c) : cmd.ExecuteNonQuery() : End Using
        End Using
    End Sub

    Private Sub Attach(d As String)
        If d.Equals(Database, StringComparison.OrdinalIgnoreCase) Then Return
        Run($"ATTACH DATABASE '{_cat.FileOf(d).Replace("'", "''")}' AS ""{d}""")
    End Sub

    ''' <summary>Runs a T-SQL batch; each statement's result goes to emit. Errors throw SqlError.</summary>
    Public Sub Execute(sql As String, params As Dictionary(Of String, Object), emit As Action(Of SqlResult))
        _vars = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        _varTypes = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If params IsNot Nothing Then
            For Each p In params : _vars(p.Key) = p.Value : Next
        End If
        For Each st In Rewriter.Split(sql)
            Try
                Statement(st, emit)
            Catch ex As SqliteException
                ' Errors raised by SQLite reach the client with the last line of SQLite's own
                ' message and number 50000, not with the message and number SQL Server would give.
                Throw New SqlError(ex.Message.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Last())
            End Try
        Next
    End Sub

    Private Sub Statement(t As List(Of Tok), emit As Action(Of SqlResult))
        ' (SELECT ...) on its own is that SELECT
        While t(0).Text = "(" AndAlso t(0).Kind = TK.Op AndAlso Rewriter.Tree(t).Count = 1
            t = t.GetRange(1, t.Count - 2)
        End While
        Dim w1 = t(0).Up, w2 = If(t.Count > 1, t(1).Up, "")
        Select Case True
            Case w1 = "GO"
            Case w1 = "USE"
                If InTran Then Throw New SqlError("USE is not allowed in a transaction.")
                ' USE of a database that does not exist fails here with 4060 from Open, where SQL
                ' Server reports error 911.
                Open(t(1).Text)
            Case w1 = "CREATE" AndAlso w2 = "DATABASE"
                ' CREATE DATABASE is accepted inside a transaction here, while SQL Server refuses
                ' it there. The new file is then attached only the next time a database is opened.
                If _cat.Databases().Contains(t(2).Text, StringComparer.OrdinalIgnoreCase) Then Throw New SqlError($"Database '{t(2).Text}' already exists.", 1801)
                CreateFile(_cat, t(2).Text)
                If Not InTran Then Attach(_cat.Databases().First(Function(d) d.Equals(t(2).Text, StringComparison.OrdinalIgnoreCase)))
            Case w1 = "CREATE" AndAlso w2 = "SYNONYM" : CreateSynonym(t)
            Case w1 = "CREATE" AndAlso w2 = "TABLE" : CreateTable(Rewriter.Tree(t))
            Case w1 = "DECLARE" : DeclareVars(Rewriter.Tree(t))
            Case w1 = "SET" AndAlso t(1).Kind = TK.Var AndAlso t(2).Text = "="
                Dim q = Query("SELECT " & Sql(Rewriter.Tree(t.GetRange(3, t.Count - 3))), t)
                SetVar(t(1).Text, If(q.Rows.Count > 0, q.Rows(0)(0), DBNull.Value))
            ' SET NOCOUNT and every other SET option are accepted and ignored, so row counts are
            ' still emitted after SET NOCOUNT ON.
            Case w1 = "SET" ' SET NOCOUNT and other options
            Case (w1 = "BEGIN" AndAlso w2.StartsWith("TRAN")) : Begin()
            Case w1 = "COMMIT" : Commit()
            Case w1 = "ROLLBACK" : Rollback()
            Case w1 = "SELECT" AndAlso t(1).Kind = TK.Var AndAlso t(2).Text = "=" : AssignSelect(Rewriter.Tree(t))
            Case Else
                emit(Query(Sql(Rewriter.Tree(t)), t))
        End Select
    End Sub

    Private Function Sql(tree As List(Of Tok)) As String
        Rewriter.Rewrite(tree, AddressOf Resolve)
        Return Rewriter.Emit(tree)
    End Function

    ''' <summary>A table reference for db..name (db Nothing: a synonym of the current database, else Nothing).</summary>
    Private Function Resolve(db As String, name As String) As String
        Dim s = _cat.Synonym(If(db, Database), name)
        If s IsNot Nothing Then db = s(0) : name = s(1)
        If db Is Nothing Then Return Nothing
        Return If(db.Equals(Database, StringComparison.OrdinalIgnoreCase), "main", """" & db & """") & ".""" & name & """"
    End Function

    Private Sub CreateSynonym(t As List(Of Tok))
        ' CREATE SYNONYM name FOR [db.[schema].]table
        Dim names = t.Skip(4).Where(Function(x) x.Kind = TK.Word OrElse x.Kind = TK.Quoted).Select(Function(x) x.Text).ToList()
        Dim target = names.Last(), tdb = If(names.Count > 1 AndAlso Not names(0).Equals("dbo", StringComparison.OrdinalIgnoreCase), names(0), Database)
        ' Synonyms live in an ordinary __synonym table of the current database. A repeated name is
        ' stored again and overwrites the cached one, where SQL Server would fail.
        Run("CREATE TABLE IF NOT EXISTS main.__synonym(name TEXT, db TEXT, target TEXT)")
        Run($"INSERT INTO main.__synonym VALUES('{t(2).Text}','{tdb}','{target}')")
        _cat.AddSynonym(Database, t(2).Text, tdb, target)
    End Sub

    ''' <summary>Loads the synonyms stored in every database of the folder.</summary>
    Public Sub LoadSynonyms()
        For Each d In _cat.Databases()
            Dim s = If(d.Equals(Database, StringComparison.OrdinalIgnoreCase), "main", """" & d & """")
            If Query($"SELECT 1 FROM {s}.sqlite_master WHERE name='__synonym'", Nothing).Rows.Count = 0 Then Continue For
            For Each r In Query($"SELECT name, db, target FROM {s}.__synonym", Nothing).Rows : _cat.AddSynonym(d, r(0), r(1), r(2)) : Next
        Next
    End Sub

    Private Shared ReadOnly TextTypes As String() = {"CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "SYSNAME", "UNIQUEIDENTIFIER"}

    ''' <summary>CREATE TABLE: identity becomes an AUTOINCREMENT key, types keep their T-SQL name (prefixed
    ''' Q_ so the SQLite driver hands raw values back), text columns get the Turkish collation, and a
    ''' trigger converts what is written into date and integer columns as SQL Server would.</summary>
    Private Sub CreateTable(tree As List(Of Tok))
        Dim g = tree.Last(), table = tree(tree.Count - 2).Text
        Dim defs As New List(Of String), convs As New List(Of String), cur As New List(Of Tok)
        Dim parts As New List(Of List(Of Tok)) From {cur}
        For Each k In g.Kids
            If k.Kind = TK.Op AndAlso k.Text = "," Then cur = New List(Of Tok) : parts.Add(cur) Else cur.Add(k)
        Next
        For Each p In parts
            If {"PRIMARY", "CONSTRAINT", "UNIQUE", "FOREIGN", "CHECK"}.Contains(p(0).Up) Then defs.Add(Rewriter.Emit(p)) : Continue For
            Dim col = """" & p(0).Text & """", type = p(1).Up
            ' Any IDENTITY column becomes the table's primary key with SQLite's own numbering.
            ' Seed and increment are not read, unlike in SQL Server.
            If p.Any(Function(x) x.Is_("IDENTITY")) Then defs.Add(col & " INTEGER PRIMARY KEY AUTOINCREMENT") : Continue For
            Dim args = If(p.Count > 2 AndAlso p(2).Kind = TK.Group AndAlso Not p(2).Kids(0).Is_("MAX"), Rewriter.Emit({p(2)}.ToList()), "")
            Dim rest = p.Skip(If(p.Count > 2 AndAlso p(2).Kind = TK.Group, 3, 2)).Where(Function(x) Not {"NULL", "CLUSTERED", "NONCLUSTERED"}.Contains(x.Up) OrElse x.Kind <> TK.Word).ToList()
            ' A declared collation is dropped, and every text column gets TURKISH_CI_AS whatever
            ' SQL Server would use for it.
            rest.RemoveAll(Function(x) x.Is_("COLLATE") OrElse x.Is_("Turkish_CI_AS"))
            Dim restSql = If(rest.Count > 0, " " & Sql(rest), "")
            defs.Add(col & " Q_" & type & args & If(TextTypes.Contains(type), " COLLATE TURKISH_CI_AS", "") & restSql)
            Dim kind = TSql.KindOf(type)
            If kind = ColType.DateTime OrElse kind = ColType.Int OrElse kind = ColType.BigInt OrElse kind = ColType.Bit Then
                convs.Add($"{col}=tsql_conv({col},'{If(type = "DATE", "DATE", If(kind = ColType.DateTime, "DATETIME", "INT"))}')")
            End If
        Next
        Run($"CREATE TABLE ""{table}"" ({String.Join(", ", defs)})")
        If convs.Count > 0 Then
            For Each ev In {"INSERT", "UPDATE"}
                Run($"CREATE TRIGGER ""{table}__{ev}"" AFTER {ev} ON ""{table}"" BEGIN UPDATE ""{table}"" SET {String.Join(",", convs)} WHERE rowid=NEW.rowid; END")
            Next
        End If
    End Sub

    Private Sub DeclareVars(tree As List(Of Tok))
        ' DECLARE @a INT, @b VARCHAR(10) = 'x', ...
        Dim i = 1
        While i < tree.Count
            Dim name = tree(i).Text, type = tree(i + 1).Up
            _varTypes(name) = type : _vars(name) = DBNull.Value
            i += 2
            If i < tree.Count AndAlso tree(i).Kind = TK.Group Then i += 1
            Dim e = i
            While e < tree.Count AndAlso Not (tree(e).Kind = TK.Op AndAlso tree(e).Text = ",") : e += 1 : End While
            If i < e AndAlso tree(i).Text = "=" Then
                Dim q = Query("SELECT " & Sql(tree.GetRange(i + 1, e - i - 1)), tree)
                SetVar(name, q.Rows(0)(0))
            End If
            i = e + 1
        End While
    End Sub

    Private Sub SetVar(name As String, v As Object)
        Dim type As String = Nothing
        If _varTypes.TryGetValue(name, type) AndAlso v IsNot DBNull.Value AndAlso v IsNot Nothing Then
            Select Case TSql.KindOf(type)
                Case ColType.Int, ColType.BigInt, ColType.Bit : v = TSql.Conv(v, "INT")
                Case ColType.DateTime : v = TSql.Conv(v, "DATETIME")
                Case ColType.Float, ColType.Dec : v = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                Case ColType.Text : v = TSql.Str(v)
            End Select
        End If
        If TypeOf v Is Date Then v = TSql.FormatDt(CDate(v))
        If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then v = CDbl(v)
        _vars(name) = If(v, DBNull.Value)
    End Sub

    ''' <summary>SELECT @a = x, @b = y FROM ...: the last row's values are kept; no row keeps the old values.</summary>
    Private Sub AssignSelect(tree As List(Of Tok))
        Dim names As New List(Of String), items As New List(Of Tok)
        Dim i = 1
        While i < tree.Count AndAlso Not tree(i).Is_("FROM")
            If tree(i).Kind = TK.Var AndAlso tree(i + 1).Text = "=" AndAlso (i = 1 OrElse tree(i - 1).Text = ",") Then
                names.Add(tree(i).Text) : i += 2 : Continue While
            End If
            items.Add(tree(i)) : i += 1
        End While
        Dim sel As New List(Of Tok) From {tree(0)}
        sel.AddRange(items) : sel.AddRange(tree.Skip(i))
        Dim q = Query(Sql(sel), tree)
        If q.Rows.Count = 0 Then Return
        For n = 0 To names.Count - 1 : SetVar(names(n), q.Rows.Last()(n)) : Next
    End Sub

    Public Sub Begin()
        ' A nested BEGIN TRANSACTION is ignored, so the first COMMIT ends everything. SQL Server
        ' would count the nesting and commit only at the outermost COMMIT.
        If InTran Then Return
        Run("BEGIN") : InTran = True
    End Sub

    Public Sub Commit()
        If Not InTran Then Throw New SqlError("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3902)
        Run("COMMIT") : InTran = False
    End Sub

    Public Sub Rollback()
        If Not InTran Then Throw New SqlError("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3903)
        Run("ROLLBACK") : InTran = False
    End Sub

    Private Sub Run(sql As String)
        Using cmd As New SqliteCommand(sql, _conn) : cmd.ExecuteNonQuery() : End Using
    End Sub

    ''' <summary>Runs SQLite text with the variables the statement names; rows come back typed.</summary>
    Private Function Query(sqlText As String, src As IEnumerable(Of Tok)) As SqlResult
        Using cmd As New SqliteCommand(sqlText, _conn)
            For Each v In If(src, Enumerable.Empty(Of Tok)()).SelectMany(AddressOf Flat).Where(Function(x) x.Kind = TK.Var).Select(Function(x) x.Text).Distinct(StringComparer.OrdinalIgnoreCase)
                If Not _vars.ContainsKey(v) Then Throw New SqlError($"Must declare the scalar variable ""{v}"".", 137)
                cmd.Parameters.Add(New SqliteParameter(v, _vars(v)))
            Next
            Dim res As New SqlResult
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    r.Close()
                    Using ch As New SqliteCommand("SELECT changes()", _conn) : res.Count = CInt(ch.ExecuteScalar()) : End Using
                    Return res
                End If
                res.Columns = New List(Of Column)
                Dim decl(r.FieldCount - 1) As String
                For i = 0 To r.FieldCount - 1
                    Dim n = r.GetName(i)
                    ' Names containing a parenthesis or a space come back empty, so an alias such
                    ' as [First Name] is lost here, while SQL Server keeps it.
                    res.Columns.Add(New Column With {.Name = If(n.Contains("(") OrElse n.Contains(" "), "", n)})
                    decl(i) = r.GetDataTypeName(i)
                Next
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    For i = 0 To r.FieldCount - 1 : row(i) = r.GetValue(i) : Next
                    res.Rows.Add(row)
                End While
                For i = 0 To res.Columns.Count - 1
                    TSql.Type(res, i, decl(i))
                Next
                Return res
            End Using
        End Using
    End Function

    Private Shared Iterator Function Flat(t As Tok) As IEnumerable(Of Tok)
        Yield t
        If t.Kids IsNot Nothing Then
            For Each k In t.Kids
                For Each x In Flat(k) : Yield x : Next
            Next
        End If
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _conn?.Dispose()
    End Sub
End Class

''' <summary>An error reported to the client with its message and number.</summary>
Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer

    Public Sub New(message As String, Optional number As Integer = 50000)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class
