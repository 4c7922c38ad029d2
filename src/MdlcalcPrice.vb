' Builds itemised cost rows for a print quote. GetUnitFei prices one unit's pre-press items, its
' paper and press run, and its post-press items, and GetZhuangDingFeiAll prices binding. Both
' methods only append rows to named tables in the DataSet passed in, so that DataSet must already
' hold Idt_SaleCalc_PaperDtl, Idt_SaleCalc_YqDtl and Idt_SaleCalc_YhDtl with the columns written
' here. GetUnitFei reloads the press and paper price lists into module fields through GetAllPrice
' on each call, then computes an allowance yinFei that feeds both the paper quantity and the run
' length. Most prices come from tiered columns picked by a count such as IniVer, YinZhangVer or
' kai, and each item is raised to its minimum charge when its computed sum falls below it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Module MdlcalcPrice


    ''' <summary>
    ''' Filled by GetAllPrice before each pricing run; GetUnitFei indexes it by yinjiIndex for the
    ''' allowance and the run-length tiers.
    ''' </summary>
    Private YsPriceJiaoDanLst() As MdlStruDef.LstProYinShuaPrice
    ''' <summary>
    ''' Paper entries, searched by ZhiName for the press row; GetUnitFei stops before adding any row
    ''' if this is still Nothing after loading.
    ''' </summary>
    Private ZhiAllPriceLst() As MdlStruDef.LstProAllZhiPrice

    ''' <summary>
    ''' Runs both loaders on every GetUnitFei call, so the module lists hold whatever the loaders
    ''' return at that moment.
    ''' </summary>
    Private Sub GetAllPrice()
        GetProYinShuaPrice(YsPriceJiaoDanLst)
        GetProzhiPrice(ZhiAllPriceLst)
    End Sub


    ''' <summary>
    ''' Appends one row per selected pre-press item, one press-and-paper row when chkyinshua is
    ''' True, and one row per selected post-press item. mYinQianSelItem and mYinHouSelectItem are
    ''' read by the same index as their price lists, so each must be at least as long as its list,
    ''' and yinjiIndex must be a valid index into YsPriceJiaoDanLst.
    ''' </summary>
    Public Sub GetUnitFei(ByRef RstDs As DataSet, ByVal UnitName As String, ByVal selfNumStr As String, ByVal yinjiIndex As Integer, _
                                  ByVal YinQianPriceLst() As MdlStruDef.LstProYinQianPrice, ByVal YinHouPriceLst() As MdlStruDef.LstProYinHouPrice, _
                                  ByVal IniVer As Integer, ByVal IniYeshu As Integer, _
                                  ByVal YinZhangVer As Integer, ByVal YinZhangShu As Integer, _
                                  ByVal YinZhangYinshu As Integer, ByVal YinZhangMj As Double, ByVal ZhiLei As Integer, ByVal zhiName As String, ByVal zLPaper As Boolean, ByVal chkyinshua As Boolean, _
                                  ByVal zhense As Integer, ByVal fanse As Integer, _
                                  ByVal zhuanse As Integer, ByVal Chkzifan As Boolean, _
                                  ByVal ysPriceAddPer As Integer, _
                                  ByVal mYinQianSelItem() As Boolean, _
                                  ByVal mYinHouSelectItem() As Boolean)
        Dim Ys_fpStr As String
        Dim TmpSinglePrice As Double
        Dim ZhiLeiIndex As Integer
        Dim TmpPrice As Double
        ' YinZhangVer is a divisor in the paper and post-press formulas, and a zero sheet or
        ' version count leaves nothing to price, so the whole unit is skipped.
        If YinZhangYinshu = 0 Or IniVer = 0 Or YinZhangVer = 0 Then Exit Sub
        GetAllPrice()
        If ZhiAllPriceLst Is Nothing Then Exit Sub

        Dim i As Integer, Index As Integer
        Dim yinFei As Integer
        Dim FeiDt As DataTable, YinZhangYinFodt As DataTable
        Dim TmpTotal As Integer: Dim YinhouTable As DataTable

        yinFei = 0
        ' YinhouTable holds Idt_SaleCalc_YqDtl and receives the pre-press rows, while
        ' YinZhangYinFodt holds Idt_SaleCalc_YhDtl and receives the post-press rows.
        FeiDt = RstDs.Tables("Idt_SaleCalc_PaperDtl")
        YinhouTable = RstDs.Tables("Idt_SaleCalc_YqDtl")
        YinZhangYinFodt = RstDs.Tables("Idt_SaleCalc_YhDtl")

        If Chkzifan = True Then Ys_fpStr = "自翻/滚翻"

        ' Static counters keep their values between calls for the life of the process; each new
        ' row takes the next negative number, so rows from successive calls get distinct
        ' Sys_RecordNo values within each table.
        Static YinShuarecordNo As Integer = 0
        Static YinQianrecordNo As Integer = 0
        Static YinHourecordNo As Integer = 0
        Static yinFangAdd As Integer = 0

        ' With Chkzifan the colour count comes from twoMax(zhense, fanse) instead of the sum;
        ' without it, zhense 4 and fanse 1 give TmpTotal 5. TmpTotal is reused for pre-press kind
        ' 1, the run tiers and UnitPSbanShu.
        If Chkzifan = True Then
            TmpTotal = CInt(twoMax(zhense, fanse))
        Else
            TmpTotal = zhense + fanse
        End If
        ' A fixed part plus a percentage part, each rounded by CInt: YsFangFix 50, TmpTotal 4,
        ' zhuanse 1, YinZhangYinshu 3000 and YsFangPer 1 give 250 + 150 = 400. The percentage part
        ' uses the plain zhense + fanse sum even when Chkzifan is set.
        yinFei = CInt(YsPriceJiaoDanLst(yinjiIndex).YsFangFix * (TmpTotal + zhuanse)) + CInt(YinZhangYinshu * (zhense + fanse + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsFangPer / 100)

        '印前菲
        If YinQianPriceLst Is Nothing Then GoTo gotoyinshua
        ' Unselected items jump straight to Next and consume no record number.
        For i = 0 To UBound(YinQianPriceLst)
            If mYinQianSelItem(i) = False Then GoTo gotoYinQianNext
            Dim YinQianRow As DataRow
            YinQianRow = YinhouTable.NewRow
            YinQianrecordNo = YinQianrecordNo - 1

            Dim yinSum() As Double : Dim SinglePrice As Double
            ReDim yinSum(UBound(YinQianPriceLst))
            ' YqKind 0 charges per IniYeshu and picks its tier by IniVer; kind 1 charges
            ' YinZhangShu times the colour count and picks by YinZhangVer. Any other kind leaves
            ' yinSum(i) at 0 and UnitAmount unset, so only the minimum charge applies.
            Select Case YinQianPriceLst(i).YqKind
                Case 0
                    ' Tier bands: 1, 2 and 3 have their own columns, 4–5 share YqPrice4, 6–7 share
                    ' YqPrice6, 8–15 use YqPrice8, 16–31 YqPrice16 and 32 or more YqPrice32;
                    ' IniVer 10, for example, takes YqPrice8.
                    If IniVer = 1 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice1
                    ElseIf IniVer = 2 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice2
                    ElseIf IniVer = 3 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice3
                    ElseIf IniVer = 4 Or IniVer = 5 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice4
                    ElseIf IniVer = 6 Or IniVer = 7 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice6
                    ElseIf IniVer >= 8 And IniVer < 16 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice8
                    ElseIf IniVer >= 16 And IniVer < 32 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice16
                    ElseIf IniVer >= 32 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice32
                    End If
                    ' The count doubles only when both sides carry colours: IniYeshu 10 at
                    ' SinglePrice 5 gives 100 for two sides, 50 for one side, and 0 when neither
                    ' side has colours.
                    If zhense <> 0 And fanse <> 0 Then
                        yinSum(i) = 2 * IniYeshu * SinglePrice
                        YinQianRow.Item("UnitAmount") = 2 * IniYeshu
                    ElseIf (zhense = 0 And fanse <> 0) Or (zhense <> 0 And fanse = 0) Then
                        yinSum(i) = IniYeshu * SinglePrice
                        YinQianRow.Item("UnitAmount") = IniYeshu
                    ElseIf zhense = 0 And fanse = 0 Then
                        yinSum(i) = 0
                        YinQianRow.Item("UnitAmount") = 0
                    End If
                Case 1
                    If YinZhangVer = 1 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice1
                    ElseIf YinZhangVer = 2 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice2
                    ElseIf YinZhangVer = 3 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice3
                    ElseIf YinZhangVer = 4 Or YinZhangVer = 5 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice4
                    ElseIf YinZhangVer = 6 Or YinZhangVer = 7 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice6
                    ElseIf YinZhangVer >= 8 And YinZhangVer < 16 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice8
                    ElseIf YinZhangVer >= 16 And YinZhangVer < 32 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice16
                    ElseIf YinZhangVer >= 32 Then
                        SinglePrice = YinQianPriceLst(i).YqPrice32
                    End If
                    ' YinZhangShu 2, TmpTotal 4 and zhuanse 1 give an amount of 10 at SinglePrice.
                    yinSum(i) = YinZhangShu * (TmpTotal + zhuanse) * SinglePrice
                    YinQianRow.Item("UnitAmount") = YinZhangShu * (TmpTotal + zhuanse)
            End Select
            ' Minimum charge: a sum of 100 against YqZDSF 120 becomes 120. UnitPrice and
            ' UnitAmount are left as computed, so UnitSum can exceed their product.
            If yinSum(i) < YinQianPriceLst(i).YqZDSF Then yinSum(i) = YinQianPriceLst(i).YqZDSF


            YinQianRow.Item("Sys_RecordNo") = YinQianrecordNo
            YinQianRow.Item("SelfNumber") = selfNumStr
            YinQianRow.Item("UnitName") = UnitName
            YinQianRow.Item("UnitYZVersion") = YinZhangVer
            YinQianRow.Item("UnitItem") = YinQianPriceLst(i).YqName
            YinQianRow.Item("UnitBeizhu") = ""
            YinQianRow.Item("UnitPrice") = SinglePrice
            YinQianRow.Item("UnitMetering") = ""
            YinQianRow.Item("UnitSum") = yinSum(i)
            YinQianRow.Item("UnitZdsf") = YinQianPriceLst(i).YqZDSF
            YinhouTable.Rows.Add(YinQianRow)
gotoYinQianNext:
        Next

        '印刷菲
gotoyinshua:
        ' When chkyinshua is False no press or paper row is written, and the method goes straight
        ' to the post-press items.
        If chkyinshua = False Then GoTo gotoYinHou
        Dim YinShuaRow As DataRow
        Dim YsFei As Double, PaperSum As Double
        YinShuaRow = FeiDt.NewRow

        YinShuarecordNo = YinShuarecordNo - 1

        ' Keeps the last paper whose ZhiName matches; if none matches, ZhiLeiIndex stays 0 and the
        ' first paper's data is used.
        For i = 0 To UBound(ZhiAllPriceLst)
            If ZhiAllPriceLst(i).ZhiName = zhiName Then
                ZhiLeiIndex = i
            End If
        Next

        ' ZhiLei 1 and ZhiLei 3 fill the paper columns by different formulas; for any other value
        ' the paper columns stay unfilled, but the press row is still added.
        If ZhiLei = 1 Then
            If zLPaper = False Then
Ys_jisuan:
                ' The exponent binds first, so this is YinZhangShu × ZhiPriceZ × (YinZhangYinshu +
                ' yinFei) ÷ YinZhangVer × 2^ZhiSize: 2 × 0.5 × 3400 ÷ 2 × 2 = 3400.
                PaperSum = YinZhangShu * ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceZ * (YinZhangYinshu + yinFei) / YinZhangVer * 2 ^ ZhiAllPriceLst(ZhiLeiIndex).ZhiSize
                ' CInt rounds to the nearest whole number, with halves going to the even
                ' neighbour, so 3400.5 becomes 3400; the ZhiLei 3 sum below is not rounded.
                PaperSum = CInt(PaperSum)
                YinShuaRow.Item("UnitPaperPrice") = ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceZ
                YinShuaRow.Item("UnitPaperZL") = False
                YinShuaRow.Item("UnitPaperSum") = PaperSum
            Else
                ' With zLPaper the unit price is still recorded, but the paper sum is 0, so no
                ' paper cost is carried on this row.
                YinShuaRow.Item("UnitPaperPrice") = ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceZ
                YinShuaRow.Item("UnitPaperZL") = True
                YinShuaRow.Item("UnitPaperSum") = 0
            End If
            YinShuaRow.Item("Sys_RecordNo") = YinShuarecordNo
            YinShuaRow.Item("SelfNumber") = selfNumStr
            YinShuaRow.Item("UnitName") = UnitName
            YinShuaRow.Item("GoodsTopID") = "普通单张纸"
            YinShuaRow.Item("UnitIniSize") = ZhiAllPriceLst(ZhiLeiIndex).ZhiSize
            YinShuaRow.Item("UnitPaperSizeX") = ZhiAllPriceLst(ZhiLeiIndex).ZhiX
            YinShuaRow.Item("UnitPaperSizeY") = ZhiAllPriceLst(ZhiLeiIndex).ZhiY
            YinShuaRow.Item("UnitPaperWeight") = ZhiAllPriceLst(ZhiLeiIndex).ZhiWeight
            YinShuaRow.Item("UnitPaperPriceD") = ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceD
            YinShuaRow.Item("UnitVersion") = IniVer
            YinShuaRow.Item("UnitPshu") = IniYeshu
            YinShuaRow.Item("UnitYZVersion") = YinZhangVer
            YinShuaRow.Item("UnitPaperName") = ZhiAllPriceLst(ZhiLeiIndex).ZhiName
            YinShuaRow.Item("UnitPaperAmount") = YinZhangShu * YinZhangYinshu
            YinShuaRow.Item("UnitPaperFang") = YinZhangShu * yinFei
            YinShuaRow.Item("UnitPaperTotal") = YinZhangShu * (YinZhangYinshu + yinFei)
            ' Same quantity that PaperSum prices, scaled by 2^ZhiSize; the ZhiLei 3 branch has no
            ' such factor.
            YinShuaRow.Item("UnitPaperDaTotal") = YinZhangShu * (YinZhangYinshu + yinFei) / YinZhangVer * 2 ^ ZhiAllPriceLst(ZhiLeiIndex).ZhiSize

        ElseIf ZhiLei = 3 Then
            ' YinZhangMj 0.5, ZhiWeight 200 and ZhiPriceD 6000 give 0.5 × 200 × 6000 ÷ 1,000,000 =
            ' 0.6.
            TmpPrice = YinZhangMj * ZhiAllPriceLst(ZhiLeiIndex).ZhiWeight * ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceD / 1000000 '一卷纸的价格

            If zLPaper = False Then
                ' Unlike ZhiLei 1, there is no division by YinZhangVer and no rounding here: 2 ×
                ' 0.6 × 3400 = 4080.
                PaperSum = YinZhangShu * TmpPrice * (YinZhangYinshu + yinFei)
                YinShuaRow.Item("UnitPaperPrice") = TmpPrice
                YinShuaRow.Item("UnitPaperZL") = False
                YinShuaRow.Item("UnitPaperSum") = PaperSum
            Else
                YinShuaRow.Item("UnitPaperPrice") = TmpPrice
                YinShuaRow.Item("UnitPaperZL") = True
                YinShuaRow.Item("UnitPaperSum") = 0
            End If
            YinShuaRow.Item("Sys_RecordNo") = YinShuarecordNo
            YinShuaRow.Item("SelfNumber") = selfNumStr
            YinShuaRow.Item("UnitName") = UnitName
            YinShuaRow.Item("GoodsTopID") = "特种卷筒纸"
            YinShuaRow.Item("UnitIniSize") = ZhiAllPriceLst(ZhiLeiIndex).ZhiSize
            YinShuaRow.Item("UnitPaperSizeX") = ZhiAllPriceLst(ZhiLeiIndex).ZhiX
            ' The second dimension is derived from YinZhangMj and ZhiX: 0.5 and 1000 give 500.
            YinShuaRow.Item("UnitPaperSizeY") = 1000000 * YinZhangMj / ZhiAllPriceLst(ZhiLeiIndex).ZhiX
            YinShuaRow.Item("UnitPaperWeight") = ZhiAllPriceLst(ZhiLeiIndex).ZhiWeight
            YinShuaRow.Item("UnitPaperPriceD") = ZhiAllPriceLst(ZhiLeiIndex).ZhiPriceD
            ' / on two Integers yields a Double, so IniVer 8 over YinZhangVer 2 records 4, while
            ' the ZhiLei 1 branch stores IniVer unchanged.
            YinShuaRow.Item("UnitVersion") = IniVer / YinZhangVer
            YinShuaRow.Item("UnitPshu") = IniYeshu
            YinShuaRow.Item("UnitYZVersion") = YinZhangVer
            YinShuaRow.Item("UnitPaperName") = ZhiAllPriceLst(ZhiLeiIndex).ZhiName
            YinShuaRow.Item("UnitPaperAmount") = YinZhangShu * YinZhangYinshu
            YinShuaRow.Item("UnitPaperFang") = YinZhangShu * yinFei
            YinShuaRow.Item("UnitPaperTotal") = YinZhangShu * (YinZhangYinshu + yinFei)
            YinShuaRow.Item("UnitPaperDaTotal") = YinZhangShu * (YinZhangYinshu + yinFei) / YinZhangVer
        End If

        Dim paperVer As Integer
        Dim paperShu As Integer

Ys_chhixhuisd:
        ' Chkzifan decides which count doubles. With SelfCountMethod, paperVer doubles and
        ' paperShu stays TmpTotal; otherwise paperShu doubles instead. Without Chkzifan neither
        ' doubles.
        If Chkzifan = True Then
            If SelfCountMethod = True Then
                paperVer = 2 * YinZhangYinshu : paperShu = TmpTotal
            Else : paperVer = YinZhangYinshu : paperShu = 2 * TmpTotal
            End If
        Else : paperVer = YinZhangYinshu : paperShu = TmpTotal
        End If

        ' The tiers are tested in order against 1000 × YsBase1 to YsBase5, so the first bound that
        ' paperVer does not exceed wins, and the thresholds must ascend for every tier to be
        ' reachable.
        If paperVer <= 1000 * YsPriceJiaoDanLst(yinjiIndex).YsBase1 Then
            ' The tier fee is scaled by YinZhangShu and by colours plus zhuanse, then divided by
            ' 4: YinZhangShu 1, paperShu 4, zhuanse 0 and YsBaseFei1 200 give 200.
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei1 / 4
            ' ysPriceAddPer / 100 is floating division, so 10 raises 200 to 220, and 0 leaves the
            ' fee unchanged.
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            ' UnitYSZdsf is the fee per YinZhangShu, halved again when both sides carry colours
            ' without Chkzifan; this matches UnitPSTaoShu counting YinZhangShu twice in that case.
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)

        ElseIf paperVer <= 1000 * YsPriceJiaoDanLst(yinjiIndex).YsBase2 Then
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei2 / 4
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)

        ElseIf paperVer <= 1000 * YsPriceJiaoDanLst(yinjiIndex).YsBase3 Then
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei3 / 4
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)

        ElseIf paperVer <= 1000 * YsPriceJiaoDanLst(yinjiIndex).YsBase4 Then
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei4 / 4
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)

        ElseIf paperVer <= 1000 * YsPriceJiaoDanLst(yinjiIndex).YsBase5 Then
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei5 / 4
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)
        ElseIf paperVer < 1000 * YsPriceJiaoDanLst(yinjiIndex).YsDpS Then
            YsFei = YinZhangShu * (paperShu + zhuanse) * YsPriceJiaoDanLst(yinjiIndex).YsBaseFei5 / 4
            ' CInt(1000 × Abs(Int(-paperVer / 1000))) / 1000 rounds paperVer up to whole
            ' thousands: 7200 gives Int(-7.2) = -8, so 8. With YsBase5 at 5, the surcharge is 3 ×
            ' YsPrice × colours × YinZhangShu, without the divide by 4 used on the tier fee.
            YsFei = YsFei + YinZhangShu * (CInt(1000 * Abs(Int(-paperVer / 1000))) / 1000 - YsPriceJiaoDanLst(yinjiIndex).YsBase5) * YsPriceJiaoDanLst(yinjiIndex).YsPrice * (paperShu + zhuanse)
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)
        Else
            ' At or above 1000 × YsDpS the tier fee is dropped, and every started thousand,
            ' rounded up the same way, is charged at YsPrice.
            YsFei = YinZhangShu * (CInt(1000 * Abs(Int(-paperVer / 1000))) / 1000) * YsPriceJiaoDanLst(yinjiIndex).YsPrice * (paperShu + zhuanse)
            YsFei = YsFei * (1 + ysPriceAddPer / 100)
            If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
                YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu
            Else : YinShuaRow.Item("UnitYSZdsf") = YsFei / YinZhangShu / 2
            End If
            YinShuaRow.Item("UnitPSbanShu") = YinZhangShu * (TmpTotal + zhuanse)
        End If

        YinShuaRow.Item("Sys_RecordNo") = YinShuarecordNo
        YinShuaRow.Item("SelfNumber") = selfNumStr
        YinShuaRow.Item("UnitName") = UnitName
        YinShuaRow.Item("UnitYZVersion") = YinZhangVer
        YinShuaRow.Item("UnitYinshu") = YinZhangYinshu
        ' Stored as text such as 4+1, which keeps both sides separate even when Chkzifan merged
        ' them for pricing.
        YinShuaRow.Item("UnitYinSe") = CStr(zhense) & "+" & CStr(fanse)
        YinShuaRow.Item("UnitZhuanSe") = zhuanse
        YinShuaRow.Item("UnitYsFangshi") = Ys_fpStr
        YinShuaRow.Item("UnitBeizhu") = ""

        YinShuaRow.Item("UnitSum") = YsFei
        YinShuaRow.Item("UnitMetering") = ""
        If Chkzifan = True Or zhense = 0 Or fanse = 0 Then
            YinShuaRow.Item("UnitPSTaoShu") = YinZhangShu
        Else : YinShuaRow.Item("UnitPSTaoShu") = YinZhangShu * 2
        End If

        FeiDt.Rows.Add(YinShuaRow)

gotoYinHou:
        ' Post-press items are priced whether or not chkyinshua is set, since the press block only
        ' jumps here.
        If YinHouPriceLst Is Nothing Then Exit Sub
        ' As with the pre-press rows, mYinHouSelectItem is read by the same index, and unselected
        ' items consume no record number.
        For i = 0 To UBound(YinHouPriceLst)
            If mYinHouSelectItem(i) = False Then GoTo gotoYinHouNext
            Dim YinQianRow As DataRow
            YinQianRow = YinZhangYinFodt.NewRow
            YinHourecordNo = YinHourecordNo - 1

            Dim yinSum() As Double
            ReDim yinSum(UBound(YinHouPriceLst))
            ' YinHouKind 0 charges a flat tier price, 1 a price per thousand of YinZhangShu ×
            ' YinZhangYinshu, 2 that count times YinZhangMj, and 3 YinZhangYinshu scaled by IniVer
            ' over YinZhangVer. Kinds 0–2 take their tier from YinZhangVer and kind 3 from IniVer,
            ' using the same bands as pre-press; any other kind leaves the sum at 0.
            Select Case YinHouPriceLst(i).YinHouKind
                Case 0
                    If YinZhangVer = 1 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice1
                    ElseIf YinZhangVer = 2 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice2
                    ElseIf YinZhangVer = 3 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice3
                    ElseIf YinZhangVer = 4 Or YinZhangVer = 5 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice4
                    ElseIf YinZhangVer = 6 Or YinZhangVer = 7 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice6
                    ElseIf YinZhangVer >= 8 And YinZhangVer < 16 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice8
                    ElseIf YinZhangVer >= 16 And YinZhangVer < 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice16
                    ElseIf YinZhangVer >= 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice32
                    End If
                    ' The tier price is the whole sum, and UnitAmount is fixed at 1.
                    yinSum(i) = TmpSinglePrice
                    YinQianRow.Item("UnitAmount") = 1
                    YinQianRow.Item("UnitPrice") = TmpSinglePrice
                    YinQianRow.Item("UnitMetering") = "块（个）"
                    YinQianRow.Item("UnitYZVersion") = YinZhangVer
                Case 1
                    If YinZhangVer = 1 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice1
                    ElseIf YinZhangVer = 2 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice2
                    ElseIf YinZhangVer = 3 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice3
                    ElseIf YinZhangVer = 4 Or YinZhangVer = 5 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice4
                    ElseIf YinZhangVer = 6 Or YinZhangVer = 7 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice6
                    ElseIf YinZhangVer >= 8 And YinZhangVer < 16 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice8
                    ElseIf YinZhangVer >= 16 And YinZhangVer < 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice16
                    ElseIf YinZhangVer >= 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice32
                    End If
                    ' YinZhangShu 2, YinZhangYinshu 3000 and a tier price of 40 give 6000 × 40 ÷
                    ' 1000 = 240; UnitPrice stores 0.04, the price for a single unit.
                    yinSum(i) = YinZhangShu * YinZhangYinshu * TmpSinglePrice / 1000
                    YinQianRow.Item("UnitAmount") = YinZhangShu * YinZhangYinshu
                    YinQianRow.Item("UnitPrice") = TmpSinglePrice / 1000
                    YinQianRow.Item("UnitMetering") = "张"
                    YinQianRow.Item("UnitYZVersion") = YinZhangVer
                Case 2
                    If YinZhangVer = 1 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice1
                    ElseIf YinZhangVer = 2 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice2
                    ElseIf YinZhangVer = 3 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice3
                    ElseIf YinZhangVer = 4 Or YinZhangVer = 5 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice4
                    ElseIf YinZhangVer = 6 Or YinZhangVer = 7 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice6
                    ElseIf YinZhangVer >= 8 And YinZhangVer < 16 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice8
                    ElseIf YinZhangVer >= 16 And YinZhangVer < 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice16
                    ElseIf YinZhangVer >= 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice32
                    End If
                    ' UnitPrice includes YinZhangMj, so UnitAmount × UnitPrice equals the sum
                    ' before the minimum is applied.
                    yinSum(i) = YinZhangShu * YinZhangYinshu * YinZhangMj * TmpSinglePrice
                    YinQianRow.Item("UnitAmount") = YinZhangShu * YinZhangYinshu
                    YinQianRow.Item("UnitPrice") = TmpSinglePrice * YinZhangMj
                    YinQianRow.Item("UnitMetering") = "张"
                    YinQianRow.Item("UnitYZVersion") = YinZhangVer
                Case 3
                    If IniVer = 1 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice1
                    ElseIf IniVer = 2 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice2
                    ElseIf IniVer = 3 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice3
                    ElseIf IniVer = 4 Or IniVer = 5 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice4
                    ElseIf IniVer = 6 Or IniVer = 7 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice6
                    ElseIf IniVer >= 8 And IniVer < 16 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice8
                    ElseIf IniVer >= 16 And IniVer < 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice16
                    ElseIf IniVer >= 32 Then
                        TmpSinglePrice = YinHouPriceLst(i).YinHouPrice32
                    End If
                    ' Floating division: YinZhangYinshu 3000, IniVer 8, YinZhangVer 2 and price
                    ' 0.01 give 3000 × 4 × 0.01 = 120.
                    yinSum(i) = YinZhangYinshu * (IniVer / YinZhangVer) * TmpSinglePrice
                    YinQianRow.Item("UnitAmount") = YinZhangYinshu * (IniVer / YinZhangVer)
                    YinQianRow.Item("UnitPrice") = TmpSinglePrice
                    YinQianRow.Item("UnitMetering") = "只（个）"
                    YinQianRow.Item("UnitYZVersion") = YinZhangVer
            End Select

            ' Same minimum-charge rule as pre-press; the minimum is also stored in UnitZdsf.
            If yinSum(i) < YinHouPriceLst(i).YinHouZDSF Then yinSum(i) = YinHouPriceLst(i).YinHouZDSF

            YinQianRow.Item("Sys_RecordNo") = YinHourecordNo
            YinQianRow.Item("SelfNumber") = selfNumStr
            YinQianRow.Item("UnitName") = UnitName
            YinQianRow.Item("UnitItem") = YinHouPriceLst(i).YinHouName
            YinQianRow.Item("UnitBeizhu") = ""
            YinQianRow.Item("UnitSum") = yinSum(i)
            YinQianRow.Item("UnitZdsf") = YinHouPriceLst(i).YinHouZDSF
            YinZhangYinFodt.Rows.Add(YinQianRow)
gotoYinHouNext:
        Next
    End Sub


    ''' <summary>
    ''' Adds at most one binding row to Idt_SaleCalc_YhDtl for shuliang books of yesu pages, priced
    ''' from the list that GetProZhuangDingPrice loads for kindStr. Nothing is added unless
    ''' Chkzhuangding is 1, the list loads, and zhuanglei is a valid index into it.
    ''' </summary>
    Public Sub GetZhuangDingFeiAll(ByRef RstDs As DataSet, ByVal selfNumStr As String, ByVal Chkzhuangding As Integer, _
                                  ByVal shuliang As Integer, ByVal kai As Integer, ByVal yesu As Integer, ByVal zhuanglei As Integer, ByVal kindStr As String)
        Dim i As Integer
        Dim tmpPrice As Double
        Dim CutPrice() As MdlStruDef.LstProZhuangDingPrice
        ' The list is loaded even when Chkzhuangding is not 1, and in that case it goes unused.
        GetProZhuangDingPrice(CutPrice, kindStr)
        If Chkzhuangding = 1 Then
            If CutPrice Is Nothing Then Exit Sub
            Dim bookCount As Integer = shuliang
            Dim Index As Integer
            ' The loop acts only when Index equals zhuanglei, so it addresses CutPrice(zhuanglei)
            ' directly; an out-of-range zhuanglei adds nothing.
            For Index = 0 To UBound(CutPrice)
                If zhuanglei = Index Then

                    Dim ZdFeidt As DataTable
                    Dim ZdFeirow As DataRow
                    ZdFeidt = RstDs.Tables("Idt_SaleCalc_YhDtl")
                    ZdFeirow = ZdFeidt.NewRow
                    ' The price per book is ZDPriceFix plus yesu times the kai tier price, using
                    ' the usual bands: shuliang 500, ZDPriceFix 0.5, yesu 100 and ZDPrice4 0.01 at
                    ' kai 4 give 1.5 per book and 750 in all. A kai below 1 matches no band, which
                    ' leaves tmpPrice at 0 and UnitPrice unset.
                    If kai = 1 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice1)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice1
                    ElseIf kai = 2 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice2)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice2
                    ElseIf kai = 3 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice3)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice3
                    ElseIf kai = 4 Or kai = 5 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice4)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice4

                    ElseIf kai = 6 Or kai = 7 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice6)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice6
                    ElseIf kai >= 8 And kai < 16 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice8)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice8

                    ElseIf kai >= 16 And kai < 32 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice16)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice16
                    ElseIf kai >= 32 Then
                        tmpPrice = bookCount * (CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice32)
                        ZdFeirow.Item("UnitPrice") = CutPrice(Index).ZDPriceFix + yesu * CutPrice(Index).ZDPrice32
                    End If
                    ' The minimum applies to the whole order total, not to each book.
                    If tmpPrice < CutPrice(Index).ZDZDSF Then tmpPrice = CutPrice(Index).ZDZDSF
                    ' Every binding row carries the fixed Sys_RecordNo -10000 instead of a
                    ' counter, so repeated calls add rows that share that number.
                    ZdFeirow.Item("Sys_RecordNo") = -10000
                    ZdFeirow.Item("SelfNumber") = selfNumStr
                    ZdFeirow.Item("UnitName") = "装订"
                    ZdFeirow.Item("UnitYZVersion") = kai
                    ZdFeirow.Item("UnitItem") = CutPrice(Index).ZDName
                    ZdFeirow.Item("UnitBeizhu") = "页数：[" & CStr(yesu) & "页]"
                    ZdFeirow.Item("UnitAmount") = bookCount
                    ZdFeirow.Item("UnitMetering") = "元/本"
                    ZdFeirow.Item("UnitSum") = tmpPrice
                    ZdFeirow.Item("UnitZdsf") = CutPrice(Index).ZDZDSF
                    ZdFeidt.Rows.Add(ZdFeirow)
                End If
            Next
        End If
    End Sub

End Module
