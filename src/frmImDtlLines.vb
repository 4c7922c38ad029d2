''' <summary>
''' The window the import dialogs of frmTypeINx share: the source documents above (DataGridView2,
''' the first column their key) and the lines of the chosen one below (DataGridView1), ticked in
''' IsSelect and captioned by the detail table's layout. 确定 adds the ticked lines to idtDtlDt, then
''' the dialog writes into idtPubDt what the document's header takes from the chosen source.
''' </summary>
Public Class frmImDtlLines
    Public idtDtlDt As DataTable
    Public idtPubDt As DataTable
    Private lineDt As DataTable

    ''' <summary>Lists the source documents, one caption a column of sql, and the lines of the first.</summary>
    Protected Sub ListSources(ByVal sql As String, ByVal ParamArray captions() As String)
        FillSourceList(DataGridView2, sql, captions)
        refLines()
    End Sub

    ''' <summary>The SQL of the chosen source's lines, with its key as @Key.</summary>
    Protected Overridable Function LineSql() As String
        Return ""
    End Function

    ''' <summary>Writes what the header takes from the source whose lines were added: by default its
    ''' key, as the header's IndentNumber, which the save's status update reads.</summary>
    Protected Overridable Sub TakeHeader(ByVal source As DataGridViewRow)
        idtPubDt.Rows(0)("IndentNumber") = source.Cells(0).Value
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        refLines()
    End Sub

    Private Sub refLines()
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        lineDt = FillImportRows(DataGridView1, LineSql(), CStr(DataGridView2.CurrentRow.Cells(0).Value), idtDtlDt.TableName)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DataGridView1.EndEdit()
        If AddSelectedRows(lineDt, idtDtlDt) > 0 Then TakeHeader(DataGridView2.CurrentRow)
    End Sub
End Class
