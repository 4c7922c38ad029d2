Option Strict Off
Option Explicit On
''' <summary>
''' 联单报价/下单: books of multi-part forms, a cover, the leaves of the sets and the book's binding:
''' the brochure window (frmJiaHua) with this product. The main window opens it with Show and sets nothing.
''' </summary>
Public Class frmJiaLianDan
    Inherits frmJiaHua

    Public Sub New()
        MyBase.New()
        kindStr = "联单"
        goodsMetering = "本"
        txtGoodsNameIni.Text = "联单"
        Me.Text = "联单计价"
    End Sub
End Class
