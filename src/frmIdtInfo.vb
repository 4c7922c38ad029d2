''' <summary>
''' Form for editing document numbering settings: it loads every row of _AllTables except report
''' kinds into the dataset table "Idt", lists them in a grid, and binds the detail controls to the
''' same current row. Saving commits the pending edit first, then writes changes back through the
''' same adapter and closes the form.
''' </summary>
Public Class frmIdtInfo
    Inherits System.Windows.Forms.Form
    Dim AllIdtDS As New DataSet
    Dim IdtDA As New SqlClient.SqlDataAdapter
    Private WithEvents IdtDT As DataTable
    Dim IdtBmb As BindingManagerBase
    Private Sub frmIdtInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rows whose TableIdtKind is '报表' are excluded, and ordering by TableID fixes the grid
        ' order.
        Dim SqlStr As String = "SELECT * FROM _AllTables WHERE TableIdtKind<>'报表' ORDER BY TableID"
        FillOriginalTable(AllIdtDS, IdtDA, SqlStr, "Idt")
        IdtDT = AllIdtDS.Tables("Idt")
        ' Taken from the same dataset and "Idt" pair as the grid and the detail bindings, so
        ' selecting a grid row moves every bound control with it.
        IdtBmb = Me.BindingContext(AllIdtDS, "Idt")
        Me.DataGrid1.SetDataBinding(AllIdtDS, "Idt")
        Call SetListGrdStyle(Me.DataGrid1, "Idt", "单据名称", "TableCaption")

        Me.txtIdtName.DataBindings.Add("Text", AllIdtDS, "Idt.TableCaption")
        Me.txtIdtPre.DataBindings.Add("Text", AllIdtDS, "Idt.TableIndentPre")
        Me.chkNeedChk.DataBindings.Add("Checked", AllIdtDS, "Idt.TableNeedCheck")
        Me.txtIdtNo.DataBindings.Add("Text", AllIdtDS, "Idt.TableCurrentNumber")
        Me.DTPData.DataBindings.Add("Value", AllIdtDS, "Idt.TableCurrentDate")
        AddHandler Me.txtIdtNo.Validating, AddressOf ComOrTxt_Validating
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Pushes a value still being edited in a bound control into the row; without this, the
        ' last change would be lost on update.
        IdtBmb.EndCurrentEdit()
        Call UpdOriginalTable(AllIdtDS, IdtDA, "Idt")
        Me.Close()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cbxChkUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Marking each key press handled discards typed characters.
        e.Handled = True
    End Sub
End Class
