' Maintains the rows of a process-kind table through a form whose edit controls are built at load
' time from a matching "Stru_" structure table. Load fills a DataSet and DataView, builds the
' bound controls in PalBox and styles the grid from the structure rows. Toolbar buttons then act
' on that in-memory table: reset, add a row seeded from per-column defaults, delete, re-read the
' structure after editing it, or close. The isModified flag is shared state: key presses, added or
' deleted rows and dialog edits of the VerApply field set it, Reset clears it, and Exit asks for
' confirmation when it is set.
Imports System.Data.SqlClient


Partial Public Class frmZhuangDingSet
    Inherits System.Windows.Forms.Form

    Public tableProcessKindName As String = "ZhuangDing_Process"  'DefaultProcessKindText.Text 用于与该窗体相关的工艺名
    ''' <summary>
    ''' When True, every toolbar button does nothing.
    ''' </summary>
    Private curIsEmpty As Boolean = False '有无记录，有就为False
    Private isModified As Boolean = False   '返回值，标识是否需要保存
    ''' <summary>
    ''' Starts at 0 and is only incremented by Add, so the first added row gets suffix 1; Reset does
    ''' not lower it, so numbering keeps rising.
    ''' </summary>
    Private curRowNumber As Int32    '表示有多少个加工过程了,决定默认名字后的添加数字。
    Private rptPrnClass As New PrnArcClassB   '报表打印组件

    Dim ProcessKindDS As New DataSet()
    Dim ProcessKindDA As New SqlDataAdapter()
    Dim ProcessKindDT As DataTable
    Dim ProcessKindDV As DataView
    Dim EditBmb As BindingManagerBase

    Dim WithEvents ctlVerApply As System.Windows.Forms.TextBox
    Private isApplyEditing As Boolean = False   '由btnApply对话框改写ctlVerApply时为True
    ''' <summary>
    ''' Holds all structure rows ordered by FieldID, disabled fields included; it is used for grid
    ''' styling and for seeding new rows.
    ''' </summary>
    Dim ListStructDt As DataTable


#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器所必需的
        InitializeComponent()

    End Sub

    Private Sub MakeFormRelationControls()
        ' Only enabled fields get an edit control, in FieldID order.
        Dim strSqlFormStru As String = "SELECT * FROM Stru_" & tableProcessKindName & " WHERE FieldEnable=1 ORDER BY FieldID"
        Call CreateControlsFromStru(strSqlFormStru, ComDefault, ComColKind, ProcessKindDV, tableProcessKindName, DataGridView1, PalBox, New System.Windows.Forms.Panel(), New System.Windows.Forms.TabControl(), "一般档案", 240)  '可以放到单元里以方便调用2004/6/15
        '处理ctlVerApply,和 btnApply
        Dim crlTemp As Control
        For Each crlTemp In PalBox.Controls
            ' Any keystroke in a generated control marks the form as modified, even if the value
            ' does not change.
            AddHandler crlTemp.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf EditCtl_KeyPress)
            If crlTemp.Name = "VerApply" Then
                ' The VerApply control is made read-only so that its text changes only through the
                ' btnApply dialog, placed 244 pixels to its right.
                ctlVerApply = crlTemp
                ctlVerApply.ReadOnly = True
                btnApply.Enabled = True
                btnApply.Visible = True
                btnApply.Location = New System.Drawing.Point(crlTemp.Left + 244, crlTemp.Top)
            End If
        Next
    End Sub

    Private Sub ctlVerApply_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlVerApply.TextChanged
        If isApplyEditing Then isModified = True
    End Sub

    Private Sub EditCtl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        isModified = True
    End Sub


#End Region

    Private Sub frmZhuangDingSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Read first because the Add button seeds new rows from it and the grid is styled from it
        ' below.
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableProcessKindName & " ORDER BY FieldID")
        Dim selsql As String = "SELECT * FROM " & tableProcessKindName & " ORDER BY ProcessNo"
        Call FillOriginalTable(ProcessKindDS, ProcessKindDA, selsql, tableProcessKindName)
        ProcessKindDT = ProcessKindDS.Tables(tableProcessKindName)
        ' The view must exist before MakeFormRelationControls, which receives it for binding.
        ProcessKindDV = New DataView(ProcessKindDT)
        ' Rows are added only through the Add button's code, never by the grid's new-row line.
        ProcessKindDV.AllowNew = False
        EditBmb = Me.BindingContext(ProcessKindDT)
        Call MakeFormRelationControls()

        DataGridView1.DataSource = ProcessKindDV
        Call SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If curIsEmpty Then Exit Sub
        ' Moves the current cell to a neighbouring row and back so the grid leaves and re-enters
        ' the row, pushing pending edits into the bound row before the button's action. With a
        ' single row neither branch runs.
        If Not DataGridView1.CurrentRow Is Nothing Then
            If DataGridView1.CurrentRow.Index < DataGridView1.RowCount - 1 Then
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("ProcessKind")
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("ProcessKind")
            ElseIf DataGridView1.CurrentRow.Index = DataGridView1.RowCount - 1 AndAlso DataGridView1.RowCount > 1 Then
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("ProcessKind")
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("ProcessKind")
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim BtnTag As String  ' 用以标识按钮。
        BtnTag = CStr(e.Button.Tag)

        Select Case BtnTag
            Case "Reset"
                ' Undoes every change since the last accept, including added and removed rows.
                ProcessKindDS.RejectChanges()
                isModified = False

            Case "Add"
                Dim crlTemp As Control
                For Each crlTemp In PalBox.Controls
                    ' Controls tagged 1 are treated as ComboBoxes; if any has no items, Exit
                    ' Select skips the rest of Add and the cursor is still reset below.
                    If CInt(crlTemp.Tag) = 1 Then
                        If CType(crlTemp, ComboBox).Items.Count = 0 Then
                            MsgBox("需要先期设置的项目没有设置！", MsgBoxStyle.Exclamation, "提示")
                            Exit Select
                        End If
                    End If
                Next
                Dim myNewRow As DataRow
                myNewRow = ProcessKindDT.NewRow()
                Call AddIniRowFromStrDt(myNewRow, ListStructDt)   '填入前面的几个系统字段
                curRowNumber = curRowNumber + 1
                Dim i As Int32
                ' ComColKind and ComDefault are read by the same index as the table columns; the
                ' last column is skipped.
                For i = 0 To ProcessKindDT.Columns.Count - 2     ' 减去最后一列,绑定列.
                    '***数据列
                    If CStr(ComColKind.Items(i)) = "数据列" Then
                        myNewRow.Item(i) = ComDefault.Items(i)
                        '***日期列
                    ElseIf CStr(ComColKind.Items(i)) = "日期列" Then
                        myNewRow.Item(i) = ComDefault.Items(i)
                        '***一般列
                    ElseIf CStr(ComColKind.Items(i)) = "一般列" Then
                        ' A DBNull default leaves the value set by AddIniRowFromStrDt. Otherwise,
                        ' with default "工序" and curRowNumber 3 the cell becomes "工序3", while
                        ' "书刊/画册" is copied without a number.
                        If Not IsDBNull(ComDefault.Items(i)) Then
                            If CStr(ComDefault.Items(i)) = "书刊/画册" Then
                                myNewRow.Item(i) = CType(ComDefault.Items(i), String)
                            Else
                                myNewRow.Item(i) = CType(ComDefault.Items(i), String) & curRowNumber
                            End If
                        End If
                    End If
                Next
                Dim crlTemp1 As Control
                For Each crlTemp1 In PalBox.Controls
                    If CInt(crlTemp1.Tag) = 1 Then
                        ' Controls bound through SelectedIndex get index 0; others get their first
                        ' list item.
                        If crlTemp1.DataBindings(0).PropertyName = "SelectedIndex" Then
                            myNewRow.Item(crlTemp1.Name) = 0
                        Else
                            myNewRow.Item(crlTemp1.Name) = CType(crlTemp1, ComboBox).Items(0)
                        End If
                    End If
                Next
                ' Tag1 0 marks a user-added row, which Del may remove; rows with Tag1 1 are
                ' protected.
                myNewRow.Item("Tag1") = 0
                ProcessKindDT.Rows.Add(myNewRow)
                Try
                    ' Selects the new last row; a failure, such as a missing ProcessKind column,
                    ' is ignored.
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells("ProcessKind")
                Catch ex As Exception
                End Try
                isModified = True

            Case "Del"
                If Not DataGridView1.CurrentRow Is Nothing Then
                    If CInt(DataGridView1.CurrentRow.Cells("Tag1").Value) = 1 Then
                        MsgBox("默认项，不能删除！", MsgBoxStyle.Exclamation, "提示")
                    Else
                        Try
                            ' Removing the grid row removes it from the bound view and table, so
                            ' Reset can still restore it.
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            isModified = True
                        Catch Err As Exception
                            MsgBox(Err.Message, MsgBoxStyle.Exclamation, "提示")
                        End Try
                    End If
                End If

            Case "Save"
                MsgBox("试用版不允许修改工价！", MsgBoxStyle.Exclamation, "提示")
            Case "Caption"      '编辑工艺类型的表头
                Dim myFormStyle As New frmStyle
                myFormStyle.struTableName = "Stru_" & tableProcessKindName
                Dim tmpiii As DialogResult
                tmpiii = myFormStyle.ShowDialog()
                ' Only the grid is restyled from the re-read structure; the edit controls in
                ' PalBox are not rebuilt.
                If tmpiii = DialogResult.OK Then
                    ListStructDt.Clear()
                    '重新读取表结构
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableProcessKindName & " ORDER BY FieldID")
                    Call SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
                End If
            Case "Exit"
                ' Unsaved changes need confirmation; Cancel keeps the form open.
                If isModified Then
                    If MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                        Me.Close()
                    End If
                Else
                    Me.Close()
                End If
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim selApplyForm As New frmSelApply
        selApplyForm.iniAplString = ctlVerApply.Text
        selApplyForm.ShowDialog()
        If selApplyForm.DialogResult = DialogResult.OK Then
            ' The flag is set only around this assignment, so data-binding updates of the field
            ' during row changes do not mark the form modified.
            isApplyEditing = True
            ctlVerApply.Text = selApplyForm.applyString
            isApplyEditing = False
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Header strings for the report: unit name, form caption and three empty lines.
        Dim textToPrint(4) As String
        textToPrint(0) = pDanweiName
        textToPrint(1) = Me.Text
        textToPrint(2) = ""
        textToPrint(3) = ""
        textToPrint(4) = ""
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = textToPrint
        rptPrnClass.initPaperHeng = True
        rptPrnClass.PrnGrdResult()
    End Sub

    ''' <summary>
    ''' Same setup as mnuPrint_Click but shows a preview instead of printing.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim textToPrint(4) As String
        textToPrint(0) = pDanweiName
        textToPrint(1) = Me.Text
        textToPrint(2) = ""
        textToPrint(3) = ""
        textToPrint(4) = ""
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = textToPrint
        rptPrnClass.initPaperHeng = True
        rptPrnClass.PrnGrdResultView()
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
