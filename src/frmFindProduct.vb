Imports System.Data.SqlClient

''' <summary>
''' 导入旧单: copies an old sales order, or a saved quote, into the new order held in usedIdtDs
''' (frmTypeINHt's DataSet: the new header row and the four line tables, empty). A quote goes in
''' through Module10.ExCalcRec; an old order gives its product header and its paper, pre-press and
''' post-press lines, while the number, dates, people, costs and progress marks stay the new
''' order's own. The copied lines stay Added, so that the order's save inserts them.
''' </summary>
Public Class frmFindProduct
    Public usedIdtDs As DataSet
    Private ReadOnly productFields() As String = {"ClientName", "ClientLxr", "ClientPhone", "SalesPerson", "GoodsName", "GoodsSysID", "GoodsVersion", _
        "GoodsCountry", "GoodsAmount", "GoodsMetering", "GoodsPrice", "GoodsSum", "GoodsPakMethod", "GoodsTransMethod", "GoodsFkYaoqiu", "GoodsYaoqiu", _
        "GoodsMemo1", "GoodsMemoYs", "GoodsMemoDd", "UsePaperLx", "IdtNeedHeBan", "IdtAllFw"}
    Private ReadOnly lineParts() As String = {"_PaperDtl", "_YqDtl", "_YhDtl"}

    Private Sub frmFindProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.AutoGenerateColumns = False
        SetListGrdStyle1(DataGridView1, "单号", "SelfNumber")
        SetListGrdStyle1(DataGridView1, "日期", "BillDate")
        SetListGrdStyle1(DataGridView1, "客户名称", "ClientName")
        SetListGrdStyle1(DataGridView1, "印件名称", "GoodsName")
        SetListGrdStyle1(DataGridView1, "数量", "GoodsAmount")
        SetListGrdStyle1(DataGridView1, "金额", "GoodsSum")
        SetListGrdStyle1(DataGridView1, "业务员", "SalesPerson")
        DataGridView1.Columns("BillDate").DefaultCellStyle.Format = "yyyy-MM-dd"
        refList()
    End Sub

    Private Function sourceTable() As String
        If rdbCalc.Checked Then Return "Idt_SaleCalc"
        Return "Idt_SaleIndent"
    End Function

    ''' <summary>The old orders (or quotes) whose client or product name holds the text typed, newest first.</summary>
    Private Sub refList() Handles btnFind.Click, rdbCalc.CheckedChanged
        Dim da As New SqlDataAdapter("SELECT * FROM " & sourceTable() & " WHERE ClientName LIKE @Key OR GoodsName LIKE @Key ORDER BY SelfNumber DESC", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@Key", "%" & Trim(txtFind.Text) & "%")
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub txtFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.KeyPress
        If e.KeyChar = Chr(13) Then refList()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then btnOk.PerformClick()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("请选择要导入的单据！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim fromDs As New DataSet
        Dim table As String = sourceTable()
        For Each part As String In New String() {"", "_PaperDtl", "_YqDtl", "_YhDtl"}
            Dim da As New SqlDataAdapter("SELECT * FROM " & table & part & " WHERE SelfNumber=@SelfNumber" & IIf(part = "", "", " ORDER BY Sys_RecordNo"), PubConnString)
            da.SelectCommand.Parameters.AddWithValue("@SelfNumber", DataGridView1.CurrentRow.Cells("SelfNumber").Value)
            da.Fill(fromDs, table & part)
        Next
        If rdbCalc.Checked Then
            ExCalcRec(fromDs, usedIdtDs, 0)
        Else
            CopyIndent(fromDs)
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Each line starts from its layout's defaults, takes the old line's values, and gets a
    ''' temporary negative number and the new order's number; scheduling dates are left empty.
    ''' </summary>
    Private Sub CopyIndent(ByVal fromDs As DataSet)
        Dim fromRow As DataRow = fromDs.Tables("Idt_SaleIndent").Rows(0)
        Dim toRow As DataRow = usedIdtDs.Tables("Idt_SaleIndent").Rows(0)
        For Each fieldName As String In productFields
            toRow(fieldName) = fromRow(fieldName)
        Next
        Dim tmpNumber As Integer = 0
        For Each part As String In lineParts
            Dim toDt As DataTable = usedIdtDs.Tables("Idt_SaleIndent" & part)
            Dim struDt As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent" & part & " ORDER BY FieldID")
            For Each src As DataRow In fromDs.Tables("Idt_SaleIndent" & part).Rows
                Dim dr As DataRow = toDt.NewRow()
                AddIniRowFromStrDt(dr, struDt)
                For Each col As DataColumn In toDt.Columns
                    If Not IsDBNull(src(col.ColumnName)) Then dr(col) = src(col.ColumnName)
                Next
                tmpNumber -= 1
                dr("Sys_RecordNo") = tmpNumber
                dr("SelfNumber") = toRow("SelfNumber")
                dr("IsSelect") = False
                If toDt.Columns.Contains("UnitBillDate") Then dr("UnitBillDate") = DBNull.Value
                toDt.Rows.Add(dr)
            Next
        Next
    End Sub
End Class
