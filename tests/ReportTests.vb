''' <summary>The report windows (frmReport, frmRptMonth, frmRptDtl, frmRptDtlBuy, frmRptSaleCost) as the main window opens them,
''' over documents the tests enter. Each test has its own names, so that the reports of one show none of another's.</summary>
Public Class ReportTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    Private ReadOnly before As Date = Today.AddMonths(-2)

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    Private Shared Function Open(struName As String, Optional goods As Boolean = False) As frmReport
        Dim f As New frmReport With {.rptStruTblName = struName}
        If goods Then f.isGoodRelReport = True
        f.Show()
        Return f
    End Function

    ''' <summary>Selects the first node under nodes with this text, as a click on it does.</summary>
    Private Shared Sub Choose(tree As TreeView, text As String)
        tree.SelectedNode = Nothing
        tree.SelectedNode = Nodes(tree.Nodes).First(Function(n) n.Text = text)
    End Sub

    Private Shared Function Nodes(list As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return list.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(Nodes(n.Nodes)))
    End Function

    ''' <summary>The report's rows, each as the values of these columns joined by spaces.</summary>
    Private Shared Function Report(grid As DataGridView, ParamArray columns As String()) As String()
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(
            Function(r) String.Join(" ", columns.Select(Function(c) Convert.ToString(r(c))))).ToArray()
    End Function

    Private Sub Order(no As String, client As String, sum As Double, checkedOrder As Boolean, billDate As Date)
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, BillDate, ClientName, GoodsName, GoodsAmount, GoodsSum, IdtChecked) VALUES (@n, @d, @c, N'产品画册', 1000, @s, @k)",
                   no, billDate, client, sum, checkedOrder)
    End Sub

    <Fact>
    Public Sub ReceivablesByOrderOpenWithTheDebtBeforeTheRange()
        db.Execute("INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, InitDebt) VALUES (N'应收甲客户', N'出版社', N'应收甲', 300), (N'应收乙客户', N'出版社', N'应收甲', NULL)")
        Order("DD-YS-01", "应收甲客户", 1000, True, before)
        Order("DD-YS-02", "应收甲客户", 2500, True, Today)
        Order("DD-YS-03", "应收甲客户", 800, False, Today)
        Order("DD-YS-04", "应收乙客户", 400, True, Today)
        db.Execute("INSERT INTO Pay_Sale (SelfNumber, BillDate, ClientName, PaySum, RecedeSum) VALUES (N'SK-YS-01', @d, N'应收甲客户', 2000, 100)", Today)
        Dim f = Open("Stru_Rpt_Debt_SaleClient")
        Choose(f.TreeView1, "应收甲")
        Assert.Equal({"应收甲客户 1300 2500 100 2000 1700", "应收乙客户 0 400 0 0 400", "总计 1300 2900 100 2000 2100"},
                     Report(f.DataGridView1, "ClientName", "InitDebt", "AddSum", "SubSum", "PaySum", "DebtSum"))
        f.Close()
    End Sub
End Class
