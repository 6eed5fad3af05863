' Checking for updates (issue 9): the main window's own fetches from the update server (pyftpdlib on 127.0.0.1).
' Starting the fetched programs and the question on a newer version are tried by running the chain, not here.
<Collection("Fenvovo")>
Public Class UpdateChainTests
    Implements IDisposable

    Private ReadOnly ftp As New FtpServer()
    Private ReadOnly host As Object = Fenvovo.My.MySettings.Default("FTPHOST")
    Private ReadOnly form As Fenvovo.Form1

    Public Sub New()
        Fenvovo.My.MySettings.Default("FTPHOST") = "127.0.0.1"
        form = ProgramFolder.NewForm1()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Fenvovo.My.MySettings.Default("FTPHOST") = host
        ftp.Dispose()
        For Each name As String In {"updateR.dat", "updateR.exe", "landarex_update.dat", "landarex_update.exe"}
            File.Delete(Path.Combine(ProgramFolder.Folder, name))
        Next
    End Sub

    Private Shared Function Beside(ByVal name As String) As String
        Return Path.Combine(ProgramFolder.Folder, name)
    End Function

    <Fact>
    Public Sub TheSameVersionStartsNothingAndLeavesNoFiles()
        ftp.Post("landarex_version.dat", FtpServer.VersionXml("12.01", "This is Version 12.01"), "<UPDATE_SECRET_KEY>")

        Using d As New Dialogs
            Assert.True(form.check4update())
            Assert.Empty(d.Messages)
        End Using

        Assert.False(form.updateready)
        Assert.False(File.Exists(Beside("updateR.exe")))
        Assert.Empty(Directory.GetFiles(Beside("temp"), "landarex_version.*"))
    End Sub

    <Fact>
    Public Sub TheUpdaterAndTheConsoleUpdaterAreFetchedAsTheBuiltPrograms()
        Dim updater As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "updateR.exe"))
        Dim installer As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConsoleApplication1.exe"))
        ftp.Post("updateR.dat", updater, "UPDATE_DECRYPTION_KEY")
        ftp.Post("landarex_update.dat", installer, "UPDATE_DECRYPTION_KEY")

        Assert.True(Fenvovo.Module1.getupdateR())
        Assert.True(Fenvovo.Module1.get_grabupdate())

        Assert.Equal(updater, File.ReadAllBytes(Beside("updateR.exe")))
        Assert.Equal(installer, File.ReadAllBytes(Beside("landarex_update.exe")))
    End Sub

    <Fact>
    Public Sub TheUpdaterIsStartedAndItsEndIsReported()
        ftp.Post("updateR.dat", File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "updateR.exe")), "UPDATE_DECRYPTION_KEY")

        Using d As New Dialogs
            form.ContentsToolStripMenuItem.PerformClick()
            ' Here the updater ends at once: its libraries are not beside it.
            Dim until As Date = Now.AddSeconds(30)
            Do While d.Messages.Count = 0 And Now < until
                Application.DoEvents() : Threading.Thread.Sleep(50)
            Loop
            Assert.Equal({"Your Windows firewall maybe preventing the updater from running. Contact your computer administrator"}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MissingFilesOnTheServerAreReportedAndNothingIsFetched()
        Using d As New Dialogs
            form.ContentsToolStripMenuItem.PerformClick()
            Assert.False(Fenvovo.Module1.get_grabupdate())
            Assert.False(form.check4update())
            Assert.Equal({"No new updates for the Updater are posted", "No new updates for the grabupdate are posted"}, d.Messages)
        End Using

        Assert.False(File.Exists(Beside("updateR.exe")))
        Assert.False(File.Exists(Beside("landarex_update.exe")))
    End Sub
End Class
