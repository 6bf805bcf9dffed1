' A small stand-in for the DevExpress WinForms controls, built on standard Windows Forms controls:
' DevExpress.XtraTab, a tab control (System.Windows.Forms.TabControl) whose pages show their Text and
' image as the tab caption, switch when the user clicks a tab, and raise SelectedPageChanged.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    ''' <summary>
    ''' Imitates the DevExpress tab control on a Windows Forms TabControl: XtraTabControl keeps all
    ''' pages in its own collection and copies only the visible ones into the base TabPages. It
    ''' turns the shared and per-page appearances into fonts and an ImageList, and raises
    ''' SelectedPageChanged when the selected page differs from the one last reported.
    ''' </summary>
    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' prevPage is ignored, so these arguments carry only Page, unlike DevExpress, whose
        ''' TabPageChangedEventArgs also exposes PrevPage.
        ''' </summary>
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    ''' <summary>Fonts of a tab header in its states, and of the page area.</summary>
    Public Class PageAppearance
        Private ReadOnly _header As New AppearanceObject()
        Private ReadOnly _headerActive As New AppearanceObject()
        Private ReadOnly _headerDisabled As New AppearanceObject()
        Private ReadOnly _headerHotTracked As New AppearanceObject()
        Private ReadOnly _pageClient As New AppearanceObject()

        Public Event Changed As EventHandler

        Public Sub New()
            For Each a As AppearanceObject In New AppearanceObject() {_header, _headerActive, _headerDisabled, _headerHotTracked, _pageClient}
                AddHandler a.Changed, Sub() RaiseEvent Changed(Me, EventArgs.Empty)
            Next
        End Sub

        Public ReadOnly Property Header As AppearanceObject
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property HeaderActive As AppearanceObject
            Get
                Return _headerActive
            End Get
        End Property

        Public ReadOnly Property HeaderDisabled As AppearanceObject
            Get
                Return _headerDisabled
            End Get
        End Property

        Public ReadOnly Property HeaderHotTracked As AppearanceObject
            Get
                Return _headerHotTracked
            End Get
        End Property

        Public ReadOnly Property PageClient As AppearanceObject
            Get
                Return _pageClient
            End Get
        End Property
    End Class

    ''' <summary>A page of an XtraTabControl; Text is its tab caption, ImageOptions.Image its tab image.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private ReadOnly _appearance As New PageAppearance()
        Private ReadOnly _imageOptions As New ImageOptions()
        Private _pageVisible As Boolean = True
        Friend Owner As XtraTabControl

        Public Sub New()
            AddHandler _appearance.Changed, Sub()
                                                _appearance.PageClient.ApplyTo(Me)
                                                If Owner IsNot Nothing Then Owner.ShowHeaders()
                                            End Sub
            AddHandler _imageOptions.Changed, Sub()
                                                  If Owner IsNot Nothing Then Owner.ShowHeaders()
                                              End Sub
        End Sub

        Public ReadOnly Property Appearance As PageAppearance
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As ImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        ''' <summary>A hidden page keeps its place in TabPages but shows no tab.</summary>
        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                If _pageVisible = value Then Return
                _pageVisible = value
                If Owner IsNot Nothing Then Owner.SyncShownPages()
            End Set
        End Property
    End Class

    ''' <summary>All pages of an XtraTabControl in order, shown or not.</summary>
    Public Class XtraTabPageCollection
        Private ReadOnly _owner As XtraTabControl
        Private ReadOnly _pages As New List(Of XtraTabPage)

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return _pages(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        Public Sub Add(page As XtraTabPage)
            page.Owner = _owner
            _pages.Add(page)
            _owner.SyncShownPages()
        End Sub

        Public Sub AddRange(pages As XtraTabPage())
            For Each p As XtraTabPage In pages
                p.Owner = _owner
                _pages.Add(p)
            Next
            _owner.SyncShownPages()
        End Sub

        Friend ReadOnly Property List As List(Of XtraTabPage)
            Get
                Return _pages
            End Get
        End Property
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearancePage As New PageAppearance()
        Private ReadOnly _pages As XtraTabPageCollection
        Private ReadOnly _transition As New Global.DevExpress.Utils.Animation.Transition()
        Private ReadOnly _headerImages As New ImageList()
        Private _initializing As Boolean
        Private _syncing As Boolean
        Private _pendingPage As XtraTabPage
        Private _lastPage As XtraTabPage

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
            _headerImages.ColorDepth = ColorDepth.Depth32Bit
            AddHandler _appearance.Changed, Sub()
                                                _appearance.ApplyTo(Me)
                                                ShowHeaders()
                                            End Sub
            AddHandler _appearancePage.Changed, Sub() ShowHeaders()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearancePage As PageAppearance
            Get
                Return _appearancePage
            End Get
        End Property

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property Transition As Global.DevExpress.Utils.Animation.Transition
            Get
                Return _transition
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then
                    _pendingPage = Nothing
                    SelectedTab = value
                Else
                    _pendingPage = value
                End If
            End Set
        End Property

        ''' <summary>Puts the visible pages, in order, into the tab control.</summary>
        Friend Sub SyncShownPages()
            _syncing = True
            Try
                Dim current As TabPage = SelectedTab
                Dim wanted As New List(Of TabPage)
                For Each p As XtraTabPage In _pages.List
                    If p.PageVisible Then wanted.Add(p)
                Next
                Dim same As Boolean = (wanted.Count = MyBase.TabPages.Count)
                If same Then
                    For i As Integer = 0 To wanted.Count - 1
                        If MyBase.TabPages(i) IsNot wanted(i) Then same = False : Exit For
                    Next
                End If
                If Not same Then
                    MyBase.TabPages.Clear()
                    For Each p As TabPage In wanted
                        MyBase.TabPages.Add(p)
                    Next
                    If current IsNot Nothing AndAlso wanted.Contains(current) Then SelectedTab = current
                End If
                If _pendingPage IsNot Nothing AndAlso wanted.Contains(_pendingPage) Then
                    SelectedTab = _pendingPage
                    _pendingPage = Nothing
                End If
            Finally
                _syncing = False
            End Try
            ShowHeaders()
            CheckSelection()
        End Sub

        ''' <summary>Shows the header font and the page images on the tabs.</summary>
        Friend Sub ShowHeaders()
            ' Only the Header font is read, from the control or else from the first page that sets
            ' one, and it becomes the Font of the whole control, so all tabs share it.
            ' HeaderActive, HeaderDisabled and HeaderHotTracked are never applied, unlike
            ' DevExpress, which draws each tab with its own page's appearance and uses the state
            ' appearances for active, disabled and hot-tracked tabs.
            Dim headerFont As Font = _appearancePage.Header.FontInUse
            If headerFont Is Nothing Then
                For Each p As XtraTabPage In _pages.List
                    If p.Appearance.Header.FontInUse IsNot Nothing Then headerFont = p.Appearance.Header.FontInUse : Exit For
                Next
            End If
            If headerFont IsNot Nothing AndAlso Not headerFont.Equals(Font) Then Font = headerFont
            ShowPageFonts()

            Dim imageSize As Size = Size.Empty
            For Each p As XtraTabPage In _pages.List
                If p.ImageOptions.Image IsNot Nothing Then
                    imageSize = New Size(Math.Min(32, p.ImageOptions.Image.Width), Math.Min(32, p.ImageOptions.Image.Height))
                    Exit For
                End If
            Next
            If imageSize.IsEmpty Then
                ImageList = Nothing
                Return
            End If
            _headerImages.Images.Clear()
            _headerImages.ImageSize = imageSize
            For Each p As XtraTabPage In _pages.List
                If p.ImageOptions.Image IsNot Nothing Then
                    _headerImages.Images.Add(p.ImageOptions.Image)
                    p.ImageIndex = _headerImages.Images.Count - 1
                Else
                    p.ImageIndex = -1
                End If
            Next
            ImageList = _headerImages
        End Sub

        ''' <summary>
        ''' The header font is the tab control's own Font, so the pages get theirs set: PageClient, else
        ''' the control's Appearance font, else the font of the control's parent.
        ''' </summary>
        Private Sub ShowPageFonts()
            Dim content As Font = _appearance.FontInUse
            If content Is Nothing AndAlso Parent IsNot Nothing Then content = Parent.Font
            For Each p As XtraTabPage In _pages.List
                Dim f As Font = If(p.Appearance.PageClient.FontInUse, content)
                If f IsNot Nothing AndAlso Not f.Equals(p.Font) Then p.Font = f
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            ShowPageFonts()
        End Sub

        Protected Overrides Sub OnParentFontChanged(e As EventArgs)
            MyBase.OnParentFontChanged(e)
            ShowPageFonts()
        End Sub

        Private Sub CheckSelection()
            If _initializing OrElse _syncing Then Return
            Dim page As XtraTabPage = SelectedTabPage
            If page Is _lastPage Then Return
            Dim prev As XtraTabPage = _lastPage
            _lastPage = page
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, page))
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckSelection()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            If _pendingPage IsNot Nothing Then SelectedTabPage = _pendingPage
            _lastPage = SelectedTabPage
        End Sub
    End Class

End Namespace
