''' <summary>
''' Adds maintenance items to the plan being edited in frmBaoyangPlan: the ticked items of the
''' chosen machine (from the maintenance-item archive) become plan rows for the chosen date, shaped
''' as the month's generated rows are. Saving is left to frmBaoyangPlan.
''' </summary>
Public Class frmImMachineForPlan
    Public baoyangPlanDt As DataTable
    Public byPlanRowNumber As Long
    Private lineDt As DataTable

    Private Sub frmImMachineForPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPdate.Value = Today
        FillSourceList(DataGridView2, "SELECT MachineName,MachineTopID FROM Arc_MachineTop ORDER BY MachineTopID,MachineName", "设备名称", "设备类别")
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        lineDt = FillImportRows(DataGridView1, "SELECT MachineName,MachineAddress,MachineJyPerson,BaoyangItem,BaoyangNeirong,BaoyangZhouqi,BaoyangGongju," _
            & "BaoyangShoufa,BaoyangBiaozhun,BaoyangJifen FROM Arc_Machine WHERE MachineName=@Key ORDER BY BaoyangItem", _
            CStr(DataGridView2.CurrentRow.Cells(0).Value), baoyangPlanDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        ' The caller hands over the same base on every Add, so numbering also goes past the rows
        ' that earlier Adds put in the table.
        Dim maxNo As Object = baoyangPlanDt.Compute("max(Sys_RecordNo)", "")
        If Not IsDBNull(maxNo) AndAlso CLng(maxNo) > byPlanRowNumber Then byPlanRowNumber = CLng(maxNo)
        Dim added As Integer = AddSelectedRows(lineDt, baoyangPlanDt)
        For i As Integer = baoyangPlanDt.Rows.Count - added To baoyangPlanDt.Rows.Count - 1
            byPlanRowNumber = byPlanRowNumber + 1
            baoyangPlanDt.Rows(i)("Sys_RecordNo") = byPlanRowNumber
            baoyangPlanDt.Rows(i)("BillDate") = DTPdate.Value.Date
            baoyangPlanDt.Rows(i)("ActDate") = DTPdate.Value.Date
            baoyangPlanDt.Rows(i)("CheckDate") = DTPdate.Value.Date
        Next
    End Sub
End Class
