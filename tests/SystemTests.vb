''' <summary>The system and settings windows, opened as frmMain's handlers open them.</summary>
Public Class SystemTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' Shared across the class's tests, so a user, setting or list change one test saves is seen by
    ''' the tests that run after it.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' The closing assertions on Modal.Messages count on the list starting empty for each test.
        Modal.Reset()
    End Sub

    ''' <summary>Ticks a permission box as a click does: it takes the focus, then changes.</summary>
    Private Shared Sub Tick(f As frmUsers, caption As String, value As Boolean)
        ' The box is searched for through every nested control, since it sits on one of the tab
        ' pages.
        Dim box = AllControls(f).OfType(Of CheckBox)().First(Function(c) c.Text = caption)
        ' Selecting its page first lets the box take the focus, which Focus refuses for a control
        ' on a hidden page.
        f.TabPBox.SelectedTab = CType(box.Parent, TabPage)
        Assert.True(box.Focus())
        box.Checked = value
    End Sub

    Private Shared Function Row(grid As DataGridView, name As String) As DataGridViewRow
        Return grid.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(0).Value) = name)
    End Function

    ''' <summary>Clicks a user in the list: the grid takes the focus, then the row.</summary>
    Private Shared Sub Pick(f As frmUsers, name As String)
        f.DataGridView1.Focus()
        f.DataGridView1.CurrentCell = Row(f.DataGridView1, name).Cells(0)
    End Sub

    ''' <summary>Types a value into a DataGrid cell: the cell is made current first, as a click does.</summary>
    Private Shared Sub Edit(grid As DataGrid, rowIndex As Integer, column As Integer, value As Object)
        grid.CurrentCell = New DataGridCell(rowIndex, column)
        ' DataGrid's indexer writes the value into the bound data of the cell.
        grid(rowIndex, column) = value
    End Sub

    ''' <summary>Clicks a DataGrid cell times times: the first click makes it current, each further one toggles a box cell.</summary>
    Private Shared Sub ClickCell(grid As DataGrid, rowIndex As Integer, column As Integer, times As Integer)
        ' The mouse-down is sent to the cell's centre. The integer halves of width and height keep
        ' the point inside the bounds.
        Dim b = grid.GetCellBounds(rowIndex, column)
        For i = 1 To times
            ' OnMouseDown is protected on Control, so it is reached through reflection. The click
            ' it simulates makes the cell current and then toggles it.
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid,
                {New MouseEventArgs(MouseButtons.Left, 1, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)})
        Next
    End Sub

    ''' <summary>Clicks a button with the mouse: it takes the focus, and clicks unless the box left refuses it.</summary>
    Private Shared Sub Press(button As Button)
        ' Focus returns False when the control being left cancels its validation, and then no
        ' click happens.
        If button.Focus() Then button.PerformClick()
    End Sub

    ''' <summary>Types into a box: it takes the focus, then the text.</summary>
    Private Shared Sub TypeIn(box As TextBox, text As String)
        box.Focus()
        box.Text = text
    End Sub

    Private Shared Sub Category(f As frmOtherSet, name As String)
        f.TreeView1.SelectedNode = f.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Depth first, each control before its children, so controls in panels and tab pages are
        ' included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    <Fact>
    Public Sub UsersAddsAUserWithTheDefaultPasswordAndTickedRights()
        Using f As New frmUsers
            f.Show()
            ' The list leaves out the admin account while other users appear in it.
            Assert.Null(Row(f.DataGridView1, "admin"))
            Assert.NotNull(Row(f.DataGridView1, "user"))
            Ui.ClickTool(f.ToolBar1, "Add")
            Tick(f, "工价及辅助项目设置", True)
            ' Queued before Save because Save asks for a confirmation. The answer OK lets the save
            ' go on.
            Modal.Answer(DialogResult.OK)
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Dim added = db.Rows("SELECT * FROM _AllUsers WHERE MyUserName=@n", "张三").Rows(0)
        ' A new user gets the default password and role. Only the ticked right is set, and P01
        ' stays off.
        Assert.Equal("888888", added("MyPassWord"))
        Assert.Equal("操作员", added("MyUserRole"))
        Assert.True(CBool(added("P17")))
        Assert.False(CBool(added("P01")))
    End Sub

    <Fact>
    Public Sub UsersChangesRightsAndDeletesAUser()
        db.Execute("INSERT INTO _AllUsers (MyUserName, MyPassWord, MyUserRole) VALUES (@n, @p, @r)", "李四", "123", "业务员")
        Using f As New frmUsers
            f.Show()
            ' Rights are changed on the selected user, so each user is picked before its boxes are
            ' ticked. Another user is picked before the delete.
            Pick(f, "user")
            Tick(f, "材料档案", False)
            Tick(f, "用户设置及数据清理", True)
            Pick(f, "李四")
            Ui.ClickTool(f.ToolBar1, "Del")
            Modal.Answer(DialogResult.OK)
            Ui.ClickTool(f.ToolBar1, "Save")
        End Using
        Dim user = db.Rows("SELECT * FROM _AllUsers WHERE MyUserName=@n", "user").Rows(0)
        Assert.True(CBool(user("P01")))
        Assert.False(CBool(user("P15")))
        ' Unticking one box and ticking another change exactly the two rights P15 and P11, while
        ' P01 keeps its value.
        Assert.True(CBool(user("P11")))
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM _AllUsers WHERE MyUserName=@n", "李四"))
        ' The delete asks nothing. The one confirmation comes from the save.
        Assert.Equal({"确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub SystemSettingsSaveToTheTableAndTheModuleVariables()
        ' Values that differ from the saved table, so the assertions below show that the save
        ' reloads every module variable, even the ones no cell edited.
        pDanweiPhone = "" : SelfCountMethod = False : ysJsFangshi = 1 : managerPaperPP = False
        Try
            Using f As New frmSysSet
                f.Show()
                Edit(f.DataGrid2, 0, 2, "新印刷厂")
                Edit(f.DataGrid2, 8, 3, 45)
                ' Three clicks: the first makes the cell current and the other two toggle its box.
                ClickCell(f.DataGrid2, 10, 4, 3)
                Modal.Answer(DialogResult.OK)
                Press(f.btnSave)
                ' A successful save hides the window.
                Assert.False(f.Visible)
            End Using
            Dim saved = db.Rows("SELECT * FROM _sysShezhi ORDER BY xtID").Rows
            Assert.Equal("新印刷厂", saved(0)("xtValueStr"))
            Assert.Equal(45.0, saved(8)("xtValueNum"))
            Assert.False(CBool(saved(10)("xtValueBool")))
            Assert.Equal("新印刷厂", pDanweiName)
            ' The phone and the other settings below were not edited, yet they are read back from
            ' the table into the module variables.
            Assert.Equal("010-12345678", pDanweiPhone)
            Assert.Equal(45, ListIdtNumberScope)
            Assert.Equal(1, kchxFangshi)
            Assert.Equal(0, ysJsFangshi)
            Assert.True(SelfCountMethod)
            Assert.True(managerPaperPP)
        Finally
            ' Other classes' windows read these: back to the values the program starts with.
            pDanweiName = "" : ListIdtNumberScope = 30 : kchxFangshi = 0
        End Try
    End Sub

    <Fact>
    Public Sub DocumentPropertiesSaveCaptionPrefixNumberAndDate()
        Using f As New frmIdtInfo
            f.Show()
            f.DataGrid1.CurrentRowIndex = 18
            Assert.Equal("费用单", f.txtIdtName.Text)
            TypeIn(f.txtIdtName, "费用报销单")
            TypeIn(f.txtIdtPre, "BX")
            TypeIn(f.txtIdtNo, "12")
            ' The date picker takes the focus first, so the text box it replaces is validated as
            ' it would be under a click.
            f.DTPData.Focus()
            f.DTPData.Value = New Date(2024, 3, 5)
            Press(f.btnSave)
            Assert.False(f.Visible)
        End Using
        Dim saved = db.Rows("SELECT * FROM _AllTables WHERE TableEnName=@t", "Pay_Cost").Rows(0)
        Assert.Equal("费用报销单", saved("TableCaption"))
        Assert.Equal("BX", saved("TableIndentPre"))
        Assert.Equal(12, saved("TableCurrentNumber"))
        Assert.Equal(New Date(2024, 3, 5), CDate(saved("TableCurrentDate")).Date)
    End Sub

    <Fact>
    Public Sub DocumentNumberThatIsNotANumberBecomesZero()
        db.Execute("UPDATE _AllTables SET TableCurrentNumber=@n WHERE TableEnName=@t", 7, "Pay_InCome")
        Using f As New frmIdtInfo
            f.Show()
            f.DataGrid1.CurrentRowIndex = 19
            TypeIn(f.txtIdtNo, "七")
            Press(f.btnSave)
            ' The first save replaces the text that is not a number with "0" and keeps the window
            ' open. The second save stores that 0 over the preset 7.
            Assert.Equal("0", f.txtIdtNo.Text)
            Assert.True(f.Visible)
            Press(f.btnSave)
            Assert.False(f.Visible)
        End Using
        Assert.Equal(0, db.Scalar("SELECT TableCurrentNumber FROM _AllTables WHERE TableEnName=@t", "Pay_InCome"))
    End Sub

    <Fact>
    Public Sub AuxiliaryListsAddDeleteAndSaveAcrossCategories()
        Using f As New frmOtherSet
            f.Show()
            Category(f, "付款方式")
            f.btnAdd.PerformClick()
            ' The added row is index 3, after the category's three existing items.
            Edit(f.DataGrid1, 3, 0, "汇票")
            f.DataGrid1.CurrentRowIndex = 2
            ' Deletes the third existing item, which leaves two of them plus the new one.
            f.btnDel.PerformClick()
            Category(f, "运输方式")
            ' Switching category before saving keeps the first category's pending changes. The
            ' save then asks a confirmation and reports completion, so two answers are queued.
            Modal.Answer(DialogResult.OK, DialogResult.OK)
            f.btnSave.PerformClick()
        End Using
        Assert.Equal({"确实保存吗？", "保存完毕！"}, Modal.Messages)
        Assert.Equal({"现金", "转帐", "汇票"}, db.Rows("SELECT EnumItem FROM _EnumClass WHERE EnumName=@n ORDER BY EnumId", "付款方式").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub AuxiliaryListsKeepBuiltInItemsAndRefuseAnEmptyOne()
        Using f As New frmOtherSet
            f.Show()
            Category(f, "员工身份")
            f.DataGrid1.CurrentRowIndex = 0
            ' Row 0 is a built-in item, and deleting it is refused with the first message.
            f.btnDel.PerformClick()
            f.btnAdd.PerformClick()
            ' A new row left empty makes the save refuse. The reset then drops that row, bringing
            ' the bound list back to the six stored items.
            Edit(f.DataGrid1, 6, 0, DBNull.Value)
            f.btnSave.PerformClick()
            f.btnReset.PerformClick()
            Assert.Equal(6, f.BindingContext(f.DataGrid1.DataSource).Count)
        End Using
        Assert.Equal({"默认项，不能删除！", "项目内容不能为空！"}, Modal.Messages)
        Assert.Equal(6, db.Scalar("SELECT count(*) FROM _EnumClass WHERE EnumName=@n", "员工身份"))
    End Sub

    <Fact>
    Public Sub PaperFormatsAddAndSave()
        Using f As New frmZhiDu
            f.Show()
            f.btnAdd.PerformClick()
            ' Moving to an existing row shows its values. The new record is entered after that.
            f.dgridZhiDu.CurrentRowIndex = 2
            Assert.Equal("889", f.txtDuX.Text)
            TypeIn(f.txtDuName, "特规")
            TypeIn(f.txtDuX, "900")
            TypeIn(f.txtDuY, "1280")
            Modal.Answer(DialogResult.OK)
            Press(f.btnSave)
        End Using
        Dim saved = db.Rows("SELECT * FROM zzhiduSet WHERE zhiduName=@n", "特规").Rows(0)
        ' A new format takes the largest record number.
        Assert.Equal(db.Scalar("SELECT max(Sys_RecordNo) FROM zzhiduSet"), saved("Sys_RecordNo"))
        Assert.Equal(900.0, saved("zhiduX"))
        Assert.Equal(1280.0, saved("zhiduY"))
        ' The only message is the save's confirmation.
        Assert.Equal({"保存后不能删除，确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub PaperFormatsResetDropsUnsavedChanges()
        Using f As New frmZhiDu
            f.Show()
            TypeIn(f.txtDuX, "800")
            f.btnAdd.PerformClick()
            ' The reset drops both the typed value and the added row. The grid count then equals
            ' the table count, and the first format shows its stored width again.
            Press(f.btnReset)
            Assert.Equal(db.Scalar("SELECT count(*) FROM zzhiduSet"), f.BindingContext(f.dgridZhiDu.DataSource, f.dgridZhiDu.DataMember).Count)
            Assert.Equal("787", f.txtDuX.Text)
            Modal.Answer(DialogResult.OK)
            Press(f.btnSave)
        End Using
        ' Saving after the reset leaves record 1 as it was.
        Assert.Equal(787.0, db.Scalar("SELECT zhiduX FROM zzhiduSet WHERE Sys_RecordNo=@n", 1))
    End Sub

    <Fact>
    Public Sub PaperFormatWithoutANameIsRefused()
        Using f As New frmZhiDu
            f.Show()
            ' A name of a single space counts as empty: the save is refused and record 1 keeps its
            ' name.
            TypeIn(f.txtDuName, " ")
            Press(f.btnSave)
        End Using
        Assert.Equal({"此项不能为空！"}, Modal.Messages)
        Assert.Equal("正度", db.Scalar("SELECT zhiduName FROM zzhiduSet WHERE Sys_RecordNo=@n", 1))
    End Sub

    <Fact>
    Public Sub MessageBoardPostsAndShowsTodaysMessages()
        ' Posted today at 8 o'clock.
        db.Execute("INSERT INTO _NoteRec (fNo, fName, fTime, fczxz, fList) VALUES (@a, @b, @c, @d, @e)", "1", "张三", Today.AddHours(8), "留言", "早上好")
        ' Posted yesterday. The window shows only today's messages.
        db.Execute("INSERT INTO _NoteRec (fNo, fName, fTime, fczxz, fList) VALUES (@a, @b, @c, @d, @e)", "2", "张三", Today.AddDays(-1), "留言", "昨天的")
        Using f As New frmNotePad
            f.Show()
            Assert.Contains("早上好", f.TextBox1.Text)
            Assert.DoesNotContain("昨天的", f.TextBox1.Text)
            ' With TextBox2 empty the click adds no row.
            f.Button1.PerformClick()
            Assert.Equal(2, db.Scalar("SELECT count(*) FROM _NoteRec"))
            f.TextBox2.Text = "下午开会"
            f.Button1.PerformClick()
            Assert.Equal("", f.TextBox2.Text)
            ' The timer refreshes TextBox1, so its interval is shortened and events are pumped for
            ' up to five seconds until the new post shows.
            f.Timer1.Interval = 50
            Dim until = Now.AddSeconds(5)
            While Not f.TextBox1.Text.Contains("下午开会") AndAlso Now < until
                Application.DoEvents()
            End While
            ' The user, two time parts without spaces, then the text on the next line.
            Assert.Matches("admin  \S+ \S+  说：\r\n  下午开会", f.TextBox1.Text)
        End Using
        Assert.Equal("admin", db.Scalar("SELECT fName FROM _NoteRec WHERE fList=@l", "下午开会"))
    End Sub

    <Fact>
    Public Sub SheetCuttingListsFourLayoutsPerPaperFormatAndDrawsOne()
        Using f As New frmKaiZhi
            f.Show()
            f.btnSuanKai.PerformClick()
            ' Four layouts for each paper format stored in zzhiduSet.
            Assert.Equal(4 * CInt(db.Scalar("SELECT count(*) FROM zzhiduSet")), f.ListBox1.Items.Count)
            Assert.Matches("^正度 +10联 +全开 +71\.3797%$", CStr(f.ListBox1.Items(0)))
            f.ListBox1.SelectedIndex = 0
            Using shot As New Drawing.Bitmap(f.Panel2.Width, f.Panel2.Height)
                Using g = Drawing.Graphics.FromImage(shot)
                    ' CopyFromScreen reads what is actually on screen, so the window has to be
                    ' shown and uncovered. The test passes when at least one blue pixel is drawn.
                    g.CopyFromScreen(f.Panel2.PointToScreen(Drawing.Point.Empty), Drawing.Point.Empty, shot.Size)
                End Using
                Assert.Contains(Drawing.Color.Blue.ToArgb(), Enumerable.Range(0, shot.Width * shot.Height).Select(Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).ToArgb()))
            End Using
        End Using
    End Sub

    ''' <summary>The layout that frmBaoyangAndCheck's 布局 button edits: three columns, the third not enabled.</summary>
    Private Function OpenMachinePlanLayout() As frmStyle
        db.Execute("DELETE FROM Stru_Machine_Plan")
        ' Three fields of one column kind, with the third not enabled. FieldID fixes their order.
        db.Execute("INSERT INTO Stru_Machine_Plan (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldEnable) VALUES " &
                   "(1, @a, @b, @c, 1), (2, @d, @e, @c, 1), (3, @f, @g, @c, 0)", "MachineName", "设备名称", "一般列", "BaoyangItem", "保养条目", "Sys_RecordNo", "序号")
        ' struTableName is set before Show, because the form loads that table's layout.
        Dim f As New frmStyle With {.struTableName = "Stru_Machine_Plan"}
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub LayoutSavesCaptionWidthVisibilityAlignmentAndFormat()
        Using f = OpenMachinePlanLayout()
            ' Only the two enabled fields are listed.
            Assert.Equal(2, f.BindingContext(f.DataGrid1.DataSource).Count)
            Edit(f.DataGrid1, 0, 1, "机台")
            Edit(f.DataGrid1, 0, 2, 120)
            Edit(f.DataGrid1, 0, 3, 1)
            Edit(f.DataGrid1, 0, 4, "n2")
            ' Two clicks on the first cell of row 1: the first makes it current and the second
            ' turns its visibility off.
            ClickCell(f.DataGrid1, 1, 0, 2)
            Press(f.btnSave)
            ' A successful save closes the form with OK and shows no message.
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Dim saved = db.Rows("SELECT * FROM Stru_Machine_Plan ORDER BY FieldID").Rows
        Assert.Equal({"机台", "120", "1", "n2", "True"}, {"FieldCaption", "FieldWidth", "FieldAlignment", "FieldFormatString", "FieldVisible"}.Select(Function(c) CStr(saved(0)(c))))
        Assert.False(CBool(saved(1)("FieldVisible")))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub LayoutRefusesAnEmptyCaptionOrNoVisibleColumn()
        Using f = OpenMachinePlanLayout()
            Edit(f.DataGrid1, 1, 1, "")
            ' An empty caption is refused. The caption is restored before the second check.
            Press(f.btnSave)
            Edit(f.DataGrid1, 1, 1, "条目")
            ' Unticks every column, and the save is then refused because no column is left
            ' visible.
            f.btnDelAll.PerformClick()
            Press(f.btnSave)
            ' After a refused save the form stays open and the table keeps the original caption.
            Assert.True(f.Visible)
        End Using
        Assert.Equal({"列标题不能为空！", "请至少选中一项！"}, Modal.Messages)
        Assert.Equal("保养条目", db.Scalar("SELECT FieldCaption FROM Stru_Machine_Plan WHERE FieldID=@n", 2))
    End Sub

    <Fact>
    Public Sub LayoutCannotBeSavedWithoutRightP19()
        ' Runs the layout as the user account, which does not have right P19. The form then
        ' disables Save and reports the missing right.
        db.AsUser("user", Sub()
                              Using f = OpenMachinePlanLayout()
                                  Assert.False(f.btnSave.Enabled)
                              End Using
                          End Sub)
        Assert.Equal({"您没有此操作权限！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub ClearingBusinessDataEmptiesTheDocumentsAndResetsTheCounters()
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber) VALUES (@a)", "DD2024030001")
        db.Execute("INSERT INTO Pay_Sale (SelfNumber) VALUES (@a)", "SK2024030001")
        db.Execute("INSERT INTO Machine_Plan (Sys_RecordNo, MachineName) VALUES (@n, @m)", 1, "海德堡")
        db.Execute("UPDATE _AllTables SET TableCurrentNumber=@n", 5)
        ' The clean-up needs right P01, which the current user has.
        Assert.True(havePermit("P01", CurrentUserName))
        ' One row in each of three business tables and a counter of 5 on every document type.
        ' Afterwards all three tables are empty and the largest counter is 0.
        DelAlltableDate()
        Assert.Equal({"清理完毕！"}, Modal.Messages)
        Assert.Equal(0, db.Scalar("SELECT (SELECT count(*) FROM Idt_SaleIndent) + (SELECT count(*) FROM Pay_Sale) + (SELECT count(*) FROM Machine_Plan)"))
        Assert.Equal(0, db.Scalar("SELECT max(TableCurrentNumber) FROM _AllTables"))
    End Sub
End Class
