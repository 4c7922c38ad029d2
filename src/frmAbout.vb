Option Strict Off
Option Explicit On
''' <summary>
''' On load, fills four labels with the application's assembly version, the 使用单位 name, the current
''' 帐套 and the current operator, each after its caption; OK closes the window.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "版本：" & My.Application.Info.Version.ToString()
        lblDanwei.Text = "使用单位：" & pDanweiName
        lblDbName.Text = "当前帐套：" & curDbName
        lblUser.Text = "当前操作员：" & CurrentUserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
