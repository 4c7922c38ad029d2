Option Strict Off
Option Explicit On
''' <summary>
''' Changes the signed-in user's password: the old password must match, and the new one must be
''' typed the same twice.
''' </summary>
Public Class frmPassWord
    Inherits System.Windows.Forms.Form

    Private Sub frmPassWord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserName.Text = CurrentUserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The old password is compared with CurrentPassWord held in memory, not read back from the
        ' database.
        If txtOldPassWord.Text <> CurrentPassWord Then
            MsgBox("原密码错误，请重新输入！", MsgBoxStyle.Exclamation, "提示")
            txtOldPassWord.Focus()
            Exit Sub
        End If
        If txtNewPassWord.Text <> txtNewPassWord2.Text Then
            MsgBox("两次输入的新密码不一致，请重新输入！", MsgBoxStyle.Exclamation, "提示")
            txtNewPassWord2.Focus()
            Exit Sub
        End If
        Dim myConnection As New SqlClient.SqlConnection(PubConnString)
        ' The row is found by user name alone; both values go in as parameters.
        Dim curCom As New SqlClient.SqlCommand("UPDATE _AllUsers SET MyPassWord=@PassWord WHERE MyUserName=@UserName", myConnection)
        curCom.Parameters.AddWithValue("@PassWord", txtNewPassWord.Text)
        curCom.Parameters.AddWithValue("@UserName", CurrentUserName)
        Try
            myConnection.Open()
            curCom.ExecuteNonQuery()
        Catch myExp As Exception
            MsgBox(myExp.Message, MsgBoxStyle.Exclamation, "提示")
            ' Exit Sub still runs Finally, so the connection closes; CurrentPassWord keeps the old
            ' value and the window stays open.
            Exit Sub
        Finally
            myConnection.Close()
        End Try
        ' Replaced only after the update succeeds, so a later change in this session checks
        ' against the new password.
        CurrentPassWord = txtNewPassWord.Text
        MsgBox("密码修改成功！", MsgBoxStyle.Information, "提示")
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
