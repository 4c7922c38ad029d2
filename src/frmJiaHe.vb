Option Strict Off
Option Explicit On
''' <summary>
''' 纸盒报价/下单: a folding box (独角销 瓜子扣, as DrawHx1 draws it) priced as one leaf, its flat
''' blank, worked out from the box's length, width, height, glue flap and tuck flap. frmJiaHua lays
''' the blank out on the paper as a piece of its own size; the 盒型 page draws the blank. frmJiaDai
''' and frmJiaXiang are this window with a bag's blank and with roll paper. The main window opens it
''' with Show and sets nothing.
''' </summary>
Partial Public Class frmJiaHe
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        kindStr = "纸盒"
        goodsMetering = "个"
        oneLeaf = True
        txtGoodsNameIni.Text = "纸盒"
        TabPage2.Text = "纸盒"
        ' The size is the blank's, worked out from the box's, and so is the cut of the paper.
        Label98.Text = "展开尺寸："
        txtBenA.ReadOnly = True
        txtBenB.ReadOnly = True
        ComBenGuige.Enabled = False
        Label6.Visible = False
        ComBenKaiZhi.Visible = False
        For Each hxTxt As TextBox In New TextBox() {txtHxA, txtHxB, txtHxC, txtHxD, txtHxE}
            AddHandler hxTxt.Validating, AddressOf ComOrTxt_Validating
        Next
    End Sub

    ''' <summary>Length a, width b, height c, glue flap d and tuck flap e, in mm.</summary>
    Private Function HxSize() As Double()
        Return New Double() {Val(txtHxA.Text), Val(txtHxB.Text), Val(txtHxC.Text), Val(txtHxD.Text), Val(txtHxE.Text)}
    End Function

    ''' <summary>The flat blank: panels d, a, b, a, b across and e, b, c, b, e down, as DrawHx1 draws them.</summary>
    Protected Overridable Sub BlankSize(ByVal s() As Double, ByRef w As Double, ByRef h As Double)
        w = s(3) + 2 * s(0) + 2 * s(1)
        h = 2 * s(4) + 2 * s(1) + s(2)
    End Sub

    Protected Overrides Function SizeMissing() As String
        Dim s() As Double = HxSize()
        If s(0) > 0 And s(1) > 0 And s(2) > 0 Then Return ""
        Return "请输入长、宽、高！"
    End Function

    ''' <summary>The blank, in whole millimetres up, is the piece laid out; the spec is the box's size.</summary>
    Protected Overrides Function LeafLayout(ByVal zhiIndex As Integer, ByRef iniVer As Integer, ByRef yzVer As Integer, ByRef mj As Double) As Boolean
        Dim s() As Double = HxSize()
        Dim w, h As Double
        BlankSize(s, w, h)
        ComBenGuige.Text = s(0) & "X" & s(1) & "X" & s(2)
        txtBenA.Text = CStr(Math.Ceiling(w))
        txtBenB.Text = CStr(Math.Ceiling(h))
        Return MyBase.LeafLayout(zhiIndex, iniVer, yzVer, mj)
    End Function

    Private Sub txtHx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHxA.TextChanged, txtHxB.TextChanged, txtHxC.TextChanged, txtHxD.TextChanged, txtHxE.TextChanged
        PalHx.Invalidate()
    End Sub

    Private Sub PalHx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PalHx.Paint
        Dim s() As Double = HxSize()
        Dim w, h As Double
        BlankSize(s, w, h)
        ' Scaled into the panel, 8 pixels in from its corner.
        DrawHx1(e.Graphics, 8, 8, s(0), s(1), s(2), s(3), s(4), 0, Math.Max(w / (PalHx.Width - 16), h / (PalHx.Height - 16)), 0)
    End Sub
End Class
