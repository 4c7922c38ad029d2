<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassWord
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtOldPassWord As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassWord As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassWord2 As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtOldPassWord = New System.Windows.Forms.TextBox
        Me.txtNewPassWord = New System.Windows.Forms.TextBox
        Me.txtNewPassWord2 = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "用户名称"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.Text = "原密码"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.Text = "新密码"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.Text = "确认新密码"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(104, 24)
        Me.txtUserName.ReadOnly = True
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(152, 21)
        Me.txtUserName.TabIndex = 0
        '
        'txtOldPassWord
        '
        Me.txtOldPassWord.Location = New System.Drawing.Point(104, 56)
        Me.txtOldPassWord.MaxLength = 8
        Me.txtOldPassWord.Name = "txtOldPassWord"
        Me.txtOldPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPassWord.Size = New System.Drawing.Size(152, 21)
        Me.txtOldPassWord.TabIndex = 1
        '
        'txtNewPassWord
        '
        Me.txtNewPassWord.Location = New System.Drawing.Point(104, 88)
        Me.txtNewPassWord.MaxLength = 8
        Me.txtNewPassWord.Name = "txtNewPassWord"
        Me.txtNewPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassWord.Size = New System.Drawing.Size(152, 21)
        Me.txtNewPassWord.TabIndex = 2
        '
        'txtNewPassWord2
        '
        Me.txtNewPassWord2.Location = New System.Drawing.Point(104, 120)
        Me.txtNewPassWord2.MaxLength = 8
        Me.txtNewPassWord2.Name = "txtNewPassWord2"
        Me.txtNewPassWord2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassWord2.Size = New System.Drawing.Size(152, 21)
        Me.txtNewPassWord2.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(72, 160)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 30)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "确定"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(168, 160)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(88, 30)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "取消"
        '
        'frmPassWord
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(288, 208)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNewPassWord2)
        Me.Controls.Add(Me.txtNewPassWord)
        Me.Controls.Add(Me.txtOldPassWord)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassWord"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改密码"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
