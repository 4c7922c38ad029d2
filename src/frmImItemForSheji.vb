''' <summary>
''' Design job import: lists approved orders with no design job yet; the chosen order's pre-press
''' items (layout, design) with their quoted sums become lines of the job, with the order number in
''' the header (saving marks IdtKdsjEnd).
''' </summary>
Public Class frmImItemForSheji
    Inherits frmImDtlLines

    Private Sub frmImItemForSheji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入定单设计项目"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtKdsjEnd=0 ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        Return "SELECT UnitName,UnitItem,UnitAmount,UnitMetering,UnitPrice,UnitSum,UnitBeizhu FROM Idt_SaleIndent_YqDtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
    End Function
End Class
