' Answers the message boxes (and, through OnDialog, the other modal windows) that a job shows while a test
' drives it, and keeps their text: a modal window would otherwise wait for a user.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Property Answer As DialogResult = DialogResult.OK
    Public Property OnDialog As Action(Of Form) = Sub(f) f.Close()
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            ElseIf f.Modal AndAlso seen.Add(f) Then
                OnDialog.Invoke(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
