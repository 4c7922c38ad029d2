<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZhiDu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZhiDu))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgridZhiDu = New System.Windows.Forms.DataGrid()
        Me.ChkDuE = New System.Windows.Forms.CheckBox()
        Me.txtDuY = New System.Windows.Forms.TextBox()
        Me.txtDuX = New System.Windows.Forms.TextBox()
        Me.txtDuName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgridZhiDu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dgridZhiDu)
        Me.GroupBox1.Controls.Add(Me.ChkDuE)
        Me.GroupBox1.Controls.Add(Me.txtDuY)
        Me.GroupBox1.Controls.Add(Me.txtDuX)
        Me.GroupBox1.Controls.Add(Me.txtDuName)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 336)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(276, 280)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(256, 44)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "说明：在这里设定的是原张纸的规格，如果你有特种纸特有的规格，请直接去""材料档案设置""里面设定"
        '
        'dgridZhiDu
        '
        Me.dgridZhiDu.AllowSorting = False
        Me.dgridZhiDu.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridZhiDu.CaptionVisible = False
        Me.dgridZhiDu.DataMember = ""
        Me.dgridZhiDu.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridZhiDu.Location = New System.Drawing.Point(12, 16)
        Me.dgridZhiDu.Name = "dgridZhiDu"
        Me.dgridZhiDu.ReadOnly = True
        Me.dgridZhiDu.Size = New System.Drawing.Size(240, 312)
        Me.dgridZhiDu.TabIndex = 0
        '
        'ChkDuE
        '
        Me.ChkDuE.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDuE.Checked = True
        Me.ChkDuE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDuE.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDuE.Enabled = False
        Me.ChkDuE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDuE.Location = New System.Drawing.Point(372, 136)
        Me.ChkDuE.Name = "ChkDuE"
        Me.ChkDuE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkDuE.Size = New System.Drawing.Size(88, 20)
        Me.ChkDuE.TabIndex = 7
        Me.ChkDuE.Text = "是否起用"
        Me.ChkDuE.UseVisualStyleBackColor = False
        '
        'txtDuY
        '
        Me.txtDuY.AcceptsReturn = True
        Me.txtDuY.BackColor = System.Drawing.SystemColors.Window
        Me.txtDuY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDuY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDuY.Location = New System.Drawing.Point(372, 100)
        Me.txtDuY.MaxLength = 10
        Me.txtDuY.Name = "txtDuY"
        Me.txtDuY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDuY.Size = New System.Drawing.Size(148, 23)
        Me.txtDuY.TabIndex = 6
        Me.txtDuY.Text = "1194"
        Me.txtDuY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDuX
        '
        Me.txtDuX.AcceptsReturn = True
        Me.txtDuX.BackColor = System.Drawing.SystemColors.Window
        Me.txtDuX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDuX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDuX.Location = New System.Drawing.Point(372, 64)
        Me.txtDuX.MaxLength = 10
        Me.txtDuX.Name = "txtDuX"
        Me.txtDuX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDuX.Size = New System.Drawing.Size(148, 23)
        Me.txtDuX.TabIndex = 4
        Me.txtDuX.Text = "889"
        Me.txtDuX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDuName
        '
        Me.txtDuName.AcceptsReturn = True
        Me.txtDuName.BackColor = System.Drawing.SystemColors.Window
        Me.txtDuName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDuName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDuName.Location = New System.Drawing.Point(372, 28)
        Me.txtDuName.MaxLength = 16
        Me.txtDuName.Name = "txtDuName"
        Me.txtDuName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDuName.Size = New System.Drawing.Size(148, 23)
        Me.txtDuName.TabIndex = 2
        Me.txtDuName.Text = "大度"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(276, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(89, 12)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "原张纸宽（MM）"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(276, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(89, 12)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "原张纸长（MM）"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(276, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "规格名称"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(328, 344)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 32)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "保存"
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(440, 344)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(84, 32)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "退出"
        '
        'btnReset
        '
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReset.Location = New System.Drawing.Point(16, 344)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(84, 32)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "重置"
        '
        'btnDel
        '
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Location = New System.Drawing.Point(216, 344)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(84, 32)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "删除"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Location = New System.Drawing.Point(124, 344)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(84, 32)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "增加"
        '
        'frmZhiDu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(552, 386)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZhiDu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "原张纸规度设置"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgridZhiDu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDuX As System.Windows.Forms.TextBox
    Friend WithEvents ChkDuE As System.Windows.Forms.CheckBox
    Friend WithEvents txtDuName As System.Windows.Forms.TextBox
    Friend WithEvents txtDuY As System.Windows.Forms.TextBox
    Friend WithEvents dgridZhiDu As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
End Class
