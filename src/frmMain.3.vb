' Event handlers for the main form's menu items and link labels, most of which open another form.
' Each link handler first asks havePermit whether CurrentUserName holds a permission code; if not,
' it shows a warning box and returns with nothing else changed. Otherwise it sets the wait cursor
' on this form, creates a fresh instance of the target form and assigns its table name and flags.
' It then displays that form, modeless with Show or modal with ShowDialog, and restores the
' default cursor. Several form types are reused with different table names, so the table string
' decides what the opened form works on.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Brings the PlLiucheng panel into view at a design position scaled to the screen. It moves
    ''' the listed PaLb panels out of view by changing their Location, not their Visible property.
    ''' </summary>
    Private Sub MsMenuI63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI63.Click
        ' The design coordinates (228, 122) are scaled by xPingMu/1024 and yPingMu/768, so they
        ' assume a 1024x768 layout. For example, if xPingMu were 1280, then 228*1280/1024 = 285.
        ' If yPingMu were 1024, then 122*1024/768 = 162.67, which the implicit conversion allowed
        ' by Option Strict Off turns into 163 when it is passed to Point.
        PlLiucheng.Location = New System.Drawing.Point(228 * xPingMu / 1024, 122 * yPingMu / 768)
        ' An x of -20000 puts the panel far left of any visible area while it stays loaded and
        ' Visible. It reappears only when some code assigns it an on-screen Location again.
        PaLb1.Location = New System.Drawing.Point(-20000, 0)
        PaLb2.Location = New System.Drawing.Point(-20000, 0)
        PaLb3.Location = New System.Drawing.Point(-20000, 0)
        PaLb4.Location = New System.Drawing.Point(-20000, 0)
        PaLb5.Location = New System.Drawing.Point(-20000, 0)
        PaLb6.Location = New System.Drawing.Point(-20000, 0)
        PaLb8.Location = New System.Drawing.Point(-20000, 0)
    End Sub

    Private Sub MsMenuI64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI64.Click
        ' Only shows a modal exclamation box saying the trial version does not provide this
        ' function. Nothing else happens for this menu item.
        MsgBox("试用版不提供此功能！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")

    End Sub

    Private Sub MsMenuI71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI71.Click
        ' Launches the Windows help viewer hh.exe on JPE3Help.chm, which must be in the
        ' application's startup folder. This form's window handle is passed as the parent, and
        ' show command 1 requests a normal window.
        ShellExecute(Handle.ToInt32, "open", "hh.exe", Application.StartupPath & "\JPE3Help.chm", "", 1)
    End Sub

    Private Sub MsMenuI72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShellExecute(Handle.ToInt32, "open", "explorer.exe", "http://www.vendor.example/", "", 1)
    End Sub

    Private Sub MsMenuI74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI74.Click
        ' Opens the about box modally.
        Dim fr As frmAbout
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmAbout
        ' ShowDialog blocks until the about box closes. The wait cursor set above therefore stays
        ' on this form for the whole time the dialog is open and is reset only afterward.
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub MsMenuI75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuI75.Click
        ' Opens a notepad window modelessly. Because a new frmNotePad is created on every click,
        ' repeated clicks leave several independent windows open.
        Dim fr As frmNotePad
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmNotePad
        ' Show returns at once, so the wait cursor only covers construction and the first display
        ' of the window.
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub






    ''' <summary>
    ''' The nine handlers from here through LnkLbl1_11_Click all gate on the same code P21 and
    ''' differ only in which form class they open. Changing what P21 grants therefore affects all
    ''' nine entry forms together.
    ''' </summary>
    Private Sub LnkLbl1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_1.Click
        Dim fr As frmJiaDan
        Dim a As Boolean
        ' havePermit receives the permission code and the current user's name; a False result
        ' means the user may not use this action.
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            ' The warning box is application-modal with an exclamation icon and the title "提示".
            ' The Exit Sub that follows returns before the cursor is touched, so a refusal never
            ' leaves the wait cursor set.
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        ' The wait cursor covers the new form's constructor and, because Show raises the form's
        ' Load event before returning, its loading work as well.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A new instance is created on each click rather than reusing an open one, so a user can
        ' have several of these entry windows open at once.
        fr = New frmJiaDan
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Same P21 gate and modeless opening as LnkLbl1_1_Click, here for frmJiaLianDan.
    ''' </summary>
    Private Sub LnkLbl1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_2.Click
        Dim fr As frmJiaLianDan
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaLianDan
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate again, opening frmJiaHua modelessly with no properties set before Show.
    ''' </summary>
    Private Sub LnkLbl1_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_4.Click
        Dim fr As frmJiaHua
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaHua
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate, opening a new frmJiaDai each time it is clicked.
    ''' </summary>
    Private Sub LnkLbl1_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_6.Click
        Dim fr As frmJiaDai
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaDai
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate, opening frmJiaHe modelessly.
    ''' </summary>
    Private Sub LnkLbl1_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_7.Click
        Dim fr As frmJiaHe
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaHe
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate, opening frmJiaXiang modelessly.
    ''' </summary>
    Private Sub LnkLbl1_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_8.Click
        Dim fr As frmJiaXiang
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaXiang
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate, opening frmJiaTaiLi modelessly.
    ''' </summary>
    Private Sub LnkLbl1_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_9.Click
        Dim fr As frmJiaTaiLi
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaTaiLi
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' P21 gate, opening frmJiaGuaLi modelessly.
    ''' </summary>
    Private Sub LnkLbl1_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_10.Click
        Dim fr As frmJiaGuaLi
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaGuaLi
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Last of the P21 handlers; it opens frmJiaTeDan modelessly.
    ''' </summary>
    Private Sub LnkLbl1_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_11.Click
        Dim fr As frmJiaTeDan
        Dim a As Boolean
        a = havePermit("P21", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmJiaTeDan
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses a different code, P22, and opens frmQueryFormBJ pointed at the Idt_SaleCalc table.
    ''' </summary>
    Private Sub LnkLbl1_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl1_c1.Click
        Dim fr As frmQueryFormBJ
        Dim a As Boolean
        a = havePermit("P22", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryFormBJ
        ' The table name is assigned before Show, so any code that runs while the form loads
        ' already sees Idt_SaleCalc.
        fr.tableIdtName = "Idt_SaleCalc"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Wired to both LnkLbl2_1 and LinkLc7, so either control runs this code, and any change here
    ''' applies to both.
    ''' </summary>
    Private Sub LnkLbl2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_1.Click, LinkLc7.Click
        Dim fr As frmFindToChk
        Dim a As Boolean
        Dim b As Boolean
        Dim c As Boolean
        Dim d As Boolean
        ' Four permission codes are read before any decision is made. P32, P33 and P34 become
        ' separate capabilities handed to the form, while P31 only counts toward letting the user
        ' in.
        d = havePermit("P32", CurrentUserName)
        c = havePermit("P33", CurrentUserName)
        b = havePermit("P34", CurrentUserName)
        a = havePermit("P31", CurrentUserName)
        ' The form is refused only when every one of the four codes is False. For example, a user
        ' holding only P31 gets through, and the form opens with checkPermit, lookPermit and
        ' modifyPermit all False.
        If d = False And c = False And b = False And a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToChk
        ' curIssaleIdt and the three permission flags are set before ShowDialog. The form is
        ' therefore fully configured before it first appears.
        fr.curIssaleIdt = True
        ' d (P32) maps to checkPermit, c (P33) to lookPermit and b (P34) to modifyPermit. The
        ' result of P31 is not passed on.
        fr.checkPermit = d
        fr.lookPermit = c
        fr.modifyPermit = b
        fr.tableIdtName = "Idt_SaleIndent"
        ' Modal, so this handler waits here, and the default cursor returns only after the dialog
        ' closes.
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' frmImSaleIdtData is opened modally against Idt_ProductOut under code P35. LnkLbl2_5_Click
    ''' reuses the same form for Idt_ProductIn under a different code.
    ''' </summary>
    Private Sub LnkLbl2_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_2.Click
        Dim fr As frmImSaleIdtData
        Dim a As Boolean
        a = havePermit("P35", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmImSaleIdtData
        fr.strAddTableName = "Idt_ProductOut"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' frmTypeINx opened modally for Idt_Sheji under P55. The same form serves the Idt_BuyForm,
    ''' Idt_GoodsIn and Idt_GoodsInOut handlers further down, and the table name alone selects the
    ''' data.
    ''' </summary>
    Private Sub LnkLbl2_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_4.Click
        Dim fr As frmTypeINx
        Dim a As Boolean
        a = havePermit("P55", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmTypeINx
        fr.tableIdtName = "Idt_Sheji"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same form as LnkLbl2_2_Click, but the table is Idt_ProductIn and the gate is P311.
    ''' </summary>
    Private Sub LnkLbl2_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_5.Click
        Dim fr As frmImSaleIdtData
        Dim a As Boolean
        a = havePermit("P311", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmImSaleIdtData
        fr.strAddTableName = "Idt_ProductIn"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_ProductIn under P312. Show is modeless, so several query windows can
    ''' stay open beside the main form.
    ''' </summary>
    Private Sub LnkLbl2_c5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_c5.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P312", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_ProductIn"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' frmFindToModify opened modally for Idt_ProductIn under P313, completing the P311/P312/P313
    ''' set for that table.
    ''' </summary>
    Private Sub LnkLbl2_mdf4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_mdf4.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P313", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_ProductIn"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmSaleIdtTj modelessly over Idt_SaleIndent, the same table that LnkLbl2_1_Click hands
    ''' to frmFindToChk. The gate is P81, which is shared with the two debt report handlers below.
    ''' </summary>
    Private Sub LnkLbl2_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_c1.Click
        Dim fr As frmSaleIdtTj
        Dim a As Boolean
        a = havePermit("P81", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmSaleIdtTj
        fr.tableIdtName = "Idt_SaleIndent"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_ProductOut under P36.
    ''' </summary>
    Private Sub LnkLbl2_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_c2.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P36", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_ProductOut"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_Sheji under P56, matching the P55 entry handler above.
    ''' </summary>
    Private Sub LnkLbl2_c4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_c4.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P56", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_Sheji"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles LinkLc17. It opens frmReport with the structure table Stru_Rpt_Debt_SaleClient,
    ''' gated by P81.
    ''' </summary>
    Private Sub LnkLbl2_b3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b3.Click, LinkLc17.Click
        Dim fr As frmReport
        Dim a As Boolean
        a = havePermit("P81", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmReport
        ' The report form is driven by the structure table name assigned here before Show.
        fr.rptStruTblName = "Stru_Rpt_Debt_SaleClient"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same P81 gate and frmReport as the handler above, but the structure table is
    ''' Stru_Rpt_Debt_SaleProduct.
    ''' </summary>
    Private Sub LnkLbl2_b3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b3_1.Click
        Dim fr As frmReport
        Dim a As Boolean
        a = havePermit("P81", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmReport
        fr.rptStruTblName = "Stru_Rpt_Debt_SaleProduct"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Modal modify dialog for Idt_ProductOut under P37.
    ''' </summary>
    Private Sub LnkLbl2_mdf1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_mdf1.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P37", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_ProductOut"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Modal modify dialog for Idt_Sheji under P57.
    ''' </summary>
    Private Sub LnkLbl2_mdf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_mdf3.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P57", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_Sheji"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the entry form for Idt_BuyForm under P41. Each of Idt_BuyForm, Idt_GoodsIn and
    ''' Idt_GoodsInOut has an entry, query and modify handler gated by three consecutive codes:
    ''' P41/P42/P43, P44/P45/P46 and P47/P48/P49.
    ''' </summary>
    Private Sub LnkLbl3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_1.Click
        Dim fr As frmTypeINx
        Dim a As Boolean
        a = havePermit("P41", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmTypeINx
        fr.tableIdtName = "Idt_BuyForm"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles LinkLc10. It opens the entry form for Idt_GoodsIn under P44.
    ''' </summary>
    Private Sub LnkLbl3_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_2.Click, LinkLc10.Click
        Dim fr As frmTypeINx
        Dim a As Boolean
        a = havePermit("P44", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmTypeINx
        fr.tableIdtName = "Idt_GoodsIn"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Entry form for Idt_GoodsInOut under P47.
    ''' </summary>
    Private Sub LnkLbl3_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_3.Click
        Dim fr As frmTypeINx
        Dim a As Boolean
        a = havePermit("P47", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmTypeINx
        fr.tableIdtName = "Idt_GoodsInOut"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_BuyForm under P42.
    ''' </summary>
    Private Sub LnkLbl3_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_c1.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P42", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_BuyForm"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_GoodsIn under P45.
    ''' </summary>
    Private Sub LnkLbl3_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_c2.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P45", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_GoodsIn"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Idt_GoodsInOut under P48.
    ''' </summary>
    Private Sub LnkLbl3_c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_c3.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P48", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Idt_GoodsInOut"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Three reports share code P85: this one, the buy-client debt report and the detail buy
    ''' report.
    ''' </summary>
    Private Sub LnkLbl3_b2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_b2.Click
        Dim fr As frmReport
        Dim a As Boolean
        a = havePermit("P85", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmReport
        ' Among the frmReport openings in this file, only this handler sets isGoodRelReport to
        ' True before Show.
        fr.isGoodRelReport = True
        fr.rptStruTblName = "Stru_Rpt_Buy_Goods"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' frmReport over Stru_Rpt_Debt_BuyClient, the buy-side counterpart of the sale-client debt
    ''' report that P81 gates.
    ''' </summary>
    Private Sub LnkLbl3_b3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_b3.Click
        Dim fr As frmReport
        Dim a As Boolean
        a = havePermit("P85", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmReport
        fr.rptStruTblName = "Stru_Rpt_Debt_BuyClient"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses frmRptDtlBuy rather than frmReport, with the structure table Stru_RptDtl_BuyGoods.
    ''' </summary>
    Private Sub LnkLbl3_b4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_b4.Click
        Dim fr As frmRptDtlBuy
        Dim a As Boolean
        a = havePermit("P85", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmRptDtlBuy
        fr.rptStruTblName = "Stru_RptDtl_BuyGoods"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Modify dialog for Idt_BuyForm under P43.
    ''' </summary>
    Private Sub LnkLbl3_mdf1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_mdf1.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P43", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_BuyForm"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Modify dialog for Idt_GoodsIn under P46.
    ''' </summary>
    Private Sub LnkLbl3_mdf2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_mdf2.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P46", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_GoodsIn"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Modify dialog for Idt_GoodsInOut under P49.
    ''' </summary>
    Private Sub LnkLbl3_mdf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl3_mdf3.Click
        Dim fr As frmFindToModify
        Dim a As Boolean
        a = havePermit("P49", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmFindToModify
        fr.tableIdtName = "Idt_GoodsInOut"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles LinkLc11. It opens the payment form modally for Pay_Buy under P73; the matching
    ''' query handler uses P74.
    ''' </summary>
    Private Sub LnkLbl6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_1.Click, LinkLc11.Click
        Dim fr As frmPay
        Dim a As Boolean
        a = havePermit("P73", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmPay
        fr.tableName = "Pay_Buy"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' When a query window is opened on a Pay_ table, these handlers set isPayIdt to True; none of
    ''' the Idt_ query handlers in this file set it.
    ''' </summary>
    Private Sub LnkLbl6_c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_c1.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P74", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Pay_Buy"
        fr.isPayIdt = True
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles LinkLc12. It opens the payment form for Pay_Sale under P71, paired with the P72
    ''' query handler.
    ''' </summary>
    Private Sub LnkLbl6_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_2.Click, LinkLc12.Click
        Dim fr As frmPay
        Dim a As Boolean
        a = havePermit("P71", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmPay
        fr.tableName = "Pay_Sale"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Pay_Sale, with isPayIdt set before Show.
    ''' </summary>
    Private Sub LnkLbl6_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_c2.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P72", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Pay_Sale"
        fr.isPayIdt = True
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles LinkLc14. It opens the payment form for Pay_Other under P75.
    ''' </summary>
    Private Sub LnkLbl6_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_3.Click, LinkLc14.Click
        Dim fr As frmPay
        Dim a As Boolean
        a = havePermit("P75", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmPay
        fr.tableName = "Pay_Other"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' frmPyCost for Pay_Cost is gated by the same P75 as Pay_Other and Pay_InCome, so one code
    ''' grants all three entry forms.
    ''' </summary>
    Private Sub LnkLbl6_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_4.Click
        Dim fr As frmPyCost
        Dim a As Boolean
        a = havePermit("P75", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmPyCost
        ' The table name chooses which ledger this frmPyCost instance edits; LnkLbl6_5_Click
        ' passes Pay_InCome to the same form.
        fr.tableName = "Pay_Cost"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same form and code as the handler above, but for Pay_InCome.
    ''' </summary>
    Private Sub LnkLbl6_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_5.Click
        Dim fr As frmPyCost
        Dim a As Boolean
        a = havePermit("P75", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmPyCost
        fr.tableName = "Pay_InCome"
        fr.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The three query handlers for Pay_Other, Pay_Cost and Pay_InCome all share P76.
    ''' </summary>
    Private Sub LnkLbl6_c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_c3.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P76", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.tableIdtName = "Pay_Other"
        fr.isPayIdt = True
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Pay_Cost. Here isPayIdt is assigned before tableIdtName, and both
    ''' assignments come before Show.
    ''' </summary>
    Private Sub LnkLbl6_c4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_c4.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P76", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.isPayIdt = True
        fr.tableIdtName = "Pay_Cost"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Query window for Pay_InCome under P76, the last of the payment queries.
    ''' </summary>
    Private Sub LnkLbl6_c5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl6_c5.Click
        Dim fr As frmQueryForm
        Dim a As Boolean
        a = havePermit("P76", CurrentUserName)
        If a = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.DefaultButton1, "提示")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        fr = New frmQueryForm
        fr.isPayIdt = True
        fr.tableIdtName = "Pay_InCome"
        fr.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
