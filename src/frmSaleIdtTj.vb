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

    Protected Overrides Sub ListNode(ByVal node As TreeNode, ByVal dateFrom As Date, ByVal dateTo As Date)
        ListKeyRows(node, "SELECT * FROM " & tableIdtName & " WHERE ClientName=@Key" & RptInRange & " ORDER BY BillDate, SelfNumber", dateFrom, dateTo)
    End Sub
End Class
