Imports Chilkat
Partial Public Class Form1
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Fills court financial-form PDF templates from the case, party, child and income controls,
  ''' saves the copy under Module1.sasifolder and shows it in AxPdfBox1; other handlers open blank
  ''' templates, report subscription days, start a support email, recompute percentage-based support
  ''' and check for updates. Each fill handler loads a template beside the executable and writes
  ''' fields by name through one reused field reference. The wife_cli and husb_cli checkboxes pick
  ''' which party's name and which _m or _d income controls fill the client fields. check4update
  ''' compares a local XML version with one decrypted from an FTP download and can launch an
  ''' elevated updater.
  ''' </summary>
  Private Sub Client9202ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Client9202ToolStripMenuItem.Click
'Activate the component with your purchased license code.

    Me.AxgtPDFDocumentX1.ActivateLicense("<PDF_TOOLKIT_LICENSE_KEY>")

    ' The template is read from the folder holding the executable, so it must ship beside the
    ' program; the path is built with GetDirectoryName plus a leading backslash.
    Me.AxgtPDFDocumentX1.LoadFromFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Short Form Financial.pdf")

    ' Both flags are switched off before any save, and the result is displayed through AxPdfBox1
    ' at the end of the handler.
    Me.AxgtPDFDocumentX1.OpenAfterSave = False
    Me.AxgtPDFDocumentX1.ShowSetupDialog = False
    ' One field reference is reused for every field: each GetFormFieldByName call replaces it, and
    ' the name must match the template exactly, spaces included.
    Dim componentref As PDFtoolkitX.IgtFormFieldX


    'enter fields
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text2") '1

    componentref.FieldValue = Me.Cbo_county.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text3") '2

    componentref.FieldValue = Me.casenum.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text4") '3

    componentref.FieldValue = Me.plaintiff.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text5") '4

    ' Street and apartment are joined with two spaces even when one is empty, so "12 Oak St" with
    ' no apartment becomes "12 Oak St  ".
    componentref.FieldValue = plaintiff_addr & "  " & plaintiff_apt

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text6") '5

    componentref.FieldValue = plaintiff_city & "  " & P_state_text & "  " & plaintiff_zip


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text7") '6

    componentref.FieldValue = Me.defendant.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text8") '7

    componentref.FieldValue = defendant_addr & "  " & defendant_apt

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text9") '8

    componentref.FieldValue = defendant_city & "  " & d_state_text & "  " & defendant_zip

    ' Text10 takes the client's name: plaintiff when wife_cli is checked, defendant when husb_cli
    ' is. If both are checked the second block runs last and the defendant wins. If neither is
    ' checked the field keeps its template value.
    If Me.wife_cli.Checked = True Then
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text10") '9

      componentref.FieldValue = Me.plaintiff.Text
    End If
    If Me.husb_cli.Checked = True Then
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text10") '9

      componentref.FieldValue = Me.defendant.Text
    End If



    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text11") '10

    componentref.FieldValue = relationship

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text12") '11

    componentref.FieldValue = Me.childn1.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text13") '12

    componentref.FieldValue = Me.childn2.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text14") '13

    componentref.FieldValue = Me.childn3.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text15") '14

    componentref.FieldValue = Me.childn4.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text16") '15

    componentref.FieldValue = Me.childn5.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text17") '16

    componentref.FieldValue = Me.childn6.Text

    ' Birthdates are written in the order 1, 3, 5, 2, 4, 6, but each goes to its own field, so the
    ' order has no effect. The field for the third child is named with a space, "Birthdate 3".
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate1") '17

    componentref.FieldValue = Me.bday1.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate 3") '18

    componentref.FieldValue = Me.bday3.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate5") '19

    componentref.FieldValue = Me.bday5.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate2") '20

    componentref.FieldValue = Me.bday2.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate4") '21

    componentref.FieldValue = Me.bday4.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Birthdate6") '22

    componentref.FieldValue = Me.bday6.Text

    ' The financial block copies the _m controls when wife_cli is checked and the _d controls when
    ' husb_cli is checked. With both checked the _d values overwrite these, and with neither the
    ' fields stay blank.
    If Me.wife_cli.Checked = True Then
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome") '23

      componentref.FieldValue = Me.Monthinc_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid") '24

      componentref.FieldValue = Me.existing_child_supp_pay_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid") '25

      componentref.FieldValue = Me.alimony_paid_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive") '26

      componentref.FieldValue = Me.alimony_award_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("NetIncome") '27

      componentref.FieldValue = Me.actual_adj_inc_m.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text29") '28

      ' Text29 and Text30 come from the form members ali_paid and ali_recv, which are the same in
      ' both branches, unlike the per-party text boxes around them.
      componentref.FieldValue = Me.ali_paid
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text30")

      componentref.FieldValue = Me.ali_recv
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("HealthIns")

      componentref.FieldValue = Me.health_ins_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("ChildCare") '29

      componentref.FieldValue = Me.wrcce_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed") '30

      componentref.FieldValue = Me.exmedex_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("School") '30

      componentref.FieldValue = Me.addexp_m.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses") '30
      ' The total is computed here instead of being read from a control. Val turns blank or
      ' non-numeric text into 0, so the inputs "120", "80.5", "" and "abc" give 120 + 80.5 + 0 + 0
      ' = 200.5.
      componentref.FieldValue = Val(Me.health_ins_m.Text) + Val(Me.wrcce_m.Text) + Val(Me.exmedex_m.Text) + Val(Me.addexp_m.Text)
    End If


    If Me.husb_cli.Checked = True Then

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("MonthlyIncome") '23

      componentref.FieldValue = Me.Monthinc_d.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("SupportPaid") '24

      componentref.FieldValue = Me.existing_child_supp_pay_d.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("AlimonyPaid") '25

      componentref.FieldValue = Me.alimony_paid_d.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("AlimonyReceive") '26

      componentref.FieldValue = Me.alimony_award_d.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("NetIncome") '27

      componentref.FieldValue = Me.actual_adj_inc_d.Text

      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text29") '28

      componentref.FieldValue = Me.ali_paid
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text30")

      componentref.FieldValue = Me.ali_recv
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("HealthIns")

      componentref.FieldValue = Me.health_ins_d.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("ChildCare") '29

      componentref.FieldValue = Me.wrcce_d.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("ExtraMed") '30

      componentref.FieldValue = Me.exmedex_d.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("School") '30

      componentref.FieldValue = Me.addexp_d.Text
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("TotalExpenses") '30
      componentref.FieldValue = Val(Me.health_ins_d.Text) + Val(Me.wrcce_d.Text) + Val(Me.exmedex_d.Text) + Val(Me.addexp_d.Text)

    End If

    ' The filled copy goes to a fixed name under Module1.sasifolder, so the template itself is not
    ' written. The same path is then handed to the viewer.
    AxgtPDFDocumentX1.SaveToFile(Module1.sasifolder & "\short_output.pdf")

    AxPdfBox1.FileName = Module1.sasifolder & "\short_output.pdf"

    AxPdfBox1.Show()
  End Sub

  ''' <summary>
  ''' Fills the long-form template with the header, party and child details only; unlike the short
  ''' form, no income or expense fields are written.
  ''' </summary>
  Private Sub Client9203IncomeStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Client9203IncomeStatementToolStripMenuItem.Click
    'Activate the component with your purchased license code.
    Me.AxgtPDFDocumentX1.ActivateLicense("<PDF_TOOLKIT_LICENSE_KEY>")

    ' A load failure shows the exception text and leaves before any field is touched or anything
    ' is saved.
    Try
      Me.AxgtPDFDocumentX1.LoadFromFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Long_Form_Financial_82.pdf")

    Catch ex As Exception
      MsgBox("Can't open file" & vbCrLf & ex.Message)
      Exit Sub
    End Try

    Me.AxgtPDFDocumentX1.OpenAfterSave = False
    Me.AxgtPDFDocumentX1.ShowSetupDialog = False
    Dim componentref As PDFtoolkitX.IgtFormFieldX


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Court Name") '1

    componentref.FieldValue = Me.Cbo_county.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Case No") '2

    componentref.FieldValue = Me.casenum.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Plaintiff") '3

    componentref.FieldValue = Me.plaintiff.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Plaintiff Address 1") '4

    componentref.FieldValue = plaintiff_addr & "  " & plaintiff_apt

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Plaintiff Address 2") '5

    componentref.FieldValue = plaintiff_city & "  " & P_state_text & "  " & plaintiff_zip


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Defendant") '6

    componentref.FieldValue = Me.defendant.Text
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Defendant Address 1") '7

    componentref.FieldValue = defendant_addr & "  " & defendant_apt

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Defendant Address 2") '8

    componentref.FieldValue = defendant_city & "  " & d_state_text & "  " & defendant_zip

    ' This uses the same client-name rule as the short form, but the field here is Text9. When
    ' both boxes are checked, the defendant's name is written last.
    If Me.wife_cli.Checked = True Then
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text9") '9

      componentref.FieldValue = Me.plaintiff.Text
    End If
    If Me.husb_cli.Checked = True Then
      componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Text9") '9

      componentref.FieldValue = Me.defendant.Text
    End If

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 1") '10

    componentref.FieldValue = Me.childn1.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 2") '11

    componentref.FieldValue = Me.childn2.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 3") '12

    componentref.FieldValue = Me.childn3.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 4") '13

    componentref.FieldValue = Me.childn4.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 5") '14

    componentref.FieldValue = Me.childn5.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 6") '15

    componentref.FieldValue = Me.childn6.Text


    ' Dates of birth follow the same 1, 3, 5, 2, 4, 6 order as the short form, with each child's
    ' date going to its own named field.
    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 1 DOB") '16

    componentref.FieldValue = Me.bday1.Text


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 3 DOB") '17

    componentref.FieldValue = Me.bday3.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 5 DOB") '18

    componentref.FieldValue = Me.bday5.Text


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 2 DOB") '19

    componentref.FieldValue = Me.bday2.Text

    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 4 DOB") '20

    componentref.FieldValue = Me.bday4.Text


    componentref = Me.AxgtPDFDocumentX1.GetFormFieldByName("Child 6 DOB") '21

    componentref.FieldValue = Me.bday6.Text


    ' The long form is saved under its own file name, so it does not replace the short-form output
    ' in the same folder.
    AxgtPDFDocumentX1.SaveToFile(Module1.sasifolder & "\Long_output.pdf")

    AxPdfBox1.FileName = Module1.sasifolder & "\Long_output.pdf"

    AxPdfBox1.Show()


  End Sub

  ''' <summary>
  ''' Shows the blank saveable long-form template straight from the executable's folder, without
  ''' loading it into the PDF component or filling any field.
  ''' </summary>
  Private Sub Saveable9203ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saveable9203ToolStripMenuItem.Click
    Me.AxPdfBox1.FileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Long Form Financial 2016.pdf"
    Me.AxPdfBox1.Show()

  End Sub

  ''' <summary>
  ''' Shows the blank saveable short-form template the same way, with nothing filled in.
  ''' </summary>
  Private Sub Saveable9202ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saveable9202ToolStripMenuItem.Click

    Me.AxPdfBox1.FileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Short Form Financial 2016.pdf"
    Me.AxPdfBox1.Show()

  End Sub

  ''' <summary>
  ''' Reports the remaining subscription days together with values read from LFile1 and Module1.
  ''' </summary>
  Private Sub ExtendLicenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtendLicenseToolStripMenuItem.Click

    Dim d2 As DateTime = DateTime.Now  'System date and time!

    ' ExpireDateHard is parsed as a date, and the current time is subtracted from it. An expiry
    ' already past gives a negative span, so the message shows negative days.
    Dim diff As TimeSpan = Convert.ToDateTime(LFile1.ExpireDateHard).Subtract(d2)

    ' CInt rounds to the nearest whole number, with halves going to the even neighbour: 12.5 days
    ' becomes 12 and 13.5 becomes 14.
    Dim slicencetime As Integer = CInt(diff.TotalDays) 'timeleft

    ' server_data runs before the message is built, and Module1.server_cust_email is read only
    ' afterwards.
    server_data()

    MsgBox("Your subscription will expire in " & slicencetime & " days." & vbCrLf & "License ID =" & LFile1.GetVarNum(28) & vbCrLf & "password = " & LFile1.GetVarChar(33) & vbCrLf & "Login Email = " & Module1.server_cust_email)

  End Sub

  Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
    ' The mailto string is assembled with a fixed subject and placeholder body and passed to
    ' LaunchNewBrowser.
    LaunchNewBrowser("mailto:" + "support@helpdesk.example" + "?subject=" + "Question" + "&body=" + "Place Question here.")

  End Sub

  ''' <summary>
  ''' The combo text is taken as a percentage whose last character is dropped. "15%" with a monthly
  ''' income of "3000" gives 3000 * 15 * 0.01 = 450, and format "0" rounds, so 499.95 shows as
  ''' "500". An empty selection makes Remove(-1) throw. Module1.update runs after the box is set.
  ''' </summary>
  Private Sub cbo_cme_m_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_cme_m.SelectedIndexChanged
    Me.cmedsup_m.Text = Format(Val(Me.Monthinc_m.Text) * Val(Me.cbo_cme_m.Text.Remove((Me.cbo_cme_m.Text.Length - 1))) * 0.01, "0")
    Module1.update()
    Me.cmedsup_m.Focus()
  End Sub

  ''' <summary>
  ''' This is the same calculation for the _d controls. Focus moves to the result box once
  ''' Module1.update has run.
  ''' </summary>
  Private Sub cbo_cme_d_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_cme_d.SelectedIndexChanged
    Me.cmedsup_d.Text = Format(Val(Me.Monthinc_d.Text) * Val(Me.cbo_cme_d.Text.Remove((Me.cbo_cme_d.Text.Length - 1))) * 0.01, "0")
    Module1.update()
    Me.cmedsup_d.Focus()
  End Sub

  ''' <summary>
  ''' Returns True when the version check completes, whether or not an update was launched. It
  ''' returns False on any failure, when the user declines, or when the updater file is missing.
  ''' </summary>
  Function check4update() As Boolean
    Dim file As String
    Dim savefile As String
    Dim got As Boolean
    dim tempPath as String
    Dim serverVersion As Double
    Dim installedVersion As Double
    dim size As Long
    dim hostname as String
    dim ftpUsername as String
    dim ftpPassword as String


    Dim crypt As New _
        Chilkat.Crypt2()
    ' Both Chilkat components must unlock before anything else; if either fails, control falls
    ' through to err_ and the function returns False.
    Dim success As Boolean = crypt.UnlockComponent("<CHILKAT_CRYPT_UNLOCK_CODE>")
    If (success <> True) Then
    Else
      success = ftp2.UnlockComponent("<CHILKAT_FTP_UNLOCK_CODE>")
      If (success <> True) Then

      Else
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


' first check for new version number
        Dim versionFile As New System.IO.FileInfo(Module1.sasifolder & "\landarex_version.xml")
        ' The installed version file is required; without it no network work is attempted.
        If Not versionFile.Exists() Then
          GoTo err_

        End If
        ' When no network is available the download is skipped, and the decrypt step below works
        ' on whatever .dat file is already in the temp folder.
        If My.Computer.Network.IsAvailable = True Then
          hostname = My.Settings.FTPHOST
          ftpUsername = My.Settings.FTPUSERNAME
          ftpPassword = My.Settings.FTPPASSWORD

          ftp2.EnableEvents = True
          ftp2.Hostname = hostname
          ftp2.Username = ftpUsername
          ftp2.Password = ftpPassword

          ' ConnectTimeout is in seconds. EnableEvents with HeartbeatMs makes the component raise
          ' periodic callbacks during long operations.
          ftp2.ConnectTimeout = 5
          ftp2.HeartbeatMs = 100


          success = ftp2.Connect()
          If (success <> True) Then
            GoTo err_
          End If

          ' Passive mode is set after connecting and applies to the data connection opened by the
          ' later GetFile.
          ftp2.Passive = True


          tempPath = Module1.sasifolder & "\temp\"
          Dim tempDir As New System.IO.DirectoryInfo(tempPath)
          If Not tempDir.Exists() Then
            Try
              System.IO.Directory.CreateDirectory(tempPath)
            Catch ex As Exception
              GoTo err_
            End Try
          End If


          tempPath = Module1.sasifolder & "\temp\landarex_version.dat"

          savefile = tempPath

          file = "landarex_version.dat"
          ' A negative size means the server could not report the file, which is treated as
          ' missing; the cursor is reset before the jump.
          size = ftp2.GetSizeByName(file)
          If (size < 0) Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            GoTo err_
          End If

          success = ftp2.GetFile(file, savefile)
          If (success <> True) Then
            GoTo err_
          End If

          ftp2.Disconnect()

        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        file = Module1.sasifolder & "\landarex_version.xml"
        Dim doc As New Xml.XmlDocument()
        doc.Load(file)

        Dim tNodes As Xml.XmlNodeList = doc.GetElementsByTagName("version")

        ' The first version element is used. A file without one makes Item(0) return Nothing, and
        ' reading InnerText then throws.
        installedVersion = Val(tNodes.Item(0).InnerText)

        'Get encrypted text file file name


        crypt.CryptAlgorithm = "aes"
        crypt.KeyLength = 128
        ' GenerateSecretKey derives the 128-bit AES key from a passphrase, so the server's file
        ' must have been encrypted with the same passphrase, algorithm and key length.
        crypt.SecretKey = crypt.GenerateSecretKey("<UPDATE_SECRET_KEY>")

        Dim encFilename As String
        encFilename = Module1.sasifolder & "\temp\landarex_version.dat"

        Dim decFilename As String
        decFilename = Module1.sasifolder & "\temp\landarex_version.xml"

        ' Decryption writes a plain XML file beside the download in the temp folder, and that file
        ' is parsed next.
        success = crypt.CkDecryptFile(encFilename, decFilename)
        If (Not success) Then
          GoTo err_
        End If

        file = Module1.sasifolder & "\temp\landarex_version.xml"
        ' Loading into the same XmlDocument replaces the installed-version content already read
        ' from it.
        doc.Load(file)

        tNodes = doc.GetElementsByTagName("version")

        ' Both versions go through Val and are compared as decimal numbers. "2.10" therefore reads
        ' as 2.1 and counts as lower than "2.9".
        serverVersion = Val(tNodes.Item(0).InnerText)

        If serverVersion > installedVersion Then
          Me.updateready = True
          System.Windows.Forms.Cursor.Current = Cursors.Default
          Dim res As Integer

          res = MessageBox.Show("You appear to have the older version of Landarex-Calc." & Chr(13) & "Do you want to update latest build?", "Latest Version available", MessageBoxButtons.YesNo)
          Select Case res
            Case vbYes

              ' If getupdateR returns False, nothing is launched. Control leaves the Select, the
              ' temp files are deleted and the function still returns True.
              got = getupdateR()

              If got = True Then
                If System.IO.File.Exists(Module1.sasifolder & "\updateR.exe") Then


                  Dim updaterProcess As New System.Diagnostics.Process()
                  Dim startInfo As New System.Diagnostics.ProcessStartInfo()
                  ' UseShellExecute must be True for the "runas" verb to raise an elevation
                  ' prompt. ErrorDialog shows the system dialog when the start fails.
                  startInfo.UseShellExecute = True
                  startInfo.ErrorDialog = True
                  startInfo.WindowStyle = ProcessWindowStyle.Hidden
                  startInfo.CreateNoWindow = True
                  startInfo.Verb = "runas"
                  startInfo.FileName = Module1.sasifolder & "\updateR.exe"

                  ' Exited is raised only when EnableRaisingEvents is True, so this must be set
                  ' for OnProcessExit to run.
                  updaterProcess.EnableRaisingEvents = True

                  AddHandler updaterProcess.Exited, AddressOf OnProcessExit

                  updaterProcess.StartInfo = startInfo

                  Try

                    ' Declining the elevation prompt makes Start throw, and the catch reports it
                    ' instead of letting the exception escape.
                    updaterProcess.Start()
                  Catch ex As Exception
                    MsgBox("insufficient permissions to launch update" & vbCrLf & ex.Message)
                  End Try

                Else
                  MsgBox("Could not retrieve an update")

                  Return False

                End If
              End If

            Case Else
              ' Answering No returns before the temp files are deleted.
              Return False

          End Select
        Else

        End If

        ' The temp files are removed only on this path. File.Delete does not throw when a file is
        ' already absent.
        IO.File.Delete(Module1.sasifolder & "\temp\landarex_version.dat")
        IO.File.Delete(Module1.sasifolder & "\temp\landarex_version.xml")

        Return True

      End If

    End If
' Reaching this label ends the function without a Return statement, so the Boolean result is its
' default, False.
err_:
    ftp2.Disconnect() ' every early exit ends here; harmless when not connected
  End Function

End Class
