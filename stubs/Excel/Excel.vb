' Stand-in for Excel (a host program that cannot run here): only the members that Module5's
' exports call. A workbook keeps the cells it is given and SaveAs writes them to the named file
' as tab-separated text, one line per row.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As New Worksheet

        Public ReadOnly Property Worksheets(ByVal name As Object) As Worksheet
            Get
                Return sheet
            End Get
        End Property

        Public Sub SaveAs(ByVal fileName As Object)
            Dim lines As New List(Of String)
            For r As Integer = 1 To sheet.RowCount
                Dim cellsOfRow As New List(Of String)
                For c As Integer = 1 To sheet.ColumnCount
                    cellsOfRow.Add(CStr(If(sheet.Cells(r, c), "")))
                Next
                lines.Add(String.Join(vbTab, cellsOfRow))
            Next
            System.IO.File.WriteAllLines(CStr(fileName), lines)
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Friend RowCount As Integer
        Friend ColumnCount As Integer

        Public Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(Tuple.Create(row, column), value)
                Return value
            End Get
            Set(ByVal value As Object)
                values(Tuple.Create(row, column)) = value
                RowCount = Math.Max(RowCount, row)
                ColumnCount = Math.Max(ColumnCount, column)
            End Set
        End Property
    End Class

End Namespace
