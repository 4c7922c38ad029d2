' Loads rows of the table named by tableNameStr, using the caller's query sqlA, into an editable
' grid and lays out its columns from a matching Stru_ layout table. It then saves the edited
' idtJZFinish flags back row by row. The caller must set sqlA and tableNameStr before the form
' loads. Load clears IsSelect on every row and then accepts changes, so the later GetChanges in
' btnSave_Click sees only the user's edits. btnCaption_Click lets the user edit the layout through
' frmStyle and reapplies it.
Imports System.Data.SqlClient
Public Class frmSelJZ
    ''' <summary>
    ''' Used both to pick the DataSet table after loading and as the table name in each UPDATE
    ''' statement.
    ''' </summary>
    Public tableNameStr As String
    Public sqlA As String
    Public useJzDtlDt As DataTable
    Dim useJzDtlDS As New DataSet
    Dim useJzDtlDA As New SqlDataAdapter
    Dim ListStructDt As DataTable

    Private Sub frmSelJZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillOriginalTable(useJzDtlDS, useJzDtlDA, sqlA, tableNameStr)
        useJzDtlDt = useJzDtlDS.Tables(tableNameStr)
        ' Only the three table names below get a layout; any other name leaves the grid with its
        ' default columns.
        If useJzDtlDt Is Nothing = False Then
            Dim ds1 As New DataView(Me.useJzDtlDt)
            ds1.AllowDelete = False
            ds1.AllowNew = False
            ds1.AllowEdit = True
            DataGridView2.DataSource = ds1
            If useJzDtlDt.TableName = "Idt_SaleIndent" Then
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID")
                ' These two numbers match the struMdfPart and struDisPart values that
                ' btnCaption_Click gives frmStyle for the same table, so change them together.
                SetAllGrdStyleB(1, 4, DataGridView2, ListStructDt)
            ElseIf useJzDtlDt.TableName = "Idt_ProductOut" Then
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_ProductOut ORDER BY FieldID")
                SetAllGrdStyleB(0, 1, DataGridView2, ListStructDt)
            ElseIf useJzDtlDt.TableName = "Idt_GoodsIn" Then
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_GoodsIn ORDER BY FieldID")
                SetAllGrdStyleB(0, 1, DataGridView2, ListStructDt)
            End If
        End If
        If Not (useJzDtlDt Is Nothing) Then
            Dim i As Integer
            For i = 0 To useJzDtlDt.Rows.Count - 1
                useJzDtlDt.Rows(i)("IsSelect") = False
            Next
            ' Marks the IsSelect reset as unchanged; without this every row would count as
            ' modified and be written on save.
            useJzDtlDt.AcceptChanges()
        End If
    End Sub

    Private Sub btnCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaption.Click
        If useJzDtlDt.TableName = "Idt_SaleIndent" Then
            Dim frm As New frmStyle
            frm.struTableName = "Stru_Idt_SaleIndent"
            frm.struMdfPart = 1 '设定可修改部分从第2列开始
            frm.struDisPart = 4
            Dim result As DialogResult = frm.ShowDialog
            ' The layout is reread only when frmStyle returns OK; cancelling keeps the current
            ' grid.
            If result = DialogResult.OK Then
                ListStructDt.Clear()
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID")
                SetAllGrdStyleB(1, 4, DataGridView2, ListStructDt)
            End If
        ElseIf useJzDtlDt.TableName = "Idt_ProductOut" Then
            Dim frm As New frmStyle
            frm.struTableName = "Stru_Idt_ProductOut"
            frm.struDisPart = 1
            frm.struMdfPart = 0
            Dim result As DialogResult = frm.ShowDialog
            If result = DialogResult.OK Then
                ListStructDt.Clear()
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_ProductOut ORDER BY FieldID")
                SetAllGrdStyleB(0, 1, DataGridView2, ListStructDt)
            End If
        ElseIf useJzDtlDt.TableName = "Idt_GoodsIn" Then
            Dim frm As New frmStyle
            frm.struTableName = "Stru_Idt_GoodsIn"
            frm.struDisPart = 1
            frm.struMdfPart = 0
            Dim result As DialogResult = frm.ShowDialog
            If result = DialogResult.OK Then
                ListStructDt.Clear()
                ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_GoodsIn ORDER BY FieldID")
                SetAllGrdStyleB(0, 1, DataGridView2, ListStructDt)
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Commits the cell being edited so its value reaches the table before GetChanges runs.
        Me.BindingContext(DataGridView2.DataSource).EndCurrentEdit()
        Dim ModifyDt As DataTable = useJzDtlDt.GetChanges()
        ' With no edits, nothing is written and no message is shown.
        If ModifyDt Is Nothing Then Exit Sub
        Try
            Using sCn As New SqlConnection(PubConnString)
            sCn.Open()
            Dim i As Int32
            Dim IdtSelfNumberStr As String
            Dim IdtJZFinishStr As String
            For i = 0 To ModifyDt.Rows.Count - 1
                IdtSelfNumberStr = CStr(ModifyDt.Rows(i)("SelfNumber"))
                ' The flag is written as a 1 or 0 literal, so a row whose idtJZFinish is true
                ' becomes idtJZFinish=1.
                IdtJZFinishStr = CStr(IIf(CBool(ModifyDt.Rows(i)("idtJZFinish")), 1, 0))
                Dim UpdateSql As String = "UPDATE " + tableNameStr + " SET idtJZFinish=" + IdtJZFinishStr + " WHERE SelfNumber=@SelfNumber"
                Dim UpdateCom As New SqlCommand(UpdateSql, sCn)
                UpdateCom.Parameters.AddWithValue("@SelfNumber", IdtSelfNumberStr)
                ' Only idtJZFinish is written; other edited columns of a changed row are not
                ' saved. Each row's UPDATE runs on its own, so an error midway leaves the earlier
                ' rows already updated and goes to the Catch.
                UpdateCom.ExecuteNonQuery()
            Next
            End Using
            MsgBox("保存成功！", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
End Class
