''' <summary>
''' Output notice import: lists approved orders with no output notice yet; the chosen order's
''' pre-press lines marked as done outside (film, plates) become lines of the notice, with the order
''' number in the header (saving marks IdtKscEnd).
''' </summary>
Public Class frmImSidtForYq
    Inherits frmImDtlLines

    Private Sub frmImSidtForYq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入定单印前项目"
        ListSources("SELECT SelfNumber,ClientName,GoodsName FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtKscEnd=0 ORDER BY SelfNumber", "定单号", "客户名称", "印件名称")
    End Sub

    Protected Overrides Function LineSql() As String
        Return "SELECT UnitName,UnitItem,UnitAmount,UnitMetering,UnitPrice,UnitBeizhu FROM Idt_SaleIndent_YqDtl WHERE SelfNumber=@Key AND UnitWjg=1 ORDER BY Sys_RecordNo"
    End Function
End Class
