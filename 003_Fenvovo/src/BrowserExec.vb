Module BrowserExec

    ''' <summary>
    ''' Opens the address (a web page, mailto link or document) with the system's default browser
    ''' or viewer. Mono on Linux no longer passes such a name on to the desktop's opener by itself,
    ''' so there the opener, xdg-open, is started directly.
    ''' </summary>
    Public Sub LaunchNewBrowser(ByVal url As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & url & """")
        Else
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

End Module
