''' <summary>
''' Answers the modal windows a job opens (message boxes, dialogs, previews) as a user would:
''' each window that opens is handed to the next queued handler; one with none queued is closed
''' with OK. The text of every message box is kept in Messages.
''' </summary>
Public NotInheritable Class Modal
    Private Shared ReadOnly pending As New Queue(Of Action(Of Form))
    Private Shared ReadOnly seen As New HashSet(Of Form)
    Public Shared ReadOnly Messages As New List(Of String)
    Private Shared WithEvents poll As Timer
    Private Shared pollThread As Threading.Thread

    ''' <summary>Forgets earlier answers and messages; called by each test before it starts.</summary>
    Public Shared Sub Reset()
        pending.Clear()
        Messages.Clear()
        ' A timer ticks on the thread that made it, and each test may run on another thread.
        If pollThread IsNot Threading.Thread.CurrentThread Then
            If poll IsNot Nothing Then poll.Dispose()
            poll = New Timer With {.Interval = 30}
            poll.Start()
            pollThread = Threading.Thread.CurrentThread
        End If
    End Sub

    ''' <summary>The next modal windows are closed with these results, in order.</summary>
    Public Shared Sub Answer(ParamArray results As DialogResult())
        For Each result In results
            Dim r = result
            pending.Enqueue(Sub(f) f.DialogResult = r)
        Next
    End Sub

    ''' <summary>The next modal window, which must be a T, is given to drive.</summary>
    Public Shared Sub Drive(Of T As Form)(handle As Action(Of T))
        pending.Enqueue(Sub(f) handle(DirectCast(f, T)))
    End Sub

    ''' <summary>A handler that fails, or meets a window of another type, closes the window and
    ''' leaves its error in Messages, so that the test fails on its checks instead of hanging.
    ''' The window is closed by close if given, else with Cancel.</summary>
    Friend Shared Sub Run(handle As Action(Of Form), f As Form, Optional close As Action(Of Form) = Nothing)
        Try
            handle(f)
        Catch ex As Exception
            Messages.Add(f.GetType().Name & ": " & ex.Message)
            If close Is Nothing Then f.DialogResult = DialogResult.Cancel Else close(f)
        End Try
    End Sub

    Private Shared Sub poll_Tick(sender As Object, e As EventArgs) Handles poll.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso seen.Add(f) Then
                Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If textField IsNot Nothing Then Messages.Add(CStr(textField.GetValue(f)))
                ' Run outside the tick, so that a window it opens is answered in turn.
                Dim handle As Action(Of Form) = If(pending.Count > 0, pending.Dequeue(), Sub(x) x.DialogResult = DialogResult.OK)
                Dim target = f
                f.BeginInvoke(Sub() Run(handle, target))
            End If
        Next
    End Sub
End Class
