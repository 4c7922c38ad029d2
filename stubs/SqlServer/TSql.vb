' Stand-in for SQL Server, for this program's tests and local runs: reads the T-SQL that the
' program and its schema scripts send, rewrites it for SQLite, and supplies what SQLite lacks:
' SQL Server's functions, its LIKE patterns and its dates.

Public Enum TokKind
    Word
    Quoted
    Str
    Num
    Param
    Punct
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String

    Public Sub New(kind As TokKind, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub

    ' The keyword s (any case).
    Public Function Kw(s As String) As Boolean
        Return Kind = TokKind.Word AndAlso Text.Equals(s, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function P(s As String) As Boolean
        Return Kind = TokKind.Punct AndAlso Text = s
    End Function

    Public ReadOnly Property IsIdent As Boolean
        Get
            Return Kind = TokKind.Word OrElse Kind = TokKind.Quoted
        End Get
    End Property

    Public Function Render() As String
        Select Case Kind
            Case TokKind.Quoted : Return TSql.Q(Text)
            Case TokKind.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TokKind.Param : Return "@" & Text.ToLowerInvariant()
            Case TokKind.Punct : Return If(Text = "!<", ">=", If(Text = "!>", "<=", Text))
            Case Else : Return Text
        End Select
    End Function
End Class

Public Class ColumnDef
    Public Name As String
    Public Type As SqlType
    Public NotNull As Boolean
    Public Pk As Boolean
End Class

Public Class TableInfo
    Public Name As String
    Public Sql As String
    Public Columns As New List(Of ColumnDef)

    Public Function Column(name As String) As ColumnDef
        Return Columns.Find(Function(c) c.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

' One statement rewritten for SQLite, with what the server needs to describe its result.
Public Class Translation
    Public Sql As String
    Public Verb As String
    Public Table As String
    Public ExprTypes As New Dictionary(Of String, SqlType)(StringComparer.OrdinalIgnoreCase)
    Public InsertCols As List(Of String)
    Public InsertRows As New List(Of List(Of String))
End Class

Public Module TSql
    Private ReadOnly NumRx As New Regex("\G(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?")
    Private ReadOnly NotAlias As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "WHERE", "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER", "JOIN", "ON", "ORDER", "GROUP", "HAVING",
        "UNION", "EXCEPT", "INTERSECT", "SET", "VALUES", "WITH", "SELECT", "DEFAULT"}

    Public Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok), i = 0, n = sql.Length
        While i < n
            Dim c = sql(i), nx = If(i + 1 < n, sql(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                ' 'text' and N'text' alike: the client sends the batch as UTF-16 either way.
                i += If(c = "'"c, 1, 2)
                Dim sb As New StringBuilder
                While i < n AndAlso Not (sql(i) = "'"c AndAlso Not (i + 1 < n AndAlso sql(i + 1) = "'"c))
                    If sql(i) = "'"c Then i += 1
                    sb.Append(sql(i)) : i += 1
                End While
                toks.Add(New Tok(TokKind.Str, sb.ToString())) : i += 1
            ElseIf c = "["c OrElse c = """"c Then
                ' SQL Server reads ]] inside brackets, and "" inside double quotes, as one escaped
                ' character of the name. Here the name ends at the first closing mark.
                Dim e = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then e = n
                toks.Add(New Tok(TokKind.Quoted, sql.Substring(i + 1, e - i - 1))) : i = e + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim m = NumRx.Match(sql, i)
                toks.Add(New Tok(TokKind.Num, m.Value)) : i += m.Length
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0) : j += 1 : End While
                toks.Add(If(c = "@"c, New Tok(TokKind.Param, sql.Substring(i + 1, j - i - 1)), New Tok(TokKind.Word, sql.Substring(i, j - i))))
                i = j
            Else
                Dim two = c & nx
                If {"<=", ">=", "<>", "!=", "!<", "!>", "||"}.Contains(two) Then
                    toks.Add(New Tok(TokKind.Punct, two)) : i += 2
                Else
                    toks.Add(New Tok(TokKind.Punct, c)) : i += 1
                End If
            End If
        End While
        Return toks
    End Function

    ' Splits a batch into statements: at ';' and where a new statement begins without one
    ' (T-SQL scripts often leave it out; SqlClient's " SET FMTONLY OFF;" follows a SELECT directly).
    Public Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.P("(") Then depth += 1
            If t.P(")") Then depth -= 1
            If depth = 0 AndAlso cur.Count > 0 AndAlso (t.P(";") OrElse StartsStatement(toks, i, cur)) Then
                res.Add(cur) : cur = New List(Of Tok)
            End If
            If Not t.P(";") Then cur.Add(t)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Private Function StartsStatement(toks As List(Of Tok), i As Integer, cur As List(Of Tok)) As Boolean
        Dim t = toks(i), prev = toks(i - 1), first = cur(0).Text.ToUpperInvariant()
        If t.Kind <> TokKind.Word Then Return False
        Select Case t.Text.ToUpperInvariant()
            Case "INSERT", "CREATE", "DROP", "ALTER", "TRUNCATE", "DECLARE", "EXEC", "EXECUTE"
                Return True
            Case "DELETE", "UPDATE"
                Return Not prev.Kw("ON")
            Case "SELECT"
                Return first <> "INSERT" AndAlso first <> "CREATE" AndAlso Not (prev.Kw("UNION") OrElse prev.Kw("ALL") OrElse prev.Kw("EXCEPT") OrElse prev.Kw("INTERSECT"))
            Case "SET"
                If first <> "UPDATE" Then Return True
                Return i + 2 < toks.Count AndAlso toks(i + 1).Kind = TokKind.Word AndAlso Not toks(i + 2).P("=") AndAlso Not toks(i + 2).P(".")
        End Select
        Return False
    End Function

    Public Function Render(toks As IEnumerable(Of Tok)) As String
        Return String.Join(" ", toks.Select(Function(t) t.Render()))
    End Function

    ' Index of the ")" that closes the "(" at open.
    Public Function Close(toks As List(Of Tok), open As Integer) As Integer
        Dim depth = 0
        For i = open To toks.Count - 1
            If toks(i).P("(") Then depth += 1
            If toks(i).P(")") Then depth -= 1
            If depth = 0 Then Return i
        Next
        Throw New TdsError(102, "Incorrect syntax near '('.", 15)
    End Function

    ' Ranges [start, end) of the items between s and e separated by commas at depth 0.
    Private Function SplitItems(toks As List(Of Tok), s As Integer, e As Integer) As List(Of (Integer, Integer))
        Dim r As New List(Of (Integer, Integer)), depth = 0, st = s
        For i = s To e - 1
            If toks(i).P("(") Then depth += 1
            If toks(i).P(")") Then depth -= 1
            If depth = 0 AndAlso toks(i).P(",") Then r.Add((st, i)) : st = i + 1
        Next
        If e > st Then r.Add((st, e))
        Return r
    End Function

    Private Function Part(toks As List(Of Tok), r As (Integer, Integer)) As List(Of Tok)
        Return toks.GetRange(r.Item1, r.Item2 - r.Item1)
    End Function

    Private Sub WrapRange(toks As List(Of Tok), s As Integer, e As Integer, fn As String)
        toks.Insert(e, New Tok(TokKind.Punct, ")"))
        toks.Insert(s, New Tok(TokKind.Punct, "("))
        toks.Insert(s, New Tok(TokKind.Word, fn))
    End Sub

    Public Function Translate(stmt As List(Of Tok), lookup As Func(Of String, TableInfo), params As IDictionary(Of String, Object)) As Translation
        Dim toks As New List(Of Tok)
        For i = 0 To stmt.Count - 1
            ' dbo.T names the table T.
            If stmt(i).IsIdent AndAlso stmt(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < stmt.Count AndAlso stmt(i + 1).P(".") Then
                i += 1
            Else
                toks.Add(stmt(i))
            End If
        Next
        Dim tr As New Translation With {.Verb = toks(0).Text.ToUpperInvariant()}
        Select Case tr.Verb
            Case "CREATE"
                If toks.Count > 2 AndAlso toks(1).Kw("TABLE") Then tr.Sql = CreateTable(toks) : Return tr
                toks.RemoveAll(Function(t) t.Kw("CLUSTERED") OrElse t.Kw("NONCLUSTERED"))
                Dim open = toks.FindIndex(Function(t) t.P("("))
                If open > 0 Then
                    Dim e = Close(toks, open)
                    ' Anything after the column list is dropped, not applied, and so is
                    ' clustering. This includes SQL Server's INCLUDE, WHERE and WITH options of
                    ' CREATE INDEX.
                    toks.RemoveRange(e + 1, toks.Count - e - 1)
                End If
            Case "DELETE"
                If toks.Count > 1 AndAlso Not toks(1).Kw("FROM") Then toks.Insert(1, New Tok(TokKind.Word, "FROM"))
            Case "INSERT"
                If toks.Count > 1 AndAlso Not toks(1).Kw("INTO") Then toks.Insert(1, New Tok(TokKind.Word, "INTO"))
        End Select
        Dim tables = FromTables(toks)

        Dim o As New List(Of Tok), k = 0
        While k < toks.Count
            Dim t = toks(k)
            If t.Kw("CONVERT") AndAlso k + 1 < toks.Count AndAlso toks(k + 1).P("(") Then
                ' CONVERT(type, x[, style]) -> tsql_convert('type', x[, style])
                Dim j = k + 2, typ As New StringBuilder
                While j < toks.Count AndAlso Not toks(j).P(",")
                    typ.Append(toks(j).Text) : j += 1
                End While
                o.Add(New Tok(TokKind.Word, "tsql_convert")) : o.Add(toks(k + 1)) : o.Add(New Tok(TokKind.Str, typ.ToString()))
                k = j
                Continue While
            End If
            If t.Kw("ISNULL") AndAlso k + 1 < toks.Count AndAlso toks(k + 1).P("(") Then t = New Tok(TokKind.Word, "ifnull")
            ' + joins strings in T-SQL.
            If t.P("+") AndAlso (IsText(toks, k - 1, -1, tables, lookup, params) OrElse IsText(toks, k + 1, 1, tables, lookup, params)) Then t = New Tok(TokKind.Punct, "||")
            o.Add(t) : k += 1
        End While
        toks = o

        Select Case tr.Verb
            Case "SELECT" : AnalyzeSelect(toks, tr, tables, lookup)
            Case "INSERT" : WrapInsert(toks, tr, lookup)
            Case "UPDATE" : WrapUpdate(toks, tr, lookup)
        End Select
        tr.Sql = Render(toks)
        Return tr
    End Function

    ' Tables named after FROM, JOIN, INTO and UPDATE, by name and by alias.
    Private Function FromTables(toks As List(Of Tok)) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i = 0 To toks.Count - 2
            If Not (toks(i).Kw("FROM") OrElse toks(i).Kw("JOIN") OrElse toks(i).Kw("INTO") OrElse toks(i).Kw("UPDATE")) Then Continue For
            Dim j = i + 1
            Do While j < toks.Count AndAlso toks(j).IsIdent AndAlso Not NotAlias.Contains(toks(j).Text)
                Dim name = toks(j).Text
                r(name) = name : j += 1
                If j < toks.Count AndAlso toks(j).Kw("AS") Then j += 1
                If j < toks.Count AndAlso toks(j).IsIdent AndAlso Not NotAlias.Contains(toks(j).Text) Then r(toks(j).Text) = name : j += 1
                If Not (toks(i).Kw("FROM") AndAlso j < toks.Count AndAlso toks(j).P(",")) Then Exit Do
                j += 1
            Loop
        Next
        Return r
    End Function

    ' Type of a column named c or T.c in the statement's tables.
    Private Function ColumnType(ref As List(Of Tok), tables As Dictionary(Of String, String), lookup As Func(Of String, TableInfo)) As SqlType
        If ref.Count = 3 AndAlso ref(1).P(".") Then
            Dim tn As String = Nothing
            If Not tables.TryGetValue(ref(0).Text, tn) Then tn = ref(0).Text
            Return lookup(tn)?.Column(ref(2).Text)?.Type
        End If
        If ref.Count = 1 AndAlso ref(0).IsIdent Then
            For Each tn In tables.Values.Distinct()
                Dim c = lookup(tn)?.Column(ref(0).Text)
                If c IsNot Nothing Then Return c.Type
            Next
        End If
        Return Nothing
    End Function

    ' Is the operand next to a + (before it: dir -1, after it: dir 1) a string?
    Private Function IsText(toks As List(Of Tok), i As Integer, dir As Integer, tables As Dictionary(Of String, String), lookup As Func(Of String, TableInfo), params As IDictionary(Of String, Object)) As Boolean
        If i < 0 OrElse i >= toks.Count Then Return False
        Dim t = toks(i)
        If t.Kind = TokKind.Str Then Return True
        If t.Kind = TokKind.Param Then
            Dim v As Object = Nothing
            Return params IsNot Nothing AndAlso params.TryGetValue(t.Text.ToLowerInvariant(), v) AndAlso TypeOf v Is String
        End If
        If Not t.IsIdent Then Return False
        Dim ref As New List(Of Tok)
        If dir < 0 AndAlso i >= 2 AndAlso toks(i - 1).P(".") Then
            ref.AddRange(toks.GetRange(i - 2, 3))
        ElseIf dir > 0 AndAlso i + 2 < toks.Count AndAlso toks(i + 1).P(".") Then
            ref.AddRange(toks.GetRange(i, 3))
        Else
            ref.Add(t)
        End If
        Dim ct = ColumnType(ref, tables, lookup)
        Return ct IsNot Nothing AndAlso ct.Kind = SqlKind.NVarChar
    End Function

    ' Gives each expression of the (first) select list a name and a type: SQL Server leaves an
    ' unnamed expression's name empty, so those get an alias "__eN" that the server blanks.
    Private Sub AnalyzeSelect(toks As List(Of Tok), tr As Translation, tables As Dictionary(Of String, String), lookup As Func(Of String, TableInfo))
        Dim s = 1
        While s < toks.Count AndAlso (toks(s).Kw("DISTINCT") OrElse toks(s).Kw("ALL")) : s += 1 : End While
        Dim e = s, depth = 0
        While e < toks.Count
            If toks(e).P("(") Then depth += 1
            If toks(e).P(")") Then depth -= 1
            If depth = 0 AndAlso {"FROM", "WHERE", "UNION", "ORDER", "GROUP", "INTO", "EXCEPT", "INTERSECT"}.Any(Function(w) toks(e).Kw(w)) Then Exit While
            e += 1
        End While
        Dim items = SplitItems(toks, s, e)
        For n = items.Count - 1 To 0 Step -1
            Dim a = items(n).Item1, b = items(n).Item2, aliasName As String = Nothing, exprEnd = b
            If b - a >= 3 AndAlso toks(b - 2).Kw("AS") Then
                aliasName = toks(b - 1).Text : exprEnd = b - 2
            ElseIf b - a >= 2 AndAlso toks(b - 1).IsIdent AndAlso Not toks(b - 1).Kw("END") AndAlso (toks(b - 2).IsIdent OrElse toks(b - 2).P(")") OrElse toks(b - 2).Kind = TokKind.Str OrElse toks(b - 2).Kind = TokKind.Num) Then
                aliasName = toks(b - 1).Text : exprEnd = b - 1
            End If
            Dim expr = toks.GetRange(a, exprEnd - a)
            Dim plain = (expr.Count = 1 AndAlso ((expr(0).IsIdent AndAlso Not expr(0).Kw("NULL")) OrElse expr(0).P("*"))) OrElse
                        (expr.Count = 3 AndAlso expr(1).P(".") AndAlso (expr(2).IsIdent OrElse expr(2).P("*")))
            If plain Then Continue For
            If aliasName Is Nothing Then
                aliasName = "__e" & n
                toks.Insert(b, New Tok(TokKind.Quoted, aliasName))
                toks.Insert(b, New Tok(TokKind.Word, "AS"))
            End If
            tr.ExprTypes(aliasName) = InferType(expr, tables, lookup)
        Next
    End Sub

    ' The type SQL Server gives an expression: COUNT int, SUM float (int over ints), MAX the
    ' column's type, getdate() datetime, CONVERT its target ...; Nothing when it cannot tell.
    Private Function InferType(e As List(Of Tok), tables As Dictionary(Of String, String), lookup As Func(Of String, TableInfo)) As SqlType
        While e.Count >= 2 AndAlso e(0).P("(") AndAlso Close(e, 0) = e.Count - 1
            e = e.GetRange(1, e.Count - 2)
        End While
        If e.Count = 0 Then Return Nothing
        Dim parts As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0, concat = False
        For Each t In e
            If t.P("(") Then depth += 1
            If t.P(")") Then depth -= 1
            If depth = 0 AndAlso cur.Count > 0 AndAlso t.Kind = TokKind.Punct AndAlso {"+", "-", "*", "/", "%", "||"}.Contains(t.Text) Then
                concat = concat OrElse t.Text = "||"
                parts.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If parts.Count > 0 Then
            parts.Add(cur)
            Dim ts = parts.Select(Function(x) InferType(x, tables, lookup)).Where(Function(x) x IsNot Nothing).ToList()
            If concat OrElse ts.Any(Function(x) x.Kind = SqlKind.NVarChar) Then Return SqlType.Of_(SqlKind.NVarChar)
            For Each kind In {SqlKind.Float, SqlKind.Real, SqlKind.DecimalNum, SqlKind.Money, SqlKind.BigInt}
                Dim f = ts.Find(Function(x) x.Kind = kind)
                If f IsNot Nothing Then Return f
            Next
            Return If(ts.Count = parts.Count, SqlType.Of_(SqlKind.Int), Nothing)
        End If
        Dim h = e(0)
        If h.Kind = TokKind.Str Then Return SqlType.Of_(SqlKind.NVarChar, Math.Max(1, h.Text.Length))
        ' SQL Server types a literal with a point, such as 1.5, as decimal(2,1). This stub reports
        ' every non-integer literal as float.
        If h.Kind = TokKind.Num Then Return SqlType.Of_(If(Integer.TryParse(h.Text, Nothing), SqlKind.Int, SqlKind.Float))
        If h.Kind = TokKind.Param Then Return Nothing
        If e.Count = 1 AndAlso h.Kw("NULL") Then Return SqlType.Of_(SqlKind.Int)
        If e.Count >= 3 AndAlso e(1).P("(") Then
            Dim args = SplitItems(e, 2, Close(e, 1)).Select(Function(r) Part(e, r)).ToList()
            Dim a0 = If(args.Count > 0, args(0), New List(Of Tok))
            If a0.Count > 0 AndAlso a0(0).Kw("DISTINCT") Then a0 = a0.GetRange(1, a0.Count - 1)
            Select Case h.Text.ToUpperInvariant()
                Case "COUNT" : Return SqlType.Of_(SqlKind.Int)
                Case "COUNT_BIG" : Return SqlType.Of_(SqlKind.BigInt)
                Case "SUM", "AVG"
                    Dim a = InferType(a0, tables, lookup)
                    If a Is Nothing Then Return SqlType.Of_(SqlKind.Float)
                    Select Case a.Kind
                        Case SqlKind.Int, SqlKind.SmallInt, SqlKind.TinyInt, SqlKind.Bit : Return SqlType.Of_(SqlKind.Int)
                        Case SqlKind.BigInt, SqlKind.Money : Return a
                        ' For AVG over decimal(p,s), SQL Server returns decimal(38, max(s,6)).
                        ' This stub keeps the argument's scale, as it does for SUM.
                        Case SqlKind.DecimalNum : Return New SqlType With {.Kind = SqlKind.DecimalNum, .Precision = 38, .Scale = a.Scale}
                        Case Else : Return SqlType.Of_(SqlKind.Float)
                    End Select
                Case "MAX", "MIN", "IFNULL", "ABS", "ROUND", "FLOOR", "CEILING", "COALESCE" : Return InferType(a0, tables, lookup)
                Case "GETDATE", "TSQL_DT" : Return SqlType.Of_(SqlKind.DateTime)
                Case "MONTH", "YEAR", "DAY", "LEN", "DATEDIFF", "DATEPART" : Return SqlType.Of_(SqlKind.Int)
                Case "TSQL_CONVERT" : Return SqlType.Parse(a0(0).Text, 30)
                Case "CAST"
                    Dim asAt = a0.FindIndex(Function(t) t.Kw("AS"))
                    Return If(asAt < 0, Nothing, SqlType.Parse(String.Concat(a0.Skip(asAt + 1).Select(Function(t) t.Text)), 30))
                ' Every function not named above is reported as nvarchar, whatever type SQL Server
                ' gives it. DATEADD, for example, returns datetime in SQL Server.
                Case Else : Return SqlType.Of_(SqlKind.NVarChar)
            End Select
        End If
        Return ColumnType(e, tables, lookup)
    End Function

    ' INSERT INTO T [(cols)] VALUES (...), ...: datetime values are stored in one form
    ' (yyyy-MM-dd HH:mm:ss.fff); the rows' values are kept for a duplicate-key message.
    Private Sub WrapInsert(toks As List(Of Tok), tr As Translation, lookup As Func(Of String, TableInfo))
        If toks.Count < 4 Then Return
        tr.Table = toks(2).Text
        Dim ti = lookup(tr.Table), k = 3
        If ti Is Nothing Then Return
        Dim cols As New List(Of String)
        If toks(k).P("(") Then
            Dim e = Close(toks, k)
            cols.AddRange(toks.GetRange(k + 1, e - k - 1).Where(Function(t) t.IsIdent).Select(Function(t) t.Text))
            k = e + 1
        Else
            cols.AddRange(ti.Columns.Select(Function(c) c.Name))
        End If
        If k >= toks.Count OrElse Not toks(k).Kw("VALUES") Then Return
        tr.InsertCols = cols
        Dim groups As New List(Of Integer)
        k += 1
        While k < toks.Count AndAlso toks(k).P("(")
            groups.Add(k)
            k = Close(toks, k) + 1
            If k < toks.Count AndAlso toks(k).P(",") Then k += 1
        End While
        For g = groups.Count - 1 To 0 Step -1
            Dim items = SplitItems(toks, groups(g) + 1, Close(toks, groups(g)))
            For n = Math.Min(items.Count, cols.Count) - 1 To 0 Step -1
                Dim cd = ti.Column(cols(n))
                If cd?.Type IsNot Nothing AndAlso cd.Type.Kind = SqlKind.DateTime Then WrapRange(toks, items(n).Item1, items(n).Item2, "tsql_dt")
            Next
            items = SplitItems(toks, groups(g) + 1, Close(toks, groups(g)))
            tr.InsertRows.Insert(0, items.Select(Function(r) Render(Part(toks, r))).ToList())
        Next
    End Sub

    ' UPDATE T SET c = x, ...: datetime values as for INSERT.
    Private Sub WrapUpdate(toks As List(Of Tok), tr As Translation, lookup As Func(Of String, TableInfo))
        If toks.Count < 4 OrElse Not toks(2).Kw("SET") Then Return
        tr.Table = toks(1).Text
        Dim ti = lookup(tr.Table)
        If ti Is Nothing Then Return
        Dim e = 3, depth = 0
        While e < toks.Count AndAlso Not (depth = 0 AndAlso (toks(e).Kw("WHERE") OrElse toks(e).Kw("FROM")))
            If toks(e).P("(") Then depth += 1
            If toks(e).P(")") Then depth -= 1
            e += 1
        End While
        Dim items = SplitItems(toks, 3, e)
        For n = items.Count - 1 To 0 Step -1
            Dim eq = toks.FindIndex(items(n).Item1, items(n).Item2 - items(n).Item1, Function(t) t.P("="))
            If eq < 1 Then Continue For
            Dim cd = ti.Column(toks(eq - 1).Text)
            If cd?.Type IsNot Nothing AndAlso cd.Type.Kind = SqlKind.DateTime Then WrapRange(toks, eq + 1, items(n).Item2, "tsql_dt")
        Next
    End Sub

    ' CREATE TABLE with SQL Server types: each column keeps its declared type (SQLite reports it
    ' back), strings compare without case, datetimes as dates, key columns are NOT NULL.
    Private Function CreateTable(toks As List(Of Tok)) As String
        Dim name = toks(2).Text
        If Not toks(3).P("(") Then Throw New TdsError(102, "Incorrect syntax near '" & toks(3).Text & "'.", 15)
        Dim defs = SplitItems(toks, 4, Close(toks, 3)).Select(Function(r) Part(toks, r)).ToList()
        Dim pk As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each d In defs
            Dim at = d.FindIndex(Function(t) t.Kw("PRIMARY"))
            If at < 0 Then Continue For
            If at = 0 OrElse d(0).Kw("CONSTRAINT") Then
                Dim p = d.FindIndex(at, Function(t) t.P("("))
                pk.UnionWith(d.GetRange(p + 1, Close(d, p) - p - 1).Where(Function(t) t.IsIdent AndAlso Not t.Kw("ASC") AndAlso Not t.Kw("DESC")).Select(Function(t) t.Text))
            Else
                pk.Add(d(0).Text)
            End If
        Next
        Dim out As New List(Of String)
        For Each d In defs
            If {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK"}.Any(Function(w) d(0).Kw(w)) Then
                out.Add(TableConstraint(d, name))
            Else
                out.Add(ColumnSql(d, pk))
            End If
        Next
        Return "CREATE TABLE " & Q(name) & " (" & String.Join(", ", out) & ")"
    End Function

    Private Function TableConstraint(d As List(Of Tok), table As String) As String
        Dim i = 0, cname As String = Nothing
        If d(0).Kw("CONSTRAINT") Then cname = d(1).Text : i = 2
        If d(i).Kw("PRIMARY") OrElse d(i).Kw("UNIQUE") Then
            Dim isPk = d(i).Kw("PRIMARY"), p = d.FindIndex(i, Function(t) t.P("("))
            Dim cols = d.GetRange(p + 1, Close(d, p) - p - 1).Where(Function(t) t.IsIdent AndAlso Not t.Kw("ASC") AndAlso Not t.Kw("DESC")).Select(Function(t) Q(t.Text))
            Return "CONSTRAINT " & Q(If(cname, If(isPk, "PK__", "UQ__") & table)) & If(isPk, " PRIMARY KEY (", " UNIQUE (") & String.Join(", ", cols) & ")"
        End If
        Return Render(d.Where(Function(t) Not t.Kw("CLUSTERED") AndAlso Not t.Kw("NONCLUSTERED")))
    End Function

    Private Function ColumnSql(d As List(Of Tok), pk As HashSet(Of String)) As String
        Dim name = d(0).Text, decl = d(1).Text.ToLowerInvariant(), i = 2
        If i < d.Count AndAlso d(i).P("(") Then
            Dim e = Close(d, i)
            ' SQLite takes only numbers here: nvarchar(max) is kept as nvarchar(-1).
            decl &= "(" & String.Join(",", d.GetRange(i + 1, e - i - 1).Where(Function(t) Not t.P(",")).Select(Function(t) If(t.Kw("max"), "-1", t.Text))) & ")"
            i = e + 1
        End If
        Dim st = SqlType.Parse(decl), parts As New List(Of String) From {Q(name), decl}, notNull = False
        ' SQLite's NOCASE folds only ASCII letters and counts trailing spaces. SQL Server's
        ' case-insensitive collations fold all letters and ignore trailing spaces, so 'a' = 'a '
        ' is true there and false here. The declared length is not enforced either, so an
        ' over-long value is stored instead of failing.
        If st?.Kind = SqlKind.NVarChar Then parts.Add("COLLATE NOCASE")
        If st?.Kind = SqlKind.DateTime Then parts.Add("COLLATE TSQLDT")
        While i < d.Count
            Dim t = d(i)
            If t.Kw("NOT") AndAlso i + 1 < d.Count AndAlso d(i + 1).Kw("NULL") Then
                parts.Add("NOT NULL") : notNull = True : i += 2
            ElseIf t.Kw("CONSTRAINT") OrElse t.Kw("COLLATE") Then
                If t.Kw("CONSTRAINT") Then parts.Add("CONSTRAINT " & Q(d(i + 1).Text))
                i += 2
            ElseIf t.Kw("DEFAULT") Then
                Dim e = i + 2
                If d(i + 1).P("(") Then
                    e = Close(d, i + 1) + 1
                ElseIf d(i + 1).P("-") OrElse d(i + 1).P("+") Then
                    e = i + 3
                ElseIf e < d.Count AndAlso d(e).P("(") Then
                    e = Close(d, e) + 1
                End If
                Dim expr = d.GetRange(i + 1, e - i - 1)
                parts.Add("DEFAULT (" & If(expr.Exists(Function(x) x.Kw("getdate")), "strftime('%Y-%m-%d %H:%M:%f','now','localtime')", Render(expr)) & ")")
                i = e
            ElseIf t.Kw("IDENTITY") Then
                ' SQL Server accepts IDENTITY columns and generates their values. This stub
                ' rejects the whole CREATE TABLE instead.
                Throw New TdsError(50000, "Column '" & name & "': IDENTITY is not supported by this SQL Server stand-in.")
            Else
                If Not (t.Kw("CLUSTERED") OrElse t.Kw("NONCLUSTERED") OrElse t.Kw("ROWGUIDCOL")) Then parts.Add(t.Render())
                i += 1
            End If
        End While
        If pk.Contains(name) AndAlso Not notNull Then parts.Add("NOT NULL")
        Return String.Join(" ", parts)
    End Function

    ' ---- Functions, collation and dates for SQLite ----

    Public Sub Register(c As SqliteConnection)
        c.CreateCollation("TSQLDT", Function(a As String, b As String) CompareDates(a, b))
        c.CreateFunction(Of Object, Object, Object)("like", Function(p, v) LikeMatch(p, v, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("like", Function(p, v, e) LikeMatch(p, v, e), True)
        c.CreateFunction(Of Object)("getdate", Function() FormatDate(Date.Now), False)
        ' A string that cannot be parsed as a date passes through unchanged and is stored. SQL
        ' Server would reject such an INSERT or UPDATE with a conversion error.
        c.CreateFunction(Of Object, Object)("tsql_dt", Function(v) If(AsDate(v) Is Nothing, v, FormatDate(AsDate(v).Value)), True)
        ' For text that is not a date, and for any number, MONTH, YEAR and DAY return NULL here.
        ' SQL Server raises a conversion error for such text and reads a number as days from
        ' 1900-01-01.
        c.CreateFunction(Of Object, Object)("month", Function(v) If(AsDate(v) Is Nothing, Nothing, CObj(CLng(AsDate(v).Value.Month))), True)
        c.CreateFunction(Of Object, Object)("year", Function(v) If(AsDate(v) Is Nothing, Nothing, CObj(CLng(AsDate(v).Value.Year))), True)
        c.CreateFunction(Of Object, Object)("day", Function(v) If(AsDate(v) Is Nothing, Nothing, CObj(CLng(AsDate(v).Value.Day))), True)
        c.CreateFunction(Of Object, Object, Object)("tsql_convert", Function(t, v) ConvertTo(t, v, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_convert", Function(t, v, s) ConvertTo(t, v, s), True)
        c.CreateFunction(Of Object, Object)("len", Function(v) If(IsNull(v), Nothing, CObj(CLng(SqlType.ToText(v).TrimEnd(" "c).Length))), True)
    End Sub

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Private ReadOnly LikeCache As New Concurrent.ConcurrentDictionary(Of String, Regex)

    ' T-SQL LIKE: % _ [a-z] [^a], without regard to case.
    Private Function LikeMatch(p As Object, v As Object, esc As Object) As Object
        If IsNull(p) OrElse IsNull(v) Then Return Nothing
        Dim pat = SqlType.ToText(p), e = If(IsNull(esc), "", SqlType.ToText(esc))
        Dim rx = LikeCache.GetOrAdd(pat & ChrW(0) & e, Function(key) LikeRegex(pat, e))
        Return If(rx.IsMatch(SqlType.ToText(v)), 1L, 0L)
    End Function

    Private Function LikeRegex(p As String, esc As String) As Regex
        Dim sb As New StringBuilder("^"), i = 0
        While i < p.Length
            Dim c = p(i)
            If esc <> "" AndAlso c = esc(0) AndAlso i + 1 < p.Length Then
                sb.Append(Regex.Escape(p(i + 1).ToString())) : i += 2
                Continue While
            End If
            Dim close = If(c = "["c, p.IndexOf("]"c, i + 1), -1)
            If c = "%"c Then
                sb.Append(".*")
            ElseIf c = "_"c Then
                sb.Append(".")
            ElseIf close > i + 1 Then
                Dim body = p.Substring(i + 1, close - i - 1), neg = body.StartsWith("^")
                If neg Then body = body.Substring(1)
                sb.Append(If(neg, "[^", "[")).Append(body.Replace("\", "\\").Replace("[", "\[").Replace("^", "\^")).Append("]")
                i = close
            Else
                sb.Append(Regex.Escape(c.ToString()))
            End If
            i += 1
        End While
        Return New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
    End Function

    ' yyyy-MM-dd, yyyy/M/d, M/d/yyyy (month first, as SQL Server's us_english) or yyyyMMdd, then
    ' an optional time with seconds, fractions and AM/PM (上午/下午 as well).
    Private ReadOnly DateRx As New Regex("^\s*(?:(?<y>\d{4})[-/.](?<m>\d{1,2})[-/.](?<d>\d{1,2})|(?<m>\d{1,2})[-/.](?<d>\d{1,2})[-/.](?<y>\d{4})|(?<y>\d{4})(?<m>\d\d)(?<d>\d\d))" &
                                         "(?:(?:\s+|T)(?<p>AM|PM|上午|下午)?\s*(?<h>\d{1,2}):(?<n>\d{1,2})(?::(?<s>\d{1,2})(?:\.(?<f>\d{1,7}))?)?\s*(?<p>AM|PM|上午|下午)?)?\s*$", RegexOptions.IgnoreCase)

    Public Function ParseDate(s As String) As Date?
        Dim m = DateRx.Match(s)
        If Not m.Success Then Return Nothing
        Dim g = Function(name As String) If(m.Groups(name).Success, CInt(m.Groups(name).Value), 0)
        Dim h = g("h"), pm = m.Groups("p").Value.ToUpperInvariant()
        If (pm = "PM" OrElse pm = "下午") AndAlso h < 12 Then h += 12
        If (pm = "AM" OrElse pm = "上午") AndAlso h = 12 Then h = 0
        Try
            Dim d = New Date(g("y"), g("m"), g("d"), h, g("n"), g("s"))
            Return d.AddTicks(If(m.Groups("f").Success, CLng(m.Groups("f").Value.PadRight(7, "0"c)), 0))
        Catch ex As ArgumentOutOfRangeException
            Return Nothing
        End Try
    End Function

    Public Function AsDate(v As Object) As Date?
        If TypeOf v Is Date Then Return CDate(v)
        If TypeOf v Is String Then Return ParseDate(CStr(v))
        Return Nothing
    End Function

    ' A date as stored: rounded to DATETIME's 1/300 second.
    Public Function FormatDate(d As Date) As String
        Dim days, ticks As Integer
        SqlType.DateParts(d, days, ticks)
        Return SqlType.FromParts(days, ticks).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    Private Function CompareDates(a As String, b As String) As Integer
        Dim x = ParseDate(a), y = ParseDate(b)
        If x.HasValue AndAlso y.HasValue Then Return String.CompareOrdinal(FormatDate(x.Value), FormatDate(y.Value))
        Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {101, "MM/dd/yyyy"}, {2, "yy.MM.dd"}, {102, "yyyy.MM.dd"}, {3, "dd/MM/yy"}, {103, "dd/MM/yyyy"},
        {4, "dd.MM.yy"}, {104, "dd.MM.yyyy"}, {5, "dd-MM-yy"}, {105, "dd-MM-yyyy"}, {8, "HH:mm:ss"}, {108, "HH:mm:ss"},
        {10, "MM-dd-yy"}, {110, "MM-dd-yyyy"}, {11, "yy/MM/dd"}, {111, "yyyy/MM/dd"}, {12, "yyMMdd"}, {112, "yyyyMMdd"},
        {20, "yyyy-MM-dd HH:mm:ss"}, {120, "yyyy-MM-dd HH:mm:ss"}, {21, "yyyy-MM-dd HH:mm:ss.fff"}, {121, "yyyy-MM-dd HH:mm:ss.fff"},
        {23, "yyyy-MM-dd"}, {126, "yyyy-MM-ddTHH:mm:ss.fff"}}

    ' CONVERT(type, v[, style]); a date converted to a string takes the style's form.
    Private Function ConvertTo(typ As Object, v As Object, style As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim t = SqlType.Parse(CStr(typ), 30)
        If t Is Nothing Then Return v
        Select Case t.Kind
            Case SqlKind.NVarChar
                Dim s = SqlType.ToText(v), d As Date? = Nothing, f As String = Nothing
                ' Without a style, converting a datetime to a string returns the stored yyyy-MM-dd
                ' HH:mm:ss.fff text. SQL Server would format it in its default style 0 (mon dd
                ' yyyy hh:miAM).
                If Not IsNull(style) Then d = AsDate(v)
                ' SQL Server's style 0/100 pads the day and the hour to two characters with a
                ' space. It also raises an error for a style it does not know, while this fallback
                ' neither pads nor fails.
                If d.HasValue Then s = d.Value.ToString(If(Styles.TryGetValue(CInt(SqlType.ToDouble(style)), f), f, "MMM d yyyy h:mmtt"), CultureInfo.InvariantCulture)
                Return If(t.Length > 0 AndAlso s.Length > t.Length, s.Substring(0, t.Length), s)
            Case SqlKind.DateTime
                Dim d = AsDate(v)
                ' SQL Server converts a number to datetime as days from 1900-01-01. Here AsDate
                ' gives nothing for a number, so such a conversion raises this error.
                If d Is Nothing Then Throw New InvalidOperationException("Conversion failed when converting date and/or time from character string.")
                Return FormatDate(d.Value)
            Case SqlKind.Float, SqlKind.Real, SqlKind.Money, SqlKind.DecimalNum
                Return SqlType.ToDouble(v)
            Case Else
                Return CLng(Math.Truncate(SqlType.ToDouble(v)))
        End Select
    End Function
End Module
