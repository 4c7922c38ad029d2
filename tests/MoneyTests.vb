''' <summary>Payment and expense vouchers (frmPay with frmSelJZ and PrnPayPj, frmPyCost) as the main window opens them.</summary>
Public Class PayTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Voucher numbers are a two-letter prefix, then the year and month, then a four-digit
    ''' sequence. The expected numbers are therefore built from today's date.
    ''' </summary>
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    ''' <summary>
    ''' Opens the voucher window on one payment table and starts a new voucher. As the assertions
    ''' show, tableName decides the prefix: FK for Pay_Buy, SK for Pay_Sale, WF for Pay_Other.
    ''' </summary>
    Private Shared Function OpenPay(tableName As String) As frmPay
        Dim f As New frmPay With {.tableName = tableName}
        f.Show()
        f.btnAdd.PerformClick()
        Return f
    End Function

    ''' <summary>The next frmSelJZ ticks the rows at these positions and closes with OK.</summary>
    Private Shared Sub Pick(ParamArray rows As Integer())
        ' The row positions are zero-based indexes into useJzDtlDt. In these tests, choosing the
        ' client is what opens the picker, so Pick is called before the client is set.
        Modal.Drive(Of frmSelJZ)(Sub(s)
                                     For Each i In rows
                                         s.useJzDtlDt.Rows(i)("IsSelect") = True
                                     Next
                                     s.btnOk.PerformClick()
                                 End Sub)
    End Sub

    <Fact>
    Public Sub PurchasePaymentSettlesTheGoodsInNotesPickedAndPrints()
        ' Two goods-in notes for the same supplier, 300 and 200, each with one detail line.
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber, ClientName, GoodsTotalSum) VALUES (@a, @c, 300), (@b, @c, 200)", "RK2024030001", "示例收付纸业公司", "RK2024030002")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsSum) VALUES (1, @a, 300), (2, @b, 200)", "RK2024030001", "RK2024030002")
        Dim f = OpenPay("Pay_Buy")
        ' Ticks only the second note, so the voucher takes that note's number and its 200.
        Pick(1)
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付纸业公司")
        Assert.Equal({"RK2024030002", "200"}, {f.txtIdtNum.Text, f.txtPaySum.Text})
        f.btnList.PerformClick()
        Assert.EndsWith("1,500.00", f.txtZsum.Text)
        ' Index 1 of the method combo is the transfer method, as the saved row shows.
        f.ComPayMethod.SelectedIndex = 1
        f.Comkm.Text = "材料采购"
        f.btnSave.PerformClick()
        Dim saved = db.Rows("SELECT * FROM Pay_Buy").Rows(0)
        Assert.Equal({"FK" & month & "0001", "示例收付纸业公司", "转帐", "材料采购", "RK2024030002", "admin"},
                     {saved("SelfNumber"), saved("ClientName"), saved("PayMethod"), saved("AccSub"), saved("IndentNumber"), saved("WritePerson")})
        Assert.Equal(200.0, saved("PaySum"))
        ' Saving marks only the settled goods-in note as finished. The other note stays open.
        Assert.Equal("RK2024030002", db.Scalar("SELECT SelfNumber FROM Idt_GoodsIn WHERE idtJZFinish=1"))
        Dim pages As New List(Of Integer)
        ' The page count of the next rendered preview is recorded in the list. A one-page voucher
        ' is expected.
        Preview.Render(pages)
        f.btnPrint.PerformClick()
        f.btnPrnSet.PerformClick()
        f.Close()
        Assert.Equal({1}, pages)
        Assert.Equal({"确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub SalesReceiptSettlesTheOrdersPickedLessADeduction()
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, ClientName, GoodsName, GoodsSum) VALUES (@a, @c, @g, 800), (@b, @c, @g, 400)", "DD2024030001", "示例收付客户", "画册", "DD2024030002")
        Dim f = OpenPay("Pay_Sale")
        ' Ticks both orders: 800 + 400 gives the 1200 pay sum, and the memo lists both order
        ' numbers, each followed by a space.
        Pick(0, 1)
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付客户")
        Assert.Equal({"张三", "1200", "DD2024030001 DD2024030002 "}, {f.ComSalesPerson.Text, f.txtPaySum.Text, f.txtMemo1.Text})
        f.btnList.PerformClick()
        Assert.EndsWith("1,700.00", f.txtZsum.Text)
        ' The deduction of 50 is stored separately in RecedeSum and does not reduce PaySum.
        f.txtRecedeSum.Text = "50"
        f.btnSave.PerformClick()
        Dim saved = db.Rows("SELECT * FROM Pay_Sale").Rows(0)
        ' IndentNumber holds only the first picked order, yet both orders are marked finished.
        Assert.Equal({"SK" & month & "0001", "张三", "DD2024030001"}, {saved("SelfNumber"), saved("SalesPerson"), saved("IndentNumber")})
        Assert.Equal({1200.0, 50.0}, {saved("PaySum"), saved("RecedeSum")})
        Assert.Equal(2, db.Scalar("SELECT count(*) FROM Idt_SaleIndent WHERE idtJZFinish=1"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SettledMarksOfDeliveryNotesAreChangedByHand()
        ' Two delivery notes for the same client; the first is already settled.
        db.Execute("INSERT INTO Idt_ProductOut (SelfNumber, ClientName, GoodsTotalSum, idtJZFinish) VALUES (@a, @c, 90, 1), (@b, @c, 60, 0)", "CC2024030001", "示例收付客户", "CC2024030002")
        Dim f = OpenPay("Pay_Sale")
        ' These settings make the picker list the already-settled first note so its mark can be
        ' cleared.
        f.rdb_2.Checked = True
        f.chkYiJz.Checked = True
        Dim editable As New List(Of String)
        Modal.Drive(Of frmSelJZ)(Sub(s)
                                     ' Collects the visible, editable picker columns. Only the
                                     ' settled mark and the selection tick may be changed.
                                     editable.AddRange(From c In s.DataGridView2.Columns.Cast(Of DataGridViewColumn)() Where c.Visible AndAlso Not c.ReadOnly Select c.Name)
                                     s.useJzDtlDt.Rows(0)("idtJZFinish") = False
                                     ' Saves the cleared mark, then cancels. No note is carried
                                     ' into the voucher, so txtIdtNum stays empty.
                                     s.btnSave.PerformClick()
                                     s.btnCancel.PerformClick()
                                 End Sub)
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付客户")
        Assert.Equal({"idtJZFinish", "IsSelect"}, editable)
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Idt_ProductOut WHERE idtJZFinish=1"))
        Assert.Equal("", f.txtIdtNum.Text)
        f.Close()
        Assert.Equal({"保存成功！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub AVoucherWhoseAmountIsNoNumberIsRefused()
        Dim f = OpenPay("Pay_Sale")
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付客户")
        ' An empty amount is not a number, so the save below is refused.
        f.txtPaySum.Text = ""
        f.btnSave.PerformClick()
        ' The refused save leaves the voucher open for correction.
        Assert.True(f.btnSave.Enabled)
        f.Close()
        Assert.Equal({"请输入正确的金额！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub OutsourcingPaymentNeedsAClientAsksOnZeroAndVoids()
        db.Execute("INSERT INTO Idt_Wjg_Ys (SelfNumber, ClientName) VALUES (@a, @c)", "YF2024030001", "示例收付装订厂")
        db.Execute("INSERT INTO Idt_Wjg_Ys_Dtl (Sys_RecordNo, SelfNumber, UnitSum) VALUES (1, @a, 150)", "YF2024030001")
        Dim f = OpenPay("Pay_Other")
        ' With no client chosen, the list and save buttons are each refused with their own
        ' message.
        f.btnList.PerformClick()
        f.btnSave.PerformClick()
        ' Reset abandons the voucher and enables Add again.
        f.btnReset.PerformClick()
        Assert.True(f.btnAdd.Enabled)
        f.btnAdd.PerformClick()
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付装订厂")
        f.btnList.PerformClick()
        Assert.EndsWith("150.00", f.txtZsum.Text)
        ' The zero-amount prompt is answered with Cancel, so nothing is written. The later save
        ' with 150 is confirmed normally.
        Modal.Answer(DialogResult.Cancel)
        f.btnSave.PerformClick()
        f.txtPaySum.Text = "150"
        f.btnSave.PerformClick()
        f.Close()
        Assert.Equal("WF" & month & "0001", db.Scalar("SELECT SelfNumber FROM Pay_Other WHERE PaySum=150"))
        ' Only the confirmed voucher exists, which shows the cancelled zero-amount save wrote no
        ' row.
        Assert.Equal(1, db.Scalar("SELECT count(*) FROM Pay_Other"))
        Assert.Equal({"请选择结帐客户！", "请选择客户！", "付/收金额为零，确实保存吗？", "确实保存吗？"}, Modal.Messages)
    End Sub
End Class

''' <summary>Expense and other-income vouchers (frmPyCost) as the main window opens them.</summary>
Public Class CostTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub ExpenseAndIncomeVouchersAreNumberedAndSaved()
        ' The same window saves expense vouchers to Pay_Cost and income vouchers to Pay_InCome,
        ' numbering them with the FY and QS prefixes.
        For Each t In {"Pay_Cost", "Pay_InCome"}
            Dim f As New frmPyCost With {.tableName = t}
            f.Show()
            f.btnAdd.PerformClick()
            f.ComSalesPerson.SelectedIndex = f.ComSalesPerson.FindStringExact("张三")
            f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact("示例收付客户")
            f.Comkm.Text = "管理费用"
            ' Index 0 of the method combo is cash, as the saved rows show.
            f.ComPayMethod.SelectedIndex = 0
            f.txtPaySum.Text = "66.5"
            f.txtJsr.Text = "李四"
            f.btnSave.PerformClick()
            f.Close()
        Next
        ' The UNION relies on both tables sharing one column layout. Every field checked is the
        ' same for both vouchers.
        For Each r As DataRow In db.Rows("SELECT * FROM Pay_Cost UNION SELECT * FROM Pay_InCome ORDER BY SelfNumber").Rows
            Assert.Equal({"张三", "示例收付客户", "管理费用", "现金", "李四", "admin"},
                         {r("SalesPerson"), r("ClientName"), r("AccSub"), r("PayMethod"), r("Jsrperson"), r("WritePerson")})
            Assert.Equal(66.5, r("PaySum"))
        Next
        ' Each table starts its own sequence at 0001 for the month.
        Assert.Equal({"FY" & month & "0001", "QS" & month & "0001"}, db.Rows("SELECT SelfNumber FROM Pay_Cost UNION SELECT SelfNumber FROM Pay_InCome ORDER BY SelfNumber").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ExpenseVoucherNeedsAnItemAsksOnZeroAndVoids()
        Dim f As New frmPyCost With {.tableName = "Pay_Cost"}
        f.Show()
        f.btnAdd.PerformClick()
        ' Counting before the attempts lets the last assertion show that neither save wrote a row.
        Dim before = db.Scalar("SELECT count(*) FROM Pay_Cost")
        ' The first save is refused for lack of an item. The second has an item but a zero amount;
        ' it asks and is cancelled.
        f.btnSave.PerformClick()
        f.Comkm.SelectedIndex = 3
        Modal.Answer(DialogResult.Cancel)
        f.btnSave.PerformClick()
        f.btnReset.PerformClick()
        Assert.True(f.btnAdd.Enabled)
        f.Close()
        Assert.Equal(before, db.Scalar("SELECT count(*) FROM Pay_Cost"))
        Assert.Equal({"项目名称不能为空！", "付/收金额为零，确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub AVoucherAddedAfterOneIsEditedTakesTheNextNumber()
        ' Seeds a voucher numbered 0050 for this month and edits it, so the next new voucher has
        ' to continue after it.
        Dim edited = "FY" & month & "0050"
        db.Execute("INSERT INTO Pay_Cost (SelfNumber, BillDate, AccSub, PaySum) VALUES (@n, @d, N'管理费用', 10)", edited, Now)
        Try
            ' With isNewAdd False, the window opens the voucher named by modifySelfNumber for
            ' editing instead of starting a blank one.
            Dim f As New frmPyCost With {.tableName = "Pay_Cost", .isNewAdd = False, .modifySelfNumber = edited}
            f.Show()
            f.txtPaySum.Text = "20"
            f.btnSave.PerformClick()
            f.btnAdd.PerformClick()
            f.Comkm.Text = "管理费用"
            f.txtPaySum.Text = "30"
            f.btnSave.PerformClick()
            f.Close()
            ' The edited voucher keeps its number, and the new one takes 0051, one past the
            ' highest number this month.
            Assert.Equal({edited, "FY" & month & "0051"}, db.Rows("SELECT SelfNumber FROM Pay_Cost WHERE PaySum IN (20, 30) ORDER BY PaySum").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Finally
            ' Removes both vouchers so later tests on the shared database see no extra rows.
            db.Execute("DELETE FROM Pay_Cost WHERE SelfNumber>=@n", edited)
        End Try
    End Sub
End Class

''' <summary>The cash-flow statement (frmCheckCashKc) over the five payment tables.</summary>
Public Class CashTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
        ' Seeds only once. The fixture is reused by every test of this class, so a non-empty
        ' Pay_Sale means an earlier test already seeded it.
        If CInt(db.Scalar("SELECT count(*) FROM Pay_Sale")) > 0 Then Return
        ' One bill in each of the five tables on the same day: cash in 1000 and 200, transfer out
        ' 300, cash out 100, transfer out 50. All five store the same item.
        For Each p In {({"Pay_Sale", "SK2024030001", "现金", 1000}), ({"Pay_InCome", "QS2024030001", "现金", 200}), ({"Pay_Buy", "FK2024030001", "转帐", 300}),
                       ({"Pay_Other", "WF2024030001", "现金", 100}), ({"Pay_Cost", "FY2024030001", "转帐", 50})}
            db.Execute("INSERT INTO " & CStr(p(0)) & " (SelfNumber, BillDate, ClientName, PayMethod, AccSub, PaySum) VALUES (@n, @d, @c, @m, @s, @p)",
                       p(1), New Date(2024, 3, 5, 9, 30, 0), "示例收付客户", p(2), "其他收入", p(3))
        Next
    End Sub

    ''' <summary>
    ''' One string per grid row, with the named cells joined by spaces.
    ''' </summary>
    Private Shared Function Report(f As frmCheckCashKc) As String()
        Return Ui.Report(f.DataGridView1, "SelfNumber", "PayMethod", "AccSub", "BillIn", "BillOut", "BillYe")
    End Function

    <Fact>
    Public Sub BalancesPerPaymentMethodThenTheBillsOfOne()
        Dim f As New frmCheckCashKc
        f.Show()
        ' The payment methods are the child nodes of the root.
        Assert.Equal({"现金", "转帐"}, f.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        ' Cash: 1000 + 200 in and 100 out, balance 1100. Transfer: 300 + 50 out, balance -350.
        ' Total: 1200 in, 450 out, balance 750.
        Assert.Equal({"No0 现金  1200 100 1100", "No1 转帐  0 350 -350", "总计   1200 450 750"}, Report(f))
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0)
        ' The bills of one method are numbered from 1. Sale and outsourcing bills show fixed item
        ' labels rather than the stored item, while the income bill shows its stored one.
        Assert.Equal({"No1 现金 销售收款 1000 0 1000", "No2 现金 其他收入 200 0 200", "No3 现金 外加工付款 0 100 -100", "总计   1200 100 1100"}, Report(f))
        Assert.Equal("共有 4 条记录！", f.StatusBarPanel1.Text)
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        Assert.Equal({1}, pages)
        f.Close()
    End Sub

    <Fact>
    Public Sub BillsWithoutAPaymentMethodAreShownUnderNull()
        ' An expense bill of 30 with no payment method.
        db.Execute("INSERT INTO Pay_Cost (SelfNumber, BillDate, ClientName, AccSub, PaySum) VALUES (@n, @d, @c, @s, 30)", "FY2024030009", New Date(2024, 3, 6), "示例收付客户", "其他收入")
        Try
            Dim f As New frmCheckCashKc
            f.Show()
            f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
            Dim all = Report(f)
            ' Bills with a null method are grouped under a node shown as "(null)".
            Choose(f.TreeView1, "(null)")
            Dim bills = Report(f)
            f.Close()
            ' The extra 30 raises total out from 450 to 480 and lowers the balance from 750 to
            ' 720.
            Assert.Equal("总计   1200 480 720", all.Last())
            Assert.Equal({"No1  其他收入 0 30 -30", "总计   0 30 -30"}, bills)
        Finally
            db.Execute("DELETE FROM Pay_Cost WHERE SelfNumber=@n", "FY2024030009")
        End Try
    End Sub

    <Fact>
    Public Sub NothingUpToADayBeforeTheFirstBill()
        Dim f As New frmCheckCashKc
        f.Show()
        ' Ending the period one day before the seeded bills leaves every method at zero.
        f.DTPto.Value = New Date(2024, 3, 4)
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        Assert.Equal({"No0 现金  0 0 0", "No1 转帐  0 0 0", "总计   0 0 0"}, Report(f))
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(1)
        ' The bill list is empty, so the export below is refused with a message.
        Assert.Empty(Report(f))
        Assert.Equal("共有 0 条记录！", f.StatusBarPanel1.Text)
        Ui.ClickTool(f.ToolBar1, "Excel")
        f.Close()
        Assert.Equal({"没有数据，不能导出！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub ExportNeedsRightP90()
        Dim f As New frmCheckCashKc
        f.Show()
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        ' The export runs as an account without the right and is refused.
        db.AsUser("user", Sub() Ui.ClickTool(f.ToolBar1, "Excel"))
        f.Close()
        Assert.Equal({"您没有此操作权限！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub LayoutIsSavedAndTheReportExported()
        Dim f As New frmCheckCashKc
        f.Show()
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        Modal.Drive(Of frmStyle)(Sub(s)
                                     ' Row 7 of the layout table holds the balance column's
                                     ' caption. The save writes it to Stru_Rpt_CashBill, and the
                                     ' caption button reapplies it to the grid.
                                     CType(s.DataGrid1.DataSource, DataView).Table.Rows(7)("FieldCaption") = "结余"
                                     s.btnSave.PerformClick()
                                 End Sub)
        Ui.ClickTool(f.ToolBar1, "Caption")
        Assert.Equal("结余", f.DataGridView1.Columns("BillYe").HeaderText)
        Assert.Equal("结余", db.Scalar("SELECT FieldCaption FROM Stru_Rpt_CashBill WHERE FieldName=@n", "BillYe"))
        Dim lines = Exported(Sub() Ui.ClickTool(f.ToolBar1, "Excel"))
        f.Close()
        ' The export uses the layout captions and includes date and client columns that Report
        ' leaves out. lines(3) is the total row, after the header and the two method rows.
        Assert.Equal(String.Join(vbTab, "序号", "日期", "收付方式", "客户/单位", "项目", "收入", "支出", "结余"), lines(0))
        Assert.Equal(String.Join(vbTab, "总计", "", "", "", "", "1200", "450", "750"), lines(3))
        Assert.Equal({"导出成功！"}, Modal.Messages)
    End Sub
End Class

''' <summary>The finished-goods stock report (frmRptProductKc) over the product in and out documents.</summary>
Public Class StockTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
        If CInt(db.Scalar("SELECT count(*) FROM Idt_ProductIn")) > 0 Then Return
        ' Two product-in notes (500 and 300) and one product-out note (200), each with a number
        ' range. Each note's record number equals its day of the month.
        For Each d In {({"Idt_ProductIn", "CR2024030001", 1, "No.0001-0500", 500}), ({"Idt_ProductIn", "CR2024030002", 3, "No.0501-0800", 300}),
                       ({"Idt_ProductOut", "CC2024030001", 4, "No.0001-0200", 200})}
            db.Execute("INSERT INTO " & CStr(d(0)) & " (SelfNumber, BillDate, ClientName) VALUES (@n, @d, @c)", d(1), New Date(2024, 3, CInt(d(2))), "示例收付客户")
            db.Execute("INSERT INTO " & CStr(d(0)) & "_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsCountry, GoodsVersion, GoodsAmount) VALUES (@r, @n, @g, @m, @s, @v, @a)",
                       d(2), d(1), "画册", "本", "16开", d(3), d(4))
        Next
    End Sub

    Private Shared Function Open() As frmRptProductKc
        Dim f As New frmRptProductKc With {.rptStruTblName = "Stru_Rpt_ProductKc"}
        f.Show()
        Return f
    End Function

    Private Shared Function Report(f As frmRptProductKc) As String()
        Return Ui.Report(f.DataGridView1, "SelfNumber", "ClientName", "GoodsName", "GoodsCountry", "GoodsMetering", "GoodsInAmount", "GoodsOutAmount", "GoodsKcAmount")
    End Function

    <Fact>
    Public Sub StockPerProductThenTheMovesOfOneWithTheNumbersInStock()
        Dim f = Open()
        ' The tree runs root, then client, then product with its unit in brackets.
        Dim client = f.TreeView1.Nodes(0).Nodes(0)
        Assert.Equal({"示例收付客户", "画册(本)"}, {client.Text, client.Nodes(0).Text})
        f.TreeView1.SelectedNode = client
        ' 500 + 300 in and 200 out leaves 600 in stock.
        Assert.Equal({"No0 示例收付客户 画册 16开 本 800 200 600"}, Report(f))
        f.TreeView1.SelectedNode = client.Nodes(0)
        Assert.Equal({"CR2024030001 示例收付客户 画册 16开 本 500 0 500", "CR2024030002 示例收付客户 画册 16开 本 300 0 300",
                      "CC2024030001 示例收付客户 画册 16开 本 0 200 -200", "总计     800 200 600"}, Report(f))
        ' Numbers 0001-0500 and 0501-0800 came in and 0001-0200 went out, which leaves 0201-0800
        ' in stock.
        Assert.Equal("库存号码：0201-0800", f.TextBox1.Text)
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        Assert.Equal({1}, pages)
        f.Close()
    End Sub

    <Fact>
    Public Sub NothingUpToADayBeforeTheFirstMove()
        Dim f = Open()
        ' Ends the period one day before the earliest move.
        f.DTPto.Value = New Date(2024, 2, 29)
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        Assert.Equal({"No0 示例收付客户 画册 16开 本 0 0 0"}, Report(f))
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0).Nodes(0)
        Assert.Empty(Report(f))
        ' With no moves in the period, no stock number range is shown.
        Assert.Equal("", f.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub LayoutIsSavedAndTheReportExported()
        Dim f = Open()
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
        Modal.Drive(Of frmStyle)(Sub(s)
                                     ' Row 9 of the layout table holds the stock column's caption.
                                     CType(s.DataGrid1.DataSource, DataView).Table.Rows(9)("FieldCaption") = "结存"
                                     s.btnSave.PerformClick()
                                 End Sub)
        Ui.ClickTool(f.ToolBar1, "Caption")
        Assert.Equal("结存", f.DataGridView1.Columns("GoodsKcAmount").HeaderText)
        Dim lines = Exported(Sub() Ui.ClickTool(f.ToolBar1, "Excel"))
        f.Close()
        ' The export adds in and out number columns, which are blank at the summary level.
        Assert.Equal({String.Join(vbTab, "单号", "客户名称", "产品名称", "规格", "单位", "入库数量", "入库号码", "出库数量", "出库号码", "结存"),
                      String.Join(vbTab, "No0", "示例收付客户", "画册", "16开", "本", "800", "", "200", "", "600")}, lines)
        Assert.Equal({"导出成功！"}, Modal.Messages)
    End Sub
End Class

''' <summary>Recording the month's machine maintenance and its checks (frmBaoyangAndCheck).</summary>
Public Class MaintenanceTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    ''' <summary>Opens the window as the main window does for the current user, with the current month listed.</summary>
    Private Shared Function Open() As frmBaoyangAndCheck
        ' The two rights decide whether maintenance and checking are allowed. The history button
        ' lists the plan rows for the current month.
        Dim f As New frmBaoyangAndCheck With {.baoyangPermit = havePermit("P518", CurrentUserName), .checkPermit = havePermit("P519", CurrentUserName)}
        f.Show()
        f.btnHistory.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Makes the machine's row current so the buttons act on it.
    ''' </summary>
    Private Shared Sub Choose(f As frmBaoyangAndCheck, machine As String)
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("MachineName").Value) = machine)
        f.DataGridView1.CurrentCell = row.Cells("MachineName")
    End Sub

    <Fact>
    Public Sub MaintenanceIsRecordedCheckedAndScored()
        ' A press plan dated today with cycle 7, 10 points and 2 deducted, plus a cutter plan
        ' dated the first of the month with cycle 0.
        db.Execute("INSERT INTO Machine_Plan (Sys_RecordNo, BillDate, MachineName, BaoyangItem, BaoyangZhouqi, BaoyangRenshu, BaoyangJifen, BaoyangKoufen) VALUES (1, @d, @m, @i, 7, 0, 10, 2), (2, @e, @n, @j, 0, 0, 5, 0)",
                   Today, "四色胶印机", "滚筒清洁", New Date(Today.Year, Today.Month, 1), "切纸机", "刀片检查")
        Dim f = Open()
        Assert.Equal("共有 2 条符合条件的记录！", f.StatusBarPanel1.Text)
        Choose(f, "四色胶印机")
        ' Check before maintenance is refused. Maintenance is confirmed, and a repeat is refused.
        ' The check is confirmed, and maintenance after a passed check is refused.
        f.btnCheck.PerformClick()
        f.btnBaoyang.PerformClick()
        f.btnBaoyang.PerformClick()
        f.btnCheck.PerformClick()
        f.btnBaoyang.PerformClick()
        Choose(f, "切纸机")
        ' The cutter plan, dated the first with a zero cycle, is refused as expired.
        f.btnBaoyang.PerformClick()
        ' Deleting the current row and then saving removes the cutter plan from the table, leaving
        ' one row.
        CType(f.DataGridView1.DataSource, DataView).Delete(f.DataGridView1.CurrentRow.Index)
        f.btnSave.PerformClick()
        Modal.Drive(Of frmStyle)(Sub(s)
                                     ' Row 21 of the layout table holds the caption of
                                     ' MachineMemo1.
                                     CType(s.DataGrid1.DataSource, DataView).Table.Rows(21)("FieldCaption") = "说明"
                                     s.btnSave.PerformClick()
                                 End Sub)
        f.btnCaption.PerformClick()
        Assert.Equal("说明", f.DataGridView1.Columns("MachineMemo1").HeaderText)
        f.btnExit.PerformClick()
        Dim done = db.Rows("SELECT * FROM Machine_Plan ORDER BY Sys_RecordNo").Rows
        ' Maintenance and check are both recorded with one maintainer counted. The expected score
        ' of 8 is the 10 points less the 2 deducted.
        Assert.Equal({True, True, 1, 8.0}, {done(0)("IsFinish"), done(0)("IsChecked"), done(0)("BaoyangRenshu"), done(0)("BaoyangDefen")})
        Assert.Equal({",admin", "admin"}, {done(0)("MachinePerson"), done(0)("CheckPerson")})
        Assert.Equal({Today, Today}, {done(0)("ActDate"), done(0)("CheckDate")})
        Assert.Equal(1, done.Count)
        Assert.Equal({"该项还未进行过保养！", "确实进行吗？", "您已对该项进行过保养！", "确实进行吗？", "该项已通过检查，不能继续进行保养！", "该条目已过期，不能继续进行保养！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub AMaintainerWhoseNameHoldsTheUsersDoesNotBlockIt()
        db.Execute("INSERT INTO Machine_Plan (Sys_RecordNo, BillDate, MachineName, BaoyangZhouqi, BaoyangRenshu, MachinePerson, IsFinish) VALUES (21, @d, @m, 7, 1, @p, 1)", Today, "装订机", ",sysadmin")
        Try
            Dim f = Open()
            ' This setting plus the history button lists finished items, so the seeded finished
            ' row appears.
            f.chkSts_2.Checked = True
            f.btnHistory.PerformClick()
            Choose(f, "装订机")
            f.btnBaoyang.PerformClick()
            f.Close()
            ' The stored maintainer list contains "admin" as a substring, yet admin is appended
            ' rather than treated as having already maintained.
            Assert.Equal(",sysadmin,admin", db.Scalar("SELECT MachinePerson FROM Machine_Plan WHERE Sys_RecordNo=21"))
            Assert.Equal({"确实进行吗？"}, Modal.Messages)
        Finally
            db.Execute("DELETE FROM Machine_Plan WHERE Sys_RecordNo=21")
        End Try
    End Sub

    <Fact>
    Public Sub EachStepNeedsItsOwnRight()
        db.Execute("INSERT INTO Machine_Plan (Sys_RecordNo, BillDate, MachineName, BaoyangZhouqi, BaoyangRenshu) VALUES (11, @d, @m, 7, 0)", Today, "覆膜机")
        ' Grants only P518, so the check and the save are each refused for lack of their own
        ' right.
        db.Execute("UPDATE _AllUsers SET P518=1 WHERE MyUserName=@u", "user")
        db.AsUser("user", Sub()
                              Dim f = Open()
                              Choose(f, "覆膜机")
                              f.btnCheck.PerformClick()
                              f.btnSave.PerformClick()
                              f.Close()
                          End Sub)
        Assert.Equal({"您没有此操作权限！", "您没有此操作权限！"}, Modal.Messages)
    End Sub
End Class
