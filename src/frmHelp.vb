' Implements the help window: a tabbed form with a help-center page, a topic index, articles,
' videos and a glossary. Each tab shows local HTML files under gsSystemPath in a browser control.
' Index and glossary pages are built by GenerateHelpHTML and GenerateGlossaryHTML and then opened
' from the paths gsHelpHTML and sGlossaryHTML. The bIsLoading flag keeps the tree selection
' handlers quiet while Load fills the trees. Articles and the glossary can be printed by loading
' the same file into an RTF document through the RTF helper routines.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports System.Diagnostics
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab
Imports DevExpress.Utils
Imports System.IO

Public Class frmHelp
    ''' <summary>
    ''' Form-level state shared by the handlers; the selection handlers set the s*Item and sArticle*
    ''' fields that the tab-change and print handlers later reuse.
    ''' </summary>
    Dim sNodeText As String = ""
    Dim sDictItem As String = ""
    Dim sHelpItem As String = ""
    ''' <summary>
    ''' True only inside frmHelp_Load, so selections made while the trees are being filled do not
    ''' trigger navigation.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Holds the value GenerateGlossaryHTML's output is expected at; the glossary handlers and the
    ''' print handler all navigate to or load this path.
    ''' </summary>
    Dim iMovieIndex As Integer = -1
    Dim sArticleSelected As String = ""
    Dim bDoNotExpand As Boolean = False
    Dim bFullScreenMode As Boolean = False
    ''' <summary>
    ''' Flipped by chkWPM and read by the video handler to choose between the embedded player and
    ''' the system's default handler.
    ''' </summary>
    Dim sHTMLName As String = ""
    Dim sArticleName As String = ""
    Dim sGlossaryHTML As String = (gsSystemPath + "\Contents\HTML\Glossary.htm")
    Dim sHelpCenterPath As String = (gsSystemPath + "\Help\HelpCenter\")
    Dim sArticlePath As String = (gsSystemPath + "\Help\Articles\")
    ''' <summary>
    ''' Set to 2 or 4 by the tab handler and read by the print handler; any other value makes Print
    ''' do nothing.
    ''' </summary>
    Dim iTabSelected As Integer = 0


    ''' <summary>
    ''' Restores the saved window geometry, fills the four trees and opens the default page in each
    ''' browser, all under bIsLoading.
    ''' </summary>
    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            gbShowHelp = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'set the form position and size
            udtGlobal.formHelpSize = New System.Drawing.Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)

            Me.Location = udtGlobal.formHelpPt
            Me.Size = udtGlobal.formHelpSize

            ' Shrinks the form on small displays, e.g. a display 1024 wide gives a form width of
            ' 924, leaving 100 pixels of margin.
            If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
            If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100


            ' The control arrays are loaded before the trees are set, and the trees are set before
            ' any page is generated.
            LoadHelpControlArrays()
            SetIndexTree()
            SetArticlesTree()
            SetVideosTree()
            SetGlossaryTree()

            'open the default html file
            GenerateHelpHTML(sHelpItem)
            ' sHelpItem is still empty here, so the index page is generated for an empty item
            ' before any topic is picked.
            If IO.File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)

            sArticleName = sArticlePath + "wtwelcome.htm"
            If IO.File.Exists(sArticleName) Then
                webArticles.Navigate(sArticleName)
            End If
            'display the web page
            sHTMLName = sHelpCenterPath + "helpcenter.htm"
            If IO.File.Exists(sHTMLName) Then webCenter.Navigate(sHTMLName)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Closing by the window frame clears the help flag but does not save the size and position;
    ''' only the Done button does that.
    ''' </summary>
    Private Sub frmHelpView_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'set the form flag
        gbShowHelp = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A node's Tag, when present, names the help module and replaces the reset empty value; a node
    ''' without a Tag leaves the module empty.
    ''' </summary>
    Private Sub tvIndex_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvIndex.AfterSelect
        If Not bIsLoading Then
            'reset the help module
            gsHelpModule = ("")
            sHelpItem = tvIndex.SelectedNode.Text
            If e.Node.Tag IsNot Nothing Then gsHelpModule = e.Node.Tag.ToString

            'display the HTML
            GenerateHelpHTML(sHelpItem)
            If File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)
        End If
    End Sub

    Private Sub tvGlossary_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGlossary.AfterSelect
        If Not bIsLoading Then
            sDictItem = tvGlossary.SelectedNode.Text

            'display the HTML
            GenerateGlossaryHTML(sDictItem)
            If File.Exists(sGlossaryHTML) Then webGlossary.Navigate(sGlossaryHTML)
        End If
    End Sub

    ''' <summary>
    ''' Opens the sewing guide PDF with whatever program the system associates with PDF files, and
    ''' does nothing if the file is absent.
    ''' </summary>
    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles tbSewingGuide.ItemClick

        If IO.File.Exists(gsSystemPath + "\Help\WTPetsSewingHelp.pdf") Then
            Process.Start(gsSystemPath + "\Help\WTPetsSewingHelp.pdf")
        End If
    End Sub

    Private Sub btnEUlA_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnEUlA.ItemClick
        Dim sEULAPath As String = GetEULALink()
        If File.Exists(sEULAPath) Then System.Diagnostics.Process.Start(sEULAPath)

    End Sub

    ''' <summary>
    ''' Copies the current size and location into udtGlobal before UpdateSettings so the next Load
    ''' restores them.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbDone.ItemClick
        'save the size and position
        udtGlobal.formHelpSize.Width = Me.Width
        udtGlobal.formHelpSize.Height = Me.Height
        udtGlobal.formHelpPt.X = Me.Location.X
        udtGlobal.formHelpPt.Y = Me.Location.Y

        'update the settings
        UpdateSettings()

        'set the form flag
        gbShowHelp = False
        webIndex.Dispose()
        webArticles.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles the mode on every change rather than reading the check state, so the flag matches
    ''' the box only if both start unchecked and false.
    ''' </summary>
    Private Sub chkWPM_CheckedChanged(sender As Object, e As EventArgs) Handles chkWPM.CheckedChanged
        If Not bIsLoading Then

            bFullScreenMode = Not bFullScreenMode
        End If
    End Sub

    Private Sub tvArticles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvArticles.AfterSelect
        If Not bIsLoading Then
            sArticleSelected = tvArticles.SelectedNode.Text

            ' Maps the node's display text to an article file; the text must match a case exactly,
            ' including case and spacing.
            Select Case sArticleSelected
                Case "Frequently Asked Questions"
                    sArticleName = sArticlePath + "PMFAQ.htm"
                Case "Editing Digital Photos"
                    sArticleName = sArticlePath + "EditDigitalPhotos.htm"
                Case "Our Sewing Friends"
                    sArticleName = sArticlePath + "SewingFriends.htm"
                Case "Bridge Tote"
                    sArticleName = sArticlePath + "BridgeTote.htm"
                Case "Bucket Bag"
                    sArticleName = sArticlePath + "BucketBag.htm"
                Case "Quilt Block Tote"
                    sArticleName = sArticlePath + "QuiltBlockTote.htm"
                Case "Evening Wrap"
                    sArticleName = sArticlePath + "EveningWrap.htm"
                Case "Shoulder Bag"
                    sArticleName = sArticlePath + "ShoulderBag.htm"
                Case "BrivoMex Products"
                    sArticleName = sArticlePath + "WGProducts.htm"
                Case "Academic Stuff"
                    sArticleName = sArticlePath + "Educators.htm"
                Case "Why Sewing Software 1"
                    sArticleName = sArticlePath + "Why1.htm"
                Case "Why Sewing Software 2"
                    sArticleName = sArticlePath + "Why2.htm"
                Case "Custom Paper Sizes"
                    sArticleName = sArticlePath + "CustomPaperSizes.htm"
                Case "Installing a PDF Driver"
                    sArticleName = sArticlePath + "PDFDrivers.htm"
                Case "Printing to PDF"
                    sArticleName = sArticlePath + "PrintingToPDF.htm"
                Case "Projecting Your Patterns"
                    sArticleName = sArticlePath + "ProjectorPrinting.htm"
            End Select
            If IO.File.Exists(sArticleName) Then

                webArticles.Navigate(sArticleName)

                ' The same article is also loaded into the RTF document with a footer titled by
                ' the node text, so it is ready for printing.
                RTFLoadDocument(sArticleName)
                SetRTFPageStyle()
                RTFAddPaginationFooter(sArticleSelected, True)
            End If
        End If


    End Sub
    Private Sub tvVideos_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvVideos.AfterSelect
        Dim sMovie As String = ""
        Dim sMovieFolder As String = (gsSystemPath + "\Movies\")
        Dim iMovie As Integer
        ' The player path is built from the Program Files folder; its file version decides whether
        ' movies can play embedded.
        Dim sWMPlayer As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "Windows Media Player", "wmplayer.exe")
        Dim bWMP12Installed As Boolean = False
        If Not bIsLoading Then
            ' The node Tag must convert to an integer; a number outside 1 to 4 leaves sMovie
            ' empty, so the file check fails and the not-found message appears.
            iMovie = CInt(tvVideos.SelectedNode.Tag)
            ' A major version above 10, e.g. 12, enables embedded playback; otherwise the movie is
            ' always handed to the system's default handler.
            If File.Exists(sWMPlayer) AndAlso FileVersionInfo.GetVersionInfo(sWMPlayer).FileMajorPart > 10 Then bWMP12Installed = True
            Select Case iMovie
                Case 1
                    sMovie = (sMovieFolder + "BrivoMex.mp4")
                Case 2
                    sMovie = (sMovieFolder + "PatternMaster.mp4")
                Case 3
                    sMovie = (sMovieFolder + "Cameo.mp4")
                Case 4
                    sMovie = (sMovieFolder + "YardageCalculator.mp4")

            End Select
            If IO.File.Exists(sMovie) Then
                If bWMP12Installed Then
                    ' Full-screen mode starts the external handler instead of setting the embedded
                    ' player's URL.
                    If bFullScreenMode Then
                        Process.Start(sMovie)
                    Else
                        WPM1.URL = (sMovie)
                    End If
                Else
                    Process.Start(sMovie)
                End If
            Else
                sMsg = "The selected movie could not be found."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Each tab change first disables Print and the player checkbox and clears iTabSelected, then
    ''' re-enables only what the new page needs.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        tbPrint.Enabled = False
        chkWPM.Enabled = False
        iTabSelected = 0

        If e.Page Is tabAll.TabPages(0) Then
            'display the web page
            sHTMLName = sHelpCenterPath + "helpcenter.htm"
            If IO.File.Exists(sHTMLName) Then webCenter.Navigate(sHTMLName)

        ElseIf e.Page Is tabAll.TabPages(1) Then
            'TOC page - just display it
            sHelpItem = "Introduction"
            GenerateHelpHTML(sHelpItem)
            If IO.File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)

        ElseIf e.Page Is tabAll.TabPages(2) Then
            'Articles
            iTabSelected = 2
            tbPrint.Enabled = True
            sArticleName = gsSystemPath + "\Help\Articles\wtwelcome.htm"
            If IO.File.Exists(sArticleName) Then
                webArticles.Navigate(sArticleName)
            End If
        ElseIf e.Page Is tabAll.TabPages(3) Then
            'Videos
            chkWPM.Enabled = True
        ElseIf e.Page Is tabAll.TabPages(4) Then
            'Glossary tab
            iTabSelected = 4
            tbPrint.Enabled = True
            sGlossaryHTML = (gsSystemPath + "\Contents\HTML\Glossary.htm")
            ' Regenerates the glossary for the last selected term, or for an empty term if none
            ' was picked yet.
            GenerateGlossaryHTML(sDictItem)
            If File.Exists(sGlossaryHTML) Then webGlossary.Navigate(sGlossaryHTML)
        ElseIf e.Page Is tabAll.TabPages(5) Then
            tbPrint.Enabled = True
            ' Reuses the last article path and title from the articles tab, so this page shows the
            ' same article prepared for print layout.
            webArticles.Navigate(sArticleName)

            RTFLoadDocument(sArticleName)
            SetRTFPageStyle()
            RTFAddPaginationFooter(sArticleSelected, True)

        End If
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbPrint.ItemClick

        ' Only the articles tab (2) and glossary tab (4) print; the article is reloaded from disk
        ' so the printout follows the file as it is now.
        Select Case iTabSelected
            Case 2
                If IO.File.Exists(sArticleName) Then

                    RTFLoadDocument(sArticleName)
                    SetRTFPageStyle()
                    RTFAddPaginationFooter(sArticleSelected, True)
                    PrintRTFDocument(True)

                End If
            Case 4
                If IO.File.Exists(sGlossaryHTML) Then
                    webGlossary.Navigate(sGlossaryHTML)

                    RTFLoadDocument(sGlossaryHTML)
                    SetRTFPageStyle()
                    ' The glossary gets an empty footer title because no article is selected for
                    ' it.
                    RTFAddPaginationFooter("", True)
                    PrintRTFDocument(True)

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Closes the help window before opening the support dialog modally, so the two are never open
    ''' together.
    ''' </summary>
    Private Sub btnSupport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSupport.ItemClick
        Me.Close()
        frmTechSupport.ShowDialog()
    End Sub
End Class
