' Main window of the ERP client. At load it reads shared settings from the _sysShezhi table into
' shared variables, shows the login dialog, then fills the title bar and status bar. Toolbar
' picture clicks choose which content panel is visible by moving the other panels off-screen. Most
' menu and link handlers check a permission code for CurrentUserName through Module5.havePermit
' before opening a dialog, which is set up with a caption and a table name. The exit paths ask for
' confirmation and then end the process.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the shared settings from _sysShezhi by row position, not by key. Row 0 is the unit
    ''' name, rows 1–6 are more text fields, and rows 7–14 are flags or numbers. Adding, removing or
    ''' reordering rows in that table moves every later value to a different variable.
    ''' </summary>
    Private Sub GetPubVar()
        Dim PubConnection As New SqlConnection(PubConnString)
        ' Open sits outside the Try, so a connection failure goes straight to the caller without
        ' reaching Finally. frmMain_Load's inner Catch handles it.
        PubConnection.Open()
        Try

        ' ORDER BY xtID is what makes the row positions below stable. Without it, the server's row
        ' order would decide which setting lands in which variable.
        Dim pubsql As String = "SELECT * FROM _sysShezhi ORDER BY xtID"
        Dim SetDateAdapter As SqlDataAdapter
        Dim SetDataTable As New DataTable
        SetDateAdapter = New SqlDataAdapter
        SetDateAdapter.SelectCommand = New SqlCommand(pubsql, PubConnection)
        ' The connection is already open, so Fill leaves it open after reading. The Finally block
        ' closes it.
        SetDateAdapter.Fill(SetDataTable)

        ' Rows 0 to 13 must exist. With fewer rows, the indexer throws partway through, so earlier
        ' variables are already updated and later ones keep their old values, and the exception
        ' goes to frmMain_Load.
        pDanweiName = MayBeNullToString(SetDataTable.Rows(0)("xtValueStr"))
        pDanweiAddress = MayBeNullToString(SetDataTable.Rows(1)("xtValueStr"))
        pDanweiPhone = MayBeNullToString(SetDataTable.Rows(2)("xtValueStr"))
        pDanweiFax = MayBeNullToString(SetDataTable.Rows(3)("xtValueStr"))
        pDanweiTaxNumber = MayBeNullToString(SetDataTable.Rows(4)("xtValueStr"))
        pDanweiBank = MayBeNullToString(SetDataTable.Rows(5)("xtValueStr"))
        pDanweiCA = MayBeNullToString(SetDataTable.Rows(6)("xtValueStr"))
        ' Each setting is read from the column that matches its type: xtValueStr for text,
        ' xtValueBool for flags and xtValueNum for numbers.
        SelfCountMethod = MayBeNullToBoll(SetDataTable.Rows(7)("xtValueBool"))
        ' CInt on a Double rounds to the nearest integer, with ties going to the even value. So
        ' 2.5 becomes 2 and 3.5 becomes 4.
        ListIdtNumberScope = CInt(MayBeNullToDbl(SetDataTable.Rows(8)("xtValueNum")))
        checkClientCre = MayBeNullToBoll(SetDataTable.Rows(9)("xtValueBool"))
        ' If the helper returns a VB Boolean, True converts to -1 under Option Strict Off. That
        ' makes kchxFangshi 0 for True and 1 for False. A numeric 0/1 result would give 1 or 2
        ' instead.
        kchxFangshi = 1 + MayBeNullToBoll(SetDataTable.Rows(10)("xtValueBool"))
        ysJsFangshi = 1 + MayBeNullToBoll(SetDataTable.Rows(11)("xtValueBool"))
        cliInfoAutoTogd = MayBeNullToBoll(SetDataTable.Rows(12)("xtValueBool"))
        allowPYhItem = MayBeNullToBoll(SetDataTable.Rows(13)("xtValueBool"))

        ' Row 14 is read inside its own Try, so a table with only rows 0–13 still loads. The
        ' exception is swallowed and managerPaperPP keeps its previous value.
        Try
            managerPaperPP = MayBeNullToBoll(SetDataTable.Rows(14)("xtValueBool"))
        Catch r As Exception

        End Try

        Finally
            ' Runs whether or not reading succeeded, so the connection is closed before any
            ' exception leaves this method.
            PubConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the integrity checks, then loads settings, then asks for login, then fills the title
    ''' and status bar. A failure in settings or login only opens the system-settings dialog. A
    ''' failure in the display steps ends the process.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The literal is set before GetPubVar. If GetPubVar reaches row 0, it replaces this value
        ' with the stored unit name, and that stored name is what the title bar then shows.
        pDanweiName = "长沙景邦软件科技有限公司"
        ' IndexOf returns -1 when the substring is absent. Environment.Exit ends the process at
        ' once, with no further form events or login.
        If pDanweiName.IndexOf("taltavio") = -1 Then  '如果删除了字符串，则强行退出程序
            Environment.Exit(0)
        End If
        ' Length counts UTF-16 characters, so each Chinese character in the literal counts as one.
        If pDanweiName.Length <> 12 Then  '如果长度不是12，则强行退出程序
            Environment.Exit(0)
        End If
        ' There are two levels of handling. The inner Catch lets the window keep loading after a
        ' settings or login failure. The outer Catch covers the title and status-bar code that
        ' follows.
        Try
            Try
                ' ''===================初始化系统变量========================

                GetPubVar()

                '======================登录提示===============================
                Dim frmuserlogin_Dialog As New frmUserLogin

                ' ShowDialog blocks until the login form closes, so the status bar below shows
                ' whatever CurrentUserName holds after the dialog.
                frmuserlogin_Dialog.ShowDialog()

                ' Only OK clears firstLogin. On any other result, loading still continues here;
                ' this handler does not exit.
                If frmuserlogin_Dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                    firstLogin = False
                End If
            Catch ee As Exception
                ' Reached when GetPubVar or the login dialog throws. The settings dialog's result
                ' is not used afterwards, and loading goes on with whatever values were set before
                ' the failure.
                MsgBox("当前帐套已损坏，请重新设置帐套路径！", MsgBoxStyle.Exclamation, "警告")
                Dim frmsysset_Dialog As New frmSysSet
                Dim result As DialogResult = frmsysset_Dialog.ShowDialog()
            End Try

            '=============================================================

            Text = pDanweiName & "—JPE3印刷ERP系统（系统开发：长沙景邦科技）"

            ' StatusBar1 must have at least three panels. A missing index throws, which the outer
            ' Catch turns into an error message and process exit.
            StatusBar1.Panels(0).Text = "欢迎进入JPE3印刷ERP系统！"
            ' LongDate formatting follows the current culture's long date pattern.
            StatusBar1.Panels(1).Text = FormatDateTime(Today, DateFormat.LongDate)
            StatusBar1.Panels(2).Text = "当前操作员：" & CurrentUserName
        Catch ex As Exception
            MsgBox("发生错误！", MsgBoxStyle.Exclamation, "提示")
            Environment.Exit(0)
        End Try

    End Sub


    ''' <summary>
    ''' Shows panel PaLb1 and parks the others at x = -20000, which moves them off-screen without
    ''' changing Visible. The shown panel's position is scaled from a 1024×768 design. For example,
    ''' with xPingMu = 1280 and yPingMu = 1024, the point is 228·1280/1024 = 285 and 122·1024/768 ≈
    ''' 162.67, which CInt rounds to 163. Each handler must list every other panel, so a new panel
    ''' needs a hide line in all of them.
    ''' </summary>
    Private Sub LabTool1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool1.Click
        PaLb2.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        ' Only this line differs between handlers. It names the panel that belongs to the clicked
        ' toolbar picture.
        PaLb1.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        ' PlLiucheng is moved away on every toolbar click, so choosing any tool replaces it with
        ' the selected panel.
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern as the PictTool1 handler, but PaLb2 is the panel brought into view.
    ''' </summary>
    Private Sub LabTool2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool2.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern, showing PaLb3.
    ''' </summary>
    Private Sub LabTool3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool3.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern, showing PaLb4.
    ''' </summary>
    Private Sub LabTool4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool4.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern, showing PaLb5.
    ''' </summary>
    Private Sub LabTool5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool5.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern, showing PaLb6.
    ''' </summary>
    Private Sub LabTool6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool6.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' Same pattern, showing PaLb8.
    ''' </summary>
    Private Sub LabTool8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool8.Click
        PaLb1.Location = New Point(-20000, 0)
        PaLb2.Location = New Point(-20000, 0)
        PaLb3.Location = New Point(-20000, 0)
        PaLb4.Location = New Point(-20000, 0)
        PaLb5.Location = New Point(-20000, 0)
        PaLb6.Location = New Point(-20000, 0)
        PaLb8.Location = New Point(CInt(228 * xPingMu / 1024), CInt(122 * yPingMu / 768))
        PlLiucheng.Location = New Point(-20000, 0)
    End Sub

    ''' <summary>
    ''' The MessageBox result converts to Integer, and vbOK has the same value as DialogResult.OK.
    ''' On OK, Environment.Exit ends the process directly, so frmMain_Closing's prompt does not
    ''' appear a second time.
    ''' </summary>
    Private Sub PictTool9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictTool9.Click
        Dim Result1 As Integer = MessageBox.Show("确定退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Result1 = vbOK Then Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Asks again whenever the window is closed normally. OK ends the process outright, and Cancel
    ''' sets e.Cancel so the window stays open.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Result1 As Integer = MessageBox.Show("确定退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Result1 = vbOK Then
            Environment.Exit(0)
        Else
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Permission pattern used by most handlers below. The code ("P01" here) and the current user
    ''' name go to Module5.havePermit, and a False result returns before the cursor or any dialog
    ''' changes. This handler also serves the LinkLc2 link.
    ''' </summary>
    Private Sub MsMenuI51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI51.Click, LinkLc2.Click
        Dim havePermit As Boolean = Module5.havePermit("P01", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        ' The wait cursor stays on while the modal dialog is open, because ShowDialog returns only
        ' when it closes. The cursor is then reset.
        Cursor = Cursors.WaitCursor
        Dim frmuser_Dialog As New frmUsers
        frmuser_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' No permission check, so any logged-in user can open the password dialog.
    ''' </summary>
    Private Sub MsMenuI52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI52.Click
        Cursor = Cursors.WaitCursor
        Dim frmpassword_Dialog As New frmPassWord
        frmpassword_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses code P18, the same code that guards the system-settings dialog.
    ''' </summary>
    Private Sub MsMenuI55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI55.Click
        Dim havePermit As Boolean = Module5.havePermit("P18", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmidtinfo_Dialog As New frmIdtInfo
        frmidtinfo_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs P01 and two OK answers before calIniClearAll(Me) runs. The wait cursor is set even
    ''' when the second answer is Cancel, then reset in either case.
    ''' </summary>
    Private Sub MsMenuI54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI54.Click
        Dim havePermit As Boolean = Module5.havePermit("P01", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim Result1 As Integer = MessageBox.Show("此操作将清理所有业务数据，一经清理便不能恢复，确实进行吗？" & vbCr & "下面还需您再确认一次。", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Result1 = vbOK Then
            Dim Result2 As Integer = MessageBox.Show("请退出所有其他客户端，并且此操作可能需要几分钟，确实进行吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Cursor = Cursors.WaitCursor
            If Result2 = vbOK Then
                calIniClearAll(Me)
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same P01 check and two confirmations as the handler above, but the work is done by
    ''' DelAlltableDate.
    ''' </summary>
    Private Sub MsMenuI56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI56.Click
        Dim havePermit As Boolean = Module5.havePermit("P01", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If

        Dim Result1 As Integer = MessageBox.Show("您将清理所有业务数据，一经清理便不能恢复，确实进行吗？" & vbCr & "下面还需您再确认一次。", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Result1 = vbOK Then
            Dim Result2 As Integer = MessageBox.Show("确实进行吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Cursor = Cursors.WaitCursor
            If Result2 = vbOK Then
                DelAlltableDate()
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' P17 guards this dialog and the process, price and spec settings below.
    ''' </summary>
    Private Sub MsMenuI57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI57.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmotherset_Dialog As New frmOtherSet
        frmotherset_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the same frmSysSet dialog that frmMain_Load shows after a settings or login failure.
    ''' </summary>
    Private Sub MsMenuI58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI58.Click
        Dim havePermit As Boolean = Module5.havePermit("P18", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formset1 As New frmSysSet
        formset1.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' frmClientManage serves three lists: sales clients, suppliers and outsourcing units. Only the
    ''' caption and tableArcOrIniName differ, and both are set before ShowDialog. This handler also
    ''' serves the LinkLc3 link.
    ''' </summary>
    Private Sub MsMenuI411_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI411.Click, LinkLc3.Click
        Dim havePermit As Boolean = Module5.havePermit("P12", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmclient_Dialog As New frmClientManage
        frmclient_Dialog.Text = "销售客户管理"
        frmclient_Dialog.tableArcOrIniName = "Arc_Client_Sale"
        frmclient_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Supplier list, guarded by P13 and also triggered by LinkLc4.
    ''' </summary>
    Private Sub MsMenuI412_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI412.Click, LinkLc4.Click
        Dim havePermit As Boolean = Module5.havePermit("P13", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmclient_Dialog As New frmClientManage
        frmclient_Dialog.Text = "供应商管理"
        frmclient_Dialog.tableArcOrIniName = "Arc_Client_Buy"
        frmclient_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Outsourcing-unit list, guarded by P14 and also triggered by LinkLc5.
    ''' </summary>
    Private Sub MsMenuI413_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI413.Click, LinkLc5.Click
        Dim havePermit As Boolean = Module5.havePermit("P14", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmclient_Dialog As New frmClientManage
        frmclient_Dialog.Text = "外加工单位管理"
        frmclient_Dialog.tableArcOrIniName = "Arc_Client_Other"
        frmclient_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' frmBaseArcList is reused for several base lists, chosen by BaseArcName. This one is
    ''' employees, guarded by P11 and also triggered by LinkLc1.
    ''' </summary>
    Private Sub MsMenuI43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI43.Click, LinkLc1.Click
        Dim havePermit As Boolean = Module5.havePermit("P11", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmbase_Dialog As New frmBaseArcList
        frmbase_Dialog.Text = "员工设置"
        frmbase_Dialog.BaseArcName = "Arc_Employee_All"
        frmbase_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Equipment records and maintenance items both use P16 and differ only in BaseArcName.
    ''' </summary>
    Private Sub MsMenuI471_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI471.Click
        Dim havePermit As Boolean = Module5.havePermit("P16", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmbase_Dialog As New frmBaseArcList
        frmbase_Dialog.Text = "设备档案设置"
        frmbase_Dialog.BaseArcName = "Arc_MachineTop"
        frmbase_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub MsMenuI472_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI472.Click
        Dim havePermit As Boolean = Module5.havePermit("P16", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmbase_Dialog As New frmBaseArcList
        frmbase_Dialog.Text = "保养条目设置"
        frmbase_Dialog.BaseArcName = "Arc_Machine"
        frmbase_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Branch settings use P12, the same code as the sales-client list.
    ''' </summary>
    Private Sub MsMenuI48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI48.Click
        Dim havePermit As Boolean = Module5.havePermit("P12", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmbase_Dialog As New frmBaseArcList
        frmbase_Dialog.Text = "分支机构设置"
        frmbase_Dialog.BaseArcName = "Arc_CliChild"
        frmbase_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Material records dialog, guarded by P15 and also triggered by LinkLc6. It needs no table
    ''' name.
    ''' </summary>
    Private Sub MsMenuI442_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI442.Click, LinkLc6.Click
        Dim havePermit As Boolean = Module5.havePermit("P15", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmgoodsarclist_dialog As New frmGoodsArcList()
        frmgoodsarclist_dialog.Text = "材料档案设置"
        frmgoodsarclist_dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Wired only to LnkLbl5_b2 despite the method name. Show is modeless, so the cursor resets
    ''' right away, the handler returns while the form stays open, and repeated clicks open separate
    ''' instances.
    ''' </summary>
    Private Sub MsMenuI444_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_b2.Click
        Dim havePermit As Boolean = Module5.havePermit("P611", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmCheckSelfKc_dialog As New frmCheckSelfKc()
        frmCheckSelfKc_dialog.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' frmProcessArcSet gets a process table and a kind table. Each stage (pre-press, printing,
    ''' post-press) passes its own pair.
    ''' </summary>
    Private Sub MsMenuI452_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI452.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formptarclist1 As New frmProcessArcSet
        formptarclist1.ProcessTableName = "YinQian_Process"
        formptarclist1.ProcessKindtableName = "YinQian_Kind"
        formptarclist1.Text = "印前工序/工艺设置"
        formptarclist1.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Printing stage: YinShua_Process with YinShua_Kind.
    ''' </summary>
    Private Sub MsMenuI454_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI454.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formptarclist1 As New frmProcessArcSet
        formptarclist1.ProcessTableName = "YinShua_Process"
        formptarclist1.ProcessKindtableName = "YinShua_Kind"
        formptarclist1.Text = "印刷工价设置"
        formptarclist1.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Post-press stage: YinHou_Process with YinHou_Kind.
    ''' </summary>
    Private Sub MsMenuI456_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI456.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formptarclist1 As New frmProcessArcSet
        formptarclist1.ProcessTableName = "YinHou_Process"
        formptarclist1.ProcessKindtableName = "YinHou_Kind"
        formptarclist1.Text = "印后工序/工艺设置"
        formptarclist1.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' frmZhuangDingSet takes a single table name, ZhuangDing_Process.
    ''' </summary>
    Private Sub MsMenuI457_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI457.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frmzhuangdingset_Dialog As New frmZhuangDingSet
        frmzhuangdingset_Dialog.tableProcessKindName = "ZhuangDing_Process"
        frmzhuangdingset_Dialog.Text = "装订工价设置"
        frmzhuangdingset_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Printed-item size settings, with the table chosen through tableArcOrIniName.
    ''' </summary>
    Private Sub MsMenuI4581_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI4581.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formyjverset_Dialog As New frmYjVerSet
        formyjverset_Dialog.Text = "印件规格尺寸设置"
        formyjverset_Dialog.tableArcOrIniName = "YinJian_Version"
        formyjverset_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same P17 guard; frmZhiDu is opened without any table or caption setup.
    ''' </summary>
    Private Sub MsMenuI4583_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI4583.Click
        Dim havePermit As Boolean = Module5.havePermit("P17", CurrentUserName)
        If Not havePermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim formzhidu_Dialog As New frmZhiDu
        formzhidu_Dialog.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ends the process at once, with neither the confirmation prompt nor a permission check.
    ''' </summary>
    Private Sub MsMenuI61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Lets a different user log in without restarting. Only an OK result refreshes the operator
    ''' panel, and firstLogin is left as it is.
    ''' </summary>
    Private Sub MsMenuI62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI62.Click
        Dim frmuserlogin_Dialog As New frmUserLogin
        frmuserlogin_Dialog.ShowDialog()
        If frmuserlogin_Dialog.DialogResult = Windows.Forms.DialogResult.OK Then
            StatusBar1.Panels(2).Text = "当前操作员：" & CurrentUserName
        End If
    End Sub

End Class
