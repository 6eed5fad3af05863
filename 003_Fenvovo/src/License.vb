Public Class License

    Private Sub License_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Read each time the dialog opens, since server_data can change the expiry and email.
        If Me.Visible Then
            lblLicenseID.Text = LFile1.GetVarNum(SKCLNET.SKGETVARNUM.SKV_LFLicenseID)
            lblPassword.Text = LFile1.GetVarChar(SKCLNET.SKGETVARCHAR.SKV_LFPassword)
            lblExpires.Text = Format(Convert.ToDateTime(LFile1.ExpireDateHard), "MM/dd/yyyy")
            lblEmail.Text = server_cust_email
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
