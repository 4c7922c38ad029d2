Partial Class frmTypeINPro
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPrintView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrImport As System.Windows.Forms.ToolBarButton
    Friend WithEvents tblDis As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrRef As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblIndentName As System.Windows.Forms.Label
    Friend WithEvents txtSelfNumber As System.Windows.Forms.TextBox
    Friend WithEvents PalBox As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PalBottom As System.Windows.Forms.Panel
    Friend WithEvents PalTop As System.Windows.Forms.Panel
    Friend WithEvents LblNo As System.Windows.Forms.Label
    Friend WithEvents PicZhuDi As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextGoodsName As System.Windows.Forms.TextBox
    Friend WithEvents TextGoodsAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextWritePerson As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextClientName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextSalesPerson As System.Windows.Forms.TextBox
    Friend WithEvents TextLxdh As System.Windows.Forms.TextBox
    Friend WithEvents TextLxr As System.Windows.Forms.TextBox
    Friend WithEvents TextTrans As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtYsMemo As System.Windows.Forms.TextBox
    Friend WithEvents comYsJitai As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdbJg As System.Windows.Forms.RadioButton
    Friend WithEvents rdbZd As System.Windows.Forms.RadioButton
    Friend WithEvents ComGdLian As System.Windows.Forms.CheckedListBox
    Friend WithEvents mnuPrintSet As System.Windows.Forms.MenuItem
    Friend WithEvents TextGoodsYaoqiu As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblMetering As System.Windows.Forms.Label
    Friend WithEvents TextPak As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextDDPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtGoodsComDate As System.Windows.Forms.TextBox
    Friend WithEvents chkIdtIsJIaYin As System.Windows.Forms.CheckBox
    Friend WithEvents chkIdtIsJiaJi As System.Windows.Forms.CheckBox
    Friend WithEvents txtGoodsSize As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsHetongId As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsSysID As System.Windows.Forms.TextBox
    Friend WithEvents btnAddPaper As System.Windows.Forms.Button
    Friend WithEvents btnCptPaper As System.Windows.Forms.Button
    Friend WithEvents btnDelPaper As System.Windows.Forms.Button
    Friend WithEvents btnAddYq As System.Windows.Forms.Button
    Friend WithEvents btnCptYq As System.Windows.Forms.Button
    Friend WithEvents btnDelYq As System.Windows.Forms.Button
    Friend WithEvents btnDelYh As System.Windows.Forms.Button
    Friend WithEvents btnAddYh As System.Windows.Forms.Button
    Friend WithEvents btnCptYh As System.Windows.Forms.Button
    Friend WithEvents chkAutoZs As System.Windows.Forms.CheckBox
    Friend WithEvents comDisLx As System.Windows.Forms.ComboBox
    Friend WithEvents txtHjfy As System.Windows.Forms.TextBox
    Friend WithEvents LblHjfy As System.Windows.Forms.Label
    Friend WithEvents comYsJizc As System.Windows.Forms.ComboBox
    Friend WithEvents tbrFuzhu As System.Windows.Forms.ToolBarButton
    Friend WithEvents CbxDataGridView3 As CbxDataGridView
    Friend WithEvents CbxDataGridView2 As CbxDataGridView
    Friend WithEvents CbxDataGridView1 As CbxDataGridView
    Friend WithEvents PicZhuDi2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypeINPro))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbrImport = New System.Windows.Forms.ToolBarButton
        Me.tblDis = New System.Windows.Forms.ToolBarButton
        Me.tbrRef = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuPrintView = New System.Windows.Forms.MenuItem
        Me.mnuPrintSet = New System.Windows.Forms.MenuItem
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.tbrFuzhu = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbrExit = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PalBox = New System.Windows.Forms.Panel
        Me.CbxDataGridView3 = New CbxDataGridView
        Me.CbxDataGridView2 = New CbxDataGridView
        Me.CbxDataGridView1 = New CbxDataGridView
        Me.comYsJizc = New System.Windows.Forms.ComboBox
        Me.comDisLx = New System.Windows.Forms.ComboBox
        Me.chkAutoZs = New System.Windows.Forms.CheckBox
        Me.btnDelYh = New System.Windows.Forms.Button
        Me.btnAddYh = New System.Windows.Forms.Button
        Me.btnCptYh = New System.Windows.Forms.Button
        Me.btnAddYq = New System.Windows.Forms.Button
        Me.btnCptYq = New System.Windows.Forms.Button
        Me.btnDelYq = New System.Windows.Forms.Button
        Me.btnAddPaper = New System.Windows.Forms.Button
        Me.btnCptPaper = New System.Windows.Forms.Button
        Me.btnDelPaper = New System.Windows.Forms.Button
        Me.chkIdtIsJIaYin = New System.Windows.Forms.CheckBox
        Me.chkIdtIsJiaJi = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtYsMemo = New System.Windows.Forms.TextBox
        Me.PalTop = New System.Windows.Forms.Panel
        Me.txtGoodsHetongId = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGoodsSysID = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtGoodsSize = New System.Windows.Forms.TextBox
        Me.txtGoodsComDate = New System.Windows.Forms.TextBox
        Me.TextPak = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblMetering = New System.Windows.Forms.Label
        Me.TextGoodsYaoqiu = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextSalesPerson = New System.Windows.Forms.TextBox
        Me.TextTrans = New System.Windows.Forms.TextBox
        Me.TextLxr = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextLxdh = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextGoodsAmount = New System.Windows.Forms.TextBox
        Me.TextClientName = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextGoodsName = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.PalBottom = New System.Windows.Forms.Panel
        Me.TextDDPerson = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextWritePerson = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.LblHjfy = New System.Windows.Forms.Label
        Me.txtHjfy = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSelfNumber = New System.Windows.Forms.TextBox
        Me.LblNo = New System.Windows.Forms.Label
        Me.LblIndentName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.comYsJitai = New System.Windows.Forms.ComboBox
        Me.PicZhuDi = New System.Windows.Forms.PictureBox
        Me.PicZhuDi2 = New System.Windows.Forms.PictureBox
        Me.ComGdLian = New System.Windows.Forms.CheckedListBox
        Me.rdbJg = New System.Windows.Forms.RadioButton
        Me.rdbZd = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PalBox.SuspendLayout()
        Me.PalTop.SuspendLayout()
        Me.PalBottom.SuspendLayout()
        CType(Me.PicZhuDi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZhuDi2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrImport, Me.tblDis, Me.tbrRef, Me.ToolBarButton8, Me.tbrSave, Me.tbrPrint, Me.ToolBarButton9, Me.tbrFuzhu, Me.ToolBarButton1, Me.tbrExit})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(40, 50)
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(1016, 65)
        Me.ToolBar1.TabIndex = 0
        '
        'tbrImport
        '
        Me.tbrImport.ImageIndex = 1
        Me.tbrImport.Name = "tbrImport"
        Me.tbrImport.Tag = "Import"
        Me.tbrImport.Text = "选择"
        Me.tbrImport.ToolTipText = "选择需开施工单的定单"
        '
        'tblDis
        '
        Me.tblDis.ImageIndex = 2
        Me.tblDis.Name = "tblDis"
        Me.tblDis.Tag = "Dis"
        Me.tblDis.Text = "重置"
        Me.tblDis.ToolTipText = "重置所做的更改"
        '
        'tbrRef
        '
        Me.tbrRef.ImageIndex = 3
        Me.tbrRef.Name = "tbrRef"
        Me.tbrRef.Tag = "Ref"
        Me.tbrRef.Text = "刷新"
        Me.tbrRef.ToolTipText = "刷新合计"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 4
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Tag = "Save"
        Me.tbrSave.Text = "保存"
        Me.tbrSave.ToolTipText = "保存本单"
        '
        'tbrPrint
        '
        Me.tbrPrint.DropDownMenu = Me.ContextMenu1
        Me.tbrPrint.ImageIndex = 5
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbrPrint.Tag = "Print"
        Me.tbrPrint.Text = "打印"
        Me.tbrPrint.ToolTipText = "打印"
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
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrFuzhu
        '
        Me.tbrFuzhu.ImageIndex = 6
        Me.tbrFuzhu.Name = "tbrFuzhu"
        Me.tbrFuzhu.Tag = "Fuzhu"
        Me.tbrFuzhu.Text = "辅助档案"
        Me.tbrFuzhu.ToolTipText = "辅助档案设置"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrExit
        '
        Me.tbrExit.ImageIndex = 7
        Me.tbrExit.Name = "tbrExit"
        Me.tbrExit.Tag = "Exit"
        Me.tbrExit.Text = "退出"
        Me.tbrExit.ToolTipText = "退出"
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
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'PalBox
        '
        Me.PalBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PalBox.AutoScroll = True
        Me.PalBox.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.PalBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PalBox.Controls.Add(Me.CbxDataGridView3)
        Me.PalBox.Controls.Add(Me.CbxDataGridView2)
        Me.PalBox.Controls.Add(Me.CbxDataGridView1)
        Me.PalBox.Controls.Add(Me.comYsJizc)
        Me.PalBox.Controls.Add(Me.comDisLx)
        Me.PalBox.Controls.Add(Me.chkAutoZs)
        Me.PalBox.Controls.Add(Me.btnDelYh)
        Me.PalBox.Controls.Add(Me.btnAddYh)
        Me.PalBox.Controls.Add(Me.btnCptYh)
        Me.PalBox.Controls.Add(Me.btnAddYq)
        Me.PalBox.Controls.Add(Me.btnCptYq)
        Me.PalBox.Controls.Add(Me.btnDelYq)
        Me.PalBox.Controls.Add(Me.btnAddPaper)
        Me.PalBox.Controls.Add(Me.btnCptPaper)
        Me.PalBox.Controls.Add(Me.btnDelPaper)
        Me.PalBox.Controls.Add(Me.chkIdtIsJIaYin)
        Me.PalBox.Controls.Add(Me.chkIdtIsJiaJi)
        Me.PalBox.Controls.Add(Me.Label2)
        Me.PalBox.Controls.Add(Me.Label9)
        Me.PalBox.Controls.Add(Me.txtYsMemo)
        Me.PalBox.Controls.Add(Me.PalTop)
        Me.PalBox.Controls.Add(Me.PalBottom)
        Me.PalBox.Controls.Add(Me.Label13)
        Me.PalBox.Controls.Add(Me.Label8)
        Me.PalBox.Controls.Add(Me.txtSelfNumber)
        Me.PalBox.Controls.Add(Me.LblNo)
        Me.PalBox.Controls.Add(Me.LblIndentName)
        Me.PalBox.Controls.Add(Me.Label5)
        Me.PalBox.Controls.Add(Me.txtMemo1)
        Me.PalBox.Controls.Add(Me.comYsJitai)
        Me.PalBox.Controls.Add(Me.PicZhuDi)
        Me.PalBox.Controls.Add(Me.PicZhuDi2)
        Me.PalBox.Location = New System.Drawing.Point(6, 0)
        Me.PalBox.Name = "PalBox"
        Me.PalBox.Size = New System.Drawing.Size(1000, 594)
        Me.PalBox.TabIndex = 0
        Me.PalBox.Visible = False
        '
        'CbxDataGridView3
        '
        Me.CbxDataGridView3.Location = New System.Drawing.Point(521, 320)
        Me.CbxDataGridView3.Name = "CbxDataGridView3"
        Me.CbxDataGridView3.Size = New System.Drawing.Size(447, 362)
        Me.CbxDataGridView3.TabIndex = 23
        '
        'CbxDataGridView2
        '
        Me.CbxDataGridView2.Location = New System.Drawing.Point(47, 320)
        Me.CbxDataGridView2.Name = "CbxDataGridView2"
        Me.CbxDataGridView2.Size = New System.Drawing.Size(429, 185)
        Me.CbxDataGridView2.TabIndex = 18
        '
        'CbxDataGridView1
        '
        Me.CbxDataGridView1.Location = New System.Drawing.Point(47, 160)
        Me.CbxDataGridView1.Name = "CbxDataGridView1"
        Me.CbxDataGridView1.Size = New System.Drawing.Size(921, 155)
        Me.CbxDataGridView1.TabIndex = 11
        '
        'comYsJizc
        '
        Me.comYsJizc.Location = New System.Drawing.Point(60, 201)
        Me.comYsJizc.MaxLength = 8
        Me.comYsJizc.Name = "comYsJizc"
        Me.comYsJizc.Size = New System.Drawing.Size(96, 20)
        Me.comYsJizc.TabIndex = 13
        '
        'comDisLx
        '
        Me.comDisLx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comDisLx.Items.AddRange(New Object() {"核价模式", "工单模式"})
        Me.comDisLx.Location = New System.Drawing.Point(836, 14)
        Me.comDisLx.Name = "comDisLx"
        Me.comDisLx.Size = New System.Drawing.Size(136, 20)
        Me.comDisLx.TabIndex = 4
        '
        'chkAutoZs
        '
        Me.chkAutoZs.ForeColor = System.Drawing.Color.Blue
        Me.chkAutoZs.Location = New System.Drawing.Point(8, 8)
        Me.chkAutoZs.Name = "chkAutoZs"
        Me.chkAutoZs.Size = New System.Drawing.Size(196, 32)
        Me.chkAutoZs.TabIndex = 2
        Me.chkAutoZs.Text = "根据部件的规格和页数自动计算用纸‘正数’。"
        '
        'btnDelYh
        '
        Me.btnDelYh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelYh.Image = CType(resources.GetObject("btnDelYh.Image"), System.Drawing.Image)
        Me.btnDelYh.Location = New System.Drawing.Point(488, 424)
        Me.btnDelYh.Name = "btnDelYh"
        Me.btnDelYh.Size = New System.Drawing.Size(24, 20)
        Me.btnDelYh.TabIndex = 26
        '
        'btnAddYh
        '
        Me.btnAddYh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddYh.Image = CType(resources.GetObject("btnAddYh.Image"), System.Drawing.Image)
        Me.btnAddYh.Location = New System.Drawing.Point(488, 400)
        Me.btnAddYh.Name = "btnAddYh"
        Me.btnAddYh.Size = New System.Drawing.Size(24, 20)
        Me.btnAddYh.TabIndex = 25
        '
        'btnCptYh
        '
        Me.btnCptYh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCptYh.Image = CType(resources.GetObject("btnCptYh.Image"), System.Drawing.Image)
        Me.btnCptYh.Location = New System.Drawing.Point(488, 376)
        Me.btnCptYh.Name = "btnCptYh"
        Me.btnCptYh.Size = New System.Drawing.Size(24, 20)
        Me.btnCptYh.TabIndex = 24
        '
        'btnAddYq
        '
        Me.btnAddYq.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAddYq.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddYq.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAddYq.Image = CType(resources.GetObject("btnAddYq.Image"), System.Drawing.Image)
        Me.btnAddYq.Location = New System.Drawing.Point(12, 404)
        Me.btnAddYq.Name = "btnAddYq"
        Me.btnAddYq.Size = New System.Drawing.Size(24, 20)
        Me.btnAddYq.TabIndex = 20
        Me.btnAddYq.UseVisualStyleBackColor = False
        '
        'btnCptYq
        '
        Me.btnCptYq.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCptYq.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCptYq.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnCptYq.Image = CType(resources.GetObject("btnCptYq.Image"), System.Drawing.Image)
        Me.btnCptYq.Location = New System.Drawing.Point(12, 380)
        Me.btnCptYq.Name = "btnCptYq"
        Me.btnCptYq.Size = New System.Drawing.Size(24, 20)
        Me.btnCptYq.TabIndex = 19
        Me.btnCptYq.UseVisualStyleBackColor = False
        '
        'btnDelYq
        '
        Me.btnDelYq.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDelYq.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelYq.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnDelYq.Image = CType(resources.GetObject("btnDelYq.Image"), System.Drawing.Image)
        Me.btnDelYq.Location = New System.Drawing.Point(12, 428)
        Me.btnDelYq.Name = "btnDelYq"
        Me.btnDelYq.Size = New System.Drawing.Size(24, 20)
        Me.btnDelYq.TabIndex = 21
        Me.btnDelYq.UseVisualStyleBackColor = False
        '
        'btnAddPaper
        '
        Me.btnAddPaper.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddPaper.Image = CType(resources.GetObject("btnAddPaper.Image"), System.Drawing.Image)
        Me.btnAddPaper.Location = New System.Drawing.Point(12, 264)
        Me.btnAddPaper.Name = "btnAddPaper"
        Me.btnAddPaper.Size = New System.Drawing.Size(24, 20)
        Me.btnAddPaper.TabIndex = 15
        '
        'btnCptPaper
        '
        Me.btnCptPaper.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCptPaper.Image = CType(resources.GetObject("btnCptPaper.Image"), System.Drawing.Image)
        Me.btnCptPaper.Location = New System.Drawing.Point(12, 240)
        Me.btnCptPaper.Name = "btnCptPaper"
        Me.btnCptPaper.Size = New System.Drawing.Size(24, 20)
        Me.btnCptPaper.TabIndex = 14
        '
        'btnDelPaper
        '
        Me.btnDelPaper.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelPaper.Image = CType(resources.GetObject("btnDelPaper.Image"), System.Drawing.Image)
        Me.btnDelPaper.Location = New System.Drawing.Point(12, 288)
        Me.btnDelPaper.Name = "btnDelPaper"
        Me.btnDelPaper.Size = New System.Drawing.Size(24, 20)
        Me.btnDelPaper.TabIndex = 16
        '
        'chkIdtIsJIaYin
        '
        Me.chkIdtIsJIaYin.ForeColor = System.Drawing.Color.Red
        Me.chkIdtIsJIaYin.Location = New System.Drawing.Point(76, 44)
        Me.chkIdtIsJIaYin.Name = "chkIdtIsJIaYin"
        Me.chkIdtIsJIaYin.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtIsJIaYin.TabIndex = 6
        Me.chkIdtIsJIaYin.Text = "加印"
        '
        'chkIdtIsJiaJi
        '
        Me.chkIdtIsJiaJi.ForeColor = System.Drawing.Color.Red
        Me.chkIdtIsJiaJi.Location = New System.Drawing.Point(8, 44)
        Me.chkIdtIsJiaJi.Name = "chkIdtIsJiaJi"
        Me.chkIdtIsJiaJi.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtIsJiaJi.TabIndex = 5
        Me.chkIdtIsJiaJi.Text = "加急"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(16, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 40)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "印前"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(16, 612)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 64)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "工单备注"
        '
        'txtYsMemo
        '
        Me.txtYsMemo.BackColor = System.Drawing.Color.White
        Me.txtYsMemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYsMemo.Location = New System.Drawing.Point(48, 600)
        Me.txtYsMemo.MaxLength = 512
        Me.txtYsMemo.Multiline = True
        Me.txtYsMemo.Name = "txtYsMemo"
        Me.txtYsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtYsMemo.Size = New System.Drawing.Size(428, 84)
        Me.txtYsMemo.TabIndex = 0
        '
        'PalTop
        '
        Me.PalTop.BackColor = System.Drawing.Color.White
        Me.PalTop.Controls.Add(Me.txtGoodsHetongId)
        Me.PalTop.Controls.Add(Me.Label7)
        Me.PalTop.Controls.Add(Me.txtGoodsSysID)
        Me.PalTop.Controls.Add(Me.Label6)
        Me.PalTop.Controls.Add(Me.txtGoodsSize)
        Me.PalTop.Controls.Add(Me.txtGoodsComDate)
        Me.PalTop.Controls.Add(Me.TextPak)
        Me.PalTop.Controls.Add(Me.Label1)
        Me.PalTop.Controls.Add(Me.LblMetering)
        Me.PalTop.Controls.Add(Me.TextGoodsYaoqiu)
        Me.PalTop.Controls.Add(Me.Label26)
        Me.PalTop.Controls.Add(Me.TextSalesPerson)
        Me.PalTop.Controls.Add(Me.TextTrans)
        Me.PalTop.Controls.Add(Me.TextLxr)
        Me.PalTop.Controls.Add(Me.Label4)
        Me.PalTop.Controls.Add(Me.TextLxdh)
        Me.PalTop.Controls.Add(Me.Label3)
        Me.PalTop.Controls.Add(Me.TextGoodsAmount)
        Me.PalTop.Controls.Add(Me.TextClientName)
        Me.PalTop.Controls.Add(Me.Label23)
        Me.PalTop.Controls.Add(Me.Label24)
        Me.PalTop.Controls.Add(Me.Label25)
        Me.PalTop.Controls.Add(Me.TextGoodsName)
        Me.PalTop.Controls.Add(Me.Label22)
        Me.PalTop.Controls.Add(Me.Label21)
        Me.PalTop.Controls.Add(Me.Label20)
        Me.PalTop.Controls.Add(Me.Label19)
        Me.PalTop.Location = New System.Drawing.Point(8, 70)
        Me.PalTop.Name = "PalTop"
        Me.PalTop.Size = New System.Drawing.Size(960, 84)
        Me.PalTop.TabIndex = 9
        '
        'txtGoodsHetongId
        '
        Me.txtGoodsHetongId.BackColor = System.Drawing.Color.White
        Me.txtGoodsHetongId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodsHetongId.Location = New System.Drawing.Point(660, 32)
        Me.txtGoodsHetongId.MaxLength = 32
        Me.txtGoodsHetongId.Name = "txtGoodsHetongId"
        Me.txtGoodsHetongId.Size = New System.Drawing.Size(108, 21)
        Me.txtGoodsHetongId.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(600, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "合同号"
        '
        'txtGoodsSysID
        '
        Me.txtGoodsSysID.BackColor = System.Drawing.Color.White
        Me.txtGoodsSysID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodsSysID.Location = New System.Drawing.Point(476, 32)
        Me.txtGoodsSysID.MaxLength = 8
        Me.txtGoodsSysID.Name = "txtGoodsSysID"
        Me.txtGoodsSysID.Size = New System.Drawing.Size(120, 21)
        Me.txtGoodsSysID.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(416, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "产品类别"
        '
        'txtGoodsSize
        '
        Me.txtGoodsSize.BackColor = System.Drawing.Color.White
        Me.txtGoodsSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodsSize.Location = New System.Drawing.Point(304, 32)
        Me.txtGoodsSize.MaxLength = 8
        Me.txtGoodsSize.Name = "txtGoodsSize"
        Me.txtGoodsSize.Size = New System.Drawing.Size(108, 21)
        Me.txtGoodsSize.TabIndex = 13
        '
        'txtGoodsComDate
        '
        Me.txtGoodsComDate.BackColor = System.Drawing.Color.White
        Me.txtGoodsComDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodsComDate.Location = New System.Drawing.Point(832, 60)
        Me.txtGoodsComDate.MaxLength = 32
        Me.txtGoodsComDate.Name = "txtGoodsComDate"
        Me.txtGoodsComDate.Size = New System.Drawing.Size(120, 21)
        Me.txtGoodsComDate.TabIndex = 26
        '
        'TextPak
        '
        Me.TextPak.BackColor = System.Drawing.Color.White
        Me.TextPak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextPak.Location = New System.Drawing.Point(660, 60)
        Me.TextPak.MaxLength = 8
        Me.TextPak.Name = "TextPak"
        Me.TextPak.ReadOnly = True
        Me.TextPak.Size = New System.Drawing.Size(108, 21)
        Me.TextPak.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(600, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "装订方式"
        '
        'LblMetering
        '
        Me.LblMetering.AutoSize = True
        Me.LblMetering.ForeColor = System.Drawing.Color.Blue
        Me.LblMetering.Location = New System.Drawing.Point(940, 32)
        Me.LblMetering.Name = "LblMetering"
        Me.LblMetering.Size = New System.Drawing.Size(0, 12)
        Me.LblMetering.TabIndex = 20
        '
        'TextGoodsYaoqiu
        '
        Me.TextGoodsYaoqiu.BackColor = System.Drawing.Color.White
        Me.TextGoodsYaoqiu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextGoodsYaoqiu.Location = New System.Drawing.Point(68, 60)
        Me.TextGoodsYaoqiu.MaxLength = 255
        Me.TextGoodsYaoqiu.Name = "TextGoodsYaoqiu"
        Me.TextGoodsYaoqiu.ReadOnly = True
        Me.TextGoodsYaoqiu.Size = New System.Drawing.Size(528, 21)
        Me.TextGoodsYaoqiu.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(8, 64)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 12)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "摘  要"
        '
        'TextSalesPerson
        '
        Me.TextSalesPerson.BackColor = System.Drawing.Color.White
        Me.TextSalesPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextSalesPerson.Location = New System.Drawing.Point(832, 4)
        Me.TextSalesPerson.MaxLength = 8
        Me.TextSalesPerson.Name = "TextSalesPerson"
        Me.TextSalesPerson.ReadOnly = True
        Me.TextSalesPerson.Size = New System.Drawing.Size(120, 21)
        Me.TextSalesPerson.TabIndex = 9
        '
        'TextTrans
        '
        Me.TextTrans.BackColor = System.Drawing.Color.White
        Me.TextTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextTrans.Location = New System.Drawing.Point(660, 4)
        Me.TextTrans.MaxLength = 32
        Me.TextTrans.Name = "TextTrans"
        Me.TextTrans.ReadOnly = True
        Me.TextTrans.Size = New System.Drawing.Size(108, 21)
        Me.TextTrans.TabIndex = 7
        '
        'TextLxr
        '
        Me.TextLxr.BackColor = System.Drawing.Color.White
        Me.TextLxr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextLxr.Location = New System.Drawing.Point(304, 4)
        Me.TextLxr.MaxLength = 8
        Me.TextLxr.Name = "TextLxr"
        Me.TextLxr.Size = New System.Drawing.Size(108, 21)
        Me.TextLxr.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(600, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "运送方式"
        '
        'TextLxdh
        '
        Me.TextLxdh.BackColor = System.Drawing.Color.White
        Me.TextLxdh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextLxdh.Location = New System.Drawing.Point(476, 4)
        Me.TextLxdh.MaxLength = 32
        Me.TextLxdh.Name = "TextLxdh"
        Me.TextLxdh.Size = New System.Drawing.Size(120, 21)
        Me.TextLxdh.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(416, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "联系电话"
        '
        'TextGoodsAmount
        '
        Me.TextGoodsAmount.BackColor = System.Drawing.Color.White
        Me.TextGoodsAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextGoodsAmount.Location = New System.Drawing.Point(832, 32)
        Me.TextGoodsAmount.MaxLength = 8
        Me.TextGoodsAmount.Name = "TextGoodsAmount"
        Me.TextGoodsAmount.ReadOnly = True
        Me.TextGoodsAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextGoodsAmount.TabIndex = 19
        Me.TextGoodsAmount.Text = "0"
        Me.TextGoodsAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextClientName
        '
        Me.TextClientName.BackColor = System.Drawing.Color.White
        Me.TextClientName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextClientName.Location = New System.Drawing.Point(68, 4)
        Me.TextClientName.MaxLength = 32
        Me.TextClientName.Name = "TextClientName"
        Me.TextClientName.ReadOnly = True
        Me.TextClientName.Size = New System.Drawing.Size(176, 21)
        Me.TextClientName.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(772, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "下单数量"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(248, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "成品尺寸"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(248, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "联系人"
        '
        'TextGoodsName
        '
        Me.TextGoodsName.BackColor = System.Drawing.Color.White
        Me.TextGoodsName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextGoodsName.Location = New System.Drawing.Point(68, 32)
        Me.TextGoodsName.MaxLength = 32
        Me.TextGoodsName.Name = "TextGoodsName"
        Me.TextGoodsName.ReadOnly = True
        Me.TextGoodsName.Size = New System.Drawing.Size(176, 21)
        Me.TextGoodsName.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(772, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "交货日期"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(8, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "产品名称"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "客户名称"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(772, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "经手人"
        '
        'PalBottom
        '
        Me.PalBottom.Controls.Add(Me.TextDDPerson)
        Me.PalBottom.Controls.Add(Me.Label30)
        Me.PalBottom.Controls.Add(Me.TextWritePerson)
        Me.PalBottom.Controls.Add(Me.Label28)
        Me.PalBottom.Controls.Add(Me.DTPBillDate)
        Me.PalBottom.Controls.Add(Me.Label29)
        Me.PalBottom.Controls.Add(Me.LblHjfy)
        Me.PalBottom.Controls.Add(Me.txtHjfy)
        Me.PalBottom.Location = New System.Drawing.Point(4, 692)
        Me.PalBottom.Name = "PalBottom"
        Me.PalBottom.Size = New System.Drawing.Size(968, 36)
        Me.PalBottom.TabIndex = 1
        '
        'TextDDPerson
        '
        Me.TextDDPerson.BackColor = System.Drawing.Color.White
        Me.TextDDPerson.Location = New System.Drawing.Point(204, 4)
        Me.TextDDPerson.MaxLength = 8
        Me.TextDDPerson.Name = "TextDDPerson"
        Me.TextDDPerson.Size = New System.Drawing.Size(112, 21)
        Me.TextDDPerson.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(168, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 12)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "下单"
        '
        'TextWritePerson
        '
        Me.TextWritePerson.BackColor = System.Drawing.Color.White
        Me.TextWritePerson.Location = New System.Drawing.Point(44, 4)
        Me.TextWritePerson.MaxLength = 8
        Me.TextWritePerson.Name = "TextWritePerson"
        Me.TextWritePerson.Size = New System.Drawing.Size(111, 21)
        Me.TextWritePerson.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(8, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "制单"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.DTPBillDate.Enabled = False
        Me.DTPBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBillDate.Location = New System.Drawing.Point(388, 4)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(124, 21)
        Me.DTPBillDate.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(328, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "下单日期"
        '
        'LblHjfy
        '
        Me.LblHjfy.AutoSize = True
        Me.LblHjfy.Location = New System.Drawing.Point(748, 8)
        Me.LblHjfy.Name = "LblHjfy"
        Me.LblHjfy.Size = New System.Drawing.Size(53, 12)
        Me.LblHjfy.TabIndex = 6
        Me.LblHjfy.Text = "费用合计"
        '
        'txtHjfy
        '
        Me.txtHjfy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHjfy.Location = New System.Drawing.Point(808, 4)
        Me.txtHjfy.Name = "txtHjfy"
        Me.txtHjfy.ReadOnly = True
        Me.txtHjfy.Size = New System.Drawing.Size(148, 21)
        Me.txtHjfy.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(492, 328)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 32)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "印后"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(16, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 64)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "开纸印刷"
        '
        'txtSelfNumber
        '
        Me.txtSelfNumber.BackColor = System.Drawing.Color.White
        Me.txtSelfNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfNumber.Location = New System.Drawing.Point(836, 40)
        Me.txtSelfNumber.Name = "txtSelfNumber"
        Me.txtSelfNumber.ReadOnly = True
        Me.txtSelfNumber.Size = New System.Drawing.Size(136, 21)
        Me.txtSelfNumber.TabIndex = 8
        '
        'LblNo
        '
        Me.LblNo.AutoSize = True
        Me.LblNo.Location = New System.Drawing.Point(808, 44)
        Me.LblNo.Name = "LblNo"
        Me.LblNo.Size = New System.Drawing.Size(23, 12)
        Me.LblNo.TabIndex = 7
        Me.LblNo.Text = "No."
        '
        'LblIndentName
        '
        Me.LblIndentName.AutoSize = True
        Me.LblIndentName.Font = New System.Drawing.Font("楷体_GB2312", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblIndentName.ForeColor = System.Drawing.Color.Red
        Me.LblIndentName.Location = New System.Drawing.Point(276, 16)
        Me.LblIndentName.Name = "LblIndentName"
        Me.LblIndentName.Size = New System.Drawing.Size(418, 24)
        Me.LblIndentName.TabIndex = 3
        Me.LblIndentName.Text = "样例印务厂生产施工单"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(16, 528)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 56)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "定单备注"
        '
        'txtMemo1
        '
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMemo1.Location = New System.Drawing.Point(48, 512)
        Me.txtMemo1.MaxLength = 128
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ReadOnly = True
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(428, 80)
        Me.txtMemo1.TabIndex = 28
        '
        'comYsJitai
        '
        Me.comYsJitai.Location = New System.Drawing.Point(60, 175)
        Me.comYsJitai.MaxLength = 8
        Me.comYsJitai.Name = "comYsJitai"
        Me.comYsJitai.Size = New System.Drawing.Size(96, 20)
        Me.comYsJitai.TabIndex = 12
        '
        'PicZhuDi
        '
        Me.PicZhuDi.Image = CType(resources.GetObject("PicZhuDi.Image"), System.Drawing.Image)
        Me.PicZhuDi.Location = New System.Drawing.Point(0, 0)
        Me.PicZhuDi.Name = "PicZhuDi"
        Me.PicZhuDi.Size = New System.Drawing.Size(980, 730)
        Me.PicZhuDi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicZhuDi.TabIndex = 324
        Me.PicZhuDi.TabStop = False
        '
        'PicZhuDi2
        '
        Me.PicZhuDi2.Image = CType(resources.GetObject("PicZhuDi2.Image"), System.Drawing.Image)
        Me.PicZhuDi2.Location = New System.Drawing.Point(-20000, 0)
        Me.PicZhuDi2.Name = "PicZhuDi2"
        Me.PicZhuDi2.Size = New System.Drawing.Size(1110, 730)
        Me.PicZhuDi2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicZhuDi2.TabIndex = 325
        Me.PicZhuDi2.TabStop = False
        '
        'ComGdLian
        '
        Me.ComGdLian.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComGdLian.Location = New System.Drawing.Point(892, 7)
        Me.ComGdLian.Name = "ComGdLian"
        Me.ComGdLian.Size = New System.Drawing.Size(116, 52)
        Me.ComGdLian.TabIndex = 3
        '
        'rdbJg
        '
        Me.rdbJg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbJg.AutoSize = True
        Me.rdbJg.Checked = True
        Me.rdbJg.Location = New System.Drawing.Point(773, 25)
        Me.rdbJg.Name = "rdbJg"
        Me.rdbJg.Size = New System.Drawing.Size(47, 16)
        Me.rdbJg.TabIndex = 1
        Me.rdbJg.TabStop = True
        Me.rdbJg.Text = "激光"
        '
        'rdbZd
        '
        Me.rdbZd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbZd.AutoSize = True
        Me.rdbZd.Location = New System.Drawing.Point(832, 25)
        Me.rdbZd.Name = "rdbZd"
        Me.rdbZd.Size = New System.Drawing.Size(47, 16)
        Me.rdbZd.TabIndex = 2
        Me.rdbZd.Text = "针打"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PalBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 601)
        Me.Panel1.TabIndex = 4
        Me.Panel1.Visible = False
        '
        'frmTypeINPro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1016, 666)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ComGdLian)
        Me.Controls.Add(Me.rdbJg)
        Me.Controls.Add(Me.rdbZd)
        Me.Controls.Add(Me.ToolBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTypeINPro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PalBox.ResumeLayout(False)
        Me.PalBox.PerformLayout()
        Me.PalTop.ResumeLayout(False)
        Me.PalTop.PerformLayout()
        Me.PalBottom.ResumeLayout(False)
        Me.PalBottom.PerformLayout()
        CType(Me.PicZhuDi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZhuDi2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
