''' <summary>
''' 机台任务: the print lines of the orders that 印刷排班 (frmPaiBan) put on each press, by their
''' schedule date within the range (from today for a month when it opens), with the order they
''' belong to; the 总计 row sums the sheets to print. Read-only.
''' </summary>
Public Class frmQueryJitaiTime
    Public Sub New()
        InitializeComponent()
        rptStruTblName = "Stru_Rpt_JitaiTime"
    End Sub

    Protected Overrides Sub SetReportKind()
        scopeCaption = "机台："
        DTPfrom.Value = Today
        DTPto.Value = Today.AddMonths(1)
        FillRptTree(TreeView1, "所有机台", "SELECT MachineName FROM Arc_MachineTop WHERE MachineTopID=N'印刷设备' ORDER BY MachineName")
    End Sub

    Protected Overrides Sub btnList_Click()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor
        Reportdt.Clear()
        Dim dateFrom As Date = DTPfrom.Value.Date
        Dim dateTo As Date = DTPto.Value.Date.AddDays(1)
        For Each press As String In RptNodeKeys(TreeView1.SelectedNode)
            For Each r As DataRow In RptRows("SELECT d.*, h.ClientName, h.GoodsName, h.GoodsComDate FROM Idt_SaleIndent_PaperDtl d INNER JOIN Idt_SaleIndent h ON d.SelfNumber=h.SelfNumber" &
                                             " WHERE d.UnitJiTai=@Key AND d.UnitBillDate>=@DateFrom AND d.UnitBillDate<@DateTo ORDER BY d.UnitBillDate, d.SelfNumber, d.Sys_RecordNo", press, dateFrom, dateTo).Rows
                Dim dr As DataRow = Reportdt.NewRow
                CopyRptValues(r, dr)
                Reportdt.Rows.Add(dr)
            Next
        Next
        AddRptTotalRow(Reportdt, rptStruDT)
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub
End Class
