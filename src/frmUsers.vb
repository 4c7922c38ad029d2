Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Public Class frmUsers

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Dirty flag that gates the save and exit prompts. RowChanged, password key presses, deletes
    ''' and the select-all and select-none buttons set it. A confirmed save or a Reset clears it.
    ''' </summary>
    Dim Modified As Boolean = False
    ''' <summary>
    ''' Holds the _AllUsers table loaded in Load. UsersDA is the adapter that UpdOriginalTable is
    ''' later given to write this same table back.
    ''' </summary>
    Dim UsersDS As New DataSet

    Private WithEvents UsersDT As New DataTable
    Dim UsersDA As New SqlDataAdapter

    ''' <summary>
    ''' View over UsersDT. The grid, the detail controls and every generated check box bind to this
    ''' one view, so they share a single current row.
    ''' </summary>
    Dim UsersDv As DataView

    ''' <summary>
    ''' Currency manager for UsersDv. EndCurrentEdit on it pushes pending control values into the
    ''' current row before rows are added, deleted, saved or reset.
    ''' </summary>
    Dim UsersBmb As BindingManagerBase

    ''' <summary>
    ''' Structure rows for the user table, ordered by FieldID. They are passed to AddIniRowFromStrDt
    ''' for new rows and drive the generated check box pages.
    ''' </summary>
    Dim UserStructDt As DataTable

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SelStr As String = ""

        UserStructDt = InstanceReadOnlyDt("SELECT * FROM _Stru_AllUsers ORDER BY FieldID")

        SelStr = "SELECT EmployeName FROM Arc_Employee_All WHERE IsUsed=1"
        FillCombox(False, ComUserName, SelStr)

        SelStr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='员工身份' ORDER BY EnumId"
        FillCombox(False, ComUserRole, SelStr)

        SelStr = "SELECT * FROM _AllUsers WHERE Tag1=0"

        FillOriginalTable(UsersDS, UsersDA, SelStr, "_AllUsers")

        UsersDT = UsersDS.Tables("_AllUsers")
        UsersDv = New DataView(UsersDT)
        ' Taking the BindingContext entry for UsersDv gives the same manager that the DataBindings
        ' added below use.
        UsersBmb = Me.BindingContext(UsersDv)

        'DataGridView1
        DataGridView1.AutoGenerateColumns = False
        ' Without the grid's placeholder new row, the last grid row is always a real data row,
        ' which btnAdd_Click relies on.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = UsersDv
        SetListGrdStyle1(DataGridView1, "用户名称", "MyUserName")
        'DetailsBox
        ComUserName.DataBindings.Add("Text", UsersDv, "MyUserName")
        txtPassWord.DataBindings.Add("Text", UsersDv, "MyPassWord")
        ComUserRole.DataBindings.Add("Text", UsersDv, "MyUserRole")

        ' Runs after UsersDv exists, because each generated check box binds to it.
        CreateUsersControlsFromStru()

    End Sub

    ''' <summary>
    ''' Needs ComUserName to hold at least one item and ComUserRole at least two, otherwise Items(0)
    ''' or Items(1) throws.
    ''' </summary>
    Private Sub btnAdd_Click()
        Me.Cursor = Cursors.WaitCursor

        Dim UserDr As DataRow
        UserDr = UsersDT.NewRow()

        AddIniRowFromStrDt(UserDr, UserStructDt)

        UserDr("MyUserName") = ComUserName.Items(0)
        UserDr("MyUserRole") = ComUserRole.Items(1)
        UserDr("MyPassWord") = "888888"
        UserDr("Tag1") = 0

        UsersDT.Rows.Add(UserDr)

        ' The unsorted view appends the new row last, so selecting the last grid row moves the
        ' bound details onto it.
        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDelete_Click()
        If DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.Index = -1 Then
            ' The grid is bound to UsersDv, so the grid row index is also the view index of the
            ' same record.
            UsersDv(DataGridView1.CurrentRow.Index).Delete()
            Modified = True
        End If
    End Sub

    Private Sub btnSave_Click()

        Try

            ' Any exception in this block, such as no current row, is swallowed so the save prompt
            ' below still runs.
            UsersBmb.EndCurrentEdit()

            If DataGridView1.CurrentRow.Index > 0 Then
                ' Steps to the previous row and back, e.g. from row 3 to row 2, then to row 3
                ' again. Leaving the row makes the grid commit its edit. Row 0 has no previous
                ' row, so it is skipped.
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells(0)
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells(0)
            End If

        Catch ex As Exception

        End Try

        If Modified Then
            Dim DesideX As Integer
            DesideX = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' Option Strict Off lets the DialogResult be stored as an Integer and compared with
            ' vbOK.
            If DesideX = vbOK Then
                UpdOriginalTable(UsersDS, UsersDA, "_AllUsers")
                Modified = False
            End If
        End If
    End Sub

    Private Sub btnExit_Click()
        UsersBmb.EndCurrentEdit()
        If Modified Then
            Dim DesideX As Integer
            DesideX = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If DesideX = vbOK Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fires for adds, edits and rollbacks alike, so any row change marks the form as dirty.
    ''' </summary>
    Private Sub UsersDT_RowChanged(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles UsersDT.RowChanged
        Modified = True

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Focusing the grid first makes any detail control being edited lose focus and write its
        ' value, before EndCurrentEdit commits it.
        DataGridView1.Focus()
        UsersBmb.EndCurrentEdit()

        Me.Cursor = Cursors.WaitCursor
        Dim st As String = e.Button.Tag
        Select Case st
            Case "Reset"
                UsersDS.RejectChanges()
                ' Cleared after RejectChanges because the rollback itself raises RowChanged and
                ' sets the flag again.
                Modified = False
            Case "Add"
                btnAdd_Click()
            Case "Del"
                btnDelete_Click()
            Case "Save"
                btnSave_Click()
            Case "Exit"

                btnExit_Click()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marks the form dirty on a keystroke, before the bound value reaches the row.
    ''' </summary>
    Private Sub txtPassWord_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassWord.KeyPress
        Modified = True
    End Sub


    ''' <summary>
    ''' Only structure rows of the check-box kind are used. Each run of consecutive rows with the
    ''' same FieldWhatPart shares one tab page, with boxes stacked 30 px apart from y=10. For
    ''' example, parts A, A, B give boxes at y 10 and 40 on page A and y 10 on page B. A part that
    ''' recurs after a different one gets a second page.
    ''' </summary>
    Private Sub CreateUsersControlsFromStru()
        '流程:从组织结构取得页面名称，在tabcontrol中按顺序建立page名，控件Label，datafield,binding
        Dim HighestY As Integer
        Dim ReadyPag As System.Windows.Forms.TabPage
        Dim TmpStr As String = ""
        Dim RowCount As Integer
        ReadyPag = Nothing
        HighestY = 0
        For RowCount = 0 To UserStructDt.Rows.Count - 1
            If UserStructDt.Rows(RowCount).Item("FieldColumnKind") = "是否列" Then
                If UserStructDt.Rows(RowCount).Item("FieldWhatPart") = TmpStr Then
                    HighestY = HighestY + 30
                    Dim TmpCheckBox As System.Windows.Forms.CheckBox
                    TmpCheckBox = New System.Windows.Forms.CheckBox
                    TmpCheckBox.Width = 150
                    TmpCheckBox.Text = UserStructDt.Rows(RowCount).Item("FieldCaption")
                    TmpCheckBox.ForeColor = Color.Blue
                    TmpCheckBox.Location = New Point(60, HighestY)
                    ReadyPag.Controls.Add(TmpCheckBox)
                    TmpCheckBox.BringToFront()
                    TmpCheckBox.DataBindings.Add("Checked", UsersDv, UserStructDt.Rows(RowCount).Item("FieldName"))

                Else
                    ' A new part starts a fresh page, resets the vertical position and adds that
                    ' page's select-all and select-none buttons.
                    HighestY = 10
                    Dim Tmppag As System.Windows.Forms.TabPage
                    Tmppag = New System.Windows.Forms.TabPage(UserStructDt.Rows(RowCount).Item("FieldWhatPart"))
                    Tmppag.AutoScroll = True
                    TabPBox.TabPages.Add(Tmppag)
                    ReadyPag = Tmppag
                    Dim TmpCheckBox As System.Windows.Forms.CheckBox
                    TmpCheckBox = New System.Windows.Forms.CheckBox
                    TmpCheckBox.Width = 150
                    TmpCheckBox.Text = UserStructDt.Rows(RowCount).Item("FieldCaption")
                    TmpCheckBox.ForeColor = Color.Blue
                    TmpCheckBox.Location = New Point(60, HighestY)
                    Tmppag.Controls.Add(TmpCheckBox)
                    TmpCheckBox.BringToFront()
                    TmpCheckBox.DataBindings.Add("Checked", UsersDv, UserStructDt.Rows(RowCount).Item("FieldName"))
                    TmpStr = UserStructDt.Rows(RowCount).Item("FieldWhatPart")
                    '建按钮（全选，非全选）
                    Dim btnSel As Button
                    btnSel = New Button
                    btnSel.Text = "全选"
                    btnSel.FlatStyle = FlatStyle.Popup
                    btnSel.Width = 80
                    ' Placed at x=320, to the right of the 150-wide check box column that starts
                    ' at x=60.
                    btnSel.Location = New Point(320, 30)
                    Tmppag.Controls.Add(btnSel)
                    AddHandler btnSel.Click, AddressOf btnSelA1_Click
                    Dim btnNotSel As Button
                    btnNotSel = New Button
                    btnNotSel.Text = "全不选"
                    btnNotSel.FlatStyle = FlatStyle.Popup
                    btnNotSel.Width = 80
                    btnNotSel.Location = New Point(320, 80)
                    Tmppag.Controls.Add(btnNotSel)
                    AddHandler btnNotSel.Click, AddressOf btnNotSelA1_Click

                End If

            End If

        Next


    End Sub


    Private Sub btnSelA1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyCtr As System.Windows.Forms.Control
        Dim MyTab As System.Windows.Forms.Control
        ' The button's parent is its own tab page, so only that page's check boxes change.
        MyTab = CType(sender, Button).Parent

        For Each MyCtr In MyTab.Controls
            ' The exact type-name match skips the buttons and any other control on the page.
            If MyCtr.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                CType(MyCtr, System.Windows.Forms.CheckBox).Checked = True
                CType(MyCtr, System.Windows.Forms.CheckBox).Focus()
            End If
        Next
        Modified = True
        ' Commits the toggled values into the current user row.
        UsersBmb.EndCurrentEdit()

    End Sub

    Private Sub btnNotSelA1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyCtr As System.Windows.Forms.Control
        Dim MyTab As System.Windows.Forms.Control
        MyTab = CType(sender, Button).Parent
        For Each MyCtr In MyTab.Controls
            If MyCtr.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                CType(MyCtr, System.Windows.Forms.CheckBox).Checked = False
                CType(MyCtr, System.Windows.Forms.CheckBox).Focus()
            End If
        Next
        Modified = True
        UsersBmb.EndCurrentEdit()

    End Sub

    ''' <summary>
    ''' Handles both combos, so a pick in either one is written to the current row right away.
    ''' </summary>
    Private Sub ComUserName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComUserRole.SelectedIndexChanged, ComUserName.SelectedIndexChanged
        UsersBmb.EndCurrentEdit()
        DataGridView1.Focus()

    End Sub

End Class
