Imports System.Data.SqlClient

''' <summary>
''' 自带料库存查询: each client's own material, received on 自带料入库单 (Idt_SelfGoodsIn_Dtl, by
''' ClientName and GoodsName) less the client's paper used by its work orders (IdtKdEnd=1,
''' UnitPaperZL=1, UnitPaperDaTotal sheets), up to the chosen date. The root or a client lists one
''' row per client and material; a material lists its receipts and uses.
''' </summary>
Public Class frmCheckSelfKc

    ''' <summary>Every client and material received or used, counted in sheets as the paper is taken in and used.</summary>
    Private Const pairSql As String = "SELECT d.ClientName,d.GoodsName FROM Idt_SelfGoodsIn_Dtl d" _
        & " UNION SELECT s.ClientName,p.UnitPaperName FROM Idt_SaleIndent_PaperDtl p INNER JOIN Idt_SaleIndent s ON p.SelfNumber=s.SelfNumber" _
        & " WHERE s.IdtKdEnd=1 AND p.UnitPaperZL=1"

    ''' <summary>The receipts and uses of one client's material up to @DateTo, by date.</summary>
    Private Const moveSql As String = "SELECT h.SelfNumber,h.BillDate,N'自带料入库单' AS IdtKind,d.GoodsAmount AS InAmount,0 AS OutAmount" _
        & " FROM Idt_SelfGoodsIn_Dtl d INNER JOIN Idt_SelfGoodsIn h ON d.SelfNumber=h.SelfNumber" _
        & " WHERE d.ClientName=@ClientName AND d.GoodsName=@GoodsName AND h.BillDate<@DateTo" _
        & " UNION ALL SELECT s.SelfNumber,s.BillDate,N'工单用纸',0,p.UnitPaperDaTotal FROM Idt_SaleIndent_PaperDtl p INNER JOIN Idt_SaleIndent s ON p.SelfNumber=s.SelfNumber" _
        & " WHERE s.IdtKdEnd=1 AND p.UnitPaperZL=1 AND s.ClientName=@ClientName AND p.UnitPaperName=@GoodsName AND s.BillDate<@DateTo ORDER BY BillDate"

    Private Sub frmCheckSelfKc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitReport("Stru_Rpt_SelfGoodsKc")
    End Sub

    ''' <summary>
    ''' Clients under the designer's root, their materials under each client, each once (a NULL and
    ''' an empty name both show as empty).
    ''' </summary>
    Protected Overrides Sub FillChildNode()
        FillRptNodes(TreeView1.Nodes(0), pairSql & " ORDER BY ClientName,GoodsName", True)
    End Sub

    Private Function Moves(ByVal clientName As String, ByVal goodsName As String) As DataTable
        Dim da As New SqlDataAdapter(moveSql, PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@ClientName", clientName)
        da.SelectCommand.Parameters.AddWithValue("@GoodsName", goodsName)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>One row per material of the client (every client when empty).</summary>
    Private Sub gClientReport(ByVal clientName As String)
        Reportdt.Clear()
        Dim da As New SqlDataAdapter("SELECT * FROM (" & pairSql & ") t WHERE ClientName=@ClientName OR @ClientName='' ORDER BY ClientName,GoodsName", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@ClientName", clientName)
        Dim pairDt As New DataTable
        da.Fill(pairDt)
        For i As Integer = 0 To pairDt.Rows.Count - 1
            Dim moveDt As DataTable = Moves(MayBeNullToString(pairDt.Rows(i)("ClientName")), MayBeNullToString(pairDt.Rows(i)("GoodsName")))
            Dim dr As DataRow = Reportdt.NewRow
            dr("SelfNumber") = "No" & i
            dr("ClientName") = pairDt.Rows(i)("ClientName")
            dr("GoodsName") = pairDt.Rows(i)("GoodsName")
            dr("GoodsMetering") = "张"
            dr("GoodsInAmount") = MayBeNullToDbl(moveDt.Compute("sum(InAmount)", Nothing))
            dr("GoodsOutAmount") = MayBeNullToDbl(moveDt.Compute("sum(OutAmount)", Nothing))
            Reportdt.Rows.Add(dr)
        Next
    End Sub

    Private Sub gKeyReport(ByVal clientName As String, ByVal goodsName As String)
        Reportdt.Clear()
        For Each move As DataRow In Moves(clientName, goodsName).Rows
            Dim dr As DataRow = Reportdt.NewRow
            dr("SelfNumber") = move("SelfNumber")
            dr("BillDate") = move("BillDate")
            dr("IdtKind") = move("IdtKind")
            dr("ClientName") = clientName
            dr("GoodsName") = goodsName
            dr("GoodsMetering") = "张"
            dr("GoodsInAmount") = MayBeNullToDbl(move("InAmount"))
            dr("GoodsOutAmount") = MayBeNullToDbl(move("OutAmount"))
            Reportdt.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>The root lists every client's materials, a client its own, a material its moves.</summary>
    Protected Overrides Sub ListNode(ByVal node As TreeNode)
        Select Case node.Level
            Case 0
                gClientReport("")
            Case 1
                gClientReport(node.Text)
            Case Else
                gKeyReport(node.Parent.Text, node.Text)
        End Select
    End Sub
End Class
