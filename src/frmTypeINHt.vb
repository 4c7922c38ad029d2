' Lets a user enter, edit, view and approve one sales order. The order is a header row in
' Idt_SaleIndent plus four detail tables, all held in IndentIdtDS and bound to the form's
' controls. Load reads the order-number prefix for tableIdtName, then either fills empty schemas
' for a new order (isNewAdd) or loads the header row named by modifySelfNumber, and only after
' that binds the controls, because the bindings need the tables to exist. Toolbar buttons drive
' creation, import, discard and save; the approve button writes its fields through the same
' transactional save, after a credit check.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Public Class frmTypeINHt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True opens the form on a fresh order; False loads the order in modifySelfNumber. Load reads
    ''' it, so it must be set before the form is shown.
    ''' </summary>
    Public isNewAdd As Boolean = True
    ''' <summary>
    ''' Used for the _AllTables lookup and as the DataSet table name in bindings and the header
    ''' BindingManagerBase; the loaders always fill "Idt_SaleIndent", so bindings only find the
    ''' header row when this names that same table.
    ''' </summary>
    Public tableIdtName As String
    ''' <summary>
    ''' SelfNumber of the order to load when isNewAdd is False; Nothing is sent to the query as an
    ''' empty string.
    ''' </summary>
    Public modifySelfNumber As String
    ''' <summary>
    ''' When set on an existing order, Load disables the panels, memo boxes and several toolbar
    ''' buttons, leaving the order only to be viewed or approved.
    ''' </summary>
    Public isWaitChk As Boolean = False
    ''' <summary>
    ''' Only takes effect together with isWaitChk, where it also disables the approve button.
    ''' </summary>
    Public onlyLook As Boolean = False
    ''' <summary>
    ''' btnChkYes_Click refuses approval while this is False.
    ''' </summary>
    Public idtChkPermit As Boolean = False
    ''' <summary>
    ''' Sequence part of the generated order number. It starts at 0 and changes only on the save
    ''' path and the duplicate-key retry in UpdAddedTable.
    ''' </summary>
    Private idtTableNumber As Integer = 0
    ''' <summary>
    ''' Taken from the TableIndentPre column; it stays empty when that column is null or no
    ''' _AllTables row matches.
    ''' </summary>
    Private idtTablePrdfix As String = ""
    ''' <summary>
    ''' True while the header row may be edited. It gates New, Discard, Save and Import, and tells
    ''' Exit and the approve button that unsaved edits exist.
    ''' </summary>
    Private allowEditStatus As Boolean = False
    ''' <summary>
    ''' Shared by the five adapters and the save transaction. It is opened on demand and closed
    ''' after every save attempt and when the form closes.
    ''' </summary>
    Private usedIdtCN As New System.Data.SqlClient.SqlConnection(PubConnString)
    ''' <summary>
    ''' Public so frmFindProduct can write copied values straight into its tables.
    ''' </summary>
    Public IndentIdtDS As New DataSet
    Private IndentIdtPubDA As New SqlDataAdapter
    Private IndentIdtPaperDA As New SqlDataAdapter
    Private IndentIdtYqDA As New SqlDataAdapter
    Private IndentIdtYhDA As New SqlDataAdapter
    Private IndentIdtOtherDA As New SqlDataAdapter
    ''' <summary>
    ''' Obtained after each fill; the form ends their pending edits so typed text reaches the rows
    ''' before they are written.
    ''' </summary>
    Private IndentIdtPubBmb As BindingManagerBase
    Private IndentIdtPaperBmb As BindingManagerBase
    Private IndentIdtYqBmb As BindingManagerBase
    Private IndentIdtYhBmb As BindingManagerBase
    Private IndentIdtOtherBmb As BindingManagerBase
    ''' <summary>
    ''' True after a failed UpdAddedTable. Save then skips fetching a new number, because the retry
    ''' path already advanced it.
    ''' </summary>
    Private errHaved As Boolean = False
    ''' <summary>
    ''' Rows of Stru_Idt_SaleIndent in FieldID order; AddIniRowFromStrDt uses them to give each new
    ''' header row its starting values.
    ''' </summary>
    Private ListStructDt As DataTable

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each dropdown gets the EnumItem values of one EnumName from _EnumClass, in EnumId order. It
    ''' runs at Load and again after frmOtherSet closes, so edits made there appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub FillComboxPro()
        Dim strSql As String = ""

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='产品类别' ORDER BY EnumId"
        FillCombox(False, comGoodsSysID, strSql)

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='印件尺寸' ORDER BY EnumId"
        FillCombox(False, comGoodsSize, strSql)

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='产品单位' ORDER BY EnumId"
        FillCombox(False, ComGoodsMetering, strSql)

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='运输方式' ORDER BY EnumId"
        FillCombox(False, ComTrans, strSql)

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='装订方式' ORDER BY EnumId"
        FillCombox(False, comPack, strSql)

        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='付款要求' ORDER BY EnumId"
        FillCombox(False, comFkyaoqiu, strSql)

    End Sub

    ''' <summary>
    ''' Order matters here: the structure table and lookup lists come first, then the prefix from
    ''' GetFormRelationData, then the table fills. BandRelationControls follows only once the tables
    ''' exist, and Cre_NewDan runs last, after the client list is in place.
    ''' </summary>
    Private Sub frmTypeIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tipInf As ToolTip

        pDanweiName = "示范城示范数码开发工作室"
        If pDanweiName.IndexOf("示范") = -1 Then
            System.Environment.Exit(0)
        End If
        If pDanweiName.Length <> 12 Then
            System.Environment.Exit(0)
        End If

        ' Read before Cre_NewDan, which needs it to initialise the new row.
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID")

        AddHandler TextGoodsAmount.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtGdsZj.Validating, AddressOf ComOrTxt_Validating

        FillComboxPro()
        GetFormRelationData()

        ' For a new order the top panel stays disabled until Cre_NewDan enables it at the end of
        ' Load.
        If isNewAdd Then
            PalTop.Enabled = False
            txtGoodsMemoDd.ReadOnly = False
            txtMemo1.ReadOnly = False
            FillAddedTableSchema()
        Else
            ' An existing order is editable at once, but its number is locked and the first and
            ' third toolbar buttons are turned off.
            FillModifyTable()
            allowEditStatus = True
            txtSelfNumber.ReadOnly = True
            ToolBar1.Buttons(0).Enabled = False
            ToolBar1.Buttons(2).Enabled = False

            ' Awaiting approval, nothing is editable. Setting allowEditStatus to False also lets
            ' btnChkYes get past its unsaved-edit check.
            If isWaitChk Then
                allowEditStatus = False
                ToolBar1.Buttons(3).Enabled = False
                ToolBar1.Buttons(5).Enabled = False
                ToolBar1.Buttons(7).Enabled = False
                PalTop.Enabled = False
                PalBottom.Enabled = False
                txtGoodsMemoDd.ReadOnly = True
                txtMemo1.ReadOnly = True
                If onlyLook Then
                    btnChkYes.Enabled = False
                End If
            End If
        End If

        BandRelationControls()
        ' Only the four listed roles may pick the salesperson by hand; for everyone else it
        ' follows the chosen client.
        If CurrentUserRole <> "销售主管" And CurrentUserRole <> "财务主管" And CurrentUserRole <> "生产主管" And CurrentUserRole <> "总经理" Then
            ComSalesPerson.Enabled = False
        End If

        tipInf = New System.Windows.Forms.ToolTip
        tipInf.SetToolTip(txtGoodsMemoDd, "请将‘是否有业务费用’等与销售相关的信息填写在此。")
        tipInf.SetToolTip(txtMemo1, "请将印件‘用纸’、‘页数’等详细的加工要求填写在此。")

        PalBox.Visible = True

        Dim strSql As String = ""
        ' ComClientName_SelectedIndexChanged copies the client index into the salesperson box, so
        ' the two lists are expected to line up item for item.
        strSql = "SELECT DISTINCT ClientName,SalesPerson FROM Arc_Client_Sale WHERE IsUsed=1 ORDER BY ClientName"
        FillTwoComboxPlus(strSql, ComClientName, ComSalesPerson)

        If isNewAdd Then Cre_NewDan()
    End Sub

    ''' <summary>
    ''' Clears every table in the DataSet and adds one header row. Its number joins the prefix, the
    ''' year, the month padded by CompleteString to 2 characters and idtTableNumber padded to 4. At
    ''' Load idtTableNumber is 0, so this number is provisional; Save replaces it for a new order
    ''' unless chkhandhao is checked.
    ''' </summary>
    Public Sub Cre_NewDan()
        Dim tblRe As DataTable
        Dim newRow As DataRow

        PalTop.Enabled = True

        ' Clear removes rows but keeps the schemas filled at load, so NewRow still finds every
        ' column.
        IndentIdtDS.Clear()

        tblRe = IndentIdtDS.Tables("Idt_SaleIndent")
        newRow = tblRe.NewRow
        AddIniRowFromStrDt(newRow, ListStructDt)

        newRow("selfNumber") = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
        newRow("WritePerson") = CurrentUserName
        newRow("BillDate") = Now()

        tblRe.Rows.Add(newRow)
        allowEditStatus = True
        PalTop.Enabled = True
        PalBottom.Enabled = True
        txtSelfNumber.ReadOnly = False
        txtGoodsMemoDd.ReadOnly = False
        txtMemo1.ReadOnly = False
    End Sub


    ''' <summary>
    ''' Early exits jump to Part_Exit so the wait cursor is always reset. The button is picked by
    ''' its Tag, not its position.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Dim tbxKey As String = MayBeNullToString(e.Button.Tag)
        Dim choice As Integer
        Dim success As Integer
        Dim anyCtrl As Control
        Dim i As Integer

        Select Case tbxKey
            Case "New"
                ' A new order is refused while edits are pending; the user must save or discard
                ' first.
                If allowEditStatus Then GoTo Part_Exit
                Cre_NewDan()
            Case "Import"
                MenuIIMls_Click()
            Case "Dis"
                If Not allowEditStatus Then GoTo Part_Exit
                ' RejectChanges reverts every table to its last accepted state, so a header row
                ' never saved is removed entirely.
                IndentIdtDS.RejectChanges()
                allowEditStatus = False
            Case "Save"
                If Not allowEditStatus Then GoTo Part_Exit
                ' For an existing order, the edit marker plus the user name is appended to the
                ' memo once; later saves keep the text up to and including the 7-character marker
                ' and replace only the name. For example, "abc  [最后修改：]A" saved by user B becomes
                ' "abc  [最后修改：]B".
                If Not isNewAdd Then
                    If txtMemo1.Text.IndexOf("[最后修改：]") = -1 Then
                        txtMemo1.Text = txtMemo1.Text & Space(2) & "[最后修改：]" & CurrentUserName
                    Else
                        txtMemo1.Text = txtMemo1.Text.Substring(0, txtMemo1.Text.IndexOf("[最后修改：]") + 7) & CurrentUserName
                    End If
                    ' The memo was changed in code, so the edit is ended to push the text into the
                    ' row.
                    EndCurrentEditB(IndentIdtPubBmb)
                End If

                ' Controls tagged 1 in BandRelationControls are required; the first blank one gets
                ' focus and stops the save. An unset Tag converts to 0 and is skipped.
                For Each anyCtrl In PalTop.Controls
                    If CInt(anyCtrl.Tag) = 1 Then
                        If Trim(anyCtrl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            anyCtrl.Focus()
                            GoTo Part_Exit
                        End If
                    End If
                Next
                For Each anyCtrl In PalBottom.Controls
                    If CInt(anyCtrl.Tag) = 1 Then
                        If Trim(anyCtrl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            anyCtrl.Focus()
                            GoTo Part_Exit
                        End If
                    End If
                Next

                ' Blank or non-numeric text is caught before CDbl, which would raise an exception.
                If Not IsNumeric(TextGoodsAmount.Text) OrElse CDbl(TextGoodsAmount.Text) = 0 Then
                    MsgBox("数量不能为零！", MsgBoxStyle.Exclamation, "提示")
                    GoTo Part_Exit
                End If
                ' Only OK, which is DialogResult 1, continues.
                choice = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If choice <> 1 Then GoTo Part_Exit

                ' Unless chkhandhao is checked, a new order gets the current number from
                ' GetCurIdtNumber plus one at save time. After a failed save, errHaved skips this
                ' so the number UpdAddedTable advanced is kept.
                If chkhandhao.CheckState = CheckState.Unchecked Then
                    If isNewAdd Then
                        If Not errHaved Then
                            idtTableNumber = GetCurIdtNumber("Idt_SaleIndent")
                            idtTableNumber = idtTableNumber + 1
                            txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
                            EndCurrentEditB(IndentIdtPubBmb)
                        End If
                    End If
                End If

                Try
                    ' Fills the detail rows' keys and record numbers; any failure here stops the
                    ' save before anything is written.
                    CompleteFieldItem(True)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                    GoTo Part_Exit
                End Try

                success = UpdAddedTable()
                If success = 1 Then
                    ' Only after a successful first save of a new order is the linked calculation
                    ' flagged.
                    If isNewAdd Then altCalcIdtSts()
                    MsgBox("保存完毕！", MsgBoxStyle.Exclamation, "提示")
                    ' Locks the form again; with allowEditStatus False, New may start another
                    ' order.
                    allowEditStatus = False
                    PalTop.Enabled = False
                    PalBottom.Enabled = False
                    txtGoodsMemoDd.ReadOnly = True
                    txtMemo1.ReadOnly = True
                    txtSelfNumber.ReadOnly = True
                End If
            Case "Client"
                ' Needs permission P91. Afterwards the salesperson index is cleared and restored,
                ' so its change handlers run again even though the index ends up the same.
                If Not havePermit("P91", CurrentUserName) Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    GoTo Part_Exit
                End If
                Dim fcu As frmArcClientSet
                fcu = New frmArcClientSet
                fcu.Text = "添加销售客户档案"
                '指出所依赖的数据表
                fcu.tableNameStr = "Arc_Client_Sale"
                fcu.isAdded = True
                ' The add form gets a query filtered on the same '------' placeholder used for the
                ' empty schema loads.
                fcu.sqlAdd = "SELECT * FROM Arc_Client_Sale WHERE ClientName='------'"
                fcu.ShowDialog()
                i = ComSalesPerson.SelectedIndex
                ComSalesPerson.SelectedIndex = -1
                ComSalesPerson.SelectedIndex = i
            Case "Fuzhu"
                If Not havePermit("P17", CurrentUserName) Then
                    MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
                    GoTo Part_Exit
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim fsr As New frmOtherSet
                fsr.ShowDialog()
                ' Lists are reloaded because the dialog may have changed their _EnumClass entries.
                FillComboxPro()

                Me.Cursor = Cursors.Default
            Case "Exit"
                ' Asks for confirmation only while unsaved edits are possible.
                If allowEditStatus Then
                    choice = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If choice = 1 Then Me.Close()
                Else
                    Me.Close()
                End If
        End Select

Part_Exit:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the _AllTables row for tableIdtName on its own short-lived connection. The title and
    ''' prefix are set only when a row exists. Ordinal 2 is TableIndentPre; the other selected
    ''' columns are not read here.
    ''' </summary>
    Private Sub GetFormRelationData()
        Dim cmd As SqlCommand
        Dim sqlString As String
        Dim dr As SqlDataReader
        Dim tempCn As New System.Data.SqlClient.SqlConnection(PubConnString)

        tempCn.Open()

        sqlString = "SELECT TableEnName,TableCaption,TableIndentPre," _
                        & "TableCurrentDate,TableCurrentNumber,TableGoodsTableName," _
                        & "TableGoodsPriceField,TableSelfCheck,TableCheckUser" _
                        & " FROM _AllTables WHERE TableEnName=@TableEnName"
        cmd = New SqlCommand(sqlString, tempCn)
        cmd.Parameters.AddWithValue("@TableEnName", If(tableIdtName, ""))
        dr = cmd.ExecuteReader(CommandBehavior.SingleResult)
        ' The Read result is ignored; HasRows guards the use of the row.
        dr.Read()
        '输出表题目、单据自编号前缀
        If dr.HasRows Then
            If isNewAdd Then
                Me.Text = "销售定单——录入"
            Else
                Me.Text = "销售定单——查看/修改/审核"
            End If
            If Not dr.IsDBNull(2) Then idtTablePrdfix = CStr(dr(2))
        End If
        dr.Close()
        tempCn.Close()
    End Sub

    ''' <summary>
    ''' The four Tag assignments mark the fields Save treats as required. Every control binds to a
    ''' column of the tableIdtName table, so this must run after the fills and only once, since
    ''' binding the same property twice raises an error.
    ''' </summary>
    Private Sub BandRelationControls()
        txtSelfNumber.Tag = 1
        ComSalesPerson.Tag = 1
        ComClientName.Tag = 1
        TextGoodsName.Tag = 1
        TextWritePerson.ReadOnly = True

        txtSelfNumber.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".SelfNumber")
        ComSalesPerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".SalesPerson")
        ComClientName.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".ClientName")
        TextGoodsName.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsName")
        ' The size list writes to the GoodsCountry column.
        comGoodsSize.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsCountry")
        comPack.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsPakMethod")
        TextGoodsAmount.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsAmount")
        ComGoodsMetering.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMetering")
        ComTrans.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsTransMethod")
        txtGdsDj.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsPrice")
        txtGdsZj.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsSum")
        TextGoodsYaoqiu.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsYaoqiu")
        comFkyaoqiu.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsFkYaoqiu")
        txtGoodsComDate.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsComDate")
        ' The date binds to Value: Mono's DateTimePicker cannot take the row's date as Text, and
        ' that failure would stop the controls bound after it from showing the row.
        DTPBillDate.DataBindings.Add("Value", IndentIdtDS, tableIdtName & ".BillDate")
        TextWritePerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".WritePerson")
        TextCheckPerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".CheckPerson")
        comGoodsSysID.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsSysID")
        txtGoodsHetongId.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsHetongId")
        txtGoodsMemoDd.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMemoDd")
        txtMemo1.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMemo1")
        chkIdtIsJiaJi.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtIsJiaJi")
        chkIdtIsJIaYin.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtIsJIaYin")
        chkIdtNeedHeBan.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtNeedHeBan")
        chkIdtAllFw.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtAllFw")

        DTPBillDate.Format = DateTimePickerFormat.Custom
        DTPBillDate.CustomFormat = "yyyy-MM-dd HH:mm"
        ' The salesperson box also gets NoModifyCbx_KeyPress, which is defined elsewhere in the
        ' class.
        AddHandler ComSalesPerson.KeyPress, AddressOf NoModifyCbx_KeyPress
    End Sub

    ''' <summary>
    ''' For a new order, each table is filled through a '------' placeholder filter to obtain its
    ''' columns for an empty order. The adapters keep these SELECTs, and SqlCommandBuilder later
    ''' builds the write commands from them.
    ''' </summary>
    Private Sub FillAddedTableSchema()
        If usedIdtCN.State = ConnectionState.Closed Then usedIdtCN.Open()

        Dim restrictCondition As String = "WHERE SelfNumber='------'"
        Dim selectString As String = "SELECT * FROM Idt_SaleIndent " & restrictCondition

        IndentIdtPubDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtPubDA.Fill(IndentIdtDS, "Idt_SaleIndent")
        ' Binding managers must be fetched after the fill; the header one is looked up by
        ' tableIdtName although the fill uses the fixed table name.
        IndentIdtPubBmb = Me.BindingContext(IndentIdtDS, tableIdtName)

        selectString = "SELECT * FROM Idt_SaleIndent_PaperDtl " & restrictCondition
        IndentIdtPaperDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtPaperDA.Fill(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
        IndentIdtPaperBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_PaperDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_YqDtl " & restrictCondition
        IndentIdtYqDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtYqDA.Fill(IndentIdtDS, "Idt_SaleIndent_YqDtl")
        IndentIdtYqBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YqDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_YhDtl " & restrictCondition
        IndentIdtYhDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtYhDA.Fill(IndentIdtDS, "Idt_SaleIndent_YhDtl")
        IndentIdtYhBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YhDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_OtherDtl " & restrictCondition
        IndentIdtOtherDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtOtherDA.Fill(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
        IndentIdtOtherBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
    End Sub

    ''' <summary>
    ''' Only the header row is loaded by its number. The four detail tables get only their columns
    ''' through the placeholder filter; no detail rows of the existing order are read here.
    ''' </summary>
    Private Sub FillModifyTable()
        If usedIdtCN.State = ConnectionState.Closed Then usedIdtCN.Open()

        Dim restrictCondition As String = "WHERE SelfNumber=@SelfNumber"
        Dim selectString As String = "SELECT * FROM Idt_SaleIndent " & restrictCondition

        IndentIdtPubDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtPubDA.SelectCommand.Parameters.AddWithValue("@SelfNumber", If(modifySelfNumber, ""))
        IndentIdtPubDA.Fill(IndentIdtDS, "Idt_SaleIndent")
        IndentIdtPubBmb = Me.BindingContext(IndentIdtDS, tableIdtName)

        selectString = "SELECT * FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber='------'"
        IndentIdtPaperDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtPaperDA.Fill(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
        IndentIdtPaperBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_PaperDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_YqDtl WHERE SelfNumber='------'"
        IndentIdtYqDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtYqDA.Fill(IndentIdtDS, "Idt_SaleIndent_YqDtl")
        IndentIdtYqBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YqDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_YhDtl WHERE SelfNumber='------'"
        IndentIdtYhDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtYhDA.Fill(IndentIdtDS, "Idt_SaleIndent_YhDtl")
        IndentIdtYhBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YhDtl")

        selectString = "SELECT * FROM Idt_SaleIndent_OtherDtl WHERE SelfNumber='------'"
        IndentIdtOtherDA.SelectCommand = New SqlCommand(selectString, usedIdtCN)
        IndentIdtOtherDA.Fill(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
        IndentIdtOtherBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
    End Sub

    ''' <summary>
    ''' Returns 1 on success and 0 on failure. It writes the header first and then the four detail
    ''' tables in one transaction, and accepts changes only after commit. Because
    ''' AcceptChangesDuringUpdate is False, a rollback leaves rows still Added or Modified, so the
    ''' same rows can be sent again on retry.
    ''' </summary>
    Private Function UpdAddedTable() As Integer
        If usedIdtCN.State = ConnectionState.Closed Then usedIdtCN.Open()
        Dim success As Integer = 0
        'Define Command Builder.
        Dim CommandBuilder As SqlCommandBuilder
        ' Each builder derives insert, update and delete commands from its adapter's
        ' SelectCommand, which requires the selected table to have a key column.
        CommandBuilder = New SqlCommandBuilder(IndentIdtPubDA)
        IndentIdtPubDA.UpdateCommand = CommandBuilder.GetUpdateCommand
        IndentIdtPubDA.DeleteCommand = CommandBuilder.GetDeleteCommand
        IndentIdtPubDA.InsertCommand = CommandBuilder.GetInsertCommand
        CommandBuilder = New SqlCommandBuilder(IndentIdtPaperDA)
        IndentIdtPaperDA.UpdateCommand = CommandBuilder.GetUpdateCommand
        IndentIdtPaperDA.DeleteCommand = CommandBuilder.GetDeleteCommand
        IndentIdtPaperDA.InsertCommand = CommandBuilder.GetInsertCommand
        CommandBuilder = New SqlCommandBuilder(IndentIdtYqDA)
        IndentIdtYqDA.UpdateCommand = CommandBuilder.GetUpdateCommand
        IndentIdtYqDA.DeleteCommand = CommandBuilder.GetDeleteCommand
        IndentIdtYqDA.InsertCommand = CommandBuilder.GetInsertCommand
        CommandBuilder = New SqlCommandBuilder(IndentIdtYhDA)
        IndentIdtYhDA.UpdateCommand = CommandBuilder.GetUpdateCommand
        IndentIdtYhDA.DeleteCommand = CommandBuilder.GetDeleteCommand
        IndentIdtYhDA.InsertCommand = CommandBuilder.GetInsertCommand
        CommandBuilder = New SqlCommandBuilder(IndentIdtOtherDA)
        IndentIdtOtherDA.UpdateCommand = CommandBuilder.GetUpdateCommand
        IndentIdtOtherDA.DeleteCommand = CommandBuilder.GetDeleteCommand
        IndentIdtOtherDA.InsertCommand = CommandBuilder.GetInsertCommand

        Dim tt As SqlTransaction

        ' Every command runs on the shared connection, so each one must be given the pending
        ' transaction or SqlClient refuses to execute it.
        tt = usedIdtCN.BeginTransaction()
        IndentIdtPubDA.UpdateCommand.Transaction = tt
        IndentIdtPubDA.DeleteCommand.Transaction = tt
        IndentIdtPubDA.InsertCommand.Transaction = tt

        IndentIdtPaperDA.UpdateCommand.Transaction = tt
        IndentIdtPaperDA.DeleteCommand.Transaction = tt
        IndentIdtPaperDA.InsertCommand.Transaction = tt

        IndentIdtYqDA.UpdateCommand.Transaction = tt
        IndentIdtYqDA.DeleteCommand.Transaction = tt
        IndentIdtYqDA.InsertCommand.Transaction = tt

        IndentIdtYhDA.UpdateCommand.Transaction = tt
        IndentIdtYhDA.DeleteCommand.Transaction = tt
        IndentIdtYhDA.InsertCommand.Transaction = tt

        IndentIdtOtherDA.UpdateCommand.Transaction = tt
        IndentIdtOtherDA.DeleteCommand.Transaction = tt
        IndentIdtOtherDA.InsertCommand.Transaction = tt

        Try
            IndentIdtPubDA.AcceptChangesDuringUpdate = False
            IndentIdtPaperDA.AcceptChangesDuringUpdate = False
            IndentIdtYqDA.AcceptChangesDuringUpdate = False
            IndentIdtYhDA.AcceptChangesDuringUpdate = False
            IndentIdtOtherDA.AcceptChangesDuringUpdate = False
            IndentIdtPubDA.Update(IndentIdtDS, tableIdtName)
            IndentIdtPaperDA.Update(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
            IndentIdtYqDA.Update(IndentIdtDS, "Idt_SaleIndent_YqDtl")
            IndentIdtYhDA.Update(IndentIdtDS, "Idt_SaleIndent_YhDtl")
            IndentIdtOtherDA.Update(IndentIdtDS, "Idt_SaleIndent_OtherDtl")

            tt.Commit()
            IndentIdtDS.AcceptChanges()
            success = 1
            errHaved = False
        Catch ex As Exception
            tt.Rollback()
            errHaved = True
            ' A violation of the header key constraint means the number is already taken. The
            ' sequence is advanced and the new number written into the row before the user is
            ' asked to retry; the 7-second sleep blocks the UI thread. For example, a rejected
            ' ...0005 becomes ...0006.
            If ex.Message.IndexOf("PK_Idt_SaleIndent") <> -1 Then
                idtTableNumber = idtTableNumber + 1
                txtSelfNumber.Text = Trim(idtTablePrdfix) & MayBeNullToString(Year(Now())) & CompleteString(MayBeNullToString(Month(Now())), 2) & CompleteString(MayBeNullToString(idtTableNumber), 4)
                EndCurrentEditB(IndentIdtPubBmb)
                MsgBox("操作没有成功,请 7 秒后直接再试一次!", MsgBoxStyle.Exclamation, "提示")
                System.Threading.Thread.Sleep(7000)
            Else
                MsgBox(ex.Message & "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
            End If
        Finally
            ' Closed on both outcomes; the next call reopens it.
            usedIdtCN.Close()
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Needs a header row, no pending edits and idtChkPermit. Only a button whose text is "审核"
    ''' writes approval fields; any other button text just shows the final message.
    ''' </summary>
    Private Sub btnChkYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChkYes.Click
        Dim tblTemp As DataTable
        tblTemp = IndentIdtDS.Tables("Idt_SaleIndent")
        If tblTemp.Rows.Count = 0 Then Exit Sub

        If allowEditStatus Then
            MsgBox("请保存以后再审核！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If Not idtChkPermit Then
            MsgBox("不能由自己审核或者您没有审核权限！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If CType(sender, Button).Text = "审核" Then
            If checkClientCre And CurrentUserRole <> "总经理" Then
                ' With client credit checking on, anyone but the general manager is stopped when
                ' isExceedDebt returns 0, which covers both an exceeded limit and a failed lookup.
                If isExceedDebt(tblTemp.Rows(0)("ClientName"), tblTemp.Rows(0)("GoodsSum")) = 0 Then
                    MsgBox("该用户已超出授信额度，只能由‘总经理’审核！", MsgBoxStyle.Exclamation, "提示")
                    Exit Sub
                End If
            End If

            ' The approval fields are written to the header row and saved through the same
            ' transaction as a normal save, once the edit a bound box left open has ended.
            EndCurrentEditB(IndentIdtPubBmb)
            ' The header's edit is ended before the approval fields are set.
            tblTemp.Rows(0)("IdtChecked") = True
            tblTemp.Rows(0)("CheckPerson") = CurrentUserName
            tblTemp.Rows(0)("IdtChkTime") = Now()

            If UpdAddedTable() <> 1 Then
                ' On failure RejectChanges restores the row's last accepted values, undoing the
                ' approver fields.
                tblTemp.Rows(0).RejectChanges()
                Exit Sub
            End If
        End If

        MsgBox("已执行操作！", MsgBoxStyle.Exclamation, "提示")
    End Sub

    ''' <summary>
    ''' After a new order's first save, sets Tag1=1 on the Idt_SaleCalc row named by the header's
    ''' CalcNumber; an empty CalcNumber skips the update. A null CalcNumber fails the String
    ''' conversion and, like any error here, is only shown, so the save still counts as done.
    ''' </summary>
    Private Sub altCalcIdtSts()
        Dim tempCn As New System.Data.SqlClient.SqlConnection(PubConnString)
        tempCn.Open()

        Try
            Dim tblTemp As DataTable = IndentIdtDS.Tables("Idt_SaleIndent")
            Dim cd As String = tblTemp.Rows(0)("CalcNumber")

            If cd <> "" Then
                Dim sqlString As String = "UPDATE Idt_SaleCalc SET Tag1=1 WHERE SelfNumber=@SelfNumber"
                Dim cmd As SqlCommand = New SqlCommand(sqlString, tempCn)
                cmd.Parameters.AddWithValue("@SelfNumber", cd)
                Dim qty As Integer = cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        Finally
            tempCn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when curSum + approved order sums + InitDebt - RecedeSum - PaySum is at most
    ''' ClientCredit. For example, 2000 + 10000 + 500 - 3000 - 4000 = 5500 passes with a credit of
    ''' 6000 and returns 0 with 5000. Any error also returns 0.
    ''' </summary>
    Private Function isExceedDebt(ByVal clientName As String, ByVal curSum As Double) As Integer
        Dim preStrSelect As String
        Dim yiStrSelect As String
        Dim yhStrSelect As String
        Dim xjStrSelect As String
        Dim initDebt As Double = 0
        Dim yhSumAmount As Double = 0
        Dim xjSumAmount As Double = 0
        Dim clientCredit As Double = 0

        Try
            ' Quotes are doubled because the name is concatenated into each SQL string.
            clientName = Replace(clientName, "'", "''")

            xjStrSelect = "SELECT sum(InitDebt) AS s0 FROM Arc_Client_Sale WHERE ClientName='" & clientName & "'"
            initDebt = GetDblSumValue(xjStrSelect)

            yhStrSelect = "SELECT sum(ClientCredit) AS s0 FROM Arc_Client_Sale WHERE ClientName='" & clientName & "'"
            clientCredit = GetDblSumValue(yhStrSelect)

            ' Counts only orders with IdtChecked=1; the order being approved is not yet flagged,
            ' so curSum is not counted twice.
            preStrSelect = "SELECT sum(Idt_SaleIndent.GoodsSum) AS s1 FROM Idt_SaleIndent" _
                            & " WHERE IdtChecked=1 AND ClientName='" & clientName & "'"
            yhSumAmount = GetDblSumValue(preStrSelect)

            yiStrSelect = "SELECT sum(RecedeSum) AS s1 FROM Pay_Sale" _
                            & " WHERE ClientName='" & clientName & "'"
            xjSumAmount = GetDblSumValue(yiStrSelect)

            Dim preAppSum As Double = 0
            Dim preSaveSum As String = "SELECT sum(PaySum) AS s1 FROM Pay_Sale" _
                                        & " WHERE ClientName='" & clientName & "'"
            preAppSum = GetDblSumValue(preSaveSum)
            '加上本单的金额

            If curSum + yhSumAmount + initDebt - xjSumAmount - preAppSum <= clientCredit Then
                isExceedDebt = 1
            Else
                isExceedDebt = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            isExceedDebt = 0
        End Try
    End Function

    ''' <summary>
    ''' Shared by the amount and total boxes so a click selects the whole value for overwriting.
    ''' </summary>
    Private Sub TextGoodsAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextGoodsAmount.Click, txtGdsZj.Click
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Enter filters clients by substring and reloads both lists. The text is cleared and the first
    ''' match selected, which selects the matching salesperson through SelectedIndexChanged.
    ''' </summary>
    Private Sub ComClientName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComClientName.KeyPress
        Dim strSql As String = ""

        If e.KeyChar = Chr(13) Then
            strSql = "SELECT DISTINCT ClientName,SalesPerson FROM Arc_Client_Sale WHERE ClientName LIKE '%" & Replace(ComClientName.Text, "'", "''") & "%' AND IsUsed=1 ORDER BY ClientName"

            FillTwoComboxPlus(strSql, ComClientName, ComSalesPerson)
            ComClientName.Text = ""
            ComSalesPerson.Text = ""
            If ComClientName.Items.Count > 0 Then ComClientName.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Relies on the two lists being filled in the same order.
    ''' </summary>
    Private Sub ComClientName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComClientName.SelectedIndexChanged
        ComSalesPerson.SelectedIndex = ComClientName.SelectedIndex
    End Sub

    ''' <summary>
    ''' Runs only while editing and only when all four detail tables are empty. frmFindProduct
    ''' writes into the shared DataSet, and the header bindings are then refreshed.
    ''' </summary>
    Private Sub MenuIIMls_Click()
        If Not allowEditStatus Then Exit Sub

        Dim ff As frmFindProduct
        Dim tblPubPaper As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl")
        Dim tblYq As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YqDtl")
        Dim tblYh As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YhDtl")
        Dim tblOther As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_OtherDtl")

        If tblPubPaper.Rows.Count <> 0 Or tblYq.Rows.Count <> 0 Then
            MsgBox("请在表格中没有任何数据时执行此操作！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If tblYh.Rows.Count <> 0 Or tblOther.Rows.Count <> 0 Then
            MsgBox("请在表格中没有任何数据时执行此操作！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ff = New frmFindProduct
        ff.usedIdtDs = IndentIdtDS
        ff.ShowDialog()
        ' The copied values were written into the header row in code.
        RefreshBindingsB(IndentIdtPubBmb)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unit price = total / amount, e.g. 1500 / 300 gives 5. Non-numeric or zero input in either
    ''' box sets "0". Option Strict Off lets the text compare and divide as numbers.
    ''' </summary>
    Private Sub txtGdsZj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGdsZj.LostFocus, TextGoodsAmount.LostFocus
        If IsNumeric(txtGdsZj.Text) AndAlso IsNumeric(TextGoodsAmount.Text) AndAlso txtGdsZj.Text <> 0 AndAlso TextGoodsAmount.Text <> 0 Then
            Dim goodsUnitPrice As Double = txtGdsZj.Text / TextGoodsAmount.Text

            txtGdsDj.Text = CStr(goodsUnitPrice)
        Else
            txtGdsDj.Text = "0"
        End If

        ' The price was set in code, so the edit is ended to store it in the row.
        EndCurrentEditB(IndentIdtPubBmb)
    End Sub

    ''' <summary>
    ''' Before a write, each non-deleted detail row takes the header's selfNumber; deleted rows are
    ''' skipped because their fields cannot be read. When savIng is set, added rows get Sys_RecordNo
    ''' = TableMaxRecord result + 1 + row index, counting every row. For example, with 120 and rows
    ''' at index 0 (unchanged), 1 and 2 (added), they get 122 and 123.
    ''' </summary>
    Private Sub CompleteFieldItem(ByVal savIng As Boolean)
        Dim i As Integer
        Dim tblPub As DataTable = IndentIdtDS.Tables("Idt_SaleIndent")
        Dim tblPaper As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl")
        Dim tblYq As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YqDtl")
        Dim tblYh As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YhDtl")
        Dim tblOther As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_OtherDtl")

        If tblPub.Rows.Count = 0 Then Exit Sub

        Dim amount As Long
        Dim yqTotalAmount As Long
        Dim yhTotalAmount As Long
        Dim otherTotalAmount As Long

        If tblPaper.Rows.Count <> 0 Then
            If savIng = True Then amount = TableMaxRecord("Idt_SaleIndent_PaperDtl", "Sys_RecordNo")

            For i = 0 To tblPaper.Rows.Count - 1
                If tblPaper.Rows(i).RowState <> DataRowState.Deleted Then
                    If savIng And tblPaper.Rows(i).RowState = DataRowState.Added Then
                        tblPaper.Rows(i)("Sys_RecordNo") = amount + 1 + i
                    End If
                    tblPaper.Rows(i)("selfNumber") = tblPub.Rows(0)("selfNumber")
                End If
            Next
        End If


        If tblYq.Rows.Count <> 0 Then
            If savIng = True Then yqTotalAmount = TableMaxRecord("Idt_SaleIndent_YqDtl", "Sys_RecordNo")

            For i = 0 To tblYq.Rows.Count - 1
                If tblYq.Rows(i).RowState <> DataRowState.Deleted Then
                    If savIng And tblYq.Rows(i).RowState = DataRowState.Added Then
                        tblYq.Rows(i)("Sys_RecordNo") = yqTotalAmount + 1 + i
                    End If
                    tblYq.Rows(i)("selfNumber") = tblPub.Rows(0)("selfNumber")
                End If
            Next
        End If

        If tblYh.Rows.Count <> 0 Then
            If savIng = True Then yhTotalAmount = TableMaxRecord("Idt_SaleIndent_YhDtl", "Sys_RecordNo")

            For i = 0 To tblYh.Rows.Count - 1
                If tblYh.Rows(i).RowState <> DataRowState.Deleted Then
                    If savIng And tblYh.Rows(i).RowState = DataRowState.Added Then
                        tblYh.Rows(i)("Sys_RecordNo") = yhTotalAmount + 1 + i
                    End If
                    tblYh.Rows(i)("selfNumber") = tblPub.Rows(0)("selfNumber")
                End If
            Next
        End If

        If tblOther.Rows.Count <> 0 Then
            If savIng = True Then otherTotalAmount = TableMaxRecord("Idt_SaleIndent_OtherDtl", "Sys_RecordNo")

            For i = 0 To tblOther.Rows.Count - 1
                If tblOther.Rows(i).RowState <> DataRowState.Deleted Then
                    If savIng And tblOther.Rows(i).RowState = DataRowState.Added Then
                        tblOther.Rows(i)("Sys_RecordNo") = otherTotalAmount + 1 + i
                    End If
                    tblOther.Rows(i)("selfNumber") = tblPub.Rows(0)("selfNumber")
                End If
            Next
        End If

        ' Ends the pending edits so the values reach the rows before UpdAddedTable sends them.
        EndCurrentEditB(IndentIdtPubBmb)
        IndentIdtPaperBmb.EndCurrentEdit()
        IndentIdtYqBmb.EndCurrentEdit()
        IndentIdtYhBmb.EndCurrentEdit()
        IndentIdtOtherBmb.EndCurrentEdit()
    End Sub

    ''' <summary>
    ''' Releases the connection the adapters shared.
    ''' </summary>
    Private Sub frmTypeINHt_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        usedIdtCN.Close()
    End Sub
End Class
