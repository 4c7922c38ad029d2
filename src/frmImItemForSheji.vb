''' <summary>
''' Design job import: lists approved orders with no design job yet; the chosen order's pre-press
''' items (layout, design) with their quoted sums become lines of the job, with the order number in
''' the header (saving marks IdtKdsjEnd).
''' </summary>
Public Class frmImItemForSheji
    Public idtDtlDt As DataTable
    Public idtPubDt As DataTable
    Private lineDt As DataTable

    Private Sub frmImItemForSheji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtKdsjEnd=0 ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        lineDt = FillImportRows(DataGridView1, "SELECT UnitName,UnitItem,UnitAmount,UnitMetering,UnitPrice,UnitSum,UnitBeizhu FROM Idt_SaleIndent_YqDtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo", _
            CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        If AddSelectedRows(lineDt, idtDtlDt) > 0 Then
            idtPubDt.Rows(0)("IndentNumber") = DataGridView2.CurrentRow.Cells(0).Value
        End If
    End Sub
End Class
