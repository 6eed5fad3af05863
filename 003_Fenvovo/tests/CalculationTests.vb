' Issue 5: the child-support calculation for every custody type and both guideline sets, typed into the main window.
' Shipped schedules: 2010 row = round(income x 0.129481, 0.189816, ... per child), 2007 row = income / 50 x 2.5, 4, 5, ...
<Collection("Fenvovo")>
Public Class CalculationTests

    ''' <summary>Form1 as Sub main shows it: getdate picks the guideline set (after Oct 2010: the 2010 one).</summary>
    Private Shared Function Start(ByVal custody As Integer) As Fenvovo.Form1
        ' Builds a fresh main window, then runs getdate, which chooses the guideline set. The
        ' custody index is set last, so anything the form does on a custody change already sees
        ' that set.
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Fenvovo.Module1.getdate()
        form.cbo_custody.SelectedIndex = custody
        Return form
    End Function

    ''' <summary>Types into a box and leaves it, as a user tabbing on.</summary>
    Private Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        ' Entering the box, setting Text and then focusing casenum makes the box lose focus, so
        ' the form's leave handling runs as it would for a user. The overnights test shows a value
        ' that only gets corrected at that point.
        box.Focus() : box.Text = text
        CType(box.FindForm(), Fenvovo.Form1).casenum.Focus()
    End Sub

    ''' <summary>Mother 4000, father 3000, two children, child care 200 paid by the mother, health insurance 50 by the father.</summary>
    Private Shared Function TypeCase(ByVal custody As Integer) As Fenvovo.Form1
        ' Every amount in the sole and shared tests comes from these six entries: two named
        ' children, incomes of 4000 and 3000, the mother's 200 in wrcce_m and the father's 50 in
        ' health_ins_d.
        Dim form As Fenvovo.Form1 = Start(custody)
        Type(form.childn1, "Ann") : Type(form.childn2, "Bob")
        Type(form.Monthinc_m, "4000") : Type(form.Monthinc_d, "3000")
        Type(form.wrcce_m, "200") : Type(form.health_ins_d, "50")
        Return form
    End Function

    Private Shared Sub Restore()
        ' md_legacy and post_octdate are shared module fields. Each test that may change them
        ' calls this in Finally, so the next test in the collection does not inherit a switched
        ' guideline set.
        Fenvovo.Module1.md_legacy = True : Fenvovo.Module1.post_octdate = False
    End Sub

    <Fact>
    Public Sub SoleCustodyForEachParent()
        Try
            ' 7000 combined: 57.1% / 42.9%; basic 2010 = round(7000 x 0.189816) = 1329; line 5 = 1329 + 200 + 50 = 1579.
            Dim form As Fenvovo.Form1 = TypeCase(1)
            ' With nothing deducted, the adjusted incomes equal the typed ones. The shares are
            ' 4000 / 7000 = 0.5714 and 3000 / 7000 = 0.4286, shown to one decimal after a leading
            ' space.
            Assert.Equal({"4000", "3000", "7000", "7000", " 57.1%", " 42.9%"},
                         {form.actual_adj_inc_m.Text, form.actual_adj_inc_d.Text, form.comb_inc.Text, form.adj_comb_inc.Text, form.Label24.Text, form.Label25.Text})
            Assert.Equal(1329, form.basic_ob)
            ' father: 0.429 x 1579 = 677, less his 50 = 627
            Assert.Equal({"", "627", "365", "0"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.overnights_m.Text, form.overnights_d.Text})
            ' Sole custody fixes the nights at 365 and 0 and locks both boxes.
            Assert.True(form.overnights_m.ReadOnly And form.overnights_d.ReadOnly)

            ' mother: 0.571 x 1579 = 902, less her 200 = 702
            form.cbo_custody.SelectedIndex = 2
            ' Index 2 gives custody to the father: the mother pays, the nights swap to 0 / 365 and
            ' Label22 reads Mother.
            Assert.Equal({"702", "", "0", "365", "Mother"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.overnights_m.Text, form.overnights_d.Text, form.Label22.Text})
            ' Indices 4 and 5 repeat the two sole cases with the same amounts, but the labels read
            ' Parent 1 and Parent 2.
            form.cbo_custody.SelectedIndex = 4
            Assert.Equal({"", "627", "365", "Parent 1", "Parent 2"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.overnights_m.Text, form.Label22.Text, form.Label23.Text})
            form.cbo_custody.SelectedIndex = 5
            Assert.Equal({"702", "", "0"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.overnights_m.Text})
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub SoleCustodyBelowTheScheduleLeavesTheAmountToTheNote()
        Try
            Dim form As Fenvovo.Form1 = Start(1)
            Type(form.childn1, "Ann") : Type(form.childn2, "Bob")
            Type(form.Monthinc_m, "700") : Type(form.Monthinc_d, "400")
            ' 1100 is looked up as 1250: round(1250 x 0.189816) = 237
            Assert.Equal(237, form.basic_ob)
            ' Below the schedule no amount is shown: the paying parent's box reads *See below and
            ' lblShowText appears, while the other box stays empty. The same holds for indices 2,
            ' 4 and 5.
            Assert.Equal({"", "*See below"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text})
            Assert.True(form.lblShowText.Visible)
            form.cbo_custody.SelectedIndex = 2
            Assert.Equal({"*See below", ""}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text})
            Assert.True(form.lblShowText.Visible)
            form.cbo_custody.SelectedIndex = 4
            Assert.Equal({"", "*See below"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text})
            form.cbo_custody.SelectedIndex = 5
            Assert.Equal({"*See below", ""}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text})
            Assert.True(form.lblShowText.Visible)
            ' A combined income typed with a thousands separator is above the schedule's floor.
            form.cbo_custody.SelectedIndex = 1
            ' Text is set without any focus change, so the recomputation follows the combined box
            ' itself. 1,500 has to be read as fifteen hundred for the note to hide; only a
            ' non-zero father's figure is checked.
            form.adj_comb_inc.Text = "1,500"
            Assert.False(form.lblShowText.Visible)
            Assert.NotEqual("0", form.rec_child_sup_d.Text)
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub SharedCustodyWithCashMedicalSupport()
        Try
            Dim form As Fenvovo.Form1 = TypeCase(0)
            ' The cash medical rate is chosen while cmedsup_d has focus. Index 2 is the 1.0% rate,
            ' as its text in the saved-case tests also shows.
            form.cmedsup_d.Focus()
            form.cbo_cme_d.SelectedIndex = 2
            ' 1.0% of 3000; basic 1329 x 1.5 = 1994; theoretical 1139 / 855; by the other's nights (128, 237 of 365)
            ' 399 / 555: line 10 father 156. Line 12: mother b 200 - 114 = 86, father d 50 - 21 = 29, h -13 (0.429 x 30):
            ' k 86 / 16, line 12 l father 70; recommended: father 156 + 70 = 226.
            Assert.Equal("30", form.cmedsup_d.Text)
            Assert.Equal(1994, form.basic_ob)
            ' line13_a equals line_ten for each parent, and the recommended 226 adds line12_l's 70
            ' to it. All of the mother's lines are 0, as she pays nothing here.
            Assert.Equal(New Double() {0, 156, 0, 70, 0, 156}, {form.line_ten_mom, form.line_ten_dad, form.line12_l_mom, form.line12_l_dad, form.line13_a_mom, form.line13_a_dad})
            Assert.Equal({"0", "226", "237", "128"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.overnights_m.Text, form.overnights_d.Text})

            form.cbo_custody.SelectedIndex = 3
            ' Index 3 is shared custody again, with the same amounts but Parent 1 and Parent 2
            ' labels.
            Assert.Equal({"0", "226", "Parent 1", "Parent 2"}, {form.rec_child_sup_m.Text, form.rec_child_sup_d.Text, form.Label22.Text, form.Label23.Text})
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub SharedOvernightsStayInRangeAndComeBackAfterSole()
        Try
            Dim form As Fenvovo.Form1 = TypeCase(0)
            ' Setting Text while the box keeps focus updates the other parent at once: 365 - 300 =
            ' 65. Leaving the box then throws 300 out, and both boxes return to 237 / 128; 100 for
            ' the father meets the same fate.
            form.overnights_m.Focus() : form.overnights_m.Text = "300"
            Assert.Equal("65", form.overnights_d.Text)
            form.casenum.Focus()
            Assert.Equal({"237", "128"}, {form.overnights_m.Text, form.overnights_d.Text})
            Type(form.overnights_d, "100")
            Assert.Equal({"237", "128"}, {form.overnights_m.Text, form.overnights_d.Text})

            ' 165 / 200 nights: line 10 mother 237 (1139 x 200 / 365 - 855 x 165 / 365), less line 12 l father 57 (86 - 29): 180
            Type(form.overnights_d, "200")
            ' 165 is 365 - 200. Only the mother owes in this split, so the father's box shows 0.
            Assert.Equal({"165", "180", "0"}, {form.overnights_m.Text, form.rec_child_sup_m.Text, form.rec_child_sup_d.Text})
            form.cbo_custody.SelectedIndex = 1
            ' A round trip through sole custody keeps the typed 165 / 200 rather than the defaults
            ' and unlocks the boxes again. Under index 3 a typed 300 falls back to 237 / 128 just
            ' the same.
            form.cbo_custody.SelectedIndex = 0
            Assert.Equal({"165", "200", "180"}, {form.overnights_m.Text, form.overnights_d.Text, form.rec_child_sup_m.Text})
            Assert.False(form.overnights_m.ReadOnly)
            form.cbo_custody.SelectedIndex = 3
            Type(form.overnights_m, "300")
            Assert.Equal({"237", "128"}, {form.overnights_m.Text, form.overnights_d.Text})
            ' Sole, then File > New: shared again, and the overnights can be typed.
            form.cbo_custody.SelectedIndex = 1
            form.NewToolStripMenuItem.PerformClick()
            Assert.False(form.overnights_m.ReadOnly Or form.overnights_d.ReadOnly)
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub TheOvernightsFieldsAreMarkedWhenEnteredOrClicked()
        Dim form As Fenvovo.Form1 = Start(0)
        form.overnights_m.Focus()
        ' Entering a nights box shades it light grey.
        Assert.Equal(Drawing.Color.LightGray, form.overnights_m.BackColor)
        form.overnights_d.Focus()
        ' OnClick is protected on Control, so reflection raises the Click the box would get from a
        ' mouse. Afterwards only the father's box is grey.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.overnights_d, {EventArgs.Empty})
        Assert.Equal({Drawing.Color.White, Drawing.Color.LightGray}, {form.overnights_m.BackColor, form.overnights_d.BackColor})
    End Sub

    <Fact>
    Public Sub TheAlimonyPairTakesDecimalsSignsAndBlanks()
        Dim form As Fenvovo.Form1 = Start(0)
        Dim pair = Function() {form.alimony_award_m.Text, form.alimony_award_d.Text}
        ' Each change in the mother's award is mirrored, negated, into the father's box, even a
        ' half-typed 8. or a decimal like 8.5.
        form.alimony_award_m.Text = "8."
        Assert.Equal({"8.", "-8"}, pair())
        form.alimony_award_m.Text = "8.5"
        Assert.Equal({"8.5", "-8.5"}, pair())
        ' Editing the father's box instead sets the mother's to 0 for a lone minus or an empty
        ' box, and leaves the father's own text as typed.
        form.alimony_award_d.Text = "-"
        Assert.Equal({"0", "-"}, pair())
        form.alimony_award_d.Text = ""
        Assert.Equal({"0", ""}, pair())
    End Sub

    <Fact>
    Public Sub GuidelineSwitchRecomputesWithThe2007Table()
        Try
            ' 2007 basic for 7000 and two children: 7000 / 50 x 4 = 560; father 0.429 x 810 = 347, less 50 = 297
            Dim form As Fenvovo.Form1 = TypeCase(1)
            ' The button names the set it switches to, so after getdate the 2010 set is in use.
            Assert.Equal("Go to pre-October 2010 Guidelines", form.Button1.Text)
            form.Button1.Visible = True ' the designer hides it
            form.Button1.PerformClick()
            ' Each click flips md_legacy, rewrites the button and caution label and recomputes the
            ' father's amount: 297 under 2007, and 627 again under 2010.
            Assert.True(Fenvovo.Module1.md_legacy)
            Assert.Equal({"Go to October 2010 Guidelines", "Caution You are Using the pre-Oct 1, 2010 Guidelines", "297"},
                         {form.Button1.Text, form.Label34.Text, form.rec_child_sup_d.Text})
            Assert.True(form.Label34.Visible And form.PictureBox2.Visible And form.PictureBox3.Visible)
            form.Button1.PerformClick()
            Assert.False(Fenvovo.Module1.md_legacy)
            Assert.Equal({"Go to pre-October 2010 Guidelines", "627"}, {form.Button1.Text, form.rec_child_sup_d.Text})
            Assert.False(form.Label34.Visible Or form.PictureBox2.Visible Or form.PictureBox3.Visible)

            ' The menu item flips the same flag and keeps its Checked mark in step. Its caution
            ' text differs from the button's only by a capital P.
            form.UsePreOct2010CalcToolStripMenuItem.PerformClick()
            Assert.True(Fenvovo.Module1.md_legacy And form.UsePreOct2010CalcToolStripMenuItem.Checked)
            Assert.Equal({"Caution You are Using the Pre-Oct 1, 2010 Guidelines", "297"}, {form.Label34.Text, form.rec_child_sup_d.Text})
            Assert.True(form.Label34.Visible And form.PictureBox2.Visible And form.PictureBox3.Visible)
            form.UsePreOct2010CalcToolStripMenuItem.PerformClick()
            Assert.False(Fenvovo.Module1.md_legacy Or form.UsePreOct2010CalcToolStripMenuItem.Checked)
            Assert.Equal("627", form.rec_child_sup_d.Text)
            Assert.False(form.Label34.Visible Or form.PictureBox2.Visible Or form.PictureBox3.Visible)
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub IncomesBeyondTheSchedules()
        Try
            Dim form As Fenvovo.Form1 = Start(1)
            Type(form.childn1, "Ann")
            Type(form.Monthinc_m, "25000") : Type(form.Monthinc_d, "10020")
            ' 35020 is taken as 35050: 35050 x 0.129481 = 4538
            Assert.Equal(4538, form.basic_ob)

            ' This toggle starts from the 2010 set, so the rest of the test runs under 2007. The
            ' second child is named after the switch, and the incomes give 12000 combined.
            form.UsePreOct2010CalcToolStripMenuItem.PerformClick()
            Type(form.childn2, "Bob")
            Type(form.Monthinc_m, "8000") : Type(form.Monthinc_d, "4000")
            ' 2007: the 10000 row (10000 / 50 x 4 = 800) plus 2000 / 50 = 40 steps of 4
            Assert.Equal(960, form.basic_ob)
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub MistakenAmountsCountAsZeroAndANegativeIncomeAsNoShare()
        Try
            Dim form As Fenvovo.Form1 = TypeCase(1)
            ' Text that is not a number empties the box and counts as 0, so the mother holds the
            ' whole income with a 100% share.
            Type(form.Monthinc_d, "abc")
            ' mother alone: 4000 x 0.189816 = 759
            Assert.Equal({"", "0", "4000", " 100%", "0"}, {form.Monthinc_d.Text, form.actual_adj_inc_d.Text, form.adj_comb_inc.Text, form.Label24.Text, form.Label25.Text})
            Assert.Equal(759, form.basic_ob)

            ' The mother's 1000 less 1500 alimony paid gives -500. The combined figure still adds
            ' it (5000 - 500 = 4500), but her share shows 0 and the father's 100%.
            Type(form.Monthinc_m, "1000") : Type(form.alimony_paid_m, "1500") : Type(form.Monthinc_d, "5000")
            Assert.Equal({"-500", "4500", "0", " 100%"}, {form.actual_adj_inc_m.Text, form.adj_comb_inc.Text, form.Label24.Text, form.Label25.Text})
        Finally
            Restore()
        End Try
    End Sub

    <Fact>
    Public Sub OnlyNamedChildrenCountAndNoneCountsAsOne()
        Try
            Dim form As Fenvovo.Form1 = Start(1)
            ' A birthday with no name and a name of only spaces both leave kids at 0, yet the
            ' basic amount is read from the one-child column.
            Type(form.bday1, "01/02/2015") : Type(form.childn2, "   ")
            Type(form.Monthinc_m, "4000") : Type(form.Monthinc_d, "3000")
            ' one child: round(7000 x 0.129481) = 906
            Assert.Equal({0, 906}, {CInt(form.kids), CInt(form.basic_ob)})
        Finally
            Restore()
        End Try
    End Sub
End Class
