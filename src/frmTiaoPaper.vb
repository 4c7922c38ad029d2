''' <summary>
''' Sets a new base price on paper rows held in gdsArcDt, which the caller must set before the
''' button is clicked. On load, the brand combo is filled with "所有" at the top. On click, the price
''' is written to every row, or only to rows whose GoodsCountry matches the chosen brand, and each
''' row's per-sheet price is recomputed.
''' </summary>
Public Class frmTiaoPaper
    Private zhiPp As String
    Private zhiDj As Double
    Public gdsArcDt As DataTable

    Private Sub frmTiaoPaper_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Numbers are checked on Validating before the click parses them.
        AddHandler txtDj.Validating, AddressOf ComOrTxt_Validating
        Dim strSql As String = "SELECT EnumItem FROM _EnumClass WHERE EnumName='材料品牌' ORDER BY EnumId"
        FillCombox(False, cbxPp, strSql)
        cbxPp.Items.Insert(0, "所有")
        cbxPp.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        zhiPp = cbxPp.Text
        ' CDbl throws if the text is empty or not numeric.
        zhiDj = CDbl(txtDj.Text)
        If gdsArcDt.Rows.Count = 0 Then Exit Sub
        ' Only the first row's GoodsTopID is checked, and it decides for the whole table.
        If CStr(gdsArcDt.Rows(0)!GoodsTopID) = "普通单张纸" Or CStr(gdsArcDt.Rows(0)!GoodsTopID) = "普通卷筒纸" Then
            If zhiPp = "所有" Then
                For i = 0 To gdsArcDt.Rows.Count - 1
                    gdsArcDt.Rows(i)!GoodsPriceD = zhiDj
                    ' Product over 1e12, rounded to three decimals, e.g. 80×787×1092×5000/1e12 =
                    ' 0.34376 → 0.344.
                    gdsArcDt.Rows(i)!GoodsPriceZ = CInt(1000 * (CDbl(gdsArcDt.Rows(i)!GoodsWeight) * CDbl(gdsArcDt.Rows(i)!GoodsSizeX) * CDbl(gdsArcDt.Rows(i)!GoodsSizeY) * CDbl(gdsArcDt.Rows(i)!GoodsPriceD) / 1000000000000.0)) / 1000
                    If chkZjPrice.Checked Then
                        If CStr(gdsArcDt.Rows(i)!GoodsMetering) = "张" Then
                            gdsArcDt.Rows(i)!GoodsPrice = gdsArcDt.Rows(i)!GoodsPriceZ
                        ElseIf CStr(gdsArcDt.Rows(i)!GoodsMetering) = "令" Then
                            ' A "令" row is priced at 500 sheets.
                            gdsArcDt.Rows(i)!GoodsPrice = CDbl(gdsArcDt.Rows(i)!GoodsPriceZ) * 500
                        End If
                    End If
                Next
            Else
                For i = 0 To gdsArcDt.Rows.Count - 1
                    ' Rows of other brands keep their prices.
                    If CStr(gdsArcDt.Rows(i)!GoodsCountry) = zhiPp Then
                        gdsArcDt.Rows(i)!GoodsPriceD = zhiDj
                        gdsArcDt.Rows(i)!GoodsPriceZ = CInt(1000 * (CDbl(gdsArcDt.Rows(i)!GoodsWeight) * CDbl(gdsArcDt.Rows(i)!GoodsSizeX) * CDbl(gdsArcDt.Rows(i)!GoodsSizeY) * CDbl(gdsArcDt.Rows(i)!GoodsPriceD) / 1000000000000.0)) / 1000
                        If chkZjPrice.Checked Then
                            If CStr(gdsArcDt.Rows(i)!GoodsMetering) = "张" Then
                                gdsArcDt.Rows(i)!GoodsPrice = gdsArcDt.Rows(i)!GoodsPriceZ
                            ElseIf CStr(gdsArcDt.Rows(i)!GoodsMetering) = "令" Then
                                gdsArcDt.Rows(i)!GoodsPrice = CDbl(gdsArcDt.Rows(i)!GoodsPriceZ) * 500
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

End Class
