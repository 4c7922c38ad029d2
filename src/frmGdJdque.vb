''' <summary>
''' 查询工序进度: the steps of each order with a work order placed in the range by the clients of the
''' chosen node: its pre-press items, its printing and its post-press items, each with the quantity
''' its lines ask for, the first date it was scheduled (frmPaiBan), and the quantity the daily reports
''' (DayReport_Wage) give to it: those that name the order and the step's process (印刷 for the
''' printing). What is left is a 表达式列 of Stru_Rpt_GdJd. Read-only.
''' </summary>
Public Class frmGdJdque
    ' One part of the steps query: the class, its place among an order's steps, the line table, and the
    ' process, quantity and schedule date of its lines.
    Private Shared Function StepSql(ByVal kind As String, ByVal stepNo As Integer, ByVal dtlTable As String, ByVal stepName As String, ByVal amount As String, ByVal billDate As String) As String
        Dim groupBy As String = " GROUP BY h.SelfNumber, h.ClientName, h.GoodsName, h.GoodsComDate"
        If stepName.StartsWith("d.") Then groupBy &= ", " & stepName
        Return "SELECT h.SelfNumber AS SelfNumber, h.ClientName, h.GoodsName, h.GoodsComDate, N'" & kind & "' AS StepKind, " & stepNo & " AS StepNo, " & stepName & " AS StepName, " &
            "sum(" & amount & ") AS StepAmount, " & billDate & " AS UnitBillDate, " &
            "ISNULL((SELECT sum(w.WorkAmount) FROM DayReport_Wage w WHERE w.IndentNumber=h.SelfNumber AND w.ProcessName=" & stepName & "), 0) AS DoneAmount" &
            " FROM Idt_SaleIndent h INNER JOIN " & dtlTable & " d ON d.SelfNumber=h.SelfNumber" &
            " WHERE h.IdtKdEnd=1 AND h.ClientName=@Key AND h.BillDate>=@DateFrom AND h.BillDate<@DateTo" & groupBy
    End Function

    Public Sub New()
        InitializeComponent()
        rptStruTblName = "Stru_Rpt_GdJd"
    End Sub

    Protected Overrides Sub SetReportKind()
        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        FillRptClientTree(TreeView1)
    End Sub

    ''' <summary>Lists the steps of the chosen node: no 总计 row, and the count is of steps.</summary>
    Protected Overrides Sub btnList_Click()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor
        Reportdt.Clear()
        Dim sql As String = StepSql("印前", 1, "Idt_SaleIndent_YqDtl", "d.UnitItem", "d.UnitAmount", "CAST(NULL AS datetime)") &
            " UNION ALL " & StepSql("印刷", 2, "Idt_SaleIndent_PaperDtl", "N'印刷'", "d.UnitPaperTotal", "min(d.UnitBillDate)") &
            " UNION ALL " & StepSql("印后", 3, "Idt_SaleIndent_YhDtl", "d.UnitItem", "d.UnitAmount", "min(d.UnitBillDate)") &
            " ORDER BY SelfNumber, StepNo, StepName"
        ListKeyRows(TreeView1.SelectedNode, sql, RangeFrom(), RangeTo())
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 道工序！"
        Cursor = Cursors.Default
    End Sub
End Class
