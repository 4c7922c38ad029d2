Imports System.Data.SqlClient

''' <summary>
''' 材料库存查询: the root or a material class lists each material's opening, in, out and stock up
''' to the chosen date (refNewCurGoodsStoreB); a material lists its moves, counted by the same rules
''' (kchxFangshi 0: work orders' own paper and plates, and issues for other reasons; 1: all issues).
''' </summary>
Public Class frmCheckKc
    Private ReadOnly paperKinds() As String = {"普通单张纸", "普通卷筒纸", "特种单张纸", "特种卷筒纸"}

    Private Sub frmCheckKc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitReport("Stru_Rpt_GoodsKc")
    End Sub

    ''' <summary>Classes under the root, their materials under each class.</summary>
    Protected Overrides Sub FillChildNode()
        Dim kindDt As DataTable = InstanceReadOnlyDt("SELECT GoodsSysID FROM GoodsKind_Buy ORDER BY GoodsTopID,GoodsSysID")
        Dim goodsDt As DataTable = InstanceReadOnlyDt("SELECT GoodsSysID,GoodsName FROM GoodsArc_Buy ORDER BY GoodsName")
        For Each kind As DataRow In kindDt.Rows
            Dim cnode As New TreeNode(CStr(kind("GoodsSysID")))
            TreeView1.Nodes(0).Nodes.Add(cnode)
            For Each goods As DataRow In goodsDt.Select("GoodsSysID='" & CStr(kind("GoodsSysID")).Replace("'", "''") & "'")
                cnode.Nodes.Add(New TreeNode(CStr(goods("GoodsName"))))
            Next
        Next
    End Sub

    ''' <summary>One row per material of the class sysId (all when empty), stock at the end of DTPto's day.</summary>
    Private Sub gGoodsReport(ByVal sysId As String)
        Dim goodsDt As New DataTable
        Dim da As New SqlDataAdapter("SELECT * FROM GoodsArc_Buy WHERE GoodsSysID=@GoodsSysID OR @GoodsSysID='' ORDER BY GoodsSysID,GoodsName", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@GoodsSysID", sysId)
        da.Fill(goodsDt)
        refNewCurGoodsStoreB(goodsDt, " AND BillDate<='" & String.Format("{0:MM\/dd\/yyyy}", DTPto.Value) & " 23:59'", False, kchxFangshi)
        Reportdt.Clear()
        For i As Integer = 0 To goodsDt.Rows.Count - 1
            Dim dr As DataRow = Reportdt.NewRow
            dr("SelfNumber") = "No" & i
            dr("IdtKind") = goodsDt.Rows(i)("GoodsSysID")
            dr("GoodsName") = goodsDt.Rows(i)("GoodsName")
            dr("GoodsMetering") = goodsDt.Rows(i)("GoodsMetering")
            dr("GoodsPrice") = goodsDt.Rows(i)("GoodsPrice")
            dr("GoodsInitAmount") = goodsDt.Rows(i)("GoodsInitAmount")
            dr("GoodsInAmount") = goodsDt.Rows(i)("GoodsInAmount")
            dr("GoodsOutAmount") = goodsDt.Rows(i)("GoodsOutAmount")
            dr("GoodsKcSum") = goodsDt.Rows(i)("GoodsCurSum")
            Reportdt.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>The opening stock of a material and every move of it up to DTPto's day, by date.</summary>
    Private Sub gKeyReport(ByVal goodsName As String)
        Reportdt.Clear()
        Dim arcDa As New SqlDataAdapter("SELECT * FROM GoodsArc_Buy WHERE GoodsName=@GoodsName", PubConnString)
        arcDa.SelectCommand.Parameters.AddWithValue("@GoodsName", goodsName)
        Dim arcDt As New DataTable
        arcDa.Fill(arcDt)
        If arcDt.Rows.Count = 0 Then Exit Sub
        Dim arc As DataRow = arcDt.Rows(0)
        Dim isPaper As Boolean = Array.IndexOf(paperKinds, MayBeNullToString(arc("GoodsTopID"))) >= 0
        Dim sql As String = "SELECT h.SelfNumber,h.BillDate,N'采购入库单' AS IdtKind,d.GoodsAmount AS InAmount,0 AS OutAmount FROM Idt_GoodsIn_Dtl d INNER JOIN Idt_GoodsIn h ON d.SelfNumber=h.SelfNumber WHERE d.GoodsName=@GoodsName AND h.BillDate<@DateTo" _
            & " UNION ALL SELECT h.SelfNumber,h.BillDate,N'采购退货单',0,d.GoodsAmount FROM Idt_GoodsInOut_Dtl d INNER JOIN Idt_GoodsInOut h ON d.SelfNumber=h.SelfNumber WHERE d.GoodsName=@GoodsName AND h.BillDate<@DateTo" _
            & " UNION ALL SELECT h.SelfNumber,h.BillDate,N'领料出库单',0,d.GoodsAmount FROM Idt_GoodsOut_Dtl d INNER JOIN Idt_GoodsOut h ON d.SelfNumber=h.SelfNumber WHERE d.GoodsName=@GoodsName AND h.BillDate<@DateTo" _
            & IIf(kchxFangshi = 0, " AND h.OutReason<>N'工单'", "") _
            & " UNION ALL SELECT h.SelfNumber,h.BillDate,N'材料报损单',0,d.GoodsAmount FROM Idt_GoodsLose_Dtl d INNER JOIN Idt_GoodsLose h ON d.SelfNumber=h.SelfNumber WHERE d.GoodsName=@GoodsName AND h.BillDate<@DateTo"
        ' Mode 0 takes the work orders' own paper and plates instead of their issues, as refNewCurGoodsStoreB does.
        If kchxFangshi = 0 And isPaper Then
            sql &= " UNION ALL SELECT h.SelfNumber,h.BillDate,N'工单用纸',0,p.UnitPaperDaTotal FROM Idt_SaleIndent_PaperDtl p INNER JOIN Idt_SaleIndent h ON p.SelfNumber=h.SelfNumber" _
                & " WHERE h.IdtKdEnd=1 AND p.UnitPaperZL=0 AND p.UnitPaperWjg=0 AND p.UnitPaperName=@GoodsName AND h.BillDate<@DateTo"
        ElseIf kchxFangshi = 0 And MayBeNullToString(arc("GoodsTopID")) = "版材" Then
            sql &= " UNION ALL SELECT h.SelfNumber,h.BillDate,N'工单用版',0,y.UnitAmount FROM Idt_SaleIndent_YqDtl y INNER JOIN Idt_SaleIndent h ON y.SelfNumber=h.SelfNumber" _
                & " WHERE h.IdtKdEnd=1 AND y.UnitWjg=0 AND y.UnitPsName=@GoodsName AND h.BillDate<@DateTo"
        End If
        Dim da As New SqlDataAdapter(sql & " ORDER BY BillDate", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@GoodsName", goodsName)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        Dim moveDt As New DataTable
        da.Fill(moveDt)

        Dim dr As DataRow = Reportdt.NewRow
        dr("SelfNumber") = "期初"
        dr("IdtKind") = "期初库存"
        dr("GoodsName") = goodsName
        dr("GoodsMetering") = arc("GoodsMetering")
        dr("GoodsPrice") = arc("GoodsPrice")
        dr("GoodsInitAmount") = arc("GoodsInitAmount")
        dr("GoodsInAmount") = 0
        dr("GoodsOutAmount") = 0
        Reportdt.Rows.Add(dr)
        For Each move As DataRow In moveDt.Rows
            dr = Reportdt.NewRow
            dr("SelfNumber") = move("SelfNumber")
            dr("BillDate") = move("BillDate")
            dr("IdtKind") = move("IdtKind")
            dr("GoodsName") = goodsName
            dr("GoodsMetering") = arc("GoodsMetering")
            dr("GoodsPrice") = arc("GoodsPrice")
            dr("GoodsInitAmount") = 0
            dr("GoodsInAmount") = MayBeNullToDbl(move("InAmount"))
            dr("GoodsOutAmount") = MayBeNullToDbl(move("OutAmount"))
            ' Order paper is counted in sheets; a material kept in reams takes 500 sheets a ream.
            If CStr(move("IdtKind")) = "工单用纸" And MayBeNullToString(arc("GoodsMetering")) = "令" Then
                dr("GoodsOutAmount") = Int(CDbl(dr("GoodsOutAmount")) * 1000 / 500) / 1000
            End If
            Reportdt.Rows.Add(dr)
        Next
        For Each row As DataRow In Reportdt.Rows
            row("GoodsKcSum") = CDbl(row("GoodsKcAmount")) * MayBeNullToDbl(row("GoodsPrice"))
        Next
    End Sub

    ''' <summary>The root lists every material, a class its materials, a material its moves.</summary>
    Protected Overrides Sub ListNode(ByVal node As TreeNode)
        Select Case node.Level
            Case 0
                gGoodsReport("")
            Case 1
                gGoodsReport(node.Text)
            Case Else
                gKeyReport(node.Text)
        End Select
    End Sub
End Class
