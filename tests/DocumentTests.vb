''' <summary>Documents entered in frmTypeINx through their import dialogs, as the main window opens them.</summary>
Public Class DocumentTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Documents made here are numbered within the current month. Each expected number is therefore
    ''' a prefix, this yyyyMM and 0001 for the first such document.
    ''' </summary>
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    ''' <summary>An approved sales order of 1000 at 2.5 (kd: its work order made).</summary>
    Private Sub Order(no As String, client As String, Optional kd As Boolean = False)
        ' The order is always approved (IdtChecked = 1) and is 1000 at 2.5, making 2500; kd sets
        ' IdtKdEnd.
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, ClientName, SalesPerson, GoodsName, GoodsCountry, GoodsAmount, GoodsMetering, GoodsPrice, GoodsSum, IdtChecked, IdtKdEnd)" &
                   " VALUES (@n, @c, N'周明', N'产品画册', N'A4', 1000, N'本', 2.5, 2500, 1, @k)", no, client, kd)
    End Sub

    ''' <summary>The next free line number of a detail table, as the program numbers lines.</summary>
    Private Shared Function NextNo(table As String) As Long
        Return TableMaxRecord(table, "Sys_RecordNo") + 1
    End Function

    Private Sub Paper(no As String, part As String, paper As String, sheets As Double, zl As Boolean, wjg As Boolean, Optional paperSum As Double = 0, Optional printSum As Double = 0)
        ' UnitPaperTotal is written as twice sheets and UnitPaperDaTotal as sheets, so 1200 sheets
        ' store 2400 and 1200. zl and wjg decide which lines the dialogs below offer and take.
        db.Execute("INSERT INTO Idt_SaleIndent_PaperDtl (Sys_RecordNo, SelfNumber, UnitName, UnitPaperName, UnitPaperTotal, UnitPaperDaTotal, UnitPaperZL, UnitPaperWjg, UnitYinSe, UnitPaperSum, UnitSum)" &
                   " VALUES (@r, @n, @u, @p, @t, @d, @z, @w, N'4+4', @ps, @s)", NextNo("Idt_SaleIndent_PaperDtl"), no, part, paper, sheets * 2, sheets, zl, wjg, paperSum, printSum)
    End Sub

    Private Sub PrePress(no As String, item As String, plate As String, amount As Double, price As Double, wjg As Boolean)
        ' UnitSum is amount × price, and wjg marks the item as outsourced.
        db.Execute("INSERT INTO Idt_SaleIndent_YqDtl (Sys_RecordNo, SelfNumber, UnitName, UnitItem, UnitPsName, UnitAmount, UnitMetering, UnitPrice, UnitSum, UnitWjg)" &
                   " VALUES (@r, @n, N'内文', @i, @p, @a, N'块', @pr, @s, @w)", NextNo("Idt_SaleIndent_YqDtl"), no, item, plate, amount, price, amount * price, wjg)
    End Sub

    ''' <summary>Opens frmTypeINx on a table as frmMain does and clicks 增加新单; the import dialog that opens
    ''' is handed to import, and then accepted.</summary>
    Private Shared Function NewDocument(Of T As Form)(table As String, import As Action(Of T)) As frmTypeINx
        Dim f As New frmTypeINx With {.tableIdtName = table}
        f.Show()
        ' The handler has to be set up before New is clicked, because that click opens the dialog.
        ' btnOk is looked up by name among the dialog's top-level controls.
        Modal.Drive(Of T)(Sub(d)
                              import(d)
                              DirectCast(d.Controls("btnOk"), Button).PerformClick()
                          End Sub)
        ClickTool(f.ToolBar1, "New")
        Return f
    End Function

    ''' <summary>The import dialog shows the lines of its source document whose key is in the first
    ''' column, and these positions of them are ticked.</summary>
    Private Shared Sub Take(d As Form, source As String, ParamArray rows As Integer())
        Dim docs = DirectCast(d.Controls("DataGridView2"), DataGridView)
        ' When the dialog has a DataGridView2, it lists source documents and the source key is
        ' picked there first. Dialogs without that grid skip this step, since a missing name gives
        ' Nothing.
        If docs IsNot Nothing Then Pick(docs, docs.Columns(0).Name, source)
        ' Lines are ticked by position in the DataTable behind DataGridView1, using its IsSelect
        ' column, so positions follow that table's order.
        Dim lines = DirectCast(DirectCast(d.Controls("DataGridView1"), DataGridView).DataSource, DataTable)
        For Each i In rows
            lines.Rows(i)("IsSelect") = True
        Next
    End Sub

    Private Function Flag(flagName As String, order As String) As Boolean
        ' CBool turns the flag column into a Boolean for the assertions.
        Return CBool(db.Scalar("SELECT " & flagName & " FROM Idt_SaleIndent WHERE SelfNumber=@n", order))
    End Function

    <Fact>
    Public Sub PurchaseNoticeTakesAnOrdersOwnPaperInItsUnitsAndPrints()
        Order("DD2024050001", "华文出版社")
        Paper("DD2024050001", "封面", "157克国产正度铜版纸", 1200, False, False)
        Paper("DD2024050001", "内文", "128克进口大度铜版纸", 1250, False, False)
        Paper("DD2024050001", "插页", "157克国产正度铜版纸", 300, True, False)
        ' Ticks the first two offered lines; the notice ends up with only the two paper lines not
        ' marked UnitPaperZL.
        Dim f = NewDocument(Of frmImInfoBuy)("Idt_BuyForm", Sub(d) Take(d, "DD2024050001", 0, 1))
        ' The contact and phone checked below appear once the supplier name is typed.
        Field(f, "ClientName").Text = "华光纸业"
        Assert.Equal({"DD2024050001", "陈经理"}, {Field(f, "IndentNumber").Text, Field(f, "ClientLxr").Text})
        ClickTool(f.ToolBar1, "Save")
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        f.mnuPrintView.PerformClick()
        f.Close()
        ' Each paper line keeps its own unit. 1200 sheets go in 张 at 972, which is 0.81 a sheet.
        ' 1250 sheets become 2.5 in 令, at 500 to one, for 1103.75, which is 441.5 each. The header
        ' total is 972 + 1103.75 = 2075.75.
        Assert.Equal({New Object() {"157克国产正度铜版纸", "张", 1200.0, 972.0}, New Object() {"128克进口大度铜版纸", "令", 2.5, 1103.75}},
                     db.Lines("Idt_BuyForm_Dtl", "GoodsName, GoodsMetering, GoodsAmount, ROUND(GoodsSum, 2)", "CG" & month & "0001"))
        Assert.Equal(New Object() {"CG" & month & "0001", "华光纸业", "0731-8888001", 2075.75},
                     db.Rows("SELECT SelfNumber, ClientName, ClientPhone, GoodsTotalSum FROM Idt_BuyForm WHERE IndentNumber=@n", "DD2024050001").Rows(0).ItemArray)
        ' Making the notice marks the order with IdtKcgdEnd.
        Assert.True(Flag("IdtKcgdEnd", "DD2024050001"))
        Assert.Equal({1}, pages)
    End Sub

    <Fact>
    Public Sub GoodsInTakesAPurchaseNoticeMarksItAndUpdatesArchivePrices()
        ' The archive price starts at 30 while the notice's price is 32; the last check shows that
        ' goods in writes 32 back to the archive.
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice) VALUES (N'版材', N'PS版', N'入库测试版', N'块', 30)")
        db.Execute("INSERT INTO Idt_BuyForm (SelfNumber, ClientName, GoodsTotalSum) VALUES (@n, N'华光纸业', 330)", "CG2024050001")
        db.Execute("INSERT INTO Idt_BuyForm_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsPrice, GoodsAmount, GoodsTransSum, GoodsSum) VALUES (@r, @n, N'入库测试版', N'块', 32, 10, 10, 330)", NextNo("Idt_BuyForm_Dtl"), "CG2024050001")
        Dim f = NewDocument(Of frmImBuyData)("Idt_GoodsIn", Sub(d) Take(d, "CG2024050001", 0))
        Assert.Equal({"CG2024050001", "华光纸业"}, {Field(f, "IndentNumber").Text, Field(f, "ClientName").Text})
        ' With discount 0.5 the line is 32 × 0.5 × 10 = 160, plus GoodsTransSum of 10, giving 170.
        f.usedIdtDtlDt.Rows(0)("GoodsDiscount") = 0.5
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"入库测试版", 32.0, 0.5, 10.0, 170.0}}, db.Lines("Idt_GoodsIn_Dtl", "GoodsName, GoodsPrice, GoodsDiscount, GoodsAmount, GoodsSum", "RK" & month & "0001"))
        Assert.Equal(170.0, db.Scalar("SELECT GoodsTotalSum FROM Idt_GoodsIn WHERE IndentNumber=@n", "CG2024050001"))
        Assert.True(CBool(db.Scalar("SELECT IdtGdsIn FROM Idt_BuyForm WHERE SelfNumber=@n", "CG2024050001")))
        Assert.Equal(32.0, db.Scalar("SELECT GoodsPrice FROM GoodsArc_Buy WHERE GoodsName=N'入库测试版'"))
    End Sub

    <Fact>
    Public Sub PurchaseReturnTakesAGoodsInNoteAtItsDiscountedPrice()
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber, ClientName, GoodsTotalSum) VALUES (@n, N'示例收付纸业公司', 450)", "RK2024050009")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsPrice, GoodsDiscount, GoodsAmount, GoodsTransSum, GoodsSum) VALUES (@r, @n, N'PS版1030', N'块', 10, 0.9, 50, 0, 450)", NextNo("Idt_GoodsIn_Dtl"), "RK2024050009")
        Dim f = NewDocument(Of frmImBuyData)("Idt_GoodsInOut", Sub(d) Take(d, "RK2024050009", 0))
        ' Returns 5 of the 50 at the discounted price 10 × 0.9 = 9, giving 45. The stored price is
        ' 9, not 10.
        f.usedIdtDtlDt.Rows(0)("GoodsAmount") = 5
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"PS版1030", 9.0, 5.0, 45.0}}, db.Lines("Idt_GoodsInOut_Dtl", "GoodsName, GoodsPrice, GoodsAmount, GoodsSum", "TH" & month & "0001"))
        Assert.Equal(New Object() {"示例收付纸业公司", 45.0}, db.Rows("SELECT ClientName, GoodsTotalSum FROM Idt_GoodsInOut").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub LossReportTakesMaterialsOfAClassWithTheAmountsEntered()
        Dim f = NewDocument(Of frmImBuyData)("Idt_GoodsLose", Sub(d)
                                                                   ' Here the key is a material class, not a document,
                                                                   ' and the amount is typed into the dialog's own grid
                                                                   ' before OK.
                                                                   Take(d, "铜版纸", 0)
                                                                   d.DataGridView1.Rows(0).Cells("GoodsAmount").Value = 3.0
                                                               End Sub)
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' The price is 441.5 for that paper, so 3 × 441.5 = 1324.5.
        Assert.Equal({New Object() {"128克进口大度铜版纸", "令", 3.0, 441.5, 1324.5}},
                     db.Lines("Idt_GoodsLose_Dtl", "GoodsName, GoodsMetering, GoodsAmount, GoodsPrice, GoodsSum", "BS" & month & "0001"))
        Assert.Equal(1324.5, db.Scalar("SELECT GoodsTotalSum FROM Idt_GoodsLose"))
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub IssueTakesAWorkOrdersPaperAndPlatesLessALineDeleted()
        Order("DD2024050002", "华文出版社", kd:=True)
        ' The cover line is marked outsourced and the platemaking line carries a plate; only the
        ' first two offered lines are ticked.
        Paper("DD2024050002", "内文", "157克国产正度铜版纸", 2000, False, False)
        Paper("DD2024050002", "封面", "157克国产正度铜版纸", 100, False, True)
        PrePress("DD2024050002", "晒版", "PS版1030", 4, 40, False)
        PrePress("DD2024050002", "排版", Nothing, 1, 50, False)
        Dim f = NewDocument(Of frmImGdsActOutData)("Idt_GoodsOut", Sub(d) Take(d, "DD2024050002", 0, 1))
        Assert.Equal({"DD2024050002", "工单"}, {Field(f, "IndentNumber").Text, Field(f, "OutReason").Text})
        Dim grid = f.CbxDataGridView1.UserDGView
        ' Makes row 1 current so that Del removes that line before saving.
        grid.CurrentCell = grid.Rows(1).Cells("GoodsName")
        ClickTool(f.ToolBar1, "Del")
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' One paper line is left: 2000 sheets at 0.81 give 1620. The order is then marked
        ' IdtLlEnd.
        Assert.Equal({New Object() {"157克国产正度铜版纸", 2000.0, 1620.0}}, db.Lines("Idt_GoodsOut_Dtl", "GoodsName, GoodsAmount, GoodsSum", "LL" & month & "0001"))
        Assert.Equal("工单", db.Scalar("SELECT OutReason FROM Idt_GoodsOut"))
        Assert.True(Flag("IdtLlEnd", "DD2024050002"))
    End Sub

    <Fact>
    Public Sub OutsourcingNoticesTakeAWorkOrdersOutsourcedPrintingAndPostPress()
        Order("DD2024050003", "华文出版社", kd:=True)
        ' Only the cover is outsourced. Its paper of 405 and printing of 300 make a UnitSum of
        ' 705, which is the notice's total.
        Paper("DD2024050003", "封面", "157克国产正度铜版纸", 500, False, True, 405, 300)
        Paper("DD2024050003", "内文", "157克国产正度铜版纸", 900, False, False, 729, 600)
        db.Execute("INSERT INTO Idt_SaleIndent_YhDtl (Sys_RecordNo, SelfNumber, UnitName, UnitItem, UnitAmount, UnitMetering, UnitPrice, UnitSum) VALUES (@r, @n, N'封面', N'覆膜', 1000, N'张', 0.12, 120)", NextNo("Idt_SaleIndent_YhDtl"), "DD2024050003")
        Dim f = NewDocument(Of frmImGDForWjg)("Idt_Wjg_Ys", Sub(d) Take(d, "DD2024050003", 0))
        Field(f, "ClientName").Text = "精诚装订厂"
        Assert.Equal({"DD2024050003", "李师傅"}, {Field(f, "IndentNumber").Text, Field(f, "ClientLxr").Text})
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"封面", 405.0, 300.0, 705.0}}, db.Lines("Idt_Wjg_Ys_Dtl", "UnitName, UnitPaperSum, UnitYsSum, UnitSum", "YF" & month & "0001"))
        Assert.Equal(705.0, db.Scalar("SELECT GoodsTotalSum FROM Idt_Wjg_Ys"))
        Assert.True(Flag("IdtFwKd", "DD2024050003"))
        ' IdtFwKd is cleared before the post-press notice, which takes the same order again.
        db.Execute("UPDATE Idt_SaleIndent SET IdtFwKd=0")
        f = NewDocument(Of frmImGDForWjg)("Idt_Wjg_Yh", Sub(d) Take(d, "DD2024050003", 0))
        Field(f, "ClientName").Text = "精诚装订厂"
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' The post-press line is 1000 × 0.12 = 120.
        Assert.Equal({New Object() {"覆膜", 1000.0, 0.12, 120.0}}, db.Lines("Idt_Wjg_Yh_Dtl", "UnitItem, UnitAmount, UnitPrice, UnitSum", "HF" & month & "0001"))
        Assert.Equal(New Object() {"DD2024050003", 120.0}, db.Rows("SELECT IndentNumber, GoodsTotalSum FROM Idt_Wjg_Yh").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub OutputNoticeTakesAnOrdersOutsourcedPrePress()
        Order("DD2024050004", "华文出版社")
        ' Only 出片 is marked outsourced, so the notice holds 8 × 20 = 160 and no 排版 line.
        PrePress("DD2024050004", "出片", Nothing, 8, 20, True)
        PrePress("DD2024050004", "排版", Nothing, 4, 50, False)
        Dim f = NewDocument(Of frmImSidtForYq)("Idt_YqPutOut", Sub(d) Take(d, "DD2024050004", 0))
        Field(f, "ClientName").Text = "精诚装订厂"
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"出片", 8.0, 160.0}}, db.Lines("Idt_YqPutOut_Dtl", "UnitItem, UnitAmount, UnitSum", "SC" & month & "0001"))
        Assert.Equal(New Object() {"DD2024050004", 160.0}, db.Rows("SELECT IndentNumber, GoodsTotalSum FROM Idt_YqPutOut").Rows(0).ItemArray)
        Assert.True(Flag("IdtKscEnd", "DD2024050004"))
    End Sub

    <Fact>
    Public Sub ClientPaperReceiptTakesAnOrdersOwnPaperWithOrderAndClient()
        Order("DD2024050005", "示例收付客户")
        ' The first line is marked UnitPaperZL and is the one received. Its GoodsSum is 0, and the
        ' line carries the order number and the client.
        Paper("DD2024050005", "内文", "客户来纸80克双胶", 3000, True, False)
        Paper("DD2024050005", "封面", "157克国产正度铜版纸", 200, False, False)
        Dim f = NewDocument(Of frmImPaperForSelfIn)("Idt_SelfGoodsIn", Sub(d) Take(d, "DD2024050005", 0))
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"DD2024050005", "示例收付客户", "客户来纸80克双胶", 3000.0, 0.0}}, db.Lines("Idt_SelfGoodsIn_Dtl", "IndentNumber, ClientName, GoodsName, GoodsAmount, GoodsSum", "ZR" & month & "0001"))
        Assert.Equal("ZR" & month & "0001", db.Scalar("SELECT SelfNumber FROM Idt_SelfGoodsIn"))
    End Sub

    <Fact>
    Public Sub DesignJobTakesAnOrdersPrePressItems()
        Order("DD2024050006", "华文出版社")
        ' 2 × 150 = 300, and making the job marks the order IdtKdsjEnd.
        PrePress("DD2024050006", "设计", Nothing, 2, 150, False)
        Dim f = NewDocument(Of frmImItemForSheji)("Idt_Sheji", Sub(d) Take(d, "DD2024050006", 0))
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"设计", 2.0, 300.0}}, db.Lines("Idt_Sheji_Dtl", "UnitItem, UnitAmount, UnitSum", "SJ" & month & "0001"))
        Assert.Equal("DD2024050006", db.Scalar("SELECT IndentNumber FROM Idt_Sheji"))
        Assert.True(Flag("IdtKdsjEnd", "DD2024050006"))
    End Sub

    <Fact>
    Public Sub InspectionTakesWorkOrdersAndTotalsTheDeductions()
        Order("DD2024050007", "华文出版社", kd:=True)
        Dim f = NewDocument(Of frmImSaleDtForZj)("Idt_PdtQuality", Sub(d)
                                                                       ' There is no source to pick, so the order is found
                                                                       ' by its position in the IndentNumber column and
                                                                       ' ticked there. Array.IndexOf gives -1 if the order
                                                                       ' is absent, and Rows(-1) then throws.
                                                                       Take(d, Nothing, Array.IndexOf(Column(d.DataGridView1, "IndentNumber"), "DD2024050007"))
                                                                   End Sub)
        ' The deduction typed into the line becomes the document total of 50.
        f.usedIdtDtlDt.Rows(0)("FakuanSum") = 50.0
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        Assert.Equal({New Object() {"DD2024050007", "产品画册", 1000.0, 50.0}}, db.Lines("Idt_PdtQuality_Dtl", "IndentNumber, GoodsName, GoodsAmount, FakuanSum", "ZJ" & month & "0001"))
        Assert.Equal(50.0, db.Scalar("SELECT GoodsTotalSum FROM Idt_PdtQuality"))
    End Sub

    ''' <summary>frmImSaleIdtData as frmMain opens it, shown here so that the test can drive it.</summary>
    Private Shared Function OpenOrders(table As String, client As String) As frmImSaleIdtData
        Dim f As New frmImSaleIdtData With {.strAddTableName = table}
        f.Show()
        ' FindStringExact gives -1 when the client is not listed, and that leaves nothing
        ' selected.
        f.ComClientName.SelectedIndex = f.ComClientName.FindStringExact(client)
        Return f
    End Function

    <Fact>
    Public Sub DeliveryNoteFromTwoOrdersDeliversThemAndRefreshesTheList()
        Order("DD2024050021", "华文出版社")
        Order("DD2024050022", "华文出版社")
        ' Order 22 already has 400 delivered on an earlier note, CC2024050001, and its price is
        ' raised to 3, so 600 remain.
        db.Execute("UPDATE Idt_SaleIndent SET GoodsOutAmount=400, GoodsPrice=3 WHERE SelfNumber=@n", "DD2024050022")
        db.Execute("INSERT INTO Idt_ProductOut_Dtl (Sys_RecordNo, SelfNumber, IndentNumber, GoodsName, GoodsAmount) VALUES (@r, @s, @n, N'产品画册', 400)", NextNo("Idt_ProductOut_Dtl"), "CC2024050001", "DD2024050022")
        Dim list = OpenOrders("Idt_ProductOut", "华文出版社")
        Dim rows = DirectCast(list.DataGridView1.DataSource, DataTable)
        For Each r As DataRow In rows.Rows
            ' Ticks exactly the two orders, wherever they appear in the list.
            r("IsSelect") = {"DD2024050021", "DD2024050022"}.Contains(CStr(r("IndentNumber")))
        Next
        list.btnOk.PerformClick()
        ' The delivery note opens as a window owned by the list, and there must be exactly one.
        Dim f = list.OwnedForms.OfType(Of frmTypeINx)().Single()
        Assert.Equal({"华文出版社", "周明", "示例市文化路8号"}, {Field(f, "ClientName").Text, Field(f, "SalesPerson").Text, Field(f, "ClientAddress").Text})
        Field(f, "ShopName").Text = "华文出版社教材部"
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        ' After the save the list is read again, and order 21, now fully delivered, drops out.
        Assert.DoesNotContain("DD2024050021", Column(list.DataGridView1, "IndentNumber"))
        list.Close()
        ' Order 21 delivers 1000 × 2.5 = 2500 and order 22 its remaining 600 × 3 = 1800, for a
        ' total of 4300. Order 22 reaches 400 + 600 = 1000 delivered and is marked IdtJiaoHuoEnd.
        Assert.Equal({New Object() {"DD2024050021", 1000.0, 2500.0}, New Object() {"DD2024050022", 600.0, 1800.0}}, db.Lines("Idt_ProductOut_Dtl", "IndentNumber, GoodsAmount, GoodsSum", "CC" & month & "0001"))
        Assert.Equal(New Object() {"CC" & month & "0001", "华文出版社教材部", 4300.0}, db.Rows("SELECT SelfNumber, ShopName, GoodsTotalSum FROM Idt_ProductOut").Rows(0).ItemArray)
        Assert.Equal(New Object() {1000.0, True}, db.Rows("SELECT GoodsOutAmount, IdtJiaoHuoEnd FROM Idt_SaleIndent WHERE SelfNumber=@n", "DD2024050022").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ProductDocumentIsRefusedWithoutAGoodsNameOrWithAZeroAmount()
        Order("DD2024050031", "示例收付客户")
        Dim list = OpenOrders("Idt_ProductIn", "示例收付客户")
        DirectCast(list.DataGridView1.DataSource, DataTable).Rows(0)("IsSelect") = True
        list.btnOk.PerformClick()
        Dim f = list.OwnedForms.OfType(Of frmTypeINx)().Single()
        ' Three saves on one note: first with amount zero, then with no goods name, then with no
        ' amount. Each is refused with the same message, and nothing is written.
        f.usedIdtDtlDt.Rows(0)("GoodsAmount") = 0
        ClickTool(f.ToolBar1, "Save")
        f.usedIdtDtlDt.Rows(0)("GoodsAmount") = 1000
        f.usedIdtDtlDt.Rows(0)("GoodsName") = DBNull.Value
        ClickTool(f.ToolBar1, "Save")
        f.usedIdtDtlDt.Rows(0)("GoodsName") = "产品画册"
        f.usedIdtDtlDt.Rows(0)("GoodsAmount") = DBNull.Value
        ClickTool(f.ToolBar1, "Save")
        f.Close()
        list.Close()
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Idt_ProductIn"))
        Assert.Equal({"明细项目中品名不能为空，数量不能为零！", "明细项目中品名不能为空，数量不能为零！", "明细项目中品名不能为空，数量不能为零！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub OneOrderTickedByAClickOpensItsDeliveryNote()
        Order("DD2024050041", "单选客户")
        Dim list = OpenOrders("Idt_ProductOut", "单选客户")
        Dim grid = list.DataGridView1
        grid.Focus()
        ' A click on the order's tick box.
        Dim b = grid.GetCellDisplayRectangle(grid.Columns("IsSelect").Index, 0, False)
        For Each handler In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)})
        Next
        ClickButton(list.btnOk)
        Dim f = list.OwnedForms.OfType(Of frmTypeINx)().Single()
        f.Close()
        list.Close()
        Assert.Empty(Modal.Messages)
        ' The note holds only the clicked order, read from usedIdtDtlDt after the window has
        ' closed.
        Assert.Equal({"DD2024050041"}, f.usedIdtDtlDt.Rows.Cast(Of DataRow)().Select(Function(r) r("IndentNumber")).ToArray())
    End Sub

    <Fact>
    Public Sub ADocumentsTotalFollowsAQuantityTypedIntoALine()
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber, ClientName, GoodsTotalSum) VALUES (@n, N'示例收付纸业公司', 450)", "RK2024050019")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsMetering, GoodsPrice, GoodsDiscount, GoodsAmount, GoodsTransSum, GoodsSum) VALUES (@r, @n, N'PS版1030', N'块', 10, 0.9, 50, 0, 450)", NextNo("Idt_GoodsIn_Dtl"), "RK2024050019")
        Dim f = NewDocument(Of frmImBuyData)("Idt_GoodsInOut", Sub(d) Take(d, "RK2024050019", 0))
        Dim grid = f.CbxDataGridView1.UserDGView
        grid.Focus()
        grid.CurrentCell = grid.Rows(0).Cells("GoodsAmount")
        ' Types 5 into the editing control, and moving the current cell away commits it. The total
        ' is then recalculated as 10 × 0.9 × 5 = 45.
        grid.EditingControl.Text = "5"
        grid.CurrentCell = grid.Rows(0).Cells("GoodsName")
        f.Close()
        ' LblSum shows the total as currency with two decimals.
        Assert.Equal(FormatCurrency(45.0, 2, TriState.True), f.LblSum.Text)
    End Sub
End Class
