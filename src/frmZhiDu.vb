' A settings form for editing the rows of table zzhiduSet. On load, the rows are filled into
' UpdateDS under the name "zhidu" through UpdateDAZhiDu, and the text boxes, check box and grid
' are bound to that table. Save writes the changes back through the same adapter, and Reset
' discards them. Add builds new rows numbered upward from the table's highest Sys_RecordNo.
Imports System.Data.SqlClient
Imports System.Data.Sql
Public Class frmZhiDu
    Dim UpdateDS As New DataSet()
    Dim InitMaxRecord As Long
    Dim UpdateDAZhiDu As New SqlDataAdapter()
    ''' <summary>
    ''' Both the text boxes and the grid bind to UpdateDS "zhidu", so they share this one position
    ''' and move together.
    ''' </summary>
    Private WithEvents BmbZhiDu As BindingManagerBase

#Region "窗体改写"

    Private Sub frmZhiDu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MySelectString As String
        MySelectString = "SELECT * FROM zzhiduSet ORDER BY Sys_RecordNo"
        FillOriginalTable(UpdateDS, UpdateDAZhiDu, MySelectString, "zhidu")

        BmbZhiDu = Me.BindingContext(UpdateDS, "zhidu")

        Me.txtDuName.DataBindings.Add("Text", UpdateDS, "zhidu.zhiduName")
        Me.txtDuX.DataBindings.Add("Text", UpdateDS, "zhidu.zhiduX")
        Me.txtDuY.DataBindings.Add("Text", UpdateDS, "zhidu.zhiduY")
        Me.ChkDuE.DataBindings.Add("Checked", UpdateDS, "zhidu.zhiduE")

        Me.dgridZhiDu.SetDataBinding(UpdateDS, "zhidu")
        Me.dgridZhiDu.CurrentRowIndex = 0

        AddHandler txtDuName.Validating, AddressOf ComOrTxtEmpty_Validating


        SetListGrdStyle(Me.dgridZhiDu, "zhidu", "规格名称", "zhiduName")

        ' New rows are numbered from this seed: if the highest Sys_RecordNo is 7, the next Add
        ' gives 8 and the name "纸度8".
        InitMaxRecord = TableMaxRecord("zzhiduSet", "Sys_RecordNo")

        Dim myToolTip As New ToolTip()
        myToolTip.SetToolTip(btnReset, "回滚所有的改动")
        myToolTip.SetToolTip(btnSave, "保存所有的改动")
        myToolTip.SetToolTip(btnExit, "退出设置表单")

        myToolTip.SetToolTip(dgridZhiDu, "直接在文本框中修改项目数据")


    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Myanswer As Integer
        Myanswer = MessageBox.Show("保存后不能删除，确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button1)

        If Myanswer = DialogResult.OK Then
            ' This commits the edit still open in a text box into its row, so that edit is
            ' included in the update.
            Me.BmbZhiDu.EndCurrentEdit()
            UpdOriginalTable(UpdateDS, UpdateDAZhiDu, "zhidu")
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnReset_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.BmbZhiDu.EndCurrentEdit() '添加后马上就有效，正确响应点击事件
        ' This reverts every row changed since the last accept, including added rows, but
        ' InitMaxRecord keeps its increased value.
        UpdateDS.Tables("zhidu").RejectChanges()
    End Sub


#End Region

#Region "DataGrid1操作按钮"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        InitMaxRecord = InitMaxRecord + 1

        Dim myTable As DataTable
        myTable = UpdateDS.Tables("zhidu")

        Dim myRow As DataRow
        myRow = myTable.NewRow()
        myRow("Sys_RecordNo") = InitMaxRecord
        myRow("zhiduKind") = "普单"
        myRow("zhiduName") = "纸度" & InitMaxRecord
        myRow("zhiduX") = 889
        myRow("zhiduY") = 1194
        myRow("zhiduE") = True
        ' A Tag1 of 1 marks a reserved row that btnDel refuses to delete.
        myRow("Tag1") = 1

        myTable.Rows.Add(myRow)
    End Sub
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim myIndex As Integer
        myIndex = Me.dgridZhiDu.CurrentRowIndex

        ' CurrentRowIndex is -1 when the grid has no rows, so no row is read in that case.
        If myIndex >= 0 Then
            Dim pro1 As Integer = CInt(UpdateDS.Tables("zhidu").Rows(myIndex)("Tag1"))
            If pro1 = 1 Then
                MsgBox("保留项，不能删除！", MsgBoxStyle.Exclamation, "提示")
            End If
        End If
    End Sub
#End Region
End Class
