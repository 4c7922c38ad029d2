' Prints a single-page A4 contract through a modal preview, taking the same positional string
' array and font sizes as the quotation printer. PrnResult stores these in fields and sets the
' paper and margins. The PrintPage handler, raised while the preview is open, draws the parties
' block, a bordered product table, terms, remarks and signature lines. The left party's details
' come from shared Module1 fields. The right party gets only a name from the array, with blank
' underlines elsewhere for filling in by hand.
Imports System.Drawing.Printing


Public Class PrnHTTable
    ''' <summary>
    ''' The handler reads indices 0, 2 to 14 and 16, so the array needs at least 17 elements, or
    ''' drawing stops with IndexOutOfRangeException.
    ''' </summary>
    Dim txtResult() As String
    Dim biaotiZh As Integer
    Dim zhenwenZh As Integer
    ''' <summary>
    ''' WithEvents ties this document to pdoc2_PrintPage; the same instance is reused on each call.
    ''' </summary>
    Private WithEvents pdoc2 As New PrintDocument

    Public Sub PrnResult(ByVal txtRes() As String, ByVal bzh As Integer, ByVal zzh As Integer)
        pdoc2.DocumentName = "报价单"

        txtResult = txtRes
        biaotiZh = bzh
        zhenwenZh = zzh
        ' Hundredths of an inch: 826 by 1169 is A4 portrait.
        Dim pg2 As New Drawing.Printing.PaperSize("A4", 8.26 * 100, 11.69 * 100)
        ' The order is left, right, top, bottom, so only left and top are 50, and MarginBounds is
        ' 776 wide.
        Dim pm2 As New Drawing.Printing.Margins(50, 0, 50, 0)

        pdoc2.DefaultPageSettings.Landscape = False
        pdoc2.DefaultPageSettings.PaperSize = pg2
        pdoc2.DefaultPageSettings.Margins = pm2

        Dim PrintPreviewDialog As New PrintPreviewDialog()
        PrintPreviewDialog.WindowState = FormWindowState.Maximized
        PrintPreviewDialog.PrintPreviewControl.Zoom = 1
        PrintPreviewDialog.Document = pdoc2
        ' PrintPage runs inside this modal call, for the preview and for any print started from
        ' it, so the fields above must be set before it.
        PrintPreviewDialog.ShowDialog()
        PrintPreviewDialog.Dispose()

    End Sub

    Private Sub pdoc2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc2.PrintPage
        Dim leftMargin As Integer = e.MarginBounds.Left
        ' Vertical cursor in hundredths of an inch, advanced after each row; every x position in
        ' the body is an offset from leftMargin.
        Dim topMargin As Integer = e.MarginBounds.Top + 20
        Dim zx As Integer
        Dim i As Integer
        Dim tbFont As Font = New Font("Arial", biaotiZh, FontStyle.Bold)
        Dim tFont As Font = New Font("Arial", zhenwenZh, FontStyle.Bold)
        Dim lFont As Font = New Font("Arial", zhenwenZh)

        ' Estimates the width as characters × title size × 1.5. At size 20, a 12-character name
        ' gives 360, so zx = (776 − 360) / 2 = 208.
        zx = (e.MarginBounds.Width - (Len(txtResult(0)) * biaotiZh * 1.5)) / 2
        e.Graphics.DrawString(txtResult(0), tbFont, Brushes.Black, zx, topMargin)
        topMargin += 30
        ' This heading uses a fixed 24 per character instead of the title size: 4 × 24 = 96, so zx
        ' = (776 − 96) / 2 = 340. Changing biaotiZh changes the font but not this offset.
        zx = (e.MarginBounds.Width - (Len("业务合同") * 24)) / 2
        e.Graphics.DrawString("业务合同", tbFont, Brushes.Black, zx, topMargin)

        topMargin += 50
        ' Two columns 360 apart, with labels at each column's start and values 80 further in.
        e.Graphics.DrawString("乙方：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiName, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("甲方：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawString(txtResult(3), lFont, Brushes.Black, leftMargin + 360 + 80, topMargin)
        topMargin += 20
        e.Graphics.DrawString("地址：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiAddress, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("地址：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        ' The right party's address, phone, fax, tax number, bank and account are left as
        ' underlines from 440 to 720, 15 below the row's top, for handwriting.
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)
        topMargin += 20
        e.Graphics.DrawString("电话：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiPhone, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("电话：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)
        topMargin += 20
        e.Graphics.DrawString("传真：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiFax, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("传真：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)
        topMargin += 20
        e.Graphics.DrawString("税号：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiTaxNumber, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("税号：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)
        topMargin += 20
        e.Graphics.DrawString("开户行：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiBank, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("开户行：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)
        topMargin += 20
        e.Graphics.DrawString("帐号：", tFont, Brushes.Black, leftMargin, topMargin)
        e.Graphics.DrawString(Module1.pDanweiCA, lFont, Brushes.Black, leftMargin + 80, topMargin)
        e.Graphics.DrawString("帐号：", tFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 80, topMargin + 15, leftMargin + 720, topMargin + 15)


        topMargin += 50
        e.Graphics.DrawString("经双方协商，同意签定本合同，并遵守如下条款：", lFont, Brushes.Black, leftMargin, topMargin)
        topMargin += 30
        ' Bordered table 720 wide. Each row is 40 tall, with rules at multiples of 120 and text 15
        ' below the row's top.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 40)
        e.Graphics.DrawString("产品名称", tFont, Brushes.Black, leftMargin + 10, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 40)
        e.Graphics.DrawString(txtResult(4), lFont, Brushes.Black, leftMargin + 130, topMargin + 15)
        ' The product name cell spans 120 to 480, with no rules between.
        e.Graphics.DrawLine(Pens.Black, leftMargin + 480, topMargin, leftMargin + 480, topMargin + 40)
        e.Graphics.DrawString("签定日期", tFont, Brushes.Black, leftMargin + 490, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 600, topMargin, leftMargin + 600, topMargin + 40)
        e.Graphics.DrawString(txtResult(2), lFont, Brushes.Black, leftMargin + 610, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 40)
        topMargin += 40
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 40)
        e.Graphics.DrawString("规    格", tFont, Brushes.Black, leftMargin + 10, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 40)
        e.Graphics.DrawString(txtResult(5), lFont, Brushes.Black, leftMargin + 130, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 240, topMargin, leftMargin + 240, topMargin + 40)
        e.Graphics.DrawString("成品尺寸", tFont, Brushes.Black, leftMargin + 250, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360, topMargin, leftMargin + 360, topMargin + 40)
        e.Graphics.DrawString(txtResult(6), lFont, Brushes.Black, leftMargin + 370, topMargin + 15)
        ' The size value runs from 370 to the right edge, with no dividers at 480 or 600 on this
        ' row.
        e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 40)
        topMargin += 40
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
        ' Requirements row: the top rule and three side rules, which the loop below extends for
        ' each line of text.
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin + 720, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 40)
        e.Graphics.DrawString("加工要求", tFont, Brushes.Black, leftMargin + 10, topMargin + 15)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 40)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 40)

        Dim KeyChar() As Char = {vbCr, vbLf}
        ' CR and LF are split separately, so each CRLF leaves an empty item that is drawn as a
        ' blank row. At most 40 items are made, and the last keeps any remainder. An empty string
        ' still yields one row.
        Dim Zifu() As String = txtResult(10).Split(KeyChar, 40)

        For i = 0 To UBound(Zifu)
            ' The rules are 50 tall but the step is the font's height, so they overlap into
            ' continuous cell sides.
            e.Graphics.DrawLine(Pens.Black, leftMargin, topMargin, leftMargin, topMargin + 50)
            e.Graphics.DrawLine(Pens.Black, leftMargin + 120, topMargin, leftMargin + 120, topMargin + 50)
            e.Graphics.DrawString(Zifu(i), lFont, Brushes.Black, leftMargin + 130, topMargin + 15)
            e.Graphics.DrawLine(Pens.Black, leftMargin + 720, topMargin, leftMargin + 720, topMargin + 50)
            ' GetHeight is a Single; adding it to the Integer cursor rounds each step.
            topMargin += lFont.GetHeight(e.Graphics)
        Next
        ' This lines up the closing rule with the bottom of the last 50-tall rules, 50 below the
        ' top of the last item's row.
        topMargin += 50 - lFont.GetHeight(e.Graphics)
        ' Example with a height of 16 and two items: rows start at T and T+16, the cursor ends at
        ' T+32, and adding 34 gives T+66, the bottom of the last 50-tall rule.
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
        ' Up to 12 remark lines, with the last holding any remaining text, blank lines included.
        Dim Msg() As String = txtResult(16).Split(KeyChar, 12)     '处理数据
        For i = 0 To UBound(Msg)      '换行
            e.Graphics.DrawString(Msg(i), lFont, Brushes.Black, leftMargin, topMargin)
            topMargin += lFont.GetHeight(e.Graphics)
        Next

        ' Keeps the signatures at 1000 or lower on the 1169-tall page. Longer content pushes them
        ' further down, with no second page.
        If topMargin < 1000 Then topMargin = 1000
        e.Graphics.DrawString("甲方代表（签章）：", lFont, Brushes.Black, leftMargin, topMargin)
        ' Underline from 180 to 320 after the label, for a handwritten signature; the right-hand
        ' one has the same shape shifted by 360.
        e.Graphics.DrawLine(Pens.Black, leftMargin + 180, topMargin + 15, leftMargin + 180 + 140, topMargin + 15)
        e.Graphics.DrawString("乙方代表（签章）：", lFont, Brushes.Black, leftMargin + 360, topMargin)
        e.Graphics.DrawLine(Pens.Black, leftMargin + 360 + 180, topMargin + 15, leftMargin + 360 + 140 + 180, topMargin + 15)
        topMargin += 40
        ' The spaces between the year, month and day characters leave room to write the date.
        e.Graphics.DrawString("年        月        日", lFont, Brushes.Black, leftMargin + 100, topMargin)
        e.Graphics.DrawString("年        月        日", lFont, Brushes.Black, leftMargin + 460, topMargin)

        ' Reporting no more pages ends the job after this single page.
        e.HasMorePages = False  '表示打印工作完成
        ' The fonts are created on every PrintPage call and released before it returns.
        tbFont.Dispose()
        tFont.Dispose()
        lFont.Dispose()
    End Sub
End Class
