''' <summary>
''' Client paper receipt import: lists approved orders printed on the client's own paper; that
''' paper of the chosen order (full sheets) becomes lines of the receipt, each with the order
''' number and the client.
''' </summary>
Public Class frmImPaperForSelfIn
    Public idtDtlDt As DataTable
    Private lineDt As DataTable

    Private Sub frmImPaperForSelfIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1" _
            & " AND SelfNumber IN (SELECT SelfNumber FROM Idt_SaleIndent_PaperDtl WHERE UnitPaperZL=1) ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        lineDt = FillImportRows(DataGridView1, "SELECT s.SelfNumber AS IndentNumber,s.ClientName,p.UnitPaperName AS GoodsName,N'张' AS GoodsMetering,p.UnitPaperDaTotal AS GoodsAmount" _
            & " FROM Idt_SaleIndent_PaperDtl p INNER JOIN Idt_SaleIndent s ON p.SelfNumber=s.SelfNumber WHERE p.SelfNumber=@Key AND UnitPaperZL=1 ORDER BY p.Sys_RecordNo", _
            CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        AddSelectedRows(lineDt, idtDtlDt)
    End Sub
End Class
