' Stand-in for SQL Server, for this program's tests and local runs: listens for TDS clients,
' checks their logins and runs their requests on SQLite files, one file per database.

Public Module Program
    Public DataDir As String = "."
    Public ReadOnly Logins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Creates As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public TranCounter As Long
    Private ReadOnly CreateLock As New Object

    Public Function Main(args As String()) As Integer
        Dim port = 1433, i = 0
        While i < args.Length
            Dim v = If(i + 1 < args.Length, args(i + 1), "")
            Select Case args(i)
                Case "--port" : port = CInt(v)
                Case "--data" : DataDir = v
                Case "--login" : Logins(v.Substring(0, Math.Max(0, v.IndexOf(":"c)))) = v.Substring(v.IndexOf(":"c) + 1)
                Case "--create" : Creates(v.Substring(0, Math.Max(0, v.IndexOf("="c)))) = Path.GetFullPath(v.Substring(v.IndexOf("="c) + 1))
                Case Else
                    Console.Error.WriteLine("usage: SqlServer [--port N] [--data DIR] [--login USER:PASSWORD]... [--create NAME=FOLDER]...")
                    Return 2
            End Select
            i += 2
        End While
        Directory.CreateDirectory(DataDir)
        Dim l4 As New TcpListener(IPAddress.Loopback, port)
        l4.Start()
        port = CType(l4.LocalEndpoint, IPEndPoint).Port
        Listen(l4)
        Try
            Dim l6 As New TcpListener(IPAddress.IPv6Loopback, port)
            l6.Start()
            Listen(l6)
        Catch ex As SocketException
            Console.Error.WriteLine("Not listening on ::1: " & ex.Message)
        End Try
        Console.WriteLine("LISTENING " & port)
        Console.Out.Flush()
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Sub Listen(l As TcpListener)
        Dim t As New Thread(Sub()
                                Do
                                    Dim c = l.AcceptTcpClient()
                                    c.NoDelay = True
                                    Dim s As New Session(c)
                                    Call New Thread(AddressOf s.Run) With {.IsBackground = True}.Start()
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ' The database NAME, created first from its --create scripts when it has no file yet;
    ' Nothing when it neither exists nor can be created.
    Public Function OpenDatabase(name As String) As SqliteConnection
        Dim file As String
        SyncLock CreateLock
            file = Directory.GetFiles(DataDir, "*.db").FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
            If file Is Nothing Then
                Dim folder As String = Nothing
                If Not Creates.TryGetValue(name, folder) Then Return Nothing
                file = Path.Combine(DataDir, name & ".db")
                CreateDatabase(file, folder)
            End If
        End SyncLock
        Return Connect(file)
    End Function

    ' Runs every *.sql file of folder in ordinal name order, as batches split on lines that are
    ' just GO, into a new file that becomes the database only when all of them succeed.
    Private Sub CreateDatabase(file As String, folder As String)
        Dim tmp = file & ".new"
        IO.File.Delete(tmp)
        Try
            Using c = Connect(tmp)
                Dim s As New Session(c)
                s.Exec("BEGIN")
                For Each f In Directory.GetFiles(folder, "*.sql").OrderBy(Function(x) Path.GetFileName(x), StringComparer.Ordinal)
                    For Each batch In Regex.Split(IO.File.ReadAllText(f), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        For Each st In TSql.SplitStatements(TSql.Tokenize(batch))
                            Try
                                s.RunStatement(st, Nothing, New TdsWriter, &HFD, False)
                            Catch ex As Exception
                                Throw New TdsError(50000, Path.GetFileName(f) & ": " & ex.Message & " In: " & Left(TSql.Render(st), 200))
                            End Try
                        Next
                    Next
                Next
                s.Exec("COMMIT")
            End Using
            IO.File.Move(tmp, file)
        Catch
            IO.File.Delete(tmp)
            Throw
        End Try
    End Sub

    Public Function Connect(file As String) As SqliteConnection
        Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False}.ToString())
        c.Open()
        TSql.Register(c)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA busy_timeout=30000"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function
End Module

' One client connection: its login, its database connection, transaction and SET options.
Public Class Session
    Private ReadOnly Client As TcpClient
    Private Net As NetworkStream
    Private PacketSize As Integer = 4096
    Private Db As SqliteConnection
    Private DbName As String
    Private TranId As Long
    Private FmtOnly, Browse, NoCount As Boolean
    Private ReadOnly Tables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(client As TcpClient)
        Me.Client = client
    End Sub

    Public Sub New(db As SqliteConnection)
        Me.Db = db
    End Sub

    Public Sub Run()
        Try
            Net = Client.GetStream()
            Do
                Dim type, status As Integer
                Dim data = TdsReader.ReadMessage(Net, type, status)
                If data Is Nothing Then Exit Do
                ' Reset by the client's pool: as sp_reset_connection, roll back and clear the options.
                If (status And 8) <> 0 Then
                    FmtOnly = False : Browse = False : NoCount = False
                    If (status And &H10) = 0 Then EndTransaction()
                End If
                Dim w As New TdsWriter, ok = True
                Select Case type
                    Case &H12 : Prelogin(w)
                    Case &H10 : ok = Login(data, w)
                    Case 1
                        Dim rd As New TdsReader(data)
                        rd.SkipHeaders()
                        Execute(rd.Chars((data.Length - rd.Pos) \ 2), Nothing, w, False)
                    Case 3 : Rpc(data, w)
                    Case &HE : TransactionRequest(data, w)
                    Case 6 : w.Done(&HFD, TdsWriter.DoneAttn, 0, 0)
                    Case Else : Exit Do
                End Select
                w.Send(Net, 4, PacketSize)
                If Not ok Then Exit Do
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            EndTransaction()
            Db?.Dispose()
            Client.Close()
        End Try
    End Sub

    Private Sub Prelogin(w As TdsWriter)
        ' VERSION 12.0.2000, ENCRYPTION NOT_SUP, INSTOPT, THREADID, MARS off.
        Dim opts = {New Byte() {12, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            w.B(i) : w.B(off >> 8) : w.B(off) : w.B(0) : w.B(opts(i).Length)
            off += opts(i).Length
        Next
        w.B(&HFF)
        For Each o In opts
            w.Bytes(o)
        Next
    End Sub

    ' LOGIN7: user, password (sent obfuscated: each byte's nibbles swapped, then XOR A5),
    ' packet size and database.
    Private Function Login(d As Byte(), w As TdsWriter) As Boolean
        Dim u = Function(o As Integer) CInt(BitConverter.ToUInt16(d, o))
        Dim text = Function(o As Integer) Encoding.Unicode.GetString(d, u(o), u(o + 2) * 2)
        Dim user = text(40), pw(u(46) * 2 - 1) As Byte
        For i = 0 To pw.Length - 1
            Dim b = d(u(44) + i) Xor &HA5
            pw(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        Dim size = BitConverter.ToInt32(d, 8), expected As String = Nothing
        If size >= 512 AndAlso size <= 32767 Then PacketSize = size
        ' A login that asks for integrated (Windows) security is refused here, unlike SQL Server,
        ' which can accept it. Only names and passwords given with --login are checked.
        If (d(25) And &H80) <> 0 OrElse Not Logins.TryGetValue(user, expected) OrElse expected <> Encoding.Unicode.GetString(pw) Then
            w.ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
            w.Done(&HFD, TdsWriter.DoneError, 0, 0)
            Return False
        End If
        ' An empty database name always opens master here. SQL Server would use the login's
        ' default database instead.
        DbName = If(text(68) = "", "master", text(68))
        Try
            Db = OpenDatabase(DbName)
        Catch ex As Exception
            Console.Error.WriteLine("Creating database " & DbName & " failed: " & ex.Message)
            w.ErrorToken(50000, 16, ex.Message)
        End Try
        If Db Is Nothing Then
            w.ErrorToken(4060, 11, "Cannot open database """ & DbName & """ requested by the login. The login failed.")
            w.ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
            w.Done(&HFD, TdsWriter.DoneError, 0, 0)
            Return False
        End If
        w.EnvChange(1, DbName, "master")
        w.EnvChange(7, New Byte() {&H4, &H8, &HD0, 0, 0}, New Byte() {})
        w.LoginAck()
        w.EnvChange(4, PacketSize.ToString(CultureInfo.InvariantCulture), "4096")
        w.Done(&HFD, 0, 0, 0)
        Return True
    End Function

    ' RPC: sp_executesql with the statement, its declarations and the parameter values.
    Private Sub Rpc(d As Byte(), w As TdsWriter)
        Try
            Dim rd As New TdsReader(d)
            rd.SkipHeaders()
            Dim n = rd.U16()
            ' Only sp_executesql can be called, whether by name or by procedure id 10. Any other
            ' procedure, including SQL Server's own system procedures, gets error 2812 here.
            Dim proc = If(n = &HFFFF, If(rd.U16() = 10, "sp_executesql", "#"), rd.Chars(n))
            rd.U16()
            Dim names As New List(Of String), values As New List(Of Object)
            While Not rd.AtEnd AndAlso rd.D(rd.Pos) <> &H80 AndAlso rd.D(rd.Pos) <> &HFF
                names.Add(rd.Chars(rd.B()))
                rd.B()
                values.Add(rd.TypedValue())
            End While
            If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
                Throw New TdsError(2812, "Could not find stored procedure '" & proc & "'.")
            End If
            Dim params As New Dictionary(Of String, Object)
            For i = 2 To values.Count - 1
                params(names(i).TrimStart("@"c).ToLowerInvariant()) = BindValue(values(i))
            Next
            Execute(CStr(values(0)), params, w, True)
        Catch ex As TdsError
            w.ErrorToken(ex.Number, ex.Severity, ex.Message)
            w.Done(&HFE, TdsWriter.DoneError, 0, 0)
        End Try
    End Sub

    ' A parameter value as SQLite gets it: dates as stored, bits as 0/1, and a string of digits
    ' as a number too, since SQL Server converts such a string where it meets a number
    ' (MONTH(BillDate)=@BillMonth); text columns turn it back into the same text.
    Private Shared Function BindValue(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Date Then Return TSql.FormatDate(CDate(v))
        If TypeOf v Is Decimal Then Return CDbl(v)
        Dim l As Long
        If TypeOf v Is String AndAlso Long.TryParse(CStr(v), NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, l) AndAlso l.ToString(CultureInfo.InvariantCulture) = CStr(v) Then Return l
        Return v
    End Function

    Private Sub TransactionRequest(d As Byte(), w As TdsWriter)
        Dim rd As New TdsReader(d)
        rd.SkipHeaders()
        Dim kind = rd.U16()
        Try
            If kind = 5 Then
                BeginTransaction(w)
            ElseIf kind = 7 OrElse kind = 8 Then
                rd.Chars(rd.B())
                Dim beginNew = (rd.B() And 1) <> 0
                If TranId = 0 Then Throw New TdsError(If(kind = 7, 3902, 3903), "The " & If(kind = 7, "COMMIT", "ROLLBACK") & " TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                Exec(If(kind = 7, "COMMIT", "ROLLBACK"))
                w.EnvChange(If(kind = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(TranId))
                TranId = 0
                If beginNew Then BeginTransaction(w)
            Else
                ' Only begin, commit and rollback requests are handled here. Other transaction
                ' manager requests, which SQL Server accepts, end in error 50000.
                Throw New TdsError(50000, "Transaction request " & kind & " is not supported by this stand-in.")
            End If
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            w.ErrorToken(If(TypeOf ex Is TdsError, CType(ex, TdsError).Number, 50000), 16, ex.Message)
            w.Done(&HFD, TdsWriter.DoneError, 0, 0)
        End Try
    End Sub

    Private Sub BeginTransaction(w As TdsWriter)
        ' BEGIN IMMEDIATE takes SQLite's write lock on the whole database file at once. A second
        ' session's writes then wait, up to the 30-second busy_timeout, until this transaction
        ' ends. SQL Server would lock only the rows and pages touched.
        Exec("BEGIN IMMEDIATE")
        TranId = Interlocked.Increment(Program.TranCounter)
        w.EnvChange(8, BitConverter.GetBytes(TranId), New Byte() {})
    End Sub

    Private Sub EndTransaction()
        If TranId = 0 Then Return
        TranId = 0
        Try
            Exec("ROLLBACK")
        Catch ex As SqliteException
        End Try
    End Sub

    Public Sub Exec(sql As String)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs a batch (or an sp_executesql statement, inProc) statement by statement; the first
    ' error ends it.
    Private Sub Execute(text As String, params As Dictionary(Of String, Object), w As TdsWriter, inProc As Boolean)
        Dim token = If(inProc, &HFF, &HFD), failed = False
        Dim options = (FmtOnly, Browse, NoCount)
        Dim stmts = TSql.SplitStatements(TSql.Tokenize(text))
        For i = 0 To stmts.Count - 1
            Dim part As New TdsWriter
            Try
                RunStatement(stmts(i), params, part, token, inProc OrElse i < stmts.Count - 1)
                w.Bytes(part.Ms.ToArray())
            Catch ex As Exception
                Dim e = If(TryCast(ex, TdsError), New TdsError(50000, ex.Message))
                w.ErrorToken(e.Number, e.Severity, e.Message)
                w.Done(token, TdsWriter.DoneError Or If(inProc, TdsWriter.DoneMore, 0), 0, 0)
                failed = True
                Exit For
            End Try
        Next
        If stmts.Count = 0 AndAlso Not inProc Then w.Done(token, 0, 0, 0)
        If inProc Then
            ' As in SQL Server, SET options changed inside sp_executesql end when it returns.
            FmtOnly = options.FmtOnly : Browse = options.Browse : NoCount = options.NoCount
            w.B(&H79) : w.I32(0)
            w.Done(&HFE, If(failed, TdsWriter.DoneError, 0), 0, 0)
        End If
    End Sub

    Public Sub RunStatement(stmt As List(Of Tok), params As Dictionary(Of String, Object), w As TdsWriter, token As Integer, more As Boolean)
        Dim status = If(more, TdsWriter.DoneMore, 0)
        If stmt(0).Kw("SET") Then
            Dim onOff = stmt.Count > 2 AndAlso stmt(2).Kw("ON")
            Select Case If(stmt.Count > 1, stmt(1).Text.ToUpperInvariant(), "")
                Case "FMTONLY" : FmtOnly = onOff
                Case "NO_BROWSETABLE" : Browse = onOff
                Case "NOCOUNT" : NoCount = onOff
            End Select
            w.Done(token, status, 0, 0)
            Return
        End If
        Dim unbound = stmt.Find(Function(t) t.Kind = TokKind.Param AndAlso (params Is Nothing OrElse Not params.ContainsKey(t.Text.ToLowerInvariant())))
        If unbound IsNot Nothing Then Throw New TdsError(137, "Must declare the scalar variable ""@" & unbound.Text & """.")
        Dim tr = TSql.Translate(stmt, AddressOf GetTable, params)
        Try
            If tr.Verb = "SELECT" Then
                RunQuery(tr, params, w, token, status)
                Return
            End If
            Dim count = 0
            If Not FmtOnly Then
                Using cmd = NewCommand(tr.Sql, params)
                    count = cmd.ExecuteNonQuery()
                End Using
            End If
            If {"CREATE", "DROP", "ALTER"}.Contains(tr.Verb) Then Tables.Clear()
            Dim curCmd = If(tr.Verb = "INSERT", &HC3, If(tr.Verb = "DELETE", &HC4, If(tr.Verb = "UPDATE", &HC5, 0)))
            w.Done(token, status Or If(curCmd = 0 OrElse FmtOnly OrElse NoCount, 0, TdsWriter.DoneCount), curCmd, count)
        Catch ex As SqliteException
            Throw MapError(ex, tr, params)
        End Try
    End Sub

    Private Function NewCommand(sql As String, params As Dictionary(Of String, Object)) As SqliteCommand
        Dim cmd = Db.CreateCommand()
        cmd.CommandText = sql
        If params IsNot Nothing Then
            For Each kv In params
                cmd.Parameters.AddWithValue("@" & kv.Key, kv.Value)
            Next
        End If
        Return cmd
    End Function

    Private Sub RunQuery(tr As Translation, params As Dictionary(Of String, Object), w As TdsWriter, token As Integer, status As Integer)
        Dim rows As New List(Of Object())
        Using cmd = NewCommand(tr.Sql, params), rd = cmd.ExecuteReader()
            While Not FmtOnly AndAlso rd.Read()
                Dim v(rd.FieldCount - 1) As Object
                rd.GetValues(v)
                rows.Add(v)
            End While
        End Using
        Dim cols = Describe(tr, rows)
        w.ColMetadata(cols)
        If Browse Then w.BrowseInfo(cols)
        For Each r In rows
            w.Row(cols, r)
        Next
        w.Done(token, status Or If(FmtOnly OrElse NoCount, 0, TdsWriter.DoneCount), &HC1, rows.Count)
    End Sub

    ' Result columns: a table column keeps its declared type, nullability and key flag (SQLite
    ' tells which table column a result column is); an expression takes the translator's type.
    Private Function Describe(tr As Translation, rows As List(Of Object())) As List(Of ResultColumn)
        Dim cols As New List(Of ResultColumn), st As SQLitePCL.sqlite3_stmt = Nothing
        SQLitePCL.raw.sqlite3_prepare_v2(Db.Handle, tr.Sql, st)
        Try
            For i = 0 To SQLitePCL.raw.sqlite3_column_count(st) - 1
                Dim c As New ResultColumn With {.Name = SQLitePCL.raw.sqlite3_column_name(st, i).utf8_to_string()}
                Dim ti = GetTable(If(SQLitePCL.raw.sqlite3_column_table_name(st, i).utf8_to_string(), ""))
                Dim cd = ti?.Column(SQLitePCL.raw.sqlite3_column_origin_name(st, i).utf8_to_string())
                If cd IsNot Nothing Then
                    c.Table = ti.Name : c.BaseColumn = cd.Name : c.Type = cd.Type
                    c.Nullable = Not (cd.NotNull OrElse cd.Pk) : c.IsKey = cd.Pk
                Else
                    tr.ExprTypes.TryGetValue(c.Name, c.Type)
                    If c.Name.StartsWith("__e") Then c.Name = ""
                End If
                If c.Type Is Nothing Then c.Type = ValueType(rows, i)
                cols.Add(c)
            Next
        Finally
            SQLitePCL.raw.sqlite3_finalize(st)
        End Try
        Return cols
    End Function

    Private Shared Function ValueType(rows As List(Of Object()), i As Integer) As SqlType
        For Each r In rows
            If TypeOf r(i) Is Long Then Return SqlType.Of_(If(Math.Abs(CLng(r(i))) <= Integer.MaxValue, SqlKind.Int, SqlKind.BigInt))
            If TypeOf r(i) Is Double Then Return SqlType.Of_(SqlKind.Float)
            If Not TSql.IsNull(r(i)) Then Return SqlType.Of_(SqlKind.NVarChar)
        Next
        ' An untyped expression column takes its type from the first non-null value it holds. When
        ' there are no rows or every value is null, it is reported as int. SQL Server reports the
        ' expression's own type whatever the data is.
        Return SqlType.Of_(SqlKind.Int)
    End Function

    Private Function GetTable(name As String) As TableInfo
        Dim t As TableInfo = Nothing
        If name = "" OrElse Tables.TryGetValue(name, t) Then Return t
        Using cmd = Db.CreateCommand()
            cmd.CommandText = "SELECT name, sql FROM sqlite_master WHERE type='table' AND name=$n COLLATE NOCASE"
            cmd.Parameters.AddWithValue("$n", name)
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return Nothing
                t = New TableInfo With {.Name = rd.GetString(0), .Sql = rd.GetString(1)}
            End Using
            cmd.CommandText = "SELECT name, type, ""notnull"", pk FROM pragma_table_info($n)"
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    t.Columns.Add(New ColumnDef With {.Name = rd.GetString(0), .Type = SqlType.Parse(rd.GetString(1)), .NotNull = rd.GetInt64(2) <> 0, .Pk = rd.GetInt64(3) <> 0})
                End While
            End Using
        End Using
        Tables(name) = t
        Return t
    End Function

    ' SQLite's message as SQL Server words it.
    Private Function MapError(ex As SqliteException, tr As Translation, params As Dictionary(Of String, Object)) As TdsError
        Dim m = Regex.Match(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Dim msg = If(m.Success, m.Groups(1).Value, ex.Message)
        Dim f = Function(pattern As String) Regex.Match(msg, pattern)
        If f("^UNIQUE constraint failed: ").Success Then Return DuplicateKey(msg.Substring(26), tr, params)
        m = f("^NOT NULL constraint failed: ([^.]+)\.(.+)$")
        If m.Success Then Return New TdsError(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & DbName & ".dbo." & m.Groups(1).Value & "'; column does not allow nulls. " & If(tr.Verb = "UPDATE", "UPDATE", "INSERT") & " fails.")
        m = f("^no such table: (.+)$")
        If m.Success Then Return New TdsError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = f("^no such column: (?:.*\.)?(.+)$")
        If m.Success Then Return New TdsError(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        m = f("^ambiguous column name: (?:.*\.)?(.+)$")
        If m.Success Then Return New TdsError(209, "Ambiguous column name '" & m.Groups(1).Value & "'.")
        m = f("^near ""(.*)"": syntax error$")
        If m.Success Then Return New TdsError(102, "Incorrect syntax near '" & m.Groups(1).Value & "'.", 15)
        m = f("^table ""?([^"" ]+)""? already exists$")
        If m.Success Then Return New TdsError(2714, "There is already an object named '" & m.Groups(1).Value & "' in the database.")
        ' A SQLite error with no mapping above reaches the client as error 50000 with SQLite's
        ' wording, where SQL Server would give its own number and text.
        Return New TdsError(50000, msg)
    End Function

    ' Error 2627 naming the violated PRIMARY KEY or UNIQUE constraint and the key value.
    Private Function DuplicateKey(cols As String, tr As Translation, params As Dictionary(Of String, Object)) As TdsError
        Dim parts = cols.Split(","c).Select(Function(s) s.Trim()).ToList()
        Dim ti = GetTable(parts(0).Substring(0, parts(0).IndexOf("."c)))
        Dim keys = parts.Select(Function(s) s.Substring(s.IndexOf("."c) + 1)).ToList()
        Dim isPk = ti.Columns.Where(Function(c) c.Pk).Select(Function(c) c.Name.ToUpperInvariant()).ToHashSet().SetEquals(keys.Select(Function(k) k.ToUpperInvariant()))
        Dim name As String = ""
        For Each m As Match In Regex.Matches(ti.Sql, "CONSTRAINT\s+""([^""]+)""\s+(PRIMARY\s+KEY|UNIQUE)\s*\(([^)]*)\)", RegexOptions.IgnoreCase)
            If m.Groups(2).Value.StartsWith("P", StringComparison.OrdinalIgnoreCase) = isPk Then name = m.Groups(1).Value
        Next
        If isPk AndAlso name = "" Then name = Regex.Match(ti.Sql, "CONSTRAINT\s+""([^""]+)""\s+PRIMARY\s+KEY", RegexOptions.IgnoreCase).Groups(1).Value
        If name = "" Then name = If(isPk, "PK__", "UQ__") & ti.Name
        Return New TdsError(2627, "Violation of " & If(isPk, "PRIMARY KEY", "UNIQUE KEY") & " constraint '" & name & "'. Cannot insert duplicate key in object 'dbo." & ti.Name & "'." & DuplicateValue(tr, keys, params))
    End Function

    ' " The duplicate key value is (...)." for an INSERT ... VALUES: the first row whose key is
    ' in the table already or repeats an earlier row's.
    Private Function DuplicateValue(tr As Translation, keys As List(Of String), params As Dictionary(Of String, Object)) As String
        ' Only an INSERT with a VALUES list gets the duplicate key value. For INSERT … SELECT or
        ' UPDATE, the 2627 message ends without it, whereas SQL Server names the value there too.
        If tr.InsertCols Is Nothing Then Return ""
        Dim idx = keys.Select(Function(k) tr.InsertCols.FindIndex(Function(c) c.Equals(k, StringComparison.OrdinalIgnoreCase))).ToList()
        If idx.Any(Function(x) x < 0) Then Return ""
        Dim seen As New HashSet(Of String)
        Try
            For Each row In tr.InsertRows
                Dim exprs = idx.Select(Function(x) "(" & row(x) & ")").ToList()
                Dim vals As New List(Of String)
                For Each e In exprs
                    Using cmd = NewCommand("SELECT " & e, params)
                        Dim v = cmd.ExecuteScalar()
                        vals.Add(If(TSql.IsNull(v), "<NULL>", SqlType.ToText(v)))
                    End Using
                Next
                Dim where = String.Join(" AND ", keys.Select(Function(k, j) TSql.Q(k) & " = " & exprs(j)))
                Using cmd = NewCommand("SELECT count(*) FROM " & TSql.Q(tr.Table) & " WHERE " & where, params)
                    If CLng(cmd.ExecuteScalar()) > 0 OrElse Not seen.Add(String.Join(", ", vals).ToUpperInvariant()) Then
                        Return " The duplicate key value is (" & String.Join(", ", vals) & ")."
                    End If
                End Using
            Next
        Catch ex As SqliteException
        End Try
        Return ""
    End Function
End Class
