Partial Class Form1
    Inherits System.Windows.Forms.Form


    Friend WithEvents btn_wrccef_m As System.Windows.Forms.Button
    Friend WithEvents btn_emec_m As System.Windows.Forms.Button
    Friend WithEvents btn_emef_m As System.Windows.Forms.Button
    Friend WithEvents btn_hipc_m As System.Windows.Forms.Button
    Friend WithEvents btn_hipf_m As System.Windows.Forms.Button
    Friend WithEvents btn_aec_m As System.Windows.Forms.Button
    Friend WithEvents btn_aef_m As System.Windows.Forms.Button
    Friend WithEvents btn_rcsc_m As System.Windows.Forms.Button
    Friend WithEvents btn_rcsf_m As System.Windows.Forms.Button
    Friend WithEvents btn_ecspc_d As System.Windows.Forms.Button
    Friend WithEvents btn_ecspf_d As System.Windows.Forms.Button
    Friend WithEvents btn_apc_d As System.Windows.Forms.Button
    Friend WithEvents btn_apf_d As System.Windows.Forms.Button
    Friend WithEvents btn_aatcc_f As System.Windows.Forms.Button
    Friend WithEvents btn_aatcf_f As System.Windows.Forms.Button
    Friend WithEvents btn_wrccec_d As System.Windows.Forms.Button
    Friend WithEvents btn_wrccef_d As System.Windows.Forms.Button
    Friend WithEvents btn_emec_d As System.Windows.Forms.Button
    Friend WithEvents btn_emef_d As System.Windows.Forms.Button
    Friend WithEvents btn_hipc_d As System.Windows.Forms.Button
    Friend WithEvents btn_hipf_d As System.Windows.Forms.Button
    Friend WithEvents btn_aec_d As System.Windows.Forms.Button
    Friend WithEvents btn_aef_d As System.Windows.Forms.Button
    Friend WithEvents btn_rcsc_d As System.Windows.Forms.Button
    Friend WithEvents btn_rcsf_d As System.Windows.Forms.Button
    Friend WithEvents btn_mif_m As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents preparer As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Nowdate As System.Windows.Forms.TextBox
    Friend WithEvents AxPdfBox1 As AxPDF_In_The_Box.AxPdfBox
    Public WithEvents cbo_custody As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents AxgtPDFDocumentX1 As AxPDFtoolkitX.AxgtPDFDocumentX
    Friend WithEvents gn_printer As AxPDFtoolkitX.AxgtPDFPrinterX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents district As System.Windows.Forms.RadioButton
    Friend WithEvents circuit As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents FinancialFormsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenewSubscriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wife_cli As System.Windows.Forms.RadioButton
    Friend WithEvents husb_cli As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Form9202ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
