' Handles main-form events: each link-label action checks a permission and then opens a secondary
' window. Link labels b4 to b7 check P83 and open the same query form, differing only in the
' detail table name set before Show. b1 checks P82 and opens the sales detail statistics form. The
' picture-box handlers switch the form cursor to a hand, and the last menu item launches an
' external tool by file name.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub LnkLbl2_b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b1.Click
        '订单统计

        '权限检查======================
        Dim pv_y As Boolean
        ' The current user name is checked against code P82; on False a warning is shown and the
        ' handler returns before any cursor change, so no window opens.
        pv_y = havePermit("P82", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor
        ' Each click creates a new instance shown modelessly, so repeated clicks open several
        ' windows; Show returns at once, so the wait cursor only covers construction.
        Dim frmDtlTj As New frmSaleDtlTj
        frmDtlTj.Show()
        Cursor = Cursors.Default
    End Sub


    Private Sub LnkLbl2_b4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b4.Click
        '银企订单制作工单

        'P83
        '权限检查======================
        Dim pv_y As Boolean
        pv_y = havePermit("P83", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor

        Dim frmSaleInDent As New frmQueryGdData
        ' Both table names are assigned before Show, so they are already set when the query form
        ' loads; the header table is Idt_SaleIndent and the detail table is the Yq variant.
        frmSaleInDent.tableIdtName = "Idt_SaleIndent"
        frmSaleInDent.DtlIdtName = "Idt_SaleIndent_YqDtl"
        frmSaleInDent.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl2_b5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b5.Click
        '银行订单制作工单

        'P83
        '权限检查======================
        Dim pv_y As Boolean
        pv_y = havePermit("P83", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor
        Dim frmSaleInDent As New frmQueryGdData
        frmSaleInDent.tableIdtName = "Idt_SaleIndent"
        ' Same flow as the b4 handler; only the detail table changes, to the Yh variant.
        frmSaleInDent.DtlIdtName = "Idt_SaleIndent_YhDtl"
        frmSaleInDent.Show()
        Cursor = Cursors.Default

    End Sub

    Private Sub LnkLbl2_b6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b6.Click
        '客户订单专用单据制作工单

        'P83
        '权限检查======================
        Dim pv_y As Boolean
        pv_y = havePermit("P83", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor

        Dim frmSaleInDent As New frmQueryGdData
        frmSaleInDent.tableIdtName = "Idt_SaleIndent"
        frmSaleInDent.DtlIdtName = "Idt_SaleIndent_OtherDtl"
        frmSaleInDent.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub LnkLbl2_b7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbl2_b7.Click
        '客户订单纸张用量制作工单

        'P83
        '权限检查======================
        Dim pv_y As Boolean
        pv_y = havePermit("P83", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor

        Dim frmSaleInDent As New frmQueryGdData
        frmSaleInDent.tableIdtName = "Idt_SaleIndent"
        ' The paper variant of the detail table is chosen here; P83 is shared by links b4 to b7,
        ' so one grant enables all of them.
        frmSaleInDent.DtlIdtName = "Idt_SaleIndent_PaperDtl"

        frmSaleInDent.Show()
        Cursor = Cursors.Default
    End Sub


    Private Sub LnkLbl2_b8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '客户首次订购工单

        'P83
        '权限检查======================
        Dim pv_y As Boolean
        pv_y = havePermit("P83", CurrentUserName)
        If pv_y = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        '=============================

        Cursor = Cursors.WaitCursor
        Dim frmSaleInDent As New frmQueryGdData
        frmSaleInDent.tableIdtName = "Idt_SaleIndent"
        frmSaleInDent.DtlIdtName = "Idt_SaleIndent_PaperDtl"
        frmSaleInDent.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub PictTool1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictTool9.MouseMove, PictTool8.MouseMove, PictTool6.MouseMove, _
PictTool5.MouseMove, PictTool4.MouseMove, PictTool3.MouseMove, PictTool2.MouseMove, PictTool1.MouseMove
        ' This sets the form's own cursor, shown as a hand while the pointer moves over the listed
        ' picture boxes; the leave handler restores the default.
        Cursor = Cursors.Hand
    End Sub

    Private Sub PictTool1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictTool9.MouseLeave, PictTool8.MouseLeave, PictTool6.MouseLeave, _
PictTool5.MouseLeave, PictTool4.MouseLeave, PictTool3.MouseLeave, PictTool2.MouseLeave, PictTool1.MouseLeave
        Cursor = Cursors.Default
    End Sub


    Private Sub MsMenuIM9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuIM9.Click
        ' Opens a new frmKaiZhi window with no permission check, unlike the link-label handlers.
        Dim frmsec As New frmKaiZhi
        frmsec.Show()
    End Sub

    Private Sub MsMenuIM10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsMenuIM10.Click
        Try
            ' The executable is named by bare file name, so it is resolved from the working
            ' directory or search path; a failure to start is shown in an information box, not
            ' thrown.
            System.Diagnostics.Process.Start("WypdsTools.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

End Class
