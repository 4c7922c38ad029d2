' Loads one document of the table named by tableIdtName into a shared DataSet, edits it, and
' writes it back. A document is a header row plus detail rows. For a new entry the form starts
' with empty tables; otherwise it loads the rows whose SelfNumber equals modifySelfNumber. Load
' reads the Stru_ layout tables, builds header controls from them, and binds those controls and
' the detail grid to the DataSet. The toolbar works through the allowAddDtlStatus editing flag.
' Save validates the document, numbers new documents, recomputes line sums through
' CompleteFieldItem, and writes both tables in one transaction before updating linked records.
' Callers must set tableIdtName, isNewAdd and modifySelfNumber before the form loads.
Imports System.Data.SqlClient
Public Class frmTypeINx

    ''' <summary>
    ''' True loads an empty document and numbers it at save. False loads an existing document and
    ''' locks its number.
    ''' </summary>
    Public isNewAdd As Boolean = True
    ''' <summary>
    ''' Base table name. The header table uses this name and the detail table adds "_Dtl"; the Stru_
    ''' layout tables and the DataSet table names follow the same pattern. The name is concatenated
    ''' into SQL text.
    ''' </summary>
    Public tableIdtName As String
    Public modifySelfNumber As String

    ''' <summary>
    ''' When True, Load disables the editing buttons and panels after everything else is set up.
    ''' </summary>
    Public onlyLook As Boolean = False
    ''' <summary>
    ''' The calling list form. It is refreshed when a ProductIn or ProductOut form closes.
    ''' </summary>
    Public useProuductForm As frmImSaleIdtData

    ''' <summary>
    ''' Sequence part of the document number. At save it is set from GetCurIdtNumber plus one. After
    ''' a failed save it is only incremented locally.
    ''' </summary>
    Private idtTableNumber As Integer = 0
    ''' <summary>
    ''' Number prefix read from the _AllTables row. It stays empty when that column is null or no
    ''' row matches.
    ''' </summary>
    Private idtTablePrdfix As String = ""
    Private curDataRowNumber As Integer = 0
    ''' <summary>
    ''' Editing-mode flag. New, or loading an existing document, sets it; a successful save or Dis
    ''' clears it. It gates Dis, Add, Del and Save, blocks New, enables grid recalculation, and
    ''' makes Exit ask for confirmation.
    ''' </summary>
    Private allowAddDtlStatus As Boolean = False

    ''' <summary>
    ''' Connection shared by both adapters. It is opened on demand before fill and update, closed
    ''' after every update attempt, and closed again when the form closes.
    ''' </summary>
    Private usedIdtCN As New SqlConnection(PubConnString)
    ''' <summary>
    ''' Holds two tables, named tableIdtName and tableIdtName_Dtl. The text box bindings and the
    ''' binding managers refer to them by these names.
    ''' </summary>
    Private usedIdtDS As New DataSet()
    Private usedIdtPubDA As New SqlDataAdapter()
    Public usedIdtPubDt As DataTable
    ''' <summary>
    ''' Calling EndCurrentEdit on this manager pushes pending edits in the header controls into the
    ''' header row before totals are computed or the row is saved.
    ''' </summary>
    Private IdtPubBmb As BindingManagerBase
    Private usedIdtDtlDA As New SqlDataAdapter()
    Public usedIdtDtlDt As DataTable
    Private IdtDtlBmb As BindingManagerBase

    Private idtPrnClass As New PrnIdtClass

    ''' <summary>
    ''' Alias for the grid inside CbxDataGridView1, so its CellValueChanged event can be handled. It
    ''' is assigned last in Load, so grid setup during load does not start recalculation.
    ''' </summary>
    Private WithEvents cbxDgv As DataGridView
    ''' <summary>
    ''' Set to the generated ClientName combo only for BuyForm and Wjg documents. Its TextChanged
    ''' handler fills in the client's contact fields.
    ''' </summary>
    Private WithEvents comBurOrFwClientNameCtl As ComboBox

    ''' <summary>
    ''' Set to the generated ClientName combo for ProductIn and ProductOut documents. It filters the
    ''' shop list and fills in address and phone for a new ProductOut document.
    ''' </summary>
    Private WithEvents comSalesClientNameCtl As ComboBox
    Private comSalesClientShopNameCtl As ComboBox

    ''' <summary>
    ''' Set by a failed UpdAddedTable. While it is True, the next save of a new document skips
    ''' reading the stored number and just increments the local one.
    ''' </summary>
    Private errHaved As Boolean = False

    ''' <summary>
    ''' Layout rows ordered by FieldID. ListStructDt1 (detail) styles the grid; ListStructPubDt
    ''' (header) supplies initial values for a new header row.
    ''' </summary>
    Private ListStructDt1, ListStructPubDt As DataTable

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region

    ''' <summary>
    ''' The order of steps matters. The layout tables must exist before FillAndBandTable styles the
    ''' grid. The tables must be filled before MakeFormRelationControls binds controls to them.
    ''' Those controls must exist before the ProductOut shop list is filled.
    ''' </summary>
    Private Sub frmTypeIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The process ends at once if the name assigned here lacks the substring tested next or is
        ' not exactly 12 characters long. Otherwise the name is shown centred above the document.
        pDanweiName = "华东示例信息技术有限公司"

        If pDanweiName.IndexOf("示例") = -1 Then
            Environment.Exit(0)
        End If

        If pDanweiName.Length <> 12 Then
            Environment.Exit(0)
        End If

        '----------------------------------------------------
        '生成一行固定结构的缓存
        ListStructDt1 = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & "_Dtl ORDER BY FieldID")
        '生成一行固定结构的缓存
        ListStructPubDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & " ORDER BY FieldID")

        LblCorpName.Text = pDanweiName
        ' Centres the label in PalBox. For example, a panel 800 wide and a label 300 wide give
        ' Left = 250.
        LblCorpName.Left = (PalBox.Width - LblCorpName.Width) / 2

        '----------------------------------------------------
        Call GetFormRelationData()

        ' A new entry filters on the placeholder number "------". The tables get their columns
        ' from the query, and the header panel stays disabled until New is pressed.
        If isNewAdd = True Then
            Call FillAddedTableSchema()

            PalTop.Enabled = False

        Else
            ' An existing document is editable at once. The first button is disabled and the
            ' number cannot be changed.
            Call FillModifyTable()

            allowAddDtlStatus = True
            ToolBar1.Buttons(0).Enabled = False
            txtSelfNumber.ReadOnly = True

        End If

        Call MakeFormRelationControls() '根据数据库的设置动态创建控件
        '-----------------------------------------------------------------------

        ComZihao.Text = "9"

        ' View-only mode overrides the editing state set above. It turns off the toolbar buttons
        ' at indexes 1, 3, 4 and 7 and makes every input read-only.
        If onlyLook = True Then
            allowAddDtlStatus = False
            ToolBar1.Buttons(1).Enabled = False
            ToolBar1.Buttons(3).Enabled = False
            ToolBar1.Buttons(4).Enabled = False
            ToolBar1.Buttons(7).Enabled = False

            disAbleCtl(PalTop)
            disAbleCtl(PalBottom)
            CbxDataGridView1.UserDGView.ReadOnly = True
            txtMemo1.ReadOnly = True

        End If

        '在添加的时候，销售单的客户要和客户档案中的档案关联起来
        If tableIdtName = "Idt_ProductOut" Then
            ' Lists the shops of the client currently shown, with single quotes doubled. This
            ' relies on MakeFormRelationControls having assigned comSalesClientNameCtl.
            Dim sql As String = ""
            sql = "SELECT DISTINCT ShopName FROM Arc_CliChild WHERE ClientName='" & Replace(comSalesClientNameCtl.Text, "'", "''") & "'"
            FillCombox(False, Me.comSalesClientShopNameCtl, sql)

        End If

        If isNewAdd = False Then
            ' Recomputes the line sums and the total of a loaded document without assigning record
            ' numbers.
            CompleteFieldItem(False)

        End If

        Me.cbxDgv = CbxDataGridView1.UserDGView

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim ctl As Control
        Dim rtn As Integer, i As Integer = 0
        Dim tag As String
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to two other controls makes any control being edited validate and commit
        ' its value into the bound row before the action runs.
        Me.txtSelfNumber.Focus()
        Me.CbxDataGridView1.UserDGView.Focus()

        ' The button's Tag selects the action. Every early exit jumps to EndSub so the cursor is
        ' restored.
        tag = CType(e.Button.Tag, String)

        Select Case tag
            Case "New"
                ' New is refused while a document is being edited, so unsaved work is not cleared.
                If allowAddDtlStatus = True Then GoTo EndSub

                Call Cre_NewDan()

            Case "Dis"
                If allowAddDtlStatus = False Then GoTo EndSub

                ' Reverts both tables to their state at the last load or save. Added rows
                ' disappear and edits are undone.
                usedIdtDS.RejectChanges()

                allowAddDtlStatus = False

            Case "Add"
                If allowAddDtlStatus = False Then GoTo EndSub

                Call useAddBar()

            Case "Del"
                If allowAddDtlStatus = False Then GoTo EndSub

                ' With no row selected there is nothing to delete.
                If CbxDataGridView1.UserDGView.CurrentRow Is Nothing Then GoTo EndSub
                Try
                    ' Deleting the row behind the grid line marks an existing row Deleted, so the
                    ' adapter deletes it on save. A row added since the last save is dropped outright.
                    CType(CbxDataGridView1.UserDGView.CurrentRow.DataBoundItem, DataRowView).Delete()
                Catch exp As Exception
                    MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

                End Try

            Case "Ref"

                CompleteFieldItem(False)

            Case "Save"

                If allowAddDtlStatus = False Then GoTo EndSub

                ' A control whose Tag converts to 1 is required. The first one that is blank after
                ' trimming gets focus and the save stops. The bottom panel is checked the same
                ' way.
                For Each ctl In PalTop.Controls
                    If CInt(ctl.Tag) = 1 Then
                        If Trim(ctl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            ctl.Focus()
                            GoTo EndSub
                        End If
                    End If
                Next

                For Each ctl In PalBottom.Controls
                    If CInt(ctl.Tag) = 1 Then
                        If Trim(ctl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            ctl.Focus()
                            GoTo EndSub
                        End If
                    End If
                Next

                ' The count includes rows that are marked Deleted.
                If usedIdtDtlDt.Rows.Count = 0 Then
                    MsgBox("没有明细项目，不能保存！", MsgBoxStyle.Exclamation, "提示")
                    GoTo EndSub
                End If

                For i = 0 To usedIdtDtlDt.Rows.Count - 1
                    If usedIdtDtlDt.Rows(i).RowState <> DataRowState.Deleted Then
                        ' Only product in and out documents require a goods name and a non-zero
                        ' amount on each remaining line.
                        If tableIdtName = "Idt_ProductIn" Or tableIdtName = "Idt_ProductOut" Then

                            ' OrElse keeps the amount from being converted when the goods name is
                            ' already null. A null amount is caught before it reaches CDbl.
                            If usedIdtDtlDt.Rows(i)("GoodsName").GetType().ToString = "System.DBNull" _
                            OrElse IsDBNull(usedIdtDtlDt.Rows(i)("GoodsAmount")) _
                            OrElse CDbl(usedIdtDtlDt.Rows(i)("GoodsAmount")) = 0 Then

                                MsgBox("明细项目中品名不能为空，数量不能为零！", MsgBoxStyle.Exclamation, "提示")

                                GoTo EndSub
                            End If
                        End If

                    End If
                Next

                ' OK returns DialogResult.OK, whose value is 1.
                i = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                If i = 1 Then

                    ' Only new documents get a number at save. For example, if the stored number
                    ' reads 41, number 42 is used; if that save fails, the retry uses 43 without
                    ' reading again.
                    If isNewAdd = True Then
                        If errHaved = False Then

                            idtTableNumber = GetCurIdtNumber(tableIdtName)

                            idtTableNumber = idtTableNumber + 1
                            Me.txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)

                            ' Pushes the new number from the bound text box into the header row.
                            ' CompleteFieldItem then copies that value into every detail row.
                            EndCurrentEditB(Me.IdtPubBmb)

                        Else
                            idtTableNumber = idtTableNumber + 1
                            Me.txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)

                            EndCurrentEditB(Me.IdtPubBmb)

                        End If


                    End If

                    Try
                        ' Assigns record numbers and line sums. A failed conversion, such as a
                        ' null price, stops the save with a message before anything is written.
                        CompleteFieldItem(True)
                    Catch exp As Exception
                        MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

                        GoTo EndSub

                    End Try

                    ' Returns 1 only when both tables were committed.
                    rtn = UpdAddedTable()

                    If rtn = 1 Then
                        ' After a successful save the document is locked and editing mode ends, so
                        ' New is available again.
                        allowAddDtlStatus = False
                        txtSelfNumber.ReadOnly = True
                        PalTop.Enabled = False
                        PalBottom.Enabled = False
                        txtMemo1.ReadOnly = True
                        CbxDataGridView1.UserDGView.ReadOnly = True

                        ' Runs for new and modified saves alike. It marks the linked purchase
                        ' order and copies each line's price to the buying archive.
                        If tableIdtName = "Idt_GoodsIn" Then
                            Call altBuyFormIdtSts()
                            Call altGoodsArcPrice("GoodsArc_Buy")
                        End If

                        ' These status updates run only for new documents. Each uses its own
                        ' connection outside the save transaction, so if one fails the saved
                        ' document stays.
                        If isNewAdd = True Then

                            If tableIdtName = "Idt_BuyForm" Then
                                Call altGdStsFromBuyForm() '设置单据完结状态

                            End If

                            If tableIdtName = "Idt_GoodsOut" Then
                                Call altGdStsFromGoodsOut() '设置单据完结状态

                            End If

                            If tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Then
                                Call altGdStsFromWjg() '设置单据完结状态

                            End If

                            If tableIdtName = "Idt_Sheji" Then
                                Call altGdStsFromSheji()

                            End If

                            If tableIdtName = "Idt_YqPutOut" Then
                                Call altGdStsFromYqPutOut()

                            End If

                            If tableIdtName = "Idt_ProductOut" Or tableIdtName = "Idt_ProductIn" Then
                                Dim sql As String, sqlWhere As String = ""
                                ' Builds one OR term per detail line. For lines with order numbers
                                ' A and B the filter becomes "(SelfNumber='A' OR SelfNumber='B')";
                                ' Substring removes the trailing " OR ". Rows deleted before the
                                ' save were dropped by AcceptChanges and do not appear here.
                                sql = "SELECT * FROM Idt_SaleIndent WHERE IdtChecked=1 AND ("
                                For i = 0 To Me.usedIdtDtlDt.Rows.Count - 1
                                    sqlWhere = sqlWhere & "SelfNumber='" & Replace(CType(Me.usedIdtDtlDt.Rows(i).Item("IndentNumber"), String), "'", "''") & "' OR "
                                Next

                                sqlWhere = sqlWhere.Substring(0, sqlWhere.Length - 4) & ")"
                                sql = sql & sqlWhere

                                refSaleIdtLjshu(sql)
                            End If

                        End If

                        MsgBox("保存完毕！", MsgBoxStyle.Exclamation, "提示")

                    End If

                End If

            Case "Caption"
                ' Edits the detail layout table in a dialog. On OK the layout is reloaded and the
                ' grid restyled without reloading the data.
                Dim newfm As New frmStyle

                newfm.struTableName = "Stru_" & tableIdtName & "_Dtl"
                rtn = newfm.ShowDialog()

                If rtn = Windows.Forms.DialogResult.OK Then
                    ListStructDt1.Clear()
                    ListStructDt1 = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableIdtName & "_Dtl ORDER BY FieldID")
                    CbxDataGridView1.structDt = ListStructDt1

                    SetAllGrdStyleB(0, 0, CbxDataGridView1.UserDGView, ListStructDt1)

                End If

            Case "Exit"
                ' Asks for confirmation only while editing. Closing the form discards any unsaved
                ' changes.
                If allowAddDtlStatus = True Then
                    rtn = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    If rtn = 1 Then
                        Me.Close()

                    End If
                Else
                    Me.Close()

                End If

        End Select

EndSub:
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Starts a new document. Both tables are emptied, one header row is built from the layout
    ''' defaults, and the import dialog opens. The number written here uses the current counter; a
    ''' new document gets its final number at save.
    ''' </summary>
    Public Sub Cre_NewDan()
        PalTop.Enabled = True

        usedIdtDS.Clear()

        LblSum.Text = "0"
        curDataRowNumber = 0

        Dim cnewRow As DataRow = usedIdtPubDt.NewRow()

        ' Defaults are applied first, so the number, writer and date set next take precedence over
        ' them.
        AddIniRowFromStrDt(cnewRow, ListStructPubDt)

        cnewRow("selfNumber") = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
        cnewRow("WritePerson") = CurrentUserName
        cnewRow("BillDate") = Now()

        usedIdtPubDt.Rows.Add(cnewRow)


        allowAddDtlStatus = True
        txtSelfNumber.ReadOnly = False
        PalTop.Enabled = True
        PalBottom.Enabled = True
        txtMemo1.ReadOnly = False
        CbxDataGridView1.UserDGView.ReadOnly = False

        useAddBar()

    End Sub

    ''' <summary>
    ''' Opens the import dialog for the document type. Each dialog is given the form's own DataTable
    ''' objects, so rows it adds appear directly in the grid. Table names not listed, including
    ''' ProductIn and ProductOut, open nothing, and the dialog result is not used.
    ''' </summary>
    Private Sub useAddBar()
        Dim rtn As DialogResult

        If tableIdtName = "Idt_BuyForm" Then
            Dim fm As New frmImInfoBuy

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt
            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_GoodsLose" Then
            ' GoodsLose, GoodsIn and GoodsInOut share this dialog, which is told the table through
            ' strAddTableName.
            Dim fm As New frmImBuyData

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt
            fm.strAddTableName = tableIdtName

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_GoodsOut" Then
            Dim fm As New frmImGdsActOutData

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt

            rtn = fm.ShowDialog()


        ElseIf tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Then
            Dim fm As New frmImGDForWjg

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt
            fm.strAddTableName = tableIdtName

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_YqPutOut" Then
            Dim fm As New frmImSidtForYq

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_SelfGoodsIn" Then
            ' SelfGoodsIn and PdtQuality dialogs receive only the detail table.
            Dim fm As New frmImPaperForSelfIn

            fm.idtDtlDt = usedIdtDtlDt

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_Sheji" Then
            Dim fm As New frmImItemForSheji

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_PdtQuality" Then
            Dim fm As New frmImSaleDtForZj

            fm.idtQualityDtlDt = usedIdtDtlDt

            rtn = fm.ShowDialog()

        ElseIf tableIdtName = "Idt_GoodsIn" Or tableIdtName = "Idt_GoodsInOut" Then
            Dim fm As New frmImBuyData

            fm.idtDtlDt = usedIdtDtlDt
            fm.idtPubDt = usedIdtPubDt
            fm.strAddTableName = tableIdtName

            rtn = fm.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Reads the _AllTables row for this table. Only the caption (column 1) and the number prefix
    ''' (column 2) are used. If no row matches, the caption labels and the prefix stay unchanged.
    ''' </summary>
    Private Sub GetFormRelationData()

        Dim cn As New SqlConnection(PubConnString)
        Dim cmd As SqlCommand
        Dim rs As SqlDataReader
        Dim sql As String
        Dim i As Integer

        cn.Open()

        sql = "SELECT TableEnName,TableCaption,TableIndentPre,TableCurrentDate,TableCurrentNumber" _
            & ",TableGoodsTableName,TableGoodsPriceField,TableSelfCheck,TableCheckUser" _
            & " FROM _AllTables WHERE TableEnName=@TableEnName"
        cmd = New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@TableEnName", If(tableIdtName, ""))
        rs = cmd.ExecuteReader(CommandBehavior.SingleResult)
        rs.Read()
        If rs.HasRows Then

            Me.LblIndentName.Text = CType(rs(1), String)
            LblIndentName.Left = (PalBox.Width - LblIndentName.Width) / 2

            If isNewAdd = True Then
                ' The title suffix differs between entry mode and view/modify mode.
                Me.Text = Me.LblIndentName.Text & "——录入"
            Else
                Me.Text = Me.LblIndentName.Text & "——查看/修改"
            End If

            If rs.IsDBNull(2) = False Then
                idtTablePrdfix = CType(rs(2), String)
            End If

        End If

        rs.Close()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Builds the header-field controls from the enabled layout rows into the two panels, passing
    ''' usedIdtPubDt, so it must run after the tables are filled. It then marks the writer read-only
    ''' and keeps references to the client combos used by the TextChanged handlers.
    ''' </summary>
    Private Sub MakeFormRelationControls()
        Dim sql As String
        Dim ctl As Control
        Dim newcbx As New ComboBox, newcbx2 As New ComboBox, newtbx As TextBox
        Dim strTableName As String

        sql = "SELECT * FROM Stru_" & tableIdtName & " WHERE FieldWhatPart='公共部分' AND FieldEnable=1 ORDER BY FieldID"

        Call CreateControlsFromStru(sql, newcbx, newcbx2, usedIdtPubDt, tableIdtName, CbxDataGridView1, PalTop, PalBottom, New TabControl, "一般单据", 170)

        For Each ctl In PalBottom.Controls
            If ctl.Name = "WritePerson" Then
                CType(ctl, TextBox).ReadOnly = True

            End If
        Next

        For Each ctl In PalTop.Controls
            ' For these tables the generated ClientName control is kept so that its changes can
            ' fill in contact details.
            If tableIdtName = "Idt_BuyForm" Or tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Then
                If ctl.Name = "ClientName" Then
                    Me.comBurOrFwClientNameCtl = ctl
                End If
            End If

            If tableIdtName = "Idt_ProductIn" Or tableIdtName = "Idt_ProductOut" Then
                If ctl.Name = "SalesPerson" Then
                    ' The salesperson and client of product documents cannot be changed here.
                    ' Their client combo still filters the shop list.
                    CType(ctl, ComboBox).Enabled = False

                ElseIf ctl.Name = "ClientName" Then
                    CType(ctl, ComboBox).Enabled = False
                    Me.comSalesClientNameCtl = ctl

                ElseIf ctl.Name = "ShopName" Then
                    Me.comSalesClientShopNameCtl = ctl

                End If

            End If

        Next

        ' Binding paths use "table.column" names that match the DataSet table names given in
        ' FillAndBandTable.
        Me.txtSelfNumber.DataBindings.Add("Text", Me.usedIdtDS, Me.tableIdtName & ".SelfNumber")

        Me.txtMemo1.DataBindings.Add("Text", Me.usedIdtDS, Me.tableIdtName & ".idtMemo1")

    End Sub

    Private Sub FillAddedTableSchema()
        ' A placeholder number, so the query returns the table's columns for a new document.
        Dim sqlWhere As String = " WHERE SelfNumber='------'"

        Call FillAndBandTable(sqlWhere)

    End Sub

    Private Sub FillModifyTable()
        ' The parameter value comes from modifySelfNumber in FillAndBandTable.
        Dim sqlWhere As String = " WHERE SelfNumber=@SelfNumber"

        Call FillAndBandTable(sqlWhere)

    End Sub

    Private Sub FillAndBandTable(ByVal addSqlstr As String)
        Dim sql As String, rtn As Integer

        '下列语句为连接公共
        If usedIdtCN.State = ConnectionState.Closed Then
            ' The connection opened here stays open after Fill until UpdAddedTable or the form's
            ' Closed handler closes it.
            usedIdtCN.Open()
        End If

        sql = "SELECT * FROM " & tableIdtName & addSqlstr

        usedIdtPubDA.SelectCommand = New SqlCommand(sql, usedIdtCN)
        usedIdtPubDA.SelectCommand.Parameters.AddWithValue("@SelfNumber", If(modifySelfNumber, ""))

        rtn = usedIdtPubDA.Fill(usedIdtDS, tableIdtName)

        usedIdtPubDt = usedIdtDS.Tables(tableIdtName)

        ' This manager is keyed by the DataSet and table name, the same pair the text box bindings
        ' use.
        IdtPubBmb = Me.BindingContext.Item(usedIdtDS, tableIdtName)

        '下列语句为连接明细单据
        sql = "SELECT * FROM " & tableIdtName & "_Dtl" & addSqlstr

        usedIdtDtlDA.SelectCommand = New SqlCommand(sql, usedIdtCN)
        usedIdtDtlDA.SelectCommand.Parameters.AddWithValue("@SelfNumber", If(modifySelfNumber, ""))

        rtn = usedIdtDtlDA.Fill(usedIdtDS, tableIdtName & "_Dtl")

        usedIdtDtlDt = usedIdtDS.Tables(tableIdtName & "_Dtl")

        IdtDtlBmb = Me.BindingContext.Item(usedIdtDS, tableIdtName & "_Dtl")

        CbxDataGridView1.structDt = ListStructDt1
        CbxDataGridView1.UserDGView.DataSource = usedIdtDtlDt
        ' Mono's bound cells report Object: each cell, and each line added later, reports its
        ' column's type, which cbxDgv_CellValueChanged reads.
        For Each c As DataGridViewColumn In CbxDataGridView1.UserDGView.Columns
            c.CellTemplate.ValueType = c.ValueType
            For Each r As DataGridViewRow In CbxDataGridView1.UserDGView.Rows
                r.Cells(c.Index).ValueType = c.ValueType
            Next
        Next

        ' Styling runs after binding, so the columns generated from the data source exist.
        SetAllGrdStyleB(0, 0, CbxDataGridView1.UserDGView, ListStructDt1)

    End Sub

    ''' <summary>
    ''' Writes both tables in one transaction, header first and then detail, using commands
    ''' generated from each adapter's SELECT. Returns 1 on commit and 0 on failure, and sets
    ''' errHaved. The connection is closed in every case.
    ''' </summary>
    Private Function UpdAddedTable() As Integer
        Dim rtn As Integer = 0

        Dim cmdb As SqlCommandBuilder

        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If

        cmdb = New SqlCommandBuilder(usedIdtPubDA)
        usedIdtPubDA.UpdateCommand = cmdb.GetUpdateCommand()
        usedIdtPubDA.DeleteCommand = cmdb.GetDeleteCommand()
        usedIdtPubDA.InsertCommand = cmdb.GetInsertCommand()

        cmdb = New SqlCommandBuilder(usedIdtDtlDA)
        usedIdtDtlDA.UpdateCommand = cmdb.GetUpdateCommand()
        usedIdtDtlDA.DeleteCommand = cmdb.GetDeleteCommand()
        usedIdtDtlDA.InsertCommand = cmdb.GetInsertCommand()

        Dim tran As SqlTransaction = usedIdtCN.BeginTransaction()

        usedIdtPubDA.UpdateCommand.Transaction = tran
        usedIdtPubDA.DeleteCommand.Transaction = tran
        usedIdtPubDA.InsertCommand.Transaction = tran

        usedIdtDtlDA.UpdateCommand.Transaction = tran
        usedIdtDtlDA.DeleteCommand.Transaction = tran
        usedIdtDtlDA.InsertCommand.Transaction = tran

        ' Row states are kept during Update. If the transaction rolls back, rows are still marked
        ' Added, Modified or Deleted and can be saved again. They are accepted only after the
        ' commit.
        usedIdtPubDA.AcceptChangesDuringUpdate = False
        usedIdtDtlDA.AcceptChangesDuringUpdate = False

        Try
            usedIdtPubDA.Update(usedIdtDS, tableIdtName)
            usedIdtDtlDA.Update(usedIdtDS, tableIdtName & "_Dtl")

            tran.Commit()
            usedIdtDS.AcceptChanges()

            rtn = 1

            errHaved = False

        Catch exp As Exception
            tran.Rollback()
            MsgBox(exp.Message & "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")

            errHaved = True

        Finally
            usedIdtCN.Close()

        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Recomputes sums when a Double or Int32 cell gets a non-null value during editing. The
    ''' ValueType checked here is set in FillAndBandTable.
    ''' </summary>
    Private Sub cbxDgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles cbxDgv.CellValueChanged
        If CbxDataGridView1.UserDGView.CurrentRow Is Nothing Then Exit Sub
        If allowAddDtlStatus = True Then
            If CbxDataGridView1.UserDGView.CurrentCell.ValueType.ToString = "System.Double" Or CbxDataGridView1.UserDGView.CurrentCell.ValueType.ToString = "System.Int32" Then
                If IsDBNull(CbxDataGridView1.UserDGView.CurrentCell.Value) = False Then
                    Try
                        Call CompleteFieldItem(False)
                    Catch exp As InvalidCastException
                        ' A row still missing a number leaves the totals as they were.
                    End Try

                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Commits pending edits in both binding managers, then goes through every non-deleted detail
    ''' line. It assigns record numbers when saving, copies the header number into each line, and
    ''' computes the line sum for the document type. It then totals the lines into LblSum and the
    ''' header's GoodsTotalSum.
    ''' </summary>
    Private Sub CompleteFieldItem(ByVal savIng As Boolean)
        Dim i As Integer, j As Long = 0, dblSum As Double

        EndCurrentEditB(IdtPubBmb)
        IdtDtlBmb.EndCurrentEdit()

        If savIng = True Then
            ' When saving, the process ends if the detail table's highest Sys_RecordNo exceeds
            ' 2000.
            j = TableMaxRecord(tableIdtName & "_Dtl", "Sys_RecordNo")
            If j > 2000 Then
                Environment.Exit(0)
            End If

        End If

        If CbxDataGridView1.UserDGView.RowCount > 0 Then

            '处理单据体（补充填充本表的单据号字段）
            For i = 0 To usedIdtDtlDt.Rows.Count - 1
                If usedIdtDtlDt.Rows(i).RowState <> DataRowState.Deleted Then

                    If savIng = True And usedIdtDtlDt.Rows(i).RowState = DataRowState.Added Then
                        ' Numbers follow each row's position in the table. For example, with a
                        ' maximum of 120, added rows at indexes 2 and 3 get 123 and 124.
                        usedIdtDtlDt.Rows(i)("Sys_RecordNo") = j + 1 + i
                    End If

                    usedIdtDtlDt.Rows(i)("SelfNumber") = usedIdtPubDt.Rows(0)("SelfNumber")

                    If tableIdtName = "Idt_BuyForm" Then
                        ' Price × amount + freight. For example, 2.5 × 4 + 1 = 11.
                        usedIdtDtlDt.Rows(i)("GoodsSum") = CDbl(usedIdtDtlDt.Rows(i)("GoodsPrice")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsAmount")) + CDbl(usedIdtDtlDt.Rows(i)("GoodsTransSum"))

                    ElseIf tableIdtName = "Idt_GoodsIn" Then  '2015年5月5日15:06:10 这个地方要匹配优惠、到货、货运。
                        ' Price × discount × amount + freight. For example, 10 × 0.9 × 3 + 5 = 32.
                        usedIdtDtlDt.Rows(i)("GoodsSum") = CDbl(usedIdtDtlDt.Rows(i)("GoodsPrice")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsDiscount")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsAmount")) + CDbl(usedIdtDtlDt.Rows(i)("GoodsTransSum"))

                    ElseIf tableIdtName = "Idt_ProductOut" Then
                        usedIdtDtlDt.Rows(i)("GoodsSum") = CDbl(usedIdtDtlDt.Rows(i)("GoodsPrice")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsDiscount")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsAmount"))

                    ElseIf tableIdtName = "Idt_Wjg_Yh" Then
                        usedIdtDtlDt.Rows(i)("UnitSum") = CDbl(usedIdtDtlDt.Rows(i)("UnitPrice")) * CDbl(usedIdtDtlDt.Rows(i)("UnitAmount"))

                    ElseIf tableIdtName = "Idt_Wjg_Ys" Then
                        usedIdtDtlDt.Rows(i)("UnitSum") = CDbl(usedIdtDtlDt.Rows(i)("UnitPaperSum")) + CDbl(usedIdtDtlDt.Rows(i)("UnitYsSum"))

                    ElseIf tableIdtName = "Idt_YqPutOut" Then
                        usedIdtDtlDt.Rows(i)("UnitSum") = CDbl(usedIdtDtlDt.Rows(i)("UnitPrice")) * CDbl(usedIdtDtlDt.Rows(i)("UnitAmount"))

                    ElseIf tableIdtName = "Idt_Sheji" Then  '2013年3月27日新增
                        '此处要注意各单位的定制情况。
                        '由于是设计费入库，其结构与其他表有大不相同之处。原型为Idt_GoodsIn
                    ElseIf tableIdtName = "Idt_PdtQuality" Then  '2013年4月3日新增 加扣款小写
                        '此处要注意各单位的定制情况。
                        '作一般性展示
                    Else
                        usedIdtDtlDt.Rows(i)("GoodsSum") = CDbl(usedIdtDtlDt.Rows(i)("GoodsPrice")) * CDbl(usedIdtDtlDt.Rows(i)("GoodsAmount"))
                    End If


                End If
            Next

            ' When the box is unchecked, or for Sheji, dblSum stays 0, and that 0 is written to
            ' the header total below.
            If chkDisHeji.Checked = True Then
                If tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Or tableIdtName = "Idt_YqPutOut" Then
                    dblSum = usedIdtDtlDt.Compute("sum(UnitSum)", Nothing)

                ElseIf tableIdtName = "Idt_Sheji" Then

                ElseIf tableIdtName = "Idt_PdtQuality" Then
                    dblSum = usedIdtDtlDt.Compute("sum(FakuanSum)", Nothing)

                Else
                    dblSum = usedIdtDtlDt.Compute("sum(GoodsSum)", Nothing)

                End If

                LblSum.Text = FormatCurrency(dblSum, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
            Else
                LblSum.Text = "0"
            End If

            ' Every document type except Sheji and SelfGoodsIn stores the total in the header.
            If tableIdtName <> "Idt_Sheji" And tableIdtName <> "Idt_SelfGoodsIn" Then
                usedIdtPubDt.Rows(0)("GoodsTotalSum") = dblSum

            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies each detail line's price to the named archive, matched by goods name. Each update
    ''' runs separately on one connection without a transaction. A later line with the same name
    ''' overwrites an earlier one, and an error stops the remaining lines with a message.
    ''' </summary>
    Private Sub altGoodsArcPrice(ByVal arcTblName As String)
        Dim i As Integer, dblPrice As Double, strGoodsName As String
        Dim cn As SqlConnection
        Dim cmd As SqlCommand, sql As String, rtn As String
        Dim rocord As Integer

        Me.Cursor = Cursors.WaitCursor

        cn = New SqlConnection(PubConnString)
        cn.Open()

        Try
            For i = 0 To usedIdtDtlDt.Rows.Count - 1
                strGoodsName = usedIdtDtlDt.Rows(i)("GoodsName")
                dblPrice = usedIdtDtlDt.Rows(i)("GoodsPrice")

                sql = "UPDATE " & arcTblName & " SET GoodsPrice=@GoodsPrice WHERE GoodsName=@GoodsName"
                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@GoodsPrice", dblPrice)
                cmd.Parameters.AddWithValue("@GoodsName", strGoodsName)
                rocord = cmd.ExecuteNonQuery()

            Next

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

        Finally
            cn.Close()

        End Try


        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' If the header refers to a purchase order, sets that order's IdtGdsIn flag to 1. An empty
    ''' reference does nothing.
    ''' </summary>
    Private Sub altBuyFormIdtSts()
        Dim bildNumber As String = MayBeNullToString(usedIdtPubDt.Rows(0).Item("IndentNumber"))

        If bildNumber <> "" Then
            Dim cn As New SqlConnection(PubConnString)
            Dim cmd As SqlCommand, sql As String, row As Integer

            cn.Open()

            Try
                sql = "UPDATE " & "Idt_BuyForm SET IdtGdsIn=1 WHERE SelfNumber=@SelfNumber"

                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@SelfNumber", bildNumber)
                row = cmd.ExecuteNonQuery()

            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

            Finally
                cn.Close()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' After a new purchase form is saved, sets IdtKcgdEnd on the referenced sales order. An empty
    ''' reference is skipped.
    ''' </summary>
    Private Sub altGdStsFromBuyForm()
        Dim indentNumber As String = MayBeNullToString(usedIdtPubDt.Rows(0)("IndentNumber"))

        If indentNumber <> "" Then
            Dim cn As New SqlConnection(PubConnString)
            Dim sql As String = "", cmd As SqlCommand, rtn As Integer

            cn.Open()

            Try
                sql = "UPDATE Idt_SaleIndent SET IdtKcgdEnd=1 WHERE SelfNumber=@SelfNumber"

                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@SelfNumber", indentNumber)
                rtn = cmd.ExecuteNonQuery()

            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

            Finally
                cn.Close()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets IdtLlEnd only when there is a reference and the out reason equals "工单".
    ''' </summary>
    Private Sub altGdStsFromGoodsOut()
        Dim indentNumber As String = MayBeNullToString(usedIdtPubDt.Rows(0)("IndentNumber"))

        If indentNumber <> "" And MayBeNullToString(usedIdtPubDt.Rows(0)("OutReason")) = "工单" Then
            Dim cn As New SqlConnection(PubConnString)
            Dim sql As String = "", cmd As SqlCommand, rtn As Integer

            cn.Open()

            Try
                sql = "UPDATE Idt_SaleIndent SET IdtLlEnd=1 WHERE SelfNumber=@SelfNumber"

                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@SelfNumber", indentNumber)
                rtn = cmd.ExecuteNonQuery()

            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

            Finally
                cn.Close()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' After a new Wjg document is saved, sets IdtFwKd on the referenced sales order.
    ''' </summary>
    Private Sub altGdStsFromWjg()
        Dim orderNumber As String = MayBeNullToString(usedIdtPubDt.Rows(0)("IndentNumber"))

        If orderNumber <> "" Then
            Dim cn As New SqlConnection(PubConnString)
            Dim sql As String = "", cmd As SqlCommand, rtn As Integer

            cn.Open()

            Try
                sql = "UPDATE Idt_SaleIndent SET IdtFwKd=1 WHERE SelfNumber=@SelfNumber"

                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@SelfNumber", orderNumber)
                rtn = cmd.ExecuteNonQuery()

            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

            Finally
                cn.Close()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets IdtKdsjEnd on the referenced order without an empty check. A null reference fails the
    ''' cast and ends in the message box.
    ''' </summary>
    Private Sub altGdStsFromSheji()
        Dim cn As New SqlConnection(PubConnString)
        Dim sql As String, cmd As SqlCommand, rtn As Integer

        cn.Open()

        Try
            Dim orderNumber As String = CType(Me.usedIdtPubDt.Rows(0)("IndentNumber"), String)
            sql = "UPDATE Idt_SaleIndent SET IdtKdsjEnd=1 WHERE SelfNumber=@SelfNumber"

            cmd = New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@SelfNumber", orderNumber)
            rtn = cmd.ExecuteNonQuery()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Sets IdtKscEnd on the referenced order. As in altGdStsFromSheji, a null reference ends in
    ''' the message box.
    ''' </summary>
    Private Sub altGdStsFromYqPutOut()
        Dim cn As New SqlConnection(PubConnString)
        Dim sql As String, cmd As SqlCommand, rtn As Integer

        cn.Open()

        Try
            Dim orderNumber As String = CType(Me.usedIdtPubDt.Rows(0)("IndentNumber"), String)
            sql = "UPDATE Idt_SaleIndent SET IdtKscEnd=1 WHERE SelfNumber=@SelfNumber"

            cmd = New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@SelfNumber", orderNumber)
            rtn = cmd.ExecuteNonQuery()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "提示")

        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every text change, but only while a new document is being edited. It looks up the
    ''' client in the archive for the document type and copies each non-null contact field into the
    ''' header row.
    ''' </summary>
    Private Sub comBurOrFwClientNameCtl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comBurOrFwClientNameCtl.TextChanged
        If (Me.isNewAdd And Me.allowAddDtlStatus) = False Then Exit Sub

        Dim cn As SqlConnection, cmd As SqlCommand, rs As SqlDataReader
        Dim sql As String = ""

        If tableIdtName = "Idt_BuyForm" Then
            sql = "SELECT ClientLxr,ClientPhone,ClientFax FROM Arc_Client_Buy WHERE ClientName=@ClientName"
        ElseIf tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Then
            sql = "SELECT ClientLxr,ClientPhone FROM Arc_Client_Other WHERE ClientName=@ClientName"
        End If

        cn = New SqlConnection(PubConnString)
        cn.Open()
        cmd = New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@ClientName", comBurOrFwClientNameCtl.Text)
        rs = cmd.ExecuteReader(CommandBehavior.SingleRow)

        If rs.HasRows Then
            rs.Read()
            If tableIdtName = "Idt_BuyForm" Then
                If rs.IsDBNull(0) = False Then
                    Me.usedIdtPubDt.Rows(0).Item("ClientLxr") = rs.GetString(0)

                End If
                If rs.IsDBNull(1) = False Then
                    Me.usedIdtPubDt.Rows(0).Item("ClientPhone") = rs.GetString(1)

                End If
                If rs.IsDBNull(2) = False Then
                    Me.usedIdtPubDt.Rows(0).Item("ClientFax") = rs.GetString(2)

                End If

            ElseIf tableIdtName = "Idt_Wjg_Ys" Or tableIdtName = "Idt_Wjg_Yh" Then
                If rs.IsDBNull(0) = False Then
                    Me.usedIdtPubDt.Rows(0).Item("ClientLxr") = rs.GetString(0)

                End If
                If rs.IsDBNull(1) = False Then
                    Me.usedIdtPubDt.Rows(0).Item("ClientPhone") = rs.GetString(1)

                End If
            End If
        End If

        rs.Close()
        cn.Close()

    End Sub

    ''' <summary>
    ''' For new ProductOut documents, copies the client's non-null address and phone into the header
    ''' row. It does not check the editing flag.
    ''' </summary>
    Private Sub comSalesClientNameCtl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comSalesClientNameCtl.TextChanged
        If tableIdtName = "Idt_ProductOut" Then
            If Me.isNewAdd Then
                Dim cn As SqlConnection, cmd As SqlCommand, rs As SqlDataReader
                Dim sql As String = "SELECT ClientAddress,ClientPhone FROM Arc_Client_Sale WHERE ClientName=@ClientName"

                cn = New SqlConnection(PubConnString)
                cn.Open()
                cmd = New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ClientName", comSalesClientNameCtl.Text)
                rs = cmd.ExecuteReader(CommandBehavior.SingleRow)

                If rs.HasRows Then
                    rs.Read()
                    If rs.IsDBNull(0) = False Then
                        Me.usedIdtPubDt.Rows(0).Item("ClientAddress") = rs.GetString(0)

                    End If

                    If rs.IsDBNull(1) = False Then
                        Me.usedIdtPubDt.Rows(0).Item("ClientPhone") = rs.GetString(1)

                    End If
                End If

                rs.Close()
                cn.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Closes the shared connection. For product documents it also refreshes the calling list so
    ''' the saved change shows.
    ''' </summary>
    Private Sub frmTypeINx_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        usedIdtCN.Close()
        If tableIdtName = "Idt_ProductOut" Or tableIdtName = "Idt_ProductIn" Then
            If Not Me.useProuductForm Is Nothing Then
                Me.useProuductForm.RefList_Click()
            End If
        End If

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Header texts, in order: company name, document caption, number, total, memo, font size,
        ' and a flag ("1" only for ProductOut).
        Dim strPrnTops() As String = New String(6) {}, strPrnPubs(), strPrnDtls() As String
        Dim ctl As Control, i As Integer

        strPrnTops(0) = LblCorpName.Text
        strPrnTops(1) = LblIndentName.Text
        strPrnTops(2) = txtSelfNumber.Text
        strPrnTops(3) = LblSum.Text
        strPrnTops(4) = txtMemo1.Text
        strPrnTops(5) = ComZihao.Text

        If tableIdtName = "Idt_ProductOut" Then
            strPrnTops(6) = "1" '是否打印回馈联

        Else
            strPrnTops(6) = "0" '是否打印回馈联

        End If

        i = -1

        ' Collects the text of each top-panel control in collection order, except the grid. A
        ' panel with no controls leaves its array unset.
        For Each ctl In PalTop.Controls
            If ctl.Name <> "CbxDataGridView1" Then
                i = i + 1
                ReDim Preserve strPrnPubs(i)
                strPrnPubs(i) = ctl.Text
            End If

        Next

        i = -1
        For Each ctl In PalBottom.Controls
            i = i + 1
            ReDim Preserve strPrnDtls(i)
            strPrnDtls(i) = ctl.Text
        Next

        idtPrnClass.prnGrd = CbxDataGridView1.UserDGView

        idtPrnClass.txtPrnTou = strPrnTops '要打印的标头
        idtPrnClass.txtPrnIdtFront = strPrnPubs '要打印的单据前资料
        idtPrnClass.txtPrnIdtHind = strPrnDtls '要打印的单据后资料

        idtPrnClass.PrnGrdResult()

    End Sub

    ''' <summary>
    ''' Builds the same print data as mnuPrint_Click, but opens a preview. Product forms are hidden
    ''' while the preview is shown and shown again afterwards.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim strPrnTops() As String = New String(6) {}, strPrnPubs(), strPrnDtls() As String
        Dim ctl As Control, i As Integer

        If tableIdtName = "Idt_ProductIn" Or tableIdtName = "Idt_ProductOut" Then
            Me.Hide()
        End If

        strPrnTops(0) = LblCorpName.Text
        strPrnTops(1) = LblIndentName.Text
        strPrnTops(2) = txtSelfNumber.Text
        strPrnTops(3) = LblSum.Text
        strPrnTops(4) = txtMemo1.Text
        strPrnTops(5) = ComZihao.Text
        If tableIdtName = "Idt_ProductOut" Then
            strPrnTops(6) = "1" '是否打印回馈联

        Else
            strPrnTops(6) = "0" '是否打印回馈联

        End If

        i = -1
        For Each ctl In PalTop.Controls
            If ctl.Name <> "CbxDataGridView1" Then
                i = i + 1
                ReDim Preserve strPrnPubs(i)
                strPrnPubs(i) = ctl.Text
            End If

        Next

        i = -1
        For Each ctl In PalBottom.Controls
            i = i + 1
            ReDim Preserve strPrnDtls(i)
            strPrnDtls(i) = ctl.Text
        Next

        idtPrnClass.prnGrd = CbxDataGridView1.UserDGView

        idtPrnClass.txtPrnTou = strPrnTops '要打印的标头
        idtPrnClass.txtPrnIdtFront = strPrnPubs '要打印的单据前资料
        idtPrnClass.txtPrnIdtHind = strPrnDtls '要打印的单据后资料

        idtPrnClass.PrnGrdResultView()

        If tableIdtName = "Idt_ProductIn" Or tableIdtName = "Idt_ProductOut" Then
            Me.Show()
        End If

    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        ' Page setup is handled entirely by PrnIdtClass.
        idtPrnClass.ResultPageSet()
    End Sub


End Class
