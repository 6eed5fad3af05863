' The activation dialog: online through the refusing licence server stand-in (stubs/ActivationServer, started here
' on 127.0.0.1 and named by the URL setting), and by phone through the licence library's TCode. Both are refused.
<Collection("Fenvovo")>
Public Class LicenceTests

    Private Const UrlSetting As String = "Fenvovo_com_softwarekey_secure_activation_ActivationServer"

    Private Shared Function OpenActivation() As Fenvovo.frmActivate
        Dim form As New Fenvovo.frmActivate()
        form.LFile1 = Fenvovo.Module1.LFile1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub OnlineActivationIsRefusedByTheServer()
        Dim server As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono",
            """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ActivationServer.exe") & """ 18731") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim before As Object = Fenvovo.My.MySettings.Default(UrlSetting)
        Try
            server.StandardOutput.ReadLine() ' it says so once it listens
            Fenvovo.My.MySettings.Default(UrlSetting) = "http://127.0.0.1:18731/solo/webservices/activationserver.asmx"
            Using d As New Dialogs, form As Fenvovo.frmActivate = OpenActivation()
                form.btnActivate.PerformClick()
                form.txtLicenseID.Text = "12a"
                form.txtPassword.Focus()
                form.txtLicenseID.Text = "12345"
                form.txtPassword.Text = "secret"
                form.btnActivate.PerformClick()

                Assert.Equal({"Please enter a License ID and a Password before activating.",
                              "Please enter numbers only for the License ID.",
                              "Activation Error returned from server: 1" & vbCr & vbCr & "Activation refused: this licence server accepts no licence."},
                             d.Messages)
            End Using
            Assert.Equal(0, Fenvovo.Module1.LFile1.GetVarNum(28))
        Finally
            Fenvovo.My.MySettings.Default(UrlSetting) = before
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub PhoneActivationIsRefused()
        Using d As New Dialogs, form As Fenvovo.frmActivate = OpenActivation()
            form.cmdByPhone.PerformClick()
            form.txtLicenseID.Text = "12345"
            form.txtPassword.Text = "secret"
            form.txtRegKey1.Text = "9x"
            form.btnActivate.PerformClick()
            form.txtRegKey1.Text = "123456"
            form.txtRegKey2.Text = "654321"
            form.btnActivate.PerformClick()

            Assert.Equal({"Please enter only numeric values for RegKey1.",
                          "The activation code was invalid.  Please verify the values you entered are correct."},
                         d.Messages)
        End Using
        Assert.Equal(0, Fenvovo.Module1.LFile1.GetVarNum(28))
        Assert.NotEqual("run", Fenvovo.Module1.license_state())
    End Sub
End Class
