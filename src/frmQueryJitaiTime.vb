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

    Protected Overrides Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
        ListKeyRows(node, "SELECT d.*, h.ClientName, h.GoodsName, h.GoodsComDate FROM Idt_SaleIndent_PaperDtl d INNER JOIN Idt_SaleIndent h ON d.SelfNumber=h.SelfNumber" &
                    " WHERE d.UnitJiTai=@Key AND d.UnitBillDate>=@DateFrom AND d.UnitBillDate<@DateTo ORDER BY d.UnitBillDate, d.SelfNumber, d.Sys_RecordNo", dateFrom, dateTo)
    End Sub
End Class
