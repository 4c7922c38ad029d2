''' <summary>
''' Material issue import: lists work orders whose materials are not issued yet; the chosen work
''' order's own paper (neither the client's nor printed outside; in reams where counted in 令) and
''' its own plates become lines, with the order number and the reason 工单 in the header (saving
''' marks IdtLlEnd).
''' </summary>
Public Class frmImGdsActOutData
    Inherits frmImDtlLines

    Private Sub frmImGdsActOutData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入工单用料"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtKdEnd=1 AND IdtLlEnd=0 ORDER BY SelfNumber", "工单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        Return "SELECT p.UnitPaperName AS GoodsName,g.GoodsMetering," _
            & "CASE WHEN g.GoodsMetering=N'令' THEN FLOOR(p.UnitPaperDaTotal*2)/1000 ELSE p.UnitPaperDaTotal END AS GoodsAmount,g.GoodsPrice" _
            & " FROM Idt_SaleIndent_PaperDtl p INNER JOIN GoodsArc_Buy g ON p.UnitPaperName=g.GoodsName WHERE p.SelfNumber=@Key AND UnitPaperZL=0 AND UnitPaperWjg=0" _
            & " UNION ALL SELECT y.UnitPsName,g.GoodsMetering,y.UnitAmount,g.GoodsPrice" _
            & " FROM Idt_SaleIndent_YqDtl y INNER JOIN GoodsArc_Buy g ON y.UnitPsName=g.GoodsName WHERE y.SelfNumber=@Key AND UnitWjg=0"
    End Function

    Protected Overrides Sub TakeHeader(ByVal source As DataGridViewRow)
        MyBase.TakeHeader(source)
        idtPubDt.Rows(0)("OutReason") = "工单"
    End Sub
End Class
