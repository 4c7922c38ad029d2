''' <summary>
''' Builds a window's edit controls from the rows of a Stru_* layout table and binds them to the
''' caller's data.
''' </summary>
Module MdlCreateControls
    ''' <summary>
    ''' Runs struSql (rows of a Stru_* table in FieldID order) and, for each row, adds a caption Label
    ''' and then one edit control named FieldName, as many fields to a 24-pixel line as the panel's
    ''' width holds at ctlWidth per edit control. The control follows FieldColumnKind: 档案列 and 枚举列 give a ComboBox with Tag 1
    ''' (a lookup that must not stay empty), bound by SelectedIndex when its column is an int;
    ''' 日期列 a DateTimePicker; 是否列 a CheckBox; any other kind a TextBox. Every other control has
    ''' Tag 0. A row whose FieldWhatPart names a page other than 公共部分 goes to that page of
    ''' tabCtl; otherwise FieldPrnFront = 1 puts it in pal1 and 0 in pal2. comDefault and comColKind
    ''' get one item per row, FieldDefault as read (DBNull included) and FieldColumnKind.
    ''' A DataTable source is bound through its DataSet as "tableName.FieldName", so that
    ''' BindingContext(ds, tableName) manages the controls; a DataView source is bound directly.
    ''' A control writes its value to the row as it changes, so values the window sets in code (prices
    ''' worked out when a box is left) are saved as well as typed ones; a value that code writes to the
    ''' row is shown in its control.
    ''' A grid docked at the bottom of pal1 is shortened so the fields stay above it.
    ''' Returns the number of edit controls made.
    ''' </summary>
    Function CreateControlsFromStru(ByVal struSql As String, ByVal comDefault As ComboBox, ByVal comColKind As ComboBox, _
            ByVal dataSource As Object, ByVal tableName As String, ByVal grid As Control, ByVal pal1 As Panel, _
            ByVal pal2 As Panel, ByVal tabCtl As TabControl, ByVal arcKind As String, ByVal ctlWidth As Integer) As Integer
        Dim struDt As DataTable = InstanceReadOnlyDt(struSql)
        Dim dt As DataTable
        Dim bindSource As Object
        Dim bindPrefix As String = ""
        If TypeOf dataSource Is DataView Then
            dt = CType(dataSource, DataView).Table
            bindSource = dataSource
        Else
            dt = CType(dataSource, DataTable)
            bindSource = dt.DataSet
            bindPrefix = tableName & "."
        End If

        comDefault.Items.Clear()
        comColKind.Items.Clear()
        '每个容器中已放的栏数，决定下一个控件的位置
        Dim placed As New Dictionary(Of Control, Integer)
        Dim i As Integer
        For i = 0 To struDt.Rows.Count - 1
            Dim struRow As DataRow = struDt.Rows(i)
            Dim fieldName As String = CStr(struRow("FieldName"))
            Dim colKind As String = MayBeNullToString(struRow("FieldColumnKind"))
            comDefault.Items.Add(struRow("FieldDefault"))
            comColKind.Items.Add(colKind)

            '确定放置的容器
            Dim target As Control
            Dim whatPart As String = MayBeNullToString(struRow("FieldWhatPart"))
            If whatPart <> "" And whatPart <> "公共部分" Then
                If Not tabCtl.TabPages.ContainsKey(whatPart) Then
                    Dim newPage As New TabPage(whatPart)
                    newPage.Name = whatPart
                    newPage.AutoScroll = True
                    tabCtl.TabPages.Add(newPage)
                End If
                target = tabCtl.TabPages(whatPart)
            ElseIf MayBeNullToBoll(struRow("FieldPrnFront")) Then
                target = pal1
            Else
                target = pal2
            End If
            If Not placed.ContainsKey(target) Then placed.Add(target, 0)

            '按列的类型建立控件
            Dim editCtl As Control
            Dim bindProperty As String = "Text"
            Dim editTag As Integer = 0
            Select Case colKind
                Case "档案列", "枚举列"
                    Dim cbx As New ComboBox
                    Dim sql As String
                    If colKind = "档案列" Then
                        sql = "SELECT " & CStr(struRow("FieldSourceFieldName")) & " FROM " & CStr(struRow("FieldSourceTableName")) & MayBeNullToString(struRow("FieldExpress"))
                    Else
                        sql = "SELECT " & CStr(struRow("FieldSourceFieldName")) & " FROM _EnumClass WHERE EnumName=@EnumName ORDER BY EnumId"
                    End If
                    FillStruCombox(cbx, sql, MayBeNullToString(struRow("FieldSourceTableName")))
                    If dt.Columns(fieldName).DataType Is GetType(Integer) Then
                        '列中保存的是列表中的位置
                        cbx.DropDownStyle = ComboBoxStyle.DropDownList
                        bindProperty = "SelectedIndex"
                    End If
                    editCtl = cbx
                    editTag = 1
                Case "日期列"
                    Dim dtp As New DateTimePicker
                    dtp.Format = DateTimePickerFormat.Short
                    editCtl = dtp
                    bindProperty = "Value"
                Case "是否列"
                    editCtl = New CheckBox
                    bindProperty = "Checked"
                Case Else
                    Dim tbx As New TextBox
                    If colKind = "数据列" Then tbx.TextAlign = HorizontalAlignment.Right
                    editCtl = tbx
            End Select

            '位置：每行放得下几栏就放几栏，行高24
            Dim fieldWidth As Integer = Math.Min(ctlWidth, target.Width - 84)
            Dim perLine As Integer = Math.Max(1, (target.Width - 4) \ (ctlWidth + 80))
            Dim x As Integer = 4 + (placed(target) Mod perLine) * (ctlWidth + 80)
            Dim y As Integer = 4 + (placed(target) \ perLine) * 24
            placed(target) = placed(target) + 1

            Dim lbl As New Label
            lbl.Name = "lbl" & fieldName
            lbl.Text = MayBeNullToString(struRow("FieldCaption"))
            lbl.TextAlign = Drawing.ContentAlignment.MiddleRight
            lbl.SetBounds(x, y, 72, 21)
            lbl.Tag = 0
            target.Controls.Add(lbl)

            editCtl.Name = fieldName
            editCtl.Tag = editTag
            editCtl.SetBounds(x + 76, y, fieldWidth, 21)
            target.Controls.Add(editCtl)
            Dim fieldBinding As Binding = editCtl.DataBindings.Add(bindProperty, bindSource, bindPrefix & fieldName, True, DataSourceUpdateMode.OnPropertyChanged)
            If bindPrefix <> "" Then
                '代码写入行的值（导入的单号、带出的联系人）显示到控件上：表中还没有行时建立的绑定，Mono 不再随行更新
                AddHandler dt.ColumnChanged, Sub(s As Object, ev As DataColumnChangeEventArgs)
                                                 If ev.Column.ColumnName = fieldName And Not fieldBinding.Control.Focused Then fieldBinding.ReadValue()
                                             End Sub
            End If
        Next

        '同一容器中停靠在下方的表格让出上方放控件的位置
        If grid.Parent Is pal1 AndAlso grid.Dock = DockStyle.Bottom AndAlso placed.ContainsKey(pal1) Then
            Dim perLine As Integer = Math.Max(1, (pal1.Width - 4) \ (ctlWidth + 80))
            Dim fieldsBottom As Integer = 4 + ((placed(pal1) + perLine - 1) \ perLine) * 24
            If grid.Top < fieldsBottom Then grid.Height = pal1.ClientSize.Height - fieldsBottom
        End If

        Return struDt.Rows.Count
    End Function

    ''' <summary>
    ''' Fills a lookup ComboBox with the first column of each row; a NULL gives an empty entry, so the
    ''' item positions follow the rows. @EnumName takes the list name of an 枚举列.
    ''' </summary>
    Private Sub FillStruCombox(ByVal cbx As ComboBox, ByVal sql As String, ByVal enumName As String)
        Dim sConn As New SqlClient.SqlConnection(Module1.PubConnString)
        sConn.Open()
        Dim sCmd As New SqlClient.SqlCommand(sql, sConn)
        If sql.Contains("@EnumName") Then sCmd.Parameters.AddWithValue("@EnumName", enumName)
        Dim sdr As SqlClient.SqlDataReader = sCmd.ExecuteReader(CommandBehavior.SingleResult)
        Do While sdr.Read()
            If sdr.IsDBNull(0) Then
                cbx.Items.Add("")
            Else
                cbx.Items.Add(sdr.GetValue(0))
            End If
        Loop
        sdr.Close()
        sConn.Close()
    End Sub
End Module
