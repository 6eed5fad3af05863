Public Class frmAlimonyCalc
    ' The parents as the main window names them (Mother/Father or Parent 1/Parent 2).
    Private name1 As String = "Mother"
    Private name2 As String = "Father"

    Private Sub frmAlimonyCalc_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Each opening starts from the case's two monthly incomes, named as on the main window.
        If Me.Visible Then
            name1 = Form1.Label22.Text
            name2 = Form1.Label23.Text
            Label1.Text = name1 & " monthly income"
            Label2.Text = name2 & " monthly income"
            TextBox1.Text = Form1.Monthinc_m.Text
            TextBox2.Text = Form1.Monthinc_d.Text
            calculate()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        calculate()
    End Sub

    ''' <summary>
    ''' The higher earner pays 30% of their income less 20% of the other's, but no more than
    ''' brings the payee to 40% of the combined income, and never below 0. For example 10000 and
    ''' 2000 give 2600; 10000 and 5000 give 3000 - 1000 = 2000, capped at 6000 - 5000 = 1000.
    ''' </summary>
    Private Sub calculate()
        Dim inc1 As Double = Val(TextBox1.Text)
        Dim inc2 As Double = Val(TextBox2.Text)
        Dim payor As Double = Math.Max(inc1, inc2)
        Dim payee As Double = Math.Min(inc1, inc2)
        Dim alimony As Double = 0.3 * payor - 0.2 * payee
        Dim cap As Double = 0.4 * (payor + payee) - payee
        If alimony > cap Then alimony = cap
        If alimony < 0 Then alimony = 0

        TextBox3.Text = Format(alimony, "0")
        If alimony = 0 Then
            Label4.Text = "No alimony"
        ElseIf inc1 > inc2 Then
            Label4.Text = "Paid by " & name1 & " to " & name2
        Else
            Label4.Text = "Paid by " & name2 & " to " & name1
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
