<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPay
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPay))
        Me.btnSel = New System.Windows.Forms.Button
        Me.ComClientName = New System.Windows.Forms.ComboBox
        Me.ComTick = New System.Windows.Forms.ComboBox
        Me.LblTick = New System.Windows.Forms.Label
        Me.LblIdtNum = New System.Windows.Forms.Label
        Me.LblBillDate = New System.Windows.Forms.Label
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker
        Me.ComSalesPerson = New System.Windows.Forms.ComboBox
        Me.ComPayMethod = New System.Windows.Forms.ComboBox
        Me.txtPaySum = New System.Windows.Forms.TextBox
        Me.LblPayMethod = New System.Windows.Forms.Label
        Me.LblpaySum = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Comkm = New System.Windows.Forms.ComboBox
        Me.rdb_2 = New System.Windows.Forms.RadioButton
        Me.rdb_1 = New System.Windows.Forms.RadioButton
        Me.btnList = New System.Windows.Forms.Button
        Me.txtZsum = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkYiJz = New System.Windows.Forms.CheckBox
        Me.txtIdtNum = New System.Windows.Forms.TextBox
        Me.LblRecedeSum = New System.Windows.Forms.Label
        Me.txtRecedeSum = New System.Windows.Forms.TextBox
        Me.TextWritePerson = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTickNo = New System.Windows.Forms.TextBox
        Me.LblClientName = New System.Windows.Forms.Label
        Me.txtSelfNumber = New System.Windows.Forms.TextBox
        Me.LblSelfNum = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnPrnSet = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSel
        '
        Me.btnSel.Enabled = False
        Me.btnSel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSel.Location = New System.Drawing.Point(524, 64)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(28, 20)
        Me.btnSel.TabIndex = 8
        Me.btnSel.Text = "->"
        '
        'ComClientName
        '
        Me.ComClientName.Location = New System.Drawing.Point(392, 40)
        Me.ComClientName.MaxLength = 32
        Me.ComClientName.Name = "ComClientName"
        Me.ComClientName.Size = New System.Drawing.Size(200, 20)
        Me.ComClientName.TabIndex = 7
        '
        'ComTick
        '
        Me.ComTick.Items.AddRange(New Object() {"增值税票", "普通税票", "收据", "其他"})
        Me.ComTick.Location = New System.Drawing.Point(392, 232)
        Me.ComTick.MaxLength = 8
        Me.ComTick.Name = "ComTick"
        Me.ComTick.Size = New System.Drawing.Size(204, 20)
        Me.ComTick.TabIndex = 25
        '
        'LblTick
        '
        Me.LblTick.AutoSize = True
        Me.LblTick.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTick.Location = New System.Drawing.Point(336, 236)
        Me.LblTick.Name = "LblTick"
        Me.LblTick.Size = New System.Drawing.Size(53, 12)
        Me.LblTick.TabIndex = 24
        Me.LblTick.Text = "开票方式"
        '
        'LblIdtNum
        '
        Me.LblIdtNum.AutoSize = True
        Me.LblIdtNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblIdtNum.Location = New System.Drawing.Point(8, 80)
        Me.LblIdtNum.Name = "LblIdtNum"
        Me.LblIdtNum.Size = New System.Drawing.Size(83, 12)
        Me.LblIdtNum.TabIndex = 10
        Me.LblIdtNum.Text = "定单/出库单号"
        '
        'LblBillDate
        '
        Me.LblBillDate.AutoSize = True
        Me.LblBillDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblBillDate.Location = New System.Drawing.Point(38, 276)
        Me.LblBillDate.Name = "LblBillDate"
        Me.LblBillDate.Size = New System.Drawing.Size(53, 12)
        Me.LblBillDate.TabIndex = 26
        Me.LblBillDate.Text = "付款日期"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBillDate.Location = New System.Drawing.Point(98, 272)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(172, 21)
        Me.DTPBillDate.TabIndex = 27
        '
        'ComSalesPerson
        '
        Me.ComSalesPerson.Enabled = False
        Me.ComSalesPerson.Items.AddRange(New Object() {"增值税票", "普通税票", "收据", "其他"})
        Me.ComSalesPerson.Location = New System.Drawing.Point(392, 112)
        Me.ComSalesPerson.MaxLength = 8
        Me.ComSalesPerson.Name = "ComSalesPerson"
        Me.ComSalesPerson.Size = New System.Drawing.Size(204, 20)
        Me.ComSalesPerson.TabIndex = 15
        '
        'ComPayMethod
        '
        Me.ComPayMethod.Items.AddRange(New Object() {"现金", "现金支票", "银行转帐", "银行电汇", "尚欠", "其他"})
        Me.ComPayMethod.Location = New System.Drawing.Point(98, 152)
        Me.ComPayMethod.MaxLength = 16
        Me.ComPayMethod.Name = "ComPayMethod"
        Me.ComPayMethod.Size = New System.Drawing.Size(172, 20)
        Me.ComPayMethod.TabIndex = 17
        '
        'txtPaySum
        '
        Me.txtPaySum.Location = New System.Drawing.Point(392, 152)
        Me.txtPaySum.MaxLength = 16
        Me.txtPaySum.Name = "txtPaySum"
        Me.txtPaySum.Size = New System.Drawing.Size(204, 21)
        Me.txtPaySum.TabIndex = 19
        Me.txtPaySum.Text = "0"
        Me.txtPaySum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPayMethod
        '
        Me.LblPayMethod.AutoSize = True
        Me.LblPayMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPayMethod.Location = New System.Drawing.Point(38, 156)
        Me.LblPayMethod.Name = "LblPayMethod"
        Me.LblPayMethod.Size = New System.Drawing.Size(53, 12)
        Me.LblPayMethod.TabIndex = 16
        Me.LblPayMethod.Text = "付款方式"
        '
        'LblpaySum
        '
        Me.LblpaySum.AutoSize = True
        Me.LblpaySum.ForeColor = System.Drawing.Color.Red
        Me.LblpaySum.Location = New System.Drawing.Point(336, 156)
        Me.LblpaySum.Name = "LblpaySum"
        Me.LblpaySum.Size = New System.Drawing.Size(53, 12)
        Me.LblpaySum.TabIndex = 18
        Me.LblpaySum.Text = "付款金额"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(156, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(68, 32)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(504, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(68, 32)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.Comkm)
        Me.GroupBox1.Controls.Add(Me.rdb_2)
        Me.GroupBox1.Controls.Add(Me.rdb_1)
        Me.GroupBox1.Controls.Add(Me.btnList)
        Me.GroupBox1.Controls.Add(Me.txtZsum)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkYiJz)
        Me.GroupBox1.Controls.Add(Me.txtIdtNum)
        Me.GroupBox1.Controls.Add(Me.LblRecedeSum)
        Me.GroupBox1.Controls.Add(Me.txtRecedeSum)
        Me.GroupBox1.Controls.Add(Me.TextWritePerson)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTickNo)
        Me.GroupBox1.Controls.Add(Me.LblClientName)
        Me.GroupBox1.Controls.Add(Me.txtSelfNumber)
        Me.GroupBox1.Controls.Add(Me.LblSelfNum)
        Me.GroupBox1.Controls.Add(Me.ComClientName)
        Me.GroupBox1.Controls.Add(Me.LblIdtNum)
        Me.GroupBox1.Controls.Add(Me.ComSalesPerson)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LblpaySum)
        Me.GroupBox1.Controls.Add(Me.LblPayMethod)
        Me.GroupBox1.Controls.Add(Me.ComPayMethod)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPaySum)
        Me.GroupBox1.Controls.Add(Me.txtMemo1)
        Me.GroupBox1.Controls.Add(Me.DTPBillDate)
        Me.GroupBox1.Controls.Add(Me.LblBillDate)
        Me.GroupBox1.Controls.Add(Me.LblTick)
        Me.GroupBox1.Controls.Add(Me.ComTick)
        Me.GroupBox1.Controls.Add(Me.btnSel)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 388)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Comkm
        '
        Me.Comkm.Location = New System.Drawing.Point(392, 272)
        Me.Comkm.Name = "Comkm"
        Me.Comkm.Size = New System.Drawing.Size(204, 20)
        Me.Comkm.TabIndex = 29
        '
        'rdb_2
        '
        Me.rdb_2.Enabled = False
        Me.rdb_2.Location = New System.Drawing.Point(500, 12)
        Me.rdb_2.Name = "rdb_2"
        Me.rdb_2.Size = New System.Drawing.Size(104, 19)
        Me.rdb_2.TabIndex = 3
        Me.rdb_2.Text = "按出库单收款"
        '
        'rdb_1
        '
        Me.rdb_1.Checked = True
        Me.rdb_1.Enabled = False
        Me.rdb_1.Location = New System.Drawing.Point(392, 12)
        Me.rdb_1.Name = "rdb_1"
        Me.rdb_1.Size = New System.Drawing.Size(100, 19)
        Me.rdb_1.TabIndex = 2
        Me.rdb_1.TabStop = True
        Me.rdb_1.Text = "按定单收款"
        '
        'btnList
        '
        Me.btnList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnList.Location = New System.Drawing.Point(560, 64)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(28, 20)
        Me.btnList.TabIndex = 9
        Me.btnList.Text = "？"
        '
        'txtZsum
        '
        Me.txtZsum.Location = New System.Drawing.Point(98, 112)
        Me.txtZsum.MaxLength = 64
        Me.txtZsum.Name = "txtZsum"
        Me.txtZsum.ReadOnly = True
        Me.txtZsum.Size = New System.Drawing.Size(172, 21)
        Me.txtZsum.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(50, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "尚欠款"
        '
        'chkYiJz
        '
        Me.chkYiJz.Location = New System.Drawing.Point(392, 76)
        Me.chkYiJz.Name = "chkYiJz"
        Me.chkYiJz.Size = New System.Drawing.Size(96, 20)
        Me.chkYiJz.TabIndex = 12
        Me.chkYiJz.Text = "显示已收款"
        '
        'txtIdtNum
        '
        Me.txtIdtNum.Location = New System.Drawing.Point(98, 76)
        Me.txtIdtNum.MaxLength = 64
        Me.txtIdtNum.Name = "txtIdtNum"
        Me.txtIdtNum.ReadOnly = True
        Me.txtIdtNum.Size = New System.Drawing.Size(172, 21)
        Me.txtIdtNum.TabIndex = 11
        '
        'LblRecedeSum
        '
        Me.LblRecedeSum.AutoSize = True
        Me.LblRecedeSum.Enabled = False
        Me.LblRecedeSum.ForeColor = System.Drawing.Color.Red
        Me.LblRecedeSum.Location = New System.Drawing.Point(336, 196)
        Me.LblRecedeSum.Name = "LblRecedeSum"
        Me.LblRecedeSum.Size = New System.Drawing.Size(53, 12)
        Me.LblRecedeSum.TabIndex = 20
        Me.LblRecedeSum.Text = "扣减金额"
        '
        'txtRecedeSum
        '
        Me.txtRecedeSum.Enabled = False
        Me.txtRecedeSum.Location = New System.Drawing.Point(392, 192)
        Me.txtRecedeSum.MaxLength = 16
        Me.txtRecedeSum.Name = "txtRecedeSum"
        Me.txtRecedeSum.Size = New System.Drawing.Size(204, 21)
        Me.txtRecedeSum.TabIndex = 21
        Me.txtRecedeSum.Text = "0"
        Me.txtRecedeSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextWritePerson
        '
        Me.TextWritePerson.BackColor = System.Drawing.Color.White
        Me.TextWritePerson.Location = New System.Drawing.Point(98, 312)
        Me.TextWritePerson.MaxLength = 8
        Me.TextWritePerson.Name = "TextWritePerson"
        Me.TextWritePerson.ReadOnly = True
        Me.TextWritePerson.Size = New System.Drawing.Size(172, 21)
        Me.TextWritePerson.TabIndex = 31
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(60, 316)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "制单"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(38, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "发票号码"
        '
        'txtTickNo
        '
        Me.txtTickNo.Location = New System.Drawing.Point(98, 232)
        Me.txtTickNo.MaxLength = 16
        Me.txtTickNo.Name = "txtTickNo"
        Me.txtTickNo.Size = New System.Drawing.Size(172, 21)
        Me.txtTickNo.TabIndex = 23
        '
        'LblClientName
        '
        Me.LblClientName.AutoSize = True
        Me.LblClientName.Location = New System.Drawing.Point(336, 44)
        Me.LblClientName.Name = "LblClientName"
        Me.LblClientName.Size = New System.Drawing.Size(53, 12)
        Me.LblClientName.TabIndex = 6
        Me.LblClientName.Text = "收款单位"
        '
        'txtSelfNumber
        '
        Me.txtSelfNumber.Location = New System.Drawing.Point(98, 38)
        Me.txtSelfNumber.MaxLength = 16
        Me.txtSelfNumber.Name = "txtSelfNumber"
        Me.txtSelfNumber.ReadOnly = True
        Me.txtSelfNumber.Size = New System.Drawing.Size(172, 21)
        Me.txtSelfNumber.TabIndex = 5
        '
        'LblSelfNum
        '
        Me.LblSelfNum.AutoSize = True
        Me.LblSelfNum.Location = New System.Drawing.Point(66, 42)
        Me.LblSelfNum.Name = "LblSelfNum"
        Me.LblSelfNum.Size = New System.Drawing.Size(29, 12)
        Me.LblSelfNum.TabIndex = 4
        Me.LblSelfNum.Text = "单号"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(332, 276)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "会计科目"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(356, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "备注"
        '
        'txtMemo1
        '
        Me.txtMemo1.Location = New System.Drawing.Point(392, 308)
        Me.txtMemo1.MaxLength = 64
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(204, 64)
        Me.txtMemo1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnPrnSet)
        Me.Panel1.Controls.Add(Me.btnReset)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 394)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 52)
        Me.Panel1.TabIndex = 1
        '
        'btnPrnSet
        '
        Me.btnPrnSet.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrnSet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrnSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrnSet.Location = New System.Drawing.Point(400, 8)
        Me.btnPrnSet.Name = "btnPrnSet"
        Me.btnPrnSet.Size = New System.Drawing.Size(68, 32)
        Me.btnPrnSet.TabIndex = 4
        Me.btnPrnSet.Text = "打印设置"
        Me.btnPrnSet.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.SystemColors.Control
        Me.btnReset.Enabled = False
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(228, 8)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(68, 32)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "作废"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Enabled = False
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(328, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(68, 32)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "打印"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(68, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 32)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "增加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'frmPay
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(632, 446)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPay"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "采购付款单"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComClientName As System.Windows.Forms.ComboBox
    Friend WithEvents txtPaySum As System.Windows.Forms.TextBox
    Friend WithEvents ComPayMethod As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblPayMethod As System.Windows.Forms.Label
    Friend WithEvents LblBillDate As System.Windows.Forms.Label
    Friend WithEvents ComTick As System.Windows.Forms.ComboBox
    Friend WithEvents LblTick As System.Windows.Forms.Label
    Friend WithEvents LblIdtNum As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSelfNumber As System.Windows.Forms.TextBox
    Friend WithEvents ComSalesPerson As System.Windows.Forms.ComboBox
    Friend WithEvents LblSelfNum As System.Windows.Forms.Label
    Friend WithEvents LblClientName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTickNo As System.Windows.Forms.TextBox
    Friend WithEvents TextWritePerson As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnPrnSet As System.Windows.Forms.Button
    Friend WithEvents txtRecedeSum As System.Windows.Forms.TextBox
    Friend WithEvents LblpaySum As System.Windows.Forms.Label
    Friend WithEvents LblRecedeSum As System.Windows.Forms.Label
    Friend WithEvents txtIdtNum As System.Windows.Forms.TextBox
    Friend WithEvents chkYiJz As System.Windows.Forms.CheckBox
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents txtZsum As System.Windows.Forms.TextBox
    Friend WithEvents rdb_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Comkm As System.Windows.Forms.ComboBox
End Class
