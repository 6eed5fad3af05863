' Click handlers for the data-entry fields, a PDF export, and buttons that open Form2. Each field
' click first calls clear_fnotes and then enter_fnotes with the form's active control. Income and
' expense fields also show their pair of side buttons and record the field in notescreen.fm1_index
' and fm1_control, so later code knows which field those buttons act on. Fields ending in _m and
' _d form parallel sets, and the export picks one set according to the wife_cli or husb_cli check
' box. Option Strict Off lets Object values such as Tag be assigned without explicit casts.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports SKCOMLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passes Me.ActiveControl rather than sender, so enter_fnotes receives whatever the form
    ''' reports as focused, which after a click on this field is normally the field itself.
    ''' clear_fnotes runs first so the previous field's state is reset before the new field is
    ''' entered.
    ''' </summary>
    Private Sub bday2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday2.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    ''' <summary>
    ''' Same clear-then-enter sequence as bday2; the child name and birthday handlers below differ
    ''' only in the event they handle.
    ''' </summary>
    Private Sub childn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn3.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub bday3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday3.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub childn4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn4.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub bday4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday4.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub childn5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn5.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub bday5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday5.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub childn6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn6.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub bday6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday6.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    ''' <summary>
    ''' Beyond the usual clear-then-enter step, shows the two buttons tied to this field and stores
    ''' its Tag and the control itself. Buttons shown here are not hidden again in this handler, so
    ''' clearing them is left to whatever clear_fnotes or other code does.
    ''' </summary>
    Private Sub Monthinc_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_mif_m.Visible = True
        btn_mic_m.Visible = True
        ' Tag is an Object, and it is copied as-is into fm1_index, relying on Option Strict Off
        ' for any conversion. The field's Tag therefore has to hold a value that fm1_index can
        ' accept.
        notescreen.fm1_index = Monthinc_m.Tag
        fm1_control = Monthinc_m
    End Sub

    ''' <summary>
    ''' Mirror of Monthinc_m for the _d column, using the _d button pair.
    ''' </summary>
    Private Sub Monthinc_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_mif_d.Visible = True
        btn_mic_d.Visible = True
        notescreen.fm1_index = Monthinc_d.Tag
        fm1_control = Monthinc_d
    End Sub
    ''' <summary>
    ''' Same pattern for the existing child support field: its two buttons are revealed and the
    ''' field becomes the current fm1 target.
    ''' </summary>
    Private Sub existing_child_supp_pay_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_ecspf_m.Visible = True
        btn_ecspc_m.Visible = True
        notescreen.fm1_index = existing_child_supp_pay_m.Tag
        fm1_control = existing_child_supp_pay_m
    End Sub


    Private Sub existing_child_supp_pay_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_ecspf_d.Visible = True
        btn_ecspc_d.Visible = True
        notescreen.fm1_index = existing_child_supp_pay_d.Tag
        fm1_control = existing_child_supp_pay_d
    End Sub
    ''' <summary>
    ''' Same pattern for alimony paid; the _m and _d handlers differ only in which controls they
    ''' touch.
    ''' </summary>
    Private Sub alimony_paid_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_apf_m.Visible = True
        btn_apc_m.Visible = True
        notescreen.fm1_index = alimony_paid_m.Tag
        fm1_control = alimony_paid_m
    End Sub


    Private Sub alimony_paid_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_apf_d.Visible = True
        btn_apc_d.Visible = True
        notescreen.fm1_index = alimony_paid_d.Tag
        fm1_control = alimony_paid_d
    End Sub

    ''' <summary>
    ''' Same pattern for alimony awarded.
    ''' </summary>
    Private Sub alimony_award_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aatcf_m.Visible = True
        btn_aatcc_m.Visible = True
        notescreen.fm1_index = alimony_award_m.Tag
        fm1_control = alimony_award_m
    End Sub

    ''' <summary>
    ''' This _d handler shows the pair of buttons whose names end in _f, not _d, alongside the
    ''' alimony_award_d field.
    ''' </summary>
    Private Sub alimony_award_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aatcf_f.Visible = True
        btn_aatcc_f.Visible = True
        notescreen.fm1_index = alimony_award_d.Tag
        fm1_control = alimony_award_d
    End Sub
    ''' <summary>
    ''' The adjusted income and overnights fields only run the clear-then-enter step and set no fm1
    ''' target, so fm1_index and fm1_control keep whatever the last income or expense click left
    ''' there.
    ''' </summary>
    Private Sub actual_adj_inc_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub actual_adj_inc_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub overnights_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    Private Sub overnights_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    ''' <summary>
    ''' Same show-buttons-and-set-target pattern as the income fields, applied to the work-related
    ''' child care expense fields.
    ''' </summary>
    Private Sub wrcce_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_wrccef_m.Visible = True
        btn_wrccec_m.Visible = True
        notescreen.fm1_index = wrcce_m.Tag
        fm1_control = wrcce_m
    End Sub

    Private Sub wrcce_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_wrccef_d.Visible = True
        btn_wrccec_d.Visible = True
        notescreen.fm1_index = wrcce_d.Tag
        fm1_control = wrcce_d
    End Sub

    ''' <summary>
    ''' Same pattern for the extraordinary medical expense fields.
    ''' </summary>
    Private Sub exmedex_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_emef_m.Visible = True
        btn_emec_m.Visible = True
        notescreen.fm1_index = exmedex_m.Tag
        fm1_control = exmedex_m
    End Sub

    Private Sub exmedex_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_emef_d.Visible = True
        btn_emec_d.Visible = True
        notescreen.fm1_index = exmedex_d.Tag
        fm1_control = exmedex_d
    End Sub

    ''' <summary>
    ''' Same pattern for the health insurance fields.
    ''' </summary>
    Private Sub health_ins_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_hipf_m.Visible = True
        btn_hipc_m.Visible = True
        notescreen.fm1_index = health_ins_m.Tag
        fm1_control = health_ins_m
    End Sub

    Private Sub health_ins_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_hipf_d.Visible = True
        btn_hipc_d.Visible = True
        notescreen.fm1_index = health_ins_d.Tag
        fm1_control = health_ins_d
    End Sub
    ''' <summary>
    ''' Same pattern for the additional expense fields.
    ''' </summary>
    Private Sub addexp_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aef_m.Visible = True
        btn_aec_m.Visible = True
        notescreen.fm1_index = addexp_m.Tag
        fm1_control = addexp_m
    End Sub

    Private Sub addexp_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aef_d.Visible = True
        btn_aec_d.Visible = True
        notescreen.fm1_index = addexp_d.Tag
        fm1_control = addexp_d
    End Sub
    ''' <summary>
    ''' Sets the fm1 target like the fields above but reveals no buttons, so only code that reads
    ''' fm1_index or fm1_control reacts to this field.
    ''' </summary>
    Private Sub rec_child_sup_m_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_m.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        notescreen.fm1_index = rec_child_sup_m.Tag
        fm1_control = rec_child_sup_m
    End Sub

    Private Sub rec_child_sup_d_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_d.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        notescreen.fm1_index = rec_child_sup_d.Tag
        fm1_control = rec_child_sup_d
    End Sub
    ''' <summary>
    ''' Preparer and date fields only run the clear-then-enter step.
    ''' </summary>
    Private Sub preparer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles preparer.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub Nowdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nowdate.Click
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub

    ''' <summary>
    ''' MsgBox with style 0 shows only an OK button and blocks until it is dismissed, so the browser
    ''' opens on the password-recovery page only after the user acknowledges the reminder.
    ''' </summary>
    Private Sub LostPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Please remember to use the License ID and password in the email to activate the product", 0)
        BrowserExec.LaunchNewBrowser("http://secure.softwarekey.com/solo/customers/forgotpw.asp")
    End Sub

    ''' <summary>
    ''' Opens Form2 modally without choosing a tab first, unlike Button2 and Button3.
    ''' </summary>
    Private Sub Form9202ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Form9202ToolStripMenuItem1.Click
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the main form's values into named fields of the loaded PDF form and writes the result
    ''' to output.pdf in Module1.sasifolder. Field names must match the PDF exactly, including the
    ''' space in "Birthdate 3".
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AxgtPDFDocumentX1.ActivateLicense("YOUR-PDFTOOLKIT-LICENSE-KEY")
        ' Turned off before SaveToFile so that saving only writes the file.
        AxgtPDFDocumentX1.OpenAfterSave = False

        AxgtPDFDocumentX1.GetFormFieldByName("Text2").FieldValue = Cbo_county.Text
        AxgtPDFDocumentX1.GetFormFieldByName("Text3").FieldValue = casenum.Text
        AxgtPDFDocumentX1.GetFormFieldByName("Text4").FieldValue = plaintiff.Text
        ' Address and city lines are built by joining the parts with two spaces. An empty part
        ' still leaves its spaces in the result.
        AxgtPDFDocumentX1.GetFormFieldByName("Text5").FieldValue = plaintiff_addr & "  " & plaintiff_apt
        AxgtPDFDocumentX1.GetFormFieldByName("Text6").FieldValue = plaintiff_city & "  " & P_state_text & "  " & plaintiff_zip
        AxgtPDFDocumentX1.GetFormFieldByName("Text7").FieldValue = defendant.Text
        AxgtPDFDocumentX1.GetFormFieldByName("Text8").FieldValue = defendant_addr & "  " & defendant_apt
        AxgtPDFDocumentX1.GetFormFieldByName("Text9").FieldValue = defendant_city & "  " & d_state_text & "  " & defendant_zip
        ' Text10 takes the client's name. If both boxes are checked, the husb_cli block runs
        ' second and its value wins. If neither is checked, Text10 is not set.
        If wife_cli.Checked Then
            AxgtPDFDocumentX1.GetFormFieldByName("Text10").FieldValue = plaintiff.Text
        End If
        If husb_cli.Checked Then
            AxgtPDFDocumentX1.GetFormFieldByName("Text10").FieldValue = defendant.Text
        End If
        AxgtPDFDocumentX1.GetFormFieldByName("Text11").FieldValue = relationship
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
        ' Only the client's column (_m for wife_cli, _d for husb_cli) goes into the income and
        ' expense fields. If both boxes are checked, the _d block runs last and overwrites every
        ' field the _m block set.
        If wife_cli.Checked Then
            AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome").FieldValue = Monthinc_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid").FieldValue = existing_child_supp_pay_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid").FieldValue = alimony_paid_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive").FieldValue = alimony_award_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("NetIncome").FieldValue = actual_adj_inc_m.Text
            ' Text29 and Text30 take ali_paid and ali_recv in both branches, so they do not depend
            ' on which client box is checked.
            AxgtPDFDocumentX1.GetFormFieldByName("Text29").FieldValue = ali_paid
            AxgtPDFDocumentX1.GetFormFieldByName("Text30").FieldValue = ali_recv
            AxgtPDFDocumentX1.GetFormFieldByName("HealthIns").FieldValue = health_ins_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("ChildCare").FieldValue = wrcce_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed").FieldValue = exmedex_m.Text
            AxgtPDFDocumentX1.GetFormFieldByName("School").FieldValue = addexp_m.Text
            ' Val reads the leading number of each text and gives 0 when there is none, so blank
            ' or non-numeric boxes add nothing. For example, "150", "200.50", "" and "abc" give
            ' 150 + 200.5 + 0 + 0 = 350.5, written as "350.5". Val also stops at a comma, so
            ' "1,200" counts as 1.
            AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses").FieldValue = CStr(Val(health_ins_m.Text) + Val(wrcce_m.Text) + Val(exmedex_m.Text) + Val(addexp_m.Text))
        End If
        If husb_cli.Checked Then
            AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome").FieldValue = Monthinc_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid").FieldValue = existing_child_supp_pay_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid").FieldValue = alimony_paid_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive").FieldValue = alimony_award_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("NetIncome").FieldValue = actual_adj_inc_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("Text29").FieldValue = ali_paid
            AxgtPDFDocumentX1.GetFormFieldByName("Text30").FieldValue = ali_recv
            AxgtPDFDocumentX1.GetFormFieldByName("HealthIns").FieldValue = health_ins_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("ChildCare").FieldValue = wrcce_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed").FieldValue = exmedex_d.Text
            AxgtPDFDocumentX1.GetFormFieldByName("School").FieldValue = addexp_d.Text
            ' Same total as the _m branch, computed from the _d expense boxes.
            AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses").FieldValue = CStr(Val(health_ins_d.Text) + Val(wrcce_d.Text) + Val(exmedex_d.Text) + Val(addexp_d.Text))
        End If
        ' Saved under a fixed file name in sasifolder, so every export uses the same path.
        AxgtPDFDocumentX1.SaveToFile(Module1.sasifolder & "\output.pdf")
    End Sub

    ''' <summary>
    ''' The tab is selected before ShowDialog so the modal Form2 opens on TabPage1. Control returns
    ''' here only after the dialog closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.TabControl1.SelectedTab = Form2.TabPage1
        Form2.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same as Button2 but opens Form2 on TabPage2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form2.TabControl1.SelectedTab = Form2.TabPage2
        Form2.ShowDialog()
    End Sub

End Class
