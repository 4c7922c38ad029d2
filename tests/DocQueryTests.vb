''' <summary>The document query (frmQueryForm) and modify (frmFindToModify) windows as the main window opens them.</summary>
Public Class DocQueryTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    ''' <summary>A document dated billDate with lines of these amounts at price.</summary>
    Private Sub Document(table As String, no As String, billDate As Date, price As Double, ParamArray amounts As Double())
        ' The header total is price times the sum of the amounts; for the first document below
        ' that is 10 × (3 + 2) = 50.
        db.Execute("INSERT INTO " & table & " (SelfNumber, BillDate, GoodsTotalSum) VALUES (@n, @d, @s)", no, billDate, price * amounts.Sum())
        For Each a In amounts
            ' The next line number is read again for each line, because every insert raises the
            ' maximum.
            db.Execute("INSERT INTO " & table & "_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsPrice, GoodsAmount, GoodsSum) VALUES (@r, @n, N'PS版1030', N'块', @p, @a, @s)",
                       TableMaxRecord(table & "_Dtl", "Sys_RecordNo") + 1, no, price, a, price * a)
        Next
    End Sub

    <Fact>
    Public Sub QueryListsTheLinesOfTwoDocumentsWithTheirTotalPrintsAndOpensOneReadOnly()
        ' Both documents are dated today, and the window finds them without its dates being
        ' changed.
        Document("Idt_GoodsInOut", "TH2024060001", Today.AddHours(9), 10, 3, 2)
        Document("Idt_GoodsInOut", "TH2024060002", Today.AddHours(10), 12, 5)
        Dim f As New frmQueryForm With {.tableIdtName = "Idt_GoodsInOut"}
        f.Show()
        Assert.Equal("采购退货单——统计查询", f.Text)
        ' The grid has one row per detail line and a 总计 row last. Amounts total 3 + 2 + 5 = 10 and
        ' sums 30 + 20 + 60 = 110, while the status bar counts documents, not lines.
        Assert.Equal({"TH2024060001", "TH2024060001", "TH2024060002", "总计"}, Column(f.DataGridView1, "SelfNumber"))
        Assert.Equal({"3", "2", "5", "10"}, Column(f.DataGridView1, "GoodsAmount"))
        Assert.Equal({"30", "20", "60", "110"}, Column(f.DataGridView1, "GoodsSum"))
        Assert.Equal("共有 2 张单据", f.StatusBarPanel1.Text)

        Dim pages As New List(Of Integer)
        ' Preview.Render collects the page count of each preview into pages; exactly one preview
        ' of one page is expected.
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        Dim shown As Object() = Nothing
        ' Look on a document line opens frmTypeINx for it. The handler records the document
        ' number, the line count, whether toolbar button 7 is enabled and whether the grid is
        ' read-only, then closes the window.
        Modal.Drive(Of frmTypeINx)(Sub(d)
                                       shown = {d.txtSelfNumber.Text, d.usedIdtDtlDt.Rows.Count, d.ToolBar1.Buttons(7).Enabled, d.CbxDataGridView1.UserDGView.ReadOnly}
                                       d.Close()
                                   End Sub)
        Pick(f.DataGridView1, "SelfNumber", "TH2024060002")
        ClickTool(f.ToolBar1, "Look")
        ' Look on the total row must open nothing and show nothing, so shown holds only the second
        ' document and Messages stays empty.
        Pick(f.DataGridView1, "SelfNumber", "总计")
        ClickTool(f.ToolBar1, "Look")
        f.Close()
        Assert.Equal({1}, pages)
        Assert.Equal(New Object() {"TH2024060002", 1, False, True}, shown)
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub VoucherQueriesTotalTheAmountsAndOpenTheirOwnWindowsReadOnly()
        ' The expected totals are PaySum 1000 + 500 = 1500 and RecedeSum 50 + 0 = 50.
        db.Execute("INSERT INTO Pay_Sale (SelfNumber, BillDate, ClientName, PaySum, RecedeSum) VALUES (@a, @d, @c, 1000, 50), (@b, @d, @c, 500, 0)",
                   "SK2024060001", Today, "示例收付客户", "SK2024060002")
        db.Execute("INSERT INTO Pay_Cost (SelfNumber, BillDate, ClientName, PaySum, AccSub) VALUES (@a, @d, @c, 66.5, N'管理费用')", "FY2024060001", Today, "示例收付客户")
        Dim f As New frmQueryForm With {.tableIdtName = "Pay_Sale", .isPayIdt = True}
        f.Show()
        Assert.Equal({"SK2024060001", "SK2024060002", "总计"}, Column(f.DataGridView1, "SelfNumber"))
        Assert.Equal({"1000", "500", "1500"}, Column(f.DataGridView1, "PaySum"))
        Assert.Equal({"50", "0", "50"}, Column(f.DataGridView1, "RecedeSum"))
        Assert.False(f.MenuCptXi.Enabled)
        Dim shown As New List(Of Object)
        ' Each voucher table opens its own window, and the test reads a disabled Panel1 as the
        ' read-only state.
        Modal.Drive(Of frmPay)(Sub(d)
                                   shown.AddRange({d.txtSelfNumber.Text, d.txtPaySum.Text, d.Panel1.Enabled})
                                   d.Close()
                               End Sub)
        Pick(f.DataGridView1, "SelfNumber", "SK2024060002")
        ClickTool(f.ToolBar1, "Look")
        f.Close()

        ' The second window is on Pay_Cost, where the single voucher and the total row both show
        ' 66.5.
        f = New frmQueryForm With {.isPayIdt = True, .tableIdtName = "Pay_Cost"}
        f.Show()
        Assert.Equal({"66.5", "66.5"}, Column(f.DataGridView1, "PaySum"))
        Modal.Drive(Of frmPyCost)(Sub(d)
                                      shown.AddRange({d.txtSelfNumber.Text, d.Comkm.Text, d.Panel1.Enabled})
                                      d.Close()
                                  End Sub)
        Pick(f.DataGridView1, "SelfNumber", "FY2024060001")
        ClickTool(f.ToolBar1, "Look")
        f.Close()
        Assert.Equal(New Object() {"SK2024060002", "500", False, "FY2024060001", "管理费用", False}, shown.ToArray())
    End Sub

    <Fact>
    Public Sub DailyReportQueryTakesTheWholeLastDayAndNothingAfterIt()
        ' The four reports fall on the day before the range, late on its last day, early on the
        ' day after it, and at midnight on its first day.
        For Each r In {({"RB2024040001", New Date(2024, 4, 30, 12, 0, 0), 100}), ({"RB2024050001", New Date(2024, 5, 15, 17, 30, 0), 40}),
                       ({"RB2024050002", New Date(2024, 5, 16, 8, 0, 0), 60}), ({"RB2024050003", New Date(2024, 5, 1), 20})}
            ' WorkSum is amount × 0.5, so 40 gives 20 and 20 gives 10.
            db.Execute("INSERT INTO DayReport_Wage (SelfNumber, BillDate, EmployeName, WorkAmount, WorkPrice, WorkSum) VALUES (@n, @d, N'张三', @a, 0.5, @s)", r(0), r(1), r(2), CInt(r(2)) * 0.5)
        Next
        Dim f As New frmQueryForm With {.tableIdtName = "DayReport_Wage"}
        f.Show()
        ' A range of 1 to 15 May must include the 17:30 report of the 15th and leave out both the
        ' 30 April and the 16 May reports. The total is 20 + 10 = 30, with rows ordered by number.
        f.DTPfrom.Value = New Date(2024, 5, 1) : f.DTPto.Value = New Date(2024, 5, 15)
        ClickTool(f.ToolBar1, "List")
        Assert.Equal({"RB2024050001", "RB2024050003", "总计"}, Column(f.DataGridView1, "SelfNumber"))
        Assert.Equal({"20", "10", "30"}, Column(f.DataGridView1, "WorkSum"))
        Assert.Equal("员工", f.DataGridView1.Columns("EmployeName").HeaderText)
        f.Close()
    End Sub

    <Fact>
    Public Sub DocumentModifiedFromTheListIsSavedAndTheListReadAgain()
        Document("Idt_GoodsLose", "BS2024060001", Today.AddHours(9), 441.5, 3)
        Document("Idt_GoodsLose", "BS2024060002", Today.AddHours(10), 20, 1, 2)
        Dim listed As String() = Nothing, totals As String() = Nothing
        ' frmFindToModify is opened with ShowDialog below, so the whole check runs inside this
        ' handler. The nested handler answers the frmTypeINx that Modify opens.
        Modal.Drive(Of frmFindToModify)(Sub(m)
                                            listed = Column(m.DataGridView1, "SelfNumber")
                                            Modal.Drive(Of frmTypeINx)(Sub(d)
                                                                           ' Raises the second line from 2 to 4; at price 20
                                                                           ' its sum becomes 80 and the document total 20 + 80
                                                                           ' = 100.
                                                                           d.usedIdtDtlDt.Rows(1)("GoodsAmount") = 4.0
                                                                           ClickTool(d.ToolBar1, "Save")
                                                                           d.Close()
                                                                       End Sub)
                                            Pick(m.DataGridView1, "SelfNumber", "BS2024060002")
                                            ClickTool(m.ToolBar1, "Modify")
                                            ' Read after the save, so the list shows the new
                                            ' totals: 441.5 × 3 = 1324.5 for the first document
                                            ' and 100 for the second.
                                            totals = Column(m.DataGridView1, "GoodsTotalSum")
                                            m.Close()
                                        End Sub)
        Dim f As New frmFindToModify With {.tableIdtName = "Idt_GoodsLose"}
        f.ShowDialog()
        Assert.Equal({"BS2024060001", "BS2024060002"}, listed)
        Assert.Equal({"1324.5", "100"}, totals)
        Assert.Equal({New Object() {1.0, 20.0}, New Object() {4.0, 80.0}},
                     db.Rows("SELECT GoodsAmount, GoodsSum FROM Idt_GoodsLose_Dtl WHERE SelfNumber=@n ORDER BY Sys_RecordNo", "BS2024060002").Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray))
        Assert.Equal(100.0, db.Scalar("SELECT GoodsTotalSum FROM Idt_GoodsLose WHERE SelfNumber=@n", "BS2024060002"))
        ' Saving shows the confirmation and then the completion message, and no other message.
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
    End Sub
End Class
