Imports System.Data.SqlClient

''' <summary>
''' 单据统计查询: the documents of tableIdtName (set by the main window before Show) dated from
''' DTPfrom to DTPto. A document with a detail table gives one row per detail line under its header
''' (layouts Stru_T and Stru_T_Dtl); the vouchers (isPayIdt) and the daily report have no detail and
''' give one row each (layout Stru_T). The last row totals the columns whose layout row has
''' FieldPrnFront set; a double-click opens the document read-only where its window offers that.
''' frmQueryGdData shows the lines of one of an order's detail tables in the same way.
''' </summary>
Public Class frmQueryForm
    Public tableIdtName As String
    Public isPayIdt As Boolean = False

    Private queryDt As New DataTable
    Private totalRow As DataRow
    Private struDt, struDtlDt As DataTable
    Private rptPrnClass As New PrnArcClassB
    ' The detail table (tableIdtName & "_Dtl" unless set) and how its lines join their headers.
    Protected dtlTableName As String
    Protected dtlJoin As String = "LEFT JOIN"

    Private Sub frmQueryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim caption As Object = AllTablesValue(tableIdtName, "TableCaption")
        If Not caption Is Nothing Then Me.Text = CStr(caption) & "——统计查询"

        ReadStru()
        MenuCptXi.Enabled = Not struDtlDt Is Nothing
        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        DTPto.Value = Today
        ' A single table shows its own columns, styled by its layout; header and detail get the
        ' columns of their two layouts.
        DataGridView1.AutoGenerateColumns = struDtlDt Is Nothing
        refQueryList()
        DataGridView1.DataSource = queryDt
        SetGrdStyle()
    End Sub

    ''' <summary>The layouts; a table with no detail table has no detail layout either.</summary>
    Private Sub ReadStru()
        If dtlTableName Is Nothing Then dtlTableName = tableIdtName & "_Dtl"
        struDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & " ORDER BY FieldID")
        If Not isPayIdt Then struDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & dtlTableName & " ORDER BY FieldID")
    End Sub

    Private Sub SetGrdStyle()
        If struDtlDt Is Nothing Then
            SetAllGrdStyleB(0, 0, DataGridView1, struDt)
        Else
            SetIdtTwoPartStyleB(0, 0, 0, DataGridView1, struDt, struDtlDt)
        End If
    End Sub

    ''' <summary>The documents dated from DTPfrom to DTPto, then the total row.</summary>
    Private Sub refQueryList()
        Dim sql As String
        If struDtlDt Is Nothing Then
            sql = "SELECT * FROM " & tableIdtName & " WHERE BillDate>=@DateFrom AND BillDate<@DateTo ORDER BY SelfNumber"
        Else
            ' The detail columns are those of its layout that the header layout does not name
            ' (SelfNumber), so that no column comes twice.
            sql = "SELECT h.*"
            For Each r As DataRow In struDtlDt.Rows
                If struDt.Select("FieldName='" & CStr(r("FieldName")) & "'").Length = 0 Then sql &= ", d." & CStr(r("FieldName"))
            Next
            sql &= " FROM " & tableIdtName & " h " & dtlJoin & " " & dtlTableName & " d ON h.SelfNumber=d.SelfNumber" &
                   " WHERE h.BillDate>=@DateFrom AND h.BillDate<@DateTo ORDER BY h.SelfNumber, d.Sys_RecordNo"
        End If
        Dim da As New SqlDataAdapter(sql, PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        queryDt.Clear()
        da.Fill(queryDt)
        StatusBarPanel1.Text = "共有 " & CStr(queryDt.DefaultView.ToTable(True, "SelfNumber").Rows.Count) & " 张单据"

        totalRow = Nothing
        If queryDt.Rows.Count = 0 Then Exit Sub
        totalRow = queryDt.NewRow
        totalRow("SelfNumber") = "总计"
        For Each r As DataRow In If(struDtlDt, struDt).Rows
            If MayBeNullToBoll(r("FieldPrnFront")) Then
                totalRow(CStr(r("FieldName"))) = queryDt.Compute("sum(" & CStr(r("FieldName")) & ")", Nothing)
            End If
        Next
        queryDt.Rows.Add(totalRow)
    End Sub

    ''' <summary>Opens the chosen document in its own window, read-only.</summary>
    Private Sub LookCurIdt()
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请先选择单据！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim curRow As DataRow = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row
        If curRow Is totalRow Then Exit Sub
        If tableIdtName = "Pay_Cost" Or tableIdtName = "Pay_InCome" Then
            Dim fCost As New frmPyCost
            fCost.tableName = tableIdtName
            fCost.isNewAdd = False
            fCost.modifySelfNumber = CStr(curRow("SelfNumber"))
            fCost.onlyLook = True
            fCost.ShowDialog()
        ElseIf isPayIdt Then
            Dim fPay As New frmPay
            fPay.tableName = tableIdtName
            fPay.isNewAdd = False
            fPay.modifySelfNumber = CStr(curRow("SelfNumber"))
            fPay.onlyLook = True
            fPay.ShowDialog()
        ElseIf tableIdtName = "Idt_SaleIndent" Then
            ' The lines of an order (frmQueryGdData): its work order.
            Dim fPro As New frmTypeINPro
            fPro.tableIdtName = tableIdtName
            fPro.isNewAdd = False
            fPro.modifySelfNumber = CStr(curRow("SelfNumber"))
            fPro.onlyLook = True
            fPro.ShowDialog()
        ElseIf Not struDtlDt Is Nothing Then
            Dim fIdt As New frmTypeINx
            fIdt.tableIdtName = tableIdtName
            fIdt.isNewAdd = False
            fIdt.modifySelfNumber = CStr(curRow("SelfNumber"))
            fIdt.onlyLook = True
            fIdt.ShowDialog()
        End If
    End Sub

    ''' <summary>frmStyle edits one layout (header or detail); the grid is then styled again.</summary>
    Private Sub SetLayout(ByVal struTableName As String)
        Dim fStyle As New frmStyle
        fStyle.struTableName = struTableName
        If fStyle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ReadStru()
            SetGrdStyle()
        End If
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "List"
                refQueryList()
            Case "Caption"
                SetLayout("Stru_" & tableIdtName)
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Look"
                LookCurIdt()
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuCptTou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCptTou.Click
        SetLayout("Stru_" & tableIdtName)
    End Sub

    Private Sub MenuCptXi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCptXi.Click
        SetLayout("Stru_" & dtlTableName)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then LookCurIdt()
    End Sub

    ''' <summary>Unit, title, date range and the count of documents.</summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        PrintRpt(rptPrnClass, DataGridView1, Me.Text, "查询范围：" & DTPfrom.Value.ToString("yyyy-MM-dd") & " 至 " & DTPto.Value.ToString("yyyy-MM-dd"), Nothing,
                 sender Is mnuPrintView, StatusBarPanel1.Text)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
