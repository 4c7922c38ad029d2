Imports System.Data.SqlClient
Module Module5
    ''' <summary>
    ''' Permissions are stored as one column per operation item in _AllUsers. The user's row is
    ''' found by scanning the whole table, and the cell in the column whose name equals operItem
    ''' decides the answer through MayBeNullToBoll. If no row has that user name, or no column has
    ''' that name, the loop ends without a Return and the function yields Boolean's default, False.
    ''' </summary>
    Public Function havePermit(ByVal operItem As String, ByVal userName As String) As Boolean
        Dim myRows As Integer, myCols As Integer
        Dim szSql As String
        Dim myConn As SqlConnection
        Dim myAdapter As SqlDataAdapter
        Dim myDatatable As New DataTable
        myConn = New SqlConnection(PubConnString)
        myAdapter = New SqlDataAdapter
        szSql = "SELECT * FROM _AllUsers ORDER BY MyUserName"
        myAdapter.SelectCommand = New SqlCommand(szSql, myConn)
        ' Fill opens and closes the connection itself when the connection is closed, so no Open
        ' call is needed before it.
        myAdapter.Fill(myDatatable)

        For myRows = 0 To myDatatable.Rows.Count - 1
            If CStr(myDatatable.Rows(myRows)("MyUserName")) = userName Then
                For myCols = 0 To myDatatable.Columns.Count - 1
                    If myDatatable.Columns(myCols).ColumnName = operItem Then
                        ' The first row with a matching user name settles the result, and later
                        ' rows with the same name are never examined.
                        If MayBeNullToBoll(myDatatable.Rows(myRows)(myCols)) Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Next
            End If
        Next
        myConn.Close()
    End Function

    ''' <summary>
    ''' dtRows and dtCols come from the caller rather than from the grid, so they must not exceed
    ''' the grid's row count or the column count of its first table style.
    ''' </summary>
    Public Sub ExportToExcelByDgd2(ByVal dGrid As DataGrid, ByVal dtRows As Integer, ByVal dtCols As Integer)
        Dim havePm As Boolean
        havePm = havePermit("P90", CurrentUserName)
        If havePm = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If dGrid Is Nothing Or dtRows <= 0 Or dtCols <= 0 Then
            MsgBox("没有数据，不能导出！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If


        Dim a As Windows.Forms.DialogResult
        Dim i As Integer, j As Integer, strFullFileName As String
        Dim myFileDlg As New SaveFileDialog
        myFileDlg.Title = "请输入导出的EXCEL文件名称"
        myFileDlg.Filter = "Excel文件(*.xls)|*.xls"
        myFileDlg.DefaultExt = "xls"
        a = myFileDlg.ShowDialog()
        If a = DialogResult.OK Then
            If myFileDlg.FileName = "" Then
                Exit Sub
            End If
            strFullFileName = myFileDlg.FileName
            ' 65535 data rows plus the header row, and 255 columns, keep the export within the .xls sheet size.
            If dtRows > 65535 Then
                MsgBox("数据记录数太多(最多不能超过65535条)，不能保存", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            If dtCols > 255 Then
                MsgBox("数据列数太多，不能保存", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            Try
                Dim xlApp As New Excel.Application
                Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add()
                Dim xlSheet As Excel.Worksheet = xlBook.Worksheets("sheet1")

                ' Headers come from the column styles of the first table style, so the grid needs
                ' at least one TableStyle holding dtCols column styles.
                For j = 1 To dtCols
                    xlSheet.Cells(1, j) = dGrid.TableStyles(0).GridColumnStyles(j - 1).HeaderText
                Next

                ' Sheet rows and columns start at 1 while grid indexes start at 0, and row 1 holds
                ' the headers. With dtRows = 3, sheet rows 2, 3 and 4 receive grid rows 0, 1 and
                ' 2.
                For i = 2 To dtRows + 1
                    For j = 1 To dtCols
                        xlSheet.Cells(i, j) = MayBeNullToString(dGrid.Item(i - 2, j - 1))
                    Next
                Next
                ' Any failure from starting Excel through saving goes to the Catch, which reports
                ' only the exception message.
                xlBook.SaveAs(strFullFileName)
                xlBook.Close()
                xlApp.Quit()
                MsgBox("导出成功！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports every row of a DataGridView, but only its visible columns, with the same P90 right
    ''' and .xls size limits. Hidden columns still count toward the 255-column check.
    ''' </summary>
    Public Sub ExportToExcelByDgd2B(ByVal dGrid As DataGridView)
        If havePermit("P90", CurrentUserName) = False Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If dGrid Is Nothing OrElse dGrid.ColumnCount <= 0 OrElse dGrid.RowCount <= 0 Then
            MsgBox("没有数据，不能导出！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        Dim a As Windows.Forms.DialogResult
        Dim i As Integer, j As Integer, c As Integer, strFullFileName As String
        Dim myFileDlg As New SaveFileDialog
        myFileDlg.Title = "请输入导出的EXCEL文件名称"
        myFileDlg.Filter = "Excel文件(*.xls)|*.xls"
        myFileDlg.DefaultExt = "xls"
        a = myFileDlg.ShowDialog()
        If a = DialogResult.OK Then
            If myFileDlg.FileName = "" Then
                Exit Sub
            End If
            strFullFileName = myFileDlg.FileName
            If dGrid.RowCount > 65535 Then
                MsgBox("数据记录数太多(最多不能超过65535条)，不能保存", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            If dGrid.ColumnCount > 255 Then
                MsgBox("数据列数太多，不能保存", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            Try
                Dim xlApp As New Excel.Application
                Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add()
                Dim xlSheet As Excel.Worksheet = xlBook.Worksheets("sheet1")
                ' c is the sheet column and advances only for visible grid columns, so hidden
                ' columns leave no gap. With grid columns 0 and 2 visible and column 1 hidden,
                ' grid column 2 lands in sheet column 2.
                c = 0
                For j = 1 To dGrid.ColumnCount
                    If dGrid.Columns(j - 1).Visible = True Then
                        c = c + 1
                        xlSheet.Cells(1, c) = dGrid.Columns(j - 1).HeaderText
                    End If
                Next

                ' The row loop repeats the same visibility test so each value sits under the
                ' header written for its column. The index i - 2 maps sheet row 2 to grid row 0.
                For i = 2 To dGrid.RowCount + 1
                    c = 0
                    For j = 1 To dGrid.ColumnCount
                        If dGrid.Columns(j - 1).Visible = True Then
                            c = c + 1
                            xlSheet.Cells(i, c) = MayBeNullToString(dGrid.Rows(i - 2).Cells(j - 1).Value)
                        End If
                    Next
                Next
                xlBook.SaveAs(strFullFileName)
                xlBook.Close()
                xlApp.Quit()
                MsgBox("导出成功！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds groupings under top-level nodes that must already exist in the TreeView. HaveXd shifts
    ''' every target index by one: with it, salespeople go under node 1, client types under node 2
    ''' and order writers under node 3; without it, salespeople go under node 0 and client types
    ''' under node 1.
    ''' </summary>
    Public Sub FillClientChildNode(ByRef TreeView1 As TreeView, ByVal HaveXd As Boolean)
        Dim ny As TreeNode
        Dim rowsNum As Integer = -1 '数组列
        Dim myConn As SqlConnection
        myConn = New SqlConnection(PubConnString)
        myConn.Open()
        Try
            If HaveXd = True Then
                ny = TreeView1.Nodes(1)
            Else
                ny = TreeView1.Nodes(0)
            End If
            Dim yw As TreeNode, xd As TreeNode
            Dim sqlCmd As String = "SELECT SalesPerson,ClientName FROM Arc_Client_Sale ORDER BY SalesPerson,ClientName"
            Dim cmd As SqlCommand = New SqlCommand(sqlCmd, myConn)
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SingleResult)
            ' Rows are stored with index 0 holding the group key and index 1 the client name, and
            ' the row number in the second dimension, because ReDim Preserve can only grow the
            ' last dimension.
            Dim clients(,) As String '创建交易对象数组
            While dr.Read()
                rowsNum = rowsNum + 1
                ReDim Preserve clients(1, rowsNum)
                clients(0, rowsNum) = MayBeNullToString(dr.GetValue(0)) '业务员对象
                clients(1, rowsNum) = MayBeNullToString(dr.GetValue(1)) '客户对象
            End While
            dr.Close()
            Dim bzr As String = ""
            For rowsNum = 0 To UBound(clients, 2)
                ' This relies on the ORDER BY: a new parent node is created only when the
                ' salesperson differs from the previous row. Rows (A, c1), (A, c2), (B, c3) give
                ' parent A with c1 and c2, then parent B with c3. Image index 1 marks group nodes
                ' and 2 marks client nodes.
                If yw Is Nothing OrElse clients(0, rowsNum) <> bzr Then
                    yw = New TreeNode(clients(0, rowsNum))
                    yw.ImageIndex = 1
                    yw.SelectedImageIndex = 1
                    ny.Nodes.Add(yw)
                    bzr = clients(0, rowsNum)
                    xd = New TreeNode(clients(1, rowsNum))
                    xd.ImageIndex = 2
                    xd.SelectedImageIndex = 2
                    yw.Nodes.Add(xd)
                Else
                    xd = New TreeNode(clients(1, rowsNum))
                    xd.ImageIndex = 2
                    xd.SelectedImageIndex = 2
                    yw.Nodes.Add(xd)
                End If
            Next

            ' The second pass repeats the same grouping by client type, using its own array and
            ' its own last-key tracker, bzr2.
            If HaveXd = True Then
                ny = TreeView1.Nodes(2)
            Else
                ny = TreeView1.Nodes(1)
            End If

            rowsNum = -1
            sqlCmd = "SELECT ClientLx,ClientName FROM Arc_Client_Sale ORDER BY ClientLx,ClientName"
            cmd = New SqlCommand(sqlCmd, myConn)
            dr = cmd.ExecuteReader(CommandBehavior.SingleResult)
            Dim clientLs(,) As String    '创建交易对象数组
            While dr.Read()
                rowsNum = rowsNum + 1
                ReDim Preserve clientLs(1, rowsNum)
                clientLs(0, rowsNum) = MayBeNullToString(dr.GetValue(0)) '客户类型对象
                clientLs(1, rowsNum) = MayBeNullToString(dr.GetValue(1)) '客户对象
            End While
            dr.Close()
            Dim lx As TreeNode
            Dim bzr2 As String = ""
            For rowsNum = 0 To UBound(clientLs, 2)
                If lx Is Nothing OrElse clientLs(0, rowsNum) <> bzr2 Then
                    lx = New TreeNode(clientLs(0, rowsNum))
                    lx.ImageIndex = 1
                    lx.SelectedImageIndex = 1
                    ny.Nodes.Add(lx)
                    bzr2 = clientLs(0, rowsNum)
                    xd = New TreeNode(clientLs(1, rowsNum))
                    xd.ImageIndex = 2
                    xd.SelectedImageIndex = 2
                    lx.Nodes.Add(xd)
                Else
                    xd = New TreeNode(clientLs(1, rowsNum))
                    xd.ImageIndex = 2
                    xd.SelectedImageIndex = 2
                    lx.Nodes.Add(xd)
                End If
            Next

            ' 添加到销售订单
            If HaveXd = True Then '如果带序号，则添加到销售订单
                ny = TreeView1.Nodes(3)

                rowsNum = -1 '数组列
                ' DISTINCT makes each order writer appear once, as a leaf node with the group
                ' image and no children.
                sqlCmd = "SELECT DISTINCT WritePerson FROM Idt_SaleIndent ORDER BY WritePerson"
                cmd = New SqlCommand(sqlCmd, myConn)
                dr = cmd.ExecuteReader(CommandBehavior.SingleResult)
                While dr.Read()
                    rowsNum = rowsNum + 1
                    yw = New TreeNode(MayBeNullToString(dr.GetValue(0)))
                    yw.ImageIndex = 1
                    yw.SelectedImageIndex = 1
                    ny.Nodes.Add(yw)
                End While
                dr.Close()
            End If
        Catch ex As Exception
            myConn.Close()
        End Try
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Returns a chain such as ClientName='A' OR ClientName='B''C' followed by a closing
    ''' parenthesis, so the caller must supply the opening one. For a Nothing node, or a node with
    ''' no children, the function ends without a Return and yields Nothing.
    ''' </summary>
    Public Function sqlKhChildStr(ByRef trNode As TreeNode) As String
        Dim i As Integer
        Dim khStr As String = ""
        If Not trNode Is Nothing Then
            ' GetNodeCount(False) counts only direct children, so grandchildren never enter the
            ' filter.
            Dim nodeCnt As Integer = trNode.GetNodeCount(False)
            If nodeCnt <> 0 Then
                For i = 0 To nodeCnt - 1
                    ' Single quotes in node text are doubled so each name stays a valid SQL string
                    ' literal.
                    khStr = khStr & "ClientName='" & trNode.Nodes(i).Text.Replace("'", "''") & "' OR "
                Next i
                ' Strips the four characters of the final " OR " separator left by the loop.
                khStr = khStr.Substring(0, khStr.Length - 4)
                khStr = khStr & ")"
                Return khStr
            End If
        End If
    End Function

End Module
