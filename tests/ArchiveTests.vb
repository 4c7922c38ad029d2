''' <summary>The archive lists and their edit windows, opened as frmMain's handlers open them.</summary>
Public Class ArchiveTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance of this class for every test, so Modal.Reset runs before
        ' each test, while the one DatabaseFixture is shared by all tests here.
        Modal.Reset()
    End Sub

    Private Function Row(sql As String, ParamArray values As Object()) As DataRow
        ' Single throws unless exactly one row matches, so every lookup through this helper also
        ' checks that the name occurs only once in the table.
        Return db.Rows(sql, values).Rows.Cast(Of DataRow)().Single()
    End Function

    <Fact>
    Public Sub EmployeesAreListedByDepartmentAddedModifiedAndDeleted()
        Using f As New frmBaseArcList With {.Text = "员工设置", .BaseArcName = "Arc_Employee_All"}
            f.Show()
            Pick(f.DataGridView2, "EnumItem", "业务部")
            Assert.Equal({"周明"}, Column(f.DataGridView1, "EmployeName"))
            ' The handler is registered before the Add click below opens the edit window; it types
            ' the number and name and saves.
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              Field(s, "NameID").Text = "8" : Field(s, "EmployeName").Text = "郑红"
                                              s.btnSave.PerformClick()
                                          End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"周明", "郑红"}, Column(f.DataGridView1, "EmployeName"))
            Dim added = Row("SELECT * FROM Arc_Employee_All WHERE EmployeName=@n", "郑红")
            ' DepTopID is not typed in: it comes from the department picked in the left grid, and
            ' IsUsed is set although the test never touches it.
            Assert.Equal({"业务部", "8", "True"}, {CStr(added("DepTopID")), CStr(added("NameID")), CStr(added("IsUsed"))})

            Pick(f.DataGridView1, "EmployeName", "郑红")
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              CType(Field(s, "IsUsed"), CheckBox).Checked = False
                                              s.btnSave.PerformClick()
                                          End Sub)
            Ui.ClickTool(f.ToolBar1, "Modify")
            Assert.False(CBool(db.Scalar("SELECT IsUsed FROM Arc_Employee_All WHERE EmployeName=@n", "郑红")))

            Pick(f.DataGridView1, "EmployeName", "郑红")
            Ui.ClickTool(f.ToolBar1, "Del")
            Assert.Equal({"周明"}, Column(f.DataGridView1, "EmployeName"))
        End Using
        ' Checked after the Using block has disposed the list, so it reads the table rather than
        ' the grid; the only message box seen in the whole test is the delete confirmation.
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Arc_Employee_All WHERE EmployeName=@n", "郑红"))
        Assert.Equal({"确实删除吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub MachinesAndMaintenanceItemsTakeTheirParentFromTheListAndNeedAnInspector()
        Using f As New frmBaseArcList With {.Text = "设备档案设置", .BaseArcName = "Arc_MachineTop"}
            f.Show()
            Pick(f.DataGridView2, "EnumItem", "印后设备")
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              Field(s, "MachineName").Text = "胶装机"
                                              s.btnSave.PerformClick()
                                          End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
        End Using
        Assert.Equal("印后设备", db.Scalar("SELECT MachineTopID FROM Arc_MachineTop WHERE MachineName=@n", "胶装机"))

        Using f As New frmBaseArcList With {.Text = "保养条目设置", .BaseArcName = "Arc_Machine"}
            f.Show()
            Pick(f.DataGridView2, "MachineName", "胶装机")
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              Field(s, "BaoyangItem").Text = "链条润滑"
                                              ' The first save, with the inspector empty, is
                                              ' refused with the single message checked after the
                                              ' block; the second, with a name filled in, goes
                                              ' through.
                                              Field(s, "MachineJyPerson").Text = ""
                                              s.btnSave.PerformClick()
                                              Field(s, "MachineJyPerson").Text = "吴刚"
                                              s.btnSave.PerformClick()
                                          End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"链条润滑"}, Column(f.DataGridView1, "BaoyangItem"))
        End Using
        Assert.Equal({"此项不能为空，请重新填写！"}, Modal.Messages)
        Dim item = Row("SELECT * FROM Arc_Machine WHERE BaoyangItem=@n", "链条润滑")
        ' MachineTopID comes from the machine picked in the left grid, and BaoyangZhouqi is 7
        ' although the test never types it.
        Assert.Equal({"印后设备", "胶装机", "吴刚", "7"}, {CStr(item("MachineTopID")), CStr(item("MachineName")), CStr(item("MachineJyPerson")), CStr(item("BaoyangZhouqi"))})
    End Sub

    <Fact>
    Public Sub BranchesTakeTheirClientAndRefuseATakenName()
        Using f As New frmBaseArcList With {.Text = "分支机构设置", .BaseArcName = "Arc_CliChild"}
            f.Show()
            Pick(f.DataGridView2, "ClientName", "华文出版社")
            Modal.Drive(Of frmBaseArcSet)(Sub(s)
                                              ' With Continue checked the window takes two saves
                                              ' in a row before Exit closes it.
                                              s.chkContinue.Checked = True
                                              Field(s, "ShopName").Text = "华文出版社发行部"
                                              s.btnSave.PerformClick()
                                              Field(s, "ShopName").Text = "华文出版社教材部"
                                              s.btnSave.PerformClick()
                                              s.btnExit.PerformClick()
                                          End Sub)
            Ui.ClickTool(f.ToolBar1, "Add")
            Assert.Equal({"华文出版社发行部", "华文出版社教材部"}, Column(f.DataGridView1, "ShopName"))
        End Using
        ' Exactly one of the two saves is refused by the primary key, yet both names are listed
        ' afterwards, so one of them was already in the table.
        Assert.Contains("PK_Arc_CliChild", Assert.Single(Modal.Messages))
        Assert.Equal("华文出版社", db.Scalar("SELECT ClientName FROM Arc_CliChild WHERE ShopName=@n", "华文出版社发行部"))
    End Sub

    <Fact>
    Public Sub ListLayoutIsSavedFromTheStyleWindow()
        Using f As New frmBaseArcList With {.Text = "设备档案设置", .BaseArcName = "Arc_MachineTop"}
            f.Show()
            Modal.Drive(Of frmStyle)(Sub(s)
                                         Dim rows = CType(s.DataGrid1.DataSource, DataView)
                                         ' Rows 1 and 2 of the style view are the MachineName and
                                         ' MachineHeight fields, as the checks on the grid columns
                                         ' below show.
                                         rows(1)("FieldCaption") = "机器名称" : rows(2)("FieldVisible") = False
                                         s.btnSave.PerformClick()
                                     End Sub)
            Ui.ClickTool(f.ToolBar1, "Caption")
            Assert.Equal("机器名称", f.DataGridView1.Columns("MachineName").HeaderText)
            Assert.False(f.DataGridView1.Columns("MachineHeight").Visible)
        End Using
        Assert.Equal("机器名称", db.Scalar("SELECT FieldCaption FROM Stru_Arc_MachineTop WHERE FieldName='MachineName'"))
    End Sub

    <Fact>
    Public Sub ListPrintsAndPreviews()
        Dim preview As PrintPreviewDialog = Nothing
        Using f As New frmBaseArcList With {.Text = "员工设置", .BaseArcName = "Arc_Employee_All"}
            f.Show()
            ' The handler keeps the preview dialog for the check on its document name and closes
            ' it; neither the preview nor the print may raise a message box.
            Modal.Drive(Of PrintPreviewDialog)(Sub(p)
                                                   preview = p
                                                   p.Close()
                                               End Sub)
            f.mnuPrintView.PerformClick()
            f.mnuPrint.PerformClick()
        End Using
        Assert.Equal("档案表", preview.Document.DocumentName)
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub ClientRecordIsAddedAndModified()
        Using f As New frmArcClientSet
            ' isAdded puts the window in adding mode; the fields the test leaves alone are checked
            ' below, so their values show what a new client receives without being typed.
            f.Text = "添加销售客户档案" : f.tableNameStr = "Arc_Client_Sale" : f.isAdded = True
            f.sqlAdd = "SELECT * FROM Arc_Client_Sale WHERE ClientName='------'"
            f.Show()
            Field(f, "ClientName").Text = "新华印务"
            Field(f, "ClientPhone").Text = "010-12345"
            Field(f, "ClientCredit").Text = "8000"
            f.btnSave.PerformClick()
        End Using
        Dim added = Row("SELECT * FROM Arc_Client_Sale WHERE ClientName=@n", "新华印务")
        Assert.Equal({"直接客户", "张三", "010-12345", "8000", "0", "True"},
                     {"ClientLx", "SalesPerson", "ClientPhone", "ClientCredit", "InitDebt", "IsUsed"}.Select(Function(c) CStr(added(c))))

        Using f As New frmArcClientSet
            f.Text = "销售客户管理" : f.tableNameStr = "Arc_Client_Sale" : f.isAdded = False
            ' The second window edits the row that sqlModify finds, with Continue off and
            ' disabled; the phone typed in the first window must show in it.
            f.chkContinue.Checked = False : f.chkContinue.Enabled = False
            f.sqlModify = "SELECT * FROM Arc_Client_Sale WHERE ClientName='新华印务'"
            f.Show()
            Assert.Equal("010-12345", Field(f, "ClientPhone").Text)
            Field(f, "SalesPerson").Text = "周明"
            f.btnSave.PerformClick()
        End Using
        Assert.Equal("周明", db.Scalar("SELECT SalesPerson FROM Arc_Client_Sale WHERE ClientName=@n", "新华印务"))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub ClientRecordNeedsItsLookupsAndAFreeName()
        Using f As New frmArcClientSet
            f.Text = "添加销售客户档案" : f.tableNameStr = "Arc_Client_Sale" : f.isAdded = True
            f.sqlAdd = "SELECT * FROM Arc_Client_Sale WHERE ClientName='------'"
            f.Show()
            Field(f, "ClientName").Text = "华文出版社"
            Field(f, "SalesPerson").Text = ""
            ' The first save fails on the empty salesperson; the second fails on the primary key,
            ' since this client name is already taken.
            f.btnSave.PerformClick()
            Field(f, "SalesPerson").Text = "吴刚"
            f.btnSave.PerformClick()
        End Using
        Assert.Equal("此项不能为空，请重新填写！", Modal.Messages(0))
        Assert.Contains("PK_Arc_Client_Sale", Modal.Messages(1))
        ' The existing client still has its own salesperson, so neither refused save changed the
        ' row.
        Assert.Equal("周明", db.Scalar("SELECT SalesPerson FROM Arc_Client_Sale WHERE ClientName=@n", "华文出版社"))
    End Sub
End Class
