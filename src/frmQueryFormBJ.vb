Imports System.Data.SqlClient

''' <summary>
''' 报价单查询/打印: lists the saved quotes of tableIdtName (Idt_SaleCalc, set by the main window
''' before Show) by quote date and client, and prints the chosen one as a quote or a contract
''' through frmIdtPrn.
''' </summary>
Public Class frmQueryFormBJ
    Public tableIdtName As String
    Private calcDs As New DataSet
    Private ReadOnly dtlNames() As String = {"_PaperDtl", "_YqDtl", "_YhDtl", "_OtherDtl"}

    Private Sub frmQueryFormBJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        DTPto.Value = Today
        FillCombox(False, ComClientName, "SELECT DISTINCT ClientName FROM " & tableIdtName & " ORDER BY ClientName")
        DataGridView1.AutoGenerateColumns = False
        SetListGrdStyle1(DataGridView1, "报价单号", "SelfNumber")
        SetListGrdStyle1(DataGridView1, "报价日期", "BillDate")
        SetListGrdStyle1(DataGridView1, "客户名称", "ClientName")
        SetListGrdStyle1(DataGridView1, "印件名称", "GoodsName")
        SetListGrdStyle1(DataGridView1, "规格", "GoodsVersion")
        SetListGrdStyle1(DataGridView1, "数量", "GoodsAmount")
        SetListGrdStyle1(DataGridView1, "单价", "GoodsPrice")
        SetListGrdStyle1(DataGridView1, "金额", "GoodsSum")
        SetListGrdStyle1(DataGridView1, "业务员", "SalesPerson")
        SetListGrdStyle1(DataGridView1, "已下单", "Tag1")
        DataGridView1.Columns("BillDate").DefaultCellStyle.Format = "yyyy-MM-dd"
        refCalcList()
        DataGridView1.DataSource = calcDs.Tables(tableIdtName)
    End Sub

    ''' <summary>The quotes dated from DTPfrom to DTPto, of the client typed or chosen (all when blank).</summary>
    Private Sub refCalcList()
        Dim sql As String = "SELECT * FROM " & tableIdtName & " WHERE BillDate>=@DateFrom AND BillDate<@DateTo"
        If Trim(ComClientName.Text) <> "" Then sql &= " AND ClientName=@ClientName"
        Dim da As New SqlDataAdapter(sql & " ORDER BY SelfNumber", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        If Trim(ComClientName.Text) <> "" Then da.SelectCommand.Parameters.AddWithValue("@ClientName", Trim(ComClientName.Text))
        If Not calcDs.Tables(tableIdtName) Is Nothing Then calcDs.Tables(tableIdtName).Clear()
        da.Fill(calcDs, tableIdtName)
        StatusBarPanel1.Text = "共有 " & CStr(calcDs.Tables(tableIdtName).Rows.Count) & " 张报价单"
    End Sub

    ''' <summary>
    ''' frmIdtPrn builds its processing notes from every row of the detail tables, so they are
    ''' refilled with the chosen quote's rows alone; it takes the quote by its row index.
    ''' </summary>
    Private Sub PrintCurCalc()
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请先选择报价单！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim curRow As DataRow = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row
        For Each dtlName As String In dtlNames
            Dim da As New SqlDataAdapter("SELECT * FROM " & tableIdtName & dtlName & " WHERE SelfNumber=@SelfNumber", PubConnString)
            da.SelectCommand.Parameters.AddWithValue("@SelfNumber", curRow("SelfNumber"))
            If Not calcDs.Tables(tableIdtName & dtlName) Is Nothing Then calcDs.Tables(tableIdtName & dtlName).Clear()
            da.Fill(calcDs, tableIdtName & dtlName)
        Next
        Dim fPrn As New frmIdtPrn
        fPrn.cuseDs = calcDs
        fPrn.cuseIndex = calcDs.Tables(tableIdtName).Rows.IndexOf(curRow)
        fPrn.ShowDialog()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "List"
                refCalcList()
            Case "Print"
                PrintCurCalc()
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then PrintCurCalc()
    End Sub
End Class
