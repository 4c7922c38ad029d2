Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents MsMenuI71 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents MsMenuI74 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents MsMenuI62 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents MsMenuI64 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MsMenuI63 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
#End Region 
End Class
