''' <summary>The order statistics and production windows as the main window opens them, on orders the tests enter.
''' Each test has its own clients and orders, so that the lists of one show none of another's.</summary>
Public Class ProductionTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' The shared database fixture; every test writes its own clients and orders through it and
    ''' reads results back with Scalar and Rows.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Taken once when the class is built, so the expected daily report numbers below are "RB"
    ''' followed by this month and a four-digit sequence.
    ''' </summary>
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' The assertions on Modal.Messages compare whole lists, so each test must start with Modal
        ' reset.
        Modal.Reset()
    End Sub

    ''' <summary>A client of a salesperson and its order of 1000 (kd: its work order made).</summary>
    Private Sub Order(no As String, client As String, sum As Double, billDate As Date, Optional kd As Boolean = False, Optional checkedOrder As Boolean = False)
        ' The client is inserted only when missing, so a client used for several orders is added
        ' once. Its salesperson is the client name plus 业务, which is the node the statistics test
        ' picks.
        If CInt(db.Scalar("SELECT count(*) FROM Arc_Client_Sale WHERE ClientName=@c", client)) = 0 Then
            db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson) VALUES (@c, N'出版社', @s)", client, client & "业务")
        End If
        ' The amount is always 1000 and the price is sum / 1000. For example, 2500 gives 2.5.
        ' IdtChecked comes from checkedOrder and IdtKdEnd from kd.
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, BillDate, ClientName, SalesPerson, GoodsName, GoodsAmount, GoodsMetering, GoodsPrice, GoodsSum, GoodsComDate, IdtChecked, IdtKdEnd)" &
                   " VALUES (@n, @d, @c, @s, N'产品画册', 1000, N'本', @p, @sum, N'下周五', @k, @kd)", no, billDate, client, client & "业务", sum / 1000, sum, checkedOrder, kd)
    End Sub

    ''' <summary>
    ''' Compares as strings against the grid's bound DataTable. Single throws on no match or several
    ''' matches, so the key must be unique in the list. Writing to the returned row changes the
    ''' table that the window saves.
    ''' </summary>
    Private Shared Function Row(grid As DataGridView, column As String, value As Object) As DataRow
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(r) Convert.ToString(r(column)) = Convert.ToString(value))
    End Function

    <Fact>
    Public Sub SaleOrderStatisticsListTheOrdersOfTheRangeBySalespersonWithTotals()
        ' Only 01 and 02 are expected. 03 lies two months back and 04 belongs to another
        ' salesperson, so both fall outside the range or the picked node. The total line adds 1000
        ' + 1000 = 2000 copies, 2500 + 800 = 3300 and 1000 delivered.
        Order("DD-TJ-01", "统计甲客户", 2500, Today, checkedOrder:=True)
        Order("DD-TJ-02", "统计甲客户", 800, Today)
        Order("DD-TJ-03", "统计甲客户", 400, Today.AddMonths(-2))
        Order("DD-TJ-04", "统计乙客户", 999, Today)
        db.Execute("UPDATE Idt_SaleIndent SET GoodsOutAmount=1000, IdtJiaoHuoEnd=1 WHERE SelfNumber='DD-TJ-01'")
        Dim f As New frmSaleIdtTj With {.tableIdtName = "Idt_SaleIndent"}
        f.Show()
        Choose(f.TreeView1, "统计甲客户业务")
        Assert.Equal({"DD-TJ-01 统计甲客户 1000 2500 True 1000 True", "DD-TJ-02 统计甲客户 1000 800 False  False", "总计  2000 3300  1000 "},
                     Report(f.DataGridView1, "SelfNumber", "ClientName", "GoodsAmount", "GoodsSum", "IdtChecked", "GoodsOutAmount", "IdtJiaoHuoEnd"))
        f.Close()
    End Sub

    <Fact>
    Public Sub OrderDetailStatisticsAddUpEachOrdersLinesByClass()
        Order("DD-MX-01", "明细客户", 5000, Today)
        Order("DD-MX-02", "明细客户", 300, Today)
        ' The two paper lines add up to PaperSum 800 + 1200 = 2000, and their UnitSum 600 + 900 =
        ' 1500 appears as YsSum. So DtlSum for DD-MX-01 is 2000 + 1500 + 160 + 240 = 3900.
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperSum, UnitSum", "DD-MX-01", "封面", 800.0, 600.0)
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperSum, UnitSum", "DD-MX-01", "内文", 1200.0, 900.0)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitSum", "DD-MX-01", "晒版", 160.0)
        db.Line("Idt_SaleIndent_YhDtl", "SelfNumber, UnitItem, UnitSum", "DD-MX-01", "覆膜", 240.0)
        db.Line("Idt_SaleIndent_OtherDtl", "SelfNumber, UnitItem, UnitSum", "DD-MX-02", "运费", 50.0)
        Dim f As New frmSaleDtlTj
        f.Show()
        Choose(f.TreeView1, "明细客户")
        ' DD-MX-02 has only its 50 of other costs. The 总计 line adds both orders: 3900 + 50 = 3950
        ' and 5000 + 300 = 5300.
        Assert.Equal({"DD-MX-01 2000 1500 160 240 0 3900 5000", "DD-MX-02 0 0 0 0 50 50 300", "总计 2000 1500 160 240 50 3950 5300"},
                     Report(f.DataGridView1, "SelfNumber", "PaperSum", "YsSum", "YqSum", "YhSum", "OtherSum", "DtlSum", "GoodsSum"))
        f.Close()
    End Sub

    <Fact>
    Public Sub OrderClassListShowsOneDetailTablesLinesWithTheirOrdersAndOpensTheWorkOrder()
        ' DD-FL-02's only line is in the pre-press table, so it must not show in this post-press
        ' list.
        Order("DD-FL-01", "分类客户", 3000, Today, kd:=True)
        Order("DD-FL-02", "分类客户", 1000, Today)
        db.Line("Idt_SaleIndent_YhDtl", "SelfNumber, UnitName, UnitItem, UnitAmount, UnitSum", "DD-FL-01", "封面", "覆膜", 1000.0, 200.0)
        db.Line("Idt_SaleIndent_YhDtl", "SelfNumber, UnitName, UnitItem, UnitAmount, UnitSum", "DD-FL-01", "成品", "胶装", 1000.0, 500.0)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitAmount, UnitSum", "DD-FL-02", "排版", 1.0, 80.0)
        Dim f As New frmQueryGdData With {.tableIdtName = "Idt_SaleIndent", .DtlIdtName = "Idt_SaleIndent_YhDtl"}
        f.Show()
        Assert.Equal("定单分类明细表（印后）", f.Text)
        Dim rows = Report(f.DataGridView1, "SelfNumber", "ClientName", "UnitItem", "UnitSum")
        ' Filtered to this client because other tests' orders share the database and may also be
        ' listed.
        Assert.Equal({"DD-FL-01 分类客户 覆膜 200", "DD-FL-01 分类客户 胶装 500"}, rows.Where(Function(r) r.Contains("分类客户")).ToArray())
        Assert.DoesNotContain(rows, Function(r) r.StartsWith("DD-FL-02"))
        Dim lines = CType(f.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow)().ToList()
        ' The last row must be 总计, and its UnitSum must equal the sum of every row above it, with
        ' nulls read through MayBeNullToDbl.
        Assert.Equal({"总计", CObj(lines.Take(lines.Count - 1).Sum(Function(r) MayBeNullToDbl(r("UnitSum"))))}, {lines.Last()("SelfNumber"), lines.Last()("UnitSum")})
        Pick(f.DataGridView1, "SelfNumber", "DD-FL-01")
        Dim opened As String = Nothing
        ' Registered before Look is clicked so it handles the frmTypeINPro that Look opens. It
        ' records which order was opened and whether it was opened only to look.
        Modal.Drive(Of frmTypeINPro)(Sub(p)
                                         opened = p.modifySelfNumber & " " & p.onlyLook
                                         p.Close()
                                     End Sub)
        ClickTool(f.ToolBar1, "Look")
        f.Close()
        Assert.Equal("DD-FL-01 True", opened)
    End Sub

    <Fact>
    Public Sub DailyReportEntriesAreNumberedPricedAndSavedWithTheOneDeleted()
        ' An existing record that the window deletes. The last assertion checks that it is gone
        ' after saving.
        db.Execute("INSERT INTO DayReport_Wage (SelfNumber, BillDate, EmployeName, IndentNumber, ProcessName, WorkAmount, WorkPrice, WorkSum) VALUES ('RB-OLD-01', @d, N'张三', N'DD-RB-00', N'印刷', 10, 1, 10)", Today)
        Dim f As New frmDayWage
        ' The handler drives the dialog once ShowDialog opens it, so it must be set up before
        ' ShowDialog is called.
        Modal.Drive(Of frmDayWage)(
            Sub(d)
                Dim grid = d.CbxDataGridView1.UserDGView
                Pick(grid, "SelfNumber", "RB-OLD-01")
                ClickTool(d.ToolBar1, "Del")
                ClickTool(d.ToolBar1, "Add")
                ClickTool(d.ToolBar1, "Add")
                ' The two new rows are picked by their Added state. The deleted old row is not
                ' among them.
                Dim added = CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Where(Function(r) r.RowState = DataRowState.Added).ToArray()
                For Each r In added
                    r("IndentNumber") = "DD-RB-01"
                    r("ProcessName") = "覆膜"
                    r("WorkAmount") = 1500
                    r("WorkPrice") = 0.25
                Next
                ' A record with no worker is refused, and nothing is saved.
                ClickTool(d.ToolBar1, "Save")
                ' WorkSum is expected as amount × price: 1500 × 0.25 = 375 and 500 × 0.25 = 125.
                ' The numbers follow the order of adding, 0001 then 0002.
                added(0)("EmployeName") = "张三"
                added(1)("EmployeName") = "李四"
                added(1)("WorkAmount") = 500
                ClickTool(d.ToolBar1, "Save")
                ClickTool(d.ToolBar1, "Exit")
            End Sub)
        f.ShowDialog()
        ' Each save asks for confirmation first. The first save is then refused for its missing
        ' worker.
        Assert.Equal({"确实保存吗？", "请选择员工！", "确实保存吗？"}, Modal.Messages)
        Dim saved = db.Rows("SELECT SelfNumber, EmployeName, WorkAmount, WorkSum, WritePerson, BillDate FROM DayReport_Wage WHERE IndentNumber=@n ORDER BY SelfNumber", "DD-RB-01").Rows
        Assert.Equal({New Object() {"RB" & month & "0001", "张三", 1500.0, 375.0, "admin", Today}, New Object() {"RB" & month & "0002", "李四", 500.0, 125.0, "admin", Today}},
                     saved.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray())
        Assert.Equal(0, CInt(db.Scalar("SELECT count(*) FROM DayReport_Wage WHERE SelfNumber='RB-OLD-01'")))
    End Sub

    <Fact>
    Public Sub PrintSchedulePutsLinesOnPressesAndThePressTasksListThem()
        Order("DD-PB-01", "排班客户", 4000, Today, kd:=True)
        Order("DD-PB-02", "排班客户", 1000, Today)
        ' db.Line returns the new line's Sys_RecordNo. It is used to find the line in the grid and
        ' to read it back.
        Dim cover = db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperName, UnitPaperTotal", "DD-PB-01", "封面", "157克铜版纸", 500.0)
        Dim inner = db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperName, UnitPaperTotal", "DD-PB-01", "内文", "80克双胶纸", 4000.0)
        ' This order has no work order made. Its line is expected to stay unscheduled with null
        ' date and press.
        Dim notMade = db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperName, UnitPaperTotal", "DD-PB-02", "内文", "80克双胶纸", 100.0)
        Dim day = Today.AddDays(3)
        Dim f As New frmPaiBan With {.DtlIdtName = "Idt_SaleIndent_PaperDtl"}
        Dim listed As String() = Nothing
        Modal.Drive(Of frmPaiBan)(
            Sub(d)
                Dim grid = d.CbxDataGridView1.UserDGView
                listed = Report(grid, "SelfNumber", "ClientName", "UnitName")
                ' Only the press and date columns can be edited here. ClientName is read-only.
                Assert.True(grid.Columns("UnitJiTai").Visible And Not grid.Columns("UnitJiTai").ReadOnly And grid.Columns("UnitBillDate").Visible And grid.Columns("ClientName").ReadOnly)
                Row(grid, "Sys_RecordNo", cover)("UnitBillDate") = day
                Row(grid, "Sys_RecordNo", cover)("UnitJiTai") = "海德堡四色机"
                Row(grid, "Sys_RecordNo", inner)("UnitBillDate") = day.AddDays(1)
                Row(grid, "Sys_RecordNo", inner)("UnitJiTai") = "海德堡四色机"
                ClickTool(d.ToolBar1, "Save")
                ' Once scheduled, the lines are listed only with 已排产 ticked.
                ClickTool(d.ToolBar1, "List")
                ' After saving, listing again with the default options leaves out both scheduled
                ' DD-PB-01 lines.
                Assert.Empty(CType(grid.DataSource, DataTable).Select("SelfNumber='DD-PB-01'"))
                ClickTool(d.ToolBar1, "Exit")
            End Sub)
        f.ShowDialog()
        Assert.Equal("印刷排班", f.Text)
        Assert.Equal({"DD-PB-01 排班客户 封面", "DD-PB-01 排班客户 内文"}, listed.Where(Function(r) r.Contains("排班客户")).ToArray())
        ' Ordered by Sys_RecordNo, the rows come back in insert order: cover, inner, then notMade.
        Assert.Equal({New Object() {day, "海德堡四色机"}, New Object() {day.AddDays(1), "海德堡四色机"}, New Object() {DBNull.Value, DBNull.Value}},
                     db.Rows("SELECT UnitBillDate, UnitJiTai FROM Idt_SaleIndent_PaperDtl WHERE Sys_RecordNo IN (@a, @b, @c) ORDER BY Sys_RecordNo", cover, inner, notMade).Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray())

        Dim tasks As New frmQueryJitaiTime
        tasks.Show()
        ' With the range ending on day, only the cover's 500 is scheduled within it. Moving the
        ' end to day + 1 adds the inner 4000, giving 4500.
        tasks.DTPto.Value = day
        Choose(tasks.TreeView1, "海德堡四色机")
        Assert.Equal({"海德堡四色机 DD-PB-01 排班客户 封面 500", "总计    500"}, Report(tasks.DataGridView1, "UnitJiTai", "SelfNumber", "ClientName", "UnitName", "UnitPaperTotal"))
        tasks.DTPto.Value = day.AddDays(1)
        ClickTool(tasks.ToolBar1, "List")
        Assert.Equal("总计 4500", Report(tasks.DataGridView1, "UnitJiTai", "UnitPaperTotal").Last())
        tasks.Close()
    End Sub

    <Fact>
    Public Sub ProcessProgressSetsEachStepOfAnOrderAgainstTheDailyReports()
        ' DD-JD-02 has no work order made and is not expected. For 印刷, the two paper lines add to
        ' 1500 against reports of 600 + 200 = 800, leaving 700. The earlier date, Today + 1, is
        ' shown. 覆膜 counts only DD-JD-01's 300, not DD-JD-02's 50.
        Order("DD-JD-01", "进度客户", 6000, Today, kd:=True)
        Order("DD-JD-02", "进度客户", 1000, Today)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitAmount", "DD-JD-01", "排版", 1.0)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitAmount", "DD-JD-01", "晒版", 4.0)
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperTotal, UnitBillDate", "DD-JD-01", "封面", 500.0, Today.AddDays(2))
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, UnitPaperTotal, UnitBillDate", "DD-JD-01", "内文", 1000.0, Today.AddDays(1))
        db.Line("Idt_SaleIndent_YhDtl", "SelfNumber, UnitName, UnitItem, UnitAmount", "DD-JD-01", "封面", "覆膜", 1000.0)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitAmount", "DD-JD-02", "排版", 1.0)
        db.Execute("INSERT INTO DayReport_Wage (SelfNumber, EmployeName, IndentNumber, ProcessName, WorkAmount) VALUES ('RB-JD-01', N'张三', 'DD-JD-01', N'晒版', 4)," &
                   " ('RB-JD-02', N'张三', 'DD-JD-01', N'印刷', 600), ('RB-JD-03', N'李四', 'DD-JD-01', N'印刷', 200), ('RB-JD-04', N'李四', 'DD-JD-01', N'覆膜', 300), ('RB-JD-05', N'李四', 'DD-JD-02', N'覆膜', 50)")
        Dim f As New frmGdJdque
        f.Show()
        Choose(f.TreeView1, "进度客户")
        Assert.Equal({"DD-JD-01 印前 排版  1 0 1", "DD-JD-01 印前 晒版  4 4 0", "DD-JD-01 印刷 印刷 " & Today.AddDays(1).ToString() & " 1500 800 700", "DD-JD-01 印后 覆膜  1000 300 700"},
                     Report(f.DataGridView1, "SelfNumber", "StepKind", "StepName", "UnitBillDate", "StepAmount", "DoneAmount", "LeftAmount"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProgressMarkIsSavedWithP92AndRefusedWithoutIt()
        Order("DD-BJ-01", "标记客户", 2000, Today, kd:=True)
        ' With only P610 the window opens to look: the mark cannot be changed or saved.
        db.Execute("INSERT INTO _AllUsers (MyUserName, MyPassWord, MyUserRole, P610) VALUES ('jindu', '888888', N'操作员', 1)")
        db.AsUser("jindu", Sub()
                               Dim look As New frmGdJdSetQue With {.tableIdtName = "Idt_SaleIndent", .allowBj = havePermit("P92", CurrentUserName)}
                               look.Show()
                               Dim lookGrid = look.CbxDataGridView1.UserDGView
                               Assert.True(lookGrid.Columns("IdtJdMark").Visible And lookGrid.Columns("IdtJdMark").ReadOnly)
                               ' The edit goes into the bound row directly, past the read-only
                               ' column, so that Save itself must refuse it.
                               Row(lookGrid, "SelfNumber", "DD-BJ-01")("IdtJdMark") = "印刷"
                               ClickTool(look.ToolBar1, "Save")
                               look.Close()
                           End Sub)
        ' Save gives the permission message. Closing with the row changed asks whether to quit
        ' without saving, and nothing reaches the database.
        Assert.Equal({"您没有此操作权限！", "不存盘退出吗？"}, Modal.Messages)
        Assert.Equal(DBNull.Value, db.Scalar("SELECT IdtJdMark FROM Idt_SaleIndent WHERE SelfNumber='DD-BJ-01'"))

        ' Cleared so that only the second part's messages are compared.
        Modal.Messages.Clear()
        ' Outside AsUser the current user is admin, who holds P92. That is why the mark column is
        ' editable and admin is saved as IdtJdPerson.
        Dim f As New frmGdJdSetQue With {.tableIdtName = "Idt_SaleIndent", .allowBj = havePermit("P92", CurrentUserName)}
        f.Show()
        Dim grid = f.CbxDataGridView1.UserDGView
        Assert.False(grid.Columns("IdtJdMark").ReadOnly)
        Assert.True(grid.Columns("IdtKdEnd").ReadOnly)
        Row(grid, "SelfNumber", "DD-BJ-01")("IdtJdMark") = "印刷"
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({"确实保存吗？"}, Modal.Messages)
        Dim saved = db.Rows("SELECT IdtJdMark, IdtJdPerson, IdtJdTime, IdtKdEnd FROM Idt_SaleIndent WHERE SelfNumber='DD-BJ-01'").Rows(0)
        ' The mark is saved with the person and time of marking. IdtKdEnd stays true, since that
        ' column is read-only.
        Assert.Equal(New Object() {"印刷", "admin", True}, {saved(0), saved(1), saved(3)})
        Assert.Equal(Today, CDate(saved(2)).Date)
    End Sub

    <Fact>
    Public Sub AnUnchangedProgressListIsNotSaved()
        Order("DD-BJ-02", "未改客户", 2000, Today, kd:=True)
        Dim f As New frmGdJdSetQue With {.tableIdtName = "Idt_SaleIndent", .allowBj = havePermit("P92", CurrentUserName)}
        f.Show()
        Dim grid = f.CbxDataGridView1.UserDGView
        grid.Focus()
        ' Moving the current cell onto the mark column without editing it still leaves no change
        ' to save, so IdtJdPerson stays null.
        grid.CurrentCell = grid.Rows(Array.IndexOf(Column(grid, "SelfNumber"), "DD-BJ-02")).Cells("IdtJdMark")
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({"没有需要保存的修改！"}, Modal.Messages)
        Assert.Equal(DBNull.Value, db.Scalar("SELECT IdtJdPerson FROM Idt_SaleIndent WHERE SelfNumber='DD-BJ-02'"))
    End Sub
End Class
