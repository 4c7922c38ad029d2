''' <summary>
''' Material import; strAddTableName names the document. A goods-in note takes the lines of a
''' purchase notice not yet received, with its number and supplier in the header (saving marks
''' IdtGdsIn); a purchase return takes the lines of a goods-in note at the discounted price, with
''' its supplier; a loss report takes materials of a class from the archive, the amounts entered here.
''' </summary>
Public Class frmImBuyData
    Public idtDtlDt As DataTable
    Public idtPubDt As DataTable
    Public strAddTableName As String
    Private lineDt As DataTable

    Private Sub frmImBuyData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strAddTableName = "Idt_GoodsIn" Then
            FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName FROM Idt_BuyForm WHERE IdtGdsIn=0 ORDER BY SelfNumber", "采购单号", "供应商")
        ElseIf strAddTableName = "Idt_GoodsInOut" Then
            FillSourceList(DataGridView2, "SELECT SelfNumber,ClientName FROM Idt_GoodsIn ORDER BY SelfNumber", "入库单号", "供应商")
        Else
            FillSourceList(DataGridView2, "SELECT GoodsSysID,GoodsTopID FROM GoodsKind_Buy ORDER BY GoodsTopID,GoodsSysID", "材料类别", "材料大类")
        End If
        refLines()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        Dim sql As String
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        If strAddTableName = "Idt_GoodsIn" Then
            sql = "SELECT GoodsName,GoodsMetering,GoodsAmount,GoodsPrice,1 AS GoodsDiscount,GoodsTransSum FROM Idt_BuyForm_Dtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        ElseIf strAddTableName = "Idt_GoodsInOut" Then
            sql = "SELECT GoodsName,GoodsMetering,GoodsAmount,GoodsPrice*ISNULL(GoodsDiscount,1) AS GoodsPrice FROM Idt_GoodsIn_Dtl WHERE SelfNumber=@Key ORDER BY Sys_RecordNo"
        Else
            sql = "SELECT GoodsName,GoodsMetering,0 AS GoodsAmount,GoodsPrice FROM GoodsArc_Buy WHERE GoodsSysID=@Key ORDER BY GoodsName"
        End If
        lineDt = FillImportRows(DataGridView1, sql, CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        If AddSelectedRows(lineDt, idtDtlDt) > 0 And strAddTableName <> "Idt_GoodsLose" Then
            If strAddTableName = "Idt_GoodsIn" Then idtPubDt.Rows(0)("IndentNumber") = DataGridView2.CurrentRow.Cells(0).Value
            idtPubDt.Rows(0)("ClientName") = DataGridView2.CurrentRow.Cells(1).Value
        End If
    End Sub
End Class
