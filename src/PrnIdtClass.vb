' Prints or previews a DataGridView as a paginated business document: header text, a bordered
' table, then a closing totals and remarks block. Callers fill prnGrd and the three string arrays,
' then call PrnGrdResultView or PrnGrdResult. Both reset the paging counters and the margins
' before the PrintPage handler runs once per page. The handler reads these counters to decide
' whether to draw the first-page header, which grid rows come next and whether the final block is
' due, and it updates them as it goes. ResultPageSet can be called beforehand so that a
' user-chosen page setup survives later print calls.
Imports System.Drawing.Printing

Public Class PrnIdtClass

    ''' <summary>
    ''' The grid whose visible columns and rows are printed; it must be set before either print
    ''' method runs.
    ''' </summary>
    Public prnGrd As DataGridView
    ''' <summary>
    ''' Header values read by index: 0 title, 1 subtitle, 2 document number, 3 total amount, 4
    ''' remark text, 5 body font size (parsed with CInt), 6 header layout "0" or "1". The array
    ''' therefore needs at least seven elements.
    ''' </summary>
    Public txtPrnTou() As String
    ''' <summary>
    ''' Label/value pairs drawn under the header on the first page: the label at an even index, its
    ''' value at the next odd index, three pairs per line.
    ''' </summary>
    Public txtPrnIdtFront() As String
    Public txtPrnIdtHind() As String   '打印单据前，后段注信息()

    Dim prnRows As Integer      '要打印的行数
    ''' <summary>
    ''' Compared with prnRows at the end of each page to decide HasMorePages.
    ''' </summary>
    Dim printedTotalRows As Integer    '累计打印的行数
    Dim firstPage As Boolean   '是否第一页
    Private WithEvents pdoc1 As New PrintDocument()
    Dim userPageSet As Boolean = False   '是否修改了页面设置
    ''' <summary>
    ''' Multiplied by pageRows to find the grid index of the first row on the current page.
    ''' </summary>
    Dim printedPages As Integer   '已经打印过的页面数

    ''' <summary>
    ''' Resets paging state so the handler starts at row 0 with the first-page header, then shows
    ''' the document in a maximized modal preview.
    ''' </summary>
    Public Sub PrnGrdResultView()
        firstPage = True
        printedTotalRows = 0
        printedPages = 0
        ' Only visible rows are counted, so prnRows is the number of data rows the handler emits
        ' before it stops.
        prnRows = prnGrd.Rows.GetRowCount(DataGridViewElementStates.Visible)
        pdoc1.DocumentName = "单据"
        Dim ppvw1 As PrintPreviewDialog
        ' Default margins of 30/30/20/20 hundredths of an inch (left, right, top, bottom) apply
        ' until the user confirms a page setup.
        If Not userPageSet Then
            Dim marge As New Margins(30, 30, 20, 20)
            pdoc1.DefaultPageSettings.Margins = marge
        End If
        ppvw1 = New PrintPreviewDialog
        ppvw1.WindowState = FormWindowState.Maximized
        ppvw1.PrintPreviewControl.Zoom = 1     '显示的大小，1是100%
        Try
            ' Disables the first item of the preview's second child control, cast as a ToolStrip.
            ' If the cast or the index fails, the exception is swallowed and the preview still
            ' opens.
            CType(ppvw1.Controls(1), ToolStrip).Items(0).Enabled = False
        Catch ex As Exception
        End Try
        ppvw1.Document = pdoc1
        ppvw1.ShowDialog()
        ppvw1.Dispose()
    End Sub

    ''' <summary>
    ''' Does the same reset as PrnGrdResultView but sends the document straight to the printer
    ''' without a preview.
    ''' </summary>
    Public Sub PrnGrdResult()
        firstPage = True
        printedTotalRows = 0
        printedPages = 0
        prnRows = prnGrd.Rows.GetRowCount(DataGridViewElementStates.Visible)
        pdoc1.DocumentName = "单据"
        If Not userPageSet Then
            Dim marge As New Margins(30, 30, 20, 20)
            pdoc1.DefaultPageSettings.Margins = marge
        End If
        pdoc1.Print()
    End Sub

    Public Sub ResultPageSet()
        '页面设置
        Dim MySetting As New PageSetupDialog
        MySetting.Document = pdoc1
        ' The margins are copied before the dialog because the metric conversion below writes into
        ' the document's own page settings and must be undone on cancel.
        Dim oldMargins As Margins = CType(pdoc1.DefaultPageSettings.Margins.Clone(), Margins)
        If Globalization.RegionInfo.CurrentRegion.IsMetric Then
            ' In metric regions the margins are converted from hundredths of an inch to tenths of
            ' a millimetre before the dialog is shown; for example, 30 becomes 76.
            MySetting.PageSettings.Margins = PrinterUnitConvert.Convert(MySetting.PageSettings.Margins, PrinterUnit.Display, PrinterUnit.TenthsOfAMillimeter)
        End If
        If MySetting.ShowDialog = Windows.Forms.DialogResult.OK Then
            pdoc1.DefaultPageSettings = MySetting.PageSettings
            pdoc1.PrinterSettings = MySetting.PrinterSettings
            ' Setting this flag stops both print methods from overwriting the chosen margins with
            ' the defaults.
            userPageSet = True
        Else
            pdoc1.DefaultPageSettings.Margins = oldMargins
        End If
    End Sub

    ''' <summary>
    ''' Draws one page per call: the first-page header and label pairs, the column header row, up to
    ''' pageRows grid rows, and on the last page the totals line, remarks box and trailing pairs. It
    ''' then sets HasMorePages so the framework calls it again until every visible row is printed.
    ''' </summary>
    Private Sub pdoc1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc1.PrintPage
        Dim xPos As Integer
        Dim xCol As Integer
        Dim yPos As Integer
        Dim rowcount As Integer
        Dim prnRowWidth As Integer    '打印行的宽度
        Dim colWidth As Integer
        Dim rowColWidth As Integer

        Dim rowtxtFont As New Font("Arial", CInt(txtPrnTou(5)))

        Dim pageRows As Integer      '每个页面的行数
        ' Each table row is 35 units high. A margin height of 1000 gives CInt(28.57) = 29 slots;
        ' the deduction of 8 below leaves 21 data rows per page.
        pageRows = CInt(e.MarginBounds.Height / 35)
        ' colWidth sums the grid widths of the visible columns and is reused unchanged as the
        ' printed table width in page units.
        For xCol = 0 To prnGrd.ColumnCount - 1
            If prnGrd.Columns(xCol).Visible = True Then
                colWidth = colWidth + prnGrd.Columns(xCol).Width
            End If
        Next
        prnRowWidth = e.MarginBounds.Width

        Dim leftorg As Integer
        leftorg = e.MarginBounds.Left
        yPos = e.MarginBounds.Top
        If firstPage Then
            ' Layout "0" draws the title and subtitle. Layout "1" also draws pDanweiAddress
            ' between them and centres the lower lines over the table width. Any other value draws
            ' neither, and only the number follows.
            If txtPrnTou(6) = "0" Then
                Dim rectH As New RectangleF(leftorg, yPos, prnRowWidth, 30)
                '标题
                Dim myformat As New StringFormat()
                myformat.Alignment = StringAlignment.Center
                e.Graphics.DrawString(txtPrnTou(0), New Font("Arial", 18, FontStyle.Regular), Brushes.Black, rectH, myformat)
                '副标题
                yPos = yPos + 30
                Dim rect As New RectangleF(leftorg, yPos, prnRowWidth, 308)
                e.Graphics.DrawString(txtPrnTou(1), New Font("楷体_GB2312", 18, FontStyle.Bold), Brushes.Black, rect, myformat)
            ElseIf txtPrnTou(6) = "1" Then
                '标题
                Dim rectH As New RectangleF(leftorg, yPos, prnRowWidth, 40)
                Dim myformat As New StringFormat()
                myformat.Alignment = StringAlignment.Center
                e.Graphics.DrawString(txtPrnTou(0), New Font("Arial", 18, FontStyle.Regular), Brushes.Black, rectH, myformat)
                '公司名称
                yPos = yPos + 30
                rectH = New RectangleF(leftorg, yPos, colWidth, 20)
                myformat.Alignment = StringAlignment.Center
                e.Graphics.DrawString(pDanweiAddress, New Font("Arial", 10), Brushes.Black, rectH, myformat)
                '副标题
                yPos = yPos + 20
                rectH = New RectangleF(leftorg, yPos, colWidth, 40)
                myformat.Alignment = StringAlignment.Center
                e.Graphics.DrawString(txtPrnTou(1), New Font("楷体_GB2312", 18, FontStyle.Bold), Brushes.Black, rectH, myformat)
            End If

            '显示单据编号
            e.Graphics.DrawString("No：" & txtPrnTou(2), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, e.MarginBounds.Right - 120, yPos + 10)

            yPos = yPos + 40

            Dim txtLen As Integer
            ' UBound gives the last index, so the Step 2 loop visits each label whose value index
            ' exists. An empty array gives -1, and the loop is skipped.
            txtLen = UBound(txtPrnIdtFront)
            For xCol = 0 To txtLen - 1 Step 2
                e.Graphics.DrawString(txtPrnIdtFront(xCol), rowtxtFont, Brushes.Black, leftorg, yPos + 10)
                ' Each pair takes a third of the margin width: the label at the left, the value in
                ' a box 70 units right of it, underlined to 10 units short of the next third.
                Dim rect As New RectangleF(leftorg + 70, yPos, CInt(e.MarginBounds.Width / 3) - 70, 30)
                Dim myformat As New StringFormat()
                myformat.Alignment = StringAlignment.Near
                e.Graphics.DrawString(txtPrnIdtFront(xCol + 1), rowtxtFont, Brushes.Black, rect, myformat)
                '划线
                e.Graphics.DrawLine(Pens.Black, leftorg + 70, yPos + 25, leftorg + CInt(e.MarginBounds.Width / 3) - 10, yPos + 25)
                leftorg = leftorg + CInt(e.MarginBounds.Width / 3)
                ' After the third pair of a line (xCol 4, 10, ...), the cursor returns to the left
                ' margin and moves down one 30-unit line.
                If (xCol + 2) Mod 6 = 0 Then
                    leftorg = e.MarginBounds.Left
                    yPos = yPos + 30
                End If
            Next
            ' xCol now holds the first index past the loop, and a value not divisible by 6 means a
            ' partly filled last line that still needs its advance. Four elements leave xCol at 4
            ' and add a line; six leave it at 6 and add none.
            If xCol Mod 6 <> 0 Then
                yPos = yPos + 30
            End If
            leftorg = e.MarginBounds.Left
        Else
            yPos = yPos + 50
        End If    '首页
        ' The same 8 rows are deducted on every page, so pageRows stays equal across pages and the
        ' row index formula below stays aligned.
        pageRows = pageRows - 8

        yPos = yPos + 5

        '居中开始
        leftorg = CInt((e.PageBounds.Width - colWidth) / 2)
        rowColWidth = 0
        e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg + colWidth, yPos)
        For xCol = 0 To prnGrd.ColumnCount - 1
            If prnGrd.Columns(xCol).Visible Then
                e.Graphics.DrawLine(Pens.Black, leftorg + rowColWidth, yPos, leftorg + rowColWidth, yPos + 35)
                Dim rect As New RectangleF(leftorg + 2 + rowColWidth, yPos + 4, prnGrd.Columns(xCol).Width - 4, 35)
                '标题
                Dim myformat As New StringFormat()
                myformat.LineAlignment = StringAlignment.Center
                myformat.Alignment = StringAlignment.Center
                e.Graphics.DrawString(prnGrd.Columns(xCol).HeaderText, rowtxtFont, Brushes.Black, rect, myformat)
                rowColWidth = rowColWidth + prnGrd.Columns(xCol).Width

            End If
        Next
        e.Graphics.DrawLine(Pens.Black, leftorg + rowColWidth, yPos, leftorg + rowColWidth, yPos + 35)

        '打印行头结束
        yPos = yPos + 35

        Dim rows As Integer
        ' The loop stops early once all visible rows are printed, so the last page may hold fewer
        ' than pageRows rows.
        For rowcount = 0 To pageRows - 1
            If prnRows <= printedTotalRows Then Exit For '所有行已经打印完，退出
            '行打印1：画每行的横线
            rowColWidth = 0
            e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg + colWidth, yPos)
            For xCol = 0 To prnGrd.ColumnCount - 1
                If prnGrd.Columns(xCol).Visible Then
                    e.Graphics.DrawLine(Pens.Black, leftorg + rowColWidth, yPos, leftorg + rowColWidth, yPos + 35)
                    ' Columns are matched by exact runtime type name, so other column types get
                    ' only borders and empty cells.
                    If prnGrd.Columns(xCol).GetType().ToString() = "System.Windows.Forms.DataGridViewTextBoxColumn" Then
                        '文本框
                        Dim rect As New RectangleF(leftorg + 4 + rowColWidth, yPos + 8, prnGrd.Columns(xCol).Width - 8, 35)
                        Dim myformat As New StringFormat()
                        ' Alignment stays Near unless the column's default style is MiddleRight or
                        ' MiddleCenter.
                        If prnGrd.Columns(xCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                            myformat.Alignment = StringAlignment.Far
                        ElseIf prnGrd.Columns(xCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                            myformat.Alignment = StringAlignment.Center
                        End If
                        Dim prnCellTxt As String
                        Dim prnCellTxtFormat As String
                        prnCellTxtFormat = prnGrd.Columns(xCol).DefaultCellStyle.Format
                        ' The grid row index is printedPages * pageRows + rowcount; with 21 rows
                        ' per page, the third row of the second page is row 23. Null and DBNull
                        ' print as empty text; otherwise any column format string is applied
                        ' through Format.
                        If prnGrd.Item(xCol, printedPages * pageRows + rowcount).Value Is Nothing OrElse prnGrd.Item(xCol, printedPages * pageRows + rowcount).Value.GetType().ToString = "System.DBNull" Then
                            prnCellTxt = ""
                        ElseIf prnCellTxtFormat <> "" Then
                            prnCellTxt = Format(prnGrd.Item(xCol, printedPages * pageRows + rowcount).Value, prnCellTxtFormat)
                        Else
                            prnCellTxt = MayBeNullToString(prnGrd.Item(xCol, printedPages * pageRows + rowcount).Value)
                        End If
                        e.Graphics.DrawString(prnCellTxt, rowtxtFont, Brushes.Black, rect, myformat)
                    ElseIf prnGrd.Columns(xCol).GetType().ToString() = "System.Windows.Forms.DataGridViewCheckBoxColumn" Then
                        '检查框
                        If MayBeNullToBoll(prnGrd.Item(xCol, printedPages * pageRows + rowcount).Value) Then
                            Dim rect As New RectangleF(leftorg + 4 + rowColWidth, yPos + 8, prnGrd.Columns(xCol).Width - 8, 35)
                            Dim myformat As New StringFormat()
                            myformat.Alignment = StringAlignment.Center
                            e.Graphics.DrawString("√", rowtxtFont, Brushes.Black, rect, myformat)
                        End If
                    End If
                    rowColWidth = rowColWidth + prnGrd.Columns(xCol).Width
                End If
            Next
            '每行画右边线
            e.Graphics.DrawLine(Pens.Black, leftorg + rowColWidth, yPos, leftorg + rowColWidth, yPos + 35)
            '打印每行结束
            yPos = yPos + 35
            printedTotalRows = printedTotalRows + 1
            rows = rows + 1
        Next
        e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg + colWidth, yPos)
        ' When rows remain, another page is requested and the page counter used in the row index
        ' advances.
        If prnRows > printedTotalRows Then
            e.HasMorePages = True
            printedPages = printedPages + 1
        Else
            e.HasMorePages = False

            ' Last page only: a totals line shows txtPrnTou(3) as currency with two decimals,
            ' followed by a 60-unit remarks box split by a divider 40 units from its left edge.
            e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg, yPos + 35)

            e.Graphics.DrawString("合计金额：", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, leftorg + 4, yPos + 10)
            e.Graphics.DrawString(FormatCurrency(txtPrnTou(3), 2), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, leftorg + 100, yPos + 10)
            e.Graphics.DrawLine(Pens.Black, leftorg + colWidth, yPos, leftorg + colWidth, yPos + 35)
            yPos = yPos + 35

            e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg + colWidth, yPos)
            e.Graphics.DrawLine(Pens.Black, leftorg, yPos, leftorg, yPos + 60)

            e.Graphics.DrawLine(Pens.Black, leftorg + 40, yPos, leftorg + 40, yPos + 60)

            e.Graphics.DrawLine(Pens.Black, leftorg + colWidth, yPos, leftorg + colWidth, yPos + 60)

            e.Graphics.DrawLine(Pens.Black, leftorg, yPos + 60, leftorg + colWidth, yPos + 60)

            e.Graphics.DrawString("备", rowtxtFont, Brushes.Black, leftorg + 10, yPos + 10)

            e.Graphics.DrawString("注", rowtxtFont, Brushes.Black, leftorg + 10, yPos + 40)

            ' The remark text wraps inside a fixed 700 by 90 rectangle that starts 50 units right
            ' of the table edge.
            Dim rect0 As New RectangleF(leftorg + 50, yPos + 10, 700, 90)
            e.Graphics.DrawString(txtPrnTou(4), rowtxtFont, Brushes.Black, rect0)
            '备注
            yPos = yPos + 60 + 20

            ' The trailing pairs from txtPrnIdtHind restart at the left margin, three per 20-unit
            ' line, with the same pairing and wrap rule as the front pairs.
            leftorg = e.MarginBounds.Left
            Dim txtLen As Integer
            txtLen = UBound(txtPrnIdtHind)
            For xCol = 0 To txtLen - 1 Step 2
                e.Graphics.DrawString(txtPrnIdtHind(xCol), rowtxtFont, Brushes.Black, leftorg, yPos)
                e.Graphics.DrawString(txtPrnIdtHind(xCol + 1), rowtxtFont, Brushes.Black, leftorg + 70, yPos)
                e.Graphics.DrawLine(Pens.Black, leftorg + 70, yPos + 15, leftorg + CInt(e.MarginBounds.Width / 3) - 10, yPos + 15)
                leftorg = leftorg + CInt(e.MarginBounds.Width / 3)
                If (xCol + 2) Mod 6 = 0 Then
                    leftorg = e.MarginBounds.Left
                    yPos = yPos + 20
                End If
            Next
        End If
        ' Cleared after every page so that only the first call draws the header block.
        firstPage = False

    End Sub
End Class
