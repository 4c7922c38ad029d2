''' <summary>
''' Works out how many pieces of size a by b fit on a sheet x by y, or on roll stock of width x,
''' after taking off the margin mbian and the gripper allowance yaokou. It reports the piece count,
''' the area or width utilisation ratio and the cut dimensions for several ways of dividing the
''' sheet (全开, 对开, 三开, 丁三开 and finer splits). Every routine stands alone: the caller passes
''' dimensions by value and reads results back through ByRef parameters, which stay untouched when a
''' key dimension is zero. comkaidu tries several divisions and keeps one only when its ratio is
''' strictly higher, while comkaidu1 to comkaidu4 each compute one division and then, according to
''' yjGuige, split it further or zero lian and zzlyl to mark it unusable. Where two orientations are
''' compared with a strict greater-than, a tie takes the Else branch.
''' </summary>
Module Module4
    ''' <summary>
    ''' 计算面积利用率
    ''' </summary>
    Public Function comkaidu(ByVal daxiaoB As Boolean, ByVal dingB As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
                     ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef yzX As Integer, ByRef yzY As Integer, ByRef lian As Integer, _
                     ByRef kaizhi As Integer, ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer
        ' Tries 对开, then 三开, then 丁三开 when dingB is True, then 全开 when daxiaoB is True. A later
        ' layout replaces the current best only when its ratio is strictly higher, so on a tie the
        ' earlier layout stays. The kai* locals and hengXge0, zongdika0 and kaiYzy are scratch
        ' space reused for each candidate in turn.
        Dim kaiAFang, kaiLian As Integer
        Dim maxZzlyl, kaiZzlyl As Double
        Dim xianfang As String
        xianfang = ""
        ' When x, y, a or b is zero nothing is assigned, so every ByRef output keeps the value the
        ' caller passed in. The check also keeps the divisions below from dividing by zero.
        If x <> 0 And y <> 0 And a <> 0 And b <> 0 Then
            Dim hengXge0, zongdika0, kaiYzy As Integer
            ' Each half is floor((y - mbian)/2) high less yaokou, and Int floors each quotient.
            ' Example: x=1000, y=700, mbian=10, yaokou=10, a=100, b=150 gives a usable half height
            ' of 335. That yields 3×6=18 pieces against 9×2=18 for the reverse orientation, and
            ' the tie falls to the Else branch.
            If Int((Int((y - mbian) / 2) - yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((Int((y - mbian) / 2) - yaokou) / b) Then
                kaiLian = Int((Int((y - mbian) / 2) - yaokou) / a) * Int((x - mbian) / b)
                ' Pieces per half times two halves, as area over the whole sheet; for the example
                ' 2×18×100×150/(1000×700) ≈ 0.771. The products are Integer arithmetic, so very
                ' large dimensions raise an OverflowException under VB's default overflow checking
                ' before the division happens.
                kaiZzlyl = (2 * kaiLian * a * b) / (x * y)


                ' XGeShu is the number of pieces across x - mbian, yzX is that width and yzY is
                ' the height of one half. aFang = 1 marks that b runs across x.
                hengXge0 = Int((x - mbian) / b)
                zongdika0 = (x - mbian)
                kaiYzy = Int((y - mbian) / 2)
                kaiAFang = 1
            Else


                kaiLian = Int((x - mbian) / a) * Int((Int((y - mbian) / 2) - yaokou) / b)
                kaiZzlyl = (2 * kaiLian * a * b) / (x * y)


                hengXge0 = Int((x - mbian) / a)
                zongdika0 = (x - mbian)
                kaiYzy = Int((y - mbian) / 2)
                kaiAFang = 0
            End If
            ' The 对开 result is written unconditionally and becomes the baseline maxZzlyl that
            ' every later candidate must strictly beat.
            maxZzlyl = kaiZzlyl
            lian = kaiLian
            kaizhi = 2
            zzlyl = kaiZzlyl
            kaizhiStr = "对开"
            XGeShu = hengXge0
            yzX = zongdika0
            yzY = kaiYzy
            aFang = kaiAFang


            ' Same orientation test for thirds, each floor((y - mbian)/3) - yaokou high. With the
            ' example values that height is 220, giving 2×6=12 against 9×1=9, so orientation 1
            ' wins.
            If Int((Int((y - mbian) / 3) - yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((Int((y - mbian) / 3) - yaokou) / b) Then


                '三开

                kaiLian = Int((Int((y - mbian) / 3) - yaokou) / a) * Int((x - mbian) / b)
                ' Three sections per sheet; in the example 3×12×15000/700000 ≈ 0.771 equals the 对开
                ' ratio, so the strict test below keeps 对开.
                kaiZzlyl = (3 * kaiLian * a * b) / (x * y)

                hengXge0 = Int((x - mbian) / b)
                zongdika0 = (x - mbian)
                kaiYzy = Int((y - mbian) / 3)
                kaiAFang = 1
            Else


                '三开
                kaiLian = Int((x - mbian) / a) * Int((Int((y - mbian) / 3) - yaokou) / b)
                kaiZzlyl = (3 * kaiLian * a * b) / (x * y)

                hengXge0 = Int((x - mbian) / a)
                zongdika0 = (x - mbian)
                kaiYzy = Int((y - mbian) / 3)
                kaiAFang = 0
            End If


            If kaiZzlyl > maxZzlyl Then

                maxZzlyl = kaiZzlyl

                lian = kaiLian
                kaizhi = 3

                zzlyl = kaiZzlyl
                kaizhiStr = "三开"
                XGeShu = hengXge0
                yzX = zongdika0
                yzY = kaiYzy
                aFang = kaiAFang
            End If

            If dingB = True Then

                Dim ding1, dingLian, dingXGeShu, dingYzx, dingYzy, dingAFang As Integer
                Dim dingZzlyl As Double

                ' shu holds the best ratio found by the search. It starts at 0 and every fitting
                ' combination has a positive ratio, so the first fitting combination is always
                ' taken.
                Dim shu As Double = 0
                Dim i As Integer = 3
                ' i and ding1 each run from 3 down to 1, giving nine combinations.
                Do While i >= 1

                    ding1 = 3
                    Do While ding1 >= 1
                        ' And binds tighter than Or, so this reads (A And B) Or (C And D). Either
                        ' a×i fits both within half the usable width less yaokou and within the
                        ' height left after ding1 rows of b, or the same holds with a×i and
                        ' b×ding1 swapped.
                        If Int((x - mbian) / 2) - yaokou >= a * i And y - mbian - b * ding1 - yaokou >= a * i Or Int((x - mbian) / 2) - yaokou >= b * ding1 And y - mbian - a * i - yaokou >= b * ding1 Then
                            ' Each section holds i×ding1 pieces and the ratio counts three
                            ' sections; for example i=2 and ding1=3 give 6 pieces and
                            ' 18×a×b/(x×y).
                            dingLian = (i * ding1)
                            dingZzlyl = (3 * dingLian * a * b) / (x * y)
                            ' The reported layout depends only on whether b is longer than a, not
                            ' on which half of the fit test held. When b > a, XGeShu is ding1 and
                            ' yzX is b×ding1 with aFang 1. Otherwise XGeShu is i and yzX is a×i,
                            ' with aFang ending as 0.
                            If b > a Then
                                dingXGeShu = ding1
                                dingYzx = b * ding1
                                dingYzy = a * i + yaokou

                                dingAFang = 1
                            Else
                                dingYzx = a * i
                                dingYzy = b * ding1 + yaokou
                                dingAFang = 1
                                dingXGeShu = i
                                dingAFang = 0
                            End If


                            ' Strict comparison keeps the earliest of equal ratios, meaning the
                            ' larger i and then the larger ding1.
                            If dingZzlyl > shu Then

                                shu = dingZzlyl
                                kaiLian = dingLian
                                kaiZzlyl = dingZzlyl
                                hengXge0 = dingXGeShu
                                zongdika0 = dingYzx
                                kaiYzy = dingYzy
                                kaiAFang = dingAFang

                            End If


                        End If
                        ding1 -= 1
                    Loop


                    i -= 1
                Loop
                ' If no combination fitted, the kai* locals still hold the 三开 candidate. That
                ' candidate can never exceed maxZzlyl at this point, so stale values cannot win.
                If kaiZzlyl > maxZzlyl Then

                    maxZzlyl = kaiZzlyl
                    lian = kaiLian
                    kaizhi = 3
                    zzlyl = kaiZzlyl
                    kaizhiStr = "丁三开"
                    XGeShu = hengXge0
                    yzX = zongdika0
                    yzY = kaiYzy
                    aFang = kaiAFang
                End If
            End If

            If daxiaoB = True Then
                ' 全开 uses the whole height y - mbian with yaokou subtracted twice, and compares a
                ' along that height against the reverse orientation.
                If Int((y - mbian - 2 * yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((y - mbian - 2 * yaokou) / b) Then
                    kaiLian = Int((y - mbian - 2 * yaokou) / a) * Int((x - mbian) / b)
                    kaiZzlyl = (kaiLian * a * b) / (x * y)
                    ' Here hengXge0 counts along the height, and yzX and yzY are y - mbian and x -
                    ' mbian. aFang 0 marks a running along y, the reverse of its meaning in the 对开
                    ' and 三开 layouts.
                    hengXge0 = Int((y - mbian - 2 * yaokou) / a)
                    zongdika0 = y - mbian
                    kaiYzy = x - mbian

                    kaiAFang = 0
                Else
                    kaiLian = Int((x - mbian) / a) * Int((y - mbian - 2 * yaokou) / b)
                    kaiZzlyl = (kaiLian * a * b) / (x * y)

                    hengXge0 = Int((y - mbian - 2 * yaokou) / b)
                    zongdika0 = (y - mbian)
                    kaiYzy = x - mbian

                    kaiAFang = 1
                End If
                If kaiZzlyl > maxZzlyl Then

                    maxZzlyl = kaiZzlyl
                    lian = kaiLian
                    kaizhi = 1
                    zzlyl = kaiZzlyl
                    kaizhiStr = "全开"
                    XGeShu = hengXge0
                    yzX = zongdika0
                    yzY = kaiYzy
                    aFang = kaiAFang
                End If
            End If


        End If
    End Function
    ''' <summary>
    ''' 计算面积利用率不要2开
    ''' </summary>
    Public Function comkaidu1(ByVal yjGuige As Integer, ByVal daxiaoB As Boolean, ByVal dingB As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
                    ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef yzX As Integer, ByRef yzY As Integer, ByRef lian As Integer, _
                    ByRef kaizhi As Integer, ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer
        ' Computes only 全开, taking yaokou off the x side, then applies yjGuige. With 0 the result
        ' stands, with 1 it stays only under the column rule below, and any other value zeroes
        ' lian and zzlyl. kaizhiStr, XGeShu and the sizes stay filled even when the layout is
        ' rejected, so callers must check lian or zzlyl.
        Dim quankaiaFang, quankaiLian As Integer
        Dim maxQuankaizzlyl As Double
        Dim maxaFang As Integer
        Dim xianfang As String
        maxaFang = 0
        xianfang = ""
        If x <> 0 And y <> 0 And a <> 0 And b <> 0 Then

            Dim hengXge0, zongdika0, quankaiYzy As Integer

            '全开
            If Int((x - mbian - yaokou) / a) * Int((y - mbian) / b) > Int((y - mbian) / a) * Int((x - mbian - yaokou) / b) Then
                '全开
                quankaiLian = Int((x - mbian - yaokou) / a) * Int((y - mbian) / b)
                ' The comparison is floor((x-mbian-yaokou)/a)×floor((y-mbian)/b) against the
                ' transposed count; on a tie the Else branch puts a along y with aFang 0.
                maxQuankaizzlyl = (quankaiLian * a * b) / (x * y)

                ' XGeShu counts pieces along y - mbian, while yzX and yzY hold y - mbian and x -
                ' mbian.
                hengXge0 = Int((y - mbian) / b)
                zongdika0 = (y - mbian)
                quankaiYzy = x - mbian
                quankaiaFang = 1
            Else


                '全开
                quankaiLian = Int((y - mbian) / a) * Int((x - mbian - yaokou) / b)
                maxQuankaizzlyl = (quankaiLian * a * b) / (x * y)

                hengXge0 = Int((y - mbian) / a)
                zongdika0 = (y - mbian)
                quankaiYzy = x - mbian
                quankaiaFang = 0
            End If

            lian = quankaiLian
            kaizhi = 1
            zzlyl = maxQuankaizzlyl
            kaizhiStr = "全开"
            XGeShu = hengXge0
            yzX = zongdika0
            yzY = quankaiYzy
            aFang = quankaiaFang

            '根据手工纸原料规格，设置开切格式
            If yjGuige <> 0 Then
                Select Case yjGuige
                    Case 1
                        ' Accepts only column counts above 1 that are divisible by neither 2 nor
                        ' 3, such as 5, 7 or 11, and then only when daxiaoB is True. Counts like
                        ' 4, 6 or 9 are zeroed.
                        If XGeShu > 1 And XGeShu Mod 2 <> 0 And XGeShu Mod 3 <> 0 Then
                            If daxiaoB = True Then
                            Else

                                lian = 0
                                zzlyl = 0
                            End If
                        Else
                            lian = 0
                            zzlyl = 0
                        End If

                    ' Any yjGuige other than 0 and 1 rejects the 全开 layout outright.
                    Case Else
                        lian = 0
                        zzlyl = 0
                End Select
            End If
        End If
    End Function

    Public Function comkaidu2(ByVal yjGuige As Integer, ByVal daxiaoB As Boolean, ByVal dingB As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
          ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef yzX As Integer, ByRef yzY As Integer, ByRef lian As Integer, _
          ByRef kaizhi As Integer, ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer
        ' Computes only 对开, with the same formulas as comkaidu, then for yjGuige 2 or 3 splits
        ' each half further by column count, and for 3 also by row count. yjGuige 0, or a value
        ' with no Case such as 1, leaves the plain 对开 result.
        Dim duikaiaFang, duikaiLian As Integer
        Dim maxDuikaizzlyl As Double
        Dim maxaFang As Integer
        Dim xianfang As String
        maxaFang = 0
        xianfang = ""
        If x <> 0 And y <> 0 And a <> 0 And b <> 0 Then
            Dim hengXge0, zongdika0, duikaiYzx As Integer
            If Int((Int((y - mbian) / 2) - yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((Int((y - mbian) / 2) - yaokou) / b) Then
                duikaiLian = Int((Int((y - mbian) / 2) - yaokou) / a) * Int((x - mbian) / b)
                maxDuikaizzlyl = (2 * duikaiLian * a * b) / (x * y)


                hengXge0 = Int((x - mbian) / b)
                zongdika0 = (x - mbian)
                duikaiYzx = Int((y - mbian) / 2)
                duikaiaFang = 1
            Else


                duikaiLian = Int((x - mbian) / a) * Int((Int((y - mbian) / 2) - yaokou) / b)
                maxDuikaizzlyl = (2 * duikaiLian * a * b) / (x * y)


                hengXge0 = Int((x - mbian) / a)
                zongdika0 = (x - mbian)
                duikaiYzx = Int((y - mbian) / 2)
                duikaiaFang = 0
            End If
            ' The outputs are filled before the Select, because the Case blocks test and divide
            ' the already assigned XGeShu and lian.
            lian = duikaiLian
            kaizhi = 2
            zzlyl = maxDuikaizzlyl
            kaizhiStr = "对开"
            XGeShu = hengXge0
            yzX = zongdika0
            yzY = duikaiYzx
            aFang = duikaiaFang
            '根据手工纸原料规格，设置开切格式
            If yjGuige <> 0 Then
                Select Case yjGuige
                    Case 2
                        ' Double results of "/" stored in Integer round to nearest, with halves
                        ' going to the even value. duikaiLian is XGeShu × rows, so dividing it by
                        ' a factor of XGeShu is exact. A width is not always exact: 991/2 = 495.5
                        ' becomes 496.
                        If XGeShu > 1 Then
                            ' Even counts are tested before multiples of 3, so XGeShu = 6 gives 四开
                            ' with 3 columns rather than 横六开. For XGeShu = 4 with 3 rows, lian
                            ' goes from 12 to 6 and yzX halves.
                            If XGeShu Mod 2 = 0 Then
                                lian = duikaiLian / 2
                                kaizhi = 4
                                kaizhiStr = "四开"
                                XGeShu = hengXge0 / 2
                                yzX = zongdika0 / 2
                            ElseIf XGeShu Mod 3 = 0 Then
                                lian = duikaiLian / 3
                                kaizhi = 6
                                kaizhiStr = "横六开"
                                XGeShu = hengXge0 / 3
                                yzX = zongdika0 / 3
                            Else
                                lian = duikaiLian / XGeShu
                                kaizhi = XGeShu * 2
                                kaizhiStr = XGeShu * 2 & "开"
                                yzX = zongdika0 / XGeShu
                                XGeShu = 1
                            End If
                        Else
                            ' A single column cannot be split, so the layout is marked unusable.
                            lian = 0
                            zzlyl = 0
                        End If
                    Case 3
                        ' lian still equals duikaiLian here, so lian / XGeShu is the row count in
                        ' one half; both the column and row counts must exceed 1.
                        If XGeShu > 1 And lian / XGeShu > 1 Then
                            Dim XianFangLian As Integer
                            ' Example: XGeShu = 4 with 3 rows (duikaiLian 12) takes the
                            ' even-columns, rows-multiple-of-3 path, giving 十二开 with lian 2,
                            ' XGeShu 2, half the width and a third of the half height.
                            XianFangLian = lian / XGeShu
                            If XGeShu Mod 2 = 0 Then
                                If XianFangLian Mod 2 = 0 Then
                                    lian = duikaiLian / 4
                                    kaizhi = 8
                                    kaizhiStr = "八开"
                                    XGeShu = hengXge0 / 2
                                    yzX = zongdika0 / 2
                                    yzY = duikaiYzx / 2
                                ElseIf XianFangLian Mod 3 = 0 Then
                                    lian = duikaiLian / 6
                                    kaizhi = 12
                                    kaizhiStr = "十二开"
                                    XGeShu = hengXge0 / 2
                                    yzX = zongdika0 / 2
                                    yzY = duikaiYzx / 3
                                Else
                                    ' duikaiLian/2/XianFangLian equals XGeShu/2, since duikaiLian
                                    ' is XGeShu × XianFangLian; kaizhi counts 4 sections per row.
                                    lian = duikaiLian / 2 / XianFangLian
                                    kaizhi = 4 * XianFangLian
                                    kaizhiStr = 4 * XianFangLian & "开"
                                    XGeShu = hengXge0 / 2
                                    yzX = zongdika0 / 2
                                    yzY = duikaiYzx / XianFangLian
                                End If
                            Else
                                If XGeShu Mod 3 = 0 Then
                                    If XianFangLian Mod 2 = 0 Then
                                        lian = duikaiLian / 6
                                        kaizhi = 12
                                        kaizhiStr = "十二开"
                                        XGeShu = hengXge0 / 3
                                        yzX = zongdika0 / 3
                                        yzY = duikaiYzx / 2
                                    ElseIf XianFangLian Mod 3 = 0 Then
                                        lian = duikaiLian / 9
                                        kaizhi = 18
                                        kaizhiStr = "十八开"
                                        XGeShu = hengXge0 / 3
                                        yzX = zongdika0 / 3
                                        yzY = duikaiYzx / 3
                                    Else
                                        lian = duikaiLian / 3 / XianFangLian
                                        kaizhi = 6 * XianFangLian
                                        kaizhiStr = 6 * XianFangLian & "开"
                                        XGeShu = hengXge0 / 3
                                        yzX = zongdika0 / 3
                                        yzY = duikaiYzx / XianFangLian
                                    End If
                                Else
                                    ' When columns are divisible by neither 2 nor 3, every piece
                                    ' becomes its own section. lian is therefore 1 and kaizhi is
                                    ' the piece count of both halves. yzX and yzY use the old
                                    ' XGeShu before it is reset.
                                    lian = 1
                                    kaizhi = 2 * duikaiLian
                                    kaizhiStr = 2 * duikaiLian & "开"
                                    yzX = zongdika0 / XGeShu
                                    yzY = duikaiYzx / XianFangLian
                                    XGeShu = 1
                                End If
                            End If
                        Else
                            lian = 0
                            zzlyl = 0
                        End If
                End Select
            End If
        End If

    End Function
    Public Function comkaidu3(ByVal yjGuige As Integer, ByVal daxiaoB As Boolean, ByVal dingB As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
        ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef yzX As Integer, ByRef yzY As Integer, ByRef lian As Integer, _
        ByRef kaizhi As Integer, ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer

        If x <> 0 And y <> 0 And a <> 0 And b <> 0 Then
            ' Computes only 三开 and subdivides it by column count for yjGuige 2 or 3. aFang and yzY
            ' keep the 三开 values on every path, and yjGuige values without a Case leave the 三开
            ' result.
            Dim todingsankaiaFang, sankaiLian As Integer
            Dim maxSankaizzlyl As Double
            Dim hengXge0, zongdika0, todingsankaiYzy As Integer


            If Int((Int((y - mbian) / 3) - yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((Int((y - mbian) / 3) - yaokou) / b) Then


                '三开

                sankaiLian = Int((Int((y - mbian) / 3) - yaokou) / a) * Int((x - mbian) / b)
                maxSankaizzlyl = (3 * sankaiLian * a * b) / (x * y)

                hengXge0 = Int((x - mbian) / b)
                zongdika0 = (x - mbian)
                todingsankaiYzy = Int((y - mbian) / 3)
                todingsankaiaFang = 1
            Else


                '三开
                sankaiLian = Int((x - mbian) / a) * Int((Int((y - mbian) / 3) - yaokou) / b)
                maxSankaizzlyl = (3 * sankaiLian * a * b) / (x * y)

                hengXge0 = Int((x - mbian) / a)
                zongdika0 = (x - mbian)
                todingsankaiYzy = Int((y - mbian) / 3)
                todingsankaiaFang = 0
            End If


            lian = sankaiLian
            kaizhi = 3
            zzlyl = maxSankaizzlyl
            kaizhiStr = "三开"
            XGeShu = hengXge0
            yzX = zongdika0
            yzY = todingsankaiYzy
            aFang = todingsankaiaFang
            '根据手工纸原料规格，设置开切格式
            If yjGuige <> 0 Then
                Select Case yjGuige
                    Case 2
                        ' Same split order as comkaidu2 with three sections: even columns give 6,
                        ' multiples of 3 give 9, and other counts give 3×XGeShu with XGeShu set to
                        ' 1.
                        If XGeShu > 1 Then
                            If XGeShu Mod 2 = 0 Then
                                lian = sankaiLian / 2
                                kaizhi = 6
                                kaizhiStr = "直六开"
                                XGeShu = hengXge0 / 2
                                yzX = zongdika0 / 2
                            ElseIf XGeShu Mod 3 = 0 Then
                                lian = sankaiLian / 3
                                kaizhi = 9
                                kaizhiStr = "九开"
                                XGeShu = hengXge0 / 3
                                yzX = zongdika0 / 3
                            Else
                                lian = sankaiLian / XGeShu
                                kaizhi = XGeShu * 3
                                kaizhiStr = XGeShu * 3 & "开"
                                yzX = zongdika0 / XGeShu
                                XGeShu = 1
                            End If
                        Else
                            lian = 0
                            zzlyl = 0
                        End If

                    Case 3
                        ' Needs at least 3 columns and tries divisors 3, 4 and 5 in that order. So
                        ' 6 or 12 columns resolve as 九开 and 20 as 十二开. kaizhi is 3 times the
                        ' divisor, not the remaining column count; for 6 columns, XGeShu becomes 2
                        ' and kaizhi 9.
                        If XGeShu > 2 Then
                            If XGeShu Mod 3 = 0 Then
                                lian = sankaiLian / 3
                                kaizhi = 9
                                kaizhiStr = "九开"
                                XGeShu = hengXge0 / 3
                                yzX = zongdika0 / 3
                            ElseIf XGeShu Mod 4 = 0 Then
                                lian = sankaiLian / 4
                                kaizhi = 12
                                kaizhiStr = "十二开"
                                XGeShu = hengXge0 / 4
                                yzX = zongdika0 / 4
                            ElseIf XGeShu Mod 5 = 0 Then
                                lian = sankaiLian / 5
                                kaizhi = 15
                                kaizhiStr = "十五开"
                                XGeShu = hengXge0 / 5
                                yzX = zongdika0 / 5
                            Else
                                ' A count like 7 cuts every column apart, giving lian equal to the
                                ' row count and kaizhi 21.
                                lian = sankaiLian / XGeShu
                                kaizhi = XGeShu * 3
                                kaizhiStr = XGeShu * 3 & "开"
                                yzX = zongdika0 / XGeShu
                                XGeShu = 1
                            End If
                        Else
                            lian = 0
                            zzlyl = 0
                        End If
                End Select
            End If
        End If

    End Function
    ''' <summary>
    ''' 只取丁3开
    ''' </summary>
    Public Function comkaidu4(ByVal yjGuige As Integer, ByVal daxiaoB As Boolean, ByVal dingB As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
       ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef yzX As Integer, ByRef yzY As Integer, ByRef lian As Integer, _
       ByRef kaizhi As Integer, ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer
        ' Runs only the 丁三开 search, and only when dingB is True; otherwise nothing is written. The
        ' todingsankai* locals start at 0, so if no combination fits, lian, zzlyl, XGeShu, yzX,
        ' yzY and aFang come out 0 while kaizhi is 3 and kaizhiStr is 丁三开.
        Dim todingsankaiaFang, todingsankaiLian As Integer
        Dim todingsankaizzlyl As Double
        Dim todingsankaiXGeShu, todingsankaiYzx, todingsankaiYzy As Integer
        If x <> 0 And y <> 0 And a <> 0 And b <> 0 Then
            '只取丁三开
            If dingB = True Then

                Dim ding1, quankaiLian, hengXge0, zongdika0, quankaiYzx, quankaiaFang As Integer
                Dim quankaizzlyl As Double

                Dim shu As Double = 0
                Dim i As Integer = 3
                ' Same nine-combination search and fit test as in comkaidu, from i = 3 and ding1 =
                ' 3 downward, keeping the first of equal ratios.
                Do While i >= 1

                    ding1 = 3
                    Do While ding1 >= 1
                        If Int((x - mbian) / 2) - yaokou >= a * i And y - mbian - b * ding1 - yaokou >= a * i Or Int((x - mbian) / 2) - yaokou >= b * ding1 And y - mbian - a * i - yaokou >= b * ding1 Then
                            quankaiLian = (i * ding1)
                            quankaizzlyl = (3 * quankaiLian * a * b) / (x * y)
                            If b > a Then
                                hengXge0 = ding1
                                ' quankaiYzx holds the vertical extent, a×i or b×ding1 plus
                                ' yaokou, and is reported as yzY.
                                zongdika0 = b * ding1
                                quankaiYzx = a * i + yaokou

                                quankaiaFang = 1
                            Else
                                zongdika0 = a * i
                                quankaiYzx = b * ding1 + yaokou
                                quankaiaFang = 1
                                hengXge0 = i
                                quankaiaFang = 0
                            End If


                            If quankaizzlyl > shu Then

                                shu = quankaizzlyl
                                todingsankaiLian = quankaiLian
                                todingsankaizzlyl = quankaizzlyl
                                todingsankaiXGeShu = hengXge0
                                todingsankaiYzx = zongdika0
                                todingsankaiYzy = quankaiYzx
                                todingsankaiaFang = quankaiaFang

                            End If


                        End If
                        ding1 -= 1
                    Loop

                    i -= 1
                Loop

                lian = todingsankaiLian
                kaizhi = 3
                zzlyl = todingsankaizzlyl
                kaizhiStr = "丁三开"
                XGeShu = todingsankaiXGeShu
                yzX = todingsankaiYzx
                yzY = todingsankaiYzy
                aFang = todingsankaiaFang
                '根据手工纸原料规格，设置开切格式
                If yjGuige <> 0 Then
                    Select Case yjGuige
                        Case 2
                            ' XGeShu here is ding1 or i, so it lies between 0 and 3; the split
                            ' divisions below act on those small counts.
                            If XGeShu > 1 Then
                                If XGeShu Mod 2 = 0 Then
                                    lian = todingsankaiLian / 2
                                    kaizhi = 6
                                    kaizhiStr = "丁六开"
                                    XGeShu = todingsankaiXGeShu / 2
                                    yzX = todingsankaiYzx / 2
                                ElseIf XGeShu Mod 3 = 0 Then
                                    lian = todingsankaiLian / 3
                                    kaizhi = 9
                                    kaizhiStr = "丁九开"
                                    XGeShu = todingsankaiXGeShu / 3
                                    yzX = todingsankaiYzx / 3
                                Else
                                    lian = todingsankaiLian / XGeShu
                                    kaizhi = XGeShu * 3
                                    kaizhiStr = "丁" & XGeShu * 3 & "开"
                                    yzX = todingsankaiYzx / XGeShu
                                    XGeShu = 1
                                End If
                            Else
                                lian = 0
                                zzlyl = 0
                            End If

                        Case 3
                            If XGeShu > 2 Then
                                If XGeShu Mod 3 = 0 Then
                                    lian = todingsankaiLian / 3
                                    kaizhi = 9
                                    kaizhiStr = "九开"
                                    XGeShu = todingsankaiXGeShu / 3
                                    yzX = todingsankaiYzx / 3
                                ElseIf XGeShu Mod 4 = 0 Then
                                    lian = todingsankaiLian / 4
                                    kaizhi = 12
                                    kaizhiStr = "十二开"
                                    XGeShu = todingsankaiXGeShu / 4
                                    yzX = todingsankaiYzx / 4
                                ElseIf XGeShu Mod 5 = 0 Then
                                    lian = todingsankaiLian / 5
                                    kaizhi = 15
                                    kaizhiStr = "十五开"
                                    XGeShu = todingsankaiXGeShu / 5
                                    yzX = todingsankaiYzx / 5
                                Else
                                    lian = todingsankaiLian / XGeShu
                                    kaizhi = XGeShu * 3
                                    kaizhiStr = XGeShu * 3 & "开"
                                    yzX = todingsankaiYzx / XGeShu
                                    XGeShu = 1
                                End If
                            Else
                                lian = 0
                                zzlyl = 0
                            End If
                    End Select
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' 卷料计算面积利用率
    ''' </summary>
    Public Function comJuankaidu(ByVal a As Double, ByVal b As Double, ByVal yaokou As Integer, _
                                 ByVal x As Double, ByVal mbian As Integer, ByVal yjMaxHeng As Double, ByVal yjMaxZong As Double, _
                                    ByRef kai As Integer, ByRef xisu As Double, _
                                   ByRef zzlyl As Double, ByRef kaizhiStr As String) As Integer
        ' Sizes a cut from roll stock of width x. When x is below yjMaxHeng, one strip across the
        ' full width is cut, its length limited by yjMaxZong. Otherwise the width is split into
        ' halves and into thirds, each limited in length by yjMaxHeng, and the better split is
        ' kept. xisu is sheet width × length divided by 1,000,000, which turns the 毫米 figures into
        ' square metres. zzlyl is the share of width used. With x, a or b zero, the outputs are
        ' untouched.
        Dim daxiao1 As Integer
        Dim r1 As Integer
        Dim tow1Str, tow2Str As String
        If x <> 0 And a <> 0 And b <> 0 Then
            If x < yjMaxHeng Then
                '如果该宽度小于原料最大横向宽，则只允许竖切张子
                If a < yjMaxZong - yaokou And b < yjMaxZong - yaokou Then


                    '横长不超过卷料最大横向宽
                    If Int((x - 2 * mbian) / a) * a / x > Int((x - 2 * mbian) / b) * b / x Then
                        r1 = Int((x - 2 * mbian) / a)
                        daxiao1 = Int((yjMaxZong - yaokou) / b)
                        kai = r1 * daxiao1
                        xisu = x * (daxiao1 * b + yaokou) / 1000000
                        zzlyl = r1 * a / x
                        ' FormatNumber shows two decimals, and TriState.True keeps the leading
                        ' zero for values below 1.
                        kaizhiStr = FormatNumber(x, 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * b + yaokou), 2, TriState.True) & "毫米"
                    Else

                        r1 = Int((x - 2 * mbian) / b)
                        daxiao1 = Int((yjMaxZong - yaokou) / a)
                        kai = r1 * daxiao1
                        xisu = x * (daxiao1 * a + yaokou) / 1000000
                        zzlyl = r1 * b / x
                        kaizhiStr = FormatNumber(x, 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * a + yaokou), 2, TriState.True) & "毫米"
                    End If
                ElseIf b < yjMaxZong - yaokou Then
                    r1 = Int((x - 2 * mbian) / a)
                    daxiao1 = Int((yjMaxZong - yaokou) / b)
                    kai = r1 * daxiao1
                    xisu = x * (daxiao1 * b + yaokou) / 1000000
                    zzlyl = (r1 * a) / x
                    kaizhiStr = FormatNumber(x, 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * b + yaokou), 2, TriState.True) & "毫米"
                ElseIf a < yjMaxZong - yaokou Then
                    r1 = Int((x - 2 * mbian) / b)
                    daxiao1 = Int((yjMaxZong - yaokou) / a)
                    kai = r1 * daxiao1
                    xisu = x * (daxiao1 * a + yaokou) / 1000000

                    zzlyl = (r1 * b) / x
                    kaizhiStr = FormatNumber(x, 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * a + yaokou), 2, TriState.True) & "毫米"
                Else
                    kai = 0
                    xisu = 0
                    zzlyl = 0
                    kaizhiStr = "无法开纸"
                End If


            Else
                ' Both a and b must fit within yjMaxHeng less two margins, which here bounds each
                ' sheet's length.
                If a < yjMaxHeng - 2 * mbian And b < yjMaxHeng - 2 * mbian Then

                    '横长不超过卷料最大横向宽
                    Dim p1, p2 As Integer
                    Dim maxzzlyl1, maxzzlyl2, crowl1, crowl2 As Double
                    ' Each half is (x - 2×mbian)/2 wide less yaokou, and that width is not floored
                    ' before yaokou is subtracted.
                    If Int(((x - 2 * mbian) / 2 - yaokou) / a) * a / x > Int(((x - 2 * mbian) / 2 - yaokou) / b) * b / x Then
                        r1 = Int(((x - 2 * mbian) / 2 - yaokou) / a)
                        daxiao1 = Int((yjMaxHeng - 2 * mbian) / b)
                        p1 = r1 * daxiao1
                        ' crowl1 is the half-width sheet's area, with length daxiao1 pieces plus
                        ' two margins. maxzzlyl1 measures width used against x/2, not against the
                        ' margin-reduced width.
                        crowl1 = x / 2 * (daxiao1 * b + 2 * mbian) / 1000000
                        maxzzlyl1 = r1 * a / (x / 2)

                        tow1Str = FormatNumber((x / 2), 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * b + 2 * mbian), 2, TriState.True) & "毫米"

                    Else


                        r1 = Int(((x - 2 * mbian) / 2 - yaokou) / b)
                        daxiao1 = Int((yjMaxHeng - 2 * mbian) / a)
                        p1 = r1 * daxiao1
                        crowl1 = x / 2 * (daxiao1 * a + 2 * mbian) / 1000000
                        maxzzlyl1 = r1 * b / (x / 2)
                        tow1Str = FormatNumber((x / 2), 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * a + 2 * mbian), 2, TriState.True) & "毫米"
                    End If

                    If Int(((x - 2 * mbian) / 3 - yaokou) / a) * a / x > Int(((x - 2 * mbian) / 3 - yaokou) / b) * b / x Then
                        r1 = Int(((x - 2 * mbian) / 3 - yaokou) / a)
                        daxiao1 = Int((yjMaxHeng - 2 * mbian) / b)
                        p2 = r1 * daxiao1
                        crowl2 = x / 3 * (daxiao1 * b + 2 * mbian) / 1000000
                        maxzzlyl2 = r1 * a / (x / 3)

                        tow2Str = FormatNumber((x / 3), 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * b + 2 * mbian), 2, TriState.True) & "毫米"
                    Else


                        r1 = Int(((x - 2 * mbian) / 3 - yaokou) / b)
                        daxiao1 = Int((yjMaxHeng - 2 * mbian) / a)
                        p2 = r1 * daxiao1
                        crowl2 = x / 3 * (daxiao1 * a + 2 * mbian) / 1000000
                        maxzzlyl2 = r1 * b / (x / 3)

                        tow2Str = FormatNumber((x / 3), 2, TriState.True) & "毫米" & "X" & FormatNumber((daxiao1 * a + 2 * mbian), 2, TriState.True) & "毫米"
                    End If

                    ' Strict comparison means equal utilisation picks the split into thirds.
                    If maxzzlyl1 > maxzzlyl2 Then
                        kai = p1
                        xisu = crowl1
                        zzlyl = maxzzlyl1
                        kaizhiStr = tow1Str
                    Else
                        kai = p2
                        xisu = crowl2
                        zzlyl = maxzzlyl2
                        kaizhiStr = tow2Str
                    End If
                Else
                    kai = 0
                    xisu = 0
                    zzlyl = 0
                    kaizhiStr = "无法开纸"
                End If

            End If
        End If
    End Function
    ''' <summary>
    ''' Counts pieces on one whole sheet with yaokou taken once from the height. Example: x=1000,
    ''' y=700, mbian=10, yaokou=10, a=100, b=150 gives 6×6=36 against 9×4=36; the tie yields aFang
    ''' 0, lian 36 and zzlyl ≈ 0.771. Zero dimensions leave the outputs untouched.
    ''' </summary>
    Public Function dantekaidu(ByVal a As Integer, ByVal b As Integer, ByVal yaokou As Integer, _
                       ByVal x As Integer, ByVal y As Integer, ByVal mbian As Integer, ByRef lian As Integer, _
                        ByRef XGeShu As Integer, ByRef aFang As Integer, ByRef zzlyl As Double) As Integer


        If a <> 0 And b <> 0 And x <> 0 And y <> 0 Then

            If Int((y - mbian - yaokou) / a) * Int((x - mbian) / b) > Int((x - mbian) / a) * Int((y - mbian - yaokou) / b) Then
                lian = Int((y - mbian - yaokou) / a) * Int((x - mbian) / b)
                zzlyl = (lian * a * b) / (x * y)
                XGeShu = Int((x - mbian) / b)
                aFang = 1
            Else
                lian = Int((x - mbian) / a) * Int((y - mbian - yaokou) / b)
                zzlyl = (lian * a * b) / (x * y)
                XGeShu = Int((x - mbian) / a)
                aFang = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Comparisons with NaN are false, so twoMax returns b whenever either argument is NaN.
    ''' </summary>
    Public Function twoMax(ByVal a As Double, ByVal b As Double) As Double
        If a > b Then b = a
        twoMax = b

    End Function
    ''' <summary>
    ''' twoMin likewise returns a whenever either argument is NaN.
    ''' </summary>
    Public Function twoMin(ByVal a As Double, ByVal b As Double) As Double
        If b < a Then a = b
        twoMin = a
    End Function

End Module
