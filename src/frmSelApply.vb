' Shows a checklist of enum items read from _EnumClass, pre-ticks the ones the caller passed in
' iniAplString, and on confirmation returns the ticked item texts in applyString. The caller sets
' iniAplString before showing the form, and Load fills the list before matching against it, so
' that order matters.
Imports System.Data.SqlClient
Public Class frmSelApply
    ''' <summary>
    ''' Built from each ticked item's text followed by one space: ticking A and C gives "A C ".
    ''' Items are appended to whatever the field already holds.
    ''' </summary>
    Public applyString As String
    Public iniAplString As String

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub frmSelApply_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCheckListBox()
        Dim i As Int32
        For i = 0 To CheckedListBox1.Items.Count - 1
            ' An item is ticked when its text appears as a whole space-separated entry in
            ' iniAplString; Nothing is treated as an empty string.
            If (" " & iniAplString & " ").IndexOf(" " & CStr(CheckedListBox1.Items(i)) & " ") <> -1 Then
                CheckedListBox1.SetItemChecked(i, True)
            End If
        Next
    End Sub
    Private Sub FillCheckListBox()
        '填充listBox
        Dim sql As String = _
        "SELECT EnumItem " _
        & "FROM _EnumClass WHERE EnumName='部件类别' " _
        & "ORDER BY EnumId"
        Dim sCn As New SqlConnection(PubConnString)
        sCn.Open()
        Dim sCm As New SqlCommand(sql, sCn)
        Dim sdr As SqlDataReader
        sdr = sCm.ExecuteReader(CommandBehavior.SingleResult)
        While (sdr.Read() = True)
            ' Adds the raw column value; Load and Button1_Click compare it through its string
            ' form.
            CheckedListBox1.Items.Add(sdr.GetValue(0))
        End While
        sdr.Close()
        sCn.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Int32
        For i = 0 To CheckedListBox1.Items.Count - 1
            If CheckedListBox1.GetItemChecked(i) Then
                Me.applyString += CheckedListBox1.Items(i).ToString + " "
            End If
        Next
        If applyString = "" Then
            MsgBox("请至少选择一项", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        ' Setting DialogResult closes the modal dialog and lets the caller read applyString.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
