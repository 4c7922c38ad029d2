''' <summary>The brochure quote window (frmJiaHua) and the quote query (frmQueryFormBJ), as frmMain opens them.</summary>
Public Class QuoteTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' The same fixture instance serves every test of this class, so rows one test writes stay in
    ''' the database for the others unless that test deletes them.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' This is fixed when the class instance is built. NextNumber predicts from it, so a prediction
    ''' and the save it checks must fall in the same calendar month.
    ''' </summary>
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance for each test, so this clears the recorded message boxes
        ' before every test. The Modal.Messages assertions then see only that test's own messages.
        Modal.Reset()
    End Sub

    ''' <summary>The number the next document of this month with the prefix gets.</summary>
    Private Function NextNumber(prefix As String) As String
        ' Counts this month's numbers with the prefix, in the quote table for BJ and in the order
        ' table for any other prefix, adds one and pads to four digits. With two BJ numbers
        ' already this month the result is BJ, the month, then 0003. The prediction holds only
        ' while this month's numbers run from 0001 without gaps.
        Return prefix & month & (CInt(db.Scalar("SELECT count(*) FROM " & If(prefix = "BJ", "Idt_SaleCalc", "Idt_SaleIndent") & " WHERE SelfNumber LIKE @p", prefix & month & "%")) + 1).ToString("0000")
    End Function

    ''' <summary>
    ''' 1000 brochures of 16 leaves 16开 (8 leaves to a 对开 sheet on the 对开机), 4+4 on 128克 paper, and a
    ''' cover 8开 (2 to a 四开 sheet on the 四开机), 4+0 on 157克 paper with 光膜, saddle-stitched.
    ''' </summary>
    Private Shared Function OpenBrochure() As frmJiaHua
        Dim f As New frmJiaHua
        ' Showing the form first runs its Load, which fills the combo lists that the Choose calls
        ' below pick from.
        f.Show()
        Choose(f.ComClientName, "华文出版社")
        f.txtShuliang.Text = "1000"
        Choose(f.ComBenGuige, "16开")
        f.txtNei1YeSu.Text = "16"
        Choose(f.ComNei1Zhi, "128克进口大度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComFenGuige, "8开")
        ' 4 picks the 四开 sheet for the cover, which is the divisor 4 in the cover's paper,
        ' printing and film figures.
        Choose(f.ComFenKaiZhi, "4")
        Choose(f.ComFenZhi, "157克国产正度铜版纸")
        Choose(f.comFenYinji, "四开机")
        ' The cover's second side gets 0 colours, which makes it 4+0.
        Choose(f.ComFenSe2, "0")
        ' Ticking film gives the 光膜 finishing line, which is charged at its minimum of 100 below.
        Tick(f.PaLHouItemFen, "覆膜")
        Choose(f.Comzhuangding, "骑马钉")
        Return f
    End Function

    <Fact>
    Public Sub APaperWithoutAWeightLeavesTheQuoteWindowOpen()
        ' A quote paper (IsBJUsed 1) whose name carries no gram weight. The window must still open
        ' and must leave this paper out of its paper list.
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsName, GoodsVersion, GoodsSize, GoodsSizeX, GoodsSizeY, GoodsPriceD, GoodsPriceZ, IsBJUsed) VALUES (N'普通单张纸', N'无克重纸', 0, 0, 787, 1092, 6000, 0.5, 1)")
        Try
            Using f As New frmJiaHua
                f.Show()
                Dim papers = f.ComNei1Zhi.Items.Cast(Of String)().ToArray()
                Assert.Contains("128克进口大度铜版纸", papers)
                Assert.DoesNotContain("无克重纸", papers)
            End Using
        Finally
            ' This runs even when an assertion fails, so the weightless paper never reaches the
            ' other tests sharing this database.
            db.Execute("DELETE FROM GoodsArc_Buy WHERE GoodsName=@n", "无克重纸")
        End Try
    End Sub

    <Fact>
    Public Sub BrochureIsPricedSavedAndOrdered()
        Dim f = OpenBrochure()
        ' The totals below are the part sums of the worked figures: paper 1483 + 144 = 1627,
        ' printing 1200 + 200 = 1400, plates 960 + 160 = 1120 and finishing 100 + 530 = 630. All
        ' four make 4777, and 4777 / 1000 copies gives the unit price 4.7770.
        f.btnSuan.PerformClick()
        ' The second click must not add to the first; every figure asserted below is that of a
        ' single calculation.
        f.btnSuan.PerformClick()
        ' Paper = sheets per copy × sheet price × (run + spoilage) / sheet kai, spoilage = fixed × colours + run × colours × %:
        '   inner 2 × 0.883 × (1000 + 80×8 + 40) / 2 = 1483.44 → 1483; cover 0.81 × (500 + 50×4 + 10) / 4 = 143.775 → 144.
        ' Printing, first tier (run up to 1000): inner 2 × 8 colours × 300 / 4 = 1200; cover 4 × 200 / 4 = 200.
        ' Plates (晒版, by sheet kai): inner 2 × 8 × 60 = 960; cover 4 × 40 = 160.
        ' 光膜 on the cover, 500 × 0.787 × 1.092 / 4 m² × 0.6 = 64.45, raised to its minimum 100; binding 1000 × (0.05 + 16 × 0.03) = 530.
        Assert.Equal({"1627.00", "1400.00", "1120.00", "630.00", "4777.00", "4.7770", "4777.00"},
                     {f.txtPaperfei.Text, f.txtYsFei.Text, f.txtYqFei.Text, f.txtYhFei.Text, f.txtZongjia.Text, f.txtDanJia.Text, f.txtGoodsSum.Text})
        ' Ordering stays off until the quote has been saved.
        Assert.False(f.BtnXd.Enabled)

        ' Finds the imposition tab by its caption and selects it, so its drawing control is laid
        ' out before it is rendered.
        Dim pinBan = f.TabFen.TabPages.Cast(Of TabPage)().Single(Function(p) p.Text = "拼版图")
        f.TabFen.SelectedTab = pinBan
        ' Renders the tab's first control to a bitmap and requires at least one pixel that is
        ' exactly Color.Blue, meaning the imposition drawing was painted.
        Dim pic As New Drawing.Bitmap(pinBan.Controls(0).Width, pinBan.Controls(0).Height)
        pinBan.Controls(0).DrawToBitmap(pic, New Drawing.Rectangle(Drawing.Point.Empty, pic.Size))
        Assert.Contains(Enumerable.Range(0, pic.Width).SelectMany(Function(x) Enumerable.Range(0, pic.Height).Select(Function(y) pic.GetPixel(x, y))), Function(c) c.ToArgb() = Drawing.Color.Blue.ToArgb())

        ' Taken before saving, because after the save the count would already include the new
        ' quote.
        Dim number = NextNumber("BJ")
        f.btnSave.PerformClick()
        ' Rows(0) fails if the save did not write a quote with the predicted number.
        Dim saved = db.Rows("SELECT * FROM Idt_SaleCalc WHERE SelfNumber=@n", number).Rows(0)
        ' The test never types a salesperson, a size or a writer, so 周明, 185X260 in GoodsCountry
        ' and admin are values the window fills in itself.
        Assert.Equal({"华文出版社", "周明", "画册", "16开", "185X260", "骑马钉", "admin"},
                     {saved("ClientName"), saved("SalesPerson"), saved("GoodsName"), saved("GoodsVersion"), saved("GoodsCountry"), saved("ZhuangDingFs"), saved("WritePerson")})
        Assert.Equal({1000.0, 4.777, 4777.0}, {saved("GoodsAmount"), saved("GoodsPrice"), saved("GoodsSum")})
        ' The paper detail stores each part's rounded paper cost: inner 1483.44 becomes 1483 and
        ' cover 143.775 becomes 144.
        Assert.Equal({1483.0, 144.0}, db.Rows("SELECT UnitPaperSum FROM Idt_SaleCalc_PaperDtl WHERE SelfNumber=@n ORDER BY UnitPaperSum DESC", number).Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        Assert.Equal({"封面 PS版晒版 160", "内页 PS版晒版 960"}, db.Rows("SELECT UnitName, UnitItem, UnitSum FROM Idt_SaleCalc_YqDtl WHERE SelfNumber=@n ORDER BY UnitSum", number).Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        ' 光膜 is stored at its minimum of 100, not at the computed 64.45.
        Assert.Equal({"封面 光膜 100", "装订 骑马钉 530"}, db.Rows("SELECT UnitName, UnitItem, UnitSum FROM Idt_SaleCalc_YhDtl WHERE SelfNumber=@n ORDER BY UnitSum", number).Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        Assert.True(f.BtnXd.Enabled)

        ' Editing the goods sum before ordering makes the order carry 4800 and a unit price of
        ' 4800 / 1000 = 4.8. Its paper and printing sums stay at the calculated 1627 and 1400.
        f.txtGoodsSum.Text = "4800"
        ' Predicted before ordering, for the same reason as the quote number.
        Dim orderNumber = NextNumber("DD")
        f.BtnXd.PerformClick()
        ' The order is found through CalcNumber, the number of the quote it was made from.
        Dim order = db.Rows("SELECT * FROM Idt_SaleIndent WHERE CalcNumber=@n", number).Rows(0)
        Assert.Equal({orderNumber, "华文出版社", "周明", "骑马钉"}, {order("SelfNumber"), order("ClientName"), order("SalesPerson"), order("GoodsPakMethod")})
        Assert.Equal({4800.0, 4.8, 1627.0, 1400.0}, {order("GoodsSum"), order("GoodsPrice"), order("GoodsPaperSum"), order("GoodsYsSum")})
        ' The order is created already checked.
        Assert.True(CBool(order("IdtChecked")))
        ' Each of the paper, plate and finishing detail sets is copied onto the order with both of
        ' its rows.
        For Each dtl In {"PaperDtl", "YqDtl", "YhDtl"}
            Assert.Equal(2, db.Scalar("SELECT count(*) FROM Idt_SaleIndent_" & dtl & " WHERE SelfNumber=@n", order("SelfNumber")))
        Next
        ' The 23 entered as an other charge is 4800 − 4777, the amount by which the edited sum
        ' exceeds the calculated one.
        Assert.Equal(23.0, db.Scalar("SELECT UnitSum FROM Idt_SaleIndent_OtherDtl WHERE SelfNumber=@n", order("SelfNumber")))
        ' Ordering marks the source quote with Tag1 = 1.
        Assert.Equal(1, db.Scalar("SELECT Tag1 FROM Idt_SaleCalc WHERE SelfNumber=@n", number))
        f.Close()
        ' Exactly these two messages must appear, in this order, so any error box raised along the
        ' way fails the test.
        Assert.Equal({"保存完毕！报价单号：" & number, "下单完毕！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub MissingQuantityIsSaidAndNothingPriced()
        Dim f = OpenBrochure()
        ' An empty quantity must stop the calculation before anything is priced.
        f.txtShuliang.Text = ""
        f.btnSuan.PerformClick()
        ' The total stays 0 and saving stays disabled.
        Assert.Equal({"0", False}, {f.txtZongjia.Text, f.btnSave.Enabled})
        f.Close()
        Assert.Equal({"请输入计价数量！"}, Modal.Messages)
    End Sub

    ''' <summary>
    ''' 20 leaves leave 4 over the two 8-leaf sheets. Saving paper puts them on a 四开 sheet, 4 colours a side: 8
    ''' plates at 40. Saving plates puts them twice on a 对开 sheet printed work-and-turn, half the run: 4 plates at 60.
    ''' </summary>
    <Fact>
    Public Sub LeftoverLeavesGoOnASmallerSheetOrAreWorkedAndTurned()
        Dim f = OpenBrochure()
        ' 20 leaves make two full 8-leaf 对开 sheets (16 leaves) plus 4 leaves left over.
        f.txtNei1YeSu.Text = "20"
        For Each way In {0, 1}
            ' Index 0 saves paper and index 1 saves plates, as the assertions below show.
            f.comNei1Ltcl.SelectedIndex = way
            ' A different goods name for each way lets the queries tell the two saved quotes
            ' apart. Both quotes are priced and saved from the same open window.
            f.txtGoodsNameIni.Text = "零帖" & way
            f.btnSuan.PerformClick()
            f.btnSave.PerformClick()
        Next
        f.Close()
        ' Selects the inner part's paper rows (leaves, plate size, run and printing method),
        ' ordered by leaves so the leftover row comes first.
        Dim rest = "SELECT UnitPshu, UnitYZVersion, UnitYinshu, UnitYsFangshi FROM Idt_SaleCalc_PaperDtl p JOIN Idt_SaleCalc c ON p.SelfNumber=c.SelfNumber WHERE GoodsName=@g AND UnitName=@u ORDER BY UnitPshu"
        Dim plates = "SELECT UnitAmount, UnitSum FROM Idt_SaleCalc_YqDtl q JOIN Idt_SaleCalc c ON q.SelfNumber=c.SelfNumber WHERE GoodsName=@g AND UnitName=@u ORDER BY UnitSum"
        ' Saving paper puts the 4 leftover leaves on size 4 for the full run of 1000, with no
        ' method, which leaves the trailing space. The other 16 leaves go on size 2.
        Assert.Equal({"4 4 1000 ", "16 2 1000 "}, db.Rows(rest, "零帖0", "内页").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
        ' Saving plates puts the leftover on size 2 at half the run, 500, printed work-and-turn.
        Assert.Equal({"4 2 500 自翻/滚翻", "16 2 1000 "}, db.Rows(rest, "零帖1", "内页").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
        ' Plates come to 8 × 40 = 320 for the leftover and 16 × 60 = 960 for the rest.
        Assert.Equal({"8 320", "16 960"}, db.Rows(plates, "零帖0", "内页").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
        ' Work-and-turn needs only 4 plates: 4 × 60 = 240.
        Assert.Equal({"4 240", "16 960"}, db.Rows(plates, "零帖1", "内页").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    ''' <summary>
    ''' How many lines of text the requirements cell of the previewed page holds: the ink bands
    ''' between its value column's rules, in the cell between the table's last two full-width rules.
    ''' </summary>
    Private Shared Function RequirementLines(d As PrintPreviewDialog) As Integer
        ' Printing through a PreviewPrintController captures the pages as images instead of
        ' sending them to a printer.
        Dim pc As New Drawing.Printing.PreviewPrintController
        d.Document.PrintController = pc
        d.Document.Print()
        ' Only the first page is examined.
        Dim page = CType(pc.GetPreviewPageInfo()(0).Image, Drawing.Bitmap)
        ' A pixel counts as ink when its red channel is below 128.
        Dim ink = Function(x As Integer, y As Integer) page.GetPixel(x, y).R < 128
        ' Rows inked at x = 60, 400 and 760 at once are taken as full-width rules. At least two
        ' are needed, or the indexing below fails.
        Dim rules = Enumerable.Range(0, page.Height).Where(Function(y) ink(60, y) AndAlso ink(400, y) AndAlso ink(760, y)).ToList()
        ' Scans from two rows below the second-last rule to two rows above the last one. With
        ' rules at y = 400 and 500 that is y = 402 to 498, 97 rows. A row is inked when any pixel
        ' from x = 180 to 759 is inked.
        Dim inked = Enumerable.Range(rules(rules.Count - 2) + 2, rules.Last() - rules(rules.Count - 2) - 3).
            Select(Function(y) Enumerable.Range(180, 580).Any(Function(x) ink(x, y))).ToList()
        ' Counts the rows that start a run of inked rows, each run being one line of text. For
        ' example, the pattern off, on, on, off, on gives 2.
        Return Enumerable.Range(0, inked.Count).Count(Function(i) inked(i) AndAlso (i = 0 OrElse Not inked(i - 1)))
    End Function

    <Fact>
    Public Sub QuoteIsFoundByDateAndClientAndPrintedWithItsOwnRows()
        ' Two quotes in the same month that differ in client, salesperson, paper and binding, so
        ' the printed notes can be checked to hold nothing of the other quote.
        For Each q In {({"BJ2024030001", "华文出版社", "周明", New Date(2024, 3, 5), "128克进口大度铜版纸", "骑马钉"}),
                       ({"BJ2024030002", "示例收付客户", "张三", New Date(2024, 3, 6), "157克国产正度铜版纸", "胶装"})}
            db.Execute("INSERT INTO Idt_SaleCalc (SelfNumber, BillDate, ClientName, SalesPerson, GoodsName, GoodsAmount, GoodsPrice, GoodsSum) VALUES (@n, @d, @c, @s, @g, 1000, 4.5, 4500)",
                       q(0), q(3), q(1), q(2), "画册")
            ' Record numbers start at 9001 and are taken from the row count before each insert, so
            ' each detail row inserted here gets a different one.
            db.Execute("INSERT INTO Idt_SaleCalc_PaperDtl (Sys_RecordNo, SelfNumber, UnitName, UnitPaperName, UnitPshu) VALUES ((SELECT count(*) FROM Idt_SaleCalc_PaperDtl) + 9001, @n, @u, @p, 16)", q(0), "内页", q(4))
            db.Execute("INSERT INTO Idt_SaleCalc_YqDtl (Sys_RecordNo, SelfNumber, UnitName, UnitItem) VALUES ((SELECT count(*) FROM Idt_SaleCalc_YqDtl) + 9001, @n, @u, @i)", q(0), "内页", "PS版晒版")
            db.Execute("INSERT INTO Idt_SaleCalc_YhDtl (Sys_RecordNo, SelfNumber, UnitName, UnitItem) VALUES ((SELECT count(*) FROM Idt_SaleCalc_YhDtl) + 9001, @n, @u, @i)", q(0), "装订", q(5))
        Next
        Dim f As New frmQueryFormBJ
        f.tableIdtName = "Idt_SaleCalc"
        f.Show()
        ' The range runs to the second quote's day, so the first List returns both quotes.
        f.DTPfrom.Value = New Date(2024, 3, 1) : f.DTPto.Value = New Date(2024, 3, 6)
        Ui.ClickTool(f.ToolBar1, "List")
        Assert.Equal({"BJ2024030001", "BJ2024030002"}, Column(f.DataGridView1, "SelfNumber"))
        ' Naming a client narrows the next List to that client's quote alone.
        f.ComClientName.Text = "华文出版社"
        Ui.ClickTool(f.ToolBar1, "List")
        Assert.Equal({"BJ2024030001"}, Column(f.DataGridView1, "SelfNumber"))

        ' These are filled inside the handlers below, which run when the print window and its
        ' preview dialogs open modally.
        Dim memo = "", printer = "", pages = 0, lines As New List(Of Integer)
        Modal.Drive(Of frmIdtPrn)(Sub(p)
                                      ' The notes are read as the print window opens, before
                                      ' anything is typed into it.
                                      memo = p.txtYaoqiu.Text
                                      Modal.Drive(Of PrintPreviewDialog)(Sub(d)
                                                                             ' Only the pages printed here count, not the preview's own.
                                                                             Dim count As Drawing.Printing.PrintPageEventHandler = Sub() pages += 1
                                                                             ' Counts every page the document prints while this
                                                                             ' handler is attached.
                                                                             AddHandler d.Document.PrintPage, count
                                                                             printer = d.Document.PrinterSettings.PrinterName
                                                                             ' StandardPrintController prints without showing a
                                                                             ' progress dialog.
                                                                             d.Document.PrintController = New Drawing.Printing.StandardPrintController
                                                                             d.Document.Print()
                                                                             ' Detached before the later previews, so their
                                                                             ' prints are not counted.
                                                                             RemoveHandler d.Document.PrintPage, count
                                                                             ' Setting DialogResult closes the modal preview.
                                                                             d.DialogResult = DialogResult.OK
                                                                         End Sub)
                                      ' The first print uses the notes exactly as the window
                                      ' filled them in.
                                      p.btnPrint.PerformClick()
                                      ' Requirements typed on two lines (Enter types a line feed here) print on two
                                      ' lines, in the quotation and in the contract.
                                      p.txtYaoqiu.Text = "覆膜" & vbLf & "烫金"
                                      ' Each of the two radio buttons is checked in turn and its
                                      ' document previewed.
                                      For Each kind In {p.RdbBj, p.RdbHt}
                                          kind.Checked = True
                                          Modal.Drive(Of PrintPreviewDialog)(Sub(d)
                                                                                 lines.Add(RequirementLines(d))
                                                                                 d.DialogResult = DialogResult.OK
                                                                             End Sub)
                                          p.btnPrint.PerformClick()
                                      Next
                                      p.btnCancel.PerformClick()
                                  End Sub)
        ' Print on the query form opens the print window for the listed quote, and the handlers
        ' above run inside this call.
        Ui.ClickTool(f.ToolBar1, "Print")
        f.Close()
        ' The notes list the chosen quote's own paper, items and binding, none of the other's.
        Assert.Equal("内页 16页，用128克进口大度铜版纸。PS版晒版 " & vbCrLf & "装订方式：骑马钉", memo)
        ' The default printer is expected to be named PDF, and exactly one page must be printed.
        Assert.Equal({"PDF", "1"}, {printer, CStr(pages)})
        Assert.Equal({2, 2}, lines)
        ' No message box was shown at any point in the query or the printing.
        Assert.Empty(Modal.Messages)
    End Sub
End Class
