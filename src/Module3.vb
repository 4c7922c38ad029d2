' Gathers the helpers the program's forms share for SQL Server access and WinForms setup: running
' a query into a DataSet, DataTable, scalar or combo box list, saving a DataSet table back through
' command-builder statements, giving a new row its defaults, and building DataGridView columns
' from field-structure tables. Every database helper opens its own connection from
' Module1.PubConnString, so callers hold no connection state between calls. The grid builders read
' per-field settings (visibility, width, caption, alignment, format, edit permission) from
' structure rows, using an integer index to pick which numbered variant of a setting column to
' read. The MayBeNullTo functions turn DBNull cells from those rows into an empty string, zero or
' False.
Imports System.Data
Imports System.Windows.Forms

Module Module3
    ''' <summary>
    ''' Points the caller's adapter at sql on a new, unopened connection, which Fill opens and
    ''' closes itself. The adapter keeps this SelectCommand, and UpdOriginalTable builds its
    ''' statements from it, so the same adapter must be passed to both, with this call first.
    ''' </summary>
    Sub FillOriginalTable(ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal sql As String, ByVal tableString As String)
        Dim conn As New SqlClient.SqlConnection(Module1.PubConnString)
        da.SelectCommand = New SqlClient.SqlCommand(sql, conn)
        da.Fill(ds, tableString)
    End Sub
    ''' <summary>
    ''' SqlCommandBuilder derives UPDATE, DELETE and INSERT from the adapter's SelectCommand, so
    ''' that query must come from one table and return its key columns. Errors from Update are shown
    ''' in a message box and not rethrown, so the caller cannot tell that a save failed. Errors
    ''' while building the commands happen outside the Try and do reach the caller.
    ''' </summary>
    Sub UpdOriginalTable(ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal tableString As String)
        Dim scb As New SqlClient.SqlCommandBuilder(da)
        da.UpdateCommand = scb.GetUpdateCommand
        da.DeleteCommand = scb.GetDeleteCommand
        da.InsertCommand = scb.GetInsertCommand
        Try
            da.Update(ds, tableString)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Writes every bound control's value into the current row, then ends its edit: what the .NET
    ''' Framework's EndCurrentEdit does, where Mono's only ends the edit.
    ''' </summary>
    Sub EndCurrentEditB(ByVal bmb As BindingManagerBase)
        ' WriteValue pushes each control's pending value into the row before EndCurrentEdit
        ' commits it. Ending the edit first would commit the row without the values still held in
        ' the controls.
        For Each b As Binding In bmb.Bindings
            b.WriteValue()
        Next
        bmb.EndCurrentEdit()
    End Sub

    ''' <summary>
    ''' Shows the current row's values in every bound control after code has written them into the
    ''' row: what the .NET Framework's bindings do when the row changes, where Mono's do not.
    ''' </summary>
    Sub RefreshBindingsB(ByVal bmb As BindingManagerBase)
        ' Nothing is committed here; ReadValue only copies the row's value into each control.
        For Each b As Binding In bmb.Bindings
            b.ReadValue()
        Next
    End Sub


    ''' <summary>
    ''' Runs sql into a new DataTable, and the Using block closes the connection. Any failure while
    ''' opening, querying or filling is swallowed and returns Nothing, so callers must test for
    ''' Nothing rather than catch. A query with no rows returns an empty table, not Nothing.
    ''' </summary>
    Function InstanceReadOnlyDt(ByVal sql As String) As DataTable
        Dim dt As DataTable
        Try
            Using sconn As New SqlClient.SqlConnection(Module1.PubConnString)
            sconn.Open()
            dt = New DataTable
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = New SqlClient.SqlCommand(sql, sconn)
            da.Fill(dt)
            sconn.Close()
            End Using
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>A column of the table's row in _AllTables (its caption, numbering prefix, settings); Nothing without a row.</summary>
    Function AllTablesValue(ByVal tableEnName As String, ByVal column As String) As Object
        ' The column name is joined into the SQL text while the table name goes in as a parameter,
        ' so column must name a real column of _AllTables. A row whose cell is NULL returns
        ' DBNull.Value, not Nothing.
        Dim cmd As New SqlClient.SqlCommand("SELECT " & column & " FROM _AllTables WHERE TableEnName=@TableEnName", New SqlClient.SqlConnection(Module1.PubConnString))
        cmd.Parameters.AddWithValue("@TableEnName", tableEnName)
        cmd.Connection.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            ' The Finally closes the connection even when the query throws, but the Open before
            ' the Try is not covered.
            cmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Gives the new row dr a starting value for each field listed in strDt, based on its
    ''' FieldColumnKind. The four text kinds take FieldDefault, with DBNull becoming "". "数据列" takes
    ''' FieldDefault only if IsNumeric, else 0. "日期列" takes today's date, "是否列" False, and any other
    ''' kind 0. Each field is set inside its own Try, so a missing column in dr or a value the
    ''' column rejects silently skips just that field.
    ''' </summary>
    Sub AddIniRowFromStrDt(ByVal dr As DataRow, ByVal strDt As DataTable)

        Dim FieldColumnKind As String = ""
        Dim i As Integer
        For i = 0 To strDt.Rows.Count - 1
            Try
                FieldColumnKind = strDt.Rows(i)("FieldColumnKind")
                Select Case FieldColumnKind
                    Case "一般列", "档案列", "枚举列", "备注列"
                        dr(strDt.Rows(i)("FieldName")) = MayBeNullToString(strDt.Rows(i)("FieldDefault"))
                    Case "数据列"
                        ' Example: FieldDefault "3" stores "3", which the DataColumn converts to
                        ' its own type; "abc" or DBNull stores 0 because IsNumeric rejects them.
                        dr(strDt.Rows(i)("FieldName")) = IIf(IsNumeric(strDt.Rows(i)("FieldDefault")), strDt.Rows(i)("FieldDefault"), 0)
                    Case "日期列"
                        dr(strDt.Rows(i)("FieldName")) = Today
                    Case "是否列"
                        dr(strDt.Rows(i)("FieldName")) = False
                    Case Else
                        dr(strDt.Rows(i)("FieldName")) = 0
                End Select
            Catch ex As Exception

            End Try


        Next i


    End Sub

    ''' <summary>
    ''' Returns MAX(fieldName) over tableName, or 0 when the table is empty or every value is NULL,
    ''' since MAX then yields one NULL row. Both names are joined into the SQL text, so they must be
    ''' valid identifiers. The value is narrowed to Long, so a non-numeric column fails to convert.
    ''' </summary>
    Function TableMaxRecord(ByVal tableName As String, ByVal fieldName As String) As Long

        Using sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()

        Dim sql As String = "SELECT max(" & fieldName & ") AS RecNo FROM " & tableName

        Dim sCmd As New SqlClient.SqlCommand(sql, sConn)
        Dim sdr As SqlClient.SqlDataReader = sCmd.ExecuteReader(Data.CommandBehavior.SingleRow)
        ' An aggregate without GROUP BY always returns exactly one row, so the result of Read is
        ' not checked.
        sdr.Read()
        If sdr.IsDBNull(0) Then
            TableMaxRecord = 0
        Else
            TableMaxRecord = sdr(0)
        End If
        sdr.Close()
        sConn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Takes the leading digit of yj's text (for example "4-..." gives 4). It then scans yz in list
    ''' order and sets yz.Text to the first item whose integer value is at least that digit.
    ''' Example: items 1, 2, 4, 8 with yj "3-..." select 4. Returns 1 when it set yz, and 0 when yj
    ''' has no selection or no item qualifies. yj's text must start with a digit and every scanned
    ''' yz item must convert with CInt, or CInt throws.
    ''' </summary>
    Function ChangeYzVer(ByRef yj As ComboBox, ByRef yz As ComboBox) As Integer
        Dim IsChge As Integer = 0
        Dim i As Integer
        If yj.SelectedIndex <> -1 Then
            Dim iniYj As Integer = CInt(yj.Text.Substring(0, 1))
            For i = 0 To yz.Items.Count - 1
                If CInt(yz.Items(i)) >= iniYj Then
                    yz.Text = yz.Items(i)
                    IsChge = 1
                    Exit For
                End If
            Next
        End If
        Return IsChge
    End Function

    ''' <summary>
    ''' Replaces comboxName's items with the first column of each row sql returns, in query order.
    ''' NULL cells become empty-string items, so item positions still match result rows. The first
    ''' item is selected only when dspFst is True and at least one item was added.
    ''' </summary>
    Sub FillCombox(ByVal dspFst As Boolean, ByVal comboxName As ComboBox, ByVal sql As String)
        comboxName.Items.Clear()
        Using sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()
        Dim sCmd As New SqlClient.SqlCommand
        sCmd = New SqlClient.SqlCommand(sql, sConn)
        Dim sdr As SqlClient.SqlDataReader
        sdr = sCmd.ExecuteReader(CommandBehavior.SingleResult)
        Dim nullstr As String = ""
        Do While sdr.Read()
            If sdr.IsDBNull(0) Then
                comboxName.Items.Add(nullstr)
            Else
                comboxName.Items.Add(sdr.GetValue(0))
            End If
        Loop
        If comboxName.Items.Count <> 0 Then
            If dspFst = True Then
                comboxName.SelectedIndex = 0
            End If
        End If
        sdr.Close()
        sConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Works like FillCombox, but each item joins the first two columns as "first-second", for
    ''' example 3 and "abc" give "3-abc". The query must return at least two columns. A NULL first
    ''' column yields an empty item whatever the second column holds.
    ''' </summary>
    Sub FillComboxYJ(ByVal dspFst As Boolean, ByVal comboxName As ComboBox, ByVal sql As String)
        comboxName.Items.Clear()
        Using sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()
        Dim sCmd As New SqlClient.SqlCommand
        sCmd = New SqlClient.SqlCommand(sql, sConn)
        Dim sdr As SqlClient.SqlDataReader
        sdr = sCmd.ExecuteReader(CommandBehavior.SingleResult)

        Do While sdr.Read()
            If sdr.IsDBNull(0) Then
                comboxName.Items.Add("")
            Else
                comboxName.Items.Add(sdr.GetValue(0) & "-" & sdr.GetValue(1))
            End If
        Loop
        If comboxName.Items.Count <> 0 Then
            If dspFst = True Then
                comboxName.SelectedIndex = 0
            End If
        End If
        sdr.Close()
        sConn.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Fills two combo boxes in parallel from one query: the first column goes to comboX1 and the
    ''' second to comboX2. Index n in each box therefore refers to the same row. NULL shows as the
    ''' text "(null)" rather than an empty item, and no item is selected.
    ''' </summary>
    Sub FillTwoComboxPlus(ByVal SqlList As String, ByVal comboX1 As ComboBox, ByVal comboX2 As ComboBox)
        comboX1.Items.Clear()
        comboX2.Items.Clear()

        Using sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()
        Dim sCmd As New SqlClient.SqlCommand
        sCmd = New SqlClient.SqlCommand(SqlList, sConn)
        Dim sdr As SqlClient.SqlDataReader
        sdr = sCmd.ExecuteReader(CommandBehavior.SingleResult)
        If sdr.HasRows Then
            Do While sdr.Read()
                If sdr.IsDBNull(0) Then
                    comboX1.Items.Add("(null)")
                Else
                    comboX1.Items.Add(sdr.GetValue(0))
                End If
                If sdr.IsDBNull(1) Then
                    comboX2.Items.Add("(null)")
                Else
                    comboX2.Items.Add(sdr.GetValue(1))
                End If
            Loop
        End If
        sdr.Close()
        sConn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Appends the first column of sql1's rows, then sql2's rows, into one list over a single open
    ''' connection. Passing "" as sql2 runs only sql1.
    ''' </summary>
    Sub FillComboxMultiSql(ByVal dspFst As Boolean, ByVal comboxName As ComboBox, ByVal sql1 As String, ByVal sql2 As String)
        comboxName.Items.Clear()
        Using sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()
        Dim sCmd As New SqlClient.SqlCommand
        sCmd = New SqlClient.SqlCommand(sql1, sConn)
        Dim sdr As SqlClient.SqlDataReader
        sdr = sCmd.ExecuteReader(CommandBehavior.SingleResult)
        Do While sdr.Read()
            If sdr.IsDBNull(0) Then
                comboxName.Items.Add("")
            Else
                comboxName.Items.Add(sdr.GetValue(0))
            End If
        Loop
        ' The first reader must be closed before the second command runs on the same connection,
        ' because SqlClient allows only one open reader per connection unless MARS is enabled.
        sdr.Close()

        If sql2 <> "" Then
            sCmd = New SqlClient.SqlCommand(sql2, sConn)
            sdr = sCmd.ExecuteReader(CommandBehavior.SingleResult)
            Do While sdr.Read()
                If sdr.IsDBNull(0) Then
                    comboxName.Items.Add("")
                Else
                    comboxName.Items.Add(sdr.GetValue(0))
                End If
            Loop
            sdr.Close()
        End If
        If comboxName.Items.Count <> 0 Then
            If dspFst = True Then
                comboxName.SelectedIndex = 0
            End If
        End If
        sConn.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Appends one read-only, unsortable, 120-pixel text column bound to fieldName. Calling it once
    ''' per field builds a simple list grid whose columns appear in call order. The row-header width
    ''' is set again on every call.
    ''' </summary>
    Sub SetListGrdStyle1(ByVal grdView As DataGridView, ByVal strCaption As String, ByVal fieldName As String)

        Dim grdCol As New DataGridViewTextBoxColumn
        grdCol.Name = fieldName
        grdCol.DataPropertyName = fieldName
        grdCol.HeaderText = strCaption
        grdCol.ReadOnly = True
        grdCol.Width = 120
        grdCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCol.SortMode = DataGridViewColumnSortMode.NotSortable

        grdView.RowHeadersWidth = 30
        grdView.Columns.Add(grdCol)

    End Sub

    ''' <summary>
    ''' For the older DataGrid control: adds a new table style mapped to tableName, holding one
    ''' 130-pixel column for fieldName, with NULL shown as empty text. TableStyles does not accept
    ''' two styles with the same MappingName, so call this once per tableName on a grid.
    ''' </summary>
    Sub SetListGrdStyle(ByVal grd As DataGrid, ByVal tableName As String, ByVal strCap As String, ByVal fieldName As String)

        Dim grdStyle As New DataGridTableStyle
        grdStyle.MappingName = tableName
        grdStyle.AllowSorting = False

        Dim grdCol As DataGridTextBoxColumn
        grdCol = New DataGridTextBoxColumn
        grdCol.HeaderText = strCap
        grdCol.MappingName = fieldName
        grdCol.Width = 130
        grdCol.NullText = ""
        grdCol.Alignment = HorizontalAlignment.Left

        grdStyle.GridColumnStyles.Add(grdCol)

        grd.TableStyles.Add(grdStyle)
    End Sub


    ''' <summary>
    ''' Styles columns already on grdView from the structure rows in strutDt, matching a row to a
    ''' column when FieldName equals the column's Name. mdyFieldPart (0 to 2) picks which
    ''' FieldAllowModify column decides editing. struDisPart (0 to 7) picks the
    ''' FieldVisible/FieldWidth pair; for example 3 reads FieldVisibleL3 and FieldWidthL3. Any other
    ''' index leaves the column name empty, so the row lookup fails. Grid columns with no matching
    ''' structure row keep their current settings.
    ''' </summary>
    Sub SetAllGrdStyleB(ByVal mdyFieldPart As Integer, ByVal struDisPart As Integer, ByVal grdView As DataGridView, ByVal strutDt As DataTable)
        Dim FieldVisible, FieldWidth As String
        FieldVisible = ""
        FieldWidth = ""
        Dim i, j, AlignMent As Integer
        Dim MdyPart As String = ""

        If mdyFieldPart = 0 Then
            MdyPart = "FieldAllowModify"
        ElseIf mdyFieldPart = 1 Then
            MdyPart = "FieldAllowModifyL1"
        ElseIf mdyFieldPart = 2 Then
            MdyPart = "FieldAllowModifyL2"
        End If

        If struDisPart = 0 Then
            FieldVisible = "FieldVisible"
            FieldWidth = "FieldWidth"
        ElseIf struDisPart = 1 Then
            FieldVisible = "FieldVisibleL1"
            FieldWidth = "FieldWidthL1"
        ElseIf struDisPart = 2 Then
            FieldVisible = "FieldVisibleL2"
            FieldWidth = "FieldWidthL2"
        ElseIf struDisPart = 3 Then
            FieldVisible = "FieldVisibleL3"
            FieldWidth = "FieldWidthL3"
        ElseIf struDisPart = 4 Then
            FieldVisible = "FieldVisibleL4"
            FieldWidth = "FieldWidthL4"
        ElseIf struDisPart = 5 Then
            FieldVisible = "FieldVisibleL5"
            FieldWidth = "FieldWidthL5"
        ElseIf struDisPart = 6 Then
            FieldVisible = "FieldVisibleL6"
            FieldWidth = "FieldWidthL6"
        ElseIf struDisPart = 7 Then
            FieldVisible = "FieldVisibleL7"
            FieldWidth = "FieldWidthL7"
        End If
        grdView.RowHeadersWidth = 16
        For i = 0 To grdView.Columns.Count - 1
            For j = 0 To strutDt.Rows.Count - 1
                ' The scan continues after a match, so if a FieldName appears twice, the last
                ' matching row's settings win.
                If strutDt.Rows(j)("FieldName") = grdView.Columns(i).Name Then
                    If MayBeNullToBoll(strutDt.Rows(j)(FieldVisible)) = True Then
                        grdView.Columns(i).Visible = True
                        grdView.Columns(i).SortMode = DataGridViewColumnSortMode.Automatic
                        grdView.Columns(i).HeaderText = strutDt.Rows(j)("FieldCaption")
                        grdView.Columns(i).Width = MayBeNullToDbl(strutDt.Rows(j)(FieldWidth))
                        ' FieldAlignment 0, 1 and 2 map to left, center and right; any other value
                        ' keeps the column's current alignment.
                        AlignMent = MayBeNullToDbl(strutDt.Rows(j)("FieldAlignment"))
                        If AlignMent = 0 Then
                            grdView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ElseIf AlignMent = 1 Then
                            grdView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf AlignMent = 2 Then
                            grdView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If Not IsDBNull(strutDt.Rows(j)("FieldFormatString")) Then
                            grdView.Columns(i).DefaultCellStyle.Format = strutDt.Rows(j)("FieldFormatString")
                        Else
                            grdView.Columns(i).DefaultCellStyle.Format = ""
                        End If
                        ' A NULL edit flag counts as False, so the column is read-only unless its
                        ' flag is explicitly True.
                        If MayBeNullToBoll(strutDt.Rows(j)(MdyPart)) = False Then
                            grdView.Columns(i).ReadOnly = True
                        Else
                            grdView.Columns(i).ReadOnly = False
                        End If

                        grdView.Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    Else
                        grdView.Columns(i).Visible = False
                    End If
                End If
            Next j

        Next i
    End Sub
    ''' <summary>
    ''' Rebuilds grdView's columns from scratch. It adds one column for each visible row of strutDt,
    ''' then one for each visible row of strutDtlDt, in table order, so strutDt's fields come before
    ''' strutDtlDt's. Each of the three indexes picks a setting-name suffix from 0 to 5, where 0
    ''' means no suffix. Columns from strutDt are always read-only. Columns from strutDtlDt are
    ''' editable only when the FieldAllowModify variant chosen by mdyDtlFieldPart is True.
    ''' </summary>
    Sub SetIdtTwoPartStyleB(ByVal struPubDisPart As Integer, ByVal mdyDtlFieldPart As Integer, ByVal struDtlDisPart As Integer, _
                                ByVal grdView As DataGridView, ByVal strutDt As DataTable, ByVal strutDtlDt As DataTable)

        grdView.Columns.Clear()
        grdView.RowHeadersWidth = 20
        Dim FieldVisible, FieldWidth, FieldVisibleD, FieldWidthD As String
        FieldVisible = ""
        FieldWidth = ""
        FieldVisibleD = ""
        FieldWidthD = ""

        Dim i, AlignMent As Integer
        Dim mdyFieldString As String = ""

        If struPubDisPart = 0 Then
            FieldVisible = "FieldVisible"
            FieldWidth = "FieldWidth"
        ElseIf struPubDisPart = 1 Then
            FieldVisible = "FieldVisibleL1"
            FieldWidth = "FieldWidthL1"
        ElseIf struPubDisPart = 2 Then
            FieldVisible = "FieldVisibleL2"
            FieldWidth = "FieldWidthL2"
        ElseIf struPubDisPart = 3 Then
            FieldVisible = "FieldVisibleL3"
            FieldWidth = "FieldWidthL3"
        ElseIf struPubDisPart = 4 Then
            FieldVisible = "FieldVisibleL4"
            FieldWidth = "FieldWidthL4"
        ElseIf struPubDisPart = 5 Then
            FieldVisible = "FieldVisibleL5"
            FieldWidth = "FieldWidthL5"
        End If

        If mdyDtlFieldPart = 0 Then
            mdyFieldString = "FieldAllowModify"
        ElseIf mdyDtlFieldPart = 1 Then
            mdyFieldString = "FieldAllowModifyL1"
        ElseIf mdyDtlFieldPart = 2 Then
            mdyFieldString = "FieldAllowModifyL2"
        ElseIf mdyDtlFieldPart = 3 Then
            mdyFieldString = "FieldAllowModifyL3"
        ElseIf mdyDtlFieldPart = 4 Then
            mdyFieldString = "FieldAllowModifyL4"
        ElseIf mdyDtlFieldPart = 5 Then
            mdyFieldString = "FieldAllowModifyL5"
        End If

        If struDtlDisPart = 0 Then
            FieldVisibleD = "FieldVisible"
            FieldWidthD = "FieldWidth"
        ElseIf struDtlDisPart = 1 Then
            FieldVisibleD = "FieldVisibleL1"
            FieldWidthD = "FieldWidthL1"
        ElseIf struDtlDisPart = 2 Then
            FieldVisibleD = "FieldVisibleL2"
            FieldWidthD = "FieldWidthL2"
        ElseIf struDtlDisPart = 3 Then
            FieldVisibleD = "FieldVisibleL3"
            FieldWidthD = "FieldWidthL3"
        ElseIf struDtlDisPart = 4 Then
            FieldVisibleD = "FieldVisibleL4"
            FieldWidthD = "FieldWidthL4"
        ElseIf struDtlDisPart = 5 Then
            FieldVisibleD = "FieldVisibleL5"
            FieldWidthD = "FieldWidthL5"
        End If

        For i = 0 To strutDt.Rows.Count - 1
            If MayBeNullToBoll(strutDt.Rows(i)(FieldVisible)) = True Then
                ' "是否列" fields get a centered check-box column; all other kinds get a text column
                ' with the row's alignment, format and wrapping.
                If CStr(strutDt.Rows(i)("FieldColumnKind")) = "是否列" Then
                    Dim grdcol As New DataGridViewCheckBoxColumn
                    grdcol.Name = strutDt.Rows(i)("FieldName")
                    grdcol.DataPropertyName = strutDt.Rows(i)("FieldName")
                    grdcol.HeaderText = strutDt.Rows(i)("FieldCaption")
                    grdcol.Width = MayBeNullToDbl(strutDt.Rows(i)(FieldWidth))
                    grdcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    grdcol.SortMode = DataGridViewColumnSortMode.Automatic
                    grdcol.ReadOnly = True
                    grdView.Columns.Add(grdcol)
                Else
                    Dim grdcol As New DataGridViewTextBoxColumn
                    grdcol.Name = strutDt.Rows(i)("FieldName")
                    grdcol.DataPropertyName = strutDt.Rows(i)("FieldName")
                    grdcol.HeaderText = strutDt.Rows(i)("FieldCaption")
                    grdcol.Width = MayBeNullToDbl(strutDt.Rows(i)(FieldWidth))
                    AlignMent = MayBeNullToDbl(strutDt.Rows(i)("FieldAlignment"))
                    If AlignMent = 0 Then
                        grdcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ElseIf AlignMent = 1 Then
                        grdcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf AlignMent = 2 Then
                        grdcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If Not IsDBNull(strutDt.Rows(i)("FieldFormatString")) Then
                        grdcol.DefaultCellStyle.Format = strutDt.Rows(i)("FieldFormatString")
                    Else
                        grdcol.DefaultCellStyle.Format = ""
                    End If
                    grdcol.ReadOnly = True
                    grdcol.DefaultCellStyle.WrapMode = DataGridViewTriState.True

                    grdView.Columns.Add(grdcol)
                End If
            End If
        Next i

        For i = 0 To strutDtlDt.Rows.Count - 1
            If MayBeNullToBoll(strutDtlDt.Rows(i)(FieldVisibleD)) = True Then
                If CStr(strutDtlDt.Rows(i)("FieldColumnKind")) = "是否列" Then
                    Dim dgcol As New DataGridViewCheckBoxColumn
                    dgcol.Name = strutDtlDt.Rows(i)("FieldName")
                    dgcol.DataPropertyName = strutDtlDt.Rows(i)("FieldName")
                    dgcol.HeaderText = strutDtlDt.Rows(i)("FieldCaption")
                    dgcol.Width = MayBeNullToDbl(strutDtlDt.Rows(i)(FieldWidthD))
                    dgcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dgcol.SortMode = DataGridViewColumnSortMode.Automatic

                    ' Unlike the text branch, this does not set ReadOnly when editing is allowed,
                    ' so the new column keeps its default, which is editable.
                    If MayBeNullToBoll(strutDtlDt.Rows(i)(mdyFieldString)) = False Then
                        dgcol.ReadOnly = True
                    End If
                    grdView.Columns.Add(dgcol)
                Else
                    Dim dgcol As New DataGridViewTextBoxColumn
                    dgcol.Name = strutDtlDt.Rows(i)("FieldName")
                    dgcol.DataPropertyName = strutDtlDt.Rows(i)("FieldName")
                    dgcol.HeaderText = strutDtlDt.Rows(i)("FieldCaption")
                    dgcol.Width = MayBeNullToDbl(strutDtlDt.Rows(i)(FieldWidthD))
                    AlignMent = MayBeNullToDbl(strutDtlDt.Rows(i)("FieldAlignment"))
                    If AlignMent = 0 Then
                        dgcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ElseIf AlignMent = 1 Then
                        dgcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf AlignMent = 2 Then
                        dgcol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If MayBeNullToBoll(strutDtlDt.Rows(i)(mdyFieldString)) = False Then
                        dgcol.ReadOnly = True
                    Else
                        dgcol.ReadOnly = False
                    End If
                    If Not IsDBNull(strutDtlDt.Rows(i)("FieldFormatString")) Then
                        dgcol.DefaultCellStyle.Format = strutDtlDt.Rows(i)("FieldFormatString")
                    Else
                        dgcol.DefaultCellStyle.Format = ""
                    End If
                    dgcol.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    grdView.Columns.Add(dgcol)
                End If
            End If
        Next i


    End Sub

    ''' <summary>
    ''' Lists iniYzVer first. It then adds repeated doublings while the current value is below 8 and
    ''' its double divides iniVer. Next it adds repeated triplings of iniYzVer while the current
    ''' value is below 9 and its triple divides iniVer. Example: iniVer 24 and iniYzVer 1 give 1, 2,
    ''' 4, 8, then 3, and 9 is skipped because 24 Mod 9 is not 0. iniYzVer must not be 0, since Mod
    ''' by zero throws. The first item is always selected.
    ''' </summary>
    Sub FillYzGuige(ByVal iniVer As Integer, ByVal iniYzVer As Integer, ByRef cbx As ComboBox)
        '用于填充预制在料等的阈值

        Dim i As Integer = iniYzVer
        cbx.Items.Clear()
        cbx.Items.Add(iniYzVer)
        Do While (iniVer Mod (i * 2)) = 0 And Not (i >= 8)
            i = i * 2
            cbx.Items.Add(i)
        Loop
        i = iniYzVer
        Do While (iniVer Mod (i * 3)) = 0 And Not (i >= 9)
            i = i * 3
            cbx.Items.Add(i)
        Loop
        cbx.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Left-pads inistr with zeros to strlength characters. A string of that length or longer is
    ''' returned unchanged and never cut. Example: "42" with 5 gives "00042".
    ''' </summary>
    Function CompleteString(ByVal inistr As String, ByVal strlength As Integer) As String
        If Len(inistr) < strlength Then
            Dim zero As New String("0", (strlength - (Len(inistr))))
            Return zero & inistr
        Else
            Return inistr
        End If
    End Function

    ''' <summary>
    ''' Adds at most one zero: "7" gives "07", but "" gives only "0".
    ''' </summary>
    Function TwoString(ByVal inistr As String) As String
        If Len(inistr) < 2 Then
            Return "0" & inistr
        Else
            Return inistr
        End If
    End Function
    ''' <summary>
    ''' Returns the first column of the first row sqlstr yields as a Double, with NULL giving 0 (as
    ''' SUM does over no rows). When the query returns no row at all, the function value is never
    ''' assigned and stays at the Double default of 0.
    ''' </summary>
    Function GetDblSumValue(ByVal sqlstr As String) As Double

        Using sconn As New SqlClient.SqlConnection(Module1.PubConnString)
        sconn.Open()
        Dim scmd As New SqlClient.SqlCommand
        scmd = New SqlClient.SqlCommand(sqlstr, sconn)
        Dim sdr As SqlClient.SqlDataReader
        sdr = scmd.ExecuteReader(CommandBehavior.SingleRow)
        If sdr.Read Then
            If sdr.IsDBNull(0) Then
                GetDblSumValue = 0
            Else
                GetDblSumValue = sdr(0)
            End If
        End If
        sdr.Close()

        sconn.Close()
        End Using
    End Function

    ''' <summary>
    ''' DBNull becomes "". Any other value is converted to String by late binding, and Nothing is
    ''' not DBNull, so it comes back as Nothing.
    ''' </summary>
    Function MayBeNullToString(ByVal o As Object) As String
        If Not IsDBNull(o) Then
            Return o
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes 0. Other values are converted to Double, so a non-numeric string throws.
    ''' </summary>
    Function MayBeNullToDbl(ByVal o As Object) As Double
        If Not IsDBNull(o) Then
            Return o
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes False, so the grid builders treat an unset visibility or edit flag as off.
    ''' </summary>
    Function MayBeNullToBoll(ByVal o As Object) As Boolean
        If Not IsDBNull(o) Then
            Return o
        Else
            Return False
        End If
    End Function

End Module
