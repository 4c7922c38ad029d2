''' <summary>
''' The summary reports of the main window: receivables, payables, outsourcing, orders by client,
''' piece wages, material purchases and material stock. rptStruTblName chooses the report: its
''' columns, its rows (the tree) and the sums that fill them.
''' </summary>
Public Class frmReport
    ' Set for the two material reports: the rows are materials, chosen by class in the tree.
    Public isGoodRelReport As Boolean = False

    Dim keyColName As String
    ' The archive values of a row: a query by @Key whose columns are named as the report's.
    Dim arcSql As String = ""
    ' The summed columns: the column, its query (by @Key, with {0} for the dates) and what it does
    ' to the opening debt InitDebt before the range (1 adds, -1 takes off, 0 nothing).
    Dim sumCols As New List(Of String)
    Dim sumSqls As New List(Of String)
    Dim sumSigns As New List(Of Integer)

    Private Sub AddSumCol(ByVal colName As String, ByVal sqlStr As String, ByVal debtSign As Integer)
        sumCols.Add(colName)
        sumSqls.Add(sqlStr)
        sumSigns.Add(debtSign)
    End Sub

    ''' <summary>The title, the tree and the queries of the report rptStruTblName names; the debt formulas are Module7's.</summary>
    Protected Overrides Sub SetReportKind()
        keyColName = RptKeyColumn(rptStruDT)
        If isGoodRelReport Then
            FillRptTree(TreeView1, "所有材料", "SELECT GoodsSysID, GoodsName FROM GoodsArc_Buy ORDER BY GoodsSysID, GoodsName")
            arcSql = "SELECT GoodsSysID, GoodsMetering, GoodsPrice FROM GoodsArc_Buy WHERE GoodsName=@Key"
        End If
        Select Case rptStruTblName
            Case "Stru_Rpt_Debt_SaleClient", "Stru_Rpt_Debt_SaleProduct"
                FillRptClientTree(TreeView1)
                arcSql = "SELECT SalesPerson, InitDebt FROM Arc_Client_Sale WHERE ClientName=@Key"
                If rptStruTblName = "Stru_Rpt_Debt_SaleClient" Then
                    Text = "应收款汇总表（按定单）"
                    AddSumCol("AddSum", "SELECT sum(GoodsSum) FROM Idt_SaleIndent WHERE IdtChecked=1 AND ClientName=@Key{0}", 1)
                Else
                    Text = "应收款汇总表（按出库单）"
                    AddSumCol("AddSum", "SELECT sum(Idt_ProductOut_Dtl.GoodsSum) FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_Dtl.SelfNumber=Idt_ProductOut.SelfNumber WHERE ClientName=@Key{0}", 1)
                End If
                AddSumCol("SubSum", "SELECT sum(RecedeSum) FROM Pay_Sale WHERE ClientName=@Key{0}", -1)
                AddSumCol("PaySum", "SELECT sum(PaySum) FROM Pay_Sale WHERE ClientName=@Key{0}", -1)
            Case "Stru_Rpt_Debt_BuyClient"
                Text = "应付款汇总表"
                FillRptTree(TreeView1, "所有供应商", "SELECT ClientName FROM Arc_Client_Buy ORDER BY ClientName")
                arcSql = "SELECT InitDebt FROM Arc_Client_Buy WHERE ClientName=@Key"
                AddSumCol("AddSum", "SELECT sum(Idt_GoodsIn_Dtl.GoodsSum) FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE ClientName=@Key{0}", 1)
                AddSumCol("SubSum", "SELECT sum(Idt_GoodsInOut_Dtl.GoodsSum) FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE ClientName=@Key{0}", -1)
                AddSumCol("PaySum", "SELECT sum(PaySum) FROM Pay_Buy WHERE ClientName=@Key{0}", -1)
            Case "Stru_Rpt_Produce_Jiagong"
                Text = "外加工汇总表"
                FillRptTree(TreeView1, "所有加工商", "SELECT ClientName FROM Arc_Client_Other ORDER BY ClientName")
                arcSql = "SELECT InitDebt FROM Arc_Client_Other WHERE ClientName=@Key"
                AddSumCol("YsSum", "SELECT sum(Idt_Wjg_Ys_Dtl.UnitSum) FROM Idt_Wjg_Ys_Dtl INNER JOIN Idt_Wjg_Ys ON Idt_Wjg_Ys_Dtl.SelfNumber=Idt_Wjg_Ys.SelfNumber WHERE ClientName=@Key{0}", 1)
                AddSumCol("YhSum", "SELECT sum(Idt_Wjg_Yh_Dtl.UnitSum) FROM Idt_Wjg_Yh_Dtl INNER JOIN Idt_Wjg_Yh ON Idt_Wjg_Yh_Dtl.SelfNumber=Idt_Wjg_Yh.SelfNumber WHERE ClientName=@Key{0}", 1)
                AddSumCol("YqSum", "SELECT sum(Idt_YqPutOut_Dtl.UnitSum) FROM Idt_YqPutOut_Dtl INNER JOIN Idt_YqPutOut ON Idt_YqPutOut_Dtl.SelfNumber=Idt_YqPutOut.SelfNumber WHERE ClientName=@Key{0}", 1)
                AddSumCol("PaySum", "SELECT sum(PaySum) FROM Pay_Other WHERE ClientName=@Key{0}", -1)
            Case "Stru_Rpt_Saleidt_Client"
                Text = "订单汇总表（按客户）"
                FillRptClientTree(TreeView1)
                arcSql = "SELECT SalesPerson FROM Arc_Client_Sale WHERE ClientName=@Key"
                AddSumCol("IdtCount", "SELECT count(*) FROM Idt_SaleIndent WHERE ClientName=@Key{0}", 0)
                AddSumCol("GoodsAmount", "SELECT sum(GoodsAmount) FROM Idt_SaleIndent WHERE ClientName=@Key{0}", 0)
                AddSumCol("GoodsSum", "SELECT sum(GoodsSum) FROM Idt_SaleIndent WHERE ClientName=@Key{0}", 0)
                AddSumCol("ChkSum", "SELECT sum(GoodsSum) FROM Idt_SaleIndent WHERE IdtChecked=1 AND ClientName=@Key{0}", 0)
            Case "Stru_Rpt_Produce_Wage"
                Text = "记件工资汇总表"
                FillRptTree(TreeView1, "所有员工", "SELECT DepTopID, EmployeName FROM Arc_Employee_All ORDER BY DepTopID, EmployeName")
                arcSql = "SELECT DepTopID FROM Arc_Employee_All WHERE EmployeName=@Key"
                AddSumCol("WorkAmount", "SELECT sum(WorkAmount) FROM DayReport_Wage WHERE EmployeName=@Key{0}", 0)
                AddSumCol("WorkSum", "SELECT sum(WorkSum) FROM DayReport_Wage WHERE EmployeName=@Key{0}", 0)
            Case "Stru_Rpt_Buy_Goods"
                Text = "材料采购汇总表"
                AddSumCol("InAmount", "SELECT sum(Idt_GoodsIn_Dtl.GoodsAmount) FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE GoodsName=@Key{0}", 0)
                AddSumCol("InSum", "SELECT sum(Idt_GoodsIn_Dtl.GoodsSum) FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE GoodsName=@Key{0}", 0)
                AddSumCol("BackAmount", "SELECT sum(Idt_GoodsInOut_Dtl.GoodsAmount) FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE GoodsName=@Key{0}", 0)
                AddSumCol("BackSum", "SELECT sum(Idt_GoodsInOut_Dtl.GoodsSum) FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE GoodsName=@Key{0}", 0)
            Case "Stru_Rpt_GoodsStore_Buy"
                ' The amounts come from refNewCurGoodsStoreB (ListGoodsStore).
                Text = "材料库存汇总表"
        End Select
    End Sub

    Protected Overrides Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
        ' One row per name under the node.
        Dim keys As List(Of String) = RptNodeKeys(node)
        If rptStruTblName = "Stru_Rpt_GoodsStore_Buy" Then
            ListGoodsStore(keys, dateFrom, dateTo)
        Else
            For Each key As String In keys
                Dim dr As DataRow = Reportdt.NewRow
                dr(keyColName) = key
                If arcSql <> "" Then
                    Dim arc As DataTable = RptRows(arcSql, key, dateFrom, dateTo)
                    If arc.Rows.Count > 0 Then CopyRptValues(arc.Rows(0), dr)
                End If
                For i As Integer = 0 To sumCols.Count - 1
                    dr(sumCols(i)) = RptSum(String.Format(sumSqls(i), RptInRange), key, dateFrom, dateTo)
                    ' What moved the debt before the range belongs to the opening debt.
                    If sumSigns(i) <> 0 Then
                        dr("InitDebt") = MayBeNullToDbl(dr("InitDebt")) + sumSigns(i) * RptSum(String.Format(sumSqls(i), RptBefore), key, dateFrom, dateTo)
                    End If
                Next
                Reportdt.Rows.Add(dr)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each material's stock at the start of the range and at its end, worked out by
    ''' refNewCurGoodsStoreB as the material list does, up to each date.
    ''' </summary>
    Private Sub ListGoodsStore(ByVal keys As List(Of String), ByVal dateFrom As Date, ByVal dateTo As Date)
        Dim atStart As DataTable = InstanceReadOnlyDt("SELECT * FROM GoodsArc_Buy ORDER BY GoodsSysID, GoodsName")
        For i As Integer = atStart.Rows.Count - 1 To 0 Step -1
            If Not keys.Contains(CStr(atStart.Rows(i)("GoodsName"))) Then atStart.Rows.RemoveAt(i)
        Next
        Dim atEnd As DataTable = atStart.Copy()
        ' addSql is appended to every sum it makes; dates are written as the other reports write them.
        refNewCurGoodsStoreB(atStart, " AND BillDate<'" & String.Format("{0:MM\/dd\/yyyy}", dateFrom) & "'", False, kchxFangshi)
        refNewCurGoodsStoreB(atEnd, " AND BillDate<'" & String.Format("{0:MM\/dd\/yyyy}", dateTo) & "'", False, kchxFangshi)
        For i As Integer = 0 To atEnd.Rows.Count - 1
            Dim dr As DataRow = Reportdt.NewRow
            CopyRptValues(atEnd.Rows(i), dr)
            dr("IniAmount") = atStart.Rows(i)("GoodsCurAmount")
            dr("InAmount") = atEnd.Rows(i)("GoodsInAmount") - atStart.Rows(i)("GoodsInAmount")
            dr("OutAmount") = atEnd.Rows(i)("GoodsOutAmount") - atStart.Rows(i)("GoodsOutAmount")
            Reportdt.Rows.Add(dr)
        Next
    End Sub
End Class
