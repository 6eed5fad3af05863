' Stand-in for the Chilkat .NET component library (Ftp2, Crypt2, Zip), which no package registry serves.
' Only the members the three programs call. Real work handed on to the FluentFTP package,
' System.Security.Cryptography and System.IO.Compression.
' UnlockComponent stands for the component vendor's own unlock of the library: any non-empty code is accepted.
Imports FluentFTP
Imports System.Security.Cryptography
Imports System.IO.Compression

Namespace Chilkat

    Public Class FtpPercentDoneEventArgs
        Inherits EventArgs
        Public Property PercentDone As Integer
    End Class

    Public Class Ftp2
        Public Event OnFtpPercentDone(ByVal sender As Object, ByVal args As FtpPercentDoneEventArgs)

        Public Property Hostname As String = ""
        Public Property Username As String = ""
        Public Property Password As String = ""
        Public Property Passive As Boolean = True
        Public Property ConnectTimeout As Integer = 30
        Public Property HeartbeatMs As Integer
        Public Property EnableEvents As Boolean
        Public Property AutoGetSizeForProgress As Boolean
        Public Property LastErrorText As String = ""
        Private client As FtpClient

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return Not String.IsNullOrEmpty(code)
        End Function

        Private Function Fail(ByVal ex As Exception) As Boolean
            LastErrorText = ex.Message
            Return False
        End Function

        Private Function Session() As FtpClient
            If client Is Nothing Then Throw New InvalidOperationException("Not connected")
            client.Config.DataConnectionType = If(Passive, FtpDataConnectionType.AutoPassive, FtpDataConnectionType.AutoActive)
            Return client
        End Function

        Public Function Connect() As Boolean
            Disconnect()
            Try
                client = New FtpClient(Hostname, Username, Password)
                client.Config.ConnectTimeout = ConnectTimeout * 1000
                client.Connect()
                LastErrorText = ""
                Return True
            Catch ex As Exception
                client = Nothing
                Return Fail(ex)
            End Try
        End Function

        ' A backslash path means the same path with forward slashes.
        Public Function ChangeRemoteDir(ByVal dir As String) As Boolean
            Try
                Session().SetWorkingDirectory(dir.Replace("\", "/"))
                Return True
            Catch ex As Exception
                Return Fail(ex)
            End Try
        End Function

        ' The size of a remote file, or -1 when it is absent.
        Public Function GetSizeByName(ByVal name As String) As Long
            Try
                Return Session().GetFileSize(name, -1)
            Catch ex As Exception
                Fail(ex)
                Return -1
            End Try
        End Function

        Public Function GetFile(ByVal remoteName As String, ByVal localPath As String) As Boolean
            Try
                Dim progress As Action(Of FtpProgress) = Nothing
                If EnableEvents Then
                    progress = Sub(p) RaiseEvent OnFtpPercentDone(Me, New FtpPercentDoneEventArgs With {.PercentDone = CInt(Math.Max(0, p.Progress))})
                End If
                If Session().DownloadFile(localPath, remoteName, FtpLocalExists.Overwrite, FtpVerify.None, progress) = FtpStatus.Success Then Return True
                LastErrorText = "Could not download " & remoteName
                Return False
            Catch ex As Exception
                Return Fail(ex.GetBaseException())
            End Try
        End Function

        Public Function Disconnect() As Boolean
            If client IsNot Nothing Then
                client.Dispose()
                client = Nothing
            End If
            Return True
        End Function
    End Class

    Public Class Crypt2
        Public Property CryptAlgorithm As String = "aes"
        Public Property KeyLength As Integer = 128
        Public Property SecretKey As Byte()
        Public Property LastErrorText As String = ""

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return Not String.IsNullOrEmpty(code)
        End Function

        ' The key is the MD5 of the passphrase's UTF-8 bytes.
        Public Function GenerateSecretKey(ByVal passphrase As String) As Byte()
            Using md5 As MD5 = MD5.Create()
                Return md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(passphrase))
            End Using
        End Function

        ' AES (KeyLength bits), CBC, zero IV, PKCS7 padding.
        Public Function CkDecryptFile(ByVal encFile As String, ByVal decFile As String) As Boolean
            Try
                Dim key(KeyLength \ 8 - 1) As Byte
                Array.Copy(SecretKey, key, Math.Min(SecretKey.Length, key.Length))
                Using aes As Aes = Aes.Create()
                    aes.KeySize = KeyLength
                    aes.Key = key
                    aes.IV = New Byte(15) {}
                    aes.Mode = CipherMode.CBC
                    aes.Padding = PaddingMode.PKCS7
                    Dim data As Byte() = File.ReadAllBytes(encFile)
                    Dim plain As Byte() = aes.CreateDecryptor().TransformFinalBlock(data, 0, data.Length)
                    File.WriteAllBytes(decFile, plain)
                End Using
                Return True
            Catch ex As Exception
                LastErrorText = ex.Message
                Return False
            End Try
        End Function

        Public Function SaveLastError(ByVal path As String) As Boolean
            File.WriteAllText(path, LastErrorText)
            Return True
        End Function
    End Class

    Public Class Zip
        Public Property LastErrorText As String = ""
        Private zipPath As String

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return Not String.IsNullOrEmpty(code)
        End Function

        Public Function OpenZip(ByVal path As String) As Boolean
            Try
                ZipFile.OpenRead(path).Dispose()
                zipPath = path
                Return True
            Catch ex As Exception
                LastErrorText = ex.Message
                Return False
            End Try
        End Function

        ' Extracts every entry into dir, overwriting files that are there.
        Public Function ExtractInto(ByVal dir As String) As Boolean
            Try
                Using archive As ZipArchive = ZipFile.OpenRead(zipPath)
                    For Each entry As ZipArchiveEntry In archive.Entries
                        Dim target As String = Path.Combine(dir, entry.FullName)
                        If entry.Name = "" Then
                            Directory.CreateDirectory(target)
                        Else
                            Directory.CreateDirectory(Path.GetDirectoryName(target))
                            entry.ExtractToFile(target, True)
                        End If
                    Next
                End Using
                Return True
            Catch ex As Exception
                LastErrorText = ex.Message
                Return False
            End Try
        End Function
    End Class

End Namespace
