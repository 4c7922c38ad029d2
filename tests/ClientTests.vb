''' <summary>The login, password and about windows, and the client lists, as frmMain opens them.</summary>
Public Class ClientTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub LoginSetsTheCurrentUser()
        Using f As New frmUserLogin
            f.Show()
            f.ComUserName.Text = "user" : f.txtPassWord.Text = "888888"
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal({"user", "操作员", "888888"}, {CurrentUserName, CurrentUserRole, CurrentPassWord})
        Assert.Empty(Modal.Messages)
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
        Assert.Equal("admin", CurrentUserName)
    End Sub

    <Fact>
    Public Sub PasswordChangesForTheCurrentUser()
        db.LogIn("user")
        Using f As New frmPassWord
            f.Show()
            f.txtOldPassWord.Text = "888888" : f.txtNewPassWord.Text = "abc" : f.txtNewPassWord2.Text = "abc"
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal("密码修改成功！", Assert.Single(Modal.Messages))
        Assert.Equal("abc", db.Scalar("SELECT MyPassWord FROM _AllUsers WHERE MyUserName=@n", "user"))
        Assert.Equal("888888", db.Scalar("SELECT MyPassWord FROM _AllUsers WHERE MyUserName=@n", "admin"))
        Assert.Equal("abc", CurrentPassWord)
        db.Execute("UPDATE _AllUsers SET MyPassWord=@p WHERE MyUserName=@n", "888888", "user")
        db.LogIn("admin")
    End Sub

    <Fact>
    Public Sub PasswordIsKeptWhenTheOldOneIsWrongOrTheNewOnesDiffer()
        Using f As New frmPassWord
            f.Show()
            f.txtOldPassWord.Text = "123456" : f.txtNewPassWord.Text = "abc" : f.txtNewPassWord2.Text = "abc"
            f.btnOK.PerformClick()
            f.txtOldPassWord.Text = "888888" : f.txtNewPassWord2.Text = "abd"
            f.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        End Using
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
    End Sub
End Class
