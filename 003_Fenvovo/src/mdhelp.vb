Module mdhelp

    ' HTML Help command that shows the search tab (1, used by ShowHelpContents, shows the contents).
    Private Const HH_DISPLAY_SEARCH As Integer = 3

    ''' <summary>
    ''' The help file numbered n, beside the executable; "" for a number that has no help file.
    ''' </summary>
    Public Function sHFile(ByVal n As Short) As String
        If n = 1 Then
            Return System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "Fenvovo.htm")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Shows the help file with the system's viewer. Returns 0 when the help cannot be shown (no
    ''' file, or the viewer would not start), otherwise 1. Every command opens the same file.
    ''' </summary>
    Public Function HtmlHelp(ByVal hwnd As Integer, ByVal file As String, ByVal command As Integer, ByVal data As Integer) As Integer
        If Len(file) = 0 OrElse Not System.IO.File.Exists(file) Then Return 0
        Try
            LaunchNewBrowser(file)
        Catch ex As Exception
            Return 0
        End Try
        Return 1
    End Function

    Public Sub ShowHelpSearch(ByVal intHelpFile As Short)
        If HtmlHelp(0, sHFile(intHelpFile), HH_DISPLAY_SEARCH, 0) = 0 Then
            MsgBox("Error in opening Help file." & vbCrLf & "Help File #" & intHelpFile, MsgBoxStyle.Critical, "Help File Search")
        End If
    End Sub

End Module
