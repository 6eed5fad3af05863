' Stand-in for the PDF toolkit ActiveX controls (AxPDFtoolkitX: document, viewer, printer) and its type
' libraries (PDFtoolkitX, PDFtoolkitLib). Mono has no ActiveX, so the controls are plain Controls.
' The document control reads, fills (AcroForm fields), stamps and writes PDF files with the PDFsharp
' package; the viewer and the printer draw nothing: the viewer keeps a page number within the
' document's pages and PrintDoc reports the print job on standard output.
Namespace PDFtoolkitLib

    ' The toolkit's COM type library; Fenvovo imports it but calls nothing from it.
    ' This type only makes the namespace exist.
    Public NotInheritable Class TypeLibrary
        Private Sub New()
        End Sub
    End Class

End Namespace

Namespace PDFtoolkitX

    Public Interface IgtFormFieldX
        Property FieldValue As String
    End Interface

    Public Enum TxgtRenderMode
        rmFillText
    End Enum

    Public Enum TxgtHorizontalPosition
        hpcenter
    End Enum

    Public Enum TxgtVerticalPosition
        vpmiddle
    End Enum

    Public Enum TxgtWrtMode
        wmHorizontal
    End Enum

    Public Class gtFontX
        Public Property Name As String = "Arial"
        Public Property Size As Double = 12
        Public Property Bold As Boolean
    End Class

    Public Class gtTextWatermarkTemplateX
        Public Property Text As String
        Public Property Angle As Double
        Public Property Font As New gtFontX
        Public Property TextColor As Integer
        Public Property RenderMode As TxgtRenderMode
        Public Property Overlay As Boolean
        Public Property HorizPos As TxgtHorizontalPosition
        Public Property VertPos As TxgtVerticalPosition
        Public Property WritingMode As TxgtWrtMode
    End Class

    Friend Class AcroFormField
        Implements IgtFormFieldX

        Private ReadOnly field As PdfSharp.Pdf.AcroForms.PdfAcroField

        Public Sub New(ByVal field As PdfSharp.Pdf.AcroForms.PdfAcroField)
            Me.field = field
        End Sub

        Public Property FieldValue As String Implements IgtFormFieldX.FieldValue
            Get
                Return field.Elements.GetString(PdfSharp.Pdf.AcroForms.PdfAcroField.Keys.V)
            End Get
            Set(ByVal value As String)
                If TypeOf field Is PdfSharp.Pdf.AcroForms.PdfTextField Then
                    CType(field, PdfSharp.Pdf.AcroForms.PdfTextField).Text = value
                Else
                    field.Elements.SetString(PdfSharp.Pdf.AcroForms.PdfAcroField.Keys.V, value)
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace AxPDFtoolkitX

    Public Class AxgtPDFDocumentX
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private doc As PdfSharp.Pdf.PdfDocument

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property OpenAfterSave As Boolean
        Public Property ShowSetupDialog As Boolean
        ' The path of the loaded file.
        Friend Property FileName As String

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' The toolkit's own licence: any key is accepted.
        Public Sub ActivateLicense(ByVal key As String)
        End Sub

        Public Sub LoadFromFile(ByVal name As String)
            FileName = HostPath(name)
            doc = PdfSharp.Pdf.IO.PdfReader.Open(FileName, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Modify)
        End Sub

        Public Function GetPageCount() As Integer
            Return doc.PageCount
        End Function

        ' Nothing when the form has no field of that name.
        Public Function GetFormFieldByName(ByVal name As String) As PDFtoolkitX.IgtFormFieldX
            UseFailsafeFonts()
            Dim field As PdfSharp.Pdf.AcroForms.PdfAcroField = doc.AcroForm?.Fields(name)
            If field Is Nothing Then Return Nothing
            Return New PDFtoolkitX.AcroFormField(field)
        End Function

        Public Sub SaveToFile(ByVal name As String)
            doc.Save(HostPath(name))
        End Sub

        ' The handle a viewer binds to.
        Public Function GetOcx() As Object
            Return Me
        End Function

        Public Function GetTextWatermark() As PDFtoolkitX.gtTextWatermarkTemplateX
            Return New PDFtoolkitX.gtTextWatermarkTemplateX()
        End Function

        ' Draws the text centred on every page, turned by Angle degrees (counter-clockwise).
        Public Sub InsertTextWatermark(ByVal watermark As PDFtoolkitX.gtTextWatermarkTemplateX)
            UseFailsafeFonts()
            Dim font As New PdfSharp.Drawing.XFont(watermark.Font.Name, watermark.Font.Size,
                If(watermark.Font.Bold, PdfSharp.Drawing.XFontStyleEx.Bold, PdfSharp.Drawing.XFontStyleEx.Regular))
            Dim brush As New PdfSharp.Drawing.XSolidBrush(ToXColor(watermark.TextColor))
            For Each page As PdfSharp.Pdf.PdfPage In doc.Pages
                Using gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page, PdfSharp.Drawing.XGraphicsPdfPageOptions.Append)
                    gfx.TranslateTransform(page.Width.Point / 2, page.Height.Point / 2)
                    gfx.RotateTransform(-watermark.Angle)
                    gfx.DrawString(watermark.Text, font, brush, 0, 0, PdfSharp.Drawing.XStringFormats.Center)
                End Using
            Next
        End Sub

    End Class

    Public Class AxgtPDFViewerX
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private document As AxgtPDFDocumentX

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property Active As Boolean
        Public ReadOnly Property PageNo As Integer

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' The toolkit's own licence: any key is accepted.
        Public Sub ActivateLicense(ByVal key As String)
        End Sub

        ' Binding a document (from its GetOcx) shows its first page.
        Public Property PDFDocument As Object
            Get
                Return document
            End Get
            Set(ByVal value As Object)
                document = CType(value, AxgtPDFDocumentX)
                _PageNo = 1
            End Set
        End Property

        Public Sub [Next]()
            If _PageNo < document.GetPageCount() Then _PageNo += 1
        End Sub

        Public Sub Prior()
            If _PageNo > 1 Then _PageNo -= 1
        End Sub

        Public Sub PrintDoc()
            System.Console.WriteLine("printed " & document.FileName & " (" & document.GetPageCount() & " pages)")
        End Sub

    End Class

    Public Class AxgtPDFPrinterX
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
