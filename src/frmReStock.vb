Imports System.Data.SqlClient

''' <summary>
''' 库存材料盘点: the materials of the chosen class with their book stock on the count date
''' (refNewCurGoodsStoreB); the counted amounts are typed in, the difference and its value follow,
''' and the count is saved to GoodsPanDian_Buy as one numbered stocktake, a row per material.
''' </summary>
Public Class frmReStock
    Private PdDs As New DataSet
    Private PdDA As New SqlDataAdapter
    Private WithEvents PdDt As DataTable
    Private ListStructDt As DataTable
    Private idtTablePrdfix As String = ""

    Private Sub frmReStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_GoodsPanDian_Buy ORDER BY FieldID")
        idtTablePrdfix = IdtNumberPrefix("GoodsPanDian_Buy")
        DTPdate.Value = Today
        FillSourceList(DataGridView2, "SELECT GoodsSysID,GoodsTopID FROM GoodsKind_Buy ORDER BY GoodsTopID,GoodsSysID", "材料类别", "材料大类")
        ' Matches no row: the grid gets the table's columns, and the adapter a select to save through.
        FillOriginalTable(PdDs, PdDA, "SELECT * FROM GoodsPanDian_Buy WHERE Sys_RecordNo=-100000", "GoodsPanDian_Buy")
        PdDt = PdDs.Tables("GoodsPanDian_Buy")
        DataGridView1.DataSource = PdDt
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        refLines()
    End Sub

    ''' <summary>A new count of the chosen class: every material with its book stock at the end of the count date.</summary>
    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim arcDt As New DataTable
        Dim da As New SqlDataAdapter("SELECT * FROM GoodsArc_Buy WHERE GoodsSysID=@GoodsSysID ORDER BY GoodsName", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@GoodsSysID", CStr(DataGridView2.CurrentRow.Cells(0).Value))
        da.Fill(arcDt)
        refNewCurGoodsStoreB(arcDt, " AND BillDate<='" & String.Format("{0:MM\/dd\/yyyy}", DTPdate.Value) & " 23:59'", False, kchxFangshi)
        PdDt.Clear()
        For Each arc As DataRow In arcDt.Rows
            Dim dr As DataRow = PdDt.NewRow
            dr("GoodsTopID") = arc("GoodsTopID")
            dr("GoodsSysID") = arc("GoodsSysID")
            dr("GoodsName") = arc("GoodsName")
            dr("GoodsMetering") = arc("GoodsMetering")
            dr("GoodsPrice") = arc("GoodsPrice")
            dr("GoodsKcAmount") = arc("GoodsCurAmount")
            dr("GoodsPdAmount") = arc("GoodsCurAmount")
            PdDt.Rows.Add(dr)
        Next
        txtSelfNumber.Text = ""
        StatusBarPanel1.Text = "共有 " & PdDt.Rows.Count & " 种材料"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PdDt_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles PdDt.ColumnChanged
        If e.Column.ColumnName <> "GoodsPdAmount" Then Exit Sub
        e.Row("GoodsYkAmount") = MayBeNullToDbl(e.Row("GoodsPdAmount")) - MayBeNullToDbl(e.Row("GoodsKcAmount"))
        e.Row("GoodsYkSum") = CDbl(e.Row("GoodsYkAmount")) * MayBeNullToDbl(e.Row("GoodsPrice"))
    End Sub

    ''' <summary>The first save numbers the count; a later one saves the corrections under the same number.</summary>
    Private Sub SaveCount()
        DataGridView1.EndEdit()
        If PdDt.Rows.Count = 0 Then
            MsgBox("没有盘点的材料，不能保存！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> DialogResult.OK Then Exit Sub
        If txtSelfNumber.Text = "" Then
            txtSelfNumber.Text = IdtNumber(idtTablePrdfix, GetCurIdtNumber("GoodsPanDian_Buy") + 1)
        End If
        Dim recNo As Long = TableMaxRecord("GoodsPanDian_Buy", "Sys_RecordNo")
        For Each dr As DataRow In PdDt.Rows
            If dr.RowState = DataRowState.Added Then
                recNo = recNo + 1
                dr("Sys_RecordNo") = recNo
            End If
            dr("SelfNumber") = txtSelfNumber.Text
            dr("BillDate") = DTPdate.Value.Date
            dr("WritePerson") = CurrentUserName
            dr("idtMemo1") = txtMemo.Text
        Next
        UpdOriginalTable(PdDs, PdDA, "GoodsPanDian_Buy")
        If Not PdDs.HasChanges() Then StatusBarPanel1.Text = "盘点单 " & txtSelfNumber.Text & " 已保存"
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case CStr(e.Button.Tag)
            Case "List"
                refLines()
            Case "Save"
                SaveCount()
            Case "Caption"
                EditGridLayout("Stru_GoodsPanDian_Buy", "FieldID", DataGridView1, ListStructDt)
            Case "Exit"
                Me.Close()
        End Select
    End Sub
End Class
