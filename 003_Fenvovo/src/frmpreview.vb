' Shows client.pdf from the folder in sasifolder in an embedded PDF viewer, with menu items to
' step through pages, print and close. Load binds the document to the viewer and sizes the form.
' Each page move calls ShowPageRange, which refreshes the page label and then UpdateControls to
' set which step items are enabled. add_watermark works on its own copy of client.pdf in the
' executable's folder and is not called from this form's handlers.
Imports System.Drawing.Printing
Public Class frmpreview

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmpreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The working area leaves out the taskbar, so the centring below is relative to the usable
        ' screen.
        Dim rect As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' Both the viewer and the document are activated before the file is loaded and the two are
        ' linked.
        pdfviewer.ActivateLicense("PDFTOOLKIT-LICENSE-KEY")
        Me.pdfdoc.ActivateLicense("PDFTOOLKIT-LICENSE-KEY")
        Me.pdfdoc.LoadFromFile(sasifolder & "\client.pdf")
        Me.pdfviewer.PDFDocument = Me.pdfdoc.GetOcx
        Me.pdfviewer.Active = True
        ' Fractional sizes are rounded when assigned to the Integer properties: a 1920×1040 area
        ' gives 1209.6 → 1210 wide and 832 high, then Left = (1920 − 1210) / 2 = 355.
        Me.Width = rect.Width * 0.63
        Me.Height = rect.Height * 0.8
        PageToolStripMenuItem.Text = "Page :" & pdfviewer.PageNo.ToString & "/" & pdfdoc.GetPageCount
        Me.pdfviewer.Width = Me.Width * 0.99
        Me.pdfviewer.Height = Me.Height * 0.9
        Me.Left = (rect.Width - Me.Width) / 2
        Me.Top = (rect.Height - Me.Height) / 2
        Me.ShowPageRange()
        Call UpdateControls()
    End Sub



    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pdfviewer.Prior()
        ShowPageRange()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pdfviewer.Next()
        ShowPageRange()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub ShowPageRange()

        PageToolStripMenuItem.Text = "Page :" & pdfviewer.PageNo.ToString & "/" & pdfdoc.GetPageCount
        Me.UpdateControls()
    End Sub
    Private Sub UpdateControls()
        ' The three checks run in order, so a later match overrides an earlier one. For a one-page
        ' document, page 1 is also the last page: ToolStripMenuItem2 ends enabled and
        ' PrintToolStripMenuItem disabled.
        If pdfviewer.PageNo = 1 Then
            ToolStripMenuItem2.Enabled = False
            PrintToolStripMenuItem.Enabled = True
        End If
        If Not (pdfviewer.PageNo = pdfdoc.GetPageCount) And Not (pdfviewer.PageNo = 1) Then
            ToolStripMenuItem2.Enabled = True
            PrintToolStripMenuItem.Enabled = True

        End If
        If (pdfviewer.PageNo = pdfdoc.GetPageCount) Then
            ToolStripMenuItem2.Enabled = True
            PrintToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        pdfviewer.PrintDoc()
    End Sub

    Private Sub DoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoneToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub PageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Despite its name, this item advances one page, then refreshes the label and the enabled
    ''' states.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        pdfviewer.Next()
        ShowPageRange()
    End Sub

    ''' <summary>
    ''' Steps back one page. UpdateControls disables this item again on page 1.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        pdfviewer.Prior()
        ShowPageRange()
    End Sub
    ''' <summary>
    ''' Reads client.pdf from the executable's folder, stamps watermarkText at 45 degrees centred on the page,
    ''' and overwrites the same file.
    ''' </summary>
    Private Sub add_watermark(ByVal watermarkText As String)
        pdfviewer.ActivateLicense("PDFTOOLKIT-LICENSE-KEY")
        Me.pdfdoc.ActivateLicense("PDFTOOLKIT-LICENSE-KEY")
        Me.pdfdoc.LoadFromFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "client.pdf")
        ' The template comes from the loaded document. It is filled in and then passed back to
        ' InsertTextWatermark.
        Dim watermark As PDFtoolkitX.gtTextWatermarkTemplateX = pdfdoc.GetTextWatermark
        With watermark
            .Text = watermarkText
            .Angle = 45       'set angle to 45
            .Font.Name = "Arial"
            .Font.Size = 55
            .Font.Bold = True
            .TextColor = RGB(60, 60, 60)
            .RenderMode = PDFtoolkitX.TxgtRenderMode.rmFillText
            .Overlay = True
            .HorizPos = PDFtoolkitX.TxgtHorizontalPosition.hpcenter
            .VertPos = PDFtoolkitX.TxgtVerticalPosition.vpmiddle
            .WritingMode = PDFtoolkitX.TxgtWrtMode.wmHorizontal
        End With
        pdfdoc.InsertTextWatermark(watermark)
        pdfdoc.ShowSetupDialog = False
        ' Saves to the same path it loaded from, so the watermark replaces the file's earlier
        ' contents.
        Me.pdfdoc.SaveToFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "client.pdf")

    End Sub

End Class
