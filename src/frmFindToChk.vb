Imports System.Data.SqlClient

''' <summary>
''' 定单管理 (curIssaleIdt True) and 工单查看/修改 (curIssaleIdt False) over tableIdtName
''' (Idt_SaleIndent): lists the orders of a date range, or only the work orders made of them,
''' narrowed by the client tree. Sales orders are entered (P31), checked, looked at and modified in
''' frmTypeINHt; work orders are looked at and modified in frmTypeINPro. checkPermit, lookPermit
''' and modifyPermit are the caller's rights (P32/P33/P34, or P52/P53/P54); a work order has no
''' check of its own, so its checker may look at it. The list is read again when the window
''' opened from it closes.
''' </summary>
Public Class frmFindToChk
    Public curIssaleIdt As Boolean
    Public checkPermit As Boolean
    Public lookPermit As Boolean
    Public modifyPermit As Boolean
    Public tableIdtName As String
    Private ListStructDt As DataTable
    Private rptPrnClass As New PrnArcClassB

    Private Sub frmFindToChk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If curIssaleIdt Then
            Me.Text = "定单管理"
        Else
            Me.Text = "工单查看/修改"
            TreeView1.Nodes(0).Text = "所有工单"
            tbrNew.Visible = False
            tbrChk.Visible = False
            chkWaitChk.Visible = False
        End If
        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        DTPto.Value = Today
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & " ORDER BY FieldID")
        FillClientChildNode(TreeView1, True)
        refList()
    End Sub

    ''' <summary>
    ''' The tree narrows the list: a salesperson or client type to its clients, a client to itself,
    ''' an order writer to the orders written.
    ''' </summary>
    Private Sub refList()
        Dim da As New SqlDataAdapter("", PubConnString)
        Dim sql As String = "SELECT * FROM " & tableIdtName & " WHERE BillDate>=@DateFrom AND BillDate<@DateTo"
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        If Not curIssaleIdt Then
            sql &= " AND IdtKdEnd=1"
        ElseIf chkWaitChk.Checked Then
            sql &= " AND IdtChecked=0"
        End If
        Dim node As TreeNode = TreeView1.SelectedNode
        If Not node Is Nothing AndAlso node.Level = 1 AndAlso node.Parent.Index = 3 Then
            sql &= " AND WritePerson=@WritePerson"
            da.SelectCommand.Parameters.AddWithValue("@WritePerson", node.Text)
        ElseIf Not node Is Nothing AndAlso node.Level = 2 Then
            sql &= " AND ClientName=@ClientName"
            da.SelectCommand.Parameters.AddWithValue("@ClientName", node.Text)
        ElseIf Not node Is Nothing AndAlso node.Level = 1 Then
            Dim names As New List(Of String)
            For i As Integer = 0 To node.Nodes.Count - 1
                names.Add("@Client" & i)
                da.SelectCommand.Parameters.AddWithValue("@Client" & i, node.Nodes(i).Text)
            Next
            sql &= " AND ClientName IN (" & String.Join(",", names.ToArray()) & ")"
        End If
        da.SelectCommand.CommandText = sql & " ORDER BY SelfNumber"
        Dim listDt As New DataTable
        da.Fill(listDt)
        DataGridView1.DataSource = listDt
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
        StatusBarPanel1.Text = "共有 " & CStr(listDt.Rows.Count) & " 张定单"
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' The root nodes of salespeople, client types and writers only group their children.
        If e.Node.Level = 0 And e.Node.Index > 0 Then Exit Sub
        refList()
    End Sub

    Private Sub chkWaitChk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWaitChk.CheckedChanged
        refList()
    End Sub

    ''' <summary>The order of the grid's current line, or Nothing after telling the user to choose one.</summary>
    Private Function curOrder() As DataRow
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请先选择定单！", MsgBoxStyle.Exclamation, "提示")
            Return Nothing
        End If
        Return CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row
    End Function

    ''' <summary>Whether the document settings (单据属性) let a writer check his own orders.</summary>
    Private Function selfCheckAllowed() As Boolean
        Return MayBeNullToBoll(AllTablesValue(tableIdtName, "TableSelfCheck"))
    End Function

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim order As DataRow
        Select Case CStr(e.Button.Tag)
            Case "New"
                If Not havePermit("P31", CurrentUserName) Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                Dim fr As New frmTypeINHt
                fr.tableIdtName = tableIdtName
                fr.isNewAdd = True
                fr.ShowDialog()
                refList()
            Case "Chk"
                If Not checkPermit Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                order = curOrder()
                If order Is Nothing Then Exit Select
                Dim fr As New frmTypeINHt
                fr.tableIdtName = tableIdtName
                fr.isNewAdd = False
                fr.modifySelfNumber = CStr(order("SelfNumber"))
                fr.isWaitChk = True
                ' frmTypeINHt refuses the check when this is False: a writer checks his own order
                ' only where the document settings allow it.
                fr.idtChkPermit = MayBeNullToString(order("WritePerson")) <> CurrentUserName OrElse selfCheckAllowed()
                fr.ShowDialog()
                refList()
            Case "Look"
                If Not (lookPermit Or (checkPermit And Not curIssaleIdt)) Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                order = curOrder()
                If order Is Nothing Then Exit Select
                openOrder(CStr(order("SelfNumber")), True)
            Case "Modify"
                If Not modifyPermit Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                order = curOrder()
                If order Is Nothing Then Exit Select
                openOrder(CStr(order("SelfNumber")), False)
            Case "List"
                refList()
            Case "Caption"
                Dim fmStyle As New frmStyle
                fmStyle.struTableName = "Stru_" & tableIdtName
                If fmStyle.ShowDialog() = DialogResult.OK Then
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
                End If
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ''' <summary>Opens the order (or its work order) to look at only, or to modify.</summary>
    Private Sub openOrder(ByVal selfNumber As String, ByVal lookOnly As Boolean)
        If curIssaleIdt Then
            Dim fr As New frmTypeINHt
            fr.tableIdtName = tableIdtName
            fr.isNewAdd = False
            fr.modifySelfNumber = selfNumber
            fr.isWaitChk = lookOnly
            fr.onlyLook = lookOnly
            fr.ShowDialog()
        Else
            Dim fr As New frmTypeINPro
            fr.tableIdtName = tableIdtName
            fr.isNewAdd = False
            fr.modifySelfNumber = selfNumber
            fr.onlyLook = lookOnly
            fr.ShowDialog()
        End If
        refList()
    End Sub

#Region "打印"
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        Dim scope As String = ""
        If Not TreeView1.SelectedNode Is Nothing Then scope = "查询范围：" & TreeView1.SelectedNode.Text
        PrintRpt(rptPrnClass, DataGridView1, Text, scope, "日期：" & DTPfrom.Text & " 至 " & DTPto.Text, sender Is mnuPrintView)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
#End Region
End Class
