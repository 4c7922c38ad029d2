''' <summary>
''' 定单明细统计报表: each order placed in the range by the clients of the chosen node against what
''' its lines add up to by class (paper and printing, pre-press, post-press, other), their total
''' (a 表达式列 of Stru_Rpt_SaleDtlTj) beside the order's amount, and the 总计 row.
''' </summary>
Public Class frmSaleDtlTj
    ' Each class column and the sum of its lines for the order @Key.
    ReadOnly dtlCols() As String = {"PaperSum", "YsSum", "YqSum", "YhSum", "OtherSum"}
    ReadOnly dtlSqls() As String = {
        "SELECT sum(UnitPaperSum) FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber=@Key",
        "SELECT sum(UnitSum) FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber=@Key",
        "SELECT sum(UnitSum) FROM Idt_SaleIndent_YqDtl WHERE SelfNumber=@Key",
        "SELECT sum(UnitSum) FROM Idt_SaleIndent_YhDtl WHERE SelfNumber=@Key",
        "SELECT sum(UnitSum) FROM Idt_SaleIndent_OtherDtl WHERE SelfNumber=@Key"}

    Public Sub New()
        InitializeComponent()
        rptStruTblName = "Stru_Rpt_SaleDtlTj"
    End Sub

    Protected Overrides Sub SetReportKind()
        FillRptClientTree(TreeView1)
    End Sub

    Protected Overrides Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
        ' The class columns are not in the order query: each starts empty, so it takes just its sum.
        ListKeyRows(node, "SELECT SelfNumber, BillDate, ClientName, GoodsName, GoodsAmount, GoodsSum FROM Idt_SaleIndent WHERE ClientName=@Key" & RptInRange & " ORDER BY BillDate, SelfNumber",
                    dateFrom, dateTo, dtlCols, dtlSqls)
    End Sub
End Class
