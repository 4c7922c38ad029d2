Imports System.Data.SqlClient

''' <summary>
''' What the report windows frmReport, frmRptMonth, frmRptDtl, frmRptDtlBuy and frmRptSaleCost
''' share: the report table built from its structure table and its 总计 row (as frmCheckCashKc
''' builds them), sums over a date range, the trees of names a report is run for, and printing;
''' and the 表格布局 dialog of a grid laid out by a structure table, which the report and query
''' windows and frmReStock share; and the numbers frmDayWage, frmReStock and the quotes'
''' SaveCalcIdt give their records, as the documents are numbered.
''' </summary>
Module MdlRptCom
    ''' <summary>The date conditions a sum query takes in its {0}: the range DTPfrom to DTPto, and before DTPfrom.</summary>
    Public Const RptInRange As String = " AND BillDate>=@DateFrom AND BillDate<@DateTo"
    Public Const RptBefore As String = " AND BillDate<@DateFrom"

    ''' <summary>
    ''' One column per structure row, in the order the rows come (FieldCreateSort). FieldDataKind is
    ''' a .NET type name; a 表达式列 computes from FieldExpress, so it must come after its columns.
    ''' </summary>
    Public Function CreateRptTable(ByVal rptStruDT As DataTable) As DataTable
        Dim dt As New DataTable("Report")
        For Each r As DataRow In rptStruDT.Rows
            If CStr(r("FieldColumnKind")) = "表达式列" Then
                dt.Columns.Add(CStr(r("FieldName")), Type.GetType(CStr(r("FieldDataKind"))), CStr(r("FieldExpress")))
            Else
                dt.Columns.Add(CStr(r("FieldName")), Type.GetType(CStr(r("FieldDataKind"))))
            End If
        Next
        Return dt
    End Function

    ''' <summary>The name of the structure's 主键列, which carries each row's name and the 总计 label.</summary>
    Public Function RptKeyColumn(ByVal rptStruDT As DataTable) As String
        For Each r As DataRow In rptStruDT.Rows
            If CStr(r("FieldColumnKind")) = "主键列" Then Return CStr(r("FieldName"))
        Next
        Return rptStruDT.Rows(0)("FieldName")
    End Function

    ''' <summary>Adds the 总计 row: the sum of each FieldPrnFront column. An empty report gets none.</summary>
    Public Sub AddRptTotalRow(ByVal Reportdt As DataTable, ByVal rptStruDT As DataTable)
        If Reportdt.Rows.Count <= 0 Then Exit Sub
        Dim dr As DataRow = Reportdt.NewRow
        For Each r As DataRow In rptStruDT.Rows
            If CStr(r("FieldColumnKind")) = "主键列" Then
                dr(CStr(r("FieldName"))) = "总计"
            ElseIf CBool(r("FieldPrnFront")) Then
                dr(CStr(r("FieldName"))) = MayBeNullToDbl(Reportdt.Compute("sum(" & CStr(r("FieldName")) & ")", Nothing))
            End If
        Next
        Reportdt.Rows.Add(dr)
    End Sub

    ''' <summary>The command of a report query: @Key, @DateFrom and @DateTo are given where the text names them.</summary>
    Public Function RptCommand(ByVal sqlStr As String, ByVal conn As SqlConnection, ByVal key As String, ByVal dateFrom As Date, ByVal dateTo As Date) As SqlCommand
        Dim cmd As New SqlCommand(sqlStr, conn)
        If sqlStr.Contains("@Key") Then cmd.Parameters.AddWithValue("@Key", key)
        If sqlStr.Contains("@DateFrom") Then cmd.Parameters.AddWithValue("@DateFrom", dateFrom)
        If sqlStr.Contains("@DateTo") Then cmd.Parameters.AddWithValue("@DateTo", dateTo)
        Return cmd
    End Function

    ''' <summary>The first value the query gives, 0 when it gives none or NULL (a sum over no rows).</summary>
    Public Function RptSum(ByVal sqlStr As String, ByVal key As String, ByVal dateFrom As Date, ByVal dateTo As Date) As Double
        Using conn As New SqlConnection(PubConnString)
            conn.Open()
            Return MayBeNullToDbl(RptCommand(sqlStr, conn, key, dateFrom, dateTo).ExecuteScalar())
        End Using
    End Function

    ''' <summary>All the rows the query gives.</summary>
    Public Function RptRows(ByVal sqlStr As String, ByVal key As String, ByVal dateFrom As Date, ByVal dateTo As Date) As DataTable
        Using conn As New SqlConnection(PubConnString)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(RptCommand(sqlStr, conn, key, dateFrom, dateTo))
            da.Fill(dt)
            Return dt
        End Using
    End Function

    ''' <summary>Copies the values of row into the columns of the same name in dr.</summary>
    Public Sub CopyRptValues(ByVal row As DataRow, ByVal dr As DataRow)
        For Each c As DataColumn In row.Table.Columns
            If dr.Table.Columns.Contains(c.ColumnName) Then dr(c.ColumnName) = row(c)
        Next
    End Sub

    ''' <summary>A root node with a child per row of the query (FillRptNodes), expanded.</summary>
    Public Sub FillRptTree(ByVal tree As TreeView, ByVal rootText As String, ByVal sqlStr As String)
        Dim root As TreeNode = tree.Nodes.Add(rootText)
        FillRptNodes(root, sqlStr)
        root.Expand()
    End Sub

    ''' <summary>
    ''' A child of parent per row of the query. A query of two columns groups the second under the
    ''' first; it must be ordered by the first. With onceEach a group takes each name only once.
    ''' </summary>
    Public Sub FillRptNodes(ByVal parent As TreeNode, ByVal sqlStr As String, Optional ByVal onceEach As Boolean = False)
        Dim group As TreeNode = Nothing
        For Each r As DataRow In InstanceReadOnlyDt(sqlStr).Rows
            If r.Table.Columns.Count = 1 Then
                parent.Nodes.Add(MayBeNullToString(r(0)))
            Else
                If group Is Nothing OrElse group.Text <> MayBeNullToString(r(0)) Then group = parent.Nodes.Add(MayBeNullToString(r(0)))
                If Not onceEach OrElse group.Nodes.Cast(Of TreeNode)().All(Function(n) n.Text <> MayBeNullToString(r(1))) Then
                    group.Nodes.Add(MayBeNullToString(r(1)))
                End If
            End If
        Next
    End Sub

    ''' <summary>The sales clients grouped by salesperson and by client type (FillClientChildNode).</summary>
    Public Sub FillRptClientTree(ByVal tree As TreeView)
        tree.Nodes.Add("按业务员")
        tree.Nodes.Add("按客户类型")
        FillClientChildNode(tree, False)
        tree.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' The names a tree node stands for: the node itself when it is a leaf below a root, else every
    ''' such leaf under it, each once.
    ''' </summary>
    Public Function RptNodeKeys(ByVal node As TreeNode) As List(Of String)
        Dim keys As New List(Of String)
        If node.Nodes.Count = 0 Then
            If node.Level > 0 Then keys.Add(node.Text)
        Else
            For Each child As TreeNode In node.Nodes
                For Each k As String In RptNodeKeys(child)
                    If Not keys.Contains(k) Then keys.Add(k)
                Next
            Next
        End If
        Return keys
    End Function

    ''' <summary>The number prefix _AllTables gives the table tableEnName, trimmed: "" when it has no row or a NULL prefix.</summary>
    Public Function IdtNumberPrefix(ByVal tableEnName As String) As String
        ' No row gives Nothing and a NULL prefix DBNull: both give an empty prefix.
        Return Trim(MayBeNullToString(AllTablesValue(tableEnName, "TableIndentPre")))
    End Function

    ''' <summary>
    ''' A document number: the prefix, this year and month (yyyyMM) and the month's counter n in four
    ''' digits, the form GetCurIdtNumber reads the last counter back from.
    ''' </summary>
    Public Function IdtNumber(ByVal prefix As String, ByVal n As Integer) As String
        Return prefix & MayBeNullToString(Year(Now)) & CompleteString(MayBeNullToString(Month(Now)), 2) & CompleteString(MayBeNullToString(n), 4)
    End Function

    ''' <summary>
    ''' The 表格布局 (Caption) button of a grid laid out by the structure table struTblName: frmStyle
    ''' edits the layout; on OK struDt is read again, ordered by orderField, and the grid restyled.
    ''' </summary>
    Public Sub EditGridLayout(ByVal struTblName As String, ByVal orderField As String, ByVal grid As DataGridView, ByRef struDt As DataTable)
        Dim fStyle As New frmStyle
        fStyle.struTableName = struTblName
        If fStyle.ShowDialog() = DialogResult.OK Then
            struDt = InstanceReadOnlyDt("SELECT * FROM " & struTblName & " ORDER BY " & orderField)
            SetAllGrdStyleB(0, 0, grid, struDt)
        End If
    End Sub

    ''' <summary>
    ''' Prints the grid (or shows its preview) under the unit's name, the title, the scope and the
    ''' dates; endText, when given, is printed after the last row.
    ''' </summary>
    Public Sub PrintRpt(ByVal prn As PrnArcClassB, ByVal grid As DataGridView, ByVal title As String, ByVal scope As String, ByVal dateText As String, ByVal view As Boolean,
                        Optional ByVal endText As String = Nothing)
        Dim tStr(4) As String
        tStr(0) = pDanweiName
        tStr(1) = title
        tStr(2) = scope
        tStr(3) = dateText
        tStr(4) = endText
        prn.prnGrd = grid
        prn.txtPrintStr = tStr
        prn.initPaperHeng = True
        If view Then
            prn.PrnGrdResultView()
        Else
            prn.PrnGrdResult()
        End If
    End Sub
End Module
