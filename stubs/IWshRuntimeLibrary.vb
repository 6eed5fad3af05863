' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary), the shell's shortcut host.
' Plain stand-in: special folders come from Environment.GetFolderPath, and a shortcut's Save writes
' a small text file naming its target.
Namespace IWshRuntimeLibrary

    Public Interface IWshShell3
        ReadOnly Property SpecialFolders As IWshCollection
        Function CreateShortcut(ByVal pathLink As String) As Object
    End Interface

    Public Class IWshCollection
        Public Function Item(ByRef index As Object) As Object
            ' Takes only Environment.SpecialFolder names; a Script Host name such as
            ' AllUsersDesktop throws here.
            Return Environment.GetFolderPath(CType([Enum].Parse(GetType(Environment.SpecialFolder), CStr(index), True), Environment.SpecialFolder))
        End Function
    End Class

    Public Interface IWshShortcut
        Property TargetPath As String
        Property WindowStyle As Integer
        Property WorkingDirectory As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Implements IWshShell3

        Public ReadOnly Property SpecialFolders As IWshCollection Implements IWshShell3.SpecialFolders
            Get
                Return New IWshCollection()
            End Get
        End Property

        Public Function CreateShortcut(ByVal pathLink As String) As Object Implements IWshShell3.CreateShortcut
            Return New Shortcut(pathLink)
        End Function
    End Class

    Friend Class Shortcut
        Implements IWshShortcut
        Private ReadOnly fullName As String

        Public Sub New(ByVal pathLink As String)
            fullName = pathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property WindowStyle As Integer Implements IWshShortcut.WindowStyle
        Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        ''' <summary>
        ''' Ignores WindowStyle, WorkingDirectory and IconLocation, which a real shortcut saves.
        ''' </summary>
        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllText(fullName, "shortcut to " & TargetPath & vbCrLf)
        End Sub
    End Class

End Namespace
