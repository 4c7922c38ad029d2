' Shows goods records grouped by category: the left grid lists categories from GoodsKind_Buy, and
' the right grid lists the GoodsArc_Buy rows whose GoodsSysID matches the selected category. Both
' tables live in one DataSet, each filled by its own adapter, and every add, edit, delete or
' category change ends by clearing the goods table and calling refCurBaseArcDt. Editing goes
' through the frmGoodsArcSet1 dialog, the right grid's columns come from the Stru_ structure
' table, and printing is delegated to a single PrnArcClassB instance.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class frmGoodsArcList
    Inherits System.Windows.Forms.Form

    Public allowEditAll As Boolean = True
    Private BaseArcName As String = "GoodsArc_Buy"
    Private BaseArcKeyField As String
    ''' <summary>
    ''' One instance serves print, preview and page setup, so all three menu handlers work on the
    ''' same object.
    ''' </summary>
    Private rptPrnClass As PrnArcClassB = New PrnArcClassB
    ''' <summary>
    ''' Holds both the "BaseKind" category table and the goods table named by BaseArcName.
    ''' </summary>
    Private BaseArcDS As New DataSet
    Private BaseArcDT As DataTable
    Private BaseArcDA As New SqlDataAdapter
    Private BaseKindDA As New SqlDataAdapter
    Private BaseKindDT As DataTable
    Private ListStructDt As DataTable
#Region "刷新当前记录集"
    Private Sub refCurBaseArcDt()
        Dim cmdText As String
        If DataGridView2.CurrentRow IsNot Nothing Then
            ' Quotes in the category are doubled, so a GoodsSysID of A'B becomes 'A''B' inside the
            ' literal.
            cmdText = "SELECT * FROM " + BaseArcName + " WHERE GoodsSysID='" + CStr(DataGridView2.CurrentRow.Cells("GoodsSysID").Value).Replace("'", "''") + "' ORDER BY GoodsSysID,GoodsName"
        Else
            ' With no category row selected there is nothing to filter by, so the form closes; on
            ' load this happens when GoodsKind_Buy returns no rows.
            MsgBox("需要先期设置的项目没有设置！", MsgBoxStyle.Exclamation, "提示")
            Me.Close()
            Exit Sub
        End If

        ' Every caller after load clears BaseArcDT first, so the refill starts from an empty table
        ' under the same name.
        FillOriginalTable(BaseArcDS, BaseArcDA, cmdText, BaseArcName)
        BaseArcDT = BaseArcDS.Tables(BaseArcName)
        StatusBar1.Panels(0).Text = "共有 " + CStr(BaseArcDT.Rows.Count) + " 条记录"
    End Sub
#End Region
    Private Sub frmGoodsArcList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Field structure rows ordered by FieldID; SetAllGrdStyleB uses them to lay out the goods
        ' grid.
        ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" + BaseArcName + " ORDER BY FieldID")
        Dim cmdText As String
        cmdText = "SELECT GoodsTopID,GoodsSysID FROM GoodsKind_Buy " + _
                  "ORDER BY GoodsTopID,GoodsSysID"
        ' GoodsName is the key that edit and delete use to find a goods record.
        BaseArcKeyField = "GoodsName"

        FillOriginalTable(BaseArcDS, BaseKindDA, cmdText, "BaseKind")
        BaseKindDT = BaseArcDS.Tables("BaseKind")

        DataGridView2.AutoGenerateColumns = False
        ' The category grid is bound before refCurBaseArcDt runs because that method reads
        ' DataGridView2.CurrentRow.
        DataGridView2.DataSource = BaseKindDT
        SetListGrdStyle1(DataGridView2, "材料类别", "GoodsSysID")
        DataGridView2.Focus()
        refCurBaseArcDt()
        ' BaseArcDT exists only after refCurBaseArcDt has filled it, so the goods grid is bound
        ' here and not earlier.
        DataGridView1.DataSource = BaseArcDT
        SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
    End Sub

    Private Sub modifyPro()
        Dim frmArcEditObj As frmGoodsArcSet1
        Me.Cursor = Cursors.WaitCursor
        If DataGridView1.CurrentRow IsNot Nothing Then
            frmArcEditObj = New frmGoodsArcSet1
            frmArcEditObj.Text = Me.Text
            frmArcEditObj.tableNameStr = BaseArcName
            ' Takes the category row by grid index, which relies on the grid's row order matching
            ' BaseKindDT's row order.
            frmArcEditObj.listRowKind = BaseKindDT.Rows(DataGridView2.CurrentRow.Index)
            frmArcEditObj.chkContinue.Checked = False
            frmArcEditObj.chkContinue.Enabled = False
            frmArcEditObj.isAdded = False
            ' For a goods name O'Neil the query ends with GoodsName='O''Neil'.
            frmArcEditObj.sqlModify = "SELECT * FROM " + BaseArcName + " WHERE " + BaseArcKeyField + "='" + CStr(DataGridView1.CurrentRow.Cells(BaseArcKeyField).Value).Replace("'", "''") + "'"
            frmArcEditObj.ShowDialog()
            ' The dialog's result is not checked, so the list is reloaded whether the user saved
            ' or cancelled.
            BaseArcDT.Clear()
            refCurBaseArcDt()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        modifyPro()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim btnStr As String
        Me.Cursor = Cursors.WaitCursor
        Dim frmArcEditObj As frmGoodsArcSet1
        btnStr = CStr(e.Button.Tag)
        Select Case btnStr
            Case "Add"
                frmArcEditObj = New frmGoodsArcSet1
                frmArcEditObj.Text = Me.Text
                frmArcEditObj.tableNameStr = BaseArcName
                frmArcEditObj.listRowKind = BaseKindDT.Rows(DataGridView2.CurrentRow.Index)
                frmArcEditObj.isAdded = True
                frmArcEditObj.sqlAdd = "SELECT * FROM " + BaseArcName + " WHERE " + BaseArcKeyField + "='------'"
                frmArcEditObj.ShowDialog()
                BaseArcDT.Clear()
                refCurBaseArcDt()
            Case "Modify"
                modifyPro()
            Case "Del"
                ' Delete does nothing when no goods row is selected.
                If DataGridView1.CurrentRow Is Nothing Then Exit Select

                Dim cmdText As String
                ' The WHERE has no GoodsSysID term, so every row with this GoodsName is deleted,
                ' in any category.
                cmdText = "DELETE FROM " + BaseArcName + " WHERE " + BaseArcKeyField + "=@KeyValue"
                Dim keyValue As String = CStr(DataGridView1.CurrentRow.Cells(BaseArcKeyField).Value)
                ' The connection opens before the confirmation prompt; the Finally block closes it
                ' whether the user confirms, cancels or the delete throws.
                Dim cn_X As New SqlConnection(PubConnString)
                cn_X.Open()
                Dim cmd_X As SqlCommand
                cmd_X = New SqlCommand(cmdText, cn_X)
                cmd_X.Parameters.AddWithValue("@KeyValue", keyValue)
                Dim myNum As Integer
                Dim e_X As Exception
                Try
                    myNum = MessageBox.Show("确实删除吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    ' DialogResult.OK has the value 1, so only OK runs the delete; myNum is then
                    ' reused for the affected-row count.
                    If myNum = 1 Then
                        myNum = cmd_X.ExecuteNonQuery()
                        BaseArcDT.Clear()
                        refCurBaseArcDt()
                    End If
                Catch e_X
                    ' On failure only the message is shown and the grid keeps its current rows.
                    MsgBox(e_X.Message, MsgBoxStyle.Exclamation, "提示")
                Finally
                    cn_X.Close()
                End Try
            Case "Caption"
                Dim frmAFS As New frmStyle
                frmAFS.struTableName = "Stru_" + BaseArcName
                Dim fd As DialogResult = frmAFS.ShowDialog()
                ' The structure table is reread and the grid restyled only when the style dialog
                ' returns OK.
                If fd = DialogResult.OK Then
                    ListStructDt.Clear()
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" + BaseArcName + " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, DataGridView1, ListStructDt)
                End If
            Case "Excel"
                Me.Cursor = Cursors.WaitCursor
                ExportToExcelByDgd2B(DataGridView1)
                Me.Cursor = Cursors.Default
            Case "Ref"
                ' Passes the loaded goods table and kchxFangshi to refNewCurGoodsStoreB, then
                ' calls UpdOriginalTable with the same adapter and table name that filled it.
                refNewCurGoodsStoreB(BaseArcDT, "", False, kchxFangshi)
                UpdOriginalTable(BaseArcDS, BaseArcDA, BaseArcName)
            Case "Tiao"
                Dim tBase As frmTiaoPaper = New frmTiaoPaper
                ' The dialog receives BaseArcDT itself, and UpdOriginalTable runs after it closes
                ' regardless of the returned result.
                tBase.gdsArcDt = BaseArcDT
                Dim fd As DialogResult = tBase.ShowDialog()
                UpdOriginalTable(BaseArcDS, BaseArcDA, BaseArcName)
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Me.Cursor = Cursors.WaitCursor
        ' An empty branch; the goods list reloads only when a category row is current.
        If Me.DataGridView2.CurrentRow Is Nothing Then
        Else
            BaseArcDT.Clear()
            refCurBaseArcDt()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim BaseKindObj As frmBaseArcList = New frmBaseArcList
        BaseKindObj.Text = "材料类别设置"
        BaseKindObj.BaseArcName = "GoodsKind_Buy"
        BaseKindObj.ShowDialog()
        ' After the category dialog closes, the category table is cleared and refilled, then the
        ' goods list is reloaded for whichever category row is current.
        BaseKindDT.Clear()
        Dim cmdText As String
        cmdText = "SELECT GoodsTopID,GoodsSysID FROM GoodsKind_Buy " + _
                  "ORDER BY GoodsTopID,GoodsSysID"
        FillOriginalTable(BaseArcDS, BaseKindDA, cmdText, "BaseKind")
        DataGridView2.Focus()
        BaseArcDT.Clear()
        refCurBaseArcDt()
    End Sub
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Five header strings (indexes 0 to 4): unit name, form title, the selected category's
        ' first cell, and two blanks.
        Dim prnStr(4) As String
        prnStr(0) = pDanweiName
        prnStr(1) = Me.Text
        If Me.DataGridView2.CurrentRow IsNot Nothing Then
            prnStr(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        prnStr(3) = ""
        prnStr(4) = ""
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = prnStr
        ' The print and preview handlers both set initPaperHeng to False before each call.
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResult()
    End Sub
    Private Sub mnuPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintView.Click
        Dim prnStr(4) As String
        prnStr(0) = pDanweiName
        prnStr(1) = Me.Text
        If Me.DataGridView2.CurrentRow IsNot Nothing Then
            prnStr(2) = "查询范围：" & Me.DataGridView2.CurrentRow.Cells(0).Value
        End If
        prnStr(3) = ""
        prnStr(4) = ""
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = prnStr
        rptPrnClass.initPaperHeng = False
        rptPrnClass.PrnGrdResultView()
    End Sub
    Private Sub mnuPrintSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        ' Runs page setup on the same rptPrnClass instance that the print and preview handlers
        ' use.
        rptPrnClass.ResultPageSet()
    End Sub

End Class
