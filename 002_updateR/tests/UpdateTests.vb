Imports System.Windows.Forms

' The update dialog as the program runs it: its default Update form, shown, its buttons pressed.
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts its own server on port 21.
    ''' </summary>
    Private ReadOnly ftp As New FtpServer()
    Private ReadOnly exeFolder As String = Path.GetDirectoryName(Application.ExecutablePath)
    Private ReadOnly form As updateR.Update

    Public Sub New()
        ' This is set before the form is created, so the check connects to the local server.
        updateR.My.MySettings.Default("FTPHOST") = "127.0.0.1"
        ' The local version is 12.01. Remote 12.02 counts as newer, while 12.01 offers nothing.
        File.WriteAllBytes(Path.Combine(exeFolder, "landarex_version.xml"), FtpServer.VersionXml("12.01", "This is Version 12.01"))
        ' Posted in every test, but only the newer-version test expects it copied to
        ' temp\landarex_pkg.zip.
        ftp.Post("landarex_pkg.dat", New Byte() {1, 2, 3}, "YOUR_AES_PASSPHRASE")
        form = updateR.My.MyProject.Forms.Update
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Clearing the default instance makes the next test's constructor get a fresh form.
        updateR.My.MyProject.Forms.Update = Nothing
        ftp.Dispose()
        ' The program works beside its executable, here the test host's: leave nothing there.
        For Each name As String In {"landarex_version.xml", "landarex_update.dat", "landarex_update.exe"}
            File.Delete(Path.Combine(exeFolder, name))
        Next
        If Directory.Exists(Path.Combine(exeFolder, "temp")) Then Directory.Delete(Path.Combine(exeFolder, "temp"), True)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesShowsTheNotesOfANewerVersion()
        ftp.Post("landarex_version.dat", FtpServer.VersionXml("12.02", "Fixes the worksheet footnotes."), "YOUR_AES_PASSPHRASE")

        ' The assertions run as soon as PerformClick returns, so they rely on the whole check
        ' finishing inside the click.
        form.Button3.PerformClick()

        Assert.Equal("Fixes the worksheet footnotes.", form.RichTextBox1.Text)
        Assert.True(form.Button1.Enabled)
        Assert.Equal(100, form.ProgressBar1.Value)
        Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(Path.Combine(exeFolder, "temp", "landarex_pkg.zip")))
    End Sub

    <Fact>
    Public Sub CheckForUpdatesWithTheSameVersionOffersNothing()
        ftp.Post("landarex_version.dat", FtpServer.VersionXml("12.01", "This is Version 12.01"), "YOUR_AES_PASSPHRASE")

        form.Button3.PerformClick()

        Assert.Equal("No new updates are available.", form.RichTextBox1.Text)
        Assert.False(form.Button1.Enabled)
        ' GetFiles throws if the folder is missing, so this also requires the check to create temp
        ' when nothing is downloaded.
        Assert.Empty(Directory.GetFiles(Path.Combine(exeFolder, "temp")))
    End Sub

    <Fact>
    Public Sub CheckForUpdatesReportsAVersionFileThatDoesNotDecrypt()
        ' Five bytes is not a whole 16-byte block, so decryption fails.
        File.WriteAllBytes(Path.Combine(ftp.Folder, "landarex_version.dat"), New Byte() {1, 2, 3, 4, 5})

        form.Button3.PerformClick()

        Assert.Equal("Unexpected error file 2", form.RichTextBox1.Text)
        Assert.False(form.Button1.Enabled)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesShowsTheConnectErrorWhenTheServerIsDown()
        ftp.Dispose()
        ' The folder is recreated so the second Dispose can delete it.
        Directory.CreateDirectory(ftp.Folder)

        form.Button3.PerformClick()

        Assert.NotEqual("", form.RichTextBox1.Text)
        ' The exact error text is not pinned down. The test requires only that it is non-empty and
        ' not the progress message.
        Assert.DoesNotContain("checking for updates", form.RichTextBox1.Text)
        Assert.False(form.Button1.Enabled)
    End Sub

    <Fact>
    Public Sub GrabUpdateDecryptsTheConsoleUpdaterBesideTheProgram()
        ' ConsoleApplication1.exe must be copied to the test output folder.
        Dim updater As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConsoleApplication1.exe"))
        ftp.Post("landarex_update.dat", updater, "YOUR_AES_PASSPHRASE")

        ' Called directly, without any button, to test the download and decryption alone.
        Assert.True(form.get_grabupdate())

        Dim exe As String = Path.Combine(exeFolder, "landarex_update.exe")
        Assert.Equal(updater, File.ReadAllBytes(exe))
        Assert.Equal("ConsoleApplication1", Reflection.AssemblyName.GetAssemblyName(exe).Name)
    End Sub
End Class
