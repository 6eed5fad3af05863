' Switches the main form between the pre-October 2010 and October 2010 guideline calculation, and
' handles its Help, License and tool menus. Two paths change the mode. Button1 reads its own
' caption and the post_octdate flag, while a checkable menu item flips md_legacy directly. Both
' set md_legacy and give the main form and the AboutBox1, calc, comments_dialog, License,
' notescreen and renew_lic forms matching silver or yellow background images. Both then show or
' hide the caution label and pictures and call Module1.update. The other handlers open dialogs,
' help, a PDF or a mail link, or check the adj_comb_inc income text against a low-income range.
Imports System
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.IO
Imports System.io.directory
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.Drawing.Printing
Imports System.Web.Services

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption decides the direction, not md_legacy, and each branch writes the caption that
    ''' the next click will test. post_octdate decides which mode gets which skin. When it is False,
    ''' legacy mode is silver with the caution hidden, and October 2010 mode is yellow with a
    ''' warning. When it is True, the yellow skin and the warning move to the legacy side.
    ''' </summary>
    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If post_octdate = False Then


            ' Captions in this branch use the short "pre-Oct" wording, but the other branch tests
            ' and writes "pre-October". A caption written by one branch never matches the other
            ' branch's test, so it falls to that branch's Else.
            If Button1.Text = "Go to pre-Oct 2010 Guidelines" Then

                Me.BackgroundImage = My.Resources.SilverMain
                AboutBox1.BackgroundImage = My.Resources.Silverabout
                calc.BackgroundImage = My.Resources.silvercalc
                comments_dialog.BackgroundImage = My.Resources.Silvercomment
                License.BackgroundImage = My.Resources.Silverlicense
                notescreen.BackgroundImage = My.Resources.Silverfootnotes
                renew_lic.BackgroundImage = My.Resources.SilverForm3

                Button1.Text = "Go to October 2010 Guidelines"

                Label34.Text = ""

                md_legacy = True

                PictureBox2.Visible = False
                PictureBox3.Visible = False
                Label34.Visible = False

            Else

                Me.BackgroundImage = My.Resources.Yellowmain
                AboutBox1.BackgroundImage = My.Resources.Yellowabout
                calc.BackgroundImage = My.Resources.Yellowcalc
                comments_dialog.BackgroundImage = My.Resources.Yellowcomments
                License.BackgroundImage = My.Resources.Yellowlicense
                notescreen.BackgroundImage = My.Resources.Yellowfootnote
                renew_lic.BackgroundImage = My.Resources.yellowform3

                Button1.Text = "Go to pre-Oct 2010 Guidelines"

                Label34.Text = "Caution You are Using the Oct 1, 2010 Guidelines"

                md_legacy = False

                PictureBox2.Visible = True
                PictureBox3.Visible = True
                Label34.Visible = True

            End If

        Else

            ' Any caption other than this exact text goes to the Else, which selects October 2010
            ' mode with the silver skin.
            If Button1.Text = "Go to pre-October 2010 Guidelines" Then

                Me.BackgroundImage = My.Resources.Yellowmain
                Me.BackColor = Color.AliceBlue
                AboutBox1.BackgroundImage = My.Resources.Yellowabout
                calc.BackgroundImage = My.Resources.Yellowcalc
                comments_dialog.BackgroundImage = My.Resources.Yellowcomments
                License.BackgroundImage = My.Resources.Yellowlicense
                notescreen.BackgroundImage = My.Resources.Yellowfootnote
                renew_lic.BackgroundImage = My.Resources.yellowform3

                Button1.Text = "Go to October 2010 Guidelines"

                Label34.Text = "Caution You are Using the pre-Oct 1, 2010 Guidelines"

                md_legacy = True

                PictureBox2.Visible = True
                PictureBox3.Visible = True
                Label34.Visible = True

            Else

                Me.BackgroundImage = Nothing
                Me.BackgroundImage = Nothing
                AboutBox1.BackgroundImage = Nothing
                calc.BackgroundImage = Nothing
                comments_dialog.BackgroundImage = Nothing
                License.BackgroundImage = Nothing
                notescreen.BackgroundImage = Nothing
                renew_lic.BackgroundImage = Nothing

                Me.BackgroundImage = My.Resources.SilverMain
                AboutBox1.BackgroundImage = My.Resources.Silverabout
                calc.BackgroundImage = My.Resources.silvercalc
                comments_dialog.BackgroundImage = My.Resources.Silvercomment
                License.BackgroundImage = My.Resources.Silverlicense
                notescreen.BackgroundImage = My.Resources.Silverfootnotes
                renew_lic.BackgroundImage = My.Resources.SilverForm3

                Button1.Text = "Go to pre-October 2010 Guidelines"

                md_legacy = False

                PictureBox2.Visible = False
                PictureBox3.Visible = False
                Label34.Visible = False

            End If

        End If

        ' This runs after either branch, so the menu tick matches the mode the button chose.
        ' update is called last so it reads the final md_legacy.
        UsePreOct2010CalcToolStripMenuItem.Checked = md_legacy
        Module1.update()

    End Sub

    Private Sub FAQToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FAQToolStripMenuItem.Click
    End Sub

    Private Sub FAQToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FAQToolStripMenuItem1.Click
        ' The PDF is looked up in the folder of the running executable, so FAQ.pdf has to sit
        ' beside it. FileName is set before Show so the control opens with that file.
        AxPdfBox1.FileName = Path.GetDirectoryName(Application.ExecutablePath) & "\FAQ.pdf"

        AxPdfBox1.Show()
    End Sub

    ''' <summary>
    ''' Flips md_legacy whatever post_octdate holds, using the same skin mapping as Button1's
    ''' post_octdate True branch: legacy is yellow with the caution shown, and October 2010 is
    ''' silver with it hidden. Button1's caption is left unchanged, so its next click still acts on
    ''' the caption from its own last click.
    ''' </summary>
    Private Sub UsePreOct2010CalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsePreOct2010CalcToolStripMenuItem.Click
        If md_legacy = True Then ' turn off pre 2010 guideline calculation
            md_legacy = False
            UsePreOct2010CalcToolStripMenuItem.Checked = False

            Me.BackgroundImage = My.Resources.SilverMain
            AboutBox1.BackgroundImage = My.Resources.Silverabout
            calc.BackgroundImage = My.Resources.silvercalc
            comments_dialog.BackgroundImage = My.Resources.Silvercomment
            License.BackgroundImage = My.Resources.Silverlicense
            notescreen.BackgroundImage = My.Resources.Silverfootnotes
            renew_lic.BackgroundImage = My.Resources.SilverForm3

            PictureBox2.Visible = False
            PictureBox3.Visible = False
            Label34.Visible = False

            Module1.update()

        Else ' change to Pre 2010 guideline calculation
            md_legacy = True

            UsePreOct2010CalcToolStripMenuItem.Checked = True

            Me.BackgroundImage = My.Resources.Yellowmain
            AboutBox1.BackgroundImage = My.Resources.Yellowabout
            calc.BackgroundImage = My.Resources.Yellowcalc
            comments_dialog.BackgroundImage = My.Resources.Yellowcomments
            License.BackgroundImage = My.Resources.Yellowlicense
            notescreen.BackgroundImage = My.Resources.Yellowfootnote
            renew_lic.BackgroundImage = My.Resources.yellowform3

            PictureBox2.Visible = True
            PictureBox3.Visible = True
            Label34.Visible = True

            ' The label text is set only when entering legacy mode; leaving legacy mode just hides
            ' the label.
            Label34.Text = "Caution You are Using the Pre-Oct 1, 2010 Guidelines"

            Module1.update()
        End If

    End Sub

    Private Sub CalculateAlimonyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateAlimonyToolStripMenuItem.Click
        frmAlimonyCalc.ShowDialog()
    End Sub
    Private Sub LicenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseToolStripMenuItem.Click

        License.ShowDialog()

    End Sub
    Private Sub OldGuidelineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OldGuidelineToolStripMenuItem.Click

    End Sub

    Private Sub ContentsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem2.Click

        ShowHelpContents(1)

    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click

        mdhelp.ShowHelpSearch(1)

    End Sub

    Private Sub EmailSupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSupportToolStripMenuItem.Click


        ' Passes a mailto link to LaunchNewBrowser, with the subject and body preset in its query
        ' string.
        LaunchNewBrowser("mailto:support@helpdesk.example?subject=Question&body=Place Question here.")


    End Sub

    Private Sub AboutLandarexCalcToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutLandarexCalcToolStripMenuItem1.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same License form as LicenseToolStripMenuItem, as a modal dialog on its default
    ''' instance.
    ''' </summary>
    Private Sub LicenseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseToolStripMenuItem1.Click
        License.ShowDialog()
    End Sub

    Private Sub pbCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCalendar.Click
        ' A new calc_New is created on each click, so it starts fresh every time, unlike the
        ' default calc instance that PictureBox4 opens.
        Dim form As New calc_New
        form.ShowDialog()

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' freeCalc is set before ShowDialog so it is in place while the dialog runs. Nothing here
        ' sets it back, so the default calc instance keeps it True for later openings.
        calc.freeCalc = True
        calc.ShowDialog()
    End Sub

    Private Sub adj_comb_inc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adj_comb_inc.TextChanged
        ' The label is hidden on every edit, so it stays visible only while the current text still
        ' falls in the range below.
        lblShowText.Visible = False
        ' Commas are dropped first, so "1,500" reads as 1500.
        Dim income As Double = Val(Replace(adj_comb_inc.Text, ",", ""))

        ' The custody choice decides which field is zeroed. The Sole Mother and Parent 1 options
        ' clear rec_child_sup_d, the Sole Father and Parent 2 options clear rec_child_sup_m, and
        ' any other custody text does nothing. The field is only ever set to "0" here and is not
        ' restored when the income later leaves the range.
        If cbo_custody.Text = "Sole Mother" OrElse cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" Then
            ' Val reads only the leading number and gives 0 for empty or non-numeric text, so
            ' those never trigger. Range is open at both ends: 1249.99 triggers, 1250 and 0 do
            ' not.
            If income > 0 And income < 1250 Then
                lblShowText.Visible = True
                rec_child_sup_d.Text = "0"
            Else
            End If

        ElseIf cbo_custody.Text = "Sole Father" OrElse cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" Then
            ' Example: with Sole Father and the text "1,000", income is 1000, so lblShowText is
            ' shown and rec_child_sup_m becomes "0". With "1,250", income is 1250, so neither
            ' happens.
            If income > 0 And income < 1250 Then
                lblShowText.Visible = True
                rec_child_sup_m.Text = "0"
            Else
            End If
        Else
        End If

    End Sub

    Private Sub Monthinc_m_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Monthinc_m.TextChanged

    End Sub

    Private Sub pbCalendar_LoadCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles pbCalendar.LoadCompleted

    End Sub
End Class
