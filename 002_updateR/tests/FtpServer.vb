Imports System.Diagnostics
Imports System.Security.Cryptography

''' <summary>Debian's pyftpdlib serving a temp folder on 127.0.0.1:21 for one test, with the files the update chain reads.</summary>
Public Class FtpServer
    Implements IDisposable

    ''' <summary>
    ''' The folder is created in a field initializer, so it exists before the constructor passes it
    ''' to the server as the root. The GUID in its name gives each instance its own directory.
    ''' </summary>
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ftp-" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly server As Process

    Public Sub New()
        ' Standard error is redirected and drained asynchronously by an empty handler. The
        ' server's log output is read and discarded, so it never fills the pipe and stalls the
        ' process.
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -d """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        AddHandler server.ErrorDataReceived, Sub(s, e)
                                             End Sub
        server.BeginErrorReadLine()
        ' Nothing polls the port. This fixed 1.5-second pause is all the time python gets to bind
        ' before a test connects.
        Threading.Thread.Sleep(1500)
    End Sub

    ''' <summary>Puts a file on the server, AES-128-CBC encrypted (zero IV, PKCS7) with the MD5 of the passphrase.</summary>
    Public Sub Post(ByVal name As String, ByVal content As Byte(), ByVal passphrase As String)
        Using aes As Aes = Aes.Create()
            ' MD5 yields 16 bytes, so the key is 128 bits.
            aes.Key = MD5.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(passphrase))
            ' New Byte(15) is 16 zero bytes, one AES block.
            aes.IV = New Byte(15) {}
            ' PKCS7 padding makes the 3-byte package one 16-byte block. A 16-byte input would
            ' become 32 bytes.
            File.WriteAllBytes(Path.Combine(Folder, name), aes.CreateEncryptor().TransformFinalBlock(content, 0, content.Length))
        End Using
    End Sub

    Public Shared Function VersionXml(ByVal version As String, ByVal notes As String) As Byte()
        ' Version and notes are inserted without escaping, so they must not contain < or &.
        Return Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><p:Case xmlns:p=""urn:sasicalc_case""><project><version>" & version & "</version><notes>" & notes & "</notes></project></p:Case>")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill throws InvalidOperationException once the process has exited. Catching it lets
        ' Dispose run twice, as the server-down test does.
        Try
            server.Kill()
            server.WaitForExit()
        Catch ex As InvalidOperationException
        End Try
        ' A second Dispose gets this far without error only because that test recreates the
        ' folder.
        Directory.Delete(Folder, True)
    End Sub
End Class
