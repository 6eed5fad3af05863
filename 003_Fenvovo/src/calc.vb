Public Class calc
    ''' <summary>
    ''' True when opened from the Rate Converter picture: the form converts and writes nothing
    ''' back. The C buttons set it to False, so OK writes the monthly amount into Form1.fm1_control.
    ''' </summary>
    Public freeCalc As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Monthly at first, so OK leaves an amount unchanged until another period is chosen.
        ComboBox1.SelectedIndex = 3
    End Sub

    Private Sub calc_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            convert()
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        convert()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        convert()
    End Sub

    ''' <summary>
    ''' Puts the monthly figure for the amount and period in TextBox2, rounded to whole units.
    ''' Val reads an empty or non-numeric amount as 0.
    ''' </summary>
    Private Sub convert()
        Dim factor As Double = 1
        Select Case ComboBox1.SelectedIndex
            Case 0 ' weekly
                factor = 52 / 12
            Case 1 ' every two weeks
                factor = 26 / 12
            Case 2 ' twice a month
                factor = 2
            Case 4 ' yearly
                factor = 1 / 12
        End Select
        TextBox2.Text = Format(Val(TextBox1.Text) * factor, "0")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Like the other writers of Form1's amount fields: set the text, recalculate, refocus.
        If Not freeCalc AndAlso Form1.fm1_control IsNot Nothing Then
            Form1.fm1_control.Text = TextBox2.Text
            Module1.update()
            Form1.fm1_control.Focus()
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel closes without writing anything.
        Me.Close()
    End Sub
End Class
