Imports jalriMex.Module1
Imports jalriMex.Module3
Imports System
Imports System.Data
Imports System.Data.SqlClient
Module Module2
    ''' <summary>
    ''' Non-numeric text is replaced, not rejected: e.Cancel is never set, so focus still moves on.
    ''' The sender type is matched by its exact full name, so a class derived from ComboBox or
    ''' TextBox matches neither branch and is left alone.
    ''' </summary>
    Public Sub ComOrTxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If sender.GetType().ToString() = "System.Windows.Forms.ComboBox" Then
            If Not IsNumeric(CType(sender, ComboBox).Text) Then
                ' The combo box is reset to its first list entry, so it must hold at least one
                ' item when validation runs.
                CType(sender, ComboBox).Text = CType(sender, ComboBox).Items(0)
            End If
        ElseIf sender.GetType().ToString() = "System.Windows.Forms.TextBox" Then
            If Not IsNumeric(CType(sender, TextBox).Text) Then
                CType(sender, TextBox).Text = "0"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike ComOrTxt_Validating, this one blocks instead of repairing. Text that is empty or only
    ''' spaces shows a warning and sets e.Cancel, which keeps focus on the control until something
    ''' is entered.
    ''' </summary>
    Public Sub ComOrTxtEmpty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Holds the dialog result only; nothing reads it afterwards.
        Dim errorMsg As Integer
        If sender.GetType().ToString() = "System.Windows.Forms.ComboBox" Then
            If Trim(CType(sender, ComboBox).Text) = "" Then
                errorMsg = MessageBox.Show("此项不能为空！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        ElseIf sender.GetType().ToString() = "System.Windows.Forms.TextBox" Then
            If Trim(CType(sender, TextBox).Text) = "" Then
                errorMsg = MessageBox.Show("此项不能为空！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the direct children of fatherctl are visited, not controls nested inside child
    ''' containers. Text boxes are made read-only rather than disabled, so their text stays readable
    ''' while every other child control is disabled.
    ''' </summary>
    Public Sub disAbleCtl(ByVal fatherctl As Control)
        Dim onectl As Control
        For Each onectl In fatherctl.Controls
            If onectl.GetType().ToString() = "System.Windows.Forms.TextBox" Then
                CType(onectl, TextBox).ReadOnly = True
            Else
                onectl.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of disAbleCtl over the same direct children. Calling it after disAbleCtl restores
    ''' text boxes to editable and re-enables every other child, even ones that were disabled before
    ''' disAbleCtl ran.
    ''' </summary>
    Public Sub enAbleCtl(ByVal fatherctl As Control)
        Dim onectl As Control
        For Each onectl In fatherctl.Controls
            If onectl.GetType().ToString() = "System.Windows.Forms.TextBox" Then
                CType(onectl, TextBox).ReadOnly = False
            Else
                onectl.Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Marks every key press as handled, so typed characters never reach the combo box's text. Keys
    ''' that raise no KeyPress event, such as the arrow keys, are unaffected.
    ''' </summary>
    Public Sub NoModifyCbx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Requires the sender to be a TextBox. Non-numeric input becomes 0 and cancels. Numeric input
    ''' that is not a multiple of 2 is rounded up to the next even number and also cancels, so the
    ''' user sees the corrected value before leaving the field.
    ''' </summary>
    Public Sub txtye_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Not IsNumeric(CType(sender, TextBox).Text) Then
            CType(sender, TextBox).Text = 0
            e.Cancel = True
        Else
            Dim NumAA As Double
            NumAA = CType(sender, TextBox).Text
            ' Mod on a Double keeps fractions, so 7.5 Mod 2 = 1.5 and a fractional page count also
            ' fails this test.
            If (NumAA Mod 2 <> 0) Then
                MsgBox("页数必须是2的倍数！", MsgBoxStyle.Exclamation, "提示")
                ' Worked values: 7 gives Int(3.5)+1 = 4, then 8. 7.5 gives Int(3.75)+1 = 4, also
                ' 8.
                CType(sender, TextBox).Text = (Int(NumAA / 2) + 1) * 2
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a prefix from the current year and the month (the month passed through CompleteString
    ''' with width 2). It then returns the numeric value of the last four digits of the highest
    ''' matching SelfNumber in table idtName, or 0 when no row matches.
    ''' </summary>
    Public Function GetCurIdtNumber(ByVal idtName As String) As Integer
        Dim curNumber As String = MayBeNullToString(Year(Now)) & CompleteString(MayBeNullToString(Month(Now)), 2)
        Dim connection As New SqlConnection(PubConnString)
        connection.Open()
        Try
        ' The LIKE pattern keeps only numbers that end in the prefix followed by exactly four
        ' digits, so any characters may come before the prefix. The table name is concatenated
        ' into the SQL text, so idtName must be a real table name.
        Dim maxSelfNumber As String = "SELECT max(SelfNumber) FROM " & idtName & " WHERE SelfNumber LIKE '%" & curNumber & "[0-9][0-9][0-9][0-9]'"
        Dim sqlcmd1 As New SqlCommand(maxSelfNumber, connection)
        Dim reader1 As SqlDataReader = sqlcmd1.ExecuteReader(CommandBehavior.SingleRow)
        ' An aggregate without GROUP BY always returns one row, so Read succeeds even when no row
        ' matches; the empty case shows up as a NULL max instead.
        If reader1.Read Then
            If reader1.IsDBNull(0) Then
                GetCurIdtNumber = 0
            Else
                ' The four-character suffix is converted implicitly to Integer, so a suffix of
                ' "0017" returns 17.
                GetCurIdtNumber = CType(reader1(0), String).Substring(CType(reader1(0), String).Length - 4)
            End If
        End If
        reader1.Close()
        Finally
            connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Loads the rows chosen by sqlScope into table saleIndentLj. For each row it sums GoodsAmount
    ''' in the inbound and outbound detail tables for that SelfNumber, stores the two totals, and
    ''' writes the table back through UpdOriginalTable.
    ''' </summary>
    Public Sub refSaleIdtLjshu(ByVal sqlScope As String)
        Dim connection As SqlConnection
        Dim idtName(1) As String
        Dim idtAmount(1) As Double
        Dim i As Integer
        idtName(0) = "Idt_ProductIn_Dtl"
        idtName(1) = "Idt_ProductOut_Dtl"
        Dim j As Integer
        ' The same adapter and dataset go to FillOriginalTable and UpdOriginalTable, so the update
        ' runs through the adapter that filled the table.
        Dim dtas As New SqlDataAdapter
        Dim ds1 As New DataSet
        FillOriginalTable(ds1, dtas, sqlScope, "saleIndentLj")
        Dim dtl1 As DataTable = ds1.Tables("saleIndentLj")
        connection = New SqlConnection(PubConnString)
        ' One connection serves every sum query. Each reader is closed before the next command
        ' runs, because a connection allows only one open reader at a time unless multiple active
        ' result sets are enabled.
        connection.Open()
        For i = 0 To dtl1.Rows.Count - 1
            Dim idtNumber As String
            If IsDBNull(dtl1.Rows(i).Item("SelfNumber")) Then
                ' A null SelfNumber is replaced by the literal text "(null)", so the parameter is
                ' never DBNull and the sums are taken for that text.
                idtNumber = "(null)"
            Else
                idtNumber = dtl1.Rows(i).Item("SelfNumber")
            End If
            ' Reset for each row. If either sum fails, the error is shown and the row keeps its
            ' old totals instead of getting a partial update.
            Dim sumFailed As Boolean = False
            For j = 0 To UBound(idtName)
                Try
                    Dim sqlStr_In As String = "SELECT sum(GoodsAmount) AS S1 FROM " & idtName(j) & " WHERE IndentNumber=@IndentNumber"
                    Dim sqlcmd1 As New SqlCommand(sqlStr_In, connection)
                    sqlcmd1.Parameters.AddWithValue("@IndentNumber", idtNumber)
                    Dim reader1 As SqlDataReader = sqlcmd1.ExecuteReader(CommandBehavior.SingleRow)
                    Dim dblSum1 As Double
                    reader1.Read()
                    ' SUM over no matching rows returns NULL, which is treated as 0.
                    If reader1.IsDBNull(0) Then
                        dblSum1 = 0
                    Else
                        dblSum1 = reader1(0)
                    End If
                    reader1.Close()
                    idtAmount(j) = dblSum1
                Catch ex As Exception
                    sumFailed = True
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                End Try
            Next
            ' Skipping here also keeps values left in idtAmount from a previous row from being
            ' written to this one.
            If sumFailed Then Continue For
            dtl1.Rows(i).Item("GoodsInAmount") = idtAmount(0)
            dtl1.Rows(i).Item("GoodsOutAmount") = idtAmount(1)
            ' The flag is only ever set, never cleared. A row with GoodsAmount 100 and outbound
            ' 100 is marked finished, and a later drop in outbound does not unmark it.
            If (CDbl(dtl1.Rows(i).Item("GoodsAmount")) - CDbl(dtl1.Rows(i).Item("GoodsOutAmount"))) <= 0 Then dtl1.Rows(i).Item("IdtJiaoHuoEnd") = True
        Next
        UpdOriginalTable(ds1, dtas, "saleIndentLj")
        connection.Close()

    End Sub
    ''' <summary>
    ''' Recomputes stock figures for every non-deleted row of curGoodsArcDt in place. It sums
    ''' movements by goods name from several document tables, using the whole set when kchxFs is 0
    ''' and a shorter one when it is 1; any other value changes nothing. addSql is appended directly
    ''' after each WHERE clause that includes it, so it must be empty or start with a conjunction
    ''' such as " AND ...".
    ''' </summary>
    Public Sub refNewCurGoodsStoreB(ByRef curGoodsArcDt As DataTable, ByVal addSql As String, ByVal iscalIni As Boolean, ByVal kchxFs As Integer)
        Dim connection As New SqlConnection(PubConnString)
        connection.Open()
        Try
        Dim i, j As Integer
        If kchxFs = 0 Then
            ' Slots 1 and 2 both read the same sales table but through two different detail
            ' tables, paper lines and Yq lines. Slot 0 counts as stock in; every other slot counts
            ' as stock out.
            Dim idtName(5) As String
            Dim idtAmount(5) As Double
            idtName(0) = "Idt_GoodsIn"
            idtName(1) = "Idt_SaleIndent"
            idtName(2) = "Idt_SaleIndent"
            idtName(3) = "Idt_GoodsInOut"
            idtName(4) = "Idt_GoodsOut"
            idtName(5) = "Idt_GoodsLose"
            For i = 0 To curGoodsArcDt.Rows.Count - 1
                ' Deleted rows are skipped because reading their current values throws.
                If curGoodsArcDt.Rows(i).RowState <> DataRowState.Deleted Then
                    Dim goodsName As String
                    Dim goodsTopID As String
                    If IsDBNull(curGoodsArcDt.Rows(i).Item("GoodsName")) Then
                        goodsName = "(null)"
                    Else
                        goodsName = curGoodsArcDt.Rows(i).Item("GoodsName")
                    End If
                    ' GoodsTopID is read without a DBNull check, unlike GoodsName.
                    goodsTopID = curGoodsArcDt.Rows(i).Item("GoodsTopID")
                    Dim sumFailed As Boolean = False
                    For j = 0 To UBound(idtName)
                        Try
                            Dim sqlStr_In As String
                            If j = 1 Then
                                ' Only goods in the four listed categories take sales paper usage
                                ' from finished orders (IdtKdEnd=1), filtered on UnitPaperZL and
                                ' UnitPaperWjg.
                                If goodsTopID = "普通单张纸" Or goodsTopID = "普通卷筒纸" Or goodsTopID = "特种单张纸" Or goodsTopID = "特种卷筒纸" Then
                                    sqlStr_In = "SELECT sum(" & idtName(j) & "_PaperDtl.UnitPaperDaTotal) AS S1 FROM " & idtName(j) & "_PaperDtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_PaperDtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE IdtKdEnd=1 AND UnitPaperZL=0 AND UnitPaperWjg=0 AND UnitPaperName=@GoodsName" & addSql
                                Else
                                    ' For other categories the query filters on a fixed name
                                    ' instead of @GoodsName and leaves out addSql. The parameter
                                    ' is still added below but the query text does not use it.
                                    sqlStr_In = "SELECT sum(" & idtName(j) & "_PaperDtl.UnitPaperDaTotal) AS S1 FROM " & idtName(j) & "_PaperDtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_PaperDtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE UnitPaperName='------'"
                                End If
                            ElseIf j = 2 Then
                                If goodsTopID = "版材" Then
                                    ' The Yq detail sum applies only to goods whose category
                                    ' matches this one literal; every other category falls to the
                                    ' fixed-name query below.
                                    sqlStr_In = "SELECT sum(" & idtName(j) & "_YqDtl.UnitAmount) AS S1 FROM " & idtName(j) & "_YqDtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_YqDtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE IdtKdEnd=1 AND UnitWjg=0 AND UnitPsName=@GoodsName" & addSql
                                Else
                                    sqlStr_In = "SELECT sum(" & idtName(j) & "_YqDtl.UnitAmount) AS S1 FROM " & idtName(j) & "_YqDtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_YqDtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE UnitPsName='------'"
                                End If
                            ElseIf j = 4 Then
                                ' Outbound documents with the excluded OutReason value are left
                                ' out of this sum; the other _Dtl sources take every reason.
                                sqlStr_In = "SELECT sum(" & idtName(j) & "_Dtl.GoodsAmount) AS S1 FROM " & idtName(j) & "_Dtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_Dtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE OutReason<>'工单' AND GoodsName=@GoodsName" & addSql
                            Else
                                sqlStr_In = "SELECT sum(" & idtName(j) & "_Dtl.GoodsAmount) AS S1 FROM " & idtName(j) & "_Dtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_Dtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE GoodsName=@GoodsName" & addSql
                            End If
                            Dim sqlcmd1 As New SqlCommand(sqlStr_In, connection)
                            sqlcmd1.Parameters.AddWithValue("@GoodsName", goodsName)
                            Dim reader1 As SqlDataReader = sqlcmd1.ExecuteReader(CommandBehavior.SingleRow)
                            Dim dblSum1 As Double
                            reader1.Read()
                            If reader1.IsDBNull(0) Then
                                dblSum1 = 0
                            Else
                                dblSum1 = reader1(0)
                            End If
                            reader1.Close()
                            idtAmount(j) = dblSum1
                        Catch ex As Exception
                            sumFailed = True
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                        End Try
                    Next
                    If sumFailed Then Continue For
                    Dim goodsInAmount As Double = idtAmount(0)
                    Dim goodsOutAmount As Double
                    If goodsTopID = "普通单张纸" Or goodsTopID = "普通卷筒纸" Or goodsTopID = "特种单张纸" Or goodsTopID = "特种卷筒纸" Then
                        If curGoodsArcDt.Rows(i).Item("GoodsMetering") = "张" Then
                            goodsOutAmount = idtAmount(1) + idtAmount(2) + idtAmount(3) + idtAmount(4) + idtAmount(5)
                        ElseIf curGoodsArcDt.Rows(i).Item("GoodsMetering") = "令" Then
                            ' Only this unit changes the paper sales figure: it is divided by 500
                            ' and truncated to three decimals. A sales sum of 1234 gives
                            ' Int(1234*1000/500)/1000 = 2468/1000 = 2.468. The other units add it
                            ' unchanged.
                            goodsOutAmount = Int(idtAmount(1) * 1000 / 500) / 1000 + idtAmount(2) + idtAmount(3) + idtAmount(4) + idtAmount(5)
                        Else
                            goodsOutAmount = idtAmount(1) + idtAmount(2) + idtAmount(3) + idtAmount(4) + idtAmount(5)
                        End If
                    Else
                        goodsOutAmount = idtAmount(1) + idtAmount(2) + idtAmount(3) + idtAmount(4) + idtAmount(5)
                    End If
                    ' When iscalIni is True the computed movement is folded into the opening
                    ' balance and the period totals are zeroed. Opening 100, in 40, out 25 gives
                    ' GoodsInitAmount 115, GoodsCurAmount 115, and in/out set to 0. GoodsInitPrice
                    ' then takes the current price.
                    If iscalIni Then
                        curGoodsArcDt.Rows(i).Item("GoodsInAmount") = 0
                        curGoodsArcDt.Rows(i).Item("GoodsOutAmount") = 0
                        ' The new GoodsInitAmount is written before GoodsCurAmount copies it, so
                        ' this order must stay.
                        curGoodsArcDt.Rows(i).Item("GoodsInitAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double) + goodsInAmount - goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsCurSum") = CType(curGoodsArcDt.Rows(i).Item("GoodsCurAmount"), Double) * CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsInitPrice") = CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsRefTime") = Now
                    Else
                        ' Without iscalIni the opening balance stays fixed. The same 100, 40 and
                        ' 25 give GoodsCurAmount 115, and at price 2.5 a GoodsCurSum of 287.5.
                        curGoodsArcDt.Rows(i).Item("GoodsInAmount") = goodsInAmount
                        curGoodsArcDt.Rows(i).Item("GoodsOutAmount") = goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double) + goodsInAmount - goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurSum") = CType(curGoodsArcDt.Rows(i).Item("GoodsCurAmount"), Double) * CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsRefTime") = Now
                    End If
                End If
            Next i
        ElseIf kchxFs = 1 Then
            ' This mode has no sales sums and no OutReason filter: stock in is Idt_GoodsIn, and
            ' stock out is the sum of the other three sources.
            Dim idtName(3) As String
            Dim idtAmount(3) As Double
            idtName(0) = "Idt_GoodsIn"
            idtName(1) = "Idt_GoodsInOut"
            idtName(2) = "Idt_GoodsOut"
            idtName(3) = "Idt_GoodsLose"
            For i = 0 To curGoodsArcDt.Rows.Count - 1
                If curGoodsArcDt.Rows(i).RowState <> DataRowState.Deleted Then
                    Dim goodsName As String
                    If IsDBNull(curGoodsArcDt.Rows(i).Item("GoodsName")) Then
                        goodsName = "(null)"
                    Else
                        goodsName = curGoodsArcDt.Rows(i).Item("GoodsName")
                    End If
                    Dim sumFailed As Boolean = False
                    For j = 0 To UBound(idtName)
                        Try
                            Dim sqlStr_In As String
                            sqlStr_In = "SELECT sum(" & idtName(j) & "_Dtl.GoodsAmount) AS S1 FROM " & idtName(j) & "_Dtl INNER JOIN " & idtName(j) & " ON " & idtName(j) & "_Dtl.SelfNumber=" & idtName(j) & ".SelfNumber WHERE GoodsName=@GoodsName" & addSql
                            Dim sqlcmd1 As New SqlCommand(sqlStr_In, connection)
                            sqlcmd1.Parameters.AddWithValue("@GoodsName", goodsName)
                            Dim reader1 As SqlDataReader = sqlcmd1.ExecuteReader(CommandBehavior.SingleRow)
                            Dim dblSum1 As Double
                            reader1.Read()
                            If reader1.IsDBNull(0) Then
                                dblSum1 = 0
                            Else
                                dblSum1 = reader1(0)
                            End If
                            reader1.Close()
                            idtAmount(j) = dblSum1
                        Catch ex As Exception
                            sumFailed = True
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
                        End Try
                    Next
                    If sumFailed Then Continue For
                    Dim goodsInAmount As Double = idtAmount(0)
                    ' Out is the sum of slots 1 to 3. With InOut 10, Out 5 and Lose 2 it is 17.
                    Dim goodsOutAmount As Double = idtAmount(1) + idtAmount(2) + idtAmount(3)
                    ' Same balance update as in mode 0. Calling this twice with iscalIni True
                    ' folds the same movements into GoodsInitAmount twice, unless addSql limits
                    ' the documents.
                    If iscalIni Then
                        curGoodsArcDt.Rows(i).Item("GoodsInAmount") = 0
                        curGoodsArcDt.Rows(i).Item("GoodsOutAmount") = 0
                        curGoodsArcDt.Rows(i).Item("GoodsInitAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double) + goodsInAmount - goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsCurSum") = CType(curGoodsArcDt.Rows(i).Item("GoodsCurAmount"), Double) * CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsInitPrice") = CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsRefTime") = Now
                    Else
                        curGoodsArcDt.Rows(i).Item("GoodsInAmount") = goodsInAmount
                        curGoodsArcDt.Rows(i).Item("GoodsOutAmount") = goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurAmount") = CType(curGoodsArcDt.Rows(i).Item("GoodsInitAmount"), Double) + goodsInAmount - goodsOutAmount
                        curGoodsArcDt.Rows(i).Item("GoodsCurSum") = CType(curGoodsArcDt.Rows(i).Item("GoodsCurAmount"), Double) * CType(curGoodsArcDt.Rows(i).Item("GoodsPrice"), Double)
                        curGoodsArcDt.Rows(i).Item("GoodsRefTime") = Now
                    End If
                End If
            Next i
        End If
        Finally
            ' The shared connection is closed even when a failure outside the per-query handlers
            ' ends the loop early.
            connection.Close()
        End Try

    End Sub


End Module
