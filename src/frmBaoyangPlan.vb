' Builds, reviews, edits and saves one month's machine maintenance plan in Machine_Plan, held in a
' single shared DataSet that is shown through a DataView in the grid. Load gives the table its
' columns, and generate then fills it from every Arc_Machine row according to its cycle of 1, 7 or
' 30 days, using the previous month's plan rows as starting points. History instead refills the
' same table from the database, filtered by finish status. Every handler shares one connection and
' one adapter, so save builds its insert, update and delete commands from whichever SELECT load or
' history last set. isEditStatus and the enabled state of the generate and history buttons track
' unsaved work.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class frmBaoyangPlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the one Machine_Plan table that load, generate, history, the add dialog and save all
    ''' work on.
    ''' </summary>
    Dim usePlanDS As New DataSet
    ''' <summary>
    ''' Its SelectCommand is replaced by load and by history; save derives its write commands from
    ''' the SELECT set last.
    ''' </summary>
    Dim useThisPlanDA As New SqlDataAdapter
    Dim useThisPlanDt As DataTable          '  当前的数据列表
    Dim useThisPlanBmb As BindingManagerBase
    ''' <summary>
    ''' One connection shared by every handler; each handler opens it only when it is closed, and
    ''' most close it again before returning.
    ''' </summary>
    Dim usedIdtCN As New SqlConnection(PubConnString)   '临时连接

    Dim PlanDv As DataView
    ''' <summary>
    ''' Last Sys_RecordNo handed out. Generate seeds it from TableMaxRecord and adds one per new
    ''' row, and the add dialog is started from it so unsaved numbers are not reused.
    ''' </summary>
    Dim tmpRowNumber As Long
    ''' <summary>
    ''' Set after generate, add or delete and cleared only by a successful save; while it is true,
    ''' exit asks before discarding.
    ''' </summary>
    Dim isEditStatus As Boolean = False

    ''' <summary>
    ''' Column layout rows from Stru_Machine_Plan, ordered by FieldID, that SetAllGrdStyleB applies
    ''' to the grid.
    ''' </summary>
    Dim ListStructDt As DataTable

    Private Sub frmPaiBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID")
        ' The month box starts at the current month; every query and generated date also uses the
        ' current year.
        cbxMonth.Text = Today.Month
        Me.Cursor = Cursors.WaitCursor
        ' Fills only rows whose Sys_RecordNo is -100000, which gives the DataTable Machine_Plan's
        ' columns; generate or history fill it later.
        Dim usesql As String = "SELECT * FROM Machine_Plan WHERE Sys_RecordNo=-100000"
        useThisPlanDA.SelectCommand = New SqlCommand(usesql, usedIdtCN)
        useThisPlanDA.Fill(usePlanDS, "Machine_Plan")
        useThisPlanDt = usePlanDS.Tables("Machine_Plan")
        useThisPlanBmb = Me.BindingContext(usePlanDS, "Machine_Plan")
        '  数据窗口dv
        PlanDv = New DataView(usePlanDS.Tables("Machine_Plan"))
        ' The grid may edit and delete but not append; new rows reach the table only through
        ' generate or the add dialog, which write to the DataTable directly.
        PlanDv.AllowDelete = True           '可许删除
        PlanDv.AllowNew = False
        PlanDv.AllowEdit = True
        '  与DataGrid挂起连接
        DataGridView1.DataSource = PlanDv
        '  设置表头
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        ' Setting the index raises comPaixu_SelectedIndexChanged, so the first sort choice is
        ' applied at start.
        comPaixu.SelectedIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPrePai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrePai.Click
        '  检查是不是已有数据
        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If
        ' Generated rows take numbers above the current table maximum, one increment per row.
        tmpRowNumber = TableMaxRecord("Machine_Plan", "Sys_RecordNo")
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim mysql As String
        Dim recordCount As Integer

        Dim machineDa As SqlDataAdapter
        Dim machineDt As New DataTable
        Dim usesql As String
        usesql = "SELECT * FROM Arc_Machine"
        machineDa = New SqlDataAdapter(usesql, usedIdtCN)
        machineDa.Fill(machineDt)
        Dim j As Integer
        '  取所有最后保养日期数据
        Dim findsql As String
        Dim findDa As SqlDataAdapter
        Dim findDt As New DataTable
        findDa = New SqlDataAdapter
        Dim dr As DataRow

        Dim i As Integer
        Dim tmpNowDate As Date
        Dim tmpddr As DataRow
        Dim tmpNextDate As Date
        Dim Fields() As String

        ' Finds the previous month's plan rows as starting points: January looks at December of
        ' last year, other months at month-1 of this year. Descending BillDate puts the latest row
        ' for each item first.
        If cbxMonth.Text = "1" Then
            findsql = "SELECT * FROM Machine_Plan WHERE MONTH(BillDate)=12 AND YEAR(BillDate)=" & Today.Year - 1 & " ORDER BY BillDate DESC"
        Else
            Fields = New String(4) {"SELECT * FROM Machine_Plan WHERE MONTH(BillDate)=", _
                                     CStr(CInt(cbxMonth.Text) - 1), _
                                   " AND YEAR(BillDate)=", _
                                   CStr(Today.Year), _
                                   " ORDER BY BillDate DESC"}
            findsql = String.Concat(Fields)
        End If
        findDa = New SqlDataAdapter(findsql, usedIdtCN)
        findDa.Fill(findDt)

        ' Any existing row for the chosen month aborts generation, so a month is generated at most
        ' once.
        mysql = "SELECT COUNT(*) FROM Machine_Plan WHERE MONTH(BillDate)=" & CInt(cbxMonth.Text) & " AND YEAR(BillDate)=" & Today.Year
        cmd = New SqlCommand(mysql, usedIdtCN)
        reader = cmd.ExecuteReader(CommandBehavior.SingleRow)
        reader.Read()
        If reader.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = reader(0)
        End If
        reader.Close()
        If recordCount <> 0 Then
            MsgBox("已有此月的计划数据，不能重新生成！", MsgBoxStyle.Exclamation, "提示")
            usedIdtCN.Close()
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Clear drops the rows without marking them deleted, so rows loaded by history are not
        ' deleted from the database by a later save.
        useThisPlanDt.Clear()

        ' Cycle 1 gives a row for every day, cycle 7 a row for every weekly date inside the month,
        ' and cycle 30 exactly one row; any other cycle value gives no rows.
        For i = 0 To machineDt.Rows.Count - 1
            '  找出符合周期的计划并生成
            If CInt(machineDt.Rows(i).Item("BaoyangZhouqi")) = 1 Then
                ' The day count comes from MaxDayOfMonth; for example, February 2024 yields 29
                ' rows, and each "yyyy-M-d" string is converted when it is stored in the date
                ' columns.
                For j = 1 To MaxDayOfMonth(Today.Year, cbxMonth.Text)
                    tmpRowNumber = tmpRowNumber + 1
                    dr = useThisPlanDt.NewRow
                    dr.Item("Sys_RecordNo") = tmpRowNumber
                    dr.Item("BillDate") = Today.Year & "-" & cbxMonth.Text & "-" & j
                    dr.Item("MachineName") = machineDt.Rows(i).Item("MachineName")
                    dr.Item("MachineAddress") = machineDt.Rows(i).Item("MachineAddress")
                    dr.Item("MachineJyPerson") = machineDt.Rows(i).Item("MachineJyPerson")
                    dr.Item("BaoyangItem") = machineDt.Rows(i).Item("BaoyangItem")
                    dr.Item("BaoyangNeirong") = machineDt.Rows(i).Item("BaoyangNeirong")
                    dr.Item("BaoyangZhouqi") = machineDt.Rows(i).Item("BaoyangZhouqi")
                    dr.Item("BaoyangGongju") = machineDt.Rows(i).Item("BaoyangGongju")
                    dr.Item("BaoyangShoufa") = machineDt.Rows(i).Item("BaoyangShoufa")
                    dr.Item("BaoyangBiaozhun") = machineDt.Rows(i).Item("BaoyangBiaozhun")
                    dr.Item("IsFinish") = False
                    dr.Item("MachinePerson") = ""
                    dr.Item("ActDate") = Today.Year & "-" & cbxMonth.Text & "-" & j
                    dr.Item("IsChecked") = False
                    dr.Item("CheckPerson") = ""
                    dr.Item("CheckDate") = Today.Year & "-" & cbxMonth.Text & "-" & j
                    dr.Item("BaoyangRenshu") = 0
                    dr.Item("BaoyangJifen") = machineDt.Rows(i).Item("BaoyangJifen")
                    dr.Item("BaoyangKoufen") = 0
                    dr.Item("BaoyangDefen") = 0
                    dr.Item("MachineMemo1") = ""
                    useThisPlanDt.Rows.Add(dr)
                Next
            ElseIf CInt(machineDt.Rows(i).Item("BaoyangZhouqi")) = 7 Then
                '  检查上一月的最后一个7对应的日期
                If cbxMonth.Text = "1" Then
                    ' Default start when the item has no earlier row: six days before the last day
                    ' of the previous month. For March 2024 that is Feb 23, so the weekly steps
                    ' give Mar 1, 8, 15, 22 and 29, and Apr 5 is dropped.
                    tmpNowDate = CStr(Today.Year - 1) & "-12-" & MaxDayOfMonth(Today.Year - 1, 12) - 6
                Else
                    Fields = New String(4) {CStr(Today.Year), _
                                           "-", _
                                           CStr(CInt(cbxMonth.Text) - 1), _
                                           "-", _
                                           CStr(MaxDayOfMonth(Today.Year, CInt(cbxMonth.Text) - 1) - 6)}
                    tmpNowDate = String.Concat(Fields)
                End If
                ' The first row with the same BaoyangItem, which is the latest one, replaces the
                ' default start with its ActDate. Matching uses the item text only, not the
                ' machine name.
                For j = 0 To findDt.Rows.Count - 1
                    '  产生了保养，以此为起点
                    If CStr(findDt.Rows(j).Item("BaoyangItem")) = CStr(machineDt.Rows(i).Item("BaoyangItem")) Then
                        tmpNowDate = findDt.Rows(j).Item("ActDate")
                        Exit For
                    End If
                Next
                ' Nine weekly steps cover 63 days from the start, which reaches past the chosen
                ' month; only dates whose month equals the chosen month become rows.
                For j = 1 To 9
                    tmpNextDate = tmpNowDate.AddDays(7 * j)
                    '  检查是不是当月的
                    If tmpNextDate.Month = CInt(cbxMonth.Text) Then
                        tmpRowNumber = tmpRowNumber + 1
                        tmpddr = useThisPlanDt.NewRow
                        tmpddr.Item("Sys_RecordNo") = tmpRowNumber
                        tmpddr.Item("BillDate") = tmpNextDate
                        tmpddr.Item("MachineName") = machineDt.Rows(i).Item("MachineName")
                        tmpddr.Item("MachineAddress") = machineDt.Rows(i).Item("MachineAddress")
                        tmpddr.Item("MachineJyPerson") = machineDt.Rows(i).Item("MachineJyPerson")
                        tmpddr.Item("BaoyangItem") = machineDt.Rows(i).Item("BaoyangItem")
                        tmpddr.Item("BaoyangNeirong") = machineDt.Rows(i).Item("BaoyangNeirong")
                        tmpddr.Item("BaoyangZhouqi") = machineDt.Rows(i).Item("BaoyangZhouqi")
                        tmpddr.Item("BaoyangGongju") = machineDt.Rows(i).Item("BaoyangGongju")
                        tmpddr.Item("BaoyangShoufa") = machineDt.Rows(i).Item("BaoyangShoufa")
                        tmpddr.Item("BaoyangBiaozhun") = machineDt.Rows(i).Item("BaoyangBiaozhun")
                        tmpddr.Item("IsFinish") = False
                        tmpddr.Item("MachinePerson") = ""
                        tmpddr.Item("ActDate") = tmpNextDate
                        tmpddr.Item("IsChecked") = False
                        tmpddr.Item("CheckPerson") = ""
                        tmpddr.Item("CheckDate") = tmpNextDate
                        tmpddr.Item("BaoyangRenshu") = 0
                        tmpddr.Item("BaoyangJifen") = machineDt.Rows(i).Item("BaoyangJifen")
                        tmpddr.Item("BaoyangKoufen") = 0
                        tmpddr.Item("BaoyangDefen") = 0
                        tmpddr.Item("MachineMemo1") = ""
                        useThisPlanDt.Rows.Add(tmpddr)
                    End If
                Next
            ElseIf CInt(machineDt.Rows(i).Item("BaoyangZhouqi")) = 30 Then
                '  检查上一月的最后一个30对应的日期
                tmpNowDate = CStr(Today.Year) & "-" & cbxMonth.Text & "-1"
                For j = 0 To findDt.Rows.Count - 1
                    '  产生了保养，以此为起点
                    If CStr(findDt.Rows(j).Item("BaoyangItem")) = CStr(machineDt.Rows(i).Item("BaoyangItem")) Then
                        ' With an earlier row the date is its ActDate plus 30 days, for example
                        ' Jan 20 giving Feb 19.
                        tmpNowDate = CDate(findDt.Rows(j).Item("ActDate"))
                        tmpNowDate = tmpNowDate.AddDays(30)
                        Exit For
                    End If
                Next
                ' Keeps the date inside the chosen month: earlier dates become the 1st, later ones
                ' the last day. For example, Jan 31 plus 30 is Mar 2, which becomes Feb 28 when
                ' generating February 2023.
                If tmpNowDate < New Date(Today.Year, CInt(cbxMonth.Text), 1) Then
                    tmpNowDate = New Date(Today.Year, CInt(cbxMonth.Text), 1)
                ElseIf tmpNowDate > New Date(Today.Year, CInt(cbxMonth.Text), MaxDayOfMonth(Today.Year, CInt(cbxMonth.Text))) Then
                    tmpNowDate = New Date(Today.Year, CInt(cbxMonth.Text), MaxDayOfMonth(Today.Year, CInt(cbxMonth.Text)))
                End If
                tmpRowNumber = tmpRowNumber + 1
                tmpddr = useThisPlanDt.NewRow
                tmpddr.Item("Sys_RecordNo") = tmpRowNumber
                tmpddr.Item("BillDate") = tmpNowDate
                tmpddr.Item("MachineName") = machineDt.Rows(i).Item("MachineName")
                tmpddr.Item("MachineAddress") = machineDt.Rows(i).Item("MachineAddress")
                tmpddr.Item("MachineJyPerson") = machineDt.Rows(i).Item("MachineJyPerson")
                tmpddr.Item("BaoyangItem") = machineDt.Rows(i).Item("BaoyangItem")
                tmpddr.Item("BaoyangNeirong") = machineDt.Rows(i).Item("BaoyangNeirong")
                tmpddr.Item("BaoyangZhouqi") = machineDt.Rows(i).Item("BaoyangZhouqi")
                tmpddr.Item("BaoyangGongju") = machineDt.Rows(i).Item("BaoyangGongju")
                tmpddr.Item("BaoyangShoufa") = machineDt.Rows(i).Item("BaoyangShoufa")
                tmpddr.Item("BaoyangBiaozhun") = machineDt.Rows(i).Item("BaoyangBiaozhun")
                tmpddr.Item("IsFinish") = False
                tmpddr.Item("MachinePerson") = ""
                tmpddr.Item("ActDate") = tmpNowDate
                tmpddr.Item("IsChecked") = False
                tmpddr.Item("CheckPerson") = ""
                tmpddr.Item("CheckDate") = tmpNowDate
                tmpddr.Item("BaoyangRenshu") = 0
                tmpddr.Item("BaoyangJifen") = machineDt.Rows(i).Item("BaoyangJifen")
                tmpddr.Item("BaoyangKoufen") = 0
                tmpddr.Item("BaoyangDefen") = 0
                tmpddr.Item("MachineMemo1") = ""
                useThisPlanDt.Rows.Add(tmpddr)
            End If

        Next

        ' Generated rows exist only in memory until saved; disabling generate and history keeps
        ' them from replacing the unsaved rows.
        usedIdtCN.Close()
        btnPrePai.Enabled = False
        btnHistory.Enabled = False
        isEditStatus = True
        StatusBarPanel1.Text = "已生成 " & useThisPlanDt.Rows.Count & " 条项目！"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the column style editor on Stru_Machine_Plan; on OK it reloads the layout and restyles
    ''' the grid.
    ''' </summary>
    Private Sub btnCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaption.Click
        Dim aform As New frmStyle
        Dim Canceled As DialogResult
        aform.struTableName = "Stru_Machine_Plan"
        Canceled = aform.ShowDialog()
        If Canceled = DialogResult.OK Then
            ListStructDt.Clear()
            ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID")
            SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If useThisPlanDt.Rows.Count = 0 Then
            MsgBox("没有明细项目，不能保存！", MsgBoxStyle.Exclamation, "提示")
            Return
        End If
        Dim dr As DialogResult
        dr = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If dr = Windows.Forms.DialogResult.OK Then
            ' Ends the pending edit on the dataset's binding before the changes are sent.
            useThisPlanBmb.EndCurrentEdit()
            If usedIdtCN.State = ConnectionState.Closed Then
                usedIdtCN.Open()
            End If
            ' The command builder reads the adapter's current SelectCommand, either the load query
            ' or the last history query, to build single-table commands for Machine_Plan.
            Dim SqlCB As New SqlCommandBuilder(useThisPlanDA)
            useThisPlanDA.UpdateCommand = SqlCB.GetUpdateCommand()
            useThisPlanDA.DeleteCommand = SqlCB.GetDeleteCommand()
            useThisPlanDA.InsertCommand = SqlCB.GetInsertCommand()
            Dim sqlTrans As SqlTransaction
            ' Inserts, updates and deletes all run in one transaction, so a failure on any row
            ' rolls back all of them.
            sqlTrans = usedIdtCN.BeginTransaction
            useThisPlanDA.UpdateCommand.Transaction = sqlTrans
            useThisPlanDA.DeleteCommand.Transaction = sqlTrans
            useThisPlanDA.InsertCommand.Transaction = sqlTrans
            Try
                ' Row states are kept through Update and accepted only after Commit, so after a
                ' rollback the rows are still Added, Modified or Deleted and can be saved again.
                useThisPlanDA.AcceptChangesDuringUpdate = False
                useThisPlanDA.Update(usePlanDS, "Machine_Plan")
                sqlTrans.Commit()
                usePlanDS.AcceptChanges()
                btnPrePai.Enabled = True
                btnHistory.Enabled = True
                isEditStatus = False
            Catch ex As Exception
                sqlTrans.Rollback()
                MsgBox(ex.Message + "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
            Finally
                ' The connection is closed whether the save committed or rolled back.
                usedIdtCN.Close()
            End Try
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Asks before closing only while there is unsaved work; declining keeps the form open.
        If isEditStatus Then
            Dim dr As DialogResult
            dr = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If dr = Windows.Forms.DialogResult.OK Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
        usedIdtCN.Close()
    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Me.Cursor = Cursors.WaitCursor
        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If
        ' Replaces the table's rows with the query result instead of adding to them.
        useThisPlanDt.Clear()

        Dim usesql As String = "SELECT * FROM Machine_Plan WHERE MONTH(BillDate)=" & CInt(cbxMonth.Text) & _
                " AND YEAR(BillDate)=" & Today.Year
        ' "1<0" is always false, so each checked box adds an OR term. With only chkSts_1 the
        ' filter is "AND (1<0 OR IsFinish=0)", and with neither checked no rows match.
        usesql = usesql + " AND (1<0"
        If chkSts_1.Checked Then
            usesql = usesql + " OR IsFinish=0"
        End If
        If chkSts_2.Checked Then
            usesql = usesql + " OR IsFinish=1"
        End If
        usesql = usesql + ")"
        usesql = usesql + " ORDER BY BillDate"
        ' This SELECT stays on the adapter, and a later save builds its commands from it.
        useThisPlanDA.SelectCommand = New SqlCommand(usesql, usedIdtCN)
        useThisPlanDA.Fill(usePlanDS, "Machine_Plan")
        StatusBarPanel1.Text = "共有 " & useThisPlanDt.Rows.Count & " 条符合条件的记录！"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The dialog's starting number is the larger of the database maximum and tmpRowNumber. For
        ' example, with a maximum of 500 and 40 unsaved generated rows, it starts from 540.
        Dim MaxId As Long = TableMaxRecord("Machine_Plan", "Sys_RecordNo")
        Dim aForm As New frmImMachineForPlan
        Dim a As DialogResult
        aForm.baoyangPlanDt = useThisPlanDt
        If MaxId < tmpRowNumber Then
            aForm.byPlanRowNumber = tmpRowNumber
        Else
            aForm.byPlanRowNumber = MaxId
        End If
        a = aForm.ShowDialog()
        ' Marks the form as edited whatever the dialog returned.
        isEditStatus = True
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Return
        End If
        ' The grid is bound to PlanDv, so the grid row index addresses the same row in the view,
        ' including when the view is sorted.
        Dim i As Integer = DataGridView1.CurrentRow.Index
        ' Only unfinished rows may be deleted. Delete marks rows loaded from the database for a
        ' DELETE on save and removes rows added since the last save outright.
        If CBool(PlanDv.Item(i).Item("IsFinish")) = False Then
            PlanDv.Item(i).Delete()
        Else
            MsgBox("不能删除！", MsgBoxStyle.Exclamation, "提示")
        End If
        isEditStatus = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Undoes every unsaved change: generated or added rows are removed, and edited or deleted
        ' rows get back their original values.
        usePlanDS.RejectChanges()
        btnPrePai.Enabled = True
        btnHistory.Enabled = True
    End Sub

    Private Sub comPaixu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comPaixu.SelectedIndexChanged
        ' Sorting changes only the view's order; the underlying table and what save sends are
        ' unaffected.
        If comPaixu.Text = "无" Then
            PlanDv.Sort = ""
        ElseIf comPaixu.Text = "日期" Then
            PlanDv.Sort = "BillDate"
        ElseIf comPaixu.Text = "设备" Then
            PlanDv.Sort = "MachineName"
        ElseIf comPaixu.Text = "条目" Then
            PlanDv.Sort = "BaoyangItem"
        End If
    End Sub

    ''' <summary>
    ''' Month length for the given year. A month outside 1 to 12 returns 1.
    ''' </summary>
    Private Function MaxDayOfMonth(ByVal work_year As Integer, ByVal work_month As Integer) As Integer
        Dim tmpmd As Integer = 1
        Select Case work_month
            Case 1 : tmpmd = 31
            Case 2
                ' And binds tighter than Or, so this is the Gregorian rule: divisible by 4 but not
                ' by 100, or divisible by 400. For example, 2024 and 2000 give 29, and 1900 gives
                ' 28.
                If ((work_year Mod 100) <> 0) And (work_year Mod 4 = 0) Or (work_year Mod 400 = 0) Then
                    tmpmd = 29
                Else
                    tmpmd = 28
                End If
            Case 3 : tmpmd = 31
            Case 4 : tmpmd = 30
            Case 5 : tmpmd = 31
            Case 6 : tmpmd = 30
            Case 7 : tmpmd = 31
            Case 8 : tmpmd = 31
            Case 9 : tmpmd = 30
            Case 10 : tmpmd = 31
            Case 11 : tmpmd = 30
            Case 12 : tmpmd = 31
        End Select
        Return tmpmd
    End Function

    Private Sub cbxMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMonth.SelectedIndexChanged
        StatusBarPanel1.Text = ""
        ' Clearing the DataSet drops generated or loaded rows without marking deletions, so
        ' switching months starts from an empty grid.
        usePlanDS.Clear()
    End Sub

End Class
