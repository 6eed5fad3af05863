' Handles the main form's custody, alimony, reset, help, update, renewal and footnote events, and
' fills a financial PDF from the form. The custody handler and mnunew share lasttype and the saved
' overnight pair overnightx_m/overnightx_d. These keep a shared arrangement's overnights while a
' sole arrangement locks them at 365 and 0. Both paths lead into countkids, which recounts the
' children and then calls Module1.update to recompute. The PDF filler reads the form's boxes and
' the client checkboxes, writes them into a template, saves a copy and shows it in the PDF viewer.
Imports SKCLNET
Imports System.IO

Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Works as a small state machine on lasttype: True means a sole arrangement is showing and the
  ''' overnight boxes are locked, False means a shared one is showing and they can be edited. Each
  ''' pair of blocks tests a different combo text, so only one pair acts on a given selection. The
  ''' blocks run one after another rather than as one ElseIf chain, so a later block sees the
  ''' lasttype an earlier one set; they still cannot both act, because their texts differ.
  ''' </summary>
  Private Sub cbo_custody_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_custody.SelectedIndexChanged

    If cbo_custody.Text = "Shared" And Not lasttype Then
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"

      ' Shared to shared: a nonzero saved value means a shared split was stashed earlier, so it
      ' comes back. Otherwise the defaults 237 and 128 are used, which add up to 365.
      If overnightx_m <> 0 Then
        overnights_m.Text = overnightx_m
        overnights_d.Text = overnightx_d
      Else
        overnights_m.Text = 237
        overnights_d.Text = 128
      End If
      overnights_m.ReadOnly = False
      overnights_d.ReadOnly = False


    ElseIf cbo_custody.Text = "Shared" And lasttype = True Then
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"

      ' Sole to shared: the split saved when the sole arrangement was picked is restored, and
      ' lasttype is cleared so the boxes count as shared again.
      lasttype = False
      overnights_m.Text = overnightx_m
      overnights_d.Text = overnightx_d
      overnights_m.ReadOnly = False
      overnights_d.ReadOnly = False

    End If

    If cbo_custody.Text = "Sole Mother" And Not lasttype Then
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"
      ' Shared to sole: the current split is saved before being overwritten with 365/0, so
      ' returning to Shared can restore it.
      overnightx_m = overnights_m.Text
      overnightx_d = overnights_d.Text
      overnights_m.Text = 365
      overnights_d.Text = 0
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True

    ElseIf cbo_custody.Text = "Sole Mother" And lasttype = True Then
      ' Sole to sole: the saved values are not touched here, so the shared split saved on the
      ' first switch survives moving between sole arrangements.
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"
      overnights_m.Text = 365
      overnights_d.Text = 0
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True
    End If

    If cbo_custody.Text = "Sole Father" And Not lasttype Then
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"
      overnightx_m = overnights_m.Text
      overnightx_d = overnights_d.Text
      overnights_m.Text = 0
      overnights_d.Text = 365
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True

    ElseIf cbo_custody.Text = "Sole Father" And lasttype = True Then
      Label22.Text = "Mother"
      Label23.Text = "Father"
      Label3.Text = "Plaintiff's Name"
      Label4.Text = "Defendant's Name"
      overnights_m.Text = 0
      overnights_d.Text = 365
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True
    End If

    ' Same rules as the Shared blocks above; only the labels change to the Parent 1/Parent 2
    ' wording.
    If cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" And Not lasttype Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"

      If overnightx_m <> 0 Then
        overnights_m.Text = overnightx_m
        overnights_d.Text = overnightx_d
      Else
        overnights_m.Text = 237
        overnights_d.Text = 128
      End If
      overnights_m.ReadOnly = False
      overnights_d.ReadOnly = False


    ElseIf cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" And lasttype = True Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"

      lasttype = False
      overnights_m.Text = overnightx_m
      overnights_d.Text = overnightx_d
      overnights_m.ReadOnly = False
      overnights_d.ReadOnly = False

    End If

    ' Same rules as Sole Mother, with Parent 1 holding all 365 overnights.
    If cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" And Not lasttype Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"
      overnightx_m = overnights_m.Text
      overnightx_d = overnights_d.Text
      overnights_m.Text = 365
      overnights_d.Text = 0
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True

    ElseIf cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" And lasttype = True Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"
      overnights_m.Text = 365
      overnights_d.Text = 0
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True
    End If

    ' Same rules as Sole Father, with Parent 2 holding all 365 overnights.
    If cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" And Not lasttype Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"
      overnightx_m = overnights_m.Text
      overnightx_d = overnights_d.Text
      overnights_m.Text = 0
      overnights_d.Text = 365
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True

    ElseIf cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" And lasttype = True Then
      Label22.Text = "Parent 1"
      Label23.Text = "Parent 2"
      Label3.Text = "Plaintiff's Name (Parent 1)"
      Label4.Text = "Defendant's Name (Parent 2)"
      overnights_m.Text = 0
      overnights_d.Text = 365
      lasttype = True
      overnights_m.ReadOnly = True
      overnights_d.ReadOnly = True
    End If
    ' Runs after the overnights are set, so the recount and Module1.update see the new split.
    countkids()
    lblShowText.Visible = False
    If cbo_custody.Text = "Sole Mother" OrElse cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" Then
      ' The range is open at both ends, so 1000 shows the label and zeroes the other parent's
      ' received support, while 0 or 1250 leaves both alone. update_mom is called only after that
      ' box is zeroed.
      If Val(adj_comb_inc.Text) > 0 And Val(adj_comb_inc.Text) < 1250 Then
        lblShowText.Visible = True
        rec_child_sup_d.Text = "0"
        update_mom()
      End If
    ElseIf cbo_custody.Text = "Sole Father" OrElse cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" Then
      If Val(adj_comb_inc.Text) > 0 And Val(adj_comb_inc.Text) < 1250 Then
        lblShowText.Visible = True
        rec_child_sup_m.Text = "0"
        update_dad()
      End If
    End If

  End Sub

  Private Sub alimony_award_m_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_m.TextChanged
    ' Each alimony box writes the negation of the other, so the pair always holds x and -x. For
    ' example, 800 in one box gives -800 in the other. A box is written only when its value differs,
    ' so the box being typed in keeps its text ("8.", "-" or blank). Val treats text that is not a
    ' number as 0.
    If Val(alimony_award_d.Text) <> -Val(alimony_award_m.Text) Then alimony_award_d.Text = -Val(alimony_award_m.Text)
  End Sub

  Private Sub alimony_award_d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alimony_award_d.TextChanged
    ' Mirrors the handler above. Because a box is written only when the pair disagrees, the
    ' TextChanged event raised by that write finds the pair consistent and the two handlers stop
    ' instead of calling each other forever.
    If Val(alimony_award_m.Text) <> -Val(alimony_award_d.Text) Then alimony_award_m.Text = -Val(alimony_award_d.Text)
  End Sub

  Private Sub addcomments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addcomments.Click
    Call comments_dialog.ShowDialog()
  End Sub

  ''' <summary>
  ''' counts the number of children in the combined worksheet
  ''' </summary>
  Public Sub countkids()
    'provides reference that event was handled

    countu = countu + 1
    ' Reset first, so repeated calls recount from scratch instead of adding up. The result runs
    ' from 0 to 6, one for each child name box that is not blank after trimming; for example
    ' "Ann", "   " and "Bo" give 2.
    kids = 0
    If Len(Trim(childn1.Text)) > 0 Then
      kids = kids + 1
    End If
    If Len(Trim(childn2.Text)) > 0 Then
      kids = kids + 1
    End If
    If Len(Trim(childn3.Text)) > 0 Then
      kids = kids + 1
    End If
    If Len(Trim(childn4.Text)) > 0 Then
      kids = kids + 1
    End If
    If Len(Trim(childn5.Text)) > 0 Then
      kids = kids + 1
    End If
    If Len(Trim(childn6.Text)) > 0 Then
      kids = kids + 1
    End If
    ' Must come after kids is set, since the recalculation runs on the fresh count.
    Call Module1.update() 'update calcs
  End Sub
  Public Sub mnunew()

    Dim td As TextBox
    ' Me.Controls holds only the form's direct children, so text boxes inside panels or group
    ' boxes are not reached by this loop.
    For Each ctl As Control In Me.Controls
      If TypeOf ctl Is TextBox Then
        td = ctl
        td.Text = ""
      End If
    Next ctl

    comb_inc.Text = ""
    adj_comb_inc.Text = ""
    comments = ""
    ' The loop bound is read once. Removing item 1 each time therefore empties the 1-based
    ' collection no matter how many items it started with.
    For z As Integer = 1 To footnotes.Count
      footnotes.Remove(1)
    Next

    ' Cleared before SelectedIndex changes, since that change can raise
    ' cbo_custody_SelectedIndexChanged, which branches on lasttype. The handler does not run if
    ' the index is already 0.
    lasttype = False
    cbo_custody.SelectedIndex = 0 'reset custody arrangement
    cbo_cme_m.SelectedIndex = 0
    cbo_cme_d.SelectedIndex = 0
    ' Set after the combo reset so these defaults and the zeroed saved pair win over anything the
    ' custody handler wrote while it ran.
    overnights_m.Text = 237 'reset overnights
    overnights_d.Text = 128
    overnightx_m = 0 'reset overnights
    overnightx_d = 0
    lasttype = False
    SaveFileDialog1.FileName = ""
    fileinuse = ""
    OpenFileDialog1.InitialDirectory = user_path
    SaveFileDialog1.InitialDirectory = user_path
    ' Stamps today's date, for example 03/07/2024 style month/day/year.
    Nowdate.Text = Format(Now, "MM/dd/yyyy")
  End Sub

  Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    ' The PDF is looked up next to the running executable, not in sasifolder.
    AxPdfBox1.FileName = Path.GetDirectoryName(Application.ExecutablePath) + "\FL12-201.pdf"
    AxPdfBox1.Show()
  End Sub

  Private Sub ContentsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem1.Click
    Call ShowHelpContents(1)
  End Sub

  Public Sub ShowHelpContents(ByVal intHelpFile As Short)
    Dim intRunHelp As Integer
    Dim Hndle As Integer
    ' Hndle is never assigned, so the help call gets owner 0. sHFile maps the index to a help file
    ' path, and a return of 0 means the help window could not be opened.
    intRunHelp = HtmlHelp(Hndle, sHFile(intHelpFile), 1, 0)
    If intRunHelp = 0 Then
      MsgBox("Error in opening Help file." & vbCrLf & "Help File #" & intHelpFile, MsgBoxStyle.Critical, "Ruby Help File Contents")
    End If
  End Sub

  Private Sub SearchToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem1.Click
    Call ShowHelpSearch(1)
  End Sub

  ' For the Short Form Financial
  Private Sub Form9202ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    AxgtPDFDocumentX1.ActivateLicense("YOUR-PDFTOOLKIT-LICENSE-KEY")
    ' The template is loaded from sasifolder, and the filled copy is later saved beside it under a
    ' fixed name.
    AxgtPDFDocumentX1.LoadFromFile(sasifolder + "\Short Form Financial.pdf")
    AxgtPDFDocumentX1.OpenAfterSave = False
    AxgtPDFDocumentX1.ShowSetupDialog = False

    'ITEM 1 - Parties
    AxgtPDFDocumentX1.GetFormFieldByName("Text2").FieldValue = Cbo_county.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text3").FieldValue = casenum.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text4").FieldValue = plaintiff.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text5").FieldValue = plaintiff_addr + "  " + plaintiff_apt
    AxgtPDFDocumentX1.GetFormFieldByName("Text6").FieldValue = plaintiff_city + "  " + P_state_text + "  " + plaintiff_zip
    AxgtPDFDocumentX1.GetFormFieldByName("Text7").FieldValue = defendant.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text8").FieldValue = defendant_addr + "  " + defendant_apt
    AxgtPDFDocumentX1.GetFormFieldByName("Text9").FieldValue = defendant_city + "  " + d_state_text + "  " + defendant_zip

    'item3 client
    If wife_cli.Checked = True Then
      ' If both client boxes are checked, the defendant's name is written second and stays.
      AxgtPDFDocumentX1.GetFormFieldByName("Text10").FieldValue = plaintiff.Text
    End If
    If husb_cli.Checked = True Then
      AxgtPDFDocumentX1.GetFormFieldByName("Text10").FieldValue = defendant.Text
    End If

    'ITEM 4 - Relationship
    AxgtPDFDocumentX1.GetFormFieldByName("Text11").FieldValue = relationship

    'ITEM 4 - Children
    AxgtPDFDocumentX1.GetFormFieldByName("Text12").FieldValue = childn1.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text13").FieldValue = childn2.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text14").FieldValue = childn3.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text15").FieldValue = childn4.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text16").FieldValue = childn5.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Text17").FieldValue = childn6.Text

    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate1").FieldValue = bday1.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate 3").FieldValue = bday3.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate5").FieldValue = bday5.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate2").FieldValue = bday2.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate4").FieldValue = bday4.Text
    AxgtPDFDocumentX1.GetFormFieldByName("Birthdate6").FieldValue = bday6.Text

    'wife
    If wife_cli.Checked = True Then

      ' The client checkboxes choose which parent's column fills the income and expense fields. If
      ' neither is checked, those fields keep whatever the template holds.
      AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome").FieldValue = Monthinc_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid").FieldValue = existing_child_supp_pay_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid").FieldValue = alimony_paid_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive").FieldValue = alimony_award_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("NetIncome").FieldValue = actual_adj_inc_m.Text

      ' Alimony (wife)
      AxgtPDFDocumentX1.GetFormFieldByName("Text29").FieldValue = ali_paid
      AxgtPDFDocumentX1.GetFormFieldByName("Text30").FieldValue = ali_recv
      AxgtPDFDocumentX1.GetFormFieldByName("HealthIns").FieldValue = health_ins_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("ChildCare").FieldValue = wrcce_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed").FieldValue = exmedex_m.Text
      AxgtPDFDocumentX1.GetFormFieldByName("School").FieldValue = addexp_m.Text
      ' Val turns blank or non-numeric text into 0, so 200, 150, blank and 50 give 400.
      AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses").FieldValue = Val(health_ins_m.Text) + Val(wrcce_m.Text) + Val(exmedex_m.Text) + Val(addexp_m.Text)

    End If

    'husband
    If husb_cli.Checked = True Then

      AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome").FieldValue = Monthinc_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid").FieldValue = existing_child_supp_pay_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid").FieldValue = alimony_paid_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive").FieldValue = alimony_award_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("NetIncome").FieldValue = actual_adj_inc_d.Text

      '  Alimony (husband)
      AxgtPDFDocumentX1.GetFormFieldByName("Text29").FieldValue = ali_paid
      AxgtPDFDocumentX1.GetFormFieldByName("Text30").FieldValue = ali_recv

      AxgtPDFDocumentX1.GetFormFieldByName("HealthIns").FieldValue = health_ins_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("ChildCare").FieldValue = wrcce_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed").FieldValue = exmedex_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("School").FieldValue = addexp_d.Text
      AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses").FieldValue = Val(health_ins_d.Text) + Val(wrcce_d.Text) + Val(exmedex_d.Text) + Val(addexp_d.Text)

    End If

    ' The viewer is pointed at the saved copy, so it shows the filled fields rather than the
    ' template.
    AxgtPDFDocumentX1.SaveToFile(sasifolder + "\short_output.pdf")
    AxPdfBox1.FileName = sasifolder + "\short_output.pdf"
    AxPdfBox1.Show()

  End Sub

  Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
    ' Nothing happens unless getupdateR returns True. After that, the updater must already exist
    ' in sasifolder.
    If getupdateR() Then
      If File.Exists(sasifolder + "\updateR.exe") Then
        Dim updaterProcess As New Process
        Dim updaterStartInfo As New ProcessStartInfo
        updaterStartInfo.UseShellExecute = True          'Shell
        ' With ErrorDialog set, Windows shows its own dialog if the file cannot be started. The
        ' catch below still gets the exception, for example when the elevation prompt is declined.
        updaterStartInfo.ErrorDialog = True
        updaterStartInfo.Verb = "runas" 'this will launch admin, but ifshell=false it won't work.
        updaterStartInfo.FileName = sasifolder + "\updateR.exe"
        ' Without this, Exited is never raised and OnProcessExit would not run.
        updaterProcess.EnableRaisingEvents = True
        AddHandler updaterProcess.Exited, AddressOf OnProcessExit

        updaterProcess.StartInfo = updaterStartInfo
        Try
          updaterProcess.Start()
        Catch ex As Exception
          MsgBox("insufficient permissions to launch update" + vbNewLine + ex.Message)
        End Try

      Else
        MsgBox("Could not retrieve an update")
      End If
    End If
  End Sub

  'called when updater.exe is exited -- may not be necessary to check exit code
  Private Sub OnProcessExit(ByVal sender As Object, ByVal e As EventArgs)
    Dim exitedProcess As Process
    ' Exited is raised on a thread-pool thread, because no SynchronizingObject is set on the
    ' process.
    exitedProcess = CType(sender, Process)
    ' Shown on every exit, whatever the updater's outcome. The Process object is disposed
    ' afterwards, since nothing else keeps it.
    MsgBox("Your Windows firewall maybe preventing the updater from running. Contact your computer administrator")
    exitedProcess.Dispose()
  End Sub

  Private Sub AboutLandarexCalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutLandarexCalcToolStripMenuItem.Click
    AboutBox1.ShowDialog()
  End Sub

  Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click


  End Sub

  ''' <summary>
  ''' Prints the old hard and soft expiration dates to the debug output
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
    Dim year As Long
    Dim month As Long
    Dim day As Long
    Debug.Print("OLD Hard expiration date")
    ' day, month and year are filled by the call and then reused by the second call, so each line
    ' printed reflects only the call just before it.
    LFile1.GetVarDate(SKGETVARDATE.SKGETVARDATE_EXPIRE, day, month, year)
    Debug.Print(day & "/" & month & "/" & year)

    Debug.Print("Old soft expiration date")
    LFile1.GetVarDate(SKGETVARDATE.SKGETVARDATE_EXPIRENORMAL, day, month, year)
    Debug.Print(day & "/" & month & "/" & year)
  End Sub

  Private Sub RenewSubscriptionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenewSubscriptionToolStripMenuItem.Click
    Dim msgform As String
    Dim msgcaption As String
    Dim msgresponse As MsgBoxResult
    msgform = "You will be redirected to the renewal web page. When complete the " & vbCrLf & "program will update the subscription date the next time it starts"
    msgcaption = "Software Renewal Prompt"
    msgresponse = MsgBox(msgform, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, msgcaption)

    Dim url As String
    url = "https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=YOUR_PRODUCT_OPTION_ID&RuleLicenseID=YOUR_RULE_LICENSE_ID"
    ' The browser opens the renewal page with the numeric customer ID from LFile1 appended as the
    ' last query value.
    BrowserExec.LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=YOUR_PRODUCT_OPTION_ID&RuleLicenseID=" & LFile1.GetVarNum(SKGETVARNUM.SKGETVARNUM_CUSTOMERID))
  End Sub

  Private Sub casenum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles casenum.Click
    ' Clearing runs first, so only the entries for the control now active are added. Clicking a
    ' text box gives it focus before Click fires, so ActiveControl is normally the box that was
    ' clicked.
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

  Private Sub plaintiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plaintiff.Click
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

  Private Sub defendant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles defendant.Click
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

  Private Sub childn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles childn1.Click
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

  Private Sub bday1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bday1.Click
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

  Private Sub childn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles childn2.Click
    clear_fnotes()
    enter_fnotes(ActiveControl)
  End Sub

End Class
