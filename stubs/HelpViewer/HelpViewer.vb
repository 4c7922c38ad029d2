' Stand-in for hh.exe, the Windows help viewer (a host program that cannot run here): it opens the
' help file it is given in a plain window that names the file and its size, or says that the file
' cannot be found.
Imports System.IO
Imports System.Windows.Forms

Module HelpViewer
    Sub Main(args As String())
        Dim file As String = If(args.Length > 0, args(0), "")
        Dim text As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
        If file <> "" AndAlso IO.File.Exists(file) Then
            text.Text = "帮助文件：" & file & Environment.NewLine & "大小：" & New FileInfo(file).Length & " 字节"
        Else
            text.Text = "找不到帮助文件：" & file
        End If
        Dim window As New Form With {.Text = "帮助 - " & Path.GetFileName(file), .Width = 480, .Height = 160}
        window.Controls.Add(text)
        Application.Run(window)
    End Sub
End Module
