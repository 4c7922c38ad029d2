''' <summary>
''' Material issue import: lists work orders whose materials are not issued yet; the chosen work
''' order's own paper (neither the client's nor printed outside; in reams where counted in 令) and
''' its own plates become lines, with the order number and the reason 工单 in the header (saving
''' marks IdtLlEnd).
''' </summary>
Public Class frmImGdsActOutData
    Public idtDtlDt As DataTable
    Public idtPubDt As DataTable
    Private lineDt As DataTable

    Private Sub frmImGdsActOutData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtKdEnd=1 AND IdtLlEnd=0 ORDER BY SelfNumber", "工单号", "客户名称", "印件名称")
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        lineDt = FillImportRows(DataGridView1, "SELECT p.UnitPaperName AS GoodsName,g.GoodsMetering," _
            & "CASE WHEN g.GoodsMetering=N'令' THEN FLOOR(p.UnitPaperDaTotal*2)/1000 ELSE p.UnitPaperDaTotal END AS GoodsAmount,g.GoodsPrice" _
            & " FROM Idt_SaleIndent_PaperDtl p INNER JOIN GoodsArc_Buy g ON p.UnitPaperName=g.GoodsName WHERE p.SelfNumber=@Key AND UnitPaperZL=0 AND UnitPaperWjg=0" _
            & " UNION ALL SELECT y.UnitPsName,g.GoodsMetering,y.UnitAmount,g.GoodsPrice" _
            & " FROM Idt_SaleIndent_YqDtl y INNER JOIN GoodsArc_Buy g ON y.UnitPsName=g.GoodsName WHERE y.SelfNumber=@Key AND UnitWjg=0", CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        If AddSelectedRows(lineDt, idtDtlDt) > 0 Then
            idtPubDt.Rows(0)("IndentNumber") = DataGridView2.CurrentRow.Cells(0).Value
            idtPubDt.Rows(0)("OutReason") = "工单"
        End If
    End Sub
End Class
