' Issue 7: File > Preview and File > Print draw the worksheet layout into client.pdf; the preview window pages through it.
<Collection("Fenvovo")>
Public Class WorksheetTests

    ''' <summary>The text pieces of each page of client.pdf (read back with PDFsharp), trimmed and joined by spaces.</summary>
    Private Shared Function PageTexts() As String()
        Dim pdf = PdfSharp.Pdf.IO.PdfReader.Open(Path.Combine(ProgramFolder.Folder, "client.pdf"), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Return pdf.Pages.Cast(Of PdfSharp.Pdf.PdfPage).Select(
            Function(p) String.Join(" ", Strings(PdfSharp.Pdf.Content.ContentReader.ReadContent(p)))).ToArray()
    End Function

    Private Shared Iterator Function Strings(ByVal item As PdfSharp.Pdf.Content.Objects.CObject) As IEnumerable(Of String)
        If TypeOf item Is PdfSharp.Pdf.Content.Objects.CString Then Yield CType(item, PdfSharp.Pdf.Content.Objects.CString).Value.Trim()
        Dim children As IEnumerable(Of PdfSharp.Pdf.Content.Objects.CObject) =
            If(TypeOf item Is PdfSharp.Pdf.Content.Objects.COperator, CType(item, PdfSharp.Pdf.Content.Objects.COperator).Operands, TryCast(item, PdfSharp.Pdf.Content.Objects.CSequence))
        If children IsNot Nothing Then
            For Each child In children
                For Each s In Strings(child) : Yield s : Next
            Next
        End If
    End Function

    Private Shared Function TypeCase(ByVal custody As Integer) As Fenvovo.Form1
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        form.cbo_custody.SelectedIndex = custody
        form.casenum.Text = "CAL-12345"
        form.plaintiff.Text = "Mary Smith" : form.defendant.Text = "John Smith"
        form.childn1.Text = "Ann Smith" : form.bday1.Text = "01/02/2015"
        form.Monthinc_m.Text = "4000" : form.Monthinc_d.Text = "6000"
        form.preparer.Text = "J. Clerk"
        Return form
    End Function

    Private Shared Function State(ByVal f As Fenvovo.frmpreview) As String
        Return f.PageToolStripMenuItem.Text & If(f.ToolStripMenuItem2.Enabled, " <", "") & If(f.PrintToolStripMenuItem.Enabled, " >", "")
    End Function

    <Fact>
    Public Sub PreviewOfASoleCaseWithANoteAndAComment()
        Dim form As Fenvovo.Form1 = TypeCase(1)
        Dim label As String = ""
        Try
            Using d As New Dialogs With {.OnDialog = Sub(f)
                                                         If TypeOf f Is Fenvovo.notescreen Then
                                                             CType(f, Fenvovo.notescreen).TextBox1.Text = "Pay stub of March"
                                                             CType(f, Fenvovo.notescreen).Button1.PerformClick()
                                                         ElseIf TypeOf f Is Fenvovo.comments_dialog Then
                                                             CType(f, Fenvovo.comments_dialog).TextBox1.Text = "Agreed at mediation"
                                                             CType(f, Fenvovo.comments_dialog).Button1.PerformClick()
                                                         Else
                                                             label = CType(f, Fenvovo.frmpreview).PageToolStripMenuItem.Text
                                                             CType(f, Fenvovo.frmpreview).DoneToolStripMenuItem.PerformClick()
                                                         End If
                                                     End Sub}
                form.Monthinc_m.Focus()
                form.btn_mif_m.PerformClick()
                form.addcomments.PerformClick()
                form.PreviewToolStripMenuItem.PerformClick()
                Assert.Empty(d.Messages)
            End Using
        Finally
            Fenvovo.Module1.footnotes = New Collection
        End Try

        Assert.Equal("Page :1/1", label)
        Dim page As String = Assert.Single(PageTexts())
        For Each expected In {"Child Support Worksheet - Sole Custody", "Case No.: CAL-12345", "Plaintiff Mary Smith Defendant John Smith",
                              "1. Ann Smith 01/02/2015", "1. Monthly actual income 4000 6000 10000 1 ",
                              "3. Percentage share of income 40% 60%", "4. Basic child support obligation (from the schedule) 500",
                              "6. Each parent's child support obligation 200 300", "8. Recommended child support order 300",
                              "Prepared by: J. Clerk", "Comments and notes: Agreed at mediation * 1 Pay stub of March"}
            Assert.Contains(expected, page)
        Next
    End Sub

    <Fact>
    Public Sub PreviewOfASharedCasePagesThroughAndPrints()
        Dim form As Fenvovo.Form1 = TypeCase(0)
        form.wrcce_m.Text = "300"
        Dim states As New List(Of String)
        Dim printed As New StringWriter
        Dim stdout As TextWriter = Console.Out
        Console.SetOut(printed)
        Try
            Using d As New Dialogs With {.OnDialog = Sub(f)
                                                         Dim preview = CType(f, Fenvovo.frmpreview)
                                                         states.Add(State(preview))
                                                         preview.PrintToolStripMenuItem.PerformClick()
                                                         states.Add(State(preview))
                                                         preview.PrintToolStripMenuItem.PerformClick()
                                                         states.Add(State(preview))
                                                         preview.ToolStripMenuItem2.PerformClick()
                                                         states.Add(State(preview))
                                                         preview.ToolStripMenuItem1.PerformClick()
                                                         preview.DoneToolStripMenuItem.PerformClick()
                                                     End Sub}
                form.PreviewToolStripMenuItem.PerformClick()
            End Using
        Finally
            Console.SetOut(stdout)
        End Try

        Assert.Equal({"Page :1/3 >", "Page :2/3 < >", "Page :3/3 <", "Page :2/3 < >"}, states)
        Assert.Equal("printed " & Path.Combine(ProgramFolder.Folder, "client.pdf") & " (3 pages)", printed.ToString().Trim())
        Dim pages As String() = PageTexts()
        For Each expected In {"Child Support Worksheet - Shared Custody", "Case No.: CAL-12345",
                              "6. Overnights with each parent 237 128", "9. Portion owed for time with the other parent 105 292",
                              "10. Net basic child support obligation 0 187", "12. Net adjustment for expenses (line L) 0 180",
                              "14. Recommended child support order 0 367"}
            Assert.Contains(expected, pages(0))
        Next
        For Each expected In {"A. Share of work-related child care expenses 120 180", "B. Child care paid above that share 180 0",
                              "L. Net adjustment owed (to line 12) 0 180"}
            Assert.Contains(expected, pages(1))
        Next
        Assert.Contains("Prepared by: J. Clerk", pages(2))
    End Sub

    <Fact>
    Public Sub PrintPrintsTheWorksheet()
        Dim form As Fenvovo.Form1 = ProgramFolder.NewForm1()
        Dim printed As New StringWriter
        Dim stdout As TextWriter = Console.Out
        Console.SetOut(printed)
        Try
            Using d As New Dialogs
                form.PrintToolStripMenuItem.PerformClick()
                Assert.Empty(d.Messages)
            End Using
        Finally
            Console.SetOut(stdout)
        End Try
        Assert.Equal("printed " & Path.Combine(ProgramFolder.Folder, "client.pdf") & " (3 pages)", printed.ToString().Trim())
    End Sub
End Class
