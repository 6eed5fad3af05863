Imports System.IO
Imports System.Data.OleDb
Imports System.Web.Services
Imports PDFtoolkitX

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub printworkb(ByVal preview_form As Boolean)
        countkids()

        Dim font_heightb As Integer

        Dim stra As String, linea As String
        Dim ex As Integer
        Dim rand1 As String
        Dim xr1, yr1, xr2, yr2 As Integer
        Dim cd1 As New Collection
        On Error GoTo DoneError

        Dim errstr As String
        rand1 = ""

        Dim pagewidth As Integer
        pagewidth = 612
        '*******************************************

        With AxPdfBox1
            .LengthUnit = PDF_In_The_Box.TxLengthUnit.duPoints
            'Sets the Unit Measurement
            .FontName = "Arial"
            .FontSize = 12

        End With

        ' The print branch below loads this same path, so the two must stay in step.
        AxPdfBox1.FileName = sasifolder & "\client.pdf"
        AxPdfBox1.BeginDoc()

        If cbo_custody.Text = "Shared" OrElse cbo_custody.Text = "Shared (P1 & P2)- - -(Same Sex Parents)" Then
            FileOpen(45, Path.GetDirectoryName(Application.ExecutablePath) & "\sharedc.igx", OpenMode.Input)
        Else
            FileOpen(45, Path.GetDirectoryName(Application.ExecutablePath) & "\solec.igx", OpenMode.Input)
        End If

        ' Rnd(-1) reseeds the generator, so the Rnd() calls below give the same sequence on every
        ' run. Each non-blank line's key depends on how many non-blank lines come before it.
        ' Adding or removing a non-blank line in the layout file changes the keys of every later
        ' line.
        Rnd(-1)
        Do Until EOF(45)
            stra = LineInput(45)

            If Len(Trim(stra)) <> 0 Then
                ' Blank lines are skipped before this call, so they use no key. The key is a whole
                ' number from 1 to 1000, held as a string.
                rand1 = Int(Rnd() * 1000 + 1)
                linea = stra
                linea = DecryptText(linea, rand1)
                ' Fields are 1-based, and field 1 holds the record type: BPG, G, T, TB, DT or B.
                cd1 = fgetcsv(linea)
                If cd1(1) = "BPG" Then
                    AxPdfBox1.NewPage()   'start a new page
                End If
                If cd1(1) = "G" Then
                    AxPdfBox1.PenWidth = 1 'sets pen width
                    AxPdfBox1.PenColor = ColorTranslator.ToOle(Color.Black)
                    AxPdfBox1.MoveTo(CInt(cd1(2)), CInt(cd1(3)))
                    AxPdfBox1.LineTo(CInt(cd1(4)), CInt(cd1(5)))
                End If


                If cd1(1) = "T" Then
                    ' T records set no font of their own, so they use whatever size and bold
                    ' setting the last TB or DT record left.
                    font_heightb = AxPdfBox1.TextHeight(cd1(4))
                    ' Subtracting the text height makes the file's y the bottom edge of the text.
                    AxPdfBox1.TextOut(cd1(2), cd1(3) - font_heightb, cd1(4))

                End If

                If cd1(1) = "TB" Then
                    Dim strc As String, t As Integer, t2 As Integer
                    AxPdfBox1.BrushColor = RGB(0, 0, 0)
                    strc = Trim(cd1(5))    'Printing Text
                    ' Count includes the empty field that fgetcsv always appends. Fields 10 and 11
                    ' are read only when they can exist.
                    ex = cd1.Count  'if small the extended fields are omited 
                    If ex > 9 Then
                        ' A "d" in field 10 replaces the literal text with form data looked up by
                        ' field 11.
                        If cd1(10) = "d" Then
                            strc = get_formdata(cd1(11))
                        End If
                    End If
                    t = cd1(2)  ' x coordinate
                    t2 = cd1(3)  ' y coordinate
                    ' makes it  Bold 
                    If Trim(cd1(7)) = "b" Then
                        AxPdfBox1.FontBold = True 'sets the font as bold
                    Else
                        AxPdfBox1.FontBold = False
                    End If
                    AxPdfBox1.FontSize = Trim(cd1(6))
                    font_heightb = AxPdfBox1.TextHeight(strc)  'height of the line
                    Dim wit As Integer
                    wit = AxPdfBox1.TextWidth(strc)  'wit of the line
                    If Trim(cd1(9)) = "bc" Then     ' Allow center
                        ' Centring example: x 300 with width 80 starts the text at 260. Right
                        ' alignment would start it at 220.
                        t = t - (Int(wit / 2))
                    End If
                    If Trim(cd1(9)) = "br" Then     ' Allow right
                        t = t - wit
                    End If
                    ' Example: a text height of 15 raises the text by 12, so y sits near the
                    ' baseline rather than the top.
                    AxPdfBox1.TextOut(t, t2 - (font_heightb * 0.8), strc)
                End If

                If cd1(1) = "DT" Then
                    Dim strc As String, t, t2 As Integer
                    AxPdfBox1.BrushColor = RGB(0, 0, 0) 'changes color black
                    strc = Trim(cd1(5))    'Printing Text
                    ex = cd1.Count  'if small the extended fields are omited 
                    If ex > 9 Then
                        If cd1(10) = "d" Then
                            strc = get_formdata(cd1(11))
                        End If
                    End If
                    t = CInt(cd1(2))  ' x coordinate
                    t2 = CInt(cd1(3))  ' y coorinate

                    ' Make it bold
                    If Trim(cd1(7)) = "b" Then
                        AxPdfBox1.FontBold = True  'sets the font as bold
                    Else
                        AxPdfBox1.FontBold = False
                    End If

                    Dim lineheight As Short
                    lineheight = CShort(Trim(cd1(8)))
                    AxPdfBox1.FontSize = Trim(cd1(6))
                    font_heightb = AxPdfBox1.TextHeight(strc)  'height of the line
                    Dim wit As Integer
                    wit = AxPdfBox1.TextWidth(strc)  'wit of the line
                    If Trim(cd1(9)) = "bc" Then     ' Allow center
                        t = t - (Int(wit / 2))
                    End If
                    If Trim(cd1(9)) = "br" Then     ' Allow right
                        t = t - wit
                    End If
                    ' The box runs to 36 points (half an inch) short of the page's right edge,
                    ' with a height from field 8.
                    AxPdfBox1.DrawText(t, t2, pagewidth - 36, t2 + lineheight, _
                                       PDF_In_The_Box.TxAlignment.haLeft, PDF_In_The_Box.TxAlignment.vaTop, strc) 'draws a line of text
                End If
                If cd1(1) = "B" Then
                    AxPdfBox1.BrushStyle = PDF_In_The_Box.TxBrushStyle.bsSolid 'sets the brush solid
                    AxPdfBox1.BrushColor = RGB(0, 0, 0) 'sets color brush to black


                    If CInt(cd1(2)) > CInt(cd1(4)) Then
                        xr1 = CInt(cd1(4))
                        xr2 = CInt(cd1(2))
                    End If
                    If CInt(cd1(2)) < CInt(cd1(4)) Then
                        xr1 = CInt(cd1(2))
                        xr2 = CInt(cd1(4))
                    End If
                    If CInt(cd1(2)) = CInt(cd1(4)) Then
                        xr1 = CInt(cd1(2))
                        xr2 = CInt(cd1(4))
                    End If

                    If CInt(cd1(3)) > CInt(cd1(5)) Then
                        yr1 = CInt(cd1(5))
                        yr2 = CInt(cd1(3))
                    End If
                    If CInt(cd1(3)) < CInt(cd1(5)) Then
                        yr1 = CInt(cd1(3))
                        yr2 = CInt(cd1(5))
                    End If
                    If CInt(cd1(3)) = CInt(cd1(5)) Then
                        yr1 = CInt(cd1(3))
                        yr2 = CInt(cd1(5))
                    End If
                    AxPdfBox1.FrameRect(xr1, yr1, xr2, yr2) 'draws a frame with solid line

                End If

            End If
        Loop
        FileClose(45)

        ' The document must be ended before the print branch reads the file back.
        AxPdfBox1.EndDoc()

        If preview_form = True Then
            frmpreview.ShowDialog()
        Else
            'Prints the client copy to the default printer.
            '*********************************************************************
            Const accod As String = "YOUR-PDFTOOLKIT-LICENSE-KEY"
            ' Both the viewer and the document control get the license before the file is loaded.
            pdfviewer.ActivateLicense(accod)
            AxgtPDFDocumentX1.ActivateLicense(accod)

            AxgtPDFDocumentX1.LoadFromFile(sasifolder & "\client.pdf")
            ' The viewer is bound to the loaded document and activated before PrintDoc.
            Me.pdfviewer.PDFDocument = AxgtPDFDocumentX1.GetOcx()
            Me.pdfviewer.Active = True
            pdfviewer.PrintDoc()
            '-----------------------------
        End If

DoneError:
        ' This is also reached after a successful run, when Err.Number is 0. Any error shows a
        ' message and ends the whole application.
        If Err.Number <> 0 Then
            errstr = "Error # " & Str(Err.Number) & " was generated by " _
                     & Err.Source & Chr(13) & Err.Description
            MsgBox(errstr)
            End
        End If
    End Sub


    ''' <summary>
    ''' Only text inside quotes is kept, and commas outside quotes are ignored. Each closing quote
    ''' ends a field, so a field cannot contain a quote. Example: "G","1" gives G, 1 and a trailing
    ''' empty field.
    ''' </summary>
    Function fgetcsv(ByRef stra As String) As Collection
        ' Split a quoted, comma-separated line into its fields
        Dim quote As String, k As Short, f As Integer, max As Integer
        Dim bufferc As String = ""
        Dim FieldCollection As New Collection
        quote = Chr(34)
        k = 0
        max = Len(stra)
        For f = 1 To max
            ' Get each character of the input string, one at a time
            If Mid(stra, f, 1) = quote Then
                ' We found a quote
                ' Increment the quote counter
                k = k + 1

                ' If an even number of quotes have past, meaning we are at the end of
                ' one field and at the beginning of another
                If even(k) Then
                    ' Add a new member holding the accumulated string
                    FieldCollection.Add(clean(bufferc, Chr(34)))

                    ' Reset the accumulated string
                    bufferc = ""
                End If
            Else
                ' Check for odd number of quotes.  
                ' Odd number of quotes means that we are
                ' within a field, so add to the incoming
                ' character to the string
                If even(k) = False Then
                    bufferc = bufferc & Mid(stra, f, 1)
                End If
            End If
        Next f

        ' Add the last field
        FieldCollection.Add(clean(bufferc, Chr(34)))
        ' Then return the FieldCollection
        Return FieldCollection
    End Function

    ''' <summary>
    ''' Example: 3 gives False and 4 gives True.
    ''' </summary>
    Function even(ByRef num_in As Short) As Boolean
        ' check number entering to see if it is an even or odd number
        If Int(num_in / 2) = num_in / 2 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Removes every character equal to rid. An empty input returns an empty string.
    ''' </summary>
    Function clean(ByRef dirty As String, ByRef rid As String) As String
        Dim z As Object
        clean = ""
        For z = 1 To Len(dirty)
            If StrComp(Mid(dirty, z, 1), rid) <> 0 Then
                clean = clean & Mid(dirty, z, 1)
            End If
        Next z

    End Function

End Class
