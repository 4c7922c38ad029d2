Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLc10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc12 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc14 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc15 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc16 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLc17 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl6_a11 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox50 As System.Windows.Forms.PictureBox
    Friend WithEvents LnkLbl3_b4 As System.Windows.Forms.LinkLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripT1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuI56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuI55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI57 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI58 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripT2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsM41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI411 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuI412 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI413 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI442 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsM42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI471 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI472 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsM43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI452 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI454 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI456 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuI457 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsM44 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI4581 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuI4583 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripT3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsMenuIM10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuIM9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsMenuI75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripT4 As System.Windows.Forms.ToolStripMenuItem

End Class
