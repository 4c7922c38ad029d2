<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the SQL Server stand-in on a free port with a fresh database built from src/Database,
''' and points the program at it as its login window does: Module1.PubConnString, the database
''' name and the user who logged in (the administrator).
''' </summary>
Public Class DatabaseFixture
    Implements IDisposable

    Public Const DatabaseName As String = "PrintData"
    Private ReadOnly server As Process
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "jalriMex-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Me.New(0)
    End Sub

    ''' <summary>The stand-in on this port (0: a free one).</summary>
    Friend Sub New(port As Integer)
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Dim start As New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {4} --data ""{1}"" --login ""sa:<password>"" --create ""{2}={3}""",
            Path.Combine(root, "stubs", "SqlServer", "bin", "Release", "net10.0", "SqlServer.dll"), folder, DatabaseName, Path.Combine(root, "src", "Database"), port)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        server = Process.Start(start)
        Dim line = server.StandardOutput.ReadLine()
        While line IsNot Nothing AndAlso Not line.StartsWith("LISTENING ")
            line = server.StandardOutput.ReadLine()
        End While
        If line Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in did not start")
        Dim csb As New SqlConnectionStringBuilder With {
            .DataSource = "127.0.0.1," & line.Substring(10), .UserID = "sa", .Password = "<password>",
            .InitialCatalog = DatabaseName, .PacketSize = 4096, .PersistSecurityInfo = False}
        PubConnString = csb.ConnectionString
        curDbName = DatabaseName
        LogIn("admin")
    End Sub

    ''' <summary>Sets the current user as frmUserLogin does after a good password.</summary>
    Public Sub LogIn(userName As String)
        Dim user = Rows("SELECT * FROM _AllUsers WHERE MyUserName=@n", userName).Rows(0)
        CurrentUserName = CStr(user("MyUserName"))
        CurrentPassWord = CStr(user("MyPassWord"))
        CurrentUserRole = CStr(user("MyUserRole"))
    End Sub

    ''' <summary>Runs act with userName logged in, then logs the administrator back in, even when act fails.</summary>
    Public Sub AsUser(userName As String, act As Action)
        LogIn(userName)
        Try
            act()
        Finally
            LogIn("admin")
        End Try
    End Sub

    ''' <summary>Runs a query whose values are given in order as @-parameters named in the text.</summary>
    Public Function Rows(sql As String, ParamArray values As Object()) As DataTable
        Using conn As New SqlConnection(PubConnString), da As New SqlDataAdapter(Command(sql, conn, values))
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using conn As New SqlConnection(PubConnString)
            conn.Open()
            Return Command(sql, conn, values).ExecuteScalar()
        End Using
    End Function

    Public Function Execute(sql As String, ParamArray values As Object()) As Integer
        Using conn As New SqlConnection(PubConnString)
            conn.Open()
            Return Command(sql, conn, values).ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Inserts a line of a detail table with these columns and values, numbered as the program numbers
    ''' lines (TableMaxRecord + 1); returns its number.</summary>
    Public Function Line(table As String, columns As String, ParamArray values As Object()) As Long
        Dim no = TableMaxRecord(table, "Sys_RecordNo") + 1
        Dim names = String.Join(", ", Enumerable.Range(0, values.Length).Select(Function(i) "@v" & i))
        Execute("INSERT INTO " & table & " (Sys_RecordNo, " & columns & ") VALUES (@r, " & names & ")", New Object() {no}.Concat(values).ToArray())
        Return no
    End Function

    ''' <summary>These columns of the lines of the document selfNumber in a detail table, in the order they were saved.</summary>
    Public Function Lines(table As String, columns As String, selfNumber As String) As Object()()
        Return Rows("SELECT " & columns & " FROM " & table & " WHERE SelfNumber=@n ORDER BY Sys_RecordNo", selfNumber).Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray()
    End Function

    Private Shared Function Command(sql As String, conn As SqlConnection, values As Object()) As SqlCommand
        Dim cmd As New SqlCommand(sql, conn)
        Dim names = Text.RegularExpressions.Regex.Matches(sql, "@\w+").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Value).Distinct().ToList()
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue(names(i), values(i))
        Next
        Return cmd
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
        Try
            Directory.Delete(folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
