<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDanwei As System.Windows.Forms.Label
    Friend WithEvents lblDbName As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDanwei = New System.Windows.Forms.Label
        Me.lblDbName = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(24, 24)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(320, 16)
        '
        'lblDanwei
        '
        Me.lblDanwei.Location = New System.Drawing.Point(24, 52)
        Me.lblDanwei.Name = "lblDanwei"
        Me.lblDanwei.Size = New System.Drawing.Size(320, 16)
        '
        'lblDbName
        '
        Me.lblDbName.Location = New System.Drawing.Point(24, 80)
        Me.lblDbName.Name = "lblDbName"
        Me.lblDbName.Size = New System.Drawing.Size(320, 16)
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(24, 108)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(320, 16)
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(256, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 30)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "确定"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(368, 184)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblDbName)
        Me.Controls.Add(Me.lblDanwei)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "关于本系统"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
