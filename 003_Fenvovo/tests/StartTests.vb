' The start: the licence check stays in force, and the main window opens behind it.
<Collection("Fenvovo")>
Public Class StartTests

    <Fact>
    Public Sub TheLicenceIsNotAccepted()
        Assert.NotEqual("run", Fenvovo.Module1.license_state())
        Try
            Fenvovo.Module1.server_data()
            Assert.False(Fenvovo.Module1.checklicense())
        Finally
            Fenvovo.Module1.server_status = "unknown"
        End Try
    End Sub

    <Fact>
    Public Sub Form1LoadsWithItsDefaults()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()

        Assert.Equal(15, form.Cbo_county.SelectedIndex)
        Assert.Equal("Montgomery County, Maryland", form.Cbo_county.Text)
        Assert.Equal("Shared", form.cbo_custody.Text)
        Assert.Equal("237", form.overnights_m.Text)
        Assert.Equal("128", form.overnights_d.Text)
        Assert.Equal(Format(Now(), "MM/dd/yyyy"), form.Nowdate.Text)
        Assert.Equal("Landarex-Calc Professional 12.03", form.Text)
        Assert.True(form.Monthinc_m.Enabled)
        Assert.Equal({"File", "Alimony", "Financial Forms", "Updates/ Renew", "Help", "FAQ"},
                     form.MenuStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) i.Visible).Select(Function(i) i.Text).ToArray())
    End Sub
End Class
