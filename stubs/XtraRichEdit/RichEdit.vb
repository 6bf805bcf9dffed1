' Stand-in for the rich-edit control and the windowless rich-edit document server: a
' RichTextBox that shows the text of its document, and a server that loads, lays out and saves
' a document without a window.
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraRichEdit

    Public Class RichEditControl
        Inherits RichTextBox

        Private ReadOnly mDoc As New Document()
        Private miUpdateLevel As Integer
        Private mbShowing As Boolean

        Public Sub New()
            AddHandler mDoc.ContentChanged, AddressOf Document_ContentChanged
        End Sub

        Public ReadOnly Property Document As Document
            Get
                Return mDoc
            End Get
        End Property

        ''' <summary>The bar manager whose menus the control would use; kept only.</summary>
        Public Property MenuManager As Object

        Public Sub BeginUpdate()
            miUpdateLevel += 1
        End Sub

        Public Sub EndUpdate()
            If miUpdateLevel > 0 Then miUpdateLevel -= 1
            If miUpdateLevel = 0 Then ShowDocument()
        End Sub

        Public Sub LoadDocument(ByVal sPath As String, ByVal eFormat As DocumentFormat)
            DocumentIO.LoadFile(mDoc, sPath, eFormat)
        End Sub

        Public Sub LoadDocument(ByVal oStream As Stream, ByVal eFormat As DocumentFormat)
            DocumentIO.LoadStream(mDoc, oStream, eFormat)
        End Sub

        Public Sub SaveDocument(ByVal sPath As String, ByVal eFormat As DocumentFormat)
            DocumentIO.SaveFile(mDoc, sPath, eFormat)
        End Sub

        Public Sub ExportToPdf(ByVal sPath As String)
            DocumentIO.WritePdf(mDoc, sPath)
        End Sub

        Private Sub Document_ContentChanged(sender As Object, e As EventArgs)
            If miUpdateLevel = 0 Then ShowDocument()
        End Sub

        Private Sub ShowDocument()
            Dim sText As String = mDoc.Text.ToString().Replace(vbLf, Environment.NewLine)
            If MyBase.Text = sText Then Return
            mbShowing = True
            Try
                MyBase.Text = sText
            Finally
                mbShowing = False
            End Try
        End Sub

        ''' <summary>What the user types goes into the document.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            ' (The base constructor may raise this before the document exists.)
            If mDoc IsNot Nothing AndAlso Not mbShowing Then
                Dim sText As String = MyBase.Text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                If sText <> mDoc.Text.ToString() Then
                    mbShowing = True
                    Try
                        mDoc.Text.Clear()
                        mDoc.Text.Append(sText)
                        mDoc.Changed()
                    Finally
                        mbShowing = False
                    End Try
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub
    End Class

    Public Class RichEditDocumentServer

        Private ReadOnly mDoc As New Document()
        Private ReadOnly mLayout As DocumentLayout

        Public Sub New()
            mLayout = New DocumentLayout(mDoc)
        End Sub

        Public ReadOnly Property Document As Document
            Get
                Return mDoc
            End Get
        End Property

        Public ReadOnly Property DocumentLayout As DocumentLayout
            Get
                Return mLayout
            End Get
        End Property

        ''' <summary>Loads a file; its format comes from its extension (.htm/.html as HTML, .rtf or
        ''' RTF content as RTF, anything else as plain text).</summary>
        Public Sub LoadDocument(ByVal sPath As String)
            DocumentIO.LoadFile(mDoc, sPath)
        End Sub

        Public Sub SaveDocument(ByVal oStream As Stream, ByVal eFormat As DocumentFormat)
            DocumentIO.SaveStream(mDoc, oStream, eFormat)
        End Sub
    End Class

End Namespace
