Public Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCopyRight.Text = "Copyright 1997 - " & DateTime.Now.Year.ToString
    End Sub

End Class
