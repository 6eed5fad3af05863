' Loads and saves cases from the File menu, locks the form when the license check fails, and
' tracks which entry field has focus. Load sizes the window, sets the combo and checkbox defaults,
' reads settings, and only then retrieves any case already named in fileinuse. A failed
' checklicense call goes to fldLock, which clears working data and disables the top-level text
' boxes and the main menus. Every Enter handler rebuilds footnotes for the focused control, and
' most money fields also reveal their note buttons and record themselves in notescreen.fm1_index
' and fm1_control, which the button Click handlers rely on before notescreen opens. Most LostFocus
' handlers call countkids, while the overnights pair clamps shared-custody values and calls
' update_shared.
Imports AxPDFtoolkitX
Imports PDF_In_The_Box
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the case named in fileinuse is retrieved only after the combo and
    ''' checkbox defaults below are assigned, so whatever core_retrieve sets is applied on top of
    ''' those defaults rather than being overwritten by them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Size comes from the primary screen's working area, which leaves out the taskbar; height
        ' is 40% of it, so a 1040-pixel-high working area gives a 416-pixel form.
        Dim rec As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Width = rec.Width * 0.5
        Me.Height = rec.Height * 0.4
        ' This replaces the half-screen width just set: the form becomes as wide as the county
        ' combo's right edge plus casenum's left offset. For example, a combo at Left 400 with
        ' Width 300 and casenum.Left 12 gives a width of 712.
        Me.Width = Me.Cbo_county.Left + Me.Cbo_county.Width + Me.casenum.Left


        ' Setting SelectedIndex raises Cbo_county_SelectedIndexChanged, so maincounty also becomes
        ' 15 here.
        Cbo_county.SelectedIndex = 15
        cbo_custody.SelectedIndex = 0
        cbo_cme_m.SelectedIndex = 0
        cbo_cme_d.SelectedIndex = 0
        retrievesettings()

        circuit.Checked = True  '4/7/2014
        ' comments and lasttype are form-level state that is reset for a fresh case; fldLock
        ' resets the same pair.
        comments = ""
        lasttype = False

        ' In a .NET date format string the slash stands for the current culture's date separator,
        ' so the shown separator follows the machine's culture; fldLock writes the date the same
        ' way.
        Nowdate.Text = Format(Now(), "MM/dd/yyyy")
        ' Len returns 0 for Nothing as well as for "", so retrieval happens only when a path is
        ' already set; fileinuse is then replaced by core_retrieve's return value.
        If Len(fileinuse) > 0 Then fileinuse = core_retrieve(fileinuse) 'the case Sub main read before these defaults
        ' Both dialogs start in user_path; Open later points its dialog at the userfiles folder
        ' under sasifolder instead.
        OpenFileDialog1.InitialDirectory = user_path
        SaveFileDialog1.InitialDirectory = user_path

        PictureBox2.Visible = False : PictureBox3.Visible = False : Label34.Visible = False
        OldGuidelineToolStripMenuItem.Visible = False
        ' The license message is shown first, and fldLock then runs, leaving the text boxes and
        ' menus disabled for the rest of the session unless something re-enables them.
        If checklicense() = False Then
            MsgBox("License expired or canceled, contact your administrator or LANDAREX for assistance." & vbNewLine & "Please select Updates/ Renew and then Renew Subscription on the menu")
            fldLock()
        End If

        Me.Text = "Landarex-Calc Professional 12.03"

    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Exit disposes the form directly instead of calling Close.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        mnunew()
    End Sub
    ''' <summary>
    ''' Preview and Print share printworkb and differ only in the Boolean passed: True from Preview,
    ''' False from Print.
    ''' </summary>
    Private Sub PreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        printworkb(True)
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        printworkb(False)
    End Sub
    ''' <summary>
    ''' mnunew resets the form before any file is chosen, so the previous case is cleared as soon as
    ''' Open is clicked.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim dirtoinstalln As String
        Dim di As IO.DirectoryInfo

        mnunew()
        ' Open always starts in the userfiles subfolder of sasifolder. It is created on first use,
        ' and if creation throws, the user sees a permission message and nothing is opened.
        dirtoinstalln = sasifolder & "\userfiles\"
        di = New IO.DirectoryInfo(dirtoinstalln)
        If Not di.Exists Then
            Try
                System.IO.Directory.CreateDirectory(dirtoinstalln)
            Catch ex As Exception
                MsgBox("There is a permission issue with your computer, please contact your system administrator to create new directory")
                Exit Sub
            End Try
        End If

        OpenFileDialog1.InitialDirectory = dirtoinstalln

        OpenFileDialog1.ShowDialog()
        ' core_retrieve's return value becomes fileinuse, which Save then uses to choose between
        ' coresave and saving.
        fileinuse = core_retrieve(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Puts the form into the locked state used when checklicense fails: top-level text boxes are
    ''' disabled, working data is cleared, custody and overnight defaults are restored, the current
    ''' file name is blanked, and the main menus are disabled.
    ''' </summary>
    Public Sub fldLock()

        ' Only controls placed directly on the form are visited. Text boxes inside panels, group
        ' boxes or tab pages belong to their container's Controls collection and stay enabled.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                Dim txt As TextBox = DirectCast(ctrl, TextBox)
                txt.Enabled = False
            End If
        Next
        comb_inc.Text = "" : adj_comb_inc.Text = ""
        comments = ""

        ' The upper bound footnotes.Count is evaluated once, before the first pass, so Remove(1)
        ' runs exactly as many times as there were entries at the start. With 3 entries it runs 3
        ' times; with none the body never runs.
        For i As Integer = 1 To footnotes.Count
            footnotes.Remove(1)
        Next

        lasttype = False
        cbo_custody.SelectedIndex = 0
        cbo_cme_m.SelectedIndex = 0
        cbo_cme_d.SelectedIndex = 0
        ' The Integer literals become the text "237" and "128" through implicit conversion; these
        ' are the same bounds the overnights LostFocus handlers clamp to.
        overnights_m.Text = 237
        overnights_d.Text = 128
        overnightx_m = 0 : overnightx_d = 0
        lasttype = False
        ' Blanking both SaveFileDialog1.FileName and fileinuse makes a later Save go through
        ' saving("") instead of writing back to the last file.
        SaveFileDialog1.FileName = ""
        fileinuse = ""
        OpenFileDialog1.InitialDirectory = user_path
        SaveFileDialog1.InitialDirectory = user_path
        Nowdate.Text = Format(Now(), "MM/dd/yyyy")
        FileToolStripMenuItem.Enabled = False
        ToolStripMenuItem4.Enabled = False
        FinancialFormsToolStripMenuItem.Enabled = False
        OldGuidelineToolStripMenuItem.Enabled = False
        FAQToolStripMenuItem.Enabled = False


    End Sub
    ''' <summary>
    ''' A fileinuse that is empty or all spaces after Trim means no file is current, so saving("")
    ''' is called; otherwise the case is written straight back to fileinuse through coresave.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If Len(Trim(fileinuse)) = 0 Then
            saving("")
        Else
            coresave(fileinuse)
        End If
    End Sub
    ''' <summary>
    ''' Save As always goes through saving, passing the current name even when one is already set.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        saving(fileinuse)
    End Sub
    ''' <summary>
    ''' Every Enter handler calls clear_fnotes before enter_fnotes(Me.ActiveControl). When Enter is
    ''' raised, ActiveControl is already the control gaining focus, so the footnotes shown belong to
    ''' the field just entered.
    ''' </summary>
    Private Sub casenum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles casenum.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub plaintiff_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles plaintiff.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub defendant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles defendant.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub childn1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn1.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    ''' <summary>
    ''' One handler serves all six birthday boxes. An empty box gets the placeholder "Optional",
    ''' fully selected so that the first keystroke replaces it.
    ''' </summary>
    Private Sub bday1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday1.Enter, bday2.Enter, bday3.Enter, bday6.Enter, bday5.Enter, bday4.Enter
        clear_fnotes()
        Dim abox As TextBox
        enter_fnotes(Me.ActiveControl)
        abox = sender
        If abox.Text = "" Then
            abox.Text = "Optional"
            abox.SelectAll()
            abox.ForeColor = Color.Black
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' Also shared by the six birthday boxes: a box that is empty or still reads "Optional" is set
    ''' back to "", so the placeholder is never kept as a value.
    ''' </summary>
    Private Sub bday1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday1.Leave, bday2.Leave, bday3.Leave, bday6.Leave, bday5.Leave, bday4.Leave
        Dim abox As TextBox

        abox = sender
        If String.IsNullOrEmpty(abox.Text) Or abox.Text = "Optional" Then
            abox.Text = ""
        Else
            abox.ForeColor = Color.Black
        End If
        Exit Sub

    End Sub
    Private Sub childn2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn2.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    Private Sub childn3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn3.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    Private Sub childn4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn4.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    Private Sub childn5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn5.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    Private Sub childn6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn6.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    ''' <summary>
    ''' Each money field's Enter shows its own pair of note buttons and stores the field's Tag in
    ''' notescreen.fm1_index and the field itself in fm1_control. The matching Click handler
    ''' refocuses the field before opening notescreen, which re-runs this handler and makes those
    ''' values current.
    ''' </summary>
    Private Sub Monthinc_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_mif_m.Visible = True : btn_mic_m.Visible = True
        notescreen.fm1_index = Monthinc_m.Tag
        fm1_control = Monthinc_m

    End Sub
    Private Sub Monthinc_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_mif_d.Visible = True : btn_mic_d.Visible = True
        notescreen.fm1_index = Monthinc_d.Tag
        fm1_control = Monthinc_d
    End Sub
    Private Sub existing_child_supp_pay_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_ecspf_m.Visible = True : btn_ecspc_m.Visible = True
        notescreen.fm1_index = existing_child_supp_pay_m.Tag

        fm1_control = existing_child_supp_pay_m

    End Sub
    Private Sub existing_child_supp_pay_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_ecspf_d.Visible = True : btn_ecspc_d.Visible = True
        notescreen.fm1_index = existing_child_supp_pay_d.Tag

        fm1_control = existing_child_supp_pay_d

    End Sub
    Private Sub alimony_paid_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_apf_m.Visible = True : btn_apc_m.Visible = True
        notescreen.fm1_index = alimony_paid_m.Tag
        fm1_control = alimony_paid_m
    End Sub
    Private Sub alimony_paid_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_apf_d.Visible = True : btn_apc_d.Visible = True
        notescreen.fm1_index = alimony_paid_d.Tag
        fm1_control = alimony_paid_d
    End Sub
    Private Sub alimony_award_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aatcf_m.Visible = True : btn_aatcc_m.Visible = True
        notescreen.fm1_index = alimony_award_m.Tag
        fm1_control = alimony_award_m
    End Sub
    ''' <summary>
    ''' This field reveals btn_aatcf_f and btn_aatcc_f, the one pair in this file with an _f suffix
    ''' instead of _d; the names must match the controls declared on the form.
    ''' </summary>
    Private Sub alimony_award_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aatcf_f.Visible = True : btn_aatcc_f.Visible = True
        notescreen.fm1_index = alimony_award_d.Tag
        fm1_control = alimony_award_d
    End Sub
    ''' <summary>
    ''' Fields such as actual_adj_inc, overnights, preparer, Nowdate and the name boxes only refresh
    ''' footnotes. They leave fm1_index and fm1_control pointing at whichever money field was
    ''' entered last.
    ''' </summary>
    Private Sub actual_adj_inc_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub actual_adj_inc_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub overnights_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub overnights_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)

    End Sub
    Private Sub wrcce_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_wrccef_m.Visible = True : btn_wrccec_m.Visible = True
        notescreen.fm1_index = wrcce_m.Tag
        fm1_control = wrcce_m
    End Sub
    Private Sub wrcce_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_wrccef_d.Visible = True : btn_wrccec_d.Visible = True
        notescreen.fm1_index = wrcce_d.Tag
        fm1_control = wrcce_d
    End Sub
    Private Sub exmedex_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_emef_m.Visible = True : btn_emec_m.Visible = True
        notescreen.fm1_index = exmedex_m.Tag
        fm1_control = exmedex_m
    End Sub
    Private Sub exmedex_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_emef_d.Visible = True : btn_emec_d.Visible = True
        notescreen.fm1_index = exmedex_d.Tag
        fm1_control = exmedex_d
    End Sub
    Private Sub health_ins_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_hipf_m.Visible = True : btn_hipc_m.Visible = True
        notescreen.fm1_index = health_ins_m.Tag
        fm1_control = health_ins_m
    End Sub
    Private Sub health_ins_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_hipf_d.Visible = True : btn_hipc_d.Visible = True
        notescreen.fm1_index = health_ins_d.Tag
        fm1_control = health_ins_d
    End Sub
    Private Sub addexp_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aef_m.Visible = True : btn_aec_m.Visible = True
        notescreen.fm1_index = addexp_m.Tag

        fm1_control = addexp_m

    End Sub
    Private Sub addexp_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_aef_d.Visible = True : btn_aec_d.Visible = True
        notescreen.fm1_index = addexp_d.Tag

        fm1_control = addexp_d

    End Sub
    ''' <summary>
    ''' The cmedsup pair shows one note button plus its cbo_cme combo instead of a second button;
    ''' Load and fldLock reset that combo to index 0.
    ''' </summary>
    Private Sub cmedsup_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmedsup_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_cmf_m.Visible = True : cbo_cme_m.Visible = True
        cbo_cme_m.Visible = True
        notescreen.fm1_index = cmedsup_m.Tag

        fm1_control = cmedsup_m

    End Sub
    Private Sub cmedsup_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmedsup_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        btn_cmf_d.Visible = True
        cbo_cme_d.Visible = True
        notescreen.fm1_index = cmedsup_d.Tag

        fm1_control = cmedsup_d

    End Sub
    ''' <summary>
    ''' The rec_child_sup fields reveal no buttons but still set fm1_index and fm1_control, so they
    ''' become the note target until another such field is entered.
    ''' </summary>
    Private Sub rec_child_sup_m_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_m.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        notescreen.fm1_index = rec_child_sup_m.Tag
        fm1_control = rec_child_sup_m
    End Sub
    Private Sub rec_child_sup_d_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_d.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        notescreen.fm1_index = rec_child_sup_d.Tag
        fm1_control = rec_child_sup_d
    End Sub
    Private Sub preparer_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preparer.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
    End Sub
    Private Sub Nowdate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nowdate.Enter
        clear_fnotes()
        enter_fnotes(Me.ActiveControl)
        Exit Sub

    End Sub
    ''' <summary>
    ''' Birthday boxes handle both Leave and LostFocus. With keyboard focus changes WinForms raises
    ''' Leave before LostFocus, so countkids sees the placeholder already removed. With a mouse
    ''' click or a Focus call, LostFocus comes first, and countkids can still see "Optional".
    ''' </summary>
    Private Sub bday1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday1.LostFocus
        countkids()

    End Sub
    Private Sub bday2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday2.LostFocus
        countkids()
    End Sub

    Private Sub bday3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bday3.LostFocus
        countkids()
    End Sub

    Private Sub bday4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bday4.LostFocus

        countkids()

    End Sub

    Private Sub bday5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bday5.LostFocus

        countkids()

    End Sub

    Private Sub bday6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bday6.LostFocus

        countkids()

    End Sub
    ''' <summary>
    ''' Leaving any child name box reruns countkids, just as leaving a birthday box does.
    ''' </summary>
    Private Sub childn1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn1.LostFocus
        countkids()

    End Sub
    Private Sub childn2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn2.LostFocus
        countkids()

    End Sub
    Private Sub childn3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles childn3.LostFocus
        countkids()

    End Sub
    Private Sub childn4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles childn4.LostFocus

        countkids()

    End Sub
    Private Sub childn5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles childn5.LostFocus

        countkids()

    End Sub
    Private Sub childn6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles childn6.LostFocus

        countkids()

    End Sub
    ''' <summary>
    ''' The income, support, alimony and expense fields also call countkids on LostFocus, so it runs
    ''' after leaving any of them, not only the child fields.
    ''' </summary>
    Private Sub Monthinc_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_m.LostFocus
        countkids()

    End Sub
    Private Sub Monthinc_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Monthinc_d.LostFocus
        countkids()

    End Sub
    Private Sub existing_child_supp_pay_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_m.LostFocus
        countkids()

    End Sub
    Private Sub existing_child_supp_pay_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles existing_child_supp_pay_d.LostFocus
        countkids()

    End Sub
    Private Sub alimony_paid_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_m.LostFocus
        countkids()

    End Sub
    Private Sub alimony_paid_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_paid_d.LostFocus
        countkids()

    End Sub
    Private Sub alimony_award_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_m.LostFocus
        countkids()

    End Sub
    Private Sub alimony_award_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles alimony_award_d.LostFocus
        countkids()

    End Sub
    ''' <summary>
    ''' Clamping applies only when cbo_custody.Text exactly matches one of the two shared-custody
    ''' entries. Above 237 the pair becomes 237/128 and below 128 it becomes 128/237. Typing 300
    ''' gives 237 and 128; typing 100, or text with no leading number (Val returns 0), gives 128 and
    ''' 237. An in-range value such as 200 stays as typed, the other box is not changed here, and
    ''' update_shared runs in every shared case.
    ''' </summary>
    Private Sub overnights_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_m.LostFocus
        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then
            If Val(overnights_m.Text) > 237 Then
                overnights_m.Text = "237"
                overnights_d.Text = "128"
            End If
            If Val(overnights_m.Text) < 128 Then
                overnights_m.Text = "128"
                overnights_d.Text = "237"
            End If
            update_shared()
        End If
    End Sub
    ''' <summary>
    ''' This handler swaps the roles of the _m handler: overnights_d is clamped and overnights_m
    ''' gets the opposite bound. For example, 250 in overnights_d becomes 237 there and 128 in
    ''' overnights_m.
    ''' </summary>
    Private Sub overnights_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles overnights_d.LostFocus
        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then
            If Val(overnights_d.Text) > 237 Then
                overnights_d.Text = "237"
                overnights_m.Text = "128"
            End If
            If Val(overnights_d.Text) < 128 Then
                overnights_d.Text = "128"
                overnights_m.Text = "237"
            End If
            update_shared()
        End If

    End Sub
    Private Sub wrcce_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_m.LostFocus
        countkids()

    End Sub
    Private Sub wrcce_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles wrcce_d.LostFocus
        countkids()

    End Sub
    Private Sub exmedex_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_m.LostFocus
        countkids()

    End Sub
    Private Sub exmedex_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles exmedex_d.LostFocus
        countkids()

    End Sub
    Private Sub health_ins_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_m.LostFocus
        countkids()

    End Sub
    Private Sub health_ins_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles health_ins_d.LostFocus
        countkids()

    End Sub
    Private Sub addexp_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_m.LostFocus
        countkids()

    End Sub
    Private Sub addexp_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles addexp_d.LostFocus
        countkids()

    End Sub
    Private Sub rec_child_sup_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_m.LostFocus
        countkids()

    End Sub
    Private Sub rec_child_sup_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rec_child_sup_d.LostFocus
        countkids()

    End Sub
    Private Sub actual_adj_inc_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_m.LostFocus
        countkids()

    End Sub
    Private Sub actual_adj_inc_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles actual_adj_inc_d.LostFocus
        countkids()

    End Sub
    Private Sub cmedsup_m_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmedsup_m.LostFocus
        countkids()

    End Sub
    Private Sub cmedsup_d_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmedsup_d.LostFocus
        countkids()

    End Sub
    ''' <summary>
    ''' mainpreparer is copied on every text change and again on LostFocus, so it follows the box's
    ''' current text.
    ''' </summary>
    Private Sub preparer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles preparer.TextChanged

        mainpreparer = preparer.Text

    End Sub
    Private Sub preparer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles preparer.LostFocus

        mainpreparer = preparer.Text

    End Sub

    ''' <summary>
    ''' maincounty stores the selected index, refreshed both on leaving and on each selection
    ''' change; SelectedIndex is -1 whenever no list item is selected.
    ''' </summary>
    Private Sub Cbo_county_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbo_county.LostFocus
        maincounty = Cbo_county.SelectedIndex
    End Sub

    Private Sub Cbo_county_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbo_county.SelectedIndexChanged

        maincounty = Cbo_county.SelectedIndex

    End Sub

    ''' <summary>
    ''' common_note runs for the field first. Focus then moves focus back from the button to the
    ''' field, which raises the field's Enter handler again: footnotes are refreshed and fm1_index
    ''' and fm1_control are set to this field. Only then is notescreen shown, modally, so this
    ''' handler waits until the dialog closes.
    ''' </summary>
    Private Sub btn_mif_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mif_m.Click
        common_note(Monthinc_m)
        Monthinc_m.Focus()
        notescreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same sequence as the Monthinc_m button, targeting Monthinc_d and its Enter handler.
    ''' </summary>
    Private Sub btn_mif_d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mif_d.Click
        common_note(Monthinc_d)
        Monthinc_d.Focus()
        notescreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same sequence of note setup, refocus and modal dialog for existing_child_supp_pay_m.
    ''' </summary>
    Private Sub btn_ecspf_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ecspf_m.Click
        common_note(existing_child_supp_pay_m)
        existing_child_supp_pay_m.Focus()
        notescreen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same sequence for existing_child_supp_pay_d, whose Enter handler makes it the fm1_control
    ''' target before the dialog opens.
    ''' </summary>
    Private Sub btn_ecspf_d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ecspf_d.Click
        common_note(existing_child_supp_pay_d)
        existing_child_supp_pay_d.Focus()
        notescreen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same sequence for alimony_paid_m; refocusing re-runs its Enter handler, which also shows
    ''' btn_apf_m and btn_apc_m again.
    ''' </summary>
    Private Sub btn_apf_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_apf_m.Click
        common_note(alimony_paid_m)
        alimony_paid_m.Focus()
        notescreen.ShowDialog()

    End Sub
End Class
