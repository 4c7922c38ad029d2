Imports System.Data.SqlClient

''' <summary>
''' 定单进度标记/查询: the orders of tableIdtName (set by the main window) placed in the range, not yet
''' delivered or delivered as ticked, with the flags their documents set (approved, design, output,
''' work order, purchase, materials, outsourcing, quantities received and delivered, settled) and the
''' progress mark set by hand (layout Stru_Idt_SaleIndent L2). With allowBj (the right P92) the mark
''' is chosen from the list 定单进度 and saved with who set it and when; without it the window only
''' shows them.
''' </summary>
Public Class frmGdJdSetQue
    Public tableIdtName As String
    Public allowBj As Boolean = False

    Protected Overrides Sub SetKind()
        struTblName = "Stru_" & tableIdtName
        disPart = 2
        mdfPart = 2
        DTPfrom.Value = Today.AddDays(-ListIdtNumberScope)
        chkSts_1.Text = "未交货"
        chkSts_2.Text = "已交货"
        tbrAdd.Visible = False
        tbrDel.Visible = False
        tbrSave.Enabled = allowBj
        CbxDataGridView1.allowEdit = allowBj
    End Sub

    Protected Overrides Sub StyleGrid()
        MyBase.StyleGrid()
        If Not allowBj Then
            For Each c As DataGridViewColumn In CbxDataGridView1.UserDGView.Columns
                c.ReadOnly = True
            Next
        End If
    End Sub

    Protected Overrides Sub ListRows()
        Dim sql As String = "SELECT * FROM " & tableIdtName & " WHERE BillDate>=@DateFrom AND BillDate<@DateTo AND (1<0"
        If chkSts_1.Checked Then sql &= " OR IdtJiaoHuoEnd=0"
        If chkSts_2.Checked Then sql &= " OR IdtJiaoHuoEnd=1"
        Dim da As New SqlDataAdapter(sql & ") ORDER BY SelfNumber", PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@DateFrom", DTPfrom.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@DateTo", DTPto.Value.Date.AddDays(1))
        listDt.Clear()
        da.Fill(listDt)
        StatusBarPanel1.Text = "共有 " & listDt.Rows.Count & " 张定单"
    End Sub

    Protected Overrides Function CanSave() As Boolean
        If Not allowBj Then MsgBox("您没有此操作权限！", MsgBoxStyle.Exclamation, "提示")
        Return allowBj
    End Function

    Protected Overrides Sub SaveRows(ByVal conn As SqlConnection, ByVal trans As SqlTransaction)
        For Each r As DataRow In listDt.Rows
            If r.RowState = DataRowState.Modified Then
                r("IdtJdPerson") = CurrentUserName
                r("IdtJdTime") = Now
            End If
        Next
        Dim cols As List(Of String) = EditableCols()
        cols.Add("IdtJdPerson")
        cols.Add("IdtJdTime")
        UpdateChanged(tableIdtName, "SelfNumber", cols, conn, trans)
    End Sub
End Class
