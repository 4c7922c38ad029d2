' Lets a user edit per-column display settings held in a structure table: whether each field is
' shown, its caption, width, alignment, number format and edit permission. The load handler picks
' which visibility, width and permission columns to use from struDisPart and struMdfPart. It then
' fills UpdateDS through UpdateDA and binds a DataView of that table to DataGrid1 with a fixed
' table style. Save commits the pending grid edit, checks that every caption is non-empty and that
' at least one row is visible, then writes changes back through the same dataset and adapter.
' Callers must set struTableName and both part numbers before the form loads, since the load
' handler reads them only once.
Imports System.Data.SqlClient

Public Class frmStyle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also serves as the DataSet table name and the grid table style mapping name, so the style
    ''' only takes effect when these match.
    ''' </summary>
    Public struTableName As String   ' 输入参数：表名
    ''' <summary>
    ''' 0 selects FieldVisible and FieldWidth, and 1 through 7 select the pair with the matching L
    ''' suffix; for example, 3 gives FieldVisibleL3 and FieldWidthL3.
    ''' </summary>
    Public struDisPart As Integer = 0  ' 输入参数：显示部分。0=Stru_Printing；1=L1；2=L2...
    ''' <summary>
    ''' 0 maps to FieldAllowModify, and 1 through 5 map to FieldAllowModifyL1 through
    ''' FieldAllowModifyL5.
    ''' </summary>
    Public struMdfPart As Integer = 0 ' 输入参数：修改权限部分。0=Stru_Printing；1=L1；2=L2...

    Dim dspField As String   ' 显示部分的字段名
    Dim dspFldWidth As String  ' 显示部分的列宽度字段名
    Dim mdfField As String   ' 权限部分的字段名

    ''' <summary>
    ''' UpdateDS and UpdateDA are filled together at load and passed back together on save, so the
    ''' update runs against the same table that was loaded.
    ''' </summary>
    Dim UpdateDS As New DataSet ' 用于更新数据的DataSet
    Dim UpdateDA As New SqlDataAdapter
    Dim UpdateDt As DataTable
    Dim Bmb As BindingManagerBase    ' 用于绑定datagrid的BindingManagerBase
    Dim allowIndexChg As Boolean = False

    Private Sub frmStyle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 根据输入参数struDisPart,设置结构表中字段名称
        If struDisPart = 0 Then
            dspField = "FieldVisible"
            dspFldWidth = "FieldWidth"
        ElseIf struDisPart = 1 Then
            dspField = "FieldVisibleL1"
            dspFldWidth = "FieldWidthL1"
        ElseIf struDisPart = 2 Then
            dspField = "FieldVisibleL2"
            dspFldWidth = "FieldWidthL2"
        ElseIf struDisPart = 3 Then
            dspField = "FieldVisibleL3"
            dspFldWidth = "FieldWidthL3"
        ElseIf struDisPart = 4 Then
            dspField = "FieldVisibleL4"
            dspFldWidth = "FieldWidthL4"
        ElseIf struDisPart = 5 Then
            dspField = "FieldVisibleL5"
            dspFldWidth = "FieldWidthL5"
        ElseIf struDisPart = 6 Then
            dspField = "FieldVisibleL6"
            dspFldWidth = "FieldWidthL6"
        ElseIf struDisPart = 7 Then
            dspField = "FieldVisibleL7"
            dspFldWidth = "FieldWidthL7"
        End If

        If struMdfPart = 0 Then
            mdfField = "FieldAllowModify"
        ElseIf struMdfPart = 1 Then
            mdfField = "FieldAllowModifyL1"
        ElseIf struMdfPart = 2 Then
            mdfField = "FieldAllowModifyL2"
        ElseIf struMdfPart = 3 Then
            mdfField = "FieldAllowModifyL3"
        ElseIf struMdfPart = 4 Then
            mdfField = "FieldAllowModifyL4"
        ElseIf struMdfPart = 5 Then
            mdfField = "FieldAllowModifyL5"
        End If
        '
        ' 为DataGrid1设置DataSource
        '
        Dim sqlstr As String = "SELECT FieldID," & dspField & ",FieldCaption," & dspFldWidth & ",FieldAlignment,FieldFormatString," & mdfField & " FROM " & struTableName & " WHERE FieldEnable=1 ORDER BY FieldID"
        ' The query reads only the chosen part's columns plus the shared ones, restricted to
        ' FieldEnable=1 and ordered by FieldID, so disabled fields are neither shown nor changed.
        FillOriginalTable(UpdateDS, UpdateDA, sqlstr, struTableName)
        UpdateDt = UpdateDS.Tables(struTableName)
        Bmb = Me.BindingContext(UpdateDS, struTableName)

        Dim UpdateDv As DataView
        ' The view forbids adding and deleting rows, so users can only edit the existing field
        ' settings.
        UpdateDv = New DataView(UpdateDt)
        UpdateDv.AllowDelete = False
        UpdateDv.AllowNew = False
        UpdateDv.AllowEdit = True
        DataGrid1.DataSource = UpdateDv
        ' Must run after dspField, dspFldWidth and mdfField are set, because the column styles map
        ' to those names.
        SetTableStyle()

        ' 检查操作权限
        Dim blnPermit As Boolean
        ' Without the permission the grid still accepts edits, but the save button is disabled, so
        ' nothing is written back.
        blnPermit = havePermit("P19", CurrentUserName)
        If Not blnPermit Then
            MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
            btnSave.Enabled = False
        End If

        Dim TooltipMsg As ToolTip
        TooltipMsg = New ToolTip()
        TooltipMsg.SetToolTip(DataGrid1, "对齐方式：0 表示齐左，1 表示居中，2 表示齐右" + Chr(13) + Chr(10) + "数字格式：n0 表示不显示小数，n1 表示显示1位小数，n2 表示显示2位小数，依次类推")

    End Sub

    Private Sub SetTableStyle()
        Dim TableStyle1 As New System.Windows.Forms.DataGridTableStyle
        TableStyle1.RowHeaderWidth = 20
        TableStyle1.AllowSorting = False
        ' The grid applies this style because its mapping name matches the name of the bound
        ' view's table.
        TableStyle1.MappingName = struTableName
        ' 是否可见列
        Dim ColStyleVisible As New System.Windows.Forms.DataGridBoolColumn
        ColStyleVisible.MappingName = dspField
        ColStyleVisible.HeaderText = "显示"
        ' With AllowNull set to False the checkbox has only two states, true and false.
        ColStyleVisible.AllowNull = False
        ColStyleVisible.Width = 40
        ' 列名称
        Dim ColStyleName As New System.Windows.Forms.DataGridTextBoxColumn
        ColStyleName.MappingName = "FieldCaption"
        ColStyleName.HeaderText = "列名称"
        ColStyleName.Width = 70
        ' For these four tables the caption column cannot be edited.
        If struTableName = "Stru_YinHou_Process" Or struTableName = "Stru_YinQian_Process" Or struTableName = "Stru_YinShua_Process" Or struTableName = "Stru_ZhuangDing_Process" Then
            ColStyleName.ReadOnly = True
        End If
        ' 列宽度
        Dim ColStyleWidth As New System.Windows.Forms.DataGridTextBoxColumn
        ColStyleWidth.MappingName = dspFldWidth
        ColStyleWidth.HeaderText = "列宽(像素)"
        ColStyleWidth.Width = 60
        ' 列对齐
        Dim ColStyleAlignment As New System.Windows.Forms.DataGridTextBoxColumn
        ColStyleAlignment.MappingName = "FieldAlignment"
        ColStyleAlignment.HeaderText = "对齐"
        ColStyleAlignment.NullText = ""
        ColStyleAlignment.Width = 50
        ' 列格式
        Dim ColStyleFormat As New System.Windows.Forms.DataGridTextBoxColumn
        ColStyleFormat.MappingName = "FieldFormatString"
        ColStyleFormat.HeaderText = "格式"
        ColStyleFormat.NullText = ""
        ColStyleFormat.Width = 40
        ' 允许编辑
        Dim ColStyleModify As New System.Windows.Forms.DataGridBoolColumn
        ColStyleModify.MappingName = mdfField
        ColStyleModify.HeaderText = "允许编辑"
        ColStyleModify.AllowNull = False
        ColStyleModify.Width = 60
        ' 添加列风格
        TableStyle1.GridColumnStyles.Add(ColStyleVisible)
        TableStyle1.GridColumnStyles.Add(ColStyleName)
        TableStyle1.GridColumnStyles.Add(ColStyleWidth)
        TableStyle1.GridColumnStyles.Add(ColStyleAlignment)
        TableStyle1.GridColumnStyles.Add(ColStyleFormat)
        TableStyle1.GridColumnStyles.Add(ColStyleModify)
        ' 添加表格风格
        DataGrid1.TableStyles.Add(TableStyle1)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Pushes the current cell's pending edit into the row before validation, then ends the
        ' binding edit; without this the last typed value would be missed.
        DataGrid1.EndEdit(DataGrid1.TableStyles(0).GridColumnStyles(DataGrid1.CurrentCell.ColumnNumber), DataGrid1.CurrentCell.RowNumber, False)
        Me.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).EndCurrentEdit()
        Dim myDt As DataTable = UpdateDS.Tables(struTableName)

        Dim i As Integer
        ' 统计选中的选择框数量
        Dim iCount As Integer = 0
        ' 标题不能为空
        For i = 0 To myDt.Rows.Count - 1
            ' A single empty or null caption aborts the whole save, and nothing is written.
            If IsDBNull(myDt.Rows(i)("FieldCaption")) OrElse CStr(myDt.Rows(i)("FieldCaption")) = "" Then
                MsgBox("列标题不能为空！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
        Next
        '
        For i = 0 To myDt.Rows.Count - 1
            ' A null visibility value counts as not shown; for example, rows holding True, Null
            ' and False give iCount 1, which is enough to save.
            If Not IsDBNull(myDt.Rows(i).Item(dspField)) AndAlso myDt.Rows(i).Item(dspField) Then
                iCount += 1
            End If
        Next
        If iCount > 0 Then
            Call UpdOriginalTable(UpdateDS, UpdateDA, struTableName)
        Else
            MsgBox("请至少选中一项！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If

        ' The OK result lets the caller tell a saved close apart from the exit button, which
        ' closes without setting it.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSelALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelALL.Click
        Dim myDt As DataTable = UpdateDS.Tables(struTableName)
        Dim i As Integer
        For i = 0 To myDt.Rows.Count - 1
            ' Changes the underlying table directly; the bound grid shows the change, but nothing
            ' is stored until save.
            myDt.Rows(i).Item(dspField) = True
        Next

    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        Dim myDt As DataTable = UpdateDS.Tables(struTableName)
        Dim i As Integer
        For i = 0 To myDt.Rows.Count - 1
            ' Clearing every row leaves a state that save rejects until at least one row is
            ' checked again.
            myDt.Rows(i).Item(dspField) = False
        Next

    End Sub

End Class
