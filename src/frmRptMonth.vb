''' <summary>
''' The twelve months of a year (Stru_RptCom_Month): the profit and liabilities table, or with
''' isDetailRpt the monthly sums of the items of an order detail table (印前, 印刷, 印后数据统计表).
''' </summary>
Public Class frmRptMonth
    Public rptStruTblName As String
    ' The detail reports: the order table, its detail table and the detail column whose values are
    ' the rows. Each row sums the detail lines' UnitSum by the month of their approved order.
    Public tableNameStr As String = "Idt_SaleIndent"
    Public tableDtlName As String = ""
    Public tableQueryFieldName As String = ""
    Public isDetailRpt As Boolean = False

    Dim rptStruDT As New DataTable
    Dim Reportdt As DataTable
    Dim rptPrnClass As New PrnArcClassB

    Private Sub frmRptMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NudYear.Value = Year(Today)
        rptStruDT = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort")
        Reportdt = CreateRptTable(rptStruDT)
        If Not isDetailRpt Then
            Text = "利润与负债表"
        ElseIf tableDtlName = "Idt_SaleIndent_YqDtl" Then
            Text = "印前数据统计表"
        ElseIf tableDtlName = "Idt_SaleIndent_PaperDtl" Then
            Text = "印刷数据统计表"
        ElseIf tableDtlName = "Idt_SaleIndent_YhDtl" Then
            Text = "印后数据统计表"
        End If
        DataGridView1.DataSource = Reportdt
        SetAllGrdStyleB(0, 0, DataGridView1, rptStruDT)
        btnList_Click()
    End Sub

    Private Sub btnList_Click()
        Cursor = Cursors.WaitCursor
        Reportdt.Clear()
        If isDetailRpt Then
            ListDetail()
            AddRptTotalRow(Reportdt, rptStruDT)
        Else
            ListProfit()
        End If
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The sum of sumExpr over "table WHERE condition" (fromWhere): index 0 before the year, 1 to 12
    ''' its months, by BillDate.
    ''' </summary>
    Private Function MonthSums(ByVal fromWhere As String, ByVal sumExpr As String) As Double()
        Dim sums(12) As Double
        Dim yearFrom As New Date(CInt(NudYear.Value), 1, 1)
        sums(0) = RptSum("SELECT sum(" & sumExpr & ") FROM " & fromWhere & RptBefore, "", yearFrom, yearFrom)
        For Each r As DataRow In RptRows("SELECT MONTH(BillDate), sum(" & sumExpr & ") FROM " & fromWhere & RptInRange & " GROUP BY MONTH(BillDate)", "", yearFrom, yearFrom.AddYears(1)).Rows
            sums(CInt(r(0))) = MayBeNullToDbl(r(1))
        Next
        Return sums
    End Function

    ''' <summary>A row of the months 1 to 12 of sums; the year is their total, or for a balance the one of December.</summary>
    Private Sub AddMonthRow(ByVal itemName As String, ByVal sums() As Double, ByVal isBalance As Boolean)
        Dim dr As DataRow = Reportdt.NewRow
        dr("ItemName") = itemName
        Dim yearSum As Double = 0
        For m As Integer = 1 To 12
            dr("Month" & m) = sums(m)
            yearSum += sums(m)
        Next
        dr("YearSum") = IIf(isBalance, sums(12), yearSum)
        Reportdt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Income and costs of each month and the profit they leave; then the receivables and payables
    ''' at each month's end, by the formulas of Module7 (opening debts of the archives plus what
    ''' the documents and payments moved).
    ''' </summary>
    Private Sub ListProfit()
        Dim sale() As Double = MonthSums("Idt_SaleIndent WHERE IdtChecked=1", "GoodsSum")
        Dim income() As Double = MonthSums("Pay_InCome WHERE 1=1", "PaySum")
        Dim goodsIn() As Double = MonthSums("Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE 1=1", "Idt_GoodsIn_Dtl.GoodsSum")
        Dim goodsBack() As Double = MonthSums("Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE 1=1", "Idt_GoodsInOut_Dtl.GoodsSum")
        Dim ys() As Double = MonthSums("Idt_Wjg_Ys_Dtl INNER JOIN Idt_Wjg_Ys ON Idt_Wjg_Ys_Dtl.SelfNumber=Idt_Wjg_Ys.SelfNumber WHERE 1=1", "Idt_Wjg_Ys_Dtl.UnitSum")
        Dim yh() As Double = MonthSums("Idt_Wjg_Yh_Dtl INNER JOIN Idt_Wjg_Yh ON Idt_Wjg_Yh_Dtl.SelfNumber=Idt_Wjg_Yh.SelfNumber WHERE 1=1", "Idt_Wjg_Yh_Dtl.UnitSum")
        Dim yq() As Double = MonthSums("Idt_YqPutOut_Dtl INNER JOIN Idt_YqPutOut ON Idt_YqPutOut_Dtl.SelfNumber=Idt_YqPutOut.SelfNumber WHERE 1=1", "Idt_YqPutOut_Dtl.UnitSum")
        Dim cost() As Double = MonthSums("Pay_Cost WHERE 1=1", "PaySum")
        Dim saleRecede() As Double = MonthSums("Pay_Sale WHERE 1=1", "RecedeSum")
        Dim salePay() As Double = MonthSums("Pay_Sale WHERE 1=1", "PaySum")
        Dim buyPay() As Double = MonthSums("Pay_Buy WHERE 1=1", "PaySum")
        Dim otherPay() As Double = MonthSums("Pay_Other WHERE 1=1", "PaySum")
        Dim buy(12), wjg(12), profit(12), receivable(12), payable(12) As Double
        ' The balances start from the archives' opening debts; each month carries on from the one before.
        receivable(0) = GetDblSumValue("SELECT sum(InitDebt) FROM Arc_Client_Sale")
        payable(0) = GetDblSumValue("SELECT sum(InitDebt) FROM Arc_Client_Buy") + GetDblSumValue("SELECT sum(InitDebt) FROM Arc_Client_Other")
        For m As Integer = 0 To 12
            buy(m) = goodsIn(m) - goodsBack(m)
            wjg(m) = ys(m) + yh(m) + yq(m)
            profit(m) = sale(m) + income(m) - buy(m) - wjg(m) - cost(m)
            If m > 0 Then
                receivable(m) = receivable(m - 1)
                payable(m) = payable(m - 1)
            End If
            receivable(m) += sale(m) - saleRecede(m) - salePay(m)
            payable(m) += buy(m) - buyPay(m) + wjg(m) - otherPay(m)
        Next
        AddMonthRow("销售收入", sale, False)
        AddMonthRow("其他收入", income, False)
        AddMonthRow("材料采购", buy, False)
        AddMonthRow("外加工费", wjg, False)
        AddMonthRow("费用支出", cost, False)
        AddMonthRow("利润", profit, False)
        AddMonthRow("应收款余额", receivable, True)
        AddMonthRow("应付款余额", payable, True)
    End Sub

    ''' <summary>One row per value of tableQueryFieldName in the year: the UnitSum of its lines by the month of their approved order.</summary>
    Private Sub ListDetail()
        Dim yearFrom As New Date(CInt(NudYear.Value), 1, 1)
        Dim itemCol As String = tableDtlName & "." & tableQueryFieldName
        Dim dateCol As String = tableNameStr & ".BillDate"
        Dim sqlStr As String = "SELECT " & itemCol & ", MONTH(" & dateCol & "), sum(" & tableDtlName & ".UnitSum) FROM " & tableDtlName _
            & " INNER JOIN " & tableNameStr & " ON " & tableDtlName & ".SelfNumber=" & tableNameStr & ".SelfNumber" _
            & " WHERE " & tableNameStr & ".IdtChecked=1 AND " & dateCol & ">=@DateFrom AND " & dateCol & "<@DateTo" _
            & " GROUP BY " & itemCol & ", MONTH(" & dateCol & ") ORDER BY " & itemCol
        Dim dr As DataRow = Nothing
        For Each r As DataRow In RptRows(sqlStr, "", yearFrom, yearFrom.AddYears(1)).Rows
            If dr Is Nothing OrElse CStr(dr("ItemName")) <> MayBeNullToString(r(0)) Then
                dr = Reportdt.NewRow
                dr("ItemName") = MayBeNullToString(r(0))
                For m As Integer = 1 To 12
                    dr("Month" & m) = 0
                Next
                dr("YearSum") = 0
                Reportdt.Rows.Add(dr)
            End If
            dr("Month" & CInt(r(1))) = MayBeNullToDbl(r(2))
            dr("YearSum") = CDbl(dr("YearSum")) + MayBeNullToDbl(r(2))
        Next
    End Sub

    Private Sub NudYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NudYear.ValueChanged
        ' Load sets the year before it makes the report table.
        If Reportdt IsNot Nothing Then btnList_Click()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case CStr(e.Button.Tag)
            Case "List"
                btnList_Click()
            Case "Caption"
                EditGridLayout(rptStruTblName, "FieldCreateSort", DataGridView1, rptStruDT)
            Case "Excel"
                Cursor = Cursors.WaitCursor
                ExportToExcelByDgd2B(DataGridView1)
                Cursor = Cursors.Default
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        PrintRpt(rptPrnClass, DataGridView1, Text, "", "年度：" & NudYear.Value, sender Is mnuPrintView)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
