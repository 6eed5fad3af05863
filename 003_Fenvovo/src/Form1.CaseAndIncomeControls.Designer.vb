Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents casenum As System.Windows.Forms.TextBox
    Friend WithEvents plaintiff As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents defendant As System.Windows.Forms.TextBox
    Friend WithEvents Cbo_county As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents childn1 As System.Windows.Forms.TextBox
    Friend WithEvents bday1 As System.Windows.Forms.TextBox
    Friend WithEvents bday2 As System.Windows.Forms.TextBox
    Friend WithEvents childn2 As System.Windows.Forms.TextBox
    Friend WithEvents bday3 As System.Windows.Forms.TextBox
    Friend WithEvents childn3 As System.Windows.Forms.TextBox
    Friend WithEvents bday6 As System.Windows.Forms.TextBox
    Friend WithEvents childn6 As System.Windows.Forms.TextBox
    Friend WithEvents bday5 As System.Windows.Forms.TextBox
    Friend WithEvents childn5 As System.Windows.Forms.TextBox
    Friend WithEvents bday4 As System.Windows.Forms.TextBox
    Friend WithEvents childn4 As System.Windows.Forms.TextBox
    Friend WithEvents Monthinc_m As System.Windows.Forms.TextBox
    Friend WithEvents Monthinc_d As System.Windows.Forms.TextBox
    Friend WithEvents existing_child_supp_pay_d As System.Windows.Forms.TextBox
    Friend WithEvents existing_child_supp_pay_m As System.Windows.Forms.TextBox
    Friend WithEvents alimony_paid_d As System.Windows.Forms.TextBox
    Friend WithEvents alimony_paid_m As System.Windows.Forms.TextBox
    Friend WithEvents alimony_award_d As System.Windows.Forms.TextBox
    Friend WithEvents alimony_award_m As System.Windows.Forms.TextBox
    Friend WithEvents actual_adj_inc_d As System.Windows.Forms.TextBox
    Friend WithEvents actual_adj_inc_m As System.Windows.Forms.TextBox
    Friend WithEvents overnights_d As System.Windows.Forms.TextBox
    Friend WithEvents overnights_m As System.Windows.Forms.TextBox
    Friend WithEvents wrcce_d As System.Windows.Forms.TextBox
End Class
