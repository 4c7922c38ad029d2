''' <summary>
''' Client paper receipt import: lists approved orders printed on the client's own paper; that
''' paper of the chosen order (full sheets) becomes lines of the receipt, each with the order
''' number and the client.
''' </summary>
Public Class frmImPaperForSelfIn
    Inherits frmImDtlLines

    Private Sub frmImPaperForSelfIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入客户自带纸张"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1" _
            & " AND SelfNumber IN (SELECT SelfNumber FROM Idt_SaleIndent_PaperDtl WHERE UnitPaperZL=1) ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        Return "SELECT s.SelfNumber AS IndentNumber,s.ClientName,p.UnitPaperName AS GoodsName,N'张' AS GoodsMetering,p.UnitPaperDaTotal AS GoodsAmount" _
            & " FROM Idt_SaleIndent_PaperDtl p INNER JOIN Idt_SaleIndent s ON p.SelfNumber=s.SelfNumber WHERE p.SelfNumber=@Key AND UnitPaperZL=1 ORDER BY p.Sys_RecordNo"
    End Function

    ''' <summary>The receipt has no header to fill: each line holds its order and client.</summary>
    Protected Overrides Sub TakeHeader(ByVal source As DataGridViewRow)
    End Sub
End Class
