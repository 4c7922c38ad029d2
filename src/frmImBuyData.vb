''' <summary>
''' Material import; strAddTableName names the document. A goods-in note takes the lines of a
''' purchase notice not yet received, with its number and supplier in the header (saving marks
''' IdtGdsIn); a purchase return takes the lines of a goods-in note at the discounted price, with
''' its supplier; a loss report takes materials of a class from the archive, the amounts entered here.
''' </summary>
Public Class frmImBuyData
    Inherits frmImDtlLines
    Public strAddTableName As String

    Private Sub frmImBuyData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "导入材料"
        If strAddTableName = "Idt_GoodsIn" Then
            ListSources("SELECT SelfNumber,ClientName FROM Idt_BuyForm WHERE IdtGdsIn=0 ORDER BY SelfNumber", "采购单号", "供应商")
        ElseIf strAddTableName = "Idt_GoodsInOut" Then
            ListSources("SELECT SelfNumber,ClientName FROM Idt_GoodsIn ORDER BY SelfNumber", "入库单号", "供应商")
        Else
            ListSources("SELECT GoodsSysID,GoodsTopID FROM GoodsKind_Buy ORDER BY GoodsTopID,GoodsSysID", "材料类别", "材料大类")
        End If
    End Sub

    Protected Overrides Function LineSql() As String
        If strAddTableName = "Idt_GoodsIn" Then
            Return "SELECT GoodsName,GoodsMetering,GoodsAmount,GoodsPrice,1 AS GoodsDiscount,GoodsTransSum FROM Idt_BuyForm_Dtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        ElseIf strAddTableName = "Idt_GoodsInOut" Then
            Return "SELECT GoodsName,GoodsMetering,GoodsAmount,GoodsPrice*ISNULL(GoodsDiscount,1) AS GoodsPrice FROM Idt_GoodsIn_Dtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        Else
            Return "SELECT GoodsName,GoodsMetering,0 AS GoodsAmount,GoodsPrice FROM GoodsArc_Buy WHERE GoodsSysID=@Key ORDER BY GoodsName"
        End If
    End Function

    Protected Overrides Sub TakeHeader(ByVal source As DataGridViewRow)
        If strAddTableName = "Idt_GoodsLose" Then Exit Sub
        If strAddTableName = "Idt_GoodsIn" Then MyBase.TakeHeader(source)
        idtPubDt.Rows(0)("ClientName") = source.Cells(1).Value
    End Sub
End Class
