' The tools beside the worksheet: the rate converter, the alimony calculator and help.
<Collection("Fenvovo")>
Public Class ToolTests

    Private Shared Sub ClickPicture(ByVal picture As PictureBox)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TheCButtonWritesTheMonthlyFigureBackAndRecalculates()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        form.Monthinc_m.Text = "1000"
        form.Monthinc_m.Focus()
        Dim seeded As String = Nothing
        Dim monthly As New List(Of String)
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                     Dim c As Fenvovo.calc = DirectCast(f, Fenvovo.calc)
                                                     seeded = c.TextBox1.Text
                                                     For Each period As Integer In {1, 2, 0}
                                                         c.ComboBox1.SelectedIndex = period
                                                         monthly.Add(c.TextBox2.Text)
                                                     Next
                                                     c.Button1.PerformClick()
                                                 End Sub}
            form.btn_mic_m.PerformClick()
        End Using

        Assert.Equal("1000", seeded)
        Assert.Equal({"2167", "2000", "4333"}, monthly.ToArray())
        Assert.Equal("4333", form.Monthinc_m.Text)
        Assert.Equal("4333", form.comb_inc.Text)
    End Sub

    <Fact>
    Public Sub TheFreeConverterWritesNothing()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        form.Monthinc_m.Text = "500"
        form.Monthinc_m.Focus()
        Dim monthly As New List(Of String)
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                     Dim c As Fenvovo.calc = DirectCast(f, Fenvovo.calc)
                                                     c.ComboBox1.SelectedIndex = 4
                                                     For Each amount As String In {"abc", "12000"}
                                                         c.TextBox1.Text = amount
                                                         monthly.Add(c.TextBox2.Text)
                                                     Next
                                                     c.Button1.PerformClick()
                                                 End Sub}
            ClickPicture(form.PictureBox4)
        End Using

        Assert.Equal({"0", "1000"}, monthly.ToArray())
        Assert.Equal("500", form.Monthinc_m.Text)
    End Sub

    <Fact>
    Public Sub AlimonyIsCappedAtFortyPercentOfTheCombinedIncome()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        form.Monthinc_m.Text = "10000"
        form.Monthinc_d.Text = "2000"
        Dim amounts As New List(Of String)
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                     Dim a As Fenvovo.frmAlimonyCalc = DirectCast(f, Fenvovo.frmAlimonyCalc)
                                                     amounts.Add(a.TextBox3.Text)
                                                     a.TextBox2.Text = "5000"
                                                     amounts.Add(a.TextBox3.Text)
                                                     a.Button1.PerformClick()
                                                 End Sub}
            form.CalculateAlimonyToolStripMenuItem.PerformClick()
        End Using

        ' 3000 - 400 = 2600 stays under 40% of 12000 less 2000; 3000 - 1000 = 2000 is cut to 6000 - 5000.
        Assert.Equal({"2600", "1000"}, amounts.ToArray())
    End Sub

    <Fact>
    Public Sub HelpWithoutItsFileShowsTheError()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim helpFile As String = Path.Combine(ProgramFolder.Folder, "Fenvovo.htm")
        Dim kept As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        File.Move(helpFile, kept)
        Try
            Using d As New Dialogs
                form.ContentsToolStripMenuItem2.PerformClick()
                form.SearchToolStripMenuItem.PerformClick()
                Assert.Equal(2, d.Messages.Count)
                Assert.All(d.Messages, Sub(m) Assert.StartsWith("Error in opening Help file.", m))
            End Using
        Finally
            File.Move(kept, helpFile)
        End Try
    End Sub
End Class
