Public Class Form2

    Private Sub Form2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Shows Form1's party details each time the dialog opens, so Cancel drops any edits. The
        ' page the caller selected (or the one last shown) is left as it is.
        If Me.Visible Then
            p_addr.Text = Form1.plaintiff_addr
            p_apt.Text = Form1.plaintiff_apt
            p_city.Text = Form1.plaintiff_city
            p_state.SelectedIndex = state_index(Form1.p_state_cli)
            p_zip.Text = Form1.plaintiff_zip

            d_addr.Text = Form1.defendant_addr
            d_apt.Text = Form1.defendant_apt
            d_city.Text = Form1.defendant_city
            d_state.SelectedIndex = state_index(Form1.d_state_cli)
            d_zip.Text = Form1.defendant_zip

            ' No relationship chosen yet shows an empty choice rather than the first item.
            If Len(Form1.relationship) > 0 And Form1.relationship_idx < cbo_relationship.Items.Count Then
                cbo_relationship.SelectedIndex = Form1.relationship_idx
            Else
                cbo_relationship.SelectedIndex = -1
            End If
            ali_paid_text.Text = Form1.ali_paid
            ali_recv_text.Text = Form1.ali_recv
        End If
    End Sub

    ''' <summary>
    ''' The stored state index when it names a state in the list, else the first (MD).
    ''' </summary>
    Private Function state_index(ByVal idx As Integer) As Integer
        If idx < 0 Or idx >= p_state.Items.Count Then Return 0
        Return idx
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' OK stores everything in Form1's fields, which the case file saves and reads.
        Form1.plaintiff_addr = p_addr.Text
        Form1.plaintiff_apt = p_apt.Text
        Form1.plaintiff_city = p_city.Text
        Form1.p_state_cli = p_state.SelectedIndex
        Form1.P_state_text = p_state.Text
        Form1.plaintiff_zip = p_zip.Text

        Form1.defendant_addr = d_addr.Text
        Form1.defendant_apt = d_apt.Text
        Form1.defendant_city = d_city.Text
        Form1.d_state_cli = d_state.SelectedIndex
        Form1.d_state_text = d_state.Text
        Form1.defendant_zip = d_zip.Text

        Form1.relationship = cbo_relationship.Text
        Form1.relationship_idx = cbo_relationship.SelectedIndex
        Form1.ali_paid = ali_paid_text.Text
        Form1.ali_recv = ali_recv_text.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel closes without changing Form1's fields.
        Me.Close()
    End Sub
End Class
