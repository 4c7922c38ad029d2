' Part of the main form that holds the designer's component container and declares the Windows
' shell call used to open files.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

#Region "内嵌函数"

    ''' <summary>
    ''' Bound to the ANSI entry point ShellExecuteA, so the string arguments are passed as ANSI
    ''' text; by Win32 convention, a returned value above 32 means success.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

#End Region

End Class
