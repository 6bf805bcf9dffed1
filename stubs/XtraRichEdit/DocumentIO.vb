' Stand-in for the rich-edit library's import and export: HTML is read as text (tags dropped,
' paragraphs kept, pictures skipped), RTF is read and written, .docx is written through
' DocumentFormat.OpenXml and PDF is written directly (standard Helvetica, one PDF page per page).
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native
Imports W = DocumentFormat.OpenXml.Wordprocessing
Imports DocumentFormat.OpenXml.Packaging

Namespace DevExpress.XtraRichEdit

    Friend Module DocumentIO

        ' ---------------------------------------------------------------- loading

        Friend Sub LoadFile(ByVal oDoc As Document, ByVal sPath As String)
            Select Case Path.GetExtension(sPath).ToLowerInvariant()
                Case ".htm", ".html"
                    LoadFile(oDoc, sPath, DocumentFormat.Html)
                Case ".docx"
                    LoadFile(oDoc, sPath, DocumentFormat.OpenXml)
                ' In this stub any other extension is read as RTF when the text starts with {\rtf
                ' and as plain text otherwise; the library chooses the format by extension and
                ' also reads formats such as .doc.
                Case Else
                    Dim sText As String = File.ReadAllText(sPath)
                    If sText.StartsWith("{\rtf") Then
                        ReadRtf(oDoc, sText)
                    Else
                        oDoc.Reset(sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf))
                    End If
            End Select
        End Sub

        Friend Sub LoadFile(ByVal oDoc As Document, ByVal sPath As String, ByVal eFormat As DocumentFormat)
            Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read)
                LoadStream(oDoc, fs, eFormat)
            End Using
        End Sub

        Friend Sub LoadStream(ByVal oDoc As Document, ByVal oStream As Stream, ByVal eFormat As DocumentFormat)
            Select Case eFormat
                Case DocumentFormat.Html
                    Using sr As New StreamReader(oStream, Encoding.UTF8, True)
                        oDoc.Reset(HtmlToText(sr.ReadToEnd()))
                    End Using
                Case DocumentFormat.Rtf
                    Using sr As New StreamReader(oStream, Encoding.GetEncoding(28591), False)
                        ReadRtf(oDoc, sr.ReadToEnd())
                    End Using
                Case Else
                    ' Only HTML and RTF load here, so plain text and OpenXml throw, and a .docx
                    ' passed to LoadFile ends here too; the library loads both formats from a
                    ' stream.
                    Throw New NotImplementedException("Loading " & eFormat.ToString() & " documents is not written.")
            End Select
        End Sub

        ''' <summary>Plain paragraphs from HTML: head, scripts and styles dropped, block elements
        ''' and line breaks end paragraphs, table cells are separated by tabs, entities decoded.</summary>
        Friend Function HtmlToText(ByVal sHtml As String) As String
            Dim s As String = sHtml
            s = Regex.Replace(s, "<!--.*?-->", "", RegexOptions.Singleline)
            s = Regex.Replace(s, "<(head|script|style|title)\b.*?</\1\s*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\s+", " ")
            s = Regex.Replace(s, "<br\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</?(p|div|h[1-6]|li|tr|table|ul|ol|dl|dt|dd|blockquote|pre|hr|center|body|html|caption)\b[^>]*>", ChrW(1), RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</t[dh]\s*>\s*<t[dh]\b[^>]*>", vbTab, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = System.Net.WebUtility.HtmlDecode(s).Replace(ChrW(160), " ")
            ' A line break always ends a line (even an empty one); the text after the last break
            ' of a block, or a block without breaks, makes a paragraph only if it holds text.
            Dim oParas As New List(Of String)
            For Each sBlock As String In s.Split(ChrW(1))
                Dim sLines() As String = sBlock.Split(ChrW(10))
                For j As Integer = 0 To sLines.Length - 1
                    Dim sLine As String = sLines(j).Trim(" "c)
                    If j < sLines.Length - 1 OrElse sLine.Length > 0 Then oParas.Add(sLine)
                Next
            Next
            Return String.Join(vbLf, oParas)
        End Function

        Private ReadOnly mSkipDestinations As New HashSet(Of String)(New String() {
            "fonttbl", "colortbl", "stylesheet", "info", "pict", "object", "header", "footer", "headerl",
            "headerr", "headerf", "footerl", "footerr", "footerf", "fldinst", "themedata", "colorschememapping",
            "latentstyles", "datastore", "xmlnstbl", "listtable", "listoverridetable", "rsidtbl", "generator",
            "pgdsctbl", "shp", "nonshppict", "bkmkstart", "bkmkend", "xe", "tc"})

        ''' <summary>Reads the text (paragraphs, tabs, line breaks, characters) and the page
        ''' size and margins of an RTF document.</summary>
        Friend Sub ReadRtf(ByVal oDoc As Document, ByVal sRtf As String)
            Dim sb As New StringBuilder()
            Dim oStack As New Stack(Of Integer())
            Dim bSkip As Boolean = False
            Dim iUc As Integer = 1
            Dim iSkipChars As Integer = 0
            Dim dPaperW, dPaperH, dLeft, dRight, dTop, dBottom As Double
            Dim bLandscape As Boolean = False
            Dim oAnsi As Encoding = Ansi()
            Dim i As Integer = 0
            While i < sRtf.Length
                Dim c As Char = sRtf(i)
                If c = "{"c Then
                    oStack.Push(New Integer() {If(bSkip, 1, 0), iUc})
                    i += 1
                ElseIf c = "}"c Then
                    If oStack.Count > 0 Then
                        Dim a() As Integer = oStack.Pop()
                        bSkip = (a(0) = 1)
                        iUc = a(1)
                    End If
                    i += 1
                ElseIf c = "\"c AndAlso i + 1 < sRtf.Length Then
                    Dim n As Char = sRtf(i + 1)
                    If Char.IsLetter(n) Then
                        Dim j As Integer = i + 1
                        While j < sRtf.Length AndAlso Char.IsLetter(sRtf(j))
                            j += 1
                        End While
                        Dim sWord As String = sRtf.Substring(i + 1, j - i - 1)
                        Dim k As Integer = j
                        If k < sRtf.Length AndAlso (sRtf(k) = "-"c OrElse Char.IsDigit(sRtf(k))) Then
                            k += 1
                            While k < sRtf.Length AndAlso Char.IsDigit(sRtf(k))
                                k += 1
                            End While
                        End If
                        Dim bHasParam As Boolean = k > j
                        Dim iParam As Integer = 0
                        If bHasParam Then Integer.TryParse(sRtf.Substring(j, k - j), iParam)
                        If k < sRtf.Length AndAlso sRtf(k) = " "c Then k += 1
                        i = k
                        If mSkipDestinations.Contains(sWord) Then
                            bSkip = True
                        ElseIf Not bSkip Then
                            If iSkipChars > 0 AndAlso sWord <> "u" Then iSkipChars = 0
                            Select Case sWord
                                Case "par", "line", "sect", "page", "row"
                                    sb.Append(vbLf)
                                Case "tab", "cell"
                                    sb.Append(vbTab)
                                Case "u"
                                    sb.Append(ChrW(If(iParam < 0, iParam + 65536, iParam)))
                                    iSkipChars = iUc
                                Case "uc"
                                    iUc = iParam
                                Case "emdash"
                                    sb.Append(ChrW(&H2014))
                                Case "endash"
                                    sb.Append(ChrW(&H2013))
                                Case "bullet"
                                    sb.Append(ChrW(&H2022))
                                Case "lquote"
                                    sb.Append(ChrW(&H2018))
                                Case "rquote"
                                    sb.Append(ChrW(&H2019))
                                Case "ldblquote"
                                    sb.Append(ChrW(&H201C))
                                Case "rdblquote"
                                    sb.Append(ChrW(&H201D))
                                Case "paperw"
                                    dPaperW = iParam / 1440.0
                                Case "paperh"
                                    dPaperH = iParam / 1440.0
                                Case "margl"
                                    dLeft = iParam / 1440.0
                                Case "margr"
                                    dRight = iParam / 1440.0
                                Case "margt"
                                    dTop = iParam / 1440.0
                                Case "margb"
                                    dBottom = iParam / 1440.0
                                Case "landscape"
                                    bLandscape = True
                            End Select
                        End If
                    Else
                        i += 2
                        Select Case n
                            Case "*"c
                                bSkip = True
                            Case "'"c
                                If i + 2 <= sRtf.Length AndAlso Not bSkip Then
                                    Dim b As Integer
                                    If Integer.TryParse(sRtf.Substring(i, 2), Globalization.NumberStyles.HexNumber, Nothing, b) Then
                                        If iSkipChars > 0 Then
                                            iSkipChars -= 1
                                        Else
                                            sb.Append(oAnsi.GetString(New Byte() {CByte(b)}))
                                        End If
                                    End If
                                End If
                                i += 2
                            Case "~"c
                                If Not bSkip Then sb.Append(" ")
                            Case "_"c
                                If Not bSkip Then sb.Append("-")
                            Case ChrW(10), ChrW(13)
                                If Not bSkip Then sb.Append(vbLf)
                            Case "\"c, "{"c, "}"c
                                If Not bSkip Then
                                    If iSkipChars > 0 Then iSkipChars -= 1 Else sb.Append(n)
                                End If
                        End Select
                    End If
                Else
                    If c <> ChrW(10) AndAlso c <> ChrW(13) AndAlso Not bSkip Then
                        If iSkipChars > 0 Then iSkipChars -= 1 Else sb.Append(c)
                    End If
                    i += 1
                End If
            End While
            Dim sText As String = sb.ToString()
            If sText.EndsWith(vbLf) Then sText = sText.Substring(0, sText.Length - 1)
            oDoc.Reset(sText)
            Dim oSection As Section = oDoc.Sections(0)
            If dPaperW > 0 AndAlso dPaperH > 0 Then
                If Math.Abs(dPaperW - 210.0 / 25.4) < 0.05 OrElse Math.Abs(dPaperH - 210.0 / 25.4) < 0.05 Then oSection.Page.PaperKind = Global.DevExpress.Drawing.Printing.DXPaperKind.A4
                oSection.Page.WidthInches = If(bLandscape, Math.Max(dPaperW, dPaperH), dPaperW)
                oSection.Page.HeightInches = If(bLandscape, Math.Min(dPaperW, dPaperH), dPaperH)
            End If
            If dLeft > 0 Then oSection.Margins.LeftInches = dLeft
            If dRight > 0 Then oSection.Margins.RightInches = dRight
            If dTop > 0 Then oSection.Margins.TopInches = dTop
            If dBottom > 0 Then oSection.Margins.BottomInches = dBottom
            oDoc.Changed()
        End Sub

        Private Function Ansi() As Encoding
            Try
                Return Encoding.GetEncoding(1252)
            Catch ex As Exception
                Return Encoding.GetEncoding(28591)
            End Try
        End Function

        ' ---------------------------------------------------------------- saving

        Friend Sub SaveFile(ByVal oDoc As Document, ByVal sPath As String, ByVal eFormat As DocumentFormat)
            Using fs As New FileStream(sPath, FileMode.Create, FileAccess.ReadWrite)
                SaveStream(oDoc, fs, eFormat)
            End Using
        End Sub

        Friend Sub SaveStream(ByVal oDoc As Document, ByVal oStream As Stream, ByVal eFormat As DocumentFormat)
            Select Case eFormat
                Case DocumentFormat.Rtf
                    Dim bytes() As Byte = Encoding.ASCII.GetBytes(WriteRtf(oDoc))
                    oStream.Write(bytes, 0, bytes.Length)
                Case DocumentFormat.OpenXml
                    WriteDocx(oDoc, oStream)
                Case Else
                    ' Only RTF and .docx are written by this stub, so plain text, HTML and the
                    ' other formats throw; the library saves those formats as well.
                    Throw New NotImplementedException("Saving " & eFormat.ToString() & " documents is not written.")
            End Select
        End Sub

        Private Function RtfEscape(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each c As Char In s
                Select Case c
                    Case "\"c, "{"c, "}"c
                        sb.Append("\"c).Append(c)
                    Case ChrW(9)
                        sb.Append("\tab ")
                    Case ChrW(10)
                        sb.Append("\par" & vbCrLf)
                    Case Else
                        If AscW(c) < 128 Then
                            sb.Append(c)
                        Else
                            sb.Append("\u").Append(CShort(If(AscW(c) > 32767, AscW(c) - 65536, AscW(c)))).Append("?")
                        End If
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Function Twips(ByVal dInches As Double) As Integer
            Return CInt(Math.Round(dInches * 1440.0))
        End Function

        ''' <summary>The document as RTF: page settings, the first section's footer (with its
        ''' formatting and PAGE fields) and the text.</summary>
        Friend Function WriteRtf(ByVal oDoc As Document) As String
            Dim oSection As Section = oDoc.Sections(0)
            Dim sb As New StringBuilder()
            Dim oFooter As SubDocument = oSection.Footer
            Dim oProps As CharacterProperties = If(oFooter IsNot Nothing, oFooter.MergedCharacters(), Nothing)
            Dim sFooterFont As String = If(oProps IsNot Nothing AndAlso oProps.FontName IsNot Nothing, oProps.FontName, PageLayouter.BodyFontName)
            sb.Append("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fswiss " & PageLayouter.BodyFontName & ";}{\f1\fswiss " & RtfEscape(sFooterFont) & ";}}")
            Dim oColor As System.Drawing.Color = If(oProps IsNot Nothing, oProps.ForeColor.GetValueOrDefault(System.Drawing.Color.Black), System.Drawing.Color.Black)
            sb.Append("{\colortbl;\red" & oColor.R & "\green" & oColor.G & "\blue" & oColor.B & ";}" & vbCrLf)
            sb.Append("\paperw" & Twips(oSection.Page.WidthInches) & "\paperh" & Twips(oSection.Page.HeightInches))
            sb.Append("\margl" & Twips(oSection.Margins.LeftInches) & "\margr" & Twips(oSection.Margins.RightInches))
            sb.Append("\margt" & Twips(oSection.Margins.TopInches) & "\margb" & Twips(oSection.Margins.BottomInches))
            If oSection.Page.WidthInches > oSection.Page.HeightInches Then sb.Append("\landscape")
            sb.Append(vbCrLf & "\sectd")
            If oSection.DifferentFirstPage Then sb.Append("\titlepg")
            If oFooter IsNot Nothing Then
                sb.Append("{\footer\pard\plain")
                If oFooter.MergedAlignment() = ParagraphAlignment.Center Then sb.Append("\qc")
                sb.Append("\f1\cf1\fs" & CInt(oProps.FontSize.GetValueOrDefault(PageLayouter.BodyFontSize) * 2))
                If oProps.Bold.GetValueOrDefault(False) Then sb.Append("\b")
                sb.Append(" ")
                Dim sFooter As String = oFooter.Text.ToString()
                Dim oFields As New List(Of Field)(oFooter.Fields)
                oFields.Sort(Function(a, b) a.Position.CompareTo(b.Position))
                Dim iPos As Integer = 0
                For Each oField As Field In oFields
                    Dim iAt As Integer = Math.Min(oField.Position, sFooter.Length)
                    sb.Append(RtfEscape(sFooter.Substring(iPos, iAt - iPos)))
                    sb.Append("{\field{\*\fldinst " & RtfEscape(oField.Code) & "}{\fldrslt " & oField.Result(1) & "}}")
                    iPos = iAt
                Next
                sb.Append(RtfEscape(sFooter.Substring(iPos)))
                sb.Append("\par}" & vbCrLf)
            End If
            ' Every body paragraph is written in the body font and size with no paragraph
            ' formatting; the library's RTF export writes each run's and each paragraph's own
            ' formatting.
            sb.Append("\pard\plain\f0\fs" & CInt(PageLayouter.BodyFontSize * 2) & " ")
            sb.Append(RtfEscape(oDoc.Text.ToString()))
            sb.Append("\par" & vbCrLf & "}")
            Return sb.ToString()
        End Function

        Private Function XmlSafe(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each c As Char In s
                If c = ChrW(9) OrElse AscW(c) >= 32 AndAlso AscW(c) <> &HFFFE AndAlso AscW(c) <> &HFFFF Then sb.Append(c)
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Runs for a piece of text, tabs as tab marks.</summary>
        Private Function TextRuns(ByVal sText As String, ByVal oRunProps As Func(Of W.RunProperties)) As List(Of W.Run)
            Dim oRuns As New List(Of W.Run)
            If sText.Length = 0 Then Return oRuns
            Dim oRun As New W.Run()
            If oRunProps IsNot Nothing Then oRun.AppendChild(oRunProps())
            Dim sParts() As String = XmlSafe(sText).Split(ChrW(9))
            For i As Integer = 0 To sParts.Length - 1
                If i > 0 Then oRun.AppendChild(New W.TabChar())
                If sParts(i).Length > 0 Then oRun.AppendChild(New W.Text(sParts(i)) With {.Space = Global.DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve})
            Next
            oRuns.Add(oRun)
            Return oRuns
        End Function

        ''' <summary>The document as a Word (.docx) file: one paragraph per paragraph, the page
        ''' size and margins, and the first section's footer with its PAGE fields.</summary>
        Friend Sub WriteDocx(ByVal oDoc As Document, ByVal oStream As Stream)
            Dim oSection As Section = oDoc.Sections(0)
            Using oWord As WordprocessingDocument = WordprocessingDocument.Create(oStream, Global.DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                Dim oMain As MainDocumentPart = oWord.AddMainDocumentPart()
                Dim oBody As New W.Body()
                Dim fBodyProps As Func(Of W.RunProperties) = Function() New W.RunProperties(
                    New W.RunFonts() With {.Ascii = PageLayouter.BodyFontName, .HighAnsi = PageLayouter.BodyFontName},
                    New W.FontSize() With {.Val = CInt(PageLayouter.BodyFontSize * 2).ToString()})
                For Each sPara As String In oDoc.Text.ToString().Split(ChrW(10))
                    Dim oPara As New W.Paragraph()
                    For Each oRun As W.Run In TextRuns(sPara, fBodyProps)
                        oPara.AppendChild(oRun)
                    Next
                    oBody.AppendChild(oPara)
                Next
                Dim oSectPr As New W.SectionProperties()
                Dim oFooter As SubDocument = oSection.Footer
                If oFooter IsNot Nothing Then
                    Dim oFooterPart As FooterPart = oMain.AddNewPart(Of FooterPart)()
                    Dim oProps As CharacterProperties = oFooter.MergedCharacters()
                    Dim fFooterProps As Func(Of W.RunProperties) = Function()
                                                                       Dim rp As New W.RunProperties()
                                                                       If oProps.Bold.GetValueOrDefault(False) Then rp.AppendChild(New W.Bold())
                                                                       Dim sFont As String = If(oProps.FontName, PageLayouter.BodyFontName)
                                                                       rp.AppendChild(New W.RunFonts() With {.Ascii = sFont, .HighAnsi = sFont})
                                                                       If oProps.ForeColor.HasValue Then
                                                                           Dim c As System.Drawing.Color = oProps.ForeColor.Value
                                                                           rp.AppendChild(New W.Color() With {.Val = String.Format("{0:X2}{1:X2}{2:X2}", c.R, c.G, c.B)})
                                                                       End If
                                                                       rp.AppendChild(New W.FontSize() With {.Val = CInt(oProps.FontSize.GetValueOrDefault(PageLayouter.BodyFontSize) * 2).ToString()})
                                                                       Return rp
                                                                   End Function
                    Dim oPara As New W.Paragraph()
                    If oFooter.MergedAlignment() = ParagraphAlignment.Center Then
                        oPara.AppendChild(New W.ParagraphProperties(New W.Justification() With {.Val = W.JustificationValues.Center}))
                    End If
                    ' Line breaks in the footer become spaces, so the footer is always one
                    ' paragraph in this stub; the library keeps each footer paragraph.
                    Dim sFooter As String = oFooter.Text.ToString().Replace(vbLf, " ")
                    Dim oFields As New List(Of Field)(oFooter.Fields)
                    oFields.Sort(Function(a, b) a.Position.CompareTo(b.Position))
                    Dim iPos As Integer = 0
                    For Each oField As Field In oFields
                        Dim iAt As Integer = Math.Min(oField.Position, sFooter.Length)
                        For Each oRun As W.Run In TextRuns(sFooter.Substring(iPos, iAt - iPos), fFooterProps)
                            oPara.AppendChild(oRun)
                        Next
                        Dim oSimple As New W.SimpleField() With {.Instruction = " " & oField.Code & " "}
                        For Each oRun As W.Run In TextRuns(oField.Result(1), fFooterProps)
                            oSimple.AppendChild(oRun)
                        Next
                        oPara.AppendChild(oSimple)
                        iPos = iAt
                    Next
                    For Each oRun As W.Run In TextRuns(sFooter.Substring(iPos), fFooterProps)
                        oPara.AppendChild(oRun)
                    Next
                    oFooterPart.Footer = New W.Footer(oPara)
                    oSectPr.AppendChild(New W.FooterReference() With {.Type = W.HeaderFooterValues.Default, .Id = oMain.GetIdOfPart(oFooterPart)})
                End If
                oSectPr.AppendChild(New W.PageSize() With {.Width = CUInt(Twips(oSection.Page.WidthInches)), .Height = CUInt(Twips(oSection.Page.HeightInches))})
                oSectPr.AppendChild(New W.PageMargin() With {
                    .Left = CUInt(Twips(oSection.Margins.LeftInches)), .Right = CUInt(Twips(oSection.Margins.RightInches)),
                    .Top = Twips(oSection.Margins.TopInches), .Bottom = Twips(oSection.Margins.BottomInches),
                    .Header = 720UI, .Footer = CUInt(Twips(oSection.Margins.BottomInches / 2)), .Gutter = 0UI})
                If oSection.DifferentFirstPage Then oSectPr.AppendChild(New W.TitlePage())
                oBody.AppendChild(oSectPr)
                oMain.Document = New W.Document(oBody)
                oMain.Document.Save()
            End Using
        End Sub

        ' ---------------------------------------------------------------- PDF

        ''' <summary>A character as a WinAnsi (code page 1252) byte in a PDF string; '?' where none.</summary>
        Private Function PdfChar(ByVal c As Char) As String
            Dim iCode As Integer = AscW(c)
            Select Case iCode
                Case &H20AC : iCode = &H80
                Case &H201A : iCode = &H82
                Case &H2026 : iCode = &H85
                Case &H2018 : iCode = &H91
                Case &H2019 : iCode = &H92
                Case &H201C : iCode = &H93
                Case &H201D : iCode = &H94
                Case &H2022 : iCode = &H95
                Case &H2013 : iCode = &H96
                Case &H2014 : iCode = &H97
                Case &H2122 : iCode = &H99
                Case 9 : iCode = 32
            End Select
            ' The standard Helvetica fonts are not embedded and use WinAnsi only, so any other
            ' character is written as '?'. This includes a C1 control such as U+0080, where iCode
            ' is unchanged and lies in 0x80–0x9F. The library's PDF export embeds fonts, so it can
            ' show such characters.
            If iCode > 255 OrElse (iCode >= &H80 AndAlso iCode < &HA0 AndAlso AscW(c) = iCode) OrElse iCode < 32 Then Return "?"
            If c = "("c OrElse c = ")"c OrElse c = "\"c Then Return "\" & c
            If iCode < 128 Then Return ChrW(iCode)
            Return "\" & Convert.ToString(iCode, 8)
        End Function

        Private Function PdfString(ByVal s As String) As String
            Dim sb As New StringBuilder("(")
            For Each c As Char In s
                sb.Append(PdfChar(c))
            Next
            Return sb.Append(")").ToString()
        End Function

        Private Function Num(ByVal d As Double) As String
            Return d.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The pages as laid out, written as PDF: body lines in Helvetica, the footer (with
        ''' page numbers) in Helvetica or Helvetica-Bold. Pictures are not written.</summary>
        Friend Sub WritePdf(ByVal oDoc As Document, ByVal sPath As String)
            Dim oPages As List(Of PageInfo) = PageLayouter.Paginate(oDoc)
            Dim oSection As Section = oDoc.Sections(0)
            Dim dW As Double = oSection.Page.WidthInches * 72.0
            Dim dH As Double = oSection.Page.HeightInches * 72.0
            Dim dLeft As Double = oSection.Margins.LeftInches * 72.0
            Dim dRight As Double = oSection.Margins.RightInches * 72.0
            Dim dTop As Double = oSection.Margins.TopInches * 72.0
            Dim dBottom As Double = oSection.Margins.BottomInches * 72.0
            Dim oObjects As New List(Of String)
            ' 1 catalog, 2 page tree, 3 Helvetica, 4 Helvetica-Bold, then a page and its content per page.
            oObjects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim sKids As New StringBuilder()
            For i As Integer = 0 To oPages.Count - 1
                sKids.Append(5 + i * 2).Append(" 0 R ")
            Next
            oObjects.Add("<< /Type /Pages /Kids [" & sKids.ToString() & "] /Count " & oPages.Count & " >>")
            oObjects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            oObjects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            Using g As System.Drawing.Graphics = PageLayouter.NewMeasureGraphics(), oBodyFont As System.Drawing.Font = PageLayouter.NewFont(PageLayouter.BodyFontName, PageLayouter.BodyFontSize)
                Dim dLine As Double = PageLayouter.LineHeight(oBodyFont)
                Dim dAscent As Double = PageLayouter.BodyFontSize * 0.8
                For i As Integer = 0 To oPages.Count - 1
                    Dim sc As New StringBuilder()
                    sc.Append("BT /F1 " & Num(PageLayouter.BodyFontSize) & " Tf" & vbLf)
                    Dim y As Double = dTop
                    For Each oLine As LineInfo In oPages(i).Lines
                        If oLine.Text.Length > 0 Then
                            sc.Append("1 0 0 1 " & Num(dLeft) & " " & Num(dH - y - dAscent) & " Tm " & PdfString(oLine.Text) & " Tj" & vbLf)
                        End If
                        y += dLine
                    Next
                    sc.Append("ET" & vbLf)
                    Dim oFooter As SubDocument = PageLayouter.PageFooter(oDoc, i)
                    If oFooter IsNot Nothing Then
                        Dim oProps As CharacterProperties = oFooter.MergedCharacters()
                        Dim sFooter As String = oFooter.TextForPage(i + 1).Replace(vbLf, " ")
                        Using oFont As System.Drawing.Font = PageLayouter.FooterFont(oProps)
                            Dim dSize As Double = oFont.Size
                            Dim dWidth As Double = PageLayouter.TextWidth(g, sFooter, oFont)
                            Dim x As Double = dLeft
                            If oFooter.MergedAlignment() = ParagraphAlignment.Center Then x = dLeft + (dW - dLeft - dRight - dWidth) / 2
                            Dim yTop As Double = dH - dBottom + (dBottom - PageLayouter.LineHeight(oFont)) / 2
                            Dim c As System.Drawing.Color = oProps.ForeColor.GetValueOrDefault(System.Drawing.Color.Black)
                            sc.Append(Num(c.R / 255.0) & " " & Num(c.G / 255.0) & " " & Num(c.B / 255.0) & " rg" & vbLf)
                            sc.Append("BT /" & If(oProps.Bold.GetValueOrDefault(False), "F2", "F1") & " " & Num(dSize) & " Tf 1 0 0 1 " & Num(x) & " " & Num(dH - yTop - dSize * 0.8) & " Tm " & PdfString(sFooter) & " Tj ET" & vbLf)
                        End Using
                    End If
                    Dim sContent As String = sc.ToString()
                    oObjects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(dW) & " " & Num(dH) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + i * 2) & " 0 R >>")
                    oObjects.Add("<< /Length " & sContent.Length & " >>" & vbLf & "stream" & vbLf & sContent & "endstream")
                Next
            End Using
            Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
            Dim oOffsets As New List(Of Integer)
            For i As Integer = 0 To oObjects.Count - 1
                oOffsets.Add(sb.Length)
                sb.Append(i + 1).Append(" 0 obj" & vbLf).Append(oObjects(i)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim iXref As Integer = sb.Length
            sb.Append("xref" & vbLf & "0 " & (oObjects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each iOffset As Integer In oOffsets
                sb.Append(iOffset.ToString("0000000000")).Append(" 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size " & (oObjects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & iXref & vbLf & "%%EOF" & vbLf)
            File.WriteAllBytes(sPath, Encoding.ASCII.GetBytes(sb.ToString()))
        End Sub

    End Module

End Namespace
