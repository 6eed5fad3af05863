' Cases: File > Save, New and Open, the legacy worksheet, a case given at start, field notes, comments and the remembered settings.
<Collection("Fenvovo")>
Public Class CaseFileTests
    Implements IDisposable

    ''' <summary>
    ''' Settings remembered from a closed main window are written to this file in the program
    ''' folder. Dispose deletes it, so each test starts without them.
    ''' </summary>
    Private ReadOnly settings As String = Path.Combine(ProgramFolder.Folder, "landarex_settings.xml")

    ''' <summary>
    ''' fileinuse is cleared because a non-empty value makes Save write to that file without asking,
    ''' as the end of the saved-case test shows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Fenvovo.Module1.fileinuse = ""
        Fenvovo.Module1.footnotes.Clear()
        File.Delete(settings)
    End Sub

    ' Enters the field (which shows its F button), presses the button and answers notescreen.
    Private Shared Function Note(field As TextBox, button As Button, Optional text As String = Nothing) As String
        ' shown is read from the note window before anything is typed, so the function returns the
        ' note the field already had, or an empty string. With no text given, Button2 leaves the
        ' stored notes as they were.
        Dim shown As String = Nothing
        field.Focus()
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                    Dim screen As Fenvovo.notescreen = CType(f, Fenvovo.notescreen)
                                                    shown = screen.TextBox1.Text
                                                    If text Is Nothing Then screen.Button2.PerformClick() : Return
                                                    screen.TextBox1.Text = text
                                                    screen.Button1.PerformClick()
                                                End Sub}
            button.PerformClick()
        End Using
        Return shown
    End Function

    Private Shared Function Notes() As Object()
        ' footnotes holds flat (form name, field number, text) triples. Each entry is turned into
        ' a string so that arrays compare by value.
        Return Fenvovo.Module1.footnotes.Cast(Of Object).Select(Function(o) CObj(CStr(o))).ToArray()
    End Function

    Private Shared Function Figures(form As Fenvovo.Form1) As String()
        ' Computed figures only, used to compare a case before saving and after reading it back.
        Return {form.actual_adj_inc_m.Text, form.actual_adj_inc_d.Text, form.adj_comb_inc.Text, form.cmedsup_m.Text,
                form.overnights_m.Text, form.overnights_d.Text, form.rec_child_sup_m.Text, form.rec_child_sup_d.Text}
    End Function

    ''' <summary>
    ''' Drives Save, Save As or Open through the real file dialog and returns the text of each
    ''' message box raised meanwhile. This is how a failed Open is seen.
    ''' </summary>
    Friend Shared Function ThroughDialog(form As Fenvovo.Form1, item As ToolStripMenuItem, dialog As FileDialog, file As String) As List(Of String)
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                    ' Types the name into the dialog's box and presses its Save or Open button.
                                                    Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                                    ' The file-name box and the Save/Open handler are
                                                    ' non-public members of FileDialog. Reflection
                                                    ' writes the name and calls the handler just as
                                                    ' pressing the button would.
                                                    CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                                                    GetType(FileDialog).GetMethod("OnClickOpenSaveButton", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                                                End Sub}
            item.PerformClick()
            ' Messages is read before Using disposes the Dialogs. Disposing stops only its timer,
            ' so the returned list stays intact.
            Return d.Messages
        End Using
    End Function

    <Fact>
    Public Sub ASavedCaseOpensAgainWithItsNotesAndComments()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "userfiles", "case.cml")
        form.casenum.Text = "CAL 1234" : form.plaintiff.Text = "Ann Doe" : form.childn1.Text = "Cy" : form.childn2.Text = "Di"
        form.Cbo_county.SelectedIndex = 3 : form.cbo_custody.SelectedIndex = 2
        form.Monthinc_m.Text = "5000" : form.Monthinc_d.Text = "3000" : form.health_ins_m.Text = "200"
        form.cbo_cme_m.SelectedIndex = 4
        form.plaintiff_city = "Rockville" : form.d_state_cli = 7
        ' Entering and leaving the child boxes runs the form's leave handling once, so the figures
        ' taken below are computed.
        form.childn1.Focus() : form.childn2.Focus()
        Note(form.Monthinc_m, form.btn_mif_m, "pay stubs")
        ' Notes are filed as field 1 for the mother's income and field 11 for her health
        ' insurance, which is what the reopened case must show.
        Note(form.health_ins_m, form.btn_hipf_m, "Smith & Co plan")
        Using d As New Dialogs With {.OnDialog = Sub(f)
                                                    ' The angle brackets check that the comment survives
                                                    ' the XML case file unchanged.
                                                    Fenvovo.My.MyProject.Forms.comments_dialog.TextBox1.Text = "agreed <in part>"
                                                    Fenvovo.My.MyProject.Forms.comments_dialog.Button1.PerformClick()
                                                End Sub}
            form.addcomments.PerformClick()
        End Using
        Dim before As String() = Figures(form)
        ' Custody index 2 gives the mother 0 nights. Rate index 4 on her 5000 yields 100, that is
        ' 2%, and before(6) holds her amount.
        Assert.Equal({"5000", "3000", "8000", "100", "0", "365"}, before.Take(6))
        Assert.NotEqual("", before(6))

        ' With no file in use, Save falls back to the dialog, and the chosen path becomes
        ' fileinuse.
        ThroughDialog(form, form.SaveToolStripMenuItem, form.SaveFileDialog1, file)
        Assert.Equal(file, Fenvovo.Module1.fileinuse)

        form.NewToolStripMenuItem.PerformClick()
        Assert.Equal("", form.casenum.Text & form.Monthinc_m.Text & form.childn1.Text & form.comments & Fenvovo.Module1.fileinuse)
        Assert.Equal(0, Fenvovo.Module1.footnotes.Count)
        ' New empties the case, comments, notes and fileinuse. It returns custody to Shared with
        ' the default 237 / 128 nights and today's date.
        Assert.Equal({"Shared", "237", "128", Format(Now, "MM/dd/yyyy")}, {form.cbo_custody.Text, form.overnights_m.Text, form.overnights_d.Text, form.Nowdate.Text})

        ThroughDialog(form, form.OpenToolStripMenuItem, form.OpenFileDialog1, file)
        Assert.Equal(file, Fenvovo.Module1.fileinuse)
        ' Values with no control of their own, plaintiff_city and d_state_cli, are restored too,
        ' as are the combo indices, every computed figure and the notes in field order.
        Assert.Equal({"CAL 1234", "Ann Doe", "Cy", "Di", "Rockville", "7", "agreed <in part>"},
                     {form.casenum.Text, form.plaintiff.Text, form.childn1.Text, form.childn2.Text, form.plaintiff_city, CStr(form.d_state_cli), form.comments})
        Assert.Equal({3, 2, 4}, {form.Cbo_county.SelectedIndex, form.cbo_custody.SelectedIndex, form.cbo_cme_m.SelectedIndex})
        Assert.Equal(before, Figures(form))
        Assert.Equal({"Form1", "1", "pay stubs", "Form1", "11", "Smith & Co plan"}, Notes())

        ' Save again: the file in use, no dialog.
        form.casenum.Text = "CAL 1235"
        ' No handler is set, so a dialog opening here would simply be closed. The file must
        ' nevertheless hold the new case number.
        Using d As New Dialogs
            form.SaveToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("<casenum>CAL 1235</casenum>", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub SaveAsCancelledOrWithoutItsFolderWritesNothing()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "userfiles", "kept.cml")
        form.casenum.Text = "CAL 1"
        ThroughDialog(form, form.SaveAsToolStripMenuItem, form.SaveFileDialog1, file)
        form.casenum.Text = "CAL 2"
        Using d As New Dialogs
            ' The default OnDialog closes the Save As dialog unanswered, which cancels it: the
            ' file still holds CAL 1.
            form.SaveAsToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("<casenum>CAL 1</casenum>", IO.File.ReadAllText(file))

        Dim userPath As String = Fenvovo.Module1.user_path
        Dim blocker As String = Path.Combine(ProgramFolder.Folder, "blocker")
        ' A plain file named blocker sits where a folder is needed, so the userfiles folder
        ' beneath it cannot be created. Save, with no file in use, reports the permission message
        ' instead of saving.
        IO.File.WriteAllText(blocker, "")
        Fenvovo.Module1.user_path = blocker & "\userfiles\"
        Fenvovo.Module1.fileinuse = ""
        Try
            Using d As New Dialogs
                form.SaveToolStripMenuItem.PerformClick()
                Assert.Equal({"There is a permission issue with your computer, please contact your system administrator to create new directory"}, d.Messages)
            End Using
        Finally
            ' user_path is module state, so it is put back even if the assertion fails.
            Fenvovo.Module1.user_path = userPath
        End Try
    End Sub

    <Fact>
    Public Sub ACaseThatCannotBeReadIsReportedAndNothingOfItStays()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "broken.cml")
        ' The file is well-formed XML holding only a case number. Open reports one message
        ' starting with Could not open and the path, and neither the case number nor fileinuse is
        ' kept.
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><Case><casenum>CAL 9</casenum></Case>")
        Assert.StartsWith("Could not open " & file, Assert.Single(ThroughDialog(form, form.OpenToolStripMenuItem, form.OpenFileDialog1, file)))
        Assert.Equal("", form.casenum.Text & Fenvovo.Module1.fileinuse)
    End Sub

    <Fact>
    Public Sub ACaseGivenAtStartReachesTheMainWindow()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "start.cml")
        form.casenum.Text = "CAL 7" : form.childn1.Text = "Cy" : form.Monthinc_m.Text = "4000" : form.Monthinc_d.Text = "2000"
        form.cbo_custody.SelectedIndex = 1 : form.cbo_cme_d.SelectedIndex = 2 : form.comments = "given at start"
        form.childn1.Focus() : form.casenum.Focus()
        Dim before As String() = Figures(form)
        ' coresave writes the case straight to the path, with no dialog.
        Fenvovo.Module1.coresave(file)

        ' As Sub main does: the case is read before the licence check, then the main window loads.
        Fenvovo.My.MyProject.Forms.Form1 = Nothing
        Fenvovo.Module1.fileinuse = Fenvovo.Module1.core_retrieve(file)
        form = Fenvovo.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Assert.Equal({"CAL 7", "Sole Mother", "1.0%", "given at start", file},
                     {form.casenum.Text, form.cbo_custody.Text, form.cbo_cme_d.Text, form.comments, Fenvovo.Module1.fileinuse})
        Assert.Equal(before, Figures(form))
    End Sub

    <Fact>
    Public Sub ALegacyWorksheetOpens()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim file As String = Path.Combine(ProgramFolder.Folder, "old.sas")
        Dim sheet As New Fenvovo.Module1.wrksheet
        sheet.Initialize()
        ' Every slot from 0 to 500 is set to an empty string first, so each one has a value when
        ' FilePut writes the structure to the binary file.
        For i As Integer = 0 To 500 : sheet.MDform(i) = "" : Next
        sheet.MDform(0) = "CAL 99" : sheet.MDform(1) = "Eve Roe" : sheet.MDform(3) = "4000" : sheet.MDform(4) = "2000"
        sheet.MDform(25) = "False" : sheet.MDform(27) = "Flo" : sheet.MDform(39) = "old comment" : sheet.MDform(42) = "1"
        ' Slot 45 gives the mother 200 nights, and the father's box comes out as 365 - 200 = 165.
        sheet.MDform(43) = "5" : sheet.MDform(44) = "0" : sheet.MDform(45) = "200" : sheet.MDform(47) = "False" : sheet.MDform(48) = "True"
        ' Notes: (form, old field number, text) triples from 101 on; 99 holds their length.
        sheet.MDform(99) = "6"
        sheet.MDform(101) = "Form1" : sheet.MDform(102) = "3" : sheet.MDform(103) = "old note"
        sheet.MDform(104) = "Form1" : sheet.MDform(105) = "9" : sheet.MDform(106) = "second"
        FileOpen(7, file, OpenMode.Binary)
        FilePut(7, sheet)
        FileClose(7)

        ThroughDialog(form, form.OpenToolStripMenuItem, form.OpenFileDialog1, file)
        Assert.Equal(file, Fenvovo.Module1.fileinuse)
        Assert.Equal({"CAL 99", "Eve Roe", "4000", "2000", "Flo", "old comment", "Caroline County, Maryland", "200", "165", "False", "True"},
                     {form.casenum.Text, form.plaintiff.Text, form.Monthinc_m.Text, form.Monthinc_d.Text, form.childn1.Text, form.comments,
                      form.Cbo_county.Text, form.overnights_m.Text, form.overnights_d.Text, CStr(form.circuit.Checked), CStr(form.district.Checked)})
        ' The adjusted income is computed after the read.
        Assert.Equal("4000", form.actual_adj_inc_m.Text)
        ' Old field numbers are renumbered on reading: the notes filed under 3 and 9 come back as
        ' 1 and 5.
        Assert.Equal({"Form1", "1", "old note", "Form1", "5", "second"}, Notes())
    End Sub

    <Fact>
    Public Sub ANoteIsFiledPerFieldAndShownAgain()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Note(form.health_ins_m, form.btn_hipf_m, "plan")
        ' The first note for a field returns an empty string. The second shows the first note and
        ' replaces it, so only one triple per field remains.
        Assert.Equal("", Note(form.Monthinc_m, form.btn_mif_m, "first"))
        Assert.Equal("first", Note(form.Monthinc_m, form.btn_mif_m, "pay stubs"))
        ' Done files one note per field, in field order; Cancel changes nothing.
        Assert.Equal({"Form1", "1", "pay stubs", "Form1", "11", "plan"}, Notes())
        ' Cancel still shows the stored note, and the count stays at six, that is two triples.
        Assert.Equal("plan", Note(form.health_ins_m, form.btn_hipf_m))
        Assert.Equal(6, Fenvovo.Module1.footnotes.Count)
    End Sub

    <Fact>
    Public Sub TheSettingsComeBackAtTheNextStart()
        ' FTPHOST is a shared setting, so it is saved here and restored in Finally whatever the
        ' close does.
        Dim host As Object = Fenvovo.My.MySettings.Default("FTPHOST")
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim runs As Long = Fenvovo.Module1.timesrun
        form.preparer.Text = "J. Clerk"
        form.Cbo_county.SelectedIndex = 4
        Try
            Fenvovo.My.MySettings.Default("FTPHOST") = "127.0.0.1"
            ' Answer No replies No to any message box raised while the window closes.
            Using d As New Dialogs With {.Answer = DialogResult.No}
                form.Close()
            End Using
        Finally
            Fenvovo.My.MySettings.Default("FTPHOST") = host
        End Try
        ' Closing the main window writes the preparer into the settings file.
        Assert.Contains("<preparer>J. Clerk</preparer>", IO.File.ReadAllText(settings))

        form = ProgramFolder.NewForm1()
        ' A new main window reads the preparer and county back and counts one more run.
        Assert.Equal({"J. Clerk", "Calvert County, Maryland", CStr(runs + 1)}, {form.preparer.Text, form.Cbo_county.Text, CStr(Fenvovo.Module1.timesrun)})

        File.Delete(settings)
        form = ProgramFolder.NewForm1()
        ' Without the file the defaults apply: no preparer, Montgomery County and a run count of
        ' 0.
        Assert.Equal({"", "Montgomery County, Maryland", "0"}, {form.preparer.Text, form.Cbo_county.Text, CStr(Fenvovo.Module1.timesrun)})
    End Sub
End Class
