''' <summary>What a user does that WinForms gives no public call for.</summary>
Public Module Ui
    ''' <summary>Clicks the toolbar button whose Tag is tag, as a mouse click would.</summary>
    Public Sub ClickTool(bar As ToolBar, tag As String)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ''' <summary>Clicks a button with the mouse: it takes the focus (which a grid's open edit may keep under Mono), then clicks.</summary>
    Public Sub ClickButton(button As Button)
        button.Focus()
        button.PerformClick()
    End Sub

    ''' <summary>The edit control that CreateControlsFromStru made for a column.</summary>
    Public Function Field(f As Form, name As String) As Control
        Return f.Controls.Find(name, True).Single()
    End Function

    Public Function Column(grid As DataGridView, name As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(name).Value)).ToArray()
    End Function

    ''' <summary>Clicks the grid row whose cell in the named column holds value.</summary>
    Public Sub Pick(grid As DataGridView, name As String, value As String)
        Dim row = Array.IndexOf(Column(grid, name), value)
        Dim col = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        grid.CurrentCell = grid.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    ''' <summary>The next save-file dialog (Mono's) gets this name in its file-name box and is accepted.</summary>
    Public Sub SaveFileAs(fileName As String)
        Modal.Drive(Of Form)(Sub(d)
                                 d.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                 d.AcceptButton.PerformClick()
                             End Sub)
    End Sub
End Module
