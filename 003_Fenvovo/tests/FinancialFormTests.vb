' Issue 8: party details (Form2) and the financial statement forms 9-202 and 9-203, driven from the main
' window; the filled PDFs are read back with PDFsharp.
<Collection("Fenvovo")>
Public Class FinancialFormTests

    ' Types the party details into Form2 (opened by the "More" button beside the plaintiff), presses OK
    ' and gives the page the dialog opened on.
    Private Shared Function EnterPartyDetails(ByVal form As Fenvovo.Form1) As String
        ' Button2 on the main window opens Form2. The tab it opened on is recorded before typing,
        ' the defendant's apartment is left empty, and Button1 stores the details.
        Dim page As String = Nothing
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                     Dim p As Fenvovo.Form2 = CType(f, Fenvovo.Form2)
                                                     page = p.TabControl1.SelectedTab.Name
                                                     p.p_addr.Text = "1 Main St" : p.p_apt.Text = "4B" : p.p_city.Text = "Baltimore"
                                                     p.p_zip.Text = "21201"
                                                     p.d_addr.Text = "9 Oak Ave" : p.d_apt.Text = "" : p.d_city.Text = "Arlington"
                                                     p.d_state.SelectedItem = "VA" : p.d_zip.Text = "22201"
                                                     ' Relationship index 1 appears as Father on the
                                                     ' forms. The plaintiff's state is never set, so it
                                                     ' stays at the first entry, MD.
                                                     p.cbo_relationship.SelectedIndex = 1
                                                     p.ali_paid_text.Text = "none paid" : p.ali_recv_text.Text = "$300 since 2019"
                                                     p.Button1.PerformClick()
                                                 End Sub}
            form.Button2.PerformClick()
        End Using
        Return page
    End Function

    Private Shared Function Fields(ByVal file As String) As Dictionary(Of String, String)
        Using doc As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(Path.Combine(ProgramFolder.Folder, file), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            ' The document is opened in Import mode, and each AcroForm field is mapped by name to
            ' its /V value string. The dictionary is filled before the document is disposed, and
            ' looking up a field the PDF lacks throws.
            Return doc.AcroForm.Fields.Names.ToDictionary(Function(n) n, Function(n) doc.AcroForm.Fields(n).Elements.GetString("/V"))
        End Using
    End Function

    ' Runs the job with a system viewer (xdg-open) first on PATH that notes each file it is asked to open.
    Private Shared Function Opened(ByVal job As Action) As String()
        ' A script named xdg-open in a fresh temp folder appends its first argument to a file
        ' named opened. Putting the folder first on PATH makes the form's file launch run it
        ' instead of a viewer.
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Path.Combine(dir, "opened") & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(dir, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & ":" & searchPath)
        Try
            job.Invoke()
            ' Lines come back in launch order. If nothing was launched, the opened file does not
            ' exist and ReadAllLines throws.
            Return File.ReadAllLines(Path.Combine(dir, "opened"))
        Finally
            ' PATH is restored and the folder removed even when the job fails.
            Environment.SetEnvironmentVariable("PATH", searchPath)
            Directory.Delete(dir, True)
        End Try
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ClientFormsHoldTheCaseForTheChosenClient(ByVal wife As Boolean)
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        For Each entry As String() In {({"casenum", "CAL-77"}), ({"plaintiff", "Jane Roe"}), ({"defendant", "John Roe"}),
                                       ({"childn1", "Ann Roe"}), ({"bday1", "01/02/2012"}), ({"childn2", "Bob Roe"}), ({"bday2", "03/04/2015"}),
                                       ({"Monthinc_m", "5000"}), ({"existing_child_supp_pay_m", "200"}), ({"alimony_paid_m", "100"}),
                                       ({"alimony_award_m", "50"}), ({"health_ins_m", "120"}), ({"wrcce_m", "300"}), ({"exmedex_m", "40"}), ({"addexp_m", "60"}),
                                       ({"Monthinc_d", "7000"}), ({"alimony_paid_d", "400"}), ({"health_ins_d", "80"}), ({"exmedex_d", "25"})}
            ' Controls.Find searches nested containers too, and the first control matching the
            ' name is filled.
            form.Controls.Find(entry(0), True)(0).Text = entry(1)
        Next
        ' One focus pass runs the leave handling, so the figures are computed before the forms are
        ' filled.
        form.Monthinc_m.Focus() : form.casenum.Focus()
        EnterPartyDetails(form)
        ' The client choice decides whose name Text10 and Text9 carry.
        If wife Then form.wife_cli.Checked = True Else form.husb_cli.Checked = True

        ' 9-202 writes short_output.pdf and 9-203 writes Long_output.pdf in the program folder,
        ' and they are opened in that order.
        Assert.Equal({Path.Combine(ProgramFolder.Folder, "short_output.pdf"), Path.Combine(ProgramFolder.Folder, "Long_output.pdf")},
                     Opened(Sub()
                                form.Client9202ToolStripMenuItem.PerformClick()
                                form.Client9203IncomeStatementToolStripMenuItem.PerformClick()
                            End Sub))

        Dim short9202 As Dictionary(Of String, String) = Fields("short_output.pdf")
        ' Address parts are joined with two spaces each, so the empty apartment leaves two
        ' trailing spaces. The third child and birthdate fields stay empty.
        Assert.Equal({"Montgomery County, Maryland", "CAL-77", "Jane Roe", "1 Main St  4B", "Baltimore  MD  21201",
                      "John Roe", "9 Oak Ave  ", "Arlington  VA  22201", If(wife, "Jane Roe", "John Roe"), "Father",
                      "Ann Roe", "Bob Roe", "", "01/02/2012", "03/04/2015", "", "none paid", "$300 since 2019"},
                     {"Text2", "Text3", "Text4", "Text5", "Text6", "Text7", "Text8", "Text9", "Text10", "Text11",
                      "Text12", "Text13", "Text14", "Birthdate1", "Birthdate2", "Birthdate 3", "Text29", "Text30"}.Select(Function(n) short9202(n)))
        ' Net income is income less support and alimony paid, plus alimony received: 5000 - 200 -
        ' 100 + 50 = 4750 for the wife, and 7000 - 400 - 50 = 6550 for the husband, whose received
        ' alimony is the -50 mirrored from hers. Expenses add up to 120 + 300 + 40 + 60 = 520, or
        ' 80 + 25 = 105.
        Assert.Equal(If(wife, {"5000", "200", "100", "50", "4750", "120", "300", "40", "60", "520"},
                              {"7000", "", "400", "-50", "6550", "80", "", "25", "", "105"}),
                     {"MonthlyIncome", "SupportPaid", "AlimonyPaid", "AlimonyReceive", "NetIncome",
                      "HealthIns", "ChildCare", "ExtraMed", "School", "TotalExpenses"}.Select(Function(n) short9202(n)))

        Dim long9203 As Dictionary(Of String, String) = Fields("Long_output.pdf")
        ' The 9-203 form names its fields differently but carries the same party, address and
        ' child details.
        Assert.Equal({"Montgomery County, Maryland", "CAL-77", "Jane Roe", "1 Main St  4B", "Baltimore  MD  21201",
                      "John Roe", "9 Oak Ave  ", "Arlington  VA  22201", If(wife, "Jane Roe", "John Roe"),
                      "Ann Roe", "01/02/2012", "Bob Roe", "03/04/2015", ""},
                     {"Court Name", "Case No", "Plaintiff", "Plaintiff Address 1", "Plaintiff Address 2", "Defendant",
                      "Defendant Address 1", "Defendant Address 2", "Text9", "Child 1", "Child 1 DOB", "Child 2", "Child 2 DOB", "Child 3"}.Select(Function(n) long9203(n)))
    End Sub

    <Fact>
    Public Sub AMissingLongFormIsReported()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim template As String = Path.Combine(ProgramFolder.Folder, "Long_Form_Financial_82.pdf")
        ' With the template deleted, 9-203 reports a single Can't open file message. Finally
        ' copies it back from the test output folder so later tests find it.
        File.Delete(template)
        Try
            Using d As New Dialogs
                form.Client9203IncomeStatementToolStripMenuItem.PerformClick()
                Assert.StartsWith("Can't open file", Assert.Single(d.Messages))
            End Using
        Finally
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Long_Form_Financial_82.pdf"), template)
        End Try
    End Sub

    <Fact>
    Public Sub PartyDetailsOkStoresThemAndReopeningShowsThem()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        ' On first opening, Form2 shows TabPage1. OK copies every field into the main window's
        ' plain fields, with the states kept as both text and index.
        Assert.Equal("TabPage1", EnterPartyDetails(form))
        Assert.Equal({"1 Main St", "4B", "Baltimore", "MD", "21201", "9 Oak Ave", "", "Arlington", "VA", "22201", "Father", "none paid", "$300 since 2019"},
                     {form.plaintiff_addr, form.plaintiff_apt, form.plaintiff_city, form.P_state_text, form.plaintiff_zip,
                      form.defendant_addr, form.defendant_apt, form.defendant_city, form.d_state_text, form.defendant_zip,
                      form.relationship, form.ali_paid, form.ali_recv})
        Assert.Equal({0, 45, 1}, {form.p_state_cli, form.d_state_cli, form.relationship_idx})

        ' Reopened from the defendant's "More" button, then from Financial Forms > Form9-202 (the page last shown).
        Dim shown As New List(Of String)
        ' Both openers show TabPage2 and the stored values. Button2 closes the window each time,
        ' and each opener gets its own Dialogs.
        For Each opener As Action In {Sub() form.Button3.PerformClick(), Sub() form.Form9202ToolStripMenuItem1.PerformClick()}
            Using d As New Dialogs With {.OnDialog = Sub(f)
                                                         Dim p As Fenvovo.Form2 = CType(f, Fenvovo.Form2)
                                                         shown.Add(String.Join("|", p.TabControl1.SelectedTab.Name, p.p_addr.Text, p.p_state.Text, p.d_city.Text,
                                                                               p.d_state.Text, p.d_zip.Text, p.cbo_relationship.Text, p.ali_recv_text.Text))
                                                         p.Button2.PerformClick()
                                                     End Sub}
                opener.Invoke()
            End Using
        Next
        Assert.Equal({"TabPage2|1 Main St|MD|Arlington|VA|22201|Father|$300 since 2019",
                      "TabPage2|1 Main St|MD|Arlington|VA|22201|Father|$300 since 2019"}, shown)
    End Sub

    <Fact>
    Public Sub AReopenedCaseGivesTheFormsItsStates()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "states.cml")
        EnterPartyDetails(form)
        ' The case is saved and then cleared with New before a fresh main window opens it.
        CaseFileTests.ThroughDialog(form, form.SaveAsToolStripMenuItem, form.SaveFileDialog1, file)
        form.NewToolStripMenuItem.PerformClick()

        ' Started again: only the case file holds the states now.
        form = ProgramFolder.NewForm1()
        CaseFileTests.ThroughDialog(form, form.OpenToolStripMenuItem, form.OpenFileDialog1, file)
        ' fileinuse is dropped, but the opened values stay on the form.
        Fenvovo.Module1.fileinuse = ""
        Opened(Sub() form.Client9202ToolStripMenuItem.PerformClick())
        Dim short9202 As Dictionary(Of String, String) = Fields("short_output.pdf")
        ' The state parts MD and VA in the address lines can only have come from the case file.
        Assert.Equal({"Baltimore  MD  21201", "Arlington  VA  22201"}, {short9202("Text6"), short9202("Text9")})
    End Sub
End Class
