Partial Public Class frmJiaHe
    Inherits frmJiaHua

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabHx = New System.Windows.Forms.TabPage
        Me.grpHx = New System.Windows.Forms.GroupBox
        Me.LblHxA = New System.Windows.Forms.Label
        Me.txtHxA = New System.Windows.Forms.TextBox
        Me.LblHxB = New System.Windows.Forms.Label
        Me.txtHxB = New System.Windows.Forms.TextBox
        Me.LblHxC = New System.Windows.Forms.Label
        Me.txtHxC = New System.Windows.Forms.TextBox
        Me.LblHxD = New System.Windows.Forms.Label
        Me.txtHxD = New System.Windows.Forms.TextBox
        Me.LblHxE = New System.Windows.Forms.Label
        Me.txtHxE = New System.Windows.Forms.TextBox
        Me.PalHx = New System.Windows.Forms.Panel
        Me.TabHx.SuspendLayout()
        Me.grpHx.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabHx
        '
        Me.TabHx.Controls.Add(Me.PalHx)
        Me.TabHx.Controls.Add(Me.grpHx)
        Me.TabHx.Location = New System.Drawing.Point(4, 21)
        Me.TabHx.Name = "TabHx"
        Me.TabHx.Size = New System.Drawing.Size(520, 395)
        Me.TabHx.TabIndex = 2
        Me.TabHx.Text = "盒型"
        '
        'grpHx
        '
        Me.grpHx.Controls.Add(Me.LblHxA)
        Me.grpHx.Controls.Add(Me.txtHxA)
        Me.grpHx.Controls.Add(Me.LblHxB)
        Me.grpHx.Controls.Add(Me.txtHxB)
        Me.grpHx.Controls.Add(Me.LblHxC)
        Me.grpHx.Controls.Add(Me.txtHxC)
        Me.grpHx.Controls.Add(Me.LblHxD)
        Me.grpHx.Controls.Add(Me.txtHxD)
        Me.grpHx.Controls.Add(Me.LblHxE)
        Me.grpHx.Controls.Add(Me.txtHxE)
        Me.grpHx.Location = New System.Drawing.Point(4, 4)
        Me.grpHx.Name = "grpHx"
        Me.grpHx.Size = New System.Drawing.Size(512, 48)
        Me.grpHx.TabIndex = 0
        Me.grpHx.TabStop = False
        Me.grpHx.Text = "尺寸（mm）"
        '
        'LblHxA
        '
        Me.LblHxA.AutoSize = True
        Me.LblHxA.Location = New System.Drawing.Point(12, 22)
        Me.LblHxA.Name = "LblHxA"
        Me.LblHxA.Size = New System.Drawing.Size(41, 12)
        Me.LblHxA.Text = "长："
        '
        'txtHxA
        '
        Me.txtHxA.Location = New System.Drawing.Point(52, 18)
        Me.txtHxA.MaxLength = 6
        Me.txtHxA.Name = "txtHxA"
        Me.txtHxA.Size = New System.Drawing.Size(52, 21)
        Me.txtHxA.TabIndex = 0
        Me.txtHxA.Text = "0"
        '
        'LblHxB
        '
        Me.LblHxB.AutoSize = True
        Me.LblHxB.Location = New System.Drawing.Point(112, 22)
        Me.LblHxB.Name = "LblHxB"
        Me.LblHxB.Size = New System.Drawing.Size(41, 12)
        Me.LblHxB.Text = "宽："
        '
        'txtHxB
        '
        Me.txtHxB.Location = New System.Drawing.Point(152, 18)
        Me.txtHxB.MaxLength = 6
        Me.txtHxB.Name = "txtHxB"
        Me.txtHxB.Size = New System.Drawing.Size(52, 21)
        Me.txtHxB.TabIndex = 1
        Me.txtHxB.Text = "0"
        '
        'LblHxC
        '
        Me.LblHxC.AutoSize = True
        Me.LblHxC.Location = New System.Drawing.Point(212, 22)
        Me.LblHxC.Name = "LblHxC"
        Me.LblHxC.Size = New System.Drawing.Size(41, 12)
        Me.LblHxC.Text = "高："
        '
        'txtHxC
        '
        Me.txtHxC.Location = New System.Drawing.Point(252, 18)
        Me.txtHxC.MaxLength = 6
        Me.txtHxC.Name = "txtHxC"
        Me.txtHxC.Size = New System.Drawing.Size(52, 21)
        Me.txtHxC.TabIndex = 2
        Me.txtHxC.Text = "0"
        '
        'LblHxD
        '
        Me.LblHxD.AutoSize = True
        Me.LblHxD.Location = New System.Drawing.Point(312, 22)
        Me.LblHxD.Name = "LblHxD"
        Me.LblHxD.Size = New System.Drawing.Size(41, 12)
        Me.LblHxD.Text = "糊口："
        '
        'txtHxD
        '
        Me.txtHxD.Location = New System.Drawing.Point(352, 18)
        Me.txtHxD.MaxLength = 6
        Me.txtHxD.Name = "txtHxD"
        Me.txtHxD.Size = New System.Drawing.Size(52, 21)
        Me.txtHxD.TabIndex = 3
        Me.txtHxD.Text = "15"
        '
        'LblHxE
        '
        Me.LblHxE.AutoSize = True
        Me.LblHxE.Location = New System.Drawing.Point(412, 22)
        Me.LblHxE.Name = "LblHxE"
        Me.LblHxE.Size = New System.Drawing.Size(41, 12)
        Me.LblHxE.Text = "插舌："
        '
        'txtHxE
        '
        Me.txtHxE.Location = New System.Drawing.Point(452, 18)
        Me.txtHxE.MaxLength = 6
        Me.txtHxE.Name = "txtHxE"
        Me.txtHxE.Size = New System.Drawing.Size(52, 21)
        Me.txtHxE.TabIndex = 4
        Me.txtHxE.Text = "15"
        '
        'PalHx
        '
        Me.PalHx.Location = New System.Drawing.Point(4, 56)
        Me.PalHx.Name = "PalHx"
        Me.PalHx.Size = New System.Drawing.Size(512, 336)
        Me.PalHx.TabIndex = 1
        '
        'frmJiaHe
        '
        Me.TabFen.Controls.Add(Me.TabHx)
        Me.Name = "frmJiaHe"
        Me.Text = "纸盒计价"
        Me.grpHx.ResumeLayout(False)
        Me.grpHx.PerformLayout()
        Me.TabHx.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents TabHx As System.Windows.Forms.TabPage
    Friend WithEvents grpHx As System.Windows.Forms.GroupBox
    Friend WithEvents LblHxA As System.Windows.Forms.Label
    Friend WithEvents txtHxA As System.Windows.Forms.TextBox
    Friend WithEvents LblHxB As System.Windows.Forms.Label
    Friend WithEvents txtHxB As System.Windows.Forms.TextBox
    Friend WithEvents LblHxC As System.Windows.Forms.Label
    Friend WithEvents txtHxC As System.Windows.Forms.TextBox
    Friend WithEvents LblHxD As System.Windows.Forms.Label
    Friend WithEvents txtHxD As System.Windows.Forms.TextBox
    Friend WithEvents LblHxE As System.Windows.Forms.Label
    Friend WithEvents txtHxE As System.Windows.Forms.TextBox
    Friend WithEvents PalHx As System.Windows.Forms.Panel
End Class
