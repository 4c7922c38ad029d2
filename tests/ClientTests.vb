''' <summary>The login, password and about windows, and the client lists, as frmMain opens them.</summary>
Public Class ClientTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' Modal.Reset runs in the constructor because xUnit builds a new instance of the class for
    ''' each test. That way Modal.Messages holds only what this test's windows showed, while the
    ''' fixture and its database are shared by the whole class.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub LoginSetsTheCurrentUser()
        Using f As New frmUserLogin
            f.Show()
            ' The account user has the password 888888 and the role 操作员. The assertion below
            ' checks that a successful login copies all three values into the globals.
            f.ComUserName.Text = "user" : f.txtPassWord.Text = "888888"
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal({"user", "操作员", "888888"}, {CurrentUserName, CurrentUserRole, CurrentPassWord})
        Assert.Empty(Modal.Messages)
        ' Logs back in as admin, because other tests here expect admin to be the current user: the
        ' refused login and the about window both check it.
        db.LogIn("admin")
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPassword()
        Using f As New frmUserLogin
            f.Show()
            f.ComUserName.Text = "user" : f.txtPassWord.Text = "888887"
            f.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal("用户名或密码错误，请重新输入！", Assert.Single(Modal.Messages))
        ' A refused login leaves the current user unchanged.
        Assert.Equal("admin", CurrentUserName)
    End Sub

    <Fact>
    Public Sub PasswordChangesForTheCurrentUser()
        ' Switching to user makes frmPassWord act on that account, and the database checks below
        ' tell it apart from admin.
        db.LogIn("user")
        Using f As New frmPassWord
            f.Show()
            f.txtOldPassWord.Text = "888888" : f.txtNewPassWord.Text = "abc" : f.txtNewPassWord2.Text = "abc"
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal("密码修改成功！", Assert.Single(Modal.Messages))
        Assert.Equal("abc", db.Scalar("SELECT MyPassWord FROM _AllUsers WHERE MyUserName=@n", "user"))
        ' admin has the same old password, so this check shows that only the current user's row
        ' was updated.
        Assert.Equal("888888", db.Scalar("SELECT MyPassWord FROM _AllUsers WHERE MyUserName=@n", "admin"))
        Assert.Equal("abc", CurrentPassWord)
        ' Restores the password and the admin login, so later tests still find 888888 and admin.
        db.Execute("UPDATE _AllUsers SET MyPassWord=@p WHERE MyUserName=@n", "888888", "user")
        db.LogIn("admin")
    End Sub

    <Fact>
    Public Sub PasswordIsKeptWhenTheOldOneIsWrongOrTheNewOnesDiffer()
        ' Runs as the current user, admin, and clicks OK twice on one window. The first try has a
        ' wrong old password; the second has the right one but new entries that differ.
        Using f As New frmPassWord
            f.Show()
            f.txtOldPassWord.Text = "123456" : f.txtNewPassWord.Text = "abc" : f.txtNewPassWord2.Text = "abc"
            f.btnOK.PerformClick()
            ' txtNewPassWord keeps abc from the first try, so abd against abc makes the two new
            ' entries differ.
            f.txtOldPassWord.Text = "888888" : f.txtNewPassWord2.Text = "abd"
            f.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        End Using
        ' Each refusal shows one message, in click order, and the window never gets an OK result.
        Assert.Equal({"原密码错误，请重新输入！", "两次输入的新密码不一致，请重新输入！"}, Modal.Messages)
        Assert.Equal("888888", db.Scalar("SELECT MyPassWord FROM _AllUsers WHERE MyUserName=@n", "admin"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheCompanyAndTheDatabase()
        pDanweiName = "某印刷厂"
        Using f As New frmAbout
            f.Show()
            Assert.Equal("使用单位：某印刷厂", f.lblDanwei.Text)
            Assert.Equal("当前帐套：" & DatabaseFixture.DatabaseName, f.lblDbName.Text)
            Assert.Equal("当前操作员：admin", f.lblUser.Text)
            Assert.StartsWith("版本：", f.lblVersion.Text)
        End Using
        ' pDanweiName is a shared global, so it is cleared again for the other tests.
        pDanweiName = ""
    End Sub

    ''' <summary>The client window as frmMain opens it from its menu (Text and table set), shown.</summary>
    Private Shared Function OpenList(text As String, table As String) As frmClientManage
        Dim f As New frmClientManage
        f.Text = text
        f.tableArcOrIniName = table
        f.Show()
        Return f
    End Function

    ''' <summary>Answers the next frmArcClientSet: sets the named fields, then saves.</summary>
    Private Shared Sub SaveClient(ParamArray fields As String())
        ' The handler is only set up here. The window opens later, when the caller clicks Add or
        ' Modify on the list, and the handler then fills it in and saves.
        Modal.Drive(Of frmArcClientSet)(Sub(s)
                                            ' fields alternates names and values, so Step 2 reads
                                            ' them in pairs. An odd count throws
                                            ' IndexOutOfRangeException at fields(i + 1).
                                            For i = 0 To fields.Length - 1 Step 2
                                                Field(s, fields(i)).Text = fields(i + 1)
                                            Next
                                            s.btnSave.PerformClick()
                                        End Sub)
    End Sub

    <Fact>
    Public Sub SalesClientsAreAddedModifiedAndDeleted()
        Using f = OpenList("销售客户管理", "Arc_Client_Sale")
            Assert.Contains("华文出版社", Column(f.DataGridView1, "ClientName"))
            Assert.Equal("客户名称", f.DataGridView1.Columns("ClientName").HeaderText)
            SaveClient("ClientName", "远航广告", "ClientPhone", "0731-5550001")
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Contains("远航广告", Column(f.DataGridView1, "ClientName"))
            ' Selects the new row so that Modify opens it; the handler then checks that the phone
            ' saved on Add was loaded back.
            Pick(f.DataGridView1, "ClientName", "远航广告")
            Modal.Drive(Of frmArcClientSet)(Sub(s)
                                                Assert.Equal("0731-5550001", Field(s, "ClientPhone").Text)
                                                Field(s, "ClientPhone").Text = "0731-5550002"
                                                s.btnSave.PerformClick()
                                            End Sub)
            Ui.ClickTool(f.ToolBar1, "Modify")
            Assert.Equal("0731-5550002", db.Scalar("SELECT ClientPhone FROM Arc_Client_Sale WHERE ClientName=@n", "远航广告"))
            Pick(f.DataGridView1, "ClientName", "远航广告")
            ' Answers OK to the delete confirmation before Del is clicked, which is why that
            ' prompt is the only message at the end.
            Modal.Answer(DialogResult.OK)
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.DoesNotContain("远航广告", Column(f.DataGridView1, "ClientName"))
        End Using
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Arc_Client_Sale WHERE ClientName=@n", "远航广告"))
        Assert.Equal({"确实删除吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub SuppliersAndOutsourcersAreAddedWithTheirOwnLayouts()
        Using f = OpenList("供应商管理", "Arc_Client_Buy")
            Assert.Equal("供应商名称", f.DataGridView1.Columns("ClientName").HeaderText)
            ' InitDebt is typed as text. The row read back shows it stored as 120, and IsUsed is
            ' True although the test never entered it.
            SaveClient("ClientName", "新星纸品", "ClientFax", "0731-5550009", "InitDebt", "120")
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Contains("新星纸品", Column(f.DataGridView1, "ClientName"))
        End Using
        Dim supplier = db.Rows("SELECT ClientFax, InitDebt, IsUsed FROM Arc_Client_Buy WHERE ClientName=@n", "新星纸品").Rows(0)
        ' CStr turns each stored value into text, so the Boolean IsUsed compares as the string
        ' True.
        Assert.Equal({"0731-5550009", "120", "True"}, supplier.ItemArray.Select(Function(v) CStr(v)))
        Using f = OpenList("外加工单位管理", "Arc_Client_Other")
            Assert.Equal("外加工单位", f.DataGridView1.Columns("ClientName").HeaderText)
            ' Outsourcers live in a third table with its own caption for ClientName; ClientLxr is
            ' saved like any other field.
            SaveClient("ClientName", "恒信覆膜厂", "ClientLxr", "周师傅")
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Contains("恒信覆膜厂", Column(f.DataGridView1, "ClientName"))
        End Using
        Assert.Equal("周师傅", db.Scalar("SELECT ClientLxr FROM Arc_Client_Other WHERE ClientName=@n", "恒信覆膜厂"))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub ClientWithoutANameIsRefused()
        ' The count is taken first, so the check below holds whatever rows other tests left
        ' behind.
        Dim before = db.Scalar("SELECT count(*) FROM Arc_Client_Buy")
        Using f = OpenList("供应商管理", "Arc_Client_Buy")
            SaveClient("ClientLxr", "王五")
            Ui.ClickTool(f.ToolBar1, "Add")
        End Using
        ' The refusal message names the ClientName column, and the row count stays the same.
        Assert.Contains("ClientName", Assert.Single(Modal.Messages))
        Assert.Equal(before, db.Scalar("SELECT count(*) FROM Arc_Client_Buy"))
    End Sub

    <Fact>
    Public Sub DuplicateClientIsRefused()
        Using f = OpenList("外加工单位管理", "Arc_Client_Other")
            SaveClient("ClientName", "精诚装订厂", "ClientLxr", "王五")
            Ui.ClickTool(f.ToolBar1, "Add")
        End Using
        ' A second 精诚装订厂 is refused with a message naming PK_Arc_Client_Other, and the row already
        ' there keeps its contact 李师傅.
        Assert.Contains("PK_Arc_Client_Other", Assert.Single(Modal.Messages))
        Assert.Equal("李师傅", db.Scalar("SELECT ClientLxr FROM Arc_Client_Other WHERE ClientName=@n", "精诚装订厂"))
    End Sub

    <Fact>
    Public Sub ClientListLayoutIsEdited()
        Using f = OpenList("供应商管理", "Arc_Client_Buy")
            Modal.Drive(Of frmStyle)(Sub(s)
                                         ' frmStyle's grid is bound to a DataView of the layout
                                         ' rows. The assertions below take row 1 to be ClientLxr
                                         ' and row 3 to be ClientFax.
                                         Dim rows = CType(s.DataGrid1.DataSource, DataView)
                                         rows(1)("FieldCaption") = "联系人员" : rows(3)("FieldVisible") = False
                                         s.btnSave.PerformClick()
                                     End Sub)
            Ui.ClickTool(f.ToolBar1, "Caption")
            ' The list applies the new caption and visibility at once. The final check shows that
            ' frmStyle also wrote them to Stru_Arc_Client_Buy.
            Assert.Equal("联系人员", f.DataGridView1.Columns("ClientLxr").HeaderText)
            Assert.False(f.DataGridView1.Columns("ClientFax").Visible)
        End Using
        Assert.Equal(False, db.Scalar("SELECT FieldVisible FROM Stru_Arc_Client_Buy WHERE FieldName=@n", "ClientFax"))
    End Sub

    <Fact>
    Public Sub ClientListIsExportedAndPrinted()
        Dim lines As String() = Nothing
        Dim preview As PrintPreviewDialog = Nothing
        Using f = OpenList("外加工单位管理", "Arc_Client_Other")
            ' Exported runs the click and returns the exported text as lines. The Excel click also
            ' shows the one success message.
            lines = Exported(Sub() Ui.ClickTool(f.ToolBar1, "Excel"))
            ' The preview dialog is kept for the check on its document, then closed at once so
            ' that the menu click returns.
            Modal.Drive(Of PrintPreviewDialog)(Sub(p)
                                                   preview = p
                                                   p.Close()
                                               End Sub)
            f.mnuPrintView.PerformClick()
        End Using
        ' The first exported line holds the column captions, separated by tabs. A later line
        ' starts with the seeded 精诚装订厂 and its contact.
        Assert.StartsWith("外加工单位" & vbTab & "联系人", lines(0))
        Assert.Contains(lines, Function(l) l.StartsWith("精诚装订厂" & vbTab & "李师傅"))
        Assert.Equal("档案表", preview.Document.DocumentName)
        Assert.Equal({"导出成功！"}, Modal.Messages)
    End Sub
End Class
