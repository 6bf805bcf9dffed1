' Stand-in for the print preview window of the printing system: the pages drawn one under the
' other, a document map listing the pages, and Print / Close buttons.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraPrinting.Preview

    ''' <summary>
    ''' In this stub the form has only a Print and a Close button and a page list. The DevExpress
    ''' preview form also offers zoom, export and page navigation commands.
    ''' </summary>
    Public Class PrintPreviewFormEx
        Inherits Global.DevExpress.XtraEditors.XtraForm

        Private ReadOnly mSystem As PrintingSystem
        Private ReadOnly mTools As New ToolStrip()
        Private ReadOnly mMap As New TreeView()
        Private ReadOnly mPagesPanel As New Panel()
        Private ReadOnly mPageBoxes As New List(Of PictureBox)
        Private Const PreviewDpi As Single = 96.0F

        Friend Sub New(ByVal oSystem As PrintingSystem)
            mSystem = oSystem
            Text = "Print Preview"
            Size = New Size(900, 750)
            StartPosition = FormStartPosition.CenterScreen
            mPagesPanel.Dock = DockStyle.Fill
            mPagesPanel.AutoScroll = True
            mPagesPanel.BackColor = Color.DarkGray
            mMap.Dock = DockStyle.Left
            mMap.Width = 160
            mMap.HideSelection = False
            mMap.Visible = False
            AddHandler mMap.AfterSelect, AddressOf Map_AfterSelect
            Dim btnPrint As New ToolStripButton("Print")
            AddHandler btnPrint.Click, Sub() mSystem.PrintPages(Me)
            Dim btnClose As New ToolStripButton("Close")
            AddHandler btnClose.Click, Sub() Close()
            mTools.Items.Add(btnPrint)
            mTools.Items.Add(btnClose)
            mTools.Dock = DockStyle.Top
            Controls.Add(mPagesPanel)
            Controls.Add(mMap)
            Controls.Add(mTools)
        End Sub

        ''' <summary>Draws the printing system's pages into the window.</summary>
        Friend Sub ShowPages()
            mPagesPanel.SuspendLayout()
            For Each oBox As PictureBox In mPageBoxes
                mPagesPanel.Controls.Remove(oBox)
                If oBox.Image IsNot Nothing Then oBox.Image.Dispose()
                oBox.Dispose()
            Next
            mPageBoxes.Clear()
            mMap.Nodes.Clear()
            Dim y As Integer = 10
            For i As Integer = 0 To mSystem.PageCount - 1
                Dim bmp As Bitmap = Global.DevExpress.XtraRichEdit.API.Layout.PageLayouter.PageBitmap(mSystem.Source, i, PreviewDpi)
                Dim oBox As New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, y), .BorderStyle = BorderStyle.FixedSingle}
                mPageBoxes.Add(oBox)
                mPagesPanel.Controls.Add(oBox)
                mMap.Nodes.Add(New TreeNode("Page " & (i + 1)) With {.Tag = oBox})
                y += bmp.Height + 12
            Next
            mPagesPanel.ResumeLayout()
            mMap.Visible = mSystem.ShowDocumentMap
        End Sub

        Private Sub Map_AfterSelect(sender As Object, e As TreeViewEventArgs)
            Dim oBox As PictureBox = TryCast(e.Node.Tag, PictureBox)
            If oBox IsNot Nothing Then mPagesPanel.ScrollControlIntoView(oBox)
        End Sub
    End Class

End Namespace
