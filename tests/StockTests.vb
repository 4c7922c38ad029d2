''' <summary>The machine maintenance plan (frmBaoyangPlan with frmImMachineForPlan), done and checked in
''' frmBaoyangAndCheck, and the record query frmBaoyangQue.</summary>
Public Class MaintenancePlanTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' Shared across every test of the class through IClassFixture, so rows one test writes stay
    ''' visible to the others.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance for each test, so this runs before every test; each test's
        ' closing assertion on Modal.Messages lists only what that test raised, so it needs this
        ' starting point.
        Modal.Reset()
    End Sub

    Private Function Plan(machine As String) As Object()()
        Return db.Rows("SELECT BillDate, BaoyangItem, BaoyangZhouqi, BaoyangJifen, IsFinish, IsChecked, MachinePerson FROM Machine_Plan WHERE MachineName=@m ORDER BY Sys_RecordNo",
                       machine).Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray()
    End Function

    <Fact>
    Public Sub PlanOfTwoItemsIsSavedReadBackDoneCheckedAndFound()
        db.Execute("INSERT INTO Arc_MachineTop (MachineTopID, MachineName) VALUES (N'印刷设备', N'小森对开机')")
        db.Execute("INSERT INTO Arc_Machine (MachineTopID, MachineName, BaoyangItem, MachineJyPerson, BaoyangZhouqi, BaoyangJifen) VALUES" &
                   " (N'印刷设备', N'小森对开机', N'墨辊检查', N'吴刚', 30, 3), (N'印刷设备', N'小森对开机', N'链条润滑', N'吴刚', 7, 2)")
        Dim f As New frmBaoyangPlan
        f.Show()
        ' Registered before the Add click, because that click opens frmImMachineForPlan and the
        ' handler has to be waiting. Picking the machine fills DataGridView1 with its items, and
        ' every one of them is marked IsSelect before OK.
        Modal.Drive(Of frmImMachineForPlan)(Sub(d)
                                                Pick(d.DataGridView2, "MachineName", "小森对开机")
                                                For Each r As DataRow In CType(d.DataGridView1.DataSource, DataTable).Rows
                                                    r("IsSelect") = True
                                                Next
                                                d.btnOk.PerformClick()
                                            End Sub)
        f.btnAdd.PerformClick()
        f.btnSave.PerformClick()
        ' Reloads the saved plan into the grid, so the assertion below reads stored rows, not the
        ' rows still held in memory.
        f.btnHistory.PerformClick()
        Assert.Equal({"墨辊检查", "链条润滑"}, Column(f.DataGridView1, "BaoyangItem"))
        f.btnExit.PerformClick()
        ' Each item is stored with today as BillDate, not finished, not checked, and with an empty
        ' MachinePerson.
        Assert.Equal({New Object() {Today, "墨辊检查", 30, 3.0, False, False, ""}, New Object() {Today, "链条润滑", 7, 2.0, False, False, ""}}, Plan("小森对开机"))

        ' The two permissions come from the current user, as the main window would pass them.
        Dim c As New frmBaoyangAndCheck With {.baoyangPermit = havePermit("P518", CurrentUserName), .checkPermit = havePermit("P519", CurrentUserName)}
        c.Show()
        c.btnHistory.PerformClick()
        Pick(c.DataGridView1, "BaoyangItem", "链条润滑")
        c.btnBaoyang.PerformClick()
        c.btnCheck.PerformClick()
        c.btnExit.PerformClick()

        Dim q As New frmBaoyangQue
        q.Show()
        Assert.Equal({"墨辊检查", "链条润滑"}, Column(q.DataGridView1, "BaoyangItem"))
        ' Setting the machine and clearing chk_Ck1 before List narrows the list from both items to
        ' the one that was done and checked.
        q.ComMachine.Text = "小森对开机"
        q.chk_Ck1.Checked = False
        ClickTool(q.ToolBar1, "List")
        Assert.Equal({"链条润滑"}, Column(q.DataGridView1, "BaoyangItem"))
        ' The done action appends ",admin" to the empty MachinePerson, while CheckPerson holds the
        ' bare name.
        Assert.Equal({",admin", "admin"}, {CStr(q.DataGridView1.Rows(0).Cells("MachinePerson").Value), CStr(q.DataGridView1.Rows(0).Cells("CheckPerson").Value)})
        Assert.Equal("共有 1 条符合条件的记录！", q.StatusBarPanel1.Text)
        Dim pages As New List(Of Integer)
        ' Collects the page count of each preview that mnuPrintView renders. The single entry 1
        ' means one preview of one page.
        Preview.Render(pages)
        q.mnuPrintView.PerformClick()
        ClickTool(q.ToolBar1, "Exit")
        Assert.Equal({1}, pages)
        Assert.Equal({"确实保存吗？", "确实进行吗？", "确实进行吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub AMonthIsGeneratedFromTheItemsCyclesOnceOnly()
        ' A month two away from this one, so that the month before it holds no record of the other test.
        Dim m = If(Today.Month > 2, Today.Month - 2, Today.Month + 2)
        Dim f As New frmBaoyangPlan
        f.Show()
        ' The month is typed as its number. btnPrePai then generates that month's rows from the
        ' items' cycles.
        f.cbxMonth.Text = CStr(m)
        f.btnPrePai.PerformClick()
        f.btnSave.PerformClick()
        f.Close()
        ' For an item on a 7-day cycle the dates start on the 1st. A month shorter than 29 days,
        ' such as a 28-day February, drops the 29th and leaves four dates.
        Dim weekly = {1, 8, 15, 22, 29}.Where(Function(d) d <= Date.DaysInMonth(Today.Year, m)).Select(Function(d) New Date(Today.Year, m, d)).ToArray()
        ' The whole table is queried, with no month filter, so this holds only while no other test
        ' stores this item.
        Assert.Equal(weekly, db.Rows("SELECT BillDate FROM Machine_Plan WHERE BaoyangItem=N'水辊清洗' ORDER BY BillDate").Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0))))
        ' The machine's rows in the month number exactly as many as the weekly item's dates.
        Assert.Equal(weekly.Length, CInt(db.Scalar("SELECT count(*) FROM Machine_Plan WHERE MONTH(BillDate)=@m AND MachineName=N'海德堡四色机'", m)))
        f = New frmBaoyangPlan
        f.Show()
        f.cbxMonth.Text = CStr(m)
        ' A second generation for a month that already has rows is refused. Nothing is saved this
        ' time, so the refusal follows the first save's confirmation as the only other message.
        f.btnPrePai.PerformClick()
        f.Close()
        Assert.Equal({"确实保存吗？", "已有此月的计划数据，不能重新生成！"}, Modal.Messages)
    End Sub
End Class

''' <summary>The stocktake (frmReStock) and the stock queries of the company's own materials (frmCheckKc) and
''' of the clients' own paper (frmCheckSelfKc), over documents entered in frmTypeINx.</summary>
Public Class MaterialStockTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' The year and month of today, the middle part of the document numbers the tests expect, as in
    ''' the first stocktake's number ending 0001.
    ''' </summary>
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
        ' As the login sets it from the seeded setting: work orders' own paper and plates count as used.
        kchxFangshi = 0
    End Sub

    ''' <summary>An approved sales order whose work order is made, with one paper line.</summary>
    Private Sub WorkOrder(no As String, client As String, paper As String, sheets As Double, zl As Boolean)
        ' The order is stored approved (IdtChecked=1) and with its work order made (IdtKdEnd=1).
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, ClientName, GoodsName, GoodsAmount, GoodsPrice, GoodsSum, IdtChecked, IdtKdEnd) VALUES (@n, @c, N'产品画册', 1000, 2, 2000, 1, 1)", no, client)
        db.Execute("INSERT INTO Idt_SaleIndent_PaperDtl (Sys_RecordNo, SelfNumber, UnitName, UnitPaperName, UnitPaperTotal, UnitPaperDaTotal, UnitPaperZL, UnitPaperWjg) VALUES (@r, @n, N'内文', @p, @t, @d, @z, 0)",
                   TableMaxRecord("Idt_SaleIndent_PaperDtl", "Sys_RecordNo") + 1, no, paper, sheets * 2, sheets, zl)
    End Sub

    ''' <summary>frmTypeINx on a table as the main window opens it, 增加新单, the import dialog taking the
    ''' first line of the source document key, saved.</summary>
    Private Shared Function Enter(Of T As Form)(table As String, key As String, Optional change As Action(Of frmTypeINx) = Nothing) As frmTypeINx
        ' tableIdtName is set before Show, because the form opens on that table.
        Dim f As New frmTypeINx With {.tableIdtName = table}
        f.Show()
        ' The dialog type is generic, so its grids and button are reached by control name. Only
        ' the first line of the picked document is selected.
        Modal.Drive(Of T)(Sub(d)
                              Pick(DirectCast(d.Controls("DataGridView2"), DataGridView), "SelfNumber", key)
                              DirectCast(DirectCast(d.Controls("DataGridView1"), DataGridView).DataSource, DataTable).Rows(0)("IsSelect") = True
                              DirectCast(d.Controls("btnOk"), Button).PerformClick()
                          End Sub)
        ClickTool(f.ToolBar1, "New")
        If change IsNot Nothing Then change(f)
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' The closed form is returned so its fields can still be read.
        Return f
    End Function

    <Fact>
    Public Sub StocktakeOfAClassSavesBookAndCountedAmounts()
        Dim f As New frmReStock
        f.Show()
        Pick(f.DataGridView2, "GoodsSysID", "铜版纸")
        Dim lines = CType(f.DataGridView1.DataSource, DataTable)
        ' Before counting, each line shows its book amount with a zero difference.
        Assert.Equal({"128克进口大度铜版纸 20 0", "157克国产正度铜版纸 1000 0"}, Report(f.DataGridView1, "GoodsName", "GoodsKcAmount", "GoodsYkAmount"))
        lines.Rows(0)("GoodsPdAmount") = 18
        lines.Rows(1)("GoodsPdAmount") = 1005
        f.txtMemo.Text = "月末盘点"
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' The difference is the counted amount minus the book amount: 18−20 = −2 and 1005−1000 =
        ' 5. The sums −883 and 4.05 work out to 441.5 per unit on the first line and 0.81 per unit
        ' on the second.
        Assert.Equal({New Object() {"PD" & month & "0001", Today, "admin", "月末盘点", "128克进口大度铜版纸", "令", 20.0, 18.0, -2.0, -883.0},
                      New Object() {"PD" & month & "0001", Today, "admin", "月末盘点", "157克国产正度铜版纸", "张", 1000.0, 1005.0, 5.0, 4.05}},
                     db.Rows("SELECT SelfNumber, BillDate, WritePerson, idtMemo1, GoodsName, GoodsMetering, GoodsKcAmount, GoodsPdAmount, GoodsYkAmount, ROUND(GoodsYkSum, 2) FROM GoodsPanDian_Buy ORDER BY Sys_RecordNo").Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray))
        Assert.Equal({"确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub StockOfAMaterialAfterGoodsInAndAnIssue()
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice, GoodsInitAmount) VALUES (N'普通单张纸', N'双胶纸', N'70克双胶纸', N'张', 0.3, 100)")
        db.Execute("INSERT INTO Idt_BuyForm (SelfNumber, ClientName, GoodsTotalSum) VALUES (N'CG2024060001', N'华光纸业', 150)")
        db.Execute("INSERT INTO Idt_BuyForm_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsPrice, GoodsAmount, GoodsTransSum, GoodsSum) VALUES (1, N'CG2024060001', N'70克双胶纸', N'张', 0.3, 500, 0, 150)")
        Enter(Of frmImBuyData)("Idt_GoodsIn", "CG2024060001")
        WorkOrder("DD2024060001", "华文出版社", "70克双胶纸", 200, False)
        Enter(Of frmImGdsActOutData)("Idt_GoodsOut", "DD2024060001")
        Dim f As New frmCheckKc
        f.Show()
        Dim kind = f.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "双胶纸")
        f.TreeView1.SelectedNode = kind
        ' Balance 100 + 500 − 200 = 400, and value 400 × 0.3 = 120 at the archive price.
        Assert.Equal({"No0 70克双胶纸 100 500 200 400 120", "总计  100 500 200 400 120"}, Report(f.DataGridView1, "SelfNumber", "GoodsName", "GoodsInitAmount", "GoodsInAmount", "GoodsOutAmount", "GoodsKcAmount", "GoodsKcSum"))
        f.TreeView1.SelectedNode = kind.Nodes(0)
        ' Selecting the material instead of its kind lists one line per document: the opening
        ' amount, the goods-in document numbered from this month, and the work order's paper.
        Assert.Equal({"期初 期初库存 100 0 0", "RK" & month & "0001 采购入库单 0 500 0", "DD2024060001 工单用纸 0 0 200", "总计  100 500 200"},
                     Report(f.DataGridView1, "SelfNumber", "IdtKind", "GoodsInitAmount", "GoodsInAmount", "GoodsOutAmount"))
        ' Row 3 is the total line, and it carries the balance of 400.
        Assert.Equal(400.0, CType(f.DataGridView1.DataSource, DataTable).Rows(3)("GoodsKcAmount"))
        ' Counted by issues instead: the work order's own issue, not its paper.
        kchxFangshi = 1
        ClickTool(f.ToolBar1, "List")
        Assert.Equal({"期初 100 0 0", "RK" & month & "0001 0 500 0", "LL" & month & "0001 0 0 200", "总计 100 500 200"},
                     Report(f.DataGridView1, "SelfNumber", "GoodsInitAmount", "GoodsInAmount", "GoodsOutAmount"))
        ' An end date of yesterday leaves out every document made today, so only the opening
        ' amount remains.
        f.DTPto.Value = Today.AddDays(-1)
        ClickTool(f.ToolBar1, "List")
        Assert.Equal({"期初 100 0 0", "总计 100 0 0"}, Report(f.DataGridView1, "SelfNumber", "GoodsInitAmount", "GoodsInAmount", "GoodsOutAmount"))
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        f.Close()
        Assert.Equal({1}, pages)
        ' The goods-out detail that was imported from the work order carries this out-reason.
        Assert.Equal("工单", db.Scalar("SELECT OutReason FROM Idt_GoodsOut_Dtl d INNER JOIN Idt_GoodsOut h ON d.SelfNumber=h.SelfNumber WHERE GoodsName=N'70克双胶纸'"))
    End Sub

    <Fact>
    Public Sub ClientsOwnPaperAfterASelfSuppliedGoodsInLessItsWorkOrder()
        WorkOrder("DD2024060002", "华文出版社", "客户来纸80克双胶", 3000, True)
        ' 3200 sheets come in against a work order of 3000, which leaves a stock of 200.
        Enter(Of frmImPaperForSelfIn)("Idt_SelfGoodsIn", "DD2024060002", Sub(f) f.usedIdtDtlDt.Rows(0)("GoodsAmount") = 3200)
        Dim q As New frmCheckSelfKc
        q.Show()
        ' The first child of the first root is the client. Its own first child is the paper.
        Dim client = q.TreeView1.Nodes(0).Nodes(0)
        Assert.Equal({"华文出版社", "客户来纸80克双胶"}, {client.Text, client.Nodes(0).Text})
        q.TreeView1.SelectedNode = client
        Assert.Equal({"No0 华文出版社 客户来纸80克双胶 3200 3000 200", "总计   3200 3000 200"},
                     Report(q.DataGridView1, "SelfNumber", "ClientName", "GoodsName", "GoodsInAmount", "GoodsOutAmount", "GoodsKcAmount"))
        q.TreeView1.SelectedNode = client.Nodes(0)
        ' The work order line is listed before the goods-in document.
        Assert.Equal({"DD2024060002 工单用纸 0 3000", "ZR" & month & "0001 自带料入库单 3200 0", "总计  3200 3000"},
                     Report(q.DataGridView1, "SelfNumber", "IdtKind", "GoodsInAmount", "GoodsOutAmount"))
        q.Close()
    End Sub
End Class
