Option Strict Off
Option Explicit On
Public Class frmUserLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pre-selects the name in CurrentUserName when one is already set, so signing in again starts
    ''' on that user.
    ''' </summary>
    Private Sub frmUserLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCombox(True, ComUserName, "SELECT MyUserName FROM _AllUsers ORDER BY MyUserName")
        If CurrentUserName <> "" Then ComUserName.Text = CurrentUserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim UserDt As New DataTable
        Dim sConn As New SqlClient.SqlConnection(PubConnString)
        Dim sDA As New SqlClient.SqlDataAdapter("SELECT MyUserName,MyPassWord,MyUserRole FROM _AllUsers WHERE MyUserName=@UserName", sConn)
        ' The name is trimmed before the lookup, but the password is compared exactly as typed,
        ' with no trimming.
        sDA.SelectCommand.Parameters.AddWithValue("@UserName", Trim(ComUserName.Text))
        sDA.Fill(UserDt)
        ' An unknown name and a wrong password give the same message. Exit Sub leaves DialogResult
        ' unset and the CurrentUser values unchanged.
        If UserDt.Rows.Count = 0 OrElse MayBeNullToString(UserDt.Rows(0)("MyPassWord")) <> txtPassWord.Text Then
            MsgBox("用户名或密码错误，请重新输入！", MsgBoxStyle.Exclamation, "提示")
            txtPassWord.Text = ""
            txtPassWord.Focus()
            Exit Sub
        End If
        '记录当前操作员
        CurrentUserName = CStr(UserDt.Rows(0)("MyUserName"))
        CurrentUserRole = MayBeNullToString(UserDt.Rows(0)("MyUserRole"))
        CurrentPassWord = MayBeNullToString(UserDt.Rows(0)("MyPassWord"))
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
