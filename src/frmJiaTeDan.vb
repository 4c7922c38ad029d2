Option Strict Off
Option Explicit On
''' <summary>
''' 不干胶报价/下单: self-adhesive labels of the size entered, cut across a roll (comJuankaidu) and
''' the paper priced by area and weight (GetUnitFei's ZhiLei 3): the brochure window (frmJiaHua) with
''' this product alone. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaTeDan
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        kindStr = "不干胶"
        goodsMetering = "张"
        oneLeaf = True
        zhiLei = 3
        txtGoodsNameIni.Text = "不干胶"
        TabPage2.Text = "不干胶"
        Me.Text = "不干胶计价"
    End Sub
End Class
