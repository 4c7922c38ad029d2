Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.PictTool6 = New System.Windows.Forms.PictureBox
        Me.PictTool5 = New System.Windows.Forms.PictureBox
        Me.PictTool2 = New System.Windows.Forms.PictureBox
        Me.PictTool4 = New System.Windows.Forms.PictureBox
        Me.PictTool3 = New System.Windows.Forms.PictureBox
        Me.PictTool1 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictTool9 = New System.Windows.Forms.PictureBox
        Me.PictTool8 = New System.Windows.Forms.PictureBox
        Me.PalRight = New System.Windows.Forms.Panel
        Me.PaLb8 = New System.Windows.Forms.Panel
        Me.LnkLbl8_mdf3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.LnkLbl8_c3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.LnkLbl8_3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.LnkLbl8_b1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl8_c2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me.LnkLbl8_mdf1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.LnkLbl8_mdf2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox33 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LnkLbl8_2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl8_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl8_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox39 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PaLb5 = New System.Windows.Forms.Panel
        Me.LnkLbl5_PanDian = New System.Windows.Forms.LinkLabel
        Me.LnkLbl5_b4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox60 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_b3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_b2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox35 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_b1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox42 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_mdf4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox41 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_c4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox40 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl5_mdf3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_mdf2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_c3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox90 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_c2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox87 = New System.Windows.Forms.PictureBox
        Me.LnkLbl5_3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl5_2 = New System.Windows.Forms.LinkLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PaLb3 = New System.Windows.Forms.Panel
        Me.LnkLbl3_b4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_mdf3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox68 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_mdf2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_c3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox67 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl3_2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl3_b2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_mdf1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LnkLbl3_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl3_b3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.LnkLbl3_c2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl3_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PaLb2 = New System.Windows.Forms.Panel
        Me.LnkLbl2_b3_1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox57 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_mdf4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_c5 = New System.Windows.Forms.LinkLabel
        Me.PictureBox58 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_5 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_b1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox45 = New System.Windows.Forms.PictureBox
        Me.PictureBox55 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_c4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_mdf3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_b7 = New System.Windows.Forms.LinkLabel
        Me.PictureBox43 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_b6 = New System.Windows.Forms.LinkLabel
        Me.PictureBox38 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_b5 = New System.Windows.Forms.LinkLabel
        Me.PictureBox37 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_b4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_mdf1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.LnkLbl2_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_b3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.LnkLbl2_c2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl2_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PaLb1 = New System.Windows.Forms.Panel
        Me.LnkLbl1_8 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_11 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_10 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_6 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox63 = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.LnkLbl1_7 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_9 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl1_2 = New System.Windows.Forms.LinkLabel
        Me.PaLb6 = New System.Windows.Forms.Panel
        Me.LnkLbl6_a11 = New System.Windows.Forms.LinkLabel
        Me.PictureBox50 = New System.Windows.Forms.PictureBox
        Me.PictureBox56 = New System.Windows.Forms.PictureBox
        Me.LnkLbl6_c5 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_5 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_a10 = New System.Windows.Forms.LinkLabel
        Me.PictureBox51 = New System.Windows.Forms.PictureBox
        Me.LnkLbl6_a8 = New System.Windows.Forms.LinkLabel
        Me.PictureBox49 = New System.Windows.Forms.PictureBox
        Me.PictureBox48 = New System.Windows.Forms.PictureBox
        Me.PictureBox47 = New System.Windows.Forms.PictureBox
        Me.LnkLbl6_a7 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_a6 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_a5 = New System.Windows.Forms.LinkLabel
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.LnkLbl6_c4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.LnkLbl6_a3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox46 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LnkLbl6_3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_c3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_c2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl6_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox70 = New System.Windows.Forms.PictureBox
        Me.PictureBox71 = New System.Windows.Forms.PictureBox
        Me.PictureBox72 = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.LnkLbl6_a2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.PaLb4 = New System.Windows.Forms.Panel
        Me.LnkLbl4_6 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_byQue = New System.Windows.Forms.LinkLabel
        Me.PictureBox54 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_byAndjc = New System.Windows.Forms.LinkLabel
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_byplan = New System.Windows.Forms.LinkLabel
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_m4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_c2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_4 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_b6 = New System.Windows.Forms.LinkLabel
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_queJd2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox52 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_queJd = New System.Windows.Forms.LinkLabel
        Me.PictureBox27 = New System.Windows.Forms.PictureBox
        Me.LnkLbl4_3 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_chk = New System.Windows.Forms.LinkLabel
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.LnkLbl4_5 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_2 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_1 = New System.Windows.Forms.LinkLabel
        Me.LnkLbl4_c1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox34 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PlLiucheng = New System.Windows.Forms.Panel
        Me.LinkLc16 = New System.Windows.Forms.LinkLabel
        Me.LinkLc14 = New System.Windows.Forms.LinkLabel
        Me.LinkLc12 = New System.Windows.Forms.LinkLabel
        Me.LinkLc11 = New System.Windows.Forms.LinkLabel
        Me.LinkLc10 = New System.Windows.Forms.LinkLabel
        Me.LinkLc9 = New System.Windows.Forms.LinkLabel
        Me.LinkLc8 = New System.Windows.Forms.LinkLabel
        Me.LinkLc7 = New System.Windows.Forms.LinkLabel
        Me.LinkLc6 = New System.Windows.Forms.LinkLabel
        Me.LinkLc5 = New System.Windows.Forms.LinkLabel
        Me.LinkLc4 = New System.Windows.Forms.LinkLabel
        Me.LinkLc1 = New System.Windows.Forms.LinkLabel
        Me.LinkLc2 = New System.Windows.Forms.LinkLabel
        Me.LinkLc3 = New System.Windows.Forms.LinkLabel
        Me.LinkLc13 = New System.Windows.Forms.LinkLabel
        Me.LinkLc15 = New System.Windows.Forms.LinkLabel
        Me.LinkLc17 = New System.Windows.Forms.LinkLabel
        Me.picboxLc = New System.Windows.Forms.PictureBox
        Me.PicMain = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripT1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI51 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI52 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI56 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI54 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI55 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI57 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI58 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripT2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI43 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsM41 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI411 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI48 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI412 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI413 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI442 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MsM42 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI471 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI472 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MsM43 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI452 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI454 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI456 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI457 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsM44 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI4581 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI4583 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripT3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuIM10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuIM9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI75 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripT4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI71 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI74 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI62 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.MsMenuI64 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsMenuI63 = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictTool8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PalRight.SuspendLayout()
        Me.PaLb8.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb5.SuspendLayout()
        CType(Me.PictureBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox87, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb3.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb1.SuspendLayout()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb6.SuspendLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaLb4.SuspendLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlLiucheng.SuspendLayout()
        CType(Me.picboxLc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 669)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel2, Me.StatusBarPanel1, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(1016, 24)
        Me.StatusBar1.TabIndex = 2
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Icon = CType(resources.GetObject("StatusBarPanel2.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 350
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 200
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 200
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        Me.StatusBarPanel4.Width = 200
        '
        'PictTool6
        '
        Me.PictTool6.Image = CType(resources.GetObject("PictTool6.Image"), System.Drawing.Image)
        Me.PictTool6.Location = New System.Drawing.Point(36, 428)
        Me.PictTool6.Name = "PictTool6"
        Me.PictTool6.Size = New System.Drawing.Size(129, 38)
        Me.PictTool6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool6.TabIndex = 5
        Me.PictTool6.TabStop = False
        '
        'PictTool5
        '
        Me.PictTool5.Image = CType(resources.GetObject("PictTool5.Image"), System.Drawing.Image)
        Me.PictTool5.Location = New System.Drawing.Point(36, 376)
        Me.PictTool5.Name = "PictTool5"
        Me.PictTool5.Size = New System.Drawing.Size(129, 38)
        Me.PictTool5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool5.TabIndex = 5
        Me.PictTool5.TabStop = False
        '
        'PictTool2
        '
        Me.PictTool2.Image = CType(resources.GetObject("PictTool2.Image"), System.Drawing.Image)
        Me.PictTool2.Location = New System.Drawing.Point(36, 164)
        Me.PictTool2.Name = "PictTool2"
        Me.PictTool2.Size = New System.Drawing.Size(129, 38)
        Me.PictTool2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool2.TabIndex = 5
        Me.PictTool2.TabStop = False
        '
        'PictTool4
        '
        Me.PictTool4.Image = CType(resources.GetObject("PictTool4.Image"), System.Drawing.Image)
        Me.PictTool4.Location = New System.Drawing.Point(36, 216)
        Me.PictTool4.Name = "PictTool4"
        Me.PictTool4.Size = New System.Drawing.Size(129, 38)
        Me.PictTool4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool4.TabIndex = 5
        Me.PictTool4.TabStop = False
        '
        'PictTool3
        '
        Me.PictTool3.Image = CType(resources.GetObject("PictTool3.Image"), System.Drawing.Image)
        Me.PictTool3.Location = New System.Drawing.Point(36, 272)
        Me.PictTool3.Name = "PictTool3"
        Me.PictTool3.Size = New System.Drawing.Size(129, 38)
        Me.PictTool3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool3.TabIndex = 5
        Me.PictTool3.TabStop = False
        '
        'PictTool1
        '
        Me.PictTool1.Image = CType(resources.GetObject("PictTool1.Image"), System.Drawing.Image)
        Me.PictTool1.Location = New System.Drawing.Point(36, 112)
        Me.PictTool1.Name = "PictTool1"
        Me.PictTool1.Size = New System.Drawing.Size(129, 38)
        Me.PictTool1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool1.TabIndex = 6
        Me.PictTool1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(792, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictTool9
        '
        Me.PictTool9.Image = CType(resources.GetObject("PictTool9.Image"), System.Drawing.Image)
        Me.PictTool9.Location = New System.Drawing.Point(36, 484)
        Me.PictTool9.Name = "PictTool9"
        Me.PictTool9.Size = New System.Drawing.Size(129, 38)
        Me.PictTool9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool9.TabIndex = 9
        Me.PictTool9.TabStop = False
        '
        'PictTool8
        '
        Me.PictTool8.Image = CType(resources.GetObject("PictTool8.Image"), System.Drawing.Image)
        Me.PictTool8.Location = New System.Drawing.Point(36, 324)
        Me.PictTool8.Name = "PictTool8"
        Me.PictTool8.Size = New System.Drawing.Size(129, 38)
        Me.PictTool8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictTool8.TabIndex = 8
        Me.PictTool8.TabStop = False
        '
        'PalRight
        '
        Me.PalRight.BackColor = System.Drawing.Color.White
        Me.PalRight.Controls.Add(Me.PaLb8)
        Me.PalRight.Controls.Add(Me.PaLb5)
        Me.PalRight.Controls.Add(Me.PaLb3)
        Me.PalRight.Controls.Add(Me.PaLb2)
        Me.PalRight.Controls.Add(Me.PaLb1)
        Me.PalRight.Controls.Add(Me.PaLb6)
        Me.PalRight.Controls.Add(Me.PaLb4)
        Me.PalRight.Controls.Add(Me.PlLiucheng)
        Me.PalRight.Controls.Add(Me.PictTool6)
        Me.PalRight.Controls.Add(Me.PictTool5)
        Me.PalRight.Controls.Add(Me.PictTool2)
        Me.PalRight.Controls.Add(Me.PictTool4)
        Me.PalRight.Controls.Add(Me.PictTool3)
        Me.PalRight.Controls.Add(Me.PictTool1)
        Me.PalRight.Controls.Add(Me.PictTool9)
        Me.PalRight.Controls.Add(Me.PictTool8)
        Me.PalRight.Controls.Add(Me.PicMain)
        Me.PalRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PalRight.Location = New System.Drawing.Point(0, 24)
        Me.PalRight.Name = "PalRight"
        Me.PalRight.Size = New System.Drawing.Size(1016, 645)
        Me.PalRight.TabIndex = 10
        '
        'PaLb8
        '
        Me.PaLb8.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb8.Controls.Add(Me.LnkLbl8_mdf3)
        Me.PaLb8.Controls.Add(Me.PictureBox17)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_c3)
        Me.PaLb8.Controls.Add(Me.PictureBox11)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_3)
        Me.PaLb8.Controls.Add(Me.PictureBox10)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_b1)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_c2)
        Me.PaLb8.Controls.Add(Me.PictureBox31)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_mdf1)
        Me.PaLb8.Controls.Add(Me.PictureBox32)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_mdf2)
        Me.PaLb8.Controls.Add(Me.PictureBox33)
        Me.PaLb8.Controls.Add(Me.Label1)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_2)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_1)
        Me.PaLb8.Controls.Add(Me.LnkLbl8_c1)
        Me.PaLb8.Controls.Add(Me.PictureBox39)
        Me.PaLb8.Controls.Add(Me.Label2)
        Me.PaLb8.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb8.Name = "PaLb8"
        Me.PaLb8.Size = New System.Drawing.Size(764, 420)
        Me.PaLb8.TabIndex = 9
        '
        'LnkLbl8_mdf3
        '
        Me.LnkLbl8_mdf3.AutoSize = True
        Me.LnkLbl8_mdf3.Location = New System.Drawing.Point(100, 376)
        Me.LnkLbl8_mdf3.Name = "LnkLbl8_mdf3"
        Me.LnkLbl8_mdf3.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl8_mdf3.TabIndex = 118
        Me.LnkLbl8_mdf3.TabStop = True
        Me.LnkLbl8_mdf3.Text = "修改输出通知单"
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(72, 372)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 117
        Me.PictureBox17.TabStop = False
        '
        'LnkLbl8_c3
        '
        Me.LnkLbl8_c3.AutoSize = True
        Me.LnkLbl8_c3.Location = New System.Drawing.Point(435, 56)
        Me.LnkLbl8_c3.Name = "LnkLbl8_c3"
        Me.LnkLbl8_c3.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl8_c3.TabIndex = 116
        Me.LnkLbl8_c3.TabStop = True
        Me.LnkLbl8_c3.Text = "输出通知单统计查询"
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(404, 56)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 115
        Me.PictureBox11.TabStop = False
        '
        'LnkLbl8_3
        '
        Me.LnkLbl8_3.BackColor = System.Drawing.Color.White
        Me.LnkLbl8_3.Image = CType(resources.GetObject("LnkLbl8_3.Image"), System.Drawing.Image)
        Me.LnkLbl8_3.LinkColor = System.Drawing.Color.White
        Me.LnkLbl8_3.Location = New System.Drawing.Point(72, 56)
        Me.LnkLbl8_3.Name = "LnkLbl8_3"
        Me.LnkLbl8_3.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl8_3.TabIndex = 114
        Me.LnkLbl8_3.TabStop = True
        Me.LnkLbl8_3.Text = "输出通知单"
        Me.LnkLbl8_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(403, 304)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 113
        Me.PictureBox10.TabStop = False
        '
        'LnkLbl8_b1
        '
        Me.LnkLbl8_b1.AutoSize = True
        Me.LnkLbl8_b1.Location = New System.Drawing.Point(436, 308)
        Me.LnkLbl8_b1.Name = "LnkLbl8_b1"
        Me.LnkLbl8_b1.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl8_b1.TabIndex = 112
        Me.LnkLbl8_b1.TabStop = True
        Me.LnkLbl8_b1.Text = "外加工汇总表"
        '
        'LnkLbl8_c2
        '
        Me.LnkLbl8_c2.AutoSize = True
        Me.LnkLbl8_c2.Location = New System.Drawing.Point(435, 128)
        Me.LnkLbl8_c2.Name = "LnkLbl8_c2"
        Me.LnkLbl8_c2.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl8_c2.TabIndex = 100
        Me.LnkLbl8_c2.TabStop = True
        Me.LnkLbl8_c2.Text = "印后发外通知单统计查询"
        '
        'PictureBox31
        '
        Me.PictureBox31.Image = CType(resources.GetObject("PictureBox31.Image"), System.Drawing.Image)
        Me.PictureBox31.Location = New System.Drawing.Point(404, 128)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox31.TabIndex = 99
        Me.PictureBox31.TabStop = False
        '
        'LnkLbl8_mdf1
        '
        Me.LnkLbl8_mdf1.AutoSize = True
        Me.LnkLbl8_mdf1.Location = New System.Drawing.Point(240, 376)
        Me.LnkLbl8_mdf1.Name = "LnkLbl8_mdf1"
        Me.LnkLbl8_mdf1.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl8_mdf1.TabIndex = 94
        Me.LnkLbl8_mdf1.TabStop = True
        Me.LnkLbl8_mdf1.Text = "修改印刷发外通知单"
        '
        'PictureBox32
        '
        Me.PictureBox32.Image = CType(resources.GetObject("PictureBox32.Image"), System.Drawing.Image)
        Me.PictureBox32.Location = New System.Drawing.Point(212, 372)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox32.TabIndex = 93
        Me.PictureBox32.TabStop = False
        '
        'LnkLbl8_mdf2
        '
        Me.LnkLbl8_mdf2.AutoSize = True
        Me.LnkLbl8_mdf2.Location = New System.Drawing.Point(400, 376)
        Me.LnkLbl8_mdf2.Name = "LnkLbl8_mdf2"
        Me.LnkLbl8_mdf2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl8_mdf2.TabIndex = 78
        Me.LnkLbl8_mdf2.TabStop = True
        Me.LnkLbl8_mdf2.Text = "修改印后发外通知单"
        '
        'PictureBox33
        '
        Me.PictureBox33.Image = CType(resources.GetObject("PictureBox33.Image"), System.Drawing.Image)
        Me.PictureBox33.Location = New System.Drawing.Point(376, 372)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox33.TabIndex = 77
        Me.PictureBox33.TabStop = False
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(8, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(640, 1)
        Me.Label1.TabIndex = 74
        '
        'LnkLbl8_2
        '
        Me.LnkLbl8_2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl8_2.Image = CType(resources.GetObject("LnkLbl8_2.Image"), System.Drawing.Image)
        Me.LnkLbl8_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl8_2.Location = New System.Drawing.Point(72, 236)
        Me.LnkLbl8_2.Name = "LnkLbl8_2"
        Me.LnkLbl8_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl8_2.TabIndex = 71
        Me.LnkLbl8_2.TabStop = True
        Me.LnkLbl8_2.Text = "印后发外通知单"
        Me.LnkLbl8_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl8_1
        '
        Me.LnkLbl8_1.BackColor = System.Drawing.Color.White
        Me.LnkLbl8_1.Image = CType(resources.GetObject("LnkLbl8_1.Image"), System.Drawing.Image)
        Me.LnkLbl8_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl8_1.Location = New System.Drawing.Point(72, 144)
        Me.LnkLbl8_1.Name = "LnkLbl8_1"
        Me.LnkLbl8_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl8_1.TabIndex = 69
        Me.LnkLbl8_1.TabStop = True
        Me.LnkLbl8_1.Text = "印刷发外通知单"
        Me.LnkLbl8_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl8_c1
        '
        Me.LnkLbl8_c1.AutoSize = True
        Me.LnkLbl8_c1.Location = New System.Drawing.Point(435, 92)
        Me.LnkLbl8_c1.Name = "LnkLbl8_c1"
        Me.LnkLbl8_c1.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl8_c1.TabIndex = 57
        Me.LnkLbl8_c1.TabStop = True
        Me.LnkLbl8_c1.Text = "印刷发外通知单统计查询"
        '
        'PictureBox39
        '
        Me.PictureBox39.Image = CType(resources.GetObject("PictureBox39.Image"), System.Drawing.Image)
        Me.PictureBox39.Location = New System.Drawing.Point(404, 92)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox39.TabIndex = 54
        Me.PictureBox39.TabStop = False
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(379, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 312)
        Me.Label2.TabIndex = 53
        '
        'PaLb5
        '
        Me.PaLb5.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb5.Controls.Add(Me.LnkLbl5_PanDian)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_b4)
        Me.PaLb5.Controls.Add(Me.PictureBox60)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_b3)
        Me.PaLb5.Controls.Add(Me.PictureBox4)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_b2)
        Me.PaLb5.Controls.Add(Me.PictureBox35)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_b1)
        Me.PaLb5.Controls.Add(Me.PictureBox42)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_mdf4)
        Me.PaLb5.Controls.Add(Me.PictureBox41)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_c4)
        Me.PaLb5.Controls.Add(Me.PictureBox40)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_4)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_mdf3)
        Me.PaLb5.Controls.Add(Me.PictureBox30)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_mdf2)
        Me.PaLb5.Controls.Add(Me.PictureBox29)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_c3)
        Me.PaLb5.Controls.Add(Me.PictureBox90)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_c2)
        Me.PaLb5.Controls.Add(Me.PictureBox87)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_3)
        Me.PaLb5.Controls.Add(Me.LnkLbl5_2)
        Me.PaLb5.Controls.Add(Me.Label14)
        Me.PaLb5.Controls.Add(Me.Label15)
        Me.PaLb5.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb5.Name = "PaLb5"
        Me.PaLb5.Size = New System.Drawing.Size(755, 420)
        Me.PaLb5.TabIndex = 4
        '
        'LnkLbl5_PanDian
        '
        Me.LnkLbl5_PanDian.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl5_PanDian.Image = CType(resources.GetObject("LnkLbl5_PanDian.Image"), System.Drawing.Image)
        Me.LnkLbl5_PanDian.LinkColor = System.Drawing.Color.White
        Me.LnkLbl5_PanDian.Location = New System.Drawing.Point(240, 60)
        Me.LnkLbl5_PanDian.Name = "LnkLbl5_PanDian"
        Me.LnkLbl5_PanDian.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl5_PanDian.TabIndex = 133
        Me.LnkLbl5_PanDian.TabStop = True
        Me.LnkLbl5_PanDian.Text = "库存材料盘点"
        Me.LnkLbl5_PanDian.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl5_b4
        '
        Me.LnkLbl5_b4.AutoSize = True
        Me.LnkLbl5_b4.Location = New System.Drawing.Point(452, 304)
        Me.LnkLbl5_b4.Name = "LnkLbl5_b4"
        Me.LnkLbl5_b4.Size = New System.Drawing.Size(65, 12)
        Me.LnkLbl5_b4.TabIndex = 132
        Me.LnkLbl5_b4.TabStop = True
        Me.LnkLbl5_b4.Text = "成品库存表"
        '
        'PictureBox60
        '
        Me.PictureBox60.Image = CType(resources.GetObject("PictureBox60.Image"), System.Drawing.Image)
        Me.PictureBox60.Location = New System.Drawing.Point(420, 300)
        Me.PictureBox60.Name = "PictureBox60"
        Me.PictureBox60.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox60.TabIndex = 131
        Me.PictureBox60.TabStop = False
        '
        'LnkLbl5_b3
        '
        Me.LnkLbl5_b3.AutoSize = True
        Me.LnkLbl5_b3.Location = New System.Drawing.Point(452, 240)
        Me.LnkLbl5_b3.Name = "LnkLbl5_b3"
        Me.LnkLbl5_b3.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl5_b3.TabIndex = 130
        Me.LnkLbl5_b3.TabStop = True
        Me.LnkLbl5_b3.Text = "材料库存查询"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(420, 236)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 129
        Me.PictureBox4.TabStop = False
        '
        'LnkLbl5_b2
        '
        Me.LnkLbl5_b2.AutoSize = True
        Me.LnkLbl5_b2.Location = New System.Drawing.Point(452, 208)
        Me.LnkLbl5_b2.Name = "LnkLbl5_b2"
        Me.LnkLbl5_b2.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl5_b2.TabIndex = 128
        Me.LnkLbl5_b2.TabStop = True
        Me.LnkLbl5_b2.Text = "自带料库存查询"
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = CType(resources.GetObject("PictureBox35.Image"), System.Drawing.Image)
        Me.PictureBox35.Location = New System.Drawing.Point(420, 204)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox35.TabIndex = 127
        Me.PictureBox35.TabStop = False
        '
        'LnkLbl5_b1
        '
        Me.LnkLbl5_b1.AutoSize = True
        Me.LnkLbl5_b1.Location = New System.Drawing.Point(452, 272)
        Me.LnkLbl5_b1.Name = "LnkLbl5_b1"
        Me.LnkLbl5_b1.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl5_b1.TabIndex = 126
        Me.LnkLbl5_b1.TabStop = True
        Me.LnkLbl5_b1.Text = "材料库存汇总表"
        '
        'PictureBox42
        '
        Me.PictureBox42.Image = CType(resources.GetObject("PictureBox42.Image"), System.Drawing.Image)
        Me.PictureBox42.Location = New System.Drawing.Point(420, 268)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox42.TabIndex = 125
        Me.PictureBox42.TabStop = False
        '
        'LnkLbl5_mdf4
        '
        Me.LnkLbl5_mdf4.AutoSize = True
        Me.LnkLbl5_mdf4.Location = New System.Drawing.Point(348, 368)
        Me.LnkLbl5_mdf4.Name = "LnkLbl5_mdf4"
        Me.LnkLbl5_mdf4.Size = New System.Drawing.Size(101, 12)
        Me.LnkLbl5_mdf4.TabIndex = 124
        Me.LnkLbl5_mdf4.TabStop = True
        Me.LnkLbl5_mdf4.Text = "修改自带料入库单"
        '
        'PictureBox41
        '
        Me.PictureBox41.Image = CType(resources.GetObject("PictureBox41.Image"), System.Drawing.Image)
        Me.PictureBox41.Location = New System.Drawing.Point(324, 364)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox41.TabIndex = 123
        Me.PictureBox41.TabStop = False
        '
        'LnkLbl5_c4
        '
        Me.LnkLbl5_c4.AutoSize = True
        Me.LnkLbl5_c4.Location = New System.Drawing.Point(452, 140)
        Me.LnkLbl5_c4.Name = "LnkLbl5_c4"
        Me.LnkLbl5_c4.Size = New System.Drawing.Size(125, 12)
        Me.LnkLbl5_c4.TabIndex = 122
        Me.LnkLbl5_c4.TabStop = True
        Me.LnkLbl5_c4.Text = "自带料入库单统计查询"
        '
        'PictureBox40
        '
        Me.PictureBox40.Image = CType(resources.GetObject("PictureBox40.Image"), System.Drawing.Image)
        Me.PictureBox40.Location = New System.Drawing.Point(420, 136)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox40.TabIndex = 121
        Me.PictureBox40.TabStop = False
        '
        'LnkLbl5_4
        '
        Me.LnkLbl5_4.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl5_4.Image = CType(resources.GetObject("LnkLbl5_4.Image"), System.Drawing.Image)
        Me.LnkLbl5_4.LinkColor = System.Drawing.Color.White
        Me.LnkLbl5_4.Location = New System.Drawing.Point(68, 260)
        Me.LnkLbl5_4.Name = "LnkLbl5_4"
        Me.LnkLbl5_4.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl5_4.TabIndex = 120
        Me.LnkLbl5_4.TabStop = True
        Me.LnkLbl5_4.Text = "自带料入库单"
        Me.LnkLbl5_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl5_mdf3
        '
        Me.LnkLbl5_mdf3.AutoSize = True
        Me.LnkLbl5_mdf3.Location = New System.Drawing.Point(220, 368)
        Me.LnkLbl5_mdf3.Name = "LnkLbl5_mdf3"
        Me.LnkLbl5_mdf3.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl5_mdf3.TabIndex = 118
        Me.LnkLbl5_mdf3.TabStop = True
        Me.LnkLbl5_mdf3.Text = "修改材料报损单"
        '
        'PictureBox30
        '
        Me.PictureBox30.Image = CType(resources.GetObject("PictureBox30.Image"), System.Drawing.Image)
        Me.PictureBox30.Location = New System.Drawing.Point(196, 364)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox30.TabIndex = 117
        Me.PictureBox30.TabStop = False
        '
        'LnkLbl5_mdf2
        '
        Me.LnkLbl5_mdf2.AutoSize = True
        Me.LnkLbl5_mdf2.Location = New System.Drawing.Point(92, 368)
        Me.LnkLbl5_mdf2.Name = "LnkLbl5_mdf2"
        Me.LnkLbl5_mdf2.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl5_mdf2.TabIndex = 116
        Me.LnkLbl5_mdf2.TabStop = True
        Me.LnkLbl5_mdf2.Text = "修改领料出库单"
        '
        'PictureBox29
        '
        Me.PictureBox29.Image = CType(resources.GetObject("PictureBox29.Image"), System.Drawing.Image)
        Me.PictureBox29.Location = New System.Drawing.Point(68, 364)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox29.TabIndex = 115
        Me.PictureBox29.TabStop = False
        '
        'LnkLbl5_c3
        '
        Me.LnkLbl5_c3.AutoSize = True
        Me.LnkLbl5_c3.Location = New System.Drawing.Point(452, 104)
        Me.LnkLbl5_c3.Name = "LnkLbl5_c3"
        Me.LnkLbl5_c3.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl5_c3.TabIndex = 110
        Me.LnkLbl5_c3.TabStop = True
        Me.LnkLbl5_c3.Text = "材料报损单统计查询"
        '
        'PictureBox90
        '
        Me.PictureBox90.Image = CType(resources.GetObject("PictureBox90.Image"), System.Drawing.Image)
        Me.PictureBox90.Location = New System.Drawing.Point(420, 100)
        Me.PictureBox90.Name = "PictureBox90"
        Me.PictureBox90.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox90.TabIndex = 109
        Me.PictureBox90.TabStop = False
        '
        'LnkLbl5_c2
        '
        Me.LnkLbl5_c2.AutoSize = True
        Me.LnkLbl5_c2.Location = New System.Drawing.Point(452, 68)
        Me.LnkLbl5_c2.Name = "LnkLbl5_c2"
        Me.LnkLbl5_c2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl5_c2.TabIndex = 105
        Me.LnkLbl5_c2.TabStop = True
        Me.LnkLbl5_c2.Text = "领料出库单统计查询"
        '
        'PictureBox87
        '
        Me.PictureBox87.Image = CType(resources.GetObject("PictureBox87.Image"), System.Drawing.Image)
        Me.PictureBox87.Location = New System.Drawing.Point(420, 64)
        Me.PictureBox87.Name = "PictureBox87"
        Me.PictureBox87.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox87.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox87.TabIndex = 102
        Me.PictureBox87.TabStop = False
        '
        'LnkLbl5_3
        '
        Me.LnkLbl5_3.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl5_3.Image = CType(resources.GetObject("LnkLbl5_3.Image"), System.Drawing.Image)
        Me.LnkLbl5_3.LinkColor = System.Drawing.Color.White
        Me.LnkLbl5_3.Location = New System.Drawing.Point(68, 160)
        Me.LnkLbl5_3.Name = "LnkLbl5_3"
        Me.LnkLbl5_3.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl5_3.TabIndex = 96
        Me.LnkLbl5_3.TabStop = True
        Me.LnkLbl5_3.Text = "材料报损单"
        Me.LnkLbl5_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl5_2
        '
        Me.LnkLbl5_2.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl5_2.Image = CType(resources.GetObject("LnkLbl5_2.Image"), System.Drawing.Image)
        Me.LnkLbl5_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl5_2.Location = New System.Drawing.Point(68, 60)
        Me.LnkLbl5_2.Name = "LnkLbl5_2"
        Me.LnkLbl5_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl5_2.TabIndex = 94
        Me.LnkLbl5_2.TabStop = True
        Me.LnkLbl5_2.Text = "领料出库单"
        Me.LnkLbl5_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(37, 348)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(640, 1)
        Me.Label14.TabIndex = 74
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(396, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 300)
        Me.Label15.TabIndex = 53
        '
        'PaLb3
        '
        Me.PaLb3.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb3.Controls.Add(Me.LnkLbl3_b4)
        Me.PaLb3.Controls.Add(Me.PictureBox12)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_mdf3)
        Me.PaLb3.Controls.Add(Me.PictureBox68)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_mdf2)
        Me.PaLb3.Controls.Add(Me.PictureBox21)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_c3)
        Me.PaLb3.Controls.Add(Me.PictureBox67)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_3)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_2)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_b2)
        Me.PaLb3.Controls.Add(Me.PictureBox15)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_mdf1)
        Me.PaLb3.Controls.Add(Me.PictureBox14)
        Me.PaLb3.Controls.Add(Me.Label10)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_1)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_b3)
        Me.PaLb3.Controls.Add(Me.PictureBox20)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_c2)
        Me.PaLb3.Controls.Add(Me.LnkLbl3_c1)
        Me.PaLb3.Controls.Add(Me.PictureBox24)
        Me.PaLb3.Controls.Add(Me.PictureBox25)
        Me.PaLb3.Controls.Add(Me.Label11)
        Me.PaLb3.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb3.Name = "PaLb3"
        Me.PaLb3.Size = New System.Drawing.Size(755, 420)
        Me.PaLb3.TabIndex = 2
        '
        'LnkLbl3_b4
        '
        Me.LnkLbl3_b4.AutoSize = True
        Me.LnkLbl3_b4.Location = New System.Drawing.Point(460, 320)
        Me.LnkLbl3_b4.Name = "LnkLbl3_b4"
        Me.LnkLbl3_b4.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl3_b4.TabIndex = 92
        Me.LnkLbl3_b4.TabStop = True
        Me.LnkLbl3_b4.Text = "应付款明细表"
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(428, 316)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 91
        Me.PictureBox12.TabStop = False
        '
        'LnkLbl3_mdf3
        '
        Me.LnkLbl3_mdf3.AutoSize = True
        Me.LnkLbl3_mdf3.Location = New System.Drawing.Point(416, 372)
        Me.LnkLbl3_mdf3.Name = "LnkLbl3_mdf3"
        Me.LnkLbl3_mdf3.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl3_mdf3.TabIndex = 90
        Me.LnkLbl3_mdf3.TabStop = True
        Me.LnkLbl3_mdf3.Text = "修改采购退货单"
        '
        'PictureBox68
        '
        Me.PictureBox68.Image = CType(resources.GetObject("PictureBox68.Image"), System.Drawing.Image)
        Me.PictureBox68.Location = New System.Drawing.Point(384, 368)
        Me.PictureBox68.Name = "PictureBox68"
        Me.PictureBox68.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox68.TabIndex = 89
        Me.PictureBox68.TabStop = False
        '
        'LnkLbl3_mdf2
        '
        Me.LnkLbl3_mdf2.AutoSize = True
        Me.LnkLbl3_mdf2.Location = New System.Drawing.Point(271, 372)
        Me.LnkLbl3_mdf2.Name = "LnkLbl3_mdf2"
        Me.LnkLbl3_mdf2.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl3_mdf2.TabIndex = 88
        Me.LnkLbl3_mdf2.TabStop = True
        Me.LnkLbl3_mdf2.Text = "修改采购入库单"
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(239, 368)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 87
        Me.PictureBox21.TabStop = False
        '
        'LnkLbl3_c3
        '
        Me.LnkLbl3_c3.AutoSize = True
        Me.LnkLbl3_c3.Location = New System.Drawing.Point(460, 120)
        Me.LnkLbl3_c3.Name = "LnkLbl3_c3"
        Me.LnkLbl3_c3.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl3_c3.TabIndex = 86
        Me.LnkLbl3_c3.TabStop = True
        Me.LnkLbl3_c3.Text = "采购退货单统计查询"
        '
        'PictureBox67
        '
        Me.PictureBox67.Image = CType(resources.GetObject("PictureBox67.Image"), System.Drawing.Image)
        Me.PictureBox67.Location = New System.Drawing.Point(428, 120)
        Me.PictureBox67.Name = "PictureBox67"
        Me.PictureBox67.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox67.TabIndex = 85
        Me.PictureBox67.TabStop = False
        '
        'LnkLbl3_3
        '
        Me.LnkLbl3_3.BackColor = System.Drawing.Color.Orange
        Me.LnkLbl3_3.Image = CType(resources.GetObject("LnkLbl3_3.Image"), System.Drawing.Image)
        Me.LnkLbl3_3.LinkColor = System.Drawing.Color.White
        Me.LnkLbl3_3.Location = New System.Drawing.Point(94, 252)
        Me.LnkLbl3_3.Name = "LnkLbl3_3"
        Me.LnkLbl3_3.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl3_3.TabIndex = 84
        Me.LnkLbl3_3.TabStop = True
        Me.LnkLbl3_3.Text = "采购退货单"
        Me.LnkLbl3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl3_2
        '
        Me.LnkLbl3_2.BackColor = System.Drawing.Color.Orange
        Me.LnkLbl3_2.Image = CType(resources.GetObject("LnkLbl3_2.Image"), System.Drawing.Image)
        Me.LnkLbl3_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl3_2.Location = New System.Drawing.Point(94, 152)
        Me.LnkLbl3_2.Name = "LnkLbl3_2"
        Me.LnkLbl3_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl3_2.TabIndex = 83
        Me.LnkLbl3_2.TabStop = True
        Me.LnkLbl3_2.Text = "采购入库单"
        Me.LnkLbl3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl3_b2
        '
        Me.LnkLbl3_b2.AutoSize = True
        Me.LnkLbl3_b2.Location = New System.Drawing.Point(460, 248)
        Me.LnkLbl3_b2.Name = "LnkLbl3_b2"
        Me.LnkLbl3_b2.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl3_b2.TabIndex = 80
        Me.LnkLbl3_b2.TabStop = True
        Me.LnkLbl3_b2.Text = "材料采购汇总表"
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(428, 244)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 79
        Me.PictureBox15.TabStop = False
        '
        'LnkLbl3_mdf1
        '
        Me.LnkLbl3_mdf1.AutoSize = True
        Me.LnkLbl3_mdf1.Location = New System.Drawing.Point(126, 372)
        Me.LnkLbl3_mdf1.Name = "LnkLbl3_mdf1"
        Me.LnkLbl3_mdf1.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl3_mdf1.TabIndex = 78
        Me.LnkLbl3_mdf1.TabStop = True
        Me.LnkLbl3_mdf1.Text = "修改采购通知单"
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(94, 368)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 77
        Me.PictureBox14.TabStop = False
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(10, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(640, 1)
        Me.Label10.TabIndex = 74
        '
        'LnkLbl3_1
        '
        Me.LnkLbl3_1.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl3_1.Image = CType(resources.GetObject("LnkLbl3_1.Image"), System.Drawing.Image)
        Me.LnkLbl3_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl3_1.Location = New System.Drawing.Point(94, 52)
        Me.LnkLbl3_1.Name = "LnkLbl3_1"
        Me.LnkLbl3_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl3_1.TabIndex = 71
        Me.LnkLbl3_1.TabStop = True
        Me.LnkLbl3_1.Text = "采购通知单"
        Me.LnkLbl3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl3_b3
        '
        Me.LnkLbl3_b3.AutoSize = True
        Me.LnkLbl3_b3.Location = New System.Drawing.Point(460, 284)
        Me.LnkLbl3_b3.Name = "LnkLbl3_b3"
        Me.LnkLbl3_b3.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl3_b3.TabIndex = 65
        Me.LnkLbl3_b3.TabStop = True
        Me.LnkLbl3_b3.Text = "应付款汇总表"
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(428, 280)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 64
        Me.PictureBox20.TabStop = False
        '
        'LnkLbl3_c2
        '
        Me.LnkLbl3_c2.AutoSize = True
        Me.LnkLbl3_c2.Location = New System.Drawing.Point(460, 84)
        Me.LnkLbl3_c2.Name = "LnkLbl3_c2"
        Me.LnkLbl3_c2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl3_c2.TabIndex = 58
        Me.LnkLbl3_c2.TabStop = True
        Me.LnkLbl3_c2.Text = "采购入库单统计查询"
        '
        'LnkLbl3_c1
        '
        Me.LnkLbl3_c1.AutoSize = True
        Me.LnkLbl3_c1.Location = New System.Drawing.Point(460, 52)
        Me.LnkLbl3_c1.Name = "LnkLbl3_c1"
        Me.LnkLbl3_c1.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl3_c1.TabIndex = 57
        Me.LnkLbl3_c1.TabStop = True
        Me.LnkLbl3_c1.Text = "采购通知单统计查询"
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(428, 84)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox24.TabIndex = 55
        Me.PictureBox24.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(428, 52)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 54
        Me.PictureBox25.TabStop = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(404, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 312)
        Me.Label11.TabIndex = 53
        '
        'PaLb2
        '
        Me.PaLb2.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b3_1)
        Me.PaLb2.Controls.Add(Me.PictureBox2)
        Me.PaLb2.Controls.Add(Me.PictureBox57)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_mdf4)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_c5)
        Me.PaLb2.Controls.Add(Me.PictureBox58)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_5)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b1)
        Me.PaLb2.Controls.Add(Me.PictureBox3)
        Me.PaLb2.Controls.Add(Me.PictureBox45)
        Me.PaLb2.Controls.Add(Me.PictureBox55)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_c4)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_mdf3)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_4)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b7)
        Me.PaLb2.Controls.Add(Me.PictureBox43)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b6)
        Me.PaLb2.Controls.Add(Me.PictureBox38)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b5)
        Me.PaLb2.Controls.Add(Me.PictureBox37)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b4)
        Me.PaLb2.Controls.Add(Me.PictureBox28)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_mdf1)
        Me.PaLb2.Controls.Add(Me.PictureBox13)
        Me.PaLb2.Controls.Add(Me.Label9)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_1)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_2)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_b3)
        Me.PaLb2.Controls.Add(Me.PictureBox7)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_c2)
        Me.PaLb2.Controls.Add(Me.LnkLbl2_c1)
        Me.PaLb2.Controls.Add(Me.PictureBox5)
        Me.PaLb2.Controls.Add(Me.PictureBox8)
        Me.PaLb2.Controls.Add(Me.Label8)
        Me.PaLb2.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb2.Name = "PaLb2"
        Me.PaLb2.Size = New System.Drawing.Size(671, 420)
        Me.PaLb2.TabIndex = 1
        '
        'LnkLbl2_b3_1
        '
        Me.LnkLbl2_b3_1.AutoSize = True
        Me.LnkLbl2_b3_1.Location = New System.Drawing.Point(472, 328)
        Me.LnkLbl2_b3_1.Name = "LnkLbl2_b3_1"
        Me.LnkLbl2_b3_1.Size = New System.Drawing.Size(149, 12)
        Me.LnkLbl2_b3_1.TabIndex = 120
        Me.LnkLbl2_b3_1.TabStop = True
        Me.LnkLbl2_b3_1.Text = "应收款汇总表（按出库单）"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(440, 324)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 119
        Me.PictureBox2.TabStop = False
        '
        'PictureBox57
        '
        Me.PictureBox57.Image = CType(resources.GetObject("PictureBox57.Image"), System.Drawing.Image)
        Me.PictureBox57.Location = New System.Drawing.Point(80, 372)
        Me.PictureBox57.Name = "PictureBox57"
        Me.PictureBox57.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox57.TabIndex = 118
        Me.PictureBox57.TabStop = False
        '
        'LnkLbl2_mdf4
        '
        Me.LnkLbl2_mdf4.AutoSize = True
        Me.LnkLbl2_mdf4.Location = New System.Drawing.Point(104, 376)
        Me.LnkLbl2_mdf4.Name = "LnkLbl2_mdf4"
        Me.LnkLbl2_mdf4.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl2_mdf4.TabIndex = 117
        Me.LnkLbl2_mdf4.TabStop = True
        Me.LnkLbl2_mdf4.Text = "修改成品入库单"
        '
        'LnkLbl2_c5
        '
        Me.LnkLbl2_c5.AutoSize = True
        Me.LnkLbl2_c5.Location = New System.Drawing.Point(472, 52)
        Me.LnkLbl2_c5.Name = "LnkLbl2_c5"
        Me.LnkLbl2_c5.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl2_c5.TabIndex = 116
        Me.LnkLbl2_c5.TabStop = True
        Me.LnkLbl2_c5.Text = "成品入库单统计查询"
        '
        'PictureBox58
        '
        Me.PictureBox58.Image = CType(resources.GetObject("PictureBox58.Image"), System.Drawing.Image)
        Me.PictureBox58.Location = New System.Drawing.Point(440, 52)
        Me.PictureBox58.Name = "PictureBox58"
        Me.PictureBox58.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox58.TabIndex = 115
        Me.PictureBox58.TabStop = False
        '
        'LnkLbl2_5
        '
        Me.LnkLbl2_5.BackColor = System.Drawing.Color.Orange
        Me.LnkLbl2_5.Image = CType(resources.GetObject("LnkLbl2_5.Image"), System.Drawing.Image)
        Me.LnkLbl2_5.LinkColor = System.Drawing.Color.White
        Me.LnkLbl2_5.Location = New System.Drawing.Point(80, 164)
        Me.LnkLbl2_5.Name = "LnkLbl2_5"
        Me.LnkLbl2_5.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl2_5.TabIndex = 112
        Me.LnkLbl2_5.TabStop = True
        Me.LnkLbl2_5.Text = "成品入库单"
        Me.LnkLbl2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl2_b1
        '
        Me.LnkLbl2_b1.AutoSize = True
        Me.LnkLbl2_b1.Location = New System.Drawing.Point(472, 136)
        Me.LnkLbl2_b1.Name = "LnkLbl2_b1"
        Me.LnkLbl2_b1.Size = New System.Drawing.Size(101, 12)
        Me.LnkLbl2_b1.TabIndex = 111
        Me.LnkLbl2_b1.TabStop = True
        Me.LnkLbl2_b1.Text = "定单明细统计报表"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(440, 132)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 110
        Me.PictureBox3.TabStop = False
        '
        'PictureBox45
        '
        Me.PictureBox45.Image = CType(resources.GetObject("PictureBox45.Image"), System.Drawing.Image)
        Me.PictureBox45.Location = New System.Drawing.Point(440, 100)
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox45.TabIndex = 109
        Me.PictureBox45.TabStop = False
        '
        'PictureBox55
        '
        Me.PictureBox55.Image = CType(resources.GetObject("PictureBox55.Image"), System.Drawing.Image)
        Me.PictureBox55.Location = New System.Drawing.Point(364, 372)
        Me.PictureBox55.Name = "PictureBox55"
        Me.PictureBox55.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox55.TabIndex = 108
        Me.PictureBox55.TabStop = False
        '
        'LnkLbl2_c4
        '
        Me.LnkLbl2_c4.AutoSize = True
        Me.LnkLbl2_c4.Location = New System.Drawing.Point(472, 100)
        Me.LnkLbl2_c4.Name = "LnkLbl2_c4"
        Me.LnkLbl2_c4.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl2_c4.TabIndex = 107
        Me.LnkLbl2_c4.TabStop = True
        Me.LnkLbl2_c4.Text = "设计作业单统计查询"
        '
        'LnkLbl2_mdf3
        '
        Me.LnkLbl2_mdf3.AutoSize = True
        Me.LnkLbl2_mdf3.Location = New System.Drawing.Point(388, 376)
        Me.LnkLbl2_mdf3.Name = "LnkLbl2_mdf3"
        Me.LnkLbl2_mdf3.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl2_mdf3.TabIndex = 106
        Me.LnkLbl2_mdf3.TabStop = True
        Me.LnkLbl2_mdf3.Text = "修改设计作业单"
        '
        'LnkLbl2_4
        '
        Me.LnkLbl2_4.BackColor = System.Drawing.Color.DodgerBlue
        Me.LnkLbl2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LnkLbl2_4.LinkColor = System.Drawing.Color.White
        Me.LnkLbl2_4.Location = New System.Drawing.Point(264, 272)
        Me.LnkLbl2_4.Name = "LnkLbl2_4"
        Me.LnkLbl2_4.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl2_4.TabIndex = 105
        Me.LnkLbl2_4.TabStop = True
        Me.LnkLbl2_4.Text = "设计作业单"
        Me.LnkLbl2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl2_b7
        '
        Me.LnkLbl2_b7.AutoSize = True
        Me.LnkLbl2_b7.Location = New System.Drawing.Point(472, 176)
        Me.LnkLbl2_b7.Name = "LnkLbl2_b7"
        Me.LnkLbl2_b7.Size = New System.Drawing.Size(167, 12)
        Me.LnkLbl2_b7.TabIndex = 92
        Me.LnkLbl2_b7.TabStop = True
        Me.LnkLbl2_b7.Text = "定单分类明细表（纸张/印刷）"
        '
        'PictureBox43
        '
        Me.PictureBox43.Image = CType(resources.GetObject("PictureBox43.Image"), System.Drawing.Image)
        Me.PictureBox43.Location = New System.Drawing.Point(440, 172)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox43.TabIndex = 91
        Me.PictureBox43.TabStop = False
        '
        'LnkLbl2_b6
        '
        Me.LnkLbl2_b6.AutoSize = True
        Me.LnkLbl2_b6.Location = New System.Drawing.Point(472, 260)
        Me.LnkLbl2_b6.Name = "LnkLbl2_b6"
        Me.LnkLbl2_b6.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl2_b6.TabIndex = 90
        Me.LnkLbl2_b6.TabStop = True
        Me.LnkLbl2_b6.Text = "定单分类明细表（其他）"
        '
        'PictureBox38
        '
        Me.PictureBox38.Image = CType(resources.GetObject("PictureBox38.Image"), System.Drawing.Image)
        Me.PictureBox38.Location = New System.Drawing.Point(440, 256)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox38.TabIndex = 89
        Me.PictureBox38.TabStop = False
        '
        'LnkLbl2_b5
        '
        Me.LnkLbl2_b5.AutoSize = True
        Me.LnkLbl2_b5.Location = New System.Drawing.Point(472, 232)
        Me.LnkLbl2_b5.Name = "LnkLbl2_b5"
        Me.LnkLbl2_b5.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl2_b5.TabIndex = 88
        Me.LnkLbl2_b5.TabStop = True
        Me.LnkLbl2_b5.Text = "定单分类明细表（印后）"
        '
        'PictureBox37
        '
        Me.PictureBox37.Image = CType(resources.GetObject("PictureBox37.Image"), System.Drawing.Image)
        Me.PictureBox37.Location = New System.Drawing.Point(440, 228)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox37.TabIndex = 87
        Me.PictureBox37.TabStop = False
        '
        'LnkLbl2_b4
        '
        Me.LnkLbl2_b4.AutoSize = True
        Me.LnkLbl2_b4.Location = New System.Drawing.Point(472, 204)
        Me.LnkLbl2_b4.Name = "LnkLbl2_b4"
        Me.LnkLbl2_b4.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl2_b4.TabIndex = 86
        Me.LnkLbl2_b4.TabStop = True
        Me.LnkLbl2_b4.Text = "定单分类明细表（印前）"
        '
        'PictureBox28
        '
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(440, 200)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox28.TabIndex = 85
        Me.PictureBox28.TabStop = False
        '
        'LnkLbl2_mdf1
        '
        Me.LnkLbl2_mdf1.AutoSize = True
        Me.LnkLbl2_mdf1.Location = New System.Drawing.Point(248, 376)
        Me.LnkLbl2_mdf1.Name = "LnkLbl2_mdf1"
        Me.LnkLbl2_mdf1.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl2_mdf1.TabIndex = 52
        Me.LnkLbl2_mdf1.TabStop = True
        Me.LnkLbl2_mdf1.Text = "修改成品出库单"
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(224, 372)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 51
        Me.PictureBox13.TabStop = False
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(13, 352)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(640, 1)
        Me.Label9.TabIndex = 48
        '
        'LnkLbl2_1
        '
        Me.LnkLbl2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LnkLbl2_1.Image = CType(resources.GetObject("LnkLbl2_1.Image"), System.Drawing.Image)
        Me.LnkLbl2_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl2_1.Location = New System.Drawing.Point(80, 56)
        Me.LnkLbl2_1.Name = "LnkLbl2_1"
        Me.LnkLbl2_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl2_1.TabIndex = 47
        Me.LnkLbl2_1.TabStop = True
        Me.LnkLbl2_1.Text = "定单管理"
        Me.LnkLbl2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl2_2
        '
        Me.LnkLbl2_2.BackColor = System.Drawing.Color.Orange
        Me.LnkLbl2_2.Image = CType(resources.GetObject("LnkLbl2_2.Image"), System.Drawing.Image)
        Me.LnkLbl2_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl2_2.Location = New System.Drawing.Point(80, 272)
        Me.LnkLbl2_2.Name = "LnkLbl2_2"
        Me.LnkLbl2_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl2_2.TabIndex = 45
        Me.LnkLbl2_2.TabStop = True
        Me.LnkLbl2_2.Text = "成品出库单"
        Me.LnkLbl2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl2_b3
        '
        Me.LnkLbl2_b3.AutoSize = True
        Me.LnkLbl2_b3.Location = New System.Drawing.Point(472, 304)
        Me.LnkLbl2_b3.Name = "LnkLbl2_b3"
        Me.LnkLbl2_b3.Size = New System.Drawing.Size(137, 12)
        Me.LnkLbl2_b3.TabIndex = 37
        Me.LnkLbl2_b3.TabStop = True
        Me.LnkLbl2_b3.Text = "应收款汇总表（按定单）"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(440, 300)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 36
        Me.PictureBox7.TabStop = False
        '
        'LnkLbl2_c2
        '
        Me.LnkLbl2_c2.AutoSize = True
        Me.LnkLbl2_c2.Location = New System.Drawing.Point(472, 76)
        Me.LnkLbl2_c2.Name = "LnkLbl2_c2"
        Me.LnkLbl2_c2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl2_c2.TabIndex = 28
        Me.LnkLbl2_c2.TabStop = True
        Me.LnkLbl2_c2.Text = "成品出库单统计查询"
        '
        'LnkLbl2_c1
        '
        Me.LnkLbl2_c1.AutoSize = True
        Me.LnkLbl2_c1.Location = New System.Drawing.Point(472, 28)
        Me.LnkLbl2_c1.Name = "LnkLbl2_c1"
        Me.LnkLbl2_c1.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl2_c1.TabIndex = 27
        Me.LnkLbl2_c1.TabStop = True
        Me.LnkLbl2_c1.Text = "销售定单统计"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(440, 76)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 25
        Me.PictureBox5.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(440, 28)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 24
        Me.PictureBox8.TabStop = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(404, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 322)
        Me.Label8.TabIndex = 23
        '
        'PaLb1
        '
        Me.PaLb1.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb1.Controls.Add(Me.LnkLbl1_8)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_11)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_10)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_6)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_c1)
        Me.PaLb1.Controls.Add(Me.PictureBox63)
        Me.PaLb1.Controls.Add(Me.Label18)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_7)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_4)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_9)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_1)
        Me.PaLb1.Controls.Add(Me.LnkLbl1_2)
        Me.PaLb1.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb1.Name = "PaLb1"
        Me.PaLb1.Size = New System.Drawing.Size(720, 420)
        Me.PaLb1.TabIndex = 0
        '
        'LnkLbl1_8
        '
        Me.LnkLbl1_8.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_8.Image = CType(resources.GetObject("LnkLbl1_8.Image"), System.Drawing.Image)
        Me.LnkLbl1_8.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_8.Location = New System.Drawing.Point(252, 244)
        Me.LnkLbl1_8.Name = "LnkLbl1_8"
        Me.LnkLbl1_8.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_8.TabIndex = 123
        Me.LnkLbl1_8.TabStop = True
        Me.LnkLbl1_8.Text = "纸箱/盒（用卷筒纸分切）报价/下单"
        Me.LnkLbl1_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_11
        '
        Me.LnkLbl1_11.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_11.Image = CType(resources.GetObject("LnkLbl1_11.Image"), System.Drawing.Image)
        Me.LnkLbl1_11.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_11.Location = New System.Drawing.Point(416, 244)
        Me.LnkLbl1_11.Name = "LnkLbl1_11"
        Me.LnkLbl1_11.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_11.TabIndex = 122
        Me.LnkLbl1_11.TabStop = True
        Me.LnkLbl1_11.Text = "不干胶报价/下单"
        Me.LnkLbl1_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_10
        '
        Me.LnkLbl1_10.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_10.Image = CType(resources.GetObject("LnkLbl1_10.Image"), System.Drawing.Image)
        Me.LnkLbl1_10.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_10.Location = New System.Drawing.Point(416, 148)
        Me.LnkLbl1_10.Name = "LnkLbl1_10"
        Me.LnkLbl1_10.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_10.TabIndex = 121
        Me.LnkLbl1_10.TabStop = True
        Me.LnkLbl1_10.Text = "挂历报价/下单"
        Me.LnkLbl1_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_6
        '
        Me.LnkLbl1_6.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_6.Image = CType(resources.GetObject("LnkLbl1_6.Image"), System.Drawing.Image)
        Me.LnkLbl1_6.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_6.Location = New System.Drawing.Point(252, 56)
        Me.LnkLbl1_6.Name = "LnkLbl1_6"
        Me.LnkLbl1_6.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_6.TabIndex = 120
        Me.LnkLbl1_6.TabStop = True
        Me.LnkLbl1_6.Text = "纸袋报价/下单"
        Me.LnkLbl1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_c1
        '
        Me.LnkLbl1_c1.AutoSize = True
        Me.LnkLbl1_c1.Location = New System.Drawing.Point(120, 368)
        Me.LnkLbl1_c1.Name = "LnkLbl1_c1"
        Me.LnkLbl1_c1.Size = New System.Drawing.Size(95, 12)
        Me.LnkLbl1_c1.TabIndex = 116
        Me.LnkLbl1_c1.TabStop = True
        Me.LnkLbl1_c1.Text = "报价单查询/打印"
        '
        'PictureBox63
        '
        Me.PictureBox63.Image = CType(resources.GetObject("PictureBox63.Image"), System.Drawing.Image)
        Me.PictureBox63.Location = New System.Drawing.Point(88, 364)
        Me.PictureBox63.Name = "PictureBox63"
        Me.PictureBox63.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox63.TabIndex = 115
        Me.PictureBox63.TabStop = False
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Location = New System.Drawing.Point(14, 344)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(572, 1)
        Me.Label18.TabIndex = 114
        '
        'LnkLbl1_7
        '
        Me.LnkLbl1_7.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_7.Image = CType(resources.GetObject("LnkLbl1_7.Image"), System.Drawing.Image)
        Me.LnkLbl1_7.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_7.Location = New System.Drawing.Point(252, 148)
        Me.LnkLbl1_7.Name = "LnkLbl1_7"
        Me.LnkLbl1_7.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_7.TabIndex = 113
        Me.LnkLbl1_7.TabStop = True
        Me.LnkLbl1_7.Text = "纸盒报价/下单"
        Me.LnkLbl1_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_4
        '
        Me.LnkLbl1_4.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_4.Image = CType(resources.GetObject("LnkLbl1_4.Image"), System.Drawing.Image)
        Me.LnkLbl1_4.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_4.Location = New System.Drawing.Point(88, 244)
        Me.LnkLbl1_4.Name = "LnkLbl1_4"
        Me.LnkLbl1_4.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_4.TabIndex = 107
        Me.LnkLbl1_4.TabStop = True
        Me.LnkLbl1_4.Text = "画册报价/下单"
        Me.LnkLbl1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_9
        '
        Me.LnkLbl1_9.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_9.Image = CType(resources.GetObject("LnkLbl1_9.Image"), System.Drawing.Image)
        Me.LnkLbl1_9.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_9.Location = New System.Drawing.Point(416, 56)
        Me.LnkLbl1_9.Name = "LnkLbl1_9"
        Me.LnkLbl1_9.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_9.TabIndex = 103
        Me.LnkLbl1_9.TabStop = True
        Me.LnkLbl1_9.Text = "台历报价/下单"
        Me.LnkLbl1_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_1
        '
        Me.LnkLbl1_1.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_1.Image = CType(resources.GetObject("LnkLbl1_1.Image"), System.Drawing.Image)
        Me.LnkLbl1_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_1.Location = New System.Drawing.Point(88, 56)
        Me.LnkLbl1_1.Name = "LnkLbl1_1"
        Me.LnkLbl1_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_1.TabIndex = 101
        Me.LnkLbl1_1.TabStop = True
        Me.LnkLbl1_1.Text = "单张报价/下单"
        Me.LnkLbl1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl1_2
        '
        Me.LnkLbl1_2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl1_2.Image = CType(resources.GetObject("LnkLbl1_2.Image"), System.Drawing.Image)
        Me.LnkLbl1_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl1_2.Location = New System.Drawing.Point(88, 148)
        Me.LnkLbl1_2.Name = "LnkLbl1_2"
        Me.LnkLbl1_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl1_2.TabIndex = 99
        Me.LnkLbl1_2.TabStop = True
        Me.LnkLbl1_2.Text = "联单报价/下单"
        Me.LnkLbl1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PaLb6
        '
        Me.PaLb6.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a11)
        Me.PaLb6.Controls.Add(Me.PictureBox50)
        Me.PaLb6.Controls.Add(Me.PictureBox56)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_c5)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_5)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a10)
        Me.PaLb6.Controls.Add(Me.PictureBox51)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a8)
        Me.PaLb6.Controls.Add(Me.PictureBox49)
        Me.PaLb6.Controls.Add(Me.PictureBox48)
        Me.PaLb6.Controls.Add(Me.PictureBox47)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a7)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a6)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a5)
        Me.PaLb6.Controls.Add(Me.PictureBox22)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_c4)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_4)
        Me.PaLb6.Controls.Add(Me.PictureBox6)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a3)
        Me.PaLb6.Controls.Add(Me.PictureBox46)
        Me.PaLb6.Controls.Add(Me.Label3)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_3)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_2)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_1)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_c3)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_c2)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_c1)
        Me.PaLb6.Controls.Add(Me.PictureBox70)
        Me.PaLb6.Controls.Add(Me.PictureBox71)
        Me.PaLb6.Controls.Add(Me.PictureBox72)
        Me.PaLb6.Controls.Add(Me.Label19)
        Me.PaLb6.Controls.Add(Me.LnkLbl6_a2)
        Me.PaLb6.Controls.Add(Me.PictureBox36)
        Me.PaLb6.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb6.Name = "PaLb6"
        Me.PaLb6.Size = New System.Drawing.Size(755, 420)
        Me.PaLb6.TabIndex = 6
        '
        'LnkLbl6_a11
        '
        Me.LnkLbl6_a11.AutoSize = True
        Me.LnkLbl6_a11.Location = New System.Drawing.Point(482, 360)
        Me.LnkLbl6_a11.Name = "LnkLbl6_a11"
        Me.LnkLbl6_a11.Size = New System.Drawing.Size(65, 12)
        Me.LnkLbl6_a11.TabIndex = 149
        Me.LnkLbl6_a11.TabStop = True
        Me.LnkLbl6_a11.Text = "资金流转表"
        '
        'PictureBox50
        '
        Me.PictureBox50.Image = CType(resources.GetObject("PictureBox50.Image"), System.Drawing.Image)
        Me.PictureBox50.Location = New System.Drawing.Point(450, 352)
        Me.PictureBox50.Name = "PictureBox50"
        Me.PictureBox50.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox50.TabIndex = 148
        Me.PictureBox50.TabStop = False
        '
        'PictureBox56
        '
        Me.PictureBox56.Image = CType(resources.GetObject("PictureBox56.Image"), System.Drawing.Image)
        Me.PictureBox56.Location = New System.Drawing.Point(424, 144)
        Me.PictureBox56.Name = "PictureBox56"
        Me.PictureBox56.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox56.TabIndex = 147
        Me.PictureBox56.TabStop = False
        '
        'LnkLbl6_c5
        '
        Me.LnkLbl6_c5.AutoSize = True
        Me.LnkLbl6_c5.Location = New System.Drawing.Point(448, 144)
        Me.LnkLbl6_c5.Name = "LnkLbl6_c5"
        Me.LnkLbl6_c5.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl6_c5.TabIndex = 146
        Me.LnkLbl6_c5.TabStop = True
        Me.LnkLbl6_c5.Text = "其他收入单统计查询"
        '
        'LnkLbl6_5
        '
        Me.LnkLbl6_5.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl6_5.Image = CType(resources.GetObject("LnkLbl6_5.Image"), System.Drawing.Image)
        Me.LnkLbl6_5.LinkColor = System.Drawing.Color.White
        Me.LnkLbl6_5.Location = New System.Drawing.Point(252, 144)
        Me.LnkLbl6_5.Name = "LnkLbl6_5"
        Me.LnkLbl6_5.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl6_5.TabIndex = 144
        Me.LnkLbl6_5.TabStop = True
        Me.LnkLbl6_5.Text = "其他收入"
        Me.LnkLbl6_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl6_a10
        '
        Me.LnkLbl6_a10.AutoSize = True
        Me.LnkLbl6_a10.Location = New System.Drawing.Point(350, 360)
        Me.LnkLbl6_a10.Name = "LnkLbl6_a10"
        Me.LnkLbl6_a10.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl6_a10.TabIndex = 142
        Me.LnkLbl6_a10.TabStop = True
        Me.LnkLbl6_a10.Text = "订单成本分析表"
        '
        'PictureBox51
        '
        Me.PictureBox51.Image = CType(resources.GetObject("PictureBox51.Image"), System.Drawing.Image)
        Me.PictureBox51.Location = New System.Drawing.Point(424, 284)
        Me.PictureBox51.Name = "PictureBox51"
        Me.PictureBox51.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox51.TabIndex = 139
        Me.PictureBox51.TabStop = False
        '
        'LnkLbl6_a8
        '
        Me.LnkLbl6_a8.AutoSize = True
        Me.LnkLbl6_a8.Location = New System.Drawing.Point(460, 284)
        Me.LnkLbl6_a8.Name = "LnkLbl6_a8"
        Me.LnkLbl6_a8.Size = New System.Drawing.Size(125, 12)
        Me.LnkLbl6_a8.TabIndex = 137
        Me.LnkLbl6_a8.TabStop = True
        Me.LnkLbl6_a8.Text = "订单汇总表（按客户）"
        '
        'PictureBox49
        '
        Me.PictureBox49.Image = CType(resources.GetObject("PictureBox49.Image"), System.Drawing.Image)
        Me.PictureBox49.Location = New System.Drawing.Point(424, 248)
        Me.PictureBox49.Name = "PictureBox49"
        Me.PictureBox49.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox49.TabIndex = 136
        Me.PictureBox49.TabStop = False
        '
        'PictureBox48
        '
        Me.PictureBox48.Image = CType(resources.GetObject("PictureBox48.Image"), System.Drawing.Image)
        Me.PictureBox48.Location = New System.Drawing.Point(424, 220)
        Me.PictureBox48.Name = "PictureBox48"
        Me.PictureBox48.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox48.TabIndex = 135
        Me.PictureBox48.TabStop = False
        '
        'PictureBox47
        '
        Me.PictureBox47.Image = CType(resources.GetObject("PictureBox47.Image"), System.Drawing.Image)
        Me.PictureBox47.Location = New System.Drawing.Point(424, 192)
        Me.PictureBox47.Name = "PictureBox47"
        Me.PictureBox47.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox47.TabIndex = 134
        Me.PictureBox47.TabStop = False
        '
        'LnkLbl6_a7
        '
        Me.LnkLbl6_a7.AutoSize = True
        Me.LnkLbl6_a7.Location = New System.Drawing.Point(460, 248)
        Me.LnkLbl6_a7.Name = "LnkLbl6_a7"
        Me.LnkLbl6_a7.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl6_a7.TabIndex = 133
        Me.LnkLbl6_a7.TabStop = True
        Me.LnkLbl6_a7.Text = "印后数据统计表"
        '
        'LnkLbl6_a6
        '
        Me.LnkLbl6_a6.AutoSize = True
        Me.LnkLbl6_a6.Location = New System.Drawing.Point(460, 220)
        Me.LnkLbl6_a6.Name = "LnkLbl6_a6"
        Me.LnkLbl6_a6.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl6_a6.TabIndex = 132
        Me.LnkLbl6_a6.TabStop = True
        Me.LnkLbl6_a6.Text = "印刷数据统计表"
        '
        'LnkLbl6_a5
        '
        Me.LnkLbl6_a5.AutoSize = True
        Me.LnkLbl6_a5.Location = New System.Drawing.Point(460, 192)
        Me.LnkLbl6_a5.Name = "LnkLbl6_a5"
        Me.LnkLbl6_a5.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl6_a5.TabIndex = 131
        Me.LnkLbl6_a5.TabStop = True
        Me.LnkLbl6_a5.Text = "印前数据统计表"
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(424, 116)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox22.TabIndex = 130
        Me.PictureBox22.TabStop = False
        '
        'LnkLbl6_c4
        '
        Me.LnkLbl6_c4.AutoSize = True
        Me.LnkLbl6_c4.Location = New System.Drawing.Point(448, 116)
        Me.LnkLbl6_c4.Name = "LnkLbl6_c4"
        Me.LnkLbl6_c4.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl6_c4.TabIndex = 129
        Me.LnkLbl6_c4.TabStop = True
        Me.LnkLbl6_c4.Text = "费用单统计查询"
        '
        'LnkLbl6_4
        '
        Me.LnkLbl6_4.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl6_4.Image = CType(resources.GetObject("LnkLbl6_4.Image"), System.Drawing.Image)
        Me.LnkLbl6_4.LinkColor = System.Drawing.Color.White
        Me.LnkLbl6_4.Location = New System.Drawing.Point(252, 240)
        Me.LnkLbl6_4.Name = "LnkLbl6_4"
        Me.LnkLbl6_4.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl6_4.TabIndex = 128
        Me.LnkLbl6_4.TabStop = True
        Me.LnkLbl6_4.Text = "费用单"
        Me.LnkLbl6_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(318, 352)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 116
        Me.PictureBox6.TabStop = False
        '
        'LnkLbl6_a3
        '
        Me.LnkLbl6_a3.AutoSize = True
        Me.LnkLbl6_a3.Location = New System.Drawing.Point(102, 360)
        Me.LnkLbl6_a3.Name = "LnkLbl6_a3"
        Me.LnkLbl6_a3.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl6_a3.TabIndex = 115
        Me.LnkLbl6_a3.TabStop = True
        Me.LnkLbl6_a3.Text = "利润与负债表"
        '
        'PictureBox46
        '
        Me.PictureBox46.Image = CType(resources.GetObject("PictureBox46.Image"), System.Drawing.Image)
        Me.PictureBox46.Location = New System.Drawing.Point(70, 352)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox46.TabIndex = 114
        Me.PictureBox46.TabStop = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(40, 340)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(640, 1)
        Me.Label3.TabIndex = 113
        '
        'LnkLbl6_3
        '
        Me.LnkLbl6_3.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl6_3.Image = CType(resources.GetObject("LnkLbl6_3.Image"), System.Drawing.Image)
        Me.LnkLbl6_3.LinkColor = System.Drawing.Color.White
        Me.LnkLbl6_3.Location = New System.Drawing.Point(68, 240)
        Me.LnkLbl6_3.Name = "LnkLbl6_3"
        Me.LnkLbl6_3.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl6_3.TabIndex = 112
        Me.LnkLbl6_3.TabStop = True
        Me.LnkLbl6_3.Text = "外加工付款"
        Me.LnkLbl6_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl6_2
        '
        Me.LnkLbl6_2.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl6_2.Image = CType(resources.GetObject("LnkLbl6_2.Image"), System.Drawing.Image)
        Me.LnkLbl6_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl6_2.Location = New System.Drawing.Point(68, 144)
        Me.LnkLbl6_2.Name = "LnkLbl6_2"
        Me.LnkLbl6_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl6_2.TabIndex = 110
        Me.LnkLbl6_2.TabStop = True
        Me.LnkLbl6_2.Text = "销售收款"
        Me.LnkLbl6_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl6_1
        '
        Me.LnkLbl6_1.BackColor = System.Drawing.Color.Goldenrod
        Me.LnkLbl6_1.Image = CType(resources.GetObject("LnkLbl6_1.Image"), System.Drawing.Image)
        Me.LnkLbl6_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl6_1.Location = New System.Drawing.Point(68, 48)
        Me.LnkLbl6_1.Name = "LnkLbl6_1"
        Me.LnkLbl6_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl6_1.TabIndex = 108
        Me.LnkLbl6_1.TabStop = True
        Me.LnkLbl6_1.Text = "采购付款"
        Me.LnkLbl6_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl6_c3
        '
        Me.LnkLbl6_c3.AutoSize = True
        Me.LnkLbl6_c3.Location = New System.Drawing.Point(448, 88)
        Me.LnkLbl6_c3.Name = "LnkLbl6_c3"
        Me.LnkLbl6_c3.Size = New System.Drawing.Size(125, 12)
        Me.LnkLbl6_c3.TabIndex = 87
        Me.LnkLbl6_c3.TabStop = True
        Me.LnkLbl6_c3.Text = "外加工付款单统计查询"
        '
        'LnkLbl6_c2
        '
        Me.LnkLbl6_c2.AutoSize = True
        Me.LnkLbl6_c2.Location = New System.Drawing.Point(448, 60)
        Me.LnkLbl6_c2.Name = "LnkLbl6_c2"
        Me.LnkLbl6_c2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl6_c2.TabIndex = 86
        Me.LnkLbl6_c2.TabStop = True
        Me.LnkLbl6_c2.Text = "销售收款单统计查询"
        '
        'LnkLbl6_c1
        '
        Me.LnkLbl6_c1.AutoSize = True
        Me.LnkLbl6_c1.Location = New System.Drawing.Point(448, 32)
        Me.LnkLbl6_c1.Name = "LnkLbl6_c1"
        Me.LnkLbl6_c1.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl6_c1.TabIndex = 85
        Me.LnkLbl6_c1.TabStop = True
        Me.LnkLbl6_c1.Text = "采购付款单统计查询"
        '
        'PictureBox70
        '
        Me.PictureBox70.Image = CType(resources.GetObject("PictureBox70.Image"), System.Drawing.Image)
        Me.PictureBox70.Location = New System.Drawing.Point(424, 84)
        Me.PictureBox70.Name = "PictureBox70"
        Me.PictureBox70.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox70.TabIndex = 84
        Me.PictureBox70.TabStop = False
        '
        'PictureBox71
        '
        Me.PictureBox71.Image = CType(resources.GetObject("PictureBox71.Image"), System.Drawing.Image)
        Me.PictureBox71.Location = New System.Drawing.Point(424, 56)
        Me.PictureBox71.Name = "PictureBox71"
        Me.PictureBox71.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox71.TabIndex = 83
        Me.PictureBox71.TabStop = False
        '
        'PictureBox72
        '
        Me.PictureBox72.Image = CType(resources.GetObject("PictureBox72.Image"), System.Drawing.Image)
        Me.PictureBox72.Location = New System.Drawing.Point(424, 28)
        Me.PictureBox72.Name = "PictureBox72"
        Me.PictureBox72.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox72.TabIndex = 82
        Me.PictureBox72.TabStop = False
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(392, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1, 295)
        Me.Label19.TabIndex = 81
        '
        'LnkLbl6_a2
        '
        Me.LnkLbl6_a2.AutoSize = True
        Me.LnkLbl6_a2.Location = New System.Drawing.Point(226, 360)
        Me.LnkLbl6_a2.Name = "LnkLbl6_a2"
        Me.LnkLbl6_a2.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl6_a2.TabIndex = 85
        Me.LnkLbl6_a2.TabStop = True
        Me.LnkLbl6_a2.Text = "应收款明细表"
        '
        'PictureBox36
        '
        Me.PictureBox36.Image = CType(resources.GetObject("PictureBox36.Image"), System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(194, 352)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox36.TabIndex = 84
        Me.PictureBox36.TabStop = False
        '
        'PaLb4
        '
        Me.PaLb4.BackColor = System.Drawing.SystemColors.Window
        Me.PaLb4.Controls.Add(Me.LnkLbl4_6)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_byQue)
        Me.PaLb4.Controls.Add(Me.PictureBox54)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_byAndjc)
        Me.PaLb4.Controls.Add(Me.PictureBox26)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_byplan)
        Me.PaLb4.Controls.Add(Me.PictureBox23)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_m4)
        Me.PaLb4.Controls.Add(Me.PictureBox18)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_c2)
        Me.PaLb4.Controls.Add(Me.PictureBox9)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_4)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_b6)
        Me.PaLb4.Controls.Add(Me.PictureBox19)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_queJd2)
        Me.PaLb4.Controls.Add(Me.PictureBox52)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_queJd)
        Me.PaLb4.Controls.Add(Me.PictureBox27)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_3)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_chk)
        Me.PaLb4.Controls.Add(Me.PictureBox16)
        Me.PaLb4.Controls.Add(Me.Label12)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_5)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_2)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_1)
        Me.PaLb4.Controls.Add(Me.LnkLbl4_c1)
        Me.PaLb4.Controls.Add(Me.PictureBox34)
        Me.PaLb4.Controls.Add(Me.Label13)
        Me.PaLb4.Location = New System.Drawing.Point(-20000, 64)
        Me.PaLb4.Name = "PaLb4"
        Me.PaLb4.Size = New System.Drawing.Size(752, 420)
        Me.PaLb4.TabIndex = 3
        '
        'LnkLbl4_6
        '
        Me.LnkLbl4_6.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl4_6.Image = CType(resources.GetObject("LnkLbl4_6.Image"), System.Drawing.Image)
        Me.LnkLbl4_6.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_6.Location = New System.Drawing.Point(252, 152)
        Me.LnkLbl4_6.Name = "LnkLbl4_6"
        Me.LnkLbl4_6.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_6.TabIndex = 119
        Me.LnkLbl4_6.TabStop = True
        Me.LnkLbl4_6.Text = "机台任务"
        Me.LnkLbl4_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_byQue
        '
        Me.LnkLbl4_byQue.AutoSize = True
        Me.LnkLbl4_byQue.BackColor = System.Drawing.SystemColors.Window
        Me.LnkLbl4_byQue.Location = New System.Drawing.Point(468, 256)
        Me.LnkLbl4_byQue.Name = "LnkLbl4_byQue"
        Me.LnkLbl4_byQue.Size = New System.Drawing.Size(101, 12)
        Me.LnkLbl4_byQue.TabIndex = 118
        Me.LnkLbl4_byQue.TabStop = True
        Me.LnkLbl4_byQue.Text = "设备保养记录查询"
        '
        'PictureBox54
        '
        Me.PictureBox54.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox54.Image = CType(resources.GetObject("PictureBox54.Image"), System.Drawing.Image)
        Me.PictureBox54.Location = New System.Drawing.Point(436, 256)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox54.TabIndex = 117
        Me.PictureBox54.TabStop = False
        '
        'LnkLbl4_byAndjc
        '
        Me.LnkLbl4_byAndjc.AutoSize = True
        Me.LnkLbl4_byAndjc.BackColor = System.Drawing.SystemColors.Window
        Me.LnkLbl4_byAndjc.Location = New System.Drawing.Point(468, 220)
        Me.LnkLbl4_byAndjc.Name = "LnkLbl4_byAndjc"
        Me.LnkLbl4_byAndjc.Size = New System.Drawing.Size(83, 12)
        Me.LnkLbl4_byAndjc.TabIndex = 116
        Me.LnkLbl4_byAndjc.TabStop = True
        Me.LnkLbl4_byAndjc.Text = "设备保养/检查"
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(436, 220)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox26.TabIndex = 115
        Me.PictureBox26.TabStop = False
        '
        'LnkLbl4_byplan
        '
        Me.LnkLbl4_byplan.AutoSize = True
        Me.LnkLbl4_byplan.BackColor = System.Drawing.SystemColors.Window
        Me.LnkLbl4_byplan.Location = New System.Drawing.Point(468, 184)
        Me.LnkLbl4_byplan.Name = "LnkLbl4_byplan"
        Me.LnkLbl4_byplan.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl4_byplan.TabIndex = 114
        Me.LnkLbl4_byplan.TabStop = True
        Me.LnkLbl4_byplan.Text = "设备保养计划"
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(436, 184)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox23.TabIndex = 113
        Me.PictureBox23.TabStop = False
        '
        'LnkLbl4_m4
        '
        Me.LnkLbl4_m4.AutoSize = True
        Me.LnkLbl4_m4.Location = New System.Drawing.Point(516, 368)
        Me.LnkLbl4_m4.Name = "LnkLbl4_m4"
        Me.LnkLbl4_m4.Size = New System.Drawing.Size(119, 12)
        Me.LnkLbl4_m4.TabIndex = 112
        Me.LnkLbl4_m4.TabStop = True
        Me.LnkLbl4_m4.Text = "查看/修改质量检验单"
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(488, 364)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox18.TabIndex = 111
        Me.PictureBox18.TabStop = False
        '
        'LnkLbl4_c2
        '
        Me.LnkLbl4_c2.AutoSize = True
        Me.LnkLbl4_c2.BackColor = System.Drawing.SystemColors.Window
        Me.LnkLbl4_c2.Location = New System.Drawing.Point(468, 84)
        Me.LnkLbl4_c2.Name = "LnkLbl4_c2"
        Me.LnkLbl4_c2.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl4_c2.TabIndex = 110
        Me.LnkLbl4_c2.TabStop = True
        Me.LnkLbl4_c2.Text = "质量检验单统计查询"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(436, 84)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 109
        Me.PictureBox9.TabStop = False
        '
        'LnkLbl4_4
        '
        Me.LnkLbl4_4.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl4_4.Image = CType(resources.GetObject("LnkLbl4_4.Image"), System.Drawing.Image)
        Me.LnkLbl4_4.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_4.Location = New System.Drawing.Point(252, 248)
        Me.LnkLbl4_4.Name = "LnkLbl4_4"
        Me.LnkLbl4_4.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_4.TabIndex = 108
        Me.LnkLbl4_4.TabStop = True
        Me.LnkLbl4_4.Text = "质量检验单"
        Me.LnkLbl4_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_b6
        '
        Me.LnkLbl4_b6.AutoSize = True
        Me.LnkLbl4_b6.Location = New System.Drawing.Point(468, 300)
        Me.LnkLbl4_b6.Name = "LnkLbl4_b6"
        Me.LnkLbl4_b6.Size = New System.Drawing.Size(89, 12)
        Me.LnkLbl4_b6.TabIndex = 107
        Me.LnkLbl4_b6.TabStop = True
        Me.LnkLbl4_b6.Text = "记件工资汇总表"
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(436, 300)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 106
        Me.PictureBox19.TabStop = False
        '
        'LnkLbl4_queJd2
        '
        Me.LnkLbl4_queJd2.AutoSize = True
        Me.LnkLbl4_queJd2.Location = New System.Drawing.Point(360, 368)
        Me.LnkLbl4_queJd2.Name = "LnkLbl4_queJd2"
        Me.LnkLbl4_queJd2.Size = New System.Drawing.Size(107, 12)
        Me.LnkLbl4_queJd2.TabIndex = 105
        Me.LnkLbl4_queJd2.TabStop = True
        Me.LnkLbl4_queJd2.Text = "定单进度标记/查询"
        '
        'PictureBox52
        '
        Me.PictureBox52.Image = CType(resources.GetObject("PictureBox52.Image"), System.Drawing.Image)
        Me.PictureBox52.Location = New System.Drawing.Point(332, 364)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox52.TabIndex = 104
        Me.PictureBox52.TabStop = False
        '
        'LnkLbl4_queJd
        '
        Me.LnkLbl4_queJd.AutoSize = True
        Me.LnkLbl4_queJd.Location = New System.Drawing.Point(240, 368)
        Me.LnkLbl4_queJd.Name = "LnkLbl4_queJd"
        Me.LnkLbl4_queJd.Size = New System.Drawing.Size(77, 12)
        Me.LnkLbl4_queJd.TabIndex = 103
        Me.LnkLbl4_queJd.TabStop = True
        Me.LnkLbl4_queJd.Text = "查询工序进度"
        '
        'PictureBox27
        '
        Me.PictureBox27.Image = CType(resources.GetObject("PictureBox27.Image"), System.Drawing.Image)
        Me.PictureBox27.Location = New System.Drawing.Point(212, 365)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox27.TabIndex = 102
        Me.PictureBox27.TabStop = False
        '
        'LnkLbl4_3
        '
        Me.LnkLbl4_3.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl4_3.Image = CType(resources.GetObject("LnkLbl4_3.Image"), System.Drawing.Image)
        Me.LnkLbl4_3.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_3.Location = New System.Drawing.Point(88, 248)
        Me.LnkLbl4_3.Name = "LnkLbl4_3"
        Me.LnkLbl4_3.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_3.TabIndex = 101
        Me.LnkLbl4_3.TabStop = True
        Me.LnkLbl4_3.Text = "印后排班"
        Me.LnkLbl4_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_chk
        '
        Me.LnkLbl4_chk.AutoSize = True
        Me.LnkLbl4_chk.Location = New System.Drawing.Point(112, 368)
        Me.LnkLbl4_chk.Name = "LnkLbl4_chk"
        Me.LnkLbl4_chk.Size = New System.Drawing.Size(83, 12)
        Me.LnkLbl4_chk.TabIndex = 94
        Me.LnkLbl4_chk.TabStop = True
        Me.LnkLbl4_chk.Text = "工单查看/修改"
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(84, 365)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 93
        Me.PictureBox16.TabStop = False
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(20, 352)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(660, 1)
        Me.Label12.TabIndex = 74
        '
        'LnkLbl4_5
        '
        Me.LnkLbl4_5.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl4_5.Image = CType(resources.GetObject("LnkLbl4_5.Image"), System.Drawing.Image)
        Me.LnkLbl4_5.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_5.Location = New System.Drawing.Point(88, 152)
        Me.LnkLbl4_5.Name = "LnkLbl4_5"
        Me.LnkLbl4_5.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_5.TabIndex = 73
        Me.LnkLbl4_5.TabStop = True
        Me.LnkLbl4_5.Text = "印刷排班"
        Me.LnkLbl4_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_2
        '
        Me.LnkLbl4_2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LnkLbl4_2.Image = CType(resources.GetObject("LnkLbl4_2.Image"), System.Drawing.Image)
        Me.LnkLbl4_2.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_2.Location = New System.Drawing.Point(252, 56)
        Me.LnkLbl4_2.Name = "LnkLbl4_2"
        Me.LnkLbl4_2.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_2.TabIndex = 71
        Me.LnkLbl4_2.TabStop = True
        Me.LnkLbl4_2.Text = "生产日报表"
        Me.LnkLbl4_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_1
        '
        Me.LnkLbl4_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LnkLbl4_1.Image = CType(resources.GetObject("LnkLbl4_1.Image"), System.Drawing.Image)
        Me.LnkLbl4_1.LinkColor = System.Drawing.Color.White
        Me.LnkLbl4_1.Location = New System.Drawing.Point(88, 56)
        Me.LnkLbl4_1.Name = "LnkLbl4_1"
        Me.LnkLbl4_1.Size = New System.Drawing.Size(110, 40)
        Me.LnkLbl4_1.TabIndex = 69
        Me.LnkLbl4_1.TabStop = True
        Me.LnkLbl4_1.Text = "生产工单"
        Me.LnkLbl4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLbl4_c1
        '
        Me.LnkLbl4_c1.AutoSize = True
        Me.LnkLbl4_c1.BackColor = System.Drawing.SystemColors.Window
        Me.LnkLbl4_c1.Location = New System.Drawing.Point(468, 56)
        Me.LnkLbl4_c1.Name = "LnkLbl4_c1"
        Me.LnkLbl4_c1.Size = New System.Drawing.Size(113, 12)
        Me.LnkLbl4_c1.TabIndex = 57
        Me.LnkLbl4_c1.TabStop = True
        Me.LnkLbl4_c1.Text = "生产日报表统计查询"
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox34.Image = CType(resources.GetObject("PictureBox34.Image"), System.Drawing.Image)
        Me.PictureBox34.Location = New System.Drawing.Point(436, 56)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox34.TabIndex = 54
        Me.PictureBox34.TabStop = False
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(404, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1, 312)
        Me.Label13.TabIndex = 53
        '
        'PlLiucheng
        '
        Me.PlLiucheng.Controls.Add(Me.LinkLc16)
        Me.PlLiucheng.Controls.Add(Me.LinkLc14)
        Me.PlLiucheng.Controls.Add(Me.LinkLc12)
        Me.PlLiucheng.Controls.Add(Me.LinkLc11)
        Me.PlLiucheng.Controls.Add(Me.LinkLc10)
        Me.PlLiucheng.Controls.Add(Me.LinkLc9)
        Me.PlLiucheng.Controls.Add(Me.LinkLc8)
        Me.PlLiucheng.Controls.Add(Me.LinkLc7)
        Me.PlLiucheng.Controls.Add(Me.LinkLc6)
        Me.PlLiucheng.Controls.Add(Me.LinkLc5)
        Me.PlLiucheng.Controls.Add(Me.LinkLc4)
        Me.PlLiucheng.Controls.Add(Me.LinkLc1)
        Me.PlLiucheng.Controls.Add(Me.LinkLc2)
        Me.PlLiucheng.Controls.Add(Me.LinkLc3)
        Me.PlLiucheng.Controls.Add(Me.LinkLc13)
        Me.PlLiucheng.Controls.Add(Me.LinkLc15)
        Me.PlLiucheng.Controls.Add(Me.LinkLc17)
        Me.PlLiucheng.Controls.Add(Me.picboxLc)
        Me.PlLiucheng.Location = New System.Drawing.Point(228, 122)
        Me.PlLiucheng.Name = "PlLiucheng"
        Me.PlLiucheng.Size = New System.Drawing.Size(684, 440)
        Me.PlLiucheng.TabIndex = 11
        '
        'LinkLc16
        '
        Me.LinkLc16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc16.Location = New System.Drawing.Point(540, 256)
        Me.LinkLc16.Name = "LinkLc16"
        Me.LinkLc16.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc16.TabIndex = 23
        Me.LinkLc16.TabStop = True
        Me.LinkLc16.Text = "应收款明细表"
        '
        'LinkLc14
        '
        Me.LinkLc14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc14.Location = New System.Drawing.Point(544, 116)
        Me.LinkLc14.Name = "LinkLc14"
        Me.LinkLc14.Size = New System.Drawing.Size(72, 20)
        Me.LinkLc14.TabIndex = 22
        Me.LinkLc14.TabStop = True
        Me.LinkLc14.Text = "外加工付款"
        '
        'LinkLc12
        '
        Me.LinkLc12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc12.Location = New System.Drawing.Point(356, 356)
        Me.LinkLc12.Name = "LinkLc12"
        Me.LinkLc12.Size = New System.Drawing.Size(60, 20)
        Me.LinkLc12.TabIndex = 21
        Me.LinkLc12.TabStop = True
        Me.LinkLc12.Text = "销售收款"
        '
        'LinkLc11
        '
        Me.LinkLc11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc11.Location = New System.Drawing.Point(356, 280)
        Me.LinkLc11.Name = "LinkLc11"
        Me.LinkLc11.Size = New System.Drawing.Size(64, 20)
        Me.LinkLc11.TabIndex = 20
        Me.LinkLc11.TabStop = True
        Me.LinkLc11.Text = "采购付款"
        '
        'LinkLc10
        '
        Me.LinkLc10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc10.Location = New System.Drawing.Point(344, 196)
        Me.LinkLc10.Name = "LinkLc10"
        Me.LinkLc10.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc10.TabIndex = 19
        Me.LinkLc10.TabStop = True
        Me.LinkLc10.Text = "材料采购入库"
        '
        'LinkLc9
        '
        Me.LinkLc9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc9.Location = New System.Drawing.Point(344, 116)
        Me.LinkLc9.Name = "LinkLc9"
        Me.LinkLc9.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc9.TabIndex = 18
        Me.LinkLc9.TabStop = True
        Me.LinkLc9.Text = "材料领料出库"
        '
        'LinkLc8
        '
        Me.LinkLc8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc8.Location = New System.Drawing.Point(340, 40)
        Me.LinkLc8.Name = "LinkLc8"
        Me.LinkLc8.Size = New System.Drawing.Size(100, 20)
        Me.LinkLc8.TabIndex = 17
        Me.LinkLc8.TabStop = True
        Me.LinkLc8.Text = "编制生产施工单"
        '
        'LinkLc7
        '
        Me.LinkLc7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc7.Location = New System.Drawing.Point(144, 356)
        Me.LinkLc7.Name = "LinkLc7"
        Me.LinkLc7.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc7.TabIndex = 16
        Me.LinkLc7.TabStop = True
        Me.LinkLc7.Text = "录入销售定单"
        '
        'LinkLc6
        '
        Me.LinkLc6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc6.Location = New System.Drawing.Point(144, 276)
        Me.LinkLc6.Name = "LinkLc6"
        Me.LinkLc6.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc6.TabIndex = 15
        Me.LinkLc6.TabStop = True
        Me.LinkLc6.Text = "材料档案设置"
        '
        'LinkLc5
        '
        Me.LinkLc5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc5.Location = New System.Drawing.Point(132, 216)
        Me.LinkLc5.Name = "LinkLc5"
        Me.LinkLc5.Size = New System.Drawing.Size(112, 20)
        Me.LinkLc5.TabIndex = 14
        Me.LinkLc5.TabStop = True
        Me.LinkLc5.Text = "外协单位档案设置"
        '
        'LinkLc4
        '
        Me.LinkLc4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc4.Location = New System.Drawing.Point(136, 196)
        Me.LinkLc4.Name = "LinkLc4"
        Me.LinkLc4.Size = New System.Drawing.Size(96, 20)
        Me.LinkLc4.TabIndex = 13
        Me.LinkLc4.TabStop = True
        Me.LinkLc4.Text = "供应商档案设置"
        '
        'LinkLc1
        '
        Me.LinkLc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc1.Location = New System.Drawing.Point(144, 44)
        Me.LinkLc1.Name = "LinkLc1"
        Me.LinkLc1.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc1.TabIndex = 1
        Me.LinkLc1.TabStop = True
        Me.LinkLc1.Text = "员工档案设置"
        '
        'LinkLc2
        '
        Me.LinkLc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc2.Location = New System.Drawing.Point(156, 116)
        Me.LinkLc2.Name = "LinkLc2"
        Me.LinkLc2.Size = New System.Drawing.Size(56, 20)
        Me.LinkLc2.TabIndex = 12
        Me.LinkLc2.TabStop = True
        Me.LinkLc2.Text = "用户设置"
        '
        'LinkLc3
        '
        Me.LinkLc3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc3.Location = New System.Drawing.Point(132, 176)
        Me.LinkLc3.Name = "LinkLc3"
        Me.LinkLc3.Size = New System.Drawing.Size(112, 20)
        Me.LinkLc3.TabIndex = 12
        Me.LinkLc3.TabStop = True
        Me.LinkLc3.Text = "销售客户档案设置"
        '
        'LinkLc13
        '
        Me.LinkLc13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc13.Location = New System.Drawing.Point(536, 40)
        Me.LinkLc13.Name = "LinkLc13"
        Me.LinkLc13.Size = New System.Drawing.Size(96, 20)
        Me.LinkLc13.TabIndex = 12
        Me.LinkLc13.TabStop = True
        Me.LinkLc13.Text = "印后发外通知单"
        '
        'LinkLc15
        '
        Me.LinkLc15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc15.Location = New System.Drawing.Point(540, 208)
        Me.LinkLc15.Name = "LinkLc15"
        Me.LinkLc15.Size = New System.Drawing.Size(88, 20)
        Me.LinkLc15.TabIndex = 12
        Me.LinkLc15.TabStop = True
        Me.LinkLc15.Text = "材料库存查询"
        '
        'LinkLc17
        '
        Me.LinkLc17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLc17.Location = New System.Drawing.Point(540, 300)
        Me.LinkLc17.Name = "LinkLc17"
        Me.LinkLc17.Size = New System.Drawing.Size(88, 28)
        Me.LinkLc17.TabIndex = 12
        Me.LinkLc17.TabStop = True
        Me.LinkLc17.Text = "应收款汇总表（以定单计）"
        '
        'picboxLc
        '
        Me.picboxLc.Image = CType(resources.GetObject("picboxLc.Image"), System.Drawing.Image)
        Me.picboxLc.Location = New System.Drawing.Point(2, 2)
        Me.picboxLc.Name = "picboxLc"
        Me.picboxLc.Size = New System.Drawing.Size(680, 436)
        Me.picboxLc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picboxLc.TabIndex = 0
        Me.picboxLc.TabStop = False
        '
        'PicMain
        '
        Me.PicMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicMain.Image = CType(resources.GetObject("PicMain.Image"), System.Drawing.Image)
        Me.PicMain.Location = New System.Drawing.Point(0, 0)
        Me.PicMain.Name = "PicMain"
        Me.PicMain.Size = New System.Drawing.Size(1016, 645)
        Me.PicMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain.TabIndex = 10
        Me.PicMain.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 360000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripT1, Me.ToolStripT2, Me.ToolStripT3, Me.ToolStripT4})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripT1
        '
        Me.ToolStripT1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI51, Me.MsMenuI52, Me.ToolStripSeparator1, Me.MsMenuI56, Me.MsMenuI54, Me.ToolStripSeparator2, Me.MsMenuI55, Me.MsMenuI57, Me.MsMenuI58})
        Me.ToolStripT1.Name = "ToolStripT1"
        Me.ToolStripT1.Size = New System.Drawing.Size(119, 20)
        Me.ToolStripT1.Text = "系统与数据维护(&M)"
        '
        'MsMenuI51
        '
        Me.MsMenuI51.Name = "MsMenuI51"
        Me.MsMenuI51.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI51.Text = "用户设置"
        '
        'MsMenuI52
        '
        Me.MsMenuI52.Name = "MsMenuI52"
        Me.MsMenuI52.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI52.Text = "更改密码"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'MsMenuI56
        '
        Me.MsMenuI56.Name = "MsMenuI56"
        Me.MsMenuI56.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI56.Text = "业务数据清理"
        '
        'MsMenuI54
        '
        Me.MsMenuI54.Name = "MsMenuI54"
        Me.MsMenuI54.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI54.Text = "业务数据清理并结转期初"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(199, 6)
        '
        'MsMenuI55
        '
        Me.MsMenuI55.Name = "MsMenuI55"
        Me.MsMenuI55.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI55.Text = "单据属性设置"
        '
        'MsMenuI57
        '
        Me.MsMenuI57.Name = "MsMenuI57"
        Me.MsMenuI57.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI57.Text = "辅助项目设置"
        '
        'MsMenuI58
        '
        Me.MsMenuI58.Name = "MsMenuI58"
        Me.MsMenuI58.Size = New System.Drawing.Size(202, 22)
        Me.MsMenuI58.Text = "系统设置"
        '
        'ToolStripT2
        '
        Me.ToolStripT2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI43, Me.MsM41, Me.MsMenuI442, Me.ToolStripSeparator4, Me.MsM42, Me.ToolStripSeparator5, Me.MsM43, Me.MsM44})
        Me.ToolStripT2.Name = "ToolStripT2"
        Me.ToolStripT2.Size = New System.Drawing.Size(83, 20)
        Me.ToolStripT2.Text = "基本档案(&A)"
        '
        'MsMenuI43
        '
        Me.MsMenuI43.Name = "MsMenuI43"
        Me.MsMenuI43.Size = New System.Drawing.Size(148, 22)
        Me.MsMenuI43.Text = "员工档案设置"
        '
        'MsM41
        '
        Me.MsM41.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI411, Me.MsMenuI48, Me.ToolStripSeparator3, Me.MsMenuI412, Me.MsMenuI413})
        Me.MsM41.Name = "MsM41"
        Me.MsM41.Size = New System.Drawing.Size(148, 22)
        Me.MsM41.Text = "客户档案管理"
        '
        'MsMenuI411
        '
        Me.MsMenuI411.Name = "MsMenuI411"
        Me.MsMenuI411.Size = New System.Drawing.Size(154, 22)
        Me.MsMenuI411.Text = "销售客户管理"
        '
        'MsMenuI48
        '
        Me.MsMenuI48.Name = "MsMenuI48"
        Me.MsMenuI48.Size = New System.Drawing.Size(154, 22)
        Me.MsMenuI48.Text = "分支机构设置"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(151, 6)
        '
        'MsMenuI412
        '
        Me.MsMenuI412.Name = "MsMenuI412"
        Me.MsMenuI412.Size = New System.Drawing.Size(154, 22)
        Me.MsMenuI412.Text = "供应商管理"
        '
        'MsMenuI413
        '
        Me.MsMenuI413.Name = "MsMenuI413"
        Me.MsMenuI413.Size = New System.Drawing.Size(154, 22)
        Me.MsMenuI413.Text = "外加工单位管理"
        '
        'MsMenuI442
        '
        Me.MsMenuI442.Name = "MsMenuI442"
        Me.MsMenuI442.Size = New System.Drawing.Size(148, 22)
        Me.MsMenuI442.Text = "材料档案设置"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(145, 6)
        '
        'MsM42
        '
        Me.MsM42.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI471, Me.MsMenuI472})
        Me.MsM42.Name = "MsM42"
        Me.MsM42.Size = New System.Drawing.Size(148, 22)
        Me.MsM42.Text = "设备档案设置"
        '
        'MsMenuI471
        '
        Me.MsMenuI471.Name = "MsMenuI471"
        Me.MsMenuI471.Size = New System.Drawing.Size(118, 22)
        Me.MsMenuI471.Text = "设备档案"
        '
        'MsMenuI472
        '
        Me.MsMenuI472.Name = "MsMenuI472"
        Me.MsMenuI472.Size = New System.Drawing.Size(118, 22)
        Me.MsMenuI472.Text = "保养条目"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(145, 6)
        '
        'MsM43
        '
        Me.MsM43.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI452, Me.MsMenuI454, Me.MsMenuI456, Me.ToolStripSeparator6, Me.MsMenuI457})
        Me.MsM43.Name = "MsM43"
        Me.MsM43.Size = New System.Drawing.Size(148, 22)
        Me.MsM43.Text = "工序/工价设置"
        '
        'MsMenuI452
        '
        Me.MsMenuI452.Name = "MsMenuI452"
        Me.MsMenuI452.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI452.Text = "印前工价设置"
        '
        'MsMenuI454
        '
        Me.MsMenuI454.Name = "MsMenuI454"
        Me.MsMenuI454.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI454.Text = "印刷工价设置"
        '
        'MsMenuI456
        '
        Me.MsMenuI456.Name = "MsMenuI456"
        Me.MsMenuI456.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI456.Text = "印后工价设置"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(139, 6)
        '
        'MsMenuI457
        '
        Me.MsMenuI457.Name = "MsMenuI457"
        Me.MsMenuI457.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI457.Text = "装订工价设置"
        '
        'MsM44
        '
        Me.MsM44.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI4581, Me.MsMenuI4583})
        Me.MsM44.Name = "MsM44"
        Me.MsM44.Size = New System.Drawing.Size(148, 22)
        Me.MsM44.Text = "其它"
        '
        'MsMenuI4581
        '
        Me.MsMenuI4581.Name = "MsMenuI4581"
        Me.MsMenuI4581.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI4581.Text = "规格尺寸设置"
        '
        'MsMenuI4583
        '
        Me.MsMenuI4583.Name = "MsMenuI4583"
        Me.MsMenuI4583.Size = New System.Drawing.Size(142, 22)
        Me.MsMenuI4583.Text = "纸张规度设置"
        '
        'ToolStripT3
        '
        Me.ToolStripT3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuIM10, Me.ToolStripSeparator7, Me.MsMenuIM9, Me.ToolStripSeparator8, Me.MsMenuI75})
        Me.ToolStripT3.Name = "ToolStripT3"
        Me.ToolStripT3.Size = New System.Drawing.Size(59, 20)
        Me.ToolStripT3.Text = "工具(&T)"
        '
        'MsMenuIM10
        '
        Me.MsMenuIM10.Name = "MsMenuIM10"
        Me.MsMenuIM10.Size = New System.Drawing.Size(118, 22)
        Me.MsMenuIM10.Text = "短信平台"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(115, 6)
        '
        'MsMenuIM9
        '
        Me.MsMenuIM9.Name = "MsMenuIM9"
        Me.MsMenuIM9.Size = New System.Drawing.Size(118, 22)
        Me.MsMenuIM9.Text = "开纸助手"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(115, 6)
        '
        'MsMenuI75
        '
        Me.MsMenuI75.Name = "MsMenuI75"
        Me.MsMenuI75.Size = New System.Drawing.Size(118, 22)
        Me.MsMenuI75.Text = "留言板"
        '
        'ToolStripT4
        '
        Me.ToolStripT4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsMenuI71, Me.ToolStripSeparator9, Me.MsMenuI74, Me.ToolStripSeparator10, Me.MsMenuI62, Me.ToolStripSeparator11, Me.MsMenuI64, Me.MsMenuI63})
        Me.ToolStripT4.Name = "ToolStripT4"
        Me.ToolStripT4.Size = New System.Drawing.Size(89, 20)
        Me.ToolStripT4.Text = "帮助/其他(&H)"
        '
        'MsMenuI71
        '
        Me.MsMenuI71.Name = "MsMenuI71"
        Me.MsMenuI71.Size = New System.Drawing.Size(130, 22)
        Me.MsMenuI71.Text = "帮助内容"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(127, 6)
        '
        'MsMenuI74
        '
        Me.MsMenuI74.Name = "MsMenuI74"
        Me.MsMenuI74.Size = New System.Drawing.Size(130, 22)
        Me.MsMenuI74.Text = "关于本系统"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(127, 6)
        '
        'MsMenuI62
        '
        Me.MsMenuI62.Name = "MsMenuI62"
        Me.MsMenuI62.Size = New System.Drawing.Size(130, 22)
        Me.MsMenuI62.Text = "更改用户"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(127, 6)
        '
        'MsMenuI64
        '
        Me.MsMenuI64.Name = "MsMenuI64"
        Me.MsMenuI64.Size = New System.Drawing.Size(130, 22)
        Me.MsMenuI64.Text = "软件升级"
        '
        'MsMenuI63
        '
        Me.MsMenuI63.Name = "MsMenuI63"
        Me.MsMenuI63.Size = New System.Drawing.Size(130, 22)
        Me.MsMenuI63.Text = "简易流程"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1016, 693)
        Me.Controls.Add(Me.PalRight)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "JPE3印刷简约ERP系统"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictTool8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PalRight.ResumeLayout(False)
        Me.PalRight.PerformLayout()
        Me.PaLb8.ResumeLayout(False)
        Me.PaLb8.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb5.ResumeLayout(False)
        Me.PaLb5.PerformLayout()
        CType(Me.PictureBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox87, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb3.ResumeLayout(False)
        Me.PaLb3.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb2.ResumeLayout(False)
        Me.PaLb2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb1.ResumeLayout(False)
        Me.PaLb1.PerformLayout()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb6.ResumeLayout(False)
        Me.PaLb6.PerformLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaLb4.ResumeLayout(False)
        Me.PaLb4.PerformLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlLiucheng.ResumeLayout(False)
        Me.PlLiucheng.PerformLayout()
        CType(Me.picboxLc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
