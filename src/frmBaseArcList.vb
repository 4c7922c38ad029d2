' Shows the records of one of five archive tables, picked by BaseArcName, in a two-grid browser:
' the left grid lists categories and the right grid lists the records that belong to the selected
' category. Load reads the column layout from Stru_<name>, fills the category list, and then fills
' the records. Entering a left-grid cell reloads the right grid. Both tables live in the shared
' BaseArcDS. The toolbar opens frmBaseArcSet for adding and editing, runs deletes, and edits the
' layout, reloading the records after each dialog closes, while the menu items pass the right grid
' to PrnArcClassB for printing.
Option Explicit On
Imports System.Windows.Forms

Public Class frmBaseArcList
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be set before the form loads; it selects the query branches and forms the table and
    ''' Stru_ names, and a value outside the five handled names leaves the queries empty.
    ''' </summary>
    Public BaseArcName As String
    ''' <summary>
    ''' Set during Load for the chosen table. Used as the column name in the add, modify and delete
    ''' filters and as the cell name read from DataGridView1.
    ''' </summary>
    Private BaseArcKeyField As String
    Private rptPrnClass As New PrnArcClassB
    ''' <summary>
    ''' Holds both the "BaseKind" category table and the record table named after BaseArcName.
    ''' </summary>
    Private BaseArcDS As New DataSet
    Private BaseArcDT As DataTable
    Private BaseArcDA As New SqlClient.SqlDataAdapter

    Private BaseKindDA As New SqlClient.SqlDataAdapter
    Private BaseKindDT As DataTable
    Private ListStructDt As DataTable

    ''' <summary>
    ''' Wraps a value as an SQL string literal and doubles embedded quotes, so O'Brien becomes
    ''' 'O''Brien' and Nothing becomes ''.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function

    '-----------------------------------------------------------------
    '对应表头信息
    Private Sub refCurBaseArcDt()
        Dim sqlStr As String = ""
        '-----------------------------------------------------------------
        '根据所选择的列，获得相应的记录
        If DataGridView2.CurrentRow Is Nothing = False Then
            If Me.BaseArcName = "Arc_MachineTop" Then
                sqlStr = "SELECT * FROM " & BaseArcName & _
                " WHERE MachineTopID=" & SqlLiteral(CStr(BaseKindDT.Rows(Me.DataGridView2.CurrentRow.Index)("EnumItem"))) & _
                " ORDER BY MachineName"
            ElseIf Me.BaseArcName = "Arc_Employee_All" Then
                sqlStr = "SELECT * FROM " & BaseArcName & _
                " WHERE DepTopID=" & SqlLiteral(CStr(BaseKindDT.Rows(Me.DataGridView2.CurrentRow.Index)("EnumItem"))) & _
                " ORDER BY NameID"
            ElseIf Me.BaseArcName = "Arc_CliChild" Then
                sqlStr = "SELECT * FROM " & BaseArcName & _
                " WHERE ClientName=" & SqlLiteral(CStr(BaseKindDT.Rows(Me.DataGridView2.CurrentRow.Index)("ClientName"))) & _
                " ORDER BY ShopName"
            ElseIf Me.BaseArcName = "Arc_Machine" Then
                ' For Arc_Machine only MachineName from the left list is used as the filter, even
                ' though the list also carries MachineTopID.
                sqlStr = "SELECT * FROM " & BaseArcName & _
                " WHERE MachineName=" & SqlLiteral(CStr(BaseKindDT.Rows(Me.DataGridView2.CurrentRow.Index)("MachineName"))) & _
                " ORDER BY MachineTopID,MachineName"
            ElseIf Me.BaseArcName = "GoodsKind_Buy" Then
                sqlStr = "SELECT * FROM " & BaseArcName & _
                " WHERE GoodsTopID=" & SqlLiteral(CStr(BaseKindDT.Rows(Me.DataGridView2.CurrentRow.Index)("EnumItem"))) & _
                " ORDER BY GoodsTopID,GoodsSysID"
            End If
        Else
            ' No current category row means the left list came back empty, so the form warns and
            ' closes instead of querying.
            MsgBox("需要先期设置的项目没有设置！", MsgBoxStyle.Exclamation, "提示")

            Me.Close()
            Exit Sub
        End If
        '-----------------------------------------------------------------
        '获得记录
        FillOriginalTable(Me.BaseArcDS, Me.BaseArcDA, sqlStr, Me.BaseArcName)
        Me.BaseArcDT = Me.BaseArcDS.Tables(BaseArcName)

        '指定状态条显示记录总共的行数
        Me.StatusBar1.Panels(0).Text = "共有 " & CStr(Me.BaseArcDT.Rows.Count) & " 条记录"

    End Sub
    ''' <summary>
    ''' Runs on every cell entry, including ones raised while the grid is first bound, so each
    ''' change of category reloads the right grid.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Me.Cursor = Cursors.WaitCursor
        '---------------------------- 
        If Me.BaseArcDT Is Nothing = False Then Me.BaseArcDT.Clear()
        refCurBaseArcDt()

        '----------------------------        
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmBaseArcList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------
        '获得要显示的列的标题和顺序
        Me.ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & Me.BaseArcName & " ORDER BY FieldID")

        '----------------------------
        '确定显示在左端项目的内容
        Dim sqlStr As String = ""
        ' Each branch sets both the left-list query and the key column that identifies a record in
        ' the right-hand table.
        If Me.BaseArcName = "Arc_MachineTop" Then
            sqlStr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='设备类别' ORDER BY EnumId"
            Me.BaseArcKeyField = "MachineName"
        ElseIf Me.BaseArcName = "Arc_Employee_All" Then
            sqlStr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='部门大类' ORDER BY EnumId"
            Me.BaseArcKeyField = "EmployeName"
        ElseIf Me.BaseArcName = "Arc_CliChild" Then
            sqlStr = "SELECT ClientName FROM Arc_Client_Sale ORDER BY ClientName"
            Me.BaseArcKeyField = "ShopName"
        ElseIf Me.BaseArcName = "Arc_Machine" Then
            sqlStr = "SELECT MachineTopID,MachineName FROM Arc_MachineTop ORDER BY MachineTopID,MachineName"
            Me.BaseArcKeyField = "BaoyangItem"
        ElseIf Me.BaseArcName = "GoodsKind_Buy" Then
            sqlStr = "SELECT EnumItem FROM _EnumClass WHERE EnumName='材料大类' ORDER BY EnumId"
            Me.BaseArcKeyField = "GoodsSysID"
        End If

        '----------------------------        
        FillOriginalTable(Me.BaseArcDS, Me.BaseKindDA, sqlStr, "BaseKind")
        Me.BaseKindDT = BaseArcDS.Tables("BaseKind")

        '---------------------------- 
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.DataSource = BaseKindDT
        If Me.BaseArcName = "Arc_MachineTop" Then
            SetListGrdStyle1(Me.DataGridView2, "设备类别", "EnumItem")
        ElseIf Me.BaseArcName = "Arc_Employee_All" Then
            SetListGrdStyle1(Me.DataGridView2, "部门", "EnumItem")
        ElseIf Me.BaseArcName = "Arc_CliChild" Then
            SetListGrdStyle1(Me.DataGridView2, "客户名称", "ClientName")
        ElseIf Me.BaseArcName = "Arc_Machine" Then
            SetListGrdStyle1(Me.DataGridView2, "设备名称", "MachineName")
        ElseIf Me.BaseArcName = "GoodsKind_Buy" Then
            SetListGrdStyle1(Me.DataGridView2, "材料大类", "EnumItem")
        End If

        DataGridView2.Focus()

        '--------------------------------
        refCurBaseArcDt()
        ' Bound only after the first refCurBaseArcDt call, so BaseArcDT already refers to the
        ' filled table.
        Me.DataGridView1.DataSource = BaseArcDT
        SetAllGrdStyleB(0, 0, Me.DataGridView1, Me.ListStructDt)

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor

        ' The toolbar buttons are told apart by their Tag text, not by their position.
        Dim buttonKey As String = CStr(e.Button.Tag)
        Select Case buttonKey
            Case "Add"
                Dim FrmNewBaseArcList As New frmBaseArcSet
                FrmNewBaseArcList.Text = Me.Text
                '--------------------------------------------
                '指出增加的表的名称
                FrmNewBaseArcList.tableNameStr = Me.BaseArcName
                ' Hands the selected category row to the add dialog, so a category must be
                ' selected when Add is pressed.
                FrmNewBaseArcList.listRowKind = BaseKindDT.Rows(DataGridView2.CurrentRow.Index)
                FrmNewBaseArcList.isAdded = True
                ' The add dialog gets a query that selects only rows whose key equals the literal
                ' '------'.
                FrmNewBaseArcList.sqlAdd = "SELECT * FROM " & BaseArcName & " WHERE " & BaseArcKeyField & "='------'"
                FrmNewBaseArcList.ShowDialog()
                ' The records are reloaded whatever result the dialog returns.
                Me.BaseArcDT.Clear()
                refCurBaseArcDt()
            Case "Modify"
                modifyCurRow()
            Case "Del"
                If Me.DataGridView1.CurrentRow Is Nothing = False Then
                    Dim keyValue As String = CStr(DataGridView1.CurrentRow.Cells(Me.BaseArcKeyField).Value)
                    ' Table and column names are built into the text, while the key value travels
                    ' as the @KeyValue parameter, with Nothing sent as an empty string.
                    Dim deleteSqlStr As String = "DELETE FROM " & Me.BaseArcName & " WHERE " & Me.BaseArcKeyField & "=@KeyValue"
                    Dim myConnection As New SqlClient.SqlConnection(PubConnString)
                    myConnection.Open()
                    Dim curCom As New SqlClient.SqlCommand(deleteSqlStr, myConnection)
                    curCom.Parameters.AddWithValue("@KeyValue", If(keyValue, ""))
                    Dim i As Integer
                    Try
                        ' The connection is already open while the prompt shows. Keeping the
                        ' prompt inside Try means Finally closes the connection even when the user
                        ' cancels.
                        i = MessageBox.Show("确实删除吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        If (i = vbOK) Then
                            ' i is reused here to hold the affected-row count, which is not read
                            ' afterwards.
                            i = curCom.ExecuteNonQuery()
                            Me.BaseArcDT.Clear()
                            refCurBaseArcDt()
                        End If
                    Catch myExp As Exception
                        ' On an error the message is shown and the grid is left as it was.
                        MsgBox(myExp.Message, MsgBoxStyle.Exclamation, "提示")
                    Finally
                        myConnection.Close()
                    End Try

                End If
            Case "Caption"
                Dim myFrm As New frmStyle
                ' frmStyle edits the layout table for this archive. Captions are reloaded and
                ' reapplied only when it returns OK.
                myFrm.struTableName = "Stru_" & BaseArcName
                Dim myResult As System.Windows.Forms.DialogResult = myFrm.ShowDialog
                If myResult = Windows.Forms.DialogResult.OK Then
                    ListStructDt.Clear()
                    '获得要显示的列的标题和顺序
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & Me.BaseArcName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, Me.DataGridView1, Me.ListStructDt)
                End If
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        modifyCurRow()
    End Sub
    ''' <summary>
    ''' Shared by the Modify button and a double-click on the right grid. It does nothing when no
    ''' record row is current.
    ''' </summary>
    Private Sub modifyCurRow()
        Me.Cursor = Cursors.WaitCursor
        If DataGridView1.CurrentRow Is Nothing = False Then
            Dim FrmNewBaseArcList As New frmBaseArcSet
            FrmNewBaseArcList.Text = Me.Text
            '--------------------------------------------
            '指出修改的表的名称
            FrmNewBaseArcList.tableNameStr = Me.BaseArcName
            ' The continue option is unchecked and disabled because editing works on a single
            ' existing record.
            FrmNewBaseArcList.chkContinue.Checked = False
            FrmNewBaseArcList.chkContinue.Enabled = False
            FrmNewBaseArcList.isAdded = False
            ' Selects the edited record by its key. For example, a key of A'1 gives WHERE
            ' <key>='A''1'.
            FrmNewBaseArcList.sqlModify = "SELECT * FROM " & BaseArcName & " WHERE " & BaseArcKeyField & "=" & SqlLiteral(CStr(DataGridView1.CurrentRow.Cells(BaseArcKeyField).Value))
            FrmNewBaseArcList.ShowDialog()
            Me.BaseArcDT.Clear()
            refCurBaseArcDt()
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' The header array has five slots, 0 through 4. Slot 4 is never set, and slot 2 stays
        ' Nothing when no category is selected.
        Dim pTopSring(4) As String
        '第一行 
        pTopSring(0) = Module1.pDanweiName
        '第二行函数名称 
        pTopSring(1) = Me.Text
        '第三行小标题
        If Me.DataGridView2.CurrentRow Is Nothing = False Then
            ' Cells(0) is the single category column shown in the left grid.
            pTopSring(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        pTopSring(3) = "打印日期：" & Now()
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = pTopSring
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResult()
    End Sub

    ''' <summary>
    ''' Builds the same header lines as printing but calls the preview routine.
    ''' </summary>
    Private Sub mnuPrintView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim pTopSring(4) As String
        '第一行 
        pTopSring(0) = Module1.pDanweiName
        '第二行函数名称 
        pTopSring(1) = Me.Text
        '第三行小标题
        If Me.DataGridView2.CurrentRow Is Nothing = False Then
            pTopSring(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        pTopSring(3) = "打印日期：" & Now()
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = pTopSring
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResultView()
    End Sub

    ''' <summary>
    ''' Page setup runs on the same rptPrnClass instance that the print and preview handlers use.
    ''' </summary>
    Private Sub mnuPrintSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub


End Class
