''' <summary>
''' The window of the period reports frmReport, frmRptDtl, frmRptSaleCost, frmSaleIdtTj, frmSaleDtlTj,
''' frmQueryJitaiTime and frmGdJdque: the report of the structure table rptStruTblName over a period
''' (the month so far when it opens), with a tree of what it is run for; each report sets its kind
''' and lists the chosen node (ListNode), the base adding the 总计 row and the count. Layout, print
''' and Excel.
''' </summary>
Public Class frmRptBase
    Public rptStruTblName As String
    Protected rptStruDT As DataTable
    Protected Reportdt As DataTable
    ''' <summary>The caption of the tree node in the printed scope.</summary>
    Protected scopeCaption As String = "查询范围："
    Private rptPrnClass As New PrnArcClassB

    Private Sub frmRptBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' rptStruTblName must be set before the form loads.
        rptStruDT = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort")
        Reportdt = CreateRptTable(rptStruDT)
        DTPfrom.Value = DateSerial(Year(Today), Month(Today), 1)
        DTPto.Value = Today
        SetReportKind()
        DataGridView1.DataSource = Reportdt
        SetAllGrdStyleB(0, 0, DataGridView1, rptStruDT)
    End Sub

    ''' <summary>The report's title, tree and queries.</summary>
    Protected Overridable Sub SetReportKind()
    End Sub

    ''' <summary>
    ''' Lists the report of the chosen node over the period: its rows (ListNode), the 总计 row and the
    ''' count. A report whose count or total row differs lists by its own.
    ''' </summary>
    Protected Overridable Sub btnList_Click()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor
        Reportdt.Clear()
        ListNode(TreeView1.SelectedNode, RangeFrom(), RangeTo())
        AddRptTotalRow(Reportdt, rptStruDT)
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>Fills Reportdt with the rows of node from dateFrom up to (not including) dateTo.</summary>
    Protected Overridable Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
    End Sub

    ''' <summary>The start of the range: the start of DTPfrom's day.</summary>
    Protected Function RangeFrom() As Date
        Return DTPfrom.Value.Date
    End Function

    ''' <summary>The end of the range, not included: the end of DTPto's day.</summary>
    Protected Function RangeTo() As Date
        Return DTPto.Value.Date.AddDays(1)
    End Function

    ''' <summary>
    ''' A row per row the query sqlStr gives for each name under node (RptNodeKeys, as @Key), in
    ''' that order, its values copied into the columns of the same name. With sumCols, each of those
    ''' columns then adds the sum its query in sumSqls gives for the row's SelfNumber (as @Key), in
    ''' turn: a column named twice holds both sums.
    ''' </summary>
    Protected Sub ListKeyRows(ByVal node As TreeNode, ByVal sqlStr As String, ByVal dateFrom As Date, ByVal dateTo As Date,
                              Optional ByVal sumCols() As String = Nothing, Optional ByVal sumSqls() As String = Nothing)
        For Each key As String In RptNodeKeys(node)
            For Each r As DataRow In RptRows(sqlStr, key, dateFrom, dateTo).Rows
                Dim dr As DataRow = Reportdt.NewRow
                CopyRptValues(r, dr)
                If sumCols IsNot Nothing Then
                    For i As Integer = 0 To sumCols.Length - 1
                        dr(sumCols(i)) = MayBeNullToDbl(dr(sumCols(i))) + RptSum(sumSqls(i), CStr(r("SelfNumber")), dateFrom, dateTo)
                    Next
                End If
                Reportdt.Rows.Add(dr)
            Next
        Next
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        btnList_Click()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case CStr(e.Button.Tag)
            Case "List"
                btnList_Click()
            Case "Caption"
                ' Only the grid style is reapplied; a changed column set shows when the form is reopened.
                EditGridLayout(rptStruTblName, "FieldCreateSort", DataGridView1, rptStruDT)
            Case "Excel"
                Cursor = Cursors.WaitCursor
                ExportToExcelByDgd2B(DataGridView1)
                Cursor = Cursors.Default
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Function ScopeText() As String
        If TreeView1.SelectedNode Is Nothing Then Return ""
        Return scopeCaption & TreeView1.SelectedNode.Text
    End Function

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        PrintRpt(rptPrnClass, DataGridView1, Text, ScopeText(), "日期：" & DTPfrom.Text & " 至 " & DTPto.Text, sender Is mnuPrintView)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
