''' <summary>
''' Edits one row of the table named by tableNameStr. The row is either new (isAdded True) or the
''' one loaded by sqlModify, and its input controls are generated into PalBox from the table's Stru_
''' field list. Callers set tableNameStr, isAdded and the matching SQL string before the form loads,
''' plus listRowKind for new rows of the five tables handled in AddRow. Load fills the DataSet,
''' binds it through ArcOrIniBmb, builds the controls and, for a new row, calls AddRow. Save commits
''' the edit, rejects empty required fields, writes the table, then either starts another row or
''' closes.
''' </summary>
Public Class frmBaseArcSet
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器要求此调用。
        InitializeComponent()

        'InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region


    ''' <summary>
    ''' Names both the DataSet table and the suffix of the Stru_ metadata table read in
    ''' MakeFormRelationControls.
    ''' </summary>
    Public tableNameStr As String = ""
    Public isAdded As Boolean = True
    Public sqlModify As String = ""
    Public sqlAdd As String = ""
    ''' <summary>
    ''' Parent row whose values AddRow copies into a new row; it is read only for the five tables
    ''' listed there.
    ''' </summary>
    Public listRowKind As DataRow
    Private ArcOrIniDS As DataSet = New DataSet
    Private ArcOrIniDT As DataTable
    Private ArcOrIniDA As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
    Private ArcOrIniBmb As BindingManagerBase
    Private isModified As Boolean = False
    '---------------------------------------------------------------
    Private Sub MakeFormRelationControls()
        Dim mCount As Integer
        Dim ctlRelation As Control
        Dim sqlStr As String
        sqlStr = "SELECT * FROM Stru_" & tableNameStr & " WHERE FieldEnable=1 ORDER BY FieldID"

        ' ComDefault and ComColKind are passed so AddRow can read each column's default value and
        ' kind by index, and the returned count sets the group box height below.
        mCount = CreateControlsFromStru(sqlStr, ComDefault, ComColKind, ArcOrIniDT, tableNameStr, New DataGrid, PalBox, New Panel, New TabControl(), "员工档案", 180)
        For Each ctlRelation In PalBox.Controls
            AddHandler ctlRelation.KeyPress, AddressOf EditCtl_KeyPress
            ' The controls disabled here are the same fields AddRow fills from listRowKind, so a
            ' new row's parent value cannot be typed over.
            If tableNameStr = "Arc_MachineTop" Then
                If ctlRelation.Name = "MachineTopID" Then
                    ctlRelation.Enabled = False
                End If
            ElseIf tableNameStr = "Arc_Employee_All" Then
                If ctlRelation.Name = "DepTopID" Then
                    ctlRelation.Enabled = False
                End If
            ElseIf tableNameStr = "Arc_CliChild" Then
                If ctlRelation.Name = "ClientName" Then
                    ctlRelation.Enabled = False
                End If
            ElseIf tableNameStr = "Arc_Machine" Then
                If ctlRelation.Name = "MachineTopID" Or ctlRelation.Name = "MachineName" Then
                    ctlRelation.Enabled = False
                End If
            ElseIf tableNameStr = "GoodsKind_Buy" Then
                If ctlRelation.Name = "GoodsTopID" Then
                    ctlRelation.Enabled = False
                End If
            End If

        Next
        ' Rows are rounded up: 5 fields give 3 rows and height 112, while 7 fields
        ' give 4 rows and height 136.
        GrpBox1.Height = ((mCount + 1) \ 2) * 24 + 40
        ' A fixed 100 pixels is kept outside the group box, so 5 fields give a 212-pixel form.
        Me.Height = GrpBox1.Height + 100
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub frmBaseArcSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If isAdded = True Then
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlAdd, tableNameStr)
        ElseIf isAdded = False Then
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlModify, tableNameStr)
        End If
        ArcOrIniDT = ArcOrIniDS.Tables(tableNameStr)
        ' Taking the manager from the same DataSet and table name the controls bind to lets
        ' btnSave commit their edits with EndCurrentEdit.
        ArcOrIniBmb = BindingContext.Item(ArcOrIniDS, tableNameStr)

        '控件关联
        MakeFormRelationControls()

        ' AddRow must follow MakeFormRelationControls because it reads the generated controls' Tag
        ' and bindings.
        If isAdded = True Then
            Call AddRow()
        End If

    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub AddRow()
        Dim mNull As Control
        Dim i As Integer
        Dim newRow As DataRow
        Cursor = Cursors.WaitCursor
        ' After clearing, the table holds only the new row, including when AddRow runs again after
        ' a save.
        ArcOrIniDT.Clear()

        newRow = ArcOrIniDT.NewRow
        ' Assumes ComColKind and ComDefault hold one item per column in column order. Columns of
        ' any other kind, and 一般列 columns with a DBNull default, keep whatever NewRow gave them.
        For i = 0 To ArcOrIniDT.Columns.Count - 1 Step 1
            If CStr(ComColKind.Items(i)) = "数据列" Then          '按默认值
                newRow.Item(i) = ComDefault.Items(i)
            ElseIf CStr(ComColKind.Items(i)) = "日期列" Then
                newRow.Item(i) = Today.Date
            ElseIf CStr(ComColKind.Items(i)) = "一般列" Then      '按默认值设置
                If Not IsDBNull(ComDefault.Items(i)) Then
                    newRow.Item(i) = CStr(ComDefault.Items(i))
                End If
            ElseIf CStr(ComColKind.Items(i)) = "是否列" Then
                newRow.Item(i) = True
            End If
        Next

        '置隐含初始值
        For Each mNull In PalBox.Controls
            ' Tag 1 marks a required field, the same marker btnSave checks. Unless bound to
            ' SelectedIndex, such a control must be a ComboBox with at least one item, or the cast
            ' and Items(0) fail.
            If CInt(mNull.Tag) = 1 Then
                If CType(mNull.DataBindings.Item(0), Binding).PropertyName = "SelectedIndex" Then
                    newRow.Item(mNull.Name) = 0
                Else
                    newRow.Item(mNull.Name) = CType(mNull, ComboBox).Items(0)
                End If
            End If
        Next
        ' Arc_CliChild and Arc_Machine copy same-named columns from the parent row; the other
        ' three take its EnumItem value.
        If tableNameStr = "Arc_MachineTop" Then '机械类型
            newRow.Item("MachineTopID") = listRowKind.Item("EnumItem")
        ElseIf tableNameStr = "Arc_Employee_All" Then '员工
            newRow.Item("DepTopID") = listRowKind.Item("EnumItem")
        ElseIf tableNameStr = "Arc_CliChild" Then   '客户：客户名称
            newRow.Item("ClientName") = listRowKind.Item("ClientName")
        ElseIf tableNameStr = "Arc_Machine" Then    '小机械：所属类型  所属名称
            newRow.Item("MachineTopID") = listRowKind.Item("MachineTopID")
            newRow.Item("MachineName") = listRowKind.Item("MachineName")
        ElseIf tableNameStr = "GoodsKind_Buy" Then   '采购的物品类型
            newRow.Item("GoodsTopID") = listRowKind.Item("EnumItem")
        End If

        ArcOrIniDT.Rows.Add(newRow)
        Cursor = Cursors.Default
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mNull As Control
        Try
            ' This pushes pending control values into the row before the empty check; if it fails,
            ' the message is shown and the save stops.
            ArcOrIniBmb.EndCurrentEdit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
        '资料为空检查
        For Each mNull In PalBox.Controls
            If CInt(mNull.Tag) = 1 Then
                If Trim(mNull.Text) = "" Then
                    MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                    mNull.Focus()
                    Exit Sub
                End If
            End If
        Next

        '写入数据库
        UpdOriginalTable(ArcOrIniDS, ArcOrIniDA, tableNameStr)
        ' With chkContinue checked, the form stays open and a fresh default row replaces the saved
        ' one.
        If chkContinue.Checked Then
            AddRow()
        Else
            Close()
        End If
        isModified = False
    End Sub
    '--------------------------------------------------------------------------------------
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If isModified Then
            Dim mbtn As Integer
            mbtn = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' A return of 1 is DialogResult.OK; Cancel keeps the form open with its edits.
            If mbtn = 1 Then
                Close()
            End If
        Else
            Close()
        End If
    End Sub
    '--------------------------------------------------------------------------------------

    Private Sub EditCtl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any keypress in a generated control counts as a change, even one that leaves the value
        ' the same; choosing with the mouse does not set it.
        isModified = True
    End Sub

End Class
