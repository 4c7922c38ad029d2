' Prints a one-page, landscape work-order form from the values placed in this object's public
' fields. PrnGrdResultView shows a preview and PrnGrdResult prints directly. Both go through the
' same PrintDocument, whose PrintPage handler draws the whole page. The handler reads the title,
' mainTxtStr and the three grid references when it draws, so callers must set all of them before
' either call. ResultPageSet lets the user choose page settings and sets a flag so the two print
' methods stop applying the default margins. The handler draws a fixed frame, writes labels and
' header values into it, and then fills three table areas from the grids' visible columns.
Imports System.Drawing.Printing
Imports System.Globalization

Public Class PrnProduceForm
    ''' <summary>
    ''' The first grid fills the upper table with at most 7 data rows. The second fills the
    ''' lower-left table with at most 9, and the third fills the lower-right table with at most 15.
    ''' </summary>
    Public prnDataGrd1 As DataGridView
    Public prnDataGrd2 As DataGridView
    Public prnDataGrd3 As DataGridView

    ''' <summary>
    ''' Drawn centred in a 45-unit-high band above the frame, across the frame's 1055 width.
    ''' </summary>
    Public mainBiaoTi As String
    ''' <summary>
    ''' Header values read by position. The handler reads indexes 0 to 8 and 10 to 20, so the array
    ''' needs at least 21 elements or drawing throws.
    ''' </summary>
    Public mainTxtStr() As String
    ''' <summary>
    ''' Stays False until the user accepts ResultPageSet. While it is False, each print resets the
    ''' margins to 20 left and top and 0 right and bottom, in hundredths of an inch.
    ''' </summary>
    Dim userPageSet As Boolean
    Private WithEvents pdoc1 As New PrintDocument

    Public Sub New()
        ' The field is WithEvents but has no Handles clause, so this AddHandler is the only hookup
        ' and each page raises one draw.
        AddHandler pdoc1.PrintPage, AddressOf pdoc1_PrintPage
    End Sub

    Public Sub PrnGrdResultView()
        pdoc1.DocumentName = "施工单"
        ' Default margins are applied only until the user has chosen page settings, so a user's
        ' margins survive later prints.
        If Not userPageSet Then
            Dim pageMargins1 As Margins = New Margins(20, 0, 20, 0)
            pdoc1.DefaultPageSettings.Landscape = False
            pdoc1.DefaultPageSettings.Margins = pageMargins1
        End If
        ' Set after the block, so every preview is landscape even if the user picked portrait in
        ' page setup.
        pdoc1.DefaultPageSettings.Landscape = True
        Dim ppvw As PrintPreviewDialog = New PrintPreviewDialog
        ppvw.WindowState = FormWindowState.Maximized
        ' A zoom of 1 shows the page at 100 percent rather than fitting it to the window.
        ppvw.PrintPreviewControl.Zoom = 1
        ppvw.Document = pdoc1
        ppvw.ShowDialog()
        ' The dialog is modal, so disposing it here happens only after the user closes the
        ' preview.
        ppvw.Dispose()
    End Sub

    Public Sub ResultPageSet()
        Dim pgdlg As New PageSetupDialog
        pgdlg.Document = pdoc1
        ' Works on a clone so that cancelling the dialog leaves pdoc1's own settings untouched.
        pgdlg.PageSettings = CType(pdoc1.DefaultPageSettings.Clone(), PageSettings)
        ' Only in metric regions, the margins are converted from hundredths of an inch to tenths
        ' of a millimetre before the dialog shows them.
        If RegionInfo.CurrentRegion.IsMetric Then
            pgdlg.PageSettings.Margins = PrinterUnitConvert.Convert( _
                pgdlg.PageSettings.Margins, _
                 PrinterUnit.Display, _
                 PrinterUnit.TenthsOfAMillimeter _
                 )
        End If
        ' Only OK commits the changes. Both page and printer settings are copied, and the flag
        ' then blocks the default margins.
        If pgdlg.ShowDialog() = DialogResult.OK Then
            pdoc1.DefaultPageSettings = pgdlg.PageSettings
            pdoc1.PrinterSettings = pgdlg.PrinterSettings
            userPageSet = True
        End If
    End Sub

    Public Sub PrnGrdResult()
        pdoc1.DocumentName = "施工单"
        If Not userPageSet Then
            Dim pageMargins1 As Margins = New Margins(20, 0, 20, 0)
            pdoc1.DefaultPageSettings.Landscape = False
            pdoc1.DefaultPageSettings.Margins = pageMargins1
        End If
        ' As in the preview path, landscape is forced regardless of page setup, so preview and
        ' print match.
        pdoc1.DefaultPageSettings.Landscape = True
        ' Sends the page straight to the printer in PrinterSettings with no preview. This raises
        ' the same PrintPage handler.
        pdoc1.Print()
    End Sub

    ''' <summary>
    ''' Draws the entire form on one page. HasMorePages is never set, so grid rows past each table's
    ''' limit are not printed. Coordinates use the page's default units of hundredths of an inch,
    ''' and font sizes are in points.
    ''' </summary>
    Private Sub pdoc1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Integer
        Dim ii As Integer
        Dim m As Integer
        Dim n As Integer
        Dim w As Integer

        ' The frame origin is offset 10 right and 50 down from the margin corner, leaving room for
        ' the title band above it.
        m = e.MarginBounds.Left + 10
        n = e.MarginBounds.Top + 50
        Dim smallFont As New Font("Arial", 9)
        w = 1055

        ' Frame layout, taking n as the frame top: three 30-high header rows end at n+90. The
        ' upper table runs from n+90 to n+290. The lower area runs from n+290 to n+690, split at
        ' m+500, with a remarks box under the left part from n+540.
        e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 2.0F), m, n, w, 690)
        e.Graphics.DrawLine(Pens.Black, m, n + 30, m + w, n + 30)
        e.Graphics.DrawLine(Pens.Black, m, n + 60, m + w, n + 60)
        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 2.0F), m, n + 90, m + w, n + 90)
        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 2.0F), m, n + 90 + 200, m + w, n + 90 + 200)
        e.Graphics.DrawLine(Pens.Black, m, n + 90 + 200 + 250, m + 500, n + 90 + 200 + 250)
        ' A 30-wide strip at the left of each table area holds the vertical side labels. The
        ' tables themselves start right of it.
        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 1.0F), m + 30, n + 90, m + 30, n + 690)
        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 1.0F), m + 500, n + 90 + 200, m + 500, n + 690)
        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 1.0F), m + 500 + 30, n + 90 + 200, m + 500 + 30, n + 690)

        For ii = 1 To 7
            e.Graphics.DrawLine(Pens.Black, m + 30, n + 90 + ii * 25, m + w, n + 90 + ii * 25)
        Next ii

        ' Nine lines split the 250-high lower-left area into 10 rows: one header and the 9 data
        ' rows allowed below.
        For ii = 1 To 9
            e.Graphics.DrawLine(Pens.Black, m + 30, n + 90 + 200 + ii * 25, m + 500, n + 90 + 200 + ii * 25)
        Next ii

        ' Fifteen lines split the 400-high lower-right area into 16 rows: one header and the 15
        ' data rows allowed below.
        For ii = 1 To 15
            e.Graphics.DrawLine(Pens.Black, m + 500 + 30, n + 90 + 200 + ii * 25, m + w, n + 90 + 200 + ii * 25)
        Next ii

        ' The title, number and status marks are placed from the bare margin corner, so they sit
        ' above the frame.
        m = e.MarginBounds.Left
        n = e.MarginBounds.Top

        Dim fntTitle As New Font("Arial", 20, FontStyle.Regular)
        Dim rectF As New RectangleF(m, n, w, 45)
        Dim _strF As New StringFormat
        _strF.Alignment = StringAlignment.Center
        e.Graphics.DrawString(mainBiaoTi, fntTitle, Brushes.Black, rectF, _strF)

        e.Graphics.DrawString("No：", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, m + w - 200, n + 30)
        e.Graphics.DrawString(mainTxtStr(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, m + w - 160, n + 30)

        'mainTxtStr(19) 加急  mainTxtStr(20) 加印
        If mainTxtStr(20) = "0" Then
            ' Reached only when index 20 is exactly "0". Any other value takes the Else label at
            ' the same spot.
            e.Graphics.DrawString("首印", New Font("Arial", 14, FontStyle.Underline), Brushes.Black, m + 10, n + 20)
        Else
            e.Graphics.DrawString("加印", New Font("Arial", 14, FontStyle.Underline), Brushes.Black, m + 10, n + 20)
        End If
        ' Drawn only for exactly "1", at m+80 so it sits beside the first mark rather than over
        ' it.
        If mainTxtStr(19) = "1" Then
            e.Graphics.DrawString("加急", New Font("Arial", 14, FontStyle.Underline), Brushes.Black, m + 80, n + 20)
        End If

        ' Restores the frame origin for the header-band dividers and labels.
        m = e.MarginBounds.Left + 10
        n = e.MarginBounds.Top + 50

        ' Widths of the short label cells and the value cells. Dividers fall at offsets 250, 310,
        ' 430, 490, 610, 670, 790 and 850. For example, 250 + 60*2 + 120*2 = 610.
        Dim hdX As Integer = 60
        Dim tzX As Integer = 120

        ' Dividers drawn to n+90 cross all three header rows. Those ending at n+30 split only the
        ' first row, and those ending at n+60 split the first two.
        e.Graphics.DrawLine(Pens.Black, m + 50, n, m + 50, n + 90)
        e.Graphics.DrawLine(Pens.Black, m + 250, n, m + 250, n + 90 - 60)

        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX, n, m + 250 + hdX, n + 90 - 60)
        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX + tzX, n, m + 250 + hdX + tzX, n + 90 - 30)
        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX * 2 + tzX, n, m + 250 + hdX * 2 + tzX, n + 90 - 30)

        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX * 2 + tzX * 2, n, m + 250 + hdX * 2 + tzX * 2, n + 90)
        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX * 3 + tzX * 2, n, m + 250 + hdX * 3 + tzX * 2, n + 90)
        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX * 3 + tzX * 3, n, m + 250 + hdX * 3 + tzX * 3, n + 90)
        e.Graphics.DrawLine(Pens.Black, m + 250 + hdX * 4 + tzX * 3, n, m + 250 + hdX * 4 + tzX * 3, n + 90)

        ' Labels sit 2 units right of the divider that starts their cell, 10 units below the row
        ' top.
        e.Graphics.DrawString("客  户", smallFont, Brushes.Black, m + 2, n + 10)
        e.Graphics.DrawString("联系人", smallFont, Brushes.Black, m + 250 + 2, n + 10)
        e.Graphics.DrawString("电  话", smallFont, Brushes.Black, m + 250 + hdX + tzX + 2, n + 10)
        e.Graphics.DrawString("运  送", smallFont, Brushes.Black, m + 250 + hdX * 2 + tzX * 2 + 2, n + 10)
        e.Graphics.DrawString("经手人", smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 3 + 2, n + 10)

        e.Graphics.DrawString("品  名", smallFont, Brushes.Black, m + 2, n + 30 + 10)
        e.Graphics.DrawString("尺  寸", smallFont, Brushes.Black, m + 250 + hdX + tzX + 2, n + 30 + 10)
        e.Graphics.DrawString("合同号", smallFont, Brushes.Black, m + 250 + hdX * 2 + tzX * 2 + 2, n + 30 + 10)
        e.Graphics.DrawString("数  量", smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 3 + 2, n + 30 + 10)

        e.Graphics.DrawString("摘  要", smallFont, Brushes.Black, m + 2, n + 60 + 10)
        e.Graphics.DrawString("装  订", smallFont, Brushes.Black, m + 250 + hdX * 2 + tzX * 2 + 2, n + 60 + 10)
        e.Graphics.DrawString("交货期", smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 3 + 2, n + 60 + 10)

        ' Each value starts 2 units past the divider that ends its label cell. For example, value
        ' 4 lands at m+250+120+120+2 = m+492, just right of the 490 divider.
        e.Graphics.DrawString(mainTxtStr(2), smallFont, Brushes.Black, m + hdX + 2, n + 10)
        e.Graphics.DrawString(mainTxtStr(3), smallFont, Brushes.Black, m + 250 + hdX + 2, n + 10)
        e.Graphics.DrawString(mainTxtStr(4), smallFont, Brushes.Black, m + 250 + hdX * 2 + tzX + 2, n + 10)
        e.Graphics.DrawString(mainTxtStr(5), smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 2 + 2, n + 10)
        e.Graphics.DrawString(mainTxtStr(6), smallFont, Brushes.Black, m + 250 + hdX * 4 + tzX * 3 + 2, n + 10)

        e.Graphics.DrawString(mainTxtStr(7), smallFont, Brushes.Black, m + hdX + 2, n + 30 + 10)
        e.Graphics.DrawString(mainTxtStr(8), smallFont, Brushes.Black, m + 250 + hdX * 2 + tzX + 2, n + 30 + 10)
        e.Graphics.DrawString(mainTxtStr(10), smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 2 + 2, n + 30 + 10)
        e.Graphics.DrawString(mainTxtStr(11), smallFont, Brushes.Black, m + 250 + hdX * 4 + tzX * 3 + 2, n + 30 + 10)

        e.Graphics.DrawString(mainTxtStr(12), smallFont, Brushes.Black, m + hdX + 2, n + 60 + 10)
        e.Graphics.DrawString(mainTxtStr(13), smallFont, Brushes.Black, m + 250 + hdX * 3 + tzX * 2 + 2, n + 60 + 10)
        e.Graphics.DrawString(mainTxtStr(14), smallFont, Brushes.Black, m + 250 + hdX * 4 + tzX * 3 + 2, n + 60 + 10)

        ' The side label is stacked one character per line, 20 units apart, inside the 30-wide
        ' strip.
        e.Graphics.DrawString("开", smallFont, Brushes.Black, m + 7, n + 90 + 30)
        e.Graphics.DrawString("料", smallFont, Brushes.Black, m + 7, n + 90 + 30 + 20)
        e.Graphics.DrawString("印", smallFont, Brushes.Black, m + 7, n + 90 + 30 + 40)
        e.Graphics.DrawString("刷", smallFont, Brushes.Black, m + 7, n + 90 + 30 + 60)

        e.Graphics.DrawString("印", smallFont, Brushes.Black, m + 7, n + 90 + 200 + 30)
        e.Graphics.DrawString("前", smallFont, Brushes.Black, m + 7, n + 90 + 200 + 30 + 20)

        e.Graphics.DrawString("印", smallFont, Brushes.Black, m + 500 + 7, n + 90 + 200 + 30)
        e.Graphics.DrawString("后", smallFont, Brushes.Black, m + 500 + 7, n + 90 + 200 + 30 + 20)

        e.Graphics.DrawString("备", smallFont, Brushes.Black, m + 7, n + 90 + 200 + 250 + 30)
        e.Graphics.DrawString("注", smallFont, Brushes.Black, m + 7, n + 90 + 200 + 250 + 30 + 30)
        ' The remarks text wraps inside this 465-by-150 box, which fills the space from n+540 to
        ' the frame bottom at n+690. Text that does not fit is cut off at the box.
        Dim rectF1 As New RectangleF(m + 30 + 2, n + 90 + 200 + 250 + 10, 465, 150)
        e.Graphics.DrawString(mainTxtStr(15), smallFont, Brushes.Black, rectF1)

        ' Footer fields sit 10 units below the frame bottom at n+690.
        e.Graphics.DrawString("制单人：", smallFont, Brushes.Black, m + 20, n + 690 + 10)
        e.Graphics.DrawString(mainTxtStr(16), smallFont, Brushes.Black, m + 60 + 20, n + 690 + 10)

        e.Graphics.DrawString("下单：", smallFont, Brushes.Black, m + 160 + 20, n + 690 + 10)
        e.Graphics.DrawString(mainTxtStr(17), smallFont, Brushes.Black, m + 220 + 20, n + 690 + 10)

        e.Graphics.DrawString("下单日期：", smallFont, Brushes.Black, m + 320 + 20, n + 690 + 10)
        e.Graphics.DrawString(mainTxtStr(18), smallFont, Brushes.Black, m + 380 + 20, n + 690 + 10)

        e.Graphics.DrawString("工单联：", New Font("Arial", 9, FontStyle.Regular), Brushes.Black, m + 600, n + 690 + 10)
        e.Graphics.DrawString(mainTxtStr(1), New Font("Arial", 9, FontStyle.Regular), Brushes.Black, m + 660, n + 690 + 10)

        ' The table origin starts past the 30-wide label strip, at the top of the upper area.
        m = e.MarginBounds.Left + 10 + 30
        n = e.MarginBounds.Top + 50 + 90

        ' x0 is the running horizontal offset within a row. i0 and i00 are the first column and
        ' row indexes, both 0.
        Dim x0 As Integer = 0
        Dim i0 As Integer = 0
        Dim i00 As Integer = 0

        With prnDataGrd1
            ' Header pass: hidden columns are skipped and take no space. Each visible column's
            ' width in grid pixels is used directly as its page width. With widths 100 and 200,
            ' dividers fall at offsets 0 and 100 and the next column starts at 300. The table
            ' spans 1025 units from m+30 to the frame edge, so wider grids run past the frame.
            For i = i0 To .ColumnCount - 1
                If Not .Columns(i).Visible Then
                    Continue For
                End If
                ' Only each cell's left divider is drawn. The rightmost border comes from the
                ' frame or the next divider.
                e.Graphics.DrawLine(Pens.Black, m + x0, n, m + x0, n + 25 * 1)
                Dim rectf2 As New RectangleF(m + 2 + x0, n + 4, .Columns(i).Width - 4, 25)
                Dim _strf2 As New StringFormat
                _strf2.LineAlignment = StringAlignment.Center
                _strf2.Alignment = StringAlignment.Center
                e.Graphics.DrawString(.Columns(i).HeaderText, smallFont, Brushes.Black, rectf2, _strf2)
                x0 = x0 + .Columns(i).Width
            Next i
            n = n + 25
            ' ii is both the grid row index and the vertical slot on the page. A new-row
            ' placeholder counted in RowCount prints as a blank row.
            For ii = i00 To .RowCount - 1
                If ii >= 7 Then
                    Exit For
                End If
                x0 = 0
                For i = i0 To .ColumnCount - 1
                    If Not .Columns(i).Visible Then
                        Continue For
                    End If
                    ' n was already moved past the header row, so data row ii occupies n+ii*25 to
                    ' n+ii*25+25.
                    e.Graphics.DrawLine(Pens.Black, m + x0, n + ii * 25, m + x0, n + ii * 25 + 25 * 1)

                    Dim str2 As String
                    ' Columns are matched by exact type name, so a derived or other column type
                    ' gets its divider but no content.
                    If .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewTextBoxColumn" Then
                        Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                        Dim _strf2 As New StringFormat
                        ' Only MiddleRight and MiddleCenter are mapped. Every other alignment
                        ' keeps the default near, or left, alignment.
                        If .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                            _strf2.Alignment = StringAlignment.Far
                        ElseIf .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                            _strf2.Alignment = StringAlignment.Center
                        End If
                        Dim strf As String = .Columns(i).DefaultCellStyle.Format

                        ' An empty cell, holding Nothing or DBNull, prints blank. Otherwise the
                        ' column's format string applies
                        ' in the current culture, e.g. "N2" turns 1234.5 into 1,234.50 in en-US.
                        If .Item(i, ii).Value Is Nothing OrElse .Item(i, ii).Value.GetType.ToString = "System.DBNull" Then
                            str2 = ""
                        ElseIf strf <> "" Then
                            str2 = Format(.Item(i, ii).Value, strf)
                        Else
                            str2 = MayBeNullToString(.Item(i, ii).Value)
                        End If
                        e.Graphics.DrawString(str2, smallFont, Brushes.Black, rectf2, _strf2)
                    ' A check box cell prints a centred tick only when MayBeNullToBoll returns
                    ' True. Otherwise the cell stays empty.
                    ElseIf .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewCheckBoxColumn" Then
                        If MayBeNullToBoll(.Item(i, ii).Value) Then
                            Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                            Dim _strf2 As New StringFormat
                            _strf2.Alignment = StringAlignment.Center
                            e.Graphics.DrawString("√", smallFont, Brushes.Black, rectf2, _strf2)
                        End If
                    End If
                    ' The offset advances only for visible columns, keeping data cells aligned
                    ' with the header pass above.
                    x0 = x0 + .Columns(i).Width
                Next i
            Next ii
        End With

        ' The second table starts past its label strip at the top of the lower-left area. Its
        ' columns have 470 units, from m+30 to the m+500 divider.
        m = e.MarginBounds.Left + 10 + 30
        n = e.MarginBounds.Top + 50 + 90 + 200

        x0 = 0
        ' This uses the same header, row and cell logic as the first table. Only the origin and
        ' the row limit differ.
        With prnDataGrd2
            For i = i0 To .ColumnCount - 1
                If Not .Columns(i).Visible Then
                    Continue For
                End If
                e.Graphics.DrawLine(Pens.Black, m + x0, n, m + x0, n + 25 * 1)

                Dim rectf2 As New RectangleF(m + 2 + x0, n + 4, .Columns(i).Width - 4, 25)
                Dim _strf2 As New StringFormat
                _strf2.LineAlignment = StringAlignment.Center
                _strf2.Alignment = StringAlignment.Center
                e.Graphics.DrawString(.Columns(i).HeaderText, smallFont, Brushes.Black, rectf2, _strf2)

                x0 = x0 + .Columns(i).Width
            Next i
            n = n + 25
            For ii = i00 To .RowCount - 1
                ' A cap of 9 rows matches the 9 data rows ruled in the lower-left area.
                If ii >= 9 Then
                    Exit For
                End If
                x0 = 0
                For i = i0 To .ColumnCount - 1
                    If Not .Columns(i).Visible Then
                        Continue For
                    End If

                    e.Graphics.DrawLine(Pens.Black, m + x0, n + ii * 25, m + x0, n + ii * 25 + 25 * 1)

                    Dim str2 As String
                    If .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewTextBoxColumn" Then
                        Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                        Dim _strf2 As New StringFormat
                        If .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                            _strf2.Alignment = StringAlignment.Far
                        ElseIf .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                            _strf2.Alignment = StringAlignment.Center
                        End If
                        Dim strf As String = .Columns(i).DefaultCellStyle.Format
                        If .Item(i, ii).Value Is Nothing OrElse .Item(i, ii).Value.GetType.ToString = "System.DBNull" Then
                            str2 = ""
                        ElseIf strf <> "" Then
                            str2 = Format(.Item(i, ii).Value, strf)
                        Else
                            str2 = MayBeNullToString(.Item(i, ii).Value)
                        End If
                        e.Graphics.DrawString(str2, smallFont, Brushes.Black, rectf2, _strf2)
                    ElseIf .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewCheckBoxColumn" Then
                        If MayBeNullToBoll(.Item(i, ii).Value) Then
                            Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                            Dim _strf2 As New StringFormat
                            _strf2.Alignment = StringAlignment.Center
                            e.Graphics.DrawString("√", smallFont, Brushes.Black, rectf2, _strf2)
                        End If
                    End If
                    x0 = x0 + .Columns(i).Width
                Next i
            Next ii
        End With

        ' The third table starts at m+530, just right of the strip between m+500 and m+530. Its
        ' columns have 525 units to the frame edge.
        m = e.MarginBounds.Left + 10 + 530
        n = e.MarginBounds.Top + 50 + 90 + 200

        x0 = 0
        With prnDataGrd3
            For i = i0 To .ColumnCount - 1
                If Not .Columns(i).Visible Then
                    Continue For
                End If
                e.Graphics.DrawLine(Pens.Black, m + x0, n, m + x0, n + 25 * 1)

                Dim rectf2 As New RectangleF(m + 2 + x0, n + 4, .Columns(i).Width - 4, 25)
                Dim _strf2 As New StringFormat
                _strf2.LineAlignment = StringAlignment.Center
                _strf2.Alignment = StringAlignment.Center
                e.Graphics.DrawString(.Columns(i).HeaderText, smallFont, Brushes.Black, rectf2, _strf2)
                x0 = x0 + .Columns(i).Width
            Next i
            n = n + 25
            For ii = i00 To .RowCount - 1
                ' A cap of 15 rows matches the 15 data rows ruled in the lower-right area.
                If ii >= 15 Then
                    Exit For
                End If
                x0 = 0
                For i = i0 To .ColumnCount - 1
                    If Not .Columns(i).Visible Then
                        Continue For
                    End If
                    e.Graphics.DrawLine(Pens.Black, m + x0, n + ii * 25, m + x0, n + ii * 25 + 25 * 1)

                    Dim str2 As String
                    If .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewTextBoxColumn" Then
                        Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                        Dim _strf2 As New StringFormat
                        If .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                            _strf2.Alignment = StringAlignment.Far
                        ElseIf .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                            _strf2.Alignment = StringAlignment.Center
                        End If
                        Dim strf As String = .Columns(i).DefaultCellStyle.Format
                        If .Item(i, ii).Value Is Nothing OrElse .Item(i, ii).Value.GetType.ToString = "System.DBNull" Then
                            str2 = ""
                        ElseIf strf <> "" Then
                            str2 = Format(.Item(i, ii).Value, strf)
                        Else
                            str2 = MayBeNullToString(.Item(i, ii).Value)
                        End If
                        e.Graphics.DrawString(str2, smallFont, Brushes.Black, rectf2, _strf2)
                    ' As in the other tables, any column that is neither text nor check box prints
                    ' only its divider.
                    ElseIf .Columns(i).GetType.ToString = "System.Windows.Forms.DataGridViewCheckBoxColumn" Then
                        If MayBeNullToBoll(.Item(i, ii).Value) Then
                            Dim rectf2 As New RectangleF(m + 2 + x0, n + 5 + ii * 25, .Columns(i).Width - 2, 25)
                            Dim _strf2 As New StringFormat
                            _strf2.Alignment = StringAlignment.Center
                            e.Graphics.DrawString("√", smallFont, Brushes.Black, rectf2, _strf2)
                        End If
                    End If
                    x0 = x0 + .Columns(i).Width
                Next i
            Next ii
        End With

    End Sub

End Class
