Option Explicit On

''' <summary>
''' Lists the rows of the table named in tableArcOrIniName in a grid, ordered by ClientName, with
''' column titles and order taken from the matching Stru_ layout table. The toolbar adds or modifies
''' a row through frmArcClientSet, deletes a row by its ClientName, edits the layout, exports to
''' Excel or closes the form. After every add, modify or delete, ClientDT is cleared and read again,
''' so the grid and the record count in the status bar follow the database. Printing and page setup
''' go through one PrnArcClassB kept for the life of the form.
''' </summary>
Public Class frmClientManage
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be set before the form loads, because it names the data table and, with the Stru_
    ''' prefix, its layout table, and both go straight into the SQL.
    ''' </summary>
    Public tableArcOrIniName As String
    Private rptPrnClass As New PrnArcClassB
    Private ClientDS As New DataSet
    Private ClientDT As DataTable
    Private ClientDA As New SqlClient.SqlDataAdapter
    Private ListStructDt As DataTable

    '-----------------------------------------------------------------
    '获得全部记录
    Private Sub refCurClientDt()
        ' Every caller except Load clears ClientDT first, then the table is refilled in ClientDS
        ' under its own name and ClientDT is pointed at it again.
        FillOriginalTable(Me.ClientDS, Me.ClientDA, "SELECT * FROM " & tableArcOrIniName & " ORDER BY ClientName", tableArcOrIniName)
        Me.ClientDT = Me.ClientDS.Tables(tableArcOrIniName)
        '指定状态条显示记录总共的行数
        Me.StatusBar1.Panels(0).Text = "共有 " & CStr(Me.ClientDT.Rows.Count) & " 条记录"
    End Sub

    Private Sub frmClientManage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '获得要显示的列的标题和顺序
        Me.ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableArcOrIniName & " ORDER BY FieldID")
        ' The layout is read and the data bound before the style is applied, so the styling sees
        ' both the layout rows and the grid's columns.
        refCurClientDt()
        Me.DataGridView1.DataSource = ClientDT
        SetAllGrdStyleB(0, 0, Me.DataGridView1, Me.ListStructDt)
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Select Case CStr(e.Button.Tag)
            Case "Add"
                Dim fcu As New frmArcClientSet
                fcu.Text = Me.Text
                '指出所依赖的数据表
                fcu.tableNameStr = tableArcOrIniName
                fcu.isAdded = True
                fcu.sqlAdd = "SELECT * FROM " & tableArcOrIniName & " WHERE ClientName='------'"
                fcu.ShowDialog()
                ' The list is read again however the dialog was closed, since it may have saved
                ' rows before closing.
                Me.ClientDT.Clear()
                refCurClientDt()
            Case "Modify"
                modifyCurRow()
            Case "Del"
                If Me.DataGridView1.CurrentRow Is Nothing = False Then
                    Dim myConnection As New SqlClient.SqlConnection(PubConnString)
                    ' Removes every row with the current line's ClientName, and only after the
                    ' user answers OK; the Finally block closes the connection even on Cancel or
                    ' error.
                    Dim curCom As New SqlClient.SqlCommand("DELETE FROM " & tableArcOrIniName & " WHERE ClientName=@KeyValue", myConnection)
                    curCom.Parameters.AddWithValue("@KeyValue", CStr(DataGridView1.CurrentRow.Cells("ClientName").Value))
                    Try
                        If MessageBox.Show("确实删除吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                            myConnection.Open()
                            curCom.ExecuteNonQuery()
                            Me.ClientDT.Clear()
                            refCurClientDt()
                        End If
                    Catch myExp As Exception
                        MsgBox(myExp.Message, MsgBoxStyle.Exclamation, "提示")
                    Finally
                        myConnection.Close()
                    End Try
                End If
            Case "Caption"
                Dim myFrm As New frmStyle
                myFrm.struTableName = "Stru_" & tableArcOrIniName
                If myFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ListStructDt = InstanceReadOnlyDt("SELECT * FROM Stru_" & tableArcOrIniName & " ORDER BY FieldID")
                    SetAllGrdStyleB(0, 0, Me.DataGridView1, Me.ListStructDt)
                End If
            Case "Excel"
                ExportToExcelByDgd2B(DataGridView1)
            Case "Exit"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        modifyCurRow()
    End Sub
    ''' <summary>
    ''' Shared by the Modify button and a double-click on a cell, and does nothing when the grid has
    ''' no current row.
    ''' </summary>
    Private Sub modifyCurRow()
        If DataGridView1.CurrentRow Is Nothing = False Then
            Dim fcu As New frmArcClientSet
            fcu.Text = Me.Text
            fcu.tableNameStr = tableArcOrIniName
            fcu.chkContinue.Checked = False
            fcu.chkContinue.Enabled = False
            fcu.isAdded = False
            ' Single quotes in the name are doubled inside the literal, so a name like A'B is sent
            ' as 'A''B'.
            fcu.sqlModify = "SELECT * FROM " & tableArcOrIniName & " WHERE ClientName='" & CStr(DataGridView1.CurrentRow.Cells("ClientName").Value).Replace("'", "''") & "'"
            fcu.ShowDialog()
            Me.ClientDT.Clear()
            refCurClientDt()
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, mnuPrintView.Click
        ' Five header slots are made, and only slots 0, 1 and 3 are filled: the unit name, the
        ' form title and the print date.
        Dim pTopSring(4) As String
        pTopSring(0) = Module1.pDanweiName
        pTopSring(1) = Me.Text
        pTopSring(3) = "打印日期：" & Now()
        rptPrnClass.prnGrd = Me.DataGridView1
        rptPrnClass.txtPrintStr = pTopSring
        rptPrnClass.initPaperHeng = False
        ' One handler serves both menu items, and the sender decides whether the grid is printed
        ' or previewed.
        If sender Is mnuPrint Then
            rptPrnClass.PrnGrdResult()
        Else
            rptPrnClass.PrnGrdResultView()
        End If
    End Sub

    Private Sub mnuPrintSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSet.Click
        rptPrnClass.ResultPageSet()
    End Sub
End Class
