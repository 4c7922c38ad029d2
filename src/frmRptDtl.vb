''' <summary>
''' 应收款明细表: the ledger of a sales client over the range. It opens with the debt before the range
''' (the archive's opening debt, the approved orders less the receipts, as Module7 counts a debt),
''' then lists each approved order and receipt by date with the balance after it. frmRptDtlBuy is
''' the same ledger of a supplier.
''' </summary>
Public Class frmRptDtl
    Protected Overrides Sub SetReportKind()
        scopeCaption = "单位："
        FillTree()
    End Sub

    ''' <summary>The tree whose leaves are the names a ledger is kept for.</summary>
    Protected Overridable Sub FillTree()
        FillRptClientTree(TreeView1)
    End Sub

    ''' <summary>The archive's opening debt of @Key.</summary>
    Protected Overridable Function InitDebtSql() As String
        Return "SELECT InitDebt FROM Arc_Client_Sale WHERE ClientName=@Key"
    End Function

    ''' <summary>
    ''' The documents and payments of @Key by date, {0} taking the date condition. The columns are
    ''' named as the report's: AddSum adds to the debt, SubSum and PaySum take from it.
    ''' </summary>
    Protected Overridable Function MovesSql() As String
        Return "SELECT BillDate, SelfNumber, N'销售定单' AS AccSub, GoodsName, GoodsAmount, GoodsPrice, GoodsSum AS AddSum, CAST(0 AS float) AS SubSum, CAST(0 AS float) AS PaySum" _
            & " FROM Idt_SaleIndent WHERE IdtChecked=1 AND ClientName=@Key{0}" _
            & " UNION ALL SELECT BillDate, SelfNumber, N'收款', NULL, NULL, NULL, 0, RecedeSum, PaySum FROM Pay_Sale WHERE ClientName=@Key{0}" _
            & " ORDER BY BillDate, SelfNumber"
    End Function

    Private Shared Function Moved(ByVal r As DataRow) As Double
        Return MayBeNullToDbl(r("AddSum")) - MayBeNullToDbl(r("SubSum")) - MayBeNullToDbl(r("PaySum"))
    End Function

    ''' <summary>
    ''' Lists the ledger of the chosen name by its own: a message when no name is chosen, and a 总计
    ''' row that ends on the balance.
    ''' </summary>
    Protected Overrides Sub btnList_Click()
        Reportdt.Clear()
        Dim node As TreeNode = TreeView1.SelectedNode
        ' A ledger is one name's: a leaf below a root.
        If node Is Nothing OrElse node.Nodes.Count > 0 OrElse node.Level = 0 Then
            StatusBarPanel1.Text = "请选择一个单位！"
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim dateFrom As Date = RangeFrom()
        Dim dateTo As Date = RangeTo()
        Dim debt As Double = RptSum(InitDebtSql(), node.Text, dateFrom, dateTo)
        For Each r As DataRow In RptRows(String.Format(MovesSql(), RptBefore), node.Text, dateFrom, dateTo).Rows
            debt += Moved(r)
        Next
        Dim dr As DataRow = Reportdt.NewRow
        dr("AccSub") = "期初欠款"
        dr("DebtSum") = debt
        Reportdt.Rows.Add(dr)
        For Each r As DataRow In RptRows(String.Format(MovesSql(), RptInRange), node.Text, dateFrom, dateTo).Rows
            dr = Reportdt.NewRow
            CopyRptValues(r, dr)
            debt += Moved(r)
            dr("DebtSum") = debt
            Reportdt.Rows.Add(dr)
        Next
        AddRptTotalRow(Reportdt, rptStruDT)
        ' The 总计 row ends on the balance at the end of the range.
        Reportdt.Rows(Reportdt.Rows.Count - 1)("DebtSum") = debt
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub
End Class
