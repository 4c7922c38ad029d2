''' <summary>
''' Finished goods from sales orders. strAddTableName (Idt_ProductOut or Idt_ProductIn) names the
''' document. The window lists the chosen client's approved orders that still have goods to
''' deliver or to put into stock, with the quantity left; the ticked orders become the lines of a
''' new document in frmTypeINx, which calls RefList_Click when it closes.
''' </summary>
Public Class frmImSaleIdtData
    Public strAddTableName As String
    Private lineDt As DataTable

    Private Sub frmImSaleIdtData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strAddTableName = "Idt_ProductOut" Then
            Me.Text = "成品出库单——选择定单"
        Else
            Me.Text = "成品入库单——选择定单"
        End If
        FillCombox(False, ComClientName, "SELECT DISTINCT ClientName FROM Idt_SaleIndent WHERE IdtChecked=1 ORDER BY ClientName")
    End Sub

    ''' <summary>
    ''' Lists the client's orders again; frmTypeINx calls it when a document it was given closes.
    ''' </summary>
    Public Sub RefList_Click() Handles RefList.Click, ComClientName.SelectedIndexChanged
        If Me.IsDisposed Then Return
        Dim sql As String
        If strAddTableName = "Idt_ProductOut" Then
            sql = "SELECT SelfNumber AS IndentNumber,GoodsName,GoodsCountry,GoodsVersion,GoodsMetering,GoodsAmount-ISNULL(GoodsOutAmount,0) AS GoodsAmount,GoodsPrice,SalesPerson" _
                & " FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtJiaoHuoEnd=0 AND ClientName=@Key ORDER BY SelfNumber"
        Else
            sql = "SELECT SelfNumber AS IndentNumber,GoodsName,GoodsCountry,GoodsVersion,GoodsMetering,GoodsAmount-ISNULL(GoodsInAmount,0) AS GoodsAmount,GoodsPrice,SalesPerson" _
                & " FROM Idt_SaleIndent WHERE IdtChecked=1 AND GoodsAmount>ISNULL(GoodsInAmount,0) AND ClientName=@Key ORDER BY SelfNumber"
        End If
        lineDt = FillImportRows(DataGridView1, sql, ComClientName.Text, strAddTableName & "_Dtl")
        DataGridView1.Columns("SalesPerson").Visible = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        Dim picked() As DataRow = {}
        If lineDt IsNot Nothing Then
            ' The row's edit too: Select sees only the rows' committed values.
            BindingContext(lineDt).EndCurrentEdit()
            picked = lineDt.Select("IsSelect=True")
        End If
        If picked.Length = 0 Then
            MsgBox("请选择定单！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim fr As New frmTypeINx
        fr.tableIdtName = strAddTableName
        fr.useProuductForm = Me
        fr.Show(Me)
        fr.Cre_NewDan()
        fr.usedIdtPubDt.Rows(0)("ClientName") = ComClientName.Text
        fr.usedIdtPubDt.Rows(0)("SalesPerson") = picked(0)("SalesPerson")
        AddSelectedRows(lineDt, fr.usedIdtDtlDt)
    End Sub
End Class
