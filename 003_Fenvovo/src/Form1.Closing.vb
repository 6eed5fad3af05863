Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Handle keypress and close form"
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved first, before any update or subscription step runs.
        savesettings()

        ' The updater is started only when check4update, updateready and get_grabupdate are all
        ' true, evaluated in that order.
        If check4update() = True Then
            If updateready = True Then
                If get_grabupdate() Then

                    Try
                        If System.IO.File.Exists(sasifolder & "\landarex_update.exe") Then
                            Dim sasiupdateProcess As New Process
                            sasiupdateProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            sasiupdateProcess.StartInfo.CreateNoWindow = True
                            sasiupdateProcess.StartInfo.UseShellExecute = True
                            ' The runas verb with shell execute asks Windows to start the updater
                            ' elevated. The empty Catch lets closing go on if that fails.
                            sasiupdateProcess.StartInfo.Verb = "runas"
                            sasiupdateProcess.StartInfo.FileName = sasifolder & "\landarex_update.exe"
                            sasiupdateProcess.Start()
                        End If
                    Catch
                    End Try

                End If

            End If
        End If
        Dim date1 As DateTime = DateTime.Now
        Dim date2 As DateTime = Convert.ToDateTime(LFile1.ExpireDateHard)
        Dim dateDiff As TimeSpan = date2.Subtract(date1)
        ' CInt rounds to even, so 30.5 days gives 30 and calls UpdateSubscription. A date already
        ' past gives a negative count, which also passes.
        Dim daysout As Integer = CInt(dateDiff.TotalDays)
        If daysout <= 30 Then UpdateSubscription(daysout)

    End Sub

    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim keyval As Short
        keyval = CShort(Asc(e.KeyChar))
        ' Enter (character 13) is replaced by a Tab keystroke, so Enter moves focus like Tab.
        If keyval = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

End Class
