Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArcClientSet
    Inherits System.Windows.Forms.Form

    '窗体重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PalBox As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintSet As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabCtl As System.Windows.Forms.TabControl
    Friend WithEvents PaLP1 As System.Windows.Forms.Panel
    Friend WithEvents PaLP2 As System.Windows.Forms.Panel
    Friend WithEvents chkContinue As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ComColKind As System.Windows.Forms.ComboBox
    Friend WithEvents ComDefault As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArcClientSet))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuPrintView = New System.Windows.Forms.MenuItem
        Me.mnuPrintSet = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PalBox = New System.Windows.Forms.Panel
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.chkContinue = New System.Windows.Forms.CheckBox
        Me.TabCtl = New System.Windows.Forms.TabControl
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PaLP1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PaLP2 = New System.Windows.Forms.Panel
        Me.ComColKind = New System.Windows.Forms.ComboBox
        Me.ComDefault = New System.Windows.Forms.ComboBox
        Me.PalBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrint, Me.mnuPrintView, Me.mnuPrintSet})
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 0
        Me.mnuPrint.Text = "打印"
        '
        'mnuPrintView
        '
        Me.mnuPrintView.Index = 1
        Me.mnuPrintView.Text = "打印预览"
        '
        'mnuPrintSet
        '
        Me.mnuPrintSet.Index = 2
        Me.mnuPrintSet.Text = "打印设置"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'PalBox
        '
        Me.PalBox.AutoScroll = True
        Me.PalBox.BackColor = System.Drawing.SystemColors.Control
        Me.PalBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PalBox.Controls.Add(Me.btnExit)
        Me.PalBox.Controls.Add(Me.btnSave)
        Me.PalBox.Controls.Add(Me.chkContinue)
        Me.PalBox.Controls.Add(Me.TabCtl)
        Me.PalBox.Controls.Add(Me.GroupBox1)
        Me.PalBox.Controls.Add(Me.GroupBox2)
        Me.PalBox.Controls.Add(Me.ComColKind)
        Me.PalBox.Controls.Add(Me.ComDefault)
        Me.PalBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PalBox.Location = New System.Drawing.Point(0, 0)
        Me.PalBox.Name = "PalBox"
        Me.PalBox.Size = New System.Drawing.Size(712, 518)
        Me.PalBox.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(572, 468)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(128, 32)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "关闭"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(436, 468)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 32)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "保存"
        '
        'chkContinue
        '
        Me.chkContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkContinue.Location = New System.Drawing.Point(12, 476)
        Me.chkContinue.Name = "chkContinue"
        Me.chkContinue.Size = New System.Drawing.Size(120, 20)
        Me.chkContinue.TabIndex = 10
        Me.chkContinue.Text = "保存后继续添加"
        '
        'TabCtl
        '
        Me.TabCtl.Location = New System.Drawing.Point(380, 8)
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SelectedIndex = 0
        Me.TabCtl.Size = New System.Drawing.Size(324, 444)
        Me.TabCtl.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PaLP1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 332)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'PaLP1
        '
        Me.PaLP1.AutoScroll = True
        Me.PaLP1.Location = New System.Drawing.Point(4, 10)
        Me.PaLP1.Name = "PaLP1"
        Me.PaLP1.Size = New System.Drawing.Size(360, 318)
        Me.PaLP1.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PaLP2)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 336)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 120)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'PaLP2
        '
        Me.PaLP2.AutoScroll = True
        Me.PaLP2.Location = New System.Drawing.Point(4, 10)
        Me.PaLP2.Name = "PaLP2"
        Me.PaLP2.Size = New System.Drawing.Size(360, 102)
        Me.PaLP2.TabIndex = 9
        '
        'ComColKind
        '
        Me.ComColKind.Enabled = False
        Me.ComColKind.Location = New System.Drawing.Point(12, 44)
        Me.ComColKind.Name = "ComColKind"
        Me.ComColKind.Size = New System.Drawing.Size(124, 20)
        Me.ComColKind.TabIndex = 14
        Me.ComColKind.Visible = False
        '
        'ComDefault
        '
        Me.ComDefault.Enabled = False
        Me.ComDefault.Location = New System.Drawing.Point(12, 16)
        Me.ComDefault.Name = "ComDefault"
        Me.ComDefault.Size = New System.Drawing.Size(124, 20)
        Me.ComDefault.TabIndex = 13
        Me.ComDefault.Visible = False
        '
        'frmArcClientSet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 518)
        Me.Controls.Add(Me.PalBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArcClientSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基本档案设置"
        Me.PalBox.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
