Imports System.Data.SqlClient

''' <summary>
''' 修改单据: the documents of tableIdtName (set by the main window before ShowDialog) dated from
''' DTPfrom to DTPto, one row each (layout Stru_T); the chosen one opens in frmTypeINx to be
''' modified, and the list is read again when that window closes.
''' </summary>
Public Class frmFindToModify
    Public tableIdtName As String
    ''' <summary>
    ''' Filled in place by refIdtList and bound to the grid once at load, so every refresh shows in
    ''' the grid without binding it again.
    ''' </summary>
    Private listDt As New DataTable

    Private Sub frmFindToModify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If AllTablesValue gives Nothing, the window keeps its designer title.
        Dim caption As Object = AllTablesValue(tableIdtName, "TableCaption")
        If Not caption Is Nothing Then Me.Text = "修改" & CStr(caption)

        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        DTPto.Value = Today
        refIdtList()
        DataGridView1.DataSource = listDt
        SetAllGrdStyleB(0, 0, DataGridView1, InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & " ORDER BY FieldID"))
    End Sub

    Private Sub refIdtList()
        Dim da As New SqlDataAdapter("SELECT * FROM " & tableIdtName & " WHERE BillDate>=@DateFrom AND BillDate<@DateTo ORDER BY SelfNumber", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        ' The upper bound is the day after DTPto and is exclusive, so the whole last day is
        ' included: DTPto on the 5th gives BillDate before the 6th at midnight.
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        ' Cleared first so that a repeat Fill replaces the rows instead of adding to them.
        listDt.Clear()
        da.Fill(listDt)
        StatusBarPanel1.Text = "共有 " & CStr(listDt.Rows.Count) & " 张单据"
    End Sub

    Private Sub ModifyCurIdt()
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请先选择单据！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim fIdt As New frmTypeINx
        fIdt.tableIdtName = tableIdtName
        fIdt.isNewAdd = False
        ' Read through the bound DataRowView, so the key comes from the chosen row even when the
        ' grid is sorted.
        fIdt.modifySelfNumber = CStr(CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView)("SelfNumber"))
        fIdt.ShowDialog()
        ' Runs after the modal window closes, so the list shows the edits just saved.
        refIdtList()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "List"
                refIdtList()
            Case "Modify"
                ModifyCurIdt()
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex is -1 on the header row, so double-clicking a column header opens nothing.
        If e.RowIndex >= 0 Then ModifyCurIdt()
    End Sub
End Class
