''' <summary>
''' 销售定单统计: the orders of tableIdtName (set by the main window) placed in the range by the
''' clients of the chosen node (a salesperson, a client type or one client), each with its amount,
''' approval, work order, the quantities received and delivered, and settlement; the 总计 row sums
''' the amounts and quantities.
''' </summary>
Public Class frmSaleIdtTj
    Public tableIdtName As String

    Public Sub New()
        InitializeComponent()
        rptStruTblName = "Stru_Rpt_SaleIdtTj"
    End Sub

    Protected Overrides Sub SetReportKind()
        FillRptClientTree(TreeView1)
    End Sub

    Protected Overrides Sub btnList_Click()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor
        Reportdt.Clear()
        Dim dateFrom As Date = DTPfrom.Value.Date
        Dim dateTo As Date = DTPto.Value.Date.AddDays(1)
        For Each client As String In RptNodeKeys(TreeView1.SelectedNode)
            For Each r As DataRow In RptRows("SELECT * FROM " & tableIdtName & " WHERE ClientName=@Key" & RptInRange & " ORDER BY BillDate, SelfNumber", client, dateFrom, dateTo).Rows
                Dim dr As DataRow = Reportdt.NewRow
                CopyRptValues(r, dr)
                Reportdt.Rows.Add(dr)
            Next
        Next
        AddRptTotalRow(Reportdt, rptStruDT)
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub
End Class
