Public Class comments_dialog

    Private Sub comments_dialog_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Shows the case's comments each time the dialog opens; Nothing shows as empty.
        If Me.Visible Then
            TextBox1.Text = Form1.comments
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' OK stores the text as the case's comments.
        Form1.comments = TextBox1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel closes without changing the comments.
        Me.Close()
    End Sub
End Class
