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

    ''' <summary>Picks the item of a list box with this text, which the list must hold.</summary>
    Public Sub Choose(c As ComboBox, item As String)
        c.SelectedIndex = c.FindStringExact(item)
        Assert.NotEqual(-1, c.SelectedIndex)
    End Sub

    ''' <summary>Selects the first node of the tree with this text, as a click on it does.</summary>
    Public Sub Choose(tree As TreeView, text As String)
        tree.SelectedNode = Nodes(tree.Nodes).First(Function(n) n.Text = text)
    End Sub

    ''' <summary>The nodes of a tree at every depth, each before the nodes under it.</summary>
    Private Function Nodes(list As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return list.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(Nodes(n.Nodes)))
    End Function

    ''' <summary>Ticks the pick row of a pre- or post-press panel whose process is named group.</summary>
    Public Sub Tick(panel As Panel, group As String)
        panel.Controls.Cast(Of Control)().SelectMany(Function(r) r.Controls.OfType(Of CheckBox)()).Single(Function(c) c.Text = group).Checked = True
    End Sub

    Public Function Column(grid As DataGridView, name As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(name).Value)).ToArray()
    End Function

    ''' <summary>The rows of a grid's table (not those deleted), each as the values of these columns joined by spaces.</summary>
    Public Function Report(grid As DataGridView, ParamArray columns As String()) As String()
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).Select(
            Function(r) String.Join(" ", columns.Select(Function(c) Convert.ToString(r(c))))).ToArray()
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

    ''' <summary>The lines of the file that click exports: the save dialog it opens is given a new .xls file
    ''' in the temporary folder, which is read once click returns, then deleted.</summary>
    Public Function Exported(click As Action) As String()
        Dim fileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        SaveFileAs(fileName)
        click()
        Dim lines = File.ReadAllLines(fileName)
        File.Delete(fileName)
        Return lines
    End Function
End Module
