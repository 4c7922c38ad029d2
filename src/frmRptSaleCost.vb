''' <summary>
''' 订单成本分析表: each approved order of the range against what was spent on it. The costs are the
''' documents and piece wages that name the order (IndentNumber); the profit is the order's sum less
''' them (表达式列 of Stru_RptDtl_SaleCost).
''' </summary>
Public Class frmRptSaleCost
    ' Each cost column and a query of it by the order number @Key; a column named twice adds both.
    ReadOnly costCols() As String = {"MaterialSum", "WjgSum", "WjgSum", "YqSum", "ShejiSum", "WageSum"}
    ReadOnly costSqls() As String = {
        "SELECT sum(Idt_GoodsOut_Dtl.GoodsSum) FROM Idt_GoodsOut_Dtl INNER JOIN Idt_GoodsOut ON Idt_GoodsOut_Dtl.SelfNumber=Idt_GoodsOut.SelfNumber WHERE IndentNumber=@Key",
        "SELECT sum(Idt_Wjg_Ys_Dtl.UnitSum) FROM Idt_Wjg_Ys_Dtl INNER JOIN Idt_Wjg_Ys ON Idt_Wjg_Ys_Dtl.SelfNumber=Idt_Wjg_Ys.SelfNumber WHERE IndentNumber=@Key",
        "SELECT sum(Idt_Wjg_Yh_Dtl.UnitSum) FROM Idt_Wjg_Yh_Dtl INNER JOIN Idt_Wjg_Yh ON Idt_Wjg_Yh_Dtl.SelfNumber=Idt_Wjg_Yh.SelfNumber WHERE IndentNumber=@Key",
        "SELECT sum(Idt_YqPutOut_Dtl.UnitSum) FROM Idt_YqPutOut_Dtl INNER JOIN Idt_YqPutOut ON Idt_YqPutOut_Dtl.SelfNumber=Idt_YqPutOut.SelfNumber WHERE IndentNumber=@Key",
        "SELECT sum(Idt_Sheji_Dtl.UnitSum) FROM Idt_Sheji_Dtl INNER JOIN Idt_Sheji ON Idt_Sheji_Dtl.SelfNumber=Idt_Sheji.SelfNumber WHERE IndentNumber=@Key",
        "SELECT sum(WorkSum) FROM DayReport_Wage WHERE IndentNumber=@Key"}

    Protected Overrides Sub SetReportKind()
        FillRptClientTree(TreeView1)
    End Sub

    Protected Overrides Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
        ListKeyRows(node, "SELECT SelfNumber, BillDate, ClientName, GoodsName, GoodsAmount, GoodsSum FROM Idt_SaleIndent WHERE IdtChecked=1 AND ClientName=@Key" & RptInRange & " ORDER BY BillDate, SelfNumber",
                    dateFrom, dateTo, costCols, costSqls)
    End Sub
End Class
