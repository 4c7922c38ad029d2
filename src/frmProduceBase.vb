Imports System.Data.SqlClient

''' <summary>
''' The window of the production lists that are edited and saved: frmDayWage (daily piece work),
''' frmPaiBan (the schedule of order lines) and frmGdJdSetQue (the orders' progress marks). Each
''' lists its rows into listDt, laid out by its structure table's display part disPart with the
''' columns its modify part mdfPart lets the user edit, and writes what was changed in one
''' transaction; layout, print and Excel as in the report windows. Closing with changes unsaved asks
''' first.
''' </summary>
Public Class frmProduceBase
    Protected listDt As New DataTable
    Protected struTblName As String
    Protected struDt As DataTable
    Protected disPart As Integer = 0
    Protected mdfPart As Integer = 0
    ' False where the rows are not chosen by date: the dates are hidden and not printed.
    Protected showDates As Boolean = True
    Private rptPrnClass As New PrnArcClassB

    Private Sub frmProduceBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPfrom.Value = Today
        DTPto.Value = Today
        SetKind()
        Label1.Visible = showDates
        DTPfrom.Visible = showDates
        Label2.Visible = showDates
        DTPto.Visible = showDates
        ReadStru()
        ListRows()
        CbxDataGridView1.UserDGView.DataSource = listDt
        StyleGrid()
    End Sub

    ''' <summary>The title, the conditions, the toolbar and the structure table.</summary>
    Protected Overridable Sub SetKind()
    End Sub

    ''' <summary>Reads the structure; the grid's drop-downs follow it.</summary>
    Protected Overridable Sub ReadStru()
        struDt = InstanceReadOnlyDt("SELECT * FROM " & struTblName & " ORDER BY FieldID")
        CbxDataGridView1.structDt = struDt
    End Sub

    Protected Overridable Sub StyleGrid()
        SetAllGrdStyleB(mdfPart, disPart, CbxDataGridView1.UserDGView, struDt)
    End Sub

    ''' <summary>Fills listDt with the rows the conditions choose; unsaved changes are dropped.</summary>
    Protected Overridable Sub ListRows()
    End Sub

    Protected Overridable Sub AddRow()
    End Sub

    ''' <summary>Whether the user may save; a window that refuses says why.</summary>
    Protected Overridable Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>Completes and checks the changed rows once the user has confirmed the save; False stops it.</summary>
    Protected Overridable Function PrepareSave() As Boolean
        Return True
    End Function

    ''' <summary>Writes the changes of listDt within trans.</summary>
    Protected Overridable Sub SaveRows(ByVal conn As SqlConnection, ByVal trans As SqlTransaction)
    End Sub

    ''' <summary>The columns the modify part lets the user edit.</summary>
    Protected Function EditableCols() As List(Of String)
        Dim mdfField As String = "FieldAllowModify" & IIf(mdfPart = 0, "", "L" & mdfPart)
        Dim cols As New List(Of String)
        For Each r As DataRow In struDt.Rows
            If MayBeNullToBoll(r(mdfField)) Then cols.Add(CStr(r("FieldName")))
        Next
        Return cols
    End Function

    ''' <summary>Writes the columns cols of each changed row of listDt to table, where keyCol is the row's.</summary>
    Protected Sub UpdateChanged(ByVal table As String, ByVal keyCol As String, ByVal cols As List(Of String), ByVal conn As SqlConnection, ByVal trans As SqlTransaction)
        Dim sets As New List(Of String)
        For Each c As String In cols
            sets.Add(c & "=@" & c)
        Next
        For Each r As DataRow In listDt.Rows
            If r.RowState = DataRowState.Modified Then
                Dim cmd As New SqlCommand("UPDATE " & table & " SET " & String.Join(", ", sets.ToArray()) & " WHERE " & keyCol & "=@" & keyCol, conn, trans)
                For Each c As String In cols
                    cmd.Parameters.AddWithValue("@" & c, r(c))
                Next
                cmd.Parameters.AddWithValue("@" & keyCol, r(keyCol))
                cmd.ExecuteNonQuery()
            End If
        Next
    End Sub

    Private Sub SaveList()
        If Not CanSave() Then Exit Sub
        CbxDataGridView1.UserDGView.EndEdit()
        BindingContext(listDt).EndCurrentEdit()
        ' A line whose values did not change (an edit Mono's grid held open, then ended, leaving an
        ' empty cell empty) is no change.
        For Each r As DataRow In listDt.Rows
            If r.RowState = DataRowState.Modified AndAlso listDt.Columns.Cast(Of DataColumn)().All(Function(c) Convert.ToString(r(c, DataRowVersion.Original)) = Convert.ToString(r(c))) Then r.AcceptChanges()
        Next
        If listDt.GetChanges() Is Nothing Then
            MsgBox("没有需要保存的修改！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> DialogResult.OK Then Exit Sub
        If Not PrepareSave() Then Exit Sub
        Dim conn As New SqlConnection(PubConnString)
        conn.Open()
        Dim trans As SqlTransaction = conn.BeginTransaction
        Try
            SaveRows(conn, trans)
            trans.Commit()
            listDt.AcceptChanges()
            StatusBarPanel1.Text = "保存完毕！"
        Catch ex As Exception
            ' Nothing reaches the database; the rows stay on screen to be corrected and saved again.
            trans.Rollback()
            MsgBox(ex.Message + "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case CStr(e.Button.Tag)
            Case "List"
                ListRows()
            Case "Add"
                AddRow()
            Case "Del"
                If Not CbxDataGridView1.UserDGView.CurrentRow Is Nothing Then
                    Dim rowView As DataRowView = CType(CbxDataGridView1.UserDGView.CurrentRow.DataBoundItem, DataRowView)
                    ' With a current cell on the deleted line, Mono's grid writes its value into the line that takes its place.
                    CbxDataGridView1.UserDGView.CurrentCell = Nothing
                    rowView.Delete()
                End If
            Case "Save"
                SaveList()
            Case "Caption"
                Dim fStyle As New frmStyle
                fStyle.struTableName = struTblName
                fStyle.struDisPart = disPart
                fStyle.struMdfPart = mdfPart
                If fStyle.ShowDialog() = DialogResult.OK Then
                    ReadStru()
                    StyleGrid()
                End If
            Case "Excel"
                ExportToExcelByDgd2B(CbxDataGridView1.UserDGView)
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub frmProduceBase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CbxDataGridView1.UserDGView.EndEdit()
        If Not listDt.GetChanges() Is Nothing Then
            e.Cancel = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> DialogResult.OK
        End If
    End Sub

    Private Function DateText() As String
        If Not showDates Then Return ""
        Return "日期：" & DTPfrom.Text & " 至 " & DTPto.Text
    End Function

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        PrintRpt(rptPrnClass, CbxDataGridView1.UserDGView, Text, "", DateText(), sender Is mnuPrintView)
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
