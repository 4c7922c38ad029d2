<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIdtPrn
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdbBj As System.Windows.Forms.RadioButton
    Friend WithEvents RdbHt As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents comRefCdt As System.Windows.Forms.ComboBox
    Friend WithEvents txtCondition As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtShuliang As System.Windows.Forms.TextBox
    Friend WithEvents txtDanjia As System.Windows.Forms.TextBox
    Friend WithEvents txtZongjia As System.Windows.Forms.TextBox
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtYaoqiu As System.Windows.Forms.TextBox
    Friend WithEvents ComBzihao As System.Windows.Forms.ComboBox
    Friend WithEvents ComZzihao As System.Windows.Forms.ComboBox
    Friend WithEvents txtBiaoti As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Lblsm As System.Windows.Forms.Label
    Friend WithEvents LblFrom As System.Windows.Forms.Label
    Friend WithEvents chkDyTo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Chktushi As System.Windows.Forms.CheckBox
    Friend WithEvents comGdlian As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIdtPrn))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RdbHt = New System.Windows.Forms.RadioButton
        Me.RdbBj = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtBiaoti = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ComZzihao = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComBzihao = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkDyTo = New System.Windows.Forms.CheckBox
        Me.DTPTo = New System.Windows.Forms.DateTimePicker
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblFrom = New System.Windows.Forms.Label
        Me.txtZongjia = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDanjia = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtShuliang = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtYaoqiu = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Chktushi = New System.Windows.Forms.CheckBox
        Me.comGdlian = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.comRefCdt = New System.Windows.Forms.ComboBox
        Me.txtCondition = New System.Windows.Forms.TextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Lblsm = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdbHt)
        Me.GroupBox1.Controls.Add(Me.RdbBj)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "打印类型"
        '
        'RdbHt
        '
        Me.RdbHt.Location = New System.Drawing.Point(108, 20)
        Me.RdbHt.Name = "RdbHt"
        Me.RdbHt.Size = New System.Drawing.Size(116, 24)
        Me.RdbHt.TabIndex = 2
        Me.RdbHt.Text = "业务合同"
        '
        'RdbBj
        '
        Me.RdbBj.Location = New System.Drawing.Point(12, 20)
        Me.RdbBj.Name = "RdbBj"
        Me.RdbBj.Size = New System.Drawing.Size(116, 24)
        Me.RdbBj.TabIndex = 0
        Me.RdbBj.Text = "对外报价单"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtBiaoti)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.txtYaoqiu)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 192)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "产品/打印 信息"
        '
        'txtBiaoti
        '
        Me.txtBiaoti.Location = New System.Drawing.Point(228, 108)
        Me.txtBiaoti.Name = "txtBiaoti"
        Me.txtBiaoti.Size = New System.Drawing.Size(376, 21)
        Me.txtBiaoti.TabIndex = 297
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(204, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 28)
        Me.Label9.TabIndex = 296
        Me.Label9.Text = "标题"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComZzihao)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.ComBzihao)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(228, 140)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(244, 40)
        Me.GroupBox4.TabIndex = 293
        Me.GroupBox4.TabStop = False
        '
        'ComZzihao
        '
        Me.ComZzihao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComZzihao.Items.AddRange(New Object() {"8", "9", "10", "12", "14"})
        Me.ComZzihao.Location = New System.Drawing.Point(180, 12)
        Me.ComZzihao.Name = "ComZzihao"
        Me.ComZzihao.Size = New System.Drawing.Size(54, 20)
        Me.ComZzihao.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(124, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "正文字号"
        '
        'ComBzihao
        '
        Me.ComBzihao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComBzihao.Items.AddRange(New Object() {"12", "14", "16", "18", "20", "22", "24", "28"})
        Me.ComBzihao.Location = New System.Drawing.Point(64, 12)
        Me.ComBzihao.Name = "ComBzihao"
        Me.ComBzihao.Size = New System.Drawing.Size(54, 20)
        Me.ComBzihao.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "标题字号"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(204, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 60)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "加工要求"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkDyTo)
        Me.Panel1.Controls.Add(Me.DTPTo)
        Me.Panel1.Controls.Add(Me.DTPFrom)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LblFrom)
        Me.Panel1.Controls.Add(Me.txtZongjia)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtDanjia)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtShuliang)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(8, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(184, 160)
        Me.Panel1.TabIndex = 1
        '
        'chkDyTo
        '
        Me.chkDyTo.Location = New System.Drawing.Point(68, 136)
        Me.chkDyTo.Name = "chkDyTo"
        Me.chkDyTo.Size = New System.Drawing.Size(108, 20)
        Me.chkDyTo.TabIndex = 12
        Me.chkDyTo.Text = "不打印此日期"
        '
        'DTPTo
        '
        Me.DTPTo.Location = New System.Drawing.Point(68, 108)
        Me.DTPTo.Name = "DTPTo"
        Me.DTPTo.Size = New System.Drawing.Size(108, 21)
        Me.DTPTo.TabIndex = 11
        '
        'DTPFrom
        '
        Me.DTPFrom.Location = New System.Drawing.Point(68, 84)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(108, 21)
        Me.DTPFrom.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "交货日期"
        '
        'LblFrom
        '
        Me.LblFrom.AutoSize = True
        Me.LblFrom.Location = New System.Drawing.Point(8, 88)
        Me.LblFrom.Name = "LblFrom"
        Me.LblFrom.Size = New System.Drawing.Size(53, 12)
        Me.LblFrom.TabIndex = 7
        Me.LblFrom.Text = "报价日期"
        '
        'txtZongjia
        '
        Me.txtZongjia.Location = New System.Drawing.Point(68, 56)
        Me.txtZongjia.Name = "txtZongjia"
        Me.txtZongjia.Size = New System.Drawing.Size(108, 21)
        Me.txtZongjia.TabIndex = 6
        Me.txtZongjia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "总价"
        '
        'txtDanjia
        '
        Me.txtDanjia.Location = New System.Drawing.Point(68, 32)
        Me.txtDanjia.Name = "txtDanjia"
        Me.txtDanjia.Size = New System.Drawing.Size(108, 21)
        Me.txtDanjia.TabIndex = 4
        Me.txtDanjia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "单价"
        '
        'txtShuliang
        '
        Me.txtShuliang.Location = New System.Drawing.Point(68, 6)
        Me.txtShuliang.Name = "txtShuliang"
        Me.txtShuliang.Size = New System.Drawing.Size(108, 21)
        Me.txtShuliang.TabIndex = 2
        Me.txtShuliang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "数量"
        '
        'txtYaoqiu
        '
        Me.txtYaoqiu.AcceptsReturn = True
        Me.txtYaoqiu.BackColor = System.Drawing.SystemColors.Window
        Me.txtYaoqiu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYaoqiu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYaoqiu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYaoqiu.Location = New System.Drawing.Point(228, 24)
        Me.txtYaoqiu.MaxLength = 1024
        Me.txtYaoqiu.Multiline = True
        Me.txtYaoqiu.Name = "txtYaoqiu"
        Me.txtYaoqiu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYaoqiu.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtYaoqiu.Size = New System.Drawing.Size(376, 76)
        Me.txtYaoqiu.TabIndex = 291
        Me.txtYaoqiu.WordWrap = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Chktushi)
        Me.GroupBox5.Controls.Add(Me.comGdlian)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(480, 132)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(124, 56)
        Me.GroupBox5.TabIndex = 300
        Me.GroupBox5.TabStop = False
        '
        'Chktushi
        '
        Me.Chktushi.Location = New System.Drawing.Point(8, 12)
        Me.Chktushi.Name = "Chktushi"
        Me.Chktushi.Size = New System.Drawing.Size(112, 20)
        Me.Chktushi.TabIndex = 300
        Me.Chktushi.Text = "工单打印拼版图"
        '
        'comGdlian
        '
        Me.comGdlian.Items.AddRange(New Object() {"拼版联", "印刷联"})
        Me.comGdlian.Location = New System.Drawing.Point(8, 32)
        Me.comGdlian.Name = "comGdlian"
        Me.comGdlian.Size = New System.Drawing.Size(104, 20)
        Me.comGdlian.TabIndex = 301
        Me.comGdlian.Text = "拼版联"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.comRefCdt)
        Me.GroupBox3.Controls.Add(Me.txtCondition)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(616, 140)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "报价条件/合同条款"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Location = New System.Drawing.Point(12, 110)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 12)
        Me.Label14.TabIndex = 292
        Me.Label14.Text = "供参考条件/条款"
        '
        'comRefCdt
        '
        Me.comRefCdt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comRefCdt.Location = New System.Drawing.Point(120, 108)
        Me.comRefCdt.Name = "comRefCdt"
        Me.comRefCdt.Size = New System.Drawing.Size(484, 20)
        Me.comRefCdt.TabIndex = 291
        '
        'txtCondition
        '
        Me.txtCondition.AcceptsReturn = True
        Me.txtCondition.BackColor = System.Drawing.SystemColors.Window
        Me.txtCondition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCondition.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCondition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCondition.Location = New System.Drawing.Point(14, 24)
        Me.txtCondition.MaxLength = 1024
        Me.txtCondition.Multiline = True
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCondition.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCondition.Size = New System.Drawing.Size(588, 76)
        Me.txtCondition.TabIndex = 290
        Me.txtCondition.WordWrap = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(364, 408)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(108, 28)
        Me.btnPrint.TabIndex = 10
        Me.btnPrint.Text = "预览/打印"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(500, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(108, 28)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "取消"
        '
        'Lblsm
        '
        Me.Lblsm.AutoSize = True
        Me.Lblsm.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lblsm.Location = New System.Drawing.Point(12, 412)
        Me.Lblsm.Name = "Lblsm"
        Me.Lblsm.Size = New System.Drawing.Size(41, 12)
        Me.Lblsm.TabIndex = 12
        Me.Lblsm.Text = "说明："
        '
        'frmIdtPrn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(632, 446)
        Me.Controls.Add(Me.Lblsm)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdtPrn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "打印"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
