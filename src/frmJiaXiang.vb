Option Strict Off
Option Explicit On
''' <summary>
''' 纸箱/盒（用卷筒纸分切）报价/下单: the box window (frmJiaHe) on roll paper: the blank is cut
''' across the roll (comJuankaidu) and the paper priced by area and weight (GetUnitFei's ZhiLei 3).
''' The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaXiang
    Inherits frmJiaHe

    Public Sub New()
        MyBase.New()
        kindStr = "纸箱"
        zhiLei = 3
        txtGoodsNameIni.Text = "纸箱"
        TabPage2.Text = "纸箱"
        Me.Text = "纸箱/盒（用卷筒纸分切）计价"
    End Sub
End Class
