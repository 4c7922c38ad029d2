<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryGdData
    Inherits jalriMex.frmQueryForm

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
        'frmQueryGdData
        '
        Me.ClientSize = New System.Drawing.Size(752, 506)
        Me.Name = "frmQueryGdData"
        Me.Text = "定单分类明细表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
