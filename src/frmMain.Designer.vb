Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        With PlLiucheng
            .Location = New System.Drawing.Point(CInt(228 * Module1.xPingMu / 1024), CInt(122 * Module1.yPingMu / 768))
        End With
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents PictTool6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictTool5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictTool2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictTool4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictTool3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictTool1 As System.Windows.Forms.PictureBox
    Friend WithEvents PalRight As System.Windows.Forms.Panel
    Friend WithEvents PaLb3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents LnkLbl3_c2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl3_c1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PaLb2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LnkLbl2_b3 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents LnkLbl2_c2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl2_c1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PaLb4 As System.Windows.Forms.Panel
    Friend WithEvents LnkLbl4_chk As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LnkLbl4_2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl4_1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PaLb5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox90 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox87 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox70 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox71 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox72 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PaLb1 As System.Windows.Forms.Panel
    Friend WithEvents LnkLbl1_c1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox63 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LnkLbl1_7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl1_4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl1_1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkLbl1_2 As System.Windows.Forms.LinkLabel
End Class
