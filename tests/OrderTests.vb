''' <summary>
''' Sales orders and work orders, through the order list (frmFindToChk) as the main window's 定单管理 and
''' 工单查看/修改 open it, and the work order as its 生产工单 opens frmTypeINPro.
''' </summary>
Public Class OrderTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' The fixture is shared by every test in this class, so rows written by one test stay visible
    ''' to the others; that is why each test uses its own order number, DD2024060001 to
    ''' DD2024060010.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor runs before every test.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Clears the Modal state so that Modal.Messages, asserted at the end of each test, holds
        ' only the messages that test produced.
        Modal.Reset()
    End Sub

    ''' <summary>An order of 10000 brochures for 5000, written by writer (approved when checked).</summary>
    Private Sub Order(no As String, writer As String, Optional checked As Boolean = False, Optional goods As String = "产品画册")
        ' The positional values fill @n, @w, @g and @c in that order. The fixed amount and price
        ' give the sum: 10000 × 0.5 = 5000, which the work order tests below split into cost lines
        ' and a balancing line.
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, WritePerson, ClientName, SalesPerson, GoodsName, GoodsCountry, GoodsAmount, GoodsMetering, GoodsPrice, GoodsSum, IdtChecked)" &
                   " VALUES (@n, @w, N'华文出版社', N'周明', @g, N'A4', 10000, N'本', 0.5, 5000, @c)", no, writer, goods, checked)
    End Sub

    Private Function Header(columns As String, no As String) As Object()
        ' Returns the values in the same order as the column list, so callers compare them with
        ' one Object array. If no order has that number, Rows(0) throws. The columns text is
        ' pasted into the SQL, so it must be a valid select list.
        Return db.Rows("SELECT " & columns & " FROM Idt_SaleIndent WHERE SelfNumber=@n", no).Rows(0).ItemArray
    End Function

    ''' <summary>Opens the order list as the main window does for the current user (sale: 定单管理 with
    ''' P32/P33/P34, else 工单查看/修改 with P52/P53/P54), drives it and closes it.</summary>
    Private Shared Sub OrderList(sale As Boolean, drive As Action(Of frmFindToChk))
        ' The three rights are read by position: the first becomes checkPermit, the second
        ' lookPermit and the third modifyPermit.
        Dim rights = If(sale, {"P32", "P33", "P34"}, {"P52", "P53", "P54"})
        ' Permits are read from the database for CurrentUserName when the list opens. A test that
        ' switches user through db.AsUser therefore has to open the list inside that call.
        Dim f As New frmFindToChk With {.curIssaleIdt = sale, .checkPermit = havePermit(rights(0), CurrentUserName), .lookPermit = havePermit(rights(1), CurrentUserName),
            .modifyPermit = havePermit(rights(2), CurrentUserName), .tableIdtName = "Idt_SaleIndent"}
        ' The handler is queued before ShowDialog, which blocks until the window closes. Closing w
        ' after driving it is what lets ShowDialog return. Handlers that drive must queue their
        ' own dialogs before the click that opens them.
        Modal.Drive(Of frmFindToChk)(Sub(w)
                                         drive(w)
                                         w.Close()
                                     End Sub)
        f.ShowDialog()
    End Sub

    ''' <summary>The next modal T, which opens a dialog in its Load, is driven once that Load is done: T shows
    ''' before that dialog and is handed the handler queued first, so queue this before the dialog's.</summary>
    Private Shared Sub DriveAfterLoad(Of T As Form)(handle As Action(Of T))
        ' BeginInvoke posts the work to the form's message queue. The handler therefore runs only
        ' after the Load that is still running, and the dialog Load opened, have finished.
        ' Modal.Run is then given f and a closing action, so T is shut after handle.
        Modal.Drive(Of T)(Sub(f) f.BeginInvoke(New Action(Sub() Modal.Run(Sub(x) handle(DirectCast(x, T)), f, Sub(x) x.Close()))))
    End Sub

    ''' <summary>Types an order for the example client into the order window; leaving the amount sets the unit price.</summary>
    Private Shared Sub Enter(h As frmTypeINHt, goods As String, amount As String, sum As String)
        ' Setting -1 first makes the next assignment a real change, so selection handling runs
        ' even when the client was already selected.
        h.ComClientName.SelectedIndex = -1
        h.ComClientName.SelectedIndex = h.ComClientName.FindStringExact("华文出版社")
        h.TextGoodsName.Text = goods
        h.TextGoodsAmount.Text = amount
        h.txtGdsZj.Text = sum
        ' Focusing the sum box and then moving focus to the goods name makes the sum box lose
        ' focus. Its leave handling fills the unit price, for example 1200 / 5000 = 0.24 in the
        ' first test.
        h.txtGdsZj.Focus()
        h.TextGoodsName.Focus()
    End Sub

    Private Shared Sub DoubleClickCell(grid As DataGridView, row As Integer, col As String)
        ' Handlers that read CurrentCell see the double-clicked cell only because it is set before
        ' the event is raised.
        grid.CurrentCell = grid.Rows(row).Cells(col)
        ' OnCellDoubleClick is protected, and DataGridView has no public way to raise a double
        ' click. The method is called through reflection with the column index looked up by name.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(col).Index, row)})
    End Sub

    <Fact>
    Public Sub NewOrdersAreEnteredFromTheListAndNumberedInTurn()
        ' The handlers fill numbers and listed while the windows are open, so the assertions read
        ' them after OrderList returns.
        Dim numbers As New List(Of String), listed As String() = Nothing
        OrderList(True, Sub(w)
                            ' Queued before the New click at the bottom of this handler, because
                            ' that click opens the order window modally.
                            Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                            Enter(h, "宣传单页", "5000", "1200")
                                                            ClickTool(h.ToolBar1, "Save")
                                                            numbers.Add(h.txtSelfNumber.Text)
                                                            ' New clears the window for a second order without
                                                            ' closing it, so both saves happen in one window.
                                                            ClickTool(h.ToolBar1, "New")
                                                            Enter(h, "产品手册", "1000", "2500")
                                                            ClickTool(h.ToolBar1, "Save")
                                                            numbers.Add(h.txtSelfNumber.Text)
                                                            ClickTool(h.ToolBar1, "Exit")
                                                        End Sub)
                            ClickTool(w.ToolBar1, "New")
                            ' Read after the order window has closed and control is back in the
                            ' list, so both new numbers should appear in the list.
                            listed = Column(w.DataGridView1, "SelfNumber")
                        End Sub)
        ' Each save asks for confirmation and then reports success, giving two messages per order.
        Assert.Equal({"确实保存吗？", "保存完毕！", "确实保存吗？", "保存完毕！"}, Modal.Messages)
        ' An order number is DD plus the year and month, 8 characters, followed by a serial.
        ' Substring(8) below takes that serial, and the second order's serial is the first's plus
        ' one.
        Assert.StartsWith("DD" & Today.ToString("yyyyMM"), numbers(0))
        Assert.Equal(CInt(numbers(0).Substring(8)) + 1, CInt(numbers(1).Substring(8)))
        ' The unit price is derived, not typed: 1200 / 5000 = 0.24. The writer is the current
        ' user, admin, and a new order starts unchecked.
        Assert.Equal(New Object() {"华文出版社", "周明", "宣传单页", 5000.0, 0.24, 1200.0, "admin", False}, Header("ClientName, SalesPerson, GoodsName, GoodsAmount, GoodsPrice, GoodsSum, WritePerson, IdtChecked", numbers(0)))
        ' Here the price is 2500 / 1000 = 2.5.
        Assert.Equal(New Object() {"产品手册", 1000.0, 2.5, 2500.0}, Header("GoodsName, GoodsAmount, GoodsPrice, GoodsSum", numbers(1)))
        Assert.Contains(numbers(0), listed)
        Assert.Contains(numbers(1), listed)
    End Sub

    <Fact>
    Public Sub AnOrderIsCheckedOnlyWithTheRightAndNotByItsWriter()
        Order("DD2024060001", "user")
        Order("DD2024060002", "admin")
        ' user gets P31 and P33 but not P32, the check right that OrderList passes as checkPermit
        ' for the sale list. user's attempt therefore gets the no-right message.
        db.Execute("UPDATE _AllUsers SET P31=1, P33=1 WHERE MyUserName='user'")
        db.AsUser("user", Sub() OrderList(True, Sub(w)
                                                    Pick(w.DataGridView1, "SelfNumber", "DD2024060001")
                                                    ClickTool(w.ToolBar1, "Chk")
                                                End Sub))
        ' As admin, DD2024060001 (written by user) can be approved, while DD2024060002 (written by
        ' admin) is refused because a writer may not check their own order.
        OrderList(True, Sub(w)
                            For Each no In {"DD2024060001", "DD2024060002"}
                                Pick(w.DataGridView1, "SelfNumber", no)
                                ' One order window handler is queued before each Chk click. In it,
                                ' btnChkYes does the approving.
                                Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                                ClickButton(h.btnChkYes)
                                                                ClickTool(h.ToolBar1, "Exit")
                                                            End Sub)
                                ClickTool(w.ToolBar1, "Chk")
                            Next
                        End Sub)
        ' Messages come in order: user's refusal for lacking the right, admin's approval of 0001,
        ' then the refusal of 0002 for being admin's own order.
        Assert.Equal({"您没有此操作权限！", "已执行操作！", "不能由自己审核或者您没有审核权限！"}, Modal.Messages)
        ' The check time is compared by day only, since it holds the time of the click.
        Assert.Equal(New Object() {True, "admin", Today}, Header("IdtChecked, CheckPerson, IdtChkTime", "DD2024060001").Select(Function(v) If(TypeOf v Is Date, CDate(v).Date, v)))
        Assert.Equal(New Object() {False, DBNull.Value}, Header("IdtChecked, CheckPerson", "DD2024060002"))
    End Sub

    <Fact>
    Public Sub ALookCannotSaveAndAModifySaves()
        Order("DD2024060003", "admin")
        Dim lookState As Boolean() = Nothing
        OrderList(True, Sub(w)
                            Pick(w.DataGridView1, "SelfNumber", "DD2024060003")
                            Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                            ' Recorded while the window is open in look mode:
                                                            ' both the approve button and the top panel are
                                                            ' disabled there.
                                                            lookState = {h.btnChkYes.Enabled, h.PalTop.Enabled}
                                                            h.TextGoodsName.Text = "查看时改名"
                                                            ' Saving while looking produces no messages: only
                                                            ' the Modify save adds the pair asserted below.
                                                            ClickTool(h.ToolBar1, "Save")
                                                            ClickTool(h.ToolBar1, "Exit")
                                                        End Sub)
                            ClickTool(w.ToolBar1, "Look")
                            Pick(w.DataGridView1, "SelfNumber", "DD2024060003")
                            Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                            h.TextGoodsName.Text = "再版画册"
                                                            ClickTool(h.ToolBar1, "Save")
                                                            ClickTool(h.ToolBar1, "Exit")
                                                        End Sub)
                            ClickTool(w.ToolBar1, "Modify")
                        End Sub)
        Assert.Equal({False, False}, lookState)
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
        ' The modify save stores the new goods name and writes a "last modified" note with the
        ' user into GoodsMemo1. The sum stays 5000.
        Assert.Equal(New Object() {"再版画册", "  [最后修改：]admin", 5000.0}, Header("GoodsName, GoodsMemo1, GoodsSum", "DD2024060003"))
    End Sub

    <Fact>
    Public Sub AnOldOrderIsCopiedWithItsLinesIntoANewOne()
        ' The source order is approved, marked with IdtKdEnd, and given a WriteGDPerson and a
        ' CalcNumber. The assertions can then show that the copy resets all of these.
        Order("DD2024060005", "user", checked:=True, goods:="年报画册")
        db.Execute("UPDATE Idt_SaleIndent SET GoodsMemoYs=N'四色印刷', IdtKdEnd=1, WriteGDPerson=N'user', CalcNumber=N'BJ2024060009' WHERE SelfNumber='DD2024060005'")
        ' UnitBillDate is set only on this line and UnitJiTai only here, so the copy's handling of
        ' set and unset values can be seen below.
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, GoodsTopID, UnitPaperName, UnitPaperTotal, UnitPaperZL, UnitPaperWjg, UnitJiTai, UnitBillDate", "DD2024060005", "封面", "普通单张纸", "157克国产正度铜版纸", 700.0, False, False, "海德堡四色机", Today)
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, GoodsTopID, UnitPaperName, UnitPaperTotal, UnitPaperZL, UnitPaperWjg", "DD2024060005", "内文", "普通单张纸", "128克进口大度铜版纸", 1500.0, False, True)
        db.Line("Idt_SaleIndent_YqDtl", "SelfNumber, UnitItem, UnitPsName, UnitAmount, UnitWjg", "DD2024060005", "PS版晒版", "PS版1030", 8.0, False)
        db.Line("Idt_SaleIndent_YhDtl", "SelfNumber, UnitItem, UnitAmount, UnitPrice, UnitSum", "DD2024060005", "骑马钉", 10000.0, 0.02, 200.0)
        ' An OtherDtl line exists on the source so that its absence in the copy shows these lines
        ' are not carried over.
        db.Line("Idt_SaleIndent_OtherDtl", "SelfNumber, UnitItem, UnitSum", "DD2024060005", "平衡", 100.0)
        Dim no As String = Nothing, shown As String = Nothing
        OrderList(True, Sub(w)
                            Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                            ' The search dialog handler is queued inside the
                                                            ' order window's handler, before the Import click
                                                            ' that opens it.
                                                            Modal.Drive(Of frmFindProduct)(Sub(d)
                                                                                               d.txtFind.Text = "年报"
                                                                                               d.btnFind.PerformClick()
                                                                                               Pick(d.DataGridView1, "SelfNumber", "DD2024060005")
                                                                                               d.btnOk.PerformClick()
                                                                                           End Sub)
                                                            ClickTool(h.ToolBar1, "Import")
                                                            shown = h.TextGoodsName.Text
                                                            ClickTool(h.ToolBar1, "Save")
                                                            no = h.txtSelfNumber.Text
                                                            ClickTool(h.ToolBar1, "Exit")
                                                        End Sub)
                            ClickTool(w.ToolBar1, "New")
                        End Sub)
        Assert.Equal("年报画册", shown)
        ' The copy keeps the client, goods, amount, sum and print note. It takes admin as writer,
        ' blanks WriteGDPerson and CalcNumber, and starts neither checked nor with IdtKdEnd set.
        Assert.Equal(New Object() {"华文出版社", "年报画册", 10000.0, 5000.0, "四色印刷", "admin", "", "", False, False},
                     Header("ClientName, GoodsName, GoodsAmount, GoodsSum, GoodsMemoYs, WritePerson, WriteGDPerson, CalcNumber, IdtChecked, IdtKdEnd", no))
        ' Paper lines are copied in order with their names, totals and Wjg flags. The machine of
        ' the second line, unset at the source, comes back as an empty string, and UnitBillDate as
        ' DBNull on both lines.
        Assert.Equal({New Object() {"封面", "157克国产正度铜版纸", 700.0, False, "海德堡四色机", DBNull.Value}, New Object() {"内文", "128克进口大度铜版纸", 1500.0, True, "", DBNull.Value}},
                     db.Lines("Idt_SaleIndent_PaperDtl", "UnitName, UnitPaperName, UnitPaperTotal, UnitPaperWjg, UnitJiTai, UnitBillDate", no))
        Assert.Equal({New Object() {"PS版晒版", "PS版1030", 8.0}}, db.Lines("Idt_SaleIndent_YqDtl", "UnitItem, UnitPsName, UnitAmount", no))
        Assert.Equal({New Object() {"骑马钉", 10000.0, 200.0}}, db.Lines("Idt_SaleIndent_YhDtl", "UnitItem, UnitAmount, UnitSum", no))
        Assert.Empty(db.Lines("Idt_SaleIndent_OtherDtl", "UnitSum", no))
    End Sub

    <Fact>
    Public Sub AQuoteIsCopiedIntoANewOrderWhichMarksItOrdered()
        db.Execute("INSERT INTO Idt_SaleCalc (SelfNumber, ClientName, SalesPerson, GoodsName, GoodsCountry, GoodsAmount, GoodsMetering, GoodsPrice, GoodsSum, ZhuangDingFs)" &
                   " VALUES (N'BJ2024060001', N'华文出版社', N'周明', N'校庆纪念册', N'A4', 2000, N'本', 3, 6000, N'胶装')")
        db.Line("Idt_SaleCalc_PaperDtl", "SelfNumber, UnitName, GoodsTopID, UnitPaperName, UnitPaperTotal, UnitPaperSum, UnitSum", "BJ2024060001", "内文", "普通单张纸", "157克国产正度铜版纸", 900.0, 729.0, 400.0)
        db.Line("Idt_SaleCalc_YhDtl", "SelfNumber, UnitName, UnitItem, UnitAmount, UnitPrice, UnitSum", "BJ2024060001", "装订", "胶装", 2000.0, 0.05, 100.0)
        Dim no As String = Nothing
        OrderList(True, Sub(w)
                            Modal.Drive(Of frmTypeINHt)(Sub(h)
                                                            Modal.Drive(Of frmFindProduct)(Sub(d)
                                                                                               ' rdbCalc switches the search to quotes
                                                                                               ' (Idt_SaleCalc) rather than orders. The rows are
                                                                                               ' picked without typing a search text.
                                                                                               d.rdbCalc.Checked = True
                                                                                               Pick(d.DataGridView1, "SelfNumber", "BJ2024060001")
                                                                                               d.btnOk.PerformClick()
                                                                                           End Sub)
                                                            ClickTool(h.ToolBar1, "Import")
                                                            ClickTool(h.ToolBar1, "Save")
                                                            no = h.txtSelfNumber.Text
                                                            ClickTool(h.ToolBar1, "Exit")
                                                        End Sub)
                            ClickTool(w.ToolBar1, "New")
                        End Sub)
        ' The new order remembers its quote in CalcNumber and takes the quote's goods, amount and
        ' sum.
        Assert.Equal(New Object() {"BJ2024060001", "校庆纪念册", 2000.0, 6000.0}, Header("CalcNumber, GoodsName, GoodsAmount, GoodsSum", no))
        Assert.Equal({New Object() {"内文", "157克国产正度铜版纸", 900.0, False, False}}, db.Lines("Idt_SaleIndent_PaperDtl", "UnitName, UnitPaperName, UnitPaperTotal, UnitPaperZL, UnitPaperWjg", no))
        Assert.Equal({New Object() {"胶装", 2000.0, 100.0}}, db.Lines("Idt_SaleIndent_YhDtl", "UnitItem, UnitAmount, UnitSum", no))
        ' Copying the quote into an order sets the quote's Tag1 to 1.
        Assert.Equal(1, db.Scalar("SELECT Tag1 FROM Idt_SaleCalc WHERE SelfNumber=N'BJ2024060001'"))
    End Sub

    <Fact>
    Public Sub AWorkOrderIsMadeFromAnApprovedOrderThenModifiedFromTheWorkOrderList()
        Order("DD2024060006", "admin", checked:=True)
        Order("DD2024060007", "admin")
        Dim offered As String() = Nothing
        ' Queued before the frmImSidtForGd handler, as DriveAfterLoad requires. frmTypeINPro's
        ' Load opens that import dialog, and the work order handler runs only once Load has
        ' returned.
        DriveAfterLoad(Of frmTypeINPro)(Sub(p)
                                            Dim grid = p.CbxDataGridView1.UserDGView
                                            p.btnAddPaper.PerformClick()
                                            Modal.Drive(Of frmImOnlyPaper)(Sub(d)
                                                                               Pick(d.DataGridView1, "GoodsName", "157克国产正度铜版纸")
                                                                               d.btnOk.PerformClick()
                                                                           End Sub)
                                            DoubleClickCell(grid, 0, "UnitPaperName")
                                            ' All three grids' tables are reached through one
                                            ' DataSet from the first grid's DataView. Rows are
                                            ' edited in those tables directly instead of being
                                            ' typed into cells.
                                            Dim ds = CType(grid.DataSource, DataView).Table.DataSet
                                            Dim paper = ds.Tables("Idt_SaleIndent_PaperDtl").Rows(0)
                                            ' Two plate sets at 300 each give the print cost 2 ×
                                            ' 300 = 600, asserted as GoodsYsSum and UnitSum.
                                            paper("UnitName") = "内文" : paper("UnitPSTaoShu") = 2 : paper("UnitYSZdsf") = 300
                                            p.btnAddYq.PerformClick()
                                            Dim plate = ds.Tables("Idt_SaleIndent_YqDtl").Rows(0)
                                            ' Plates give 8 × 30 = 240 as GoodsYqSum.
                                            plate("UnitItem") = "PS版晒版" : plate("UnitPsName") = "PS版1030" : plate("UnitAmount") = 8 : plate("UnitPrice") = 30
                                            p.btnAddYh.PerformClick()
                                            Dim finishing = ds.Tables("Idt_SaleIndent_YhDtl").Rows(0)
                                            ' Finishing gives 10000 × 0.02 = 200 as GoodsYhSum.
                                            finishing("UnitItem") = "骑马钉" : finishing("UnitAmount") = 10000 : finishing("UnitPrice") = 0.02
                                            p.txtYsMemo.Text = "四色印刷"
                                            ClickTool(p.ToolBar1, "Save")
                                            ClickTool(p.ToolBar1, "Exit")
                                        End Sub)
        Modal.Drive(Of frmImSidtForGd)(Sub(d)
                                           ' The import dialog lists only approved orders, so 0006
                                           ' is offered and the unchecked 0007 is not.
                                           offered = Column(d.DataGridView1, "SelfNumber")
                                           Pick(d.DataGridView1, "SelfNumber", "DD2024060006")
                                           d.btnOk.PerformClick()
                                       End Sub)
        ' Opened directly, as the main window's 生产工单 opens frmTypeINPro, with look right P33.
        Dim f As New frmTypeINPro With {.tableIdtName = "Idt_SaleIndent", .lookSPermit = havePermit("P33", CurrentUserName)}
        f.ShowDialog()
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
        Assert.Contains("DD2024060006", offered)
        Assert.DoesNotContain("DD2024060007", offered)
        ' The balance is the order sum minus the costs: 5000 − (506 + 240 + 600 + 200) = 3454. It
        ' is stored in GoodsBanSum and, below, as a 平衡 line in OtherDtl.
        Assert.Equal(New Object() {True, "admin", "四色印刷", 506.0, 240.0, 600.0, 200.0, 3454.0}, Header("IdtKdEnd, WriteGDPerson, GoodsMemoYs, GoodsPaperSum, GoodsYqSum, GoodsYsSum, GoodsYhSum, GoodsBanSum", "DD2024060006"))
        ' Paper cost 506 is 625 large sheets × 0.81 = 506.25, stored as 506. The line's UnitSum
        ' 600 is its print cost.
        Assert.Equal({New Object() {"内文", "普通单张纸", "157克国产正度铜版纸", 1250.0, 625.0, 0.81, 506.0, 600.0}},
                     db.Lines("Idt_SaleIndent_PaperDtl", "UnitName, GoodsTopID, UnitPaperName, UnitPaperTotal, UnitPaperDaTotal, UnitPaperPrice, UnitPaperSum, UnitSum", "DD2024060006"))
        Assert.Equal({New Object() {"平衡", 3454.0}}, db.Lines("Idt_SaleIndent_OtherDtl", "UnitItem, UnitSum", "DD2024060006"))

        Dim listed As String() = Nothing
        Dim pages As New List(Of Integer)
        OrderList(False, Sub(w)
                             listed = Column(w.DataGridView1, "SelfNumber")
                             Pick(w.DataGridView1, "SelfNumber", "DD2024060006")
                             Modal.Drive(Of frmTypeINPro)(Sub(p)
                                                              ' This form's grids also share one DataSet, here
                                                              ' reached through the third grid.
                                                              Dim ds = CType(p.CbxDataGridView3.UserDGView.DataSource, DataView).Table.DataSet
                                                              ' Halving the finishing amount gives 5000 × 0.02 =
                                                              ' 100. The balance then rises to 5000 − (506 + 240 +
                                                              ' 600 + 100) = 3554.
                                                              ds.Tables("Idt_SaleIndent_YhDtl").Rows(0)("UnitAmount") = 5000
                                                              ClickTool(p.ToolBar1, "Save")
                                                              ' Set up before the print preview menu click, so
                                                              ' that pages collects the page counts of the preview
                                                              ' it opens.
                                                              Preview.Render(pages)
                                                              p.mnuPrintView.PerformClick()
                                                              ClickTool(p.ToolBar1, "Exit")
                                                          End Sub)
                             ClickTool(w.ToolBar1, "Modify")
                         End Sub)
        Assert.Contains("DD2024060006", listed)
        ' The work order list shows 0006, which now has a work order, but not 0007.
        Assert.DoesNotContain("DD2024060007", listed)
        Assert.Equal({1}, pages)
        Assert.Equal(New Object() {100.0, 3554.0}, Header("GoodsYhSum, GoodsBanSum", "DD2024060006"))
        Assert.Equal({New Object() {"平衡", 3554.0}}, db.Lines("Idt_SaleIndent_OtherDtl", "UnitItem, UnitSum", "DD2024060006"))
        ' The first pair comes from creating the work order and the second from the modify save.
        Assert.Equal({"确实保存吗？", "保存完毕！", "确实保存吗？", "保存完毕！"}, Modal.Messages)
    End Sub

    ''' <summary>A saved work order with one paper line, opened from the work order list to modify (or look).</summary>
    Private Sub WorkOrder(no As String, drive As Action(Of frmTypeINPro), Optional look As Boolean = False)
        ' Every seeded work order is approved, written by admin and has the same 5000 order.
        Order(no, "admin", checked:=True)
        ' Marks the order with IdtKdEnd, as saving the work order in the earlier test does.
        db.Execute("UPDATE Idt_SaleIndent SET IdtKdEnd=1 WHERE SelfNumber=@n", no)
        ' The seeded figures agree with one another: 1250 sheets plus 50 spare give 1300, which
        ' are 650 large sheets at 0.81 = 526.5, and 2 plate sets × 300 give the UnitSum 600.
        db.Line("Idt_SaleIndent_PaperDtl", "SelfNumber, UnitName, GoodsTopID, UnitPaperName, UnitIniSize, UnitPaperSizeX, UnitPaperSizeY, UnitPaperWeight, UnitPaperPriceD, UnitPaperPrice, UnitVersion, UnitPshu," &
             " UnitYZVersion, UnitPaperAmount, UnitPaperFang, UnitPaperTotal, UnitPaperDaTotal, UnitPaperDaZhang, UnitPaperSum, UnitPSTaoShu, UnitYSZdsf, UnitSum",
             no, "封面", "普通单张纸", "157克国产正度铜版纸", 2, 787.0, 1092.0, 157.0, 6000.0, 0.81, 16.0, 1, 2, 1250.0, 50.0, 1300.0, 650.0, 1.3, 526.5, 2.0, 300.0, 600.0)
        OrderList(False, Sub(w)
                             Pick(w.DataGridView1, "SelfNumber", no)
                             Modal.Drive(Of frmTypeINPro)(Sub(p)
                                                              drive(p)
                                                              ClickTool(p.ToolBar1, "Exit")
                                                          End Sub)
                             ' Modify by default. look opens the same window read-only.
                             ClickTool(w.ToolBar1, If(look, "Look", "Modify"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AMachinePickedFromTheListIsSavedInTheWorkOrder()
        WorkOrder("DD2024060008", Sub(p)
                      Dim grid = p.CbxDataGridView1.UserDGView
                      grid.Focus()
                      ' The grid must have focus, and the machine column must be current, for the
                      ' shared drop-down Usecbx to edit that cell.
                      grid.CurrentCell = grid.Rows(0).Cells("UnitJiTai")
                      ' Choosing the machine in the drop-down is what writes it into the row, as
                      ' the saved UnitJiTai shows.
                      p.CbxDataGridView1.Usecbx.SelectedIndex = p.CbxDataGridView1.Usecbx.FindStringExact("海德堡四色机")
                      ClickTool(p.ToolBar1, "Save")
                  End Sub)
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
        Assert.Equal({New Object() {"海德堡四色机"}}, db.Lines("Idt_SaleIndent_PaperDtl", "UnitJiTai", "DD2024060008"))
    End Sub

    <Fact>
    Public Sub ALineAddedThenDeletedWithTheButtonIsNotSaved()
        WorkOrder("DD2024060009", Sub(p)
                      ClickButton(p.btnAddPaper)
                      ' Deleting the newly added line before saving leaves only the seeded 封面 line
                      ' stored.
                      ClickButton(p.btnDelPaper)
                      ClickTool(p.ToolBar1, "Save")
                  End Sub)
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
        Assert.Equal({New Object() {"封面"}}, db.Lines("Idt_SaleIndent_PaperDtl", "UnitName", "DD2024060009"))
    End Sub

    <Fact>
    Public Sub AWorkOrderOpenedFromTheListShowsItsLinesInTheWorkOrderLayout()
        Dim headers As String()() = Nothing
        ' Takes the first two visible header texts of each of the three grids, in column order.
        WorkOrder("DD2024060010", Sub(p) headers = {p.CbxDataGridView1, p.CbxDataGridView2, p.CbxDataGridView3}.Select(
                      Function(c) c.UserDGView.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).Select(Function(x) x.HeaderText).Take(2).ToArray()).ToArray(), look:=True)
        ' The paper grid starts with part and paper name, and the plate and finishing grids with
        ' part and item.
        Assert.Equal({New String() {"部件", "纸张名称"}, New String() {"部件", "项目"}, New String() {"部件", "项目"}}, headers)
    End Sub
End Class
