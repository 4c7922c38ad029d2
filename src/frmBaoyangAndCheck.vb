' Loads maintenance plan rows from Machine_Plan for one month of the current year into a shared
' DataSet, shows them through a sortable DataView, and lets permitted users record a maintenance
' pass or a check on the selected row. Load creates the empty table and styles the grid from
' Stru_Machine_Plan. btnHistory_Click refills the rows using the month and status filters. The
' maintenance and check buttons edit the current view row and then call the parameterless
' btnSave_Click, which writes all pending edits in one transaction. All steps share one
' connection, adapter and DataSet, and changing the month empties the DataSet until the next
' query.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Public Class frmBaoyangAndCheck
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both flags start False, and the action buttons refuse to work unless they are set to True
    ''' before use; manual saving also depends on checkPermit.
    ''' </summary>
    Public baoyangPermit As Boolean = False
    Public checkPermit As Boolean = False
#Region " Windows 窗体设计器生成的代码 "

#End Region



    ''' <summary>
    ''' Each query replaces the adapter's SelectCommand, and btnSave_Click builds its update
    ''' commands from whichever select is current.
    ''' </summary>
    Dim usePlanDS As New DataSet, useThisPlanDA As New SqlDataAdapter
    Dim useThisPlanDt As DataTable
    Dim useThisPlanBmb As BindingManagerBase


    Dim ListStructDt As DataTable
    Dim PlanDv As DataView
    Dim usedIdtCN As New SqlConnection(PubConnString)


    Private Sub frmPaiBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "设备保养/检查"
        cbxMonth.Text = Today.Month
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID")
        Me.Cursor = Cursors.WaitCursor
        ' Fill creates the Machine_Plan table with its columns, and the -100000 record number
        ' filter keeps rows out unless one carries that number, so the grid can be styled before
        ' any real query.
        Dim curSqlstr As String = "SELECT * FROM Machine_Plan WHERE Sys_RecordNo=-100000"
        useThisPlanDA.SelectCommand = New SqlClient.SqlCommand(curSqlstr, usedIdtCN)
        useThisPlanDA.Fill(usePlanDS, "Machine_Plan")
        useThisPlanDt = usePlanDS.Tables("Machine_Plan")
        useThisPlanBmb = Me.BindingContext(usePlanDS, "Machine_Plan")

        ' The grid is bound to this view, so a grid row index is also a position in PlanDv,
        ' including after sorting.
        PlanDv = New DataView(usePlanDS.Tables("Machine_Plan"))
        PlanDv.AllowDelete = True : PlanDv.AllowNew = False : PlanDv.AllowEdit = True
        DataGridView1.DataSource = PlanDv
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)

        comPaixu.SelectedIndex = 0

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaption.Click
        Dim struForm As New frmStyle
        struForm.struTableName = "Stru_Machine_Plan"
        Dim dgr As DialogResult = struForm.ShowDialog()
        If dgr = Windows.Forms.DialogResult.OK Then
            ' The old structure rows are cleared before the table is re-read, so the grid is
            ' restyled with the edited captions.
            ListStructDt.Clear()
            ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID")
            SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        End If

    End Sub

    Private Sub btnSave_Click()
        ' Pushes any unfinished cell edit into the row so that Update sees it.
        useThisPlanBmb.EndCurrentEdit()

        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If

        ' The builder derives its commands from the current SelectCommand, which needs a key
        ' column in Machine_Plan for the update and delete commands.
        Dim usedCmdBuilder As New SqlCommandBuilder(useThisPlanDA)
        useThisPlanDA.UpdateCommand = usedCmdBuilder.GetUpdateCommand()
        useThisPlanDA.DeleteCommand = usedCmdBuilder.GetDeleteCommand()
        useThisPlanDA.InsertCommand = usedCmdBuilder.GetInsertCommand()

        ' All three commands join this transaction, so the whole batch either commits or rolls
        ' back together.
        Dim usedTrans As SqlTransaction = usedIdtCN.BeginTransaction()
        useThisPlanDA.UpdateCommand.Transaction = usedTrans
        useThisPlanDA.DeleteCommand.Transaction = usedTrans
        useThisPlanDA.InsertCommand.Transaction = usedTrans
        Try
            ' Rows keep their modified state during Update and are accepted only after Commit
            ' succeeds, so a rollback leaves the edits pending for another try.
            useThisPlanDA.AcceptChangesDuringUpdate = False
            useThisPlanDA.Update(usePlanDS, "Machine_Plan")

            usedTrans.Commit()
            useThisPlanDt.AcceptChanges()

            Me.btnHistory.Enabled = True
        Catch exp As Exception
            usedTrans.Rollback()
            MsgBox(exp.Message & "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
        Finally
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        usedIdtCN.Close()
        Me.Close()
    End Sub

    Private Sub frmBaoyangAndCheck_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        usedIdtCN.Dispose()
    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Me.Cursor = Cursors.WaitCursor
        ' The connection stays open after this call and is closed by btnExit_Click.
        If usedIdtCN.State = ConnectionState.Closed Then usedIdtCN.Open()
        ' Clearing first stops Fill from adding the new rows to those of the previous query.
        useThisPlanDt.Clear()
        Dim sqlstr As String = ""
        ' Only the month is a parameter, and the year is always today's. For example, month "3" in
        ' the current year returns March rows of that year.
        sqlstr = "SELECT * FROM Machine_Plan WHERE MONTH(BillDate)=@BillMonth AND YEAR(BillDate)=" & Today.Year
        ' The false seed "1<0" lets each ticked box OR in one value. With neither box ticked the
        ' group stays false and no rows return; with only chkSts_1 ticked it becomes (1<0 OR
        ' IsFinish=0).
        sqlstr &= " AND (1<0"
        If chkSts_1.Checked Then
            sqlstr &= " OR IsFinish=0"
        End If
        If chkSts_2.Checked Then
            sqlstr &= " OR IsFinish=1"
        End If

        sqlstr &= ")"
        sqlstr &= " AND (1<0"
        If chk_Ck1.Checked Then
            sqlstr &= " OR IsChecked=0"
        End If
        If chk_CK2.Checked Then
            sqlstr &= " OR IsChecked=1"
        End If

        sqlstr &= ")"
        sqlstr &= " ORDER BY BillDate"
        useThisPlanDA.SelectCommand = New SqlCommand(sqlstr, usedIdtCN)
        ' The month is passed as combo text and compared with MONTH(BillDate) on the server.
        useThisPlanDA.SelectCommand.Parameters.AddWithValue("@BillMonth", cbxMonth.Text)
        useThisPlanDA.Fill(usePlanDS, "Machine_Plan")
        Me.StatusBarPanel1.Text = "共有 " & useThisPlanDt.Rows.Count & " 条符合条件的记录！"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub comPaixu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comPaixu.SelectedIndexChanged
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

    Private Sub btnBaoyang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaoyang.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            If baoyangPermit = False Then MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示") : Exit Sub
            ' This index is used as a PlanDv position, which holds because the grid shows PlanDv
            ' directly.
            Dim cri As Integer = DataGridView1.CurrentRow.Index
            If PlanDv.Item(cri)("IsChecked") Then
                MsgBox("该项已通过检查，不能继续进行保养！", MsgBoxStyle.Exclamation, "提示")
            ElseIf ("," & MayBeNullToString(PlanDv.Item(cri)("MachinePerson")) & ",").IndexOf("," & CurrentUserName & ",") <> -1 Then
                MsgBox("您已对该项进行过保养！", MsgBoxStyle.Exclamation, "提示")
            ElseIf CDate(PlanDv.Item(cri)("BillDate")).AddDays(PlanDv.Item(cri)("BaoyangZhouqi")) <= Today() Then
                MsgBox("该条目已过期，不能继续进行保养！", MsgBoxStyle.Exclamation, "提示")
            ElseIf CDate(PlanDv.Item(cri)("BillDate")) > Today() Then
                MsgBox("还未到计划日期，不能进行保养！", MsgBoxStyle.Exclamation, "提示")
            Else
                Dim result As Integer = MessageBox.Show("确实进行吗？", "询问", _
                  MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                  MessageBoxDefaultButton.Button1)

                If result = DialogResult.OK Then
                    PlanDv.Item(cri)("IsFinish") = True
                    PlanDv.Item(cri)("MachinePerson") = MayBeNullToString(PlanDv.Item(cri)("MachinePerson")) & "," & CurrentUserName
                    PlanDv.Item(cri)("ActDate") = Today()
                    ' BaoyangRenshu counts the people who have done maintenance and later divides
                    ' the score in btnCheck_Click.
                    PlanDv.Item(cri)("BaoyangRenshu") = CInt(PlanDv.Item(cri)("BaoyangRenshu")) + 1

                    Me.btnSave_Click()
                End If
            End If


        End If
    End Sub


    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            If checkPermit = False Then MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示") : Exit Sub
            Dim cri As Integer = DataGridView1.CurrentRow.Index
            ' A check is only allowed after at least one maintenance pass has set IsFinish.
            If PlanDv.Item(cri)("IsFinish") Then
                Dim result As Integer = MessageBox.Show("确实进行吗？", "询问", _
                  MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                  MessageBoxDefaultButton.Button1)

                If result = DialogResult.OK Then
                    PlanDv.Item(cri)("IsChecked") = True
                    PlanDv.Item(cri)("CheckPerson") = CurrentUserName
                    PlanDv.Item(cri)("CheckDate") = Today()
                    ' The score is (BaoyangJifen - BaoyangKoufen) / BaoyangRenshu, so 10 minus 2
                    ' over 2 people gives 4. A count of zero skips the division and leaves the
                    ' score as it was.
                    If MayBeNullToDbl(PlanDv.Item(cri)("BaoyangRenshu")) <> 0 Then
                        PlanDv.Item(cri)("BaoyangDefen") = (CDbl(PlanDv.Item(cri)("BaoyangJifen")) - CDbl(PlanDv.Item(cri)("BaoyangKoufen"))) / CDbl(PlanDv.Item(cri)("BaoyangRenshu"))
                    End If
                    Me.btnSave_Click()
                End If
            Else
                MsgBox("该项还未进行过保养！", MsgBoxStyle.Exclamation, "提示")
            End If


        End If
    End Sub

    Private Sub btnSave_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Manual saving requires the check permission, even for rows edited directly in the grid.
        If checkPermit = False Then MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示") : Exit Sub
        Me.btnSave_Click()
    End Sub

    Private Sub cbxMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMonth.SelectedIndexChanged
        Me.StatusBarPanel1.Text = ""
        ' The grid empties after a month change until btnHistory_Click runs the query again.
        usePlanDS.Clear()
    End Sub
End Class
