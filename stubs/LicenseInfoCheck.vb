' Stand-in for the licence server client ConSoft.SOLOServer.Components.ClientServices.LicenseInfoCheck,
' which no package registry serves. Only the members Fenvovo calls. It always refuses: Status is not "OK",
' DownloadExpiration is a past date (yesterday, never the 1/1/1801 "unknown" marker), Email is empty.

Namespace ConSoft.SOLOServer.Components.ClientServices

    Public Class LicenseInfoCheck

        Public ReadOnly Property Status As String = "Refused"
        Public ReadOnly Property DownloadExpiration As Date = Date.Today.AddDays(-1)
        Public ReadOnly Property Email As String = ""

        Public Sub New(ByVal licenseID As Integer, ByVal password As String, ByVal productID As Integer)
        End Sub

    End Class

End Namespace
