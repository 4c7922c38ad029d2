Option Strict Off
Option Explicit On
''' <summary>
''' 单张报价/下单: a single sheet (flyer, poster), one leaf a copy laid out by its spec: the brochure
''' window (frmJiaHua) with this product alone. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaDan
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        kindStr = "单张"
        goodsMetering = "张"
        oneLeaf = True
        txtGoodsNameIni.Text = "单张"
        TabPage2.Text = "单张"
        Me.Text = "单张计价"
    End Sub
End Class
