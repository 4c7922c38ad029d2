''' <summary>The machine maintenance plan (frmBaoyangPlan with frmImMachineForPlan), done and checked in
''' frmBaoyangAndCheck, and the record query frmBaoyangQue.</summary>
Public Class MaintenancePlanTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    Private Function Plan(machine As String) As Object()()
        Return db.Rows("SELECT BillDate, BaoyangItem, BaoyangZhouqi, BaoyangJifen, IsFinish, IsChecked, MachinePerson FROM Machine_Plan WHERE MachineName=@m ORDER BY Sys_RecordNo",
                       machine).Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray()
    End Function

    <Fact>
    Public Sub PlanOfTwoItemsIsSavedReadBackDoneCheckedAndFound()
        db.Execute("INSERT INTO Arc_MachineTop (MachineTopID, MachineName) VALUES (N'印刷设备', N'小森对开机')")
        db.Execute("INSERT INTO Arc_Machine (MachineTopID, MachineName, BaoyangItem, MachineJyPerson, BaoyangZhouqi, BaoyangJifen) VALUES" &
                   " (N'印刷设备', N'小森对开机', N'墨辊检查', N'吴刚', 30, 3), (N'印刷设备', N'小森对开机', N'链条润滑', N'吴刚', 7, 2)")
        Dim f As New frmBaoyangPlan
        f.Show()
        Modal.Drive(Of frmImMachineForPlan)(Sub(d)
                                                Pick(d.DataGridView2, "MachineName", "小森对开机")
                                                For Each r As DataRow In CType(d.DataGridView1.DataSource, DataTable).Rows
                                                    r("IsSelect") = True
                                                Next
                                                d.btnOk.PerformClick()
                                            End Sub)
        f.btnAdd.PerformClick()
        f.btnSave.PerformClick()
        f.btnHistory.PerformClick()
        Assert.Equal({"墨辊检查", "链条润滑"}, Column(f.DataGridView1, "BaoyangItem"))
        f.btnExit.PerformClick()
        Assert.Equal({New Object() {Today, "墨辊检查", 30, 3.0, False, False, ""}, New Object() {Today, "链条润滑", 7, 2.0, False, False, ""}}, Plan("小森对开机"))

        Dim c As New frmBaoyangAndCheck With {.baoyangPermit = havePermit("P518", CurrentUserName), .checkPermit = havePermit("P519", CurrentUserName)}
        c.Show()
        c.btnHistory.PerformClick()
        Pick(c.DataGridView1, "BaoyangItem", "链条润滑")
        c.btnBaoyang.PerformClick()
        c.btnCheck.PerformClick()
        c.btnExit.PerformClick()

        Dim q As New frmBaoyangQue
        q.Show()
        Assert.Equal({"墨辊检查", "链条润滑"}, Column(q.DataGridView1, "BaoyangItem"))
        q.ComMachine.Text = "小森对开机"
        q.chk_Ck1.Checked = False
        ClickTool(q.ToolBar1, "List")
        Assert.Equal({"链条润滑"}, Column(q.DataGridView1, "BaoyangItem"))
        Assert.Equal({",admin", "admin"}, {CStr(q.DataGridView1.Rows(0).Cells("MachinePerson").Value), CStr(q.DataGridView1.Rows(0).Cells("CheckPerson").Value)})
        Assert.Equal("共有 1 条符合条件的记录！", q.StatusBarPanel1.Text)
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        q.mnuPrintView.PerformClick()
        ClickTool(q.ToolBar1, "Exit")
        Assert.Equal({1}, pages)
        Assert.Equal({"确实保存吗？", "确实进行吗？", "确实进行吗？"}, Modal.Messages)
    End Sub
    <Fact>
    Public Sub AMonthIsGeneratedFromTheItemsCyclesOnceOnly()
        ' A month two away from this one, so that the month before it holds no record of the other test.
        Dim m = If(Today.Month > 2, Today.Month - 2, Today.Month + 2)
        Dim f As New frmBaoyangPlan
        f.Show()
        f.cbxMonth.Text = CStr(m)
        f.btnPrePai.PerformClick()
        f.btnSave.PerformClick()
        f.Close()
        Dim weekly = {1, 8, 15, 22, 29}.Where(Function(d) d <= Date.DaysInMonth(Today.Year, m)).Select(Function(d) New Date(Today.Year, m, d)).ToArray()
        Assert.Equal(weekly, db.Rows("SELECT BillDate FROM Machine_Plan WHERE BaoyangItem=N'水辊清洗' ORDER BY BillDate").Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0))))
        Assert.Equal(weekly.Length, CInt(db.Scalar("SELECT count(*) FROM Machine_Plan WHERE MONTH(BillDate)=@m AND MachineName=N'海德堡四色机'", m)))
        f = New frmBaoyangPlan
        f.Show()
        f.cbxMonth.Text = CStr(m)
        f.btnPrePai.PerformClick()
        f.Close()
        Assert.Equal({"确实保存吗？", "已有此月的计划数据，不能重新生成！"}, Modal.Messages)
    End Sub
End Class
