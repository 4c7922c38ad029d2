' Prints a single-page A4 portrait quotation from an array of strings, through a modal print
' preview. PrnResult copies the strings and two font sizes into fields, sets the paper and
' margins, then shows the preview. The preview raises PrintPage, and its handler reads those
' fields and draws every item at a fixed offset from the left margin. The handler runs only during
' ShowDialog, so the fields must be assigned before that call, and PrnResult does this. The
' footer's company details come from shared fields on Module1.
Imports System.Drawing.Printing

Public Class PrnBJTable
    ''' <summary>
    ''' Positional data read by the handler at indices 0 to 16, so an array with fewer than 17
    ''' elements raises IndexOutOfRangeException while the page is drawn; items 10 and 16 may span
    ''' several lines.
    ''' </summary>
    Dim txtResult() As String
    ''' <summary>
    ''' Title size in points; it also scales the title's centering estimate.
    ''' </summary>
    Dim biaotiZh As Integer
    ''' <summary>
    ''' Body size in points, shared by the bold label font and the regular value font.
    ''' </summary>
    Dim zhenwenZh As Integer
    ''' <summary>
    ''' WithEvents lets the Handles clause on pdoc2_PrintPage receive this document's events; the
    ''' same instance is reused on every call.
    ''' </summary>
    Private WithEvents pdoc2 As New PrintDocument

    Public Sub PrnResult(ByVal txtRes() As String, ByVal bzh As Integer, ByVal zzh As Integer)
        pdoc2.DocumentName = "报价单"

        txtResult = txtRes
        biaotiZh = bzh
        zhenwenZh = zzh
        ' PaperSize takes hundredths of an inch, so 8.26 by 11.69 inches becomes 826 by 1169.
        Dim pg2 As New Drawing.Printing.PaperSize("A4", 8.26 * 100, 11.69 * 100)
        ' The arguments are left, right, top, bottom, so only left and top are 50; MarginBounds is
        ' then 776 wide, which the title centering uses.
        Dim pm2 As New Drawing.Printing.Margins(50, 0, 50, 0)

        pdoc2.DefaultPageSettings.Landscape = False
        pdoc2.DefaultPageSettings.PaperSize = pg2
        pdoc2.DefaultPageSettings.Margins = pm2

        Dim PrintPreviewDialog As New PrintPreviewDialog()
        PrintPreviewDialog.WindowState = FormWindowState.Maximized
        PrintPreviewDialog.PrintPreviewControl.Zoom = 1
        PrintPreviewDialog.Document = pdoc2
        ' This blocks until the preview closes. PrintPage fires during it to render the preview,
        ' and again if the user prints from it, so the fields stay in use until this returns.
        PrintPreviewDialog.ShowDialog()
        PrintPreviewDialog.Dispose()

    End Sub

    Private Sub pdoc2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc2.PrintPage
        Dim leftMargin As Integer = e.MarginBounds.Left
        ' Vertical cursor in hundredths of an inch, advanced after every row.
        Dim topMargin As Integer = e.MarginBounds.Top + 20
        Dim zx As Integer
        Dim i As Integer
        Dim tbFont As Font = New Font("Arial", biaotiZh, FontStyle.Bold)
        Dim tFont As Font = New Font("Arial", zhenwenZh, FontStyle.Bold)
        Dim lFont As Font = New Font("Arial", zhenwenZh)

        ' Estimates the title's width as characters × title size × 1.5 instead of measuring it.
        ' Example: 10 characters at size 20 give 300, so zx = (776 − 300) / 2 = 238.
        zx = (e.MarginBounds.Width - (Len(txtResult(0)) * biaotiZh * 1.5)) / 2
        e.Graphics.DrawString(txtResult(0), tbFont, Brushes.Black, zx, topMargin)
        topMargin += 80
        e.Graphics.DrawString("报价单号：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(1), lFont, Brushes.Black, leftMargin + 100, topMargin)
        e.Graphics.DrawString("报价日期：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawString(txtResult(2), lFont, Brushes.Black, leftMargin + 360 + 100, topMargin)
        topMargin += 30
        e.Graphics.DrawString("客户名称：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(3), lFont, Brushes.Black, leftMargin + 100, topMargin)
        e.Graphics.DrawString("产品名称：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawString(txtResult(4), lFont, Brushes.Black, leftMargin + 360 + 100, topMargin)
        topMargin += 30
        e.Graphics.DrawString("规    格：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(5), lFont, Brushes.Black, leftMargin + 100, topMargin)
        e.Graphics.DrawString("成品尺寸：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawString(txtResult(6), lFont, Brushes.Black, leftMargin + 360 + 100, topMargin)
        topMargin += 40
        ' Price table 720 wide, with rules every 120, labels and values alternating, and text 15
        ' below the row's top; the row is 40 tall.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 40)
        e.Graphics.DrawString("数    量", tFont, Brushes.Black, leftMargin + 10, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 40)
        e.Graphics.DrawString(txtResult(7), lFont, Brushes.Black, leftMargin + 130, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 240, topMargin, leftMargin + 240, topMargin + 40)
        e.Graphics.DrawString("单    价", tFont, Brushes.Black, leftMargin + 250, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360, topMargin, leftMargin + 360, topMargin + 40)
        e.Graphics.DrawString(txtResult(8), lFont, Brushes.Black, leftMargin + 370, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 480, topMargin, leftMargin + 480, topMargin + 40)
        e.Graphics.DrawString("总    价", tFont, Brushes.Black, leftMargin + 490, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 600, topMargin, leftMargin + 600, topMargin + 40)
        e.Graphics.DrawString(txtResult(9), lFont, Brushes.Black, leftMargin + 610, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 40)

        topMargin += 40
        ' Opens the requirements row with only its top rule and its sides at 0, 120 and 720; the
        ' loop below extends those sides for each line of text.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 40)
        e.Graphics.DrawString("加工要求", tFont, Brushes.Black, leftMargin + 10, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 40)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 40)

        Dim KeyChar() As Char = {vbCr, vbLf}
        ' CR and LF are split separately, so each CRLF leaves an empty item that is drawn as a
        ' blank row: "a" CRLF "b" gives three rows. At most 40 items are made, and the 40th keeps
        ' any remaining text. An empty string still yields one item, so at least one row is drawn.
        Dim Zifu() As String = txtResult(10).Split(KeyChar, 40)

        For i = 0 To UBound(Zifu)
            ' The rules are 50 tall but the cursor moves one font height, so successive rules
            ' overlap into one continuous cell border.
            e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 50)
            e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 50)
            e.Graphics.DrawString(Zifu(i), lFont, Brushes.Black, leftMargin + 130, topMargin + 15)
            e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 50)
            ' GetHeight returns a Single and the cursor is an Integer, so each step is rounded.
            topMargin += lFont.GetHeight(e.Graphics)
        Next
        ' This brings the closing rule to the bottom of the last 50-tall rules, 50 below the top
        ' of the last item's row.
        topMargin += 50 - lFont.GetHeight(e.Graphics)
        ' Example with a height of 16 and three items: rows start at T, T+16 and T+32, the cursor
        ' ends at T+48, and adding 34 puts this rule at T+82, which is T+32+50.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        topMargin += 20
        e.Graphics.DrawString("开票方式：", lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(11), lFont, Brushes.Black, leftMargin + 100, topMargin)
        topMargin += 20
        e.Graphics.DrawString("包装方式：", lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(12), lFont, Brushes.Black, leftMargin + 100, topMargin)
        topMargin += 20
        e.Graphics.DrawString("交货方式：", lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(13), lFont, Brushes.Black, leftMargin + 100, topMargin)
        topMargin += 20
        e.Graphics.DrawString("交货日期：", lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(txtResult(14), lFont, Brushes.Black, leftMargin + 100, topMargin)
        topMargin += 30
        e.Graphics.DrawString("备注", tFont, Brushes.Black, leftMargin, topMargin)
        topMargin += 30
        ' At most 12 remark lines, with the 12th keeping the rest; CRLF gives blank lines here
        ' too.
        Dim Msg() As String = txtResult(16).Split(KeyChar, 12)     '处理数据
        For i = 0 To UBound(Msg)      '换行
            e.Graphics.DrawString(Msg(i), lFont, Brushes.Black, leftMargin, topMargin)
            topMargin += lFont.GetHeight(e.Graphics)
        Next

        ' Keeps the footer at 950 or lower, near the bottom of the 1169-tall page, on short
        ' quotes. Longer content pushes it further down, and nothing moves to another page.
        If topMargin < 950 Then
            topMargin = 950
        End If

        e.Graphics.DrawString(Module1.pDanweiName, tFont, Brushes.Black, leftMargin, topMargin)
        topMargin += 20
        e.Graphics.DrawString("地址：" & Module1.pDanweiAddress, lFont, Brushes.Black, leftMargin, topMargin)
        topMargin += 20
        e.Graphics.DrawString("传真：" & Module1.pDanweiFax, lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString("电话：" & Module1.pDanweiPhone, lFont, Brushes.Black, leftMargin + 360, topMargin)
        topMargin += 20
        e.Graphics.DrawString("报价：" & txtResult(15), lFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString("联系电话：", lFont, Brushes.Black, leftMargin + 360, topMargin)
        ' Blank underline for a contact number written by hand.
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 100, topMargin + 15, leftMargin + 720, topMargin + 15)

        ' Reporting no more pages ends the job after this one page.
        e.HasMorePages = False  '表示打印工作完成
        ' The fonts are created anew on every PrintPage call, so they are released here each time.
        tbFont.Dispose()
        tFont.Dispose()
        lFont.Dispose()
    End Sub
End Class
