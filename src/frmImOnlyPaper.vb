''' <summary>
''' Paper from the material archive for a work order's paper line: lists the four paper kinds;
''' a double-click or OK hands the chosen row back in selPaperDgvRow (its cells GoodsTopID,
''' GoodsSize, GoodsSizeX/Y, GoodsWeight, GoodsName, GoodsPriceD and GoodsPrice are read).
''' </summary>
Public Class frmImOnlyPaper
    Public selPaperDgvRow As DataGridViewRow

    Private Sub frmImOnlyPaper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = InstanceReadOnlyDt("SELECT * FROM GoodsArc_Buy WHERE GoodsTopID IN ('普通单张纸','普通卷筒纸','特种单张纸','特种卷筒纸') ORDER BY GoodsName")
        SetAllGrdStyleB(0, 0, DataGridView1, InstanceReadOnlyDt("SELECT * FROM Stru_GoodsArc_Buy ORDER BY FieldID"))
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then btnOk.PerformClick()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请选择纸张！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        selPaperDgvRow = DataGridView1.CurrentRow
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
