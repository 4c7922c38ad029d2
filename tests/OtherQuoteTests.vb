''' <summary>
''' The other eight quote windows as frmMain opens them (New, Show): one quote of each priced, saved
''' and read back, and an order placed from a box quote. Sums as in QuoteTests: paper = sheets per
''' copy × sheet price × (run + spoilage) / sheet kai, spoilage = fixed × colours + run × colours × %;
''' printing and plates by tier; 对开机 spoils 80 a colour, 四开机 50, both 0.5 %.
''' </summary>
Public Class OtherQuoteTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    Private Shared Function Open(Of T As {frmJiaHua, New})(qty As String) As T
        Dim f As New T
        f.Show()
        Choose(f.ComClientName, "华文出版社")
        f.txtShuliang.Text = qty
        Return f
    End Function

    ''' <summary>Prices the quote: paper, printing, pre-press, post-press and the whole sum as shown.</summary>
    Private Shared Function Price(f As frmJiaHua) As String()
        f.btnSuan.PerformClick()
        Return {f.txtPaperfei.Text, f.txtYsFei.Text, f.txtYqFei.Text, f.txtYhFei.Text, f.txtZongjia.Text}
    End Function

    ''' <summary>Saves the priced quote and reads it back: its number and the header's columns named.</summary>
    Private Function Save(f As frmJiaHua, ByRef number As String, ParamArray columns As String()) As String()
        number = "BJ" & Today.ToString("yyyyMM") & (CInt(db.Scalar("SELECT count(*) FROM Idt_SaleCalc")) + 1).ToString("0000")
        f.btnSave.PerformClick()
        Assert.Equal("保存完毕！报价单号：" & number, Modal.Messages.Last())
        Dim saved = db.Rows("SELECT * FROM Idt_SaleCalc WHERE SelfNumber=@n", number).Rows(0)
        Return columns.Select(Function(c) CStr(saved(c))).ToArray()
    End Function

    ''' <summary>The saved quote's rows of one detail table, cheapest first, their columns joined.</summary>
    Private Function Lines(table As String, columns As String, number As String) As String()
        Return db.Rows("SELECT " & columns & " FROM Idt_SaleCalc_" & table & " WHERE SelfNumber=@n ORDER BY UnitSum", number).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    ''' <summary>
    ''' 5000 flyers 16开, 8 to a 对开 sheet: a run of 625, spoilage 640 + 25. Paper 0.81 × 1290 / 2 = 522.45 → 522,
    ''' printing 8 colours × 300 / 4 = 600, plates 8 × 60. Only sheet papers are offered.
    ''' </summary>
    <Fact>
    Public Sub SingleSheetIsPricedAsOneLeafAndSaved()
        Dim f = Open(Of frmJiaDan)("5000")
        Assert.Equal({"128克进口大度铜版纸", "157克国产正度铜版纸"}, f.ComNei1Zhi.Items.Cast(Of String)())
        Choose(f.ComBenGuige, "16开")
        Choose(f.ComNei1Zhi, "157克国产正度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Assert.Equal({"522.00", "600.00", "480.00", "0.00", "1602.00"}, Price(f))
        Dim number = ""
        Assert.Equal({"单张", "16开", "185X260", "张", "1602", "0.3204", "1", ""}, Save(f, number, "GoodsName", "GoodsVersion", "GoodsCountry", "GoodsMetering", "GoodsSum", "GoodsPrice", "UsePaperLx", "ZhuangDingFs"))
        Assert.Equal({"单张 157克国产正度铜版纸 1 16 2 625"}, Lines("PaperDtl", "UnitName, UnitPaperName, UnitPshu, UnitVersion, UnitYZVersion, UnitPaperAmount", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' 200 books of 96 leaves 16开 printed 1+0, no cover: 12 对开 sheets a book. Paper 12 × 0.883 × 281 / 2 → 1489,
    ''' printing 12 × 300 / 4, plates 12 × 60; numbering 12 × 200 × 10 / 1000 = 24, raised to 30; 胶头 200 × (0.2 + 96 × 0.005).
    ''' </summary>
    <Fact>
    Public Sub FormBookIsPricedWithNumberingAndGlueBinding()
        Dim f = Open(Of frmJiaLianDan)("200")
        f.ChkFen1.Checked = False
        Choose(f.ComBenGuige, "16开")
        f.txtNei1YeSu.Text = "96"
        Choose(f.ComNei1Zhi, "128克进口大度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComNei1Se1, "1")
        Choose(f.ComNei1Se2, "0")
        Tick(f.PaLHouItemNei1, "打码")
        Choose(f.Comzhuangding, "胶头")
        Assert.Equal({"1489.00", "900.00", "720.00", "166.00", "3275.00"}, Price(f))
        Dim number = ""
        Assert.Equal({"联单", "本", "胶头"}, Save(f, number, "GoodsName", "GoodsMetering", "ZhuangDingFs"))
        Assert.Equal({"内页 打号码 30", "装订 胶头 136"}, Lines("YhDtl", "UnitName, UnitItem, UnitSum", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' 500 desk calendars: a stand 8开, 2 to a 四开 sheet, 4+0 (paper 0.81 × 455 / 4 → 92, printing 200, plates 160), 16
    ''' leaves 16开 4+4 (paper 2 × 0.883 × 1160 / 2 → 1024, printing 1200, plates 960), coil 500 × (1 + 16 × 0.02).
    ''' </summary>
    <Fact>
    Public Sub DeskCalendarIsPricedWithItsStandPagesAndCoil()
        Dim f = Open(Of frmJiaTaiLi)("500")
        Choose(f.ComFenGuige, "8开")
        Choose(f.ComFenKaiZhi, "4")
        Choose(f.ComFenZhi, "157克国产正度铜版纸")
        Choose(f.comFenYinji, "四开机")
        Choose(f.ComFenSe2, "0")
        Choose(f.ComBenGuige, "16开")
        f.txtNei1YeSu.Text = "16"
        Choose(f.ComNei1Zhi, "128克进口大度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.Comzhuangding, "双线圈")
        Assert.Equal({"1116.00", "1400.00", "1120.00", "660.00", "4296.00"}, Price(f))
        Dim number = ""
        Assert.Equal({"台历", "本", "双线圈", "8.592"}, Save(f, number, "GoodsName", "GoodsMetering", "ZhuangDingFs", "GoodsPrice"))
        Assert.Equal({"台架 92", "内页 1024"}, Lines("PaperDtl", "UnitName, UnitPaperSum", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' 300 wall calendars 8开, 4 to a 对开 sheet, 4+0: a cover (paper 0.81 × (75 + 322) / 2 → 161, printing 300, plates 240)
    ''' and 12 sheets (paper 3 × 0.883 × 626 / 2 → 829, printing 900, plates 720), coil 300 × (1 + 12 × 0.02).
    ''' </summary>
    <Fact>
    Public Sub WallCalendarIsPricedWithItsCoverSheetsAndCoil()
        Dim f = Open(Of frmJiaGuaLi)("300")
        Choose(f.ComFenGuige, "8开")
        Choose(f.ComFenZhi, "157克国产正度铜版纸")
        Choose(f.comFenYinji, "对开机")
        Choose(f.ComFenSe2, "0")
        Choose(f.ComBenGuige, "8开")
        f.txtNei1YeSu.Text = "12"
        Choose(f.ComNei1Zhi, "128克进口大度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComNei1Se2, "0")
        Assert.Equal({"990.00", "1200.00", "960.00", "372.00", "3522.00"}, Price(f))
        Dim number = ""
        Assert.Equal({"挂历", "8开", "260X370", "双线圈"}, Save(f, number, "GoodsName", "GoodsVersion", "GoodsCountry", "ZhuangDingFs"))
        Assert.Equal({"装订 双线圈 372"}, Lines("YhDtl", "UnitName, UnitItem, UnitSum", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' A box 100 × 50 × 150 with 15 mm flaps: a blank 315 × 280, 2 to a 三开 sheet of 正度 (6 to the full sheet), 3000 a run
    ''' of 1500, 4+0. Paper 0.81 × 1850 / 3 = 499.5 → 500, printing (second tier) 4 × 450 / 4, plates 4 × 50; die-cutting
    ''' 150 a die, gluing 3000 × 0.08.
    ''' </summary>
    Private Shared Function OpenBox() As frmJiaHe
        Dim f = Open(Of frmJiaHe)("3000")
        f.txtHxA.Text = "100"
        f.txtHxB.Text = "50"
        f.txtHxC.Text = "150"
        Choose(f.ComNei1Zhi, "157克国产正度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComNei1Se2, "0")
        Tick(f.PaLHouItemNei1, "模切")
        Tick(f.PaLHouItemNei1, "成型")
        Assert.Equal({"500.00", "450.00", "200.00", "390.00", "1540.00"}, Price(f))
        Return f
    End Function

    <Fact>
    Public Sub BoxBlankIsDrawnLaidOutPricedAndSaved()
        Dim f = OpenBox()
        f.TabFen.SelectedTab = f.TabHx
        Dim pic As New Drawing.Bitmap(f.PalHx.Width, f.PalHx.Height)
        f.PalHx.DrawToBitmap(pic, New Drawing.Rectangle(Drawing.Point.Empty, pic.Size))
        Assert.Contains(Enumerable.Range(0, pic.Width).SelectMany(Function(x) Enumerable.Range(0, pic.Height).Select(Function(y) pic.GetPixel(x, y))), Function(c) c.ToArgb() = Drawing.Color.Blue.ToArgb())
        Dim number = ""
        Assert.Equal({"纸盒", "100X50X150", "315X280", "个", "1"}, Save(f, number, "GoodsName", "GoodsVersion", "GoodsCountry", "GoodsMetering", "UsePaperLx"))
        Assert.Equal({"纸盒 普通模切 150", "纸盒 糊盒 240"}, Lines("YhDtl", "UnitName, UnitItem, UnitSum", number))
        Assert.Equal({"6 3 1500"}, Lines("PaperDtl", "UnitVersion, UnitYZVersion, UnitYinshu", number))
        f.Close()
    End Sub

    <Fact>
    Public Sub BoxQuoteBecomesAnOrder()
        Dim f = OpenBox()
        Dim number = ""
        Save(f, number)
        f.txtGoodsSum.Text = "1600"
        f.BtnXd.PerformClick()
        f.Close()
        Assert.Equal("下单完毕！", Modal.Messages.Last())
        Dim order = db.Rows("SELECT * FROM Idt_SaleIndent WHERE CalcNumber=@n", number).Rows(0)
        Assert.Equal({"华文出版社", "纸盒", "100X50X150", "个", "3000", "1600", "0.533"},
                     {order("ClientName"), order("GoodsName"), order("GoodsVersion"), order("GoodsMetering"), CStr(order("GoodsAmount")), CStr(order("GoodsSum")), CStr(order("GoodsPrice"))})
        Assert.Equal(2, db.Scalar("SELECT count(*) FROM Idt_SaleIndent_YhDtl WHERE SelfNumber=@n", order("SelfNumber")))
        Assert.Equal(60.0, db.Scalar("SELECT UnitSum FROM Idt_SaleIndent_OtherDtl WHERE SelfNumber=@n", order("SelfNumber")))
        Assert.Equal(1, db.Scalar("SELECT Tag1 FROM Idt_SaleCalc WHERE SelfNumber=@n", number))
    End Sub

    ''' <summary>A box 400 × 300 × 300 unfolds to 1415 mm, wider than any cut of the 正度 sheet: said, and nothing priced.</summary>
    <Fact>
    Public Sub BlankLargerThanThePaperIsSaidAndNotPriced()
        Dim f = Open(Of frmJiaHe)("3000")
        f.txtHxA.Text = "400"
        f.txtHxB.Text = "300"
        f.txtHxC.Text = "300"
        Choose(f.ComNei1Zhi, "157克国产正度铜版纸")
        Assert.Equal({"0", "0", "0", "0", "0"}, Price(f))
        Assert.False(f.btnSave.Enabled)
        f.Close()
        Assert.Equal({"无法开纸，请修改尺寸或换纸！"}, Modal.Messages)
    End Sub

    ''' <summary>
    ''' A bag 200 wide, 80 deep, 250 high, glue flap 20, top fold 40: a blank 580 × 350, 2 to a 对开 sheet of 大度, 2000 a run
    ''' of 1000, 4+0. Paper 0.883 × 1340 / 2 → 592, printing 300, plates 240; gluing and rope 2000 × 0.3.
    ''' </summary>
    <Fact>
    Public Sub BagBlankIsLaidOutPricedAndSaved()
        Dim f = Open(Of frmJiaDai)("2000")
        f.txtHxA.Text = "200"
        f.txtHxB.Text = "80"
        f.txtHxC.Text = "250"
        f.txtHxD.Text = "20"
        f.txtHxE.Text = "40"
        Choose(f.ComNei1Zhi, "128克进口大度铜版纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComNei1Se2, "0")
        Tick(f.PaLHouItemNei1, "成型")
        Assert.Equal({"592.00", "300.00", "240.00", "600.00", "1732.00"}, Price(f))
        Dim number = ""
        Assert.Equal({"纸袋", "200X80X250", "580X350"}, Save(f, number, "GoodsName", "GoodsVersion", "GoodsCountry"))
        Assert.Equal({"纸袋 糊袋穿绳 600"}, Lines("YhDtl", "UnitName, UnitItem, UnitSum", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' The box's blank cut from a 787 mm roll of 250克 board: 2 across, 3 along a sheet 850 long (0.66895 m²), 6 a sheet,
    ''' 3000 a run of 500. Paper 0.66895 × 250 × 7000 / 10^6 a sheet × (500 + 330) = 971.65, printing 300, plates 4 × 80;
    ''' die-cutting 300 (a whole sheet), gluing 240.
    ''' </summary>
    <Fact>
    Public Sub RollBoxIsCutAcrossTheRollPricedByWeightAndSaved()
        Dim f = Open(Of frmJiaXiang)("3000")
        Assert.Equal({"250克白卡卷筒纸", "80克铜版不干胶卷筒纸"}, f.ComNei1Zhi.Items.Cast(Of String)())
        f.txtHxA.Text = "100"
        f.txtHxB.Text = "50"
        f.txtHxC.Text = "150"
        Choose(f.ComNei1Zhi, "250克白卡卷筒纸")
        Choose(f.ComNei1Yinji, "对开机")
        Choose(f.ComNei1Se2, "0")
        Tick(f.PaLHouItemNei1, "模切")
        Tick(f.PaLHouItemNei1, "成型")
        Assert.Equal({"971.65", "300.00", "320.00", "540.00", "2131.65"}, Price(f))
        Dim number = ""
        Assert.Equal({"纸箱", "315X280", "3"}, Save(f, number, "GoodsName", "GoodsCountry", "UsePaperLx"))
        Assert.Equal({"特种卷筒纸 787 850 6 1"}, Lines("PaperDtl", "GoodsTopID, UnitPaperSizeX, UnitPaperSizeY, UnitVersion, UnitYZVersion", number))
        f.Close()
    End Sub

    ''' <summary>
    ''' 10000 labels 50 × 30 from a 320 mm roll: 10 across, 17 along a sheet 860 long (0.2752 m²), 170 a sheet, a run of 59
    ''' on the 四开机, spoilage 200 + 1. Paper 0.2752 × 80 × 20000 / 10^6 × 260 = 114.48, printing 200, plates 4 × 80,
    ''' die-cutting 300.
    ''' </summary>
    <Fact>
    Public Sub LabelsAreCutAcrossTheRollPricedByWeightAndSaved()
        Dim f = Open(Of frmJiaTeDan)("10000")
        f.txtBenA.Text = "50"
        f.txtBenB.Text = "30"
        Choose(f.ComNei1Zhi, "80克铜版不干胶卷筒纸")
        Choose(f.ComNei1Yinji, "四开机")
        Choose(f.ComNei1Se2, "0")
        Tick(f.PaLHouItemNei1, "模切")
        Assert.Equal({"114.48", "200.00", "320.00", "300.00", "934.48"}, Price(f))
        Dim number = ""
        Assert.Equal({"不干胶", "50X30", "张", "3"}, Save(f, number, "GoodsName", "GoodsCountry", "GoodsMetering", "UsePaperLx"))
        Assert.Equal({"不干胶 170 59"}, Lines("PaperDtl", "UnitName, UnitVersion, UnitYinshu", number))
        f.Close()
    End Sub

    <Fact>
    Public Sub AOnePartQuoteShowsItsPartsInputsOnOpening()
        Dim f = Open(Of frmJiaTeDan)("10000")
        Dim inputs As Control() = {f.ComNei1Zhi, f.ComNei1Yinji, f.ComNei1Se1, f.PaLQianNei1, f.PaLHouItemNei1}
        Dim shown = inputs.Select(Function(c) c.Visible).ToArray()
        f.Close()
        Assert.Equal({True, True, True, True, True}, shown)
    End Sub
End Class
