<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPyCost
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
    Friend WithEvents txtPaySum As System.Windows.Forms.TextBox
    Friend WithEvents ComPayMethod As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblPayMethod As System.Windows.Forms.Label
    Friend WithEvents LblBillDate As System.Windows.Forms.Label
    Friend WithEvents ComTick As System.Windows.Forms.ComboBox
    Friend WithEvents LblTick As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSelfNumber As System.Windows.Forms.TextBox
    Friend WithEvents LblSelfNum As System.Windows.Forms.Label
    Friend WithEvents LblClientName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblBCF As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTickNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJsr As System.Windows.Forms.TextBox
    Friend WithEvents ComClientName As System.Windows.Forms.ComboBox
    Friend WithEvents ComSalesPerson As System.Windows.Forms.ComboBox
    Friend WithEvents Comkm As System.Windows.Forms.ComboBox
    Friend WithEvents TextWritePerson As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    'Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPyCost))
        Me.ComTick = New System.Windows.Forms.ComboBox
        Me.LblTick = New System.Windows.Forms.Label
        Me.LblBillDate = New System.Windows.Forms.Label
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker
        Me.ComPayMethod = New System.Windows.Forms.ComboBox
        Me.txtPaySum = New System.Windows.Forms.TextBox
        Me.LblPayMethod = New System.Windows.Forms.Label
        Me.LblBCF = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextWritePerson = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Comkm = New System.Windows.Forms.ComboBox
        Me.ComClientName = New System.Windows.Forms.ComboBox
        Me.ComSalesPerson = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtJsr = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTickNo = New System.Windows.Forms.TextBox
        Me.LblClientName = New System.Windows.Forms.Label
        Me.txtSelfNumber = New System.Windows.Forms.TextBox
        Me.LblSelfNum = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComTick
        '
        Me.ComTick.Items.AddRange(New Object() {"增值税票", "普通税票", "收据", "其他"})
        Me.ComTick.Location = New System.Drawing.Point(98, 164)
        Me.ComTick.MaxLength = 8
        Me.ComTick.Name = "ComTick"
        Me.ComTick.Size = New System.Drawing.Size(172, 20)
        Me.ComTick.TabIndex = 13
        '
        'LblTick
        '
        Me.LblTick.AutoSize = True
        Me.LblTick.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTick.Location = New System.Drawing.Point(41, 168)
        Me.LblTick.Name = "LblTick"
        Me.LblTick.Size = New System.Drawing.Size(53, 12)
        Me.LblTick.TabIndex = 12
        Me.LblTick.Text = "开票方式"
        '
        'LblBillDate
        '
        Me.LblBillDate.AutoSize = True
        Me.LblBillDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblBillDate.Location = New System.Drawing.Point(356, 42)
        Me.LblBillDate.Name = "LblBillDate"
        Me.LblBillDate.Size = New System.Drawing.Size(53, 12)
        Me.LblBillDate.TabIndex = 2
        Me.LblBillDate.Text = "发生日期"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.Location = New System.Drawing.Point(418, 38)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(172, 21)
        Me.DTPBillDate.TabIndex = 3
        '
        'ComPayMethod
        '
        Me.ComPayMethod.Location = New System.Drawing.Point(98, 124)
        Me.ComPayMethod.MaxLength = 16
        Me.ComPayMethod.Name = "ComPayMethod"
        Me.ComPayMethod.Size = New System.Drawing.Size(172, 20)
        Me.ComPayMethod.TabIndex = 9
        '
        'txtPaySum
        '
        Me.txtPaySum.Location = New System.Drawing.Point(418, 124)
        Me.txtPaySum.MaxLength = 16
        Me.txtPaySum.Name = "txtPaySum"
        Me.txtPaySum.Size = New System.Drawing.Size(172, 21)
        Me.txtPaySum.TabIndex = 11
        Me.txtPaySum.Text = "0"
        Me.txtPaySum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPayMethod
        '
        Me.LblPayMethod.AutoSize = True
        Me.LblPayMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPayMethod.Location = New System.Drawing.Point(41, 128)
        Me.LblPayMethod.Name = "LblPayMethod"
        Me.LblPayMethod.Size = New System.Drawing.Size(53, 12)
        Me.LblPayMethod.TabIndex = 8
        Me.LblPayMethod.Text = "付款方式"
        '
        'LblBCF
        '
        Me.LblBCF.AutoSize = True
        Me.LblBCF.ForeColor = System.Drawing.Color.Red
        Me.LblBCF.Location = New System.Drawing.Point(356, 128)
        Me.LblBCF.Name = "LblBCF"
        Me.LblBCF.Size = New System.Drawing.Size(53, 12)
        Me.LblBCF.TabIndex = 10
        Me.LblBCF.Text = "发生金额"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(224, 8)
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
        Me.btnExit.Location = New System.Drawing.Point(460, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(68, 32)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.TextWritePerson)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Comkm)
        Me.GroupBox1.Controls.Add(Me.ComClientName)
        Me.GroupBox1.Controls.Add(Me.ComSalesPerson)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtJsr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTickNo)
        Me.GroupBox1.Controls.Add(Me.LblClientName)
        Me.GroupBox1.Controls.Add(Me.txtSelfNumber)
        Me.GroupBox1.Controls.Add(Me.LblSelfNum)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LblBCF)
        Me.GroupBox1.Controls.Add(Me.LblPayMethod)
        Me.GroupBox1.Controls.Add(Me.ComPayMethod)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPaySum)
        Me.GroupBox1.Controls.Add(Me.txtMemo1)
        Me.GroupBox1.Controls.Add(Me.DTPBillDate)
        Me.GroupBox1.Controls.Add(Me.LblBillDate)
        Me.GroupBox1.Controls.Add(Me.LblTick)
        Me.GroupBox1.Controls.Add(Me.ComTick)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 388)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TextWritePerson
        '
        Me.TextWritePerson.BackColor = System.Drawing.Color.White
        Me.TextWritePerson.Location = New System.Drawing.Point(96, 336)
        Me.TextWritePerson.MaxLength = 8
        Me.TextWritePerson.Name = "TextWritePerson"
        Me.TextWritePerson.ReadOnly = True
        Me.TextWritePerson.Size = New System.Drawing.Size(172, 21)
        Me.TextWritePerson.TabIndex = 23
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(56, 340)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "制单"
        '
        'Comkm
        '
        Me.Comkm.Location = New System.Drawing.Point(418, 204)
        Me.Comkm.Name = "Comkm"
        Me.Comkm.Size = New System.Drawing.Size(172, 20)
        Me.Comkm.TabIndex = 19
        '
        'ComClientName
        '
        Me.ComClientName.BackColor = System.Drawing.Color.White
        Me.ComClientName.Location = New System.Drawing.Point(418, 80)
        Me.ComClientName.MaxLength = 32
        Me.ComClientName.Name = "ComClientName"
        Me.ComClientName.Size = New System.Drawing.Size(172, 20)
        Me.ComClientName.TabIndex = 7
        '
        'ComSalesPerson
        '
        Me.ComSalesPerson.BackColor = System.Drawing.Color.White
        Me.ComSalesPerson.Location = New System.Drawing.Point(98, 80)
        Me.ComSalesPerson.MaxLength = 8
        Me.ComSalesPerson.Name = "ComSalesPerson"
        Me.ComSalesPerson.Size = New System.Drawing.Size(172, 20)
        Me.ComSalesPerson.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(53, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "经手人"
        '
        'txtJsr
        '
        Me.txtJsr.Location = New System.Drawing.Point(98, 208)
        Me.txtJsr.MaxLength = 16
        Me.txtJsr.Name = "txtJsr"
        Me.txtJsr.Size = New System.Drawing.Size(172, 21)
        Me.txtJsr.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(53, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "业务员"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(356, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "发票号码"
        '
        'txtTickNo
        '
        Me.txtTickNo.Location = New System.Drawing.Point(418, 164)
        Me.txtTickNo.MaxLength = 16
        Me.txtTickNo.Name = "txtTickNo"
        Me.txtTickNo.Size = New System.Drawing.Size(172, 21)
        Me.txtTickNo.TabIndex = 15
        '
        'LblClientName
        '
        Me.LblClientName.AutoSize = True
        Me.LblClientName.Location = New System.Drawing.Point(356, 84)
        Me.LblClientName.Name = "LblClientName"
        Me.LblClientName.Size = New System.Drawing.Size(53, 12)
        Me.LblClientName.TabIndex = 6
        Me.LblClientName.Text = "客户名称"
        '
        'txtSelfNumber
        '
        Me.txtSelfNumber.Location = New System.Drawing.Point(98, 38)
        Me.txtSelfNumber.MaxLength = 16
        Me.txtSelfNumber.Name = "txtSelfNumber"
        Me.txtSelfNumber.ReadOnly = True
        Me.txtSelfNumber.Size = New System.Drawing.Size(172, 21)
        Me.txtSelfNumber.TabIndex = 1
        '
        'LblSelfNum
        '
        Me.LblSelfNum.AutoSize = True
        Me.LblSelfNum.Location = New System.Drawing.Point(66, 42)
        Me.LblSelfNum.Name = "LblSelfNum"
        Me.LblSelfNum.Size = New System.Drawing.Size(29, 12)
        Me.LblSelfNum.TabIndex = 0
        Me.LblSelfNum.Text = "单号"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(356, 212)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "科目名称"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(60, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "备注"
        '
        'txtMemo1
        '
        Me.txtMemo1.Location = New System.Drawing.Point(96, 252)
        Me.txtMemo1.MaxLength = 64
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(496, 72)
        Me.txtMemo1.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnReset)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 394)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 52)
        Me.Panel1.TabIndex = 1
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.SystemColors.Control
        Me.btnReset.Enabled = False
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(296, 8)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(68, 32)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "作废"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(80, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 32)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "增加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'frmPyCost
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
        Me.Name = "frmPyCost"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "费用单"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
