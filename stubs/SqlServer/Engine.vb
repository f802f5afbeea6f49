' Stands in for Microsoft SQL Server: runs the T-SQL the program sends on SQLite (Mono.Data.Sqlite),
' adapting only the T-SQL the program uses (db..table, dbo., *= joins, TOP, IF/BEGIN/END, DECLARE, isnull,
' dbo.offsetdate, + on text, dates written as text, BEGIN/COMMIT/ROLLBACK TRANSACTION).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace SqlServerStandIn

    Public Class Tok
        Public Kind As Char ' W word or name, S string, N number, O operator
        Public Text As String
        Sub New(k As Char, t As String)
            Kind = k : Text = t
        End Sub
        Function W(ParamArray words() As String) As Boolean
            Return Kind = "W"c AndAlso words.Contains(Text.ToLowerInvariant)
        End Function
    End Class

    Public Class ColInfo
        Public Name As String, Kind As String, Prec As Integer = 18, Scale As Integer
    End Class

    ''' One statement's outcome: columns and rows for a query, else the rows affected (-1: none).
    Public Class Result
        Public Cols As List(Of ColInfo), Rows As New List(Of Object()), Count As Long = -1
    End Class

    Public Class Engine
        Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly US As New CultureInfo("en-US")
        Private Shared Registered As Boolean
        Private Con As SqliteConnection
        Private ReadOnly ColTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly DateCols As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

        Sub New(dataDir As String, dbFolder As String)
            If Not Registered Then
                SqliteFunction.RegisterFunction(GetType(ToDateFn))
                SqliteFunction.RegisterFunction(GetType(OffsetDateFn))
                SqliteFunction.RegisterFunction(GetType(GetDateFn))
                Registered = True
            End If
            Directory.CreateDirectory(dataDir)
            Dim main = Path.Combine(dataDir, "clinic.db")
            Dim isNew = Not File.Exists(main)
            Con = New SqliteConnection("Data Source=" & main & ";Version=3")
            Con.Open()
            For Each db In {"codes", "rxnorm"}
                Using cmd = New SqliteCommand("ATTACH DATABASE @file AS " & db, Con)
                    cmd.Parameters.AddWithValue("@file", Path.Combine(dataDir, db & ".db"))
                    cmd.ExecuteNonQuery()
                End Using
            Next
            LoadTypes()
            If isNew AndAlso dbFolder IsNot Nothing Then
                Exec("BEGIN")
                For Each f In {"schema.sql", "data.sql"}
                    Dim p = Path.Combine(dbFolder, f)
                    If Not File.Exists(p) Then Continue For
                    For Each batch In Regex.Split(File.ReadAllText(p), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        Execute(batch, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), New List(Of Result))
                    Next
                Next
                Exec("COMMIT")
            End If
        End Sub

        Public Sub Close()
            Con.Close()
        End Sub

        Private Sub Exec(sql As String)
            Using cmd = New SqliteCommand(sql, Con)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Sub AddType(col As String, type As String)
            If Not ColTypes.ContainsKey(col) Then ColTypes(col) = type
            Dim isDate = KindOf(type) = "DT"
            DateCols(col) = If(DateCols.ContainsKey(col), DateCols(col) AndAlso isDate, isDate)
        End Sub

        Private Sub LoadTypes()
            For Each db In {"main", "codes", "rxnorm"}
                Dim tables As New List(Of String)
                Using cmd = New SqliteCommand("SELECT name FROM " & db & ".sqlite_master WHERE type = 'table'", Con), r = cmd.ExecuteReader()
                    While r.Read() : tables.Add(r.GetString(0)) : End While
                End Using
                For Each t In tables
                    Using cmd = New SqliteCommand("PRAGMA " & db & ".table_info(""" & t & """)", Con), r = cmd.ExecuteReader()
                        While r.Read() : AddType(r.GetString(1), r.GetString(2)) : End While
                    End Using
                Next
            Next
        End Sub

        ' ---- dates ----
        Public Shared Function ParseDate(s As String) As Object
            Dim d As DateTime
            s = s.Trim()
            If s = "" Then Return New DateTime(1900, 1, 1)
            ' Text is always read with en-US rules, so '01/02/2020' is January 2 whatever the
            ' session. In SQL Server, how such a string is read follows SET DATEFORMAT and the
            ' session language.
            If DateTime.TryParse(s, US, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.RoundtripKind, d) Then Return d
            If DateTime.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Public Shared Function ParseBool(s As String) As Boolean
            Return s.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) OrElse s.Trim() = "1"
        End Function

        ''' A value written into or compared with a date column, as ISO text when it reads as a date.
        Public Shared Function NormDate(v As Object) As Object
            If TypeOf v Is String Then
                Dim d = ParseDate(CStr(v))
                If d IsNot Nothing Then Return CDate(d).ToString(DateFmt, CultureInfo.InvariantCulture)
            End If
            Return v
        End Function

        ' ---- batches ----
        ''' Runs a T-SQL batch; each statement run adds its Result. Errors propagate.
        Public Sub Execute(sql As String, vars As Dictionary(Of String, Object), results As List(Of Result))
            Dim t = Tokenize(sql), i = 0
            ' CREATE FUNCTION/PROCEDURE/VIEW/TRIGGER fill their whole batch; offsetdate is built in
            If t.Count > 1 AndAlso t(0).W("create", "alter") AndAlso t(1).W("function", "procedure", "proc", "view", "trigger") Then Return
            For Each n In ParseList(t, i, False)
                Run(n, vars, results)
            Next
        End Sub

        Private Class Node
            Public Kind As String, Toks As List(Of Tok), Children As New List(Of Node)
        End Class

        Private Function ParseList(t As List(Of Tok), ByRef i As Integer, untilEnd As Boolean) As List(Of Node)
            Dim l As New List(Of Node)
            While i < t.Count
                If t(i).Text = ";" Then i += 1 : Continue While
                If untilEnd AndAlso t(i).W("end") Then i += 1 : Exit While
                l.Add(ParseOne(t, i))
            End While
            Return l
        End Function

        Private Function ParseOne(t As List(Of Tok), ByRef i As Integer) As Node
            If t(i).W("begin") AndAlso Not (i + 1 < t.Count AndAlso t(i + 1).W("tran", "transaction")) Then
                i += 1
                Return New Node With {.Kind = "block", .Children = ParseList(t, i, True)}
            End If
            If t(i).W("if") Then
                i += 1
                Dim n As New Node With {.Kind = "if", .Toks = Grab(t, i, Nothing)}
                n.Children.Add(ParseOne(t, i))
                While i < t.Count AndAlso t(i).Text = ";" : i += 1 : End While
                If i < t.Count AndAlso t(i).W("else") Then
                    i += 1
                    n.Children.Add(ParseOne(t, i))
                End If
                Return n
            End If
            Return New Node With {.Kind = "stmt", .Toks = Grab(t, i, t(i))}
        End Function

        ''' Takes tokens up to where the next statement starts (T-SQL needs no separator).
        Private Function Grab(t As List(Of Tok), ByRef i As Integer, first As Tok) As List(Of Tok)
            Dim r As New List(Of Tok), depth = 0, cases = 0
            While i < t.Count
                Dim k = t(i)
                If depth = 0 AndAlso r.Count > 0 Then
                    If k.Text = ";" Then Exit While
                    If k.W("case") Then cases += 1
                    If k.W("end") Then
                        If cases = 0 Then Exit While
                        cases -= 1
                    ElseIf k.W("else") AndAlso cases = 0 Then
                        Exit While
                    ElseIf k.W("begin", "if", "declare", "insert", "update", "delete", "create", "drop", "alter", "print", "return", "while", "exec", "execute", "truncate", "use") Then
                        Exit While
                    ElseIf k.W("select") Then
                        Dim p = r(r.Count - 1)
                        If Not (p.Text = "(" OrElse p.W("union", "all", "except", "intersect") OrElse (first IsNot Nothing AndAlso first.W("insert"))) Then Exit While
                    ElseIf k.W("set") AndAlso Not (first IsNot Nothing AndAlso first.W("update")) Then
                        Exit While
                    End If
                End If
                If k.Text = "(" Then depth += 1
                If k.Text = ")" Then depth -= 1
                r.Add(k) : i += 1
            End While
            Return r
        End Function

        Private Sub Run(n As Node, vars As Dictionary(Of String, Object), results As List(Of Result))
            Select Case n.Kind
                Case "block"
                    For Each c In n.Children : Run(c, vars, results) : Next
                Case "if"
                    If CLng(Scalar("SELECT CASE WHEN " & Render(Adapt(n.Toks)) & " THEN 1 ELSE 0 END", vars)) = 1 Then
                        Run(n.Children(0), vars, results)
                    ElseIf n.Children.Count > 1 Then
                        Run(n.Children(1), vars, results)
                    End If
                Case Else
                    RunStatement(n.Toks, vars, results)
            End Select
        End Sub

        Private Sub RunStatement(t As List(Of Tok), vars As Dictionary(Of String, Object), results As List(Of Result))
            Dim f = t(0)
            If f.W("declare") Then
                Dim depth = 0
                For Each k In t
                    If k.Text = "(" Then depth += 1
                    If k.Text = ")" Then depth -= 1
                    ' Each top-level @name becomes NULL, and the declared type and any =
                    ' initializer are ignored. So DECLARE @n int = 5 leaves @n NULL here, whereas
                    ' SQL Server assigns 5.
                    If depth = 0 AndAlso k.Text.StartsWith("@") Then vars(k.Text) = DBNull.Value
                Next
            ElseIf f.W("set") Then
                ' Only SET @var = expr has an effect. Session options such as SET NOCOUNT ON fall
                ' through and change nothing here, unlike in SQL Server.
                If t.Count > 2 AndAlso t(1).Text.StartsWith("@") AndAlso t(2).Text = "=" Then vars(t(1).Text) = Scalar("SELECT " & Render(Adapt(t.GetRange(3, t.Count - 3))), vars)
            ElseIf f.W("begin", "commit", "rollback") Then
                ' Only the keyword is passed on, so a transaction name is dropped. SQLite does not
                ' nest transactions, so a second BEGIN inside an open one fails here, where SQL
                ' Server would count the nesting. The USE, PRINT and CREATE DATABASE branch that
                ' follows does nothing, so no database switch or message happens as it would in
                ' SQL Server.
                Exec(f.Text.ToUpperInvariant)
            ElseIf f.W("use", "print") OrElse (f.W("create") AndAlso t(1).W("database")) Then
            ElseIf f.W("create") AndAlso t(1).W("table") Then
                Exec(CreateTable(t))
            ElseIf f.W("create") Then
                ' CLUSTERED and NONCLUSTERED are removed and the rest is passed on as written. The
                ' index is created without the physical row ordering that SQL Server gives a
                ' clustered index.
                Exec(Render(t.Where(Function(k) Not k.W("clustered", "nonclustered")).ToList))
            ElseIf f.W("select") AndAlso t.Count > 2 AndAlso t(1).Text.StartsWith("@") AndAlso t(2).Text = "=" Then
                ' SELECT @a = expr, @b = expr FROM ...: the last row's values go to the variables
                Dim names As New List(Of String), q As New List(Of Tok) From {t(0)}
                Dim items = SplitTop(t, 1, t.Count, ",")
                Dim last = items(items.Count - 1)
                Dim fromAt = FindTop(last, 0, "from")
                Dim tail As New List(Of Tok)
                If fromAt >= 0 Then
                    tail = last.GetRange(fromAt, last.Count - fromAt)
                    items(items.Count - 1) = last.GetRange(0, fromAt)
                End If
                For Each it In items
                    If q.Count > 1 Then q.Add(New Tok("O"c, ","))
                    names.Add(it(0).Text)
                    q.AddRange(it.GetRange(2, it.Count - 2))
                Next
                q.AddRange(tail)
                Dim rs = Query(Render(Adapt(q)), vars)
                For Each row In rs.Rows
                    For c = 0 To names.Count - 1 : vars(names(c)) = row(c) : Next
                Next
            ElseIf f.W("select") Then
                results.Add(Query(Render(Adapt(t)), vars))
            Else
                Using cmd = NewCommand(Render(Adapt(t)), vars)
                    Dim n = cmd.ExecuteNonQuery()
                    results.Add(New Result With {.Count = If(f.W("insert", "update", "delete"), n, -1)})
                End Using
            End If
        End Sub

        Private Function NewCommand(sql As String, vars As Dictionary(Of String, Object)) As SqliteCommand
            Dim cmd = New SqliteCommand(sql, Con)
            For Each kv In vars
                If sql.IndexOf(kv.Key, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
                Dim v = kv.Value
                If TypeOf v Is DateTime Then v = CDate(v).ToString(DateFmt, CultureInfo.InvariantCulture)
                If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
                If TypeOf v Is Decimal Then v = CDbl(v)
                cmd.Parameters.AddWithValue(kv.Key.ToLowerInvariant, If(v, DBNull.Value))
            Next
            Return cmd
        End Function

        Private Function Scalar(sql As String, vars As Dictionary(Of String, Object)) As Object
            Using cmd = NewCommand(sql, vars)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Private Function Query(sql As String, vars As Dictionary(Of String, Object)) As Result
            Dim res As New Result With {.Cols = New List(Of ColInfo)}
            Using cmd = NewCommand(sql, vars), r = cmd.ExecuteReader()
                Dim n = r.FieldCount, decl(n - 1) As String
                For c = 0 To n - 1
                    decl(c) = r.GetDataTypeName(c)
                    res.Cols.Add(New ColInfo With {.Name = r.GetName(c)})
                Next
                While r.Read()
                    Dim row(n - 1) As Object
                    For c = 0 To n - 1
                        Try
                            row(c) = r.GetValue(c)
                        Catch
                            row(c) = DBNull.Value
                        End Try
                    Next
                    res.Rows.Add(row)
                End While
                For c = 0 To n - 1
                    SetKind(res.Cols(c), decl(c), res.Rows, c)
                    ' SQL Server leaves an expression without alias unnamed
                    If Not Regex.IsMatch(res.Cols(c).Name, "^[\w@#$]+$") Then res.Cols(c).Name = ""
                Next
            End Using
            res.Count = res.Rows.Count
            Return res
        End Function

        Private Shared Function KindOf(decl As String) As String
            Dim d = If(decl, "").ToLowerInvariant
            If d.StartsWith("bigint") Then Return "I8"
            If d.StartsWith("tinyint") Then Return "I1"
            If d.StartsWith("smallint") Then Return "I2"
            If d.StartsWith("int") Then Return "I4"
            If d.StartsWith("bit") Then Return "BIT"
            If d.Contains("date") OrElse d.Contains("time") Then Return "DT"
            If d.StartsWith("decimal") OrElse d.StartsWith("numeric") OrElse d.Contains("money") Then Return "DEC"
            If d.StartsWith("float") OrElse d.StartsWith("real") OrElse d.StartsWith("double") Then Return "F8"
            If d.Contains("char") OrElse d.Contains("text") OrElse d.Contains("clob") Then Return "STR"
            If d.Contains("image") OrElse d.Contains("binary") OrElse d.Contains("blob") Then Return "BIN"
            Return ""
        End Function

        ''' Column type: from the declared type, else from a same-named declared column, else from the values.
        Private Sub SetKind(col As ColInfo, decl As String, rows As List(Of Object()), c As Integer)
            Dim vals = rows.Select(Function(r) r(c)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList
            Dim k = KindOf(decl)
            If k = "" Then
                Dim m = Regex.Match(col.Name, "^(?:min|max)\s*\(\s*(?:\w+\.)?(\w+)\s*\)$", RegexOptions.IgnoreCase)
                Dim other As String = Nothing
                If ColTypes.TryGetValue(If(m.Success, m.Groups(1).Value, col.Name), other) Then
                    Dim ok = KindOf(other)
                    If (ok = "DT" AndAlso vals.All(Function(v) TypeOf v Is String)) OrElse
                       (ok.StartsWith("I") AndAlso vals.All(Function(v) TypeOf v Is Long)) Then
                        k = ok : decl = other
                    End If
                End If
            End If
            If k = "" Then
                Dim v = vals.FirstOrDefault
                If v IsNot Nothing AndAlso vals.All(Function(x) TypeOf x Is String AndAlso Regex.IsMatch(CStr(x), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")) Then
                    k = "DT" ' a date made by an expression (dbo.offsetdate, max over dates)
                ElseIf v Is Nothing OrElse TypeOf v Is String Then
                    k = "STR"
                ElseIf TypeOf v Is Long OrElse TypeOf v Is Integer Then
                    k = If(vals.All(Function(x) CLng(x) >= Integer.MinValue AndAlso CLng(x) <= Integer.MaxValue), "I4", "I8")
                ElseIf TypeOf v Is Double Then
                    k = "F8"
                ElseIf TypeOf v Is Decimal Then
                    k = "DEC" : decl = "decimal(38,10)"
                ElseIf TypeOf v Is Boolean Then
                    k = "BIT"
                ElseIf TypeOf v Is DateTime Then
                    k = "DT"
                ElseIf TypeOf v Is Byte() Then
                    k = "BIN"
                Else
                    k = "STR"
                End If
            End If
            col.Kind = k
            If k = "DEC" Then
                Dim m = Regex.Match(decl, "\(\s*(\d+)\s*(?:,\s*(\d+))?")
                If decl.ToLowerInvariant.Contains("money") Then
                    col.Prec = 19 : col.Scale = 4
                ElseIf m.Success Then
                    col.Prec = CInt(m.Groups(1).Value) : col.Scale = If(m.Groups(2).Success, CInt(m.Groups(2).Value), 0)
                End If
            End If
        End Sub

        ' ---- T-SQL to SQLite ----
        Public Shared Function Tokenize(s As String) As List(Of Tok)
            Dim r As New List(Of Tok), i = 0, n = s.Length
            While i < n
                Dim c = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                    While i < n AndAlso s(i) <> vbLf : i += 1 : End While
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                    Dim e = s.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2)
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder
                    i += 1
                    While i < n
                        If s(i) = "'"c Then
                            If i + 1 < n AndAlso s(i + 1) = "'"c Then
                                sb.Append("'"c) : i += 2 : Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(s(i)) : i += 1
                    End While
                    i += 1
                    r.Add(New Tok("S"c, sb.ToString))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                    Dim j = i
                    While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                    r.Add(New Tok("N"c, s.Substring(i, j - i))) : i = j
                ElseIf IsIdStart(c) OrElse c = "["c Then
                    ' a dotted name: brackets become quotes, empty parts (db..t) and dbo go
                    Dim parts As New List(Of String)
                    Do
                        If i < n AndAlso s(i) = "["c Then
                            Dim e = s.IndexOf("]"c, i)
                            parts.Add("""" & s.Substring(i + 1, e - i - 1) & """") : i = e + 1
                        ElseIf i < n AndAlso IsIdStart(s(i)) Then
                            Dim j = i + 1
                            While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0) : j += 1 : End While
                            parts.Add(s.Substring(i, j - i)) : i = j
                        ElseIf i < n AndAlso s(i) = "*"c Then
                            parts.Add("*") : i += 1
                        End If
                        If i < n AndAlso s(i) = "."c Then i += 1 Else Exit Do
                    Loop
                    Dim kept = parts.Where(Function(p) p <> "" AndAlso Not p.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso p <> """dbo""").ToList
                    Dim text = String.Join(".", kept)
                    If text.StartsWith("@") Then text = text.ToLowerInvariant
                    r.Add(New Tok("W"c, text))
                Else
                    Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                    If {"*=", "=*", "<=", ">=", "<>", "!=", "||"}.Contains(two) Then
                        r.Add(New Tok("O"c, two)) : i += 2
                    Else
                        r.Add(New Tok("O"c, c.ToString)) : i += 1
                    End If
                End If
            End While
            Return r
        End Function

        Private Shared Function IsIdStart(c As Char) As Boolean
            Return Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c
        End Function

        Public Shared Function Render(t As List(Of Tok)) As String
            Return String.Join(" ", t.Select(Function(k) If(k.Kind = "S"c, "'" & k.Text.Replace("'", "''") & "'", k.Text)))
        End Function

        ''' Splits t(a..b-1) at top-level separators ("," or a word like "and").
        Private Shared Function SplitTop(t As List(Of Tok), a As Integer, b As Integer, sep As String) As List(Of List(Of Tok))
            Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, depth = 0
            For k = a To b - 1
                If t(k).Text = "(" Then depth += 1
                If t(k).Text = ")" Then depth -= 1
                If depth = 0 AndAlso (t(k).Text = sep OrElse t(k).W(sep)) Then
                    r.Add(New List(Of Tok))
                Else
                    r(r.Count - 1).Add(t(k))
                End If
            Next
            Return r
        End Function

        Private Shared Function FindTop(t As List(Of Tok), a As Integer, ParamArray words() As String) As Integer
            Dim depth = 0
            For k = a To t.Count - 1
                If t(k).Text = "(" Then depth += 1
                If t(k).Text = ")" Then depth -= 1
                If depth = 0 AndAlso t(k).W(words) Then Return k
            Next
            Return -1
        End Function

        Private Shared Function Match(t As List(Of Tok), open As Integer) As Integer
            Dim depth = 0
            For k = open To t.Count - 1
                If t(k).Text = "(" Then depth += 1
                If t(k).Text = ")" Then depth -= 1
                If depth = 0 Then Return k
            Next
            Return t.Count - 1
        End Function

        Private Function IsDateCol(k As Tok) As Boolean
            If k.Kind <> "W"c Then Return False
            Dim name = k.Text.Split("."c).Last.Trim(""""c), d As Boolean
            Return DateCols.TryGetValue(name, d) AndAlso d
        End Function

        Private Shared Function Wrap(t As List(Of Tok)) As List(Of Tok)
            Dim r As New List(Of Tok) From {New Tok("W"c, "todate"), New Tok("O"c, "(")}
            r.AddRange(t)
            r.Add(New Tok("O"c, ")"))
            Return r
        End Function

        Private Function Adapt(t0 As List(Of Tok)) As List(Of Tok)
            Dim t As New List(Of Tok)
            For k = 0 To t0.Count - 1
                If t0(k).W("isnull") AndAlso k + 1 < t0.Count AndAlso t0(k + 1).Text = "(" Then
                    t.Add(New Tok("W"c, "ifnull"))
                ElseIf t0(k).Text = "+" AndAlso k > 0 AndAlso k + 1 < t0.Count AndAlso (t0(k - 1).Kind = "S"c OrElse t0(k + 1).Kind = "S"c) Then
                    t.Add(New Tok("O"c, "||")) ' text + text
                Else
                    t.Add(t0(k))
                End If
                If k = 0 AndAlso t0(0).W("insert") AndAlso t0.Count > 1 AndAlso Not t0(1).W("into") Then t.Add(New Tok("W"c, "into"))
            Next
            If t(0).W("insert") AndAlso t.Count > 3 AndAlso t(3).Text = "(" Then
                ' INSERT INTO x (cols) VALUES (...): values for date columns are stored as ISO text
                Dim close = Match(t, 3)
                Dim cols = SplitTop(t, 4, close, ",")
                If close + 2 < t.Count AndAlso t(close + 1).W("values") Then
                    Dim r = t.GetRange(0, close + 2), k = close + 2
                    While k < t.Count
                        If t(k).Text = "(" Then
                            Dim e = Match(t, k), vals = SplitTop(t, k + 1, e, ",")
                            r.Add(t(k))
                            For v = 0 To vals.Count - 1
                                If v > 0 Then r.Add(New Tok("O"c, ","))
                                ' A value that todate cannot read as a date is stored unchanged as
                                ' text in the date column, where SQL Server would reject the
                                ' insert with a conversion error.
                                r.AddRange(If(v < cols.Count AndAlso cols(v).Count = 1 AndAlso IsDateCol(cols(v)(0)), Wrap(vals(v)), vals(v)))
                            Next
                            r.Add(t(e)) : k = e + 1
                        Else
                            r.Add(t(k)) : k += 1
                        End If
                    End While
                    t = r
                End If
            ElseIf t(0).W("update") Then
                Dim s = FindTop(t, 0, "set")
                If s > 0 Then
                    Dim e = FindTop(t, s, "where", "from")
                    If e < 0 Then e = t.Count
                    Dim r = t.GetRange(0, s + 1), sets = SplitTop(t, s + 1, e, ",")
                    For v = 0 To sets.Count - 1
                        If v > 0 Then r.Add(New Tok("O"c, ","))
                        Dim a = sets(v)
                        If a.Count > 2 AndAlso a(1).Text = "=" AndAlso IsDateCol(a(0)) Then
                            r.AddRange(a.GetRange(0, 2)) : r.AddRange(Wrap(a.GetRange(2, a.Count - 2)))
                        Else
                            r.AddRange(a)
                        End If
                    Next
                    r.AddRange(t.GetRange(e, t.Count - e))
                    t = r
                End If
            End If
            ' date column compared with a string or variable
            Dim ops = {"=", "<", ">", "<=", ">=", "<>", "!="}
            For k = t.Count - 2 To 1 Step -1
                ' Date columns hold ISO text, so these comparisons are text comparisons, kept in
                ' order by passing the other side through todate. A string that does not parse as
                ' a date is compared as plain text here, whereas SQL Server would raise a
                ' conversion error.
                If ops.Contains(t(k).Text) AndAlso IsDateCol(t(k - 1)) AndAlso (t(k + 1).Kind = "S"c OrElse t(k + 1).Text.StartsWith("@")) Then
                    Dim w = Wrap(New List(Of Tok) From {t(k + 1)})
                    t.RemoveAt(k + 1) : t.InsertRange(k + 1, w)
                End If
            Next
            If t(0).W("select") Then
                Dim tp = If(t.Count > 2 AndAlso t(1).W("distinct"), 2, 1)
                If t.Count > tp + 1 AndAlso t(tp).W("top") Then
                    Dim n = t(tp + 1)
                    t.RemoveRange(tp, 2)
                    t.Add(New Tok("W"c, "limit")) : t.Add(n)
                End If
                t = OuterJoins(t)
            End If
            Return t
        End Function

        ''' FROM a, b WHERE a.x *= b.y  →  FROM a LEFT JOIN b ON a.x = b.y (the old outer-join form).
        Private Shared Function OuterJoins(t As List(Of Tok)) As List(Of Tok)
            Dim iFrom = FindTop(t, 0, "from")
            If iFrom < 0 Then Return t
            Dim iWhere = FindTop(t, iFrom, "where")
            If iWhere < 0 Then Return t
            Dim iEnd = FindTop(t, iWhere, "group", "order", "having", "union")
            If iEnd < 0 Then iEnd = t.Count
            Dim conds = SplitTop(t, iWhere + 1, iEnd, "and")
            If Not conds.Any(Function(c) c.Any(Function(k) k.Text = "*=" OrElse k.Text = "=*")) Then Return t
            Dim items = SplitTop(t, iFrom + 1, iWhere, ",")
            Dim ons As New Dictionary(Of String, List(Of Tok))(StringComparer.OrdinalIgnoreCase)
            Dim rest As New List(Of List(Of Tok))
            For Each c In conds
                Dim j = c.FindIndex(Function(k) k.Text = "*=" OrElse k.Text = "=*")
                If j < 0 Then rest.Add(c) : Continue For
                Dim keep = c.GetRange(0, j), opt = c.GetRange(j + 1, c.Count - j - 1)
                If c(j).Text = "=*" Then
                    Dim x = keep : keep = opt : opt = x
                End If
                Dim al = opt(0).Text.Split("."c)(0)
                If ons.ContainsKey(al) Then ons(al).Add(New Tok("W"c, "and")) Else ons(al) = New List(Of Tok)
                ons(al).AddRange(keep) : ons(al).Add(New Tok("O"c, "=")) : ons(al).AddRange(opt)
            Next
            Dim aliasOf = Function(it As List(Of Tok)) it(it.Count - 1).Text.Split("."c).Last
            Dim r = t.GetRange(0, iFrom + 1), first = True
            For Each it In items.Where(Function(x) Not ons.ContainsKey(aliasOf(x)))
                If Not first Then r.Add(New Tok("O"c, ","))
                r.AddRange(it) : first = False
            Next
            For Each it In items.Where(Function(x) ons.ContainsKey(aliasOf(x)))
                r.Add(New Tok("W"c, "left")) : r.Add(New Tok("W"c, "join")) : r.AddRange(it)
                r.Add(New Tok("W"c, "on")) : r.AddRange(ons(aliasOf(it)))
            Next
            For v = 0 To rest.Count - 1
                r.Add(New Tok("W"c, If(v = 0, "where", "and"))) : r.AddRange(rest(v))
            Next
            r.AddRange(t.GetRange(iEnd, t.Count - iEnd))
            Return r
        End Function

        ''' CREATE TABLE in T-SQL → SQLite, keeping each column's declared type; text compares without case.
        Private Function CreateTable(t As List(Of Tok)) As String
            Dim open = t.FindIndex(Function(k) k.Text = "(")
            Dim close = Match(t, open)
            Dim identity As String = Nothing, defs As New List(Of String)
            For Each it In SplitTop(t, open + 1, close, ",")
                If it.Count = 0 Then Continue For
                If it(0).W("constraint", "primary", "unique", "foreign", "check") Then
                    Dim keep = it.Where(Function(k) Not k.W("clustered", "nonclustered", "asc", "desc")).ToList
                    Dim pk = keep.FindIndex(Function(k) k.W("primary"))
                    If identity IsNot Nothing AndAlso pk >= 0 AndAlso keep.Count = pk + 5 AndAlso keep(pk + 3).Text.Trim(""""c).Equals(identity, StringComparison.OrdinalIgnoreCase) Then Continue For
                    defs.Add(Render(keep))
                    Continue For
                End If
                Dim name = it(0).Text, k2 = 2, type = it(1).Text
                If it.Count > 2 AndAlso it(2).Text = "(" Then
                    k2 = Match(it, 2) + 1
                    Dim args = it.GetRange(3, k2 - 4).Where(Function(k) Not k.W("max")).ToList
                    If args.Count > 0 Then type &= "(" & Render(args).Replace(" ", "") & ")"
                End If
                AddType(name.Trim(""""c), type)
                Dim rest = it.GetRange(k2, it.Count - k2)
                If rest.Any(Function(k) k.W("identity")) Then
                    identity = name.Trim(""""c)
                    ' IDENTITY(seed, increment) arguments are ignored. The column becomes a SQLite
                    ' autoincrement key numbered from 1 in steps of 1, whereas SQL Server starts
                    ' at the seed and steps by the increment.
                    defs.Add(name & " INTEGER PRIMARY KEY AUTOINCREMENT")
                    Continue For
                End If
                ' A getdate() default becomes local time stored as text to the whole second, not a
                ' datetime value with fractions of a second as in SQL Server.
                Dim d = Regex.Replace(Render(rest), "getdate \( \)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
                defs.Add(name & " " & type & If(KindOf(type) = "STR", " COLLATE NOCASE ", " ") & d)
            Next
            Return "CREATE TABLE " & t(2).Text & " (" & String.Join(", ", defs) & ")"
        End Function
    End Class

    <SqliteFunction(Name:="todate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class ToDateFn
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return Engine.NormDate(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="offsetdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class OffsetDateFn
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return DateTime.Now.AddHours(If(IsDBNull(args(0)), 0, CDbl(args(0)))).ToString(Engine.DateFmt, CultureInfo.InvariantCulture)
        End Function
    End Class

    <SqliteFunction(Name:="getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Public Class GetDateFn
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            ' Returns local time as text to the whole second, where SQL Server's GETDATE returns a
            ' datetime value that carries fractions of a second.
            Return DateTime.Now.ToString(Engine.DateFmt, CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
