''' <summary>
''' Drives a two-stage self-update of the installed application from an FTP server. Button3_Click
''' downloads an encrypted version file and package into a temp folder beside the executable, and
''' get_version decrypts them and compares the server's version number with the local
''' landarex_version.xml. It enables Button1 when the server's number is higher, disables it
''' otherwise, and the result is stored in updateAvailable. Button1_Click then stops the running
''' application processes, calls get_grabupdate to download and decrypt landarex_update.exe next to
''' the executable, starts it and ends this program. cleanup removes the temp work files on load, on
''' failures and when no update is found, and the single ftp2 object serves both download stages.
''' </summary>
Public Class Update
    ''' <summary>
    ''' Shared by Button3_Click and get_grabupdate; declared WithEvents so its percent-done event
    ''' can move the progress bar, with EnableEvents turned on in Update_Load and again in
    ''' get_grabupdate.
    ''' </summary>
    Public WithEvents ftp2 As New Chilkat.Ftp2()
    Const RegistryPath As String = "Software\landarex\fenvovo\"
    ''' <summary>
    ''' Set only by Button3_Click from get_version's result; Button1_Click fetches and starts the
    ''' updater only while it is True.
    ''' </summary>
    Private updateAvailable As Boolean = False

Private Sub ftp2_OnFtpPercentDone(ByVal sender As Object, ByVal args As Chilkat.FtpPercentDoneEventArgs) Handles ftp2.OnFtpPercentDone
        ' Button3_Click resets the bar to 0 before each of its two downloads, so each file shows
        ' its own progress from the start.
        ProgressBar1.Value = args.PercentDone
    End Sub

    Private Declare Function SHChangeNotify Lib "Shell32.dll" Alias "SHChangeNotify" _
      (ByVal wEventID As Integer, ByVal uFlags As Integer, _
      ByVal dwItem1 As Integer, ByVal dwItem2 As Integer) As Integer

    ''' <summary>
    ''' Stops the running application processes and, if an update was found, fetches and launches
    ''' the updater; it then ends this program in every path that gets past the unlock.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sourcePath As String
        sourcePath = Environment.CurrentDirectory
        Dim zip As New Chilkat.Zip()
        Dim success As Boolean
        ' If the zip component cannot be unlocked the handler stops before touching any process,
        ' leaving the error text in the text box.
        success = zip.UnlockComponent("YOUR_CHILKAT_ZIP_UNLOCK_CODE")
        If (success <> True) Then
            RichTextBox1.Text = zip.LastErrorText
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Each running instance is first asked to close through its main window, given up to 3000
        ' ms to exit, then killed if still alive; Close releases the Process handle either way,
        ' and the same sequence is repeated below for the second process name.
        Dim processes As Process() = System.Diagnostics.Process.GetProcessesByName("Fenvovo")
        For Each proc As Process In processes
            Try
                proc.CloseMainWindow()
            Catch ex As Exception
                MsgBox("Could not close main window, turn of UAC in vista and try again")
            End Try
            proc.WaitForExit(3000)
            If Not proc.HasExited Then
                Try
                    proc.Kill()
                Catch ex As Exception
                    MsgBox("Second try to terminate program failed")
                End Try
            End If
            proc.Close()
        Next
        processes = System.Diagnostics.Process.GetProcessesByName("Landarex-Calc")
        For Each proc As Process In processes
            Try
                proc.CloseMainWindow()
            Catch ex As Exception
                MsgBox("Could not close main window, turn of UAC in vista and try again")
            End Try
            proc.WaitForExit(3000)
            If Not proc.HasExited Then
                Try
                    proc.Kill()
                Catch ex As Exception
                    MsgBox("Second try to terminate program failed")
                End Try
            End If
            proc.Close()
        Next
        'find out if any instances of landarex_update are running, exit
        processes = System.Diagnostics.Process.GetProcessesByName("landarex_update")
        System.Threading.Thread.Sleep(2000)
        ' Any instance found writes one line to logfile.txt in the current directory and ends the
        ' whole program, so a second updater is not started while one is running.
        For Each proc As Process In processes
            My.Computer.FileSystem.WriteAllText(sourcePath & "\logfile.txt", "found landarex_update" + vbCrLf, True)
            Windows.Forms.Cursor.Current = Cursors.Default
            End
        Next

        ' updateAvailable is only True after Button3_Click found a newer server version; otherwise
        ' the program simply ends below.
        If updateAvailable = True Then
            If get_grabupdate() = True Then
                ' get_grabupdate returns True only after decrypting landarex_update.exe into the
                ' executable's folder, and the existence check keeps Start from running on a
                ' missing file.
                If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.exe") Then
                    Dim updateProcess As New Process()
                    updateProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    updateProcess.StartInfo.CreateNoWindow = True
                    updateProcess.StartInfo.UseShellExecute = True
                    updateProcess.StartInfo.FileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.exe"
                    ' Start does not wait for the updater, so the End that follows leaves it
                    ' running on its own.
                    updateProcess.Start()
                End If
            End If
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
        RichTextBox1.Text = RichTextBox1.Text & vbCrLf & "PLEASE WAIT WHILE COMPUTER UPDATES"
        End
    End Sub

    ''' <summary>
    ''' Ends the whole program at once, without clearing the temp folder.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.BackColor = Color.LightGray
        ftp2.EnableEvents = True
        ' Clears leftovers from any earlier run, so the existence checks in get_version depend on
        ' files fetched in this session.
        cleanup("XYZ")
    End Sub

    ''' <summary>
    ''' Decrypts the two files Button3_Click downloaded and compares version numbers, returning True
    ''' only when the server's number is higher.
    ''' </summary>
    Public Function get_version() As Boolean
        Dim updateFound As Boolean = False
        Dim crypt As New Chilkat.Crypt2()
        Dim unlockCode As String
        unlockCode = "YOUR_CHILKAT_CRYPT_UNLOCK_CODE"
        Dim success As Boolean
        success = crypt.UnlockComponent(unlockCode)
        ' A failed unlock ends the whole program rather than returning False.
        If (success <> True) Then
            MsgBox("failure to verify")
            End
        End If
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The three checks require the local version file and both downloads; a failing check
        ' clears the temp files and exits, which returns the default False.
        If check_file_reqts(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_version.xml") = False Then
            RichTextBox1.Text = "Unexpected error file 1"
            cleanup("XYZ")
            Exit Function
        End If
        If check_file_reqts(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.dat") = False Then
            RichTextBox1.Text = "Unexpected error file 2"
            cleanup("XYZ")
            Exit Function
        End If
        If check_file_reqts(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.dat") = False Then
            RichTextBox1.Text = "Unexpected error file 3"
            cleanup("XYZ")
            Exit Function
        End If
        Dim sdoc As String = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_version.xml"
        Dim versionDoc As New Xml.XmlDocument
        versionDoc.Load(sdoc)
        Dim installedVersion As Double
        Dim sasiversionXML As Xml.XmlNodeList = versionDoc.GetElementsByTagName("version")
        ' Val reads the leading number of the first version element, so "2.5" gives 2.5 and text
        ' without a leading number gives 0; a file with no version element throws because Item(0)
        ' is Nothing.
        installedVersion = Val(sasiversionXML.Item(0).InnerText)
        crypt.CryptAlgorithm = "aes"
        crypt.KeyLength = 128
        ' get_grabupdate derives the key the same way, so both decryptions use identical settings.
        crypt.SecretKey = crypt.GenerateSecretKey("YOUR_AES_PASSPHRASE")
        ' Decrypt an entire file.
        Dim decFilename As String
        Dim encFilename As String
        encFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.dat"
        decFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.xml"
        ' The decrypted version file is written beside the encrypted one in temp, where cleanup
        ' later looks for it.
        success = crypt.CkDecryptFile(encFilename, decFilename)
        If (success <> True) Then
            crypt.SaveLastError("cryptError2.txt")
            RichTextBox1.Text = "Unexpected error file 2"
            cleanup("XYZ")
            Exit Function
        End If
        encFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.dat"
        decFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.zip"
        ' A failure on the package only writes the error file; the version comparison still runs.
        success = crypt.CkDecryptFile(encFilename, decFilename)
        If (success <> True) Then
            crypt.SaveLastError("cryptError2.txt")
        End If

        sdoc = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.xml"
        ' Load replaces the installed document's contents, so versionDoc now holds the server's
        ' version.
        versionDoc.Load(sdoc)
        Dim serverVersion As Double
        sasiversionXML = versionDoc.GetElementsByTagName("version")
        ' The comparison is numeric, so a server "1.10" reads as 1.1 and is not newer than an
        ' installed "1.2"; when newer, the temp files are kept and the notes element's text is
        ' shown, otherwise they are cleared.
        serverVersion = Val(sasiversionXML.Item(0).InnerText)
        'check version
        If serverVersion > installedVersion Then
            sasiversionXML = versionDoc.GetElementsByTagName("notes")
            RichTextBox1.Text = sasiversionXML.Item(0).InnerText
            Button1.Enabled = True
            updateFound = True
        Else
            RichTextBox1.Text = "No new updates are available."
            Button1.Enabled = False
            cleanup("XYZ")
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
        Return updateFound
    End Function

    ''' <summary>
    ''' Downloads the encrypted version file and package into temp, then asks get_version whether
    ''' they hold a newer release.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim success As Boolean
        Dim sizeInBytes As Long
        ProgressBar1.Value = 0
        ' The unlock result is only acted on inside the network branch, after the settings are
        ' read.
        success = ftp2.UnlockComponent("YOUR_CHILKAT_FTP_UNLOCK_CODE")
        RichTextBox1.Focus()
        RichTextBox1.Text = "Landarex-Calc is checking for updates……"
        Application.DoEvents()
        Dim ftp_server As String
        Dim ftp_username As String
        Dim ftp_password As String
        Dim localFile As String
        Dim remoteFile As String
        'create the temp directory in the installation folder
        Dim diDirinfo As System.IO.DirectoryInfo
        Dim paths As String
        If My.Computer.Network.IsAvailable Then
            ' Connection details come from application settings, so changing server or account
            ' needs no code change.
            ftp_server = My.Settings.FTPHOST
            ftp_username = My.Settings.FTPUSERNAME
            ftp_password = My.Settings.FTPPASSWORD

            If (success <> True) Then
                RichTextBox1.Text = ftp2.LastErrorText
                Exit Sub
            End If
            ftp2.Hostname = ftp_server
            ftp2.Username = ftp_username
            ftp2.Password = ftp_password
            ftp2.Passive = True
            ftp2.ConnectTimeout = 5
            ftp2.HeartbeatMs = 100
            ' This asks the library to learn each file's size first so percent-done values can be
            ' reported.
            ftp2.AutoGetSizeForProgress = True
            success = ftp2.Connect()
            If (success <> True) Then
                RichTextBox1.Text = ftp2.LastErrorText
                Exit Sub
            End If
            'The ChangeRemoteDir method can be called to change the current remote directory.
            success = ftp2.ChangeRemoteDir("\")
            If (success <> True) Then
                ftp2.Disconnect()
                Exit Sub
            End If
            paths = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\"
            diDirinfo = New System.IO.DirectoryInfo(paths)
            '  Check if path exists and create path if needed
            If (Not diDirinfo.Exists) Then
                ' A failure to create temp is only reported, and the handler carries on to the
                ' downloads.
                Try
                    System.IO.Directory.CreateDirectory(paths)
                Catch ex As Exception
                    RichTextBox1.Text = "There is a permission issue with your computer, please contact your system administrator to create new directory"
                End Try
            End If
            paths = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.dat"
            localFile = paths
            remoteFile = "landarex_version.dat"
            sizeInBytes = ftp2.GetSizeByName("landarex_version.dat")
            ' GetSizeByName returns a negative value when it cannot get the size; both remote
            ' files are checked before anything is downloaded, and either missing one ends the
            ' whole program.
            If (sizeInBytes < 0) Then
                MsgBox("No new updates for landarex_version.dat are posted")
                End
            End If
            sizeInBytes = ftp2.GetSizeByName("landarex_pkg.dat")
            If (sizeInBytes < 0) Then
                MsgBox("No new updates for landarex_pkg.dat are posted")
                End
            End If
            ' The version file is fetched first, then the package; any failure disconnects and
            ' leaves updateAvailable unchanged.
            success = ftp2.GetFile(remoteFile, localFile)
            If (success <> True) Then
                RichTextBox1.Text = ftp2.LastErrorText
                ftp2.Disconnect()
                Exit Sub
            End If
            ProgressBar1.Value = 0
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            paths = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.dat"
            localFile = paths
            remoteFile = "landarex_pkg.dat"
            success = ftp2.GetFile(remoteFile, localFile)
            If (success <> True) Then
                RichTextBox1.Text = ftp2.LastErrorText
                ftp2.Disconnect()
                Exit Sub
            End If
            ' get_version needs both files on disk, and its result decides whether Button1_Click
            ' will fetch the updater.
            ftp2.Disconnect()
            'run get_version
            updateAvailable = get_version()
        Else
            RichTextBox1.Text = "Network not available"
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only tests existence, so an empty or unreadable file still passes.
    ''' </summary>
    Public Function check_file_reqts(ByVal testfile As String) As Boolean
        Return System.IO.File.Exists(testfile)
    End Function

    ''' <summary>
    ''' Each of the five work files is deleted only if present, and a failed deletion is reported
    ''' with calledFrom while the rest are still attempted; every caller here passes the default
    ''' "XYZ". The installed landarex_version.xml beside the executable is left alone because
    ''' get_version reads it as the local version.
    ''' </summary>
    Private Sub cleanup(Optional ByVal calledFrom As String = "XYZ")
        If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.dat") Then
            Try
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.dat")
            Catch ex As Exception
                MsgBox("Cleanup failed as called from " + calledFrom + " and exception " + ex.ToString)
            End Try
        End If
        If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.dat") Then
            Try
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.dat")
            Catch ex As Exception
                MsgBox("Cleanup failed as called from " + calledFrom + " and exception " + ex.ToString)
            End Try
        End If
        If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.xml") Then
            Try
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_version.xml")
            Catch ex As Exception
                MsgBox("Cleanup failed as called from " + calledFrom + " and exception " + ex.ToString)
            End Try
        End If
        If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.zip") Then
            Try
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_pkg.zip")
            Catch ex As Exception
                MsgBox("Cleanup failed as called from " + calledFrom + " and exception " + ex.ToString)
            End Try
        End If
        If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_pkg.zip") Then
            Try
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_pkg.zip")
            Catch ex As Exception
                MsgBox("Cleanup failed as called from " + calledFrom + " and exception " + ex.ToString)
            End Try
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryPath, True)
    End Sub

    ''' <summary>
    ''' Returns True only once landarex_update.exe has been decrypted beside the executable, and
    ''' each early Exit Function returns the default False.
    ''' </summary>
    Public Function get_grabupdate() As Boolean
        Dim sourcePath As String
        sourcePath = Environment.CurrentDirectory
        Dim crypt As New Chilkat.Crypt2()
        Dim unlockCode As String
        unlockCode = "YOUR_CHILKAT_CRYPT_UNLOCK_CODE"
        Dim cryptUnlocked As Boolean
        cryptUnlocked = crypt.UnlockComponent(unlockCode)
        If (cryptUnlocked <> True) Then
            Exit Function
        End If
        Dim grabdoc As String
        Dim sizeInBytes As Long
        Dim success As Boolean
        success = ftp2.UnlockComponent("YOUR_CHILKAT_FTP_UNLOCK_CODE")
        If (success <> True) Then
            Exit Function
        End If
        If My.Computer.Network.IsAvailable Then
            ' Old updater files in both the executable folder and temp are deleted first, so a
            ' stale copy cannot be launched by Button1_Click after a failed download.
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_update.exe") Then
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_update.exe")
            End If
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.exe") Then
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.exe")
            End If
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_update.dat") Then
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\temp\landarex_update.dat")
            End If
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.dat") Then
                System.IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.dat")
            End If
            Dim ftp_server As String
            Dim ftp_username As String
            Dim ftp_password As String
            Dim localFile As String
            Dim remoteFile As String
            ' Events are turned on again so this download also reports progress to the bar.
            ftp2.EnableEvents = True
            ftp_server = My.Settings.FTPHOST
            ftp_username = My.Settings.FTPUSERNAME
            ftp_password = My.Settings.FTPPASSWORD
            ftp2.Hostname = ftp_server
            ftp2.Username = ftp_username
            ftp2.Password = ftp_password
            ftp2.ConnectTimeout = 5
            ftp2.HeartbeatMs = 100
            success = ftp2.Connect()
            If (success <> True) Then
                Exit Function
            End If
            ftp2.Passive = True
            'The ChangeRemoteDir method can be called to change the current remote directory.
            success = ftp2.ChangeRemoteDir("\")
            If (success <> True) Then
                ftp2.Disconnect()
                Return False
            End If
            ' Unlike Button3_Click, a missing remote file here returns False instead of ending the
            ' program, so Button1_Click just skips starting the updater.
            sizeInBytes = ftp2.GetSizeByName("landarex_update.dat")
            If (sizeInBytes < 0) Then
                MsgBox("No new updates for the grabupdate are posted")
                ftp2.Disconnect()
                Return False
            End If
            grabdoc = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.dat"
            localFile = grabdoc
            remoteFile = "landarex_update.dat"
            success = ftp2.GetFile(remoteFile, localFile)
            If (success <> True) Then
                ftp2.Disconnect()
                Return False
            End If
            ' The connection is closed before decryption, which needs only the downloaded file.
            ftp2.Disconnect()
            'activate file
            crypt.CryptAlgorithm = "aes"
            crypt.KeyLength = 128
            ' Same algorithm, key length and key derivation as get_version.
            crypt.SecretKey = crypt.GenerateSecretKey("YOUR_AES_PASSPHRASE")
            ' Decrypt an entire file.
            Dim decFilename As String
            Dim encFilename As String
            encFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.dat"
            decFilename = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\landarex_update.exe"
            ' The encrypted .dat stays in place; the decrypted .exe is the file Button1_Click
            ' checks for and starts.
            success = crypt.CkDecryptFile(encFilename, decFilename)
            If (success <> True) Then
                Return False
            End If
            Return True
        End If
        ' Reached when no network is available.
        Return False
    End Function

End Class
