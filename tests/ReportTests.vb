''' <summary>The report windows (frmReport, frmRptMonth, frmRptDtl, frmRptDtlBuy, frmRptSaleCost) as the main window opens them,
''' over documents the tests enter. Each test has its own names, so that the reports of one show none of another's.</summary>
Public Class ReportTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' One fixture instance serves every test of this class and the rows persist across tests,
    ''' which is why each test uses its own client and document names.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Two months back is earlier than the range the report windows open with. Documents dated then
    ''' go into the opening balance, or are left out, rather than into the period's columns.
    ''' </summary>
    Private ReadOnly before As Date = Today.AddMonths(-2)

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Clears the recorded message boxes before each test.
        Modal.Reset()
    End Sub

    ''' <summary>
    ''' The structure table name selects the report. Goods reports are opened with isGoodRelReport
    ''' set before Show.
    ''' </summary>
    Private Shared Function Open(struName As String, Optional goods As Boolean = False) As frmReport
        Dim f As New frmReport With {.rptStruTblName = struName}
        If goods Then f.isGoodRelReport = True
        f.Show()
        Return f
    End Function

    ''' <summary>A sales order of 1000 copies.</summary>
    Private Sub Order(no As String, client As String, sum As Double, checkedOrder As Boolean, billDate As Date)
        ' The unit price is sum / 1000 to match the fixed 1000 copies. checkedOrder sets
        ' IdtChecked, which decides whether the order counts in the reports.
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, BillDate, ClientName, GoodsName, GoodsAmount, GoodsMetering, GoodsPrice, GoodsSum, IdtChecked) VALUES (@n, @d, @c, N'产品画册', 1000, N'本', @p, @s, @k)",
                   no, billDate, client, sum / 1000, sum, checkedOrder)
    End Sub

    ''' <summary>A document with one header column set and one line, whose columns and values are given in turn.</summary>
    Private Sub Document(table As String, no As String, billDate As Date, header As String, headerValue As String, ParamArray line As Object())
        db.Execute("INSERT INTO " & table & " (SelfNumber, BillDate, " & header & ") VALUES (@n, @d, @v)", no, billDate, headerValue)
        ' Even positions of line hold column names and odd positions hold their values.
        ' ("GoodsName", "纸", "GoodsSum", 400) gives the names GoodsName and GoodsSum. A trailing
        ' odd item is dropped by the integer division.
        Dim names = Enumerable.Range(0, line.Length \ 2).Select(Function(i) CStr(line(2 * i))).ToArray()
        Dim values = Enumerable.Range(0, line.Length \ 2).Select(Function(i) line(2 * i + 1))
        ' The document number goes first, matching SelfNumber at the head of the column list.
        db.Line(table & "_Dtl", "SelfNumber, " & String.Join(", ", names), {CObj(no)}.Concat(values).ToArray())
    End Sub

    Private Sub Payment(table As String, no As String, billDate As Date, client As String, paySum As Double, Optional recede As Double = 0)
        db.Execute("INSERT INTO " & table & " (SelfNumber, BillDate, ClientName, PaySum) VALUES (@n, @d, @c, @p)", no, billDate, client, paySum)
        ' RecedeSum is written to Pay_Sale whatever table is passed; every call here with a
        ' nonzero recede passes Pay_Sale.
        If recede <> 0 Then db.Execute("UPDATE Pay_Sale SET RecedeSum=@r WHERE SelfNumber=@n", recede, no)
    End Sub

    <Fact>
    Public Sub ReceivablesByOrderOpenWithTheDebtBeforeTheRange()
        ' Two clients under salesperson 应收甲. The second has a NULL opening debt, which the report
        ' shows as 0.
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, InitDebt) VALUES (N'应收甲客户', N'出版社', N'应收甲', 300), (N'应收乙客户', N'出版社', N'应收甲', NULL)")
        Order("DD-YS-01", "应收甲客户", 1000, True, before)
        Order("DD-YS-02", "应收甲客户", 2500, True, Today)
        Order("DD-YS-03", "应收甲客户", 800, False, Today)
        Order("DD-YS-04", "应收乙客户", 400, True, Today)
        Payment("Pay_Sale", "SK-YS-01", Today, "应收甲客户", 2000, 100)
        Dim f = Open("Stru_Rpt_Debt_SaleClient")
        ' For 应收甲客户: opening 300 + the 1000 order before the range = 1300, then 2500 added (the
        ' unchecked 800 is left out), 100 receded and 2000 paid. The balance is 1300 + 2500 − 100
        ' − 2000 = 1700. 应收乙客户 owes just its 400, and the total row comes to 2100.
        Choose(f.TreeView1, "应收甲")
        Assert.Equal({"应收乙客户 0 400 0 0 400", "应收甲客户 1300 2500 100 2000 1700", "总计 1300 2900 100 2000 2100"},
                     Report(f.DataGridView1, "ClientName", "InitDebt", "AddSum", "SubSum", "PaySum", "DebtSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub AClientWithoutASalespersonKeepsTheClientTree()
        ' A client with no salesperson must still appear under its client-type node.
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx) VALUES (N'无业务员客户', N'无业务员类型')")
        Dim f = Open("Stru_Rpt_Debt_SaleClient")
        Choose(f.TreeView1, "无业务员类型")
        Assert.Equal({"无业务员客户"}, f.TreeView1.SelectedNode.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        f.Close()
    End Sub

    <Fact>
    Public Sub ReceivablesByDeliveryNoteCountTheNoteEntered()
        ' Opening debt 100 plus the 400 delivery note dated before the range makes the report's
        ' opening 500.
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, InitDebt) VALUES (N'出库客户', N'出版社', N'出库甲', 100)")
        db.Execute("INSERT INTO Arc_CliChild (ClientName, ShopName) VALUES (N'出库客户', N'出库客户门市')")
        Order("DD-CK-01", "出库客户", 2500, True, Today)
        Document("Idt_ProductOut", "CC-CK-00", before, "ClientName", "出库客户", "GoodsName", "产品画册", "GoodsSum", 400)
        Payment("Pay_Sale", "SK-CK-01", Today, "出库客户", 1000)
        ' The order import list for delivery notes. Choosing the client and ticking the first
        ' listed row, the 2500 order, creates a note window owned by the list.
        Dim list As New frmImSaleIdtData With {.strAddTableName = "Idt_ProductOut"}
        list.Show()
        list.ComClientName.SelectedIndex = list.ComClientName.FindStringExact("出库客户")
        DirectCast(list.DataGridView1.DataSource, DataTable).Rows(0)("IsSelect") = True
        list.btnOk.PerformClick()
        ' Single requires exactly one note window opened from the import.
        Dim note = list.OwnedForms.OfType(Of frmTypeINx)().Single()
        ' The note gets its own salesperson, yet the report row shows the client's 出库甲.
        Field(note, "SalesPerson").Text = "周明"
        Field(note, "ShopName").Text = "出库客户门市"
        ClickTool(note.ToolBar1, "Save")
        note.Close()
        list.Close()
        Dim f = Open("Stru_Rpt_Debt_SaleProduct")
        ' The entered note supplies the 2500 added, and the balance is 500 + 2500 − 1000 = 2000.
        Choose(f.TreeView1, "出库客户")
        Assert.Equal({"出库客户 出库甲 500 2500 0 1000 2000", "总计  500 2500 0 1000 2000"},
                     Report(f.DataGridView1, "ClientName", "SalesPerson", "InitDebt", "AddSum", "SubSum", "PaySum", "DebtSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PayablesSumGoodsInLessReturnsAndPaymentsAndPrint()
        db.Execute("INSERT INTO Arc_Client_Buy (ClientName, InitDebt) VALUES (N'应付纸业', 1000)")
        Document("Idt_GoodsIn", "RK-YF-01", before, "ClientName", "应付纸业", "GoodsName", "PS版1030", "GoodsSum", 500)
        Document("Idt_GoodsIn", "RK-YF-02", Today, "ClientName", "应付纸业", "GoodsName", "PS版1030", "GoodsSum", 800)
        Document("Idt_GoodsInOut", "TH-YF-01", Today, "ClientName", "应付纸业", "GoodsName", "PS版1030", "GoodsSum", 100)
        Payment("Pay_Buy", "FK-YF-01", Today, "应付纸业", 600)
        Dim f = Open("Stru_Rpt_Debt_BuyClient")
        ' Opening 1000 + the 500 goods-in before the range = 1500. Then 800 is added, 100 returned
        ' and 600 paid, so the balance is 1500 + 800 − 100 − 600 = 1600.
        Choose(f.TreeView1, "应付纸业")
        Assert.Equal({"应付纸业 1500 800 100 600 1600", "总计 1500 800 100 600 1600"}, Report(f.DataGridView1, "ClientName", "InitDebt", "AddSum", "SubSum", "PaySum", "DebtSum"))
        Assert.Equal("应付款汇总表", f.Text)
        Dim pages As New List(Of Integer)
        ' pages is asserted afterwards to hold a single entry, 1, for the preview that
        ' mnuPrintView opens.
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        f.Close()
        Assert.Equal({1}, pages)
    End Sub

    <Fact>
    Public Sub OutsourcingSumsTheThreeNoticesLessPayments()
        db.Execute("INSERT INTO Arc_Client_Other (ClientName, InitDebt) VALUES (N'发外加工厂', 100)")
        Document("Idt_Wjg_Ys", "YF-JG-01", Today, "ClientName", "发外加工厂", "UnitName", "封面", "UnitSum", 705)
        Document("Idt_Wjg_Yh", "HF-JG-01", Today, "ClientName", "发外加工厂", "UnitItem", "覆膜", "UnitSum", 120)
        Document("Idt_YqPutOut", "SC-JG-01", before, "ClientName", "发外加工厂", "UnitItem", "出片", "UnitSum", 160)
        Payment("Pay_Other", "WF-JG-01", Today, "发外加工厂", 500)
        Dim f = Open("Stru_Rpt_Produce_Jiagong")
        ' Opening 100 + the 160 plate notice before the range = 260. Printing 705 and finishing
        ' 120 fall today, there is no plate work in the range, and 500 is paid: 260 + 705 + 120 −
        ' 500 = 585.
        Choose(f.TreeView1, "发外加工厂")
        Assert.Equal({"发外加工厂 260 705 120 0 500 585", "总计 260 705 120 0 500 585"}, Report(f.DataGridView1, "ClientName", "InitDebt", "YsSum", "YhSum", "YqSum", "PaySum", "DebtSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub OrdersByClientLeaveOutAnOrderPastTheDateLimit()
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson) VALUES (N'定单甲客户', N'出版社', N'定单甲')")
        Order("DD-DJ-01", "定单甲客户", 1000, True, before)
        Order("DD-DJ-02", "定单甲客户", 2500, True, Today)
        Order("DD-DJ-03", "定单甲客户", 800, False, Today)
        Dim f = Open("Stru_Rpt_Saleidt_Client")
        ' Moving the start back two months takes in all three orders: 3 orders, 3000 copies and a
        ' sum of 1000 + 2500 + 800 = 4300. The checked orders give 3500.
        f.DTPfrom.Value = before
        Choose(f.TreeView1, "定单甲")
        Assert.Equal({"定单甲客户 定单甲 3 3000 4300 3500", "总计  3 3000 4300 3500"}, Report(f.DataGridView1, "ClientName", "SalesPerson", "IdtCount", "GoodsAmount", "GoodsSum", "ChkSum"))
        ' Ending the range yesterday leaves only the earlier order, and the new range takes effect
        ' on the List click.
        f.DTPto.Value = Today.AddDays(-1)
        ClickTool(f.ToolBar1, "List")
        Assert.Equal({"定单甲客户 定单甲 1 1000 1000 1000", "总计  1 1000 1000 1000"}, Report(f.DataGridView1, "ClientName", "SalesPerson", "IdtCount", "GoodsAmount", "GoodsSum", "ChkSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PieceWagesPerWorkerOfADepartmentWithTheirLayoutAndExport()
        ' 工资甲's two reports add up to 3000 pieces and 130; 工资乙 has 500 and 50; the total is 3500
        ' and 180.
        db.Execute("INSERT INTO Arc_Employee_All (NameID, EmployeName, DepTopID) VALUES (21, N'工资甲', N'印刷车间'), (22, N'工资乙', N'印刷车间')")
        For Each w In {({"RB-GZ-01", "工资甲", 1000, 50}), ({"RB-GZ-02", "工资甲", 2000, 80}), ({"RB-GZ-03", "工资乙", 500, 50})}
            db.Execute("INSERT INTO DayReport_Wage (SelfNumber, BillDate, EmployeName, ProcessName, WorkAmount, WorkSum) VALUES (@n, @d, @e, N'印刷', @a, @s)", w(0), Today, w(1), w(2), w(3))
        Next
        Dim f = Open("Stru_Rpt_Produce_Wage")
        Choose(f.TreeView1, "印刷车间")
        Assert.Equal({"工资乙 印刷车间 500 50", "工资甲 印刷车间 3000 130", "总计  3500 180"}, Report(f.DataGridView1, "EmployeName", "DepTopID", "WorkAmount", "WorkSum"))
        ' Handler for the layout window. Row 3 of its field table, the fourth column WorkSum, is
        ' renamed 计件工资 and saved.
        Modal.Drive(Of frmStyle)(Sub(s)
                                     CType(s.DataGrid1.DataSource, DataView).Table.Rows(3)("FieldCaption") = "计件工资"
                                     s.btnSave.PerformClick()
                                 End Sub)
        ' The Caption tool opens that layout window.
        ClickTool(f.ToolBar1, "Caption")
        ' The export lines are the header, the two workers, and then the total at index 3. They
        ' are tab-separated and keep the empty department column.
        Dim lines = Exported(Sub() ClickTool(f.ToolBar1, "Excel"))
        f.Close()
        Assert.Equal({String.Join(vbTab, "员工", "部门", "数量", "计件工资"), String.Join(vbTab, "总计", "", "3500", "180")}, {lines(0), lines(3)})
        Assert.Equal({"导出成功！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub MaterialPurchasesLessReturnsPerMaterialOfAClass()
        ' Class 采购纸类 holds one test paper. The purchase dated before the range is left out.
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice) VALUES (N'普通单张纸', N'采购纸类', N'采购测试纸', N'张', 0.5)")
        Document("Idt_GoodsIn", "RK-CG-01", before, "ClientName", "华光纸业", "GoodsName", "采购测试纸", "GoodsAmount", 200, "GoodsSum", 100)
        Document("Idt_GoodsIn", "RK-CG-02", Today, "ClientName", "华光纸业", "GoodsName", "采购测试纸", "GoodsAmount", 1000, "GoodsSum", 500)
        Document("Idt_GoodsInOut", "TH-CG-01", Today, "ClientName", "华光纸业", "GoodsName", "采购测试纸", "GoodsAmount", 100, "GoodsSum", 50)
        Dim f = Open("Stru_Rpt_Buy_Goods", goods:=True)
        ' Within the range, 1000 sheets come in for 500 and 100 are returned for 50, so the net is
        ' 500 − 50 = 450. The total row sums only the money columns and leaves the others blank.
        Choose(f.TreeView1, "采购纸类")
        Assert.Equal({"采购测试纸 采购纸类 张 1000 500 100 50 450", "总计    500  50 450"},
                     Report(f.DataGridView1, "GoodsName", "GoodsSysID", "GoodsMetering", "InAmount", "InSum", "BackAmount", "BackSum", "NetSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub MaterialStockOpensWithTheStockBeforeTheRange()
        ' Opening stock of 100 + the 500 received before the range gives 600.
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice, GoodsInitAmount) VALUES (N'普通单张纸', N'库存纸类', N'库存测试纸', N'张', 0.5, 100)")
        Document("Idt_GoodsIn", "RK-KC-01", before, "ClientName", "华光纸业", "GoodsName", "库存测试纸", "GoodsAmount", 500)
        Document("Idt_GoodsIn", "RK-KC-02", Today, "ClientName", "华光纸业", "GoodsName", "库存测试纸", "GoodsAmount", 300)
        Document("Idt_GoodsOut", "LL-KC-01", Today, "OutReason", "其他", "GoodsName", "库存测试纸", "GoodsAmount", 200)
        Document("Idt_GoodsLose", "BS-KC-01", Today, "WritePerson", "admin", "GoodsName", "库存测试纸", "GoodsAmount", 10)
        Order("DD-KC-01", "库存客户", 900, True, Today)
        ' The order is flagged IdtKdEnd = 1 and given a 50-sheet line of the test paper.
        db.Execute("UPDATE Idt_SaleIndent SET IdtKdEnd=1 WHERE SelfNumber=N'DD-KC-01'")
        ' The record number follows the table's current maximum.
        db.Execute("INSERT INTO Idt_SaleIndent_PaperDtl (Sys_RecordNo, SelfNumber, UnitPaperName, UnitPaperDaTotal) VALUES (@r, N'DD-KC-01', N'库存测试纸', 50)", TableMaxRecord("Idt_SaleIndent_PaperDtl", "Sys_RecordNo") + 1)
        ' As the login sets it from the seeded setting: work orders' own paper counts as used.
        kchxFangshi = 0
        Dim f = Open("Stru_Rpt_GoodsStore_Buy", goods:=True)
        ' Out is 200 issued + 10 lost + 50 on the order = 260. Stock is 600 + 300 − 260 = 640, and
        ' at 0.5 each that is 320.
        Choose(f.TreeView1, "库存纸类")
        Assert.Equal({"库存测试纸 库存纸类 张 0.5 600 300 260 640 320", "总计        320"},
                     Report(f.DataGridView1, "GoodsName", "GoodsSysID", "GoodsMetering", "GoodsPrice", "IniAmount", "InAmount", "OutAmount", "GoodsCurAmount", "GoodsCurSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProfitTableMonthByMonthWithTheBalancesAtEachMonthsEnd()
        ' A past year keeps these months clear of the other tests' documents, which are dated
        ' today or two months back.
        Order("DD-LR-01", "利润客户", 5000, True, New Date(2019, 3, 10))
        Payment("Pay_InCome", "QS-LR-01", New Date(2019, 3, 12), "利润客户", 200)
        Document("Idt_GoodsIn", "RK-LR-01", New Date(2019, 4, 2), "ClientName", "华光纸业", "GoodsSum", 1000)
        Document("Idt_GoodsInOut", "TH-LR-01", New Date(2019, 4, 20), "ClientName", "华光纸业", "GoodsSum", 100)
        Document("Idt_Wjg_Ys", "YF-LR-01", New Date(2019, 5, 5), "ClientName", "精诚装订厂", "UnitSum", 300)
        Payment("Pay_Cost", "FY-LR-01", New Date(2019, 5, 6), "利润客户", 50)
        Payment("Pay_Sale", "SK-LR-01", New Date(2019, 6, 1), "利润客户", 3000)
        Payment("Pay_Buy", "FK-LR-01", New Date(2019, 6, 2), "华光纸业", 500)
        Dim f As New frmRptMonth With {.rptStruTblName = "Stru_RptCom_Month"}
        f.Show()
        ' March has sales 5000 and other income 200; April has goods in 1000 less 100 returned =
        ' 900; May has outsourcing 300 and expenses 50; June has only payments. Profit is 5200 −
        ' 900 − 350 = 3950. Receivables stay at s + 5000 until June's 3000 receipt brings them to
        ' s + 2000. Payables go p, p + 900, p + 1200, then p + 700 after the 500 paid. The year
        ' column repeats June's balance.
        f.NudYear.Value = 2019
        ' The opening debts of all clients in the shared database, read when asserting, so clients
        ' added by other tests are included.
        Dim s = CDbl(db.Scalar("SELECT sum(InitDebt) FROM Arc_Client_Sale"))
        ' The payables balance covers both purchase suppliers and outsourcing suppliers.
        Dim p = CDbl(db.Scalar("SELECT sum(InitDebt) FROM Arc_Client_Buy")) + CDbl(db.Scalar("SELECT sum(InitDebt) FROM Arc_Client_Other"))
        Assert.Equal({"销售收入 5000 0 0 0 5000", "其他收入 200 0 0 0 200", "材料采购 0 900 0 0 900", "外加工费 0 0 300 0 300", "费用支出 0 0 50 0 50", "利润 5200 -900 -350 0 3950",
                      String.Join(" ", "应收款余额", s + 5000, s + 5000, s + 5000, s + 2000, s + 2000), String.Join(" ", "应付款余额", p, p + 900, p + 1200, p + 700, p + 700)},
                     Report(f.DataGridView1, "ItemName", "Month3", "Month4", "Month5", "Month6", "YearSum"))
        Assert.Equal("利润与负债表", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintingStatisticsSumEachPressByMonthOfApprovedOrders()
        Order("DD-TJ-01", "统计客户", 1000, True, New Date(2020, 2, 10))
        Order("DD-TJ-02", "统计客户", 1000, True, New Date(2020, 3, 10))
        Order("DD-TJ-03", "统计客户", 1000, False, New Date(2020, 3, 11))
        ' Press lines per order. The 999 belongs to the unchecked order and is left out.
        For Each l In {({"DD-TJ-01", "海德堡四色机", 300}), ({"DD-TJ-01", "小森对开机", 200}), ({"DD-TJ-02", "海德堡四色机", 100}), ({"DD-TJ-03", "海德堡四色机", 999})}
            db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitJiTai, UnitSum", l(0), l(1), l(2))
        Next
        ' The month form is grouped by UnitJiTai on the order paper lines. 海德堡四色机 has 300 in
        ' February + 100 in March = 400 and 小森对开机 has 200. The totals are 500 and 100, and the
        ' year is 600.
        Dim f As New frmRptMonth With {.rptStruTblName = "Stru_RptCom_Month", .tableNameStr = "Idt_SaleIndent", .tableDtlName = "Idt_SaleIndent_PaperDtl", .tableQueryFieldName = "UnitJiTai", .isDetailRpt = True}
        f.Show()
        f.NudYear.Value = 2020
        Assert.Equal({"小森对开机 200 0 200", "海德堡四色机 300 100 400", "总计 500 100 600"}, Report(f.DataGridView1, "ItemName", "Month2", "Month3", "YearSum"))
        Assert.Equal("印刷数据统计表", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReceivablesLedgerRunsTheBalanceFromTheDebtBeforeTheRange()
        ' Opening 200 + the 1000 order − the 300 receipt, both dated before the range, gives an
        ' opening of 900.
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, InitDebt) VALUES (N'明细客户', N'出版社', N'明细甲', 200)")
        Order("DD-MX-01", "明细客户", 1000, True, before)
        Payment("Pay_Sale", "SK-MX-01", before, "明细客户", 300)
        ' The hours put the order before the receipt on the same day, which is the order the
        ' ledger runs its balance in. The balance goes 900 + 2500 = 3400, then 3400 − 50 receded −
        ' 1000 paid = 2350. The unchecked 800 order is not listed.
        Order("DD-MX-02", "明细客户", 2500, True, Today.AddHours(9))
        Order("DD-MX-03", "明细客户", 800, False, Today.AddHours(9))
        Payment("Pay_Sale", "SK-MX-02", Today.AddHours(10), "明细客户", 1000, 50)
        Dim f As New frmRptDtl With {.rptStruTblName = "Stru_RptDtl_SaleIndent"}
        f.Show()
        Choose(f.TreeView1, "明细客户")
        Assert.Equal({" 期初欠款    900", "DD-MX-02 销售定单 2500 0 0 3400", "SK-MX-02 收款 0 50 1000 2350", "总计  2500 50 1000 2350"},
                     Report(f.DataGridView1, "SelfNumber", "AccSub", "AddSum", "SubSum", "PaySum", "DebtSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PayablesLedgerListsTheGoodsInLinesEnteredAndTheReturnsAndPayments()
        db.Execute("INSERT INTO Arc_Client_Buy (ClientName, InitDebt) VALUES (N'明细纸业', 1000)")
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice) VALUES (N'版材', N'PS版', N'明细测试版', N'块', 30)")
        Document("Idt_GoodsIn", "RK-MX-01", before, "ClientName", "明细纸业", "GoodsName", "明细测试版", "GoodsSum", 400)
        ' A purchase order of 10 at 32 plus 10 transport, for a sum of 330.
        Document("Idt_BuyForm", "CG-MX-01", Today, "ClientName", "明细纸业", "GoodsName", "明细测试版", "GoodsMetering", "块", "GoodsPrice", 32, "GoodsAmount", 10, "GoodsTransSum", 10, "GoodsSum", 330)
        ' A goods-in made from that purchase order. The handler picks the order in the import
        ' dialog that opens during these steps and ticks its line before Save.
        Dim doc As New frmTypeINx With {.tableIdtName = "Idt_GoodsIn"}
        doc.Show()
        Modal.Drive(Of frmImBuyData)(Sub(d)
                                         Pick(d.DataGridView2, d.DataGridView2.Columns(0).Name, "CG-MX-01")
                                         DirectCast(d.DataGridView1.DataSource, DataTable).Rows(0)("IsSelect") = True
                                         d.btnOk.PerformClick()
                                     End Sub)
        ClickTool(doc.ToolBar1, "New")
        ClickTool(doc.ToolBar1, "Save")
        doc.Close()
        ' The goods-in number is assigned on saving, so it is looked up through the link to the
        ' purchase order.
        Dim goodsIn = CStr(db.Scalar("SELECT SelfNumber FROM Idt_GoodsIn WHERE IndentNumber=@n", "CG-MX-01"))
        ' Dated late today, so the return and the payment follow the saved goods-in in the ledger.
        Document("Idt_GoodsInOut", "TH-MX-01", Today.AddHours(23.9), "ClientName", "明细纸业", "GoodsName", "明细测试版", "GoodsSum", 50)
        Payment("Pay_Buy", "FK-MX-01", Today.AddHours(23.95), "明细纸业", 600)
        Dim f As New frmRptDtlBuy With {.rptStruTblName = "Stru_RptDtl_BuyGoods"}
        f.Show()
        ' Opening 1000 + 400 before the range = 1400. The goods-in of 330 makes 1730, the 50
        ' return 1680 and the 600 payment 1080. The purchase order itself is not a ledger row.
        Choose(f.TreeView1, "明细纸业")
        Assert.Equal({" 期初欠款     1400", goodsIn & " 采购入库 明细测试版 330 0 0 1730", "TH-MX-01 采购退货 明细测试版 0 50 0 1680", "FK-MX-01 付款  0 0 600 1080", "总计   330 50 600 1080"},
                     Report(f.DataGridView1, "SelfNumber", "AccSub", "GoodsName", "AddSum", "SubSum", "PaySum", "DebtSum"))
        Assert.Equal("应付款明细表", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CostAnalysisSetsAnOrdersCostsAgainstItsSum()
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson) VALUES (N'成本客户', N'出版社', N'成本甲')")
        Order("DD-CB-01", "成本客户", 5000, True, Today)
        ' Unchecked, so it is not listed.
        Order("DD-CB-02", "成本客户", 900, False, Today)
        Document("Idt_GoodsOut", "LL-CB-01", Today, "IndentNumber", "DD-CB-01", "GoodsName", "157克国产正度铜版纸", "GoodsSum", 1620)
        Document("Idt_Wjg_Ys", "YF-CB-01", Today, "IndentNumber", "DD-CB-01", "UnitName", "封面", "UnitSum", 705)
        Document("Idt_Wjg_Yh", "HF-CB-01", Today, "IndentNumber", "DD-CB-01", "UnitItem", "覆膜", "UnitSum", 120)
        Document("Idt_YqPutOut", "SC-CB-01", Today, "IndentNumber", "DD-CB-01", "UnitItem", "出片", "UnitSum", 160)
        Document("Idt_Sheji", "SJ-CB-01", Today, "IndentNumber", "DD-CB-01", "UnitItem", "设计", "UnitSum", 300)
        db.Execute("INSERT INTO DayReport_Wage (SelfNumber, BillDate, EmployeName, IndentNumber, WorkSum) VALUES (N'RB-CB-01', @d, N'成本工人', N'DD-CB-01', 130)", Today)
        Dim f As New frmRptSaleCost With {.rptStruTblName = "Stru_RptDtl_SaleCost"}
        f.Show()
        ' The costs are linked by IndentNumber: material 1620, outsourcing 705 + 120 = 825, plates
        ' 160, design 300 and wages 130. The total is 3035, and the profit is 5000 − 3035 = 1965.
        Choose(f.TreeView1, "成本客户")
        Assert.Equal({"DD-CB-01 成本客户 5000 1620 825 160 300 130 3035 1965", "总计  5000 1620 825 160 300 130 3035 1965"},
                     Report(f.DataGridView1, "SelfNumber", "ClientName", "GoodsSum", "MaterialSum", "WjgSum", "YqSum", "ShejiSum", "WageSum", "CostSum", "ProfitSum"))
        f.Close()
    End Sub
End Class
