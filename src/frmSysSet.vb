Option Strict Off
Option Explicit On 
Public Class frmSysSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One DataSet and adapter serve both load and save, so the adapter that filled table "Xt" is
    ''' the one that later writes its changes back.
    ''' </summary>
    Dim AllXtDS As New DataSet
    Dim XtDA As New SqlClient.SqlDataAdapter
    Dim WithEvents XtDT As DataTable
    ''' <summary>
    ''' Currency manager for the "Xt" path; it decides which row the memo text box shows.
    ''' </summary>
    Dim XtBmb As BindingManagerBase

    Private Sub frmSysSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Rows come back in xtID order, and the save handler relies on that order because it reads
        ' settings by row position.
        Dim strSQL As String = "SELECT * FROM _sysShezhi ORDER BY xtID"
        FillOriginalTable(AllXtDS, XtDA, strSQL, "Xt")

        XtDT = AllXtDS.Tables("Xt")
        ' The binding path (AllXtDS, "Xt") must match the one used by txtMemo below, or the two
        ' would track different positions.
        XtBmb = Me.BindingContext(AllXtDS, "Xt")

        ' The grid gets its own view and so its own currency; DataGrid2_CurrentCellChanged keeps
        ' the two in step.
        Dim dvXt As New DataView(XtDT)

        ' Rows cannot be added or removed, so each setting stays at a fixed index; only values can
        ' change.
        dvXt.AllowDelete = False
        dvXt.AllowNew = False
        dvXt.AllowEdit = True

        DataGrid2.DataSource = dvXt
        SetTableStyle()

        txtMemo.DataBindings.Add("Text", AllXtDS, "Xt.xtMemo")


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        Dim rs As Integer

        rs = MessageBox.Show("确定保存吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If rs = DialogResult.OK Then
            ' Commits any edit still pending in the memo box or grid, so it is included in the
            ' update.
            XtBmb.EndCurrentEdit()
            UpdOriginalTable(AllXtDS, XtDA, "Xt")

            'Return the user intro
            pDanweiName = MayBeNullToString(XtDT.Rows(0)!xtValueStr)
            pDanweiAddress = MayBeNullToString(XtDT.Rows(1)!xtValueStr)
            pDanweiPhone = MayBeNullToString(XtDT.Rows(2)!xtValueStr)
            pDanweiFax = MayBeNullToString(XtDT.Rows(3)!xtValueStr)
            pDanweiTaxNumber = MayBeNullToString(XtDT.Rows(4)!xtValueStr)
            pDanweiBank = MayBeNullToString(XtDT.Rows(5)!xtValueStr)
            pDanweiCA = MayBeNullToString(XtDT.Rows(6)!xtValueStr)
            ' From here the rows hold typed values; each index pairs with one global setting.
            SelfCountMethod = MayBeNullToBoll(XtDT.Rows.Item(7)!xtValueBool)
            ' CInt rounds to the nearest integer with ties to even, so 2.5 becomes 2 and 3.5
            ' becomes 4.
            ListIdtNumberScope = CInt(MayBeNullToDbl(XtDT.Rows.Item(8)!xtValueNum))
            checkClientCre = MayBeNullToBoll(XtDT.Rows.Item(9)!xtValueBool)

            ' The flag is inverted into a code: a checked row 10 gives kchxFangshi = 0, and an
            ' unchecked or null row gives 1.
            If MayBeNullToBoll(XtDT.Rows.Item(10)!xtValueBool) Then
                kchxFangshi = 0
            Else
                kchxFangshi = 1
            End If

            If MayBeNullToBoll(XtDT.Rows.Item(11)!xtValueBool) Then
                ysJsFangshi = 0
            Else
                ysJsFangshi = 1
            End If

            cliInfoAutoTogd = MayBeNullToBoll(XtDT.Rows.Item(12)!xtValueBool)
            allowPYhItem = MayBeNullToBoll(XtDT.Rows.Item(13)!xtValueBool)

            ' A table with only 14 rows makes index 14 throw; the exception is swallowed, and
            ' managerPaperPP keeps its previous value.
            Try
                managerPaperPP = MayBeNullToBoll(XtDT.Rows.Item(14)!xtValueBool)
            Catch ex As Exception

            End Try

            Me.Close()
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Tells a caller using ShowDialog that nothing was saved.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SetTableStyle()
        Dim TableStyle As New DataGridTableStyle
        Dim TextBoxColumnID As DataGridTextBoxColumn
        Dim TextBoxColumnItem As DataGridTextBoxColumn
        Dim TextBoxColumnStr As DataGridTextBoxColumn
        Dim TextBoxColumnNum As DataGridTextBoxColumn
        Dim BoolColumn As DataGridBoolColumn

        '********* Table Style ************
        TableStyle.RowHeaderWidth = 20
        TableStyle.AllowSorting = False
        ' MappingName must equal the table name "Xt", or the grid ignores this style.
        TableStyle.MappingName = "Xt"
        '**********************************

        '********* ID ************
        TextBoxColumnID = New DataGridTextBoxColumn
        TextBoxColumnID.MappingName = "xtID"
        TextBoxColumnID.HeaderText = "序号"
        ' ID and item-name columns are read-only; only the three value columns can be edited.
        TextBoxColumnID.ReadOnly = True
        TextBoxColumnID.Width = 40
        '********* Item ************
        TextBoxColumnItem = New DataGridTextBoxColumn
        TextBoxColumnItem.MappingName = "xtItem"
        TextBoxColumnItem.HeaderText = "配置项目"
        TextBoxColumnItem.Width = 300
        TextBoxColumnItem.ReadOnly = True
        '********* xtValueStr ************
        TextBoxColumnStr = New DataGridTextBoxColumn
        TextBoxColumnStr.MappingName = "xtValueStr"
        TextBoxColumnStr.HeaderText = "字符值"
        TextBoxColumnStr.Width = 220
        '********* xtValueNum ************
        TextBoxColumnNum = New DataGridTextBoxColumn
        TextBoxColumnNum.MappingName = "xtValueNum"
        TextBoxColumnNum.HeaderText = "数字值"
        ' Shows DBNull as a blank cell rather than the default null text.
        TextBoxColumnNum.NullText = ""
        TextBoxColumnNum.Width = 60
        TextBoxColumnNum.Alignment = HorizontalAlignment.Center
        '********* Check ************
        BoolColumn = New DataGridBoolColumn
        BoolColumn.MappingName = "xtValueBool"
        BoolColumn.HeaderText = "逻辑值"
        BoolColumn.NullText = ""
        BoolColumn.Width = 40

        With TableStyle
            .GridColumnStyles.Add(TextBoxColumnID)
            .GridColumnStyles.Add(TextBoxColumnItem)
            .GridColumnStyles.Add(TextBoxColumnStr)
            .GridColumnStyles.Add(TextBoxColumnNum)
            .GridColumnStyles.Add(BoolColumn)
        End With

        DataGrid2.TableStyles.Add(TableStyle)
    End Sub

    Private Sub DataGrid2_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.CurrentCellChanged
        ' Sorting is off, so the grid's row index equals the table position, which moves the memo
        ' box to the clicked row.
        XtBmb.Position = DataGrid2.CurrentRowIndex
    End Sub

End Class
