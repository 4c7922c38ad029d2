' Adds or edits one goods-archive record, mostly paper, in a form whose input controls are
' generated from the Stru_ table for tableNameStr. The caller sets isAdded, sqlAdd or sqlModify
' and listRowKind before showing the form. Load fills the DataSet with the matching query, builds
' and binds the controls, keeps references to the fields used in calculations, and in add mode
' starts a blank row. Focus and selection handlers derive sheet size, sheet price, last price and
' name from weight, size choice, ton price and unit. Save validates the bound row and writes it
' back through the same adapter that loaded it.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class frmGoodsArcSet1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names both the table loaded into the DataSet and the Stru_ table that describes which
    ''' controls to create.
    ''' </summary>
    Public tableNameStr As String = "GoodsArc_Buy"
    ''' <summary>
    ''' Chooses add mode (sqlAdd, fresh row, unit confirmation) or edit mode (sqlModify, unit
    ''' locked); it must be set before Load runs.
    ''' </summary>
    Public isAdded As Boolean = True
    Public sqlModify As String = ""
    Public sqlAdd As String = ""
    ''' <summary>
    ''' Must hold GoodsTopID and GoodsSysID: Load reads GoodsTopID to decide which paper fields stay
    ''' enabled, and AddRow copies both into every new row.
    ''' </summary>
    Public listRowKind As DataRow '由上一界面传递材料分类参数，包括分类代码、材料最上层分类
    Private ArcOrIniDS As New DataSet '记录原始表的DataSet
    Private ArcOrIniDT As DataTable '记录原始表的DataTable
    Private ArcOrIniDA As New SqlDataAdapter '记录原始表的DataAdapter
    Private ArcOrIniBmb As BindingManagerBase '管理数据源的指针
    ''' <summary>
    ''' Set only by key presses in the generated controls, so changes made with the mouse alone do
    ''' not trigger the exit prompt.
    ''' </summary>
    Private isModified As Boolean = False

    Private WithEvents ctlVersion As System.Windows.Forms.ComboBox
    Private WithEvents ctlPaperName As System.Windows.Forms.TextBox
    Private ctlPaperKind As TextBox
    Private ctlPaperTopKind As TextBox
    Private ctlPaperPz As ComboBox
    Private ctlSizeX As TextBox
    Private ctlSizeY As TextBox
    Private ctlWeight As TextBox
    Private WithEvents ctlPriceD As System.Windows.Forms.TextBox
    Private WithEvents ctlPriceZ As System.Windows.Forms.TextBox
    Private WithEvents ctlPriceJ As System.Windows.Forms.TextBox
    Private WithEvents ctlPriDw As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Indexed by ctlVersion.SelectedIndex, so the order of this array must match the order of the
    ''' version combo's items.
    ''' </summary>
    Private papersizeData() As LstProZhiDuData

    ''' <summary>
    ''' Also called after the other-settings dialog closes, so edits made there reach the brand and
    ''' unit lists.
    ''' </summary>
    Private Sub FillComboxPro()
        ' 填充下拉框控件
        Dim strSql As String = ""
        '材料品牌产地 
        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='材料品牌' ORDER BY EnumId"
        FillCombox(False, Me.ctlPaperPz, strSql)
        '材料单位
        strSql = "SELECT EnumItem FROM _EnumClass WHERE EnumName='材料单位' ORDER BY EnumId"
        FillCombox(False, Me.ctlPriDw, strSql)
    End Sub

    ''' <summary>
    ''' Runs after the DataSet is filled, because the generated controls bind to ArcOrIniDT. It also
    ''' fills ComColKind and ComDefault, which AddRow reads by column index.
    ''' </summary>
    Private Sub MakeFormRelationControls()
        Dim curControl As Control
        '设置定单表头界面布局
        Dim sortStr As String = "SELECT * FROM Stru_" & tableNameStr & " WHERE FieldEnable=1 ORDER BY FieldID"
        CreateControlsFromStru(sortStr, ComDefault, ComColKind, ArcOrIniDT, tableNameStr, New DataGrid, PalBox, _
        New Panel, New TabControl, "材料档案", 120)
        ' Each generated control marks the form as modified on a key press. System-managed and
        ' stock fields are disabled, and the fields used by the calculations are kept in typed
        ' references.
        For Each curControl In PalBox.Controls
            AddHandler curControl.KeyPress, AddressOf EditCtl_KeyPress
            '设置定单表头界面特殊控件
            If curControl.Name = "GoodsSysID" Or curControl.Name = "GoodsTopID" Or curControl.Name = "GoodsInAmount" _
                Or curControl.Name = "GoodsOutAmount" Or curControl.Name = "GoodsCurAmount" _
                Or curControl.Name = "GoodsCurSum" Or curControl.Name = "GoodsRefTime" Then
                '关键性代码要设为灰色
                curControl.Enabled = False
            End If
            If curControl.Name = "GoodsVersion" Then
                ctlVersion = curControl
            ElseIf curControl.Name = "GoodsSizeX" Then
                ctlSizeX = curControl
            ElseIf curControl.Name = "GoodsSizeY" Then
                ctlSizeY = curControl
            ElseIf curControl.Name = "GoodsWeight" Then
                ctlWeight = curControl
            ElseIf curControl.Name = "GoodsPriceD" Then
                ctlPriceD = curControl
            ElseIf curControl.Name = "GoodsPriceZ" Then
                ctlPriceZ = curControl
            ElseIf curControl.Name = "GoodsPrice" Then
                ctlPriceJ = curControl
            ElseIf curControl.Name = "GoodsMetering" Then
                ctlPriDw = curControl
            ElseIf curControl.Name = "GoodsName" Then
                ctlPaperName = curControl
            ElseIf curControl.Name = "GoodsSysID" Then
                ctlPaperKind = curControl
            ElseIf curControl.Name = "GoodsTopID" Then
                ctlPaperTopKind = curControl
            ElseIf curControl.Name = "GoodsCountry" Then
                ctlPaperPz = curControl
            End If
        Next
    End Sub

    Private Sub frmGoodsArcSet1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '生成关联界面
        GetProZhiDuData(papersizeData)
        ' Both branches fill the same DataSet under tableNameStr, so all later code works the same
        ' way in either mode.
        If isAdded Then
            '通过选择定单话单类型生成定单话单数据表
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlAdd, tableNameStr)
        ElseIf Not isAdded Then
            FillOriginalTable(ArcOrIniDS, ArcOrIniDA, sqlModify, tableNameStr)
        End If
        ArcOrIniDT = ArcOrIniDS.Tables(tableNameStr)
        ArcOrIniBmb = Me.BindingContext(ArcOrIniDS, tableNameStr)
        MakeFormRelationControls()
        '填充数据
        If isAdded Then
            ' Must come after MakeFormRelationControls, which sets up ComColKind, ComDefault and
            ' the Tag=1 controls that AddRow uses.
            AddRow()
        End If
        If Not isAdded Then
            ' Save warns that the unit cannot be changed once stored, so it is locked when
            ' editing.
            ctlPriDw.Enabled = False
        End If
        ' For any top kind other than the four paper kinds, brand, version, sizes, weight, ton
        ' price and sheet price are disabled, which leaves only the last price for entry.
        If Not (CStr(listRowKind("GoodsTopID")) = "普通单张纸") And Not (CStr(listRowKind("GoodsTopID")) = "普通卷筒纸") _
        And Not (CStr(listRowKind("GoodsTopID")) = "特种单张纸") And Not (CStr(listRowKind("GoodsTopID")) = "特种卷筒纸") Then
            For Each ctl As Control In PalBox.Controls
                If ctl.Name = "GoodsCountry" Or ctl.Name = "GoodsVersion" Or ctl.Name = "GoodsSizeX" Or ctl.Name = "GoodsSizeY" Or _
                    ctl.Name = "GoodsSize" Or ctl.Name = "GoodsWeight" Or ctl.Name = "GoodsPriceD" Or ctl.Name = "GoodsPriceZ" Then '共8个全设为灰色
                    ctl.Enabled = False
                End If
            Next
        End If
    End Sub

    Private Sub AddRow() '添加一行数据
        Dim cell As Integer
        Dim ctl As Control
        Me.Cursor = Cursors.WaitCursor
        ' Clearing keeps the table to one row, which lets btnSave_Click address it as Rows.Item(0)
        ' and lets the adapter insert just the new record.
        ArcOrIniDT.Clear() '添加行以前，清空数据表
        Dim newRow As DataRow = ArcOrIniDT.NewRow()
        '给新行的各个单元格设置值，默认值是数据列第一行的值
        For cell = 0 To ArcOrIniDT.Columns.Count - 2
            ' The column kinds and defaults are read by index, so ComColKind and ComDefault must
            ' line up with the table's column order. Kinds that match no branch, and null defaults
            ' for general columns, leave the cell unset.
            If CStr(Me.ComColKind.Items.Item(cell)) = "数据列" Then
                newRow(cell) = Me.ComDefault.Items.Item(cell)
            ElseIf CStr(Me.ComColKind.Items.Item(cell)) = "日期列" Then
                newRow(cell) = Today.Date
            ElseIf CStr(Me.ComColKind.Items.Item(cell)) = "一般列" Then
                If Not IsDBNull(Me.ComDefault.Items.Item(cell)) Then
                    newRow(cell) = CStr(Me.ComDefault.Items.Item(cell))
                End If
            ElseIf CStr(Me.ComColKind.Items.Item(cell)) = "是否列" Then
                newRow(cell) = True
            End If
        Next cell
        ' 新行的关联项在连接控件中也要置初值
        For Each ctl In PalBox.Controls
            ' Linked combo controls (Tag 1) get their first choice. A combo bound through
            ' SelectedIndex stores an index, so the row gets 0 rather than the item text.
            If CType(ctl.Tag, Integer) = 1 Then
                '针对AutoComboBox的情况，在绑定顺序数据库时绑定的是键，会在这里干扰（报错），因此加以区分
                If CType(ctl.DataBindings.Item(0), Binding).PropertyName = "SelectedIndex" Then
                    newRow(ctl.Name) = 0
                Else
                    newRow(ctl.Name) = CType(ctl, ComboBox).Items(0)
                End If
            End If
        Next ctl
        ' The classification always comes from listRowKind, whatever the defaults set above.
        newRow("GoodsTopID") = listRowKind("GoodsTopID")
        newRow("GoodsSysID") = listRowKind("GoodsSysID")
        ArcOrIniDT.Rows.Add(newRow)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim r As Integer
        Dim ctl As Control
        Try
            ' Pushes the control values into the row before checking them. A failure is
            ' reported and the save stops.
            ArcOrIniBmb.EndCurrentEdit() '保证数据的规整性
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
            Exit Sub
        End Try
        For Each ctl In PalBox.Controls
            If CType(ctl.Tag, Integer) = 1 Then '是关联项
                If Trim(ctl.Text) = "" Then
                    MsgBox("此项不能为空，请重新填写！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
                    ctl.Focus()
                    Exit Sub
                End If
            End If
        Next
        '作些判断
        If ctlPaperName.Text.IndexOf("材料") <> -1 Then
            MsgBox("请重新填写材料名称！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
            Exit Sub
        End If
        ' Zero checks depend on the kind. Ordinary sheet and both roll kinds need weight, ton
        ' price and last price; special sheet needs sheet price and last price; every other kind
        ' needs only the last price.
        If ctlPaperTopKind.Text = "普通单张纸" Or ctlPaperTopKind.Text = "普通卷筒纸" Or ctlPaperTopKind.Text = "特种卷筒纸" Then
            If ctlWeight.Text = "0" Or ctlPriceD.Text = "0" Or ctlPriceJ.Text = "0" Then
                MsgBox("‘克重’、‘吨价’、‘最近价’不能为零，请重新填写！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
                Exit Sub
            End If
        ElseIf ctlPaperTopKind.Text = "特种单张纸" Then
            If ctlPriceZ.Text = "0" Or ctlPriceJ.Text = "0" Then
                MsgBox("‘张价’、‘最近价’不能为零，请重新填写！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
                Exit Sub
            End If
        Else
            If ctlPriceJ.Text = "0" Then
                MsgBox("‘最近价’不能为零，请重新填写！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
                Exit Sub
            End If
        End If
        If isAdded Then
            ' On insert, the price is copied into GoodsPriceEx so that both columns start with the
            ' same value.
            ArcOrIniDT.Rows.Item(0).Item("GoodsPriceEx") = ArcOrIniDT.Rows.Item(0).Item("GoodsPrice")
            r = MessageBox.Show("确定以 ‘" + ctlPriDw.Text + "’" + " 为材料单位吗？一经保存，不能修改！", _
                "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If r = DialogResult.OK Then
                UpdOriginalTable(ArcOrIniDS, ArcOrIniDA, tableNameStr) '保存对原始表的更改
                If chkContinue.Checked Then
                    ' With continue checked, the form stays open and AddRow clears the saved row
                    ' and starts a fresh one in its place.
                    AddRow() '添加一行数据
                Else
                    Me.Close() '退出定单话单添加编辑窗口
                End If
                isModified = False
            End If
        Else
            UpdOriginalTable(ArcOrIniDS, ArcOrIniDA, tableNameStr) '保存修改
            Me.Close() '退出定单话单添加编辑窗口
        End If
    End Sub

    Private Sub EditCtl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        isModified = True '表明已经有数据更改
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If isModified Then
            Dim result As Integer
            result = MessageBox.Show("不存盘退出吗？", "询问", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = DialogResult.OK Then
                Me.Close() '退出编辑窗口
            End If
        Else
            Me.Close() '退出编辑窗口
        End If
    End Sub

    Private Sub ctlVersion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlVersion.SelectedIndexChanged
        ' Copies the chosen size's two dimensions from papersizeData into the size boxes.
        ctlSizeX.Text = papersizeData(ctlVersion.SelectedIndex).ZhiDuX
        ctlSizeY.Text = papersizeData(ctlVersion.SelectedIndex).ZhiDuY
    End Sub

    '根据材料品名和设定的参数自动生成材料名称
    Private Sub ctlPaperName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlPaperName.GotFocus
        ' A name is generated only while the current text still contains the placeholder word.
        ' Ordinary sheet uses weight, brand (only when managerPaperPP is true), version and kind;
        ' ordinary roll starts with the width.
        If ctlPaperTopKind.Text = "普通单张纸" Then
            If ctlPaperName.Text.IndexOf("材料") <> -1 Then
                If managerPaperPP Then
                    ctlPaperName.Text = ctlWeight.Text + "克" + ctlPaperPz.Text + ctlVersion.Text + ctlPaperKind.Text
                Else
                    ctlPaperName.Text = ctlWeight.Text + "克" + ctlVersion.Text + ctlPaperKind.Text
                End If
            End If
        ElseIf ctlPaperTopKind.Text = "普通卷筒纸" Then
            If ctlPaperName.Text.IndexOf("材料") <> -1 Then
                If managerPaperPP Then
                    ctlPaperName.Text = ctlSizeX.Text + "宽" + ctlWeight.Text + "克" + ctlPaperPz.Text + ctlPaperKind.Text
                Else
                    ctlPaperName.Text = ctlSizeX.Text + "宽" + ctlWeight.Text + "克" + ctlPaperKind.Text
                End If
            End If
        End If
    End Sub

    Private Sub ctlPriceZ_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlPriceZ.GotFocus
        If ctlPaperTopKind.Text = "普通单张纸" Then
            If ctlPriceD.Text <> "0" AndAlso Trim(ctlWeight.Text) <> "" AndAlso ctlVersion.SelectedIndex <> -1 Then
                ' Sheet price is weight times both dimensions times ton price divided by 1e12,
                ' rounded to three decimals. For example, 80, 787, 1092 and 6000 give 0.41251392,
                ' then CInt(412.51392)=413, and 413/1000=0.413.
                ctlPriceZ.Text = CInt(1000 * (CDbl(ctlWeight.Text) * papersizeData(ctlVersion.SelectedIndex).ZhiDuX * papersizeData(ctlVersion.SelectedIndex).ZhiDuY * CDbl(ctlPriceD.Text) / 1000000000000)) / 1000
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the sheet price when leaving the ton price, then sets the last price from the
    ''' unit. The sheet unit takes the sheet price and the ream unit takes 500 sheets, so 0.413
    ''' becomes 206.5. Ordinary roll takes the ton price divided by 1000.
    ''' </summary>
    Private Sub ctlPriceD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlPriceD.LostFocus
        If ctlPaperTopKind.Text = "普通单张纸" Then
            If Trim(ctlWeight.Text) <> "" AndAlso ctlVersion.SelectedIndex <> -1 Then
                ctlPriceZ.Text = CInt(1000 * (CDbl(ctlWeight.Text) * papersizeData(ctlVersion.SelectedIndex).ZhiDuX * papersizeData(ctlVersion.SelectedIndex).ZhiDuY * CDbl(ctlPriceD.Text) / 1000000000000)) / 1000
            End If
            If ctlPriDw.Text = "张" Then
                ctlPriceJ.Text = ctlPriceZ.Text
            ElseIf ctlPriDw.Text = "令" Then
                ctlPriceJ.Text = CDbl(ctlPriceZ.Text) * 500
            End If
        ElseIf ctlPaperTopKind.Text = "普通卷筒纸" Then
            ctlPriceJ.Text = CDbl(ctlPriceD.Text) / 1000
        End If
    End Sub

    ''' <summary>
    ''' Applies the same unit rules when the unit changes. Special sheet copies the sheet price
    ''' whatever the unit is.
    ''' </summary>
    Private Sub ctlPriDw_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlPriDw.SelectedIndexChanged
        If ctlPaperTopKind.Text = "普通单张纸" Then
            If ctlPriDw.Text = "张" Then
                ctlPriceJ.Text = ctlPriceZ.Text
            ElseIf ctlPriDw.Text = "令" Then
                ctlPriceJ.Text = CDbl(ctlPriceZ.Text) * 500
            End If
        ElseIf ctlPaperTopKind.Text = "普通卷筒纸" Then
            ctlPriceJ.Text = CDbl(ctlPriceD.Text) / 1000
        ElseIf ctlPaperTopKind.Text = "特种单张纸" Then
            ctlPriceJ.Text = ctlPriceZ.Text
        End If
    End Sub

    ''' <summary>
    ''' The settings dialog is modal, so the combos refill only after it closes.
    ''' </summary>
    Private Sub btnOther_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOther.Click
        Dim otherSet As New frmOtherSet
        otherSet.ShowDialog()
        otherSet.Dispose()
        FillComboxPro()
    End Sub
End Class
