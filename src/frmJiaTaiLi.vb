Option Strict Off
Option Explicit On
''' <summary>
''' 台历报价/下单: a desk calendar, its stand priced as the cover, its pages and its binding: the
''' brochure window (frmJiaHua) with this product. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaTaiLi
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        kindStr = "台历"
        goodsMetering = "本"
        txtGoodsNameIni.Text = "台历"
        TabPage1.Text = "台架"
        Me.Text = "台历计价"
    End Sub
End Class
