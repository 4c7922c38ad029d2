Imports System.Data.SqlClient

''' <summary>
''' 印刷排班 / 印后排班: the lines of DtlIdtName (Idt_SaleIndent_PaperDtl or _YhDtl, set by the main
''' window) of the orders in production (work order made, not delivered), beside their order
''' (layouts Stru_Idt_SaleIndent L3 and Stru_DtlIdtName L2): those not yet scheduled, or scheduled, as
''' ticked. Each line is given its date (UnitBillDate) and, for print lines, its press (UnitJiTai),
''' which are saved back to the line; 机台任务 (frmQueryJitaiTime) lists each press's lines by them.
''' </summary>
Public Class frmPaiBan
    Public DtlIdtName As String
    Private hdrStruDt As DataTable

    Protected Overrides Sub SetKind()
        Text = IIf(DtlIdtName = "Idt_SaleIndent_PaperDtl", "印刷排班", "印后排班")
        struTblName = "Stru_" & DtlIdtName
        disPart = 2
        mdfPart = 2
        showDates = False
        chkSts_1.Text = "未排产"
        chkSts_2.Text = "已排产"
        tbrAdd.Visible = False
        tbrDel.Visible = False
        hdrStruDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID")
        CbxDataGridView1.UserDGView.AutoGenerateColumns = False
    End Sub

    Protected Overrides Sub ReadStru()
        MyBase.ReadStru()
        ' Only the editable columns offer their drop-downs (the presses).
        CbxDataGridView1.structDt = InstanceReadOnlyDt("SELECT * FROM " & struTblName & " WHERE FieldAllowModifyL2=1 ORDER BY FieldID")
    End Sub

    Protected Overrides Sub StyleGrid()
        SetIdtTwoPartStyleB(3, mdfPart, disPart, CbxDataGridView1.UserDGView, hdrStruDt, struDt)
    End Sub

    ''' <summary>The lines with the order columns their layout does not name (SelfNumber, IsSelect).</summary>
    Protected Overrides Sub ListRows()
        Dim sql As String = "SELECT d.*"
        For Each r As DataRow In hdrStruDt.Rows
            If struDt.Select("FieldName='" & CStr(r("FieldName")) & "'").Length = 0 Then sql &= ", h." & CStr(r("FieldName"))
        Next
        sql &= " FROM " & DtlIdtName & " d INNER JOIN Idt_SaleIndent h ON d.SelfNumber=h.SelfNumber WHERE h.IdtKdEnd=1 AND h.IdtJiaoHuoEnd=0"
        ' 1<0 seeds the OR list: with neither box ticked nothing is listed.
        sql &= " AND (1<0"
        If chkSts_1.Checked Then sql &= " OR d.UnitBillDate IS NULL"
        If chkSts_2.Checked Then sql &= " OR d.UnitBillDate IS NOT NULL"
        sql &= ") ORDER BY h.SelfNumber, d.Sys_RecordNo"
        listDt.Clear()
        Dim da As New SqlDataAdapter(sql, PubConnString)
        da.Fill(listDt)
        StatusBarPanel1.Text = "共有 " & listDt.Rows.Count & " 条明细！"
    End Sub

    Protected Overrides Sub SaveRows(ByVal conn As SqlConnection, ByVal trans As SqlTransaction)
        UpdateChanged(DtlIdtName, "Sys_RecordNo", EditableCols(), conn, trans)
    End Sub
End Class
