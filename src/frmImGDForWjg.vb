''' <summary>
''' Outsourcing notice import: lists work orders with no outsourcing notice yet. A printing notice
''' (Idt_Wjg_Ys) takes the work order's paper lines marked as printed outside, with their paper and
''' printing sums; a post-press notice (Idt_Wjg_Yh) takes its post-press lines. The order number goes
''' into the header (saving marks IdtFwKd).
''' </summary>
Public Class frmImGDForWjg
    Inherits frmImDtlLines
    Public strAddTableName As String

    Private Sub frmImGDForWjg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入工单发外项目"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtKdEnd=1 AND IdtFwKd=0 ORDER BY SelfNumber", "工单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        If strAddTableName = "Idt_Wjg_Ys" Then
            Return "SELECT UnitName,UnitPaperName,UnitPaperTotal,UnitYinSe,UnitYsFangshi,UnitPaperSum,UnitSum AS UnitYsSum FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber=@Key AND UnitPaperWjg=1 ORDER BY Sys_RecordNo"
        Else
            Return "SELECT UnitName,UnitItem,UnitAmount,UnitMetering,UnitPrice,UnitBeizhu FROM Idt_SaleIndent_YhDtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        End If
    End Function
End Class
