''' <summary>The archive windows (employees, machines, branches, materials, prices, clients) as frmMain opens them.</summary>
Public Class ArchiveTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    Private Shared Function Field(f As Form, name As String) As Control
        Return f.Controls.Find(name, True).Single()
    End Function

    <Fact>
    Public Sub ClientRecordIsAddedAndModified()
        Using f As New frmArcClientSet
            f.Text = "添加销售客户档案" : f.tableNameStr = "Arc_Client_Sale" : f.isAdded = True
            f.sqlAdd = "SELECT * FROM Arc_Client_Sale WHERE ClientName='------'"
            f.Show()
            Field(f, "ClientName").Text = "新华印务"
            Field(f, "ClientPhone").Text = "010-12345"
            Field(f, "ClientCredit").Text = "8000"
            f.btnSave.PerformClick()
        End Using
        Assert.Empty(Modal.Messages)
        Dim row = db.Rows("SELECT * FROM Arc_Client_Sale WHERE ClientName=@n", "新华印务").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"直接客户", "张三", "010-12345"}, {row("ClientLx"), row("SalesPerson"), row("ClientPhone")})
        Assert.Equal({8000.0, 0.0}, {row("ClientCredit"), row("InitDebt")})
        Assert.True(CBool(row("IsUsed")))

        Using f As New frmArcClientSet
            f.Text = "销售客户管理" : f.tableNameStr = "Arc_Client_Sale" : f.isAdded = False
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
End Class
