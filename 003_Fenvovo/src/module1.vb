Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Xml
Imports System.Math
Imports System.IO
Imports System.Collections
Imports Chilkat
Imports System.Security.Permissions
Imports SKCLNET



''' <summary>
''' Starts the program and holds the shared helpers for a guideline calculator. main shows a splash
''' screen, decrypts the guideline tables and may open a case file named on the command line. It
''' then configures the licensing component LFile1, asks the license server for subscription data,
''' and decides from checklicense and license_state whether to show Form1, an activation form or a
''' renewal prompt. coresave and core_retrieve move case data between Form1 and files, while lookup
''' answers guideline queries from the tables filled by load_mdtable, using the set that getdate
''' picks. server_data must run before checklicense and update_license, because those two read the
''' server_status and server_expiration fields it fills.
''' </summary>
Module Module1

    Public use_default As Boolean

    ''' <summary>
    ''' Limits the near-expiry prompt in license_state to once per process, because main calls
    ''' license_state several times during startup.
    ''' </summary>
    Private showonce As Boolean = False

    Public fileinuse As String = ""                          'name of the file being currently worked on
    ''' <summary>
    ''' Folder of the running executable. The settings, version, log and update files are all built
    ''' from this path.
    ''' </summary>
    Public sasifolder As String = Path.GetDirectoryName(Application.ExecutablePath)
    Public user_path As String = sasifolder + "\userfiles\" 'store your disc files here
    Public SectionALExpenses As String
    Public sas_xml As New Xml.XmlDocument

    ''' <summary>
    ''' County index that savesettings writes. retrievesettings copies it from Form1.Cbo_county
    ''' after loading, so a save without changes writes back the value that was loaded.
    ''' </summary>
    Public maincounty As Integer = 0
    ''' <summary>
    ''' Set to the stored count plus one by timetocheck and retrievesettings. timetocheck treats
    ''' multiples of 5 as update runs, and runtimes treats exactly 1 as the first run.
    ''' </summary>
    Public timesrun As Long = 0  'track iteration # in landarex settings
    ''' <summary>
    ''' Licensing component shared by every license routine in this module. main sets all of its
    ''' properties before the first license query, and frmActivate receives this same instance.
    ''' </summary>
    Public LFile1 As New SKCLNET.LFile
    ''' <summary>
    ''' Shared FTP client. getupdateR and get_grabupdate each set the host, credentials and timeouts
    ''' again before connecting.
    ''' </summary>
    Public WithEvents ftp2 As New Chilkat.Ftp2

    Public server_status As String = "unknown"   'status of subscription
    ''' <summary>
    ''' Sentinel meaning no usable server data. checklicense and update_license compare against it,
    ''' and server_data restores it when the server query fails.
    ''' </summary>
    Public server_expiration As Date = #1/1/1801#   'expiration date on record at server
    Public server_expiration_tmp As Date = #1/1/1802#   'expiration date on record at server
    Public server_cust_email As String = "" 'customer email on record

    Public mainpreparer As String = ""
    ''' <summary>
    ''' Flat collection read in groups of three: form name, control or page number, note text.
    ''' coresave writes items 2 and 3 of each group, and core_retrieve appends whole groups.
    ''' </summary>
    Public footnotes As Microsoft.VisualBasic.Collection  'need to collect the footnotes along with the page hit
    ''' <summary>
    ''' Each key is the first comma field of a decrypted line, the rounded income. The value is the
    ''' whole line, which lookup splits and indexes by child count. md_hash2010 has the same layout
    ''' for the newer table.
    ''' </summary>
    Public md_hash As New Hashtable
    Public md_hash2010 As New Hashtable
    ''' <summary>
    ''' Chooses between the older and newer formula and table in lookup. getdate overwrites it from
    ''' the current date before Form1 is shown.
    ''' </summary>
    Public md_legacy As Boolean = True
    Public post_octdate As Boolean = False
    ''' <summary>
    ''' Entry point. Once the error handler is armed, any runtime error shows a message and ends the
    ''' program. The user reaches Form1 only through the "run" branches of license_state.
    ''' </summary>
    Sub main(ByVal args() As String)

        Dim message As String
        Dim grabit As Boolean = False  ' force exit if fail to obtain new version, leave false
        ' The splash is shown first and DoEvents lets it paint while the tables load, which can
        ' take a while.
        Splash.Show() : Debug.Print(sasifolder) : Application.DoEvents()
        ' Must exist before a command-line file is opened, because core_retrieve appends footnote
        ' groups to it.
        footnotes = New Collection
        load_mdtable()
        Cursor.Current = Cursors.WaitCursor

        ' Only a .cml file is accepted here, although core_retrieve also reads .sas files.
        ' fileinuse becomes the path on success, or an empty string when loading fails.
        If args.Length <> 0 Then
            If Path.GetExtension(args(0)) = ".cml" And File.Exists(args(0)) Then
                fileinuse = core_retrieve(args(0))
            Else
                MsgBox("File is not of the correct type or does not exist")
            End If
        End If


        ' From here on, a runtime error jumps to errorhandler, which reports it and ends the
        ' process.
        On Error GoTo errorhandler

        ' first call
        Err.Clear()
        ' The licensing settings are handed to the library exactly as written. Their numeric
        ' values are part of its configuration and must not be changed independently of the
        ' license file.
        With LFile1
            LFile1.CPAlgorithm = 65536
            LFile1.CPAlgorithmDrive = "0"
            LFile1.TCSeed = 48295
            LFile1.TCRegKey2Seed = 197
            LFile1.CPTolerance = 20
            LFile1.ExecutionTimeAllowed = 2
            LFile1.EZTrial = True
            LFile1.LFOpenFlags = 0
            LFile1.LFPassword = "password"
            LFile1.LFType = SKLFTYPES.SKD_LFile_Timed
            LFile1.SemPath = "C:\"
            LFile1.SemPrefix = "sema"
            LFile1.SemType = SKSEMTYPES.SKU_SemUseNone
            LFile1.Size = New System.Drawing.Size(32, 32)
            LFile1.StatusChkInterval = 0
            LFile1.Text = "LFile1"
            LFile1.UseEZTrigger = True
            LFile1.UseLastUsedTime = True

            ' Chooses the license file location. The two tests below are independent, so the last
            ' assignment whose condition holds is the one kept. Whenever the common program files
            ' copy is missing, the My Documents path is used.
            LFile1.LFName = sasifolder + "\Landarex-Calc_v5.ini"

            If Not File.Exists(sasifolder + "\Landarex-Calc_v5.ini") Then
                LFile1.LFName = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) + "\Landarex-Calc\Landarex-Calc_v5.ini"
            End If

            If Not File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) + "\Landarex-Calc\Landarex-Calc_v5.ini") Then
                LFile1.LFName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Landarex-Calc\Landarex-Calc_v5.ini"
            End If


            ' Library self-test. Any result other than the expected one ends the program at once.
            If LFile1.LibTest(1518238629) <> 4178757 Then
                MsgBox("Invalid Library")
                End
            End If
        End With

        ' Fills server_status, server_expiration and server_cust_email, which checklicense,
        ' update_license and the renewal prompts use next.
        server_data()
        On Error Resume Next ' a log that cannot be written must not end the program
        My.Computer.FileSystem.WriteAllText(sasifolder + "\logfile.txt", "checked server data" + vbCrLf, True)
        On Error GoTo errorhandler



        ' False only when the server answered with a status other than "OK" or an expiration
        ' already past. This branch offers renewal, writes the server date into the license and
        ' always ends the program.
        If Not checklicense() Then
            UpdateSubscription()
            ' Forced, so the server expiration is written into the license even when the usual
            ' conditions in update_license would skip it.
            update_license(True)
            renew_lic.ShowDialog()
            Cursor.Current = Cursors.Default
            stopupdate()
            Splash.Close()

            ' The license dialog appears only when timesrun equals 1.
            If runtimes() = True Then
                License.ShowDialog()
            End If
            End
        End If


        ' For a "renew" state, copy the server expiration into the license before the state is
        ' evaluated again below.
        If license_state() = "renew" Then
            grabit = update_license(False)
        End If

        ' Every fifth counted run, also refresh the license dates from the cached server data.
        If timetocheck() Then
            grabit = update_license(False)
        End If


        ' Evaluated again, after the dates may have changed. The near-expiry prompt inside
        ' license_state can appear here only if it has not appeared yet in this run.
        Select Case license_state()
            ' Demo or expired licenses, and a "dontrun" result, both lead to the activation
            ' question. Answering No opens the purchase page and ends the program.
            Case "dontrun", "unactivated"
                message = "Have you already purchased the software?"
                Dim style As Long = MsgBoxStyle.DefaultButton2 Or _
                                   MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo
                Dim title As String = "How to activate software"
                Dim response As MsgBoxResult = _
                    MsgBox(message, style, title)

                If response = MsgBoxResult.Yes Then
                    Dim thePrompting As New frmActivate() 'prompt user for new license key
                    ' The activation form gets this same LFile1, so the license_state check below
                    ' sees whatever it activated.
                    thePrompting.LFile1 = LFile1
                    Splash.Close()
                    thePrompting.ShowDialog()
                    thePrompting = Nothing

                    ' An empty "run" case continues below. Any other result after activation ends
                    ' the program.
                    Select Case license_state()
                        Case "run"
                        Case Else
                            End

                    End Select

                    Cursor.Current = Cursors.Default
                    stopupdate()

                    If runtimes() = True Then
                        License.ShowDialog()
                    End If

                    getdate()
                    Form1.ShowDialog()
                Else
                    Splash.Close()

                    LaunchNewBrowser("http://www.softwarekey.com/products/trigdetail.asp?T=6921")
                    End
                End If


            ' Shows the license ID and password so the user can enter them on the renewal page.
            ' After Yes, control falls to errorhandler with Err.Number zero, so main returns
            ' without showing Form1.
            Case "renew"
                Splash.Close()
                message = "Your software has expired. You will need to renew before continuing." & vbCrLf & "You will need a Credit Card to complete the transaction." & vbCrLf & "Press yes to proceed or no to cancel"
                Dim style As Long = MsgBoxStyle.DefaultButton2 Or _
                                   MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo
                Dim title As String = "Software Renewal Prompt"
                Dim response As MsgBoxResult = _
                    MsgBox(message, style, title)

                If response = MsgBoxResult.Yes Then
                    MsgBox("License ID =" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID) & vbCrLf & "password = " & LFile1.GetVarChar(SKGETVARCHAR.SKV_LFPassword) & vbCrLf & "Step #1 write down these values before clicking OK" & vbCrLf & "Step #2 When you click OK, you will be redirected to a web page" & vbCrLf & "Step #3: once you are on the webpage you must agree to the terms and click next" & vbCrLf & "step #4 Under returning customers, select License ID and enter the License ID" & vbCrLf & "and password from above. Pay for the renewal and complete the sale. Once done," & vbCrLf & "step #5: Retry your software after the order has completed. It should relaunch and work for another year")


                    LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=7105&RuleLicenseID=" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID))


                Else
                    MsgBox("You can renew later. The program is closing now.")
                    End
                End If

            ' Normal path: stop any running updater, close the splash, and show Form1 modally.
            ' main returns when Form1 closes.
            Case "run"

                Cursor.Current = Cursors.Default
                stopupdate()
                Splash.Close()

                If runtimes() = True Then
                    License.ShowDialog()
                End If

                ' Must run before Form1 opens, because it sets md_legacy, which lookup reads.
                getdate()
                Form1.ShowDialog()

        End Select

' Also reached by normal fall-through, so the Err.Number test separates a real error from a normal
' end.
errorhandler:
        If Err.Number <> 0 Then

            message = "Error # " & Str(Err.Number) & " was generated by " & Err.Source & Chr(13) & Err.Description
            MsgBox(message)
            End
        End If
    End Sub

    ''' <summary>
    ''' Record layout for legacy .sas files, which core_retrieve reads with FileGet. Initialize
    ''' allocates indexes 0 to 500, 501 strings in all.
    ''' </summary>
    Structure wrksheet
        <VBFixedArray(500)> Dim MDform() As String

        Public Sub Initialize()
            ReDim MDform(500)
        End Sub
    End Structure

    ''' <summary>
    ''' Structure fields start as Nothing, so Initialize must run before footnote is used.
    ''' </summary>
    Structure newcollect
        Dim footnote As Collection

        Public Sub Initialize()
            footnote = New Collection
        End Sub
    End Structure

    Public col9202 As New Collection

    Public colfinan As New Collection
    Public colincome As New Collection


    'collection class routine for adjusting footnote pages
    Function adjustnotes(ByRef inputnotes As Collection) As Collection

        ' The result is the same reference as the input. When the caller passes the shared
        ' footnotes collection, the Clear below empties it and the final loop refills it.
        adjustnotes = inputnotes
        If inputnotes.Count = 0 Then Exit Function
        ' Page numbers are used as array indexes, so they must lie between 0 and 300. The output
        ' loops read only 0 to 299.
        Dim pages(300) As Integer 'array part of class used to adjust notes
        Dim pagenotes(300) As String
        Dim subnames(2) As String
        subnames(0) = "Form1"
        subnames(1) = "Tabulate01"
        subnames(2) = "Tabulate02"

        Dim indx As Integer = 0
        Dim c1 As New Collection, c2 As New Collection
        Dim footer As Integer
        'step one pull apart exisiting collection
        For footer = 1 To inputnotes.Count Step 3
            c1.Add(inputnotes(footer))
            c1.Add(inputnotes(footer + 1))
            c1.Add(inputnotes(footer + 2))
        Next
        For indx = 0 To 2
            For footer = 1 To c1.Count Step 3
                ' Selects the groups whose form name equals the current entry in subnames.
                If c1(footer) = subnames(indx) <> 0 Then
                    ' The page slot is keyed by its own number. When two notes share a page, the
                    ' later one overwrites the earlier.
                    pages(c1.Item(footer + 1)) = c1.Item(footer + 1)
                    pagenotes(c1.Item(footer + 1)) = c1.Item(footer + 2)
                End If
            Next

            ' Scanning by index puts pages in ascending order. Pages whose note is blank or only
            ' spaces are dropped.
            For footer = 0 To 299
                If Len(Trim(pagenotes(footer))) > 0 Then
                    c2.Add(subnames(indx))
                    c2.Add(pages(footer))
                    c2.Add(pagenotes(footer))
                End If
            Next

            ' Clears the page arrays so the next form starts empty.
            For footer = 0 To 299
                pages(footer) = 0
                pagenotes(footer) = ""
            Next

        Next
        footnotes.Clear() 'to avoid confusing the program clear out current collection
        If c2.Count <> 0 Then
            For footer = 1 To c2.Count
                inputnotes.Add(c2(footer)) 'add back newly renumbered collection
            Next
        End If
    End Function

    'read the guideline tables into md_hash and md_hash2010
    Sub load_mdtable()
        Cursor.Current = Cursors.WaitCursor
        Dim mdline As String, linekey As String
        Dim parts() As String
        Dim separator() As Char = {","c}

        ' Rnd(-1) restarts the repeatable random sequence, so line n of the file always gets the
        ' same key. Blank lines consume no key, so removing a blank line does not shift later
        ' keys.
        Rnd(-1)
        FileOpen(60, Path.GetDirectoryName(Application.ExecutablePath) + "\mdtable2007.igx", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        FileOpen(61, Path.GetDirectoryName(Application.ExecutablePath) + "\mdtables2010.igx", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

        Do While Not EOF(60)
            mdline = LineInput(60)
            If Len(Trim(mdline)) <> 0 Then
                ' Gives an integer from 1 to 1000. Stored as text, its decimal digits become the
                ' password characters for DecryptText, so key 347 becomes password "347".
                linekey = Int(1000 * Rnd() + 1)
                mdline = DecryptText(mdline, linekey)
                parts = mdline.Split(separator)
                ' The text before the first comma of the decrypted line is the hashtable key.
                ' Hashtable.Add throws on a repeated key.
                md_hash.Add(parts(0), mdline)
            End If
        Loop
        FileClose(60)

        ' Reseeds so the second table's keys follow the same sequence from its first line.
        Rnd(-1)
        Do While Not EOF(61)
            mdline = LineInput(61)
            If Len(Trim(mdline)) <> 0 Then
                linekey = Int(1000 * Rnd() + 1)
                mdline = DecryptText(mdline, linekey)
                parts = mdline.Split(separator)
                md_hash2010.Add(parts(0), mdline)
            End If
        Loop
        FileClose(61)
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Returns the guideline amount for an income and child count. The result type is Integer, so
    ''' fractional products are rounded when assigned. The child count is clamped to 1 through 6 and
    ''' used as the column index; column 0 holds the income key.
    ''' </summary>
    Function lookup(ByVal income As Integer, ByVal kids As Integer) As Integer

        Dim mdstring() As String
        Dim separator() As Char = {","c}
        Dim src As String
        Dim increase As Double

        If kids < 1 Then kids = 1
        If kids > 6 Then kids = 6

        If md_legacy = False Then
            ' Newer rule: incomes below 1250 count as 1250, and the rest round up to the next
            ' multiple of 50. For example, 1301 gives Int(26.02) = 26, and 26 * 50 = 1300 is below
            ' 1301, so 1350 is used.
            If income < 1250 Then income = 1250

            If income > Int(income / 50) * 50 Then
                income = (Int(income / 50) + 1) * 50
            Else
                income = Int(income / 50) * 50
            End If

            ' Above 30000 a fixed share per child count applies. For example, 40000 with 2
            ' children gives 0.189816 * 40000 = 7592.64, returned as 7593.
            If income > 30000 Then
                Select Case kids
                    Case 1
                        lookup = 0.129481 * income
                    Case 2
                        lookup = 0.189816 * income
                    Case 3
                        lookup = 0.22526 * income
                    Case 4
                        lookup = 0.252261 * income
                    Case 5
                        lookup = 0.279062 * income
                    Case 6
                        lookup = 0.30459 * income
                    Case Else
                        lookup = 1801
                End Select
            Else

                ' The rounded income must exist as a key in md_hash2010. Otherwise the split
                ' yields a single empty field and the column index fails.
                src = CStr(md_hash2010(CStr(income)))

                mdstring = src.Split(separator)
                lookup = mdstring(Val(kids))

            End If

        Else  ' old formulas before Oct 14, 2010


            If kids < 1 Then kids = 1
            If kids > 6 Then kids = 6

            ' Older rule: incomes below 900 count as 900.
            If income < 900 Then income = 900

            ' Above 10000, the table value at 10000 is extended by one step per 50 of excess,
            ' rounded up, times a per-child rate. For example, 10120 with 3 children gives
            ' Int(169.99 / 50) = 3 steps, 3 * 5 = 15, added to the 10000 row's column 3.
            If income > 10000 Then
                increase = income
                increase = Int((increase - 10000 + 49.99) / 50)
                Select Case kids
                    Case 1
                        increase *= 2.5
                    Case 2
                        increase *= 4
                    Case 3
                        increase *= 5
                    Case 4
                        increase *= 5.5
                    Case 5
                        increase *= 6
                    Case 6
                        increase *= 6
                End Select
                income = 10000

                income = Int(income / 50) * 50
                src = CStr(md_hash(CStr(income)))
                mdstring = src.Split(separator)
                ' CDbl makes this a numeric addition rather than string concatenation.
                lookup = CDbl(mdstring(Val(kids))) + increase

                Exit Function
            Else
                ' Rounds up to the next multiple of 50. An exact multiple such as 2350 stays as it
                ' is.
                If income > Int(income / 50) * 50 Then
                    income = (Int(income / 50) + 1) * 50
                Else
                    income = Int(income / 50) * 50
                End If

                src = CStr(md_hash(CStr(income)))
                mdstring = src.Split(separator)
                lookup = mdstring(Val(kids))


            End If
        End If

    End Function



    ''' <summary>
    ''' Recalculates Form1 by custody type. The same-sex labels map to the same three routines, and
    ''' any unmatched text does nothing.
    ''' </summary>
    Sub update()

        If Form1.cbo_custody.Text = "Shared" Then
            Form1.update_shared()
        ElseIf Form1.cbo_custody.Text = "Sole Mother" Then
            Form1.update_mom()
        ElseIf Form1.cbo_custody.Text = "Sole Father" Then
            Form1.update_dad()
        ElseIf Form1.cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then
            Form1.update_shared()
        ElseIf Form1.cbo_custody.Text = "Sole Parent 1- - - - - (Same Sex Parents)" Then
            Form1.update_mom()
        ElseIf Form1.cbo_custody.Text = "Sole Parent 2- - - - - (Same Sex Parents)" Then
            Form1.update_dad()
        End If
    End Sub


    ''' <summary>
    ''' Makes sure the user folder exists, presets the save dialog, and writes only when the user
    ''' confirms with a non-empty name. If the folder cannot be created, a message is shown and
    ''' nothing is saved.
    ''' </summary>
    Sub saving(ByVal xfilename As String)

        Dim nowfolder As String = user_path

        Dim di As New DirectoryInfo(nowfolder)

        If Not di.Exists Then

            Try
                Directory.CreateDirectory(nowfolder)
            Catch x As Exception
                MsgBox("There is a permission issue with your computer, please contact your system administrator to create new directory")
                Return
            End Try
        End If

        Form1.SaveFileDialog1.InitialDirectory = nowfolder

        If Len(Trim(xfilename)) > 0 Then Form1.SaveFileDialog1.FileName = xfilename 'set known name

        If Form1.SaveFileDialog1.ShowDialog() = DialogResult.OK And Len(Form1.SaveFileDialog1.FileName) > 0 Then

            coresave(Form1.SaveFileDialog1.FileName)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes Form1's case data as XML whose element names are the tags core_retrieve looks up, so
    ''' a new field needs matching changes in both. Returns the path after the file is closed. An
    ''' error from the writer goes to the caller.
    ''' </summary>
    Function coresave(ByVal xfilename As String) As String

        coresave = "error saving"

        ' Nothing as the encoding gives UTF-8 output, and an existing file with this name is
        ' overwritten.
        Dim xmltextwriter As New XmlTextWriter(xfilename, Nothing)

        xmltextwriter.WriteStartDocument()
        xmltextwriter.Formatting = Formatting.Indented
        xmltextwriter.WriteComment("Comments: Landarex-Calc version 12.01")

        ' Root element in the p prefix namespace. Children are written without a prefix, and
        ' reading matches them by tag name only.
        xmltextwriter.WriteStartElement("p", "Case", "urn:sasicalc_case")
        xmltextwriter.WriteStartElement("case")

        xmltextwriter.WriteStartElement("casenum")
        xmltextwriter.WriteString(Form1.casenum.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("plaintiff")
        xmltextwriter.WriteString(Form1.plaintiff.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("defendant")
        xmltextwriter.WriteString(Form1.defendant.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("Monthinc_m")
        xmltextwriter.WriteString(Form1.Monthinc_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("Monthinc_d")
        xmltextwriter.WriteString(Form1.Monthinc_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("existing_child_supp_pay_m")
        xmltextwriter.WriteString(Form1.existing_child_supp_pay_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("existing_child_supp_pay_d")
        xmltextwriter.WriteString(Form1.existing_child_supp_pay_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("health_ins_m")
        xmltextwriter.WriteString(Form1.health_ins_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("health_ins_d")
        xmltextwriter.WriteString(Form1.health_ins_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("alimony_paid_m")
        xmltextwriter.WriteString(Form1.alimony_paid_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("alimony_paid_d")
        xmltextwriter.WriteString(Form1.alimony_paid_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("alimony_award_m")
        xmltextwriter.WriteString(Form1.alimony_award_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("alimony_award_d")
        xmltextwriter.WriteString(Form1.alimony_award_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("actual_adj_inc_m")
        xmltextwriter.WriteString(Form1.actual_adj_inc_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("actual_adj_inc_d")
        xmltextwriter.WriteString(Form1.actual_adj_inc_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("wrcce_m")
        xmltextwriter.WriteString(Form1.wrcce_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("wrcce_d")
        xmltextwriter.WriteString(Form1.wrcce_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("exmedex_m")
        xmltextwriter.WriteString(Form1.exmedex_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("exmedex_d")
        xmltextwriter.WriteString(Form1.exmedex_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("addexp_m")
        xmltextwriter.WriteString(Form1.addexp_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("addexp_d")
        xmltextwriter.WriteString(Form1.addexp_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("cmedsup_m")
        xmltextwriter.WriteString(Form1.cmedsup_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("cmedsup_d")
        xmltextwriter.WriteString(Form1.cmedsup_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("rec_child_sup_m")
        xmltextwriter.WriteString(Form1.rec_child_sup_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("rec_child_sup_d")
        xmltextwriter.WriteString(Form1.rec_child_sup_d.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("comb_inc")
        xmltextwriter.WriteString(Form1.comb_inc.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("adj_comb_inc")
        xmltextwriter.WriteString(Form1.adj_comb_inc.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("lasttype")
        xmltextwriter.WriteString(Form1.lasttype)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn1")
        xmltextwriter.WriteString(Form1.childn1.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday1")
        xmltextwriter.WriteString(Form1.bday1.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn2")
        xmltextwriter.WriteString(Form1.childn2.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday2")
        xmltextwriter.WriteString(Form1.bday2.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn3")
        xmltextwriter.WriteString(Form1.childn3.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday3")
        xmltextwriter.WriteString(Form1.bday3.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn4")
        xmltextwriter.WriteString(Form1.childn4.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday4")
        xmltextwriter.WriteString(Form1.bday4.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn5")
        xmltextwriter.WriteString(Form1.childn5.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday5")
        xmltextwriter.WriteString(Form1.bday5.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("childn6")
        xmltextwriter.WriteString(Form1.childn6.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("bday6")
        xmltextwriter.WriteString(Form1.bday6.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("comments")
        xmltextwriter.WriteString(Form1.comments)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("sizefonts")
        xmltextwriter.WriteString(Form1.sizefonts)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("calcindex")
        xmltextwriter.WriteString(Form1.calcindex)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("kids")
        xmltextwriter.WriteString(Form1.kids)
        xmltextwriter.WriteEndElement()

        ' Element names contain dots, which XML names allow. The index is written as its integer
        ' text, and -1 when nothing is selected.
        xmltextwriter.WriteStartElement("Cbo_county.SelectedIndex")
        xmltextwriter.WriteString(Form1.Cbo_county.SelectedIndex)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("cbo_custody.SelectedIndex")
        xmltextwriter.WriteString(Form1.cbo_custody.SelectedIndex)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("cbo_cme_m.SelectedIndex")
        xmltextwriter.WriteString(Form1.cbo_cme_m.SelectedIndex)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("cbo_cme_d.SelectedIndex")
        xmltextwriter.WriteString(Form1.cbo_cme_d.SelectedIndex)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("overnights_m")
        xmltextwriter.WriteString(Form1.overnights_m.Text)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("preparer")
        xmltextwriter.WriteString(Form1.preparer.Text)
        xmltextwriter.WriteEndElement()

        ' Booleans are written as "True" or "False", which core_retrieve converts back on
        ' assignment.
        xmltextwriter.WriteStartElement("circuit.Checked")
        xmltextwriter.WriteString(Form1.circuit.Checked)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("district.Checked")
        xmltextwriter.WriteString(Form1.district.Checked)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("wife_cli")
        xmltextwriter.WriteString(Form1.wife_cli.Checked)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("husb_cli")
        xmltextwriter.WriteString(Form1.husb_cli.Checked)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("plaintiff_city")
        xmltextwriter.WriteString(Form1.plaintiff_city)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("plaintiff_zip")
        xmltextwriter.WriteString(Form1.plaintiff_zip)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("plaintiff_addr")
        xmltextwriter.WriteString(Form1.plaintiff_addr)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("plaintiff_apt")
        xmltextwriter.WriteString(Form1.plaintiff_apt)
        xmltextwriter.WriteEndElement()


        xmltextwriter.WriteStartElement("p_state_cli")
        xmltextwriter.WriteString(Form1.p_state_cli)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("defendant_city")
        xmltextwriter.WriteString(Form1.defendant_city)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("defendant_zip")
        xmltextwriter.WriteString(Form1.defendant_zip)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("defendant_addr")
        xmltextwriter.WriteString(Form1.defendant_addr)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("defendant_apt")
        xmltextwriter.WriteString(Form1.defendant_apt)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("d_state_cli")
        xmltextwriter.WriteString(Form1.d_state_cli)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ali_paid")
        xmltextwriter.WriteString(Form1.ali_paid)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ali_recv")
        xmltextwriter.WriteString(Form1.ali_recv)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("relationship_idx")
        xmltextwriter.WriteString(Form1.relationship_idx)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("relationship")
        xmltextwriter.WriteString(Form1.relationship)
        xmltextwriter.WriteEndElement()

        Dim k As Integer

        ''----------------------------------------------------------------------------
        ''adding notes as footnote element of footnotes collection
        ''(page, controlnumber,note,page, controlnumber,note,etc)

        For k = 1 To footnotes.Count Step 3
            xmltextwriter.WriteStartElement("footnote")
            xmltextwriter.WriteStartElement("controlnumber")
            xmltextwriter.WriteString(footnotes(k + 1)) 'control number to tie the note to the field
            xmltextwriter.WriteEndElement()
            xmltextwriter.WriteStartElement("note")
            xmltextwriter.WriteString(footnotes(k + 2)) 'the note
            xmltextwriter.WriteEndElement()
            xmltextwriter.WriteEndElement() 'end of current node
        Next k

        ''end of add footnotes to file
        '-----------------------------------------------------------------------------

        xmltextwriter.WriteEndElement()                      'ends case section
        xmltextwriter.WriteEndElement()                      'ends Case section
        xmltextwriter.WriteEndDocument()
        xmltextwriter.Flush()
        xmltextwriter.Close()


        ' fileinuse changes only after the file has been written and closed.
        fileinuse = xfilename


        coresave = xfilename


    End Function

    ''' <summary>
    ''' A blank name only shows a message and leaves fileinuse unchanged.
    ''' </summary>
    Sub retrieving(ByVal xfilename As String)

        If Len(Trim(xfilename)) > 0 Then
            fileinuse = core_retrieve(xfilename)

        Else
            MsgBox("You must enter a valid file name to retrieve a file")
        End If
    End Sub



    ''' <summary>
    ''' Loads a .cml or legacy .sas case into Form1 and returns the path. It returns an empty string
    ''' for any other extension or on failure. Any exception closes file 1, resets the form and
    ''' shows the message.
    ''' </summary>
    Function core_retrieve(ByVal xfilename As String) As String

        Dim headername As String = ""   'default filename: none
        Try
            ' Resets the form first, so fields missing from the file keep new-case values.
            Form1.mnunew()      'get a new file
            ' The tags read without a Count check must be present. A missing one leaves Item(0) as
            ' Nothing, and the InnerText read throws into the catch.
            If Path.GetExtension(xfilename) = ".cml" Then
                Dim xdoc As New Xml.XmlDocument
                xdoc.Load(xfilename)

                Dim xnodolist As Xml.XmlNodeList
                xnodolist = xdoc.GetElementsByTagName("casenum")
                Form1.casenum.Text = xnodolist.Item(0).InnerText
                xnodolist = xdoc.GetElementsByTagName("plaintiff")
                Form1.plaintiff.Text = xnodolist.Item(0).InnerText
                xnodolist = xdoc.GetElementsByTagName("defendant")
                Form1.defendant.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("Monthinc_m")
                Form1.Monthinc_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("Monthinc_d")
                Form1.Monthinc_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("existing_child_supp_pay_m")
                Form1.existing_child_supp_pay_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("existing_child_supp_pay_d")
                Form1.existing_child_supp_pay_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("health_ins_m")
                Form1.health_ins_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("health_ins_d")
                Form1.health_ins_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("alimony_paid_m")
                Form1.alimony_paid_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("alimony_paid_d")
                Form1.alimony_paid_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("alimony_award_m")
                Form1.alimony_award_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("alimony_award_d")
                Form1.alimony_award_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("actual_adj_inc_m")
                Form1.actual_adj_inc_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("actual_adj_inc_d")
                Form1.actual_adj_inc_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("wrcce_m")
                Form1.wrcce_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("wrcce_d")
                Form1.wrcce_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("exmedex_m")
                Form1.exmedex_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("exmedex_d")
                Form1.exmedex_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("addexp_m")
                Form1.addexp_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("addexp_d")
                Form1.addexp_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("rec_child_sup_m")
                Form1.rec_child_sup_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("rec_child_sup_d")
                Form1.rec_child_sup_d.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("comb_inc")
                Form1.comb_inc.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("adj_comb_inc")
                Form1.adj_comb_inc.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("lasttype")
                Form1.lasttype = xnodolist.Item(0).InnerText 'boolean

                xnodolist = xdoc.GetElementsByTagName("childn1")
                Form1.childn1.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday1")
                Form1.bday1.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("childn2")
                Form1.childn2.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday2")
                Form1.bday2.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("childn3")
                Form1.childn3.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday3")
                Form1.bday3.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("childn4")
                Form1.childn4.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday4")
                Form1.bday4.Text = xnodolist.Item(0).InnerText


                xnodolist = xdoc.GetElementsByTagName("childn5")
                Form1.childn5.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday5")
                Form1.bday5.Text = xnodolist.Item(0).InnerText


                xnodolist = xdoc.GetElementsByTagName("childn6")
                Form1.childn6.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("bday6")
                Form1.bday6.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("comments")
                Form1.comments = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("sizefonts")
                Form1.sizefonts = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("calcindex")
                Form1.calcindex = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("kids")
                Form1.kids = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("Cbo_county.SelectedIndex")  'index counter
                ' The text converts implicitly to an index. An unparsable value, or one beyond the
                ' list, throws into the catch.
                Form1.Cbo_county.SelectedIndex = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("cbo_custody.SelectedIndex")  'index counter
                Form1.cbo_custody.SelectedIndex = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("overnights_m")
                Form1.overnights_m.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("preparer")
                Form1.preparer.Text = xnodolist.Item(0).InnerText

                xnodolist = xdoc.GetElementsByTagName("circuit.Checked")
                Form1.circuit.Checked = xnodolist.Item(0).InnerText   'boolean

                xnodolist = xdoc.GetElementsByTagName("district.Checked")
                Form1.district.Checked = xnodolist.Item(0).InnerText   'boolean

                ' From here on each tag is read only if present, so files without these fields
                ' still load.
                If Not xdoc.GetElementsByTagName("plaintiff_city").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("plaintiff_city")
                    Form1.plaintiff_city = xnodolist.Item(0).InnerText
                End If


                If Not xdoc.GetElementsByTagName("plaintiff_zip").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("plaintiff_zip")
                    Form1.plaintiff_zip = xnodolist.Item(0).InnerText
                End If


                If Not xdoc.GetElementsByTagName("plaintiff_addr").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("plaintiff_addr")
                    Form1.plaintiff_addr = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("plaintiff_apt").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("plaintiff_apt")
                    Form1.plaintiff_apt = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("p_state_cli").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("p_state_cli")
                    Form1.p_state_cli = xnodolist.Item(0).InnerText
                    ' Turns the saved index into text through Form2's state list, whose items must
                    ' already be loaded.
                    Form1.P_state_text = Form2.p_state.Items(Form1.p_state_cli)
                End If

                If Not xdoc.GetElementsByTagName("defendant_city").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("defendant_city")
                    Form1.defendant_city = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("defendant_zip").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("defendant_zip")
                    Form1.defendant_zip = xnodolist.Item(0).InnerText
                End If


                If Not xdoc.GetElementsByTagName("defendant_addr").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("defendant_addr")
                    Form1.defendant_addr = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("defendant_apt").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("defendant_apt")
                    Form1.defendant_apt = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("d_state_cli").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("d_state_cli")
                    Form1.d_state_cli = xnodolist.Item(0).InnerText
                    Form1.d_state_text = Form2.d_state.Items(Form1.d_state_cli)
                End If

                If Not xdoc.GetElementsByTagName("wife_cli").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("wife_cli")
                    Form1.wife_cli.Checked = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("husb_cli").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("husb_cli")
                    Form1.husb_cli.Checked = xnodolist.Item(0).InnerText
                End If


                If Not xdoc.GetElementsByTagName("ali_paid").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("ali_paid")
                    Form1.ali_paid = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("ali_recv").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("ali_recv")
                    Form1.ali_recv = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("relationship").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("relationship")
                    Form1.relationship = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("relationship_idx").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("relationship_idx")
                    Form1.relationship_idx = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("cmedsup_m").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("cmedsup_m")
                    Form1.cmedsup_m.Text = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("cmedsup_d").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("cmedsup_d")
                    Form1.cmedsup_d.Text = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("cbo_cme_m.SelectedIndex").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("cbo_cme_m.SelectedIndex")
                    Form1.cbo_cme_m.SelectedIndex = xnodolist.Item(0).InnerText
                End If

                If Not xdoc.GetElementsByTagName("cbo_cme_d.SelectedIndex").Count = 0 Then
                    xnodolist = xdoc.GetElementsByTagName("cbo_cme_d.SelectedIndex")
                    Form1.cbo_cme_d.SelectedIndex = xnodolist.Item(0).InnerText
                End If


                ' Child 0 is the control number and child 1 the note, matching the order coresave
                ' writes. InnerXml keeps escaped characters escaped.
                xnodolist = xdoc.GetElementsByTagName("footnote")

                Dim xnode As Integer

                For xnode = 0 To xnodolist.Count - 1 'lower bound zero
                    footnotes.Add("Form1")
                    footnotes.Add(xnodolist(xnode).ChildNodes(0).InnerXml)
                    footnotes.Add(xnodolist(xnode).ChildNodes(1).InnerText)
                Next xnode

                headername = xfilename  'name of the current file

                FileClose(1)

                ' Recalculates only after every field is set, so the results reflect the loaded
                ' values.
                update()

            ElseIf Path.GetExtension(xfilename) = ".sas" Then

                ' Binary legacy format: one fixed wrksheet record whose array positions hold the
                ' fields.
                Dim wrksheet1 As New wrksheet
                ' work with collection sas_tags
                Dim sas_tags As New Hashtable
                sas_tags.Add("3", 1)     ' NAME OF MARRIAGE DISSO
                sas_tags.Add("4", 2)       ' PETITIONER NAME
                sas_tags.Add("5", 3)       ' RESPONDENT NAME
                sas_tags.Add("6", 4)       ' combined income monthly
                sas_tags.Add("7", 13)      ' combined income weekly
                sas_tags.Add("8", 14)      ' previous child support
                sas_tags.Add("9", 5)       ' adjusted gross income (petitioner)
                sas_tags.Add("10", 6)      ' health insurance monthly
                sas_tags.Add("11", 7)      ' child support 93.3%
                sas_tags.Add("12", 8)      ' child support 94%
                sas_tags.Add("15", 9)      ' child support 95%
                sas_tags.Add("16", 10)     ' internsubstantial living expense
                sas_tags.Add("17", 11)     ' substantial equal visitation
                sas_tags.Add("18", 12)     ' special circumstance
                sas_tags.Add("19", 15)      ' section 5.5 recommended payment (what it would be)
                sas_tags.Add("20", 16)      ' section recommended payment (what it is)

                FileOpen(1, xfilename, OpenMode.Binary)
                ' Reads the whole fixed record from the start of the file.
                FileGet(1, wrksheet1)

                Form1.casenum.Text = wrksheet1.MDform(0)
                Form1.plaintiff.Text = wrksheet1.MDform(1)
                Form1.defendant.Text = wrksheet1.MDform(2)
                Form1.Monthinc_m.Text = wrksheet1.MDform(3)

                Form1.Monthinc_d.Text = wrksheet1.MDform(4)

                Form1.existing_child_supp_pay_m.Text = wrksheet1.MDform(5)
                Form1.existing_child_supp_pay_d.Text = wrksheet1.MDform(6)

                Form1.health_ins_m.Text = wrksheet1.MDform(7)
                Form1.health_ins_d.Text = wrksheet1.MDform(8)
                Form1.alimony_paid_m.Text = wrksheet1.MDform(9)
                Form1.alimony_paid_d.Text = wrksheet1.MDform(10)
                Form1.alimony_award_m.Text = wrksheet1.MDform(11)
                Form1.alimony_award_d.Text = wrksheet1.MDform(12)
                Form1.actual_adj_inc_m.Text = wrksheet1.MDform(13)
                Form1.actual_adj_inc_d.Text = wrksheet1.MDform(14)
                Form1.wrcce_m.Text = wrksheet1.MDform(15)
                Form1.wrcce_d.Text = wrksheet1.MDform(16)
                Form1.exmedex_m.Text = wrksheet1.MDform(17)
                Form1.exmedex_d.Text = wrksheet1.MDform(18)
                Form1.addexp_m.Text = wrksheet1.MDform(19)
                Form1.addexp_d.Text = wrksheet1.MDform(20)
                Form1.rec_child_sup_m.Text = wrksheet1.MDform(21)
                Form1.rec_child_sup_d.Text = wrksheet1.MDform(22)
                Form1.comb_inc.Text = wrksheet1.MDform(23)
                Form1.adj_comb_inc.Text = wrksheet1.MDform(24)
                Form1.lasttype = wrksheet1.MDform(25)

                ' Position 26 is not read. Positions 27 to 48 hold children, settings and
                ' selections, and 51 holds the date.
                Form1.childn1.Text = wrksheet1.MDform(27)
                Form1.bday1.Text = wrksheet1.MDform(28)
                Form1.childn2.Text = wrksheet1.MDform(29)
                Form1.bday2.Text = wrksheet1.MDform(30)
                Form1.childn3.Text = wrksheet1.MDform(31)
                Form1.bday3.Text = wrksheet1.MDform(32)
                Form1.childn4.Text = wrksheet1.MDform(33)
                Form1.bday4.Text = wrksheet1.MDform(34)

                Form1.childn5.Text = wrksheet1.MDform(35)
                Form1.bday5.Text = wrksheet1.MDform(36)
                Form1.childn6.Text = wrksheet1.MDform(37)
                Form1.bday6.Text = wrksheet1.MDform(38)
                Form1.comments = wrksheet1.MDform(39)
                Form1.sizefonts = Val(wrksheet1.MDform(40))
                Form1.calcindex = Val(wrksheet1.MDform(41)) 'index counter
                Form1.kids = Int(Val(wrksheet1.MDform(42)))

                Form1.Cbo_county.SelectedIndex = Int(Val(wrksheet1.MDform(43)))

                Form1.cbo_custody.SelectedIndex = Int(Val(wrksheet1.MDform(44)))

                Form1.overnights_m.Text = wrksheet1.MDform(45)
                Form1.preparer.Text = wrksheet1.MDform(46)
                Form1.circuit.Checked = wrksheet1.MDform(47)
                Form1.district.Checked = wrksheet1.MDform(48)
                Form1.Nowdate.Text = Format(wrksheet1.MDform(51), "mm/dd/yyyy")

                Dim xtype2 As Long
                Dim sbfootnote As String
                Dim x_note As Integer

                Dim start_f1 As Long
                Dim start_f2 As Long
                Dim start_x As Long
                Dim end_x As Long

                ' Positions 97 to 99 describe the footnote block. If any of them is over 300, the
                ' fields stay loaded but no footnotes are read and the empty name is returned.
                xtype2 = Val(wrksheet1.MDform(97))
                start_x = Val(wrksheet1.MDform(98))
                end_x = Val(wrksheet1.MDform(99))

                If end_x > 300 Then
                    FileClose(1)
                    Return headername
                End If

                If xtype2 > 300 Then
                    FileClose(1)
                    Return headername
                End If

                If start_x > 300 Then
                    FileClose(1)
                    Return headername
                End If

                ' Footnotes start at xtype2 + 100 + start_x, and the loop reads groups at offsets
                ' 1, 4, 7 and so on up to end_x. For example, xtype2 = 2, start_x = 0 and end_x =
                ' 6 read 103 to 105 and 106 to 108. Any index past 500 throws into the catch.
                start_f1 = xtype2 + 100
                start_f2 = start_f1 + start_x

                For x_note = 1 To end_x Step 3

                    ' Only groups tagged "Form1" are kept.
                    If wrksheet1.MDform(start_f2 + x_note) = "Form1" Then
                        footnotes.Add(wrksheet1.MDform(start_f2 + x_note))
                        sbfootnote = wrksheet1.MDform(start_f2 + x_note + 1)
                        footnotes.Add(sas_tags(sbfootnote))  'create internal note for page ref 's to sas_tags table
                        footnotes.Add(wrksheet1.MDform(start_f2 + x_note + 2))
                    End If
                Next x_note

                headername = xfilename  'name of the current file

                ' Closes the file before recalculating, so file number 1 is free again.
                FileClose(1)
                update()
            End If
        Catch ex As Exception
            FileClose(1)
            Form1.mnunew()
            MsgBox("Could not open " & xfilename & vbCrLf & ex.Message)
        End Try

        Return headername
    End Function

    ''' <summary>
    ''' Removes CR LF pairs, then keeps characters with codes above 31, plus single CR or LF. For
    ''' example, "a" CR LF "b" TAB "c" becomes "abc".
    ''' </summary>
    Function printable(ByVal strx As String) As String
        Dim char1 As Char
        Dim carriagereturn As String = Chr(13) & Chr(10)

        Dim s As String = ""
        strx = Replace(strx, carriagereturn, "")
        ' Replace returns Nothing for null or empty input, and this turns it into an empty string
        ' for the loop.
        If IsNothing(strx) Then strx = ""
        For Each char1 In strx

            If Asc(char1) > 31 Or Asc(char1) = 10 Or Asc(char1) = 13 Then
                s = s + char1
            End If
        Next

        Return s
    End Function

    ''' <summary>
    ''' Overwrites the version file beside the executable with fixed version text.
    ''' </summary>
    Sub save_version()
        Dim header As String = sasifolder + "\landarex_version.xml"
        Dim xmltextwriter As New XmlTextWriter(header, Nothing)

        xmltextwriter.WriteStartDocument()
        xmltextwriter.Formatting = Formatting.Indented
        xmltextwriter.WriteComment("Comments: Landarex-Calc Version 12.01")

        xmltextwriter.WriteStartElement("p", "Case", "urn:sasicalc_case")
        xmltextwriter.WriteStartElement("project")

        xmltextwriter.WriteStartElement("version")
        xmltextwriter.WriteString("12.01")
        xmltextwriter.WriteEndElement()                      'ends version section

        xmltextwriter.WriteStartElement("notes")
        xmltextwriter.WriteString("This is Version 12.01")
        xmltextwriter.WriteEndElement()                      'ends notes section

        xmltextwriter.WriteEndElement()                      'ends project section


        xmltextwriter.WriteEndElement()                      'ends case section
        xmltextwriter.WriteEndDocument()
        xmltextwriter.Flush()
        xmltextwriter.Close()

    End Sub

    ''' <summary>
    ''' Prints the version and notes to debug output. A missing file or missing element throws to
    ''' the caller.
    ''' </summary>
    Sub get_version()
        Dim header As String = sasifolder + "\landarex_version.xml"

        Dim xdoc As New Xml.XmlDocument
        xdoc.Load(header)

        Dim xnodolist As Xml.XmlNodeList
        xnodolist = xdoc.GetElementsByTagName("version")
        Debug.Print(xnodolist.Item(0).InnerText)

        xnodolist = xdoc.GetElementsByTagName("notes")
        Debug.Print(xnodolist.Item(0).InnerText)

        MsgBox("get version Okay")


    End Sub

    ''' <summary>
    ''' Undoes a per-character shift. Character i has the code of password character (i Mod length)
    ''' + 1 subtracted, keeping the low 8 bits. With password "347", characters 1, 2 and 3 use "4",
    ''' "7" and "3". An empty password returns the text unchanged.
    ''' </summary>
    Function DecryptText(ByRef strText As String, ByVal strPwd As String)

        Dim i As Short, j As Short
        Dim strBuff As String = ""

        strPwd = UCase(strPwd)
        If Len(strPwd) = 0 Then
            strBuff = strText
        Else
            For i = 1 To Len(strText)
                j = Asc(Mid(strText, i, 1))
                j = j - Asc(Mid(strPwd, i Mod Len(strPwd) + 1, 1))
                ' And 255 wraps negative differences into 0 to 255. For example, 40 - 52 = -12
                ' becomes 244.
                strBuff = strBuff & Chr(j And 255)
            Next
        End If
        DecryptText = strBuff

    End Function
    ''' <summary>
    ''' Returns "dontrun", "renew", "unactivated" or "run". The tests run in order and the first
    ''' match wins, so their order decides which state the user sees.
    ''' </summary>
    Function license_state() As String
        'LICENSE SECURITY GUARDIAN

        Dim currentdate As Date = Date.Now
        Dim diff As TimeSpan
        Dim diffdays As Integer

        license_state = "dontrun"  'default value

        If (LFile1.IsClockTurnedBack) Then
            license_state = "dontrun" 'user turned back clock
            Exit Function
        End If


        If LFile1.ExpireMode = "N" Then
            license_state = "dontrun"
            Exit Function
        End If


        ' Only mode "P" maps an expired license to "renew". An expired license in any other mode
        ' falls to "unactivated" below.
        If LFile1.ExpireMode = "P" And (LFile1.IsExpired) Then
            license_state = "renew"    'all payment options have run out
            Exit Function
        End If

        If (LFile1.IsDemo) Or (LFile1.IsExpired) Or (LFile1.IsClockTurnedBack And (LFile1.ExpireMode <> "N")) Then
            license_state = "unactivated"
            Exit Function 'exit always if not activated or expired license
        End If

        ' The library check must return exactly 1.
        If LFile1.CPCheck(1) <> 1 Then
            license_state = "dontrun"  'default value
            Exit Function
        End If


        ' Days until the hard expiry. The assignment rounds TotalDays, so 29.6 days becomes 30 and
        ' shows no prompt.
        diff = Convert.ToDateTime(LFile1.ExpireDateHard()).Subtract(currentdate)
        diffdays = diff.TotalDays
        If diffdays < 30 And showonce = False Then
            showonce = True
            Dim message As String
            Dim title As String



            message = "Your subscription will expire in " & diffdays & " day(s)." & vbCrLf & "License ID =" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID) & vbCrLf & "password = " & LFile1.GetVarChar(SKGETVARCHAR.SKV_LFPassword) & vbCrLf & "Login Email = " & server_cust_email

            message += vbCrLf + vbCrLf + "would you like to check the server for renewal status? " + vbCrLf + vbCrLf + "Press yes to proceed or no to cancel"
            Dim style As Long = MsgBoxStyle.DefaultButton2 Or _
                              MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo
            title = "Software Renewal Prompt"
            Dim response As MsgBoxResult = _
                MsgBox(message, style, title)

            If response = MsgBoxResult.Yes Then

                ' After the browser opens, the cached server date is written again and daysleft
                ' reads the soft date. More than 30 days left counts as renewed. The server is not
                ' queried again here.
                LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=7105&RuleLicenseID=" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID))
                update_license(False)  'refresh interval

                If daysleft() > 30 Then
                    MsgBox("renewal successful!")
                Else
                    MsgBox("No one has recently renewed the account")
                End If

            Else

                MsgBox("You can check later")

            End If
        End If

        Try
            My.Computer.FileSystem.WriteAllText(sasifolder + "\logfile.txt", "license_state complete" + vbCrLf, True)
        Catch x As Exception

        End Try

        ' Reached when every check passed, whether or not the prompt was shown or answered.
        license_state = "run"

    End Function

    'daysleft
    Function daysleft() As Integer
        Dim ExpireYear As Long, ExpireMonth As Long, ExpireDay As Long
        daysleft = 365
        Dim expiredate As Date
        Dim msExpireDateHard As String = ""
        'Load the appropriate expiration variables
        With LFile1
            .GetVarDate(SKGETVARDATE.SKV_LFSoftExpireDate, ExpireMonth, ExpireDay, ExpireYear)
            msExpireDateHard = ExpireMonth & "/" & ExpireDay & "/" & ExpireYear
            If (IsDate(msExpireDateHard)) Then
                expiredate = CDate(ExpireMonth & "/" & ExpireDay & "/" & ExpireYear)
                daysleft = DateDiff(DateInterval.Day, Now, expiredate)
            End If
        End With
    End Function

    ''' <summary>
    ''' True when there is no server data, recognised by the "unknown" status or the sentinel date.
    ''' False when the status is not "OK" or the server expiration is past. Otherwise True.
    ''' </summary>
    Function checklicense() As Boolean
        checklicense = True
        If (server_status = "unknown") Or (server_expiration = #1/1/1801#) Then
            checklicense = True 'default to run because we are in the trial period or renewal period restart
            Exit Function
        End If

        If (server_status <> "OK") Then
            checklicense = False
            Exit Function
        End If
        If server_expiration < Now Then
            checklicense = False
            Exit Function
        End If
        Try
            My.Computer.FileSystem.WriteAllText(sasifolder + "\logfile.txt", "check_license complete" + vbCrLf, True)
        Catch x As Exception

        End Try
    End Function

    ''' <summary>
    ''' Copies server_expiration into both license dates. Without force this happens only when
    ''' server data is present, while force copies even the sentinel. Always returns True.
    ''' </summary>
    Function update_license(ByVal force As Boolean) As Boolean

        update_license = True

        If IsDate(server_expiration) Then
            If Not force Then
                If Not (server_status = "unknown" Or server_expiration = #1/1/1801#) Then
                    LFile1.SetVarDate(SKGETVARDATE.SKV_LFHardExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))
                    LFile1.SetVarDate(SKGETVARDATE.SKV_LFSoftExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))
                End If
            Else
                LFile1.SetVarDate(SKGETVARDATE.SKV_LFHardExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))
                LFile1.SetVarDate(SKGETVARDATE.SKV_LFSoftExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))
            End If


        End If


        Try
            My.Computer.FileSystem.WriteAllText(sasifolder + "\logfile.txt", "update_license complete" + vbCrLf, True)
        Catch x As Exception

        End Try

    End Function

    'saving user settings
    Sub savesettings()
        'saves preparer, county and times run

        Try
            Dim headersettings As String = sasifolder + "\landarex_settings.xml"

            Dim xmltextwriter As New XmlTextWriter(headersettings, Nothing)

            xmltextwriter.WriteStartDocument()
            xmltextwriter.Formatting = Formatting.Indented
            xmltextwriter.WriteComment("Comments: Landarex-Calc Version 12.01")

            xmltextwriter.WriteStartElement("p", "Case", "urn:sasicalc_case")
            xmltextwriter.WriteStartElement("project")

            xmltextwriter.WriteStartElement("preparer")
            xmltextwriter.WriteString(mainpreparer)
            xmltextwriter.WriteEndElement()

            xmltextwriter.WriteStartElement("lastdaterun")
            ' Now is written as locale-formatted text and is only read back as a string.
            xmltextwriter.WriteString(Now)
            xmltextwriter.WriteEndElement()


            xmltextwriter.WriteStartElement("Cbo_county.SelectedIndex")
            xmltextwriter.WriteString(maincounty)
            xmltextwriter.WriteEndElement()

            xmltextwriter.WriteStartElement("timesrun")
            xmltextwriter.WriteString(timesrun)
            xmltextwriter.WriteEndElement()

            xmltextwriter.WriteEndElement()
            xmltextwriter.WriteEndElement()
            xmltextwriter.WriteEndDocument()

            xmltextwriter.Flush()
            xmltextwriter.Close()
        Catch X As Exception
            MsgBox("Can't open session file to update save settings" + vbCrLf + X.Message)
        End Try

    End Sub

    'retrieving user settings
    Sub retrievesettings()
        ' settings are read from landarex_settings.xml

        Try
            Dim headersetting As String = sasifolder + "\landarex_settings.xml"
            Dim xnodolist As Xml.XmlNodeList
            Dim xdoc As New Xml.XmlDocument
            xdoc.Load(headersetting)
            Dim xnode As Xml.XmlNode
            Dim sblastdaterun As String
            xnode = xdoc.SelectSingleNode("//Cbo_county.SelectedIndex")

            If Not IsNothing(xnode) Then
                xnodolist = xdoc.GetElementsByTagName("Cbo_county.SelectedIndex")
                Form1.Cbo_county.SelectedIndex = xnodolist.Item(0).InnerText
            End If


            xnode = xdoc.SelectSingleNode("//preparer")

            If Not IsNothing(xnode) Then
                xnodolist = xdoc.GetElementsByTagName("preparer")
                Form1.preparer.Text = xnodolist.Item(0).InnerText
            End If

            xnode = xdoc.SelectSingleNode("//lastdaterun")

            If Not IsNothing(xnode) Then
                xnodolist = xdoc.GetElementsByTagName("lastdaterun")
                sblastdaterun = xnodolist.Item(0).InnerText
            End If


            xnode = xdoc.SelectSingleNode("//timesrun")

            If Not IsNothing(xnode) Then
                xnodolist = xdoc.GetElementsByTagName("timesrun")
                ' The stored count plus one. timetocheck sets the same value, so calling both in
                ' one run does not count twice.
                timesrun = CLng(xnodolist.Item(0).InnerText) + 1
            End If


            ' Copies the form values into the fields savesettings writes.
            maincounty = Form1.Cbo_county.SelectedIndex
            mainpreparer = Form1.preparer.Text


        Catch

            Form1.Cbo_county.SelectedIndex = 15
            timesrun = 0
            Form1.preparer.Text = ""
            mainpreparer = ""

        End Try
    End Sub

    'timetocheck
    Function timetocheck() As Boolean

        timetocheck = False 'very conservative default is we can't figure it out

        Dim lastdaterun As String = "01/01/1801"

        Dim timediff As String = "01/01/1801"

        Dim maxdiff As Integer = 22 '22 days between runs


        Dim headersetting As String

        Try
            headersetting = sasifolder + "\landarex_settings.xml"

        Catch x As Exception
            MsgBox("Can't open session file" + vbCrLf + x.Message)
            Exit Function
        End Try

        Try
            Dim xdoc As New Xml.XmlDocument
            xdoc.Load(headersetting)

            Dim xnode As Xml.XmlNode
            xnode = xdoc.SelectSingleNode("//Cbo_county.SelectedIndex")

            If Not IsNothing(xnode) Then
                Dim xnodolist As Xml.XmlNodeList
                xnodolist = xdoc.GetElementsByTagName("Cbo_county.SelectedIndex")
                Form1.Cbo_county.SelectedIndex = xnodolist.Item(0).InnerText
            End If

            xnode = xdoc.SelectSingleNode("//preparer")

            If Not IsNothing(xnode) Then
                Dim xnodolist As Xml.XmlNodeList
                xnodolist = xdoc.GetElementsByTagName("preparer")
                Form1.preparer.Text = xnodolist.Item(0).InnerText
            End If

            xnode = xdoc.SelectSingleNode("//lastdaterun")

            If Not IsNothing(xnode) Then
                Dim xnodolist As Xml.XmlNodeList
                xnodolist = xdoc.GetElementsByTagName("lastdaterun")
                lastdaterun = xnodolist.Item(0).InnerText
            End If

            xnode = xdoc.SelectSingleNode("//timesrun")

            If Not IsNothing(xnode) Then
                Dim xnodolist As Xml.XmlNodeList
                xnodolist = xdoc.GetElementsByTagName("timesrun")
                timesrun = CLng(xnodolist.Item(0).InnerText) + 1
            End If

            If timesrun / 5 = timesrun \ 5 Then timetocheck = True 'Every 5 times run then update

        Catch x As Exception
            MsgBox("error in time to run, reading session file" + vbCrLf + x.Message)
        End Try

    End Function

    'download and decrypt the updater
    Function getupdateR() As Boolean

        getupdateR = False

        Dim succ As Boolean

        Dim crypt As New Chilkat.Crypt2

        succ = crypt.UnlockComponent("CHILKAT_CRYPT_UNLOCK_CODE")
        If (succ = False) Then

            Exit Function
        End If

        succ = ftp2.UnlockComponent("CHILKAT_FTP_UNLOCK_CODE")
        If (succ = False) Then
            GoTo myerror

        End If

        Cursor.Current = Cursors.WaitCursor
        If My.Computer.Network.IsAvailable = True Then

            ' Earlier copies are removed from both the program and temp folders, so no old file
            ' remains after a failed step.
            If File.Exists(sasifolder + "\temp\updateR.exe") Then
                File.Delete(sasifolder + "\temp\updateR.exe")
            End If

            If File.Exists(sasifolder + "\updateR.exe") Then
                File.Delete(sasifolder + "\updateR.exe")
            End If

            If File.Exists(sasifolder + "\temp\updateR.dat") Then
                File.Delete(sasifolder + "\temp\updateR.dat")
            End If

            If File.Exists(sasifolder + "\updateR.dat") Then
                File.Delete(sasifolder + "\updateR.dat")
            End If

            Dim hostname As String
            Dim username As String
            Dim password As String


            hostname = My.Settings.FTPHOST
            username = My.Settings.FTPUSERNAME
            password = My.Settings.FTPPASSWORD


            ftp2.EnableEvents = True

            ftp2.Hostname = hostname
            ftp2.Username = username
            ftp2.Password = password

            ftp2.ConnectTimeout = 5
            ftp2.HeartbeatMs = 100

            succ = ftp2.Connect()
            If (Not succ) Then
                GoTo myerror

            End If

            ftp2.Passive = True

            Dim size As Int64
            size = ftp2.GetSizeByName("updateR.dat")

            ' A negative size is treated as no file posted: disconnect and return False.
            If size < 0 Then
                MsgBox("No new updates for the Updater are posted")
                ftp2.Disconnect()
                Cursor.Current = Cursors.Default
                getupdateR = False
                Exit Function

            End If

            Dim localFile As String = sasifolder + "\updateR.dat"
            Dim remoteFile As String = "updateR.dat"
            succ = ftp2.GetFile(remoteFile, localFile)
            If (Not succ) Then
                ftp2.Disconnect()
                MsgBox("Your firewall or other software may be blocking your download")
                Cursor.Current = Cursors.Default
                getupdateR = False
                Exit Function
            End If
            ftp2.Disconnect()

            crypt.CryptAlgorithm = "aes"
            crypt.KeyLength = 128
            ' The AES key is derived from the stored phrase. The same derivation must match the
            ' one used for encryption.
            crypt.SecretKey = crypt.GenerateSecretKey("UPDATE_DECRYPTION_KEY")

            Dim sourceFile As String = sasifolder + "\updateR.dat"
            Dim destinationFile As String = sasifolder + "\updateR.exe"

            ' The downloaded .dat file stays in place after decryption.
            succ = crypt.CkDecryptFile(sourceFile, destinationFile)

            If (Not succ) Then
                MsgBox("Your firewall or other software may be blocking the update")

                getupdateR = False
                Exit Function
            Else
                Cursor.Current = Cursors.Default
                getupdateR = True


            End If

        End If

' Also reached after success, so the function returns whatever was last assigned.
myerror:

    End Function

    ''' <summary>
    ''' Same steps as getupdateR for the second update package. Download and decryption failures
    ''' return False without a message, and the cursor is left unchanged.
    ''' </summary>
    Function get_grabupdate() As Boolean


        get_grabupdate = False

        Dim succ As Boolean

        Dim crypt As New Chilkat.Crypt2

        succ = crypt.UnlockComponent("CHILKAT_CRYPT_UNLOCK_CODE")
        If (succ = False) Then

            Exit Function
        End If

        succ = ftp2.UnlockComponent("CHILKAT_FTP_UNLOCK_CODE")
        If (succ = False) Then
            GoTo myerror

        End If


        If My.Computer.Network.IsAvailable = True Then

            If File.Exists(sasifolder + "\temp\landarex_update.exe") Then
                File.Delete(sasifolder + "\temp\landarex_update.exe")
            End If

            If File.Exists(sasifolder + "\landarex_update.exe") Then
                File.Delete(sasifolder + "\landarex_update.exe")
            End If

            If File.Exists(sasifolder + "\temp\landarex_update.dat") Then
                File.Delete(sasifolder + "\temp\landarex_update.dat")
            End If

            If File.Exists(sasifolder + "\landarex_update.dat") Then
                File.Delete(sasifolder + "\landarex_update.dat")
            End If

            Dim hostname As String
            Dim username As String
            Dim password As String


            hostname = My.Settings.FTPHOST
            username = My.Settings.FTPUSERNAME
            password = My.Settings.FTPPASSWORD


            ftp2.EnableEvents = True
            ftp2.Hostname = hostname
            ftp2.Username = username
            ftp2.Password = password
            ftp2.ConnectTimeout = 5
            ftp2.HeartbeatMs = 100

            succ = ftp2.Connect()
            If (Not succ) Then
                GoTo myerror

            End If

            ftp2.Passive = True

            Dim size As Int64
            size = ftp2.GetSizeByName("landarex_update.dat")

            If size < 0 Then
                MsgBox("No new updates for the grabupdate are posted")
                ftp2.Disconnect()
                get_grabupdate = False
                Exit Function

            End If

            Dim localFile As String = sasifolder + "\landarex_update.dat"
            Dim remoteFile As String = "landarex_update.dat"
            succ = ftp2.GetFile(remoteFile, localFile)
            If (Not succ) Then
                ftp2.Disconnect()
                get_grabupdate = False
                Exit Function
            End If
            ftp2.Disconnect()

            crypt.CryptAlgorithm = "aes"
            crypt.KeyLength = 128
            crypt.SecretKey = crypt.GenerateSecretKey("UPDATE_DECRYPTION_KEY")

            Dim sourceFile As String = sasifolder + "\landarex_update.dat"
            Dim destinationFile As String = sasifolder + "\landarex_update.exe"

            succ = crypt.CkDecryptFile(sourceFile, destinationFile)

            If (Not succ) Then
                get_grabupdate = False
                Exit Function
            Else
                get_grabupdate = True

            End If


        End If



myerror:

    End Function

    ''' <summary>
    ''' Shows the days left with the license ID, password and email. Yes opens the renewal page. The
    ''' dates update on a later start.
    ''' </summary>
    Sub UpdateSubscription(ByVal _days As Integer)
        Dim intro As String
        Dim message As String
        Dim title As String
        intro = "Your subscription will expire in " & _days & " days." & vbCrLf & "License ID =" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID) & vbCrLf & "password = " & LFile1.GetVarChar(SKGETVARCHAR.SKV_LFPassword) & vbCrLf & "Login Email = " & server_cust_email


        message = "You will be redirected to the renewal web page. When complete the " & vbCrLf & "program will update the subscription date the next time it starts"

        Dim style As Long = MsgBoxStyle.YesNo
        title = "Software Renewal Prompt"
        ' Display the message box.
        Dim response As MsgBoxResult = _
            MsgBox(intro + vbCrLf + vbCrLf + "Do you want to renew now?" + vbCrLf + vbCrLf + message, style, title)

        If response = MsgBoxResult.Yes Then
            LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=7105&RuleLicenseID=" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID))
        End If

    End Sub
    ''' <summary>
    ''' Variant for an expiration that has already passed. Yes opens the renewal page for this
    ''' license ID.
    ''' </summary>
    Sub UpdateSubscription()

        Dim message As String
        Dim title As String

        message = "You will be redirected to the renewal web page. When complete the " & vbCrLf & "program will update the subscription expiration date the next time the program restarts"
        Dim style As Long = MsgBoxStyle.YesNo
        title = "Software Renewal Prompt"
        ' Display the message box.
        Dim response As MsgBoxResult = _
            MsgBox("Your subscription is expired." + vbCrLf + "Do you want to renew now?" + vbCrLf + vbCrLf + message, style, title)

        If response = MsgBoxResult.Yes Then
            LaunchNewBrowser("https://secure.softwarekey.com/solo/products/LicenseAgreement.aspx?ProdOptionID=7105&RuleLicenseID=" & LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID))
        End If

    End Sub

    ''' <summary>
    ''' Asks each running update process to close, waits up to one second, and kills any still
    ''' running. Called before Form1 is shown in each branch that shows it.
    ''' </summary>
    Sub stopupdate()
        For Each proc As Process In _
               Process.GetProcessesByName("landarex_update")
            proc.CloseMainWindow()
            proc.WaitForExit(1000)

            If (Not proc.HasExited) Then
                proc.Kill()
            End If
            proc.Close()
        Next
    End Sub

    ''' <summary>
    ''' Queries the license server with the license ID and password, then writes the returned
    ''' expiration into both license dates. Any failure leaves status "unknown" and the sentinel
    ''' date, which checklicense treats as permission to run. The email keeps its earlier value in
    ''' that case.
    ''' </summary>
    Sub server_data()

        If (LFile1.ExpireMode <> "P") Then Exit Sub 'no need to run if not person only (not legacy)
        If My.Computer.Network.IsAvailable = False Then Exit Sub


        Try
            Dim test As New ConSoft.SOLOServer.Components.ClientServices.LicenseInfoCheck _
                                   (LFile1.GetVarNum(SKGETVARNUM.SKV_LFLicenseID), LFile1.GetVarChar(SKGETVARCHAR.SKV_LFPassword), 95080)


            server_status = test.Status
            server_expiration = test.DownloadExpiration
            server_expiration_tmp = test.DownloadExpiration


            server_cust_email = test.Email
            LFile1.SetVarDate(SKGETVARDATE.SKV_LFHardExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))
            LFile1.SetVarDate(SKGETVARDATE.SKV_LFSoftExpireDate, Month(server_expiration), DateAndTime.Day(server_expiration), Year(server_expiration))


        Catch
            server_status = "unknown"
            server_expiration = #1/1/1801#
        End Try

    End Sub

    ''' <summary>
    ''' True only when timesrun is exactly 1, the first counted run.
    ''' </summary>
    Function runtimes() As Boolean

        If timesrun = 1 Then runtimes = True Else runtimes = False
    End Function

    ''' <summary>
    ''' Returns the current time and picks the guideline set by comparing it with the cutoff date.
    ''' md_legacy controls lookup, and the button caption names the other set. Both branches hide
    ''' the old-guideline menu item.
    ''' </summary>
    Function getdate() As Date
        getdate = Now

        If getdate < #10/1/2010# Then

            post_octdate = False
            md_legacy = True 'change to enforce new md file.
            Form1.OldGuidelineToolStripMenuItem.Visible = False
            Form1.Button1.Text = "Go to October 2010 Guidelines" 'October 14, 2010
        Else
            post_octdate = True
            md_legacy = False
            Form1.OldGuidelineToolStripMenuItem.Visible = False
            Form1.Button1.Text = "Go to pre-October 2010 Guidelines" 'October 14, 2010
        End If
    End Function
End Module
