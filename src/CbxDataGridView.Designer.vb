<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CbxDataGridView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Usecbx = New System.Windows.Forms.ComboBox()
        Me.UserDGView = New System.Windows.Forms.DataGridView()
        CType(Me.UserDGView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Usecbx
        '
        Me.Usecbx.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Usecbx.FormattingEnabled = True
        Me.Usecbx.Location = New System.Drawing.Point(0, 0)
        Me.Usecbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Usecbx.Name = "Usecbx"
        Me.Usecbx.Size = New System.Drawing.Size(80, 22)
        Me.Usecbx.TabIndex = 0
        Me.Usecbx.Visible = False
        '
        'UserDGView
        '
        Me.UserDGView.AllowUserToAddRows = False
        Me.UserDGView.AllowUserToDeleteRows = False
        Me.UserDGView.AllowUserToResizeRows = False
        Me.UserDGView.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.UserDGView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UserDGView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.UserDGView.ColumnHeadersHeight = 32
        Me.UserDGView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UserDGView.DefaultCellStyle = DataGridViewCellStyle5
        Me.UserDGView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserDGView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.UserDGView.Location = New System.Drawing.Point(0, 0)
        Me.UserDGView.Margin = New System.Windows.Forms.Padding(0)
        Me.UserDGView.Name = "UserDGView"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UserDGView.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.UserDGView.RowTemplate.Height = 23
        Me.UserDGView.Size = New System.Drawing.Size(300, 150)
        Me.UserDGView.TabIndex = 2
        '
        'CbxDataGridView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UserDGView)
        Me.Controls.Add(Me.Usecbx)
        Me.Name = "CbxDataGridView"
        Me.Size = New System.Drawing.Size(300, 150)
        CType(Me.UserDGView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Usecbx As System.Windows.Forms.ComboBox
    Friend WithEvents UserDGView As System.Windows.Forms.DataGridView

End Class
