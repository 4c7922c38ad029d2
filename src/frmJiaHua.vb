Option Strict Off
Option Explicit On
''' <summary>
''' 画册报价/下单: a brochure priced as two parts, the cover (封面) and the inner pages (内页), plus
''' binding. 计价 prices each part through GetUnitFei and the binding through GetZhuangDingFeiAll
''' into a quote DataSet, 保存 numbers and saves it, 下单 turns the saved quote into a sales order
''' (MdlCalcIdt). The main window opens it with Show and sets nothing. The other quote windows are
''' this one with their own product (frmJiaDan, frmJiaLianDan, frmJiaTaiLi, frmJiaGuaLi, frmJiaHe,
''' frmJiaDai, frmJiaXiang, frmJiaTeDan).
''' </summary>
Partial Public Class frmJiaHua
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parts are priced under this 部件类别: it picks the specs, post-press items and binding
    ''' kinds whose VerApply holds it.
    ''' </summary>
    Protected kindStr As String = "书刊/画册"
    ''' <summary>The unit of the quoted quantity.</summary>
    Protected goodsMetering As String = "本"
    ''' <summary>
    ''' A product of one leaf a copy (单张, boxes, bags, labels) is the 内页 tab's part alone, laid
    ''' out as the cover is (a printing sheet holds iniVer / yzVer copies): no cover, pages or binding.
    ''' </summary>
    Protected oneLeaf As Boolean = False
    ''' <summary>1: sheet paper; 3: roll paper, the papers with no sheet length (GetUnitFei's ZhiLei).</summary>
    Protected zhiLei As Integer = 1
    Private RstDs As DataSet
    ''' <summary>
    ''' The price lists the pick panels and combos were built from. GetUnitFei reads the panels'
    ''' flags against these very arrays, and a paper or spec combo index against its own list.
    ''' </summary>
    Private yjLst() As MdlStruDef.LstProYjGuiGe
    Private zhiPriceLst() As MdlStruDef.LstProAllZhiPrice
    Private zhiduLst() As MdlStruDef.LstProZhiDuData
    Private yqPriceLst() As MdlStruDef.LstProYinQianPrice
    Private yhPriceLst() As MdlStruDef.LstProYinHouPrice
    ''' <summary>Quantity of the last price computed, and the number the quote was saved under.</summary>
    Private calcShuliang As Integer
    Private curSelfNumber As String = ""
    ''' <summary>Layout of an inner page on its paper (comkaidu), drawn on the 拼版图 page.</summary>
    Private WithEvents palPinBan As Panel
    Private pbZhiIndex, pbA, pbB, pbYzX, pbYzY, pbLian, pbKaizhi, pbXGeShu, pbAFang As Integer
    Private pbZzlyl As Double
    Private pbKaizhiStr As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmJiaHua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For Each numTxt As TextBox In New TextBox() {txtShuliang, txtBenA, txtBenB, txtFenA, txtFenB, txtFenZhuanSe, txtNei1ZhuanSe, txtNei1YeSu, txtGoodsSum}
            AddHandler numTxt.Validating, AddressOf ComOrTxt_Validating
        Next
        AddHandler ComBenKaiZhi.Validating, AddressOf ComOrTxt_Validating
        AddHandler ComFenKaiZhi.Validating, AddressOf ComOrTxt_Validating

        ' Both lists get one entry per client, so one index pairs a client with its salesperson.
        FillTwoComboxPlus("SELECT DISTINCT ClientName,SalesPerson FROM Arc_Client_Sale WHERE IsUsed=1 ORDER BY ClientName", ComClientName, ComSelfPerson)
        ' As in the sales order: only these roles choose the salesperson themselves.
        If CurrentUserRole = "销售主管" Or CurrentUserRole = "财务主管" Or CurrentUserRole = "生产主管" Or CurrentUserRole = "总经理" Then
            ComSelfPerson.Enabled = True
        End If
        FillCombox(False, comPack, "SELECT EnumItem FROM _EnumClass WHERE EnumName='包装方式' ORDER BY EnumId")
        FillCombox(False, ComTrans, "SELECT EnumItem FROM _EnumClass WHERE EnumName='运输方式' ORDER BY EnumId")
        FillCombox(False, comFkyaoqiu, "SELECT EnumItem FROM _EnumClass WHERE EnumName='付款要求' ORDER BY EnumId")

        ComBenGuige.Items.Clear()
        ComFenGuige.Items.Clear()
        GetProYjGuige(yjLst, kindStr)
        If Not yjLst Is Nothing Then
            For i = 0 To UBound(yjLst)
                ComBenGuige.Items.Add(yjLst(i).YJGGName)
                ComFenGuige.Items.Add(yjLst(i).YJGGName)
            Next
        End If
        ' GetUnitFei takes the paper by name from this same list, and a press by its position in
        ' YinShua_Process ORDER BY Sys_RecordNo.
        GetProzhiPrice(zhiPriceLst)
        GetProZhiDuData(zhiduLst)
        ' A sheet paper has a length, a roll none: the window lists the papers of its own kind.
        If Not zhiPriceLst Is Nothing Then zhiPriceLst = Array.FindAll(zhiPriceLst, Function(z) (z.ZhiY = 0) = (zhiLei = 3))
        If Not zhiPriceLst Is Nothing AndAlso zhiPriceLst.Length > 0 Then
            For i = 0 To UBound(zhiPriceLst)
                ComFenZhi.Items.Add(zhiPriceLst(i).ZhiName)
                ComNei1Zhi.Items.Add(zhiPriceLst(i).ZhiName)
            Next
            ComFenZhi.SelectedIndex = 0
            ComNei1Zhi.SelectedIndex = 0
        End If
        FillCombox(True, comFenYinji, "SELECT ProcessName FROM YinShua_Process ORDER BY Sys_RecordNo")
        FillCombox(True, ComNei1Yinji, "SELECT ProcessName FROM YinShua_Process ORDER BY Sys_RecordNo")
        ' GetZhuangDingFeiAll reloads this list with the same kind and takes the entry at the
        ' combo's index.
        Dim zdLst() As MdlStruDef.LstProZhuangDingPrice = Nothing
        GetProZhuangDingPrice(zdLst, kindStr)
        If Not zdLst Is Nothing Then
            For i = 0 To UBound(zdLst)
                Comzhuangding.Items.Add(zdLst(i).ZDName)
            Next
            Comzhuangding.SelectedIndex = 0
        End If

        GetProYinQianPrice(yqPriceLst)
        PutYinQianItem(yqPriceLst, PaLQianFen)
        PutYinQianItem(yqPriceLst, PaLQianNei1)
        GetProYinHouPrice(yhPriceLst, kindStr)
        PutYinHouItem(yhPriceLst, PaLHouItemFen)
        PutYinHouItem(yhPriceLst, PaLHouItemNei1)

        ' These lists are DropDownList: without an index they stay blank.
        For Each firstCbx As ComboBox In New ComboBox() {ComFenSe1, ComFenSe2, ComFenAddPer, ComNei1Se1, ComNei1Se2, ComNei1AddPer, comNei1Ltcl}
            firstCbx.SelectedIndex = 0
        Next

        If oneLeaf Then
            TabFen.TabPages.Remove(TabPage1)
            ' Mono's TabControl selects the page left but does not show it.
            TabFen.SelectedTab.Show()
            ChkFen1.Checked = False
            Chkzhuangding.Checked = False
            txtNei1YeSu.Text = "1"
            Label6.Text = "印张规格："
            For Each neiCtl As Control In New Control() {Label111, Label37, txtNei1YeSu, Label104, comNei1Ltcl, Chkzhuangding, Comzhuangding}
                neiCtl.Visible = False
            Next
        End If
        ' The layout drawing gets a page of its own beside the parts; a roll is cut by the piece
        ' (comJuankaidu), into no printing sheet of a kai.
        If zhiLei = 3 Then
            Label6.Visible = False
            ComBenKaiZhi.Visible = False
        Else
            Dim pinBanPage As New TabPage("拼版图")
            palPinBan = New Panel
            palPinBan.Dock = DockStyle.Fill
            pinBanPage.Controls.Add(palPinBan)
            TabFen.TabPages.Add(pinBanPage)
        End If

        RstDs = NewCalcIdtDs()
    End Sub

    ''' <summary>A spec fills the part's size and the printing-sheet kai values its product kai allows.</summary>
    Private Sub Guige_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComBenGuige.SelectedIndexChanged, ComFenGuige.SelectedIndexChanged
        Dim gCbx As ComboBox = sender
        If gCbx.SelectedIndex < 0 Then Exit Sub
        Dim yj As MdlStruDef.LstProYjGuiGe = yjLst(gCbx.SelectedIndex)
        If gCbx Is ComBenGuige Then
            txtBenA.Text = yj.YJa : txtBenB.Text = yj.YJb
            ' FillYzGuige divides by the paper kai, so a spec without one lists nothing.
            If yj.YZguige > 0 Then FillYzGuige(yj.YJguige, yj.YZguige, ComBenKaiZhi)
        Else
            txtFenA.Text = yj.YJa : txtFenB.Text = yj.YJb
            If yj.YZguige > 0 Then FillYzGuige(yj.YJguige, yj.YZguige, ComFenKaiZhi)
        End If
    End Sub

    Private Sub ChkFen1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFen1.CheckedChanged
        For Each fenCtl As Control In New Control() {ComFenZhi, comFenYinji, ComFenSe1, ComFenSe2, ComFenAddPer, txtFenZhuanSe, ChkFenZlz}
            fenCtl.Enabled = ChkFen1.Checked
        Next
    End Sub

    Private Sub Chkzhuangding_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkzhuangding.CheckedChanged
        Comzhuangding.Enabled = Chkzhuangding.Checked
    End Sub

    Private Sub ComClientName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComClientName.SelectedIndexChanged
        ComSelfPerson.SelectedIndex = ComClientName.SelectedIndex
    End Sub

    ''' <summary>A missing input is said and nothing is priced.</summary>
    Private Function CheckInput() As Boolean
        Dim missing As String = ""
        If Not IsNumeric(txtShuliang.Text) OrElse CDbl(txtShuliang.Text) < 1 Then
            missing = "请输入计价数量！"
        ElseIf SizeMissing() <> "" Then
            missing = SizeMissing()
        ElseIf ChkFen1.Checked And (ComFenGuige.SelectedIndex < 0 OrElse Not IsNumeric(ComFenKaiZhi.Text)) Then
            missing = "请选择规格及印张规格！"
        ElseIf Not IsNumeric(txtNei1YeSu.Text) OrElse CInt(txtNei1YeSu.Text) < 1 Then
            missing = "请输入内页页（张）数！"
        ElseIf ComNei1Zhi.SelectedIndex < 0 OrElse (ChkFen1.Checked And ComFenZhi.SelectedIndex < 0) Then
            missing = "请选择用纸！"
        ElseIf ComNei1Yinji.SelectedIndex < 0 OrElse comFenYinji.SelectedIndex < 0 Then
            missing = "请选择印刷机！"
        End If
        If missing <> "" Then MsgBox(missing, MsgBoxStyle.Exclamation, "提示")
        Return missing = ""
    End Function

    ''' <summary>What the size of the product lacks: its spec and printing sheet, or on roll paper its piece size.</summary>
    Protected Overridable Function SizeMissing() As String
        If zhiLei = 3 Then
            If Val(txtBenA.Text) > 0 And Val(txtBenB.Text) > 0 Then Return ""
            Return "请输入印件尺寸！"
        End If
        If ComBenGuige.SelectedIndex >= 0 AndAlso IsNumeric(ComBenKaiZhi.Text) Then Return ""
        Return "请选择规格及印张规格！"
    End Function

    ''' <summary>
    ''' The one-leaf part's layout: the product kai iniVer, the printing-sheet kai yzVer and the
    ''' printing sheet's area mj. A spec gives the kais. On roll paper the piece txtBenA x txtBenB is
    ''' cut across the roll (comJuankaidu), the sheet as long as the paper's standard sheet allows:
    ''' iniVer pieces to a sheet of mj. A piece of its own size on sheet paper takes the paper's best
    ''' cut (comkaidu), the one the 拼版图 page draws. False when no piece fits.
    ''' </summary>
    Protected Overridable Function LeafLayout(ByVal zhiIndex As Integer, ByRef iniVer As Integer, ByRef yzVer As Integer, ByRef mj As Double) As Boolean
        iniVer = 0
        yzVer = 1
        If zhiLei = 3 Then
            Dim zd As Integer = SheetOf(zhiIndex)
            If zd < 0 Then Return False
            Dim zzlyl As Double, kaizhiStr As String = ""
            ' 10 mm gripper, 5 mm trim at each edge of the roll.
            comJuankaidu(Val(txtBenA.Text), Val(txtBenB.Text), 10, zhiPriceLst(zhiIndex).ZhiX, 5, Math.Max(zhiduLst(zd).ZhiDuX, zhiduLst(zd).ZhiDuY), _
                Math.Min(zhiduLst(zd).ZhiDuX, zhiduLst(zd).ZhiDuY), iniVer, mj, zzlyl, kaizhiStr)
        ElseIf ComBenGuige.SelectedIndex >= 0 Then
            iniVer = yjLst(ComBenGuige.SelectedIndex).YJguige
            yzVer = Math.Max(1, CInt(ComBenKaiZhi.Text))
            mj = SheetMj(zhiIndex, yzVer)
        Else
            DrawPinBan(zhiIndex)
            yzVer = Math.Max(1, pbKaizhi)
            iniVer = pbKaizhi * pbLian
            mj = SheetMj(zhiIndex, yzVer)
        End If
        Return iniVer >= yzVer
    End Function

    ''' <summary>Area in m² of a printing sheet, the yzVer-th part of the paper's full sheet.</summary>
    Private Function SheetMj(ByVal zhiIndex As Integer, ByVal yzVer As Integer) As Double
        Dim zd As Integer = SheetOf(zhiIndex)
        If zd < 0 Then Return 0
        Return zhiduLst(zd).ZhiDuX * zhiduLst(zd).ZhiDuY / yzVer / 1000000
    End Function

    ''' <summary>The paper's standard sheet in zhiduLst, or -1 when it has none.</summary>
    Private Function SheetOf(ByVal zhiIndex As Integer) As Integer
        Dim zd As Integer = zhiPriceLst(zhiIndex).ZhiGuige
        If zhiduLst Is Nothing OrElse zd < 0 OrElse zd > UBound(zhiduLst) Then Return -1
        Return zd
    End Function

    ''' <summary>
    ''' Prices the product from scratch: the detail tables are emptied first, since GetUnitFei
    ''' and GetZhuangDingFeiAll only add rows.
    ''' </summary>
    Private Sub btnSuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuan.Click
        If Not CheckInput() Then Exit Sub
        Dim iniVer, yzVer, pieces As Integer
        Dim mj As Double
        Dim zhiIndex As Integer = ComNei1Zhi.SelectedIndex
        If oneLeaf AndAlso Not LeafLayout(zhiIndex, iniVer, yzVer, mj) Then
            MsgBox("无法开纸，请修改尺寸或换纸！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim paperDt As DataTable = RstDs.Tables("Idt_SaleCalc_PaperDtl")
        Dim yqDt As DataTable = RstDs.Tables("Idt_SaleCalc_YqDtl")
        Dim yhDt As DataTable = RstDs.Tables("Idt_SaleCalc_YhDtl")
        RstDs.Tables("Idt_SaleCalc").Clear()
        paperDt.Clear() : yqDt.Clear() : yhDt.Clear()
        calcShuliang = CInt(txtShuliang.Text)

        Dim qFen(), hFen(), qNei(), hNei() As Boolean
        GetProYinQianSelItem(qFen, PaLQianFen)
        GetProYinHouSelItem(hFen, PaLHouItemFen)
        GetProYinQianSelItem(qNei, PaLQianNei1)
        GetProYinHouSelItem(hNei, PaLHouItemNei1)
        Dim se1 As Integer = CInt(ComNei1Se1.Text), se2 As Integer = CInt(ComNei1Se2.Text)
        Dim zhuanSe As Integer = CInt(txtNei1ZhuanSe.Text), addPer As Integer = CInt(ComNei1AddPer.Text)

        If oneLeaf Then
            ' One leaf a copy, laid out as the cover below.
            GetUnitFei(RstDs, TabPage2.Text, "", ComNei1Yinji.SelectedIndex, yqPriceLst, yhPriceLst, iniVer, 1, yzVer, 1, _
                CInt(Math.Ceiling(calcShuliang / (iniVer \ yzVer))), mj, zhiLei, ComNei1Zhi.Text, ChkNei1Zlz.Checked, True, se1, se2, zhuanSe, False, addPer, qNei, hNei)
        Else
            ' Cover: one leaf; a printing sheet holds iniVer / yzVer covers, so the run is the
            ' quantity over that.
            If ComFenGuige.SelectedIndex >= 0 And IsNumeric(ComFenKaiZhi.Text) Then
                iniVer = yjLst(ComFenGuige.SelectedIndex).YJguige
                yzVer = Math.Max(1, CInt(ComFenKaiZhi.Text))
                pieces = Math.Max(1, iniVer \ yzVer)
                GetUnitFei(RstDs, TabPage1.Text, "", comFenYinji.SelectedIndex, yqPriceLst, yhPriceLst, iniVer, 1, yzVer, 1, _
                    CInt(Math.Ceiling(calcShuliang / pieces)), SheetMj(Math.Max(0, ComFenZhi.SelectedIndex), yzVer), 1, ComFenZhi.Text, ChkFenZlz.Checked, ChkFen1.Checked, _
                    CInt(ComFenSe1.Text), CInt(ComFenSe2.Text), CInt(txtFenZhuanSe.Text), False, CInt(ComFenAddPer.Text), qFen, hFen)
            End If

            ' Inner pages: a printing sheet holds iniVer / yzVer leaves (2P make a leaf), so the
            ' whole sheets are yesu \ that many, each run once per copy.
            Dim yesu As Integer = CInt(txtNei1YeSu.Text)
            iniVer = yjLst(ComBenGuige.SelectedIndex).YJguige
            yzVer = Math.Max(1, CInt(ComBenKaiZhi.Text))
            pieces = Math.Max(1, iniVer \ yzVer)
            If yesu \ pieces > 0 Then
                GetUnitFei(RstDs, TabPage2.Text, "", ComNei1Yinji.SelectedIndex, yqPriceLst, yhPriceLst, iniVer, (yesu \ pieces) * pieces, yzVer, yesu \ pieces, _
                    calcShuliang, SheetMj(zhiIndex, yzVer), 1, ComNei1Zhi.Text, ChkNei1Zlz.Checked, True, se1, se2, zhuanSe, False, addPer, qNei, hNei)
            End If
            ' The leaves left over (零帖) go on one more sheet: to save paper, the smallest sheet that
            ' holds them; to save plates, a sheet holding them twice, printed work-and-turn (自翻) with
            ' one set of plates, each sheet giving two copies.
            Dim rest As Integer = yesu Mod pieces
            If rest > 0 Then
                Dim zifan As Boolean = comNei1Ltcl.SelectedIndex = 1
                Dim restPieces As Integer = Math.Min(If(zifan, 2 * rest, rest), iniVer)
                Do While iniVer Mod restPieces <> 0
                    restPieces += 1
                Loop
                GetUnitFei(RstDs, TabPage2.Text, "", ComNei1Yinji.SelectedIndex, yqPriceLst, yhPriceLst, iniVer, rest, iniVer \ restPieces, 1, _
                    If(zifan, (calcShuliang + 1) \ 2, calcShuliang), SheetMj(zhiIndex, iniVer \ restPieces), 1, ComNei1Zhi.Text, ChkNei1Zlz.Checked, True, _
                    se1, se2, zhuanSe, zifan, addPer, qNei, hNei)
            End If

            ' GetZhuangDingFeiAll binds only on exactly 1, and CInt(True) is -1.
            GetZhuangDingFeiAll(RstDs, "", If(Chkzhuangding.Checked, 1, 0), calcShuliang, iniVer, yesu, Comzhuangding.SelectedIndex, kindStr)
        End If

        ' Compute gives DBNull over no rows.
        Dim paperSum As Double = MayBeNullToDbl(paperDt.Compute("sum(UnitPaperSum)", ""))
        Dim ysSum As Double = MayBeNullToDbl(paperDt.Compute("sum(UnitSum)", ""))
        Dim yqSum As Double = MayBeNullToDbl(yqDt.Compute("sum(UnitSum)", ""))
        Dim yhSum As Double = MayBeNullToDbl(yhDt.Compute("sum(UnitSum)", ""))
        Dim zongJia As Double = paperSum + ysSum + yqSum + yhSum
        txtPaperfei.Text = Format(paperSum, "0.00")
        txtYsFei.Text = Format(ysSum, "0.00")
        txtYqFei.Text = Format(yqSum, "0.00")
        txtYhFei.Text = Format(yhSum, "0.00")
        txtZongjia.Text = Format(zongJia, "0.00")
        txtDanJia.Text = Format(zongJia / calcShuliang, "0.0000")
        txtGoodsSum.Text = Format(zongJia, "0.00")

        If zhiLei = 1 Then DrawPinBan(zhiIndex)
        btnSave.Enabled = True
        BtnXd.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>The best cut of the paper for a page or piece txtBenA x txtBenB (comkaidu), shown on the 拼版图 page.</summary>
    Private Sub DrawPinBan(ByVal zhiIndex As Integer)
        pbKaizhiStr = ""
        pbLian = 0
        pbZhiIndex = SheetOf(zhiIndex)
        If pbZhiIndex >= 0 Then
            pbA = CInt(Val(txtBenA.Text)) : pbB = CInt(Val(txtBenB.Text))
            ' 10 mm gripper, no trim; the full sheet may be used, the 丁 cut not.
            comkaidu(True, False, pbA, pbB, 10, CInt(zhiduLst(pbZhiIndex).ZhiDuX), CInt(zhiduLst(pbZhiIndex).ZhiDuY), 0, _
                pbYzX, pbYzY, pbLian, pbKaizhi, pbXGeShu, pbAFang, pbZzlyl, pbKaizhiStr)
        End If
        palPinBan.Invalidate()
    End Sub

    Private Sub palPinBan_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles palPinBan.Paint
        If pbKaizhiStr = "" Or pbLian = 0 Then Exit Sub
        ' Each drawing is scaled into 220 x 150 pixels, its captions below.
        DrawCommKaiZhiRec(e.Graphics, 8, 8, 1, pbZhiIndex, pbKaizhiStr, Math.Max(zhiduLst(pbZhiIndex).ZhiDuY / 220, zhiduLst(pbZhiIndex).ZhiDuX / 150))
        DrawCommRec(e.Graphics, 260, 8, pbYzX, pbYzY, pbA, pbB, pbLian, pbXGeShu, pbAFang, Math.Max(pbYzX / 220, pbYzY / 150))
    End Sub

    ''' <summary>Saves the priced quote under a new number; a new price makes a new quote.</summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim hdrDt As DataTable = RstDs.Tables("Idt_SaleCalc")
        hdrDt.Clear()
        Dim hdr As DataRow = hdrDt.NewRow
        hdr("BillDate") = Now
        hdr("WritePerson") = CurrentUserName
        hdr("SalesPerson") = ComSelfPerson.Text
        hdr("ClientName") = ComClientName.Text
        hdr("GoodsName") = txtGoodsNameIni.Text
        hdr("GoodsVersion") = ComBenGuige.Text
        hdr("GoodsCountry") = txtBenA.Text & "X" & txtBenB.Text
        hdr("GoodsAmount") = calcShuliang
        hdr("GoodsMetering") = goodsMetering
        hdr("GoodsPrice") = CDbl(txtDanJia.Text)
        hdr("GoodsSum") = CDbl(txtZongjia.Text)
        hdr("GoodsComDate") = txtGoodsComDate.Text
        hdr("GoodsPakMethod") = comPack.Text
        hdr("GoodsTransMethod") = ComTrans.Text
        hdr("ZhuangDingFs") = If(Chkzhuangding.Checked, Comzhuangding.Text, "")
        hdr("UsePaperLx") = zhiLei
        hdr("Tag1") = 0
        hdrDt.Rows.Add(hdr)
        curSelfNumber = SaveCalcIdt(RstDs)
        If curSelfNumber <> "" Then
            MsgBox("保存完毕！报价单号：" & curSelfNumber, MsgBoxStyle.Exclamation, "提示")
            btnSave.Enabled = False
            BtnXd.Enabled = True
        End If
    End Sub

    ''' <summary>Makes the saved quote a sales order at the agreed sum (合同金额).</summary>
    Private Sub BtnXd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXd.Click
        Dim cliInfo() As String = {txtGoodsNameIni.Text, ComSelfPerson.Text, ComClientName.Text, txtGoodsComDate.Text, _
            comPack.Text, ComTrans.Text, comFkyaoqiu.Text, txtMemo1.Text}
        If CalcIdtXD(cliInfo, curSelfNumber, txtGoodsSum.Text) = 1 Then
            MsgBox("下单完毕！", MsgBoxStyle.Exclamation, "提示")
            BtnXd.Enabled = False
        Else
            MsgBox("下单没有成功，请再试一次！", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Friend WithEvents PalView As System.Windows.Forms.Panel
    Friend WithEvents grpResult As System.Windows.Forms.GroupBox
    Friend WithEvents txtGoodsSum As System.Windows.Forms.TextBox
    Friend WithEvents txtZongjia As System.Windows.Forms.TextBox
    Friend WithEvents txtDanJia As System.Windows.Forms.TextBox
    Friend WithEvents txtYhFei As System.Windows.Forms.TextBox
    Friend WithEvents txtYqFei As System.Windows.Forms.TextBox
    Friend WithEvents txtYsFei As System.Windows.Forms.TextBox
    Friend WithEvents txtPaperfei As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents comPack As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents comFkyaoqiu As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsComDate As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComBenGuige As System.Windows.Forms.ComboBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtBenB As System.Windows.Forms.TextBox
    Friend WithEvents txtBenA As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ComSelfPerson As System.Windows.Forms.ComboBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ComClientName As System.Windows.Forms.ComboBox
    Friend WithEvents txtGoodsNameIni As System.Windows.Forms.TextBox
    Friend WithEvents txtShuliang As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Chkzhuangding As System.Windows.Forms.CheckBox
    Friend WithEvents Comzhuangding As System.Windows.Forms.ComboBox
    Friend WithEvents TabFen As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PaLHouItemFen As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PaLQianFen As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComFenKaiZhi As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comFenYinji As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkFenZlz As System.Windows.Forms.CheckBox
    Friend WithEvents ComFenGuige As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFenB As System.Windows.Forms.TextBox
    Friend WithEvents txtFenA As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFenZhuanSe As System.Windows.Forms.TextBox
    Friend WithEvents ComFenZhi As System.Windows.Forms.ComboBox
    Friend WithEvents ComFenAddPer As System.Windows.Forms.ComboBox
    Friend WithEvents ComFenSe2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComFenSe1 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFen1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents PaLHouItemNei1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents PaLQianNei1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ComBenKaiZhi As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComNei1Yinji As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents ChkNei1Zlz As System.Windows.Forms.CheckBox
    Friend WithEvents comNei1Ltcl As System.Windows.Forms.ComboBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtNei1ZhuanSe As System.Windows.Forms.TextBox
    Friend WithEvents ComNei1Zhi As System.Windows.Forms.ComboBox
    Friend WithEvents ComNei1AddPer As System.Windows.Forms.ComboBox
    Friend WithEvents ComNei1Se2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComNei1Se1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ChkNei1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNei1YeSu As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents PalHandBen As System.Windows.Forms.Panel
    Friend WithEvents txtBenIniVer As System.Windows.Forms.TextBox
    Friend WithEvents ComBenDu As System.Windows.Forms.ComboBox
    Friend WithEvents PalHandFen As System.Windows.Forms.Panel
    Friend WithEvents txtFenIniVer As System.Windows.Forms.TextBox
    Friend WithEvents ComFenDu As System.Windows.Forms.ComboBox
    Friend WithEvents btnSuan As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnXd As System.Windows.Forms.Button
End Class
