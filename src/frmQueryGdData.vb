''' <summary>
''' 定单分类明细表: the lines of one of an order's detail tables (DtlIdtName: pre-press, post-press,
''' other, or paper and printing) with the orders they belong to, dated in the range, as frmQueryForm
''' lists a document's lines (layouts Stru_Idt_SaleIndent and Stru_DtlIdtName, the total row); an
''' order with no such lines is left out. A double-click opens the order's work order read-only.
''' </summary>
Public Class frmQueryGdData
    Public DtlIdtName As String

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        dtlTableName = DtlIdtName
        dtlJoin = "INNER JOIN"
        MyBase.OnLoad(e)
        Select Case DtlIdtName
            Case "Idt_SaleIndent_YqDtl" : Text = "定单分类明细表（印前）"
            Case "Idt_SaleIndent_YhDtl" : Text = "定单分类明细表（印后）"
            Case "Idt_SaleIndent_OtherDtl" : Text = "定单分类明细表（其他）"
            Case "Idt_SaleIndent_PaperDtl" : Text = "定单分类明细表（纸张/印刷）"
        End Select
    End Sub
End Class
