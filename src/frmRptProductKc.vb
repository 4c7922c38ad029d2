''' <summary>
''' Shows a finished-goods stock report whose columns are defined by rows of the structure table
''' named in rptStruTblName. On load, the form fills a tree with clients and each client's goods,
''' then builds the report table from those structure rows. Selecting the root or a client node
''' lists one row per distinct product, with summed incoming and outgoing amounts up to the chosen
''' date (FillProductDt then gProductReport). Selecting a goods node lists every incoming and
''' outgoing bill line for that item (FillallDt then gKeyReport) and appends a total row. The
''' toolbar and menus re-run the query, edit column styles, export to Excel and print the grid.
''' </summary>
Public Class frmRptProductKc
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load and the Caption toolbar action
    ''' read the column structure from this table.
    ''' </summary>
    Public rptStruTblName As String

    ''' <summary>
    ''' Joined incoming detail and header rows for the selected goods node, filled by FillallDt and
    ''' read by gKeyReport.
    ''' </summary>
    Dim PdtInDt As New DataTable

    ''' <summary>
    ''' Joined outgoing detail and header rows for the selected goods node, the counterpart of
    ''' PdtInDt.
    ''' </summary>
    Dim PdtOutDt As New DataTable

    ''' <summary>
    ''' Distinct client, goods, country and metering combinations that gProductReport turns into one
    ''' report row each.
    ''' </summary>
    Dim ProductDt As New DataTable

    ''' <summary>
    ''' The grid's data source; its columns come from SetTableStru and its rows are rebuilt by
    ''' gKeyReport or gProductReport.
    ''' </summary>
    Dim Reportdt As New DataTable

    ''' <summary>
    ''' Position of the structure row whose FieldColumnKind is "主键列"; if several rows have that
    ''' kind, the last one wins.
    ''' </summary>
    Dim keyColIndex As Integer

    Dim rptPrnClass As New PrnArcClassB

    ''' <summary>
    ''' Column definitions sorted by FieldCreateSort, one row per report column.
    ''' </summary>
    Dim rptStruDT As New DataTable

#Region "窗体加载"
    Private Sub frmFindToChk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The structure must be loaded before SetTableStru and SetAllGrdStyleB, since both walk
        ' its rows, and the grid is bound only after SetTableStru has added the columns.
        rptStruDT = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort")
        DTPto.Value = Today
        Me.Text = "成品库存表"
        Me.FillChildNode()
        SetTableStru()
        DataGridView1.DataSource = Reportdt

        SetAllGrdStyleB(0, 0, DataGridView1, rptStruDT)
    End Sub
    ''' <summary>
    ''' Adds one Reportdt column per structure row, in FieldCreateSort order, taking its type from
    ''' the type name in FieldDataKind. Rows of kind "表达式列" become computed columns that use
    ''' FieldExpress. With no structure rows, the table is left without columns.
    ''' </summary>
    Private Sub SetTableStru()
        If Not rptStruDT.Rows.Count > 0 Then Exit Sub
        For i As Integer = 0 To rptStruDT.Rows.Count - 1
            If CStr(rptStruDT.Rows(i)("FieldColumnKind")) = "主键列" Then
                keyColIndex = i
            End If
            If CStr(rptStruDT.Rows(i)("FieldColumnKind")) = "表达式列" Then
                Reportdt.Columns.Add(CStr(rptStruDT.Rows(i)("FieldName")), Type.GetType(CStr(rptStruDT.Rows(i)("FieldDataKind"))), CStr(rptStruDT.Rows(i)("FieldExpress")))
            Else
                Reportdt.Columns.Add(CStr(rptStruDT.Rows(i)("FieldName")), Type.GetType(CStr(rptStruDT.Rows(i)("FieldDataKind"))))
            End If
        Next
    End Sub
    Private Sub FillallDt(ByVal sqlAdd As String, ByVal goodsName As String, ByVal goodsMetering As String)

        Dim pubMyConn As New SqlClient.SqlConnection(PubConnString)
        pubMyConn.Open()
        Dim sqlProduct As String
        Dim sqlAdapter As New SqlClient.SqlDataAdapter

        sqlProduct = "SELECT * " _
            & "FROM Idt_ProductIn_Dtl INNER JOIN Idt_ProductIn ON Idt_ProductIn_Dtl.SelfNumber=Idt_ProductIn.SelfNumber " _
            & "WHERE ClientName=@ClientName" _
            & sqlAdd
        sqlAdapter.SelectCommand = New SqlClient.SqlCommand(sqlProduct, pubMyConn)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@ClientName", TreeView1.SelectedNode.Parent.Text)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@GoodsName", goodsName)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@GoodsMetering", goodsMetering)
        ' Clearing first keeps rows from the previous selection out of the refill.
        PdtInDt.Clear()
        sqlAdapter.Fill(PdtInDt)

        sqlProduct = "SELECT * " _
            & "FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_Dtl.SelfNumber=Idt_ProductOut.SelfNumber " _
            & "WHERE ClientName=@ClientName" _
            & sqlAdd
        sqlAdapter.SelectCommand = New SqlClient.SqlCommand(sqlProduct, pubMyConn)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@ClientName", TreeView1.SelectedNode.Parent.Text)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@GoodsName", goodsName)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@GoodsMetering", goodsMetering)
        PdtOutDt.Clear()
        sqlAdapter.Fill(PdtOutDt)

        pubMyConn.Close()
    End Sub
    ''' <summary>
    ''' Fills ProductDt with each goods combination that appears in either incoming or outgoing
    ''' bills. UNION removes duplicates, so a product that both came in and went out is listed once.
    ''' An empty khName drops the client filter and covers all clients.
    ''' </summary>
    Private Sub FillProductDt(ByVal khName As String)
        Dim pubMyConn As New SqlClient.SqlConnection(PubConnString)
        pubMyConn.Open()
        Dim sqlProduct As String
        Dim sqlAdapter As New SqlClient.SqlDataAdapter
        If khName <> "" Then
            sqlProduct = "SELECT DISTINCT ClientName,GoodsName,GoodsCountry,GoodsMetering " _
                & "FROM Idt_ProductIn_Dtl INNER JOIN Idt_ProductIn ON Idt_ProductIn_Dtl.SelfNumber=Idt_ProductIn.SelfNumber " _
                & "WHERE Idt_ProductIn.ClientName=@ClientName " _
                & "UNION SELECT DISTINCT ClientName,GoodsName,GoodsCountry,GoodsMetering " _
                & "FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_Dtl.SelfNumber=Idt_ProductOut.SelfNumber " _
                & "WHERE Idt_ProductOut.ClientName=@ClientName"
        Else
            sqlProduct = "SELECT DISTINCT ClientName,GoodsName,GoodsCountry,GoodsMetering " _
                & "FROM Idt_ProductIn_Dtl INNER JOIN Idt_ProductIn ON Idt_ProductIn_Dtl.SelfNumber=Idt_ProductIn.SelfNumber " _
                & "UNION SELECT DISTINCT ClientName,GoodsName,GoodsCountry,GoodsMetering " _
                & "FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_Dtl.SelfNumber=Idt_ProductOut.SelfNumber"
        End If

        sqlAdapter.SelectCommand = New SqlClient.SqlCommand(sqlProduct, pubMyConn)
        ' @ClientName is bound only when the filtered query, which references it, was chosen.
        If khName <> "" Then
            sqlAdapter.SelectCommand.Parameters.AddWithValue("@ClientName", khName)
        End If
        ProductDt.Clear()
        sqlAdapter.Fill(ProductDt)

        pubMyConn.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the report for the selected tree node. Nodes with children (the root or a client)
    ''' get a per-product summary. Goods nodes with no children get detail lines plus a total row.
    ''' </summary>
    Private Sub btnList_Click()
        Me.Cursor = Cursors.WaitCursor
        Dim sqlAdd As String = ""
        ' Escaping the slashes keeps them literal whatever the culture's date separator is; adding
        ' 23:59 makes the whole selected day count, e.g. a date of Today gives 'MM/dd/yyyy 23:59'
        ' for that day.
        Dim DtpStr As String = "'" & String.Format("{0:MM\/dd\/yyyy}", DTPto.Value) & " 23:59" & "'"
        sqlAdd &= " AND BillDate<=" & DtpStr
        If TreeView1.SelectedNode Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' A root node whose text is "按客户筛选" covers all clients; any other node with children is a
        ' client, and its text is the client name.
        If Not TreeView1.SelectedNode.GetNodeCount(True) = 0 Then
            If TreeView1.SelectedNode.Text = "按客户筛选" Then
                FillProductDt("")
                gProductReport()
            Else
                FillProductDt(TreeView1.SelectedNode.Text)
                gProductReport()
            End If
        Else
            Dim tNameStr, tMeteringStr As String
            ' A goods node's text is built in FillChildNode as name(metering); the text before the
            ' first "(" is the name and the text between it and the first ")" is the metering,
            ' e.g. "Widget(kg)" gives "Widget" and "kg".
            tNameStr = TreeView1.SelectedNode.Text.Substring(0, TreeView1.SelectedNode.Text.IndexOf("("))
            tMeteringStr = TreeView1.SelectedNode.Text.Substring(TreeView1.SelectedNode.Text.IndexOf("(") + 1, TreeView1.SelectedNode.Text.IndexOf(")") - TreeView1.SelectedNode.Text.IndexOf("(") - 1)
            ' These parameter names must match the ones FillallDt binds.
            sqlAdd &= " AND GoodsName=@GoodsName AND GoodsMetering=@GoodsMetering"
            FillallDt(sqlAdd, tNameStr, tMeteringStr)
            gKeyReport()
            ' Adds a total row: the key column shows "总计", and each column whose FieldPrnFront is
            ' true gets the sum of that column over the rows already present.
            If Reportdt.Rows.Count > 0 Then
                Dim nrow As DataRow
                nrow = Reportdt.NewRow
                Dim rowIndex As Integer
                Dim exprStr As String
                For rowIndex = 0 To rptStruDT.Rows.Count - 1
                    If CStr(rptStruDT.Rows(rowIndex)("FieldColumnKind")) = "主键列" Then
                        nrow(CStr(rptStruDT.Rows(rowIndex)("FieldName"))) = "总计"
                    ElseIf rptStruDT.Rows(rowIndex)("FieldPrnFront") Then
                        exprStr = "sum(" & CStr(rptStruDT.Rows(rowIndex)("FieldName")) & ")"
                        nrow(CStr(rptStruDT.Rows(rowIndex)("FieldName"))) = CType(Reportdt.Compute(exprStr, Nothing), Double)
                    End If
                Next
                ' The row is added only after all sums are computed, so its own values never enter
                ' a sum.
                Reportdt.Rows.Add(nrow)
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "节点及工具栏单击"
    ''' <summary>
    ''' A root node with no children (no clients found) has nothing to list, so selection is
    ''' ignored; every other selection refreshes the report at once.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If TreeView1.SelectedNode.GetNodeCount(True) = 0 And TreeView1.SelectedNode.Text = "按客户筛选" Then Exit Sub
        btnList_Click()
    End Sub
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CType(e.Button.Tag, String)
            Case "List"
                If Not TreeView1.SelectedNode Is Nothing Then
                    ' Same guard as TreeView1_AfterSelect, so the refresh button never runs on a
                    ' root node with no clients.
                    If Not (TreeView1.SelectedNode.GetNodeCount(True) = 0 And TreeView1.SelectedNode.Text = "按客户筛选") Then
                        btnList_Click()
                    End If
                End If
            ' Opens the column style editor on the same structure table. On OK, it reloads the
            ' structure and restyles the grid; Reportdt's columns stay as SetTableStru built them
            ' at load.
            Case "Caption"
                Dim myfrmStyle As New frmStyle
                myfrmStyle.struTableName = rptStruTblName
                Dim rs As DialogResult
                rs = myfrmStyle.ShowDialog
                If rs = System.Windows.Forms.DialogResult.OK Then
                    rptStruDT.Clear()
                    rptStruDT = InstanceReadOnlyDt("SELECT * FROM " & rptStruTblName & " ORDER BY FieldCreateSort")
                    SetAllGrdStyleB(0, 0, DataGridView1, rptStruDT)
                End If
            Case "Excel"
                Me.Cursor = Cursors.WaitCursor
                ExportToExcelByDgd2B(DataGridView1)
                Me.Cursor = Cursors.Default
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Builds the tree under the existing first root node: one child per client found in incoming
    ''' or outgoing headers, sorted by name, and under each client one grandchild per distinct goods
    ''' name and metering.
    ''' </summary>
    Private Sub FillChildNode()
        Dim myQuery As String
        Dim mySql As SqlClient.SqlCommand

        Dim pubMyConn As SqlClient.SqlConnection
        pubMyConn = New SqlClient.SqlConnection(PubConnString)
        pubMyConn.Open()

        Dim myReader As SqlClient.SqlDataReader

        Dim A As Integer = -1
        Dim khArray() As String
        myQuery = "SELECT DISTINCT ClientName FROM Idt_ProductIn " _
            & "UNION SELECT DISTINCT ClientName FROM Idt_ProductOut ORDER BY ClientName"
        mySql = New SqlClient.SqlCommand(myQuery, pubMyConn)
        ' Client names are collected into an array that grows by one slot per row with ReDim
        ' Preserve; it stays Nothing if no client exists.
        myReader = mySql.ExecuteReader(CommandBehavior.SingleResult)
        Do While myReader.Read
            A = A + 1
            ReDim Preserve khArray(A)
            khArray(A) = CType(myReader.GetValue(0), String)
        Loop
        ' The reader is closed before the per-client queries because one SqlConnection can have
        ' only one open data reader at a time.
        myReader.Close()

        If Not khArray Is Nothing Then
            Dim myNode As TreeNode = TreeView1.Nodes(0)
            Dim childNode As TreeNode
            Dim grandChildNode As TreeNode
            Dim myQuery2 As String
            For A = 0 To UBound(khArray)
                childNode = New TreeNode(khArray(A))
                childNode.ImageIndex = 2
                childNode.SelectedImageIndex = 2
                myNode.Nodes.Add(childNode)
                myQuery2 = "SELECT DISTINCT GoodsName,GoodsMetering " _
                    & "FROM Idt_ProductIn_Dtl INNER JOIN Idt_ProductIn ON Idt_ProductIn_Dtl.SelfNumber=Idt_ProductIn.SelfNumber " _
                    & "WHERE Idt_ProductIn.ClientName=@ClientName " _
                    & "UNION SELECT DISTINCT GoodsName,GoodsMetering " _
                    & "FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_Dtl.SelfNumber=Idt_ProductOut.SelfNumber " _
                    & "WHERE Idt_ProductOut.ClientName=@ClientName"
                Dim mySql2 As SqlClient.SqlCommand
                Dim myReader2 As SqlClient.SqlDataReader
                mySql2 = New SqlClient.SqlCommand(myQuery2, pubMyConn)
                mySql2.Parameters.AddWithValue("@ClientName", khArray(A))
                myReader2 = mySql2.ExecuteReader(CommandBehavior.SingleResult)
                Do While myReader2.Read
                    ' The name(metering) text format is what btnList_Click later splits to recover
                    ' both filter values.
                    grandChildNode = New TreeNode(MayBeNullToString(myReader2.GetValue(0)) & "(" & MayBeNullToString(myReader2.GetValue(1)) & ")")
                    grandChildNode.ImageIndex = 0
                    grandChildNode.SelectedImageIndex = 0
                    childNode.Nodes.Add(grandChildNode)
                Loop
                myReader2.Close()
            Next
        End If
        pubMyConn.Close()
    End Sub
    ''' <summary>
    ''' Turns the bill lines in PdtInDt and PdtOutDt into report rows, then writes a stock number
    ''' range into TextBox1.
    ''' </summary>
    Private Sub gKeyReport()
        '标识报表
        Reportdt.Clear()

        TextBox1.Text = ""

        Dim i As Integer
        Dim mstrtInvIn As String
        Dim tstrtInvIn As String

        Dim mstrtInvOut As String
        Dim tstrtInvOut As String

        Dim numsArr As System.Text.RegularExpressions.MatchCollection
        Dim tIndex As Integer
        Dim tm As System.Text.RegularExpressions.Match
        ' Each incoming line becomes a row with zero outgoing amount and an empty outgoing
        ' version; the next loop does the reverse for outgoing lines.
        For i = 0 To PdtInDt.Rows.Count - 1
            Dim nrow As DataRow
            nrow = Reportdt.NewRow
            nrow("SelfNumber") = PdtInDt.Rows(i)("SelfNumber")
            nrow("ClientName") = TreeView1.SelectedNode.Parent.Text
            nrow("GoodsName") = PdtInDt.Rows(i)("GoodsName")
            nrow("GoodsCountry") = PdtInDt.Rows(i)("GoodsCountry")
            nrow("GoodsMetering") = PdtInDt.Rows(i)("GoodsMetering")
            nrow("GoodsInAmount") = PdtInDt.Rows(i)("GoodsAmount")
            nrow("GoodsInVersion") = PdtInDt.Rows(i)("GoodsVersion")
            nrow("GoodsOutAmount") = 0
            nrow("GoodsOutVersion") = ""
            Reportdt.Rows.Add(nrow)
        Next

        For i = 0 To PdtOutDt.Rows.Count - 1
            Dim nrow As DataRow
            nrow = Reportdt.NewRow
            nrow("SelfNumber") = PdtOutDt.Rows(i)("SelfNumber")
            nrow("ClientName") = TreeView1.SelectedNode.Parent.Text
            nrow("GoodsName") = PdtOutDt.Rows(i)("GoodsName")
            nrow("GoodsCountry") = PdtOutDt.Rows(i)("GoodsCountry")
            nrow("GoodsMetering") = PdtOutDt.Rows(i)("GoodsMetering")
            nrow("GoodsInAmount") = 0
            nrow("GoodsInVersion") = ""
            nrow("GoodsOutAmount") = PdtOutDt.Rows(i)("GoodsAmount")
            nrow("GoodsOutVersion") = PdtOutDt.Rows(i)("GoodsVersion")
            Reportdt.Rows.Add(nrow)
        Next


        ' These are string maximums of the version text, not numeric ones.
        mstrtInvIn = MayBeNullToString(Reportdt.Compute("max(GoodsInVersion)", ""))
        mstrtInvOut = MayBeNullToString(Reportdt.Compute("max(GoodsOutVersion)", ""))

        tstrtInvIn = ""
        ' The loop keeps the second run of digits, or the only one if there is just one; e.g.
        ' "B1-0150" gives runs "1" and "0150", so tstrtInvIn is "0150".
        numsArr = System.Text.RegularExpressions.Regex.Matches(mstrtInvIn, "\d+", System.Text.RegularExpressions.RegexOptions.Multiline)
        If numsArr.Count <> 0 Then
            tIndex = 0
            For Each tm In numsArr
                tstrtInvIn = tm.ToString
                tIndex += 1
                If tIndex = 2 Then Exit For
            Next

        End If

        tstrtInvOut = ""
        numsArr = System.Text.RegularExpressions.Regex.Matches(mstrtInvOut, "\d+", System.Text.RegularExpressions.RegexOptions.Multiline)
        If numsArr.Count <> 0 Then
            tIndex = 0
            For Each tm In numsArr
                tstrtInvOut = tm.ToString
                tIndex += 1
                If tIndex = 2 Then Exit For
            Next
        End If
        ' When both sides have versions and their numbers differ, the range runs from the outgoing
        ' number plus one to the incoming number. E.g. out "0120" and in "0150" give
        ' CompleteString("121", 4), then "-0150".
        If mstrtInvIn <> "" And mstrtInvOut <> "" Then
            If tstrtInvIn <> tstrtInvOut AndAlso tstrtInvOut <> "" Then
                TextBox1.Text = "库存号码：" & _
                                CompleteString(CStr(CInt(tstrtInvOut) + 1), tstrtInvOut.Length) & _
                                "-" & tstrtInvIn
            End If
        ElseIf mstrtInvIn <> "" And mstrtInvOut = "" Then
            ' When nothing has gone out, the range starts at the first digit run of the smallest
            ' incoming version and ends at tstrtInvIn.
            Dim t1 As String = MayBeNullToString(Reportdt.Compute("min(GoodsInVersion)", ""))
            Dim t2 As String = ""
            Dim t3 As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(t1, "\d+")
            If t3.Success Then
                t2 = t3.Value
            End If
            TextBox1.Text = "库存号码：" & _
                            t2 & _
                            "-" & tstrtInvIn
        End If
    End Sub
    ''' <summary>
    ''' For each product in ProductDt, sums GoodsAmount from incoming and from outgoing bills for
    ''' its client, name and metering up to the chosen date, and adds one report row. No total row
    ''' is added here.
    ''' </summary>
    Private Sub gProductReport()
        Reportdt.Clear()

        Dim tSql As String = ""
        Dim i As Integer
        Dim DtpStr As String = "'" & String.Format("{0:MM\/dd\/yyyy}", DTPto.Value) & " 23:59" & "'"
        tSql &= " AND BillDate<=" & DtpStr

        Dim rowIndex As Integer

        Dim pubMyConn As New SqlClient.SqlConnection(PubConnString)
        pubMyConn.Open()

        ' Both tables share the same column layout, so one query template is filled with each
        ' table name: index 0 for incoming and index 1 for outgoing, and sumRkVal follows the same
        ' order.
        Dim allRkStr(1) As String
        Dim sumRkVal(1) As Double
        allRkStr(0) = "Idt_ProductIn"
        allRkStr(1) = "Idt_ProductOut"

        Dim tablename, goodsname, goodsmetering As String
        For rowIndex = 0 To ProductDt.Rows.Count - 1
            ' A DBNull value cannot be cast to String, so the parameter is sent as the literal
            ' text "(null)".
            If IsDBNull(ProductDt.Rows(rowIndex)("ClientName")) Then
                tablename = "(null)"
            Else
                tablename = CType(ProductDt.Rows(rowIndex)("ClientName"), String)
            End If


            If IsDBNull(ProductDt.Rows(rowIndex)("GoodsName")) Then
                goodsname = "(null)"
            Else
                goodsname = CType(ProductDt.Rows(rowIndex)("GoodsName"), String)
            End If

            If IsDBNull(ProductDt.Rows(rowIndex)("GoodsMetering")) Then
                goodsmetering = "(null)"
            Else
                goodsmetering = CType(ProductDt.Rows(rowIndex)("GoodsMetering"), String)
            End If
            For i = 0 To UBound(allRkStr)
                Try
                    ' The date limit is appended as literal text, while client, name and metering
                    ' are passed as parameters.
                    Dim mysql As String = "SELECT sum(" & allRkStr(i) & "_Dtl.GoodsAmount) AS S1 FROM " & allRkStr(i) & "_Dtl INNER JOIN " & allRkStr(i) & " ON " & allRkStr(i) & "_Dtl.SelfNumber=" & allRkStr(i) & ".SelfNumber " _
                      & "WHERE ClientName=@ClientName AND GoodsName=@GoodsName AND GoodsMetering=@GoodsMetering" & tSql
                    Dim sqlCmd As New SqlClient.SqlCommand(mysql, pubMyConn)
                    sqlCmd.Parameters.AddWithValue("@ClientName", tablename)
                    sqlCmd.Parameters.AddWithValue("@GoodsName", goodsname)
                    sqlCmd.Parameters.AddWithValue("@GoodsMetering", goodsmetering)
                    Dim sqlRdr As SqlClient.SqlDataReader
                    sqlRdr = sqlCmd.ExecuteReader(CommandBehavior.SingleRow)
                    sqlRdr.Read()
                    Dim tmpMzl As Double
                    ' SUM returns NULL when no line matches, which is counted as zero.
                    If sqlRdr.IsDBNull(0) Then
                        tmpMzl = 0.0
                    Else
                        tmpMzl = sqlRdr(0)
                    End If
                    sqlRdr.Close()
                    sumRkVal(i) = tmpMzl
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                End Try

            Next
            Dim inAmount As Double = sumRkVal(0)
            Dim outAmount As Double = sumRkVal(1)
            Dim nrow As DataRow
            nrow = Reportdt.NewRow
            ' Summary rows have no bill number, so the key column gets a generated "No" plus the
            ' row position, e.g. "No0", "No1".
            nrow("SelfNumber") = "No" & CStr(rowIndex)
            nrow("ClientName") = ProductDt.Rows(rowIndex)("ClientName")
            nrow("GoodsName") = ProductDt.Rows(rowIndex)("GoodsName")
            nrow("GoodsCountry") = ProductDt.Rows(rowIndex)("GoodsCountry")
            nrow("GoodsMetering") = ProductDt.Rows(rowIndex)("GoodsMetering")
            nrow("GoodsInAmount") = inAmount
            nrow("GoodsInVersion") = ""
            nrow("GoodsOutAmount") = outAmount
            nrow("GoodsOutVersion") = ""
            Reportdt.Rows.Add(nrow)
        Next

        pubMyConn.Close()
    End Sub

#Region "打印"
    ''' <summary>
    ''' Prints the grid in landscape. The header lines are the unit name, the form title, the
    ''' selected node as the query range, and the cut-off date.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        ' The array has five slots, 0 to 4; slot 4 is never set, and slot 2 stays empty when no
        ' node is selected.
        Dim tStr(4) As String
        tStr(0) = pDanweiName
        tStr(1) = Me.Text
        If Not (TreeView1.SelectedNode Is Nothing) Then
            tStr(2) = "查询范围：" & TreeView1.SelectedNode.Text
        End If
        tStr(3) = "截止日期：" & DTPto.Text

        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = tStr
        rptPrnClass.initPaperHeng = True

        rptPrnClass.PrnGrdResult()
    End Sub

    ''' <summary>
    ''' Builds the same header lines as mnuPrint_Click, but opens a preview instead of printing.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click

        Dim tStr(4) As String
        tStr(0) = pDanweiName
        tStr(1) = Me.Text
        If Not (TreeView1.SelectedNode Is Nothing) Then
            tStr(2) = "查询范围：" & TreeView1.SelectedNode.Text
        End If
        tStr(3) = "截止日期：" & DTPto.Text

        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = tStr
        rptPrnClass.initPaperHeng = True

        rptPrnClass.PrnGrdResultView()
    End Sub

    ''' <summary>
    ''' Page setup is kept in rptPrnClass, which this form holds for its whole lifetime, so the
    ''' settings apply to later prints and previews.
    ''' </summary>
    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click

        rptPrnClass.ResultPageSet()

    End Sub
#End Region

End Class
