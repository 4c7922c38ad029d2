''' <summary>
''' Purchase notice import: lists approved orders with no purchase notice yet; the ticked paper
''' of the chosen order that is neither the client's own nor printed outside becomes lines of the
''' notice, and the order number goes into the header's IndentNumber (saving marks IdtKcgdEnd).
''' The amount is the order's full sheets, in reams where the material is counted in 令.
''' </summary>
Public Class frmImInfoBuy
    Inherits frmImDtlLines

    Private Sub frmImInfoBuy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入定单用纸"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtKcgdEnd=0 ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        Return "SELECT p.UnitPaperName AS GoodsName,g.GoodsMetering," _
            & "CASE WHEN g.GoodsMetering=N'令' THEN FLOOR(p.UnitPaperDaTotal*2)/1000 ELSE p.UnitPaperDaTotal END AS GoodsAmount,g.GoodsPrice,0 AS GoodsTransSum" _
            & " FROM Idt_SaleIndent_PaperDtl p INNER JOIN GoodsArc_Buy g ON p.UnitPaperName=g.GoodsName" _
            & " WHERE p.SelfNumber=@Key AND UnitPaperZL=0 AND UnitPaperWjg=0 ORDER BY p.Sys_RecordNo"
    End Function
End Class
