Option Strict Off
Option Explicit On
''' <summary>
''' 挂历报价/下单: a wall calendar, its cover, its month sheets and its binding: the brochure window
''' (frmJiaHua) with this product. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaGuaLi
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        kindStr = "挂历"
        goodsMetering = "本"
        txtGoodsNameIni.Text = "挂历"
        Me.Text = "挂历计价"
    End Sub
End Class
