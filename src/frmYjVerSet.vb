' Maintains the rows of one settings table, named by tableArcOrIniName, through a grid plus a
' panel of generated edit controls, with add, delete, copy, paste, reset, column-caption and print
' commands. Load reads the table's Stru_ description and its data, builds the edit controls from
' the enabled description rows, then binds and styles the grid. Every toolbar command first moves
' the grid's current cell away and back. Key presses, changes to the VerApply box and row changes
' set isModified, which Exit checks before closing without saving.
Imports System
Public Class frmYjVerSet

    ''' <summary>
    ''' Must be set before the form loads, because every query here appends it to "Stru_" or uses it
    ''' as the table name.
    ''' </summary>
    Public tableArcOrIniName As String  '通道名称，如 YinJian_Version
    Dim curIsEmpty As Boolean = False '标志字符串是否为空
    Dim isModified As Boolean = False
    ''' <summary>
    ''' Counter used only to number default names in Add; it starts at 0 and grows by one per Add.
    ''' </summary>
    Dim curRowNumber As Integer '当前操作行
    Dim rptPrnClass As New PrnArcClassB '预览打印类

    ''' <summary>
    ''' Holds the view row picked by Copy until Store pastes it; it can go stale if that row is
    ''' later deleted.
    ''' </summary>
    Dim dtRowC As DataRowView '复制的记录
    Dim ArcOrIniDS As New DataSet
    Dim ArcOrIniDT As DataTable
    Dim ArcOrIniDV As DataView
    Dim ArcOrIniDA As New SqlClient.SqlDataAdapter
    Dim EditBmb As BindingManagerBase
    Private WithEvents ctlVerApply As TextBox
    ''' <summary>
    ''' Field description rows (all fields, not only enabled ones), used for new-row initialisation
    ''' and grid styling.
    ''' </summary>
    Dim ListStructDt As DataTable   '描述表结构的表

    Private Sub MakeFormRelationControls()
        Dim ctrl As Control

        ' Only enabled description rows get edit controls, ordered by FieldID.
        Dim sqlStru As String = "SELECT * FROM Stru_" & _
            tableArcOrIniName & " WHERE FieldEnable=1 ORDER BY FieldID"
        CreateControlsFromStru(sqlStru, ComDefault, ComColKind, ArcOrIniDV, tableArcOrIniName, _
               DataGridView1, PalBox, New Panel, New TabControl, "印件规格", 270)

        '设置事件
        For Each ctrl In PalBox.Controls
            AddHandler ctrl.KeyPress, AddressOf Me.EditCtl_KeyPress
            ' For the version table, the VerApply box is read-only and edited only through
            ' btnApply, placed 274 pixels right of the box's left edge.
            If tableArcOrIniName = "YinJian_Version" AndAlso ctrl.Name = "VerApply" Then
                ctlVerApply = ctrl
                ctlVerApply.ReadOnly = True
                btnApply.Enabled = True
                btnApply.Visible = True
                btnApply.Location = New Point(ctrl.Left + 274, ctrl.Top)
            End If
        Next

    End Sub

    Private Sub ctlVerApply_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlVerApply.TextChanged
        isModified = True
    End Sub

    Private Sub EditCtl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        isModified = True
    End Sub

    Private Sub frmYjVerSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlString As String

        ' Order matters: the description and the DataView must exist before
        ' MakeFormRelationControls, which receives ArcOrIniDV.
        sqlString = "SELECT * FROM Stru_" & tableArcOrIniName & " ORDER BY FieldID"
        ListStructDt = InstanceReadOnlyDt(sqlString)

        sqlString = "SELECT * FROM " & tableArcOrIniName & " ORDER BY NameID"
        FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlString, tableArcOrIniName)

        ArcOrIniDT = ArcOrIniDS.Tables(tableArcOrIniName)
        ArcOrIniDV = New DataView(ArcOrIniDT)
        EditBmb = Me.BindingContext(ArcOrIniDT)

        MakeFormRelationControls()

        DataGridView1.DataSource = ArcOrIniDV
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)

    End Sub


    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim col As Control
        Dim ret As Integer
        ' Before the command runs, the current cell moves to the next row and back, or at the last
        ' row to the previous row and back. Leaving the row this way ends any edit in progress so
        ' its value reaches the table. A single-row grid is not moved.
        If curIsEmpty Then Exit Sub
        If Not DataGridView1.CurrentRow Is Nothing Then
            If DataGridView1.CurrentRow.Index < DataGridView1.RowCount - 1 Then
                DataGridView1.CurrentCell = _
                    DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("YinJianVerName")
                DataGridView1.CurrentCell = _
                DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("YinJianVerName")
            ElseIf DataGridView1.CurrentRow.Index = DataGridView1.RowCount - 1 _
                AndAlso DataGridView1.RowCount > 1 Then
                DataGridView1.CurrentCell = _
                DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells("YinJianVerName")
                DataGridView1.CurrentCell = _
                    DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells("YinJianVerName")
            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        Select Case CStr(e.Button.Tag)

            Case "Reset" '重置
                ' Undoes every uncommitted change in the data set, including adds, deletes and
                ' pastes.
                ArcOrIniDS.RejectChanges()
                isModified = False

            Case "Add"
                Dim newRow As DataRow
                Dim i As Integer


                ' Controls tagged 1 are treated as combo boxes that must already hold choices. If
                ' any is empty, the add is abandoned through endsub so the cursor is still
                ' restored.
                For Each col In PalBox.Controls
                    If CInt(col.Tag) = 1 AndAlso CType(col, ComboBox).Items.Count = 0 Then
                        MsgBox("需要先期设置的项目没有设置！", MsgBoxStyle.Exclamation, "提示")
                        GoTo endsub
                    End If
                Next

                curRowNumber = curRowNumber + 1
                newRow = ArcOrIniDT.NewRow
                '初始化
                AddIniRowFromStrDt(newRow, ListStructDt)

                ' ComColKind and ComDefault are read by column position, stopping one short of the
                ' last column. Data columns take the default, date columns take today, and general
                ' columns take the default text plus the counter. For example, a default of "版本"
                ' on the third add gives "版本3", while "单张" is kept unchanged.
                For i = 0 To ArcOrIniDT.Columns.Count - 2
                    If CStr(ComColKind.Items(i)) = "数据列" Then
                        newRow(i) = ComDefault.Items(i)
                    ElseIf CStr(ComColKind.Items(i)) = "日期列" Then
                        newRow(i) = Today.Date
                    ElseIf CStr(ComColKind.Items(i)) = "一般列" AndAlso Not IsDBNull(ComDefault.Items(i)) Then
                        If CStr(ComDefault.Items(i)) = "单张" Then
                            newRow(i) = CStr(ComDefault.Items(i))
                        Else
                            newRow(i) = CStr(ComDefault.Items(i)) & CStr(curRowNumber)
                        End If
                    End If
                Next

                For Each col In PalBox.Controls
                    ' Each tagged combo preselects its first choice, or index 0 when it is bound
                    ' through SelectedIndex.
                    If CInt(col.Tag) = 1 Then
                        If col.DataBindings(0).PropertyName = "SelectedIndex" Then
                            newRow(col.Name) = 0
                        Else
                            newRow(col.Name) = CType(col, ComboBox).Items.Item(0)
                        End If
                    End If
                Next
                ' Tag1 = 0 marks a non-default row; Del refuses rows whose Tag1 is 1.
                newRow("Tag1") = 0
                ArcOrIniDT.Rows.Add(newRow)
                ' Selects the new last grid row; a failure here, such as a missing column, is
                ' ignored because the row is already added.
                Try
                    DataGridView1.CurrentCell = _
                        DataGridView1.Rows(DataGridView1.RowCount - 1).Cells("YinJianVerName")
                Catch ex As Exception
                End Try

                isModified = True
            Case "Del" '删除

                '如果是默认项，则不删除
                If Not DataGridView1.CurrentRow Is Nothing Then
                    If CInt(DataGridView1.CurrentRow.Cells("Tag1").Value) = 1 Then
                        MsgBox("默认项，不能删除！", MsgBoxStyle.Exclamation, "提示")
                    Else
                        Try
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            isModified = True
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                        End Try
                    End If
                End If

            Case "Copy"
                '复制
                If Not DataGridView1.CurrentRow Is Nothing Then
                    ' Takes the view row at the grid's index, so it depends on the grid showing
                    ' ArcOrIniDV in the same order.
                    dtRowC = ArcOrIniDV.Item(DataGridView1.CurrentRow.Index)
                End If

            Case "Store" '粘贴
                ' Pasting is skipped if the copied row has since been deleted or detached.
                If Not dtRowC Is Nothing AndAlso dtRowC.Row.RowState <> DataRowState.Deleted _
                    AndAlso dtRowC.Row.RowState <> DataRowState.Detached Then
                    Dim newRow As DataRow
                    Dim i As Integer

                    newRow = ArcOrIniDT.NewRow
                    ' Copies every column, including Tag1, so a pasted default row is also
                    ' protected from deletion.
                    For i = 0 To ArcOrIniDT.Columns.Count - 1
                        newRow(i) = dtRowC(i)
                    Next i
                    ArcOrIniDT.Rows.Add(newRow)

                    isModified = True
                End If

            Case "Save"
                ' Save only shows a message; nothing is written to the database and isModified
                ' stays as it is.
                MsgBox("试用版不允许修改！", MsgBoxStyle.Exclamation, "提示")
            Case "Caption"

                Dim tempForm As New frmStyle
                tempForm.struTableName = "Stru_" & tableArcOrIniName
                ' After frmStyle confirms, the description is reloaded so the grid picks up the
                ' edited captions and styles.
                If tempForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ListStructDt.Clear()
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableArcOrIniName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
                End If
                tempForm.Dispose()

            Case "Exit" '退出窗体
                If isModified Then
                    ret = MessageBox.Show("不存盘退出吗？", "询问", _
                        MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    ' Closes only on OK, whose DialogResult value is 1; Cancel keeps the form open
                    ' with its edits.
                    If ret = 1 Then
                        Me.Close()
                    End If
                Else
                    Me.Close()
                End If

        End Select

endsub:
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim newfrm As New frmSelApply
        ' The picker starts from the current text; on OK the returned text is written back, and
        ' TextChanged then sets isModified.
        newfrm.iniAplString = ctlVerApply.Text
        newfrm.ShowDialog()
        If newfrm.DialogResult = Windows.Forms.DialogResult.OK Then
            ctlVerApply.Text = newfrm.applyString
        End If
        newfrm.Dispose()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Slot 0 takes pDanweiName and slot 1 the window title; the last three stay empty.
        Dim txtPrintStr(4) As String


        txtPrintStr(0) = pDanweiName
        txtPrintStr(1) = Me.Text
        txtPrintStr(2) = ""
        txtPrintStr(3) = ""
        txtPrintStr(4) = ""


        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = txtPrintStr
        ' Both print paths set initPaperHeng to False before handing the grid to the print class.
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResult()

    End Sub

    ''' <summary>
    ''' Fills the same header text as mnuPrint but calls PrnGrdResultView instead of PrnGrdResult.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim txtPrintStr(4) As String


        txtPrintStr(0) = pDanweiName
        txtPrintStr(1) = Me.Text
        txtPrintStr(2) = ""
        txtPrintStr(3) = ""
        txtPrintStr(4) = ""


        rptPrnClass.prnGrd = DataGridView1
        rptPrnClass.txtPrintStr = txtPrintStr
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResultView()
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        ' Page settings live in rptPrnClass, which is kept for the life of the form, so they apply
        ' to later print and preview calls.
        rptPrnClass.ResultPageSet()
    End Sub

End Class
