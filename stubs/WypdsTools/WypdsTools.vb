' Stand-in for WypdsTools.exe, the SMS platform that the main window's 短信平台 starts (an outside
' program that cannot be had here): a plain window that says it is not available.
Imports System.Windows.Forms

Module WypdsTools
    Sub Main()
        Dim window As New Form With {.Text = "短信平台", .Width = 360, .Height = 140}
        window.Controls.Add(New Label With {.Text = "短信平台在本机不可用。", .Dock = DockStyle.Fill, .Padding = New Padding(12)})
        Application.Run(window)
    End Sub
End Module
