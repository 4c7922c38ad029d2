' Handles SQL Server login: on load it reads the saved server and database names, then immediately
' attempts a login. The login resolves the server to an address, builds the connection string into
' the shared PubConnString, and checks that the server's date matches the local date. On success
' it saves the names back to the ini file, sets LoginOk in XMLWebAddress.xml, and opens frmMain
' modally.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class frmLgnSqlsvr
    ''' <summary>
    ''' Index 0 and 1 return the primary screen width and height in pixels; these go into the shared
    ''' xPingMu and yPingMu.
    ''' </summary>
    Private Declare Function GetSystemMetrics Lib "user32" ( _
      ByVal nIndex As Integer) As Integer
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias _
    "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Long

    Private Sub frmLgnSqlsvr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '获取桌面分辨率
        xPingMu = GetSystemMetrics(0)
        yPingMu = GetSystemMetrics(1)

        '读取本地数据库名称文件，并填充到文本框
        Try
            Dim wfile As System.IO.Stream
            Dim wenstream As System.IO.StreamReader
            ' FileMode.Open throws if the ini is missing; the catch only shows the message, so the
            ' login below still runs with empty fields.
            wfile = System.IO.File.Open(Application.StartupPath + "\jbServerName.ini", IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            wenstream = New System.IO.StreamReader(wfile)
            ' Line one is the server and line two the database, the same order btn1_Click writes
            ' them.
            txtServer.Text = wenstream.ReadLine
            txtPort.Text = "<password>"
            txtDbName.Text = wenstream.ReadLine
            wenstream.Close()
            wfile.Close()
            Me.Text = "登录 SQL 服务器"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示")
        End Try

        ' Runs the login once with whatever was loaded, so a valid saved configuration skips the
        ' dialog.
        btn1_Click(sender, e)   '自动执行登入数据库
    End Sub
    ''' <summary>
    ''' Shared by both radio buttons, so Panel1 follows whichever one is now checked.
    ''' </summary>
    Private Sub rdob1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdob1.CheckedChanged, rdob2.CheckedChanged
        '选择windows 集成验证，则禁用登录名和密码文本框，否则启用
        If rdob1.Checked Then
            Panel1.Enabled = False
        ElseIf rdob2.Checked Then
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim miIpaddress As System.Net.IPAddress
        Dim myipaddresstext As String = ""
        ' An IP literal is used as typed; anything else goes through DNS and the first returned
        ' address is used.
        If IsValidIP(txtServer.Text) = True Then
            myipaddresstext = txtServer.Text
        Else
            Try
                Dim ipHostInfo As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(txtServer.Text)
                Dim ipAddress As System.Net.IPAddress()
                ipAddress = ipHostInfo.AddressList
                For Each miIpaddress In ipAddress
                    myipaddresstext = miIpaddress.ToString
                    Exit For
                Next
                ' An empty address list falls back to the typed name, leaving resolution to
                ' SqlClient.
                If myipaddresstext = "" Then
                    myipaddresstext = txtServer.Text
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        Dim csb As New SqlConnectionStringBuilder
        csb.WorkstationID = Windows.Forms.SystemInformation.ComputerName
        csb.PacketSize = 4096
        If rdob1.Checked Then
            '''''''''''''''''''''''''集成验证登录''''''''''''''''''''''
            csb.IntegratedSecurity = True
            '''''''''''''''''''''''''SQL Server 验证'''''''''''''''''''''
        Else
            csb.UserID = txtUser.Text
            csb.Password = txtPort.Text
        End If
        csb.DataSource = myipaddresstext
        csb.PersistSecurityInfo = False
        csb.InitialCatalog = txtDbName.Text
        ' Assigned before the connection is tried, so PubConnString holds the new settings even
        ' when login fails.
        PubConnString = csb.ConnectionString
        Dim PubConn As SqlConnection = Nothing
        Dim PubRow As SqlDataReader = Nothing
        Try
            PubConn = New SqlConnection(PubConnString)
            PubConn.Open()
            ' Only the first row is read; if _AllTables returns no rows, IsDBNull throws and the
            ' catch below reports it.
            Dim PubCmd As SqlCommand = New SqlCommand("SELECT getdate() FROM _AllTables", PubConn)
            PubRow = PubCmd.ExecuteReader(Data.CommandBehavior.SingleRow)
            PubRow.Read()
            If PubRow.IsDBNull(0) Then
                MsgBox("无法获取服务器系统日期！", MsgBoxStyle.Exclamation, "提示")
                PubRow.Close()
                PubConn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim mySNDate As Date
            mySNDate = PubRow(0)
            PubRow.Close()
            PubConn.Close()
            ' Only year, month and day are compared, so clocks several hours apart on the same
            ' calendar day still pass.
            If mySNDate.Year <> Now.Year Or mySNDate.Month <> Now.Month Or mySNDate.Day <> Now.Day Then
                MsgBox("本机系统日期与服务器不一致，请校正本机系统日期！", MsgBoxStyle.Exclamation, "提示")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                '写入数据库文件
                Dim wfile As System.IO.Stream
                Dim enstream As System.IO.StreamWriter
                ' OpenOrCreate creates the ini on the first successful login.
                wfile = System.IO.File.Open(Application.StartupPath + "\jbServerName.ini", IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.None)
                enstream = New System.IO.StreamWriter(wfile)
                enstream.WriteLine(txtServer.Text)
                enstream.WriteLine(txtDbName.Text)
                enstream.Close()
                wfile.Close()

                Dim xml As New XmlDocument
                xml.XmlResolver = Nothing
                ' The relative path resolves against the current directory, not StartupPath.
                xml.Load("XMLWebAddress.xml")
                xml.Item("WebAddress").Item("LoginOk").InnerText = "1"
                xml.Save("XMLWebAddress.xml")
                ' ShowDialog blocks here until frmMain closes; the login form stays hidden
                ' meanwhile.
                Me.Visible = False
                Dim mainfrm As New frmMain
                mainfrm.StatusBar1.Panels(3).Text = "数据库：" & txtDbName.Text
                curDbName = txtDbName.Text
                mainfrm.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        Finally
            ' Runs after the early Close calls too; closing an already closed reader or connection
            ' does nothing.
            If PubRow IsNot Nothing Then PubRow.Close()
            If PubConn IsNot Nothing Then PubConn.Close()

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' Accepts two to four groups of 0–255, separated by dots or commas. For example, "10,0,1"
    ''' matches; "256.1" fails on 256.
    ''' </summary>
    Public Function IsValidIP(ByVal strIn As String) As Boolean
        Return Regex.IsMatch(strIn, "^(((\d{1,2})|(1\d{2})|(2[0-4]\d)|(25[0-5]))(\.|,)){1,3}((\d{1,2})|(1\d{2})|(2[0-4]\d)|(25[0-5]))$")
    End Function
End Class
