' Stand-in for the rich-edit page layout API (namespace API.Layout) and the page layout behind
' it: the text is broken into lines and pages from the first section's paper size and margins,
' and pages are drawn (body, footer with page numbers, footer pictures) for preview and print.
Imports System.Drawing
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraRichEdit.API.Layout

    Public Class FixedRange
        Private ReadOnly miStart As Integer
        Private ReadOnly miLength As Integer
        Friend Sub New(ByVal iStart As Integer, ByVal iLength As Integer)
            miStart = iStart
            miLength = iLength
        End Sub
        Public ReadOnly Property Start As Integer
            Get
                Return miStart
            End Get
        End Property
        Public ReadOnly Property Length As Integer
            Get
                Return miLength
            End Get
        End Property
    End Class

    Public Class LayoutPageArea
        Private ReadOnly mRange As FixedRange
        Friend Sub New(ByVal oRange As FixedRange)
            mRange = oRange
        End Sub
        Public ReadOnly Property Range As FixedRange
            Get
                Return mRange
            End Get
        End Property
    End Class

    Public Class LayoutPageAreaCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of LayoutPageArea)
        Friend Sub New(ByVal oList As IList(Of LayoutPageArea))
            MyBase.New(oList)
        End Sub
    End Class

    Public Class LayoutPage
        Private ReadOnly mAreas As LayoutPageAreaCollection
        Private ReadOnly miIndex As Integer
        Friend Sub New(ByVal iIndex As Integer, ByVal oPage As PageInfo)
            miIndex = iIndex
            mAreas = New LayoutPageAreaCollection(New List(Of LayoutPageArea) From {New LayoutPageArea(New FixedRange(oPage.Start, oPage.Length))})
        End Sub
        Public ReadOnly Property PageAreas As LayoutPageAreaCollection
            Get
                Return mAreas
            End Get
        End Property
    End Class

    ''' <summary>The pages of a document as they are laid out now.</summary>
    Public Class DocumentLayout
        Private ReadOnly mDoc as Document
        Friend Sub New(ByVal oDoc As Document)
            mDoc = oDoc
        End Sub
        ''' <summary>The page at a zero-based index, or Nothing past the last page.</summary>
        Public Function GetPage(ByVal iIndex As Integer) As LayoutPage
            Dim oPages As List(Of PageInfo) = PageLayouter.Paginate(mDoc)
            If iIndex < 0 OrElse iIndex >= oPages.Count Then Return Nothing
            Return New LayoutPage(iIndex, oPages(iIndex))
        End Function
    End Class

    Friend Class LineInfo
        Friend Text As String
        Friend Start As Integer
    End Class

    Friend Class PageInfo
        Friend Start As Integer
        Friend Length As Integer
        Friend ReadOnly Lines As New List(Of LineInfo)
    End Class

    ''' <summary>Line and page breaking and page drawing. All measures in points.</summary>
    Friend Module PageLayouter
        Friend Const BodyFontName As String = "Arial"
        Friend Const BodyFontSize As Single = 10.0F

        Private mCacheDoc As WeakReference
        Private miCacheVersion As Integer = -1
        Private mCachePages As List(Of PageInfo)

        ''' <summary>A graphics for measuring: one world unit is one point (fonts come from
        ''' NewFont, sized in world units, so no resolution enters).</summary>
        Friend Function NewMeasureGraphics() As Graphics
            Dim g As Graphics = Graphics.FromImage(New Bitmap(1, 1))
            g.PageUnit = GraphicsUnit.Pixel
            Return g
        End Function

        Friend Function NewFont(ByVal sName As String, ByVal sngPoints As Single, Optional ByVal eStyle As FontStyle = FontStyle.Regular) As Font
            Return New Font(sName, sngPoints, eStyle, GraphicsUnit.World)
        End Function

        ''' <summary>Line spacing of a font in points.</summary>
        Friend Function LineHeight(ByVal oFont As Font) As Single
            Return oFont.Size * oFont.FontFamily.GetLineSpacing(oFont.Style) / oFont.FontFamily.GetEmHeight(oFont.Style)
        End Function

        Friend Function TextWidth(ByVal g As Graphics, ByVal sText As String, ByVal oFont As Font) As Single
            If sText.Length = 0 Then Return 0
            ' Tabs are measured and drawn as four spaces, whereas the real layout moves text on to
            ' the next tab stop.
            Return g.MeasureString(sText.Replace(vbTab, "    "), oFont, New PointF(0, 0), StringFormat.GenericTypographic).Width
        End Function

        Friend Function Paginate(ByVal oDoc As Document) As List(Of PageInfo)
            If mCacheDoc IsNot Nothing AndAlso mCacheDoc.Target Is oDoc AndAlso miCacheVersion = oDoc.Version Then Return mCachePages
            ' Every page takes its paper size and margins from the first section only, unlike the
            ' real layout, which applies each section's own page settings to the pages that
            ' section covers.
            Dim oSection As Section = oDoc.Sections(0)
            Dim dWidth As Double = Math.Max(36.0, (oSection.Page.WidthInches - oSection.Margins.LeftInches - oSection.Margins.RightInches) * 72.0)
            Dim dHeight As Double = (oSection.Page.HeightInches - oSection.Margins.TopInches - oSection.Margins.BottomInches) * 72.0
            Dim sText As String = oDoc.Text.ToString()
            Dim oLines As New List(Of LineInfo)
            Dim dLineHeight As Double
            ' All body text is measured and drawn in one fixed font, and any character formatting
            ' set on the main text is ignored, unlike the real layout, which measures each run in
            ' its own font, size and style.
            Using g As Graphics = NewMeasureGraphics(), oFont As Font = NewFont(BodyFontName, BodyFontSize)
                dLineHeight = LineHeight(oFont)
                Dim iParaStart As Integer = 0
                Do
                    Dim iParaEnd As Integer = sText.IndexOf(vbLf, iParaStart)
                    If iParaEnd < 0 Then iParaEnd = sText.Length
                    BreakParagraph(g, oFont, sText, iParaStart, iParaEnd, dWidth, oLines)
                    iParaStart = iParaEnd + 1
                Loop While iParaStart <= sText.Length
            End Using
            ' Each page takes a fixed count of lines of equal height, so paragraph spacing and
            ' line spacing settings play no part, unlike the real layout.
            Dim iPerPage As Integer = Math.Max(1, CInt(Math.Floor(dHeight / dLineHeight)))
            Dim oPages As New List(Of PageInfo)
            For i As Integer = 0 To oLines.Count - 1 Step iPerPage
                Dim oPage As New PageInfo With {.Start = oLines(i).Start}
                oPage.Lines.AddRange(oLines.GetRange(i, Math.Min(iPerPage, oLines.Count - i)))
                oPages.Add(oPage)
            Next
            For i As Integer = 0 To oPages.Count - 1
                Dim iNext As Integer = If(i < oPages.Count - 1, oPages(i + 1).Start, sText.Length)
                oPages(i).Length = iNext - oPages(i).Start
            Next
            mCacheDoc = New WeakReference(oDoc)
            miCacheVersion = oDoc.Version
            mCachePages = oPages
            Return oPages
        End Function

        Private Sub BreakParagraph(ByVal g As Graphics, ByVal oFont As Font, ByVal sText As String, ByVal iStart As Integer, ByVal iEnd As Integer, ByVal dWidth As Double, ByVal oLines As List(Of LineInfo))
            If iStart >= iEnd Then
                oLines.Add(New LineInfo With {.Text = "", .Start = iStart})
                Return
            End If
            Dim iLineStart As Integer = iStart
            While iLineStart < iEnd
                ' Take words while the line fits; a word wider than the line is cut by characters.
                Dim iFit As Integer = iLineStart
                Dim iPos As Integer = iLineStart
                While iPos < iEnd
                    Dim iWordEnd As Integer = iPos
                    While iWordEnd < iEnd AndAlso sText(iWordEnd) = " "c
                        iWordEnd += 1
                    End While
                    While iWordEnd < iEnd AndAlso sText(iWordEnd) <> " "c
                        iWordEnd += 1
                    End While
                    If TextWidth(g, sText.Substring(iLineStart, iWordEnd - iLineStart).TrimEnd(), oFont) <= dWidth Then
                        iFit = iWordEnd
                        iPos = iWordEnd
                    Else
                        Exit While
                    End If
                End While
                If iFit = iLineStart Then
                    iFit = iLineStart + 1
                    While iFit < iEnd AndAlso TextWidth(g, sText.Substring(iLineStart, iFit + 1 - iLineStart), oFont) <= dWidth
                        iFit += 1
                    End While
                End If
                oLines.Add(New LineInfo With {.Text = sText.Substring(iLineStart, iFit - iLineStart).TrimEnd().Replace(vbTab, "    "), .Start = iLineStart})
                iLineStart = iFit
                While iLineStart < iEnd AndAlso sText(iLineStart) = " "c
                    iLineStart += 1
                End While
            End While
        End Sub

        ''' <summary>The font of a footer from its formatting.</summary>
        Friend Function FooterFont(ByVal oProps As CharacterProperties) As Font
            Dim eStyle As FontStyle = If(oProps.Bold.GetValueOrDefault(False), FontStyle.Bold, FontStyle.Regular)
            Return NewFont(If(oProps.FontName, BodyFontName), oProps.FontSize.GetValueOrDefault(BodyFontSize), eStyle)
        End Function

        ''' <summary>The footer shown on a page, or Nothing.</summary>
        Friend Function PageFooter(ByVal oDoc As Document, ByVal iIndex As Integer) As SubDocument
            Dim oSection As Section = oDoc.Sections(0)
            If iIndex = 0 AndAlso oSection.DifferentFirstPage Then Return Nothing
            Return oSection.Footer
        End Function

        ''' <summary>Draws a page (zero-based index) with its top-left corner at the origin;
        ''' sngScale is the number of the graphics' page units in a point.</summary>
        Friend Sub DrawPage(ByVal g As Graphics, ByVal oDoc As Document, ByVal iIndex As Integer, ByVal sngScale As Single)
            Dim oPages As List(Of PageInfo) = Paginate(oDoc)
            Dim oSection As Section = oDoc.Sections(0)
            Dim oState As Drawing2D.GraphicsState = g.Save()
            g.ScaleTransform(sngScale, sngScale)
            Dim sngLeft As Single = CSng(oSection.Margins.LeftInches * 72.0)
            Dim sngTop As Single = CSng(oSection.Margins.TopInches * 72.0)
            Dim sngPageW As Single = CSng(oSection.Page.WidthInches * 72.0)
            Dim sngPageH As Single = CSng(oSection.Page.HeightInches * 72.0)
            Using oFont As Font = NewFont(BodyFontName, BodyFontSize)
                Dim sngLine As Single = LineHeight(oFont)
                Dim y As Single = sngTop
                For Each oLine As LineInfo In oPages(iIndex).Lines
                    g.DrawString(oLine.Text, oFont, Brushes.Black, sngLeft, y, StringFormat.GenericTypographic)
                    y += sngLine
                Next
            End Using
            Dim oFooter As SubDocument = PageFooter(oDoc, iIndex)
            If oFooter IsNot Nothing Then
                Dim oProps As CharacterProperties = oFooter.MergedCharacters()
                Using oFont As Font = FooterFont(oProps), oBrush As New SolidBrush(oProps.ForeColor.GetValueOrDefault(Color.Black))
                    ' The paragraphs of a footer are joined with spaces and drawn as one line,
                    ' whereas the real layout puts each footer paragraph on its own line.
                    Dim sFooter As String = oFooter.TextForPage(iIndex + 1).Replace(vbLf, " ")
                    Dim sngW As Single = TextWidth(g, sFooter, oFont)
                    Dim sngBottom As Single = CSng(oSection.Margins.BottomInches * 72.0)
                    Dim x As Single = sngLeft
                    If oFooter.MergedAlignment() = ParagraphAlignment.Center Then
                        x = sngLeft + (sngPageW - sngLeft - CSng(oSection.Margins.RightInches * 72.0) - sngW) / 2
                    End If
                    ' The footer line is centred vertically inside the bottom margin, rather than
                    ' placed at the section's footer offset from the page bottom as the real
                    ' layout does.
                    Dim yFooter As Single = sngPageH - sngBottom + (sngBottom - LineHeight(oFont)) / 2
                    g.DrawString(sFooter, oFont, oBrush, x, yFooter, StringFormat.GenericTypographic)
                End Using
                For Each oShape As Shape In oFooter.Shapes
                    Dim dUnit As Double = oDoc.InchesPerUnit() * 72.0
                    ' A picture without a resolution (a new bitmap under Mono) counts as 96 dpi.
                    Dim sngDpiX As Single = If(oShape.Picture.HorizontalResolution > 0, oShape.Picture.HorizontalResolution, 96.0F)
                    Dim sngDpiY As Single = If(oShape.Picture.VerticalResolution > 0, oShape.Picture.VerticalResolution, 96.0F)
                    Dim sngW As Single = CSng(oShape.Picture.Width / sngDpiX * 72.0)
                    Dim sngH As Single = CSng(oShape.Picture.Height / sngDpiY * 72.0)
                    g.DrawImage(oShape.Picture, CSng(oShape.Offset.X * dUnit), CSng(oShape.Offset.Y * dUnit), sngW, sngH)
                Next
            End If
            g.Restore(oState)
        End Sub

        ''' <summary>A page drawn on a white bitmap at the given resolution.</summary>
        Friend Function PageBitmap(ByVal oDoc As Document, ByVal iIndex As Integer, ByVal sngDpi As Single) As Bitmap
            Dim oSection As Section = oDoc.Sections(0)
            Dim bmp As New Bitmap(CInt(oSection.Page.WidthInches * sngDpi), CInt(oSection.Page.HeightInches * sngDpi))
            bmp.SetResolution(sngDpi, sngDpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.PageUnit = GraphicsUnit.Pixel
                g.Clear(Color.White)
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                DrawPage(g, oDoc, iIndex, sngDpi / 72.0F)
            End Using
            Return bmp
        End Function
    End Module

End Namespace
