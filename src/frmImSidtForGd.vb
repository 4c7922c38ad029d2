''' <summary>
''' The sales order a new work order is made from: lists the approved orders that have no work
''' order yet; a double-click or OK hands the chosen order's number back in selfNumber.
''' </summary>
Public Class frmImSidtForGd
    Public selfNumber As String = ""

    Private Sub frmImSidtForGd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = InstanceReadOnlyDt("SELECT * FROM Idt_SaleIndent WHERE IdtChecked=1 AND IdtKdEnd=0 ORDER BY SelfNumber")
        SetAllGrdStyleB(0, 0, DataGridView1, InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID"))
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then btnOk.PerformClick()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请选择定单！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        selfNumber = CStr(DataGridView1.CurrentRow.Cells("SelfNumber").Value)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
