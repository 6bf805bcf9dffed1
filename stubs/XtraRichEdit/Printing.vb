' Stand-in for the printing system and printable-component link: the link's component (a
' rich-edit control) is laid out in pages that a preview form shows; its Print button sends the
' pages to the printer, or, where no printer is installed, to a PDF file the user names.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraPrinting

    Public Class LinkCollection
        Inherits System.Collections.ObjectModel.Collection(Of PrintableComponentLink)
        Private ReadOnly mSystem As PrintingSystem
        Friend Sub New(ByVal oSystem As PrintingSystem)
            mSystem = oSystem
        End Sub
        Public Sub AddRange(ByVal oLinks() As Object)
            For Each oLink As PrintableComponentLink In oLinks
                Add(oLink)
                If oLink.PrintingSystemBase Is Nothing Then oLink.PrintingSystemBase = mSystem
            Next
        End Sub
    End Class

    Public Class PrintingSystem
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mLinks As LinkCollection
        Private mPreview As PrintPreviewFormEx
        Friend Source As Document
        Friend ShowDocumentMap As Boolean

        Public Sub New()
            mLinks = New LinkCollection(Me)
        End Sub

        Public Sub New(ByVal oContainer As IContainer)
            Me.New()
            oContainer.Add(Me)
        End Sub

        Public ReadOnly Property Links As LinkCollection
            Get
                Return mLinks
            End Get
        End Property

        ''' <summary>The preview window; a new one once the last was closed.</summary>
        Public ReadOnly Property PreviewFormEx As PrintPreviewFormEx
            Get
                If mPreview Is Nothing OrElse mPreview.IsDisposed Then mPreview = New PrintPreviewFormEx(Me)
                Return mPreview
            End Get
        End Property

        ''' <summary>
        ''' In this stub ExecCommand acts on DocumentMap alone and ignores every other command,
        ''' unlike the DevExpress printing system, which carries out the command it is given.
        ''' </summary>
        Public Sub ExecCommand(ByVal eCommand As PrintingSystemCommand)
            Select Case eCommand
                Case PrintingSystemCommand.DocumentMap
                    ShowDocumentMap = True
                    If mPreview IsNot Nothing AndAlso Not mPreview.IsDisposed Then mPreview.ShowPages()
            End Select
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property PageCount As Integer
            Get
                If Source Is Nothing Then Return 0
                Return Global.DevExpress.XtraRichEdit.API.Layout.PageLayouter.Paginate(Source).Count
            End Get
        End Property

        Private Shared Function PrinterInstalled() As Boolean
            Try
                Return PrinterSettings.InstalledPrinters.Count > 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Prints the pages on the default printer; with no printer installed the pages
        ''' go to a PDF file chosen by the user.</summary>
        Friend Sub PrintPages(ByVal oOwner As IWin32Window)
            If Source Is Nothing Then Return
            If Not PrinterInstalled() Then
                Using dlg As New SaveFileDialog()
                    dlg.Title = "No printer is installed: print to file"
                    dlg.Filter = "PDF files (*.pdf)|*.pdf"
                    dlg.FileName = "Document.pdf"
                    dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                    If dlg.ShowDialog(oOwner) = DialogResult.OK Then DocumentIO.WritePdf(Source, dlg.FileName)
                End Using
                Return
            End If
            Dim oSection As Section = Source.Sections(0)
            Using oPrint As New PrintDocument()
                oPrint.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(oSection.Page.WidthInches * 100), CInt(oSection.Page.HeightInches * 100))
                oPrint.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
                Dim iPage As Integer = 0
                AddHandler oPrint.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                 e.Graphics.PageUnit = GraphicsUnit.Display
                                                 Global.DevExpress.XtraRichEdit.API.Layout.PageLayouter.DrawPage(e.Graphics, Source, iPage, 100.0F / 72.0F)
                                                 iPage += 1
                                                 e.HasMorePages = iPage < PageCount
                                             End Sub
                Using dlg As New PrintDialog()
                    dlg.Document = oPrint
                    dlg.UseEXDialog = True
                    If dlg.ShowDialog(oOwner) = DialogResult.OK Then oPrint.Print()
                End Using
            End Using
        End Sub
    End Class

    Public Class PrintableComponentLink
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal oContainer As IContainer)
            oContainer.Add(Me)
        End Sub

        ''' <summary>The component printed: a rich-edit control.</summary>
        Public Property Component As IComponent

        Public Property PrintingSystemBase As PrintingSystem

        Public ReadOnly Property PrintingSystem As PrintingSystem
            Get
                Return PrintingSystemBase
            End Get
        End Property

        ''' <summary>Lays out the component's pages for the printing system.</summary>
        Public Sub CreateDocument()
            Dim oEdit As RichEditControl = TryCast(Component, RichEditControl)
            ' This stub prints only a rich-edit control. Any other component throws here, unlike
            ' the DevExpress link, which prints any component that implements its printable
            ' interface.
            If oEdit Is Nothing Then Throw New NotImplementedException("Only a rich-edit control can be printed.")
            PrintingSystemBase.Source = oEdit.Document
            Global.DevExpress.XtraRichEdit.API.Layout.PageLayouter.Paginate(oEdit.Document)
        End Sub

        ''' <summary>Shows the preview as a modal dialog.</summary>
        Public Sub ShowPreviewDialog()
            If PrintingSystemBase.Source Is Nothing Then CreateDocument()
            Dim oForm As PrintPreviewFormEx = PrintingSystemBase.PreviewFormEx
            If oForm.MdiParent IsNot Nothing Then oForm.MdiParent = Nothing
            oForm.ShowPages()
            oForm.ShowDialog()
        End Sub

        ''' <summary>Shows the preview without waiting (as an MDI child if its MdiParent is set).</summary>
        Public Sub ShowPreview()
            If PrintingSystemBase.Source Is Nothing Then CreateDocument()
            Dim oForm As PrintPreviewFormEx = PrintingSystemBase.PreviewFormEx
            oForm.ShowPages()
            oForm.Show()
            oForm.BringToFront()
        End Sub
    End Class

End Namespace
