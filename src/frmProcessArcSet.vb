' Maintains process records grouped by process kind. The kind table fills the left grid,
' DataGridView2. The process rows of the selected kind fill the right grid, DataGridView1, and the
' PaLBox panel, whose controls are built from the Stru_ structure table. Both tables live in one
' DataSet. Clicking a kind saves or drops pending process edits and then reloads that kind's
' processes. The isModified and isKindModified flags keep either side from adding or deleting
' while the other has unsaved changes. Both save commands only show a message refusing the change.
' The print menus hand the process grid to a PrnArcClassB instance.
Imports System.Data.SqlClient

''' <summary>
''' The caller must set ProcessTableName and ProcessKindtableName before the form loads, because
''' Load builds every table name and query from them.
''' </summary>
Public Class frmProcessArcSet
    '------子窗体要赋值的变量
    Public ProcessTableName As String
    Public ProcessKindtableName As String
    '----------
    Dim curIsEmpty As Boolean = False       '标记是否没有记录存在
    ''' <summary>
    ''' isModified tracks edits to process rows and isKindModified tracks edits to kind rows; while
    ''' one is set, the other table's add and delete are refused.
    ''' </summary>
    Dim isModified As Boolean = False       '标记数据是否有了改动过
    Dim isKindModified As Boolean = False
    ''' <summary>
    ''' Seeded in Load from TableMaxRecord on Sys_RecordNo and raised by one for each toolbar Add;
    ''' Reset does not lower it, so a rejected row's number is not handed out again.
    ''' </summary>
    Dim curRowNumber As Long = 0            '当前行号

    Private rptPrnClass As New PrnArcClassB
    ''' <summary>
    ''' Holds both the kind table and the process table, so the toolbar Reset's DataSet-wide
    ''' RejectChanges reverts both at once.
    ''' </summary>
    Dim ProcessArcDS As New DataSet             '一个DataSet
    Dim ProcessArcDT As DataTable
    Dim ProcessArcDA As New SqlDataAdapter
    Dim ProcessArcDV As DataView
    Dim EditBmb As BindingManagerBase

    Dim ProcessKindDA As New SqlDataAdapter
    Dim ProcessKindDT As DataTable
    Dim ProcessKindDV As DataView

    Dim ctlVerApply As TextBox
    ''' <summary>
    ''' The full structure list, disabled fields included, used to style DataGridView1 and to
    ''' initialise new process rows.
    ''' </summary>
    Dim ListStructDt As DataTable
    '-------------------------------------------------------
    Private Sub MakeFormRelationControls()
        Dim ctl As Control
        Dim strStru As String

        ' Only enabled fields get an editing control, laid out in FieldID order.
        strStru = "SELECT * FROM Stru_" & ProcessTableName & " WHERE FieldEnable=1 ORDER BY FieldID"
        CreateControlsFromStru(strStru, Me.ComDefault, Me.ComColKind, ProcessArcDV, ProcessTableName, Me.DataGridView1, Me.PaLBox, New Panel, New TabControl, "工序档案", 160)

        '循环取得Panel里面的控件--------
        For Each ctl In Me.PaLBox.Controls
            ' Typed keys and a mouse pick in a combo set isModified.
            AddHandler ctl.KeyPress, AddressOf EditCtl_KeyPress
            If TypeOf ctl Is ComboBox Then
                AddHandler CType(ctl, ComboBox).SelectionChangeCommitted, AddressOf EditCtl_SelectionChangeCommitted
            End If
            ' These four columns are copied from the selected kind row when a process is added, so
            ' they are locked here to stay equal to the kind.
            If ctl.Name = "ProcessNo" Or ctl.Name = "ProcessKind" Or ctl.Name = "ProcessPriceMode" Or ctl.Name = "ProcessMetering" Then
                ctl.Enabled = False
            End If
            '将特别的控件设置成可选择特定值的按钮控件
            If ProcessKindtableName = "YinHou_Kind" And ctl.Name = "VerApply" Then
                ctlVerApply = ctl
                ctlVerApply.ReadOnly = True
                Me.btnApply.Enabled = True
                Me.btnApply.Visible = True
                Me.btnApply.Location = New Point(ctl.Left + 164, ctl.Top)
            End If
        Next
    End Sub

    Private Sub frmProcessArcSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '取得Stru_结构表，表字段的对比表
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & ProcessTableName & " ORDER BY FieldID")
        '取得该表主键值的最大值，从1开始
        curRowNumber = TableMaxRecord(ProcessTableName, "Sys_RecordNo")

        '-----Kind表的填写------------
        Dim strSql As String = "SELECT * FROM " & ProcessKindtableName & " ORDER BY ProcessNo"
        ' Kinds are loaded first so that DataGridView2 has a current row before the process query
        ' is built from it.
        FillOriginalTable(ProcessArcDS, ProcessKindDA, strSql, ProcessKindtableName)
        ProcessKindDT = ProcessArcDS.Tables(ProcessKindtableName)
        ProcessKindDV = New DataView(ProcessKindDT)
        ' New kind rows come only from btnAdd, not from a blank grid row.
        ProcessKindDV.AllowNew = False

        '把_Kind表名填入左边树状结构中
        Me.DataGridView2.AutoGenerateColumns = False     '关掉自动生成列的属性
        Me.DataGridView2.DataSource = ProcessKindDV
        SetListGrdStyle1(Me.DataGridView2, "工序名称", "ProcessKind")

        ' The three combos read different columns of the same _EnumClass rows in the same EnumId
        ' order, so position n in each list describes the same pricing method.
        If ProcessKindtableName = "YinQian_Kind" Then
            strSql = "SELECT EnumItemA2 FROM _EnumClass WHERE EnumName='印前计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGxShuoming, strSql)
            strSql = "SELECT EnumItemA1 FROM _EnumClass WHERE EnumName='印前计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGXDanwei, strSql)
            strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='印前计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGxFangShi, strSql)
        ElseIf ProcessKindtableName = "YinHou_Kind" Then
            strSql = "SELECT EnumItemA2 FROM _EnumClass WHERE EnumName='印后计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGxShuoming, strSql)
            strSql = "SELECT EnumItemA1 FROM _EnumClass WHERE EnumName='印后计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGXDanwei, strSql)
            strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='印后计价方式' ORDER BY EnumId"
            FillCombox(True, Me.comGxFangShi, strSql)
        End If

        If ProcessKindtableName = "YinQian_Kind" Or ProcessKindtableName = "YinHou_Kind" Then
            Me.txtGxID.DataBindings.Add("Text", ProcessKindDV, "ProcessNo")
            Me.txtGxName.DataBindings.Add("Text", ProcessKindDV, "ProcessKind")
            ' Bound on SelectedIndex, so ProcessPriceMode holds the list position; for example,
            ' the third method is stored as 2.
            Me.comGxFangShi.DataBindings.Add("SelectedIndex", ProcessKindDV, "ProcessPriceMode")
            Me.comGXDanwei.DataBindings.Add("Text", ProcessKindDV, "ProcessMetering")
            Me.comGxShuoming.DataBindings.Add("Text", ProcessKindDV, "ProcessMemo1")
        End If

        '----------工艺表的填写----------------
        If Not DataGridView2.CurrentRow Is Nothing Then
            strSql = "SELECT * FROM " & ProcessTableName & " WHERE ProcessKind='" & Replace(CStr(ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessKind")), "'", "''") & "' ORDER BY Sys_RecordNo"
        Else
            strSql = "SELECT * FROM " & ProcessTableName & " WHERE 1=0"
        End If

        FillOriginalTable(ProcessArcDS, ProcessArcDA, strSql, ProcessTableName)
        ProcessArcDT = ProcessArcDS.Tables(ProcessTableName)
        EditBmb = Me.BindingContext.Item(ProcessArcDT)
        ProcessArcDV = New DataView(ProcessArcDT)
        Me.DataGridView1.DataSource = ProcessArcDV
        SetAllGrdStyleB(0, 0, Me.DataGridView1, ListStructDt)
        MakeFormRelationControls()
        ' For YinShua_Process the kind panel is disabled. Otherwise the kind name and price mode
        ' start locked, and CellClick unlocks them only for a kind that has no processes.
        If ProcessTableName = "YinShua_Process" Then
            Me.PalInLeft.Enabled = False
        Else
            Me.txtGxName.ReadOnly = True
            Me.comGxFangShi.Enabled = False
        End If
    End Sub

    Private Sub comGxFangShi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comGxFangShi.SelectedIndexChanged
        ' Keeps the unit and description combos on the same enum row as the method; -1 when the
        ' selection is cleared is ignored.
        If Me.comGxFangShi.SelectedIndex <> -1 Then
            Me.comGXDanwei.SelectedIndex = Me.comGxFangShi.SelectedIndex
            Me.comGxShuoming.SelectedIndex = Me.comGxFangShi.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Adds a kind row with placeholder values, price mode 0 and the first unit and description.
    ''' Selecting the new last grid row moves the bound kind fields onto it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If isModified Then
            MsgBox("请先保存工艺设置！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        Dim tmpDr As DataRow
        tmpDr = ProcessKindDT.NewRow
        Try
            tmpDr("ProcessNo") = "Y"
            tmpDr("ProcessKind") = "工序"
            tmpDr("ProcessPriceMode") = 0
            ' If the unit or description combo is empty, this throws before Rows.Add, so the Catch
            ' shows the message and no row is added.
            tmpDr("ProcessMetering") = Me.comGXDanwei.Items(0)
            tmpDr("ProcessMemo1") = Me.comGxShuoming.Items(0)
            tmpDr("Tag1") = 0
            ProcessKindDT.Rows.Add(tmpDr)
            Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(Me.DataGridView2.RowCount - 1).Cells(0)
            isKindModified = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
        Me.txtGxName.Focus()

    End Sub

    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If isModified Then
            MsgBox("请先保存工艺设置！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If Not Me.DataGridView2.CurrentRow Is Nothing Then
            ' Reloads ProcessArcDT for the selected kind so the check below counts that kind's
            ' processes. isModified is already false here, so no save prompt appears.
            DataGridView2_CellClick(Me.DataGridView2, New DataGridViewCellEventArgs(0, Me.DataGridView2.CurrentRow.Index))
        End If
        If ProcessArcDT.Rows.Count > 0 Then
            MsgBox("请先删除该工序下的‘工艺’，然后删除此工序！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If Not Me.DataGridView2.CurrentRow Is Nothing Then
            Try
                Me.DataGridView2.Rows.RemoveAt(Me.DataGridView2.CurrentRow.Index)
                isKindModified = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saving is refused with a message; nothing is written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        MsgBox("试用版不允许修改工价！", MsgBoxStyle.Exclamation, "提示")
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Reverts only the kind table; process rows are left as they are.
        ProcessKindDT.RejectChanges()
        isKindModified = False
    End Sub

    ''' <summary>
    ''' Before switching kinds, pending process edits are offered for saving through
    ''' UpdOriginalTable. The process table is then cleared and refilled for the clicked kind. This
    ''' needs DataGridView2.CurrentRow to be set.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Me.Cursor = Cursors.WaitCursor
        Dim answer As Integer
        Dim strSql As String

        ' On Cancel, isModified is still cleared, and the Clear below drops the unsaved process
        ' edits.
        If Not DataGridView2.CurrentRow Is Nothing And isModified Then
            answer = MessageBox.Show("数据已变更，需要保存吗？", "询问", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1)
            If answer = DialogResult.OK Then
                UpdOriginalTable(ProcessArcDS, ProcessArcDA, ProcessTableName)
            End If
            isModified = False
        End If
        If ProcessArcDT Is Nothing = False Then
            ProcessArcDT.Clear()
        End If
        strSql = "SELECT * FROM " & ProcessTableName & " WHERE ProcessKind='" & Replace(CStr(ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessKind")), "'", "''") & "' ORDER BY Sys_RecordNo"
        FillOriginalTable(ProcessArcDS, ProcessArcDA, strSql, ProcessTableName)
        ' The kind name and price mode may change only while no process rows exist, because
        ' processes keep the copies they took from the kind when added.
        If Me.DataGridView1.RowCount = 0 Then
            Me.txtGxName.ReadOnly = False
            Me.comGxFangShi.Enabled = True
        Else
            Me.txtGxName.ReadOnly = True
            Me.comGxFangShi.Enabled = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim i, answer As Integer
        Dim tmpDr As DataRow
        Dim tmpCtl As Control

        ' curIsEmpty starts False and is not set elsewhere in this file.
        If curIsEmpty Then
            Exit Sub
        End If
        ' Moving the current cell off the row and back commits any pending grid edit to the bound
        ' row before the command runs. On the last row it moves up and back, and a single-row grid
        ' is left alone.
        If Not DataGridView1.CurrentRow Is Nothing Then
            If DataGridView1.CurrentRow.Index < DataGridView1.RowCount - 1 Then
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("ProcessName")
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("ProcessName")
            ElseIf DataGridView1.CurrentRow.Index = DataGridView1.RowCount - 1 Then
                If DataGridView1.RowCount > 1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("ProcessName")
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("ProcessName")
                End If
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim strButtonTag As String = e.Button.Tag

        Select Case strButtonTag
            Case "Reset"        '重置
                ' Reverts both tables in the shared DataSet and clears both flags.
                ProcessArcDS.RejectChanges()         '放弃所有变更
                isModified = False
                isKindModified = False
            Case "Add"          '增加
                If Me.isKindModified Then
                    MsgBox("请先保存工序设置！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                If DataGridView2.RowCount = 0 Then
                    MsgBox("请先进行工序设置！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                For Each tmpCtl In PaLBox.Controls
                    ' Controls tagged 1 are combos whose choices must exist before a process can
                    ' be added; if any has no items, the add is abandoned through ExitProc.
                    If CInt(tmpCtl.Tag) = 1 Then
                        If CType(tmpCtl, ComboBox).Items.Count = 0 Then
                            MsgBox("需要先期设置的项目没有设置！", MsgBoxStyle.Exclamation, "提示")
                            GoTo ExitProc
                        End If
                    End If
                Next
                '-------------------------------行号的生产-----------------------------
                curRowNumber = curRowNumber + 1
                ' The new number goes into column 0. The Sys_RecordNo query in Load suggests that
                ' column is the record number.
                tmpDr = ProcessArcDT.NewRow
                AddIniRowFromStrDt(tmpDr, ListStructDt)
                tmpDr(0) = curRowNumber
                ' Column i takes its kind and default from item i-1 of ComColKind and ComDefault;
                ' column 0 and the last column are skipped. With 6 columns, i runs from 1 to 4.
                For i = 1 To ProcessArcDT.Columns.Count - 2
                    If CStr(Me.ComColKind.Items(i - 1)) = "数据列" Then
                        tmpDr(i) = Me.ComDefault.Items(i - 1)
                    ElseIf CStr(Me.ComColKind.Items(i - 1)) = "日期列" Then
                        tmpDr(i) = Me.ComDefault.Items(i - 1)
                    ElseIf CStr(Me.ComColKind.Items(i - 1)) = "一般列" AndAlso Not IsDBNull(Me.ComDefault.Items(i - 1)) Then
                        If CStr(Me.ComDefault.Items(i - 1)) = "单张" Then
                            tmpDr(i) = CStr(Me.ComDefault.Items(i - 1))
                        Else
                            tmpDr(i) = CStr(Me.ComDefault.Items(i - 1)) & curRowNumber
                        End If
                    End If
                Next
                '先期的默认列先放上默认值
                For Each tmpCtl In PaLBox.Controls
                    If CInt(tmpCtl.Tag) = 1 Then
                        ' Tagged combos start on their first choice: index 0 when bound on
                        ' SelectedIndex, otherwise the first item's value.
                        If tmpCtl.DataBindings(0).PropertyName = "SelectedIndex" Then
                            tmpDr(tmpCtl.Name) = 0
                        Else
                            tmpDr(tmpCtl.Name) = CType(tmpCtl, ComboBox).Items(0)
                        End If
                    End If
                Next

                Try
                    ' Copies the kind's identity into the process, and also its pricing fields for
                    ' the YinHou and YinQian tables. Tag1 0 marks the row as deletable.
                    If ProcessTableName = "YinHou_Process" Then
                        tmpDr("ProcessNo") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessNo")
                        tmpDr("ProcessKind") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessKind")
                        tmpDr("ProcessPriceMode") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessPriceMode")
                        tmpDr("ProcessMetering") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessMetering")
                        tmpDr("ProcessMemo1") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessMemo1")
                        tmpDr("Tag1") = 0
                    ElseIf ProcessTableName = "YinQian_Process" Then
                        tmpDr("ProcessNo") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessNo")
                        tmpDr("ProcessKind") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessKind")
                        tmpDr("ProcessPriceMode") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessPriceMode")
                        tmpDr("ProcessMetering") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessMetering")
                        tmpDr("ProcessMemo1") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessMemo1")
                        tmpDr("Tag1") = 0
                    ElseIf ProcessTableName = "YinShua_Process" Then
                        tmpDr("ProcessNo") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessNo")
                        tmpDr("ProcessKind") = ProcessKindDV(DataGridView2.CurrentRow.Index)("ProcessKind")
                        tmpDr("Tag1") = 0
                    End If
                    ProcessArcDT.Rows.Add(tmpDr)
                    Try
                        ' Selecting the new last row makes PaLBox show it. A failure to select is
                        ' ignored so that the row and flag still stand.
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells("ProcessName")
                    Catch ex As Exception
                        '什么都不做//
                    End Try
                    isModified = True
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                End Try

            Case "Del"      '删除  行
                If Me.isKindModified Then
                    MsgBox("请先保存工序设置！", MsgBoxStyle.Exclamation, "提示")
                    Exit Select
                End If
                If Not DataGridView1.CurrentRow() Is Nothing Then
                    ' Rows with Tag1 = 1 cannot be deleted from this form.
                    If CInt(DataGridView1.CurrentRow.Cells("Tag1").Value) = 1 Then
                        MsgBox("默认项或者已被使用，不能删除！", MsgBoxStyle.Exclamation, "提示")
                    Else
                        Try
                            DataGridView1.Rows.RemoveAt(Me.DataGridView1.CurrentRow.Index)
                            isModified = True
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                        End Try
                    End If
                End If

            Case "Save"     '保存
                MsgBox("试用版不允许修改工价！", MsgBoxStyle.Exclamation, "提示")
                Exit Select

            Case "Caption"     '表格打印布局
                Dim FormCaption As New frmStyle
                ' On OK, the structure list is reread and the grid restyled so that layout changes
                ' made in frmStyle show at once.
                FormCaption.struTableName = "Stru_" & ProcessTableName
                Dim dr As DialogResult = FormCaption.ShowDialog()
                If dr = DialogResult.OK Then
                    ListStructDt.Clear()
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & ProcessTableName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, Me.DataGridView1, ListStructDt)
                End If

            Case "Exit"     '退出
                ' Closing with unsaved process edits asks for confirmation; unsaved kind edits are
                ' not checked.
                If isModified Then
                    answer = MessageBox.Show("不存盘退出吗？", "询问", _
                     MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                     MessageBoxDefaultButton.Button1)
                    If answer = DialogResult.OK Then
                        Me.Close()
                    End If
                Else
                    Me.Close()
                End If
        End Select
' Every path, including Exit Select and the GoTo above, ends here so the wait cursor is reset.
ExitProc:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Since VerApply is read-only, this dialog is the only way to change it, so isModified is set
    ''' here rather than by a key press.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim frm2 As New frmSelApply
        frm2.iniAplString = Me.ctlVerApply.Text
        frm2.ShowDialog()
        If frm2.DialogResult = DialogResult.OK Then
            Me.ctlVerApply.Text = frm2.applyString
            isModified = True
        End If
    End Sub

    ''' <summary>
    ''' Attached to every generated control, so any typing marks the process data as changed, even
    ''' without a real edit.
    ''' </summary>
    Private Sub EditCtl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        isModified = True
    End Sub

    Private Sub EditCtl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        isModified = True
    End Sub

    '下面是三个打印菜单
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Header strings in order: the global pDanweiName, the form title, the selected kind's
        ' first cell as the query range, and two empty lines.
        Dim prnstr(4) As String
        prnstr(0) = pDanweiName
        prnstr(1) = Me.Text
        If Not Me.DataGridView2.CurrentRow Is Nothing Then
            prnstr(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        prnstr(3) = ""
        prnstr(4) = ""
        Me.rptPrnClass.prnGrd = DataGridView1
        Me.rptPrnClass.txtPrintStr = prnstr
        ' Both print paths set initPaperHeng to True before output.
        Me.rptPrnClass.initPaperHeng = True
        Me.rptPrnClass.PrnGrdResult()      '打印
    End Sub

    '打印预览
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        ' Same header as mnuPrint_Click, but the grid goes to the preview call instead.
        Dim prnstr(4) As String
        prnstr(0) = pDanweiName
        prnstr(1) = Me.Text
        If Not Me.DataGridView2.CurrentRow Is Nothing Then
            prnstr(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        prnstr(3) = ""
        prnstr(4) = ""
        Me.rptPrnClass.prnGrd = DataGridView1
        Me.rptPrnClass.txtPrintStr = prnstr
        Me.rptPrnClass.initPaperHeng = True
        Me.rptPrnClass.PrnGrdResultView()      '预览//
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        ' Only opens the page, header and footer setup; the settings are kept in rptPrnClass for
        ' later prints.
        Me.rptPrnClass.ResultPageSet()      '设置页眉、页脚和页面//
    End Sub
End Class
