Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

''' <summary>
''' The steps every quote window (报价/下单) shares once its price is computed: the quote's tables,
''' its save and its order. A quote is the DataSet that GetUnitFei and GetZhuangDingFeiAll fill:
''' the header Idt_SaleCalc and the detail tables Idt_SaleCalc_PaperDtl, _YqDtl and _YhDtl.
''' </summary>
Module MdlCalcIdt
    Private ReadOnly calcTables() As String = {"Idt_SaleCalc", "Idt_SaleCalc_PaperDtl", "Idt_SaleCalc_YqDtl", "Idt_SaleCalc_YhDtl"}

    ''' <summary>
    ''' The four quote tables, empty, with the database's columns and no keys: GetUnitFei leaves
    ''' placeholder Sys_RecordNo values that repeat until the save numbers them.
    ''' </summary>
    Public Function NewCalcIdtDs() As DataSet
        Dim calcDs As New DataSet
        For Each tableName As String In calcTables
            FillOriginalTable(calcDs, New SqlDataAdapter, "SELECT * FROM " & tableName & " WHERE SelfNumber='------'", tableName)
        Next
        Return calcDs
    End Function

    ''' <summary>
    ''' Numbers the quote (prefix from _AllTables, then year, month and the month's next counter),
    ''' gives every detail row that number and the next free Sys_RecordNo, and inserts the header
    ''' and its details in one transaction. The header row must already be filled. Returns the
    ''' number, or "" when the save was rolled back (the reason is shown).
    ''' </summary>
    Public Function SaveCalcIdt(ByVal calcDs As DataSet) As String
        Dim calcConn As New SqlConnection(PubConnString)
        calcConn.Open()
        Dim selfNumber As String = IdtNumber(IdtNumberPrefix(calcTables(0)), GetCurIdtNumber(calcTables(0)) + 1)

        calcDs.Tables(calcTables(0)).Rows(0)("SelfNumber") = selfNumber
        Dim i, j As Integer
        For i = 1 To calcTables.Length - 1
            Dim dtlDt As DataTable = calcDs.Tables(calcTables(i))
            Dim maxRecordNo As Long = TableMaxRecord(calcTables(i), "Sys_RecordNo")
            For j = 0 To dtlDt.Rows.Count - 1
                dtlDt.Rows(j)("SelfNumber") = selfNumber
                dtlDt.Rows(j)("Sys_RecordNo") = maxRecordNo + 1 + j
            Next
        Next

        ' The command builders read the table layout, which they cannot do once the transaction
        ' is open, so every command is built first. Changes are accepted only after the commit,
        ' so that a rolled-back save can be made again.
        Dim calcDa(calcTables.Length - 1) As SqlDataAdapter
        Dim cmdBuilder As SqlCommandBuilder
        For i = 0 To calcTables.Length - 1
            calcDa(i) = New SqlDataAdapter("SELECT * FROM " & calcTables(i) & " WHERE SelfNumber='------'", calcConn)
            calcDa(i).AcceptChangesDuringUpdate = False
            cmdBuilder = New SqlCommandBuilder(calcDa(i))
            calcDa(i).UpdateCommand = cmdBuilder.GetUpdateCommand
            calcDa(i).DeleteCommand = cmdBuilder.GetDeleteCommand
            calcDa(i).InsertCommand = cmdBuilder.GetInsertCommand
        Next
        Dim trans As SqlTransaction = calcConn.BeginTransaction
        For i = 0 To calcTables.Length - 1
            calcDa(i).UpdateCommand.Transaction = trans
            calcDa(i).DeleteCommand.Transaction = trans
            calcDa(i).InsertCommand.Transaction = trans
        Next
        Try
            For i = 0 To calcTables.Length - 1
                calcDa(i).Update(calcDs, calcTables(i))
            Next
            trans.Commit()
            calcDs.AcceptChanges()
        Catch ex As Exception
            trans.Rollback()
            MsgBox(ex.Message & "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
            selfNumber = ""
        Finally
            calcConn.Close()
        End Try
        Return selfNumber
    End Function

    ''' <summary>
    ''' Turns the saved quote calcNumber into a sales order through CalcRecDirectXD (cliInfo as it
    ''' reads it: goods name, salesperson, client, delivery date, packing, transport, payment terms,
    ''' memo), checked when the user holds P32, the right to check orders. The quote is then marked
    ''' ordered (Tag1=1), as frmTypeINHt marks the quote of an order it saves. Returns 1 when the
    ''' order was saved, else 0.
    ''' </summary>
    Public Function CalcIdtXD(ByVal cliInfo() As String, ByVal calcNumber As String, ByVal htSum As String) As Integer
        Dim done As Integer = CalcRecDirectXD(cliInfo, calcNumber, CurrentUserName, htSum, havePermit("P32", CurrentUserName))
        If done = 1 Then
            Dim calcConn As New SqlConnection(PubConnString)
            calcConn.Open()
            Try
                Dim cmd As New SqlCommand("UPDATE Idt_SaleCalc SET Tag1=1 WHERE SelfNumber=@SelfNumber", calcConn)
                cmd.Parameters.AddWithValue("@SelfNumber", calcNumber)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
            Finally
                calcConn.Close()
            End Try
        End If
        Return done
    End Function
End Module
