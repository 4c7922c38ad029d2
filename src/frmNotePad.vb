' Shows a message board for the current day and lets the user post to it. The load handler and
' Timer1_Tick run the same _NoteRec query and rebuild TextBox1 from today's rows, replacing the
' text rather than appending to it. Button1 inserts a row from TextBox2, and the new note appears
' only when the board is next rebuilt.
Imports System.Data.SqlClient
Partial Public Class frmNotePad

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim myCmd As SqlCommand
        Dim myConn As SqlConnection
        Dim mydr As SqlDataReader

        Dim StrText, TodayStr As String

        Dim strsql As String
        StrText = ""
        ' The escaped slashes keep a literal / whatever the culture, giving MM/dd/yyyy text that
        ' matches SQL Server style 101 in the CONVERT, so LIKE finds rows whose fTime is today.
        TodayStr = String.Format("{0:MM\/dd\/yyyy}", Today.Date)
        strsql = "SELECT * FROM _NoteRec WHERE CONVERT(nvarchar,fTime,101) LIKE '%' + @TodayStr + '%' ORDER BY fTime"
        myConn = New SqlConnection(PubConnString)
        ' Starting as Nothing lets Finally tell whether a reader exists when Open or ExecuteReader
        ' throws.
        mydr = Nothing
        Try
            myConn.Open()
            myCmd = New SqlCommand(strsql, myConn)
            myCmd.Parameters.AddWithValue("@TodayStr", TodayStr)
            mydr = myCmd.ExecuteReader(CommandBehavior.SingleResult)
            While mydr.Read()
                ' Columns are read by position from SELECT * (ordinals 1, 2 and 4), so the text
                ' depends on the table's column order; each row becomes two lines, the second
                ' indented two spaces.
                StrText += MayBeNullToString(mydr.GetValue(1)) & Space(2) & MayBeNullToString(mydr.GetValue(2)) & Space(2) & "说：" & vbCrLf & Space(2) & MayBeNullToString(mydr.GetValue(4)) & vbCrLf
            End While
            TextBox1.Text = StrText
        Catch ex As Exception
            ' A failed refresh keeps the current board; the next tick tries again.
        Finally
            If mydr IsNot Nothing Then mydr.Close()
            myConn.Close()
        End Try

    End Sub

    Private Sub frmNotePad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myCmd As SqlCommand
        Dim myConn As SqlConnection
        Dim mydr As SqlDataReader

        Dim StrText, TodayStr As String

        Dim strsql As String
        StrText = ""

        TodayStr = String.Format("{0:MM\/dd\/yyyy}", Today.Date)
        strsql = "SELECT * FROM _NoteRec WHERE CONVERT(nvarchar,fTime,101) LIKE '%' + @TodayStr + '%' ORDER BY fTime"
        myConn = New SqlConnection(PubConnString)
        mydr = Nothing
        ' With no Catch, a connection or query failure propagates out of Load; TextBox1 is set
        ' only after the read completes.
        Try
            myConn.Open()
            myCmd = New SqlCommand(strsql, myConn)
            myCmd.Parameters.AddWithValue("@TodayStr", TodayStr)
            mydr = myCmd.ExecuteReader(CommandBehavior.SingleResult)
            While mydr.Read()
                StrText += MayBeNullToString(mydr.GetValue(1)) & Space(2) & MayBeNullToString(mydr.GetValue(2)) & Space(2) & "说：" & vbCrLf & Space(2) & MayBeNullToString(mydr.GetValue(4)) & vbCrLf
            End While
        Finally
            If mydr IsNot Nothing Then mydr.Close()
            myConn.Close()
        End Try
        TextBox1.Text = StrText

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty post is ignored without touching the database.
        If TextBox2.Text = "" Then Exit Sub

        Dim myCmd As SqlCommand
        Dim myConn As SqlConnection
        Dim keyno, fTimeStr As String
        Dim strsql As String
        ' fNo and fTime both come from the current time in the culture's general date format; fNo
        ' gets an h suffix.
        keyno = FormatDateTime(Date.Now, DateFormat.GeneralDate) & "h"

        fTimeStr = FormatDateTime(Date.Now, DateFormat.GeneralDate)
        Dim mList As String

        mList = TextBox2.Text

        strsql = "INSERT INTO _NoteRec (fNo,fName,fTime,fczxz,fList) VALUES (" & _
            "@fNo,@fName,@fTime," & _
            "'留言',@fList)"
        myConn = New SqlConnection(PubConnString)
        myConn.Open()
        myCmd = New SqlCommand(strsql, myConn)
        myCmd.Parameters.AddWithValue("@fNo", keyno)
        myCmd.Parameters.AddWithValue("@fName", CurrentUserName)
        myCmd.Parameters.AddWithValue("@fTime", fTimeStr)
        myCmd.Parameters.AddWithValue("@fList", mList)
        Dim cou As Integer

        Try
            cou = myCmd.ExecuteNonQuery()
            ' The input is cleared only after the insert succeeds, so a failed post keeps its text
            ' for another attempt.
            TextBox2.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示")
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
