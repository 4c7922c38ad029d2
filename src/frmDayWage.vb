Imports System.Data.SqlClient

''' <summary>
''' 生产日报表: the daily piece work (DayReport_Wage, layout Stru_DayReport_Wage) dated in the range,
''' today when it opens: each worker's output on an order's process at a piece rate, the wage being
''' the quantity times the rate. A new record is dated the range's last day; when saved it takes a
''' number as a document does (the prefix of _AllTables, yyyyMM, nnnn) and the writer. Records are
''' added, changed and deleted together in one save.
''' </summary>
Public Class frmDayWage
    Private listDa As SqlDataAdapter
    Private idtPrefix As String = ""

    Protected Overrides Sub SetKind()
        struTblName = "Stru_DayReport_Wage"
        chkSts_1.Visible = False
        chkSts_2.Visible = False
        idtPrefix = IdtNumberPrefix("DayReport_Wage")
        AddHandler listDt.ColumnChanged, AddressOf listDt_ColumnChanged
    End Sub

    Protected Overrides Sub ListRows()
        listDa = New SqlDataAdapter("SELECT * FROM DayReport_Wage WHERE BillDate>=@DateFrom AND BillDate<@DateTo ORDER BY BillDate, SelfNumber", PubConnString)
        listDa.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        listDa.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        ' The rows are accepted only when the whole save has been committed.
        listDa.AcceptChangesDuringUpdate = False
        listDt.Clear()
        listDa.Fill(listDt)
        StatusBarPanel1.Text = "共有 " & listDt.Rows.Count & " 条记录！"
    End Sub

    Protected Overrides Sub AddRow()
        Dim dr As DataRow = listDt.NewRow
        AddIniRowFromStrDt(dr, struDt)
        dr("BillDate") = DTPto.Value.Date
        listDt.Rows.Add(dr)
    End Sub

    Private Sub listDt_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        If e.Column.ColumnName = "WorkAmount" Or e.Column.ColumnName = "WorkPrice" Then
            e.Row("WorkSum") = MayBeNullToDbl(e.Row("WorkAmount")) * MayBeNullToDbl(e.Row("WorkPrice"))
        End If
    End Sub

    ''' <summary>Every record names its worker; new ones are numbered after this month's last.</summary>
    Protected Overrides Function PrepareSave() As Boolean
        Dim n As Integer = GetCurIdtNumber("DayReport_Wage")
        For Each r As DataRow In listDt.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            If MayBeNullToString(r("EmployeName")) = "" Then
                MsgBox("请选择员工！", MsgBoxStyle.Exclamation, "提示")
                Return False
            End If
            If r.RowState = DataRowState.Added Then
                n += 1
                r("SelfNumber") = IdtNumber(idtPrefix, n)
                r("WritePerson") = CurrentUserName
            End If
        Next
        Return True
    End Function

    Protected Overrides Sub SaveRows(ByVal conn As SqlConnection, ByVal trans As SqlTransaction)
        listDa.SelectCommand.Connection = conn
        listDa.SelectCommand.Transaction = trans
        Dim SqlCB As New SqlCommandBuilder(listDa)
        listDa.InsertCommand = SqlCB.GetInsertCommand()
        listDa.UpdateCommand = SqlCB.GetUpdateCommand()
        listDa.DeleteCommand = SqlCB.GetDeleteCommand()
        listDa.InsertCommand.Transaction = trans
        listDa.UpdateCommand.Transaction = trans
        listDa.DeleteCommand.Transaction = trans
        listDa.Update(listDt)
    End Sub
End Class
