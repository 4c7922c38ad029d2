<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindToChk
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

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrChk As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrLook As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrModify As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrList As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCaption As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrExcel As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintSet As System.Windows.Forms.MenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPto As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkWaitChk As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("所有定单")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按业务员")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按客户类型")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按制单人")
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.tbrChk = New System.Windows.Forms.ToolBarButton()
        Me.tbrLook = New System.Windows.Forms.ToolBarButton()
        Me.tbrModify = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbrList = New System.Windows.Forms.ToolBarButton()
        Me.tbrCaption = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintView = New System.Windows.Forms.MenuItem()
        Me.mnuPrintSet = New System.Windows.Forms.MenuItem()
        Me.tbrExcel = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.tbrExit = New System.Windows.Forms.ToolBarButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPto = New System.Windows.Forms.DateTimePicker()
        Me.chkWaitChk = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrNew, Me.tbrChk, Me.tbrLook, Me.tbrModify, Me.ToolBarButton1, Me.tbrList, Me.tbrCaption, Me.tbrPrint, Me.tbrExcel, Me.ToolBarButton2, Me.tbrExit})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(752, 42)
        Me.ToolBar1.TabIndex = 0
        '
        'tbrNew
        '
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Tag = "New"
        Me.tbrNew.Text = "新单"
        Me.tbrNew.ToolTipText = "录入新的销售定单"
        '
        'tbrChk
        '
        Me.tbrChk.Name = "tbrChk"
        Me.tbrChk.Tag = "Chk"
        Me.tbrChk.Text = "审核"
        Me.tbrChk.ToolTipText = "审核选中的定单"
        '
        'tbrLook
        '
        Me.tbrLook.Name = "tbrLook"
        Me.tbrLook.Tag = "Look"
        Me.tbrLook.Text = "查看"
        Me.tbrLook.ToolTipText = "查看选中的单据"
        '
        'tbrModify
        '
        Me.tbrModify.Name = "tbrModify"
        Me.tbrModify.Tag = "Modify"
        Me.tbrModify.Text = "修改"
        Me.tbrModify.ToolTipText = "修改选中的单据"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrList
        '
        Me.tbrList.Name = "tbrList"
        Me.tbrList.Tag = "List"
        Me.tbrList.Text = "显示/刷新"
        Me.tbrList.ToolTipText = "显示/刷新列表"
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
        Me.tbrPrint.ToolTipText = "打印列表"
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
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 42)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(752, 440)
        Me.SplitContainer1.SplitterDistance = 170
        Me.SplitContainer1.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = ""
        TreeNode1.Text = "所有定单"
        TreeNode2.Name = ""
        TreeNode2.Text = "按业务员"
        TreeNode3.Name = ""
        TreeNode3.Text = "按客户类型"
        TreeNode4.Name = ""
        TreeNode4.Text = "按制单人"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Me.TreeView1.Size = New System.Drawing.Size(170, 440)
        Me.TreeView1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkWaitChk)
        Me.GroupBox1.Controls.Add(Me.DTPto)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DTPfrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(578, 51)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "附加条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "下单日期："
        '
        'DTPfrom
        '
        Me.DTPfrom.Location = New System.Drawing.Point(80, 20)
        Me.DTPfrom.Name = "DTPfrom"
        Me.DTPfrom.Size = New System.Drawing.Size(108, 21)
        Me.DTPfrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "至"
        '
        'DTPto
        '
        Me.DTPto.Location = New System.Drawing.Point(216, 20)
        Me.DTPto.Name = "DTPto"
        Me.DTPto.Size = New System.Drawing.Size(108, 21)
        Me.DTPto.TabIndex = 3
        '
        'chkWaitChk
        '
        Me.chkWaitChk.Location = New System.Drawing.Point(344, 20)
        Me.chkWaitChk.Name = "chkWaitChk"
        Me.chkWaitChk.Size = New System.Drawing.Size(140, 22)
        Me.chkWaitChk.TabIndex = 4
        Me.chkWaitChk.Text = "只列未审核的定单"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 51)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(578, 389)
        Me.DataGridView1.TabIndex = 1
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 482)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(752, 24)
        Me.StatusBar1.TabIndex = 2
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        '
        'frmFindToChk
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 506)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.MinimumSize = New System.Drawing.Size(680, 480)
        Me.Name = "frmFindToChk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "定单管理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
