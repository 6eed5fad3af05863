' Stand-in for the licence library SKCLNET (the LFile licence-file control and its enums) and its COM type
' library SKCOMLib, which no package registry serves. Only the members Fenvovo calls.
' A plain stand-in that never reports a valid licence: LibTest never returns the value the caller expects,
' IsDemo and IsExpired are True, ExpireMode is "P", CPCheck and TCode return 0 (every activation code is
' refused). GetVar*/SetVar* keep their values in memory only (slot 28 = licence ID, 33 = password).

Namespace SKCLNET

    Public Enum SKLFTYPES
        SKD_LFile_Timed = 1
    End Enum

    Public Enum SKSEMTYPES
        SKU_SemUseNone = 0
    End Enum

    Public Enum SKGETVARNUM
        SKGETVARNUM_CUSTOMERID = 1
        SKV_LFLicenseID = 28
    End Enum

    Public Enum SKGETVARCHAR
        SKV_LFPassword = 33
    End Enum

    Public Enum SKGETVARDATE
        SKV_LFHardExpireDate = 1
        SKGETVARDATE_EXPIRE = 1
        SKV_LFSoftExpireDate = 2
        SKGETVARDATE_EXPIRENORMAL = 2
    End Enum

    Public Class LFile
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly nums As New System.Collections.Generic.Dictionary(Of Integer, Integer)
        Private ReadOnly chars As New System.Collections.Generic.Dictionary(Of Integer, String)
        Private ReadOnly dates As New System.Collections.Generic.Dictionary(Of Integer, Integer())
        Private ReadOnly sessionCode As Integer = New Random().Next(1, 1000000)

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Property CPAlgorithm As Integer
        Public Property CPAlgorithmDrive As String = ""
        Public Property TCSeed As Integer
        Public Property TCRegKey2Seed As Integer
        Public Property CPTolerance As Integer
        Public Property ExecutionTimeAllowed As Integer
        Public Property EZTrial As Boolean
        Public Property LFOpenFlags As Integer
        Public Property LFPassword As String = ""
        Public Property LFType As SKLFTYPES
        Public Property SemPath As String = ""
        Public Property SemPrefix As String = ""
        Public Property SemType As SKSEMTYPES
        Public Property StatusChkInterval As Integer
        Public Property UseEZTrigger As Boolean
        Public Property UseLastUsedTime As Boolean
        Public Property LFName As String = ""

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' The genuine library answers its caller's challenge; this one is not it.
        Public Function LibTest(ByVal challenge As Integer) As Integer
            Return 0
        End Function

        Public ReadOnly Property IsDemo As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property IsExpired As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property IsClockTurnedBack As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property ExpireMode As String
            Get
                Return "P"
            End Get
        End Property

        Public Function CPCheck(ByVal flags As Integer) As Integer
            Return 0
        End Function

        Public ReadOnly Property CPCompNo As Integer
            Get
                Return System.Math.Abs(Environment.MachineName.GetHashCode() Mod 1000000)
            End Get
        End Property

        Public ReadOnly Property TCSessionCode As Integer
            Get
                Return sessionCode
            End Get
        End Property

        Public Function TCode(ByVal regKey1 As Integer, ByVal regKey2 As Integer, ByVal session As Integer, ByVal compNo As Integer, ByRef retMsg As Integer) As Integer
            Return 0
        End Function

        ' The hard expiry date last set, else yesterday.
        Public ReadOnly Property ExpireDateHard As Date
            Get
                Dim d As Integer() = Nothing
                If dates.TryGetValue(SKGETVARDATE.SKV_LFHardExpireDate, d) Then Return DateSerial(d(2), d(0), d(1))
                Return Date.Today.AddDays(-1)
            End Get
        End Property

        Public Function GetVarNum(ByVal index As Integer) As Integer
            Dim v As Integer
            nums.TryGetValue(index, v)
            Return v
        End Function

        Public Sub SetVarNum(ByVal index As Integer, ByVal value As Integer)
            nums(index) = value
        End Sub

        Public Function GetVarChar(ByVal index As Integer) As String
            Dim v As String = ""
            If chars.TryGetValue(index, v) Then Return v
            Return ""
        End Function

        Public Sub SetVarChar(ByVal index As Integer, ByVal value As String)
            chars(index) = value
        End Sub

        Public Sub GetVarDate(ByVal index As Integer, ByRef month As Integer, ByRef day As Integer, ByRef year As Integer)
            Dim d As Integer() = Nothing
            If Not dates.TryGetValue(index, d) Then d = New Integer() {0, 0, 0}
            month = d(0)
            day = d(1)
            year = d(2)
        End Sub

        Public Sub SetVarDate(ByVal index As Integer, ByVal month As Integer, ByVal day As Integer, ByVal year As Integer)
            dates(index) = New Integer() {month, day, year}
        End Sub

    End Class

End Namespace

Namespace SKCOMLib

    ' The COM type library of the licence library; Fenvovo imports it but calls nothing from it.
    ' This type only makes the namespace exist.
    Public NotInheritable Class TypeLibrary
        Private Sub New()
        End Sub
    End Class

End Namespace
