Imports System.Reflection

''' <summary>What a user does that WinForms gives no public call for.</summary>
Public Module Ui
    ''' <summary>Clicks the toolbar button whose Tag is tag, as a mouse click would.</summary>
    Public Sub ClickTool(bar As ToolBar, tag As String)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)})
    End Sub
End Module
