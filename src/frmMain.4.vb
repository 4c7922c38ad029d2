' Click handlers for the main form's navigation links: each checks permission codes for
' CurrentUserName through havePermit, then opens a report, entry, query, modify or scheduling form
' set up with the table or structure name it should work on. A gated handler runs in a fixed
' order: look up the code or codes, show an exclamation box and exit on denial, switch the main
' form to WaitCursor, build a new child form, assign its settings, show it, and restore the
' default cursor. Settings go in before Show or ShowDialog because the child's Load event is
' raised inside those calls. Many links share one permission code, and some handlers serve two
' link controls, so changing a code or a Handles list changes access for every link bound to it.
' Handlers that read two or three codes either admit a user holding any one of them and pass each
' flag on to the child, or read a second code that only sets a flag and plays no part in the gate.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub LnkLbl6_a1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Bound to both LnkLbl6_a2 and LinkLc16, so either link runs the same P87 gate and opens the
    ''' same report; removing one control from the Handles list leaves the other link working
    ''' unchanged.
    ''' </summary>
    Private Sub LnkLbl6_a2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a2.Click, LinkLc16.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P87", CurrentUserName)
        ' A False result exits before the cursor is touched, so a refused click leaves the main
        ' form exactly as it was and needs no cursor restore.
        If Not WithPermit Then
            ' The message says, in Chinese, that the user lacks permission for this operation,
            ' with a notice title; the same literal is repeated in every gated handler in this
            ' file, so rewording it means editing each copy.
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        ' This sets the Cursor property of the main form only; with Show the child opens modeless
        ' and the call returns at once, so the busy cursor covers just construction and the
        ' child's Load.
        Cursor = Cursors.WaitCursor

        ' A new instance is created on every click, so clicking the link repeatedly opens separate
        ' report windows instead of bringing back an existing one.
        Dim frmRptDtlId As New frmRptDtl
        ' Assigned before Show because Load fires inside Show; a value set after Show would arrive
        ' too late for anything the form reads while loading.
        frmRptDtlId.rptStruTblName = "Stru_RptDtl_SaleIndent"
        frmRptDtlId.Show()
        ' This reset is reached only when construction and Show return normally; an exception from
        ' either skips it and leaves the main form showing WaitCursor.
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl6_a3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a3.Click
        Dim WithPermit As Boolean
        ' P88 gates the a3, a5, a6, a7, a8, a10 and a11 links alike, so granting or removing that
        ' one code changes access to all of these sales reports together.
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' Here only rptStruTblName is assigned; tableNameStr, tableDtlName, tableQueryFieldName
        ' and isDetailRpt keep whatever values frmRptMonth starts with, unlike the a5, a6 and a7
        ' handlers that open the same form with the same structure table.
        Dim frmRptId As New frmRptMonth
        frmRptId.rptStruTblName = "Stru_RptCom_Month"
        frmRptId.Show()
        Cursor = Cursors.Default
    End Sub
    Private Sub LnkLbl6_a5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a5.Click

        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' The a5, a6 and a7 handlers differ only in the detail table and query field: a5 uses
        ' Idt_SaleIndent_YqDtl with UnitItem, a6 Idt_SaleIndent_PaperDtl with UnitJiTai, a7
        ' Idt_SaleIndent_YhDtl with UnitItem.
        Dim frmRptId As New frmRptMonth
        frmRptId.rptStruTblName = "Stru_RptCom_Month"
        frmRptId.tableNameStr = "Idt_SaleIndent"
        frmRptId.tableDtlName = "Idt_SaleIndent_YqDtl"
        frmRptId.tableQueryFieldName = "UnitItem"
        ' isDetailRpt is switched on together with the header table, detail table and query field,
        ' so the month form always receives all four settings as one matching set in these
        ' handlers.
        frmRptId.isDetailRpt = True
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl6_a6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a6.Click

        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmRptMonth
        frmRptId.rptStruTblName = "Stru_RptCom_Month"
        frmRptId.tableNameStr = "Idt_SaleIndent"
        ' Same as the a5 handler apart from this detail table and the query field, which here is
        ' UnitJiTai instead of UnitItem.
        frmRptId.tableDtlName = "Idt_SaleIndent_PaperDtl"
        frmRptId.tableQueryFieldName = "UnitJiTai"
        frmRptId.isDetailRpt = True
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl6_a7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a7.Click

        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmRptMonth
        frmRptId.rptStruTblName = "Stru_RptCom_Month"
        frmRptId.tableNameStr = "Idt_SaleIndent"
        ' Only the detail table differs from the a5 handler; the query field goes back to
        ' UnitItem.
        frmRptId.tableDtlName = "Idt_SaleIndent_YhDtl"
        frmRptId.tableQueryFieldName = "UnitItem"
        frmRptId.isDetailRpt = True
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl6_a8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a8.Click

        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' frmReport is also opened by LnkLbl4_b6, LnkLbl5_b1 and LnkLbl8_b1; in this file what
        ' tells these instances apart is rptStruTblName, plus isGoodRelReport in LnkLbl5_b1.
        Dim frmRptId As New frmReport
        frmRptId.rptStruTblName = "Stru_Rpt_Saleidt_Client"
        frmRptId.Show()
        Cursor = Cursors.Default


    End Sub

    Private Sub LnkLbl6_a10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a10.Click

        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' A separate form type is used for this report, given its own structure table and opened
        ' modeless like the other reports.
        Dim frmRptId As New frmRptSaleCost
        frmRptId.rptStruTblName = "Stru_RptDtl_SaleCost"
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl6_a11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_a11.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P88", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' No settings are assigned, so this handler only gates access and opens the form.
        Dim frmIdtId As New frmCheckCashKc
        frmIdtId.Show()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Bound to both LnkLbl4_1 and LinkLc8, so both links share the P51 gate and the P33 flag.
    ''' </summary>
    Private Sub LnkLbl4_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_1.Click, LinkLc8.Click
        Dim WithPermit As Boolean
        Dim WithPermit2 As Boolean
        WithPermit = havePermit("P51", CurrentUserName)
        ' P33 is read before the gate but plays no part in it: a user with P51 but not P33 still
        ' gets the form with lookSPermit False, while a user with P33 but not P51 is refused.
        WithPermit2 = havePermit("P33", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINproId As New frmTypeINPro

        frmTypeINproId.tableIdtName = "Idt_SaleIndent"
        frmTypeINproId.lookSPermit = WithPermit2

        ' ShowDialog blocks until the entry form closes, so the main form's Cursor property stays
        ' WaitCursor for as long as the dialog is open and is reset only after it is dismissed.
        frmTypeINproId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_2.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P515", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' The variable name matches the one in the entry handler, but the instance is a
        ' frmDayWage, opened modally with no settings.
        Dim frmTypeINproId As New frmDayWage
        frmTypeINproId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_5.Click
        Dim WithPermit As Boolean
        ' LnkLbl4_5 and LnkLbl4_3 both require P514 and open frmPaiBan; the only difference is
        ' DtlIdtName, Idt_SaleIndent_PaperDtl here and Idt_SaleIndent_YhDtl in the other.
        WithPermit = havePermit("P514", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmIdlId As New frmPaiBan

        frmIdlId.DtlIdtName = "Idt_SaleIndent_PaperDtl"

        frmIdlId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P514", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmIdlId As New frmPaiBan

        frmIdlId.DtlIdtName = "Idt_SaleIndent_YhDtl"

        frmIdlId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_4.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P511", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINproId As New frmTypeINx


        ' frmTypeINx is the same form opened by the stock and outsourcing entry links further
        ' down; tableIdtName is the only setting that separates those instances.
        frmTypeINproId.tableIdtName = "Idt_PdtQuality"

        frmTypeINproId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_6.Click
        ' Unlike the other handlers, this one has no havePermit gate and no cursor change, so any
        ' user who can reach the link opens the query window, modeless.
        Dim frmBao2 As New frmQueryJitaiTime
        frmBao2.Show()
    End Sub

    Private Sub LnkLbl4_queJd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_queJd.Click
        Dim WithPermit As Boolean
        ' P610 also counts as one of the two accepted codes in the next handler, so holding it
        ' opens both progress forms.
        WithPermit = havePermit("P610", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmGdJdqueId As New frmGdJdque

        frmGdJdqueId.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_queJd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_queJd2.Click
        Dim WithPermit As Boolean
        Dim WithPermit2 As Boolean
        WithPermit = havePermit("P610", CurrentUserName)
        WithPermit2 = havePermit("P92", CurrentUserName)

        ' The user is refused only when both codes are missing. With P610 False and P92 True, Not
        ' False And Not True is True And False, which is False, so the form opens; with both False
        ' the test is True and the handler exits.
        If Not WithPermit And Not WithPermit2 Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmGdJdqueId As New frmGdJdSetQue

        frmGdJdqueId.tableIdtName = "Idt_SaleIndent"

        ' allowBj follows P92 alone, so a user admitted only through P610 opens the form with
        ' allowBj False.
        frmGdJdqueId.allowBj = WithPermit2

        frmGdJdqueId.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_chk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_chk.Click
        Dim WithPermit As Boolean
        Dim WithPermit2 As Boolean
        Dim WithPermit3 As Boolean
        WithPermit = havePermit("P52", CurrentUserName)
        WithPermit2 = havePermit("P53", CurrentUserName)
        WithPermit3 = havePermit("P54", CurrentUserName)

        ' Any one of P52, P53 or P54 admits the user. With only P53, the test is True And False
        ' And True, which is False, so the dialog opens with lookPermit True and the other two
        ' flags False.
        If Not WithPermit And Not WithPermit2 And Not WithPermit3 Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToChkId As New frmFindToChk
        frmFindToChkId.curIssaleIdt = False
        ' Each flag mirrors exactly one code, P52 for checkPermit, P53 for lookPermit and P54 for
        ' modifyPermit, so the dialog receives the user's full combination rather than a single
        ' yes or no.
        frmFindToChkId.checkPermit = WithPermit
        frmFindToChkId.lookPermit = WithPermit2
        frmFindToChkId.modifyPermit = WithPermit3
        frmFindToChkId.tableIdtName = "Idt_SaleIndent"
        frmFindToChkId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl4_m4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_m4.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P512", CurrentUserName)

        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        ' frmFindToModify is reused for the goods and outsourcing tables below, each behind its
        ' own modify code, with tableIdtName choosing the table.
        frmFindToModifyId.tableIdtName = "Idt_PdtQuality"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_c1.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P516", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' Because the local shares its name with the form type, frmQueryForm on the following
        ' lines refers to this new instance, not to the form's default instance.
        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "DayReport_Wage"

        ' Opened modeless, so each click adds another independent query window over
        ' DayReport_Wage.
        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_c2.Click
        Dim WithPermit As Boolean
        ' P513 guards the quality query here, separate from P511 for quality entry and P512 for
        ' quality modify.
        WithPermit = havePermit("P513", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "Idt_PdtQuality"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_b6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_b6.Click
        Dim WithPermit As Boolean
        ' Same frmReport pattern as the sales client report, but behind P84 and with the
        ' Stru_Rpt_Produce_Wage structure table.
        WithPermit = havePermit("P84", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmReport
        frmRptId.rptStruTblName = "Stru_Rpt_Produce_Wage"
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl4_byplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_byplan.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P517", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' Modal and given no settings; the cursor returns to default only after the plan dialog
        ' closes.
        Dim frmBaoId As New frmBaoyangPlan
        frmBaoId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl4_byAndjc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_byAndjc.Click
        Dim WithPermit As Boolean
        Dim WithPermit2 As Boolean
        WithPermit = havePermit("P518", CurrentUserName)
        WithPermit2 = havePermit("P519", CurrentUserName)
        ' Either P518 or P519 admits the user; both flags are then passed on, so someone holding
        ' only P519 opens the form with baoyangPermit False and checkPermit True.
        If Not WithPermit And Not WithPermit2 Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmBaoId As New frmBaoyangAndCheck
        frmBaoId.baoyangPermit = WithPermit
        frmBaoId.checkPermit = WithPermit2
        frmBaoId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl4_byQue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl4_byQue.Click
        Dim WithPermit As Boolean
        Dim WithPermit2 As Boolean
        WithPermit = havePermit("P518", CurrentUserName)
        WithPermit2 = havePermit("P519", CurrentUserName)
        ' Same either-code gate as the previous handler, but neither flag is passed on, so
        ' frmBaoyangQue opens the same way for users holding P518, P519 or both.
        If Not WithPermit And Not WithPermit2 Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmBaoId As New frmBaoyangQue
        frmBaoId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Bound to both LnkLbl5_2 and LinkLc9, so both links use the P64 gate.
    ''' </summary>
    Private Sub LnkLbl5_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_2.Click, LinkLc9.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P64", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' The local again shares its name with the form type, so the next lines set up this
        ' instance and not a default instance.
        Dim frmTypeINx As New frmTypeINx
        frmTypeINx.tableIdtName = "Idt_GoodsOut"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_3.Click
        Dim WithPermit As Boolean
        ' The goods out, goods lose and self goods in tables each have their own entry code (P64,
        ' P67, P61), query code (P65, P68, P62) and modify code (P66, P69, P63), so each right is
        ' granted separately per table.
        WithPermit = havePermit("P67", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmTypeINx
        frmTypeINx.tableIdtName = "Idt_GoodsLose"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_4.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P61", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmTypeINx
        frmTypeINx.tableIdtName = "Idt_SelfGoodsIn"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_PanDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_PanDian.Click
        Dim WithPermit As Boolean
        ' P612 gates this stock-count dialog as well as the LnkLbl5_b1 report and the LnkLbl5_b3
        ' stock check, so all three open or close together.
        WithPermit = havePermit("P612", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmReStock
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_c2.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P65", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        ' Query forms are shown modeless, so the cursor resets right away and several query
        ' windows can stay open side by side.
        frmQueryForm.tableIdtName = "Idt_GoodsOut"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_c3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P68", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "Idt_GoodsLose"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_c4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_c4.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P62", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "Idt_SelfGoodsIn"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_mdf2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_mdf2.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P66", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        ' Modify forms are opened with ShowDialog, so the main form waits, and keeps WaitCursor,
        ' until the user closes the search dialog.
        frmFindToModifyId.tableIdtName = "Idt_GoodsOut"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl5_mdf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_mdf3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P69", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        frmFindToModifyId.tableIdtName = "Idt_GoodsLose"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl5_mdf4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_mdf4.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P63", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        frmFindToModifyId.tableIdtName = "Idt_SelfGoodsIn"

        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_b1.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P612", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmReport
        ' Among the frmReport handlers in this file, only this one sets isGoodRelReport; the
        ' others leave it at the form's starting value.
        frmRptId.isGoodRelReport = True
        frmRptId.rptStruTblName = "Stru_Rpt_GoodsStore_Buy"
        frmRptId.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Bound to both LnkLbl5_b3 and LinkLc15, so both links open the stock check behind P612.
    ''' </summary>
    Private Sub LnkLbl5_b3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_b3.Click, LinkLc15.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P612", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' frmCheckKc gets no settings before Show and opens modeless.
        Dim frmIdlId As New frmCheckKc

        frmIdlId.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl5_b4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl5_b4.Click
        Dim WithPermit As Boolean
        ' P613 is used by no other handler in this file, so this product stock report can be
        ' granted on its own.
        WithPermit = havePermit("P613", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmRptProductKc
        frmRptId.rptStruTblName = "Stru_Rpt_ProductKc"
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl8_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_1.Click
        Dim WithPermit As Boolean
        ' P58 covers all three entry links in this group (Idt_Wjg_Ys, Idt_Wjg_Yh, Idt_YqPutOut),
        ' P59 their three query links and P510 their three modify links, so access is granted per
        ' group rather than per table.
        WithPermit = havePermit("P58", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmTypeINx
        frmTypeINx.tableIdtName = "Idt_Wjg_Ys"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Bound to both LnkLbl8_2 and LinkLc13, so both links open the Idt_Wjg_Yh entry form behind
    ''' P58.
    ''' </summary>
    Private Sub LnkLbl8_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_2.Click, LinkLc13.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P58", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmTypeINx
        frmTypeINx.tableIdtName = "Idt_Wjg_Yh"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl8_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P58", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmTypeINx As New frmTypeINx
        ' Same entry form and permission as the two handlers above; only the table name differs.
        frmTypeINx.tableIdtName = "Idt_YqPutOut"
        frmTypeINx.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl8_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_c1.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P59", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        ' Query window opened modeless; the P59 check above is the only gate on it.
        frmQueryForm.tableIdtName = "Idt_Wjg_Ys"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl8_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_c2.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P59", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "Idt_Wjg_Yh"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl8_c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_c3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P59", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmQueryForm As New frmQueryForm

        frmQueryForm.tableIdtName = "Idt_YqPutOut"

        frmQueryForm.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl8_mdf1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_mdf1.Click
        Dim WithPermit As Boolean
        ' One code, P510, covers the modify dialogs for all three tables in this group.
        WithPermit = havePermit("P510", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        frmFindToModifyId.tableIdtName = "Idt_Wjg_Ys"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl8_mdf2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_mdf2.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P510", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        frmFindToModifyId.tableIdtName = "Idt_Wjg_Yh"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl8_mdf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_mdf3.Click
        Dim WithPermit As Boolean
        WithPermit = havePermit("P510", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmFindToModifyId As New frmFindToModify
        frmFindToModifyId.tableIdtName = "Idt_YqPutOut"
        frmFindToModifyId.ShowDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl8_b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl8_b1.Click
        Dim WithPermit As Boolean
        ' P86 gates this report alone in this file; it uses the shared frmReport with the
        ' Stru_Rpt_Produce_Jiagong structure table.
        WithPermit = havePermit("P86", CurrentUserName)
        If Not WithPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        Dim frmRptId As New frmReport
        frmRptId.rptStruTblName = "Stru_Rpt_Produce_Jiagong"
        frmRptId.Show()
        Cursor = Cursors.Default

    End Sub
End Class
