' Fenvovo reads and writes beside its executable, which under the test runner is the test host's.
' The fixture puts the program's data files there, does what Sub main does before the licence check
' (the footnote collection and the guideline tables), and afterwards removes all that the tests left there.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Fenvovo")>
Public Class FenvovoCollection
    Implements ICollectionFixture(Of ProgramFolder)
End Class

Public Class ProgramFolder
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(Application.ExecutablePath)
    Private ReadOnly before As String() = Directory.GetFileSystemEntries(Folder)

    Public Sub New()
        For Each name As String In {"mdtable2007.igx", "mdtables2010.igx", "solec.igx", "sharedc.igx", "landarex_version.xml", "Fenvovo.htm",
                                    "Short Form Financial.pdf", "Long_Form_Financial_82.pdf", "Short Form Financial 2016.pdf",
                                    "Long Form Financial 2016.pdf", "FL12-201.pdf", "FAQ.pdf"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name), True)
        Next
        Fenvovo.Module1.footnotes = New Collection
        Fenvovo.Module1.load_mdtable()
    End Sub

    ''' <summary>A fresh default Form1, loaded through its own Load handler.</summary>
    Public Shared Function NewForm1() As Fenvovo.Form1
        Fenvovo.My.MyProject.Forms.Form1 = Nothing
        Dim form As Fenvovo.Form1 = Fenvovo.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Fenvovo.My.MyProject.Forms.Form1 = Nothing
        For Each entry As String In Directory.GetFileSystemEntries(Folder)
            If Array.IndexOf(before, entry) < 0 Then
                If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
            End If
        Next
    End Sub
End Class
