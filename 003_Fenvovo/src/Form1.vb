' Declares the main window's controls and the state it shares. WithEvents fields hold labels,
' buttons, text and combo boxes, picture boxes, menu items and an embedded PDF viewer. Public
' fields after them hold names, birth dates, addresses, overnight counts, percentages and numbered
' line values for two parties (mom/dad, plaintiff/defendant). Other code reads and writes these
' fields directly instead of receiving values as arguments, so whatever sets a field must run
' before whatever reads it. The constructor only calls InitializeComponent, which builds the
' controls and assigns them to the WithEvents fields.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being WithEvents, any handler declared with Handles on these fields is attached when the
    ''' field is assigned and detached when it is replaced or set to Nothing.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Saveable9202ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Saveable9203ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Client9202ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Client9203IncomeStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtendLicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_cmf_d As System.Windows.Forms.Button
    Friend WithEvents btn_cmf_m As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmedsup_d As System.Windows.Forms.TextBox
    Friend WithEvents cmedsup_m As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cbo_cme_m As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_cme_d As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents FAQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAQToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldGuidelineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsePreOct2010CalcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculateAlimonyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ActiveX-hosted PDF viewer, so it needs its COM control registered on the machine before
    ''' InitializeComponent can create it.
    ''' </summary>
    Friend WithEvents pdfviewer As AxPDFtoolkitX.AxgtPDFViewerX
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutLandarexCalcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutLandarexCalcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents pbCalendar As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblShowText As System.Windows.Forms.Label

    ''' <summary>
    ''' Start at 610 high by 800 wide; being public, other code can read or resize against these
    ''' instead of the form's actual Size.
    ''' </summary>
    Public mainheight As Integer = 610
    Public mainwidth As Integer = 800
    ''' <summary>
    ''' Holds a Control reference that starts as Nothing, so readers must check it before use.
    ''' </summary>
    Public fm1_control As Control

    ''' <summary>
    ''' Declared with Dim, so it is private to Form1 (all partial parts) and starts as False.
    ''' </summary>
    Dim mom_days As Boolean
    Public lasttype As Boolean
    Public overnightx_m As Int16 = 0
    Public overnightx_d As Int16 = 0 'this is to set up arrows on overnights on Sole Cust Screen

    'make these public for use across Form1 and Form3 and Form5
    Public firstname As String
    ''' <summary>
    ''' Birth dates are kept as strings, so any date arithmetic must parse them first; each of the
    ''' six name/dob pairs is Nothing until set.
    ''' </summary>
    Public firstdob As String

    Public secondname As String
    Public seconddob As String

    Public thirdname As String
    Public thirddob As String

    Public fourthname As String
    Public fourthdob As String

    Public fifthname As String
    Public fifthdob As String

    Public sixthname As String
    Public sixthdob As String

    Public comments As String 'shares whether there are comments or not

    'public so that the font size can be increased
    Public sizefonts As Int16

    Public calcindex As Int16

    Public kids As Int16 ' make this public so that it can be used by imports reports to know whether kids missing

    'make these public for use across Form1 and Form3 and Form5
    Public theo_mom As Double
    ''' <summary>
    ''' Percentages start at 0 and are stored as Double.
    ''' </summary>
    Public momovernites_per As Double
    Public dadovernites_per As Double
    Public theo_dad As Double
    Public basic_ob_time_dad As Double
    Public basic_ob_time_mom As Double
    Public line_ten_mom As Double
    Public line_ten_dad As Double
    ''' <summary>
    ''' Unlike dadovernites (Int16), this has no As clause and so is typed Object, starting as
    ''' Nothing; arithmetic on it is late-bound.
    ''' </summary>
    Public momovernites
    Public dadovernites As Int16
    Public percent_inc_mom As Double
    Public percent_inc_dad As Double
    ''' <summary>
    ''' These percentage fields are strings, separate from the Double percentages above, so the two
    ''' forms must be kept in step by whatever sets them.
    ''' </summary>
    Public per_dad_nite As String
    Public per_mom_nite As String
    Public line5 As Double
    Public line6_mom As Double
    Public line6_dad As Double
    Public line7_mom As Double
    Public line7_dad As Double
    Public line7a_dad As Double
    Public line7a_mom As Double
    Public wrcces_comb As Double
    Public emec_comb As Double
    Public aec_comb As Double
    Public cmedsup_comb As Double
    Public heal_comb As Double

    Public line12_a_mom As Double
    Public line12_a_dad As Double
    Public line12_b_mom As Double
    Public line12_b_dad As Double
    Public line12_c_mom As Double
    Public line12_c_dad As Double
    Public line12_d_mom As Double
    Public line12_d_dad As Double
    Public line12_e_mom As Double
    Public line12_e_dad As Double
    Public line12_f_mom As Double
    Public line12_f_dad As Double
    Public line12_g_mom As Double
    Public line12_g_dad As Double
    Public line12_h_mom As Double
    Public line12_h_dad As Double
    Public line12_i_mom As Double
    Public line12_i_dad As Double
    Public line12_j_mom As Double
    Public line12_j_dad As Double
    Public line12_k_mom As Double
    Public line12_k_dad As Double
    Public line12_l_mom As Double
    Public line12_l_dad As Double
    Public line13_a_mom As Double
    Public line13_a_dad As Double
    Public line14_a_mom As Double
    Public line14_a_dad As Double

    ''' <summary>
    ''' Public counter starting at 0.
    ''' </summary>
    Public countu As Integer = 0

    ''' <summary>
    ''' Address parts are kept per party as separate strings, each Nothing until filled.
    ''' </summary>
    Public plaintiff_addr As String
    Public defendant_addr As String
    Public plaintiff_apt As String
    Public defendant_apt As String
    Public plaintiff_city As String
    Public defendant_city As String
    Public plaintiff_zip As String
    Public defendant_zip As String

    ''' <summary>
    ''' Each party's state is held both as text and as an Integer; nothing here links the two, so
    ''' code that sets one should set the other.
    ''' </summary>
    Public P_state_text As String
    Public d_state_text As String
    Public p_state_cli As Integer
    Public d_state_cli As Integer

    Public relationship As String
    Public ali_paid As String
    Public ali_recv As String
    Public address1_cli As String
    Public address2_cli As String
    Public city_cli As String
    Public zip_cli As String
    Public state_text As String
    ''' <summary>
    ''' The client's state follows the same text-plus-Integer pattern as the two parties above it.
    ''' </summary>
    Public state_cli As Integer
    Public relationship_idx As Integer 'makes no sense now.  Everyone's H and wife only

    Public updateready As Boolean = False  'need to be able to check whether this has been run because right now running in form.shown, but need to be able to run when load client because some clients don't show form after client changes

    ''' <summary>
    ''' InitializeComponent must run first: until it does every control field is Nothing, and any
    ''' constructor code added after it can rely on the controls existing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
