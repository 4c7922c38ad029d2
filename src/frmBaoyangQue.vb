Imports System.Data.SqlClient

''' <summary>
''' 设备保养记录查询: the Machine_Plan records planned between two dates, of a machine and an item
''' (all when blank), by their maintenance and check states, laid out by Stru_Machine_Plan, with
''' print and Excel. Read-only: frmBaoyangPlan and frmBaoyangAndCheck write the records.
''' </summary>
Public Class frmBaoyangQue
    Private PlanDt As New DataTable
    Private ListStructDt As DataTable
    Private rptPrnClass As New PrnArcClassB

    Private Sub frmBaoyangQue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID")
        DTPfrom.Value = New Date(Today.Year, Today.Month, 1)
        DTPto.Value = DTPfrom.Value.AddMonths(1).AddDays(-1)
        FillCombox(False, ComMachine, "SELECT MachineName FROM Arc_MachineTop ORDER BY MachineTopID,MachineName")
        FillCombox(False, ComItem, "SELECT BaoyangItem FROM Arc_Machine ORDER BY MachineName,BaoyangItem")
        refPlanList()
        DataGridView1.DataSource = PlanDt
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
    End Sub

    Private Sub refPlanList()
        Dim sql As String = "SELECT * FROM Machine_Plan WHERE BillDate>=@DateFrom AND BillDate<@DateTo"
        If Trim(ComMachine.Text) <> "" Then sql &= " AND MachineName=@MachineName"
        If Trim(ComItem.Text) <> "" Then sql &= " AND BaoyangItem=@BaoyangItem"
        ' As in frmBaoyangAndCheck: 1<0 seeds each OR group, so a group with no box ticked lists nothing.
        sql &= " AND (1<0"
        If chkSts_1.Checked Then sql &= " OR IsFinish=0"
        If chkSts_2.Checked Then sql &= " OR IsFinish=1"
        sql &= ") AND (1<0"
        If chk_Ck1.Checked Then sql &= " OR IsChecked=0"
        If chk_CK2.Checked Then sql &= " OR IsChecked=1"
        sql &= ") ORDER BY BillDate,MachineName,BaoyangItem"
        Dim da As New SqlDataAdapter(sql, PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        If Trim(ComMachine.Text) <> "" Then da.SelectCommand.Parameters.AddWithValue("@MachineName", Trim(ComMachine.Text))
        If Trim(ComItem.Text) <> "" Then da.SelectCommand.Parameters.AddWithValue("@BaoyangItem", Trim(ComItem.Text))
        PlanDt.Clear()
        da.Fill(PlanDt)
        StatusBarPanel1.Text = "共有 " & PlanDt.Rows.Count & " 条符合条件的记录！"
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "List"
                refPlanList()
            Case "Caption"
                EditGridLayout("Stru_Machine_Plan", "FieldID", DataGridView1, ListStructDt)
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Prints the records (or shows their preview), the count after the last row.</summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        PrintRpt(rptPrnClass, DataGridView1, Me.Text, "查询范围：" & IIf(Trim(ComMachine.Text) = "", "所有设备", Trim(ComMachine.Text)) & " " & Trim(ComItem.Text),
                 "计划日期：" & DTPfrom.Text & " 至 " & DTPto.Text, sender Is mnuPrintView, StatusBarPanel1.Text)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
