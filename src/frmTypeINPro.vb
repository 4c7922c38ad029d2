' Edits one production work order: a main row plus paper, Yq, Yh and other-cost detail tables, all
' held in one DataSet and filled through five SqlDataAdapters on a shared connection. Load reads
' the grid structure tables and the combo lists. It then either fills empty tables for a new
' order, which is followed by importing an existing order's rows, or fills the tables for
' modifySelfNumber. Header controls are then bound to the main table and the three detail grids to
' DataViews. CompleteFieldItem derives paper quantities, prices and sums as values change. Save
' validates, runs it in saving mode to number new rows and write a balancing row, then
' UpdAddedTable writes all five tables in one transaction.
Option Strict On
Imports System.Data.SqlClient
Public Class frmTypeINPro
    Public isNewAdd As Boolean = True '假如为真，则表明是新增单据，假如为假则是修改单据。
    Public tableIdtName As String '选择作业表里面需要处理的项目，从'-'号开始到最后。
    Public modifySelfNumber As String '传递被修改单据的单据序列号
    Public onlyLook As Boolean = False '假如 XXX 表明仅仅用于审核
    Public lookSPermit As Boolean = False
    Private allTmpRowNumber As Int32 = 0 ' 增加行时的临时的记录号。
    ''' <summary>
    ''' One print helper instance, shared by printing, preview and page setup.
    ''' </summary>
    Private idtPrnClass As New PrnProduceForm
    '-------------------------------------
    Private allowAddDtlStatus As Boolean = False
    ''' <summary>
    ''' Shared connection for all five adapters. It is opened on demand before fills and saves, and
    ''' closed at the end of each save and when the form closes, so each later call reopens it.
    ''' </summary>
    Private usedIdtCN As New SqlConnection(PubConnString)
    ''' <summary>
    ''' Holds the tables Idt_SaleIndent, Idt_SaleIndent_PaperDtl, _YqDtl, _YhDtl and _OtherDtl,
    ''' named by the Fill calls. Clear removes rows but keeps these table objects, so bindings made
    ''' once at load keep working after an import refills them.
    ''' </summary>
    Private IndentIdtDS As New DataSet
    ''' <summary>
    ''' Each adapter keeps the SelectCommand assigned by the last fill. UpdAddedTable builds the
    ''' update, insert and delete commands from that select, so a table must be filled before it can
    ''' be saved.
    ''' </summary>
    Private IndentIdtPubDA As New SqlDataAdapter
    Private IndentIdtPaperDA As New SqlDataAdapter
    Private IndentIdtYhDA As New SqlDataAdapter
    Private IndentIdtYqDA As New SqlDataAdapter
    Private IndentIdtOtherDA As New SqlDataAdapter
    ''' <summary>
    ''' Binding managers for the five tables, taken in FillAndBandTable. CompleteFieldItem and the
    ''' add, delete and pick handlers call EndCurrentEdit on them so pending edits reach the
    ''' DataRows before rows are read or written.
    ''' </summary>
    Private IndentIdtPubBmb As BindingManagerBase
    Private IndentIdtPaperBmb As BindingManagerBase
    Private IndentIdtYhBmb As BindingManagerBase
    Private IndentIdtYqBmb As BindingManagerBase
    Private IndentIdtOtherBmb As BindingManagerBase
    '--------------------------------
    Private WithEvents paperDgv As DataGridView
    Private WithEvents yqDgv As DataGridView
    Private WithEvents yhDgv As DataGridView
    Private errHaved As Boolean = False '检查数据时是否发生错误，发生错误时不保存，并将光标停留在错误处。
    '-------------------------------------
    Private ListStructPaperDtlDt As DataTable '保存纸张结构的数据集
    Private ListStructYqDtlDt As DataTable '保存拼晒版结构的数据集。
    Private ListStructYhDtlDt As DataTable '保存印后结构的数据集。

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the print-copy check list and two parallel machine lists over a short-lived connection
    ''' of its own. comYsJitai and comYsJizc get one item per row in the same order; a null machine
    ''' name adds a blank name paired with 0. An index found in one list is therefore valid in the
    ''' other, which the web-paper branch of CompleteFieldItem relies on.
    ''' </summary>
    Private Sub FillComboxPro()
        '读取结果，并赋值给窗体
        Dim Sql As String
        Dim Comm As SqlCommand
        Dim Dr As SqlDataReader
        '--
        Dim ComnConn As New SqlConnection(PubConnString)
        ComnConn.Open()
        '工单联-------------------------------------------------------------------------
        ComGdLian.Items.Clear()
        '--
        Sql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='工单打印联' ORDER BY EnumId"
        Comm = New SqlCommand(Sql, ComnConn)
        Dr = Comm.ExecuteReader(CommandBehavior.SingleResult)
        While Dr.Read
            If Dr.IsDBNull(0) Then
                ComGdLian.Items.Add(" ")
            Else
                ComGdLian.Items.Add(Dr.GetValue(0))
            End If
        End While
        Dr.Close()
        '默认全部选择******************
        Dim i As Int32
        ' Every print copy starts checked, so laser printing prints all copies unless the user
        ' unticks some.
        For i = 0 To ComGdLian.Items.Count - 1
            ComGdLian.SetItemChecked(i, True)
        Next

        '印刷机台-----------------------------------------------------------------------
        comYsJitai.Items.Clear()
        comYsJizc.Items.Clear()
        '--
        Sql = "SELECT DISTINCT MachineName,MachineHeight FROM Arc_MachineTop WHERE MachineTopID='印刷设备' ORDER BY MachineName"
        Comm = New SqlCommand(Sql, ComnConn)
        Dr = Comm.ExecuteReader(CommandBehavior.SingleResult)
        While Dr.Read
            If Dr.IsDBNull(0) Then
                comYsJitai.Items.Add(" ")
                comYsJizc.Items.Add("0")
            Else
                comYsJitai.Items.Add(Dr.GetValue(0))
                comYsJizc.Items.Add(Dr.GetValue(1))
            End If
        End While
        Dr.Close()
        '--关闭连接
        ComnConn.Close()
    End Sub
    ''' <summary>
    ''' Order matters here. The structure tables must exist before FillAndBandTable hands them to
    ''' the grids. The machine lists must be filled before any recalculation. The tables must be
    ''' filled before BindingPubControls binds to their columns.
    ''' </summary>
    Private Sub frmTypeIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only a form wider than 1130 gets the fixed-width, centred panel: a 1330-wide form puts
        ' PalBox.Left at 100. A narrower form keeps the designer layout.
        If Me.Width > 1130 Then
            PalBox.Width = 1130
            PalBox.Left = CInt((Me.Width - 1130) / 2)
            CbxDataGridView1.Width = 1054
            CbxDataGridView2.Width = 482
            CbxDataGridView3.Width = 528
            CbxDataGridView3.Left = 572
            txtMemo1.Width = 476
            txtYsMemo.Width = 476
            Label13.Left = 542
            btnCptYh.Left = 538
            btnAddYh.Left = 538
            btnDelYh.Left = 538
            PicZhuDi.Left = -20000
            PicZhuDi2.Left = 0
        End If
        '--
        ListStructPaperDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_PaperDtl ORDER BY FieldID")
        ListStructYqDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YqDtl ORDER BY FieldID")
        ListStructYhDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YhDtl ORDER BY FieldID")
        FillComboxPro()
        LblIndentName.Text = pDanweiName & "生产施工单"
        ' Centres the title in the panel: a 300-wide label in a 1130-wide panel goes to Left 415.
        LblIndentName.Left = CInt((PalBox.Width - LblIndentName.Width) / 2)
        If isNewAdd = True Then '表明是新增加的单据(用作新增)
            Me.Text = LblIndentName.Text & "——录入"
            FillAddedTableSchema() '仅仅为了使DATAGRID具有行结构可编辑
            chkAutoZs.Checked = True '用作新增加的单据
        Else 'UPDATE FUNCTION
            Me.Text = LblIndentName.Text & "——查看/修改"
            FillModifyTable() '根据传递的SELFNUMBER字段自动查寻相关的相关记录，并绑定数据集。
            ' A loaded record is editable at once, unlike a new order, which waits for an import.
            allowAddDtlStatus = True
            ToolBar1.Buttons(0).Enabled = False
            ' View-only mode undoes that. Editing is closed, toolbar buttons 0, 1 and 4 are
            ' disabled, and the panels, grids and print memo become read-only.
            If onlyLook = True Then 'only look
                allowAddDtlStatus = False
                ToolBar1.Buttons(0).Enabled = False
                ToolBar1.Buttons(1).Enabled = False
                ToolBar1.Buttons(4).Enabled = False
                PalTop.Enabled = False
                PalBottom.Enabled = False
                CbxDataGridView1.allowEdit = False
                CbxDataGridView2.allowEdit = False
                CbxDataGridView3.allowEdit = False
                CbxDataGridView1.UserDGView.ReadOnly = True
                CbxDataGridView2.UserDGView.ReadOnly = True
                CbxDataGridView3.UserDGView.ReadOnly = True
                txtYsMemo.ReadOnly = True
            End If
            chkAutoZs.Checked = False
        End If
        '-------------------------------------------------
        BindingPubControls()
        '--------------------------------
        ToolBar1.Buttons(5).DropDownMenu = ContextMenu1
        PalBox.Visible = True
        txtMemo1.ReadOnly = True

        '---绑定子窗体的datagrid--------
        paperDgv = CbxDataGridView1.UserDGView
        yqDgv = CbxDataGridView2.UserDGView
        yhDgv = CbxDataGridView3.UserDGView
        Panel1.Visible = True
        ' This raises SelectedIndexChanged and styles the grids. It must come after
        ' FillAndBandTable has bound them and Panel1 has shown them: Mono's grids bind again,
        ' and lose their styles, when they are first shown.
        comDisLx.SelectedIndex = 1 ' 默认工单模式
        '----------------------------------------------------------------------------
        If isNewAdd = True Then
            ' A new order opens the import dialog at once. If it is cancelled, editing stays
            ' closed until Import is used from the toolbar.
            importDD()
        End If
        Dim tm As New ToolTip()
        tm.SetToolTip(CbxDataGridView1, "双击添加纸张。")
    End Sub
    ''' <summary>
    ''' Binds header controls to columns of the table named tableIdtName, so they follow that
    ''' table's current row. tableIdtName must name the table filled as Idt_SaleIndent: importDD and
    ''' CompleteFieldItem read that table by its literal name, while the bindings and the save use
    ''' tableIdtName. This must run only once, after the fill, because binding the same property
    ''' twice throws.
    ''' </summary>
    Private Sub BindingPubControls()
        '选择时，判断是否为空的标记。
        txtSelfNumber.Tag = 1
        TextSalesPerson.Tag = 1
        TextClientName.Tag = 1
        TextGoodsName.Tag = 1
        '--
        TextWritePerson.ReadOnly = True
        TextDDPerson.ReadOnly = True
        DTPBillDate.Format = DateTimePickerFormat.Custom
        DTPBillDate.CustomFormat = "yyyy-MM-dd HH:mm"
        '------------------------------------------更新时绑定指定控件--------------------------------------------------------
        txtSelfNumber.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".SelfNumber")
        TextClientName.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".ClientName")
        TextLxr.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".ClientLxr")
        TextLxdh.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".ClientPhone")
        TextGoodsName.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsName")
        TextSalesPerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".SalesPerson")
        TextGoodsAmount.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsAmount")
        txtGoodsSize.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsCountry")
        txtGoodsComDate.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsComDate")
        TextTrans.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsTransMethod")
        TextPak.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsPakMethod")
        txtGoodsSysID.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsSysID")
        txtGoodsHetongId.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsHetongId")
        LblMetering.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMetering")
        TextWritePerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".WriteGDPerson")
        TextDDPerson.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".WritePerson")
        ' The date binds to Value: Mono's DateTimePicker cannot take the row's date as Text, and
        ' that failure would stop the controls bound after it from showing the row.
        DTPBillDate.DataBindings.Add("Value", IndentIdtDS, tableIdtName & ".BillDate")
        TextGoodsYaoqiu.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsYaoqiu")
        txtMemo1.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMemo1")
        txtYsMemo.DataBindings.Add("Text", IndentIdtDS, tableIdtName & ".GoodsMemoYs")
        ' These bind Checked, so the two columns must hold boolean values for the check boxes to
        ' show them.
        chkIdtIsJiaJi.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtIsJiaJi")
        chkIdtIsJIaYin.DataBindings.Add("Checked", IndentIdtDS, tableIdtName & ".IdtIsJIaYin")
    End Sub
    ''' <summary>
    ''' Lets the user pick an existing order and loads all five tables for its SelfNumber. It does
    ''' nothing while editing is already open, so an import never replaces a record being edited.
    ''' Rows loaded by Fill are Unchanged, so a later save updates these same records. Only rows
    ''' added afterwards are inserted.
    ''' </summary>
    Private Sub importDD()
        If allowAddDtlStatus = True Then Exit Sub
        Dim fmDD As New frmImSidtForGd
        Dim res As DialogResult
        res = fmDD.ShowDialog()
        If res = DialogResult.OK And fmDD.selfNumber <> "" Then
            IndentIdtDS.Clear()
            Dim strSql As String
            ' Single quotes are doubled so the number stays one SQL string literal: A'1 becomes
            ' 'A''1'.
            strSql = "WHERE SelfNumber='" & Replace(fmDD.selfNumber, "'", "''") & "'"
            FillsaleData(strSql)
            allowAddDtlStatus = True
            '--------------------------------
            PalTop.Enabled = True
            PalBottom.Enabled = True
            CbxDataGridView1.allowEdit = True
            CbxDataGridView2.allowEdit = True
            CbxDataGridView3.allowEdit = True
            CbxDataGridView1.UserDGView.ReadOnly = False
            CbxDataGridView2.UserDGView.ReadOnly = False
            CbxDataGridView3.UserDGView.ReadOnly = False
            txtYsMemo.ReadOnly = False '不用这语句编辑时文字将不能够变化。
            '-------------------------生成'单据主表'--------------------------------------------
            Dim SelfNdt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent")
            ' Rows(0) is the picked order's main row. Writing the current user marks it Modified,
            ' so it is written back on save; RefreshBindingsB is then given the main manager so
            ' the controls can show the new value.
            SelfNdt.Rows(0)("WriteGDPerson") = CurrentUserName
            RefreshBindingsB(IndentIdtPubBmb)
            ' When cliInfoAutoTogd is set, the contact person and phone are taken from the client
            ' records by client name.
            If cliInfoAutoTogd = True Then
                GetCltNameRel()
            End If
        End If
        ' Runs whether or not an order was picked, ending any pending edit on the main row.
        EndCurrentEditB(IndentIdtPubBmb)
    End Sub
    ''' <summary>
    ''' Refills all five tables from the given WHERE clause through the same adapters. It replaces
    ''' each adapter's SelectCommand, so a later save is built from this query. Unlike
    ''' FillAndBandTable it touches no bindings or grid sources; those stay on the existing tables
    ''' and show the new rows.
    ''' </summary>
    Private Sub FillsaleData(ByVal addSqlstr As String)
        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If
        IndentIdtDS.Clear()
        '--
        Dim SQLstr As String = "SELECT * FROM Idt_SaleIndent " & addSqlstr
        IndentIdtPubDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtPubDA.Fill(IndentIdtDS, "Idt_SaleIndent")
        '--
        SQLstr = "SELECT * FROM Idt_SaleIndent_PaperDtl " & addSqlstr
        IndentIdtPaperDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtPaperDA.Fill(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
        '--
        SQLstr = "SELECT * FROM Idt_SaleIndent_YqDtl " & addSqlstr
        IndentIdtYqDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtYqDA.Fill(IndentIdtDS, "Idt_SaleIndent_YqDtl")
        '--
        SQLstr = "SELECT * FROM Idt_SaleIndent_YhDtl " & addSqlstr
        IndentIdtYhDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtYhDA.Fill(IndentIdtDS, "Idt_SaleIndent_YhDtl")
        '--OtherFeed  其他费用
        SQLstr = "SELECT * FROM Idt_SaleIndent_OtherDtl " & addSqlstr
        IndentIdtOtherDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtOtherDA.Fill(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
    End Sub
#Region "填充几个子窗体"
    ''' <summary>
    ''' Uses a WHERE clause meant to match no order, so the tables get their columns from the select
    ''' but no rows.
    ''' </summary>
    Private Sub FillAddedTableSchema()
        '用作单据的结构化展现
        Dim addSqlstr As String = "WHERE SelfNumber='------'"
        FillAndBandTable(addSqlstr)
    End Sub
    Private Sub FillModifyTable()
        '用作被修改单据的数据填充
        Dim addSqlstr As String = "WHERE SelfNumber='" & Replace(modifySelfNumber, "'", "''") & "'"
        FillAndBandTable(addSqlstr)
    End Sub
    ''' <summary>
    ''' Fills each table and takes its binding manager. For the three grid tables it wraps the table
    ''' in a DataView that allows edits and deletes but not new rows, so rows are added only through
    ''' the add buttons. Each grid gets its structure table before its DataSource. Called once, from
    ''' Load; a second call would add the comYsJitai binding again.
    ''' </summary>
    Private Sub FillAndBandTable(ByVal addSqlstr As String)
        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If
        '主表---------------------------------------
        Dim SQLstr As String = "SELECT * FROM Idt_SaleIndent " & addSqlstr
        IndentIdtPubDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtPubDA.Fill(IndentIdtDS, "Idt_SaleIndent")
        ' The main table's manager is taken by tableIdtName, which must match the table just
        ' filled.
        IndentIdtPubBmb = Me.BindingContext(IndentIdtDS, tableIdtName)
        '绑定印刷纸类型-------------------
        SQLstr = "SELECT * FROM Idt_SaleIndent_PaperDtl " & addSqlstr
        IndentIdtPaperDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtPaperDA.Fill(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
        IndentIdtPaperBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
        '以下几行用于设置DATAGRIDVIEW不能增加空白行
        Dim ClientlDv As DataView
        ClientlDv = New DataView(IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl"))
        ClientlDv.AllowDelete = True
        ClientlDv.AllowNew = False
        ClientlDv.AllowEdit = True
        '设置内部DATAGRIDVIEW的DATASOURCE
        Me.CbxDataGridView1.structDt = ListStructPaperDtlDt
        Me.CbxDataGridView1.UserDGView.DataSource = ClientlDv
        '绑定印刷机台----------------------
        comYsJitai.DataBindings.Add("Text", ClientlDv, "UnitJiTai")
        '绑定拼晒版--------------------------------
        SQLstr = "SELECT * FROM Idt_SaleIndent_YqDtl " & addSqlstr
        IndentIdtYqDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtYqDA.Fill(IndentIdtDS, "Idt_SaleIndent_YqDtl")
        IndentIdtYqBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YqDtl")
        Dim PClientDv As DataView
        PClientDv = New DataView(IndentIdtDS.Tables("Idt_SaleIndent_YqDtl"))
        PClientDv.AllowDelete = True
        PClientDv.AllowNew = False
        PClientDv.AllowEdit = True
        '设置内部DATAGRIDVIEW的DATASOURCE
        Me.CbxDataGridView2.structDt = ListStructYqDtlDt
        Me.CbxDataGridView2.UserDGView.DataSource = PClientDv
        '绑定印后----------------------------------------
        SQLstr = "SELECT * FROM Idt_SaleIndent_YhDtl " & addSqlstr
        IndentIdtYhDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtYhDA.Fill(IndentIdtDS, "Idt_SaleIndent_YhDtl")
        IndentIdtYhBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_YhDtl")
        Dim CptClientDv As DataView
        CptClientDv = New DataView(IndentIdtDS.Tables("Idt_SaleIndent_YhDtl"))
        CptClientDv.AllowDelete = True
        CptClientDv.AllowNew = False
        CptClientDv.AllowEdit = True
        '设置内部DATAGRIDVIEW的DATASOURCE
        Me.CbxDataGridView3.structDt = ListStructYhDtlDt
        Me.CbxDataGridView3.UserDGView.DataSource = CptClientDv
        '--OtherFeed  其他费用
        SQLstr = "SELECT * FROM Idt_SaleIndent_OtherDtl " & addSqlstr
        IndentIdtOtherDA.SelectCommand = New SqlCommand(SQLstr, usedIdtCN)
        IndentIdtOtherDA.Fill(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
        IndentIdtOtherBmb = Me.BindingContext(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
    End Sub
#End Region
    ''' <summary>
    ''' Dispatches on the clicked button's Tag. Import and the editing actions check
    ''' allowAddDtlStatus first, so each runs only in its matching state. Every Exit Select lands
    ''' after End Select, so the cursor is always reset.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim i, j As Int32
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus off the control being edited lets its bound value be written before the
        ' action reads it. Mono keeps a grid's cell edit open when the focus moves, so the grids
        ' leave their current cells as well (a window closed while a grid still edits leaves the
        ' window that opened it disabled under Mono).
        txtSelfNumber.Focus()
        CbxDataGridView1.UserDGView.CurrentCell = Nothing
        CbxDataGridView2.UserDGView.CurrentCell = Nothing
        CbxDataGridView3.UserDGView.CurrentCell = Nothing
        Dim SelectStr As String
        SelectStr = MayBeNullToString(e.Button.Tag)
        Select Case SelectStr
            Case "Import"
                If allowAddDtlStatus = True Then
                    Exit Select
                End If
                importDD()
            Case "Dis"
                If allowAddDtlStatus = False Then
                    Exit Select
                End If
                ' Discards every change in all five tables since the last load or save, then
                ' closes editing. The panels stay enabled, but the add, delete, pick and
                ' recalculation handlers now do nothing.
                IndentIdtDS.RejectChanges()
                allowAddDtlStatus = False
            Case "Ref"
                If allowAddDtlStatus = False Then
                    Exit Select
                End If
                ' Recalculates without saving: no record numbers, no balance row, and a missing
                ' press gives a message instead of an exception.
                CompleteFieldItem(False)
            Case "Save"
                If allowAddDtlStatus = False Then
                    Exit Select
                End If
                '-----------------------------------------------------------
                Dim toolBarCtl As Control
                ' Stops at the first required control that is blank after trimming, focuses it and
                ' abandons the save. CInt of a control with no Tag gives 0, so untagged controls
                ' are skipped.
                For Each toolBarCtl In PalTop.Controls
                    If CInt(toolBarCtl.Tag) = 1 Then
                        If Trim(toolBarCtl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            toolBarCtl.Focus()
                            Exit Select
                        End If
                    End If
                Next
                For Each toolBarCtl In PalBottom.Controls
                    If CInt(toolBarCtl.Tag) = 1 Then
                        If Trim(toolBarCtl.Text) = "" Then
                            MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                            toolBarCtl.Focus()
                            Exit Select
                        End If
                    End If
                Next

                Dim PaperWordNameDt As DataTable
                PaperWordNameDt = IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl")
                ' Deleted rows are skipped because reading their fields throws. A null or empty
                ' UnitPaperName in any other row blocks the save.
                For i = 0 To PaperWordNameDt.Rows.Count - 1
                    If Not PaperWordNameDt.Rows(i).RowState = DataRowState.Deleted Then
                        If PaperWordNameDt.Rows(i).Item("UnitPaperName").GetType().ToString() = "System.DBNull" OrElse CStr(PaperWordNameDt.Rows(i)("UnitPaperName")) = "" Then
                            MsgBox("明细项目中纸名不能为空！", MsgBoxStyle.Exclamation, "提示")
                            Exit Select
                        End If
                    End If
                Next
                '------------------------
                i = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If i = 1 Then
                    Try
                        ' In saving mode it numbers new rows, links them to the order and writes
                        ' the balance. An exception, such as a 普通卷筒纸 row whose press is not in the
                        ' list, ends the save before anything reaches the database.
                        CompleteFieldItem(True)
                    Catch Ex As Exception
                        MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "提示")
                        Exit Select
                    End Try
                    ' 1 means all five tables were committed. On 0 the error has already been
                    ' shown and editing stays open, so the user can correct the data and save
                    ' again.
                    j = UpdAddedTable()
                    If j = 1 Then
                        MsgBox("保存完毕！", MsgBoxStyle.Exclamation, "提示")
                        ' A successful save locks every editor. Only Import can open editing
                        ' again, and it loads a record afresh.
                        allowAddDtlStatus = False '禁止编辑
                        CbxDataGridView1.allowEdit = False
                        CbxDataGridView2.allowEdit = False
                        CbxDataGridView3.allowEdit = False
                        CbxDataGridView1.UserDGView.ReadOnly = True
                        CbxDataGridView2.UserDGView.ReadOnly = True
                        CbxDataGridView3.UserDGView.ReadOnly = True
                        txtYsMemo.ReadOnly = True
                        txtMemo1.ReadOnly = True
                        PalBottom.Enabled = False
                        PalTop.Enabled = False
                    End If
                End If
            Case "Fuzhu"
                ' Needs permission P17 for the current user. This case does not depend on the
                ' editing state.
                Dim havePw As Boolean = havePermit("P17", CurrentUserName)
                If havePw = False Then MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示") : Exit Select
                Me.Cursor = Cursors.WaitCursor
                Dim fmAask As New frmOtherSet
                fmAask.ShowDialog()
                Me.Cursor = Cursors.Default
            Case "Exit"
                ' Asks before closing only while editing is open, the only state in which unsaved
                ' changes can exist.
                If allowAddDtlStatus = True Then
                    i = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If i = 1 Then
                        Me.Close()
                    Else
                        Exit Select
                    End If
                Else
                    Me.Close()
                End If
        End Select
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes the five tables in one transaction and returns 1 on success, 0 on failure. Commands
    ''' are generated from each adapter's SelectCommand and all get the same transaction. The main
    ''' table is written before the detail tables, and the connection is closed in every case.
    ''' </summary>
    Private Function UpdAddedTable() As Int32
        If usedIdtCN.State = ConnectionState.Closed Then
            usedIdtCN.Open()
        End If
        Dim sucUpdated As Int32 = 0
        Dim CitySqlCmdB As SqlCommandBuilder
        CitySqlCmdB = New SqlCommandBuilder(IndentIdtPubDA)
        IndentIdtPubDA.UpdateCommand = CitySqlCmdB.GetUpdateCommand
        IndentIdtPubDA.DeleteCommand = CitySqlCmdB.GetDeleteCommand
        IndentIdtPubDA.InsertCommand = CitySqlCmdB.GetInsertCommand
        '--印刷纸
        CitySqlCmdB = New SqlCommandBuilder(IndentIdtPaperDA)
        IndentIdtPaperDA.UpdateCommand = CitySqlCmdB.GetUpdateCommand
        IndentIdtPaperDA.DeleteCommand = CitySqlCmdB.GetDeleteCommand
        IndentIdtPaperDA.InsertCommand = CitySqlCmdB.GetInsertCommand
        '--印后
        CitySqlCmdB = New SqlCommandBuilder(IndentIdtYhDA)
        IndentIdtYhDA.UpdateCommand = CitySqlCmdB.GetUpdateCommand
        IndentIdtYhDA.DeleteCommand = CitySqlCmdB.GetDeleteCommand
        IndentIdtYhDA.InsertCommand = CitySqlCmdB.GetInsertCommand
        '--拼晒版
        CitySqlCmdB = New SqlCommandBuilder(IndentIdtYqDA)
        IndentIdtYqDA.UpdateCommand = CitySqlCmdB.GetUpdateCommand
        IndentIdtYqDA.DeleteCommand = CitySqlCmdB.GetDeleteCommand
        IndentIdtYqDA.InsertCommand = CitySqlCmdB.GetInsertCommand
        '-其他费用
        CitySqlCmdB = New SqlCommandBuilder(IndentIdtOtherDA)
        IndentIdtOtherDA.UpdateCommand = CitySqlCmdB.GetUpdateCommand
        IndentIdtOtherDA.DeleteCommand = CitySqlCmdB.GetDeleteCommand
        IndentIdtOtherDA.InsertCommand = CitySqlCmdB.GetInsertCommand

        '----start transaction------------------
        Dim sqlTran As SqlTransaction = usedIdtCN.BeginTransaction()
        IndentIdtPubDA.UpdateCommand.Transaction = sqlTran
        IndentIdtPubDA.DeleteCommand.Transaction = sqlTran
        IndentIdtPubDA.InsertCommand.Transaction = sqlTran
        '--印刷纸
        IndentIdtPaperDA.UpdateCommand.Transaction = sqlTran
        IndentIdtPaperDA.DeleteCommand.Transaction = sqlTran
        IndentIdtPaperDA.InsertCommand.Transaction = sqlTran
        '--印后
        IndentIdtYhDA.UpdateCommand.Transaction = sqlTran
        IndentIdtYhDA.DeleteCommand.Transaction = sqlTran
        IndentIdtYhDA.InsertCommand.Transaction = sqlTran
        '--拼晒版
        IndentIdtYqDA.UpdateCommand.Transaction = sqlTran
        IndentIdtYqDA.DeleteCommand.Transaction = sqlTran
        IndentIdtYqDA.InsertCommand.Transaction = sqlTran
        '-其他费用
        IndentIdtOtherDA.UpdateCommand.Transaction = sqlTran
        IndentIdtOtherDA.DeleteCommand.Transaction = sqlTran
        IndentIdtOtherDA.InsertCommand.Transaction = sqlTran
        Try
            ' With AcceptChangesDuringUpdate off, rows keep their Added, Modified and Deleted
            ' states until the commit. If a later table fails and everything is rolled back, the
            ' DataSet can be saved again exactly as it was.
            IndentIdtPubDA.AcceptChangesDuringUpdate = False
            IndentIdtPaperDA.AcceptChangesDuringUpdate = False
            IndentIdtYhDA.AcceptChangesDuringUpdate = False
            IndentIdtYqDA.AcceptChangesDuringUpdate = False
            IndentIdtOtherDA.AcceptChangesDuringUpdate = False
            IndentIdtPubDA.Update(IndentIdtDS, tableIdtName)
            IndentIdtPaperDA.Update(IndentIdtDS, "Idt_SaleIndent_PaperDtl")
            IndentIdtYhDA.Update(IndentIdtDS, "Idt_SaleIndent_YhDtl")
            IndentIdtYqDA.Update(IndentIdtDS, "Idt_SaleIndent_YqDtl")
            IndentIdtOtherDA.Update(IndentIdtDS, "Idt_SaleIndent_OtherDtl")
            sqlTran.Commit()
            ' Rows are marked unchanged only after the commit, so the next save sends only newer
            ' edits.
            IndentIdtDS.AcceptChanges()
            sucUpdated = 1
            errHaved = False '恢复 errHaved 为 假
        Catch Ex As Exception
            sqlTran.Rollback()
            MsgBox(Ex.Message & "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
            errHaved = True
        Finally
            usedIdtCN.Close()
        End Try
        Return sucUpdated
    End Function
#Region "自动填充字段"
    ''' <summary>
    ''' Looks up the contact person and phone for the client name in the text box, passing the name
    ''' as a parameter. Only the first matching row is read. A null column leaves the current text
    ''' as it is, and no match changes nothing.
    ''' </summary>
    Private Sub GetCltNameRel()
        Dim Comm As SqlCommand
        Dim Dreader As SqlDataReader
        Dim Sql As String
        Sql = "SELECT ClientLxr,ClientPhone FROM Arc_Client_Sale WHERE ClientName=@ClientName"

        Dim ComnConn As New SqlConnection(PubConnString)
        ComnConn.Open()
        Comm = New SqlCommand(Sql, ComnConn)
        Comm.Parameters.AddWithValue("@ClientName", TextClientName.Text)
        Dreader = Comm.ExecuteReader(CommandBehavior.SingleRow)
        If Dreader.HasRows Then
            Dreader.Read()
            If Not Dreader.IsDBNull(0) Then
                TextLxr.Text = Dreader.GetString(0)
            End If
            If Not Dreader.IsDBNull(1) Then
                TextLxdh.Text = Dreader.GetString(1)
            End If
        End If
        Dreader.Close()
        ComnConn.Close()
    End Sub
    '----------------------
    Private Sub cbxDgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles paperDgv.CellValueChanged, yhDgv.CellValueChanged, yqDgv.CellValueChanged
        Dim getDgv As DataGridView = CType(sender, DataGridView)
        Dim cellValType As String
        If getDgv.CurrentRow Is Nothing Then Exit Sub
        If allowAddDtlStatus = False Then Exit Sub
        cellValType = getDgv.CurrentCell.ValueType.ToString()
        '只有数量或金额发生改变时才调用 计算过程
        If cellValType = "System.Double" Or cellValType = "System.Int32" Then
            If Not IsDBNull(getDgv.CurrentCell.Value) Then
                CompleteFieldItem(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Derives every computed column and then the totals. With savIng False it only refreshes
    ''' values. With True it also gives new rows real Sys_RecordNo values, may throw, and writes the
    ''' balance row and the main row's totals. With no main row it stops after ending the edits.
    ''' </summary>
    Private Sub CompleteFieldItem(ByVal savIng As Boolean)
        Dim rowNbr As Int32
        Dim SelfNDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent") '单据主表
        Dim PaperDtlDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl")
        Dim YqDtlDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YqDtl")
        Dim YhDtlDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YhDtl")
        Dim OtherDtlDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_OtherDtl")
        Dim sumPaper, sumYq, sumYh, sumOth As Double

        ' Pending edits in bound controls and grids are ended first, so the calculation reads the
        ' values shown on screen.
        EndCurrentEditB(IndentIdtPubBmb)
        IndentIdtPaperBmb.EndCurrentEdit()
        IndentIdtYqBmb.EndCurrentEdit()
        IndentIdtYhBmb.EndCurrentEdit()
        IndentIdtOtherBmb.EndCurrentEdit()
        If SelfNDt.Rows.Count = 0 Then Exit Sub

        ' Every recalculation, saving or not, sets IdtKdEnd on the main row to True.
        SelfNDt.Rows(0)("IdtKdEnd") = True

        If PaperDtlDt.Rows.Count <> 0 Then '循环计算明细数据集
            Dim tmpGetAmoNumb As Int64
            Dim tmpPaperNumb As Double
            Dim tmpPrice As Double
            Dim webPrice As Double
            Dim jiTaiHeight As String
            Dim tmpResult As Double '临时计算中间结果
            tmpPrice = 0
            If savIng = True Then
                ' The value returned by TableMaxRecord is the base for numbering this table's
                ' added rows.
                tmpGetAmoNumb = TableMaxRecord("Idt_SaleIndent_PaperDtl", "Sys_RecordNo")
                If tmpGetAmoNumb > 2000 Then
                    Environment.Exit(0)
                End If
            End If
            For rowNbr = 0 To PaperDtlDt.Rows.Count - 1
                If PaperDtlDt.Rows(rowNbr).RowState <> DataRowState.Deleted Then
                    If savIng = True And PaperDtlDt.Rows(rowNbr).RowState = DataRowState.Added Then
                        ' Each added row gets base plus one plus its row index. The numbers are
                        ' unique within the table even with gaps: base 120 with added rows at
                        ' indexes 3 and 4 gives 124 and 125.
                        PaperDtlDt.Rows(rowNbr)("Sys_RecordNo") = tmpGetAmoNumb + 1 + rowNbr
                    End If
                    ' Every live detail row takes the main row's selfNumber, so rows added before
                    ' the number was typed still belong to the order.
                    PaperDtlDt.Rows(rowNbr)("selfNumber") = SelfNDt.Rows(0)("selfNumber")
                    ' The formulas depend on GoodsTopID. A row matching none of the three branches
                    ' keeps its paper columns unchanged and only gets the UnitSum step below.
                    If CStr(PaperDtlDt.Rows(rowNbr)("GoodsTopID")) = "普通单张纸" Or CStr(PaperDtlDt.Rows(rowNbr)("GoodsTopID")) = "特种单张纸" Then
                        ' This applies with automatic counts on and a non-zero UnitVersion.
                        ' GoodsAmount 5000, UnitPshu 1, UnitYZVersion 2 and UnitVersion 16 give
                        ' 5000*1*2/16 = 625. Otherwise the typed UnitPaperAmount is kept.
                        If chkAutoZs.Checked = True And CDbl(PaperDtlDt.Rows(rowNbr)("UnitVersion")) <> 0 Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperAmount") = CInt(SelfNDt.Rows(0)("GoodsAmount")) * CInt(PaperDtlDt.Rows(rowNbr)("UnitPshu")) * CInt(PaperDtlDt.Rows(rowNbr)("UnitYZVersion")) / CInt(PaperDtlDt.Rows(rowNbr)("UnitVersion"))
                        End If
                        ' With UnitPaperFang 50 the total becomes 625 + 50 = 675.
                        tmpPaperNumb = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperAmount")) + CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperFang"))
                        PaperDtlDt.Rows(rowNbr)("UnitPaperTotal") = tmpPaperNumb
                        If CInt(PaperDtlDt.Rows(rowNbr)("UnitYZVersion")) <> 0 Then '这个契约不会冲突
                            ' -Int(-x) rounds up. With UnitIniSize 0 the factor 2^0 is 1, so 675/2
                            ' = 337.5 becomes 338.
                            tmpPrice = -Int(-tmpPaperNumb * 2 ^ CDbl(PaperDtlDt.Rows(rowNbr)("UnitIniSize")) / CDbl(PaperDtlDt.Rows(rowNbr)("UnitYZVersion")))
                        End If
                        ' The unit price is recomputed only when UnitPaperPriceD is non-zero, and
                        ' is rounded to three decimals. Sizes 787 and 1092, weight 80 and
                        ' UnitPaperPriceD 6000 give 0.41251392; times 1000 this rounds to 413, so
                        ' the price is 0.413.
                        If CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) <> 0 Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperPrice") = CInt(1000 * (CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeX")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperWeight")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) / 1000000000000.0#)) / 1000
                        End If
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaTotal") = tmpPrice
                        ' Divides by 500 and truncates to three decimals: 338 gives Int(676)/1000
                        ' = 0.676.
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaZhang") = Int(1000 * tmpPrice / 500) / 1000 '新增加的计算式，为增加抚标用 ！ 2003-12-19
                        ' The sum is charged only when UnitPaperZL is present and false; null or
                        ' true gives 0. For 338 and 0.413, CInt(139.594) gives 140.
                        If Not (IsDBNull(PaperDtlDt.Rows(rowNbr)("UnitPaperZL"))) AndAlso Not CBool(PaperDtlDt.Rows(rowNbr)("UnitPaperZL")) Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = CInt(tmpPrice * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPrice")))
                        Else
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = 0
                        End If
                    ElseIf CStr(PaperDtlDt.Rows(rowNbr)("GoodsTopID")) = "普通卷筒纸" Then
                        ' The press name is matched by case-insensitive prefix in comYsJitai. The
                        ' same index reads the parallel comYsJizc list, and that entry replaces
                        ' UnitPaperSizeY.
                        jiTaiHeight = MayBeNullToString(PaperDtlDt.Rows(rowNbr)("UnitJiTai"))
                        If comYsJitai.FindString(jiTaiHeight) = -1 Then
                            ' While saving, the exception stops the save and the caller shows the
                            ' message.
                            If savIng = True Then Throw New Exception("请确定印刷机台")
                            MsgBox("请确定印刷机台", MsgBoxStyle.Exclamation, "提示")
                            ' This leaves the whole recalculation, not just this row. Later rows,
                            ' the totals and the balance row keep their old values.
                            Exit Sub
                        Else
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY") = comYsJizc.Items(comYsJitai.FindString(jiTaiHeight))
                        End If
                        '---------
                        If chkAutoZs.Checked = True And CDbl(PaperDtlDt.Rows(rowNbr)("UnitVersion")) <> 0 Then
                            ' Web paper counts double and ignores UnitYZVersion: GoodsAmount 5000,
                            ' UnitPshu 1 and UnitVersion 16 give 2*5000*1/16 = 625.
                            PaperDtlDt.Rows(rowNbr)("UnitPaperAmount") = 2 * CInt(SelfNDt.Rows(0)("GoodsAmount")) * CInt(PaperDtlDt.Rows(rowNbr)("UnitPshu")) / CInt(PaperDtlDt.Rows(rowNbr)("UnitVersion"))
                        End If
                        tmpResult = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperAmount")) + CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperFang"))
                        PaperDtlDt.Rows(rowNbr)("UnitPaperTotal") = tmpResult
                        If CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) <> 0 Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperPrice") = CInt(1000 * (CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeX")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperWeight")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) / 1000000000000.0#)) / 1000
                        End If
                        ' The total times both sizes and the weight, divided by 10^9: 675 * 787 *
                        ' 1092 * 80 / 10^9 is about 46.408.
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaTotal") = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperTotal")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeX")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperWeight")) / 1000000000.0#
                        ' Int(1000*x/1000)/1000 reduces to Int(x)/1000, so 675.6 gives 0.675.
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaZhang") = Int(1000 * tmpResult / 1000) / 1000 '新增加的计算式，为增加抚标用 ！ 2003-12-19
                        If Not (IsDBNull(PaperDtlDt.Rows(rowNbr)("UnitPaperZL"))) AndAlso Not CBool(PaperDtlDt.Rows(rowNbr)("UnitPaperZL")) Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = CInt(tmpResult * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPrice")))
                        Else
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = 0
                        End If
                    ElseIf CStr(PaperDtlDt.Rows(rowNbr)("GoodsTopID")) = "特种卷筒纸" Then
                        ' Special web paper has no factor 2: 5000*1/16 = 312.5.
                        If chkAutoZs.Checked = True And CDbl(PaperDtlDt.Rows(rowNbr)("UnitVersion")) <> 0 Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperAmount") = CInt(SelfNDt.Rows(0)("GoodsAmount")) * CInt(PaperDtlDt.Rows(rowNbr)("UnitPshu")) / CInt(PaperDtlDt.Rows(rowNbr)("UnitVersion"))
                        End If
                        webPrice = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperAmount")) + CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperFang"))
                        If CInt(PaperDtlDt.Rows(rowNbr)("UnitYZVersion")) <> 0 Then '这个契约不会冲突
                            ' The total is amount plus UnitPaperFang, divided by UnitYZVersion and
                            ' rounded up: (312.5+50)/2 = 181.25 is stored as 182. With
                            ' UnitYZVersion 0 the row's previous UnitPaperTotal stays.
                            PaperDtlDt.Rows(rowNbr)("UnitPaperTotal") = -Int(-webPrice / CDbl(PaperDtlDt.Rows(rowNbr)("UnitYZVersion")))
                        End If
                        If CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) <> 0 Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperPrice") = CInt(1000 * (CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeX")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperWeight")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPriceD")) / 1000000000000.0#)) / 1000
                        End If
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaTotal") = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperTotal")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeX")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperSizeY")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperWeight")) / 1000000000.0#
                        ' Here UnitPaperDaZhang is the rounded total itself, and the sum below
                        ' also uses that total.
                        PaperDtlDt.Rows(rowNbr)("UnitPaperDaZhang") = PaperDtlDt.Rows(rowNbr)("UnitPaperTotal")
                        If Not (IsDBNull(PaperDtlDt.Rows(rowNbr)("UnitPaperZL"))) AndAlso Not CBool(PaperDtlDt.Rows(rowNbr)("UnitPaperZL")) Then
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = CInt(CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperTotal")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitPaperPrice")))
                        Else
                            PaperDtlDt.Rows(rowNbr)("UnitPaperSum") = 0
                        End If
                    End If
                    ' UnitSum is written only when the product is non-zero. A zero product leaves
                    ' the row's earlier UnitSum in place, and the same rule holds for the Yq and
                    ' Yh rows.
                    If (CDbl(PaperDtlDt.Rows(rowNbr)("UnitPSTaoShu")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitYSZdsf")) <> 0) Then
                        PaperDtlDt.Rows(rowNbr)("UnitSum") = CDbl(PaperDtlDt.Rows(rowNbr)("UnitPSTaoShu")) * CDbl(PaperDtlDt.Rows(rowNbr)("UnitYSZdsf"))
                    End If
                End If
            Next
        End If
        ' Yq rows get the same numbering and linking, with UnitSum = UnitAmount*UnitPrice, e.g. 3
        ' * 120 = 360.
        If YqDtlDt.Rows.Count <> 0 Then
            Dim tmpGetAmoNumb As Int64
            If savIng = True Then
                tmpGetAmoNumb = TableMaxRecord("Idt_SaleIndent_YqDtl", "Sys_RecordNo")
            End If
            For rowNbr = 0 To YqDtlDt.Rows.Count - 1
                If YqDtlDt.Rows(rowNbr).RowState <> DataRowState.Deleted Then
                    If savIng = True And YqDtlDt.Rows(rowNbr).RowState = DataRowState.Added Then
                        YqDtlDt.Rows(rowNbr)("Sys_RecordNo") = tmpGetAmoNumb + 1 + rowNbr
                    End If
                    YqDtlDt.Rows(rowNbr)("selfNumber") = SelfNDt.Rows(0)("selfNumber")
                    If CDbl(YqDtlDt.Rows(rowNbr)("UnitAmount")) * CDbl(YqDtlDt.Rows(rowNbr)("UnitPrice")) <> 0 Then
                        YqDtlDt.Rows(rowNbr)("UnitSum") = CDbl(YqDtlDt.Rows(rowNbr)("UnitAmount")) * CDbl(YqDtlDt.Rows(rowNbr)("UnitPrice"))
                    End If
                End If
            Next
        End If
        ' Yh rows follow the Yq rules with their own record-number base.
        If YhDtlDt.Rows.Count <> 0 Then
            Dim tmpGetAmoNumb As Int64
            If savIng = True Then
                tmpGetAmoNumb = TableMaxRecord("Idt_SaleIndent_YhDtl", "Sys_RecordNo")
            End If
            For rowNbr = 0 To YhDtlDt.Rows.Count - 1
                If YhDtlDt.Rows(rowNbr).RowState <> DataRowState.Deleted Then
                    If savIng = True And YhDtlDt.Rows(rowNbr).RowState = DataRowState.Added Then
                        YhDtlDt.Rows(rowNbr)("Sys_RecordNo") = tmpGetAmoNumb + 1 + rowNbr
                    End If
                    YhDtlDt.Rows(rowNbr)("selfNumber") = SelfNDt.Rows(0)("selfNumber")
                    If CDbl(YhDtlDt.Rows(rowNbr)("UnitAmount")) * CDbl(YhDtlDt.Rows(rowNbr)("UnitPrice")) <> 0 Then
                        YhDtlDt.Rows(rowNbr)("UnitSum") = CDbl(YhDtlDt.Rows(rowNbr)("UnitAmount")) * CDbl(YhDtlDt.Rows(rowNbr)("UnitPrice"))
                    End If
                End If
            Next
        End If
        ' Totals come from DataTable.Compute, which returns DBNull when there are no values to
        ' sum. The fourth total is the paper table's UnitSum column, the same value later stored
        ' as GoodsYsSum.
        sumPaper = MayBeNullToDbl(PaperDtlDt.Compute("sum(UnitPaperSum)", Nothing))
        sumYq = MayBeNullToDbl(YqDtlDt.Compute("sum(UnitSum)", Nothing))
        sumOth = MayBeNullToDbl(PaperDtlDt.Compute("sum(UnitSum)", Nothing))
        sumYh = MayBeNullToDbl(YhDtlDt.Compute("sum(UnitSum)", Nothing))
        txtHjfy.Text = CStr(sumPaper + sumYq + sumOth + sumYh)
        If savIng = True Then '保存过程中平衡数据才发生作用，因为在刷新过程中，无论如何平衡数据都是为零，所以这里可以节约时间，在刷新中不予考虑。
            ' GoodsSum 2000 against detail totals of 1650 leaves 350. The balance becomes negative
            ' when the details exceed GoodsSum.
            Dim banance As Double = CDbl(SelfNDt.Rows(0)("GoodsSum")) - (sumPaper + sumYq + sumOth + sumYh)
            ' The first OtherDtl row takes the balance whatever its UnitItem is. Only when the
            ' table is empty is a row labelled 平衡 created, numbered as TableMaxRecord plus one.
            If OtherDtlDt.Rows.Count <> 0 Then
                OtherDtlDt.Rows(0)("UnitSum") = banance
            Else
                Dim rowItem As DataRow = OtherDtlDt.NewRow
                Dim tmpGetAmoNumb As Int64
                tmpGetAmoNumb = TableMaxRecord("Idt_SaleIndent_OtherDtl", "Sys_RecordNo")
                rowItem("Sys_RecordNo") = tmpGetAmoNumb + 1
                rowItem("SelfNumber") = SelfNDt.Rows(0)("selfNumber")
                rowItem("UnitItem") = "平衡"
                rowItem("UnitBeizhu") = ""
                rowItem("UnitSum") = banance
                OtherDtlDt.Rows.Add(rowItem)
            End If
            SelfNDt.Rows(0)("GoodsPaperSum") = MayBeNullToDbl(PaperDtlDt.Compute("sum(UnitPaperSum)", Nothing))
            SelfNDt.Rows(0)("GoodsYqSum") = MayBeNullToDbl(YqDtlDt.Compute("sum(UnitSum)", Nothing))
            SelfNDt.Rows(0)("GoodsYsSum") = MayBeNullToDbl(PaperDtlDt.Compute("sum(UnitSum)", Nothing))
            SelfNDt.Rows(0)("GoodsYhSum") = MayBeNullToDbl(YhDtlDt.Compute("sum(UnitSum)", Nothing))
            ' GoodsBanSum counts only rows labelled 平衡, so it differs from the balance written
            ' above if the first row carries another label.
            SelfNDt.Rows(0)("GoodsBanSum") = MayBeNullToDbl(OtherDtlDt.Compute("sum(UnitSum)", "UnitItem='平衡'"))
        End If
        IndentIdtPubBmb.EndCurrentEdit()
        IndentIdtPaperBmb.EndCurrentEdit()
        IndentIdtYqBmb.EndCurrentEdit()
        IndentIdtYhBmb.EndCurrentEdit()
        IndentIdtOtherBmb.EndCurrentEdit()
    End Sub
#End Region
    ''' <summary>
    ''' Index 0 and index 1 pass matching style arguments to all three grids. Index 0 shows the cost
    ''' total box and index 1 hides it; Load selects 1.
    ''' </summary>
    Private Sub comDisLx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comDisLx.SelectedIndexChanged
        If comDisLx.SelectedIndex = 0 Then
            SetAllGrdStyleB(0, 0, CbxDataGridView1.UserDGView, ListStructPaperDtlDt)
            SetAllGrdStyleB(0, 0, CbxDataGridView2.UserDGView, ListStructYqDtlDt)
            SetAllGrdStyleB(0, 0, CbxDataGridView3.UserDGView, ListStructYhDtlDt)
            txtHjfy.Visible = True
            LblHjfy.Visible = True
        ElseIf comDisLx.SelectedIndex = 1 Then
            SetAllGrdStyleB(1, 1, CbxDataGridView1.UserDGView, ListStructPaperDtlDt)
            SetAllGrdStyleB(1, 1, CbxDataGridView2.UserDGView, ListStructYqDtlDt)
            SetAllGrdStyleB(1, 1, CbxDataGridView3.UserDGView, ListStructYhDtlDt)
            txtHjfy.Visible = False
            LblHjfy.Visible = False
        End If
    End Sub
#Region "添加字段并填充"
    ''' <summary>
    ''' Opens the structure dialog for one grid's structure table, and in mode 1 also sets
    ''' struDisPart and struMdfPart to 1. On OK the structure is read again, handed to the grid, and
    ''' its style reapplied with the mode matching comDisLx. Cancelling changes nothing.
    ''' </summary>
    Private Sub btnCptPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCptYq.Click, btnCptYh.Click, btnCptPaper.Click
        Dim btnName As String = CType(sender, Button).Name
        Dim ResDr As DialogResult
        Select Case btnName
            Case "btnCptPaper"
                If comDisLx.SelectedIndex = 0 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_PaperDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ' The old structure table is emptied before the new one replaces it in the
                        ' field and in the grid's structDt.
                        ListStructPaperDtlDt.Clear()
                        ListStructPaperDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_PaperDtl ORDER BY FieldID")
                        CbxDataGridView1.structDt = ListStructPaperDtlDt
                        SetAllGrdStyleB(0, 0, CbxDataGridView1.UserDGView, ListStructPaperDtlDt)
                    End If
                ElseIf comDisLx.SelectedIndex = 1 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struDisPart = 1
                    fmFatherSun.struMdfPart = 1
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_PaperDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ListStructPaperDtlDt.Clear()
                        ListStructPaperDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_PaperDtl ORDER BY FieldID")
                        CbxDataGridView1.structDt = ListStructPaperDtlDt
                        SetAllGrdStyleB(1, 1, CbxDataGridView1.UserDGView, ListStructPaperDtlDt)
                    End If
                End If
            Case "btnCptYq"
                If comDisLx.SelectedIndex = 0 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_YqDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ListStructYqDtlDt.Clear()
                        ListStructYqDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YqDtl ORDER BY FieldID")
                        CbxDataGridView2.structDt = ListStructYqDtlDt
                        SetAllGrdStyleB(0, 0, CbxDataGridView2.UserDGView, ListStructYqDtlDt)
                    End If
                ElseIf comDisLx.SelectedIndex = 1 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struDisPart = 1
                    fmFatherSun.struMdfPart = 1
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_YqDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ListStructYqDtlDt.Clear()
                        ListStructYqDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YqDtl ORDER BY FieldID")
                        CbxDataGridView2.structDt = ListStructYqDtlDt
                        SetAllGrdStyleB(1, 1, CbxDataGridView2.UserDGView, ListStructYqDtlDt)
                    End If
                End If
            Case "btnCptYh"
                If comDisLx.SelectedIndex = 0 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_YhDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ListStructYhDtlDt.Clear()
                        ListStructYhDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YhDtl ORDER BY FieldID")
                        CbxDataGridView3.structDt = ListStructYhDtlDt
                        SetAllGrdStyleB(0, 0, CbxDataGridView3.UserDGView, ListStructYhDtlDt)
                    End If
                ElseIf comDisLx.SelectedIndex = 1 Then
                    Dim fmFatherSun As New frmStyle
                    fmFatherSun.struDisPart = 1
                    fmFatherSun.struMdfPart = 1
                    fmFatherSun.struTableName = "Stru_Idt_SaleIndent_YhDtl"
                    ResDr = fmFatherSun.ShowDialog
                    If ResDr = DialogResult.OK Then
                        ListStructYhDtlDt.Clear()
                        ListStructYhDtlDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YhDtl ORDER BY FieldID")
                        CbxDataGridView3.structDt = ListStructYhDtlDt
                        SetAllGrdStyleB(1, 1, CbxDataGridView3.UserDGView, ListStructYhDtlDt)
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Adds a detail row built from the structure defaults, with a temporary negative Sys_RecordNo
    ''' and the SelfNumber currently typed. Paper rows default to UnitVersion 16, UnitPshu 1 and
    ''' UnitYZVersion 2, so automatic counting gives GoodsAmount*2/16, one eighth of the order
    ''' amount, for single sheets.
    ''' </summary>
    Private Sub btnAddOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddYq.Click, btnAddYh.Click, btnAddPaper.Click
        If allowAddDtlStatus = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim selfNuber As String = txtSelfNumber.Text
        Dim btnName As String = CType(sender, Button).Name
        Select Case btnName
            Case "btnAddPaper"
                Dim tableDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_PaperDtl")
                Dim RowItem As DataRow = tableDt.NewRow
                AddIniRowFromStrDt(RowItem, ListStructPaperDtlDt)
                allTmpRowNumber -= 1
                RowItem("IsSelect") = False
                RowItem("Sys_RecordNo") = allTmpRowNumber
                RowItem("SelfNumber") = selfNuber
                RowItem("UnitVersion") = 16
                RowItem("UnitPshu") = 1
                RowItem("UnitYZVersion") = 2
                RowItem("UnitBillDate") = DBNull.Value
                ' Adding the row to the table shows it in the grid through the DataView, even
                ' though the view itself refuses new rows.
                tableDt.Rows.Add(RowItem)
                ' Moves the current cell to the new row's UnitName column. Any failure here is
                ' ignored, and the row stays added.
                Try
                    CbxDataGridView1.UserDGView.CurrentCell = CbxDataGridView1.UserDGView.Rows(CbxDataGridView1.UserDGView.RowCount - 1).Cells("UnitName")
                Catch ex As Exception
                End Try
            Case "btnAddYq"
                Dim tableDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YqDtl")
                Dim RowItem As DataRow = tableDt.NewRow
                AddIniRowFromStrDt(RowItem, ListStructYqDtlDt)
                allTmpRowNumber -= 1
                RowItem("IsSelect") = False
                RowItem("Sys_RecordNo") = allTmpRowNumber
                RowItem("SelfNumber") = selfNuber
                tableDt.Rows.Add(RowItem)
                Try
                    CbxDataGridView2.UserDGView.CurrentCell = CbxDataGridView2.UserDGView.Rows(CbxDataGridView2.UserDGView.RowCount - 1).Cells("UnitName")
                Catch ex As Exception
                End Try
            Case "btnAddYh"
                Dim tableDt As DataTable = IndentIdtDS.Tables("Idt_SaleIndent_YhDtl")
                Dim RowItem As DataRow = tableDt.NewRow
                AddIniRowFromStrDt(RowItem, ListStructYhDtlDt)
                allTmpRowNumber -= 1
                RowItem("IsSelect") = False
                RowItem("Sys_RecordNo") = allTmpRowNumber
                RowItem("SelfNumber") = selfNuber
                RowItem("UnitBillDate") = DBNull.Value
                tableDt.Rows.Add(RowItem)
                Try
                    CbxDataGridView3.UserDGView.CurrentCell = CbxDataGridView3.UserDGView.Rows(CbxDataGridView3.UserDGView.RowCount - 1).Cells("UnitName")
                Catch ex As Exception
                End Try
        End Select
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes the current row of the grid behind the clicked button; with no current row nothing
    ''' is deleted. The three detail managers then end their edits so the change is settled before
    ''' any recalculation.
    ''' </summary>
    Private Sub btnDelOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelYq.Click, btnDelYh.Click, btnDelPaper.Click
        If allowAddDtlStatus = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim btnName As String = CType(sender, Button).Name

        Select Case btnName
            Case "btnDelPaper"
                If CbxDataGridView1.UserDGView.CurrentRow Is Nothing Then
                Else
                    Try
                        ' Deleting the DataRow behind the grid line: a saved row is then deleted from
                        ' the database on save, and an unsaved row simply disappears.
                        CType(CbxDataGridView1.UserDGView.CurrentRow.DataBoundItem, DataRowView).Delete()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                    End Try
                End If
            Case "btnDelYq"
                If CbxDataGridView2.UserDGView.CurrentRow Is Nothing Then
                Else
                    Try
                        CType(CbxDataGridView2.UserDGView.CurrentRow.DataBoundItem, DataRowView).Delete()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                    End Try
                End If
            Case "btnDelYh"
                If CbxDataGridView3.UserDGView.CurrentRow Is Nothing Then
                Else
                    Try
                        CType(CbxDataGridView3.UserDGView.CurrentRow.DataBoundItem, DataRowView).Delete()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                    End Try
                End If
        End Select
        IndentIdtPaperBmb.EndCurrentEdit()
        IndentIdtYqBmb.EndCurrentEdit()
        IndentIdtYhBmb.EndCurrentEdit()
        Me.Cursor = Cursors.Default
    End Sub
#End Region
    '双击自动添加印刷纸
    Private Sub paperDgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles paperDgv.CellDoubleClick
        If paperDgv.CurrentRow Is Nothing Then Exit Sub
        If allowAddDtlStatus = False Then Exit Sub
        Dim fmGetPp As New frmImOnlyPaper
        Dim resDr As DialogResult
        resDr = fmGetPp.ShowDialog()
        If fmGetPp.DialogResult = DialogResult.OK Then
            paperDgv.CurrentRow.Cells("GoodsTopID").Value = fmGetPp.selPaperDgvRow.Cells("GoodsTopID").Value
            paperDgv.CurrentRow.Cells("UnitIniSize").Value = fmGetPp.selPaperDgvRow.Cells("GoodsSize").Value
            paperDgv.CurrentRow.Cells("UnitPaperSizeX").Value = fmGetPp.selPaperDgvRow.Cells("GoodsSizeX").Value
            paperDgv.CurrentRow.Cells("UnitPaperSizeY").Value = fmGetPp.selPaperDgvRow.Cells("GoodsSizeY").Value
            paperDgv.CurrentRow.Cells("UnitPaperWeight").Value = fmGetPp.selPaperDgvRow.Cells("GoodsWeight").Value
            paperDgv.CurrentRow.Cells("UnitPaperName").Value = fmGetPp.selPaperDgvRow.Cells("GoodsName").Value
            paperDgv.CurrentRow.Cells("UnitPaperPriceD").Value = fmGetPp.selPaperDgvRow.Cells("GoodsPriceD").Value
            paperDgv.CurrentRow.Cells("UnitPaperPrice").Value = fmGetPp.selPaperDgvRow.Cells("GoodsPrice").Value
            ' The cell double-clicked is being edited: its editor takes the picked value, which it
            ' would otherwise overwrite with the old one when the edit ends.
            paperDgv.RefreshEdit()
            ' Ends the edit so the copied values reach the DataRow.
            IndentIdtPaperBmb.EndCurrentEdit()
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    '打印相关
#Region "打印"
    ''' <summary>
    ''' Collects 21 header strings in a fixed order, hands the print helper the three grids and
    ''' prints. With rdbZd every copy in the list, checked or not, is joined with " / " and printed
    ''' once: A and B give "A / B / ". With rdbJg one print runs per checked copy, each with its own
    ''' name in slot 1. With neither option chosen nothing prints.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim i As Int32
        Dim prnTitle As String = LblIndentName.Text
        Dim prnBody(20) As String
        prnBody(0) = txtSelfNumber.Text '编号
        prnBody(1) = ""  '生产施工联
        prnBody(2) = TextClientName.Text '客户名称
        prnBody(3) = TextLxr.Text '联系人
        prnBody(4) = TextLxdh.Text '联系电话
        prnBody(5) = TextTrans.Text  '运送方式
        prnBody(6) = TextSalesPerson.Text '业务员-
        prnBody(7) = TextGoodsName.Text '产品名称
        prnBody(8) = txtGoodsSize.Text '产品类别-
        prnBody(9) = txtGoodsSysID.Text '产品编号-
        prnBody(10) = txtGoodsHetongId.Text '合同编号-
        prnBody(11) = TextGoodsAmount.Text & " " & LblMetering.Text '下单数量
        prnBody(12) = TextGoodsYaoqiu.Text '营销要求
        prnBody(13) = TextPak.Text '包装要求
        prnBody(14) = txtGoodsComDate.Text '交货日期-
        prnBody(15) = txtYsMemo.Text '印刷备注
        prnBody(16) = TextWritePerson.Text '制单
        prnBody(17) = TextDDPerson.Text '订单员
        prnBody(18) = DTPBillDate.Text '日期
        prnBody(19) = CStr(IIf(chkIdtIsJiaJi.Checked = True, "1", "0")) '加急
        prnBody(20) = CStr(IIf(chkIdtIsJIaYin.Checked = True, "1", "0")) '加印
        idtPrnClass.prnDataGrd1 = CbxDataGridView1.UserDGView
        idtPrnClass.prnDataGrd2 = CbxDataGridView2.UserDGView
        idtPrnClass.prnDataGrd3 = CbxDataGridView3.UserDGView
        idtPrnClass.mainBiaoTi = prnTitle
        ' Warnings only; printing continues after these messages.
        If CbxDataGridView1.UserDGView.RowCount > 7 Then
            MsgBox("开纸项目超过 7 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        If CbxDataGridView2.UserDGView.RowCount > 9 Then
            MsgBox("拼晒版项目超过 9 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        If CbxDataGridView3.UserDGView.RowCount > 15 Then
            MsgBox("印后项目超过 15 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        If rdbZd.Checked = True Then '针打时放在一起打印
            For i = 0 To ComGdLian.Items.Count - 1
                prnBody(1) = prnBody(1) & CStr(ComGdLian.Items(i)) & " / "
            Next
            idtPrnClass.mainTxtStr = prnBody
            idtPrnClass.PrnGrdResult()
        ElseIf rdbJg.Checked = True Then '激光打印分别打印
            For i = 0 To ComGdLian.Items.Count - 1
                If ComGdLian.GetItemChecked(i) = True Then
                    prnBody(1) = CStr(ComGdLian.Items(i))
                    idtPrnClass.mainTxtStr = prnBody
                    idtPrnClass.PrnGrdResult()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the same 21 slots, with a fixed text in slot 1 instead of a copy name, and runs the
    ''' preview once.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim prnTitle As String = LblIndentName.Text
        Dim prnBody(20) As String
        prnBody(0) = txtSelfNumber.Text '编号
        prnBody(1) = "XXX"  '生产施工联
        prnBody(2) = TextClientName.Text '客户名称
        prnBody(3) = TextLxr.Text '联系人
        prnBody(4) = TextLxdh.Text '联系电话
        prnBody(5) = TextTrans.Text  '运送方式
        prnBody(6) = TextSalesPerson.Text '业务员-
        prnBody(7) = TextGoodsName.Text '产品名称
        prnBody(8) = txtGoodsSize.Text '产品类别-
        prnBody(9) = txtGoodsSysID.Text '产品编号-
        prnBody(10) = txtGoodsHetongId.Text '合同编号-
        prnBody(11) = TextGoodsAmount.Text & " " & LblMetering.Text '下单数量
        prnBody(12) = TextGoodsYaoqiu.Text '营销要求
        prnBody(13) = TextPak.Text '包装要求
        prnBody(14) = txtGoodsComDate.Text '交货日期-
        prnBody(15) = txtYsMemo.Text '印刷备注
        prnBody(16) = TextWritePerson.Text '制单
        prnBody(17) = TextDDPerson.Text '订单员
        prnBody(18) = DTPBillDate.Text '日期
        prnBody(19) = CStr(IIf(chkIdtIsJiaJi.Checked = True, "1", "0")) '加急
        prnBody(20) = CStr(IIf(chkIdtIsJIaYin.Checked = True, "1", "0")) '加印
        If CbxDataGridView1.UserDGView.RowCount > 7 Then
            MsgBox("开纸项目超过 7 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        If CbxDataGridView2.UserDGView.RowCount > 9 Then
            MsgBox("拼晒版项目超过 9 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        If CbxDataGridView3.UserDGView.RowCount > 15 Then
            MsgBox("印后项目超过 15 行，多余部分将不会被打印！", MsgBoxStyle.Exclamation, "提示")
        End If
        '
        idtPrnClass.prnDataGrd1 = CbxDataGridView1.UserDGView
        idtPrnClass.prnDataGrd2 = CbxDataGridView2.UserDGView
        idtPrnClass.prnDataGrd3 = CbxDataGridView3.UserDGView
        idtPrnClass.mainBiaoTi = prnTitle
        idtPrnClass.mainTxtStr = prnBody
        idtPrnClass.PrnGrdResultView()
    End Sub
    ''' <summary>
    ''' Runs page setup on the same helper instance that printing and preview use.
    ''' </summary>
    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        idtPrnClass.ResultPageSet()
    End Sub
#End Region

    ''' <summary>
    ''' Closes the shared connection, which a fill may have left open.
    ''' </summary>
    Private Sub frmTypeINPro_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        usedIdtCN.Close()
    End Sub
End Class
