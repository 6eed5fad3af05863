' Two mirrored routines recompute a sole-custody child support worksheet from the form's text
' boxes. Each one clears the class-level line fields, derives each parent's medical support from a
' percentage combo box, and rounds every tagged text box to whole numbers. It then computes each
' parent's adjusted income and percentage share, and gets a basic obligation from lookup. From
' that it works out the recommended payment and the combined expense totals. update_mom puts the
' whole share obligation on the father's side and update_dad on the mother's side. Both write
' their results into the rec_child_sup boxes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by each update routine from lookup; a zero value stops that update early.
    ''' </summary>
    Public basic_ob As Double

    ''' <summary>
    ''' Recomputes the worksheet with line7_mom fixed at zero, so any amount owed is measured
    ''' against the father's share.
    ''' </summary>
    Public Sub update_mom()
        ' Clearing these first means an early exit after a zero lookup leaves the line figures at
        ' zero rather than at stale values.
        line6_mom = 0
        line6_dad = 0
        line7_mom = 0
        line7_dad = 0
        line7a_mom = 0
        line7a_dad = 0
        line12_a_mom = 0
        line12_a_dad = 0
        line12_b_mom = 0
        line12_b_dad = 0
        line12_c_mom = 0
        line12_c_dad = 0
        line12_d_mom = 0
        line12_d_dad = 0
        line12_e_mom = 0
        line12_e_dad = 0
        line12_f_mom = 0
        line12_f_dad = 0
        line12_g_mom = 0
        line12_g_dad = 0
        line12_h_mom = 0
        line12_h_dad = 0
        line13_a_mom = 0
        line13_a_dad = 0
        line14_a_mom = 0
        line14_a_dad = 0

        ' Drops the last character of the combo text and treats the rest as a percent of monthly
        ' income, e.g. income 3000 and "5%" gives 3000*5*0.01 = "150"; an empty combo takes the
        ' first branch, where Val("") is 0.
        If Len(cbo_cme_m.Text) = 0 Then
            cmedsup_m.Text = Format(Val(Monthinc_m.Text) * Val(cbo_cme_m.Text) * 0.01, "0")
        Else : cmedsup_m.Text = Format(Val(Monthinc_m.Text) * Val(cbo_cme_m.Text.Remove(cbo_cme_m.Text.Length - 1)) * 0.01, "0")
        End If
        If Len(cbo_cme_d.Text) = 0 Then
            cmedsup_d.Text = Format(Val(Monthinc_d.Text) * Val(cbo_cme_d.Text) * 0.01, "0")
        Else : cmedsup_d.Text = Format(Val(Monthinc_d.Text) * Val(cbo_cme_d.Text.Remove(cbo_cme_d.Text.Length - 1)) * 0.01, "0")
        End If

        ' Only direct children of the form are visited; any text box with a non-blank Tag is
        ' rounded with CLng, and a value that rounds to zero is shown as an empty box.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                Dim t As TextBox = DirectCast(c, TextBox)
                If Not IsNothing(t.Tag) Then
                    If Len(Trim(t.Tag)) <> 0 Then
                        If CLng(Val(t.Text)) = 0 Then : t.Text = ""
                        Else : t.Text = CLng(Val(t.Text))
                        End If
                    End If
                End If
            End If
        Next

        ' Adjusted income is monthly income minus existing support paid minus alimony paid plus
        ' alimony awarded, rounded at the end, e.g. 4000 - 300 - 200 + 100 = 3600.
        actual_adj_inc_m.Text = 0
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) + Val(Monthinc_m.Text), "0.00")
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) - Val(existing_child_supp_pay_m.Text), "0.00")
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) - Val(alimony_paid_m.Text), "0.00")
        actual_adj_inc_m.Text = CLng(Val(actual_adj_inc_m.Text) + Val(alimony_award_m.Text))

        actual_adj_inc_d.Text = 0
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) + Val(Monthinc_d.Text), "0.00")
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) - Val(existing_child_supp_pay_d.Text), "0.00")
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) - Val(alimony_paid_d.Text), "0.00")
        actual_adj_inc_d.Text = CLng(Val(actual_adj_inc_d.Text) + Val(alimony_award_d.Text))
        ' comb_inc uses raw monthly incomes, while adj_comb_inc, which drives the shares and the
        ' lookup, uses the adjusted ones.
        comb_inc.Text = Val(Monthinc_m.Text) + Val(Monthinc_d.Text)
        adj_comb_inc.Text = Val(actual_adj_inc_m.Text) + Val(actual_adj_inc_d.Text)

        ' The share is rounded to three decimals, e.g. 3600 of 6000 gives 0.600. It is capped at 1
        ' because a negative adjusted income on the other side can make the combined figure
        ' smaller than this parent's own.
        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_m.Text) > 0 Then
            percent_inc_mom = Format(Val(actual_adj_inc_m.Text) / Val(adj_comb_inc.Text), "0.000")
            If percent_inc_mom > 1 Then : percent_inc_mom = 1
            End If
            ' Str adds a leading space before a positive number, so the label reads " 60%" for a
            ' 0.6 share.
            Label24.Text = Str(percent_inc_mom * 100) & "%"
        Else
            Label24.Text = 0
            percent_inc_mom = 0
        End If

        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_d.Text) > 0 Then
            percent_inc_dad = Format(Val(actual_adj_inc_d.Text) / Val(adj_comb_inc.Text), "0.000")
            If percent_inc_dad > 1 Then : percent_inc_dad = 1
            End If
            Label25.Text = Str(percent_inc_dad * 100) & "%"
        Else
            Label25.Text = 0
            percent_inc_dad = 0
        End If

        ' A zero from lookup clears the payment boxes and ends the update before any other figure is
        ' written.
        basic_ob = lookup(CInt(Val(adj_comb_inc.Text)), CInt(Val(kids)))
        ' The *_comb totals further down are not reassigned on this path, so they keep their
        ' values from the previous run.
        If basic_ob = 0 Then
            rec_child_sup_m.Text = "" : rec_child_sup_d.Text = ""
            Exit Sub
        Else

            Dim combined_other_I_e, combined_other_I_e_dad, combined_other_I_e_mom As Double
            combined_other_I_e_mom = (Val(wrcce_m.Text) + Val(health_ins_m.Text) + _
                 Val(exmedex_m.Text) + Val(cmedsup_m.Text) + Val(addexp_m.Text))
            combined_other_I_e_dad = (Val(wrcce_d.Text) + Val(health_ins_d.Text) + _
                 Val(exmedex_d.Text) + Val(cmedsup_d.Text) + Val(addexp_d.Text))
            ' This sums the father's child care, insurance, extraordinary medical and additional
            ' expenses, without his medical support figure; it is what his share is offset against
            ' below.
            combined_other_I_e = (Val(wrcce_d.Text) + Val(health_ins_d.Text) + _
                 Val(exmedex_d.Text) + Val(addexp_d.Text))

            line5 = basic_ob + combined_other_I_e_mom + combined_other_I_e_dad

            Dim totals As Double
            totals = combined_other_I_e_mom + combined_other_I_e_dad
            Dim mom_expense_o_inc, dad_expense_o_inc As Double

            mom_expense_o_inc = percent_inc_mom * totals
            dad_expense_o_inc = percent_inc_dad * totals

            line6_mom = CLng(percent_inc_mom * line5)
            line6_dad = CLng(percent_inc_dad * line5)
            line7_mom = 0
            line7_dad = line6_dad
            line7a_dad = combined_other_I_e
            If line7a_dad < line7_dad Then
                rec_child_sup_d.Text = CLng(line7_dad - line7a_dad) : rec_child_sup_m.Text = ""
            Else : rec_child_sup_d.Text = "" : rec_child_sup_m.Text = CLng(line7a_dad - line7_dad)
            End If

            '12a work related child care expenses
            wrcces_comb = CLng(Val(wrcce_m.Text) + Val(wrcce_d.Text))

            '12b health insurance
            heal_comb = CLng(Val(health_ins_m.Text) + Val(health_ins_d.Text))

            '12c
            emec_comb = CLng(Val(exmedex_m.Text) + Val(exmedex_d.Text))

            '12d
            aec_comb = CLng(Val(addexp_m.Text) + Val(addexp_d.Text))

            '12e
            cmedsup_comb = CLng(Val(cmedsup_m.Text) + Val(cmedsup_d.Text))

            ' For sole mother (or parent 1) custody with a combined adjusted income above 0 and below 1250, the
            ' father's amount is replaced by a note marker. This happens after the amount has been
            ' computed.
            If cbo_custody.Text = "Sole Mother" OrElse cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" Then
                ' The custody text must match exactly. This check is reached only when lookup
                ' returned a nonzero obligation.
                If Val(adj_comb_inc.Text) > 0 And Val(adj_comb_inc.Text) < 1250 Then
                    rec_child_sup_d.Text = "*See below"
                Else
                End If
            Else
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same steps as update_mom with the roles swapped: line7_dad is zero and the mother's share is
    ''' offset by her own expenses.
    ''' </summary>
    Public Sub update_dad()
        ' line7a_mom and line7a_dad are not among the fields cleared here; line7a_mom is assigned
        ' only once the lookup is nonzero.
        line6_mom = 0
        line6_dad = 0
        line7_mom = 0
        line7_dad = 0
        line12_a_mom = 0
        line12_a_dad = 0
        line12_b_mom = 0
        line12_b_dad = 0
        line12_c_mom = 0
        line12_c_dad = 0
        line12_d_mom = 0
        line12_d_dad = 0
        line12_e_mom = 0
        line12_e_dad = 0
        line12_f_mom = 0
        line12_f_dad = 0
        line12_g_mom = 0
        line12_g_dad = 0
        line12_h_mom = 0
        line12_h_dad = 0
        line13_a_mom = 0
        line13_a_dad = 0
        line14_a_mom = 0
        line14_a_dad = 0

        If Len(cbo_cme_m.Text) = 0 Then
            cmedsup_m.Text = Format(Val(Monthinc_m.Text) * Val(cbo_cme_m.Text) * 0.01, "0")
        Else : cmedsup_m.Text = Format(Val(Monthinc_m.Text) * Val(cbo_cme_m.Text.Remove(cbo_cme_m.Text.Length - 1)) * 0.01, "0")
        End If
        If Len(cbo_cme_d.Text) = 0 Then
            cmedsup_d.Text = Format(Val(Monthinc_d.Text) * Val(cbo_cme_d.Text) * 0.01, "0")
        Else : cmedsup_d.Text = Format(Val(Monthinc_d.Text) * Val(cbo_cme_d.Text.Remove(cbo_cme_d.Text.Length - 1)) * 0.01, "0")
        End If

        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                Dim t As TextBox = DirectCast(c, TextBox)
                If Not IsNothing(t.Tag) Then
                    If Len(Trim(t.Tag)) <> 0 Then
                        If CLng(Val(t.Text)) = 0 Then : t.Text = ""
                        Else : t.Text = CLng(Val(t.Text))
                        End If
                    End If
                End If
            End If
        Next

        actual_adj_inc_m.Text = 0
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) + Val(Monthinc_m.Text), "0.00")
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) - Val(existing_child_supp_pay_m.Text), "0.00")
        actual_adj_inc_m.Text = Format(Val(actual_adj_inc_m.Text) - Val(alimony_paid_m.Text), "0.00")
        actual_adj_inc_m.Text = CLng(Val(actual_adj_inc_m.Text) + Val(alimony_award_m.Text))

        actual_adj_inc_d.Text = 0
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) + Val(Monthinc_d.Text), "0.00")
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) - Val(existing_child_supp_pay_d.Text), "0.00")
        actual_adj_inc_d.Text = Format(Val(actual_adj_inc_d.Text) - Val(alimony_paid_d.Text), "0.00")
        actual_adj_inc_d.Text = CLng(Val(actual_adj_inc_d.Text) + Val(alimony_award_d.Text))
        comb_inc.Text = Val(Monthinc_m.Text) + Val(Monthinc_d.Text)

        adj_comb_inc.Text = Val(actual_adj_inc_m.Text) + Val(actual_adj_inc_d.Text)

        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_m.Text) > 0 Then
            percent_inc_mom = Format(Val(actual_adj_inc_m.Text) / Val(adj_comb_inc.Text), "0.000")
            If percent_inc_mom > 1 Then : percent_inc_mom = 1
            End If
            Label24.Text = Str(percent_inc_mom * 100) & "%"
        Else
            Label24.Text = 0
            percent_inc_mom = 0
        End If

        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_d.Text) > 0 Then
            percent_inc_dad = Format(Val(actual_adj_inc_d.Text) / Val(adj_comb_inc.Text), "0.000")
            If percent_inc_dad > 1 Then : percent_inc_dad = 1
            End If
            Label25.Text = Str(percent_inc_dad * 100) & "%"
        Else
            Label25.Text = 0
            percent_inc_dad = 0
        End If

        basic_ob = lookup(CInt(Val(adj_comb_inc.Text)), CInt(Val(kids)))
        If basic_ob = 0 Then
            rec_child_sup_m.Text = "" : rec_child_sup_d.Text = ""
            Exit Sub
        Else
            Dim combined_other_I_e, combined_other_I_e_dad, combined_other_I_e_mom As Double
            combined_other_I_e_mom = (Val(wrcce_m.Text) + Val(health_ins_m.Text) + _
                 Val(exmedex_m.Text) + Val(cmedsup_m.Text) + Val(addexp_m.Text))
            combined_other_I_e_dad = (Val(wrcce_d.Text) + Val(health_ins_d.Text) + _
                 Val(exmedex_d.Text) + Val(cmedsup_d.Text) + Val(addexp_d.Text))
            ' The mother's four expense boxes, without her medical support figure, offset her
            ' share below.
            combined_other_I_e = (Val(wrcce_m.Text) + Val(health_ins_m.Text) + _
                 Val(exmedex_m.Text) + Val(addexp_m.Text))

            line5 = basic_ob + combined_other_I_e_mom + combined_other_I_e_dad

            Dim totals As Double
            totals = combined_other_I_e_mom + combined_other_I_e_dad
            Dim mom_expense_o_inc, dad_expense_o_inc As Double

            mom_expense_o_inc = percent_inc_mom * totals
            dad_expense_o_inc = percent_inc_dad * totals

            line6_mom = CLng(percent_inc_mom * line5)
            line6_dad = CLng(percent_inc_dad * line5)

            ' The mother carries the full share obligation here, so line7_dad stays zero.
            line7_mom = line6_mom
            line7_dad = 0

            line7a_mom = combined_other_I_e
            ' If her expenses are below her share, the mother owes the difference; otherwise the
            ' father's box shows the excess, and a tie shows "0" for him.
            If line7a_mom < line7_mom Then
                rec_child_sup_m.Text = CLng(line7_mom - line7a_mom) : rec_child_sup_d.Text = ""
            Else : rec_child_sup_m.Text = "" : rec_child_sup_d.Text = CLng(line7a_mom - line7_mom)
            End If

            '12a work related child care expenses
            wrcces_comb = CLng(Val(wrcce_m.Text) + Val(wrcce_d.Text))

            '12b health insurance
            heal_comb = CLng(Val(health_ins_m.Text) + Val(health_ins_d.Text))

            '12c
            emec_comb = CLng(Val(exmedex_m.Text) + Val(exmedex_d.Text))

            '12d
            aec_comb = CLng(Val(addexp_m.Text) + Val(addexp_d.Text))

            '12e
            cmedsup_comb = CLng(Val(cmedsup_m.Text) + Val(cmedsup_d.Text))

            ' For sole father (or parent 2) custody with a combined adjusted income above 0 and below 1250, the
            ' mother's amount is replaced by the note marker.
            If cbo_custody.Text = "Sole Father" OrElse cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" Then
                ' Applies the same exact-text custody match and the same income band of above 0
                ' and below 1250 as update_mom, but to the mother's box.
                If Val(adj_comb_inc.Text) > 0 And Val(adj_comb_inc.Text) < 1250 Then
                    rec_child_sup_m.Text = "*See below"
                Else
                End If
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts focus on the box, selects its whole text and shades it light gray; the gray stays until
    ''' other code changes BackColor.
    ''' </summary>
    Private Sub enter_fnotes(ByRef txtbox As TextBox)
        txtbox.Focus()
        txtbox.SelectionStart = 0
        txtbox.SelectionLength = Len(txtbox.Text)
        txtbox.BackColor = Color.LightGray
    End Sub


End Class
