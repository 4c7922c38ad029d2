<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypeINHt
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器要求该过程。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tblDis As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnChkYes As System.Windows.Forms.Button
    Friend WithEvents txtSelfNumber As System.Windows.Forms.TextBox
    Friend WithEvents PalBox As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PalBottom As System.Windows.Forms.Panel
    Friend WithEvents PalTop As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblNo As System.Windows.Forms.Label
    Friend WithEvents txtGdsDj As System.Windows.Forms.TextBox
    Friend WithEvents txtGdsZj As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComSalesPerson As System.Windows.Forms.ComboBox
    Friend WithEvents ComClientName As System.Windows.Forms.ComboBox
    Friend WithEvents TextGoodsName As System.Windows.Forms.TextBox
    Friend WithEvents TextGoodsAmount As System.Windows.Forms.TextBox
    Friend WithEvents ComGoodsMetering As System.Windows.Forms.ComboBox
    Friend WithEvents TextWritePerson As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextCheckPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tbrClient As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TextGoodsYaoqiu As System.Windows.Forms.TextBox
    Friend WithEvents tbrImport As System.Windows.Forms.ToolBarButton
    Friend WithEvents comGoodsSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents comPack As System.Windows.Forms.ComboBox
    Friend WithEvents comFkyaoqiu As System.Windows.Forms.ComboBox
    Friend WithEvents txtGoodsComDate As System.Windows.Forms.TextBox
    Friend WithEvents comGoodsSysID As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsMemoDd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkIdtNeedHeBan As System.Windows.Forms.CheckBox
    Friend WithEvents chkIdtAllFw As System.Windows.Forms.CheckBox
    Friend WithEvents chkIdtIsJiaJi As System.Windows.Forms.CheckBox
    Friend WithEvents chkIdtIsJIaYin As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsHetongId As System.Windows.Forms.TextBox
    Friend WithEvents tbrFuzhu As System.Windows.Forms.ToolBarButton
    Friend WithEvents chkhandhao As System.Windows.Forms.CheckBox

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  请不要
    '使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypeINHt))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.tbrImport = New System.Windows.Forms.ToolBarButton
        Me.tblDis = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.tbrClient = New System.Windows.Forms.ToolBarButton
        Me.tbrFuzhu = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbrExit = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PalBox = New System.Windows.Forms.Panel
        Me.chkhandhao = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtGoodsMemoDd = New System.Windows.Forms.TextBox
        Me.PalTop = New System.Windows.Forms.Panel
        Me.txtGoodsHetongId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkIdtAllFw = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comGoodsSysID = New System.Windows.Forms.ComboBox
        Me.txtGoodsComDate = New System.Windows.Forms.TextBox
        Me.comFkyaoqiu = New System.Windows.Forms.ComboBox
        Me.comPack = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComTrans = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.comGoodsSize = New System.Windows.Forms.ComboBox
        Me.ComGoodsMetering = New System.Windows.Forms.ComboBox
        Me.TextGoodsYaoqiu = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextGoodsAmount = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextGoodsName = New System.Windows.Forms.TextBox
        Me.ComClientName = New System.Windows.Forms.ComboBox
        Me.ComSalesPerson = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtGdsDj = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGdsZj = New System.Windows.Forms.TextBox
        Me.chkIdtNeedHeBan = New System.Windows.Forms.CheckBox
        Me.chkIdtIsJIaYin = New System.Windows.Forms.CheckBox
        Me.chkIdtIsJiaJi = New System.Windows.Forms.CheckBox
        Me.PalBottom = New System.Windows.Forms.Panel
        Me.TextCheckPerson = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextWritePerson = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSelfNumber = New System.Windows.Forms.TextBox
        Me.LblNo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.btnChkYes = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PalBox.SuspendLayout()
        Me.PalTop.SuspendLayout()
        Me.PalBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrNew, Me.ToolBarButton7, Me.tbrImport, Me.tblDis, Me.ToolBarButton8, Me.tbrSave, Me.ToolBarButton9, Me.tbrClient, Me.tbrFuzhu, Me.ToolBarButton1, Me.tbrExit})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(40, 50)
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(792, 57)
        Me.ToolBar1.TabIndex = 0
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 0
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Tag = "New"
        Me.tbrNew.Text = "新单"
        Me.tbrNew.ToolTipText = "新单登记"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrImport
        '
        Me.tbrImport.ImageIndex = 1
        Me.tbrImport.Name = "tbrImport"
        Me.tbrImport.Tag = "Import"
        Me.tbrImport.Text = "导入旧单"
        Me.tbrImport.ToolTipText = "导入历史产品"
        '
        'tblDis
        '
        Me.tblDis.ImageIndex = 2
        Me.tblDis.Name = "tblDis"
        Me.tblDis.Tag = "Dis"
        Me.tblDis.Text = "放弃"
        Me.tblDis.ToolTipText = "放弃本次编辑"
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
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrClient
        '
        Me.tbrClient.ImageIndex = 6
        Me.tbrClient.Name = "tbrClient"
        Me.tbrClient.Tag = "Client"
        Me.tbrClient.Text = "客户"
        Me.tbrClient.ToolTipText = "添加客户"
        '
        'tbrFuzhu
        '
        Me.tbrFuzhu.ImageIndex = 8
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
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'PalBox
        '
        Me.PalBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PalBox.AutoScroll = True
        Me.PalBox.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.PalBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PalBox.BackgroundImage = CType(resources.GetObject("PalBox.BackgroundImage"), System.Drawing.Image)
        Me.PalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PalBox.Controls.Add(Me.chkhandhao)
        Me.PalBox.Controls.Add(Me.Label2)
        Me.PalBox.Controls.Add(Me.txtGoodsMemoDd)
        Me.PalBox.Controls.Add(Me.PalTop)
        Me.PalBox.Controls.Add(Me.PalBottom)
        Me.PalBox.Controls.Add(Me.Label8)
        Me.PalBox.Controls.Add(Me.txtSelfNumber)
        Me.PalBox.Controls.Add(Me.LblNo)
        Me.PalBox.Controls.Add(Me.Label5)
        Me.PalBox.Controls.Add(Me.txtMemo1)
        Me.PalBox.Controls.Add(Me.btnChkYes)
        Me.PalBox.Location = New System.Drawing.Point(8, 0)
        Me.PalBox.Name = "PalBox"
        Me.PalBox.Size = New System.Drawing.Size(772, 508)
        Me.PalBox.TabIndex = 0
        Me.PalBox.Visible = False
        '
        'chkhandhao
        '
        Me.chkhandhao.Location = New System.Drawing.Point(660, 12)
        Me.chkhandhao.Name = "chkhandhao"
        Me.chkhandhao.Size = New System.Drawing.Size(80, 20)
        Me.chkhandhao.TabIndex = 328
        Me.chkhandhao.Text = "手工单号"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(337, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "销售定单"
        '
        'txtGoodsMemoDd
        '
        Me.txtGoodsMemoDd.BackColor = System.Drawing.Color.White
        Me.txtGoodsMemoDd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGoodsMemoDd.Location = New System.Drawing.Point(52, 228)
        Me.txtGoodsMemoDd.MaxLength = 512
        Me.txtGoodsMemoDd.Multiline = True
        Me.txtGoodsMemoDd.Name = "txtGoodsMemoDd"
        Me.txtGoodsMemoDd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGoodsMemoDd.Size = New System.Drawing.Size(704, 88)
        Me.txtGoodsMemoDd.TabIndex = 6
        '
        'PalTop
        '
        Me.PalTop.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PalTop.Controls.Add(Me.txtGoodsHetongId)
        Me.PalTop.Controls.Add(Me.Label3)
        Me.PalTop.Controls.Add(Me.chkIdtAllFw)
        Me.PalTop.Controls.Add(Me.Label1)
        Me.PalTop.Controls.Add(Me.comGoodsSysID)
        Me.PalTop.Controls.Add(Me.txtGoodsComDate)
        Me.PalTop.Controls.Add(Me.comFkyaoqiu)
        Me.PalTop.Controls.Add(Me.comPack)
        Me.PalTop.Controls.Add(Me.Label14)
        Me.PalTop.Controls.Add(Me.ComTrans)
        Me.PalTop.Controls.Add(Me.Label12)
        Me.PalTop.Controls.Add(Me.Label6)
        Me.PalTop.Controls.Add(Me.comGoodsSize)
        Me.PalTop.Controls.Add(Me.ComGoodsMetering)
        Me.PalTop.Controls.Add(Me.TextGoodsYaoqiu)
        Me.PalTop.Controls.Add(Me.Label26)
        Me.PalTop.Controls.Add(Me.TextGoodsAmount)
        Me.PalTop.Controls.Add(Me.Label23)
        Me.PalTop.Controls.Add(Me.Label24)
        Me.PalTop.Controls.Add(Me.TextGoodsName)
        Me.PalTop.Controls.Add(Me.ComClientName)
        Me.PalTop.Controls.Add(Me.ComSalesPerson)
        Me.PalTop.Controls.Add(Me.Label22)
        Me.PalTop.Controls.Add(Me.Label21)
        Me.PalTop.Controls.Add(Me.Label20)
        Me.PalTop.Controls.Add(Me.Label19)
        Me.PalTop.Controls.Add(Me.txtGdsDj)
        Me.PalTop.Controls.Add(Me.Label10)
        Me.PalTop.Controls.Add(Me.Label7)
        Me.PalTop.Controls.Add(Me.txtGdsZj)
        Me.PalTop.Controls.Add(Me.chkIdtNeedHeBan)
        Me.PalTop.Controls.Add(Me.chkIdtIsJIaYin)
        Me.PalTop.Controls.Add(Me.chkIdtIsJiaJi)
        Me.PalTop.Location = New System.Drawing.Point(8, 44)
        Me.PalTop.Name = "PalTop"
        Me.PalTop.Size = New System.Drawing.Size(752, 172)
        Me.PalTop.TabIndex = 4
        '
        'txtGoodsHetongId
        '
        Me.txtGoodsHetongId.BackColor = System.Drawing.Color.White
        Me.txtGoodsHetongId.Location = New System.Drawing.Point(584, 148)
        Me.txtGoodsHetongId.MaxLength = 32
        Me.txtGoodsHetongId.Name = "txtGoodsHetongId"
        Me.txtGoodsHetongId.Size = New System.Drawing.Size(156, 21)
        Me.txtGoodsHetongId.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(520, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "合同号"
        '
        'chkIdtAllFw
        '
        Me.chkIdtAllFw.ForeColor = System.Drawing.Color.Blue
        Me.chkIdtAllFw.Location = New System.Drawing.Point(396, 148)
        Me.chkIdtAllFw.Name = "chkIdtAllFw"
        Me.chkIdtAllFw.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtAllFw.TabIndex = 30
        Me.chkIdtAllFw.Text = "整单发外"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(520, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "产品类别"
        '
        'comGoodsSysID
        '
        Me.comGoodsSysID.Location = New System.Drawing.Point(584, 34)
        Me.comGoodsSysID.Name = "comGoodsSysID"
        Me.comGoodsSysID.Size = New System.Drawing.Size(156, 20)
        Me.comGoodsSysID.TabIndex = 9
        '
        'txtGoodsComDate
        '
        Me.txtGoodsComDate.BackColor = System.Drawing.Color.White
        Me.txtGoodsComDate.Location = New System.Drawing.Point(584, 120)
        Me.txtGoodsComDate.MaxLength = 32
        Me.txtGoodsComDate.Name = "txtGoodsComDate"
        Me.txtGoodsComDate.Size = New System.Drawing.Size(156, 21)
        Me.txtGoodsComDate.TabIndex = 26
        '
        'comFkyaoqiu
        '
        Me.comFkyaoqiu.Location = New System.Drawing.Point(584, 92)
        Me.comFkyaoqiu.Name = "comFkyaoqiu"
        Me.comFkyaoqiu.Size = New System.Drawing.Size(156, 20)
        Me.comFkyaoqiu.TabIndex = 22
        '
        'comPack
        '
        Me.comPack.Location = New System.Drawing.Point(68, 92)
        Me.comPack.Name = "comPack"
        Me.comPack.Size = New System.Drawing.Size(232, 20)
        Me.comPack.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "装订方式"
        '
        'ComTrans
        '
        Me.ComTrans.Location = New System.Drawing.Point(368, 92)
        Me.ComTrans.Name = "ComTrans"
        Me.ComTrans.Size = New System.Drawing.Size(144, 20)
        Me.ComTrans.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(308, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "运送方式"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(520, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "付款要求"
        '
        'comGoodsSize
        '
        Me.comGoodsSize.Location = New System.Drawing.Point(368, 34)
        Me.comGoodsSize.Name = "comGoodsSize"
        Me.comGoodsSize.Size = New System.Drawing.Size(144, 20)
        Me.comGoodsSize.TabIndex = 7
        '
        'ComGoodsMetering
        '
        Me.ComGoodsMetering.BackColor = System.Drawing.Color.White
        Me.ComGoodsMetering.Location = New System.Drawing.Point(248, 63)
        Me.ComGoodsMetering.MaxLength = 32
        Me.ComGoodsMetering.Name = "ComGoodsMetering"
        Me.ComGoodsMetering.Size = New System.Drawing.Size(52, 20)
        Me.ComGoodsMetering.TabIndex = 12
        '
        'TextGoodsYaoqiu
        '
        Me.TextGoodsYaoqiu.BackColor = System.Drawing.Color.White
        Me.TextGoodsYaoqiu.Location = New System.Drawing.Point(68, 120)
        Me.TextGoodsYaoqiu.MaxLength = 255
        Me.TextGoodsYaoqiu.Name = "TextGoodsYaoqiu"
        Me.TextGoodsYaoqiu.Size = New System.Drawing.Size(444, 21)
        Me.TextGoodsYaoqiu.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(8, 124)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 12)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "摘  要"
        '
        'TextGoodsAmount
        '
        Me.TextGoodsAmount.BackColor = System.Drawing.Color.White
        Me.TextGoodsAmount.Location = New System.Drawing.Point(68, 62)
        Me.TextGoodsAmount.MaxLength = 8
        Me.TextGoodsAmount.Name = "TextGoodsAmount"
        Me.TextGoodsAmount.Size = New System.Drawing.Size(176, 21)
        Me.TextGoodsAmount.TabIndex = 11
        Me.TextGoodsAmount.Text = "0"
        Me.TextGoodsAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(8, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 12)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "数  量"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(308, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 12)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "尺  寸"
        '
        'TextGoodsName
        '
        Me.TextGoodsName.BackColor = System.Drawing.Color.White
        Me.TextGoodsName.Location = New System.Drawing.Point(68, 33)
        Me.TextGoodsName.MaxLength = 32
        Me.TextGoodsName.Name = "TextGoodsName"
        Me.TextGoodsName.Size = New System.Drawing.Size(232, 21)
        Me.TextGoodsName.TabIndex = 5
        '
        'ComClientName
        '
        Me.ComClientName.BackColor = System.Drawing.Color.White
        Me.ComClientName.Location = New System.Drawing.Point(68, 5)
        Me.ComClientName.MaxLength = 32
        Me.ComClientName.Name = "ComClientName"
        Me.ComClientName.Size = New System.Drawing.Size(444, 20)
        Me.ComClientName.TabIndex = 1
        '
        'ComSalesPerson
        '
        Me.ComSalesPerson.BackColor = System.Drawing.Color.White
        Me.ComSalesPerson.Enabled = False
        Me.ComSalesPerson.Location = New System.Drawing.Point(584, 5)
        Me.ComSalesPerson.MaxLength = 8
        Me.ComSalesPerson.Name = "ComSalesPerson"
        Me.ComSalesPerson.Size = New System.Drawing.Size(156, 20)
        Me.ComSalesPerson.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(520, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 12)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "交货期"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(8, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 4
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
        Me.Label19.Location = New System.Drawing.Point(520, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "经手人"
        '
        'txtGdsDj
        '
        Me.txtGdsDj.BackColor = System.Drawing.Color.White
        Me.txtGdsDj.Location = New System.Drawing.Point(368, 62)
        Me.txtGdsDj.Name = "txtGdsDj"
        Me.txtGdsDj.ReadOnly = True
        Me.txtGdsDj.Size = New System.Drawing.Size(144, 21)
        Me.txtGdsDj.TabIndex = 14
        Me.txtGdsDj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(308, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "合同单价"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(520, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "合同金额"
        '
        'txtGdsZj
        '
        Me.txtGdsZj.BackColor = System.Drawing.Color.White
        Me.txtGdsZj.Location = New System.Drawing.Point(584, 62)
        Me.txtGdsZj.Name = "txtGdsZj"
        Me.txtGdsZj.Size = New System.Drawing.Size(156, 21)
        Me.txtGdsZj.TabIndex = 16
        Me.txtGdsZj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkIdtNeedHeBan
        '
        Me.chkIdtNeedHeBan.ForeColor = System.Drawing.Color.Blue
        Me.chkIdtNeedHeBan.Location = New System.Drawing.Point(308, 148)
        Me.chkIdtNeedHeBan.Name = "chkIdtNeedHeBan"
        Me.chkIdtNeedHeBan.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtNeedHeBan.TabIndex = 29
        Me.chkIdtNeedHeBan.Text = "需要合版"
        '
        'chkIdtIsJIaYin
        '
        Me.chkIdtIsJIaYin.ForeColor = System.Drawing.Color.Red
        Me.chkIdtIsJIaYin.Location = New System.Drawing.Point(156, 148)
        Me.chkIdtIsJIaYin.Name = "chkIdtIsJIaYin"
        Me.chkIdtIsJIaYin.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtIsJIaYin.TabIndex = 28
        Me.chkIdtIsJIaYin.Text = "加印"
        '
        'chkIdtIsJiaJi
        '
        Me.chkIdtIsJiaJi.ForeColor = System.Drawing.Color.Red
        Me.chkIdtIsJiaJi.Location = New System.Drawing.Point(68, 148)
        Me.chkIdtIsJiaJi.Name = "chkIdtIsJiaJi"
        Me.chkIdtIsJiaJi.Size = New System.Drawing.Size(80, 20)
        Me.chkIdtIsJiaJi.TabIndex = 27
        Me.chkIdtIsJiaJi.Text = "加急"
        '
        'PalBottom
        '
        Me.PalBottom.Controls.Add(Me.TextCheckPerson)
        Me.PalBottom.Controls.Add(Me.Label30)
        Me.PalBottom.Controls.Add(Me.TextWritePerson)
        Me.PalBottom.Controls.Add(Me.Label28)
        Me.PalBottom.Controls.Add(Me.DTPBillDate)
        Me.PalBottom.Controls.Add(Me.Label29)
        Me.PalBottom.Location = New System.Drawing.Point(24, 460)
        Me.PalBottom.Name = "PalBottom"
        Me.PalBottom.Size = New System.Drawing.Size(724, 36)
        Me.PalBottom.TabIndex = 9
        '
        'TextCheckPerson
        '
        Me.TextCheckPerson.BackColor = System.Drawing.Color.White
        Me.TextCheckPerson.Location = New System.Drawing.Point(289, 8)
        Me.TextCheckPerson.MaxLength = 8
        Me.TextCheckPerson.Name = "TextCheckPerson"
        Me.TextCheckPerson.Size = New System.Drawing.Size(168, 21)
        Me.TextCheckPerson.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(251, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 12)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "审核"
        '
        'TextWritePerson
        '
        Me.TextWritePerson.BackColor = System.Drawing.Color.White
        Me.TextWritePerson.Location = New System.Drawing.Point(57, 8)
        Me.TextWritePerson.MaxLength = 8
        Me.TextWritePerson.Name = "TextWritePerson"
        Me.TextWritePerson.Size = New System.Drawing.Size(168, 21)
        Me.TextWritePerson.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(19, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "制单"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.DTPBillDate.Location = New System.Drawing.Point(545, 8)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(168, 21)
        Me.DTPBillDate.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(485, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "制单日期"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(16, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 64)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "定单备注"
        '
        'txtSelfNumber
        '
        Me.txtSelfNumber.BackColor = System.Drawing.Color.White
        Me.txtSelfNumber.Location = New System.Drawing.Point(544, 10)
        Me.txtSelfNumber.Name = "txtSelfNumber"
        Me.txtSelfNumber.Size = New System.Drawing.Size(108, 21)
        Me.txtSelfNumber.TabIndex = 2
        '
        'LblNo
        '
        Me.LblNo.AutoSize = True
        Me.LblNo.Location = New System.Drawing.Point(516, 16)
        Me.LblNo.Name = "LblNo"
        Me.LblNo.Size = New System.Drawing.Size(23, 12)
        Me.LblNo.TabIndex = 1
        Me.LblNo.Text = "No."
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(16, 360)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 64)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "工单备注"
        '
        'txtMemo1
        '
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMemo1.Location = New System.Drawing.Point(52, 328)
        Me.txtMemo1.MaxLength = 512
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(704, 124)
        Me.txtMemo1.TabIndex = 8
        '
        'btnChkYes
        '
        Me.btnChkYes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChkYes.Location = New System.Drawing.Point(8, 8)
        Me.btnChkYes.Name = "btnChkYes"
        Me.btnChkYes.Size = New System.Drawing.Size(100, 28)
        Me.btnChkYes.TabIndex = 3
        Me.btnChkYes.Text = "审核"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PalBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 509)
        Me.Panel1.TabIndex = 1
        '
        'frmTypeINHt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTypeINHt"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PalBox.ResumeLayout(False)
        Me.PalBox.PerformLayout()
        Me.PalTop.ResumeLayout(False)
        Me.PalTop.PerformLayout()
        Me.PalBottom.ResumeLayout(False)
        Me.PalBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
