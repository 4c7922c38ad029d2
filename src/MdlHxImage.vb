' Draws printing previews onto a caller-supplied Graphics: a grid of identical pieces laid out on
' a sheet, a flat outline of a folding box with its fold lines, and a diagram showing how a base
' paper is cut into parts. Every length arrives in millimetres and is divided by bili to get
' pixels, placed relative to iniX/iniY. The paper-size table is loaded once when the module is
' first used, and only the cutting diagram reads it, by zhiIndex. The grid routines place each
' piece by translating the Graphics origin, and every routine resets the transform before it
' returns.
Imports System.Drawing.Drawing2D

Module MdlHxImage
    ''' <summary>
    ''' Paper-size table filled by GetProZhiDuData; DrawCommKaiZhiRec indexes it directly with
    ''' zhiIndex and reads ZhiDuX and ZhiDuY.
    ''' </summary>
    Dim zhiduData() As LstProZhiDuData
    ''' <summary>
    ''' Module constructor: runs once before any member of the module is first used, so the table is
    ''' loaded before the first drawing call.
    ''' </summary>
    Sub New()
        Call GetProZhiDuData(zhiduData)
    End Sub

    ''' <summary>
    ''' 绘制拼版图
    ''' </summary>
    ''' <param name="iniX">拼版图左上角X（像素）</param>
    ''' <param name="iniY">拼版图左上角Y（像素）</param>
    ''' <param name="yzSizeX">印张尺寸宽</param>
    ''' <param name="yzSizeY">印张尺寸高</param>
    ''' <param name="yjSizeX">印件尺寸宽（未转换）（如果旋转则传入转置后的值）</param>
    ''' <param name="yjSizeY">印件尺寸高（未转换）（如果旋转则传入转置后的值）</param>
    ''' <param name="lianShu">联数</param>
    ''' <param name="xGeshu">横的个数</param>
    ''' <param name="XduiX">0:上下对相，1：左右对相</param>
    ''' <param name="bili">长度按1:bili 的比例换成像素</param>
    Public Sub DrawCommRec(ByVal gr As System.Drawing.Graphics, ByVal iniX As Integer, ByVal iniY As Integer, _
       ByVal yzSizeX As Double, ByVal yzSizeY As Double, _
       ByVal yjSizeX As Double, ByVal yjSizeY As Double, ByVal lianShu As Integer, ByVal xGeshu As Integer, ByVal XduiX As Integer, ByVal bili As Double)

        ' Any zero size, scale or count draws nothing; without this, dividing by bili or xGeshu
        ' below would give infinity, and CInt would throw OverflowException.
        If yjSizeX = 0 Or yjSizeY = 0 Or yzSizeX = 0 Or yzSizeY = 0 Or bili = 0 Or xGeshu = 0 Or lianShu = 0 Then Exit Sub


        ' Sheet outline in pixels, e.g. 787 x 1092 mm at bili 5 gives 157.4 and 218.4, rounded to
        ' 157 x 218.
        gr.DrawRectangle(Pens.Black, New System.Drawing.Rectangle(iniX, iniY, CInt(yzSizeX / bili), CInt(yzSizeY / bili)))

        Dim g As GraphicsPath = New GraphicsPath()

        Dim yjW, yjH As Double
        ' With XduiX 0 the piece keeps its given width and height; with any other value they are
        ' swapped for every copy.
        If XduiX = 0 Then
            yjW = yjSizeX
            yjH = yjSizeY
        Else '对相
            yjW = yjSizeY
            yjH = yjSizeX
        End If

        ' One piece rectangle at the sheet's top-left corner; copies are drawn by moving the
        ' Graphics origin, not by changing the path.
        g.AddRectangle(New Rectangle(iniX, iniY, CInt(yjW / bili), CInt(yjH / bili)))
        Dim i As Integer
        Dim j As Integer

        ''若多所面,则注意画拼版与画面转换
        For j = 1 To CInt(lianShu / xGeshu)
            ' The enclosing loop runs CInt(lianShu / xGeshu) rows of xGeshu pieces, with banker's
            ' rounding: 10 / 4 = 2.5 gives 2 rows (8 pieces), 14 / 4 = 3.5 gives 4 rows (16
            ' pieces).
            For i = 1 To xGeshu
                gr.DrawPath(Pens.Blue, g)
                ' Moves the origin right by one rounded piece width, so the next copy sits flush
                ' against this one.
                gr.TranslateTransform(CInt(yjW / bili), 0)
            Next
            ' Undoes the row's xGeshu shifts with the same rounded width, then moves down one
            ' piece height. For example, a width of 210 at bili 5 is 42 px; with xGeshu 3 the
            ' origin moves back 126 px, so the rows line up exactly.
            gr.TranslateTransform((0 - xGeshu) * CInt(yjW / bili), 0)
            gr.TranslateTransform(0, CInt(yjH / bili))
        Next

        g.Dispose()
        ' Discards the accumulated translations and any transform the caller had set, so the
        ' captions are placed at the untranslated iniX/iniY. The captions sit at fixed offsets of
        ' 160, 175 and 190 px below iniY, whatever the sheet's height.
        gr.ResetTransform()
        Using fBold As New Font("Arial", 9, FontStyle.Bold), fReg As New Font("Arial", 9, FontStyle.Regular)
            gr.DrawString("拼版图示", fBold, Brushes.Black, iniX, iniY + 160)
            ' Shows the millimetre sizes as they were passed, not the swapped values used when
            ' XduiX is non-zero.
            gr.DrawString("印件尺寸(mm)：" & yjSizeX & " X " & yjSizeY, fReg, Brushes.Black, iniX, iniY + 175)
            gr.DrawString("印张尺寸(mm)：" & yzSizeX & " X " & yzSizeY, fReg, Brushes.Black, iniX, iniY + 190)
        End Using
    End Sub


    ''' <summary>
    ''' 绘制拼版图(证卡)
    ''' </summary>
    Public Sub DrawZhiHe1(ByVal gr As System.Drawing.Graphics, ByVal iniX As Integer, ByVal iniY As Integer, _
     ByVal yzSizeX As Double, ByVal yzSizeY As Double,
     ByVal yJa As Double, ByVal yJb As Double, ByVal yJc As Double, ByVal yJd As Double, ByVal yJe As Double, ByVal yJf As Double, ByVal yjSizeX As Double, ByVal yjSizeY As Double, ByVal lianShu As Integer, ByVal xGeshu As Integer, ByVal XduiX As Integer, ByVal bili As Double)
        '拼版图

        If yjSizeX = 0 Or yjSizeY = 0 Or yzSizeX = 0 Or yzSizeY = 0 Or bili = 0 Or xGeshu = 0 Or lianShu = 0 Then Exit Sub


        ' Same steps as DrawCommRec: the sheet outline, then a grid of piece rectangles placed row
        ' by row by translating the origin.
        gr.DrawRectangle(Pens.Black, New System.Drawing.Rectangle(iniX, iniY, CInt(yzSizeX / bili), CInt(yzSizeY / bili)))

        Dim g As GraphicsPath = New GraphicsPath()

        Dim yjW, yjH As Double
        If XduiX = 0 Then
            yjW = yjSizeX
            yjH = yjSizeY
        Else '对相
            yjW = yjSizeY
            yjH = yjSizeX
        End If

        g.AddRectangle(New Rectangle(iniX, iniY, CInt(yjW / bili), CInt(yjH / bili)))


        Dim i As Integer
        Dim j As Integer

        ''若多所面,则注意画拼版与画面转换
        For j = 1 To CInt(lianShu / xGeshu)
            ' The row count is CInt(lianShu / xGeshu), rounded as in DrawCommRec, so the number of
            ' pieces drawn can differ from lianShu.
            For i = 1 To xGeshu
                gr.DrawPath(Pens.Blue, g)
                gr.TranslateTransform(CInt(yjW / bili), 0)
            Next
            ' Returns to the row's left edge and steps down one rounded piece height.
            gr.TranslateTransform((0 - xGeshu) * CInt(yjW / bili), 0)
            gr.TranslateTransform(0, CInt(yjH / bili))
        Next

        g.Dispose()
        ' Resets the transform so the captions are drawn at the caller's iniX/iniY.
        gr.ResetTransform()
        Using fBold As New Font("Arial", 9, FontStyle.Bold), fReg As New Font("Arial", 9, FontStyle.Regular)
            gr.DrawString("拼版图示", fBold, Brushes.Black, iniX, iniY + 160)
            gr.DrawString("印件尺寸(mm)：" & yjSizeX & " X " & yjSizeY, fReg, Brushes.Black, iniX, iniY + 175)
            gr.DrawString("印张尺寸(mm)：" & yzSizeX & " X " & yzSizeY, fReg, Brushes.Black, iniX, iniY + 190)
        End Using


    End Sub

    ''' <summary>
    ''' 绘制盒型图1 独角销 瓜子扣
    ''' </summary>
    Public Sub DrawHx1(ByVal gr As System.Drawing.Graphics, ByVal iniX As Integer, ByVal iniY As Integer, _
 ByVal yJa As Double, ByVal yJb As Double, ByVal yJc As Double, ByVal yJd As Double, ByVal yJe As Double, ByVal yJf As Double, ByVal bili As Double, ByVal fXiang As Integer)

        ' Only a, b and bili are checked; c to f may be zero, which collapses the matching strips
        ' and bevels.
        If yJa = 0 Or yJb = 0 Or bili = 0 Then Exit Sub

        Dim a, b, c, d, e, f As Integer


        ' Each dimension is rounded to whole pixels separately, so every coordinate below is an
        ' integer sum of these values.
        a = CInt(yJa / bili)
        b = CInt(yJb / bili)
        c = CInt(yJc / bili)
        d = CInt(yJd / bili)
        e = CInt(yJe / bili)
        f = CInt(yJf / bili)

        ' Clears the surface to the system Control colour, which removes anything drawn on it
        ' earlier.
        gr.Clear(System.Drawing.Color.FromKnownColor(KnownColor.Control))

        Dim g As GraphicsPath = New GraphicsPath()
        ' Columns start at offsets 0, d, d+a, d+a+b, d+2a+b and d+2a+2b; rows at 0, e, e+b, e+b+c,
        ' e+2b+c and 2e+2b+c. GraphicsPath joins each AddLine to the end of the previous one, so
        ' these endpoints in order trace the outline down the left side, along the bottom, up the
        ' right side and back across the top. The c/8 insets bevel the ends, e.g. c=40 gives 5 px.
        g.AddLine(iniX, iniY + e + b + CInt(c / 8), iniX, iniY + e + b + c - CInt(c / 8))
        g.AddLine(iniX + d, iniY + e + b + c, iniX + d, iniY + e + b + c + b)
        ' Bottom edge of the lowest flap, under the first a-wide panel, inset by c/8 at both ends.
        g.AddLine(iniX + d + CInt(c / 8), iniY + e + b + c + b + e, _
         iniX + d + a - CInt(c / 8), iniY + e + b + c + b + e)

        g.AddLine(iniX + d + a, iniY + e + b + c + b, iniX + d + a, iniY + e + b + c)
        ' A horizontal cut at (b+e)/2 below the fold line (b=30, e=20 gives 25 px) that stops b/5
        ' short of the next column; the joining segment to the next line forms a slanted tab edge.
        g.AddLine(iniX + d + a, iniY + e + b + c + CInt((b + e) / 2), _
         iniX + d + a + b - CInt(b / 5), iniY + e + b + c + CInt((b + e) / 2))

        g.AddLine(iniX + d + a + b, iniY + e + b + c, _
         iniX + d + a + b + a, iniY + e + b + c)
        g.AddLine(iniX + d + a + b + a + CInt(b / 5), iniY + e + b + c + CInt((b + e) / 2), _
                       iniX + d + a + b + a + b, iniY + e + b + c + CInt((b + e) / 2))
        ' Right-hand edge, running from the tab's mid-height up to row e+b.
        g.AddLine(iniX + d + a + b + a + b, iniY + e + b + c + CInt((b + e) / 2), _
         iniX + d + a + b + a + b, iniY + e + b)
        g.AddLine(iniX + d + a + b + a + b - CInt(b / 5), iniY + CInt((b + e) / 2), _
         iniX + d + a + b + a, iniY + CInt((b + e) / 2))
        g.AddLine(iniX + d + a + b + a, iniY + e + b, _
         iniX + d + a + b + a, iniY + e)

        ' Top edge of the uppermost flap above the second a-wide panel, drawn right to left at
        ' iniY and inset by c/8.
        g.AddLine(iniX + d + a + b + a - CInt(c / 8), iniY, _
                    iniX + d + a + b + CInt(c / 8), iniY)
        g.AddLine(iniX + d + a + b, iniY + e, _
                    iniX + d + a + b, iniY + e + b)
        g.AddLine(iniX + d + a + b, iniY + CInt((b + e) / 2), _
         iniX + d + a + CInt(b / 5), iniY + CInt((b + e) / 2))
        ' Ends at (iniX+d, iniY+e+b).
        g.AddLine(iniX + d + a, iniY + e + b, _
                    iniX + d, iniY + e + b)

        ' CloseFigure joins that last point to the first point (iniX, iniY+e+b+c/8), which closes
        ' the left strip with a slant.
        g.CloseFigure()
        gr.DrawPath(Pens.Blue, g)
        g.Dispose()

        ' Fold lines are drawn in dark red on top of the blue cut outline: these horizontal lines
        ' mark the panel tops and bottoms, and the vertical lines that follow separate the panels.
        gr.DrawLine(Pens.DarkRed, iniX + d + a + b, iniY + e, _
                        iniX + d + a + b + a, iniY + e)
        gr.DrawLine(Pens.DarkRed, iniX + d + a, iniY + e + b, _
                        iniX + d + a + b + a + b, iniY + e + b)
        gr.DrawLine(Pens.DarkRed, iniX + d, iniY + e + b + c, _
                        iniX + d + a + b, iniY + e + b + c)
        gr.DrawLine(Pens.DarkRed, iniX + d + a + b, iniY + e + b + c, _
                        iniX + d + a + b + a + b, iniY + e + b + c)
        gr.DrawLine(Pens.DarkRed, iniX + d, iniY + e + b + c + b, _
                        iniX + d + a, iniY + e + b + c + b)
        gr.DrawLine(Pens.DarkRed, iniX + d, iniY + e + b, _
                         iniX + d, iniY + e + b + c)
        gr.DrawLine(Pens.DarkRed, iniX + d + a, iniY + e + b, _
                        iniX + d + a, iniY + e + b + c)
        gr.DrawLine(Pens.DarkRed, iniX + d + a + b, iniY + e + b, _
                        iniX + d + a + b, iniY + e + b + c)
        gr.DrawLine(Pens.DarkRed, iniX + d + a + b + a, iniY + e + b, _
                        iniX + d + a + b + a, iniY + e + b + c)

        ' Nothing in this method sets a transform; this only leaves the Graphics with an identity
        ' transform, as the other routines do.
        gr.ResetTransform()

    End Sub

    ''' <summary>
    ''' 绘制开纸图
    ''' </summary>
    ''' <param name="zhiLei">1:通用纸张,2：卡纸,3:标签卷筒纸,4:烟包,5:封体</param>
    ''' <param name="zhiIndex">纸张规格索引号</param>
    ''' <param name="kzStr">开纸方式</param>
    ''' <param name="bili">长度按1:bili 的比例换成像素</param>
    Public Sub DrawCommKaiZhiRec(ByVal gr As System.Drawing.Graphics, ByVal iniX As Integer, ByVal iniY As Integer, _
          ByVal zhiLei As Integer, ByVal zhiIndex As Integer, ByVal kzStr As String, ByVal bili As Double)

        ' Only bili is checked; zhiLei and zhiIndex are used as passed.
        If bili = 0 Then Exit Sub
        '开纸图
        Dim YJsizex, YJsizey As Double
        ' Only paper type 1 reads the table, with ZhiDuY as the horizontal size. For any other
        ' type both sizes stay 0, so the outline, the lines and the caption all collapse to 0.
        If zhiLei = 1 Then
            YJsizex = zhiduData(zhiIndex).ZhiDuY / bili
            YJsizey = zhiduData(zhiIndex).ZhiDuX / bili
        End If

        gr.DrawRectangle(Pens.Black, New System.Drawing.Rectangle(iniX, iniY, CInt(YJsizex), CInt(YJsizey)))
        ' Exact string match on the cutting mode; an unknown mode draws only the outline.
        If kzStr = "对开" Then
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
        ElseIf kzStr = "三开" Then
            ' Splits the width into thirds; the second line sits at twice the rounded third, not
            ' at CInt(2w/3).
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY + CInt(YJsizey))
        ElseIf kzStr = "丁三开" Then
            ' For a 218 x 157 px paper, half the height is 78.5, which rounds to 78. The
            ' horizontal line runs from the left edge to x = 218 - 78 = 140, and a full-height
            ' vertical line at 140 leaves a right strip half the height wide.
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(CInt(YJsizey) / 2), iniX + CInt(YJsizex) - CInt(YJsizey / 2), iniY + CInt(YJsizey / 2))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex) - CInt(YJsizey / 2), iniY, iniX + CInt(YJsizex) - CInt(YJsizey / 2), iniY + CInt(YJsizey))
        ElseIf kzStr = "四开" Then
            ' Two lines through the centre give a 2 x 2 split.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 2), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 2))
        ElseIf kzStr = "长四开" Then
            ' Three vertical lines give four equal columns.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 4), iniY, iniX + CInt(YJsizex / 4), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(3 * YJsizex / 4), iniY, iniX + CInt(3 * YJsizex / 4), iniY + CInt(YJsizey))
        ElseIf kzStr = "五开" Then
            ' Top band, for 218 x 157 px: the width third is 72.67, rounded to 73, so the two
            ' verticals stop at y = 157 - 73 = 84. A horizontal line crosses at that height, and
            ' the band below is divided by verticals at x = 84 and 168, multiples of that same
            ' value.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3), iniY + CInt(YJsizey) - CInt(YJsizex / 3))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY + CInt(YJsizey) - CInt(YJsizex / 3))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey) - CInt(YJsizex / 3), iniX + CInt(YJsizex), iniY + CInt(YJsizey) - CInt(YJsizex / 3))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizey) - CInt(YJsizex / 3), iniY + CInt(YJsizey) - CInt(YJsizex / 3), iniX + CInt(YJsizey) - CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + 2 * (CInt(YJsizey) - CInt(YJsizex / 3)), iniY + CInt(YJsizey) - CInt(YJsizex / 3), iniX + 2 * (CInt(YJsizey) - CInt(YJsizex / 3)), iniY + CInt(YJsizey))
        ElseIf kzStr = "横六开" Then
            ' One vertical and two horizontal lines give 2 columns x 3 rows.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 3), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 3))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(2 * YJsizey / 3), iniX + CInt(YJsizex), iniY + CInt(2 * YJsizey / 3))
        ElseIf kzStr = "直六开" Then
            ' Two verticals and one horizontal line give 3 columns x 2 rows.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 2), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 2))
        ElseIf kzStr = "八开" Then
            ' 4 columns x 2 rows.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 4), iniY, iniX + CInt(YJsizex / 4), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(3 * YJsizex / 4), iniY, iniX + CInt(3 * YJsizex / 4), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 2), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 2))
        ElseIf kzStr = "长八开" Then
            ' 2 columns x 4 rows.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 2), iniY, iniX + CInt(YJsizex / 2), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 4), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 4))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 2), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 2))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(3 * YJsizey / 4), iniX + CInt(YJsizex), iniY + CInt(3 * YJsizey / 4))
        ElseIf kzStr = "九开" Then
            ' 3 x 3 grid, built from rounded thirds.
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY, iniX + CInt(YJsizex / 3) + CInt(YJsizex / 3), iniY + CInt(YJsizey))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(YJsizey / 3), iniX + CInt(YJsizex), iniY + CInt(YJsizey / 3))
            gr.DrawLine(Pens.Blue, iniX, iniY + CInt(2 * YJsizey / 3), iniX + CInt(YJsizex), iniY + CInt(2 * YJsizey / 3))
        End If

        gr.ResetTransform()
        Using fBold As New Font("Arial", 9, FontStyle.Bold), fReg As New Font("Arial", 9, FontStyle.Regular)
            gr.DrawString("开纸图示", fBold, Brushes.Black, iniX, iniY + 160)
            ' Multiplies the pixel sizes back by bili to show the table size in millimetres, which
            ' floating-point arithmetic can leave with stray decimals.
            gr.DrawString("原纸尺寸(mm)：" & YJsizex * bili & " X " & YJsizey * bili, fReg, Brushes.Black, iniX, iniY + 175)
            gr.DrawString("原始开纸方式：    " & kzStr, fReg, Brushes.Black, iniX, iniY + 190)
        End Using
    End Sub

End Module
