''' <summary>The material list and its edit, re-price, stock, export and print jobs, opened as frmMain opens it.</summary>
Public Class MaterialTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' Database shared by the class fixture. xUnit builds a new instance of the test class for each
    ''' test but hands every instance the same fixture. Rows one test writes therefore stay visible
    ''' to later tests unless that test removes them.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Clears the recorded message boxes and queued dialog handlers, so each test's
        ' Modal.Messages assertions see only the prompts that test raised.
        Modal.Reset()
    End Sub

    ''' <summary>
    ''' Opens the material list as the main window does. It then selects the given kind in the kind
    ''' grid, which filters DataGridView1 to that kind's materials. Every test here uses the
    ''' coated-paper kind, which starts with two materials.
    ''' </summary>
    Private Shared Function OpenList(kind As String) As frmGoodsArcList
        Dim f As New frmGoodsArcList With {.Text = "材料档案设置"}
        f.Show()
        Pick(f.DataGridView2, "GoodsSysID", kind)
        Return f
    End Function

    Private Function Material(name As String) As DataRow
        ' Single throws when the name matches no row or more than one, so a failed add or a
        ' duplicated name stops the test here.
        Return db.Rows("SELECT * FROM GoodsArc_Buy WHERE GoodsName=@n", name).Rows.Cast(Of DataRow)().Single()
    End Function

    <Fact>
    Public Sub PaperIsAddedWithItsNameAndPricesWorkedOutThenModifiedAndDeleted()
        Using f = OpenList("铜版纸")
            Assert.Equal({"128克进口大度铜版纸", "157克国产正度铜版纸"}, Column(f.DataGridView1, "GoodsName"))
            ' The handler is queued before the toolbar click that shows the editor, because that
            ' click blocks until the modal window closes. The first save on the empty form is
            ' refused and gives the first expected message. The focus moves let the window build
            ' the name and the per-sheet prices from weight and ton price before the second save.
            Modal.Drive(Of frmGoodsArcSet1)(Sub(s)
                                                s.btnSave.PerformClick()
                                                Field(s, "GoodsWeight").Text = "200"
                                                Field(s, "GoodsName").Focus()
                                                Field(s, "GoodsPriceD").Text = "6000"
                                                Field(s, "GoodsPriceD").Focus()
                                                Field(s, "GoodsPrice").Focus()
                                                s.btnSave.PerformClick()
                                            End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
            Dim added = Material("200克国产正度铜版纸")
            ' The per-sheet prices follow from the ton price. The sheet area is 0.787 m × 1.092 m
            ' ≈ 0.8594 m², so at 200 g it weighs about 171.88 g, or 0.00017188 t. At 6000 per ton
            ' that gives about 1.031.
            Assert.Equal({"普通单张纸", "铜版纸", "787", "1092", "张", "1.031", "1.031", "1.031"},
                         {"GoodsTopID", "GoodsSysID", "GoodsSizeX", "GoodsSizeY", "GoodsMetering", "GoodsPriceZ", "GoodsPrice", "GoodsPriceEx"}.Select(Function(c) CStr(added(c))))

            Pick(f.DataGridView1, "GoodsName", "200克国产正度铜版纸")
            Dim unitLocked As Boolean
            ' The unit field is disabled once the material has been saved, which matches the save
            ' prompt saying the unit cannot change afterwards.
            Modal.Drive(Of frmGoodsArcSet1)(Sub(s)
                                                unitLocked = Not Field(s, "GoodsMetering").Enabled
                                                Field(s, "GoodsPrice").Text = "1.1"
                                                s.btnSave.PerformClick()
                                            End Sub)
            Ui.ClickTool(f.ToolBar1, "Modify")
            Assert.True(unitLocked)
            ' The modify save raises no message box, so Modal.Messages below holds only three
            ' entries.
            Assert.Equal(1.1, Material("200克国产正度铜版纸")("GoodsPrice"))

            Pick(f.DataGridView1, "GoodsName", "200克国产正度铜版纸")
            ' After the delete confirmation, only the two seeded materials are left in the grid.
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.Equal(2, f.DataGridView1.RowCount)
        End Using
        ' Messages appear in the order they were raised: the empty-name refusal, the unit
        ' confirmation on the second save, then the delete confirmation.
        Assert.Equal({"请重新填写材料名称！", "确定以 ‘张’ 为材料单位吗？一经保存，不能修改！", "确实删除吗？"}, Modal.Messages)
        ' Counting rows in the table shows the delete reached the database and did not only remove
        ' the grid row.
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM GoodsArc_Buy WHERE GoodsName=@n", "200克国产正度铜版纸"))
    End Sub

    <Fact>
    Public Sub MaterialKindIsAddedFromTheMaterialList()
        Using f = OpenList("铜版纸")
            ' Inside the kind list, the parent class is picked first so the new kind is filed
            ' under it. Its Add click opens the kind editor, which is handled by the next queued
            ' handler while this handler is still running.
            Modal.Drive(Of frmBaseArcList)(Sub(k)
                                               Pick(k.DataGridView2, "EnumItem", "特种单张纸")
                                               Ui.ClickTool(k.ToolBar1, "Add")
                                               k.Close()
                                           End Sub)
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              Field(s, "GoodsSysID").Text = "珠光纸"
                                              s.btnSave.PerformClick()
                                          End Sub)
            ' This button opens the kind list. The two queued handlers then run in order.
            f.btnEdit.PerformClick()
            ' The material window reloads its kind grid after the kind list closes, so the new
            ' kind appears without reopening the list.
            Assert.Contains("珠光纸", Column(f.DataGridView2, "GoodsSysID"))
        End Using
        Assert.Equal("特种单张纸", db.Scalar("SELECT GoodsTopID FROM GoodsKind_Buy WHERE GoodsSysID=@n", "珠光纸"))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub StockIsRefreshedFromTheDocuments()
        ' Seeds one goods-in note for 5 and one issue note for 2 of the imported paper. The stock
        ' refresh then recomputes that material's stock columns in GoodsArc_Buy from these
        ' documents.
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber) VALUES (@n)", "RK2024010001")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsAmount) VALUES (1, @s, @g, 5)", "RK2024010001", "128克进口大度铜版纸")
        db.Execute("INSERT INTO Idt_GoodsOut (SelfNumber, OutReason) VALUES (@n, @r)", "LL2024010001", "领料")
        db.Execute("INSERT INTO Idt_GoodsOut_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsAmount) VALUES (1, @s, @g, 2)", "LL2024010001", "128克进口大度铜版纸")
        Using f = OpenList("铜版纸")
            Ui.ClickTool(f.ToolBar1, "Ref")
        End Using
        Dim paper = Material("128克进口大度铜版纸")
        ' The in and out amounts equal the seeded 5 and 2. The current amount and value produced
        ' by the refresh are pinned at 23 and 10154.5.
        Assert.Equal({5.0, 2.0, 23.0, 10154.5}, {"GoodsInAmount", "GoodsOutAmount", "GoodsCurAmount", "GoodsCurSum"}.Select(Function(c) CDbl(paper(c))))
        ' The refresh also stamps the material with a refresh time.
        Assert.False(IsDBNull(paper("GoodsRefTime")))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub PaperOfOneBrandIsRepricedByTonPrice()
        Using f = OpenList("铜版纸")
            ' Fills brand, ton price and the price-recompute tick, then clicks both buttons in
            ' turn before the window closes.
            Modal.Drive(Of frmTiaoPaper)(Sub(t)
                                             t.cbxPp.SelectedItem = "国产" : t.txtDj.Text = "7000" : t.chkZjPrice.Checked = True
                                             t.Button1.PerformClick()
                                             t.Button2.PerformClick()
                                         End Sub)
            Ui.ClickTool(f.ToolBar1, "Tiao")
        End Using
        Dim repriced = Material("157克国产正度铜版纸")
        ' Only the domestic paper is repriced. 0.8594 m² × 157 g ≈ 134.93 g per sheet, and at 7000
        ' per ton that is about 0.944. This value is stored as both the sheet price and the price.
        Assert.Equal({7000.0, 0.944, 0.944}, {"GoodsPriceD", "GoodsPriceZ", "GoodsPrice"}.Select(Function(c) CDbl(repriced(c))))
        ' The imported paper keeps its seeded ton price because the domestic-brand filter leaves
        ' it out.
        Assert.Equal(6500.0, Material("128克进口大度铜版纸")("GoodsPriceD"))
    End Sub

    <Fact>
    Public Sub BrandListEditedFromTheMaterialWindowIsReloaded()
        Dim brands As String() = Nothing
        Using f = OpenList("铜版纸")
            ' The other-settings button opens the enum editor handled by the next queued handler.
            ' The brands are read only after that editor closes, so they show whether the combo
            ' was refilled.
            Modal.Drive(Of frmGoodsArcSet1)(Sub(s)
                                                s.btnOther.PerformClick()
                                                brands = CType(Field(s, "GoodsCountry"), ComboBox).Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray()
                                                s.btnExit.PerformClick()
                                            End Sub)
            Modal.Drive(Of frmOtherSet)(Sub(o)
                                            ' Selects the brand list node, adds a row at the end
                                            ' of its DataView and names it. The save then raises
                                            ' the confirmation and completion messages.
                                            o.TreeView1.SelectedNode = o.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "材料品牌")
                                            o.btnAdd.PerformClick()
                                            Dim items = CType(o.DataGrid1.DataSource, DataView)
                                            items(items.Count - 1)("EnumItem") = "日本"
                                            o.btnSave.PerformClick()
                                            o.btnExit.PerformClick()
                                        End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
        End Using
        ' The new brand appears last, after the two seeded ones, which shows the material editor
        ' reloaded its brand combo.
        Assert.Equal({"国产", "进口", "日本"}, brands)
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub ListIsExportedToExcel()
        Dim lines As String() = Nothing
        Using f = OpenList("铜版纸")
            lines = Exported(Sub() Ui.ClickTool(f.ToolBar1, "Excel"))
        End Using
        ' One header line plus one line per material of the selected kind.
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("材料大类" & vbTab & "材料类别" & vbTab & "品牌产地" & vbTab & "开数", lines(0))
        ' Fields are tab-separated in grid column order: class, kind, brand, sheet count, size,
        ' weight, then name.
        Assert.Contains(lines, Function(l) l.StartsWith("普通单张纸" & vbTab & "铜版纸" & vbTab & "国产" & vbTab & "0" & vbTab & "787" & vbTab & "1092" & vbTab & "157" & vbTab & "157克国产正度铜版纸"))
        Assert.Equal({"导出成功！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub ListPrintsAndPreviews()
        Dim preview As PrintPreviewDialog = Nothing
        Using f = OpenList("铜版纸")
            ' Closes the preview as soon as it appears. The print menu item that follows raises no
            ' message box.
            Modal.Drive(Of PrintPreviewDialog)(Sub(p)
                                                   preview = p
                                                   p.Close()
                                               End Sub)
            f.mnuPrintView.PerformClick()
            f.mnuPrint.PerformClick()
        End Using
        Assert.Equal("档案表", preview.Document.DocumentName)
        Assert.Empty(Modal.Messages)
    End Sub
End Class

''' <summary>The process, print-size and binding price windows; their saves stay trial-locked.</summary>
Public Class PriceTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub PrePressProcessIsAddedToItsKindButNotSaved()
        ' The window reads its process and kind tables from these two properties, so the same form
        ' serves pre-press, post-press and press prices.
        Using f As New frmProcessArcSet With {.ProcessTableName = "YinQian_Process", .ProcessKindtableName = "YinQian_Kind", .Text = "印前工序/工艺设置"}
            f.Show()
            Assert.Equal({"PS版晒版"}, Column(f.DataGridView1, "ProcessName"))
            ' Picking a kind in DataGridView2 filters the process grid to that kind and shows the
            ' kind's name and unit.
            Pick(f.DataGridView2, "ProcessKind", "排版")
            Assert.Equal({"排版", "页"}, {f.txtGxName.Text, f.comGXDanwei.Text})
            ' The new row gets a generated name and number, and takes its kind, pricing mode and
            ' unit from the selected kind.
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"电脑排版", "工艺3"}, Column(f.DataGridView1, "ProcessName"))
            Assert.Equal({"Q2", "排版", "按页数计价", "页"}, {"ProcessNo", "ProcessKind", "ProcessPriceMode", "ProcessMetering"}.Select(Function(n) Field(f, n).Text))
            ' Typing into the bound field writes straight into the new grid row, as the next
            ' assertion shows.
            Field(f, "ProcessPrice1").Text = "25"
            Assert.Equal("25", CStr(f.DataGridView1.Rows(1).Cells("ProcessPrice1").Value))
            ' Saving is refused in the trial edition. The delete that follows is then refused
            ' because the settings are unsaved. The table keeps its two seeded rows.
            Ui.ClickTool(f.ToolBar1, "Save")
            f.btnDel.PerformClick()
        End Using
        Assert.Equal({"试用版不允许修改工价！", "请先保存工艺设置！"}, Modal.Messages)
        Assert.Equal(2, db.Scalar("SELECT count(*) FROM YinQian_Process"))
    End Sub

    <Fact>
    Public Sub PostPressProcessesKeepTheirDefaultsAndTakeTheirPartsFromTheList()
        Using f As New frmProcessArcSet With {.ProcessTableName = "YinHou_Process", .ProcessKindtableName = "YinHou_Kind", .Text = "印后工序/工艺设置"}
            f.Show()
            ' With the first process current, the process delete is refused while crafts exist
            ' under it. The toolbar delete on a default craft is refused as well.
            f.btnDel.PerformClick()
            Pick(f.DataGridView1, "ProcessName", "光膜")
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.Equal({"光膜", "哑膜"}, Column(f.DataGridView1, "ProcessName"))
            Modal.Drive(Of frmSelApply)(Sub(a)
                                            a.CheckedListBox1.SetItemChecked(a.CheckedListBox1.Items.IndexOf("纸盒"), True)
                                            a.Button1.PerformClick()
                                        End Sub)
            ' The apply button opens the queued part picker. The ticked part is appended to
            ' VerApply, ending with a space like the existing parts.
            f.btnApply.PerformClick()
            Assert.Equal("单张 书刊/画册 纸盒 ", CStr(f.DataGridView1.Rows(0).Cells("VerApply").Value))
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Assert.Equal({"请先删除该工序下的‘工艺’，然后删除此工序！", "默认项或者已被使用，不能删除！", "试用版不允许修改工价！"}, Modal.Messages)
        Assert.Equal(6, db.Scalar("SELECT count(*) FROM YinHou_Process"))
        ' The stored VerApply lacks the added part because the save was refused.
        Assert.Equal("单张 书刊/画册 ", db.Scalar("SELECT VerApply FROM YinHou_Process WHERE Sys_RecordNo=1"))
    End Sub

    <Fact>
    Public Sub PressIsAddedWithItsPrintingKind()
        Using f As New frmProcessArcSet With {.ProcessTableName = "YinShua_Process", .ProcessKindtableName = "YinShua_Kind", .Text = "印刷工价设置"}
            f.Show()
            ' The kind panel stays disabled for press prices.
            Assert.False(f.PalInLeft.Enabled)
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"四开机", "对开机", "机型3"}, Column(f.DataGridView1, "ProcessName"))
            Assert.Equal({"S1", "胶印"}, {Field(f, "ProcessNo").Text, Field(f, "ProcessKind").Text})
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Assert.Equal({"试用版不允许修改工价！"}, Modal.Messages)
        Assert.Equal(2, db.Scalar("SELECT count(*) FROM YinShua_Process"))
    End Sub

    <Fact>
    Public Sub PrintSizesAreAddedAndCopiedButNotSaved()
        Using f As New frmYjVerSet With {.Text = "印件规格尺寸设置", .tableArcOrIniName = "YinJian_Version"}
            f.Show()
            Ui.ClickTool(f.ToolBar1, "Add")
            ' A new print size gets a generated name, sheet count 16 and the single-sheet part.
            Assert.Equal({"规格1", "16", "单张"}, {"YinJianVerName", "YinJianVersion", "VerApply"}.Select(Function(n) Field(f, n).Text))
            Field(f, "YinJianSizeX").Text = "140"
            Pick(f.DataGridView1, "YinJianVerName", "16开")
            ' Copy appends a duplicate of the selected row. The delete on the selected default row
            ' is refused.
            Ui.ClickTool(f.ToolBar1, "Copy")
            Ui.ClickTool(f.ToolBar1, "Store")
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.Equal({"16开", "8开", "A4", "规格1", "16开"}, Column(f.DataGridView1, "YinJianVerName"))
            ' The width typed earlier stays on the added row, which is now fourth in the grid.
            Assert.Equal("140", CStr(f.DataGridView1.Rows(3).Cells("YinJianSizeX").Value))
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Assert.Equal({"默认项，不能删除！", "试用版不允许修改！"}, Modal.Messages)
        ' Only the three seeded sizes remain in the table.
        Assert.Equal(3, db.Scalar("SELECT count(*) FROM YinJian_Version"))
    End Sub

    <Fact>
    Public Sub BindingPriceIsAddedWithItsPartsButNotSaved()
        Using f As New frmZhuangDingSet With {.tableProcessKindName = "ZhuangDing_Process", .Text = "装订工价设置"}
            f.Show()
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"Z1", "装订1", "书刊/画册"}, {"ProcessNo", "ProcessKind", "VerApply"}.Select(Function(n) Field(f, n).Text))
            Modal.Drive(Of frmSelApply)(Sub(a)
                                            a.CheckedListBox1.SetItemChecked(a.CheckedListBox1.Items.IndexOf("台历"), True)
                                            a.Button1.PerformClick()
                                        End Sub)
            ' Opens the queued part picker, which appends the ticked part to the new row's parts.
            f.btnApply.PerformClick()
            Pick(f.DataGridView1, "ProcessKind", "骑马钉")
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.Equal({"骑马钉", "胶装", "胶头", "双线圈", "装订1"}, Column(f.DataGridView1, "ProcessKind"))
            ' The fifth row is the added price, with the ticked part appended after the default
            ' one.
            Assert.Equal("书刊/画册 台历 ", CStr(f.DataGridView1.Rows(4).Cells("VerApply").Value))
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Assert.Equal({"默认项，不能删除！", "试用版不允许修改工价！"}, Modal.Messages)
        Assert.Equal(4, db.Scalar("SELECT count(*) FROM ZhuangDing_Process"))
    End Sub
End Class
