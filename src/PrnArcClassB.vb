' Prints the visible rows of a DataGridView as a ruled table over as many pages as needed, either
' through a preview dialog or straight to the printer. Both entry points reset the paging counters
' and apply default orientation and margins unless a page setup was accepted, then hand pdoc1 to
' the printing framework, which raises PrintPage once per page. The handler reads and advances the
' shared counters firstPage, printedTotalRows and printedPages to know where to resume, and stops
' requesting pages once all visible rows are drawn. Callers must set prnGrd and txtPrintStr;
' entries 0–3 are headings on page one and entry 4 is a footer on the last page.
Imports System.Drawing.Printing
Imports System.Windows.Forms

Public Class PrnArcClassB

    Public prnGrd As DataGridView
    Public txtPrintStr() As String
    ''' <summary>
    ''' When true, the default page setup is landscape and the preview keeps its default zoom
    ''' instead of 100%.
    ''' </summary>
    Public initPaperHeng As Boolean = False
    Private prnRows As Integer
    ''' <summary>
    ''' Set once the user accepts ResultPageSet; from then on the print methods keep the chosen
    ''' settings rather than forcing initPaperHeng and 20-unit margins.
    ''' </summary>
    Private userPageSet As Boolean = False
    Private firstPage As Boolean
    Private printedTotalRows As Integer
    Private printedPages As Integer
    Private WithEvents pdoc1 As New System.Drawing.Printing.PrintDocument

    Sub New()

    End Sub

    ''' <summary>
    ''' The counters must be reset here because the PrintPage handler resumes from them; without the
    ''' reset, a second preview would start past the last row and draw only headers.
    ''' </summary>
    Sub PrnGrdResultView()
        firstPage = True
        printedTotalRows = 0
        printedPages = 0
        pdoc1.DocumentName = "档案表"

        prnRows = prnGrd.Rows.GetRowCount(DataGridViewElementStates.Visible)
        If Not userPageSet Then

            ' Margins are in hundredths of an inch, so 20 is a fifth of an inch on each side.
            Dim mgs As New Margins(20, 20, 20, 20)
            pdoc1.DefaultPageSettings.Landscape = initPaperHeng
            pdoc1.DefaultPageSettings.Margins = mgs
        End If
        Dim prnPre As New System.Windows.Forms.PrintPreviewDialog
        prnPre.WindowState = System.Windows.Forms.FormWindowState.Maximized
        If Not initPaperHeng Then
            prnPre.PrintPreviewControl.Zoom = 1
        End If
        Try
            ' Disables the first item of the preview window's toolstrip; the control index is
            ' assumed, so any failure is ignored and the preview still opens.
            CType(prnPre.Controls(1), ToolStrip).Items(0).Enabled = False
        Catch ex As Exception

        End Try
        Try
            prnPre.Document = pdoc1
            prnPre.ShowDialog()
        Catch ex As Exception
        End Try
        prnPre.Dispose()
    End Sub
    ''' <summary>
    ''' Same setup as PrnGrdResultView but prints directly; printing errors are shown in a message
    ''' box rather than thrown.
    ''' </summary>
    Sub PrnGrdResult()
        firstPage = True
        printedTotalRows = 0
        printedPages = 0
        pdoc1.DocumentName = "档案表"

        prnRows = prnGrd.Rows.GetRowCount(DataGridViewElementStates.Visible)
        If Not userPageSet Then

            Dim mgs As New Margins(20, 20, 20, 20)
            pdoc1.DefaultPageSettings.Landscape = initPaperHeng
            pdoc1.DefaultPageSettings.Margins = mgs
        End If
        Try
            pdoc1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' 页面设置
    ''' </summary>
    Sub ResultPageSet()
        Dim pageSet As New System.Windows.Forms.PageSetupDialog
        pageSet.Document = pdoc1

        Dim minMar As New Margins(20, 20, 20, 20)
        pageSet.MinMargins = minMar

        'If the page is a metric page (such as A4), the default value of settings is set to metric units.

        If System.Globalization.RegionInfo.CurrentRegion.IsMetric() Then
            ' Works on a clone so the converted margins do not reach pdoc1's settings if the
            ' dialog is cancelled.
            pageSet.PageSettings = CType(pageSet.PageSettings.Clone(), PageSettings)
            pageSet.PageSettings.Margins = PrinterUnitConvert.Convert _
                (pageSet.PageSettings.Margins, PrinterUnit.Display, PrinterUnit.TenthsOfAMillimeter)
        End If
        If pageSet.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            pdoc1.DefaultPageSettings = pageSet.PageSettings
            pdoc1.PrinterSettings = pageSet.PrinterSettings
            userPageSet = True
        End If
    End Sub
    ''' <summary>
    ''' 打印页面(行矩形，列邋不适合)
    ''' </summary>
    Private Sub pdoc1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc1.PrintPage

        ' Each call draws one page, creating its fonts and disposing them at the end.
        Dim headStyleFont9 As New Font("Arial", 9, FontStyle.Bold)
        Dim cellStyleFont9 As New Font("Arial", 9)
        Dim cellStyleFont12 As New Font("Arial", 12, FontStyle.Regular)
        Dim cellStyleFont16 As New Font("Arial", 16, FontStyle.Bold)
        Dim xrows As Integer
        ' Rows are 30 units tall, and 5 rows' worth is later taken off for headings and the header
        ' row. Example: a margin height of 1000 gives 33, so 28 data rows fit per page.
        xrows = e.MarginBounds.Height / 30      ' 设置每页可容纳记录数
        Dim i, j, x, tdc, tdcx, pdc As Integer
        Dim strPrn As String
        For i = 0 To prnGrd.ColumnCount - 1
            If prnGrd.Columns.Item(i).Visible Then
                pdc += prnGrd.Columns.Item(i).Width
            End If
        Next
        ' Centres the table on the full page width: an 850-wide page with 600 units of visible
        ' columns starts the table at 125.
        Dim lBounds As Integer = (e.PageBounds.Width - pdc) / 2
        Dim tItem As Integer
        tItem = e.MarginBounds.Top
        ' Page one stacks txtPrintStr(0) in a 20-high band, txtPrintStr(1) in a 40-high band, and
        ' entries 2 and 3 left and right in one 30-high band as wide as the table, 90 units in
        ' all; later pages leave a 60-unit gap instead. Entries 0–3 are read without a guard, so
        ' the array needs at least four elements.
        If firstPage Then

            Dim rect As New RectangleF(0, tItem, e.PageBounds.Width, 20)
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center

            e.Graphics.DrawString(MayBeNullToString(txtPrintStr(0)), cellStyleFont12, Brushes.Black, rect, sf)
            tItem += 20
            rect = New RectangleF(0, tItem + 10, e.PageBounds.Width, 40)

            e.Graphics.DrawString(MayBeNullToString(txtPrintStr(1)), cellStyleFont16, Brushes.Black, rect, sf)
            tItem += 40
            rect = New RectangleF(lBounds, tItem, pdc, 30)
            sf.Alignment = StringAlignment.Near
            e.Graphics.DrawString(MayBeNullToString(txtPrintStr(2)), cellStyleFont9, Brushes.Black, rect, sf)
            sf.Alignment = StringAlignment.Far
            e.Graphics.DrawString(MayBeNullToString(txtPrintStr(3)), cellStyleFont9, Brushes.Black, rect, sf)
            sf.Dispose()


            tItem += 30
        Else
            tItem += 60
        End If
        xrows = xrows - 5
        tdcx = 0
        e.Graphics.DrawLine(Pens.Black, lBounds, tItem, lBounds + pdc, tItem)

        Dim rect2 As RectangleF
        Dim sf2 As StringFormat
        ' The header row is 40 high; a vertical line is drawn at the left of each visible column,
        ' and one more after the loop closes the right edge.
        For i = 0 To prnGrd.ColumnCount - 1         '画标题
            If prnGrd.Columns.Item(i).Visible Then
                e.Graphics.DrawLine(Pens.Black, lBounds + tdcx, tItem, lBounds + tdcx, tItem + 40)
                rect2 = New RectangleF(lBounds + 2 + tdcx, tItem + 4, prnGrd.Columns.Item(i).Width - 4, 40)
                sf2 = New StringFormat
                sf2.LineAlignment = StringAlignment.Center
                sf2.Alignment = StringAlignment.Center
                e.Graphics.DrawString(prnGrd.Columns(i).HeaderText, headStyleFont9, Brushes.Black, rect2, sf2)
                sf2.Dispose()
                tdcx += prnGrd.Columns.Item(i).Width
            End If

        Next
        e.Graphics.DrawLine(Pens.Black, lBounds + tdcx, tItem, lBounds + tdcx, tItem + 40)
        tItem += 40

        tdc = 0
        ' Stops early once all visible rows are printed; tdc counts the rows drawn on this page so
        ' the bottom line falls under the last one.
        For x = 0 To xrows - 1
            If prnRows <= printedTotalRows Then

                Exit For
            End If
            e.Graphics.DrawLine(Pens.Black, lBounds, tItem + (x) * 30, lBounds + pdc, tItem + (x) * 30)  '画横线
            tdcx = 0
            For j = 0 To prnGrd.ColumnCount - 1
                If prnGrd.Columns.Item(j).Visible Then
                    e.Graphics.DrawLine(Pens.Black, lBounds + tdcx, tItem + (x) * 30, lBounds + tdcx, tItem + (x) * 30 + 30)  '画竖线

                    ' Only plain text-box columns get their value drawn; other column types jump
                    ' to qt, where check-box columns show a tick for true values and all others
                    ' stay blank.
                    If Not (prnGrd.Columns(j).GetType.ToString = "System.Windows.Forms.DataGridViewTextBoxColumn") Then GoTo qt
                    Dim rect As RectangleF = New RectangleF(lBounds + 4 + tdcx, tItem + 8 + x * 30, prnGrd.Columns.Item(j).Width - 8, 30)

                    Dim sf As StringFormat = New StringFormat

                    ' MiddleRight and MiddleCenter map to right-aligned and centred text; any
                    ' other alignment keeps the StringFormat default, left.
                    If prnGrd.Columns.Item(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                        sf.Alignment = StringAlignment.Far
                    ElseIf prnGrd.Columns.Item(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                        sf.Alignment = StringAlignment.Center

                    End If

                    Dim fStr As String = prnGrd.Columns.Item(j).DefaultCellStyle.Format
                    ' The grid row index assumes every earlier page held exactly xrows rows.
                    ' Nothing or DBNull prints blank; otherwise the column's format string is applied
                    ' when one is set.
                    If prnGrd(j, printedPages * xrows + x).Value Is Nothing OrElse (prnGrd(j, printedPages * xrows + x).Value.GetType.ToString = "System.DBNull") Then
                        strPrn = ""
                    Else
                        If fStr <> "" Then
                            strPrn = Format(prnGrd(j, printedPages * xrows + x).Value, fStr)
                        Else
                            strPrn = MayBeNullToString(prnGrd(j, printedPages * xrows + x).Value)
                        End If

                    End If
                    e.Graphics.DrawString(strPrn, cellStyleFont9, Brushes.Black, rect, sf)
                    sf.Dispose()
qt:
                    If prnGrd.Columns.Item(j).GetType.ToString = "System.Windows.Forms.DataGridViewCheckBoxColumn" Then
                        If MayBeNullToBoll(prnGrd(j, printedPages * xrows + x).Value) Then
                            Dim rectc As RectangleF = New RectangleF(lBounds + 4 + tdcx, tItem + 8 + x * 30, prnGrd.Columns.Item(j).Width - 8, 30)
                            Dim sfc As StringFormat = New StringFormat
                            sfc.Alignment = StringAlignment.Center
                            e.Graphics.DrawString("√", cellStyleFont9, Brushes.Black, rectc, sfc)
                            sfc.Dispose()

                        End If

                    End If
                    tdcx += prnGrd.Columns.Item(j).Width
                End If

            Next
            e.Graphics.DrawLine(Pens.Black, lBounds + tdcx, tItem + (x) * 30, lBounds + tdcx, tItem + (x) * 30 + 30)  '画竖线
            printedTotalRows += 1
            tdc = tdc + 1
        Next
        e.Graphics.DrawLine(Pens.Black, lBounds, tItem + tdc * 30, lBounds + pdc, tItem + tdc * 30)  '画底横线
        ' The page number sits at fixed coordinates 20,20, regardless of margins, counting from 1.
        Dim rect1 As RectangleF = New RectangleF(20, 20, e.PageBounds.Width, 20)
        Dim sf1 As StringFormat = New StringFormat
        sf1.Alignment = StringAlignment.Near
        e.Graphics.DrawString("第 " & (printedPages + 1).ToString & " 页", cellStyleFont9, Brushes.Black, rect1, sf1)
        sf1.Dispose()
        ' More pages are requested while visible rows remain; printedPages advances only then, so
        ' on the next page it selects the next block of xrows rows.
        If prnRows > printedTotalRows Then
            e.HasMorePages = True
            printedPages += 1
        Else

            e.HasMorePages = False
        End If
        ' The footer txtPrintStr(4) goes 20 units below the table on the last page only; if the
        ' entry is missing, the Try ignores the error.
        If Not e.HasMorePages Then
            Try
                Dim rect As RectangleF = New RectangleF(lBounds, tItem + tdc * 30 + 20, e.MarginBounds.Width, 20)
                Dim sf As StringFormat = New StringFormat
                e.Graphics.DrawString(MayBeNullToString(txtPrintStr(4)), cellStyleFont9, Brushes.Black, rect, sf)
                sf.Dispose()
            Catch ex As Exception

            End Try

        End If
        ' Cleared after every page so only the first page carries the headings.
        firstPage = False
        headStyleFont9.Dispose()
        cellStyleFont9.Dispose()
        cellStyleFont12.Dispose()
        cellStyleFont16.Dispose()
    End Sub
End Class
