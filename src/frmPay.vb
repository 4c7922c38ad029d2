' Runs a Windows Forms entry form for payment and receipt vouchers, stored in Pay_Buy, Pay_Sale or
' Pay_Other. The caller sets tableName before the form loads. Load fills the lookup combo boxes
' and reads the title and number prefix from _AllTables. It then binds either an empty schema for
' a new voucher or the row named by modifySelfNumber. For sales and purchase vouchers, selJzItem
' lets the user pick source documents and keeps their numbers in fhDanHaoStr. After a save without
' row errors, mdfForXdanStatus marks those documents settled, and btnList shows the client's
' outstanding balance.
Imports System.Data.SqlClient

Public Class frmPay
    '----定义本单据在调用窗体是赋值的公共变量
    Public tableName As String
    ''' <summary>
    ''' True makes Load bind an empty table so btnAdd can create the row; False loads the voucher
    ''' named by modifySelfNumber.
    ''' </summary>
    Public isNewAdd As Boolean = True
    ''' <summary>
    ''' Read only when isNewAdd is False; quotes are doubled before it goes into SQL.
    ''' </summary>
    Public modifySelfNumber As String
    ''' <summary>
    ''' Has effect only in modify mode, where it disables Panel1 so the loaded voucher cannot be
    ''' edited.
    ''' </summary>
    Public onlyLook As Boolean = False
    '----------------------------------------

    '定义本单据所需的数据集、适配器、数据表、绑定的数据源和位置管理
    Dim usedIdtDS As New DataSet
    ''' <summary>
    ''' The same adapter fills the table in FillOriginalTable and writes it back in
    ''' UpdOriginalTable, so it must not be replaced between those calls.
    ''' </summary>
    Dim usedIdtPubDA As New SqlDataAdapter
    ''' <summary>
    ''' Points at the table named tableName inside usedIdtDS; it is only set once FillAndBandTable
    ''' has run.
    ''' </summary>
    Private WithEvents usedIdtPubDt As DataTable

    ''' <summary>
    ''' Shares its data source and member with every control binding. btnAdd moves it to the new
    ''' row, and EndCurrentEditB pushes pending control edits into the row.
    ''' </summary>
    Private IdtPubBmb As BindingManagerBase
    '--------------------------------------------------------------------
    '定义本单据所需的其它变量
    Dim idtTableNumber As Integer = 0
    ''' <summary>
    ''' Filled from TableIndentPre in _AllTables; it stays empty when that column is null or no row
    ''' is found.
    ''' </summary>
    Dim idtTablePrdfix As String = ""
    ''' <summary>
    ''' Holds the selected document numbers, each followed by a line feed. selJzItem writes it and
    ''' mdfForXdanStatus reads it.
    ''' </summary>
    Dim fhDanHaoStr As String
    Dim prnForm As New PrnPayPj


    Private Sub frmPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPBillDate.Format = DateTimePickerFormat.Custom
        DTPBillDate.CustomFormat = "yyyy-MM-dd HH:mm"

        Dim madeSqlstr, sfSqlstr As String
        ' The client list source depends on the voucher table. For Pay_Sale, the salesperson combo
        ' is filled row for row with the client combo, so equal indexes belong together.
        If tableName = "Pay_Buy" Then
            sfSqlstr = "SELECT DISTINCT ClientName FROM Arc_Client_Buy WHERE IsUsed=1 ORDER BY ClientName"
            FillCombox(False, ComClientName, sfSqlstr)
        ElseIf tableName = "Pay_Sale" Then
            sfSqlstr = "SELECT DISTINCT ClientName,SalesPerson FROM Arc_Client_Sale WHERE IsUsed=1 ORDER BY ClientName"
            FillTwoComboxPlus(sfSqlstr, ComClientName, ComSalesPerson)
        ElseIf tableName = "Pay_Other" Then
            sfSqlstr = "SELECT DISTINCT ClientName FROM Arc_Client_Other WHERE IsUsed=1 ORDER BY ClientName"
            FillCombox(False, ComClientName, sfSqlstr)
        End If
        sfSqlstr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='付款方式' ORDER BY EnumId"
        FillCombox(False, ComPayMethod, sfSqlstr)
        sfSqlstr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='会计科目' ORDER BY EnumId"
        FillCombox(False, Comkm, sfSqlstr)
        madeSqlstr = "'" & String.Format("{0:MM\/dd\/yyyy}", Today.AddDays(-ListIdtNumberScope)) & "'"

        '-----根据单据不同适配结帐标签--------
        If tableName = "Pay_Sale" Then
            LblClientName.Text = "付款单位"
            ' Only sales vouchers enable the returns amount and the choice between settling by
            ' order (rdb_1) or by delivery note (rdb_2).
            LblRecedeSum.Enabled = True
            txtRecedeSum.Enabled = True
            btnSel.Enabled = True
            rdb_1.Enabled = True : rdb_2.Enabled = True
        ElseIf tableName = "Pay_Buy" Then
            rdb_1.Enabled = True : rdb_1.Text = "按入库单付款"
            btnSel.Enabled = True
            chkYiJz.Text = "显示已付款"
        End If
        ' Must run before any voucher number is built, because it supplies idtTablePrdfix.
        GetFormRelationData()

        If isNewAdd Then
            FillAddedTableSchema()
        Else
            ' In modify mode, editing is enabled at once and printing stays off until a save
            ' succeeds.
            FillModifyTable()
            GroupBox1.Enabled = True
            btnAdd.Enabled = False
            btnSave.Enabled = True
            btnReset.Enabled = True
            btnPrint.Enabled = False
            If onlyLook = True Then
                Panel1.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the document number and balance so they never describe a previously chosen client.
    ''' </summary>
    Private Sub ComClientName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComClientName.SelectedIndexChanged
        txtIdtNum.Text = ""
        ComSalesPerson.Text = "" : txtZsum.Text = ""

        EndCurrentEditB(IdtPubBmb)
        If tableName = "Pay_Sale" Then
            ' Relies on the two combos being filled in the same order, so the same index gives
            ' this client's salesperson.
            ComSalesPerson.SelectedIndex = ComClientName.SelectedIndex
            ' Opens the selector automatically only for new vouchers. Index -1 occurs when btnAdd
            ' or a search clears the selection.
            If isNewAdd = True And ComClientName.SelectedIndex <> -1 Then
                selJzItem()
            End If
        ElseIf tableName = "Pay_Buy" Then
            If isNewAdd = True And ComClientName.SelectedIndex <> -1 Then
                selJzItem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user reopen the document selector manually, including in modify mode.
    ''' </summary>
    Private Sub btnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel.Click
        If tableName = "Pay_Sale" Or tableName = "Pay_Buy" Then
            If ComClientName.SelectedIndex <> -1 Then
                selJzItem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the source table from the voucher type: rdb_1 gives Idt_SaleIndent and ysJsFangshi 0,
    ''' rdb_2 gives Idt_ProductOut and 1, and purchases always use Idt_GoodsIn.
    ''' </summary>
    Private Sub selJzItem()
        Dim sqlstr, tableIdtName As String
        Dim aSelJzItem As frmSelJZ
        If tableName = "Pay_Sale" Then
            If rdb_1.Checked = True Then
                tableIdtName = "Idt_SaleIndent" : ysJsFangshi = 0
            ElseIf rdb_2.Checked = True Then
                tableIdtName = "Idt_ProductOut" : ysJsFangshi = 1
            End If
        ElseIf tableName = "Pay_Buy" Then
            tableIdtName = "Idt_GoodsIn"
        End If
        ' By default lists only the client's documents not yet settled (idtJZFinish 0 or null).
        ' Checking chkYiJz lists all of them.
        sqlstr = "SELECT * FROM " & tableIdtName & " WHERE (idtJZFinish=0 OR idtJZFinish IS NULL) AND ClientName='" & Replace(ComClientName.Text, "'", "''") & "'"
        If chkYiJz.Checked = True Then
            sqlstr = "SELECT * FROM " & tableIdtName & " WHERE ClientName='" & Replace(ComClientName.Text, "'", "''") & "'"
        End If
        aSelJzItem = New frmSelJZ
        With aSelJzItem
            .tableNameStr = tableIdtName
            .sqlA = sqlstr
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Dim useJzDtlDt As DataTable = .useJzDtlDt
                Dim SumA As Double = 0
                '计算血用数据源里的作为销售收入数据的总数:=SumA
                fhDanHaoStr = ""
                ' Builds fhDanHaoStr and the total from the checked rows. Example: A1 with 100 and
                ' A2 with 150 give "A1", LF, "A2", LF and a total of 250.
                For i As Integer = 0 To useJzDtlDt.Rows.Count - 1
                    ' A null IsSelect counts as not selected.
                    If Not IsDBNull(useJzDtlDt.Rows(i).Item("IsSelect")) AndAlso CBool(useJzDtlDt.Rows(i).Item("IsSelect")) Then
                        fhDanHaoStr = fhDanHaoStr & MayBeNullToString(useJzDtlDt.Rows(i).Item("SelfNumber")) & vbLf
                        If tableIdtName = "Idt_SaleIndent" Then
                            ' Sales orders are summed on GoodsSum; delivery notes and goods-in
                            ' documents are summed on GoodsTotalSum.
                            SumA = SumA + CDbl(useJzDtlDt.Rows(i).Item("GoodsSum"))
                        ElseIf tableIdtName = "Idt_ProductOut" Then
                            SumA = SumA + CDbl(useJzDtlDt.Rows(i).Item("GoodsTotalSum"))
                        ElseIf tableIdtName = "Idt_GoodsIn" Then
                            SumA = SumA + CDbl(useJzDtlDt.Rows(i).Item("GoodsTotalSum"))
                        End If
                    End If
                Next
                ' With nothing selected the visible fields keep their values, yet fhDanHaoStr is
                ' already empty, so a later save settles nothing.
                If fhDanHaoStr <> "" Then
                    ' Only the first number goes into IndentNumber; in the example it holds "A1"
                    ' while the memo gets "A1 A2 " and the pay sum gets "250".
                    txtIdtNum.Text = fhDanHaoStr.Substring(0, fhDanHaoStr.IndexOf(ControlChars.Lf))
                    txtMemo1.Text = fhDanHaoStr.Replace(vbLf, " ")
                    txtPaySum.Text = CStr(SumA)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Decides the table again from the current radio buttons rather than reusing selJzItem's
    ''' choice.
    ''' </summary>
    Private Sub mdfForXdanStatus()
        Dim cnn As SqlConnection
        Dim i As Integer
        Dim cmdstr As String
        Dim tableIdtName As String
        If tableName = "Pay_Sale" Then
            If rdb_1.Checked = True Then
                tableIdtName = "Idt_SaleIndent" : ysJsFangshi = 0
            ElseIf rdb_2.Checked = True Then
                tableIdtName = "Idt_ProductOut" : ysJsFangshi = 1
            End If
        ElseIf tableName = "Pay_Buy" Then
            tableIdtName = "Idt_GoodsIn"
        End If
        ' Because every number ends with a line feed, Split returns a final empty element. An
        ' empty fhDanHaoStr gives one empty element, and each is still sent as a selfNumber.
        Dim arr() As String = Split(fhDanHaoStr, vbLf)
        cnn = New SqlConnection(PubConnString)
        cnn.Open()
        For i = 0 To UBound(arr)
            ' Each update has its own Try with no transaction, so one failure shows a message and
            ' the remaining documents are still updated.
            Try
                cmdstr = "UPDATE " & tableIdtName & " SET idtJZFinish=1 WHERE selfNumber=@selfNumber"
                Dim icmd As SqlCommand = New SqlCommand(cmdstr, cnn)
                icmd.Parameters.AddWithValue("@selfNumber", arr(i))
                icmd.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            End Try
        Next
        cnn.Close()
    End Sub


    ''' <summary>
    ''' The filter on the number '------' lets the fill load the table's columns, usually without
    ''' any existing voucher row.
    ''' </summary>
    Private Sub FillAddedTableSchema()
        Dim addSqlstr As String = " WHERE SelfNumber='------'"
        FillAndBandTable(addSqlstr)
    End Sub

    Private Sub FillModifyTable()
        ' Doubling quotes keeps a number that contains an apostrophe from breaking the SQL
        ' literal.
        Dim addSqlstr As String = " WHERE SelfNumber='" & Replace(modifySelfNumber, "'", "''") & "'"
        FillAndBandTable(addSqlstr)
    End Sub

    Private Sub FillAndBandTable(ByVal addSqlstr As String)
        '填充数据集，将检索到的满足条件(见addSqlstr)的数据库记录映射为数据表中的记录,定义
        '该数据表所对应的数据集的数据源，建立依附于该数据源的位置管理类。最后将控件和数
        '据集中的数据列进行绑定。
        Dim sqlstr As String = "SELECT * FROM " & tableName & addSqlstr
        ' FillOriginalTable must register the table under tableName, because the lookup that
        ' follows finds it by that name.
        FillOriginalTable(usedIdtDS, usedIdtPubDA, sqlstr, tableName)
        usedIdtPubDt = usedIdtDS.Tables(tableName)
        ' Asking the form's BindingContext for the same source and member used by the control
        ' bindings returns the one manager they all share.
        IdtPubBmb = Me.BindingContext(usedIdtDS, tableName)

        ' These bindings are added on every call, so this method must run only once per form
        ' instance. A second binding to the same property would throw.
        txtSelfNumber.DataBindings.Add("Text", usedIdtDS, tableName & ".SelfNumber")
        DTPBillDate.DataBindings.Add("Value", usedIdtDS, tableName & ".BillDate")
        ComClientName.DataBindings.Add("Text", usedIdtDS, tableName & ".ClientName")
        txtPaySum.DataBindings.Add("Text", usedIdtDS, tableName & ".PaySum")
        ComPayMethod.DataBindings.Add("Text", usedIdtDS, tableName & ".PayMethod")
        ComTick.DataBindings.Add("Text", usedIdtDS, tableName & ".TicketMode")
        txtTickNo.DataBindings.Add("Text", usedIdtDS, tableName & ".TicketNumber")
        txtIdtNum.DataBindings.Add("Text", usedIdtDS, tableName & ".IndentNumber")
        Comkm.DataBindings.Add("Text", usedIdtDS, tableName & ".AccSub")
        txtMemo1.DataBindings.Add("Text", usedIdtDS, tableName & ".AccMemo1")
        TextWritePerson.DataBindings.Add("Text", usedIdtDS, tableName & ".WritePerson")

        ' SalesPerson and RecedeSum are bound only for Pay_Sale; for the other tables these
        ' controls stay unbound.
        If tableName = "Pay_Sale" Then
            ComSalesPerson.DataBindings.Add("Text", usedIdtDS, tableName & ".SalesPerson")
            txtRecedeSum.DataBindings.Add("Text", usedIdtDS, tableName & ".RecedeSum")
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' An enabled Save button is the sign of unsaved edits.
        If btnSave.Enabled = True Then
            Dim msgboxReturnValue As Integer = MessageBox.Show("不存盘退出吗？", "询问",
                                              MessageBoxButtons.OKCancel, MessageBoxIcon.Question,
                                              MessageBoxDefaultButton.Button1)
            ' MessageBox returns DialogResult, where OK is 1 and Cancel is 2, so only OK closes
            ' the form.
            If msgboxReturnValue = 1 Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Clearing the dataset leaves only the new row in the table.
        usedIdtDS.Clear()
        Dim usedIdtRow As DataRow = usedIdtPubDt.NewRow()
        ' Joins the prefix, the year, the month passed through CompleteString with 2 and the
        ' counter passed through CompleteString with 4. This is only a preview, because save
        ' rebuilds the number.
        usedIdtRow("selfNumber") = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now)) &
                                    CompleteString(MayBeNullToString(Month(Now)), 2) &
                                    CompleteString(MayBeNullToString(idtTableNumber), 4)

        usedIdtRow("BillDate") = Now
        ' BankName is filled though no control binds it, so the row starts with an empty string in
        ' that column.
        usedIdtRow("ClientName") = "" : usedIdtRow("BankName") = ""
        usedIdtRow("PaySum") = 0
        usedIdtRow("PayMethod") = ""
        usedIdtRow("TicketMode") = ""
        usedIdtRow("TicketNumber") = ""
        usedIdtRow("IndentNumber") = "" : usedIdtRow("AccSub") = ""
        usedIdtRow("AccMemo1") = "" : usedIdtRow("WritePerson") = CurrentUserName

        If tableName = "Pay_Sale" Then
            usedIdtRow("SalesPerson") = ""
            ' Clearing the client selection fires SelectedIndexChanged with index -1, which skips
            ' opening the document selector.
            ComClientName.SelectedIndex = -1
            usedIdtRow("RecedeSum") = 0
        End If

        usedIdtPubDt.Rows.Add(usedIdtRow)
        ' Moves the shared manager to the new row so every bound control shows it.
        IdtPubBmb.Position = usedIdtPubDt.Rows.Count - 1
        btnAdd.Enabled = False
        btnSave.Enabled = True
        btnReset.Enabled = True
        btnPrint.Enabled = False
        GroupBox1.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim msgboxReturnValue As Integer
        Dim bRet As Boolean
        Dim sqlstr As String
        '**************************************************************
        '补充检查：输入数据有效性
        '**************************************************************
        If Trim(ComClientName.Text) = "" Then
            MsgBox("请选择客户！", MsgBoxStyle.Exclamation, "提示")
            Return
        Else
            ' When no salesperson is set, the salesperson combo is refilled with those recorded
            ' for this client.
            If tableName = "Pay_Sale" AndAlso Trim(ComSalesPerson.Text) = "" Then
                sqlstr = "SELECT DISTINCT SalesPerson FROM Arc_Client_Sale WHERE ClientName='" & Replace(ComClientName.Text, "'", "''") & "'"
                FillCombox(True, ComSalesPerson, sqlstr)
            End If
        End If
        ' This check comes first so the CDbl conversions below cannot fail on text.
        If Not IsNumeric(txtPaySum.Text) Then
            MsgBox("请输入正确的金额！", MsgBoxStyle.Exclamation, "提示")
            Return
        End If
        ' A zero amount needs its own confirmation before the general save prompt.
        If CDbl(txtPaySum.Text) = 0 Then
            msgboxReturnValue = MessageBox.Show("付/收金额为零，确实保存吗？", "询问",
                                              MessageBoxButtons.OKCancel, MessageBoxIcon.Question,
                                              MessageBoxDefaultButton.Button1)
            If msgboxReturnValue <> 1 Then
                Return
            End If
        End If
        '***********************************************************************

        msgboxReturnValue = MessageBox.Show("确实保存吗？", "询问",
                                              MessageBoxButtons.OKCancel, MessageBoxIcon.Question,
                                              MessageBoxDefaultButton.Button1)
        If msgboxReturnValue = 1 Then
            If isNewAdd Then
                ' The number is fetched at save time, not at add time. If the stored counter is
                ' 41, this voucher gets 42, padded through CompleteString to four places.
                idtTableNumber = GetCurIdtNumber(tableName)
                idtTableNumber = idtTableNumber + 1
                ' txtSelfNumber is bound, so EndCurrentEditB below copies the new number into the
                ' row.
                txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now)) &
                                        CompleteString(MayBeNullToString(Month(Now)), 2) &
                                        CompleteString(MayBeNullToString(idtTableNumber), 4)
            End If
            ' Without ending the current edit, the value in the control last edited would not
            ' reach the row before the update.
            EndCurrentEditB(IdtPubBmb)
            UpdOriginalTable(usedIdtDS, usedIdtPubDA, tableName)
            ' Row errors left by the update mean the save failed, so the buttons keep their
            ' editing state and no documents are settled.
            bRet = usedIdtPubDt.HasErrors()
            If bRet = False Then
                If tableName = "Pay_Sale" Or tableName = "Pay_Buy" Then
                    ' Orders or delivery notes are marked settled only after the voucher is
                    ' written without row errors.
                    mdfForXdanStatus()  '修改已收款出库单标记
                End If
                ' In modify mode Add stays disabled, so the form edits only the loaded voucher.
                If isNewAdd Then
                    btnAdd.Enabled = True
                End If
                btnSave.Enabled = False
                btnPrint.Enabled = True
                btnReset.Enabled = False
                GroupBox1.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Reverts the rows to their last accepted state; an added row that was never saved is
        ' removed.
        usedIdtDS.RejectChanges()
        btnReset.Enabled = False
        btnSave.Enabled = False
        If isNewAdd Then
            btnAdd.Enabled = True
        End If
        btnPrint.Enabled = False
        GroupBox1.Enabled = False
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The print form receives 16 slots. Slots 7, 10, 11 and 13 stay blank, and slot 15 carries
        ' the title that matches the voucher table.
        Dim straa(15) As String
        straa(0) = txtSelfNumber.Text
        straa(1) = FormatDateTime(DTPBillDate.Value, DateFormat.LongDate)
        straa(2) = ComClientName.Text
        straa(3) = ComSalesPerson.Text
        ' Formats the amount as currency with two decimals and a leading zero for values below
        ' one.
        straa(4) = FormatCurrency(txtPaySum.Text, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        straa(5) = txtIdtNum.Text
        straa(6) = ComPayMethod.Text
        straa(7) = ""
        straa(8) = ComTick.Text
        straa(9) = txtTickNo.Text
        straa(10) = ""
        straa(11) = ""
        straa(12) = txtMemo1.Text
        straa(13) = ""
        straa(14) = TextWritePerson.Text
        If tableName = "Pay_Buy" Then
            straa(15) = "采购付款单"
        ElseIf tableName = "Pay_Sale" Then
            straa(15) = "销售收款单"
        ElseIf tableName = "Pay_Other" Then
            straa(15) = "外加工付款单"
        End If
        prnForm.PrnResult(straa)
    End Sub

    Private Sub ComClientName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComClientName.KeyPress
        Dim sfSqlstr As String
        ' In sales vouchers, Enter runs a substring search. Both combos are refilled with active
        ' clients whose names contain the typed text.
        If tableName = "Pay_Sale" And e.KeyChar = Chr(13) Then
            sfSqlstr = "SELECT DISTINCT ClientName,SalesPerson FROM Arc_Client_Sale WHERE ClientName LIKE '%" & Replace(ComClientName.Text, "'", "''") & "%' AND IsUsed=1 ORDER BY ClientName"
            FillTwoComboxPlus(sfSqlstr, ComClientName, ComSalesPerson)

            ' The texts are cleared first. Selecting the first match then fires
            ' SelectedIndexChanged, which sets the matching salesperson and, for new vouchers,
            ' opens the selector.
            ComClientName.Text = ""
            ComSalesPerson.Text = ""
            If ComClientName.Items.Count > 0 Then
                ComClientName.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub txtPaySum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaySum.Click
        txtPaySum.SelectAll()
    End Sub

    Private Sub GetFormRelationData()
        Dim acnn As SqlConnection = New SqlConnection(PubConnString)
        acnn.Open()
        Dim acmd As SqlCommand
        Dim areader As SqlDataReader
        ' Reads column 1 (the caption) into the form title and column 2 (the number prefix) into
        ' idtTablePrdfix. The other selected columns are not used here.
        Dim sqlstr As String = "SELECT TableEnName,TableCaption,TableIndentPre,TableCurrentDate,TableCurrentNumber,TableGoodsTableName,TableGoodsPriceField FROM _AllTables WHERE TableEnName='" & tableName & "'"
        acmd = New SqlCommand(sqlstr, acnn)
        areader = acmd.ExecuteReader(CommandBehavior.SingleResult)
        areader.Read()
        ' When no row matches, the title and prefix keep their defaults.
        If areader.HasRows Then
            Me.Text = CStr(areader.Item(1))
            If areader.IsDBNull(2) = True Then
            Else
                idtTablePrdfix = CStr(areader.Item(2))   '单据号前缀
            End If
        End If
        areader.Close()
        acnn.Close()
    End Sub

    Private Sub btnPrnSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrnSet.Click
        prnForm.ResultPageSet()
    End Sub

    ''' <summary>
    ''' Balance = opening debt s0 + goods total s1 − deduction s2 − paid s3. Example: 1000 + 5000 −
    ''' 200 − 3000 = 2800. Pay_Buy deducts Idt_GoodsInOut amounts, Pay_Sale deducts RecedeSum, and
    ''' Pay_Other has no deduction.
    ''' </summary>
    Private Sub GetDebtDataSum()
        Dim clientNameStr, sqlstr0, sqlstr, sqlstr1, sqlstr2 As String
        Dim s0, s1, s2, s3, s3a, s3b As Double
        clientNameStr = Replace(ComClientName.Text, "'", "''")
        s1 = 0 : s2 = 0 : s3 = 0
        Select Case tableName
            Case "Pay_Buy"
                sqlstr0 = "SELECT sum(InitDebt) AS s0 FROM Arc_Client_Buy WHERE ClientName='" & clientNameStr & "'"
                s0 = GetDblSumValue(sqlstr0)
                sqlstr = "SELECT sum(Idt_GoodsIn_Dtl.GoodsSum) AS s1 FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_DtL.SelfNumber=Idt_GoodsIn.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                s1 = GetDblSumValue(sqlstr)
                sqlstr1 = "SELECT sum(Idt_GoodsInOut_Dtl.GoodsSum) AS s1 FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_DtL.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                s2 = GetDblSumValue(sqlstr1)
                sqlstr2 = "SELECT sum(PaySum) AS s1 FROM Pay_Buy WHERE ClientName='" & clientNameStr & "'"
                s3 = GetDblSumValue(sqlstr2)
            Case "Pay_Sale"
                ' Settling by order sums GoodsSum from the order headers. Settling by delivery
                ' note sums the detail lines joined to their headers.
                If rdb_1.Checked = True Then
                    sqlstr0 = "SELECT sum(InitDebt) AS s0 FROM Arc_Client_Sale WHERE ClientName='" & clientNameStr & "'"
                    s0 = GetDblSumValue(sqlstr0)
                    sqlstr = "SELECT sum(GoodsSum) AS s1 FROM Idt_SaleIndent WHERE ClientName='" & clientNameStr & "'"
                    s1 = GetDblSumValue(sqlstr)
                    sqlstr1 = "SELECT sum(RecedeSum) AS s1 FROM Pay_Sale WHERE ClientName='" & clientNameStr & "'"
                    s2 = GetDblSumValue(sqlstr1)
                    sqlstr2 = "SELECT sum(PaySum) AS s1 FROM Pay_Sale WHERE ClientName='" & clientNameStr & "'"
                    s3 = GetDblSumValue(sqlstr2)
                ElseIf rdb_2.Checked = True Then
                    sqlstr0 = "SELECT sum(InitDebt) AS s0 FROM Arc_Client_Sale WHERE ClientName='" & clientNameStr & "'"
                    s0 = GetDblSumValue(sqlstr0)
                    sqlstr = "SELECT sum(Idt_ProductOut_Dtl.GoodsSum) AS s1 FROM Idt_ProductOut_Dtl INNER JOIN Idt_ProductOut ON Idt_ProductOut_DtL.SelfNumber=Idt_ProductOut.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                    s1 = GetDblSumValue(sqlstr)
                    sqlstr1 = "SELECT sum(RecedeSum) AS s1 FROM Pay_Sale WHERE ClientName='" & clientNameStr & "'"
                    s2 = GetDblSumValue(sqlstr1)
                    sqlstr2 = "SELECT sum(PaySum) AS s1 FROM Pay_Sale WHERE ClientName='" & clientNameStr & "'"
                    s3 = GetDblSumValue(sqlstr2)
                End If
            Case "Pay_Other"
                sqlstr0 = "SELECT sum(InitDebt) AS s0 FROM Arc_Client_Other WHERE ClientName='" & clientNameStr & "'"
                s0 = GetDblSumValue(sqlstr0)
                sqlstr = "SELECT sum(Idt_Wjg_Ys_Dtl.UnitSum) AS s1 FROM Idt_Wjg_Ys_Dtl INNER JOIN Idt_Wjg_Ys ON Idt_Wjg_Ys_DtL.SelfNumber=Idt_Wjg_Ys.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                s1 = GetDblSumValue(sqlstr)
                sqlstr1 = "SELECT sum(Idt_Wjg_Yh_Dtl.UnitSum) AS s1 FROM Idt_Wjg_Yh_Dtl INNER JOIN Idt_Wjg_Yh ON Idt_Wjg_Yh_DtL.SelfNumber=Idt_Wjg_Yh.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                s3a = GetDblSumValue(sqlstr1)
                sqlstr1 = "SELECT sum(Idt_YqPutOut_Dtl.UnitSum) AS s1 FROM Idt_YqPutOut_Dtl INNER JOIN Idt_YqPutOut ON Idt_YqPutOut_DtL.SelfNumber=Idt_YqPutOut.SelfNumber WHERE ClientName='" & clientNameStr & "'"
                s3b = GetDblSumValue(sqlstr1)
                ' For Pay_Other the goods total is the sum of three detail sources; s2 is never
                ' assigned and stays 0.
                s1 = s1 + s3a + s3b
                sqlstr2 = "SELECT sum(PaySum) AS s1 FROM Pay_Other WHERE ClientName='" & clientNameStr & "'"
                s3 = GetDblSumValue(sqlstr2)
            Case Else
                ' Any other table leaves txtZsum unchanged.
                Exit Sub
        End Select
        txtZsum.Text = FormatCurrency(s0 + s1 - s2 - s3, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)

    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        ' The balance needs a selected client from the list, not just typed text.
        If ComClientName.SelectedIndex = -1 Then
            MsgBox("请选择结帐客户！", MsgBoxStyle.Exclamation, "提示")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        '结帐  
        GetDebtDataSum()
        Me.Cursor = Cursors.Default
    End Sub
End Class
