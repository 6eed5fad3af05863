' Stand-in for the "PDF In The Box" ActiveX PDF writer: the control AxPDF_In_The_Box.AxPdfBox and its
' enums in PDF_In_The_Box. Mono has no ActiveX, so this is a plain Control; the drawing is handed on to
' the PDFsharp package. Units are points, origin top-left, US Letter pages (612 x 792).
' BeginDoc starts the document with its first page; NewPage adds each further page.
Namespace PDF_In_The_Box

    Public Enum TxLengthUnit
        duPoints
    End Enum

    Public Enum TxAlignment
        haLeft
        vaTop
    End Enum

    Public Enum TxBrushStyle
        bsSolid
    End Enum

End Namespace

Namespace AxPDF_In_The_Box

    Public Class AxPdfBox
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private doc As PdfSharp.Pdf.PdfDocument
        Private gfx As PdfSharp.Drawing.XGraphics
        Private penX, penY As Double

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property FileName As String
        Public Property LengthUnit As PDF_In_The_Box.TxLengthUnit
        Public Property FontName As String = "Arial"
        Public Property FontSize As Double = 12
        Public Property FontBold As Boolean
        Public Property PenWidth As Double = 1
        Public Property PenColor As Integer
        Public Property BrushColor As Integer
        Public Property BrushStyle As PDF_In_The_Box.TxBrushStyle

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub BeginDoc()
            doc = New PdfSharp.Pdf.PdfDocument()
            NewPage()
        End Sub

        Public Sub NewPage()
            If gfx IsNot Nothing Then gfx.Dispose()
            Dim page As PdfSharp.Pdf.PdfPage = doc.AddPage()
            page.Size = PdfSharp.PageSize.Letter
            gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        End Sub

        Public Sub EndDoc()
            gfx.Dispose()
            gfx = Nothing
            doc.Save(HostPath(FileName))
            doc = Nothing
        End Sub

        Public Sub MoveTo(ByVal x As Double, ByVal y As Double)
            penX = x
            penY = y
        End Sub

        Public Sub LineTo(ByVal x As Double, ByVal y As Double)
            gfx.DrawLine(New PdfSharp.Drawing.XPen(ToXColor(PenColor), PenWidth), penX, penY, x, y)
            MoveTo(x, y)
        End Sub

        Public Sub FrameRect(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            gfx.DrawRectangle(New PdfSharp.Drawing.XPen(ToXColor(BrushColor), 1), x1, y1, x2 - x1, y2 - y1)
        End Sub

        ' (x, y) is the top-left corner of the text.
        Public Sub TextOut(ByVal x As Double, ByVal y As Double, ByVal text As String)
            If String.IsNullOrEmpty(text) Then Return
            gfx.DrawString(text, CurrentFont(), New PdfSharp.Drawing.XSolidBrush(ToXColor(BrushColor)), x, y,
                           PdfSharp.Drawing.XStringFormats.TopLeft)
        End Sub

        ' Wraps the text inside the box; lines that do not fit in its height are left out.
        Public Sub DrawText(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                            ByVal horizontal As PDF_In_The_Box.TxAlignment, ByVal vertical As PDF_In_The_Box.TxAlignment,
                            ByVal text As String)
            If String.IsNullOrEmpty(text) Then Return
            Dim formatter As New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
            formatter.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            formatter.DrawString(text, CurrentFont(), New PdfSharp.Drawing.XSolidBrush(ToXColor(BrushColor)),
                                 New PdfSharp.Drawing.XRect(x1, y1, x2 - x1, y2 - y1), PdfSharp.Drawing.XStringFormats.TopLeft)
        End Sub

        Public Function TextWidth(ByVal text As String) As Double
            If String.IsNullOrEmpty(text) Then Return 0
            If gfx IsNot Nothing Then Return gfx.MeasureString(text, CurrentFont()).Width
            Using measure As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.CreateMeasureContext(
                    New PdfSharp.Drawing.XSize(612, 792), PdfSharp.Drawing.XGraphicsUnit.Point, PdfSharp.Drawing.XPageDirection.Downwards)
                Return measure.MeasureString(text, CurrentFont()).Width
            End Using
        End Function

        ' The line height of the current font, whatever the text.
        Public Function TextHeight(ByVal text As String) As Double
            Return CurrentFont().GetHeight()
        End Function

        ' Opens FileName with the system's viewer: the desktop's opener, xdg-open, called directly
        ' because Mono's shell execute (Process.Start(file)) never reaches it.
        Public Shadows Sub Show()
            Dim opener As New System.Diagnostics.ProcessStartInfo("xdg-open", """" & HostPath(FileName) & """")
            opener.UseShellExecute = False
            System.Diagnostics.Process.Start(opener).WaitForExit()
        End Sub

        Private Function CurrentFont() As PdfSharp.Drawing.XFont
            UseFailsafeFonts()
            Return New PdfSharp.Drawing.XFont(FontName, FontSize,
                If(FontBold, PdfSharp.Drawing.XFontStyleEx.Bold, PdfSharp.Drawing.XFontStyleEx.Regular))
        End Function

    End Class

End Namespace

' What both PDF stand-ins (this file and PDFtoolkitX.vb) need from PDFsharp and the host.
Friend Module PdfSharpHost

    ' PDFsharp finds no system fonts by itself here: use its failsafe resolver unless one is set.
    Friend Sub UseFailsafeFonts()
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
            PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
        End If
    End Sub

    Friend Function ToXColor(ByVal oleColor As Integer) As PdfSharp.Drawing.XColor
        Dim c As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(oleColor)
        Return PdfSharp.Drawing.XColor.FromArgb(c.R, c.G, c.B)
    End Function

    ' The callers build Windows paths ("folder\file.pdf").
    Friend Function HostPath(ByVal name As String) As String
        Return name.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
    End Function

End Module
