''' <summary>
''' Builds a cash and bank balance report from five payment tables: Pay_Sale and Pay_InCome count as
''' money in, while Pay_Buy, Pay_Other and Pay_Cost count as money out. On load it reads the column
''' layout from the structure table, builds the in-memory Report table the grid binds to, and adds
''' one tree node under the root for each distinct payment method. Selecting a node with children
''' (the root once methods exist) gives one summary row per method, and selecting a leaf gives one
''' detail row per bill. In both cases ListResult then appends a grand-total row. SetTableStru must
''' run before either report builder, because both write into Reportdt.
''' </summary>
Public Class frmCheckCashKc

    ''' <summary>
    ''' Passed to frmStyle and read twice: ordered by FieldID for grid styling, and ordered by
    ''' FieldCreateSort for building the report columns.
    ''' </summary>
    Public rptStruTblName As String = "Stru_Rpt_CashBill"
    ''' <summary>
    ''' FillallDt clears and refills these five tables on every detail refresh.
    ''' </summary>
    Dim SaleIncomDt As New DataTable    '销售收入
    Dim OhterIncomDt As New DataTable   '其它收入
    Dim BuyOutDt As New DataTable       '采购付款
    Dim OhterOutDt As New DataTable     '外加工付款
    Dim CostOutDt As New DataTable      '其它费用
    ''' <summary>
    ''' FillItemDt fills this with one row per distinct method, including a NULL row if any bill has
    ''' no method.
    ''' </summary>
    Dim ItemNameDt As New DataTable     '所有项目 
    Dim rptStruDT As New DataTable  '列表结构
    Dim ReportDs As New DataSet
    Dim Reportdt As DataTable
    ''' <summary>
    ''' SetTableStru sets this to the index of the last structure row whose kind is the key-column
    ''' kind.
    ''' </summary>
    Dim keyColIndex As Integer
    Dim rptPrnClass As New PrnArcClassB

    ''' <summary>
    ''' Used only for grid styling, and reloaded after the style dialog; rptStruDT defines the
    ''' actual columns.
    ''' </summary>
    Dim ListStructDt As DataTable
    Private Sub frmCheckCashKc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TreeView1.Visible = True
        DataGridView1.Visible = True
        ' Must be loaded before SetAllGrdStyleB, which styles the grid from it.
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldID")
        DTPto.Value = Today()
        Text = "现金/银行存款余额表"
        ' Tree children must exist before the root is expanded.
        FillChildNode()

        SetTableStru()
        ' The grid is bound to the Reportdt object itself, so later Clear and Rows.Add calls
        ' appear without rebinding.
        DataGridView1.DataSource = Reportdt
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        TreeView1.Nodes(0).Expand()
    End Sub
    Private Sub FillChildNode()
        Dim objConn As New SqlClient.SqlConnection(PubConnString)
        objConn.Open()
        ' Starts at -1 so that the first ReDim Preserve gives an array of length one.
        Dim iBook As Integer = -1
        Dim Itemarr() As String
        ' UNION removes duplicates across all five tables, so each method, and NULL, appears once.
        Dim sSql As String = "SELECT DISTINCT PayMethod FROM Pay_Sale UNION SELECT DISTINCT PayMethod FROM Pay_Buy UNION SELECT DISTINCT PayMethod FROM Pay_Other UNION SELECT DISTINCT PayMethod FROM Pay_Cost UNION SELECT DISTINCT PayMethod FROM Pay_InCome"
        Dim objCmd As New SqlClient.SqlCommand(sSql, objConn)
        Dim sdr As SqlClient.SqlDataReader = objCmd.ExecuteReader(CommandBehavior.SingleResult)
        While sdr.Read()
            iBook = iBook + 1
            ReDim Preserve Itemarr(iBook)
            If sdr.IsDBNull(0) Then
                ' The label "(null)" is what FillallDt checks for to switch to an IS NULL filter.
                Itemarr(iBook) = "(null)"
            Else
                Itemarr(iBook) = CStr(sdr.GetValue(0))
            End If
        End While
        sdr.Close()
        ' The array stays Nothing when the query returns no rows, so the root then gets no
        ' children.
        If Not Itemarr Is Nothing Then
            Dim parentNode As TreeNode = TreeView1.Nodes(0)
            Dim cnode As TreeNode
            For iBook = 0 To UBound(Itemarr, 1)
                cnode = New TreeNode(Itemarr(iBook))
                cnode.ImageIndex = 2
                cnode.SelectedImageIndex = 2
                parentNode.Nodes.Add(cnode)
            Next
        End If
        objConn.Close()
    End Sub
    Private Sub SetTableStru()
        Dim objConn As New SqlClient.SqlConnection(PubConnString)

        Dim objDataAdapter As New SqlClient.SqlDataAdapter
        Dim sSql As String = "SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort"
        objDataAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        Dim intResult As Integer
        ' Fill returns the number of rows added; with no structure rows Reportdt is never created.
        intResult = objDataAdapter.Fill(rptStruDT)
        If intResult <= 0 Then Exit Sub

        ' Tables.Add with an existing name throws, so this method is called only once, from Load.
        Reportdt = ReportDs.Tables.Add("Report")
        Dim colI As Integer
        For colI = 0 To rptStruDT.Rows.Count - 1
            If CStr(rptStruDT.Rows(colI).Item("FieldColumnKind")) = "主键列" Then keyColIndex = colI
            If CStr(rptStruDT.Rows(colI).Item("FieldColumnKind")) = "表达式列" Then
                ' Type.GetType needs a type name it can resolve, such as System.Double; expression
                ' columns are computed by the DataTable from FieldExpress.
                Reportdt.Columns.Add(CStr(rptStruDT.Rows(colI).Item("FieldName")), Type.GetType(CStr(rptStruDT.Rows(colI).Item("FieldDataKind"))), CStr(rptStruDT.Rows(colI).Item("FieldExpress")))
            Else
                Reportdt.Columns.Add(CStr(rptStruDT.Rows(colI).Item("FieldName")), Type.GetType(CStr(rptStruDT.Rows(colI).Item("FieldDataKind"))))
            End If
        Next
    End Sub
    Private Sub FillallDt()
        Dim sStartDate, sEndDate, sSql As String
        sSql = ""
        sStartDate = ""
        ' The escaped slashes keep "/" literal whatever the culture, and 23:59 takes in bills from
        ' the whole chosen day.
        sEndDate = "'" & String.Format("{0:MM\/dd\/yyyy}", DTPto.Value) & " 23:59" & "'"
        ' Despite its name, this holds the end-date filter plus ORDER BY, so it must go last in
        ' each statement; there is no lower date bound, so totals are cumulative.
        sStartDate = " AND BillDate<=" & sEndDate & " ORDER BY BillDate"
        ' The "(null)" node stands for bills with no method.
        Dim sMethod As String = If(TreeView1.SelectedNode.Text = "(null)", "PayMethod IS NULL", "PayMethod=@PayMethod")
        Dim objConn As New SqlClient.SqlConnection(PubConnString)
        objConn.Open()
        Dim objDtAdapter As New SqlClient.SqlDataAdapter
        sSql = "SELECT * FROM Pay_Sale WHERE " & sMethod & sStartDate
        objDtAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        ' The parameter is added even with the IS NULL filter, where the statement simply does not
        ' reference it.
        objDtAdapter.SelectCommand.Parameters.AddWithValue("@PayMethod", TreeView1.SelectedNode.Text)
        ' Clearing first stops rows from a previously selected method from staying in the table.
        SaleIncomDt.Clear()
        objDtAdapter.Fill(SaleIncomDt)

        sSql = "SELECT * FROM Pay_InCome WHERE " & sMethod & sStartDate
        objDtAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        objDtAdapter.SelectCommand.Parameters.AddWithValue("@PayMethod", TreeView1.SelectedNode.Text)
        OhterIncomDt.Clear()
        objDtAdapter.Fill(OhterIncomDt)

        sSql = "SELECT * FROM Pay_Buy WHERE " & sMethod & sStartDate
        objDtAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        objDtAdapter.SelectCommand.Parameters.AddWithValue("@PayMethod", TreeView1.SelectedNode.Text)
        BuyOutDt.Clear()
        objDtAdapter.Fill(BuyOutDt)

        sSql = "SELECT * FROM Pay_Other WHERE " & sMethod & sStartDate
        objDtAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        objDtAdapter.SelectCommand.Parameters.AddWithValue("@PayMethod", TreeView1.SelectedNode.Text)
        OhterOutDt.Clear()
        objDtAdapter.Fill(OhterOutDt)

        sSql = "SELECT * FROM Pay_Cost WHERE " & sMethod & sStartDate
        objDtAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        objDtAdapter.SelectCommand.Parameters.AddWithValue("@PayMethod", TreeView1.SelectedNode.Text)
        CostOutDt.Clear()
        objDtAdapter.Fill(CostOutDt)

        objConn.Close()
    End Sub
    ''' <summary>
    ''' Runs the same UNION as FillChildNode, so the summary rows line up with the tree's children.
    ''' </summary>
    Private Sub FillItemDt()
        Dim sSql As String
        Dim objConn As New SqlClient.SqlConnection(PubConnString)
        objConn.Open()
        Dim objCmd As New SqlClient.SqlDataAdapter

        sSql = ""
        sSql = "SELECT DISTINCT PayMethod FROM Pay_Sale UNION SELECT DISTINCT PayMethod FROM Pay_Buy UNION SELECT DISTINCT PayMethod FROM Pay_Other UNION SELECT DISTINCT PayMethod FROM Pay_Cost UNION SELECT DISTINCT PayMethod FROM Pay_InCome"
        objCmd.SelectCommand = New SqlClient.SqlCommand(sSql, objConn)
        ItemNameDt.Clear()
        objCmd.Fill(ItemNameDt)

        objConn.Close()
    End Sub
    ''' <summary>
    ''' Rows are added group by group: sales, other income, purchases, outsourcing, costs. Each
    ''' group is date-sorted only within itself. RowI runs on across groups, so two sales and one
    ''' income bill give No1, No2 and No3.
    ''' </summary>
    Private Sub gDetailReport()

        Reportdt.Clear()
        StatusBarPanel1.Text = ""
        StatusBarPanel2.Text = ""

        Dim i As Integer, RowI As Integer
        Dim dr As DataRow
        For i = 0 To SaleIncomDt.Rows.Count - 1
            RowI = RowI + 1
            dr = Reportdt.NewRow
            dr("SelfNumber") = "No" & RowI
            dr("BillDate") = SaleIncomDt.Rows(i).Item("BillDate")
            dr("PayMethod") = SaleIncomDt.Rows(i).Item("PayMethod")
            dr("ClientName") = SaleIncomDt.Rows(i).Item("ClientName")
            ' Sales, purchase and outsourcing rows get a fixed subject, while income and cost rows
            ' take AccSub from their own tables.
            dr("AccSub") = "销售收款"
            dr("BillIn") = SaleIncomDt.Rows(i).Item("PaySum")
            ' The other side is set to zero so that the sums in ListResult cover every row.
            dr("BillOut") = 0
            Reportdt.Rows.Add(dr)
        Next
        For i = 0 To OhterIncomDt.Rows.Count - 1
            RowI = RowI + 1
            dr = Reportdt.NewRow
            dr("SelfNumber") = "No" & RowI
            dr("BillDate") = OhterIncomDt.Rows(i).Item("BillDate")
            dr("PayMethod") = OhterIncomDt.Rows(i).Item("PayMethod")
            dr("ClientName") = OhterIncomDt.Rows(i).Item("ClientName")
            dr("AccSub") = OhterIncomDt.Rows(i).Item("AccSub")
            dr("BillIn") = OhterIncomDt.Rows(i).Item("PaySum")
            dr("BillOut") = 0
            Reportdt.Rows.Add(dr)
        Next
        For i = 0 To BuyOutDt.Rows.Count - 1
            RowI = RowI + 1
            dr = Reportdt.NewRow
            dr("SelfNumber") = "No" & RowI
            dr("BillDate") = BuyOutDt.Rows(i).Item("BillDate")
            dr("PayMethod") = BuyOutDt.Rows(i).Item("PayMethod")
            dr("ClientName") = BuyOutDt.Rows(i).Item("ClientName")
            dr("AccSub") = "采购付款"
            dr("BillIn") = 0
            dr("BillOut") = BuyOutDt.Rows(i).Item("PaySum")
            Reportdt.Rows.Add(dr)
        Next
        For i = 0 To OhterOutDt.Rows.Count - 1
            RowI = RowI + 1
            dr = Reportdt.NewRow
            dr("SelfNumber") = "No" & RowI
            dr("BillDate") = OhterOutDt.Rows(i).Item("BillDate")
            dr("PayMethod") = OhterOutDt.Rows(i).Item("PayMethod")
            dr("ClientName") = OhterOutDt.Rows(i).Item("ClientName")
            dr("AccSub") = "外加工付款"
            dr("BillIn") = 0
            dr("BillOut") = OhterOutDt.Rows(i).Item("PaySum")
            Reportdt.Rows.Add(dr)
        Next
        For i = 0 To CostOutDt.Rows.Count - 1
            RowI = RowI + 1
            dr = Reportdt.NewRow
            dr("SelfNumber") = "No" & RowI
            dr("BillDate") = CostOutDt.Rows(i).Item("BillDate")
            dr("PayMethod") = CostOutDt.Rows(i).Item("PayMethod")
            dr("ClientName") = CostOutDt.Rows(i).Item("ClientName")
            dr("AccSub") = CostOutDt.Rows(i).Item("AccSub")
            dr("BillIn") = 0
            dr("BillOut") = CostOutDt.Rows(i).Item("PaySum")
            Reportdt.Rows.Add(dr)
        Next
    End Sub
    ''' <summary>
    ''' For each method, runs one SUM query per payment table and writes a single row with total in
    ''' and total out.
    ''' </summary>
    Private Sub gZongReport()
        Reportdt.Clear()

        Dim RowI As Integer
        Dim sWhere, sEndDate, sSql As String
        sWhere = ""
        sEndDate = "'" & String.Format("{0:MM\/dd\/yyyy}", DTPto.Value) & " 23:59" & "'"
        ' Only an upper date bound is used, so each row is the balance up to the chosen day.
        sWhere = sWhere & " AND BillDate<=" & sEndDate

        '------依次统计现金表(开始)----------------------------
        Dim objConn As SqlClient.SqlConnection
        objConn = New SqlClient.SqlConnection(PubConnString)
        objConn.Open()
        ' The order matters: indexes 0 and 1 are income and 2 to 4 are outgoing, which the sums
        ' after the loop rely on.
        Dim FieldName(4) As String
        Dim fieldDblValue(4) As Double
        FieldName(0) = "Pay_Sale"
        FieldName(1) = "Pay_InCome"
        FieldName(2) = "Pay_Buy"
        FieldName(3) = "Pay_Other"
        FieldName(4) = "Pay_Cost"
        Dim fj As Integer
        Dim sTitle As String
        For RowI = 0 To ItemNameDt.Rows.Count - 1
            ' A NULL method is shown as "(null)" and queried with IS NULL.
            If IsDBNull(ItemNameDt.Rows(RowI).Item("PayMethod")) Then
                sTitle = "(null)"
            Else
                sTitle = ItemNameDt.Rows(RowI).Item("PayMethod")
            End If
            For fj = 0 To UBound(FieldName, 1)
                '统计(开始)----------------------
                Try
                    Dim objDr As SqlClient.SqlDataReader
                    Dim iCashIn As Double
                    ' SUM over no matching rows returns NULL, which the check below turns into 0.
                    ' For example, sales of 500, income of 200 and purchases of 300 give In 700
                    ' and Out 300.
                    sSql = "SELECT sum(" & FieldName(fj) & ".PaySum) AS S1 FROM " & FieldName(fj) & If(IsDBNull(ItemNameDt.Rows(RowI).Item("PayMethod")), " WHERE PayMethod IS NULL", " WHERE PayMethod=@PayMethod") & sWhere
                    Dim objCmd As New SqlClient.SqlCommand(sSql, objConn)
                    objCmd.Parameters.AddWithValue("@PayMethod", sTitle)
                    objDr = objCmd.ExecuteReader(CommandBehavior.SingleRow)
                    objDr.Read()
                    If objDr.IsDBNull(0) Then
                        iCashIn = 0
                    Else
                        iCashIn = CDbl(objDr(0))
                    End If
                    objDr.Close()
                    fieldDblValue(fj) = iCashIn
                Catch ex As Exception ' 这里全部错误捕获
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                End Try
            Next
            '统计(结束)----------------------
            Dim cashIn As Double, cashOut As Double
            cashIn = fieldDblValue(0) + fieldDblValue(1)
            cashOut = fieldDblValue(2) + fieldDblValue(3) + fieldDblValue(4)
            Dim dr As DataRow
            dr = Reportdt.NewRow
            ' RowI starts at 0 here, so summary numbering begins at No0.
            dr("SelfNumber") = "No" & RowI
            dr("PayMethod") = sTitle
            dr("BillIn") = cashIn
            dr("BillOut") = cashOut
            Reportdt.Rows.Add(dr)
        Next

        objConn.Close()
    End Sub
    ''' <summary>
    ''' Appends a total row that puts the total label in the key column and a Compute sum in each
    ''' column flagged FieldPrnFront. The sum runs before the row is added, so the total never
    ''' counts itself. An empty report gets no total row.
    ''' </summary>
    Private Sub ListResult()
        Dim colI As Integer = 0
        If Reportdt.Rows.Count <= 0 Then Exit Sub
        Dim dr As DataRow
        dr = Reportdt.NewRow
        Dim exprdata As String
        For colI = 0 To rptStruDT.Rows.Count - 1
            If CStr(rptStruDT.Rows(colI).Item("FieldColumnKind")) = "主键列" Then
                dr(CStr(rptStruDT.Rows(colI).Item("FieldName"))) = "总计"

            ElseIf CBool(rptStruDT.Rows(colI).Item("FieldPrnFront")) Then
                exprdata = "sum(" & CStr(rptStruDT.Rows(colI).Item("FieldName")) & ")"
                dr(CStr(rptStruDT.Rows(colI).Item("FieldName"))) = CDbl(Reportdt.Compute(exprdata, Nothing))
            End If
        Next
        Reportdt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Not bound to an event; AfterSelect and the List toolbar button call it. A node with children
    ''' gets the summary, and a leaf gets the detail for that method.
    ''' </summary>
    Private Sub btnList_Click()
        Cursor = Cursors.WaitCursor
        If TreeView1.SelectedNode Is Nothing Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        If TreeView1.SelectedNode.GetNodeCount(True) <> 0 Then
            FillItemDt()
            gZongReport()
        Else
            FillallDt()
            gDetailReport()
        End If
        ListResult()

        ' The count includes the total row.
        StatusBarPanel1.Text = "共有 " & Reportdt.Rows.Count & " 条记录！"
        Cursor = Cursors.Default
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        btnList_Click()
    End Sub
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Cursor = Cursors.WaitCursor
        ' Buttons are told apart by their Tag text.
        Select Case CStr(e.Button.Tag)
            Case "List"
                If Not TreeView1.SelectedNode Is Nothing Then
                    btnList_Click()
                End If
            Case "Caption"
                Dim fStyle As New frmStyle
                fStyle.struTableName = rptStruTblName
                Dim result As DialogResult = fStyle.ShowDialog
                If result = DialogResult.OK Then
                    ' Only the grid styling is reloaded; the columns already built in Reportdt
                    ' stay as they are.
                    ListStructDt.Clear()
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
                End If
            Case "Excel"
                Cursor = Cursors.WaitCursor
                ExportToExcelByDgd2B(DataGridView1)
                Cursor = Cursors.Default
            Case "Exit"
                Me.Close()
        End Select
        Cursor = Cursors.Default
    End Sub
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Five header lines for the printer class; the last one is StatusBarPanel2, which each
        ' detail refresh blanks.
        Dim txtPrintStr(4) As String
        txtPrintStr(0) = pDanweiName
        txtPrintStr(1) = Text
        If Not TreeView1.SelectedNode Is Nothing Then
            txtPrintStr(2) = "查询范围：" & TreeView1.SelectedNode.Text
        End If
        txtPrintStr(3) = "截至日期：" & DTPto.Text
        txtPrintStr(4) = StatusBarPanel2.Text

        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = txtPrintStr
        ' Set before each print so the page starts in landscape (horizontal) layout.
        rptPrnClass.initPaperHeng = True
        rptPrnClass.PrnGrdResult()
    End Sub

    ''' <summary>
    ''' Uses the same header setup as mnuPrint_Click but opens a preview instead of printing.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim txtPrintStr(4) As String
        txtPrintStr(0) = pDanweiName
        txtPrintStr(1) = Text
        If Not TreeView1.SelectedNode Is Nothing Then
            txtPrintStr(2) = "查询范围：" & TreeView1.SelectedNode.Text
        End If
        txtPrintStr(3) = "截至日期：" & DTPto.Text
        txtPrintStr(4) = StatusBarPanel2.Text
        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = txtPrintStr
        rptPrnClass.initPaperHeng = True
        rptPrnClass.PrnGrdResultView()
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        ' The page settings are kept in rptPrnClass, so later print and preview calls reuse them.
        rptPrnClass.ResultPageSet()
    End Sub

End Class
