' A DataGridView host that lays a dropdown over the current cell when structDt says the cell's
' field takes values from a lookup. CellEnter finds the field's row in structDt, builds a query,
' fills Usecbx through FillCombox and sizes it to the cell's rectangle. The chosen text goes back
' into the cell on each selection change and on validation. Scrolling, resizing a column and
' validating a cell hide the dropdown, and the next CellEnter shows it again where needed.
' structDt must be set before cells are entered, and allowEdit set to False turns the overlay off.
Imports System.Data
Imports System.Data.SqlClient
Public Class CbxDataGridView
    ''' <summary>
    ''' When False, CellEnter returns before showing the dropdown or changing ImeMode.
    ''' </summary>
    Public allowEdit As Boolean = True
    ''' <summary>
    ''' One row per grid column. CellEnter reads its FieldName, FieldColumnKind,
    ''' FieldSourceFieldName, FieldSourceTableName and FieldExpress values.
    ''' </summary>
    Public structDt As DataTable

    Private Sub UserDGView_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UserDGView.CellValidated
        ' Numeric cells are recognised by type name, and a DBNull in one is set to 0 so it is
        ' never left empty.
        If UserDGView.CurrentCell.ValueType.ToString = "System.Double" Or UserDGView.CurrentCell.ValueType.ToString = "System.Int32" Then
            If IsDBNull(UserDGView.CurrentCell.Value) Then
                UserDGView.CurrentCell.Value = 0
            End If
        End If
        Usecbx.Visible = False
    End Sub
    Private Sub UserDGView_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles UserDGView.ColumnWidthChanged
        ' The overlay is placed only once, from the cell rectangle in CellEnter, so after a width
        ' change it would sit over the wrong spot.
        Usecbx.Visible = False
    End Sub
    Private Sub UserDGView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles UserDGView.Scroll
        ' Scrolling moves the cell away from the fixed overlay, so the overlay is hidden.
        Usecbx.Visible = False
    End Sub
    Private Sub UserDGView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles UserDGView.DataError
        MsgBox("请输入正确的数据类型！", MsgBoxStyle.Exclamation, "提示")
    End Sub
    Private Sub UserDGView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UserDGView.CellEnter
        If UserDGView.CurrentCell Is Nothing Then
            Exit Sub
        End If
        If structDt Is Nothing Then
            Exit Sub
        End If
        If allowEdit = False Then
            Exit Sub
        End If
        ' The column Name is matched against FieldName, and the first match wins. With no match
        ' the index stays -1 and the dropdown is hidden.
        Dim thisFieldName As String = UserDGView.Columns(UserDGView.CurrentCell.ColumnIndex).Name
        Dim thisFieldDtRow As Integer = -1
        For i As Integer = 0 To structDt.Rows.Count - 1
            If structDt.Rows(i)("FieldName") = thisFieldName Then
                thisFieldDtRow = i
                Exit For
            End If
        Next
        If thisFieldDtRow = -1 Then
            Usecbx.Visible = False
        ElseIf structDt.Rows(thisFieldDtRow)("FieldColumnKind") = "档案列" Then
            ' FieldExpress is appended right after the table name, so it must bring its own
            ' leading space. For example, Name, Dept and " WHERE Active=1" give "SELECT Name FROM
            ' Dept WHERE Active=1".
            Dim sql As String = "SELECT " & structDt.Rows(thisFieldDtRow)("FieldSourceFieldName") & " FROM " & structDt.Rows(thisFieldDtRow)("FieldSourceTableName") & MayBeNullToString(structDt.Rows(thisFieldDtRow)("FieldExpress"))
            FillCombox(False, Usecbx, sql)
            Usecbx.Parent = UserDGView
            ' With the grid as Parent, the cell's display rectangle is already in the right
            ' coordinates.
            Usecbx.Location = UserDGView.GetCellDisplayRectangle(UserDGView.CurrentCell.ColumnIndex, UserDGView.CurrentCell.RowIndex, False).Location
            Usecbx.Size = UserDGView.GetCellDisplayRectangle(UserDGView.CurrentCell.ColumnIndex, UserDGView.CurrentCell.RowIndex, False).Size
            Usecbx.Visible = True
            Usecbx.BringToFront()
            Try
                ' The text is cleared first, so if assigning the cell value throws (for example on
                ' DBNull), the previous cell's text does not remain.
                Usecbx.Text = ""
                Usecbx.Text = UserDGView.CurrentCell.Value
            Catch ex As Exception
            End Try
            ' Focus moves input into the dropdown, whose Validating handler later writes the text
            ' into the cell.
            Usecbx.Focus()

        ElseIf structDt.Rows(thisFieldDtRow)("FieldColumnKind") = "枚举列" Then
            ' Lists the _EnumClass rows whose EnumName equals FieldSourceTableName, in EnumId
            ' order. Quotes are doubled, so O'Neil becomes 'O''Neil'.
            Dim sql As String = "SELECT " & structDt.Rows(thisFieldDtRow)("FieldSourceFieldName") & " FROM _EnumClass" & " WHERE EnumName='" & Replace(CStr(structDt.Rows(thisFieldDtRow)("FieldSourceTableName")), "'", "''") & "' ORDER BY EnumId"
            FillCombox(False, Usecbx, sql)
            Usecbx.Parent = UserDGView
            Usecbx.Location = UserDGView.GetCellDisplayRectangle(UserDGView.CurrentCell.ColumnIndex, UserDGView.CurrentCell.RowIndex, False).Location
            Usecbx.Size = UserDGView.GetCellDisplayRectangle(UserDGView.CurrentCell.ColumnIndex, UserDGView.CurrentCell.RowIndex, False).Size
            Usecbx.Visible = True
            Usecbx.BringToFront()
            Try
                Usecbx.Text = ""
                Usecbx.Text = UserDGView.CurrentCell.Value
            Catch ex As Exception
            End Try
            Usecbx.Focus()
        Else
            Usecbx.Visible = False
        End If
        ' Input method editing is switched off for numeric columns and inherited for all others.
        If UserDGView.CurrentCell.ValueType.ToString = "System.Double" Or UserDGView.CurrentCell.ValueType.ToString = "System.Int32" Then
            UserDGView.ImeMode = Windows.Forms.ImeMode.Off
        Else
            UserDGView.ImeMode = Windows.Forms.ImeMode.Inherit
        End If
    End Sub
    Private Sub Usecbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Usecbx.SelectedIndexChanged
        If Not UserDGView.CurrentCell Is Nothing Then
            ' Each selection change writes the text into the cell, and RefreshEdit redraws the
            ' cell's editing state from that value.
            UserDGView.CurrentCell.Value = Usecbx.Text
            UserDGView.RefreshEdit()
        End If
    End Sub
    Private Sub Usecbx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Usecbx.Validating
        ' Only while the dropdown is shown over its cell: a window that closes validates its hidden
        ' controls too (Mono), and the hidden dropdown's empty text would go into the current cell.
        If Usecbx.Visible AndAlso Not UserDGView.CurrentCell Is Nothing Then
            UserDGView.CurrentCell.Value = Usecbx.Text
            UserDGView.RefreshEdit()
        End If
    End Sub
    ''' <summary>
    ''' Both callers pass False for dspFst, so nothing is preselected. Open sits outside the Try, so
    ''' a connection failure reaches the caller rather than the message box.
    ''' </summary>
    Private Sub FillCombox(ByVal dspFst As Boolean, ByVal comboxName As ComboBox, ByVal sql As String)
        comboxName.Items.Clear()
        Dim tconn As New SqlConnection(PubConnString)
        tconn.Open()
        Try
            Dim tcmd As New SqlCommand(sql, tconn)
            ' Only the first result set and its first column are read, and a NULL becomes an empty
            ' item.
            Dim tdr As SqlDataReader = tcmd.ExecuteReader(CommandBehavior.SingleResult)
            Do While tdr.Read
                If tdr.IsDBNull(0) Then
                    comboxName.Items.Add("")
                Else
                    comboxName.Items.Add(tdr.GetValue(0))
                End If
            Loop
            If comboxName.Items.Count <> 0 Then
                If dspFst = True Then
                    comboxName.SelectedIndex = 0
                End If
            End If
            tdr.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
        tconn.Close()
    End Sub
End Class
