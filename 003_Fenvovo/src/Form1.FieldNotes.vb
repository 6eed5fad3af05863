' Handles the note and calculator buttons beside paired _m and _d input fields on Form1. A note
' button passes its field to common_note, which looks up that field's footnote text by the field's
' Tag and puts it in notescreen; the field then gets focus and notescreen opens modally. A
' calculator button gives its field focus, resets calc.freeCalc, copies the field's text into
' calc.TextBox1 and opens calc modally. The two overnights boxes keep each other adding up to 365
' and call countkids after each change. clear_fnotes whitens the form's text boxes, hides these
' buttons and greys two of the fields.
Imports System.IO.File
Imports PDF_IN_THE_BOX
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports PDFtoolkitLib
Imports System.Object
Imports Chilkat
Imports System.Linq

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " note stuff "

    ''' <summary>
    ''' Every note handler keeps the same order: the note is loaded into notescreen before
    ''' ShowDialog, so it is already filled when the dialog opens, and ShowDialog blocks this
    ''' handler until notescreen closes.
    ''' </summary>
    Private Sub btn_apf_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_apf_d.Click
        Call common_note(alimony_paid_d)
        alimony_paid_d.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_aatcf_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_aatcf_m.Click
        Call common_note(alimony_award_m)
        alimony_award_m.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_aatcf_f_Click(sender As System.Object, e As System.EventArgs) Handles btn_aatcf_f.Click
        ' This button sits on the _f side but targets alimony_award_d, the same field that
        ' btn_aatcc_f uses for its calculator.
        Call common_note(alimony_award_d)
        alimony_award_d.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_wrccef_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_wrccef_m.Click
        Call common_note(wrcce_m)
        wrcce_m.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_wrccef_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_wrccef_d.Click
        Call common_note(wrcce_d)
        wrcce_d.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_emef_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_emef_m.Click
        Call common_note(exmedex_m)
        exmedex_m.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_emef_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_emef_d.Click
        Call common_note(exmedex_d)
        exmedex_d.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_hipf_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_hipf_m.Click
        Call common_note(health_ins_m)
        health_ins_m.Focus()
        notescreen.ShowDialog()
    End Sub
    Private Sub btn_hipf_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_hipf_d.Click
        Call common_note(health_ins_d)
        health_ins_d.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_aef_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_aef_m.Click
        Call common_note(addexp_m)
        addexp_m.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_aef_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_aef_d.Click
        Call common_note(addexp_d)
        addexp_d.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_cmf_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_cmf_m.Click
        Call common_note(cmedsup_m)
        cmedsup_m.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_cmf_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_cmf_d.Click
        Call common_note(cmedsup_d)
        cmedsup_d.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_rcsf_m_Click(sender As System.Object, e As System.EventArgs) Handles btn_rcsf_m.Click
        Call common_note(rec_child_sup_m)
        rec_child_sup_m.Focus()
        notescreen.ShowDialog()
    End Sub

    Private Sub btn_rcsf_d_Click(sender As System.Object, e As System.EventArgs) Handles btn_rcsf_d.Click
        Call common_note(rec_child_sup_d)
        rec_child_sup_d.Focus()
        notescreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every calculator handler keeps the same order: freeCalc is set to False and TextBox1 is
    ''' seeded with the field's current text before ShowDialog, so calc opens with that value and
    ''' this handler waits until calc closes.
    ''' </summary>
    Private Sub btn_mic_m_Click(sender As Object, e As EventArgs) Handles btn_mic_m.Click
        Monthinc_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = Monthinc_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_mic_d_Click(sender As Object, e As EventArgs) Handles btn_mic_d.Click
        Monthinc_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = Monthinc_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_ecspc_m_Click(sender As Object, e As EventArgs) Handles btn_ecspc_m.Click
        existing_child_supp_pay_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = existing_child_supp_pay_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_ecspc_d_Click(sender As Object, e As EventArgs) Handles btn_ecspc_d.Click
        existing_child_supp_pay_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = existing_child_supp_pay_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_apc_m_Click(sender As Object, e As EventArgs) Handles btn_apc_m.Click
        alimony_paid_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = alimony_paid_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_apc_d_Click(sender As Object, e As EventArgs) Handles btn_apc_d.Click
        alimony_paid_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = alimony_paid_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_aatcc_m_Click(sender As Object, e As EventArgs) Handles btn_aatcc_m.Click
        alimony_award_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = alimony_award_m.Text
        calc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Like btn_aatcf_f, this _f button works on alimony_award_d.
    ''' </summary>
    Private Sub btn_aatcc_f_Click(sender As Object, e As EventArgs) Handles btn_aatcc_f.Click
        alimony_award_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = alimony_award_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_wrccec_m_Click(sender As Object, e As EventArgs) Handles btn_wrccec_m.Click
        wrcce_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = wrcce_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_wrccec_d_Click(sender As Object, e As EventArgs) Handles btn_wrccec_d.Click
        wrcce_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = wrcce_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_emec_m_Click(sender As Object, e As EventArgs) Handles btn_emec_m.Click
        exmedex_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = exmedex_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_emec_d_Click(sender As Object, e As EventArgs) Handles btn_emec_d.Click
        exmedex_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = exmedex_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_hipc_m_Click(sender As Object, e As EventArgs) Handles btn_hipc_m.Click
        health_ins_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = health_ins_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_hipc_d_Click(sender As Object, e As EventArgs) Handles btn_hipc_d.Click
        health_ins_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = health_ins_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_aec_m_Click(sender As Object, e As EventArgs) Handles btn_aec_m.Click
        addexp_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = addexp_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_aec_d_Click(sender As Object, e As EventArgs) Handles btn_aec_d.Click
        addexp_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = addexp_d.Text
        calc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike the other calculator handlers, this one and btn_cmc_d_Click carry no Handles clause,
    ''' so no button event runs them from this code.
    ''' </summary>
    Private Sub btn_cmc_m_Click(sender As Object, e As EventArgs)
        cmedsup_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = cmedsup_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_cmc_d_Click(sender As Object, e As EventArgs)
        cmedsup_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = cmedsup_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_rcsc_m_Click(sender As Object, e As EventArgs) Handles btn_rcsc_m.Click
        rec_child_sup_m.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = rec_child_sup_m.Text
        calc.ShowDialog()
    End Sub

    Private Sub btn_rcsc_d_Click(sender As Object, e As EventArgs) Handles btn_rcsc_d.Click
        rec_child_sup_d.Focus()
        calc.freeCalc = False
        calc.TextBox1.Text = rec_child_sup_d.Text
        calc.ShowDialog()
    End Sub

    Private Sub overnights_m_TextChanged(sender As Object, e As EventArgs) Handles overnights_m.TextChanged
        ' Val reads only the leading number and gives 0 for empty or non-numeric text, so an empty
        ' box gives 365 on the other side. Writing overnights_d.Text raises
        ' overnights_d_TextChanged, which writes overnights_m back. For an entry of 100 the other
        ' side gets 265, and 365 - 265 brings 100 back, so the pair agrees again.
        overnights_d.Text = 365 - Val(overnights_m.Text)
        ' overnightx_d is updated only when cbo_custody.Text exactly matches one of these two
        ' shared-custody strings; for any other custody text it keeps its old value.
        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then overnightx_d = overnights_d.Text
        ' Because the write above also runs the other handler, a single edit can reach countkids
        ' more than once.
        countkids()
    End Sub

    Private Sub overnights_d_TextChanged(sender As Object, e As EventArgs) Handles overnights_d.TextChanged
        ' This mirrors overnights_m_TextChanged: writing overnights_m.Text runs that handler,
        ' which recomputes overnights_d from the new value.
        overnights_m.Text = 365 - Val(overnights_d.Text)
        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then overnightx_m = overnights_m.Text
        countkids()
    End Sub
    ''' <summary>
    ''' Resets the note and calculator area: text boxes go white, the note and calculator buttons
    ''' and the cbo_cme combo boxes are hidden, and two fields end up light grey.
    ''' </summary>
    Private Sub clear_fnotes()
        ' Me.Controls holds only the form's direct children, so text boxes inside panels or group
        ' boxes keep their current BackColor.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                Dim ctl2 As TextBox = ctl
                ctl2.BackColor = Color.White
            End If
        Next


        ' Each group below hides the note (…f…) and calculator (…c…) buttons for one _m/_d field
        ' pair.
        btn_mif_m.Visible = False
        btn_mic_m.Visible = False
        btn_mif_d.Visible = False
        btn_mic_d.Visible = False

        btn_ecspf_m.Visible = False
        btn_ecspc_m.Visible = False
        btn_ecspf_d.Visible = False
        btn_ecspc_d.Visible = False

        btn_apf_m.Visible = False
        btn_apc_m.Visible = False
        btn_apf_d.Visible = False
        btn_apc_d.Visible = False

        btn_aatcf_m.Visible = False
        btn_aatcc_m.Visible = False
        btn_aatcf_f.Visible = False
        btn_aatcc_f.Visible = False

        btn_wrccef_m.Visible = False
        btn_wrccec_m.Visible = False
        btn_wrccef_d.Visible = False
        btn_wrccec_d.Visible = False

        btn_emef_m.Visible = False
        btn_emec_m.Visible = False
        btn_emef_d.Visible = False
        btn_emec_d.Visible = False

        btn_hipf_m.Visible = False
        btn_hipc_m.Visible = False
        btn_hipf_d.Visible = False
        btn_hipc_d.Visible = False

        btn_aef_m.Visible = False
        btn_aec_m.Visible = False
        btn_aef_d.Visible = False
        btn_aec_d.Visible = False

        ' For this pair, the combo boxes are hidden in place of the calculator buttons.
        btn_cmf_m.Visible = False
        btn_cmf_d.Visible = False
        cbo_cme_m.Visible = False
        cbo_cme_d.Visible = False

        btn_rcsf_m.Visible = False
        btn_rcsc_m.Visible = False
        btn_rcsf_d.Visible = False
        btn_rcsc_d.Visible = False

        ' income workup
        rec_child_sup_d.BackColor = Color.LightGray
        ' These grey settings have to come after the whitening loop. If they ran first, the loop
        ' would turn these fields (when they are direct children of the form) back to white.
        rec_child_sup_m.BackColor = Color.LightGray

        cmedsup_m.BackColor = Color.LightGray
        cmedsup_d.BackColor = Color.LightGray
    End Sub
    ''' <summary>
    ''' Finds the footnote for the given control and puts its text in notescreen.TextBox1; if
    ''' nothing matches, the text stays empty.
    ''' </summary>
    Private Sub common_note(ByRef fm2_control As Windows.Forms.Control)
        'clear note because event is triggered on every change of the lock check
        notescreen.TextBox1.Text = ""
        Dim i As Integer
        ' footnotes is read as a flat 1-based list of triples: form name, control tag, note text.
        ' Its count has to be a whole number of triples, or the i + 1 and i + 2 reads run past the
        ' end.
        For i = 1 To footnotes.Count Step 3
            ' The control's Tag must convert with CInt, or an exception is thrown. Because And,
            ' not AndAlso, is used, that conversion runs on every triple, even when the form name
            ' does not match. Example: footnotes = {"Form1", 7, "text"} and Tag "7" gives one
            ' pass, i = 1, which fills in "text".
            If CStr(footnotes(i)) = "Form1" And footnotes(i + 1) = CInt(fm2_control.Tag) Then
                ' The loop does not stop at the first match, so if several triples match, the last
                ' one's text is what stays.
                notescreen.TextBox1.Text = footnotes(i + 2)
            End If
        Next i
    End Sub

#End Region

End Class
