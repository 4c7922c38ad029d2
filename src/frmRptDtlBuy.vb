''' <summary>
''' 应付款明细表: frmRptDtl's ledger for a supplier, line by line. Goods-in lines add to the debt,
''' return lines and payments take from it (the payable of Module7).
''' </summary>
Public Class frmRptDtlBuy
    Protected Overrides Sub FillTree()
        FillRptTree(TreeView1, "所有供应商", "SELECT ClientName FROM Arc_Client_Buy ORDER BY ClientName")
    End Sub

    Protected Overrides Function InitDebtSql() As String
        Return "SELECT InitDebt FROM Arc_Client_Buy WHERE ClientName=@Key"
    End Function

    Protected Overrides Function MovesSql() As String
        Return "SELECT BillDate, Idt_GoodsIn.SelfNumber, N'采购入库' AS AccSub, GoodsName, GoodsMetering, GoodsAmount, GoodsPrice, Idt_GoodsIn_Dtl.GoodsSum AS AddSum," _
            & " CAST(0 AS float) AS SubSum, CAST(0 AS float) AS PaySum" _
            & " FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE ClientName=@Key{0}" _
            & " UNION ALL SELECT BillDate, Idt_GoodsInOut.SelfNumber, N'采购退货', GoodsName, GoodsMetering, GoodsAmount, GoodsPrice, 0, Idt_GoodsInOut_Dtl.GoodsSum, 0" _
            & " FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE ClientName=@Key{0}" _
            & " UNION ALL SELECT BillDate, SelfNumber, N'付款', NULL, NULL, NULL, NULL, 0, 0, PaySum FROM Pay_Buy WHERE ClientName=@Key{0}" _
            & " ORDER BY BillDate, SelfNumber"
    End Function
End Class
