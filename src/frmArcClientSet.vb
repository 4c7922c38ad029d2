' Edits one record of the table named by tableNameStr through controls built at load time from its
' structure table. Load fills the DataSet from sqlAdd or sqlModify according to isAdded, binds the
' form, builds the controls and, when adding, seeds one new row. Saving checks required fields,
' writes the table back, then starts a fresh row or closes.
Option Strict Off
Option Explicit On
Partial Class frmArcClientSet
    ''' <summary>
    ''' Callers set tableNameStr, isAdded and the matching SQL text before the form loads, because
    ''' Load reads them only once.
    ''' </summary>
    Public tableNameStr As String = ""
    Public isAdded As Boolean = True
    Public sqlModify As String = ""
    Public sqlAdd As String = ""
    Dim ArcOrIniDS As New DataSet
    Dim ArcOrIniDT As DataTable
    Dim ArcOrIniDA As New SqlClient.SqlDataAdapter
    Dim ArcOrIniBmb As BindingManagerBase
    Dim isModified As Boolean = False

    '建立FORM上除TextBox之控件
    Private Sub MakeFormRelationControls()
        Dim EditCtl As Control
        ' Only enabled fields are used, ordered by FieldID. AddRow later reads ComDefault and
        ' ComColKind by the table's column index.
        CreateControlsFromStru("SELECT * FROM Stru_" & tableNameStr & " WHERE FieldEnable=1 ORDER BY FieldID", ComDefault, ComColKind, ArcOrIniDT, tableNameStr, New DataGrid, PaLP1, PaLP2, TabCtl, "客户档案", 280)
#Region "对所有编辑控件"
        ' Key presses in every control of the three panels go to EditCtl_KeyPress, which sets the
        ' isModified flag that btnExit_Click checks.
        For Each EditCtl In PalBox.Controls
            AddHandler EditCtl.KeyPress, AddressOf EditCtl_KeyPress
        Next
        For Each EditCtl In PaLP1.Controls
            AddHandler EditCtl.KeyPress, AddressOf EditCtl_KeyPress
        Next
        For Each EditCtl In PaLP2.Controls
            AddHandler EditCtl.KeyPress, AddressOf EditCtl_KeyPress
        Next
#End Region '结束'对所有编辑控件的处理
    End Sub

    Private Sub frmArcClientSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If isAdded Then
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlAdd, tableNameStr)
        ElseIf Not isAdded Then
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlModify, tableNameStr)
        End If
        ' The table and the binding manager are taken before the controls are built, because
        ' MakeFormRelationControls receives ArcOrIniDT.
        ArcOrIniDT = ArcOrIniDS.Tables(tableNameStr)
        ArcOrIniBmb = Me.BindingContext(ArcOrIniDS, tableNameStr)

        MakeFormRelationControls()
        If isAdded Then AddRow()
    End Sub
    Private Sub AddRow()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        '新加一行
        ArcOrIniDT.Clear()
        Dim EditCtl As Control
        Dim i As Integer
        Dim NewRow As DataRow
        NewRow = ArcOrIniDT.NewRow
        For i = 0 To ArcOrIniDT.Columns.Count - 1
            ' Item i of ComColKind and ComDefault pairs with column i. The date kind gets today's
            ' date and the yes/no kind gets True. The general kind gets the default as text unless
            ' it is DBNull. Any other kind keeps the column's own default.
            If CStr(ComColKind.Items(i)) = "数据列" Then
                NewRow.Item(i) = ComDefault.Items(i)
            ElseIf CStr(ComColKind.Items(i)) = "日期列" Then
                NewRow.Item(i) = Today.Date
            ElseIf CStr(ComColKind.Items(i)) = "一般列" Then
                If Not IsDBNull(ComDefault.Items(i)) Then
                    NewRow.Item(i) = CStr(ComDefault.Items(i))
                End If
            ElseIf CStr(ComColKind.Items(i)) = "是否列" Then
                NewRow.Item(i) = True
            End If
        Next

#Region "填入默认值和默认数据"
        For Each EditCtl In PaLP1.Controls
            ' Controls tagged 1 are required. One bound on SelectedIndex starts at 0. Any other
            ' must be a ComboBox with at least one item, and it gets its first item.
            If CInt(EditCtl.Tag) = 1 Then
                If CType(EditCtl, Control).DataBindings(0).PropertyName = "SelectedIndex" Then
                    NewRow.Item(EditCtl.Name) = 0
                Else
                    NewRow.Item(EditCtl.Name) = CType(EditCtl, ComboBox).Items(0)
                End If
            End If
        Next
        For Each EditCtl In PaLP2.Controls
            If CInt(EditCtl.Tag) = 1 Then
                If CType(EditCtl, Control).DataBindings(0).PropertyName = "SelectedIndex" Then
                    NewRow.Item(EditCtl.Name) = 0
                Else
                    NewRow.Item(EditCtl.Name) = CType(EditCtl, ComboBox).Items(0)
                End If
            End If
        Next
#End Region '对于DataTable,是把一行全部Clear,而不是把一行中的某一格Clear

        ArcOrIniDT.Rows.Add(NewRow)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
#Region "保存数据"
        Dim EditCtl As Control
        Try
            ' Pushes pending control edits into the row before the required-field checks; a
            ' failure is reported and stops the save.
            ArcOrIniBmb.EndCurrentEdit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try

#Region "在保存文件之前,先检查必需填写的栏位"
        ' The first required control that is blank after trimming gets focus, and the save stops
        ' before anything is written.
        For Each EditCtl In PaLP1.Controls
            If CInt(EditCtl.Tag) = 1 Then
                If Trim(EditCtl.Text) = "" Then
                    MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                    EditCtl.Focus()
                    Exit Sub
                End If
            End If
        Next
        For Each EditCtl In PaLP2.Controls
            If CInt(EditCtl.Tag) = 1 Then
                If Trim(EditCtl.Text) = "" Then
                    MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation, "提示")
                    EditCtl.Focus()
                    Exit Sub
                End If
            End If
        Next
#End Region '结束'在保存文件之前,先检查必需填写的栏位

        UpdOriginalTable(ArcOrIniDS, ArcOrIniDA, tableNameStr)
        If chkContinue.Checked Then
            AddRow()
        Else : Me.Close()
        End If
#End Region '结束'保存数据
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
#Region "退出前询问"
        If isModified Then '当用户退出前提问是否不存盘退出
            Dim temp As Integer
            ' OK returns 1 and closes without saving. Cancel leaves the form open.
            temp = System.Windows.Forms.MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If temp = 1 Then Me.Close()
        Else
            Me.Close()
        End If
#End Region '结束'退出前询问
    End Sub
    Private Sub EditCtl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        isModified = True
    End Sub
End Class
