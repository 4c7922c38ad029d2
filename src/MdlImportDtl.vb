''' <summary>
''' What the import dialogs of frmTypeINx share: a list of source documents, and the lines of the
''' chosen one with a tick column (IsSelect); the ticked lines become new rows of the document's
''' detail table.
''' </summary>
Module MdlImportDtl
    ''' <summary>
    ''' Shows the rows of sql in grid, one read-only column per caption, in the order of the SQL's
    ''' columns; the first column is the key the dialog reads back.
    ''' </summary>
    Function FillSourceList(ByVal grid As DataGridView, ByVal sql As String, ByVal ParamArray captions() As String) As DataTable
        Dim dt As DataTable = InstanceReadOnlyDt(sql)
        grid.AutoGenerateColumns = False
        grid.Columns.Clear()
        grid.DataSource = dt
        For i As Integer = 0 To captions.Length - 1
            SetListGrdStyle1(grid, captions(i), dt.Columns(i).ColumnName)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Loads sql, whose @Key takes key, with an unticked IsSelect column first, and shows it in
    ''' grid with the captions of the detail table dtlName's layout. Only the tick and the columns
    ''' that the layout lets be corrected can be edited.
    ''' </summary>
    Function FillImportRows(ByVal grid As DataGridView, ByVal sql As String, ByVal key As String, ByVal dtlName As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IsSelect", GetType(Boolean)).DefaultValue = False
        Dim da As New SqlClient.SqlDataAdapter(sql, Module1.PubConnString)
        da.SelectCommand.Parameters.AddWithValue("@Key", key)
        da.Fill(dt)
        grid.DataSource = dt
        SetAllGrdStyleB(0, 0, grid, InstanceReadOnlyDt("SELECT * FROM Stru_" & dtlName & " ORDER BY FieldID"))
        grid.Columns("IsSelect").HeaderText = "选择"
        grid.Columns("IsSelect").Width = 40
        grid.Columns("IsSelect").ReadOnly = False
        Return dt
    End Function

    ''' <summary>
    ''' Adds each ticked row of srcDt to dtlDt: the layout's defaults first, then the columns both
    ''' tables have. The rows stay Added, so that the document's save inserts them. Returns the
    ''' number of rows added.
    ''' </summary>
    Function AddSelectedRows(ByVal srcDt As DataTable, ByVal dtlDt As DataTable) As Integer
        Dim struDt As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_" & dtlDt.TableName & " ORDER BY FieldID")
        Dim added As Integer = 0
        If srcDt Is Nothing Then Return 0
        For Each src As DataRow In srcDt.Rows
            If MayBeNullToBoll(src("IsSelect")) Then
                Dim dr As DataRow = dtlDt.NewRow()
                AddIniRowFromStrDt(dr, struDt)
                For Each col As DataColumn In srcDt.Columns
                    If col.ColumnName <> "IsSelect" And dtlDt.Columns.Contains(col.ColumnName) Then dr(col.ColumnName) = src(col)
                Next
                dtlDt.Rows.Add(dr)
                added = added + 1
            End If
        Next
        Return added
    End Function
End Module
