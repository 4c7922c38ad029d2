<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProduceBase
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbrList = New System.Windows.Forms.ToolBarButton()
        Me.tbrAdd = New System.Windows.Forms.ToolBarButton()
        Me.tbrDel = New System.Windows.Forms.ToolBarButton()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbrCaption = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintView = New System.Windows.Forms.MenuItem()
        Me.mnuPrintSet = New System.Windows.Forms.MenuItem()
        Me.tbrExcel = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.tbrExit = New System.Windows.Forms.ToolBarButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPto = New System.Windows.Forms.DateTimePicker()
        Me.chkSts_1 = New System.Windows.Forms.CheckBox()
        Me.chkSts_2 = New System.Windows.Forms.CheckBox()
        Me.CbxDataGridView1 = New jalriMex.CbxDataGridView()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrList, Me.tbrAdd, Me.tbrDel, Me.tbrSave, Me.ToolBarButton1, Me.tbrCaption, Me.tbrPrint, Me.tbrExcel, Me.ToolBarButton2, Me.tbrExit})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(792, 42)
        Me.ToolBar1.TabIndex = 0
        '
        'tbrList
        '
        Me.tbrList.Name = "tbrList"
        Me.tbrList.Tag = "List"
        Me.tbrList.Text = "显示/刷新"
        Me.tbrList.ToolTipText = "按条件列出数据"
        '
        'tbrAdd
        '
        Me.tbrAdd.Name = "tbrAdd"
        Me.tbrAdd.Tag = "Add"
        Me.tbrAdd.Text = "增加一行"
        Me.tbrAdd.ToolTipText = "增加一行"
        '
        'tbrDel
        '
        Me.tbrDel.Name = "tbrDel"
        Me.tbrDel.Tag = "Del"
        Me.tbrDel.Text = "删除一行"
        Me.tbrDel.ToolTipText = "删除当前行"
        '
        'tbrSave
        '
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Tag = "Save"
        Me.tbrSave.Text = "保存"
        Me.tbrSave.ToolTipText = "保存修改"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrCaption
        '
        Me.tbrCaption.Name = "tbrCaption"
        Me.tbrCaption.Tag = "Caption"
        Me.tbrCaption.Text = "表格布局"
        Me.tbrCaption.ToolTipText = "表格布局"
        '
        'tbrPrint
        '
        Me.tbrPrint.DropDownMenu = Me.ContextMenu1
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbrPrint.Tag = "Print"
        Me.tbrPrint.Text = "打印"
        Me.tbrPrint.ToolTipText = "打印表格数据"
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
        'tbrExcel
        '
        Me.tbrExcel.Name = "tbrExcel"
        Me.tbrExcel.Tag = "Excel"
        Me.tbrExcel.Text = "输出Excel"
        Me.tbrExcel.ToolTipText = "输出Excel"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrExit
        '
        Me.tbrExit.Name = "tbrExit"
        Me.tbrExit.Tag = "Exit"
        Me.tbrExit.Text = "退出"
        Me.tbrExit.ToolTipText = "退出"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DTPfrom)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DTPto)
        Me.GroupBox1.Controls.Add(Me.chkSts_1)
        Me.GroupBox1.Controls.Add(Me.chkSts_2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(792, 51)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "查询条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "起始日期："
        '
        'DTPfrom
        '
        Me.DTPfrom.Location = New System.Drawing.Point(88, 20)
        Me.DTPfrom.Name = "DTPfrom"
        Me.DTPfrom.Size = New System.Drawing.Size(108, 21)
        Me.DTPfrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(216, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "截至日期："
        '
        'DTPto
        '
        Me.DTPto.Location = New System.Drawing.Point(288, 20)
        Me.DTPto.Name = "DTPto"
        Me.DTPto.Size = New System.Drawing.Size(108, 21)
        Me.DTPto.TabIndex = 3
        '
        'chkSts_1
        '
        Me.chkSts_1.Checked = True
        Me.chkSts_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSts_1.Location = New System.Drawing.Point(420, 22)
        Me.chkSts_1.Name = "chkSts_1"
        Me.chkSts_1.Size = New System.Drawing.Size(76, 20)
        Me.chkSts_1.TabIndex = 4
        '
        'chkSts_2
        '
        Me.chkSts_2.Location = New System.Drawing.Point(500, 22)
        Me.chkSts_2.Name = "chkSts_2"
        Me.chkSts_2.Size = New System.Drawing.Size(76, 20)
        Me.chkSts_2.TabIndex = 5
        '
        'CbxDataGridView1
        '
        Me.CbxDataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbxDataGridView1.Location = New System.Drawing.Point(0, 93)
        Me.CbxDataGridView1.Name = "CbxDataGridView1"
        Me.CbxDataGridView1.Size = New System.Drawing.Size(792, 451)
        Me.CbxDataGridView1.TabIndex = 2
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 544)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(792, 22)
        Me.StatusBar1.TabIndex = 3
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 775
        '
        'frmProduceBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.CbxDataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.MinimumSize = New System.Drawing.Size(680, 480)
        Me.Name = "frmProduceBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "生产管理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbrList As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrAdd As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDel As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCaption As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintSet As System.Windows.Forms.MenuItem
    Friend WithEvents tbrExcel As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPto As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkSts_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSts_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxDataGridView1 As jalriMex.CbxDataGridView
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
End Class
