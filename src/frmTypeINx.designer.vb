<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypeINx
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypeINx))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton15 = New System.Windows.Forms.ToolBarButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintView = New System.Windows.Forms.MenuItem()
        Me.mnuPrintSet = New System.Windows.Forms.MenuItem()
        Me.ToolBarButton16 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton17 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PalBox = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComZihao = New System.Windows.Forms.ComboBox()
        Me.chkDisHeji = New System.Windows.Forms.CheckBox()
        Me.txtMemo1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblDspSum = New System.Windows.Forms.Label()
        Me.LblSum = New System.Windows.Forms.Label()
        Me.LblIndentName = New System.Windows.Forms.Label()
        Me.LblCorpName = New System.Windows.Forms.Label()
        Me.PalBottom = New System.Windows.Forms.Panel()
        Me.PalTop = New System.Windows.Forms.Panel()
        Me.CbxDataGridView1 = New jalriMex.CbxDataGridView()
        Me.txtSelfNumber = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PalBox.SuspendLayout()
        Me.PalTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton6, Me.ToolBarButton13, Me.ToolBarButton14, Me.ToolBarButton15, Me.ToolBarButton16, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton17})
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(774, 65)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "New"
        Me.ToolBarButton1.Text = "增加新单"
        Me.ToolBarButton1.ToolTipText = "新单登记"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 1
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = "Dis"
        Me.ToolBarButton4.Text = "放弃"
        Me.ToolBarButton4.ToolTipText = "放弃本次编辑"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 2
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Add"
        Me.ToolBarButton2.Text = "添加数据"
        Me.ToolBarButton2.ToolTipText = "添加明细"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 3
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Del"
        Me.ToolBarButton3.Text = "删除一行"
        Me.ToolBarButton3.ToolTipText = "删除明细"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.ImageIndex = 4
        Me.ToolBarButton13.Name = "ToolBarButton13"
        Me.ToolBarButton13.Tag = "Ref"
        Me.ToolBarButton13.Text = "刷新"
        Me.ToolBarButton13.ToolTipText = "刷新数据"
        '
        'ToolBarButton14
        '
        Me.ToolBarButton14.ImageIndex = 5
        Me.ToolBarButton14.Name = "ToolBarButton14"
        Me.ToolBarButton14.Tag = "Save"
        Me.ToolBarButton14.Text = "保存单据"
        Me.ToolBarButton14.ToolTipText = "保存"
        '
        'ToolBarButton15
        '
        Me.ToolBarButton15.DropDownMenu = Me.ContextMenu1
        Me.ToolBarButton15.ImageIndex = 6
        Me.ToolBarButton15.Name = "ToolBarButton15"
        Me.ToolBarButton15.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.ToolBarButton15.Tag = "Print"
        Me.ToolBarButton15.Text = "打印"
        Me.ToolBarButton15.ToolTipText = "打印"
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
        'ToolBarButton16
        '
        Me.ToolBarButton16.Name = "ToolBarButton16"
        Me.ToolBarButton16.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 7
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Tag = "Caption"
        Me.ToolBarButton7.Text = "表格布局"
        Me.ToolBarButton7.ToolTipText = "单据打印布局"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton17
        '
        Me.ToolBarButton17.ImageIndex = 8
        Me.ToolBarButton17.Name = "ToolBarButton17"
        Me.ToolBarButton17.Tag = "Exit"
        Me.ToolBarButton17.Text = "退出"
        Me.ToolBarButton17.ToolTipText = "退出"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "z29.ico")
        Me.ImageList1.Images.SetKeyName(2, "t_add.gif")
        Me.ImageList1.Images.SetKeyName(3, "z47.ico")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'PalBox
        '
        Me.PalBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PalBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PalBox.Controls.Add(Me.Label2)
        Me.PalBox.Controls.Add(Me.ComZihao)
        Me.PalBox.Controls.Add(Me.chkDisHeji)
        Me.PalBox.Controls.Add(Me.txtMemo1)
        Me.PalBox.Controls.Add(Me.Label1)
        Me.PalBox.Controls.Add(Me.LblDspSum)
        Me.PalBox.Controls.Add(Me.LblSum)
        Me.PalBox.Controls.Add(Me.LblIndentName)
        Me.PalBox.Controls.Add(Me.LblCorpName)
        Me.PalBox.Controls.Add(Me.PalBottom)
        Me.PalBox.Controls.Add(Me.PalTop)
        Me.PalBox.Controls.Add(Me.txtSelfNumber)
        Me.PalBox.Controls.Add(Me.Label6)
        Me.PalBox.Controls.Add(Me.PictureBox1)
        Me.PalBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PalBox.Location = New System.Drawing.Point(0, 65)
        Me.PalBox.Name = "PalBox"
        Me.PalBox.Size = New System.Drawing.Size(774, 503)
        Me.PalBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "正文打印大小"
        '
        'ComZihao
        '
        Me.ComZihao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComZihao.Items.AddRange(New Object() {"7", "8", "9", "10", "11", "12"})
        Me.ComZihao.Location = New System.Drawing.Point(96, 37)
        Me.ComZihao.Name = "ComZihao"
        Me.ComZihao.Size = New System.Drawing.Size(48, 20)
        Me.ComZihao.TabIndex = 2
        '
        'chkDisHeji
        '
        Me.chkDisHeji.Checked = True
        Me.chkDisHeji.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisHeji.ForeColor = System.Drawing.Color.Blue
        Me.chkDisHeji.Location = New System.Drawing.Point(156, 37)
        Me.chkDisHeji.Name = "chkDisHeji"
        Me.chkDisHeji.Size = New System.Drawing.Size(100, 20)
        Me.chkDisHeji.TabIndex = 3
        Me.chkDisHeji.Text = "显示合计金额"
        '
        'txtMemo1
        '
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMemo1.Location = New System.Drawing.Point(44, 368)
        Me.txtMemo1.MaxLength = 128
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMemo1.Size = New System.Drawing.Size(716, 48)
        Me.txtMemo1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 376)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 32)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "备注"
        '
        'LblDspSum
        '
        Me.LblDspSum.AutoSize = True
        Me.LblDspSum.ForeColor = System.Drawing.Color.Blue
        Me.LblDspSum.Location = New System.Drawing.Point(12, 340)
        Me.LblDspSum.Name = "LblDspSum"
        Me.LblDspSum.Size = New System.Drawing.Size(65, 12)
        Me.LblDspSum.TabIndex = 8
        Me.LblDspSum.Text = "合计金额："
        '
        'LblSum
        '
        Me.LblSum.Location = New System.Drawing.Point(84, 340)
        Me.LblSum.Name = "LblSum"
        Me.LblSum.Size = New System.Drawing.Size(112, 16)
        Me.LblSum.TabIndex = 9
        Me.LblSum.Text = "0"
        Me.LblSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblIndentName
        '
        Me.LblIndentName.AutoSize = True
        Me.LblIndentName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblIndentName.Font = New System.Drawing.Font("楷体_GB2312", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblIndentName.ForeColor = System.Drawing.Color.Red
        Me.LblIndentName.Location = New System.Drawing.Point(328, 32)
        Me.LblIndentName.Name = "LblIndentName"
        Me.LblIndentName.Size = New System.Drawing.Size(130, 24)
        Me.LblIndentName.TabIndex = 4
        Me.LblIndentName.Text = "采购入库单"
        '
        'LblCorpName
        '
        Me.LblCorpName.AutoSize = True
        Me.LblCorpName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCorpName.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblCorpName.ForeColor = System.Drawing.Color.Blue
        Me.LblCorpName.Location = New System.Drawing.Point(302, 12)
        Me.LblCorpName.Name = "LblCorpName"
        Me.LblCorpName.Size = New System.Drawing.Size(168, 16)
        Me.LblCorpName.TabIndex = 0
        Me.LblCorpName.Text = "华东信息技术有限公司"
        '
        'PalBottom
        '
        Me.PalBottom.AutoScroll = True
        Me.PalBottom.Location = New System.Drawing.Point(8, 428)
        Me.PalBottom.Name = "PalBottom"
        Me.PalBottom.Size = New System.Drawing.Size(752, 60)
        Me.PalBottom.TabIndex = 12
        '
        'PalTop
        '
        Me.PalTop.Controls.Add(Me.CbxDataGridView1)
        Me.PalTop.Location = New System.Drawing.Point(6, 72)
        Me.PalTop.Name = "PalTop"
        Me.PalTop.Size = New System.Drawing.Size(758, 256)
        Me.PalTop.TabIndex = 7
        '
        'CbxDataGridView1
        '
        Me.CbxDataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CbxDataGridView1.Location = New System.Drawing.Point(0, 77)
        Me.CbxDataGridView1.Name = "CbxDataGridView1"
        Me.CbxDataGridView1.Size = New System.Drawing.Size(758, 179)
        Me.CbxDataGridView1.TabIndex = 0
        '
        'txtSelfNumber
        '
        Me.txtSelfNumber.BackColor = System.Drawing.Color.White
        Me.txtSelfNumber.Location = New System.Drawing.Point(620, 40)
        Me.txtSelfNumber.Name = "txtSelfNumber"
        Me.txtSelfNumber.Size = New System.Drawing.Size(144, 21)
        Me.txtSelfNumber.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(592, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "No."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(770, 500)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'frmTypeINx
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(774, 568)
        Me.Controls.Add(Me.PalBox)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTypeINx"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "单据"
        Me.PalBox.ResumeLayout(False)
        Me.PalBox.PerformLayout()
        Me.PalTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents PalBottom As System.Windows.Forms.Panel
    Friend WithEvents PalTop As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LblIndentName As System.Windows.Forms.Label
    Friend WithEvents LblCorpName As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LblSum As System.Windows.Forms.Label
    Friend WithEvents PalBox As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPrintView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtSelfNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblDspSum As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents ComZihao As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CbxDataGridView1 As jalriMex.CbxDataGridView
    Friend WithEvents chkDisHeji As System.Windows.Forms.CheckBox
End Class
