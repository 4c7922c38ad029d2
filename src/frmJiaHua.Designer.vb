Partial Public Class frmJiaHua
    Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJiaHua))
        Me.PalView = New System.Windows.Forms.Panel
        Me.grpResult = New System.Windows.Forms.GroupBox
        Me.txtGoodsSum = New System.Windows.Forms.TextBox
        Me.txtZongjia = New System.Windows.Forms.TextBox
        Me.txtDanJia = New System.Windows.Forms.TextBox
        Me.txtYhFei = New System.Windows.Forms.TextBox
        Me.txtYqFei = New System.Windows.Forms.TextBox
        Me.txtYsFei = New System.Windows.Forms.TextBox
        Me.txtPaperfei = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ComTrans = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.comPack = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.comFkyaoqiu = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtGoodsComDate = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComBenGuige = New System.Windows.Forms.ComboBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtBenB = New System.Windows.Forms.TextBox
        Me.txtBenA = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.ComSelfPerson = New System.Windows.Forms.ComboBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.ComClientName = New System.Windows.Forms.ComboBox
        Me.txtGoodsNameIni = New System.Windows.Forms.TextBox
        Me.txtShuliang = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Chkzhuangding = New System.Windows.Forms.CheckBox
        Me.Comzhuangding = New System.Windows.Forms.ComboBox
        Me.TabFen = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PaLHouItemFen = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PaLQianFen = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ComFenKaiZhi = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.comFenYinji = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ChkFenZlz = New System.Windows.Forms.CheckBox
        Me.ComFenGuige = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFenB = New System.Windows.Forms.TextBox
        Me.txtFenA = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFenZhuanSe = New System.Windows.Forms.TextBox
        Me.ComFenZhi = New System.Windows.Forms.ComboBox
        Me.ComFenAddPer = New System.Windows.Forms.ComboBox
        Me.ComFenSe2 = New System.Windows.Forms.ComboBox
        Me.ComFenSe1 = New System.Windows.Forms.ComboBox
        Me.ChkFen1 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.PaLHouItemNei1 = New System.Windows.Forms.Panel
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.PaLQianNei1 = New System.Windows.Forms.Panel
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ComBenKaiZhi = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComNei1Yinji = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.ChkNei1Zlz = New System.Windows.Forms.CheckBox
        Me.comNei1Ltcl = New System.Windows.Forms.ComboBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtNei1ZhuanSe = New System.Windows.Forms.TextBox
        Me.ComNei1Zhi = New System.Windows.Forms.ComboBox
        Me.ComNei1AddPer = New System.Windows.Forms.ComboBox
        Me.ComNei1Se2 = New System.Windows.Forms.ComboBox
        Me.ComNei1Se1 = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.ChkNei1_1 = New System.Windows.Forms.CheckBox
        Me.txtNei1YeSu = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.PalHandBen = New System.Windows.Forms.Panel
        Me.txtBenIniVer = New System.Windows.Forms.TextBox
        Me.ComBenDu = New System.Windows.Forms.ComboBox
        Me.PalHandFen = New System.Windows.Forms.Panel
        Me.txtFenIniVer = New System.Windows.Forms.TextBox
        Me.ComFenDu = New System.Windows.Forms.ComboBox
        Me.btnSuan = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.BtnXd = New System.Windows.Forms.Button
        Me.PalView.SuspendLayout()
        Me.grpResult.SuspendLayout()
        Me.TabFen.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.PalHandBen.SuspendLayout()
        Me.PalHandFen.SuspendLayout()
        Me.SuspendLayout()
        '
        'PalView
        '
        Me.PalView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PalView.Controls.Add(Me.grpResult)
        Me.PalView.Controls.Add(Me.ComTrans)
        Me.PalView.Controls.Add(Me.Label27)
        Me.PalView.Controls.Add(Me.comPack)
        Me.PalView.Controls.Add(Me.Label26)
        Me.PalView.Controls.Add(Me.Label25)
        Me.PalView.Controls.Add(Me.txtMemo1)
        Me.PalView.Controls.Add(Me.comFkyaoqiu)
        Me.PalView.Controls.Add(Me.Label11)
        Me.PalView.Controls.Add(Me.txtGoodsComDate)
        Me.PalView.Controls.Add(Me.Label8)
        Me.PalView.Controls.Add(Me.Label12)
        Me.PalView.Controls.Add(Me.ComBenGuige)
        Me.PalView.Controls.Add(Me.Label96)
        Me.PalView.Controls.Add(Me.Label97)
        Me.PalView.Controls.Add(Me.txtBenB)
        Me.PalView.Controls.Add(Me.txtBenA)
        Me.PalView.Controls.Add(Me.Label98)
        Me.PalView.Controls.Add(Me.Label99)
        Me.PalView.Controls.Add(Me.ComSelfPerson)
        Me.PalView.Controls.Add(Me.Label94)
        Me.PalView.Controls.Add(Me.ComClientName)
        Me.PalView.Controls.Add(Me.txtGoodsNameIni)
        Me.PalView.Controls.Add(Me.txtShuliang)
        Me.PalView.Controls.Add(Me.Label30)
        Me.PalView.Controls.Add(Me.Label43)
        Me.PalView.Controls.Add(Me.Label45)
        Me.PalView.Controls.Add(Me.Chkzhuangding)
        Me.PalView.Controls.Add(Me.Comzhuangding)
        Me.PalView.Controls.Add(Me.TabFen)
        Me.PalView.Location = New System.Drawing.Point(4, 4)
        Me.PalView.Name = "PalView"
        Me.PalView.Size = New System.Drawing.Size(784, 504)
        Me.PalView.TabIndex = 3
        '
        'grpResult
        '
        Me.grpResult.Controls.Add(Me.txtGoodsSum)
        Me.grpResult.Controls.Add(Me.txtZongjia)
        Me.grpResult.Controls.Add(Me.txtDanJia)
        Me.grpResult.Controls.Add(Me.txtYhFei)
        Me.grpResult.Controls.Add(Me.txtYqFei)
        Me.grpResult.Controls.Add(Me.txtYsFei)
        Me.grpResult.Controls.Add(Me.txtPaperfei)
        Me.grpResult.Controls.Add(Me.Label24)
        Me.grpResult.Controls.Add(Me.Label22)
        Me.grpResult.Controls.Add(Me.Label7)
        Me.grpResult.Controls.Add(Me.Label14)
        Me.grpResult.Controls.Add(Me.Label15)
        Me.grpResult.Controls.Add(Me.Label17)
        Me.grpResult.Controls.Add(Me.Label28)
        Me.grpResult.ForeColor = System.Drawing.Color.Red
        Me.grpResult.Location = New System.Drawing.Point(256, 428)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Size = New System.Drawing.Size(512, 72)
        Me.grpResult.TabIndex = 79
        Me.grpResult.TabStop = False
        Me.grpResult.Text = "计算结果"
        '
        'txtGoodsSum
        '
        Me.txtGoodsSum.AcceptsReturn = True
        Me.txtGoodsSum.AutoSize = False
        Me.txtGoodsSum.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodsSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodsSum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodsSum.Location = New System.Drawing.Point(316, 40)
        Me.txtGoodsSum.MaxLength = 8
        Me.txtGoodsSum.Name = "txtGoodsSum"
        Me.txtGoodsSum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodsSum.Size = New System.Drawing.Size(184, 20)
        Me.txtGoodsSum.TabIndex = 13
        Me.txtGoodsSum.Text = "0"
        Me.txtGoodsSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZongjia
        '
        Me.txtZongjia.Location = New System.Drawing.Point(188, 40)
        Me.txtZongjia.Name = "txtZongjia"
        Me.txtZongjia.ReadOnly = True
        Me.txtZongjia.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtZongjia.Size = New System.Drawing.Size(60, 21)
        Me.txtZongjia.TabIndex = 12
        Me.txtZongjia.Text = "0"
        '
        'txtDanJia
        '
        Me.txtDanJia.Location = New System.Drawing.Point(64, 40)
        Me.txtDanJia.Name = "txtDanJia"
        Me.txtDanJia.ReadOnly = True
        Me.txtDanJia.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDanJia.Size = New System.Drawing.Size(60, 21)
        Me.txtDanJia.TabIndex = 11
        Me.txtDanJia.Text = "0"
        '
        'txtYhFei
        '
        Me.txtYhFei.Location = New System.Drawing.Point(440, 16)
        Me.txtYhFei.Name = "txtYhFei"
        Me.txtYhFei.ReadOnly = True
        Me.txtYhFei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtYhFei.Size = New System.Drawing.Size(60, 21)
        Me.txtYhFei.TabIndex = 10
        Me.txtYhFei.Text = "0"
        '
        'txtYqFei
        '
        Me.txtYqFei.Location = New System.Drawing.Point(316, 16)
        Me.txtYqFei.Name = "txtYqFei"
        Me.txtYqFei.ReadOnly = True
        Me.txtYqFei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtYqFei.Size = New System.Drawing.Size(56, 21)
        Me.txtYqFei.TabIndex = 9
        Me.txtYqFei.Text = "0"
        '
        'txtYsFei
        '
        Me.txtYsFei.Location = New System.Drawing.Point(188, 16)
        Me.txtYsFei.Name = "txtYsFei"
        Me.txtYsFei.ReadOnly = True
        Me.txtYsFei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtYsFei.Size = New System.Drawing.Size(60, 21)
        Me.txtYsFei.TabIndex = 8
        Me.txtYsFei.Text = "0"
        '
        'txtPaperfei
        '
        Me.txtPaperfei.Location = New System.Drawing.Point(64, 16)
        Me.txtPaperfei.Name = "txtPaperfei"
        Me.txtPaperfei.ReadOnly = True
        Me.txtPaperfei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPaperfei.Size = New System.Drawing.Size(60, 21)
        Me.txtPaperfei.TabIndex = 7
        Me.txtPaperfei.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(260, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 17)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "合同金额"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(132, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 17)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "金 额："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(8, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "单 价："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(384, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 17)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "加工费："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(260, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 17)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "制作费："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(132, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 17)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "印刷费："
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(8, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 17)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "纸张费："
        '
        'ComTrans
        '
        Me.ComTrans.Location = New System.Drawing.Point(68, 244)
        Me.ComTrans.Name = "ComTrans"
        Me.ComTrans.Size = New System.Drawing.Size(172, 20)
        Me.ComTrans.TabIndex = 78
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(4, 248)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 17)
        Me.Label27.TabIndex = 77
        Me.Label27.Text = "运送方式："
        '
        'comPack
        '
        Me.comPack.Location = New System.Drawing.Point(68, 216)
        Me.comPack.Name = "comPack"
        Me.comPack.Size = New System.Drawing.Size(172, 20)
        Me.comPack.TabIndex = 76
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(4, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 17)
        Me.Label26.TabIndex = 75
        Me.Label26.Text = "包装方式："
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(8, 120)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(230, 1)
        Me.Label25.TabIndex = 74
        '
        'txtMemo1
        '
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.Location = New System.Drawing.Point(68, 300)
        Me.txtMemo1.MaxLength = 255
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(172, 160)
        Me.txtMemo1.TabIndex = 72
        Me.txtMemo1.Text = ""
        '
        'comFkyaoqiu
        '
        Me.comFkyaoqiu.Location = New System.Drawing.Point(68, 272)
        Me.comFkyaoqiu.Name = "comFkyaoqiu"
        Me.comFkyaoqiu.Size = New System.Drawing.Size(172, 20)
        Me.comFkyaoqiu.TabIndex = 71
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(4, 276)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 17)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "付款要求："
        '
        'txtGoodsComDate
        '
        Me.txtGoodsComDate.AcceptsReturn = True
        Me.txtGoodsComDate.AutoSize = False
        Me.txtGoodsComDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodsComDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodsComDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodsComDate.Location = New System.Drawing.Point(68, 188)
        Me.txtGoodsComDate.MaxLength = 20
        Me.txtGoodsComDate.Name = "txtGoodsComDate"
        Me.txtGoodsComDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodsComDate.Size = New System.Drawing.Size(172, 20)
        Me.txtGoodsComDate.TabIndex = 69
        Me.txtGoodsComDate.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "交货日期："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(4, 304)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 17)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "备    注："
        '
        'ComBenGuige
        '
        Me.ComBenGuige.BackColor = System.Drawing.SystemColors.Window
        Me.ComBenGuige.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComBenGuige.DropDownWidth = 120
        Me.ComBenGuige.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComBenGuige.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComBenGuige.Location = New System.Drawing.Point(64, 60)
        Me.ComBenGuige.Name = "ComBenGuige"
        Me.ComBenGuige.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComBenGuige.Size = New System.Drawing.Size(176, 20)
        Me.ComBenGuige.TabIndex = 9
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(224, 88)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(17, 17)
        Me.Label96.TabIndex = 14
        Me.Label96.Text = "mm"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(136, 84)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(11, 17)
        Me.Label97.TabIndex = 12
        Me.Label97.Text = "X"
        '
        'txtBenB
        '
        Me.txtBenB.AcceptsReturn = True
        Me.txtBenB.AutoSize = False
        Me.txtBenB.BackColor = System.Drawing.SystemColors.Window
        Me.txtBenB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBenB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBenB.Location = New System.Drawing.Point(156, 84)
        Me.txtBenB.MaxLength = 4
        Me.txtBenB.Name = "txtBenB"
        Me.txtBenB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBenB.Size = New System.Drawing.Size(60, 20)
        Me.txtBenB.TabIndex = 13
        Me.txtBenB.Text = "0"
        Me.txtBenB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBenA
        '
        Me.txtBenA.AcceptsReturn = True
        Me.txtBenA.AutoSize = False
        Me.txtBenA.BackColor = System.Drawing.SystemColors.Window
        Me.txtBenA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBenA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBenA.Location = New System.Drawing.Point(64, 84)
        Me.txtBenA.MaxLength = 4
        Me.txtBenA.Name = "txtBenA"
        Me.txtBenA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBenA.Size = New System.Drawing.Size(64, 20)
        Me.txtBenA.TabIndex = 11
        Me.txtBenA.Text = "0"
        Me.txtBenA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.SystemColors.Control
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(4, 84)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(55, 15)
        Me.Label98.TabIndex = 10
        Me.Label98.Text = "印件尺寸："
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Location = New System.Drawing.Point(4, 64)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(54, 17)
        Me.Label99.TabIndex = 8
        Me.Label99.Text = "规    格"
        '
        'ComSelfPerson
        '
        Me.ComSelfPerson.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComSelfPerson.Enabled = False
        Me.ComSelfPerson.ItemHeight = 12
        Me.ComSelfPerson.Items.AddRange(New Object() {"不开票", "普通税票", "增殖税票", "收据", "其他"})
        Me.ComSelfPerson.Location = New System.Drawing.Point(68, 132)
        Me.ComSelfPerson.Name = "ComSelfPerson"
        Me.ComSelfPerson.Size = New System.Drawing.Size(172, 20)
        Me.ComSelfPerson.TabIndex = 3
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(8, 136)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(54, 17)
        Me.Label94.TabIndex = 2
        Me.Label94.Text = "业务员："
        '
        'ComClientName
        '
        Me.ComClientName.ItemHeight = 12
        Me.ComClientName.Location = New System.Drawing.Point(68, 160)
        Me.ComClientName.Name = "ComClientName"
        Me.ComClientName.Size = New System.Drawing.Size(172, 20)
        Me.ComClientName.TabIndex = 1
        Me.ComClientName.Text = "客户一"
        '
        'txtGoodsNameIni
        '
        Me.txtGoodsNameIni.AcceptsReturn = True
        Me.txtGoodsNameIni.AutoSize = False
        Me.txtGoodsNameIni.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodsNameIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodsNameIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodsNameIni.Location = New System.Drawing.Point(64, 12)
        Me.txtGoodsNameIni.MaxLength = 20
        Me.txtGoodsNameIni.Name = "txtGoodsNameIni"
        Me.txtGoodsNameIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodsNameIni.Size = New System.Drawing.Size(176, 20)
        Me.txtGoodsNameIni.TabIndex = 5
        Me.txtGoodsNameIni.Text = "画册"
        '
        'txtShuliang
        '
        Me.txtShuliang.AcceptsReturn = True
        Me.txtShuliang.AutoSize = False
        Me.txtShuliang.BackColor = System.Drawing.SystemColors.Window
        Me.txtShuliang.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShuliang.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShuliang.Location = New System.Drawing.Point(64, 36)
        Me.txtShuliang.MaxLength = 8
        Me.txtShuliang.Name = "txtShuliang"
        Me.txtShuliang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShuliang.Size = New System.Drawing.Size(176, 20)
        Me.txtShuliang.TabIndex = 7
        Me.txtShuliang.Text = "10000"
        Me.txtShuliang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 164)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(66, 17)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "客户名称："
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(4, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(66, 17)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "印件名称："
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(4, 40)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(66, 17)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "计价数量："
        '
        'Chkzhuangding
        '
        Me.Chkzhuangding.BackColor = System.Drawing.SystemColors.Control
        Me.Chkzhuangding.Checked = True
        Me.Chkzhuangding.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkzhuangding.Cursor = System.Windows.Forms.Cursors.Default
        Me.Chkzhuangding.ForeColor = System.Drawing.Color.Blue
        Me.Chkzhuangding.Location = New System.Drawing.Point(72, 468)
        Me.Chkzhuangding.Name = "Chkzhuangding"
        Me.Chkzhuangding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Chkzhuangding.Size = New System.Drawing.Size(48, 23)
        Me.Chkzhuangding.TabIndex = 18
        Me.Chkzhuangding.Text = "装订"
        '
        'Comzhuangding
        '
        Me.Comzhuangding.BackColor = System.Drawing.SystemColors.Window
        Me.Comzhuangding.Cursor = System.Windows.Forms.Cursors.Default
        Me.Comzhuangding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comzhuangding.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Comzhuangding.Location = New System.Drawing.Point(124, 468)
        Me.Comzhuangding.Name = "Comzhuangding"
        Me.Comzhuangding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Comzhuangding.Size = New System.Drawing.Size(116, 20)
        Me.Comzhuangding.TabIndex = 19
        '
        'TabFen
        '
        Me.TabFen.Controls.Add(Me.TabPage1)
        Me.TabFen.Controls.Add(Me.TabPage2)
        Me.TabFen.Location = New System.Drawing.Point(248, 4)
        Me.TabFen.Name = "TabFen"
        Me.TabFen.SelectedIndex = 0
        Me.TabFen.Size = New System.Drawing.Size(528, 420)
        Me.TabFen.TabIndex = 0
        Me.TabFen.TabStop = False
        Me.TabFen.Tag = "1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(520, 395)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "封面"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.PaLHouItemFen)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(4, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(512, 128)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "印后加工"
        '
        'PaLHouItemFen
        '
        Me.PaLHouItemFen.AutoScroll = True
        Me.PaLHouItemFen.BackColor = System.Drawing.SystemColors.Control
        Me.PaLHouItemFen.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaLHouItemFen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaLHouItemFen.Location = New System.Drawing.Point(6, 12)
        Me.PaLHouItemFen.Name = "PaLHouItemFen"
        Me.PaLHouItemFen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaLHouItemFen.Size = New System.Drawing.Size(498, 112)
        Me.PaLHouItemFen.TabIndex = 0
        Me.PaLHouItemFen.TabStop = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.PaLQianFen)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(4, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(512, 100)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "印前制作"
        '
        'PaLQianFen
        '
        Me.PaLQianFen.AutoScroll = True
        Me.PaLQianFen.Location = New System.Drawing.Point(6, 12)
        Me.PaLQianFen.Name = "PaLQianFen"
        Me.PaLQianFen.Size = New System.Drawing.Size(498, 84)
        Me.PaLQianFen.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.ComFenKaiZhi)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.comFenYinji)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ChkFenZlz)
        Me.GroupBox2.Controls.Add(Me.ComFenGuige)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtFenB)
        Me.GroupBox2.Controls.Add(Me.txtFenA)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtFenZhuanSe)
        Me.GroupBox2.Controls.Add(Me.ComFenZhi)
        Me.GroupBox2.Controls.Add(Me.ComFenAddPer)
        Me.GroupBox2.Controls.Add(Me.ComFenSe2)
        Me.GroupBox2.Controls.Add(Me.ComFenSe1)
        Me.GroupBox2.Controls.Add(Me.ChkFen1)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(512, 152)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "印刷"
        '
        'ComFenKaiZhi
        '
        Me.ComFenKaiZhi.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenKaiZhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenKaiZhi.DropDownWidth = 120
        Me.ComFenKaiZhi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenKaiZhi.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComFenKaiZhi.Location = New System.Drawing.Point(352, 68)
        Me.ComFenKaiZhi.Name = "ComFenKaiZhi"
        Me.ComFenKaiZhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenKaiZhi.Size = New System.Drawing.Size(104, 20)
        Me.ComFenKaiZhi.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(244, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(91, 17)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "封面印张规格："
        '
        'comFenYinji
        '
        Me.comFenYinji.BackColor = System.Drawing.SystemColors.Window
        Me.comFenYinji.Cursor = System.Windows.Forms.Cursors.Default
        Me.comFenYinji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFenYinji.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comFenYinji.Location = New System.Drawing.Point(312, 96)
        Me.comFenYinji.Name = "comFenYinji"
        Me.comFenYinji.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.comFenYinji.Size = New System.Drawing.Size(144, 20)
        Me.comFenYinji.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(244, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "印刷描述："
        '
        'ChkFenZlz
        '
        Me.ChkFenZlz.BackColor = System.Drawing.SystemColors.Control
        Me.ChkFenZlz.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkFenZlz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChkFenZlz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChkFenZlz.Location = New System.Drawing.Point(312, 16)
        Me.ChkFenZlz.Name = "ChkFenZlz"
        Me.ChkFenZlz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkFenZlz.Size = New System.Drawing.Size(68, 18)
        Me.ChkFenZlz.TabIndex = 21
        Me.ChkFenZlz.Text = "自来纸"
        '
        'ComFenGuige
        '
        Me.ComFenGuige.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenGuige.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenGuige.DropDownWidth = 120
        Me.ComFenGuige.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenGuige.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComFenGuige.Location = New System.Drawing.Point(88, 40)
        Me.ComFenGuige.Name = "ComFenGuige"
        Me.ComFenGuige.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenGuige.Size = New System.Drawing.Size(144, 20)
        Me.ComFenGuige.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(456, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(17, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(380, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(11, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "X"
        '
        'txtFenB
        '
        Me.txtFenB.AcceptsReturn = True
        Me.txtFenB.AutoSize = False
        Me.txtFenB.BackColor = System.Drawing.SystemColors.Window
        Me.txtFenB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFenB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFenB.Location = New System.Drawing.Point(396, 40)
        Me.txtFenB.MaxLength = 4
        Me.txtFenB.Name = "txtFenB"
        Me.txtFenB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFenB.Size = New System.Drawing.Size(60, 20)
        Me.txtFenB.TabIndex = 6
        Me.txtFenB.Text = "0"
        Me.txtFenB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFenA
        '
        Me.txtFenA.AcceptsReturn = True
        Me.txtFenA.AutoSize = False
        Me.txtFenA.BackColor = System.Drawing.SystemColors.Window
        Me.txtFenA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFenA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFenA.Location = New System.Drawing.Point(312, 40)
        Me.txtFenA.MaxLength = 4
        Me.txtFenA.Name = "txtFenA"
        Me.txtFenA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFenA.Size = New System.Drawing.Size(60, 20)
        Me.txtFenA.TabIndex = 4
        Me.txtFenA.Text = "0"
        Me.txtFenA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(244, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(66, 17)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "封面尺寸："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(16, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(66, 17)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "封面规格："
        '
        'txtFenZhuanSe
        '
        Me.txtFenZhuanSe.AcceptsReturn = True
        Me.txtFenZhuanSe.AutoSize = False
        Me.txtFenZhuanSe.BackColor = System.Drawing.SystemColors.Window
        Me.txtFenZhuanSe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFenZhuanSe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFenZhuanSe.Location = New System.Drawing.Point(88, 124)
        Me.txtFenZhuanSe.MaxLength = 4
        Me.txtFenZhuanSe.Name = "txtFenZhuanSe"
        Me.txtFenZhuanSe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFenZhuanSe.Size = New System.Drawing.Size(144, 20)
        Me.txtFenZhuanSe.TabIndex = 18
        Me.txtFenZhuanSe.Text = "0"
        Me.txtFenZhuanSe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComFenZhi
        '
        Me.ComFenZhi.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenZhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenZhi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComFenZhi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenZhi.Location = New System.Drawing.Point(88, 68)
        Me.ComFenZhi.Name = "ComFenZhi"
        Me.ComFenZhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenZhi.Size = New System.Drawing.Size(144, 20)
        Me.ComFenZhi.TabIndex = 10
        '
        'ComFenAddPer
        '
        Me.ComFenAddPer.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenAddPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenAddPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComFenAddPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenAddPer.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ComFenAddPer.Location = New System.Drawing.Point(352, 124)
        Me.ComFenAddPer.Name = "ComFenAddPer"
        Me.ComFenAddPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenAddPer.Size = New System.Drawing.Size(104, 20)
        Me.ComFenAddPer.TabIndex = 20
        '
        'ComFenSe2
        '
        Me.ComFenSe2.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenSe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenSe2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComFenSe2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenSe2.Items.AddRange(New Object() {"4", "1", "2", "3", "0"})
        Me.ComFenSe2.Location = New System.Drawing.Point(172, 96)
        Me.ComFenSe2.Name = "ComFenSe2"
        Me.ComFenSe2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenSe2.Size = New System.Drawing.Size(60, 20)
        Me.ComFenSe2.TabIndex = 15
        '
        'ComFenSe1
        '
        Me.ComFenSe1.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenSe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenSe1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComFenSe1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenSe1.Items.AddRange(New Object() {"4", "1", "2", "3", "0"})
        Me.ComFenSe1.Location = New System.Drawing.Point(88, 96)
        Me.ComFenSe1.Name = "ComFenSe1"
        Me.ComFenSe1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenSe1.Size = New System.Drawing.Size(60, 20)
        Me.ComFenSe1.TabIndex = 14
        '
        'ChkFen1
        '
        Me.ChkFen1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkFen1.Checked = True
        Me.ChkFen1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFen1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkFen1.ForeColor = System.Drawing.Color.Blue
        Me.ChkFen1.Location = New System.Drawing.Point(12, 20)
        Me.ChkFen1.Name = "ChkFen1"
        Me.ChkFen1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkFen1.Size = New System.Drawing.Size(52, 20)
        Me.ChkFen1.TabIndex = 0
        Me.ChkFen1.Text = "印刷"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(152, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(11, 17)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "+"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(66, 17)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "用    纸："
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(16, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(66, 17)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "正反印色："
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(244, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(97, 17)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "印刷加成（%）："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(16, 128)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(66, 17)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "专    色："
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(520, 395)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "内页"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.PaLHouItemNei1)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Red
        Me.GroupBox10.Location = New System.Drawing.Point(4, 264)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(512, 132)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "印后加工"
        '
        'PaLHouItemNei1
        '
        Me.PaLHouItemNei1.AutoScroll = True
        Me.PaLHouItemNei1.BackColor = System.Drawing.SystemColors.Control
        Me.PaLHouItemNei1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaLHouItemNei1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaLHouItemNei1.Location = New System.Drawing.Point(6, 12)
        Me.PaLHouItemNei1.Name = "PaLHouItemNei1"
        Me.PaLHouItemNei1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaLHouItemNei1.Size = New System.Drawing.Size(498, 116)
        Me.PaLHouItemNei1.TabIndex = 0
        Me.PaLHouItemNei1.TabStop = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.PaLQianNei1)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Red
        Me.GroupBox9.Location = New System.Drawing.Point(4, 160)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(512, 100)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "印前制作"
        '
        'PaLQianNei1
        '
        Me.PaLQianNei1.AutoScroll = True
        Me.PaLQianNei1.Location = New System.Drawing.Point(6, 12)
        Me.PaLQianNei1.Name = "PaLQianNei1"
        Me.PaLQianNei1.Size = New System.Drawing.Size(498, 84)
        Me.PaLQianNei1.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.ComBenKaiZhi)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.ComNei1Yinji)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.Label111)
        Me.GroupBox8.Controls.Add(Me.ChkNei1Zlz)
        Me.GroupBox8.Controls.Add(Me.comNei1Ltcl)
        Me.GroupBox8.Controls.Add(Me.Label104)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Controls.Add(Me.txtNei1ZhuanSe)
        Me.GroupBox8.Controls.Add(Me.ComNei1Zhi)
        Me.GroupBox8.Controls.Add(Me.ComNei1AddPer)
        Me.GroupBox8.Controls.Add(Me.ComNei1Se2)
        Me.GroupBox8.Controls.Add(Me.ComNei1Se1)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.ChkNei1_1)
        Me.GroupBox8.Controls.Add(Me.txtNei1YeSu)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Red
        Me.GroupBox8.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(512, 152)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "印刷"
        '
        'ComBenKaiZhi
        '
        Me.ComBenKaiZhi.BackColor = System.Drawing.SystemColors.Window
        Me.ComBenKaiZhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComBenKaiZhi.DropDownWidth = 120
        Me.ComBenKaiZhi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComBenKaiZhi.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComBenKaiZhi.Location = New System.Drawing.Point(356, 68)
        Me.ComBenKaiZhi.Name = "ComBenKaiZhi"
        Me.ComBenKaiZhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComBenKaiZhi.Size = New System.Drawing.Size(108, 20)
        Me.ComBenKaiZhi.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(244, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(91, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "内页印张规格："
        '
        'ComNei1Yinji
        '
        Me.ComNei1Yinji.BackColor = System.Drawing.SystemColors.Window
        Me.ComNei1Yinji.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNei1Yinji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNei1Yinji.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNei1Yinji.Location = New System.Drawing.Point(312, 96)
        Me.ComNei1Yinji.Name = "ComNei1Yinji"
        Me.ComNei1Yinji.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNei1Yinji.Size = New System.Drawing.Size(152, 20)
        Me.ComNei1Yinji.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(244, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "印刷描述："
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(84, 16)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(110, 17)
        Me.Label111.TabIndex = 1
        Me.Label111.Text = "注：2P计1页（张）"
        '
        'ChkNei1Zlz
        '
        Me.ChkNei1Zlz.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNei1Zlz.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNei1Zlz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChkNei1Zlz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChkNei1Zlz.Location = New System.Drawing.Point(312, 16)
        Me.ChkNei1Zlz.Name = "ChkNei1Zlz"
        Me.ChkNei1Zlz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNei1Zlz.Size = New System.Drawing.Size(68, 18)
        Me.ChkNei1Zlz.TabIndex = 18
        Me.ChkNei1Zlz.Text = "自来纸"
        '
        'comNei1Ltcl
        '
        Me.comNei1Ltcl.BackColor = System.Drawing.SystemColors.Window
        Me.comNei1Ltcl.Cursor = System.Windows.Forms.Cursors.Default
        Me.comNei1Ltcl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNei1Ltcl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comNei1Ltcl.Items.AddRange(New Object() {"按最大省纸方式处理", "按最大省版方式处理"})
        Me.comNei1Ltcl.Location = New System.Drawing.Point(312, 40)
        Me.comNei1Ltcl.Name = "comNei1Ltcl"
        Me.comNei1Ltcl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.comNei1Ltcl.Size = New System.Drawing.Size(152, 20)
        Me.comNei1Ltcl.TabIndex = 5
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.SystemColors.Control
        Me.Label104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label104.Location = New System.Drawing.Point(244, 44)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label104.Size = New System.Drawing.Size(66, 17)
        Me.Label104.TabIndex = 4
        Me.Label104.Text = "零帖处理："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "用    纸："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "正反印色："
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(244, 124)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(97, 17)
        Me.Label48.TabIndex = 16
        Me.Label48.Text = "印刷加成（%）："
        '
        'txtNei1ZhuanSe
        '
        Me.txtNei1ZhuanSe.AcceptsReturn = True
        Me.txtNei1ZhuanSe.AutoSize = False
        Me.txtNei1ZhuanSe.BackColor = System.Drawing.SystemColors.Window
        Me.txtNei1ZhuanSe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNei1ZhuanSe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNei1ZhuanSe.Location = New System.Drawing.Point(84, 124)
        Me.txtNei1ZhuanSe.MaxLength = 4
        Me.txtNei1ZhuanSe.Name = "txtNei1ZhuanSe"
        Me.txtNei1ZhuanSe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNei1ZhuanSe.Size = New System.Drawing.Size(152, 20)
        Me.txtNei1ZhuanSe.TabIndex = 15
        Me.txtNei1ZhuanSe.Text = "0"
        Me.txtNei1ZhuanSe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComNei1Zhi
        '
        Me.ComNei1Zhi.BackColor = System.Drawing.SystemColors.Window
        Me.ComNei1Zhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNei1Zhi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNei1Zhi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNei1Zhi.Location = New System.Drawing.Point(84, 68)
        Me.ComNei1Zhi.Name = "ComNei1Zhi"
        Me.ComNei1Zhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNei1Zhi.Size = New System.Drawing.Size(152, 20)
        Me.ComNei1Zhi.TabIndex = 7
        '
        'ComNei1AddPer
        '
        Me.ComNei1AddPer.BackColor = System.Drawing.SystemColors.Window
        Me.ComNei1AddPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNei1AddPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNei1AddPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNei1AddPer.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ComNei1AddPer.Location = New System.Drawing.Point(356, 124)
        Me.ComNei1AddPer.Name = "ComNei1AddPer"
        Me.ComNei1AddPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNei1AddPer.Size = New System.Drawing.Size(108, 20)
        Me.ComNei1AddPer.TabIndex = 17
        '
        'ComNei1Se2
        '
        Me.ComNei1Se2.BackColor = System.Drawing.SystemColors.Window
        Me.ComNei1Se2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNei1Se2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNei1Se2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNei1Se2.Items.AddRange(New Object() {"4", "1", "2", "3", "0"})
        Me.ComNei1Se2.Location = New System.Drawing.Point(168, 96)
        Me.ComNei1Se2.Name = "ComNei1Se2"
        Me.ComNei1Se2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNei1Se2.Size = New System.Drawing.Size(68, 20)
        Me.ComNei1Se2.TabIndex = 12
        '
        'ComNei1Se1
        '
        Me.ComNei1Se1.BackColor = System.Drawing.SystemColors.Window
        Me.ComNei1Se1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNei1Se1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNei1Se1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNei1Se1.Items.AddRange(New Object() {"4", "1", "2", "3", "0"})
        Me.ComNei1Se1.Location = New System.Drawing.Point(84, 96)
        Me.ComNei1Se1.Name = "ComNei1Se1"
        Me.ComNei1Se1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNei1Se1.Size = New System.Drawing.Size(68, 20)
        Me.ComNei1Se1.TabIndex = 11
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(156, 100)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(11, 17)
        Me.Label51.TabIndex = 13
        Me.Label51.Text = "+"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(12, 128)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(66, 17)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "专    色："
        '
        'ChkNei1_1
        '
        Me.ChkNei1_1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNei1_1.Checked = True
        Me.ChkNei1_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNei1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNei1_1.Enabled = False
        Me.ChkNei1_1.ForeColor = System.Drawing.Color.Blue
        Me.ChkNei1_1.Location = New System.Drawing.Point(12, 20)
        Me.ChkNei1_1.Name = "ChkNei1_1"
        Me.ChkNei1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNei1_1.Size = New System.Drawing.Size(52, 19)
        Me.ChkNei1_1.TabIndex = 0
        Me.ChkNei1_1.Text = "印刷"
        '
        'txtNei1YeSu
        '
        Me.txtNei1YeSu.AcceptsReturn = True
        Me.txtNei1YeSu.AutoSize = False
        Me.txtNei1YeSu.BackColor = System.Drawing.SystemColors.Window
        Me.txtNei1YeSu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNei1YeSu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNei1YeSu.Location = New System.Drawing.Point(84, 40)
        Me.txtNei1YeSu.MaxLength = 3
        Me.txtNei1YeSu.Name = "txtNei1YeSu"
        Me.txtNei1YeSu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNei1YeSu.Size = New System.Drawing.Size(152, 20)
        Me.txtNei1YeSu.TabIndex = 3
        Me.txtNei1YeSu.Text = "0"
        Me.txtNei1YeSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(12, 44)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(79, 17)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "页（张）数："
        '
        'PalHandBen
        '
        Me.PalHandBen.Controls.Add(Me.txtBenIniVer)
        Me.PalHandBen.Controls.Add(Me.ComBenDu)
        Me.PalHandBen.Enabled = False
        Me.PalHandBen.Location = New System.Drawing.Point(20, 520)
        Me.PalHandBen.Name = "PalHandBen"
        Me.PalHandBen.Size = New System.Drawing.Size(116, 36)
        Me.PalHandBen.TabIndex = 16
        Me.PalHandBen.Visible = False
        '
        'txtBenIniVer
        '
        Me.txtBenIniVer.AcceptsReturn = True
        Me.txtBenIniVer.AutoSize = False
        Me.txtBenIniVer.BackColor = System.Drawing.SystemColors.Window
        Me.txtBenIniVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBenIniVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBenIniVer.Location = New System.Drawing.Point(76, 8)
        Me.txtBenIniVer.MaxLength = 0
        Me.txtBenIniVer.Name = "txtBenIniVer"
        Me.txtBenIniVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBenIniVer.Size = New System.Drawing.Size(28, 20)
        Me.txtBenIniVer.TabIndex = 1
        Me.txtBenIniVer.Text = "2"
        Me.txtBenIniVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComBenDu
        '
        Me.ComBenDu.BackColor = System.Drawing.SystemColors.Window
        Me.ComBenDu.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComBenDu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComBenDu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComBenDu.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComBenDu.Location = New System.Drawing.Point(4, 8)
        Me.ComBenDu.Name = "ComBenDu"
        Me.ComBenDu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComBenDu.Size = New System.Drawing.Size(64, 20)
        Me.ComBenDu.TabIndex = 0
        '
        'PalHandFen
        '
        Me.PalHandFen.Controls.Add(Me.txtFenIniVer)
        Me.PalHandFen.Controls.Add(Me.ComFenDu)
        Me.PalHandFen.Enabled = False
        Me.PalHandFen.Location = New System.Drawing.Point(172, 524)
        Me.PalHandFen.Name = "PalHandFen"
        Me.PalHandFen.Size = New System.Drawing.Size(76, 28)
        Me.PalHandFen.TabIndex = 17
        Me.PalHandFen.Visible = False
        '
        'txtFenIniVer
        '
        Me.txtFenIniVer.AcceptsReturn = True
        Me.txtFenIniVer.AutoSize = False
        Me.txtFenIniVer.BackColor = System.Drawing.SystemColors.Window
        Me.txtFenIniVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFenIniVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFenIniVer.Location = New System.Drawing.Point(44, 4)
        Me.txtFenIniVer.MaxLength = 0
        Me.txtFenIniVer.Name = "txtFenIniVer"
        Me.txtFenIniVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFenIniVer.Size = New System.Drawing.Size(24, 20)
        Me.txtFenIniVer.TabIndex = 1
        Me.txtFenIniVer.Text = "2"
        Me.txtFenIniVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComFenDu
        '
        Me.ComFenDu.BackColor = System.Drawing.SystemColors.Window
        Me.ComFenDu.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComFenDu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComFenDu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComFenDu.Items.AddRange(New Object() {"大度", "正度"})
        Me.ComFenDu.Location = New System.Drawing.Point(4, 4)
        Me.ComFenDu.Name = "ComFenDu"
        Me.ComFenDu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComFenDu.Size = New System.Drawing.Size(36, 20)
        Me.ComFenDu.TabIndex = 0
        '
        'btnSuan
        '
        Me.btnSuan.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSuan.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSuan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuan.Image = CType(resources.GetObject("btnSuan.Image"), System.Drawing.Image)
        Me.btnSuan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuan.Location = New System.Drawing.Point(312, 516)
        Me.btnSuan.Name = "btnSuan"
        Me.btnSuan.Size = New System.Drawing.Size(108, 40)
        Me.btnSuan.TabIndex = 0
        Me.btnSuan.Text = "开始计价"
        Me.btnSuan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(448, 516)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 40)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存结果"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(696, 516)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(76, 40)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnXd
        '
        Me.BtnXd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnXd.Enabled = False
        Me.BtnXd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnXd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnXd.Image = CType(resources.GetObject("BtnXd.Image"), System.Drawing.Image)
        Me.BtnXd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnXd.Location = New System.Drawing.Point(564, 516)
        Me.BtnXd.Name = "BtnXd"
        Me.BtnXd.Size = New System.Drawing.Size(108, 40)
        Me.BtnXd.TabIndex = 5
        Me.BtnXd.Text = "确认下单"
        Me.BtnXd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmJiaHua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.BtnXd)
        Me.Controls.Add(Me.PalView)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSuan)
        Me.Controls.Add(Me.PalHandFen)
        Me.Controls.Add(Me.PalHandBen)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJiaHua"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画册计价"
        Me.PalView.ResumeLayout(False)
        Me.grpResult.ResumeLayout(False)
        Me.TabFen.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.PalHandBen.ResumeLayout(False)
        Me.PalHandFen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
