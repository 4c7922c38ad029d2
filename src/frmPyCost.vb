''' <summary>
''' Shows a form for entering or viewing one expense bill or other-income bill, depending on which
''' table name the caller sets before the form loads. On load it fills the pick lists and reads the
''' bill-number prefix for that table. It then binds the input controls to a single-table data set,
''' either filtered to an existing bill or used to start a new one. The add, save and reset buttons
''' enable each other in turn and share the data set, its adapter and the binding manager. On save a
''' new bill gets a fresh number made from the prefix, year, month and the table's next counter
''' value.
''' </summary>
Public Class frmPyCost
    Dim usedIdtDS As DataSet = New DataSet '这些都是可能出现的连接数据集、数据适配器、数据表
    Dim usedIdtPubDA As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
    Dim WithEvents usedIdtPubDt As DataTable '这些都是可能出现的连接数据集、数据适配器、数据表
    Dim IdtPubBmb As BindingManagerBase

    ''' <summary>
    ''' Must be set before the form loads, because load builds every query, binding and the window
    ''' title from it.
    ''' </summary>
    Public tableName As String
    Public isNewAdd As Boolean = True
    ''' <summary>
    ''' Only read when isNewAdd is False, to pick the existing bill to load.
    ''' </summary>
    Public modifySelfNumber As String
    ''' <summary>
    ''' When True, an existing bill is shown with its input panel disabled.
    ''' </summary>
    Public onlyLook As Boolean = False
    ''' <summary>
    ''' Counter used in the bill number; btnSave_Click sets it to the table's current value plus
    ''' one.
    ''' </summary>
    Dim idtTableNumber As Integer = 0 '表序号，即从流水号表中读取的序号
    ''' <summary>
    ''' Bill-number prefix read by GetFormRelationData; it stays empty if the table has no prefix
    ''' row or the value is null.
    ''' </summary>
    Dim idtTablePrdfix As String = ""
    '========================================================================================
    Private Sub frmPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlstr As String
        '设置初值
        If tableName = "Pay_Cost" Then Text = "费用单"
        If tableName = "Pay_InCome" Then Text = "其他收入单"
        '
        sqlstr = "SELECT EmployeName FROM Arc_Employee_All WHERE IsUsed=1 ORDER BY EmployeName"
        FillCombox(False, ComSalesPerson, sqlstr)
        sqlstr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='会计科目' ORDER BY EnumId"
        FillCombox(False, Comkm, sqlstr)
        sqlstr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='付款方式' ORDER BY EnumId"
        FillCombox(False, ComPayMethod, sqlstr)
        ' The handler swallows every key, so a client can only be chosen from the list, not typed.
        AddHandler ComClientName.KeyPress, AddressOf Editctl_KeyPress
        '
        GetFormRelationData()
        '
        If isNewAdd = True Then
            FillAddedTableSchema()
        Else
            FillModifyTable()
            GroupBox1.Enabled = True
            btnAdd.Enabled = False
            btnSave.Enabled = True
            btnReset.Enabled = True
            If onlyLook = True Then
                Panel1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled discards the typed character before the combo box sees it.
    ''' </summary>
    Private Sub Editctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    '========================================================================================
    Private Sub FillAddedTableSchema()
        Dim addSqlstr As String
        ' Uses a placeholder bill number so the query mainly serves to get the columns for
        ' binding; no stored bill is expected to match it.
        addSqlstr = " WHERE SelfNumber='------'"
        FillAndBandTable(addSqlstr)
    End Sub

    Private Sub FillModifyTable()
        Dim addSqlstr As String
        ' Doubling single quotes keeps the bill number a single SQL string literal.
        addSqlstr = " WHERE SelfNumber='" & Replace(modifySelfNumber, "'", "''") & "'"
        FillAndBandTable(addSqlstr)
    End Sub

    Private Sub FillAndBandTable(ByVal addSqlstr As String)
        Dim sqlstr As String
        '
        sqlstr = "SELECT * FROM " & tableName & addSqlstr
        FillOriginalTable(usedIdtDS, usedIdtPubDA, sqlstr, tableName)
        usedIdtPubDt = usedIdtDS.Tables(tableName)
        ' This binding manager tracks the current row; btnAdd_Click and btnReset_Click move it.
        IdtPubBmb = BindingContext(usedIdtDS, tableName)

        ' Every control writes back to the column named after the dot, so the column names here
        ' must match the table.
        txtSelfNumber.DataBindings.Add("Text", usedIdtDS, tableName & ".SelfNumber")
        DTPBillDate.DataBindings.Add("Value", usedIdtDS, tableName & ".BillDate")
        ComSalesPerson.DataBindings.Add("Text", usedIdtDS, tableName & ".SalesPerson")
        ComClientName.DataBindings.Add("Text", usedIdtDS, tableName & ".ClientName")
        txtPaySum.DataBindings.Add("Text", usedIdtDS, tableName & ".PaySum")
        ComPayMethod.DataBindings.Add("Text", usedIdtDS, tableName & ".PayMethod")
        ComTick.DataBindings.Add("Text", usedIdtDS, tableName & ".TicketMode")
        txtTickNo.DataBindings.Add("Text", usedIdtDS, tableName & ".TicketNumber")
        txtJsr.DataBindings.Add("Text", usedIdtDS, tableName & ".Jsrperson")
        Comkm.DataBindings.Add("Text", usedIdtDS, tableName & ".AccSub")
        txtMemo1.DataBindings.Add("Text", usedIdtDS, tableName & ".AccMemo1")
        TextWritePerson.DataBindings.Add("Text", usedIdtDS, tableName & ".WritePerson")
    End Sub


    '========================================================================================
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If btnSave.Enabled = True Then
            Dim nResult As Integer = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' MessageBox.Show returns DialogResult.OK, which is 1, when OK is pressed; any other
            ' answer keeps the form open.
            If nResult = 1 Then Me.Close()
        Else
            Me.Close()
        End If
    End Sub


    '========================================================================================
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        '先清除原来的
        usedIdtDS.Clear()
        isNewAdd = True
        '产生一个新行并填写部分数据
        Dim Rowx As DataRow = usedIdtPubDt.NewRow
        '分析类型计算表序号
        Rowx("selfNumber") = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now)) & CompleteString(MayBeNullToString(Month(Now)), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
        Rowx("BillDate") = Now
        Rowx("SalesPerson") = ""
        Rowx("ClientName") = ""
        Rowx("PaySum") = 0
        Rowx("PayMethod") = ""
        Rowx("TicketMode") = ""
        Rowx("TicketNumber") = ""
        Rowx("Jsrperson") = ""
        Rowx("AccSub") = ""
        Rowx("AccMemo1") = ""
        ' Records the logged-in user as the writer of the bill.
        Rowx("WritePerson") = CurrentUserName

        usedIdtPubDt.Rows.Add(Rowx)
        ' The new row is the last one, so this moves the bound controls onto it.
        IdtPubBmb.Position = usedIdtPubDt.Rows.Count - 1
        '
        btnAdd.Enabled = False
        btnSave.Enabled = True
        btnReset.Enabled = True
        GroupBox1.Enabled = True
    End Sub

    '========================================================================================
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nResult As Integer
        ' A bill cannot be saved without an accounting subject.
        If Comkm.Text = "" Then
            MsgBox("项目名称不能为空！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so those also ask for this extra
        ' confirmation.
        If Val(txtPaySum.Text) = 0 Then
            nResult = MessageBox.Show("付/收金额为零，确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If nResult <> 1 Then Exit Sub
        End If
        nResult = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If nResult <> 1 Then Exit Sub
        ' The number is fetched again at save time so it reflects the table's counter as it is
        ' now, not as it was when Add was pressed.
        If isNewAdd = True Then '再重新分析获取设置表序号 
            GetFormRelationData()
            idtTableNumber = GetCurIdtNumber(tableName)
            idtTableNumber = idtTableNumber + 1
            ' The number goes into the bound text box rather than the row, so it has to be set
            ' before the edit is ended below.
            txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now)) & CompleteString(MayBeNullToString(Month(Now)), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
        End If
        '
        EndCurrentEditB(IdtPubBmb)
        UpdOriginalTable(usedIdtDS, usedIdtPubDA, tableName)
        '
        If isNewAdd = True Then btnAdd.Enabled = True
        btnSave.Enabled = False
        ' Add is re-enabled whether the bill was new or edited, so another bill can follow.
        btnAdd.Enabled = True '保证多增加时能增加
        btnReset.Enabled = False
        GroupBox1.Enabled = False
    End Sub

    '========================================================================================
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Drops every uncommitted change, including a row added by btnAdd_Click that has not been
        ' saved.
        usedIdtDS.RejectChanges()
        ' Position -1 leaves no current row, so the bound controls stop showing the discarded
        ' data.
        IdtPubBmb.Position = -1
        btnReset.Enabled = False
        btnSave.Enabled = False
        If isNewAdd = True Then btnAdd.Enabled = True
        GroupBox1.Enabled = False
    End Sub

    '========================================================================================
    Private Sub ComSalesPerson_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComSalesPerson.SelectedIndexChanged
        Dim strSalesPerson As String
        Dim sqlstr1 As String

        ' The previous client may not belong to the newly chosen salesperson, so it is cleared
        ' before the list is reloaded.
        ComClientName.Text = ""

        strSalesPerson = ComSalesPerson.Text
        sqlstr1 = "SELECT ClientName FROM Arc_Client_Sale WHERE SalesPerson='" & Replace(strSalesPerson, "'", "''") & "'"
        FillCombox(False, ComClientName, sqlstr1)

    End Sub

    '========================================================================================
    Private Sub GetFormRelationData()
        Dim ConnLocal As SqlClient.SqlConnection = New SqlClient.SqlConnection(PubConnString)
        Dim CommLocal As SqlClient.SqlCommand
        Dim sdrCommLocal As SqlClient.SqlDataReader
        Dim srtsql As String
        '
        ConnLocal.Open()

        ' Only TableIndentPre (column index 2) is used; the other columns are selected but
        ' ignored.
        srtsql = "SELECT TableEnName,TableCaption,TableIndentPre,TableCurrentDate,TableCurrentNumber,TableGoodsTableName,TableGoodsPriceField FROM _AllTables WHERE TableEnName=@TableEnName"
        CommLocal = New SqlClient.SqlCommand(srtsql, ConnLocal)
        ' A null table name is sent as an empty string, which matches no row and leaves the prefix
        ' unchanged.
        CommLocal.Parameters.AddWithValue("@TableEnName", If(tableName, ""))
        sdrCommLocal = CommLocal.ExecuteReader(CommandBehavior.SingleResult)
        ' Only the first matching row is read. HasRows is checked afterwards so that an empty
        ' result does not lead to reading a column.
        sdrCommLocal.Read()
        '
        If sdrCommLocal.HasRows AndAlso Not (sdrCommLocal.IsDBNull(2)) Then idtTablePrdfix = sdrCommLocal(2)

        sdrCommLocal.Close()
        ConnLocal.Close()
    End Sub
End Class
