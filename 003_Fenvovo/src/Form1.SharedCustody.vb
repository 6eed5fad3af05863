' Computes a two-household child support worksheet from this form's text boxes and lists footnotes
' for tagged fields. update_shared reads both parents' income and expense boxes, normalizes every
' tagged box, fills the adjusted-income and percentage displays, and sets the many line12_*,
' line13_* and line_ten_* values plus the two payment boxes. add_comments builds footnote text by
' matching each tagged box's Tag against the footnotes list. EncryptText and DecryptText are
' mirror-image character shifts keyed by a password, so decrypting with the same password restores
' the input.
#Region "Imports"
Imports System

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks only at the direct children of Container and prints the name of each TextBox whose Tag
    ''' is set to the debug output; nested containers are not searched and nothing is changed.
    ''' </summary>
    Private Sub ClearChecks(ByVal Container As Control)

        For Each obj As Control In Container.Controls
            If TypeOf obj Is TextBox Then
                Dim chk As TextBox = obj
                If Not IsNothing(chk.Tag) Then
                    Debug.Print(chk.Name)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Reverses EncryptText by subtracting the same key character from each character; And &amp;HFF
    ''' wraps negative results into 0–255, so 10 minus 66 gives 200.
    ''' </summary>
    Function DecryptText(ByRef strText As String, ByVal strPwd As String)
        Dim i, j As Short
        Dim strBuff As Short
        Dim strTemp As String
        strTemp = "" 'Work String
        strPwd = UCase(strPwd)
        ' An empty password returns the text unchanged.
        If Len(strPwd) Then
            j = Len(strText)
            For i = 1 To j
                strBuff = Asc(Mid(strText, i, 1))
                ' The key index is i Mod length + 1, so with password "AB" character 1 uses "B"
                ' and character 2 uses "A".
                strBuff = strBuff - Asc(Mid(strPwd, i Mod Len(strPwd) + 1, 1))
                strTemp = strTemp & Chr(strBuff And &HFF)
            Next
        Else
            strTemp = strText
        End If
        DecryptText = strTemp
    End Function

    ''' <summary>
    ''' Shifts each character up by the matching uppercased password character, keeping the low 8
    ''' bits, so "a" (97) with key "B" (66) becomes 163.
    ''' </summary>
    Function EncryptText(ByRef strText As String, ByVal strPwd As String)
        Dim i, j As Short
        Dim strBuff As Short
        Dim strTemp As String
        strTemp = "" 'Work String
        strPwd = UCase(strPwd)
        If Len(strPwd) Then
            j = Len(strText)
            For i = 1 To j
                strBuff = Asc(Mid(strText, i, 1))
                strBuff = strBuff + Asc(Mid(strPwd, i Mod Len(strPwd) + 1, 1))
                strTemp = strTemp & Chr(strBuff And &HFF)
            Next
        Else
            strTemp = strText
        End If
        EncryptText = strTemp
    End Function


    ''' <summary>
    ''' Returns the form's comments text followed by one "* number text" line per footnote match, in
    ''' Me.Controls order; boxes sharing a tag repeat the same footnote.
    ''' </summary>
    Function add_comments() As String

        Dim c As String
        Dim lookn As Integer
        Dim head As String
        c = vbCrLf
        head = ""
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                Dim chk As TextBox = ctl
                If Not IsNothing(chk.Tag) Then
                    If Len(Trim(chk.Tag)) Then
                        ' footnotes is read as a 1-based flat list of triples (form name, tag,
                        ' footnote text), so the footnote number is the triple's position: i = 1
                        ' gives 1, i = 4 gives 2, i = 7 gives 3.
                        For i = 1 To footnotes.Count Step 3
                            If footnotes(i) = "Form1" And footnotes(i + 1) = chk.Tag Then
                                lookn = Int(i / 3) + 1
                                head = head & "* " & lookn & " " & footnotes(i + 2) & c
                            End If
                        Next

                    End If
                End If
            End If
        Next

        ' With blank comments only the footnote lines are returned, with no leading line break.
        If Len(Trim(Me.comments)) = 0 Then
            Return head
        End If


        Return comments & c & head
    End Function


    Sub update_shared()


        ' A non-empty selection has its final character dropped before Val reads it, so income
        ' 3000 with "10%" gives 3000 × 10 × 0.01 = 300.
        If Len(Me.cbo_cme_m.Text) = 0 Then
            Me.cmedsup_m.Text = Format$(Val(Me.Monthinc_m.Text) * Val(Me.cbo_cme_m.Text) * 0.01, "0")
        Else
            Me.cmedsup_m.Text = Format$(Val(Me.Monthinc_m.Text) * Val(Me.cbo_cme_m.Text.Remove(Me.cbo_cme_m.Text.Length - 1)) * 0.01, "0")

        End If


        If Len(Me.cbo_cme_d.Text) = 0 Then
            Me.cmedsup_d.Text = Format$(Val(Me.Monthinc_d.Text) * Val(Me.cbo_cme_d.Text) * 0.01, "0")
        Else
            Me.cmedsup_d.Text = Format$(Val(Me.Monthinc_d.Text) * Val(Me.cbo_cme_d.Text.Remove(Me.cbo_cme_d.Text.Length - 1)) * 0.01, "0")

        End If

        ' Every tagged box is rounded to a whole number with CLng, and a result of zero is shown
        ' as an empty box.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                Dim chk As TextBox = ctl
                If Not IsNothing(chk.Tag) Then
                    If Len(Trim(chk.Tag)) Then

                        If CLng(Val(chk.Text)) = 0 Then
                            chk.Text = ""
                        Else
                            chk.Text = CLng(Val(chk.Text))
                        End If

                    End If
                End If
            End If
        Next


        ' All line values are zeroed first because several below are set only under a condition
        ' and would otherwise keep the previous run's results.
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
        line12_i_mom = 0
        line12_i_dad = 0
        line12_j_mom = 0
        line12_j_dad = 0
        line12_k_mom = 0
        line12_k_dad = 0
        line12_l_mom = 0
        line12_l_dad = 0
        line13_a_mom = 0
        line13_a_dad = 0
        line14_a_mom = 0
        line14_a_dad = 0

        ' Adjusted income is monthly income minus existing child support paid minus alimony paid
        ' plus alimony awarded, rounded to a whole number at the last step.
        actual_adj_inc_m.Text = 0
        actual_adj_inc_m.Text = Format$(Val(actual_adj_inc_m.Text) + Val(Monthinc_m.Text), "0.00")
        actual_adj_inc_m.Text = Format$(Val(actual_adj_inc_m.Text) - Val(existing_child_supp_pay_m.Text), "0.00")
        actual_adj_inc_m.Text = Format$(Val(actual_adj_inc_m.Text) - Val(alimony_paid_m.Text), "0.00")
        actual_adj_inc_m.Text = CLng(Val(actual_adj_inc_m.Text) + Val(alimony_award_m.Text))

        actual_adj_inc_d.Text = 0
        actual_adj_inc_d.Text = CLng(Val(actual_adj_inc_d.Text) + Val(Monthinc_d.Text))
        actual_adj_inc_d.Text = CLng(Val(actual_adj_inc_d.Text) - Val(existing_child_supp_pay_d.Text))
        actual_adj_inc_d.Text = Format$(Val(actual_adj_inc_d.Text) - Val(alimony_paid_d.Text), "0.00")
        actual_adj_inc_d.Text = CLng(Val(actual_adj_inc_d.Text) + Val(alimony_award_d.Text))

        comb_inc.Text = Val(Monthinc_m.Text) + Val(Monthinc_d.Text)
        adj_comb_inc.Text = Val(actual_adj_inc_m.Text) + Val(actual_adj_inc_d.Text)


        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_m.Text) > 0 Then

            ' The share is rounded to three places and capped at 1; 3000 of 5000 gives 0.600,
            ' shown as " 60%" because Str$ pads positive numbers with a space.
            percent_inc_mom = Format$(Val(actual_adj_inc_m.Text) / Val(adj_comb_inc.Text), "0.000")

            If percent_inc_mom > 1 Then percent_inc_mom = 1

            Label24.Text = Str$(percent_inc_mom * 100) + "%"
        Else
            Label24.Text = 0
            percent_inc_mom = 0

        End If
        If Val(adj_comb_inc.Text) > 0 And Val(actual_adj_inc_d.Text) > 0 Then

            percent_inc_dad = Format$(Val(actual_adj_inc_d.Text) / Val(adj_comb_inc.Text), "0.000")
            If percent_inc_dad > 1 Then percent_inc_dad = 1
            Label25.Text = Str$(percent_inc_dad * 100) + "%"
        Else
            Label25.Text = 0
            percent_inc_dad = 0

        End If

        basic_ob = lookup(Val(adj_comb_inc.Text), Val(kids))

        ' A lookup result of 0 skips every step below, so the line fields keep the zeros set
        ' above and the payment boxes are cleared.
        If basic_ob = 0 Then
            rec_child_sup_d.Text = 0 : rec_child_sup_m.Text = 0
        Else

            ' The looked-up obligation is raised by half and rounded, so 1000 becomes 1500.
            basic_ob = CLng(basic_ob * 1.5)


            momovernites = Val(overnights_m.Text)
            dadovernites = Val(overnights_d.Text)

            momovernites_per = momovernites / 365
            dadovernites_per = dadovernites / 365
            theo_mom = percent_inc_mom * basic_ob
            theo_dad = percent_inc_dad * basic_ob
            theo_mom = CLng(theo_mom)
            theo_dad = CLng(theo_dad)

            ' Each parent's share is weighted by the other parent's overnight fraction: with 1500
            ' split 900/600 and mom at 0.7, mom gets 0.3 × 900 = 270 and dad gets 0.7 × 600 = 420,
            ' giving line_ten_dad = 150.
            basic_ob_time_mom = dadovernites_per * theo_mom
            basic_ob_time_dad = momovernites_per * theo_dad
            basic_ob_time_mom = CLng(basic_ob_time_mom)
            basic_ob_time_dad = CLng(basic_ob_time_dad)
            per_dad_nite = Str$(Format$(dadovernites_per, "0.000") * 100) + "%"
            per_mom_nite = Str$(Format$(momovernites_per, "0.000") * 100) + "%"

            rec_child_sup_d.Text = 0
            rec_child_sup_m.Text = 0
            line_ten_mom = 0
            line_ten_dad = 0
            ' Only the larger weighted share gets a line ten amount; equal shares leave both at
            ' zero.
            If basic_ob_time_mom > basic_ob_time_dad Then
                line_ten_mom = CLng(basic_ob_time_mom - basic_ob_time_dad)
            End If
            If basic_ob_time_mom < basic_ob_time_dad Then
                line_ten_dad = CLng(basic_ob_time_dad - basic_ob_time_mom)
            End If
            wrcces_comb = CLng(Val(wrcce_m.Text) + Val(wrcce_d.Text))
            heal_comb = CLng(Val(health_ins_m.Text) + Val(health_ins_d.Text))
            emec_comb = CLng(Val(exmedex_m.Text) + Val(exmedex_d.Text))
            aec_comb = CLng(Val(addexp_m.Text) + Val(addexp_d.Text))
            cmedsup_comb = CLng(Val(cmedsup_m.Text) + Val(cmedsup_d.Text))


            ' Each expense pair follows one pattern: a parent's income share of the combined cost,
            ' and a credit when that parent paid at least that share. With mom paying 400 of 400
            ' at 0.6, her share is 240 and her credit 160; dad's share 160 exceeds his 0, so his
            ' credit stays 0.
            line12_a_mom = CLng(percent_inc_mom * Val(wrcces_comb))
            line12_a_dad = CLng(percent_inc_dad * Val(wrcces_comb))
            If line12_a_dad <= Val(wrcce_d.Text) Then line12_b_dad = CLng(Val(wrcce_d.Text) - line12_a_dad)
            If line12_a_mom <= Val(wrcce_m.Text) Then line12_b_mom = CLng(Val(wrcce_m.Text) - line12_a_mom)

            line12_c_mom = CLng(percent_inc_mom * Val(heal_comb))
            line12_c_dad = CLng(percent_inc_dad * Val(heal_comb))
            If line12_c_dad <= Val(health_ins_d.Text) Then line12_d_dad = CLng(Val(health_ins_d.Text) - line12_c_dad)
            If line12_c_mom <= Val(health_ins_m.Text) Then line12_d_mom = CLng(Val(health_ins_m.Text) - line12_c_mom)


            line12_e_mom = CLng(percent_inc_mom * Val(emec_comb))
            line12_e_dad = CLng(percent_inc_dad * Val(emec_comb))
            If line12_e_dad <= Val(exmedex_d.Text) Then line12_f_dad = CLng(Val(exmedex_d.Text) - line12_e_dad)
            If line12_e_mom <= Val(exmedex_m.Text) Then line12_f_mom = CLng(Val(exmedex_m.Text) - line12_e_mom)


            line12_g_mom = CLng(percent_inc_mom * Val(cmedsup_comb))
            line12_g_dad = CLng(percent_inc_dad * Val(cmedsup_comb))

            ' The parent with fewer overnights gets the negative of their medical support share; a
            ' tie falls to mom.
            If momovernites_per > dadovernites_per Then
                line12_h_dad = -1 * line12_g_dad
                line12_h_mom = 0
            Else
                line12_h_mom = -1 * line12_g_mom
                line12_h_dad = 0
            End If


            line12_i_mom = CLng(percent_inc_mom * Val(aec_comb))
            line12_i_dad = CLng(percent_inc_dad * Val(aec_comb))
            If line12_i_dad <= Val(addexp_d.Text) Then line12_j_dad = CLng(Val(addexp_d.Text) - line12_i_dad)
            If line12_i_mom <= Val(addexp_m.Text) Then line12_j_mom = CLng(Val(addexp_m.Text) - line12_i_mom)

            line12_k_mom = CLng(line12_b_mom + line12_d_mom + line12_f_mom + line12_h_mom + line12_j_mom)

            line12_k_dad = CLng(line12_b_dad + line12_d_dad + line12_f_dad + line12_h_dad + line12_j_dad)

            ' The net credit difference is recorded against the parent with the smaller total, and
            ' equal totals leave both at zero.
            If line12_k_mom >= line12_k_dad Then
                line12_l_dad = CLng(line12_k_mom - line12_k_dad)
                line12_l_mom = 0
            End If

            If line12_k_dad > line12_k_mom Then
                line12_l_mom = CLng(line12_k_dad - line12_k_mom)
                line12_l_dad = 0
            End If


            ' The first matching branch decides the payer: same-side line ten and line12_l amounts
            ' add, opposite sides net out. With line_ten_dad 150 and line12_l_mom 200, only the
            ' fifth branch matches and mom's box gets 50.
            If line_ten_dad > 0 And line12_l_dad > 0 Then
                rec_child_sup_d.Text = CLng(line_ten_dad + line12_l_dad)
                line13_a_dad = CLng(line_ten_dad)
            ElseIf line_ten_mom > 0 And line12_l_mom > 0 Then 'line 13 moms obligation 
                rec_child_sup_m.Text = CLng(line_ten_mom + line12_l_mom)
                line13_a_mom = CLng(line_ten_mom)
            ElseIf line_ten_dad - line12_l_mom > 0 Then
                rec_child_sup_d.Text = CLng(line_ten_dad - line12_l_mom)
                line13_a_dad = CLng(line_ten_dad)
            ElseIf line_ten_mom - line12_l_dad > 0 Then
                rec_child_sup_m.Text = CLng(line_ten_mom - line12_l_dad)
                line13_a_mom = CLng(line_ten_mom)
            ElseIf line_ten_dad - line12_l_mom < 0 Then
                rec_child_sup_m.Text = CLng(line12_l_mom - line_ten_dad)
                line13_a_dad = CLng(line_ten_dad)
            ElseIf line_ten_mom - line12_l_dad < 0 Then 'line 13 dads obligation
                rec_child_sup_d.Text = CLng(line12_l_dad - line_ten_mom)
                line13_a_mom = CLng(line_ten_mom)
            Else
            End If


        End If


    End Sub

End Class
