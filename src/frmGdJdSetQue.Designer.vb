<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGdJdSetQue
    Inherits jalriMex.frmProduceBase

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
        Me.SuspendLayout()
        '
        'frmGdJdSetQue
        '
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Name = "frmGdJdSetQue"
        Me.Text = "定单进度标记/查询"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
