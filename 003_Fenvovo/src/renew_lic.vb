''' <summary>
''' Fills the licence ID and password labels from LFile1 each time the window becomes visible, so a
''' reopened window shows the current values. The first button opens the renewal page in a browser
''' for that same licence ID, and the second closes the window.
''' </summary>
Public Class renew_lic

    Private Sub renew_lic_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            lblLicenseID.Text = LFile1.GetVarNum(SKCLNET.SKGETVARNUM.SKV_LFLicenseID)
            lblPassword.Text = LFile1.GetVarChar(SKCLNET.SKGETVARCHAR.SKV_LFPassword)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The renewal page UpdateSubscription opens, for this licence ID.
        LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=7105&RuleLicenseID=" & LFile1.GetVarNum(SKCLNET.SKGETVARNUM.SKV_LFLicenseID))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
