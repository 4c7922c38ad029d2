''' <summary>
''' Quality inspection import: lists work orders not yet delivered; each one ticked becomes an
''' inspection line, its deduction starting at zero.
''' </summary>
Public Class frmImSaleDtForZj
    Public idtQualityDtlDt As DataTable
    Private lineDt As DataTable

    Private Sub frmImSaleDtForZj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lineDt = FillImportRows(DataGridView1, "SELECT SelfNumber AS IndentNumber,ClientName,GoodsName,GoodsAmount,GoodsMetering FROM Idt_SaleIndent" _
            & " WHERE IdtKdEnd=1 AND IdtJiaoHuoEnd=0 ORDER BY SelfNumber", "", idtQualityDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        AddSelectedRows(lineDt, idtQualityDtlDt)
    End Sub
End Class
