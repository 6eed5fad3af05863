' Activates a license either online, by sending the License ID, password and user codes to a
' remote activation service that returns two registration codes, or by phone, where the user types
' the two codes in. Both paths put the codes in m_nRegKey1 and m_nRegKey2 and then call
' ProcessActivation, which checks them against the session code and computer number read at load
' time. The visibility of txtRegKey1 serves as the mode flag: SetOnline hides the manual fields,
' SetPhone shows them, and btnActivate_Click and ProcessActivation branch on it. On success the
' credentials are stored and, for one expire mode, the license status is refreshed from the
' server.
Imports ConSoft.SOLOServer.Components.ClientServices
Imports System.Security.Cryptography.SHA1
Public Class frmActivate

    ''' <summary>
    ''' The form's own license-file object; Load reads the session code and computer number from it,
    ''' and ProcessActivation stores the credentials through it.
    ''' </summary>
    Public LFile1 As New SKCLNET.LFile
    ''' <summary>
    ''' Captured once at load so that the value shown to the user and the value passed to the check
    ''' in ProcessActivation are the same.
    ''' </summary>
    Private m_nSessionCode As Integer
    Private m_nRegKey1 As Integer
    ''' <summary>
    ''' In phone mode an empty RegKey2 box leaves this at its previous value, which starts as 0.
    ''' </summary>
    Private m_nRegKey2 As Integer
    Private m_blnStartup As Boolean = True

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub txtLicenseID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLicenseID.Leave
        ' An empty box is let through here because btnActivate_Click rejects an empty License ID
        ' anyway.
        If txtLicenseID.Text <> "" Then
            If Not (IsNumeric(txtLicenseID.Text)) Then
                MsgBox("Please enter numbers only for the License ID.")
                txtLicenseID.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The user-code boxes are filled before SetOnline hides them, because OnlineActivate reads
    ''' those values back from the text boxes even in online mode.
    ''' </summary>
    Private Sub frmActivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLicenseID.Focus()
        m_nSessionCode = LFile1.TCSessionCode
        txtUserCode1.Text = m_nSessionCode
        txtUserCode2.Text = LFile1.CPCompNo
        SetOnline()
    End Sub

    ''' <summary>
    ''' Online is the default mode, and hiding txtRegKey1 is what makes btnActivate_Click choose
    ''' OnlineActivate.
    ''' </summary>
    Private Sub SetOnline()
        Me.lblUserCode1.Visible = False
        Me.lblUserCode2.Visible = False
        Me.txtUserCode1.Visible = False
        Me.txtUserCode2.Visible = False
        Me.lblRegKey1.Visible = False
        Me.lblRegKey2.Visible = False
        Me.txtRegKey1.Visible = False
        Me.txtRegKey2.Visible = False
        Me.lblInstructions.Text = "To activate Online please enter your License ID and Password and press the Activate button."
    End Sub

    Private Sub SetPhone()
        Me.lblUserCode1.Visible = True
        Me.lblUserCode2.Visible = True
        Me.txtUserCode1.Visible = True
        Me.txtUserCode2.Visible = True
        Me.lblRegKey1.Visible = True
        Me.lblRegKey2.Visible = True
        Me.txtRegKey1.Visible = True
        Me.txtRegKey2.Visible = True
        Me.lblInstructions.Text = "To activate by phone, please call 555-0100 .  You will need to keep this window open."
    End Sub


    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        If txtLicenseID.Text = "" Or txtPassword.Text = "" Then
            MsgBox("Please enter a License ID and a Password before activating.")
        Else
            ' The mode is decided only by txtRegKey1's visibility, so SetOnline and SetPhone must
            ' keep toggling it.
            If txtRegKey1.Visible = True Then PhoneActivate() Else OnlineActivate()
        End If
    End Sub

    Private Sub PhoneActivate()
        ' RegKey1 is required and RegKey2 is optional, but RegKey2 must be numeric if it is given.
        If txtRegKey1.Text = "" Then
            MsgBox("Please enter the RegKey1 value.")
        ElseIf Not IsNumeric(txtRegKey1.Text) Then
            MsgBox("Please enter only numeric values for RegKey1.")
            txtRegKey1.Focus()
        Else
            If txtRegKey2.Text <> "" Then
                If Not IsNumeric(txtRegKey2.Text) Then
                    MsgBox("Please enter only numeric values for RegKey2.")
                    txtRegKey2.Focus()
                    Exit Sub
                End If
            End If
            ' IsNumeric accepts decimals and Int truncates them, so an entry of 12.7 is used as
            ' 12.
            m_nRegKey1 = Int(Me.txtRegKey1.Text)
            If txtRegKey2.Text <> "" Then
                m_nRegKey2 = Int(txtRegKey2.Text)
            End If
            ProcessActivation()
        End If
    End Sub

    Private Sub OnlineActivate()
        Dim strMsg As String
        ' The wait cursor is reset on every exit path below, including each error return.
        Cursor.Current = Cursors.WaitCursor
        Dim asa As New com.softwarekey.secure.activation.ActivationServer

        Dim res As com.softwarekey.secure.activation.Activation

        If asa Is Nothing Then
            MsgBox("Error:  Could not instantiate online service.  Please make sure you have a valid Internet connection.  If the problem persists please contact technical support.")
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        Try
            ' A non-numeric License ID or a network failure raises an exception here, and the user
            ' sees only a generic message.
            res = asa.ActivateLicense(Int(txtLicenseID.Text), txtPassword.Text, 95080, Int(txtUserCode1.Text), Int(txtUserCode2.Text), 0, False)
        Catch ex As Exception
            strMsg = "An error occured while activating:" & vbNewLine & ex.Message
            MsgBox("Activation Attempt Error")
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        If res Is Nothing Then
            MsgBox("Error:  Activation server could not be reached.  Please make sure you have a valid Internet connection.  If the problem persists please contact technical support.")
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' A nonzero error code means the server refused, and the code and its message are shown
        ' together.
        If res.ErrorCode <> 0 Then
            strMsg = "Activation Error returned from server: "
            MsgBox(strMsg + res.ErrorCode.ToString + vbCr + vbCr + res.ErrorMessage.ToString)
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' The server's codes take the place of the values a phone user would type.
        m_nRegKey1 = res.RegCode1
        m_nRegKey2 = res.RegCode2

        Cursor.Current = Cursors.Default

        ProcessActivation()
    End Sub

    Private Sub ProcessActivation()
        Dim lngTCCheck As Integer
        Dim strMsg As String
        Dim blnSaveStatus As Boolean
        Dim lngCompNo As Integer
        lngCompNo = LFile1.CPCompNo
        LFile1.Enabled = False
        Dim RetMsg As Integer
        ' Only a result of 0 is treated as failure, and any other value counts as a valid
        ' activation.
        lngTCCheck = Module1.LFile1.TCode(m_nRegKey1, m_nRegKey2, m_nSessionCode, lngCompNo, RetMsg)
        Module1.LFile1.Enabled = True
        If lngTCCheck = 0 Then
            ' The error text depends on the mode, so it can tell a typing mistake apart from a bad
            ' server response.
            If txtRegKey1.Visible = True Then
                strMsg = "The activation code was invalid.  Please verify the values you entered are correct."
            Else
                strMsg = "The activation code from the server was invalid.  If the problem persists please contact technical support."
            End If
            MsgBox(strMsg)
        Else
            If Not LFile1.IsDemo Then
                ' Slots 28 and 33 hold the License ID and password, and the status check below
                ' reads them back from the same slots.
                LFile1.SetVarNum(28, Int(txtLicenseID.Text))
                LFile1.SetVarChar(33, txtPassword.Text)
            End If
            MsgBox("The Activation was successful.")
            ' For expire mode P with a network available, the status is queried; if that fails,
            ' status becomes unknown and the 1801 date is used as the expiration.
            If LFile1.ExpireMode = "P" Then
                If My.Computer.Network.IsAvailable = True Then
                    Try
                        Dim lic_check As New LicenseInfoCheck(LFile1.GetVarNum(28), LFile1.GetVarChar(33), 95080)
                        server_status = lic_check.Status
                        server_expiration = lic_check.DownloadExpiration
                    Catch
                        server_status = "unknown"
                        server_expiration = #1/1/1801#
                    End Try
                    Dim bstatus As Boolean = update_license(False)
                End If
            End If
            ' The form closes only on success, so after a failure it stays open for another
            ' attempt.
            Me.Close()
        End If

    End Sub

    Private Sub cmdOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOnline.Click
        SetOnline()
    End Sub

    Private Sub cmdByPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdByPhone.Click
        SetPhone()
    End Sub

    Private Sub btn_Purchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInstructions.Click

    End Sub
End Class
