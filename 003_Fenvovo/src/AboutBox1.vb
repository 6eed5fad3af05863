Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Title, version and copyright come from this program's own assembly attributes.
        Dim info As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(AboutBox1).Assembly)
        Me.Text = "About " & info.Title
        Me.LabelProductName.Text = info.Title
        Me.LabelVersion.Text = "Version " & info.Version.ToString
        Me.LabelCopyright.Text = info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
