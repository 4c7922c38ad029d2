''' <summary>
''' Outsourcing notice import: lists work orders with no outsourcing notice yet. A printing notice
''' (Idt_Wjg_Ys) takes the work order's paper lines marked as printed outside, with their paper and
''' printing sums; a post-press notice (Idt_Wjg_Yh) takes its post-press lines. The order number goes
''' into the header (saving marks IdtFwKd).
''' </summary>
Public Class frmImGDForWjg
    Public idtDtlDt As DataTable
    Public idtPubDt As DataTable
    Public strAddTableName As String
    Private lineDt As DataTable

    Private Sub frmImGDForWjg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtKdEnd=1 AND IdtFwKd=0 ORDER BY SelfNumber", "工单号", "客户名称", "印件名称")
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        Dim sql As String
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        If strAddTableName = "Idt_Wjg_Ys" Then
            sql = "SELECT UnitName,UnitPaperName,UnitPaperTotal,UnitYinSe,UnitYsFangshi,UnitPaperSum,UnitSum AS UnitYsSum FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber=@Key AND UnitPaperWjg=1 ORDER BY Sys_RecordNo"
        Else
            sql = "SELECT UnitName,UnitItem,UnitAmount,UnitMetering,UnitPrice,UnitBeizhu FROM Idt_SaleIndent_YhDtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        End If
        lineDt = FillImportRows(DataGridView1, sql, CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        If AddSelectedRows(lineDt, idtDtlDt) > 0 Then
            idtPubDt.Rows(0)("IndentNumber") = DataGridView2.CurrentRow.Cells(0).Value
        End If
    End Sub
End Class
