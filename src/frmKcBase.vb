''' <summary>
''' The window of the stock queries frmCheckKc and frmCheckSelfKc: a tree of what is queried, the
''' date, and the report grid built from the query's structure table, listed with its 总计 row
''' when a node is chosen; layout, print and Excel.
''' </summary>
Public Class frmKcBase
    Protected Reportdt As DataTable
    Private rptStruTblName As String
    Private rptStruDT As DataTable
    Private ListStructDt As DataTable
    Private rptPrnClass As New PrnArcClassB

    ''' <summary>Builds the report of the structure table struTblName and the tree, up to today.</summary>
    Protected Sub InitReport(ByVal struTblName As String)
        rptStruTblName = struTblName
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldID")
        rptStruDT = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort")
        Reportdt = CreateRptTable(rptStruDT)
        DTPto.Value = Today()
        FillChildNode()
        DataGridView1.DataSource = Reportdt
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        TreeView1.Nodes(0).Expand()
    End Sub

    ''' <summary>Fills the tree under its root.</summary>
    Protected Overridable Sub FillChildNode()
    End Sub

    ''' <summary>Fills Reportdt with the rows of the chosen node.</summary>
    Protected Overridable Sub ListNode(ByVal node As TreeNode)
    End Sub

    Private Sub btnList_Click()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor
        ListNode(TreeView1.SelectedNode)
        AddRptTotalRow(Reportdt, rptStruDT)
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        btnList_Click()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "List"
                btnList_Click()
            Case "Caption"
                EditGridLayout(rptStruTblName, "FieldID", DataGridView1, ListStructDt)
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Exit"
                Me.Close()
        End Select
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        Dim scope As String = ""
        If Not TreeView1.SelectedNode Is Nothing Then scope = "查询范围：" & TreeView1.SelectedNode.Text
        PrintRpt(rptPrnClass, DataGridView1, Text, scope, "截至日期：" & DTPto.Text, sender Is mnuPrintView)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
