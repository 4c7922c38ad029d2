' Carries closing balances forward as new opening balances and then clears the business data,
' reporting each phase in the main form's status bar. Material stock is handled first, then
' customer receivables, supplier payables and outsourced-processing payables. All four tables
' share one DataSet, and each has its own adapter so it can be written back separately. Every
' balance is read from the transaction tables, so the clearing step has to come last.
Imports System.Data.SqlClient

Module Module7
    '清理所有数据表，并数据结转
    Public Sub calIniClearAll(ByRef fm As frmMain)
        ' The goods table uses the generic sqlda adapter, and each client table gets its own
        ' adapter so each update goes through the adapter that filled it.
        Dim ds As DataSet = New DataSet
        Dim sqlda As SqlDataAdapter = New SqlDataAdapter
        Dim daClientBuy As SqlDataAdapter = New SqlDataAdapter
        Dim daClientSale As SqlDataAdapter = New SqlDataAdapter
        Dim daClientOther As SqlDataAdapter = New SqlDataAdapter
        Dim tbClientBuy As DataTable
        Dim tbClientSale As DataTable
        Dim tbClientOther As DataTable
        Dim tbLocal As DataTable
        Dim strSQL As String
        Dim i As Integer
        '结转库存
        fm.StatusBar1.Panels(0).Text = "正在结转材料库存..."
        strSQL = "SELECT * FROM GoodsArc_Buy"
        FillOriginalTable(ds, sqlda, strSQL, "GoodsTable")
        tbLocal = ds.Tables("GoodsTable")
        ' Stock carry-forward is done entirely by refNewCurGoodsStoreB on the in-memory table,
        ' using the kchxFangshi setting; the result is saved back on the next line.
        refNewCurGoodsStoreB(tbLocal, "", True, kchxFangshi)
        UpdOriginalTable(ds, sqlda, "GoodsTable")
        '结转应收款
        fm.StatusBar1.Panels(0).Text = "正在结转应收款..."
        strSQL = "SELECT * FROM Arc_Client_Sale"
        FillOriginalTable(ds, daClientSale, strSQL, "Client_Sale")
        tbClientSale = ds.Tables("Client_Sale")
        ' Each balance is worked out per client name with separate scalar queries, so the database
        ' is hit four times per customer row.
        Dim t1 As Double, t2 As Double, t3 As Double
        Dim sql As String
        For i = 0 To tbClientSale.Rows.Count - 1
            sql = "SELECT InitDebt FROM Arc_Client_Sale WHERE ClientName='" & SqlText(tbClientSale.Rows(i)("ClientName")) & "'"
            t1 = GetDblSumValue(sql)
            sql = "SELECT sum(GoodsSum) FROM Idt_SaleIndent WHERE ClientName='" & SqlText(tbClientSale.Rows(i)("ClientName")) & "' AND IdtChecked=1"
            t2 = GetDblSumValue(sql)
            sql = "SELECT sum(RecedeSum) FROM Pay_Sale WHERE ClientName='" & SqlText(tbClientSale.Rows(i)("ClientName")) & "'"
            t3 = GetDblSumValue(sql)
            sql = "SELECT sum(PaySum) FROM Pay_Sale WHERE ClientName='" & SqlText(tbClientSale.Rows(i)("ClientName")) & "'"
            Dim t4 As Double = GetDblSumValue(sql)
            ' New opening receivable is old InitDebt plus checked sales, minus RecedeSum and
            ' PaySum. For example, 100 + 500 − 50 − 300 = 250.
            tbClientSale.Rows(i)("InitDebt") = t1 + t2 - t3 - t4
        Next
        UpdOriginalTable(ds, daClientSale, "Client_Sale")
        '结转采购应付款
        fm.StatusBar1.Panels(0).Text = "正在结转采购应付款..."
        strSQL = "SELECT * FROM Arc_Client_Buy"
        FillOriginalTable(ds, daClientBuy, strSQL, "Client_Buy")
        tbClientBuy = ds.Tables("Client_Buy")
        Dim p8 As Double, p As Double, p1 As Double, p2 As Double
        Dim sql7 As String
        For i = 0 To tbClientBuy.Rows.Count - 1
            sql7 = "SELECT InitDebt FROM Arc_Client_Buy WHERE ClientName='" & SqlText(tbClientBuy.Rows(i)("ClientName")) & "'"
            p8 = GetDblSumValue(sql7)
            sql7 = "SELECT sum(Idt_GoodsIn_Dtl.GoodsSum) FROM Idt_GoodsIn_Dtl INNER JOIN Idt_GoodsIn ON Idt_GoodsIn_Dtl.SelfNumber=Idt_GoodsIn.SelfNumber WHERE ClientName='" & SqlText(tbClientBuy.Rows(i)("ClientName")) & "'"
            p = GetDblSumValue(sql7)
            sql7 = "SELECT sum(Idt_GoodsInOut_Dtl.GoodsSum) FROM Idt_GoodsInOut_Dtl INNER JOIN Idt_GoodsInOut ON Idt_GoodsInOut_Dtl.SelfNumber=Idt_GoodsInOut.SelfNumber WHERE ClientName='" & SqlText(tbClientBuy.Rows(i)("ClientName")) & "'"
            p1 = GetDblSumValue(sql7)
            sql7 = "SELECT sum(PaySum) FROM Pay_Buy WHERE ClientName='" & SqlText(tbClientBuy.Rows(i)("ClientName")) & "'"
            p2 = GetDblSumValue(sql7)
            ' For example, InitDebt 200 with goods-in 800, in-out 100 and payments 600 gives 200 +
            ' 800 − 100 − 600 = 300.
            tbClientBuy.Rows(i)("InitDebt") = p8 + p - p1 - p2
        Next
        UpdOriginalTable(ds, daClientBuy, "Client_Buy")
        '结转外加工应付款
        fm.StatusBar1.Panels(0).Text = "正在结转外加工应付款..."
        strSQL = "SELECT * FROM Arc_Client_Other"
        FillOriginalTable(ds, daClientOther, strSQL, "Client_Other")
        tbClientOther = ds.Tables("Client_Other")
        Dim p8a As Double, p1a As Double, p1b As Double, p1c As Double, p1d As Double
        Dim sql7a As String
        For i = 0 To tbClientOther.Rows.Count - 1
            sql7a = "SELECT InitDebt FROM Arc_Client_Other WHERE ClientName='" & SqlText(tbClientOther.Rows(i)("ClientName")) & "'"
            p8a = GetDblSumValue(sql7a)
            ' Three detail tables add to the processing debt: YqPutOut, Wjg_Ys and Wjg_Yh. Only
            ' Pay_Other payments reduce it.
            sql7a = "SELECT sum(Idt_YqPutOut_Dtl.UnitSum) FROM Idt_YqPutOut_Dtl INNER JOIN Idt_YqPutOut ON Idt_YqPutOut_Dtl.SelfNumber=Idt_YqPutOut.SelfNumber WHERE ClientName='" & SqlText(tbClientOther.Rows(i)("ClientName")) & "'"
            p1a = GetDblSumValue(sql7a)
            sql7a = "SELECT sum(Idt_Wjg_Ys_Dtl.UnitSum) FROM Idt_Wjg_Ys_Dtl INNER JOIN Idt_Wjg_Ys ON Idt_Wjg_Ys_Dtl.SelfNumber=Idt_Wjg_Ys.SelfNumber WHERE ClientName='" & SqlText(tbClientOther.Rows(i)("ClientName")) & "'"
            p1d = GetDblSumValue(sql7a)
            sql7a = "SELECT sum(Idt_Wjg_Yh_Dtl.UnitSum) FROM Idt_Wjg_Yh_Dtl INNER JOIN Idt_Wjg_Yh ON Idt_Wjg_Yh_Dtl.SelfNumber=Idt_Wjg_Yh.SelfNumber WHERE ClientName='" & SqlText(tbClientOther.Rows(i)("ClientName")) & "'"
            p1c = GetDblSumValue(sql7a)
            sql7a = "SELECT sum(PaySum) FROM Pay_Other WHERE ClientName='" & SqlText(tbClientOther.Rows(i)("ClientName")) & "'"
            p1b = GetDblSumValue(sql7a)
            ' For example, 50 + 100 + 200 + 30 − 180 gives 200.
            tbClientOther.Rows(i)("InitDebt") = p8a + p1a + p1d + p1c - p1b
        Next
        UpdOriginalTable(ds, daClientOther, "Client_Other")
        '清空数据库表
        fm.StatusBar1.Panels(0).Text = "正在清理业务数据..."
        ' This call runs only after all three client tables are updated, because the sums above
        ' read the very tables it clears.
        Call DelAlltableDate()
        fm.StatusBar1.Panels(0).Text = "就绪"
    End Sub

    '将值转为SQL字符串常量内容（单引号加倍）
    Private Function SqlText(ByVal value As Object) As String
        ' Doubling each single quote keeps a name such as O'Neil inside the SQL string literal. A
        ' DBNull value makes CStr throw instead.
        Return Replace(CStr(value), "'", "''")
    End Function
End Module
