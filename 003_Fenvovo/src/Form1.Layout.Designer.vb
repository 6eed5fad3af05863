Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.casenum = New System.Windows.Forms.TextBox
        Me.plaintiff = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.defendant = New System.Windows.Forms.TextBox
        Me.Cbo_county = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.childn1 = New System.Windows.Forms.TextBox
        Me.bday1 = New System.Windows.Forms.TextBox
        Me.bday2 = New System.Windows.Forms.TextBox
        Me.childn2 = New System.Windows.Forms.TextBox
        Me.bday3 = New System.Windows.Forms.TextBox
        Me.childn3 = New System.Windows.Forms.TextBox
        Me.bday6 = New System.Windows.Forms.TextBox
        Me.childn6 = New System.Windows.Forms.TextBox
        Me.bday5 = New System.Windows.Forms.TextBox
        Me.childn5 = New System.Windows.Forms.TextBox
        Me.bday4 = New System.Windows.Forms.TextBox
        Me.childn4 = New System.Windows.Forms.TextBox
        Me.Monthinc_m = New System.Windows.Forms.TextBox
        Me.Monthinc_d = New System.Windows.Forms.TextBox
        Me.existing_child_supp_pay_d = New System.Windows.Forms.TextBox
        Me.existing_child_supp_pay_m = New System.Windows.Forms.TextBox
        Me.alimony_paid_d = New System.Windows.Forms.TextBox
        Me.alimony_paid_m = New System.Windows.Forms.TextBox
        Me.alimony_award_d = New System.Windows.Forms.TextBox
        Me.alimony_award_m = New System.Windows.Forms.TextBox
        Me.actual_adj_inc_d = New System.Windows.Forms.TextBox
        Me.actual_adj_inc_m = New System.Windows.Forms.TextBox
        Me.overnights_d = New System.Windows.Forms.TextBox
        Me.overnights_m = New System.Windows.Forms.TextBox
        Me.wrcce_d = New System.Windows.Forms.TextBox
        Me.wrcce_m = New System.Windows.Forms.TextBox
        Me.rec_child_sup_d = New System.Windows.Forms.TextBox
        Me.addexp_d = New System.Windows.Forms.TextBox
        Me.addexp_m = New System.Windows.Forms.TextBox
        Me.health_ins_d = New System.Windows.Forms.TextBox
        Me.health_ins_m = New System.Windows.Forms.TextBox
        Me.exmedex_d = New System.Windows.Forms.TextBox
        Me.exmedex_m = New System.Windows.Forms.TextBox
        Me.addcomments = New System.Windows.Forms.Button
        Me.cbo_custody = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.comb_inc = New System.Windows.Forms.TextBox
        Me.adj_comb_inc = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculateAlimonyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FinancialFormsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form9202ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Client9202ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Client9203IncomeStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Saveable9202ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Saveable9203ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenewSubscriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtendLicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutLandarexCalcToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LicenseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FAQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FAQToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OldGuidelineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsePreOct2010CalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btn_mif_m = New System.Windows.Forms.Button
        Me.btn_mic_m = New System.Windows.Forms.Button
        Me.btn_mic_d = New System.Windows.Forms.Button
        Me.btn_mif_d = New System.Windows.Forms.Button
        Me.btn_ecspc_m = New System.Windows.Forms.Button
        Me.btn_ecspf_m = New System.Windows.Forms.Button
        Me.btn_apc_m = New System.Windows.Forms.Button
        Me.btn_apf_m = New System.Windows.Forms.Button
        Me.rec_child_sup_m = New System.Windows.Forms.TextBox
        Me.btn_aatcc_m = New System.Windows.Forms.Button
        Me.btn_aatcf_m = New System.Windows.Forms.Button
        Me.btn_wrccec_m = New System.Windows.Forms.Button
        Me.btn_wrccef_m = New System.Windows.Forms.Button
        Me.btn_emec_m = New System.Windows.Forms.Button
        Me.btn_emef_m = New System.Windows.Forms.Button
        Me.btn_hipc_m = New System.Windows.Forms.Button
        Me.btn_hipf_m = New System.Windows.Forms.Button
        Me.btn_aec_m = New System.Windows.Forms.Button
        Me.btn_aef_m = New System.Windows.Forms.Button
        Me.btn_rcsc_m = New System.Windows.Forms.Button
        Me.btn_rcsf_m = New System.Windows.Forms.Button
        Me.btn_ecspc_d = New System.Windows.Forms.Button
        Me.btn_ecspf_d = New System.Windows.Forms.Button
        Me.btn_apc_d = New System.Windows.Forms.Button
        Me.btn_apf_d = New System.Windows.Forms.Button
        Me.btn_aatcc_f = New System.Windows.Forms.Button
        Me.btn_aatcf_f = New System.Windows.Forms.Button
        Me.btn_wrccec_d = New System.Windows.Forms.Button
        Me.btn_wrccef_d = New System.Windows.Forms.Button
        Me.btn_emec_d = New System.Windows.Forms.Button
        Me.btn_emef_d = New System.Windows.Forms.Button
        Me.btn_hipc_d = New System.Windows.Forms.Button
        Me.btn_hipf_d = New System.Windows.Forms.Button
        Me.btn_aec_d = New System.Windows.Forms.Button
        Me.btn_aef_d = New System.Windows.Forms.Button
        Me.btn_rcsc_d = New System.Windows.Forms.Button
        Me.btn_rcsf_d = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.preparer = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Nowdate = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.district = New System.Windows.Forms.RadioButton
        Me.circuit = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.wife_cli = New System.Windows.Forms.RadioButton
        Me.husb_cli = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.btn_cmf_d = New System.Windows.Forms.Button
        Me.btn_cmf_m = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmedsup_d = New System.Windows.Forms.TextBox
        Me.cmedsup_m = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cbo_cme_m = New System.Windows.Forms.ComboBox
        Me.cbo_cme_d = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.pdfviewer = New AxPDFtoolkitX.AxgtPDFViewerX
        Me.gn_printer = New AxPDFtoolkitX.AxgtPDFPrinterX
        Me.AxgtPDFDocumentX1 = New AxPDFtoolkitX.AxgtPDFDocumentX
        Me.AxPdfBox1 = New AxPDF_In_The_Box.AxPdfBox
        Me.ContentsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutLandarexCalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label36 = New System.Windows.Forms.Label
        Me.pbCalendar = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblShowText = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pdfviewer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gn_printer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxgtPDFDocumentX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxPdfBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'casenum
        '
        Me.casenum.ForeColor = System.Drawing.Color.Black
        Me.casenum.Location = New System.Drawing.Point(57, 23)
        Me.casenum.Name = "casenum"
        Me.casenum.Size = New System.Drawing.Size(230, 20)
        Me.casenum.TabIndex = 0
        '
        'plaintiff
        '
        Me.plaintiff.ForeColor = System.Drawing.Color.Black
        Me.plaintiff.Location = New System.Drawing.Point(57, 71)
        Me.plaintiff.Name = "plaintiff"
        Me.plaintiff.Size = New System.Drawing.Size(230, 20)
        Me.plaintiff.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(107, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Case Number"
        '
        'defendant
        '
        Me.defendant.ForeColor = System.Drawing.Color.Black
        Me.defendant.Location = New System.Drawing.Point(441, 70)
        Me.defendant.Name = "defendant"
        Me.defendant.Size = New System.Drawing.Size(251, 20)
        Me.defendant.TabIndex = 2
        '
        'Cbo_county
        '
        Me.Cbo_county.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_county.ForeColor = System.Drawing.Color.Black
        Me.Cbo_county.FormattingEnabled = True
        Me.Cbo_county.Items.AddRange(New Object() {"Allegany County, Maryland", "Anne Arundel County, Maryland", "Baltimore City, Maryland", "Baltimore County, Maryland", "Calvert County, Maryland", "Caroline County, Maryland", "Carroll County, Maryland", "Cecil County, Maryland", "Charles County, Maryland", "Dorchester County, Maryland", "Frederick County, Maryland", "Garrett County, Maryland", "Harford County, Maryland", "Howard County, Maryland", "Kent County, Maryland", "Montgomery County, Maryland", "Prince George's County, Maryland", "Queen Anne's County Maryland", "Somerset County, Maryland", "St.Mary 's County, Maryland", "Talbot County, Maryland", "Washington County, Maryland", "Wicomico County, Maryland", "Worcester County, Maryland"})
        Me.Cbo_county.Location = New System.Drawing.Point(441, 22)
        Me.Cbo_county.Name = "Cbo_county"
        Me.Cbo_county.Size = New System.Drawing.Size(251, 21)
        Me.Cbo_county.TabIndex = 200
        Me.Cbo_county.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(321, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Court Jurisdiction"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(99, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Plaintiff's Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(504, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Defendant's Name"
        '
        'childn1
        '
        Me.childn1.ForeColor = System.Drawing.Color.Black
        Me.childn1.Location = New System.Drawing.Point(30, 135)
        Me.childn1.Name = "childn1"
        Me.childn1.Size = New System.Drawing.Size(159, 20)
        Me.childn1.TabIndex = 3
        '
        'bday1
        '
        Me.bday1.ForeColor = System.Drawing.Color.Gray
        Me.bday1.Location = New System.Drawing.Point(200, 135)
        Me.bday1.Name = "bday1"
        Me.bday1.Size = New System.Drawing.Size(87, 20)
        Me.bday1.TabIndex = 4
        '
        'bday2
        '
        Me.bday2.ForeColor = System.Drawing.Color.Gray
        Me.bday2.Location = New System.Drawing.Point(200, 161)
        Me.bday2.Name = "bday2"
        Me.bday2.Size = New System.Drawing.Size(87, 20)
        Me.bday2.TabIndex = 6
        '
        'childn2
        '
        Me.childn2.ForeColor = System.Drawing.Color.Black
        Me.childn2.Location = New System.Drawing.Point(30, 161)
        Me.childn2.Name = "childn2"
        Me.childn2.Size = New System.Drawing.Size(159, 20)
        Me.childn2.TabIndex = 5
        '
        'bday3
        '
        Me.bday3.ForeColor = System.Drawing.Color.Gray
        Me.bday3.Location = New System.Drawing.Point(200, 187)
        Me.bday3.Name = "bday3"
        Me.bday3.Size = New System.Drawing.Size(87, 20)
        Me.bday3.TabIndex = 8
        '
        'childn3
        '
        Me.childn3.ForeColor = System.Drawing.Color.Black
        Me.childn3.Location = New System.Drawing.Point(30, 187)
        Me.childn3.Name = "childn3"
        Me.childn3.Size = New System.Drawing.Size(159, 20)
        Me.childn3.TabIndex = 7
        '
        'bday6
        '
        Me.bday6.ForeColor = System.Drawing.Color.Gray
        Me.bday6.Location = New System.Drawing.Point(611, 192)
        Me.bday6.Name = "bday6"
        Me.bday6.Size = New System.Drawing.Size(87, 20)
        Me.bday6.TabIndex = 14
        '
        'childn6
        '
        Me.childn6.ForeColor = System.Drawing.Color.Black
        Me.childn6.Location = New System.Drawing.Point(441, 192)
        Me.childn6.Name = "childn6"
        Me.childn6.Size = New System.Drawing.Size(159, 20)
        Me.childn6.TabIndex = 13
        '
        'bday5
        '
        Me.bday5.ForeColor = System.Drawing.Color.Gray
        Me.bday5.Location = New System.Drawing.Point(611, 166)
        Me.bday5.Name = "bday5"
        Me.bday5.Size = New System.Drawing.Size(87, 20)
        Me.bday5.TabIndex = 12
        '
        'childn5
        '
        Me.childn5.ForeColor = System.Drawing.Color.Black
        Me.childn5.Location = New System.Drawing.Point(441, 166)
        Me.childn5.Name = "childn5"
        Me.childn5.Size = New System.Drawing.Size(159, 20)
        Me.childn5.TabIndex = 11
        '
        'bday4
        '
        Me.bday4.ForeColor = System.Drawing.Color.Gray
        Me.bday4.Location = New System.Drawing.Point(611, 140)
        Me.bday4.Name = "bday4"
        Me.bday4.Size = New System.Drawing.Size(87, 20)
        Me.bday4.TabIndex = 10
        '
        'childn4
        '
        Me.childn4.ForeColor = System.Drawing.Color.Black
        Me.childn4.Location = New System.Drawing.Point(441, 140)
        Me.childn4.Name = "childn4"
        Me.childn4.Size = New System.Drawing.Size(159, 20)
        Me.childn4.TabIndex = 9
        '
        'Monthinc_m
        '
        Me.Monthinc_m.ForeColor = System.Drawing.Color.Black
        Me.Monthinc_m.Location = New System.Drawing.Point(233, 241)
        Me.Monthinc_m.Name = "Monthinc_m"
        Me.Monthinc_m.Size = New System.Drawing.Size(87, 20)
        Me.Monthinc_m.TabIndex = 20
        Me.Monthinc_m.Tag = "1"
        '
        'Monthinc_d
        '
        Me.Monthinc_d.ForeColor = System.Drawing.Color.Black
        Me.Monthinc_d.Location = New System.Drawing.Point(409, 241)
        Me.Monthinc_d.Name = "Monthinc_d"
        Me.Monthinc_d.Size = New System.Drawing.Size(87, 20)
        Me.Monthinc_d.TabIndex = 21
        Me.Monthinc_d.Tag = "2"
        '
        'existing_child_supp_pay_d
        '
        Me.existing_child_supp_pay_d.ForeColor = System.Drawing.Color.Black
        Me.existing_child_supp_pay_d.Location = New System.Drawing.Point(409, 267)
        Me.existing_child_supp_pay_d.Name = "existing_child_supp_pay_d"
        Me.existing_child_supp_pay_d.Size = New System.Drawing.Size(87, 20)
        Me.existing_child_supp_pay_d.TabIndex = 23
        Me.existing_child_supp_pay_d.Tag = "4"
        '
        'existing_child_supp_pay_m
        '
        Me.existing_child_supp_pay_m.ForeColor = System.Drawing.Color.Black
        Me.existing_child_supp_pay_m.Location = New System.Drawing.Point(233, 267)
        Me.existing_child_supp_pay_m.Name = "existing_child_supp_pay_m"
        Me.existing_child_supp_pay_m.Size = New System.Drawing.Size(87, 20)
        Me.existing_child_supp_pay_m.TabIndex = 22
        Me.existing_child_supp_pay_m.Tag = "3"
        '
        'alimony_paid_d
        '
        Me.alimony_paid_d.ForeColor = System.Drawing.Color.Black
        Me.alimony_paid_d.Location = New System.Drawing.Point(409, 293)
        Me.alimony_paid_d.Name = "alimony_paid_d"
        Me.alimony_paid_d.Size = New System.Drawing.Size(87, 20)
        Me.alimony_paid_d.TabIndex = 25
        Me.alimony_paid_d.Tag = "6"
        '
        'alimony_paid_m
        '
        Me.alimony_paid_m.ForeColor = System.Drawing.Color.Black
        Me.alimony_paid_m.Location = New System.Drawing.Point(233, 293)
        Me.alimony_paid_m.Name = "alimony_paid_m"
        Me.alimony_paid_m.Size = New System.Drawing.Size(87, 20)
        Me.alimony_paid_m.TabIndex = 24
        Me.alimony_paid_m.Tag = "5"
        '
        'alimony_award_d
        '
        Me.alimony_award_d.ForeColor = System.Drawing.Color.Black
        Me.alimony_award_d.Location = New System.Drawing.Point(409, 319)
        Me.alimony_award_d.Name = "alimony_award_d"
        Me.alimony_award_d.Size = New System.Drawing.Size(87, 20)
        Me.alimony_award_d.TabIndex = 27
        Me.alimony_award_d.Tag = "8"
        '
        'alimony_award_m
        '
        Me.alimony_award_m.ForeColor = System.Drawing.Color.Black
        Me.alimony_award_m.Location = New System.Drawing.Point(233, 319)
        Me.alimony_award_m.Name = "alimony_award_m"
        Me.alimony_award_m.Size = New System.Drawing.Size(87, 20)
        Me.alimony_award_m.TabIndex = 26
        Me.alimony_award_m.Tag = "7"
        '
        'actual_adj_inc_d
        '
        Me.actual_adj_inc_d.ForeColor = System.Drawing.Color.Black
        Me.actual_adj_inc_d.Location = New System.Drawing.Point(409, 345)
        Me.actual_adj_inc_d.Name = "actual_adj_inc_d"
        Me.actual_adj_inc_d.Size = New System.Drawing.Size(87, 20)
        Me.actual_adj_inc_d.TabIndex = 78
        Me.actual_adj_inc_d.TabStop = False
        Me.actual_adj_inc_d.Tag = ""
        '
        'actual_adj_inc_m
        '
        Me.actual_adj_inc_m.ForeColor = System.Drawing.Color.Black
        Me.actual_adj_inc_m.Location = New System.Drawing.Point(233, 345)
        Me.actual_adj_inc_m.Name = "actual_adj_inc_m"
        Me.actual_adj_inc_m.Size = New System.Drawing.Size(87, 20)
        Me.actual_adj_inc_m.TabIndex = 77
        Me.actual_adj_inc_m.TabStop = False
        Me.actual_adj_inc_m.Tag = ""
        '
        'overnights_d
        '
        Me.overnights_d.ForeColor = System.Drawing.Color.Black
        Me.overnights_d.Location = New System.Drawing.Point(409, 371)
        Me.overnights_d.Name = "overnights_d"
        Me.overnights_d.Size = New System.Drawing.Size(87, 20)
        Me.overnights_d.TabIndex = 29
        Me.overnights_d.Tag = ""
        '
        'overnights_m
        '
        Me.overnights_m.ForeColor = System.Drawing.Color.Black
        Me.overnights_m.Location = New System.Drawing.Point(233, 371)
        Me.overnights_m.Name = "overnights_m"
        Me.overnights_m.Size = New System.Drawing.Size(87, 20)
        Me.overnights_m.TabIndex = 28
        Me.overnights_m.Tag = ""
        '
        'wrcce_d
        '
        Me.wrcce_d.ForeColor = System.Drawing.Color.Black
        Me.wrcce_d.Location = New System.Drawing.Point(409, 397)
        Me.wrcce_d.Name = "wrcce_d"
        Me.wrcce_d.Size = New System.Drawing.Size(87, 20)
        Me.wrcce_d.TabIndex = 31
        Me.wrcce_d.Tag = "10"
        '
        'wrcce_m
        '
        Me.wrcce_m.ForeColor = System.Drawing.Color.Black
        Me.wrcce_m.Location = New System.Drawing.Point(233, 397)
        Me.wrcce_m.Name = "wrcce_m"
        Me.wrcce_m.Size = New System.Drawing.Size(87, 20)
        Me.wrcce_m.TabIndex = 30
        Me.wrcce_m.Tag = "9"
        '
        'rec_child_sup_d
        '
        Me.rec_child_sup_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rec_child_sup_d.ForeColor = System.Drawing.Color.Black
        Me.rec_child_sup_d.Location = New System.Drawing.Point(409, 536)
        Me.rec_child_sup_d.Name = "rec_child_sup_d"
        Me.rec_child_sup_d.ReadOnly = True
        Me.rec_child_sup_d.Size = New System.Drawing.Size(87, 21)
        Me.rec_child_sup_d.TabIndex = 41
        Me.rec_child_sup_d.Tag = "20"
        '
        'addexp_d
        '
        Me.addexp_d.ForeColor = System.Drawing.Color.Black
        Me.addexp_d.Location = New System.Drawing.Point(409, 510)
        Me.addexp_d.Name = "addexp_d"
        Me.addexp_d.Size = New System.Drawing.Size(87, 20)
        Me.addexp_d.TabIndex = 39
        Me.addexp_d.Tag = "18"
        '
        'addexp_m
        '
        Me.addexp_m.ForeColor = System.Drawing.Color.Black
        Me.addexp_m.Location = New System.Drawing.Point(233, 510)
        Me.addexp_m.Name = "addexp_m"
        Me.addexp_m.Size = New System.Drawing.Size(87, 20)
        Me.addexp_m.TabIndex = 38
        Me.addexp_m.Tag = "17"
        '
        'health_ins_d
        '
        Me.health_ins_d.ForeColor = System.Drawing.Color.Black
        Me.health_ins_d.Location = New System.Drawing.Point(409, 424)
        Me.health_ins_d.Name = "health_ins_d"
        Me.health_ins_d.Size = New System.Drawing.Size(87, 20)
        Me.health_ins_d.TabIndex = 33
        Me.health_ins_d.Tag = "12"
        '
        'health_ins_m
        '
        Me.health_ins_m.ForeColor = System.Drawing.Color.Black
        Me.health_ins_m.Location = New System.Drawing.Point(233, 423)
        Me.health_ins_m.Name = "health_ins_m"
        Me.health_ins_m.Size = New System.Drawing.Size(87, 20)
        Me.health_ins_m.TabIndex = 32
        Me.health_ins_m.Tag = "11"
        '
        'exmedex_d
        '
        Me.exmedex_d.ForeColor = System.Drawing.Color.Black
        Me.exmedex_d.Location = New System.Drawing.Point(409, 448)
        Me.exmedex_d.Name = "exmedex_d"
        Me.exmedex_d.Size = New System.Drawing.Size(87, 20)
        Me.exmedex_d.TabIndex = 35
        Me.exmedex_d.Tag = "14"
        '
        'exmedex_m
        '
        Me.exmedex_m.ForeColor = System.Drawing.Color.Black
        Me.exmedex_m.Location = New System.Drawing.Point(233, 449)
        Me.exmedex_m.Name = "exmedex_m"
        Me.exmedex_m.Size = New System.Drawing.Size(87, 20)
        Me.exmedex_m.TabIndex = 34
        Me.exmedex_m.Tag = "13"
        '
        'addcomments
        '
        Me.addcomments.BackColor = System.Drawing.SystemColors.Control
        Me.addcomments.Location = New System.Drawing.Point(590, 524)
        Me.addcomments.Name = "addcomments"
        Me.addcomments.Size = New System.Drawing.Size(78, 28)
        Me.addcomments.TabIndex = 100
        Me.addcomments.TabStop = False
        Me.addcomments.Tag = "19"
        Me.addcomments.Text = "Comments"
        Me.addcomments.UseVisualStyleBackColor = False
        '
        'cbo_custody
        '
        Me.cbo_custody.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_custody.DropDownWidth = 300
        Me.cbo_custody.ForeColor = System.Drawing.Color.Black
        Me.cbo_custody.FormattingEnabled = True
        Me.cbo_custody.Items.AddRange(New Object() {"Shared", "Sole Mother", "Sole Father", "Shared (P1 & P2)- - -(Same Sex Parents)", "Sole Parent 1- - - - - (Same Sex Parents)", "Sole Parent 2- - - - - (Same Sex Parents)"})
        Me.cbo_custody.Location = New System.Drawing.Point(312, 135)
        Me.cbo_custody.Name = "cbo_custody"
        Me.cbo_custody.Size = New System.Drawing.Size(105, 21)
        Me.cbo_custody.TabIndex = 104
        Me.cbo_custody.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(336, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Custody Type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(136, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Monthly Income"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(65, 267)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Existing Child Support Payment"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(151, 293)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Alimony Paid"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(80, 322)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Alimony Awarded This Case"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(99, 345)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Adjusted Actual Income"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(109, 374)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 13)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Number of Overnights"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(46, 401)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 13)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Work Related Child Care Expenses"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(61, 453)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(157, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Extraordinary Medical Expenses"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(81, 427)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(137, 13)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Health Insurance Payments"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(116, 513)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Additional Expenses"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(73, 536)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(145, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Recommended Child Support"
        '
        'comb_inc
        '
        Me.comb_inc.Location = New System.Drawing.Point(568, 243)
        Me.comb_inc.Name = "comb_inc"
        Me.comb_inc.Size = New System.Drawing.Size(87, 20)
        Me.comb_inc.TabIndex = 64
        Me.comb_inc.TabStop = False
        '
        'adj_comb_inc
        '
        Me.adj_comb_inc.ForeColor = System.Drawing.Color.Black
        Me.adj_comb_inc.Location = New System.Drawing.Point(591, 412)
        Me.adj_comb_inc.Name = "adj_comb_inc"
        Me.adj_comb_inc.Size = New System.Drawing.Size(87, 20)
        Me.adj_comb_inc.TabIndex = 65
        Me.adj_comb_inc.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(576, 223)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 13)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Combined Income"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(575, 396)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 13)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Adjusted Combined Income"
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.BackColor = System.Drawing.Color.Transparent
        Me.label21.ForeColor = System.Drawing.Color.Black
        Me.label21.Location = New System.Drawing.Point(518, 49)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(73, 13)
        Me.label21.TabIndex = 68
        Me.label21.Text = "Select County"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(247, 215)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Mother"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(438, 215)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Father"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem4, Me.FinancialFormsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.HelpToolStripMenuItem1, Me.FAQToolStripMenuItem, Me.OldGuidelineToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(20, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(755, 24)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 71
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripMenuItem1, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripMenuItem2, Me.PreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = My.Resources.Resources._new
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.open
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(112, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.Resources.save
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(112, 6)
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Image = My.Resources.Resources.preview
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.PreviewToolStripMenuItem.Text = "Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.Print
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(112, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculateAlimonyToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripMenuItem4.Text = "Alimony"
        '
        'CalculateAlimonyToolStripMenuItem
        '
        Me.CalculateAlimonyToolStripMenuItem.Name = "CalculateAlimonyToolStripMenuItem"
        Me.CalculateAlimonyToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CalculateAlimonyToolStripMenuItem.Text = "Calculate Alimony"
        '
        'FinancialFormsToolStripMenuItem
        '
        Me.FinancialFormsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Form9202ToolStripMenuItem1, Me.Client9202ToolStripMenuItem, Me.Client9203IncomeStatementToolStripMenuItem, Me.Saveable9202ToolStripMenuItem, Me.Saveable9203ToolStripMenuItem})
        Me.FinancialFormsToolStripMenuItem.Name = "FinancialFormsToolStripMenuItem"
        Me.FinancialFormsToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.FinancialFormsToolStripMenuItem.Text = "Financial Forms"
        '
        'Form9202ToolStripMenuItem1
        '
        Me.Form9202ToolStripMenuItem1.Image = My.Resources.Resources._new
        Me.Form9202ToolStripMenuItem1.Name = "Form9202ToolStripMenuItem1"
        Me.Form9202ToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
        Me.Form9202ToolStripMenuItem1.Text = "Form9-202"
        Me.Form9202ToolStripMenuItem1.Visible = False
        '
        'Client9202ToolStripMenuItem
        '
        Me.Client9202ToolStripMenuItem.Image = My.Resources.Resources.adobe
        Me.Client9202ToolStripMenuItem.Name = "Client9202ToolStripMenuItem"
        Me.Client9202ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.Client9202ToolStripMenuItem.Text = "Client 9-202"
        Me.Client9202ToolStripMenuItem.Visible = False
        '
        'Client9203IncomeStatementToolStripMenuItem
        '
        Me.Client9203IncomeStatementToolStripMenuItem.Image = My.Resources.Resources.adobe
        Me.Client9203IncomeStatementToolStripMenuItem.Name = "Client9203IncomeStatementToolStripMenuItem"
        Me.Client9203IncomeStatementToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.Client9203IncomeStatementToolStripMenuItem.Text = "Client 9-203 (Income Statement)"
        Me.Client9203IncomeStatementToolStripMenuItem.Visible = False
        '
        'Saveable9202ToolStripMenuItem
        '
        Me.Saveable9202ToolStripMenuItem.Image = My.Resources.Resources.adobe
        Me.Saveable9202ToolStripMenuItem.Name = "Saveable9202ToolStripMenuItem"
        Me.Saveable9202ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.Saveable9202ToolStripMenuItem.Text = "Saveable 9-202"
        '
        'Saveable9203ToolStripMenuItem
        '
        Me.Saveable9203ToolStripMenuItem.Image = My.Resources.Resources.adobe
        Me.Saveable9203ToolStripMenuItem.Name = "Saveable9203ToolStripMenuItem"
        Me.Saveable9203ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.Saveable9203ToolStripMenuItem.Text = "Saveable 9-203"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.CheckOnClick = True
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.RenewSubscriptionToolStripMenuItem, Me.ExtendLicenseToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.HelpToolStripMenuItem.Text = "Updates/ Renew"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.help1
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ContentsToolStripMenuItem.Text = "Check for Updates"
        '
        'RenewSubscriptionToolStripMenuItem
        '
        Me.RenewSubscriptionToolStripMenuItem.Name = "RenewSubscriptionToolStripMenuItem"
        Me.RenewSubscriptionToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.RenewSubscriptionToolStripMenuItem.Text = "Update/Renew Subscription"
        '
        'ExtendLicenseToolStripMenuItem
        '
        Me.ExtendLicenseToolStripMenuItem.Name = "ExtendLicenseToolStripMenuItem"
        Me.ExtendLicenseToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ExtendLicenseToolStripMenuItem.Text = "Expiration Date/ License ID"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem2, Me.SearchToolStripMenuItem, Me.EmailSupportToolStripMenuItem, Me.AboutLandarexCalcToolStripMenuItem1, Me.LicenseToolStripMenuItem1})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ContentsToolStripMenuItem2
        '
        Me.ContentsToolStripMenuItem2.Image = My.Resources.Resources.help
        Me.ContentsToolStripMenuItem2.Name = "ContentsToolStripMenuItem2"
        Me.ContentsToolStripMenuItem2.Size = New System.Drawing.Size(158, 22)
        Me.ContentsToolStripMenuItem2.Text = "Contents"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = My.Resources.Resources.search
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'EmailSupportToolStripMenuItem
        '
        Me.EmailSupportToolStripMenuItem.Name = "EmailSupportToolStripMenuItem"
        Me.EmailSupportToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.EmailSupportToolStripMenuItem.Text = "Email Support"
        '
        'AboutLandarexCalcToolStripMenuItem1
        '
        Me.AboutLandarexCalcToolStripMenuItem1.Name = "AboutLandarexCalcToolStripMenuItem1"
        Me.AboutLandarexCalcToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.AboutLandarexCalcToolStripMenuItem1.Text = "About Landarex-Calc"
        '
        'LicenseToolStripMenuItem1
        '
        Me.LicenseToolStripMenuItem1.Name = "LicenseToolStripMenuItem1"
        Me.LicenseToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.LicenseToolStripMenuItem1.Text = "License"
        '
        'FAQToolStripMenuItem
        '
        Me.FAQToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FAQToolStripMenuItem1})
        Me.FAQToolStripMenuItem.Name = "FAQToolStripMenuItem"
        Me.FAQToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.FAQToolStripMenuItem.Text = "FAQ"
        '
        'FAQToolStripMenuItem1
        '
        Me.FAQToolStripMenuItem1.Name = "FAQToolStripMenuItem1"
        Me.FAQToolStripMenuItem1.Size = New System.Drawing.Size(97, 22)
        Me.FAQToolStripMenuItem1.Text = "FAQ"
        '
        'OldGuidelineToolStripMenuItem
        '
        Me.OldGuidelineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsePreOct2010CalcToolStripMenuItem})
        Me.OldGuidelineToolStripMenuItem.Name = "OldGuidelineToolStripMenuItem"
        Me.OldGuidelineToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.OldGuidelineToolStripMenuItem.Text = "Old Guideline"
        '
        'UsePreOct2010CalcToolStripMenuItem
        '
        Me.UsePreOct2010CalcToolStripMenuItem.Name = "UsePreOct2010CalcToolStripMenuItem"
        Me.UsePreOct2010CalcToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UsePreOct2010CalcToolStripMenuItem.Text = "Use Pre-Oct 2010 Calc"
        '
        'btn_mif_m
        '
        Me.btn_mif_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_mif_m.Location = New System.Drawing.Point(324, 239)
        Me.btn_mif_m.Name = "btn_mif_m"
        Me.btn_mif_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_mif_m.TabIndex = 105
        Me.btn_mif_m.TabStop = False
        Me.btn_mif_m.Tag = "1"
        Me.btn_mif_m.Text = "F"
        Me.btn_mif_m.UseVisualStyleBackColor = False
        Me.btn_mif_m.Visible = False
        '
        'btn_mic_m
        '
        Me.btn_mic_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_mic_m.Location = New System.Drawing.Point(350, 239)
        Me.btn_mic_m.Name = "btn_mic_m"
        Me.btn_mic_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_mic_m.TabIndex = 106
        Me.btn_mic_m.TabStop = False
        Me.btn_mic_m.Tag = "1"
        Me.btn_mic_m.Text = "C"
        Me.btn_mic_m.UseVisualStyleBackColor = False
        Me.btn_mic_m.Visible = False
        '
        'btn_mic_d
        '
        Me.btn_mic_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_mic_d.Location = New System.Drawing.Point(524, 240)
        Me.btn_mic_d.Name = "btn_mic_d"
        Me.btn_mic_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_mic_d.TabIndex = 75
        Me.btn_mic_d.TabStop = False
        Me.btn_mic_d.Tag = "2"
        Me.btn_mic_d.Text = "C"
        Me.btn_mic_d.UseVisualStyleBackColor = False
        Me.btn_mic_d.Visible = False
        '
        'btn_mif_d
        '
        Me.btn_mif_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_mif_d.Location = New System.Drawing.Point(502, 240)
        Me.btn_mif_d.Name = "btn_mif_d"
        Me.btn_mif_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_mif_d.TabIndex = 74
        Me.btn_mif_d.TabStop = False
        Me.btn_mif_d.Tag = "2"
        Me.btn_mif_d.Text = "F"
        Me.btn_mif_d.UseVisualStyleBackColor = False
        Me.btn_mif_d.Visible = False
        '
        'btn_ecspc_m
        '
        Me.btn_ecspc_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ecspc_m.Location = New System.Drawing.Point(350, 266)
        Me.btn_ecspc_m.Name = "btn_ecspc_m"
        Me.btn_ecspc_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_ecspc_m.TabIndex = 77
        Me.btn_ecspc_m.TabStop = False
        Me.btn_ecspc_m.Tag = "3"
        Me.btn_ecspc_m.Text = "C"
        Me.btn_ecspc_m.UseVisualStyleBackColor = False
        Me.btn_ecspc_m.Visible = False
        '
        'btn_ecspf_m
        '
        Me.btn_ecspf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ecspf_m.Location = New System.Drawing.Point(324, 266)
        Me.btn_ecspf_m.Name = "btn_ecspf_m"
        Me.btn_ecspf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_ecspf_m.TabIndex = 107
        Me.btn_ecspf_m.TabStop = False
        Me.btn_ecspf_m.Tag = "3"
        Me.btn_ecspf_m.Text = "F"
        Me.btn_ecspf_m.UseVisualStyleBackColor = False
        Me.btn_ecspf_m.Visible = False
        '
        'btn_apc_m
        '
        Me.btn_apc_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_apc_m.Location = New System.Drawing.Point(350, 292)
        Me.btn_apc_m.Name = "btn_apc_m"
        Me.btn_apc_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_apc_m.TabIndex = 79
        Me.btn_apc_m.TabStop = False
        Me.btn_apc_m.Tag = "5"
        Me.btn_apc_m.Text = "C"
        Me.btn_apc_m.UseVisualStyleBackColor = False
        Me.btn_apc_m.Visible = False
        '
        'btn_apf_m
        '
        Me.btn_apf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_apf_m.Location = New System.Drawing.Point(324, 292)
        Me.btn_apf_m.Name = "btn_apf_m"
        Me.btn_apf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_apf_m.TabIndex = 78
        Me.btn_apf_m.TabStop = False
        Me.btn_apf_m.Tag = "5"
        Me.btn_apf_m.Text = "F"
        Me.btn_apf_m.UseVisualStyleBackColor = False
        Me.btn_apf_m.Visible = False
        '
        'rec_child_sup_m
        '
        Me.rec_child_sup_m.BackColor = System.Drawing.SystemColors.Control
        Me.rec_child_sup_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rec_child_sup_m.ForeColor = System.Drawing.Color.Black
        Me.rec_child_sup_m.Location = New System.Drawing.Point(233, 536)
        Me.rec_child_sup_m.Name = "rec_child_sup_m"
        Me.rec_child_sup_m.ReadOnly = True
        Me.rec_child_sup_m.Size = New System.Drawing.Size(87, 21)
        Me.rec_child_sup_m.TabIndex = 40
        Me.rec_child_sup_m.Tag = "19"
        '
        'btn_aatcc_m
        '
        Me.btn_aatcc_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aatcc_m.Location = New System.Drawing.Point(350, 318)
        Me.btn_aatcc_m.Name = "btn_aatcc_m"
        Me.btn_aatcc_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_aatcc_m.TabIndex = 81
        Me.btn_aatcc_m.TabStop = False
        Me.btn_aatcc_m.Tag = "7"
        Me.btn_aatcc_m.Text = "C"
        Me.btn_aatcc_m.UseVisualStyleBackColor = False
        Me.btn_aatcc_m.Visible = False
        '
        'btn_aatcf_m
        '
        Me.btn_aatcf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aatcf_m.Location = New System.Drawing.Point(324, 318)
        Me.btn_aatcf_m.Name = "btn_aatcf_m"
        Me.btn_aatcf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_aatcf_m.TabIndex = 80
        Me.btn_aatcf_m.TabStop = False
        Me.btn_aatcf_m.Tag = "7"
        Me.btn_aatcf_m.Text = "F"
        Me.btn_aatcf_m.UseVisualStyleBackColor = False
        Me.btn_aatcf_m.Visible = False
        '
        'btn_wrccec_m
        '
        Me.btn_wrccec_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_wrccec_m.Location = New System.Drawing.Point(350, 396)
        Me.btn_wrccec_m.Name = "btn_wrccec_m"
        Me.btn_wrccec_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_wrccec_m.TabIndex = 83
        Me.btn_wrccec_m.Tag = "13"
        Me.btn_wrccec_m.Text = "C"
        Me.btn_wrccec_m.UseVisualStyleBackColor = False
        Me.btn_wrccec_m.Visible = False
        '
        'btn_wrccef_m
        '
        Me.btn_wrccef_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_wrccef_m.Location = New System.Drawing.Point(324, 396)
        Me.btn_wrccef_m.Name = "btn_wrccef_m"
        Me.btn_wrccef_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_wrccef_m.TabIndex = 82
        Me.btn_wrccef_m.Tag = "13"
        Me.btn_wrccef_m.Text = "F"
        Me.btn_wrccef_m.UseVisualStyleBackColor = False
        Me.btn_wrccef_m.Visible = False
        '
        'btn_emec_m
        '
        Me.btn_emec_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_emec_m.Location = New System.Drawing.Point(350, 448)
        Me.btn_emec_m.Name = "btn_emec_m"
        Me.btn_emec_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_emec_m.TabIndex = 85
        Me.btn_emec_m.Tag = "15"
        Me.btn_emec_m.Text = "C"
        Me.btn_emec_m.UseVisualStyleBackColor = False
        Me.btn_emec_m.Visible = False
        '
        'btn_emef_m
        '
        Me.btn_emef_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_emef_m.Location = New System.Drawing.Point(324, 448)
        Me.btn_emef_m.Name = "btn_emef_m"
        Me.btn_emef_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_emef_m.TabIndex = 84
        Me.btn_emef_m.Tag = "15"
        Me.btn_emef_m.Text = "F"
        Me.btn_emef_m.UseVisualStyleBackColor = False
        Me.btn_emef_m.Visible = False
        '
        'btn_hipc_m
        '
        Me.btn_hipc_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_hipc_m.Location = New System.Drawing.Point(350, 423)
        Me.btn_hipc_m.Name = "btn_hipc_m"
        Me.btn_hipc_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_hipc_m.TabIndex = 87
        Me.btn_hipc_m.Tag = "17"
        Me.btn_hipc_m.Text = "C"
        Me.btn_hipc_m.UseVisualStyleBackColor = False
        Me.btn_hipc_m.Visible = False
        '
        'btn_hipf_m
        '
        Me.btn_hipf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_hipf_m.Location = New System.Drawing.Point(324, 423)
        Me.btn_hipf_m.Name = "btn_hipf_m"
        Me.btn_hipf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_hipf_m.TabIndex = 86
        Me.btn_hipf_m.Tag = "17"
        Me.btn_hipf_m.Text = "F"
        Me.btn_hipf_m.UseVisualStyleBackColor = False
        Me.btn_hipf_m.Visible = False
        '
        'btn_aec_m
        '
        Me.btn_aec_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aec_m.Location = New System.Drawing.Point(350, 509)
        Me.btn_aec_m.Name = "btn_aec_m"
        Me.btn_aec_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_aec_m.TabIndex = 89
        Me.btn_aec_m.Tag = "19"
        Me.btn_aec_m.Text = "C"
        Me.btn_aec_m.UseVisualStyleBackColor = False
        Me.btn_aec_m.Visible = False
        '
        'btn_aef_m
        '
        Me.btn_aef_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aef_m.Location = New System.Drawing.Point(324, 509)
        Me.btn_aef_m.Name = "btn_aef_m"
        Me.btn_aef_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_aef_m.TabIndex = 88
        Me.btn_aef_m.Tag = "19"
        Me.btn_aef_m.Text = "F"
        Me.btn_aef_m.UseVisualStyleBackColor = False
        Me.btn_aef_m.Visible = False
        '
        'btn_rcsc_m
        '
        Me.btn_rcsc_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rcsc_m.Location = New System.Drawing.Point(350, 535)
        Me.btn_rcsc_m.Name = "btn_rcsc_m"
        Me.btn_rcsc_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_rcsc_m.TabIndex = 91
        Me.btn_rcsc_m.Tag = "21"
        Me.btn_rcsc_m.Text = "C"
        Me.btn_rcsc_m.UseVisualStyleBackColor = False
        Me.btn_rcsc_m.Visible = False
        '
        'btn_rcsf_m
        '
        Me.btn_rcsf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rcsf_m.Location = New System.Drawing.Point(324, 535)
        Me.btn_rcsf_m.Name = "btn_rcsf_m"
        Me.btn_rcsf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_rcsf_m.TabIndex = 90
        Me.btn_rcsf_m.Tag = "21"
        Me.btn_rcsf_m.Text = "F"
        Me.btn_rcsf_m.UseVisualStyleBackColor = False
        Me.btn_rcsf_m.Visible = False
        '
        'btn_ecspc_d
        '
        Me.btn_ecspc_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ecspc_d.Location = New System.Drawing.Point(524, 267)
        Me.btn_ecspc_d.Name = "btn_ecspc_d"
        Me.btn_ecspc_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_ecspc_d.TabIndex = 93
        Me.btn_ecspc_d.TabStop = False
        Me.btn_ecspc_d.Tag = "4"
        Me.btn_ecspc_d.Text = "C"
        Me.btn_ecspc_d.UseVisualStyleBackColor = False
        Me.btn_ecspc_d.Visible = False
        '
        'btn_ecspf_d
        '
        Me.btn_ecspf_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ecspf_d.Location = New System.Drawing.Point(502, 267)
        Me.btn_ecspf_d.Name = "btn_ecspf_d"
        Me.btn_ecspf_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_ecspf_d.TabIndex = 92
        Me.btn_ecspf_d.TabStop = False
        Me.btn_ecspf_d.Tag = "4"
        Me.btn_ecspf_d.Text = "F"
        Me.btn_ecspf_d.UseVisualStyleBackColor = False
        Me.btn_ecspf_d.Visible = False
        '
        'btn_apc_d
        '
        Me.btn_apc_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_apc_d.Location = New System.Drawing.Point(524, 293)
        Me.btn_apc_d.Name = "btn_apc_d"
        Me.btn_apc_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_apc_d.TabIndex = 95
        Me.btn_apc_d.TabStop = False
        Me.btn_apc_d.Tag = "6"
        Me.btn_apc_d.Text = "C"
        Me.btn_apc_d.UseVisualStyleBackColor = False
        Me.btn_apc_d.Visible = False
        '
        'btn_apf_d
        '
        Me.btn_apf_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_apf_d.Location = New System.Drawing.Point(502, 293)
        Me.btn_apf_d.Name = "btn_apf_d"
        Me.btn_apf_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_apf_d.TabIndex = 94
        Me.btn_apf_d.TabStop = False
        Me.btn_apf_d.Tag = "6"
        Me.btn_apf_d.Text = "F"
        Me.btn_apf_d.UseVisualStyleBackColor = False
        Me.btn_apf_d.Visible = False
        '
        'btn_aatcc_f
        '
        Me.btn_aatcc_f.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aatcc_f.Location = New System.Drawing.Point(524, 322)
        Me.btn_aatcc_f.Name = "btn_aatcc_f"
        Me.btn_aatcc_f.Size = New System.Drawing.Size(20, 20)
        Me.btn_aatcc_f.TabIndex = 97
        Me.btn_aatcc_f.TabStop = False
        Me.btn_aatcc_f.Tag = "8"
        Me.btn_aatcc_f.Text = "C"
        Me.btn_aatcc_f.UseVisualStyleBackColor = False
        Me.btn_aatcc_f.Visible = False
        '
        'btn_aatcf_f
        '
        Me.btn_aatcf_f.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aatcf_f.Location = New System.Drawing.Point(502, 322)
        Me.btn_aatcf_f.Name = "btn_aatcf_f"
        Me.btn_aatcf_f.Size = New System.Drawing.Size(20, 20)
        Me.btn_aatcf_f.TabIndex = 96
        Me.btn_aatcf_f.TabStop = False
        Me.btn_aatcf_f.Tag = "8"
        Me.btn_aatcf_f.Text = "F"
        Me.btn_aatcf_f.UseVisualStyleBackColor = False
        Me.btn_aatcf_f.Visible = False
        '
        'btn_wrccec_d
        '
        Me.btn_wrccec_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_wrccec_d.Location = New System.Drawing.Point(524, 397)
        Me.btn_wrccec_d.Name = "btn_wrccec_d"
        Me.btn_wrccec_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_wrccec_d.TabIndex = 101
        Me.btn_wrccec_d.TabStop = False
        Me.btn_wrccec_d.Tag = "14"
        Me.btn_wrccec_d.Text = "C"
        Me.btn_wrccec_d.UseVisualStyleBackColor = False
        Me.btn_wrccec_d.Visible = False
        '
        'btn_wrccef_d
        '
        Me.btn_wrccef_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_wrccef_d.Location = New System.Drawing.Point(502, 397)
        Me.btn_wrccef_d.Name = "btn_wrccef_d"
        Me.btn_wrccef_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_wrccef_d.TabIndex = 100
        Me.btn_wrccef_d.TabStop = False
        Me.btn_wrccef_d.Tag = "14"
        Me.btn_wrccef_d.Text = "F"
        Me.btn_wrccef_d.UseVisualStyleBackColor = False
        Me.btn_wrccef_d.Visible = False
        '
        'btn_emec_d
        '
        Me.btn_emec_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_emec_d.Location = New System.Drawing.Point(524, 447)
        Me.btn_emec_d.Name = "btn_emec_d"
        Me.btn_emec_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_emec_d.TabIndex = 103
        Me.btn_emec_d.TabStop = False
        Me.btn_emec_d.Tag = "16"
        Me.btn_emec_d.Text = "C"
        Me.btn_emec_d.UseVisualStyleBackColor = False
        Me.btn_emec_d.Visible = False
        '
        'btn_emef_d
        '
        Me.btn_emef_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_emef_d.Location = New System.Drawing.Point(502, 447)
        Me.btn_emef_d.Name = "btn_emef_d"
        Me.btn_emef_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_emef_d.TabIndex = 102
        Me.btn_emef_d.TabStop = False
        Me.btn_emef_d.Tag = "16"
        Me.btn_emef_d.Text = "F"
        Me.btn_emef_d.UseVisualStyleBackColor = False
        Me.btn_emef_d.Visible = False
        '
        'btn_hipc_d
        '
        Me.btn_hipc_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_hipc_d.Location = New System.Drawing.Point(524, 423)
        Me.btn_hipc_d.Name = "btn_hipc_d"
        Me.btn_hipc_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_hipc_d.TabIndex = 105
        Me.btn_hipc_d.TabStop = False
        Me.btn_hipc_d.Tag = "18"
        Me.btn_hipc_d.Text = "C"
        Me.btn_hipc_d.UseVisualStyleBackColor = False
        Me.btn_hipc_d.Visible = False
        '
        'btn_hipf_d
        '
        Me.btn_hipf_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_hipf_d.Location = New System.Drawing.Point(502, 423)
        Me.btn_hipf_d.Name = "btn_hipf_d"
        Me.btn_hipf_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_hipf_d.TabIndex = 104
        Me.btn_hipf_d.TabStop = False
        Me.btn_hipf_d.Tag = "18"
        Me.btn_hipf_d.Text = "F"
        Me.btn_hipf_d.UseVisualStyleBackColor = False
        Me.btn_hipf_d.Visible = False
        '
        'btn_aec_d
        '
        Me.btn_aec_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aec_d.Location = New System.Drawing.Point(524, 509)
        Me.btn_aec_d.Name = "btn_aec_d"
        Me.btn_aec_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_aec_d.TabIndex = 107
        Me.btn_aec_d.TabStop = False
        Me.btn_aec_d.Tag = "20"
        Me.btn_aec_d.Text = "C"
        Me.btn_aec_d.UseVisualStyleBackColor = False
        Me.btn_aec_d.Visible = False
        '
        'btn_aef_d
        '
        Me.btn_aef_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_aef_d.Location = New System.Drawing.Point(502, 509)
        Me.btn_aef_d.Name = "btn_aef_d"
        Me.btn_aef_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_aef_d.TabIndex = 106
        Me.btn_aef_d.TabStop = False
        Me.btn_aef_d.Tag = "20"
        Me.btn_aef_d.Text = "F"
        Me.btn_aef_d.UseVisualStyleBackColor = False
        Me.btn_aef_d.Visible = False
        '
        'btn_rcsc_d
        '
        Me.btn_rcsc_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rcsc_d.Location = New System.Drawing.Point(524, 535)
        Me.btn_rcsc_d.Name = "btn_rcsc_d"
        Me.btn_rcsc_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_rcsc_d.TabIndex = 109
        Me.btn_rcsc_d.TabStop = False
        Me.btn_rcsc_d.Tag = "22"
        Me.btn_rcsc_d.Text = "C"
        Me.btn_rcsc_d.UseVisualStyleBackColor = False
        Me.btn_rcsc_d.Visible = False
        '
        'btn_rcsf_d
        '
        Me.btn_rcsf_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rcsf_d.Location = New System.Drawing.Point(502, 535)
        Me.btn_rcsf_d.Name = "btn_rcsf_d"
        Me.btn_rcsf_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_rcsf_d.TabIndex = 108
        Me.btn_rcsf_d.TabStop = False
        Me.btn_rcsf_d.Tag = "22"
        Me.btn_rcsf_d.Text = "F"
        Me.btn_rcsf_d.UseVisualStyleBackColor = False
        Me.btn_rcsf_d.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(323, 348)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 13)
        Me.Label24.TabIndex = 111
        Me.Label24.Text = "88.8%"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(504, 349)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(36, 13)
        Me.Label25.TabIndex = 112
        Me.Label25.Text = "11.2%"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(81, 570)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 114
        Me.Label26.Text = "Preparer"
        '
        'preparer
        '
        Me.preparer.ForeColor = System.Drawing.Color.Black
        Me.preparer.Location = New System.Drawing.Point(139, 567)
        Me.preparer.Name = "preparer"
        Me.preparer.Size = New System.Drawing.Size(184, 20)
        Me.preparer.TabIndex = 42
        Me.preparer.Tag = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(367, 570)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 115
        Me.Label27.Text = "Date"
        '
        'Nowdate
        '
        Me.Nowdate.ForeColor = System.Drawing.Color.Black
        Me.Nowdate.Location = New System.Drawing.Point(409, 567)
        Me.Nowdate.Name = "Nowdate"
        Me.Nowdate.Size = New System.Drawing.Size(87, 20)
        Me.Nowdate.TabIndex = 43
        Me.Nowdate.Tag = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "LANDAREX Calc (*.cml)|*.cml|LANDAREX Calc (*.sas)|*.sas|All Files (*.*)|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "LANDAREX Calc(*.cml)|*.cml|LANDAREX Calc (*.sas)|*.sas|All Files (*.*)|*.*"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.mdflag2ws21
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(598, 439)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(67, 54)
        Me.PictureBox1.TabIndex = 204
        Me.PictureBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(611, 498)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "Statute"
        '
        'district
        '
        Me.district.AutoSize = True
        Me.district.BackColor = System.Drawing.Color.Transparent
        Me.district.Location = New System.Drawing.Point(374, 36)
        Me.district.Name = "district"
        Me.district.Size = New System.Drawing.Size(57, 17)
        Me.district.TabIndex = 207
        Me.district.Text = "District"
        Me.district.UseVisualStyleBackColor = False
        '
        'circuit
        '
        Me.circuit.AutoSize = True
        Me.circuit.BackColor = System.Drawing.Color.Transparent
        Me.circuit.Location = New System.Drawing.Point(294, 35)
        Me.circuit.Name = "circuit"
        Me.circuit.Size = New System.Drawing.Size(54, 17)
        Me.circuit.TabIndex = 206
        Me.circuit.Text = "Circuit"
        Me.circuit.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(77, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 15)
        Me.Label5.TabIndex = 208
        Me.Label5.Text = "Children's Names"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(199, 113)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 15)
        Me.Label28.TabIndex = 209
        Me.Label28.Text = "Birth Date/Age"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(477, 118)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 15)
        Me.Label29.TabIndex = 210
        Me.Label29.Text = "Children's Names"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(609, 118)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 15)
        Me.Label30.TabIndex = 211
        Me.Label30.Text = "Birth Date/Age"
        '
        'wife_cli
        '
        Me.wife_cli.AutoSize = True
        Me.wife_cli.BackColor = System.Drawing.Color.Transparent
        Me.wife_cli.Location = New System.Drawing.Point(6, 7)
        Me.wife_cli.Name = "wife_cli"
        Me.wife_cli.Size = New System.Drawing.Size(14, 13)
        Me.wife_cli.TabIndex = 212
        Me.wife_cli.UseVisualStyleBackColor = False
        '
        'husb_cli
        '
        Me.husb_cli.AutoSize = True
        Me.husb_cli.BackColor = System.Drawing.Color.Transparent
        Me.husb_cli.Location = New System.Drawing.Point(93, 7)
        Me.husb_cli.Name = "husb_cli"
        Me.husb_cli.Size = New System.Drawing.Size(14, 13)
        Me.husb_cli.TabIndex = 213
        Me.husb_cli.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.wife_cli)
        Me.GroupBox1.Controls.Add(Me.husb_cli)
        Me.GroupBox1.Location = New System.Drawing.Point(303, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(114, 26)
        Me.GroupBox1.TabIndex = 214
        Me.GroupBox1.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(291, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(151, 13)
        Me.Label31.TabIndex = 215
        Me.Label31.Text = "Select Client for financial forms"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(12, 70)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 22)
        Me.Button2.TabIndex = 217
        Me.Button2.Text = "More"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(698, 69)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(39, 22)
        Me.Button3.TabIndex = 218
        Me.Button3.Text = "More"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btn_cmf_d
        '
        Me.btn_cmf_d.BackColor = System.Drawing.SystemColors.Control
        Me.btn_cmf_d.Location = New System.Drawing.Point(502, 476)
        Me.btn_cmf_d.Name = "btn_cmf_d"
        Me.btn_cmf_d.Size = New System.Drawing.Size(20, 20)
        Me.btn_cmf_d.TabIndex = 224
        Me.btn_cmf_d.TabStop = False
        Me.btn_cmf_d.Tag = "20"
        Me.btn_cmf_d.Text = "F"
        Me.btn_cmf_d.UseVisualStyleBackColor = False
        Me.btn_cmf_d.Visible = False
        '
        'btn_cmf_m
        '
        Me.btn_cmf_m.BackColor = System.Drawing.SystemColors.Control
        Me.btn_cmf_m.Location = New System.Drawing.Point(324, 476)
        Me.btn_cmf_m.Name = "btn_cmf_m"
        Me.btn_cmf_m.Size = New System.Drawing.Size(20, 20)
        Me.btn_cmf_m.TabIndex = 222
        Me.btn_cmf_m.Tag = "19"
        Me.btn_cmf_m.Text = "F"
        Me.btn_cmf_m.UseVisualStyleBackColor = False
        Me.btn_cmf_m.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label32.Location = New System.Drawing.Point(116, 480)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(0, 13)
        Me.Label32.TabIndex = 221
        '
        'cmedsup_d
        '
        Me.cmedsup_d.ForeColor = System.Drawing.Color.Black
        Me.cmedsup_d.Location = New System.Drawing.Point(409, 477)
        Me.cmedsup_d.Name = "cmedsup_d"
        Me.cmedsup_d.ReadOnly = True
        Me.cmedsup_d.Size = New System.Drawing.Size(87, 20)
        Me.cmedsup_d.TabIndex = 37
        Me.cmedsup_d.Tag = "16"
        '
        'cmedsup_m
        '
        Me.cmedsup_m.ForeColor = System.Drawing.Color.Black
        Me.cmedsup_m.Location = New System.Drawing.Point(233, 477)
        Me.cmedsup_m.Name = "cmedsup_m"
        Me.cmedsup_m.ReadOnly = True
        Me.cmedsup_m.Size = New System.Drawing.Size(87, 20)
        Me.cmedsup_m.TabIndex = 36
        Me.cmedsup_m.Tag = "15"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(107, 480)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(111, 13)
        Me.Label33.TabIndex = 226
        Me.Label33.Text = "Cash Medical Support"
        '
        'cbo_cme_m
        '
        Me.cbo_cme_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_cme_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_cme_m.FormattingEnabled = True
        Me.cbo_cme_m.Items.AddRange(New Object() {"0.0%", "0.5%", "1.0%", "1.5%", "2.0%", "2.5%", "3.0%", "3.5%", "4.0%", "4.5%", "5.0%"})
        Me.cbo_cme_m.Location = New System.Drawing.Point(348, 474)
        Me.cbo_cme_m.Name = "cbo_cme_m"
        Me.cbo_cme_m.Size = New System.Drawing.Size(50, 21)
        Me.cbo_cme_m.TabIndex = 38
        Me.cbo_cme_m.TabStop = False
        Me.cbo_cme_m.Visible = False
        '
        'cbo_cme_d
        '
        Me.cbo_cme_d.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_cme_d.DropDownWidth = 40
        Me.cbo_cme_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_cme_d.FormattingEnabled = True
        Me.cbo_cme_d.Items.AddRange(New Object() {"0.0%", "0.5%", "1.0%", "1.5%", "2.0%", "2.5%", "3.0%", "3.5%", "4.0%", "4.5%", "5.0%"})
        Me.cbo_cme_d.Location = New System.Drawing.Point(524, 474)
        Me.cbo_cme_d.Name = "cbo_cme_d"
        Me.cbo_cme_d.Size = New System.Drawing.Size(50, 21)
        Me.cbo_cme_d.TabIndex = 39
        Me.cbo_cme_d.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(568, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 32)
        Me.Button1.TabIndex = 227
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(213, 603)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(0, 20)
        Me.Label34.TabIndex = 228
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.caution5
        Me.PictureBox2.Location = New System.Drawing.Point(110, 593)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(53, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 229
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = My.Resources.Resources.caution5
        Me.PictureBox3.Location = New System.Drawing.Point(636, 593)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(53, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 230
        Me.PictureBox3.TabStop = False
        '
        'pdfviewer
        '
        Me.pdfviewer.Location = New System.Drawing.Point(294, 603)
        Me.pdfviewer.Name = "pdfviewer"
        Me.pdfviewer.OcxState = CType(resources.GetObject("pdfviewer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.pdfviewer.Size = New System.Drawing.Size(158, 46)
        Me.pdfviewer.TabIndex = 232
        Me.pdfviewer.Visible = False
        '
        'gn_printer
        '
        Me.gn_printer.Location = New System.Drawing.Point(23, 362)
        Me.gn_printer.Name = "gn_printer"
        Me.gn_printer.OcxState = CType(resources.GetObject("gn_printer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gn_printer.Size = New System.Drawing.Size(28, 28)
        Me.gn_printer.TabIndex = 203
        '
        'AxgtPDFDocumentX1
        '
        Me.AxgtPDFDocumentX1.Location = New System.Drawing.Point(23, 318)
        Me.AxgtPDFDocumentX1.Name = "AxgtPDFDocumentX1"
        Me.AxgtPDFDocumentX1.OcxState = CType(resources.GetObject("AxgtPDFDocumentX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxgtPDFDocumentX1.Size = New System.Drawing.Size(28, 28)
        Me.AxgtPDFDocumentX1.TabIndex = 202
        Me.AxgtPDFDocumentX1.Visible = False
        '
        'AxPdfBox1
        '
        Me.AxPdfBox1.Location = New System.Drawing.Point(23, 277)
        Me.AxPdfBox1.Name = "AxPdfBox1"
        Me.AxPdfBox1.OcxState = CType(resources.GetObject("AxPdfBox1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxPdfBox1.Size = New System.Drawing.Size(28, 28)
        Me.AxPdfBox1.TabIndex = 118
        Me.AxPdfBox1.Visible = False
        '
        'ContentsToolStripMenuItem1
        '
        Me.ContentsToolStripMenuItem1.Image = My.Resources.Resources.help
        Me.ContentsToolStripMenuItem1.Name = "ContentsToolStripMenuItem1"
        Me.ContentsToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.ContentsToolStripMenuItem1.Text = "Contents"
        '
        'SearchToolStripMenuItem1
        '
        Me.SearchToolStripMenuItem1.Image = My.Resources.Resources.search
        Me.SearchToolStripMenuItem1.Name = "SearchToolStripMenuItem1"
        Me.SearchToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.SearchToolStripMenuItem1.Text = "Search"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SupportToolStripMenuItem.Text = "Email Support"
        '
        'AboutLandarexCalcToolStripMenuItem
        '
        Me.AboutLandarexCalcToolStripMenuItem.Name = "AboutLandarexCalcToolStripMenuItem"
        Me.AboutLandarexCalcToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.AboutLandarexCalcToolStripMenuItem.Text = "About Landarex-Calc"
        '
        'LicenseToolStripMenuItem
        '
        Me.LicenseToolStripMenuItem.Name = "LicenseToolStripMenuItem"
        Me.LicenseToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.LicenseToolStripMenuItem.Text = "License"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(657, 364)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 13)
        Me.Label36.TabIndex = 242
        Me.Label36.Text = "Calendar"
        '
        'pbCalendar
        '
        Me.pbCalendar.BackColor = System.Drawing.Color.Transparent
        Me.pbCalendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCalendar.Image = My.Resources.Resources.calendar
        Me.pbCalendar.InitialImage = Nothing
        Me.pbCalendar.Location = New System.Drawing.Point(657, 310)
        Me.pbCalendar.Name = "pbCalendar"
        Me.pbCalendar.Size = New System.Drawing.Size(48, 48)
        Me.pbCalendar.TabIndex = 241
        Me.pbCalendar.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources.calculator
        Me.PictureBox4.InitialImage = Nothing
        Me.PictureBox4.Location = New System.Drawing.Point(582, 310)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(45, 51)
        Me.PictureBox4.TabIndex = 240
        Me.PictureBox4.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(566, 364)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(79, 13)
        Me.Label35.TabIndex = 239
        Me.Label35.Text = "Rate Converter"
        '
        'lblShowText
        '
        Me.lblShowText.BackColor = System.Drawing.Color.Transparent
        Me.lblShowText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowText.ForeColor = System.Drawing.Color.Red
        Me.lblShowText.Location = New System.Drawing.Point(299, 601)
        Me.lblShowText.Name = "lblShowText"
        Me.lblShowText.Size = New System.Drawing.Size(309, 42)
        Me.lblShowText.TabIndex = 243
        Me.lblShowText.Text = "* $20 - $150 Per Month, Based On Resources And Living Expenses Of Obligor And Num" & _
            "ber Of Children Due Support. Md. FAMILY LAW Code Ann. § 12-201"
        Me.lblShowText.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.LightGray
        Me.BackgroundImage = My.Resources.Resources.SilverMain
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(755, 662)
        Me.Controls.Add(Me.lblShowText)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.pbCalendar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.pdfviewer)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cbo_cme_d)
        Me.Controls.Add(Me.cbo_cme_m)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.btn_cmf_d)
        Me.Controls.Add(Me.btn_cmf_m)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cmedsup_d)
        Me.Controls.Add(Me.cmedsup_m)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.district)
        Me.Controls.Add(Me.circuit)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gn_printer)
        Me.Controls.Add(Me.AxgtPDFDocumentX1)
        Me.Controls.Add(Me.AxPdfBox1)
        Me.Controls.Add(Me.Nowdate)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.preparer)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btn_rcsc_d)
        Me.Controls.Add(Me.btn_rcsf_d)
        Me.Controls.Add(Me.btn_aec_d)
        Me.Controls.Add(Me.btn_aef_d)
        Me.Controls.Add(Me.btn_hipc_d)
        Me.Controls.Add(Me.btn_hipf_d)
        Me.Controls.Add(Me.btn_emec_d)
        Me.Controls.Add(Me.btn_emef_d)
        Me.Controls.Add(Me.btn_wrccec_d)
        Me.Controls.Add(Me.btn_wrccef_d)
        Me.Controls.Add(Me.btn_aatcc_f)
        Me.Controls.Add(Me.btn_aatcf_f)
        Me.Controls.Add(Me.btn_apc_d)
        Me.Controls.Add(Me.btn_apf_d)
        Me.Controls.Add(Me.btn_ecspc_d)
        Me.Controls.Add(Me.btn_ecspf_d)
        Me.Controls.Add(Me.btn_rcsc_m)
        Me.Controls.Add(Me.btn_rcsf_m)
        Me.Controls.Add(Me.btn_aec_m)
        Me.Controls.Add(Me.btn_aef_m)
        Me.Controls.Add(Me.btn_hipc_m)
        Me.Controls.Add(Me.btn_hipf_m)
        Me.Controls.Add(Me.btn_emec_m)
        Me.Controls.Add(Me.btn_emef_m)
        Me.Controls.Add(Me.btn_wrccec_m)
        Me.Controls.Add(Me.btn_wrccef_m)
        Me.Controls.Add(Me.btn_aatcc_m)
        Me.Controls.Add(Me.btn_aatcf_m)
        Me.Controls.Add(Me.btn_apc_m)
        Me.Controls.Add(Me.btn_apf_m)
        Me.Controls.Add(Me.btn_ecspc_m)
        Me.Controls.Add(Me.btn_ecspf_m)
        Me.Controls.Add(Me.btn_mic_d)
        Me.Controls.Add(Me.btn_mif_d)
        Me.Controls.Add(Me.btn_mic_m)
        Me.Controls.Add(Me.btn_mif_m)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.adj_comb_inc)
        Me.Controls.Add(Me.comb_inc)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbo_custody)
        Me.Controls.Add(Me.addcomments)
        Me.Controls.Add(Me.rec_child_sup_d)
        Me.Controls.Add(Me.rec_child_sup_m)
        Me.Controls.Add(Me.addexp_d)
        Me.Controls.Add(Me.addexp_m)
        Me.Controls.Add(Me.health_ins_d)
        Me.Controls.Add(Me.health_ins_m)
        Me.Controls.Add(Me.exmedex_d)
        Me.Controls.Add(Me.exmedex_m)
        Me.Controls.Add(Me.wrcce_d)
        Me.Controls.Add(Me.wrcce_m)
        Me.Controls.Add(Me.overnights_d)
        Me.Controls.Add(Me.overnights_m)
        Me.Controls.Add(Me.actual_adj_inc_d)
        Me.Controls.Add(Me.actual_adj_inc_m)
        Me.Controls.Add(Me.alimony_award_d)
        Me.Controls.Add(Me.alimony_award_m)
        Me.Controls.Add(Me.alimony_paid_d)
        Me.Controls.Add(Me.alimony_paid_m)
        Me.Controls.Add(Me.existing_child_supp_pay_d)
        Me.Controls.Add(Me.existing_child_supp_pay_m)
        Me.Controls.Add(Me.Monthinc_d)
        Me.Controls.Add(Me.Monthinc_m)
        Me.Controls.Add(Me.bday6)
        Me.Controls.Add(Me.childn6)
        Me.Controls.Add(Me.bday5)
        Me.Controls.Add(Me.childn5)
        Me.Controls.Add(Me.bday4)
        Me.Controls.Add(Me.childn4)
        Me.Controls.Add(Me.bday3)
        Me.Controls.Add(Me.childn3)
        Me.Controls.Add(Me.bday2)
        Me.Controls.Add(Me.childn2)
        Me.Controls.Add(Me.bday1)
        Me.Controls.Add(Me.childn1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Cbo_county)
        Me.Controls.Add(Me.defendant)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.plaintiff)
        Me.Controls.Add(Me.casenum)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Landarex-Calc Prefessional 12.03"
        Me.TransparencyKey = System.Drawing.Color.Maroon
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pdfviewer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gn_printer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxgtPDFDocumentX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxPdfBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
