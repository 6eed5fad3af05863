Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matching uses exact string equality against each key in turn. The last assignment that
    ''' matches wins. Because igx is ByRef, the Trim below also trims the caller's variable. The
    ''' whole footnote pass after the branches runs on every call, whatever the key.
    ''' </summary>
    Public Function get_formdata(ByRef igx As String) As String

        Dim PREVIEWSTR As String
        Dim skx As String
        Dim fieldarray() As String
        Dim hashfields As Hashtable
        Dim varname, indx As String
        Dim ctl As Control
        Dim txtbox As TextBox
        Dim ik As Object
        Dim schwu As Integer

        Dim courtstring As String
        courtstring = ""
        ' This placeholder is returned for any unknown key. It is also returned for plaintiff_m or
        ' defendant_d when the label text matches neither expected wording.
        PREVIEWSTR = "testv"
        igx = Trim(igx)

        ' Only these two exact custody texts count as shared (schwu = 0). Any other text,
        ' including an empty box, sets schwu = 1 and selects the non-shared key set.
        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then
            schwu = 0
        Else
            schwu = 1
        End If

        ' The Integer is tested as a Boolean, so schwu = 1 takes this non-shared branch and 0
        ' takes the shared branch after Else.
        If schwu Then
            ' courtstring is only built here. It becomes the result under the second "court" test
            ' below.
            If igx = "court" Then
                If circuit.Checked Then
                    courtstring = "In the Circuit Court For " & Cbo_county.Text
                Else
                    courtstring = "In the District Court For " & Cbo_county.Text
                End If

            End If
            If igx = "prepost" Then
                ' Both flags True gives the pre-October 2010 caption, and both False gives the
                ' October 2010 caption. One True and one False gives an empty string, not the
                ' placeholder.
                If post_octdate And md_legacy Then
                    PREVIEWSTR = "Pre-October 2010 Guidelines"
                ElseIf Not post_octdate And Not md_legacy Then
                    PREVIEWSTR = "October 2010 Guidelines"
                Else
                    PREVIEWSTR = ""
                End If

            End If
            If igx = "court" Then
                PREVIEWSTR = courtstring
            End If
            If igx = "casenum" Then
                PREVIEWSTR = casenum.Text
            End If
            If igx = "plaintiff" Then
                PREVIEWSTR = plaintiff.Text
            End If
            If igx = "defendant" Then
                PREVIEWSTR = defendant.Text
            End If
            If igx = "childn1" Then
                PREVIEWSTR = childn1.Text
            End If
            If igx = "childn2" Then
                PREVIEWSTR = childn2.Text
            End If
            If igx = "childn3" Then
                PREVIEWSTR = childn3.Text
            End If
            If igx = "bday1" Then
                PREVIEWSTR = bday1.Text
            End If
            If igx = "bday2" Then
                PREVIEWSTR = bday2.Text
            End If
            If igx = "bday3" Then
                PREVIEWSTR = bday3.Text
            End If
            If igx = "childn4" Then
                PREVIEWSTR = childn4.Text
            End If
            If igx = "childn5" Then
                PREVIEWSTR = childn5.Text
            End If
            If igx = "childn6" Then
                PREVIEWSTR = childn6.Text
            End If
            If igx = "bday4" Then
                PREVIEWSTR = bday4.Text
            End If
            If igx = "bday5" Then
                PREVIEWSTR = bday5.Text
            End If
            If igx = "bday6" Then
                PREVIEWSTR = bday6.Text
            End If

            If igx = "monthly_income_m" Then
                PREVIEWSTR = Monthinc_m.Text
            End If

            If igx = "monthly_income_f" Then
                PREVIEWSTR = Monthinc_d.Text
            End If

            If igx = "line1_c" Then
                PREVIEWSTR = comb_inc.Text
            End If

            If igx = "existing_child_supp_pay_m" Then
                PREVIEWSTR = existing_child_supp_pay_m.Text
            End If

            If igx = "existing_child_supp_pay_f" Then
                PREVIEWSTR = existing_child_supp_pay_d.Text
            End If

            If igx = "alimony_paid_m" Then
                PREVIEWSTR = alimony_paid_m.Text
            End If

            If igx = "alimony_paid_f" Then
                PREVIEWSTR = alimony_paid_d.Text
            End If


            If igx = "alimony_awarded_m" Then
                PREVIEWSTR = alimony_award_m.Text
            End If

            If igx = "alimony_awarded_f" Then
                PREVIEWSTR = alimony_award_d.Text
            End If

            If igx = "line2_m" Then
                PREVIEWSTR = actual_adj_inc_m.Text
            End If

            If igx = "line2_f" Then
                PREVIEWSTR = actual_adj_inc_d.Text
            End If

            If igx = "line2_c" Then
                PREVIEWSTR = adj_comb_inc.Text
            End If


            If igx = "line3_m" Then
                PREVIEWSTR = Label24.Text
            End If

            If igx = "line3_f" Then
                PREVIEWSTR = Label25.Text
            End If


            ' CInt rounds half to even, and Str puts a leading space before a non-negative number.
            ' For example, basic_ob = 1234.5 becomes 1234 and then " 1234".
            If igx = "line4_c" Then
                PREVIEWSTR = Str(CInt(basic_ob))
            End If

            If igx = "work_related_child_exp_m" Then
                PREVIEWSTR = wrcce_m.Text
            End If

            If igx = "work_related_child_exp_f" Then
                PREVIEWSTR = wrcce_d.Text
            End If

            If igx = "health_ins_pay_m" Then
                PREVIEWSTR = health_ins_m.Text
            End If

            If igx = "health_ins_pay_f" Then
                PREVIEWSTR = health_ins_d.Text
            End If

            If igx = "extraordinary_m" Then
                PREVIEWSTR = exmedex_m.Text
            End If

            If igx = "extraordinary_f" Then
                PREVIEWSTR = exmedex_d.Text
            End If

            If igx = "add_expenses_m" Then
                PREVIEWSTR = addexp_m.Text
            End If

            If igx = "add_expenses_f" Then
                PREVIEWSTR = addexp_d.Text
            End If
            ' In this branch Val keeps only the leading number, and that number is turned back
            ' into text. For example, "125.50" gives "125.5", and text with no leading digits
            ' gives "0". The shared branch returns the raw text instead.
            If igx = "cmedsup_m" Then
                PREVIEWSTR = Val(cmedsup_m.Text)
            End If

            If igx = "cmedsup_f" Then
                PREVIEWSTR = Val(cmedsup_d.Text)
            End If

            ' The keys passed through Str carry a leading space for non-negative values. Keys
            ' assigned directly, such as line4_cd and line5_c, are converted without that space.
            If igx = "line4_ca" Then
                PREVIEWSTR = Str(wrcces_comb)
            End If

            If igx = "line4_cb" Then
                PREVIEWSTR = Str(heal_comb)
            End If

            If igx = "line4_cc" Then
                PREVIEWSTR = Str(emec_comb)
            End If

            If igx = "line4_cd" Then
                PREVIEWSTR = (cmedsup_comb)
            End If

            If igx = "line4_ce" Then
                PREVIEWSTR = Str(aec_comb)
            End If

            If igx = "line5_c" Then
                PREVIEWSTR = (line5)
            End If

            If igx = "line6_m" Then
                PREVIEWSTR = CInt(line6_mom)
            End If


            If igx = "line6_f" Then
                PREVIEWSTR = CInt(line6_dad)
            End If

            If igx = "line7_m" Then
                PREVIEWSTR = (line7_mom)
            End If

            If igx = "line7_f" Then
                PREVIEWSTR = (line7_dad)
            End If

            If igx = "line7a_m" Then
                PREVIEWSTR = (-1 * line7a_mom)
            End If

            If igx = "line7a_f" Then
                PREVIEWSTR = (-1 * line7a_dad)
            End If

            ' In the non-shared set, line8 is the received child support text. In the shared set,
            ' the same key returns theo_mom or theo_dad, and received support moves to line14.
            If igx = "line8_m" Then
                PREVIEWSTR = rec_child_sup_m.Text
            End If

            If igx = "line8_f" Then
                PREVIEWSTR = rec_child_sup_d.Text
            End If

            If igx = "preparer" Then
                PREVIEWSTR = preparer.Text
            End If

            If igx = "date" Then
                PREVIEWSTR = Nowdate.Text
            End If

            If igx = "comments" Then
                PREVIEWSTR = add_comments()
            End If
            If igx = "parent1_m" Then
                PREVIEWSTR = Label22.Text
            End If

            If igx = "parent2_d" Then
                PREVIEWSTR = Label23.Text
            End If
            ' These two label wordings must match exactly, including the double space in the
            ' Parent 1 result. Any other Label3 text leaves the placeholder.
            If igx = "plaintiff_m" Then
                If Label3.Text = "Plaintiff's Name" Then
                    PREVIEWSTR = "Plaintiff"
                End If
                If Label3.Text = "Plaintiff's Name (Parent 1)" Then
                    PREVIEWSTR = "Plaintiff  (Parent 1)"
                End If
            End If
            If igx = "defendant_d" Then
                If Label4.Text = "Defendant's Name" Then
                    PREVIEWSTR = "Defendant"
                End If
                If Label4.Text = "Defendant's Name (Parent 2)" Then
                    PREVIEWSTR = "Defendant (Parent 2)"
                End If
            End If
        Else

            ' This is the shared custody key set. Its line numbers differ from the non-shared set,
            ' so the same key can return a different value here.
            If igx = "court" Then
                If circuit.Checked Then
                    courtstring = "In the Circuit Court For " & Cbo_county.Text
                Else
                    courtstring = "In the District Court For " & Cbo_county.Text
                End If

            End If
            If igx = "court" Then
                PREVIEWSTR = courtstring
            End If
            If igx = "prepost" Then
                If post_octdate And md_legacy Then
                    PREVIEWSTR = "Pre-October 2010 Guidelines"
                ElseIf Not post_octdate And Not md_legacy Then
                    PREVIEWSTR = "October 2010 Guidelines"
                Else
                    PREVIEWSTR = ""
                End If

            End If
            If igx = "casenum" Then
                PREVIEWSTR = casenum.Text
            End If
            If igx = "plaintiff" Then
                PREVIEWSTR = plaintiff.Text
            End If
            If igx = "defendant" Then
                PREVIEWSTR = defendant.Text
            End If
            If igx = "childn1" Then
                PREVIEWSTR = childn1.Text
            End If
            If igx = "childn2" Then
                PREVIEWSTR = childn2.Text
            End If
            If igx = "childn3" Then
                PREVIEWSTR = childn3.Text
            End If
            If igx = "bday1" Then
                PREVIEWSTR = bday1.Text
            End If
            If igx = "bday2" Then
                PREVIEWSTR = bday2.Text
            End If
            If igx = "bday3" Then
                PREVIEWSTR = bday3.Text
            End If
            If igx = "childn4" Then
                PREVIEWSTR = childn4.Text
            End If
            If igx = "childn5" Then
                PREVIEWSTR = childn5.Text
            End If
            If igx = "childn6" Then
                PREVIEWSTR = childn6.Text
            End If
            If igx = "bday4" Then
                PREVIEWSTR = bday4.Text
            End If
            If igx = "bday5" Then
                PREVIEWSTR = bday5.Text
            End If
            If igx = "bday6" Then
                PREVIEWSTR = bday6.Text
            End If


            '-----------------FORM B-------------------
            If igx = "monthly_income_m" Then
                ' The Form B income and deduction keys read the same controls as in the non-shared
                ' set.
                PREVIEWSTR = Monthinc_m.Text
            End If

            If igx = "monthly_income_f" Then
                PREVIEWSTR = Monthinc_d.Text
            End If

            If igx = "line1_c" Then
                PREVIEWSTR = comb_inc.Text
            End If

            If igx = "existing_child_supp_pay_m" Then
                PREVIEWSTR = existing_child_supp_pay_m.Text
            End If

            If igx = "existing_child_supp_pay_f" Then
                PREVIEWSTR = existing_child_supp_pay_d.Text
            End If

            If igx = "alimony_paid_m" Then
                PREVIEWSTR = alimony_paid_m.Text
            End If

            If igx = "alimony_paid_f" Then
                PREVIEWSTR = alimony_paid_d.Text
            End If


            If igx = "alimony_awarded_m" Then
                PREVIEWSTR = alimony_award_m.Text
            End If

            If igx = "alimony_awarded_f" Then
                PREVIEWSTR = alimony_award_d.Text
            End If

            If igx = "line2_m" Then
                PREVIEWSTR = actual_adj_inc_m.Text
            End If

            If igx = "line2_f" Then
                PREVIEWSTR = actual_adj_inc_d.Text
            End If

            If igx = "line2_c" Then
                PREVIEWSTR = adj_comb_inc.Text
            End If


            If igx = "line3_m" Then
                PREVIEWSTR = Label24.Text
            End If

            If igx = "line3_f" Then
                PREVIEWSTR = Label25.Text
            End If

            ' In the shared set, line4_c shows basic_ob divided by 1.5 and rounded, and line5_c
            ' shows basic_ob itself. For example, basic_ob = 1500 gives " 1000" for line4_c and "
            ' 1500" for line5_c.
            If igx = "line4_c" Then
                PREVIEWSTR = Str(CInt(basic_ob / 1.5))
            End If
            If igx = "line5_c" Then
                PREVIEWSTR = Str(basic_ob)
            End If
            ' The overnight counts are returned as typed in the two text boxes, with no parsing.
            If igx = "line6_m" Then
                PREVIEWSTR = overnights_m.Text
            End If
            If igx = "line6_f" Then
                PREVIEWSTR = overnights_d.Text
            End If

            ' per_mom_nite and per_dad_nite are returned for both line7 and line11.
            If igx = "line7_m" Then
                PREVIEWSTR = per_mom_nite
            End If
            If igx = "line7_f" Then
                PREVIEWSTR = per_dad_nite
            End If
            If igx = "line8_m" Then
                PREVIEWSTR = (theo_mom)
            End If
            If igx = "line8_f" Then
                PREVIEWSTR = (theo_dad)
            End If
            If igx = "line9_m" Then
                PREVIEWSTR = (basic_ob_time_mom)
            End If
            If igx = "line9_f" Then
                PREVIEWSTR = (basic_ob_time_dad)
            End If
            If igx = "line10_m" Then
                PREVIEWSTR = (line_ten_mom)
            End If
            If igx = "line10_f" Then
                PREVIEWSTR = (line_ten_dad)
            End If

            If igx = "line11_m" Then
                PREVIEWSTR = per_mom_nite
            End If
            If igx = "line11_f" Then
                PREVIEWSTR = per_dad_nite
            End If


            If igx = "work_related_child_exp_m" Then
                PREVIEWSTR = wrcce_m.Text
            End If

            If igx = "work_related_child_exp_f" Then
                PREVIEWSTR = wrcce_d.Text
            End If

            If igx = "health_ins_pay_m" Then
                PREVIEWSTR = health_ins_m.Text
            End If

            If igx = "health_ins_pay_f" Then
                PREVIEWSTR = health_ins_d.Text
            End If

            If igx = "extraordinary_m" Then
                PREVIEWSTR = exmedex_m.Text
            End If

            If igx = "extraordinary_f" Then
                PREVIEWSTR = exmedex_d.Text
            End If

            If igx = "add_expenses_m" Then
                PREVIEWSTR = addexp_m.Text
            End If

            If igx = "add_expenses_f" Then
                PREVIEWSTR = addexp_d.Text
            End If
            ' In this branch the cmedsup text is returned unparsed, unlike the Val conversion in
            ' the non-shared set.
            If igx = "cmedsup_m" Then
                PREVIEWSTR = (cmedsup_m.Text)
            End If

            If igx = "cmedsup_f" Then
                PREVIEWSTR = (cmedsup_d.Text)
            End If

            If igx = "line11_ca" Then
                PREVIEWSTR = Str(wrcces_comb)
            End If

            If igx = "line11_cb" Then
                PREVIEWSTR = Str(heal_comb)
            End If

            If igx = "line11_cc" Then
                PREVIEWSTR = Str(emec_comb)
            End If

            If igx = "line11_cd" Then
                ' Here cmedsup_comb goes through Str and gets the leading space. In the non-shared
                ' set, line4_cd assigns it directly without the space.
                PREVIEWSTR = Str(cmedsup_comb)
            End If

            If igx = "line11_ce" Then
                PREVIEWSTR = Str(aec_comb)
            End If

            ' line12_m and lineL_m both read line12_l_mom, and line12_f and lineL_f both read
            ' line12_l_dad.
            If igx = "line12_m" Then
                PREVIEWSTR = (line12_l_mom)
            End If


            If igx = "line12_f" Then
                PREVIEWSTR = (line12_l_dad)
            End If

            If igx = "line13_m" Then
                PREVIEWSTR = (line13_a_mom)
            End If

            If igx = "line13_f" Then
                PREVIEWSTR = (line13_a_dad)
            End If

            ' Received child support is line14 in the shared set.
            If igx = "line14_m" Then
                PREVIEWSTR = rec_child_sup_m.Text
            End If

            If igx = "line14_f" Then
                PREVIEWSTR = rec_child_sup_d.Text
            End If

            ' The lettered keys lineA to lineJ map in order to the fields line12_a to line12_j for
            ' each parent.
            If igx = "lineA_m" Then
                PREVIEWSTR = (line12_a_mom)
            End If


            If igx = "lineA_f" Then
                PREVIEWSTR = (line12_a_dad)
            End If

            If igx = "lineB_m" Then
                PREVIEWSTR = (line12_b_mom)
            End If

            If igx = "lineB_f" Then
                PREVIEWSTR = (line12_b_dad)
            End If


            If igx = "lineC_m" Then
                PREVIEWSTR = (line12_c_mom)
            End If

            If igx = "lineC_f" Then
                PREVIEWSTR = (line12_c_dad)
            End If

            If igx = "lineD_m" Then
                PREVIEWSTR = (line12_d_mom)
            End If

            If igx = "lineD_f" Then
                PREVIEWSTR = (line12_d_dad)
            End If

            If igx = "lineE_m" Then
                PREVIEWSTR = (line12_e_mom)
            End If

            If igx = "lineE_f" Then
                PREVIEWSTR = (line12_e_dad)
            End If

            If igx = "lineF_m" Then
                PREVIEWSTR = (line12_f_mom)
            End If

            If igx = "lineF_f" Then
                PREVIEWSTR = (line12_f_dad)
            End If

            If igx = "lineG_m" Then
                PREVIEWSTR = (line12_g_mom)
            End If

            If igx = "lineG_f" Then
                PREVIEWSTR = (line12_g_dad)
            End If

            If igx = "lineH_m" Then
                PREVIEWSTR = (line12_h_mom)
            End If

            If igx = "lineH_f" Then
                PREVIEWSTR = (line12_h_dad)
            End If

            If igx = "lineI_m" Then
                PREVIEWSTR = (line12_i_mom)
            End If

            If igx = "lineI_f" Then
                PREVIEWSTR = (line12_i_dad)
            End If

            If igx = "lineJ_m" Then
                PREVIEWSTR = (line12_j_mom)
            End If

            If igx = "lineJ_f" Then
                PREVIEWSTR = (line12_j_dad)
            End If

            If igx = "parent1_m" Then
                PREVIEWSTR = Label22.Text
            End If

            If igx = "parent2_d" Then
                PREVIEWSTR = Label23.Text
            End If
            ' The label-based party captions follow the same exact-wording rule as in the
            ' non-shared set.
            If igx = "plaintiff_m" Then
                If Label3.Text = "Plaintiff's Name" Then
                    PREVIEWSTR = "Plaintiff"
                End If
                If Label3.Text = "Plaintiff's Name (Parent 1)" Then
                    PREVIEWSTR = "Plaintiff  (Parent 1)"
                End If
            End If
            If igx = "defendant_d" Then
                If Label4.Text = "Defendant's Name" Then
                    PREVIEWSTR = "Defendant"
                End If
                If Label4.Text = "Defendant's Name (Parent 2)" Then
                    PREVIEWSTR = "Defendant (Parent 2)"
                End If
            End If


            ' lineK reads line12_k, completing the lettered series begun at lineA.
            If igx = "lineK_m" Then
                PREVIEWSTR = (line12_k_mom)
            End If

            If igx = "lineK_f" Then
                PREVIEWSTR = (line12_k_dad)
            End If

            If igx = "lineL_m" Then
                PREVIEWSTR = (line12_l_mom)
            End If

            If igx = "lineL_f" Then
                PREVIEWSTR = (line12_l_dad)
            End If
            If igx = "preparer" Then
                PREVIEWSTR = preparer.Text
            End If

            If igx = "date" Then
                PREVIEWSTR = Nowdate.Text
            End If

            If igx = "comments" Then
                PREVIEWSTR = add_comments()
            End If

        End If

        ' The array is rebuilt on every call, so it never carries over between calls. Slots 0 to
        ' 60 exist, but only slots named by a resolved tag get a value. The others stay Nothing.
        ReDim fieldarray(60)
        hashfields = New Hashtable
        ' The table maps only the tag texts "1" through "18" to their numbers. A Hashtable lookup
        ' for any other tag returns Nothing.
        hashfields.Add("1", 1)
        hashfields.Add("2", 2)
        hashfields.Add("3", 3)
        hashfields.Add("4", 4)
        hashfields.Add("5", 5)
        hashfields.Add("6", 6)
        hashfields.Add("7", 7)
        hashfields.Add("8", 8)
        hashfields.Add("9", 9)
        hashfields.Add("10", 10)
        hashfields.Add("11", 11)
        hashfields.Add("12", 12)
        hashfields.Add("13", 13)
        hashfields.Add("14", 14)
        hashfields.Add("15", 15)
        hashfields.Add("16", 16)
        hashfields.Add("17", 17)
        hashfields.Add("18", 18)

        ' First pass: for each text box with a non-blank Tag, find its footnote number and store
        ' it in the slot given by the tag's number.
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is TextBox Then
                txtbox = ctl
                If Not IsNothing(txtbox.Tag) Then
                    If Len(Trim(txtbox.Tag)) Then
                        varname = txtbox.Tag
                        ' The integer found in the table is stored as text. Val turns it back into
                        ' the array index below.
                        indx = hashfields(varname)
                        ' footnotes is read as triples starting at index 1: a form name, a tag,
                        ' then a third value. The field number is the 1-based position of the
                        ' triple: ik = 1, 4, 7 gives Int(ik / 3) + 1 = 1, 2, 3. When several
                        ' triples match the same tag, the last one wins.
                        For ik = 1 To footnotes.Count Step 3
                            If footnotes(ik) = "Form1" And footnotes(ik + 1) = txtbox.Tag Then
                                Dim atemp As Object
                                Dim htemp As Object
                                ' The footnote number is stored as text in the String array. For
                                ' example, a match at ik = 7 stores "3".
                                atemp = Int(ik / 3) + 1
                                htemp = footnotes(ik + 2)
                                fieldarray(Val(indx)) = atemp
                            End If
                        Next ik
                    End If
                End If
            End If
        Next

        ' Second pass: a key of the form "fnn" plus a tag returns that text box's stored footnote
        ' number. For example, with triples ("Form1","3",x) then ("Form1","7",y), the box tagged
        ' "7" matches at ik = 4, so the key "fnn7" returns "2".
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is TextBox Then
                txtbox = ctl
                If Not IsNothing(txtbox.Tag) Then
                    If Len(Trim(txtbox.Tag)) Then
                        skx = "fnn" & CStr(txtbox.Tag)
                        If igx = skx Then
                            ' The Tag itself is converted to the array index. If no footnotes
                            ' triple matched that tag, the slot is still Nothing, and Nothing is
                            ' what the method returns.
                            PREVIEWSTR = fieldarray(txtbox.Tag)
                        End If
                    End If
                End If
            End If
        Next
        ' The result is whatever the last matching assignment left. It is "testv" only when no
        ' branch or footnote key matched.
        Return PREVIEWSTR
    End Function

End Class
