' Renders a receipt/payment voucher as a single preview page from a string array passed to
' PrnResult. The array is stored in a field. The PrintPage handler then draws the company name,
' title, number, labelled fields, amount box, remarks and signature labels at fixed offsets, and
' always ends after one page. ResultPageSet can run first so that a confirmed page setup is kept.
Imports System.Drawing.Printing


Public Class PrnPayPj

    Dim WithEvents pdoc2 As New PrintDocument()

    Dim userPageSet As Boolean = False   '是否修改了页面设置
    ''' <summary>
    ''' Values read by index in the handler: 0 number, 1 date, 2 party, 4 amount, 5 order number, 6
    ''' payment method, 8 invoicing method, 9 invoice number, 12 remarks, 14 preparer, 15 title. The
    ''' array therefore needs at least 16 elements.
    ''' </summary>
    Dim txtResult() As String

    Public Sub PrnResult(ByVal txtRes() As String)

        pdoc2.DocumentName = "收/付款单"
        ' Stored before the preview opens so the PrintPage handler can read it while ShowDialog
        ' renders the page.
        txtResult = txtRes

        ' Default margins of 50/50/30/30 hundredths of an inch apply until a page setup is
        ' confirmed.
        If Not userPageSet Then
            Dim marge As New Drawing.Printing.Margins(50, 50, 30, 30)
            pdoc2.DefaultPageSettings.Margins = marge
        End If
        Dim ppvw2 As New PrintPreviewDialog
        ppvw2.WindowState = FormWindowState.Maximized
        ppvw2.PrintPreviewControl.Zoom = 1     '显示的大小，1是100%,0.5是50%，2是200%,以此类推
        ppvw2.Document = pdoc2
        ppvw2.ShowDialog()
        ppvw2.Dispose()

    End Sub

    Public Sub ResultPageSet()
        '页面设置
        Dim MySetting As New PageSetupDialog
        MySetting.Document = pdoc2
        ' On cancel the document settings are left untouched, so the default margins still apply
        ' on the next call.
        If MySetting.ShowDialog = Windows.Forms.DialogResult.OK Then
            pdoc2.DefaultPageSettings = MySetting.PageSettings
            pdoc2.PrinterSettings = MySetting.PrinterSettings
            userPageSet = True
        End If
    End Sub

    Private Sub pdoc2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc2.PrintPage

        ' Field rows start at the top-left of the margins, while the centred lines use the full
        ' page width.
        Dim leftorg As Integer = e.MarginBounds.Left
        Dim yPos As Integer = e.MarginBounds.Top

        Dim prnFont As New Font("Arial", 18, Drawing.FontStyle.Bold)
        Dim rowtxtFont As New Font("Arial", 10)
        '公司名称
        Dim rect As New RectangleF(0, yPos, e.PageBounds.Width, 30)
        Dim myformat As New StringFormat()
        myformat.Alignment = StringAlignment.Center
        e.Graphics.DrawString(pDanweiName, rowtxtFont, Brushes.Black, rect, myformat)
        '标题
        rect = New RectangleF(0, yPos + 30, e.PageBounds.Width, 40)
        e.Graphics.DrawString(txtResult(15), prnFont, Brushes.Black, rect, myformat)

        '显示单据编号
        e.Graphics.DrawString("No：" & txtResult(0), rowtxtFont, Brushes.Black, e.MarginBounds.Width - 120, yPos + 30)

        '第二行
        yPos = yPos + 70
        e.Graphics.DrawString("收/付款单位：", rowtxtFont, Brushes.Black, leftorg, yPos)
        e.Graphics.DrawString(txtResult(2), rowtxtFont, Brushes.Black, leftorg + 100, yPos)
        e.Graphics.DrawString("收/付款日期：", rowtxtFont, Brushes.Black, leftorg + 400, yPos)
        e.Graphics.DrawString(txtResult(1), rowtxtFont, Brushes.Black, leftorg + 400 + 100, yPos)

        '第三行
        yPos = yPos + 20
        e.Graphics.DrawString("定单号码：", rowtxtFont, Brushes.Black, leftorg, yPos)
        e.Graphics.DrawString(txtResult(5), rowtxtFont, Brushes.Black, leftorg + 100, yPos)
        e.Graphics.DrawString("付款方式：", rowtxtFont, Brushes.Black, leftorg + 400, yPos)
        e.Graphics.DrawString(txtResult(6), rowtxtFont, Brushes.Black, leftorg + 400 + 100, yPos)

        '第四行
        yPos = yPos + 20
        e.Graphics.DrawString("开票方式：", rowtxtFont, Brushes.Black, leftorg, yPos)
        e.Graphics.DrawString(txtResult(8), rowtxtFont, Brushes.Black, leftorg + 100, yPos)
        e.Graphics.DrawString("发票号码：", rowtxtFont, Brushes.Black, leftorg + 400, yPos)
        e.Graphics.DrawString(txtResult(9), rowtxtFont, Brushes.Black, leftorg + 400 + 100, yPos)

        '第五行(金额框)
        yPos = yPos + 20
        ' The box spans 120 units, but the next row starts only 60 below its top, so the remarks
        ' line and text are drawn inside its lower half.
        Using boxPen As New Pen(Color.Black, 2), amountFont As New Font("Arial", 18)
            e.Graphics.DrawRectangle(boxPen, leftorg, yPos, e.MarginBounds.Width, 120)
            e.Graphics.DrawString("收/付款金额：" & txtResult(4), amountFont, Brushes.Black, leftorg + 50, yPos + 20)
        End Using

        '第六行
        yPos = yPos + 60
        e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg + e.MarginBounds.Width, yPos)
        e.Graphics.DrawString("备注：", rowtxtFont, Brushes.Black, leftorg + 10, yPos + 10)
        rect = New RectangleF(leftorg + 60, yPos + 10, e.MarginBounds.Width - 60, 50)
        myformat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(txtResult(12), rowtxtFont, Brushes.Black, rect, myformat)

        '第七行
        yPos = yPos + 70
        ' Signature labels sit at fixed offsets of 0, 280 and 560 from the left margin; only the
        ' preparer label is followed by a value.
        e.Graphics.DrawString("制单：", rowtxtFont, Brushes.Black, leftorg, yPos)
        e.Graphics.DrawString(txtResult(14), rowtxtFont, Brushes.Black, leftorg + 80, yPos)
        e.Graphics.DrawString("收款：", rowtxtFont, Brushes.Black, leftorg + 280, yPos)
        e.Graphics.DrawString("核实：", rowtxtFont, Brushes.Black, leftorg + 560, yPos)

        e.HasMorePages = False

        ' Releases the two fonts created at the top of the handler.
        prnFont.Dispose()
        rowtxtFont.Dispose()

    End Sub
End Class
