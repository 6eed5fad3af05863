Public Class notescreen
    ''' <summary>
    ''' Filed with the note when Done is clicked; stays 0 unless the caller sets it first.
    ''' </summary>
    Public fm1_index As Integer = 0


    Private Sub notescreen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress


    End Sub

    Private Sub notescreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form on the primary screen's working area. The halves are Doubles and are
        ' rounded to Integer for the Point.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Size.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Size.Height) / 2)
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' The note is appended to footnotes as three entries in this order: source form name,
        ' fm1_index, trimmed text. adjustnotes then returns the list that replaces footnotes.
        footnotes.Add("Form1")
        footnotes.Add(fm1_index)
        footnotes.Add(Trim(TextBox1.Text))
        footnotes = adjustnotes(footnotes)

        TextBox1.Focus()
        Form1.fm1_control.Focus()

        Me.Close() ' closes the screen


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel closes without touching footnotes.
        TextBox1.Focus()
        Me.Close()

    End Sub


    Private Sub Button1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.GotFocus

    End Sub
End Class
