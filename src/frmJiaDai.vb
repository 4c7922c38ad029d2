Option Strict Off
Option Explicit On
''' <summary>
''' 纸袋报价/下单: the box window (frmJiaHe) with a paper bag's blank: front, side, back and side
''' with the glue flap across; the top fold, the height and the bottom (half the width and the
''' glue flap) down. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaDai
    Inherits frmJiaHe

    Public Sub New()
        MyBase.New()
        kindStr = "纸袋"
        txtGoodsNameIni.Text = "纸袋"
        TabPage2.Text = "纸袋"
        TabHx.Text = "袋型"
        LblHxE.Text = "折边："
        ' The drawing is a box's.
        PalHx.Visible = False
        Me.Text = "纸袋计价"
    End Sub

    Protected Overrides Sub BlankSize(ByVal s() As Double, ByRef w As Double, ByRef h As Double)
        w = 2 * s(0) + 2 * s(1) + s(3)
        h = s(4) + s(2) + s(1) / 2 + s(3)
    End Sub
End Class
