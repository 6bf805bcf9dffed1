' Stand-in for the rich-edit document API (namespace API.Native) as modPrintHTML uses it: the
' document and its sections, page settings, margins and footers, ranges and positions, fields,
' pictures, and character/paragraph formatting. The text is kept as plain paragraphs
' (one vbLf per paragraph mark); formatting applies to footers as a whole.
Imports System.Drawing
Imports System.Text
Imports DevExpress.Drawing.Printing
Imports DevExpress.Office

Namespace DevExpress.XtraRichEdit.API.Native

    Public Class DocumentPosition
        Private ReadOnly miPos As Integer
        Friend Sub New(ByVal iPos As Integer)
            miPos = iPos
        End Sub
        Public Function ToInt() As Integer
            Return miPos
        End Function
    End Class

    Public Class DocumentRange
        Private ReadOnly miStart As Integer
        Private ReadOnly miLength As Integer
        Friend Sub New(ByVal iStart As Integer, ByVal iLength As Integer)
            miStart = iStart
            miLength = iLength
        End Sub
        Public ReadOnly Property Start As DocumentPosition
            Get
                Return New DocumentPosition(miStart)
            End Get
        End Property
        Public ReadOnly Property [End] As DocumentPosition
            Get
                Return New DocumentPosition(miStart + miLength)
            End Get
        End Property
        Public ReadOnly Property Length As Integer
            Get
                Return miLength
            End Get
        End Property
    End Class

    ''' <summary>Character formatting handed out by BeginUpdateCharacters; unset values stay Nothing.</summary>
    Public Class CharacterProperties
        Friend ReadOnly RangeStart As Integer
        Friend ReadOnly RangeLength As Integer
        Friend Sub New(ByVal oRange As DocumentRange)
            RangeStart = oRange.Start.ToInt()
            RangeLength = oRange.Length
        End Sub
        Public Property Bold As Boolean?
        Public Property FontName As String
        Public Property FontSize As Single?
        Public Property ForeColor As Color?
    End Class

    Public Class ParagraphProperties
        Friend ReadOnly RangeStart As Integer
        Friend ReadOnly RangeLength As Integer
        Friend Sub New(ByVal oRange As DocumentRange)
            RangeStart = oRange.Start.ToInt()
            RangeLength = oRange.Length
        End Sub
        Public Property Alignment As ParagraphAlignment?
    End Class

    ''' <summary>A field; PAGE shows the number of the page it is printed on.</summary>
    Public Class Field
        Friend ReadOnly Code As String
        Friend Position As Integer
        Friend Sub New(ByVal sCode As String, ByVal iPos As Integer)
            Code = sCode
            Position = iPos
        End Sub
        ''' <summary>The field's result on a given page.</summary>
        Friend Function Result(ByVal iPageNumber As Integer) As String
            If Code.Trim().ToUpperInvariant() = "PAGE" Then Return iPageNumber.ToString()
            ' Any field code other than PAGE throws here, unlike the real library, which works out
            ' many other codes, such as NUMPAGES or DATE.
            Throw New NotImplementedException("Only PAGE fields are worked out.")
        End Function
    End Class

    Public Class FieldCollection
        Inherits System.Collections.ObjectModel.Collection(Of Field)
        Private ReadOnly mDoc As SubDocument
        Friend Sub New(ByVal oDoc As SubDocument)
            mDoc = oDoc
        End Sub
        ''' <summary>
        ''' Only the code and a position are kept, and no field text enters the document, unlike the
        ''' real Create, which inserts the field's code and result into the text at that position.
        ''' </summary>
        Public Overloads Function Create(ByVal oPos As DocumentPosition, ByVal sCode As String) As Field
            Dim oField As New Field(sCode, oPos.ToInt())
            Add(oField)
            mDoc.Changed()
            Return oField
        End Function
        ''' <summary>Results are worked out when the pages are laid out (a PAGE field differs on
        ''' every page), so there is nothing to keep here; the owner is told to show them.</summary>
        Public Sub Update()
            mDoc.Changed()
        End Sub
    End Class

    ''' <summary>A picture floating on the page; Offset is in the document's unit, from the page's
    ''' top-left corner.</summary>
    Public Class Shape
        Friend ReadOnly Picture As Image
        Private ReadOnly mDoc As SubDocument
        Friend Sub New(ByVal oDoc As SubDocument, ByVal oImage As Image)
            mDoc = oDoc
            Picture = oImage
        End Sub
        Public Property Offset As PointF
        Friend ReadOnly Property UnitDocument As Document
            Get
                Return mDoc.MainDocument
            End Get
        End Property
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly mDoc As SubDocument
        Friend Sub New(ByVal oDoc As SubDocument)
            mDoc = oDoc
        End Sub
        ''' <summary>
        ''' The position argument is ignored, and the picture is placed only by its Offset, unlike
        ''' the real library, which anchors the inserted picture at the given position.
        ''' </summary>
        Public Function InsertPicture(ByVal oPos As DocumentPosition, ByVal oImage As Image) As Shape
            Dim oShape As New Shape(mDoc, oImage)
            Add(oShape)
            mDoc.Changed()
            Return oShape
        End Function
    End Class

    ''' <summary>A piece of text: the main document or a footer.</summary>
    Public Class SubDocument
        Friend ReadOnly Text As New StringBuilder()
        Friend ReadOnly CharFormats As New List(Of CharacterProperties)
        Friend ReadOnly ParaFormats As New List(Of ParagraphProperties)
        Private ReadOnly mFields As FieldCollection
        Private ReadOnly mShapes As ShapeCollection
        Friend MainDocument As Document

        Friend Sub New(ByVal oMain As Document)
            MainDocument = If(oMain, TryCast(Me, Document))
            mFields = New FieldCollection(Me)
            mShapes = New ShapeCollection(Me)
        End Sub

        Friend Overridable Sub Changed()
            If MainDocument IsNot Nothing AndAlso MainDocument IsNot Me Then MainDocument.Changed()
        End Sub

        Public ReadOnly Property Range As DocumentRange
            Get
                Return New DocumentRange(0, Text.Length)
            End Get
        End Property

        Public ReadOnly Property Fields As FieldCollection
            Get
                Return mFields
            End Get
        End Property

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return mShapes
            End Get
        End Property

        Public Function CreatePosition(ByVal iPos As Integer) As DocumentPosition
            If iPos < 0 OrElse iPos > Text.Length Then Throw New ArgumentOutOfRangeException(NameOf(iPos))
            Return New DocumentPosition(iPos)
        End Function

        Public Function InsertText(ByVal oPos As DocumentPosition, ByVal sText As String) As DocumentRange
            Dim iPos As Integer = oPos.ToInt()
            sText = If(sText, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            Text.Insert(iPos, sText)
            For Each oField As Field In mFields
                If oField.Position >= iPos Then oField.Position += sText.Length
            Next
            Changed()
            Return New DocumentRange(iPos, sText.Length)
        End Function

        Public Function BeginUpdateCharacters(ByVal oRange As DocumentRange) As CharacterProperties
            Return New CharacterProperties(oRange)
        End Function

        ''' <summary>
        ''' The range held in the properties is only recorded, and never limits where the formatting
        ''' applies, unlike the real EndUpdateCharacters, which formats only the characters in that
        ''' range.
        ''' </summary>
        Public Sub EndUpdateCharacters(ByVal oProps As CharacterProperties)
            CharFormats.Add(oProps)
            Changed()
        End Sub

        Public Function BeginUpdateParagraphs(ByVal oRange As DocumentRange) As ParagraphProperties
            Return New ParagraphProperties(oRange)
        End Function

        Public Sub EndUpdateParagraphs(ByVal oProps As ParagraphProperties)
            ParaFormats.Add(oProps)
            Changed()
        End Sub

        ''' <summary>The formatting set on this text, later settings over earlier ones.</summary>
        Friend Function MergedCharacters() As CharacterProperties
            Dim oMerged As New CharacterProperties(Range)
            For Each oProps As CharacterProperties In CharFormats
                If oProps.Bold.HasValue Then oMerged.Bold = oProps.Bold
                If oProps.FontName IsNot Nothing Then oMerged.FontName = oProps.FontName
                If oProps.FontSize.HasValue Then oMerged.FontSize = oProps.FontSize
                If oProps.ForeColor.HasValue Then oMerged.ForeColor = oProps.ForeColor
            Next
            Return oMerged
        End Function

        Friend Function MergedAlignment() As ParagraphAlignment
            Dim eAlign As ParagraphAlignment = ParagraphAlignment.Left
            For Each oProps As ParagraphProperties In ParaFormats
                If oProps.Alignment.HasValue Then eAlign = oProps.Alignment.Value
            Next
            Return eAlign
        End Function

        ''' <summary>The text as printed on a page, with field results in place.</summary>
        Friend Function TextForPage(ByVal iPageNumber As Integer) As String
            Dim sb As New StringBuilder(Text.ToString())
            Dim oSorted As New List(Of Field)(mFields)
            oSorted.Sort(Function(a, b) b.Position.CompareTo(a.Position))
            For Each oField As Field In oSorted
                sb.Insert(Math.Min(oField.Position, sb.Length), oField.Result(iPageNumber))
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class Document
        Inherits SubDocument

        Private ReadOnly mSections As SectionCollection
        Friend Event ContentChanged As EventHandler
        Friend Version As Integer

        Friend Sub New()
            MyBase.New(Nothing)
            mSections = New SectionCollection(Me)
            mSections.AddNew()
        End Sub

        Friend Overrides Sub Changed()
            Version += 1
            RaiseEvent ContentChanged(Me, EventArgs.Empty)
        End Sub

        Public Property Unit As DocumentUnit = DocumentUnit.Document

        Public ReadOnly Property Sections As SectionCollection
            Get
                Return mSections
            End Get
        End Property

        Public Function CreateRange(ByVal iStart As Integer, ByVal iLength As Integer) As DocumentRange
            If iStart < 0 OrElse iLength < 0 OrElse iStart + iLength > Text.Length Then
                Throw New ArgumentOutOfRangeException(NameOf(iStart))
            End If
            Return New DocumentRange(iStart, iLength)
        End Function

        Public Function GetText(ByVal oRange As DocumentRange) As String
            Return Text.ToString(oRange.Start.ToInt(), oRange.Length).Replace(vbLf, vbCrLf)
        End Function

        Public Sub Delete(ByVal oRange As DocumentRange)
            ' Field positions are not moved and fields in the removed text are not dropped, unlike
            ' the real Delete, where fields follow the text and those inside the range go with it.
            Text.Remove(oRange.Start.ToInt(), oRange.Length)
            Changed()
        End Sub

        ''' <summary>Inches per one of the document's units.</summary>
        Friend Function InchesPerUnit() As Double
            Select Case Unit
                Case DocumentUnit.Inch
                    Return 1.0
                Case DocumentUnit.Millimeter
                    Return 1.0 / 25.4
                Case Else
                    Return 1.0 / 300.0
            End Select
        End Function

        ''' <summary>Replaces the whole content (a newly loaded document): text, one section with
        ''' default page settings, no footer. The unit stays as set.</summary>
        Friend Sub Reset(ByVal sText As String)
            Text.Clear()
            Text.Append(sText)
            CharFormats.Clear()
            ParaFormats.Clear()
            Fields.Clear()
            Shapes.Clear()
            mSections.Clear()
            mSections.AddNew()
            Changed()
        End Sub
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)
        Private ReadOnly mDoc As Document
        Friend Sub New(ByVal oDoc As Document)
            mDoc = oDoc
        End Sub
        Friend Function AddNew() As Section
            Dim oSection As New Section(mDoc)
            Add(oSection)
            Return oSection
        End Function
    End Class

    Public Class Section
        Private ReadOnly mDoc As Document
        Private ReadOnly mPage As SectionPage
        Private ReadOnly mMargins As SectionMargins
        Friend Footer As SubDocument

        Friend Sub New(ByVal oDoc As Document)
            mDoc = oDoc
            mPage = New SectionPage(oDoc)
            mMargins = New SectionMargins(oDoc)
        End Sub

        Public ReadOnly Property Page As SectionPage
            Get
                Return mPage
            End Get
        End Property

        Public ReadOnly Property Margins As SectionMargins
            Get
                Return mMargins
            End Get
        End Property

        ''' <summary>When True the first page shows its own (here: empty) footer.</summary>
        Public Property DifferentFirstPage As Boolean

        Public Function BeginUpdateFooter() As SubDocument
            If Footer Is Nothing Then Footer = New SubDocument(mDoc)
            Return Footer
        End Function

        Public Sub EndUpdateFooter(ByVal oFooter As SubDocument)
            Footer = oFooter
            mDoc.Changed()
        End Sub

        Public Sub LinkFooterToPrevious()
            Dim i As Integer = mDoc.Sections.IndexOf(Me)
            If i > 0 Then
                Footer = mDoc.Sections(i - 1).Footer
                mDoc.Changed()
            End If
        End Sub
    End Class

    ''' <summary>Paper of a section; sizes read in the document's unit.</summary>
    Public Class SectionPage
        Private ReadOnly mDoc As Document
        Friend WidthInches As Double = 8.5
        Friend HeightInches As Double = 11.0
        Private mePaperKind As DXPaperKind = DXPaperKind.Letter

        Friend Sub New(ByVal oDoc As Document)
            mDoc = oDoc
        End Sub

        Public Property PaperKind As DXPaperKind
            Get
                Return mePaperKind
            End Get
            Set(value As DXPaperKind)
                mePaperKind = value
                ' Every paper kind other than A4 gets the Letter size here, while the real library
                ' gives each paper kind its own width and height.
                Select Case value
                    Case DXPaperKind.A4
                        WidthInches = 210.0 / 25.4
                        HeightInches = 297.0 / 25.4
                    Case Else
                        WidthInches = 8.5
                        HeightInches = 11.0
                End Select
                mDoc.Changed()
            End Set
        End Property

        ''' <summary>
        ''' Width and Height can only be read here, whereas the real SectionPage also lets both be
        ''' set directly.
        ''' </summary>
        Public ReadOnly Property Width As Single
            Get
                Return CSng(WidthInches / mDoc.InchesPerUnit())
            End Get
        End Property

        Public ReadOnly Property Height As Single
            Get
                Return CSng(HeightInches / mDoc.InchesPerUnit())
            End Get
        End Property
    End Class

    ''' <summary>Margins of a section, read and set in the document's unit (kept in inches).</summary>
    Public Class SectionMargins
        Private ReadOnly mDoc As Document
        Friend LeftInches As Double = 1.0
        Friend RightInches As Double = 1.0
        Friend TopInches As Double = 1.0
        Friend BottomInches As Double = 1.0

        Friend Sub New(ByVal oDoc As Document)
            mDoc = oDoc
        End Sub

        Public Property Left As Single
            Get
                Return CSng(LeftInches / mDoc.InchesPerUnit())
            End Get
            Set(value As Single)
                LeftInches = value * mDoc.InchesPerUnit()
                mDoc.Changed()
            End Set
        End Property

        Public Property Right As Single
            Get
                Return CSng(RightInches / mDoc.InchesPerUnit())
            End Get
            Set(value As Single)
                RightInches = value * mDoc.InchesPerUnit()
                mDoc.Changed()
            End Set
        End Property

        Public Property Top As Single
            Get
                Return CSng(TopInches / mDoc.InchesPerUnit())
            End Get
            Set(value As Single)
                TopInches = value * mDoc.InchesPerUnit()
                mDoc.Changed()
            End Set
        End Property

        Public Property Bottom As Single
            Get
                Return CSng(BottomInches / mDoc.InchesPerUnit())
            End Get
            Set(value As Single)
                BottomInches = value * mDoc.InchesPerUnit()
                mDoc.Changed()
            End Set
        End Property
    End Class

End Namespace
