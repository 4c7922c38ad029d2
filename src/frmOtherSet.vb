' Edits the rows of the _EnumClass table, grouped by EnumName. Load fills one DataSet through the
' form's shared adapter and connection, binds a DataView of it to the grid, and lists each
' distinct name whose FixName is 0 in the tree. Selecting a node filters the view to that name.
' Add and Delete change only the in-memory table and set isModified, as the ColumnChanged handler
' does. Save writes every pending change in one transaction, and Reset discards them.
Imports System.Data.SqlClient
Public Class frmOtherSet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Source of EnumId for new rows, seeded by FillAddedTableSchema on Load. If TableMaxRecord
    ''' returns 12, the first Add gives EnumId 13 and an EnumItem of the node text followed by "13".
    ''' </summary>
    Dim curDataRowNumber As Long = 0
    Dim usedNewAddCN As New SqlConnection(PubConnString)
    Dim usedNewAddDS As New DataSet
    Dim usedNewAddDA As New SqlDataAdapter
    Private WithEvents usedNewAddDt As System.Data.DataTable
    Dim BmbNewAdd As BindingManagerBase
    Dim usedNewAddDV As DataView
    Dim isModified As Boolean = False

    Private Sub frmOtherSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillAddedTableSchema()
        FillChildNode()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Incremented before use, so each new id is one past the previous one.
        curDataRowNumber += 1
        Dim newDr As DataRow

        newDr = usedNewAddDt.NewRow
        newDr.Item("EnumId") = curDataRowNumber
        ' A tree node must be selected, because its text becomes both the group name and the
        ' EnumItem prefix.
        newDr.Item("EnumName") = TreeView1.SelectedNode.Text
        newDr.Item("EnumItem") = TreeView1.SelectedNode.Text & CStr(curDataRowNumber)
        ' FixName False means the group's name still matches the tree query (FixName=0). Tag1 0
        ' means the row can be deleted, unlike Tag1=1 rows.
        newDr.Item("FixName") = False
        newDr.Item("Tag1") = 0
        usedNewAddDt.Rows.Add(newDr)
        ' The new row carries the filtered EnumName and sits last in the unsorted view, so this
        ' moves the grid cursor onto it.
        DataGrid1.CurrentRowIndex = usedNewAddDV.Count - 1
        isModified = True
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim rowIndex As Integer = DataGrid1.CurrentRowIndex

        ' CurrentRowIndex counts rows of the filtered view, so it indexes usedNewAddDV and not the
        ' table.
        If rowIndex >= 0 Then
            If CInt(usedNewAddDV(rowIndex).Item("Tag1")) = 1 Then
                MsgBox("默认项，不能删除！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            ' Marks the row Deleted rather than removing it, so the adapter can send a DELETE on
            ' save.
            usedNewAddDV.Delete(rowIndex)
            isModified = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim i As Integer
        Dim res As Integer

        If isModified = False Then Exit Sub

        With usedNewAddDt
            For i = 0 To .Rows.Count - 1
                ' Reading the values of a Deleted row throws, so those rows are skipped.
                If .Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                End If
                ' Comparing the type name finds DBNull, the value of an EnumItem cell left empty.
                If .Rows(i).Item("EnumItem").GetType.ToString = "System.DBNull" Then
                    MsgBox("项目内容不能为空！", MsgBoxStyle.Exclamation, "提示")
                    Exit Sub
                End If
            Next
        End With
        res = MessageBox.Show("确实保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1)
        ' 1 is the value of DialogResult.OK.
        If res = 1 Then
            Dim updRes As Integer = UpdAddedTable()
            If updRes = 1 Then
                MsgBox("保存完毕！", MsgBoxStyle.Exclamation, "提示")
                isModified = False
            End If
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Undoes every add, edit and delete made since the last load or accepted save, across all
        ' tables in the DataSet.
        usedNewAddDS.RejectChanges()
        isModified = False
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FillAddedTableSchema()
        Dim addedSQLstr As String

        If usedNewAddCN.State = ConnectionState.Closed Then
            usedNewAddCN.Open()
        End If
        curDataRowNumber = TableMaxRecord("_EnumClass", "EnumId")
        addedSQLstr = "SELECT * FROM _EnumClass"
        usedNewAddDA.SelectCommand = New SqlCommand(addedSQLstr, usedNewAddCN)
        usedNewAddDA.Fill(usedNewAddDS, "_EnumClass")
        usedNewAddDt = usedNewAddDS.Tables("_EnumClass")
        BmbNewAdd = Me.BindingContext.Item(usedNewAddDS, "_EnumClass")
        usedNewAddDV = New DataView(usedNewAddDt)
        usedNewAddDV.AllowDelete = True
        ' New rows can come only from btnAdd, which fills EnumId, EnumName, FixName and Tag1.
        usedNewAddDV.AllowNew = False
        usedNewAddDV.AllowEdit = True
        DataGrid1.DataSource = usedNewAddDV
        SetListGrdStyle()
    End Sub

    Private Function UpdAddedTable() As Integer
        Dim addedCB As SqlCommandBuilder
        Dim retValue As Integer = 0

        If usedNewAddCN.State = ConnectionState.Closed Then
            usedNewAddCN.Open()
        End If
        ' Builds the INSERT, UPDATE and DELETE commands from the SELECT * command, so table
        ' changes need no hand-written SQL.
        addedCB = New SqlCommandBuilder(usedNewAddDA)
        usedNewAddDA.UpdateCommand = addedCB.GetUpdateCommand
        usedNewAddDA.DeleteCommand = addedCB.GetDeleteCommand
        usedNewAddDA.InsertCommand = addedCB.GetInsertCommand
        ' All three commands share one transaction, so the row changes are committed together.
        Dim userTr As SqlTransaction = usedNewAddCN.BeginTransaction
        usedNewAddDA.UpdateCommand.Transaction = userTr
        usedNewAddDA.DeleteCommand.Transaction = userTr
        usedNewAddDA.InsertCommand.Transaction = userTr
        Try
            ' Rows keep their pending states during Update. They are accepted only at the
            ' AcceptChanges call after Commit.
            usedNewAddDA.AcceptChangesDuringUpdate = False
            usedNewAddDA.Update(usedNewAddDS, "_EnumClass")
            retValue = 1
        Catch myex As Exception
            If Not (userTr Is Nothing) Then
                userTr.Rollback()
                userTr = Nothing
                MsgBox(myex.Message + "操作没有成功,请修改数据后再试!", MsgBoxStyle.Exclamation, "提示")
            End If
        Finally
            If Not (userTr Is Nothing) Then
                userTr.Commit()
                usedNewAddDS.AcceptChanges()
                userTr = Nothing
            End If
        End Try
        usedNewAddCN.Close()
        Return retValue
    End Function

    Private Sub SetListGrdStyle()
        Dim TS As New DataGridTableStyle
        ' Must equal the table name behind the DataView for the grid to apply this style.
        TS.MappingName = "_EnumClass"
        '=================为表格风格定义列=================================
        '//项目内容
        Dim PJNameStyl As New DataGridTextBoxColumn
        PJNameStyl.HeaderText = "项目内容"
        PJNameStyl.MappingName = "EnumItem"
        PJNameStyl.Width = 500
        ' Limits typing in the grid cell to 64 characters.
        PJNameStyl.TextBox.MaxLength = 64
        PJNameStyl.NullText = ""
        PJNameStyl.Alignment = HorizontalAlignment.Left

        TS.GridColumnStyles.Add(PJNameStyl)

        DataGrid1.TableStyles.Add(TS)
    End Sub

    Private Sub usedNewAddDt_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles usedNewAddDt.ColumnChanged
        ' Any cell edit in the grid counts as an unsaved change, which lets Save proceed.
        isModified = True
    End Sub

    Private Sub FillChildNode()
        Dim firLin As String
        Dim nodestr As String
        ' A separate connection keeps this reader apart from the adapter's shared connection.
        Dim newConnCN As New SqlConnection(PubConnString)
        newConnCN.Open()
        Dim sel As SqlCommand
        Dim selRd As SqlDataReader

        ' One root node is made for each distinct name. Groups with FixName=1 never appear and
        ' cannot be edited here.
        firLin = "SELECT DISTINCT EnumName FROM _EnumClass WHERE FixName=0"
        sel = New SqlCommand(firLin, newConnCN)
        selRd = sel.ExecuteReader(CommandBehavior.SingleResult)
        While selRd.Read
            With Me.TreeView1
                Dim newNode As TreeNode

                nodestr = MayBeNullToString(selRd.GetValue(0))
                newNode = New TreeNode(nodestr)
                newNode.ImageIndex = 0
                newNode.SelectedImageIndex = 0
                .Nodes.Add(newNode)
            End With
        End While
        selRd.Close()
        newConnCN.Close()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim curEnumStr As String = CStr(Me.TreeView1.SelectedNode.Text)

        Try
            ' Doubling single quotes keeps the filter literal valid. A name a'b becomes
            ' EnumName='a''b'.
            usedNewAddDV.RowFilter = "EnumName='" & Replace(curEnumStr, "'", "''") & "'"
        Catch myex As Exception
            MsgBox(myex.Message)
        End Try
    End Sub

End Class
