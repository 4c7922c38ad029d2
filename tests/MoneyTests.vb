''' <summary>Payment and expense vouchers (frmPay with frmSelJZ and PrnPayPj, frmPyCost) as the main window opens them.</summary>
Public Class PayTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    Private Shared Function OpenPay(tableName As String) As frmPay
        Dim f As New frmPay With {.tableName = tableName}
        f.Show()
        f.btnAdd.PerformClick()
        Return f
    End Function

    ''' <summary>The next frmSelJZ ticks the rows at these positions and closes with OK.</summary>
    Private Shared Sub Pick(ParamArray rows As Integer())
        Modal.Drive(Of frmSelJZ)(Sub(s)
                                     For Each i In rows
                                         s.useJzDtlDt.Rows(i)("IsSelect") = True
                                     Next
                                     s.btnOk.PerformClick()
                                 End Sub)
    End Sub

    <Fact>
    Public Sub PurchasePaymentSettlesTheGoodsInNotesPickedAndPrints()
        db.Execute("INSERT INTO Idt_GoodsIn (SelfNumber, ClientName, GoodsTotalSum) VALUES (@a, @c, 300), (@b, @c, 200)", "RK2024030001", "示例收付纸业公司", "RK2024030002")
        db.Execute("INSERT INTO Idt_GoodsIn_Dtl (Sys_RecordNo, SelfNumber, GoodsSum) VALUES (1, @a, 300), (2, @b, 200)", "RK2024030001", "RK2024030002")
        Dim f = OpenPay("Pay_Buy")
        Pick(1)
        f.ComClientName.SelectedIndex = 0
        Assert.Equal({"RK2024030002", "200"}, {f.txtIdtNum.Text, f.txtPaySum.Text})
        f.btnList.PerformClick()
        Assert.EndsWith("1,500.00", f.txtZsum.Text)
        f.ComPayMethod.SelectedIndex = 1
        f.Comkm.Text = "材料采购"
        f.btnSave.PerformClick()
        Dim saved = db.Rows("SELECT * FROM Pay_Buy").Rows(0)
        Assert.Equal({"FK" & month & "0001", "示例收付纸业公司", "转帐", "材料采购", "RK2024030002", "admin"},
                     {saved("SelfNumber"), saved("ClientName"), saved("PayMethod"), saved("AccSub"), saved("IndentNumber"), saved("WritePerson")})
        Assert.Equal(200.0, saved("PaySum"))
        Assert.Equal("RK2024030002", db.Scalar("SELECT SelfNumber FROM Idt_GoodsIn WHERE idtJZFinish=1"))
        Dim pages As New List(Of Integer)
        Preview.Render(pages)
        f.btnPrint.PerformClick()
        f.btnPrnSet.PerformClick()
        f.Close()
        Assert.Equal({1}, pages)
        Assert.Equal({"确实保存吗？"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub SalesReceiptSettlesTheOrdersPickedLessADeduction()
        db.Execute("INSERT INTO Idt_SaleIndent (SelfNumber, ClientName, GoodsName, GoodsSum) VALUES (@a, @c, @g, 800), (@b, @c, @g, 400)", "DD2024030001", "示例收付客户", "画册", "DD2024030002")
        Dim f = OpenPay("Pay_Sale")
        Pick(0, 1)
        f.ComClientName.SelectedIndex = 0
        Assert.Equal({"张三", "1200", "DD2024030001 DD2024030002 "}, {f.ComSalesPerson.Text, f.txtPaySum.Text, f.txtMemo1.Text})
        f.btnList.PerformClick()
        Assert.EndsWith("1,700.00", f.txtZsum.Text)
        f.txtRecedeSum.Text = "50"
        f.btnSave.PerformClick()
        Dim saved = db.Rows("SELECT * FROM Pay_Sale").Rows(0)
        Assert.Equal({"SK" & month & "0001", "张三", "DD2024030001"}, {saved("SelfNumber"), saved("SalesPerson"), saved("IndentNumber")})
        Assert.Equal({1200.0, 50.0}, {saved("PaySum"), saved("RecedeSum")})
        Assert.Equal(2, db.Scalar("SELECT count(*) FROM Idt_SaleIndent WHERE idtJZFinish=1"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SettledMarksOfDeliveryNotesAreChangedByHand()
        db.Execute("INSERT INTO Idt_ProductOut (SelfNumber, ClientName, GoodsTotalSum, idtJZFinish) VALUES (@a, @c, 90, 1), (@b, @c, 60, 0)", "CC2024030001", "示例收付客户", "CC2024030002")
        Dim f = OpenPay("Pay_Sale")
        f.rdb_2.Checked = True
        f.chkYiJz.Checked = True
        Dim editable As New List(Of String)
        Modal.Drive(Of frmSelJZ)(Sub(s)
                                     editable.AddRange(From c In s.DataGridView2.Columns.Cast(Of DataGridViewColumn)() Where c.Visible AndAlso Not c.ReadOnly Select c.Name)
                                     s.useJzDtlDt.Rows(0)("idtJZFinish") = False
                                     s.btnSave.PerformClick()
                                     s.btnCancel.PerformClick()
                                 End Sub)
        f.ComClientName.SelectedIndex = 0
        Assert.Equal({"idtJZFinish", "IsSelect"}, editable)
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Idt_ProductOut WHERE idtJZFinish=1"))
        Assert.Equal("", f.txtIdtNum.Text)
        f.btnReset.PerformClick()
        f.Close()
        Assert.Equal({"保存成功！"}, Modal.Messages)
    End Sub

    <Fact>
    Public Sub OutsourcingPaymentNeedsAClientAsksOnZeroAndVoids()
        db.Execute("INSERT INTO Idt_Wjg_Ys (SelfNumber, ClientName) VALUES (@a, @c)", "YF2024030001", "示例收付装订厂")
        db.Execute("INSERT INTO Idt_Wjg_Ys_Dtl (Sys_RecordNo, SelfNumber, UnitSum) VALUES (1, @a, 150)", "YF2024030001")
        Dim f = OpenPay("Pay_Other")
        f.btnList.PerformClick()
        f.btnSave.PerformClick()
        f.btnReset.PerformClick()
        Assert.True(f.btnAdd.Enabled)
        f.btnAdd.PerformClick()
        f.ComClientName.SelectedIndex = 0
        f.btnList.PerformClick()
        Assert.EndsWith("150.00", f.txtZsum.Text)
        Modal.Answer(DialogResult.Cancel)
        f.btnSave.PerformClick()
        f.txtPaySum.Text = "150"
        f.btnSave.PerformClick()
        f.Close()
        Assert.Equal("WF" & month & "0001", db.Scalar("SELECT SelfNumber FROM Pay_Other WHERE PaySum=150"))
        Assert.Equal(1, db.Scalar("SELECT count(*) FROM Pay_Other"))
        Assert.Equal({"请选择结帐客户！", "请选择客户！", "付/收金额为零，确实保存吗？", "确实保存吗？"}, Modal.Messages)
    End Sub

End Class

''' <summary>Expense and other-income vouchers (frmPyCost) as the main window opens them.</summary>
Public Class CostTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture
    Private ReadOnly month As String = Today.ToString("yyyyMM")

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub ExpenseAndIncomeVouchersAreNumberedAndSaved()
        For Each t In {"Pay_Cost", "Pay_InCome"}
            Dim f As New frmPyCost With {.tableName = t}
            f.Show()
            f.btnAdd.PerformClick()
            f.ComSalesPerson.SelectedIndex = 0
            f.ComClientName.SelectedIndex = 0
            f.Comkm.Text = "管理费用"
            f.ComPayMethod.SelectedIndex = 0
            f.txtPaySum.Text = "66.5"
            f.txtJsr.Text = "李四"
            f.btnSave.PerformClick()
            f.Close()
        Next
        For Each r As DataRow In db.Rows("SELECT * FROM Pay_Cost UNION SELECT * FROM Pay_InCome ORDER BY SelfNumber").Rows
            Assert.Equal({"张三", "示例收付客户", "管理费用", "现金", "李四", "admin"},
                         {r("SalesPerson"), r("ClientName"), r("AccSub"), r("PayMethod"), r("Jsrperson"), r("WritePerson")})
            Assert.Equal(66.5, r("PaySum"))
        Next
        Assert.Equal({"FY" & month & "0001", "QS" & month & "0001"}, db.Rows("SELECT SelfNumber FROM Pay_Cost UNION SELECT SelfNumber FROM Pay_InCome ORDER BY SelfNumber").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ExpenseVoucherNeedsAnItemAsksOnZeroAndVoids()
        Dim f As New frmPyCost With {.tableName = "Pay_Cost"}
        f.Show()
        f.btnAdd.PerformClick()
        Dim before = db.Scalar("SELECT count(*) FROM Pay_Cost")
        f.btnSave.PerformClick()
        f.Comkm.SelectedIndex = 3
        Modal.Answer(DialogResult.Cancel)
        f.btnSave.PerformClick()
        f.btnReset.PerformClick()
        Assert.True(f.btnAdd.Enabled)
        f.Close()
        Assert.Equal(before, db.Scalar("SELECT count(*) FROM Pay_Cost"))
        Assert.Equal({"项目名称不能为空！", "付/收金额为零，确实保存吗？"}, Modal.Messages)
    End Sub
End Class

Friend Module Preview
    ''' <summary>The next print preview renders its document, adds the number of pages to pages and closes.</summary>
    Sub Render(pages As List(Of Integer))
        Modal.Drive(Of PrintPreviewDialog)(Sub(d)
                                               Try
                                                   Dim pc As New Drawing.Printing.PreviewPrintController
                                                   d.Document.PrintController = pc
                                                   d.Document.Print()
                                                   pages.Add(pc.GetPreviewPageInfo().Length)
                                               Finally
                                                   d.DialogResult = DialogResult.OK
                                               End Try
                                           End Sub)
    End Sub
End Module
