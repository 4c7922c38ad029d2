''' <summary>The main window (made, never shown: its Load ends the program) and the start, as ./start runs it.</summary>
Public Class MainTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor runs once per test.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Clears answers and messages left by an earlier test, and restarts the poll timer when
        ' this test runs on a different thread from the last.
        Modal.Reset()
    End Sub

    ''' <summary>Each handler of frmMain that opens a window: handler|right|window|fields the handler sets.</summary>
    Private Shared ReadOnly Handlers As String() = {
        "MsMenuI51_Click|P01|frmUsers|",
        "MsMenuI52_Click||frmPassWord|",
        "MsMenuI55_Click|P18|frmIdtInfo|",
        "MsMenuI57_Click|P17|frmOtherSet|",
        "MsMenuI58_Click|P18|frmSysSet|",
        "MsMenuI411_Click|P12|frmClientManage|tableArcOrIniName=Arc_Client_Sale",
        "MsMenuI412_Click|P13|frmClientManage|tableArcOrIniName=Arc_Client_Buy",
        "MsMenuI413_Click|P14|frmClientManage|tableArcOrIniName=Arc_Client_Other",
        "MsMenuI43_Click|P11|frmBaseArcList|BaseArcName=Arc_Employee_All",
        "MsMenuI471_Click|P16|frmBaseArcList|BaseArcName=Arc_MachineTop",
        "MsMenuI472_Click|P16|frmBaseArcList|BaseArcName=Arc_Machine",
        "MsMenuI48_Click|P12|frmBaseArcList|BaseArcName=Arc_CliChild",
        "MsMenuI442_Click|P15|frmGoodsArcList|",
        "MsMenuI444_Click|P611|frmCheckSelfKc|",
        "MsMenuI452_Click|P17|frmProcessArcSet|ProcessTableName=YinQian_Process;ProcessKindtableName=YinQian_Kind",
        "MsMenuI454_Click|P17|frmProcessArcSet|ProcessTableName=YinShua_Process;ProcessKindtableName=YinShua_Kind",
        "MsMenuI456_Click|P17|frmProcessArcSet|ProcessTableName=YinHou_Process;ProcessKindtableName=YinHou_Kind",
        "MsMenuI457_Click|P17|frmZhuangDingSet|tableProcessKindName=ZhuangDing_Process",
        "MsMenuI4581_Click|P17|frmYjVerSet|tableArcOrIniName=YinJian_Version",
        "MsMenuI4583_Click|P17|frmZhiDu|",
        "MsMenuI62_Click||frmUserLogin|",
        "MsMenuI74_Click||frmAbout|",
        "MsMenuI75_Click||frmNotePad|",
        "LnkLbl1_1_Click|P21|frmJiaDan|",
        "LnkLbl1_2_Click|P21|frmJiaLianDan|",
        "LnkLbl1_4_Click|P21|frmJiaHua|",
        "LnkLbl1_6_Click|P21|frmJiaDai|",
        "LnkLbl1_7_Click|P21|frmJiaHe|",
        "LnkLbl1_8_Click|P21|frmJiaXiang|",
        "LnkLbl1_9_Click|P21|frmJiaTaiLi|",
        "LnkLbl1_10_Click|P21|frmJiaGuaLi|",
        "LnkLbl1_11_Click|P21|frmJiaTeDan|",
        "LnkLbl1_c1_Click|P22|frmQueryFormBJ|tableIdtName=Idt_SaleCalc",
        "LnkLbl2_1_Click|P31|frmFindToChk|curIssaleIdt=True;checkPermit=True;lookPermit=True;modifyPermit=True;tableIdtName=Idt_SaleIndent",
        "LnkLbl2_2_Click|P35|frmImSaleIdtData|strAddTableName=Idt_ProductOut",
        "LnkLbl2_4_Click|P55|frmTypeINx|tableIdtName=Idt_Sheji",
        "LnkLbl2_5_Click|P311|frmImSaleIdtData|strAddTableName=Idt_ProductIn",
        "LnkLbl2_c5_Click|P312|frmQueryForm|tableIdtName=Idt_ProductIn",
        "LnkLbl2_mdf4_Click|P313|frmFindToModify|tableIdtName=Idt_ProductIn",
        "LnkLbl2_c1_Click|P81|frmSaleIdtTj|tableIdtName=Idt_SaleIndent",
        "LnkLbl2_c2_Click|P36|frmQueryForm|tableIdtName=Idt_ProductOut",
        "LnkLbl2_c4_Click|P56|frmQueryForm|tableIdtName=Idt_Sheji",
        "LnkLbl2_b3_Click|P81|frmReport|rptStruTblName=Stru_Rpt_Debt_SaleClient",
        "LnkLbl2_b3_1_Click|P81|frmReport|rptStruTblName=Stru_Rpt_Debt_SaleProduct",
        "LnkLbl2_mdf1_Click|P37|frmFindToModify|tableIdtName=Idt_ProductOut",
        "LnkLbl2_mdf3_Click|P57|frmFindToModify|tableIdtName=Idt_Sheji",
        "LnkLbl3_1_Click|P41|frmTypeINx|tableIdtName=Idt_BuyForm",
        "LnkLbl3_2_Click|P44|frmTypeINx|tableIdtName=Idt_GoodsIn",
        "LnkLbl3_3_Click|P47|frmTypeINx|tableIdtName=Idt_GoodsInOut",
        "LnkLbl3_c1_Click|P42|frmQueryForm|tableIdtName=Idt_BuyForm",
        "LnkLbl3_c2_Click|P45|frmQueryForm|tableIdtName=Idt_GoodsIn",
        "LnkLbl3_c3_Click|P48|frmQueryForm|tableIdtName=Idt_GoodsInOut",
        "LnkLbl3_b2_Click|P85|frmReport|isGoodRelReport=True;rptStruTblName=Stru_Rpt_Buy_Goods",
        "LnkLbl3_b3_Click|P85|frmReport|rptStruTblName=Stru_Rpt_Debt_BuyClient",
        "LnkLbl3_b4_Click|P85|frmRptDtlBuy|rptStruTblName=Stru_RptDtl_BuyGoods",
        "LnkLbl3_mdf1_Click|P43|frmFindToModify|tableIdtName=Idt_BuyForm",
        "LnkLbl3_mdf2_Click|P46|frmFindToModify|tableIdtName=Idt_GoodsIn",
        "LnkLbl3_mdf3_Click|P49|frmFindToModify|tableIdtName=Idt_GoodsInOut",
        "LnkLbl6_1_Click|P73|frmPay|tableName=Pay_Buy",
        "LnkLbl6_c1_Click|P74|frmQueryForm|tableIdtName=Pay_Buy;isPayIdt=True",
        "LnkLbl6_2_Click|P71|frmPay|tableName=Pay_Sale",
        "LnkLbl6_c2_Click|P72|frmQueryForm|tableIdtName=Pay_Sale;isPayIdt=True",
        "LnkLbl6_3_Click|P75|frmPay|tableName=Pay_Other",
        "LnkLbl6_4_Click|P75|frmPyCost|tableName=Pay_Cost",
        "LnkLbl6_5_Click|P75|frmPyCost|tableName=Pay_InCome",
        "LnkLbl6_c3_Click|P76|frmQueryForm|tableIdtName=Pay_Other;isPayIdt=True",
        "LnkLbl6_c4_Click|P76|frmQueryForm|tableIdtName=Pay_Cost;isPayIdt=True",
        "LnkLbl6_c5_Click|P76|frmQueryForm|tableIdtName=Pay_InCome;isPayIdt=True",
        "LnkLbl6_a2_Click|P87|frmRptDtl|rptStruTblName=Stru_RptDtl_SaleIndent",
        "LnkLbl6_a3_Click|P88|frmRptMonth|rptStruTblName=Stru_RptCom_Month",
        "LnkLbl6_a5_Click|P88|frmRptMonth|rptStruTblName=Stru_RptCom_Month;tableNameStr=Idt_SaleIndent;tableDtlName=Idt_SaleIndent_YqDtl;tableQueryFieldName=UnitItem;isDetailRpt=True",
        "LnkLbl6_a6_Click|P88|frmRptMonth|rptStruTblName=Stru_RptCom_Month;tableNameStr=Idt_SaleIndent;tableDtlName=Idt_SaleIndent_PaperDtl;tableQueryFieldName=UnitJiTai;isDetailRpt=True",
        "LnkLbl6_a7_Click|P88|frmRptMonth|rptStruTblName=Stru_RptCom_Month;tableNameStr=Idt_SaleIndent;tableDtlName=Idt_SaleIndent_YhDtl;tableQueryFieldName=UnitItem;isDetailRpt=True",
        "LnkLbl6_a8_Click|P88|frmReport|rptStruTblName=Stru_Rpt_Saleidt_Client",
        "LnkLbl6_a10_Click|P88|frmRptSaleCost|rptStruTblName=Stru_RptDtl_SaleCost",
        "LnkLbl6_a11_Click|P88|frmCheckCashKc|",
        "LnkLbl4_1_Click|P51|frmTypeINPro|tableIdtName=Idt_SaleIndent;lookSPermit=True",
        "LnkLbl4_2_Click|P515|frmDayWage|",
        "LnkLbl4_5_Click|P514|frmPaiBan|DtlIdtName=Idt_SaleIndent_PaperDtl",
        "LnkLbl4_3_Click|P514|frmPaiBan|DtlIdtName=Idt_SaleIndent_YhDtl",
        "LnkLbl4_4_Click|P511|frmTypeINx|tableIdtName=Idt_PdtQuality",
        "LnkLbl4_6_Click||frmQueryJitaiTime|",
        "LnkLbl4_queJd_Click|P610|frmGdJdque|",
        "LnkLbl4_queJd2_Click|P610|frmGdJdSetQue|tableIdtName=Idt_SaleIndent;allowBj=True",
        "LnkLbl4_chk_Click|P52|frmFindToChk|curIssaleIdt=False;checkPermit=True;lookPermit=True;modifyPermit=True;tableIdtName=Idt_SaleIndent",
        "LnkLbl4_m4_Click|P512|frmFindToModify|tableIdtName=Idt_PdtQuality",
        "LnkLbl4_c1_Click|P516|frmQueryForm|tableIdtName=DayReport_Wage",
        "LnkLbl4_c2_Click|P513|frmQueryForm|tableIdtName=Idt_PdtQuality",
        "LnkLbl4_b6_Click|P84|frmReport|rptStruTblName=Stru_Rpt_Produce_Wage",
        "LnkLbl4_byplan_Click|P517|frmBaoyangPlan|",
        "LnkLbl4_byAndjc_Click|P518|frmBaoyangAndCheck|baoyangPermit=True;checkPermit=True",
        "LnkLbl4_byQue_Click|P518|frmBaoyangQue|",
        "LnkLbl5_2_Click|P64|frmTypeINx|tableIdtName=Idt_GoodsOut",
        "LnkLbl5_3_Click|P67|frmTypeINx|tableIdtName=Idt_GoodsLose",
        "LnkLbl5_4_Click|P61|frmTypeINx|tableIdtName=Idt_SelfGoodsIn",
        "LnkLbl5_PanDian_Click|P612|frmReStock|",
        "LnkLbl5_c2_Click|P65|frmQueryForm|tableIdtName=Idt_GoodsOut",
        "LnkLbl5_c3_Click|P68|frmQueryForm|tableIdtName=Idt_GoodsLose",
        "LnkLbl5_c4_Click|P62|frmQueryForm|tableIdtName=Idt_SelfGoodsIn",
        "LnkLbl5_mdf2_Click|P66|frmFindToModify|tableIdtName=Idt_GoodsOut",
        "LnkLbl5_mdf3_Click|P69|frmFindToModify|tableIdtName=Idt_GoodsLose",
        "LnkLbl5_mdf4_Click|P63|frmFindToModify|tableIdtName=Idt_SelfGoodsIn",
        "LnkLbl5_b1_Click|P612|frmReport|isGoodRelReport=True;rptStruTblName=Stru_Rpt_GoodsStore_Buy",
        "LnkLbl5_b3_Click|P612|frmCheckKc|",
        "LnkLbl5_b4_Click|P613|frmRptProductKc|rptStruTblName=Stru_Rpt_ProductKc",
        "LnkLbl8_1_Click|P58|frmTypeINx|tableIdtName=Idt_Wjg_Ys",
        "LnkLbl8_2_Click|P58|frmTypeINx|tableIdtName=Idt_Wjg_Yh",
        "LnkLbl8_3_Click|P58|frmTypeINx|tableIdtName=Idt_YqPutOut",
        "LnkLbl8_c1_Click|P59|frmQueryForm|tableIdtName=Idt_Wjg_Ys",
        "LnkLbl8_c2_Click|P59|frmQueryForm|tableIdtName=Idt_Wjg_Yh",
        "LnkLbl8_c3_Click|P59|frmQueryForm|tableIdtName=Idt_YqPutOut",
        "LnkLbl8_mdf1_Click|P510|frmFindToModify|tableIdtName=Idt_Wjg_Ys",
        "LnkLbl8_mdf2_Click|P510|frmFindToModify|tableIdtName=Idt_Wjg_Yh",
        "LnkLbl8_mdf3_Click|P510|frmFindToModify|tableIdtName=Idt_YqPutOut",
        "LnkLbl8_b1_Click|P86|frmReport|rptStruTblName=Stru_Rpt_Produce_Jiagong",
        "LnkLbl2_b1_Click|P82|frmSaleDtlTj|",
        "LnkLbl2_b4_Click|P83|frmQueryGdData|tableIdtName=Idt_SaleIndent;DtlIdtName=Idt_SaleIndent_YqDtl",
        "LnkLbl2_b5_Click|P83|frmQueryGdData|tableIdtName=Idt_SaleIndent;DtlIdtName=Idt_SaleIndent_YhDtl",
        "LnkLbl2_b6_Click|P83|frmQueryGdData|tableIdtName=Idt_SaleIndent;DtlIdtName=Idt_SaleIndent_OtherDtl",
        "LnkLbl2_b7_Click|P83|frmQueryGdData|tableIdtName=Idt_SaleIndent;DtlIdtName=Idt_SaleIndent_PaperDtl",
        "MsMenuIM9_Click||frmKaiZhi|"}

    ''' <summary>Runs the handler of main with this name, as a click on its menu item or link does.</summary>
    Private Shared Sub RunHandler(main As frmMain, handler As String)
        ' The handlers are non-public instance methods, so they are found and invoked by
        ' reflection, with main as sender and empty event arguments, as WinForms passes them on a
        ' click.
        GetType(frmMain).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
    End Sub

    ''' <summary>Runs a handler of main and gives each window it opens, modal or not, with the named fields' values; the windows are closed.</summary>
    Private Shared Function Opened(main As frmMain, handler As String, fields As String()) As List(Of String)
        ' Collects one description per window: first the modal ones in the order they closed, then
        ' any modeless ones still open after the handler returns.
        Dim shown As New List(Of String)
        ' Builds the type name followed by ";name=value" for each field; GetField finds only
        ' public fields, so every listed field must be public. For example, a frmClientManage
        ' whose tableArcOrIniName is Arc_Client_Sale gives
        ' "frmClientManage;tableArcOrIniName=Arc_Client_Sale".
        Dim describe = Function(f As Form) f.GetType().Name & String.Concat(fields.Select(Function(k) ";" & k & "=" & CStr(f.GetType().GetField(k).GetValue(f))))
        ' Empties the queue so that handlers left unused by the previous call are dropped before
        ' these three are queued.
        Modal.Reset()
        ' Up to three modal windows opened in turn are each described and cancelled; any beyond
        ' three fall to the default answer, OK, and go unrecorded.
        For i = 1 To 3
            Modal.Drive(Of Form)(Sub(f)
                                     shown.Add(describe(f))
                                     f.DialogResult = DialogResult.Cancel
                                 End Sub)
        Next
        ' ShowDialog runs its own message loop, where the poll timer closes modal windows, so
        ' RunHandler returns only once they are gone; this snapshot lets the windows opened by
        ' Show be found afterwards.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        RunHandler(main, handler)
        ' ToList copies the list first, because Close removes forms from OpenForms while it is
        ' being walked.
        For Each f In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
            shown.Add(describe(f))
            ' Closed so that the next handler starts without this window among the open forms.
            f.Close()
        Next
        Return shown
    End Function

    ''' <summary>
    ''' Checks in one pass that each handler opens the right window with the right fields, then
    ''' checks that a user lacking the rights is refused by every handler that names one.
    ''' </summary>
    <Fact>
    Public Sub EachHandlerOpensItsWindowWithItsFieldsAndRefusesAUserWithoutTheRight()
        ' Handlers are run on this instance directly, so its Load never runs.
        Dim main As New frmMain
        Dim expected As New List(Of String), actual As New List(Of String)
        ' Each row splits into handler, right code, window type and the fields set on it.
        For Each row In Handlers.Select(Function(r) r.Split("|"c))
            ' RemoveEmptyEntries makes an empty fourth part yield no field names instead of a
            ' single empty one.
            Dim fields = row(3).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            ' For example, the row for MsMenuI52_Click expects "MsMenuI52_Click:frmPassWord", and
            ' the row for MsMenuI411_Click expects
            ' "MsMenuI411_Click:frmClientManage;tableArcOrIniName=Arc_Client_Sale".
            expected.Add(row(0) & ":" & row(2) & String.Concat(fields.Select(Function(k) ";" & k)))
            ' Only the names before "=" are passed, and the values are read from the window
            ' itself. Descriptions of several windows are joined by commas, so a handler that
            ' opens an extra window no longer matches its row.
            actual.Add(row(0) & ":" & String.Join(",", Opened(main, row(0), fields.Select(Function(k) k.Split("="c)(0)).ToArray())))
        Next
        ' Added only to _AllUsers, so that LogIn can find the user; the test expects every handler
        ' with a right code to refuse them.
        db.Execute("INSERT INTO _AllUsers (MyUserName, MyPassWord, MyUserRole) VALUES (@n, @p, @r)", "norights", "888888", "操作员")
        Dim refused As New List(Of String)
        ' AsUser logs the administrator back in even if a handler throws, so the rest of the class
        ' runs as the administrator.
        db.AsUser("norights", Sub()
                                  ' Rows with an empty right code are skipped, because this test
                                  ' does not expect those handlers to refuse anyone.
                                  For Each row In Handlers.Select(Function(r) r.Split("|"c)).Where(Function(r) r(1) <> "")
                                      ' Reset for each handler, so that Messages holds only the
                                      ' boxes this handler showed.
                                      Modal.Reset()
                                      Dim before = Application.OpenForms.Count
                                      RunHandler(main, row(0))
                                      ' A handler counts as refused only when no window stays open
                                      ' and exactly one message box, with this text, was shown;
                                      ' that box itself is closed by the default OK.
                                      If Application.OpenForms.Count = before AndAlso Modal.Messages.SequenceEqual({"您没有此操作权限！"}) Then refused.Add(row(0))
                                  Next
                              End Sub)
        ' Disposed before the asserts, so a failing assert cannot leave the form alive.
        main.Dispose()
        ' The lists are compared whole, so a failure reports every mismatched row at once.
        Assert.Equal(expected, actual)
        Assert.Equal(Handlers.Select(Function(r) r.Split("|"c)).Where(Function(r) r(1) <> "").Select(Function(r) r(0)), refused)
    End Sub

    ''' <summary>
    ''' Seeds one document of each kind that clearing carries forward, runs the clearing handler,
    ''' then checks stock, client debts and that the document tables are empty.
    ''' </summary>
    <Fact>
    Public Sub ClearingCarriesStockAndDebtsForwardThenEmptiesTheDocuments()
        ' The seeded stock has 100 at start and a price of 2. Receiving 50 and issuing 30 below
        ' gives the expected 120 both at start and current, and 120 × 2 = 240 for the current sum.
        db.Execute("INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsMetering, GoodsPrice, GoodsInitAmount) VALUES (N'普通单张纸', N'铜版纸', N'结转测试纸', N'张', 2, 100)")
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber, ClientName) VALUES ('RK2024070001', N'示例收付纸业公司')")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsAmount, GoodsSum) VALUES (1, 'RK2024070001', N'结转测试纸', 50, 100)")
        db.Execute("INSERT INTO Idt_GoodsOut (SelfNumber, OutReason) VALUES ('LL2024070001', N'车间领用')")
        db.Execute("INSERT INTO Idt_GoodsOut_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsAmount) VALUES (1, 'LL2024070001', N'结转测试纸', 30)")
        db.Execute("INSERT INTO Idt_GoodsInOut (SelfNumber, ClientName) VALUES ('TH2024070001', N'示例收付纸业公司')")
        ' The return line is for a different item, so it does not enter the stock figures checked
        ' below.
        db.Execute("INSERT INTO Idt_GoodsInOut_Dtl (Sys_RecordNo, SelfNumber, GoodsName, GoodsAmount, GoodsSum) VALUES (1, 'TH2024070001', N'PS版1030', 1, 10)")
        db.Execute("INSERT INTO Pay_Buy (SelfNumber, ClientName, PaySum) VALUES ('FK2024070001', N'示例收付纸业公司', 60)")
        ' One order is checked and one is not, so the carried sales debt shows how clearing treats
        ' IdtChecked.
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, ClientName, GoodsSum, IdtChecked) VALUES ('DD2024070001', N'示例收付客户', 1000, 1), ('DD2024070002', N'示例收付客户', 700, 0)")
        db.Execute("INSERT INTO Pay_Sale (SelfNumber, ClientName, PaySum, RecedeSum) VALUES ('SK2024070001', N'示例收付客户', 300, 20)")
        db.Execute("INSERT INTO Idt_Wjg_Ys (SelfNumber, ClientName) VALUES ('YF2024070001', N'精诚装订厂')")
        db.Execute("INSERT INTO Idt_Wjg_Ys_Dtl (Sys_RecordNo, SelfNumber, UnitSum) VALUES (1, 'YF2024070001', 150)")
        db.Execute("INSERT INTO Idt_YqPutOut (SelfNumber, ClientName) VALUES ('SC2024070001', N'精诚装订厂')")
        db.Execute("INSERT INTO Idt_YqPutOut_Dtl (Sys_RecordNo, SelfNumber, UnitSum) VALUES (1, 'SC2024070001', 30)")
        db.Execute("INSERT INTO Pay_Other (SelfNumber, ClientName, PaySum) VALUES ('WF2024070001', N'精诚装订厂', 50)")
        Dim main As New frmMain
        ' With nothing queued, the confirmation box is answered with OK by default, so clearing
        ' goes ahead.
        RunHandler(main, "MsMenuI54_Click")
        ' The status bar shows this text again only after the handler has finished its work.
        Assert.Equal("就绪", main.StatusBar1.Panels(0).Text)
        main.Dispose()
        Assert.Equal(New Object() {120.0, 120.0, 240.0, 0.0}, db.Rows("SELECT GoodsInitAmount, GoodsCurAmount, GoodsCurSum, GoodsInAmount FROM GoodsArc_Buy WHERE GoodsName=N'结转测试纸'").Rows(0).ItemArray)
        Assert.Equal(1180.0, db.Scalar("SELECT InitDebt FROM Arc_Client_Sale WHERE ClientName=N'示例收付客户'"))
        Assert.Equal(1030.0, db.Scalar("SELECT InitDebt FROM Arc_Client_Buy WHERE ClientName=N'示例收付纸业公司'"))
        Assert.Equal(130.0, db.Scalar("SELECT InitDebt FROM Arc_Client_Other WHERE ClientName=N'精诚装订厂'"))
        ' Every document table seeded above must be empty after clearing.
        For Each t In {"Idt_SaleIndent", "Idt_GoodsIn", "Idt_GoodsOut", "Idt_GoodsInOut", "Pay_Sale", "Pay_Buy", "Pay_Other", "Idt_Wjg_Ys", "Idt_YqPutOut"}
            Assert.Equal(0, db.Scalar("SELECT count(*) FROM " & t))
        Next
        ' The first box of the job is not checked, but the confirmation and the completion notice
        ' must follow it and be the last two.
        Assert.Equal({"请退出所有其他客户端，并且此操作可能需要几分钟，确实进行吗？", "清理完毕！"}, Modal.Messages.Skip(1))
    End Sub
    ''' <summary>The command lines of the running processes that contain text, by process id.</summary>
    Private Shared Function Running(text As String) As Dictionary(Of Integer, String)
        ' Uses the Linux /proc file system: each all-digit directory is a process id, and its
        ' cmdline file holds the arguments separated by NUL characters.
        Dim found As New Dictionary(Of Integer, String)
        For Each d In Directory.GetDirectories("/proc").Where(Function(p) Path.GetFileName(p).All(AddressOf Char.IsDigit))
            Try
                ' Each NUL becomes a space, so the text ends in a space after the last argument. A
                ' process that ends between the listing and this read raises the IOException
                ' caught below.
                Dim line = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ")
                If line.Contains(text) Then found.Add(CInt(Path.GetFileName(d)), line)
            Catch ex As IOException
            End Try
        Next
        Return found
    End Function

    ''' <summary>
    ''' Both handlers start external programs rather than windows, so the test looks for their
    ''' processes by command line.
    ''' </summary>
    <Fact>
    Public Sub HelpOpensTheHelpFileAndTheSmsPlatformStarts()
        Dim main As New frmMain
        For Each handler In {"MsMenuI71_Click", "MsMenuIM10_Click"}
            RunHandler(main, handler)
        Next
        main.Dispose()
        Dim help As Dictionary(Of Integer, String) = Nothing, sms As Dictionary(Of Integer, String) = Nothing
        ' Polls up to 100 times, 100 ms apart, which gives the two programs about ten seconds to
        ' appear.
        For i = 1 To 100
            help = Running("hh.exe")
            sms = Running("WypdsTools.exe")
            If help.Count > 0 And sms.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Killed before the asserts, so a failing check leaves no stray processes behind.
        For Each id In help.Keys.Concat(sms.Keys)
            Process.GetProcessById(id).Kill()
        Next
        ' The trailing space comes from the NUL that ends the last argument in cmdline; Single
        ' also requires exactly one help process.
        Assert.EndsWith("JPE3Help.chm ", help.Values.Single())
        Assert.Single(sms)
        ' No message box may appear, so neither handler may report an error.
        Assert.Empty(Modal.Messages)
    End Sub
End Class

''' <summary>The start as ./start runs it: the SQL Server stand-in on port 1433, and the program under Mono from its folder.</summary>
Public Class StartTests
    <Fact>
    Public Sub TheLoginLogsInWritesItsSettingsAndTheMainWindowEndsTheProgram()
        ' A fresh copy of the test output folder keeps the settings files the program writes out
        ' of the build output, and lets each run start without them.
        Dim program = Path.Combine(Path.GetTempPath(), "jalriMex-start-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(program)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            File.Copy(f, Path.Combine(program, Path.GetFileName(f)))
        Next
        Using New DatabaseFixture(1433)
            Dim run = Process.Start(New ProcessStartInfo("mono", "jalriMex.exe") With {.WorkingDirectory = program, .UseShellExecute = False})
            ' Waits up to two minutes, and a zero exit code is required. The main window's Load is
            ' what ends the program.
            Assert.True(run.WaitForExit(120000))
            Assert.Equal(0, run.ExitCode)
        End Using
        ' After a successful login, the program has recorded it as LoginOk = 1 in this XML file.
        Assert.Equal("1", Xml.Linq.XDocument.Load(Path.Combine(program, "XMLWebAddress.xml")).Root.Element("LoginOk").Value)
        ' Written by the login: the server address and then the database name, on two lines.
        Assert.Equal({"127.0.0.1", "PrintData"}, File.ReadAllLines(Path.Combine(program, "jbServerName.ini")))
        Directory.Delete(program, True)
    End Sub
End Class
