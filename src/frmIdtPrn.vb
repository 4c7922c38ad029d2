''' <summary>
''' Prints a quote or a contract for one product row of a shared sales-calculation DataSet. The
''' caller must set cuseDs and cuseIndex before the form loads. Load binds the five detail tables,
''' fills the option lists and defaults, and builds a requirements memo through rGetMemo1. The radio
''' buttons switch the title and date caption. btnPrint packs the form values and row fields into a
''' fixed 33-slot string array and hands it to the quote or contract printer, with the two chosen
''' font sizes.
''' </summary>
Public Class frmIdtPrn
    Public cuseDs As DataSet
    Public cuseIndex As Integer
    Private calcIdtPubDt, calcIdtPaperDt, calcIdtYqDt, calcIdtYhDt, calcIdtOtherDt As DataTable
    Private Sub frmIdtPrn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tables are bound before any other step because rGetMemo1 and the three text boxes
        ' below read them; if a named table is absent the field stays Nothing and later access
        ' fails.
        calcIdtPubDt = cuseDs.Tables("Idt_SaleCalc")
        calcIdtPaperDt = cuseDs.Tables("Idt_SaleCalc_PaperDtl")
        calcIdtYqDt = cuseDs.Tables("Idt_SaleCalc_YqDtl")
        calcIdtYhDt = cuseDs.Tables("Idt_SaleCalc_YhDtl")
        calcIdtOtherDt = cuseDs.Tables("Idt_SaleCalc_OtherDtl")
        AddHandler txtShuliang.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtDanjia.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtZongjia.Validating, AddressOf ComOrTxt_Validating
        Dim ssql As String = ""
        ssql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='报价条件'"
        FillCombox(True, comRefCdt, ssql)
        ssql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='工单联'"
        FillCombox(True, comGdlian, ssql)
        ' The delivery date defaults to one week after today, e.g. today plus 7 days.
        DTPFrom.Value = Today
        DTPTo.Value = Today.AddDays(7)
        ' Both combo boxes must already hold at least five and three items, or setting these
        ' indexes throws.
        ComBzihao.SelectedIndex = 4
        ComZzihao.SelectedIndex = 2
        ' Checking RdbBj raises RdbBj_CheckedChanged, which sets the default title and date
        ' caption before the form is shown.
        RdbBj.Checked = True
        Chktushi.Checked = True
        txtShuliang.Text = calcIdtPubDt.Rows(cuseIndex).Item("GoodsAmount")
        txtDanjia.Text = calcIdtPubDt.Rows(cuseIndex).Item("GoodsPrice")
        txtZongjia.Text = calcIdtPubDt.Rows(cuseIndex).Item("GoodsSum")
        ' The memo is built once, at load; later edits to the detail tables do not refresh it.
        txtYaoqiu.Text = rGetMemo1()
    End Sub

    Private Sub comRefCdt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comRefCdt.SelectedIndexChanged
        ' Each new selection is appended as its own line, so picking three conditions stacks three
        ' lines.
        txtCondition.Text = txtCondition.Text & Me.comRefCdt.Text & ControlChars.CrLf
        If txtCondition.Text.Length > txtCondition.MaxLength Then
            ' Text past MaxLength is cut off, so with MaxLength 10 an 8-character text plus a
            ' 4-character item plus CrLf keeps only the first 10 characters.
            txtCondition.Text = txtCondition.Text.Substring(0, txtCondition.MaxLength)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, and only the checked one's branch runs. Unchecking
    ''' one button raises the event too, but that branch just sets the same values again.
    ''' </summary>
    Private Sub RdbBj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbBj.CheckedChanged, RdbHt.CheckedChanged
        If RdbBj.Checked Then
            Lblsm.Text = "说明：报价单打印当前产品，您可修改产品信息"
            GroupBox5.Enabled = False
            Panel1.Enabled = True
            txtBiaoti.Text = pDanweiName & "报价单"
            LblFrom.Text = "报价日期"
            GroupBox3.Enabled = True
        ElseIf RdbHt.Checked Then
            Lblsm.Text = "说明：合同打印当前产品，您可修改产品信息"
            GroupBox5.Enabled = False
            Panel1.Enabled = True
            txtBiaoti.Text = pDanweiName
            LblFrom.Text = "签定日期"
            GroupBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A unit's header is emitted only when UnitName differs from the previous row's. Rows for one
    ''' unit must therefore be adjacent, or the unit gets a second line.
    ''' </summary>
    Private Function rGetMemo1() As String
        Dim i, j As Integer
        rGetMemo1 = ""
        Dim sUnitName As String = ""
        For i = 0 To calcIdtPaperDt.Rows.Count - 1
            If sUnitName <> CStr(calcIdtPaperDt.Rows(i).Item("UnitName")) Then
                sUnitName = calcIdtPaperDt.Rows(i).Item("UnitName")
                Dim dUnitPshu As String
                ' Page counts are summed over every row of the unit, not just this one. The quote
                ' is doubled so that a name containing an apostrophe does not break the filter. If
                ' no value can be summed, Compute returns DBNull, and MayBeNullToString handles
                ' that case.
                dUnitPshu = MayBeNullToString(calcIdtPaperDt.Compute("sum(UnitPshu)", "UnitName='" & sUnitName.Replace("'", "''") & "'"))
                rGetMemo1 += CStr(calcIdtPaperDt.Rows(i).Item("UnitName")) & " " & dUnitPshu & "页，用" & CStr(calcIdtPaperDt.Rows(i).Item("UnitPaperName")) & "。"
                Dim Exstr As String = ""
                Dim Ifchu As Boolean
                ' The first matching item is remembered in Exstr and appended. Later matches are
                ' appended until that first item appears again, then the loop stops. With items A,
                ' B, A, B for one unit, only "A B " is written.
                For j = 0 To calcIdtYqDt.Rows.Count - 1
                    If CStr(calcIdtYqDt.Rows(j).Item("UnitName")) = sUnitName Then
                        If Exstr = "" Then
                            Exstr = calcIdtYqDt.Rows(j).Item("UnitItem")
                            Ifchu = True
                        End If
                        If Ifchu Then
                            rGetMemo1 += CStr(calcIdtYqDt.Rows(j).Item("UnitItem")) & " "
                            Ifchu = False
                        Else
                            If Exstr = CStr(calcIdtYqDt.Rows(j).Item("UnitItem")) Then
                                Exit For
                            Else
                                rGetMemo1 += CStr(calcIdtYqDt.Rows(j).Item("UnitItem")) & " "
                            End If
                        End If
                    End If
                Next
                Exstr = ""
                Ifchu = False
                ' The same first-item cutoff is applied to the second detail table, after
                ' resetting the marker so the first loop's state does not carry over.
                For j = 0 To calcIdtYhDt.Rows.Count - 1
                    If CStr(calcIdtYhDt.Rows(j).Item("UnitName")) = sUnitName Then
                        If Exstr = "" Then
                            Exstr = calcIdtYhDt.Rows(j).Item("UnitItem")
                            Ifchu = True
                        End If
                        If Ifchu Then
                            rGetMemo1 += CStr(calcIdtYhDt.Rows(j).Item("UnitItem")) & " "
                            Ifchu = False
                        Else
                            If Exstr = CStr(calcIdtYhDt.Rows(j).Item("UnitItem")) Then
                                Exit For
                            Else
                                rGetMemo1 += CStr(calcIdtYhDt.Rows(j).Item("UnitItem")) & " "
                            End If
                        End If
                    End If
                Next
                rGetMemo1 += ControlChars.CrLf
            End If
        Next
        Dim RowsArr() As DataRow
        ' The binding row belongs to no paper unit: GetZhuangDingFeiAll names it 装订. Only the
        ' first one is printed, as the binding method.
        RowsArr = calcIdtYhDt.Select("UnitName='装订'")
        ' Select returns an empty array rather than Nothing when nothing matches, so UBound of -1
        ' is the usual no-binding case.
        If RowsArr Is Nothing OrElse UBound(RowsArr) = -1 Then
        Else
            rGetMemo1 += "装订方式：" & CStr(RowsArr(0).Item("UnitItem"))
        End If
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The array has 33 slots, indexes 0 to 32, and each value is placed by index. Unused slots
        ' get empty strings.
        Dim qra(32) As String
        qra(0) = txtBiaoti.Text
        qra(1) = calcIdtPubDt.Rows(cuseIndex).Item("SelfNumber")
        qra(2) = FormatDateTime(DTPFrom.Value, DateFormat.LongDate)
        qra(3) = CStr(calcIdtPubDt.Rows(cuseIndex).Item("ClientName"))
        qra(4) = CStr(calcIdtPubDt.Rows(cuseIndex).Item("GoodsName"))
        qra(5) = MayBeNullToString(calcIdtPubDt.Rows(cuseIndex).Item("GoodsVersion"))
        qra(6) = MayBeNullToString(calcIdtPubDt.Rows(cuseIndex).Item("GoodsCountry"))
        ' These formats convert the box text as numbers, so non-numeric text raises an error here.
        ' The price keeps 4 decimals and the total 2, e.g. 12.5 becomes 12.5000 with the culture's
        ' currency symbol.
        qra(7) = FormatNumber(txtShuliang.Text, 0, TriState.True)
        qra(8) = FormatCurrency(txtDanjia.Text, 4, TriState.True)
        qra(9) = FormatCurrency(txtZongjia.Text, 2, TriState.True)
        qra(10) = txtYaoqiu.Text
        qra(11) = MayBeNullToString(calcIdtPubDt.Rows(cuseIndex).Item("TicketMethod"))
        qra(12) = MayBeNullToString(calcIdtPubDt.Rows(cuseIndex).Item("GoodsPakMethod"))
        qra(13) = MayBeNullToString(calcIdtPubDt.Rows(cuseIndex).Item("GoodsTransMethod"))
        If chkDyTo.Checked Then
            ' With the box checked, the slot is left empty so that no delivery date prints.
            qra(14) = "" '不打印交货日期
        Else
            qra(14) = FormatDateTime(DTPTo.Value, DateFormat.LongDate)
        End If

        qra(15) = calcIdtPubDt.Rows(cuseIndex).Item("SalesPerson")
        qra(16) = txtCondition.Text
        qra(17) = ""
        qra(18) = ""
        qra(19) = ""
        qra(20) = ""
        qra(21) = ""
        ' A -1 digit count uses the culture's default number of currency decimals.
        qra(22) = FormatCurrency(0, -1)
        qra(23) = ""
        qra(24) = comGdlian.Text
        qra(25) = ""
        qra(26) = ""
        qra(27) = ""
        qra(28) = ""
        qra(29) = ""
        qra(30) = ""
        qra(31) = ""
        qra(32) = ""
        ' A print object is created only when a radio button is checked; otherwise nothing is
        ' printed.
        If RdbBj.Checked Then
            Dim bjprn As New PrnBJTable
            bjprn.PrnResult(qra, ComBzihao.Text, ComZzihao.Text)
        ElseIf RdbHt.Checked Then
            Dim htprn As New PrnHTTable
            htprn.PrnResult(qra, ComBzihao.Text, ComZzihao.Text)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
