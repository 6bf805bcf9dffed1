' A small stand-in for the DevExpress WinForms controls, built on standard Windows Forms controls:
' DevExpress.XtraBars. A BarManager turns each Bar into a ToolStrip (a MenuStrip for the main menu)
' docked in the form's BarDockControl on the Bar's side; bar items become tool strip buttons, labels,
' drop-downs and menu items showing their caption and image. Clicking one raises its ItemClick.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
    End Enum

    ''' <summary>
    ''' DevExpress also has flags such as Floating, Left, Right and All; this stub keeps only None,
    ''' Top and Bottom, and Build never reads CanDockStyle, so it restricts nothing.
    ''' </summary>
    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Top = 2
        Bottom = 8
    End Enum

    ''' <summary>
    ''' DevExpress also has Left; here only Right changes anything, moving the tool strip item to
    ''' the strip's far end.
    ''' </summary>
    Public Enum BarItemLinkAlignment
        [Default] = 0
        Right = 2
    End Enum

    ''' <summary>Default: image on a toolbar (caption if none); CaptionGlyph: both; CaptionInMenu: image on a toolbar, both in a menu.</summary>
    Public Enum BarItemPaintStyle
        [Default] = 0
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    ''' <summary>
    ''' DevExpress also has OnlyInCustomizing and OnlyInRuntime; here Never hides every tool strip
    ''' item made for the item and Always shows it.
    ''' </summary>
    Public Enum BarItemVisibility
        Always = 0
        Never = 1
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        PaintStyle = 1
        KeyTip = 2
    End Enum

    Public Enum CheckBoxVisibility
        None = 0
        BeforeText = 1
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
    End Class

    ''' <summary>One placement of an item on a bar or in a sub menu.</summary>
    Public Class BarItemLink
        Friend Sub New(info As LinkPersistInfo)
            Item = info.Item
            BeginGroup = info.BeginGroup
            PaintStyle = info.PaintStyle
        End Sub

        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Friend ReadOnly PaintStyle As BarItemPaintStyle
    End Class

    ''' <summary>How the designer lists an item on a bar: the item, whether a separator goes before it, its paint style.</summary>
    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' The paint style is taken whatever userDefines holds, and BarItemLink uses it whenever it
        ''' is not Default, whereas DevExpress applies a link's own paint style only when
        ''' UserDefines includes PaintStyle.
        ''' </summary>
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefines = userDefines
            Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>
        ''' keyTip, visible, mostRecentlyUsed, width and userGlyph are ignored here, as are
        ''' userCaption and dropDownKeyTip in the next overload; DevExpress applies those link
        ''' settings that UserDefines flags.
        ''' </summary>
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean,
                       visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, userGlyph As Object,
                       paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefines = userDefines
            Me.BeginGroup = beginGroup
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean,
                       visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, userGlyph As Object,
                       paintStyle As BarItemPaintStyle, userCaption As String, dropDownKeyTip As String)
            Me.New(userDefines, item, keyTip, beginGroup, visible, mostRecentlyUsed, width, userGlyph, paintStyle)
        End Sub

        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Friend ReadOnly UserDefines As BarLinkUserDefines
        Friend ReadOnly PaintStyle As BarItemPaintStyle
    End Class

    Public Class LinkPersistInfoCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of LinkPersistInfo)
    End Class

    Public Class BarManagerCategory
        Private ReadOnly _name As String
        Private ReadOnly _guid As Guid

        Public Sub New(name As String, guid As Guid)
            _name = name
            _guid = guid
        End Sub
    End Class

    ''' <summary>The base of all bar items: caption, image, hint, state; shown on every tool strip item made for it.</summary>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _hint As String = ""
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _shortcutText As String = ""
        Private _alignment As BarItemLinkAlignment
        Private _paintStyle As BarItemPaintStyle
        Private ReadOnly _imageOptions As New ImageOptions()
        Private ReadOnly _itemAppearance As New StateAppearances()
        Friend ReadOnly Shown As New List(Of ToolStripItem)

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            AddHandler _imageOptions.Changed, Sub() RefreshShown()
            AddHandler _itemAppearance.Changed, Sub() RefreshShown()
        End Sub

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property CategoryGuid As Guid
        Public Property Tag As Object

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RefreshShown()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RefreshShown()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = If(value, "")
                RefreshShown()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                RefreshShown()
            End Set
        End Property

        Public Property ShortcutKeyDisplayString As String
            Get
                Return _shortcutText
            End Get
            Set(value As String)
                _shortcutText = If(value, "")
                RefreshShown()
            End Set
        End Property

        Public Property Alignment As BarItemLinkAlignment
            Get
                Return _alignment
            End Get
            Set(value As BarItemLinkAlignment)
                _alignment = value
                RefreshShown()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return _paintStyle
            End Get
            Set(value As BarItemPaintStyle)
                _paintStyle = value
                RefreshShown()
            End Set
        End Property

        Public ReadOnly Property ImageOptions As ImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public ReadOnly Property ItemAppearance As StateAppearances
            Get
                Return _itemAppearance
            End Get
        End Property

        ''' <summary>Makes the tool strip item for one link of this item.</summary>
        Friend Overridable Function CreateToolItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim ti As ToolStripItem
            If inMenu Then
                ti = New ToolStripMenuItem()
            Else
                ti = New ToolStripButton()
            End If
            Return Attach(ti, link)
        End Function

        Protected Function Attach(ti As ToolStripItem, link As BarItemLink) As ToolStripItem
            ti.Tag = link
            ti.ImageScaling = ToolStripItemImageScaling.None
            AddHandler ti.Click, Sub() OnToolItemClick(link)
            Shown.Add(ti)
            ShowOn(ti)
            Return ti
        End Function

        Friend Overridable Sub OnToolItemClick(link As BarItemLink)
            RaiseItemClick(link)
        End Sub

        Protected Sub RaiseItemClick(link As BarItemLink)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub

        Protected Sub RefreshShown()
            For Each ti As ToolStripItem In Shown
                ShowOn(ti)
            Next
        End Sub

        ''' <summary>Shows this item's caption, image, hint and state on one of its tool strip items.</summary>
        Protected Overridable Sub ShowOn(ti As ToolStripItem)
            Dim link As BarItemLink = TryCast(ti.Tag, BarItemLink)
            Dim style As BarItemPaintStyle = _paintStyle
            If link IsNot Nothing AndAlso link.PaintStyle <> BarItemPaintStyle.Default Then style = link.PaintStyle
            Dim img As Image = _imageOptions.Image
            ti.Text = _caption
            ti.Image = img
            If TypeOf ti Is ToolStripMenuItem OrElse img Is Nothing OrElse TypeOf ti Is ToolStripLabel Then
                ti.DisplayStyle = If(img Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            ElseIf style = BarItemPaintStyle.CaptionGlyph Then
                ti.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                ti.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
            ti.ToolTipText = If(_hint <> "", _hint, _caption.Replace("&", ""))
            ti.Enabled = _enabled
            If ti.Available <> (_visibility <> BarItemVisibility.Never) Then
                ti.Available = (_visibility <> BarItemVisibility.Never)
                ' Mono lays the strip out again only when told, so an item made visible is placed.
                If ti.Owner IsNot Nothing Then ti.Owner.PerformLayout()
            End If
            If _alignment = BarItemLinkAlignment.Right Then ti.Alignment = ToolStripItemAlignment.Right
            ' Only the Normal appearance's font and fore colour reach the tool strip item; its
            ' back colour and the Hovered, Pressed and Disabled appearances are ignored, whereas
            ' DevExpress draws the item with the appearance of its current state.
            Dim f As Font = _itemAppearance.Normal.FontInUse
            If f IsNot Nothing Then ti.Font = f
            If Not _itemAppearance.Normal.ForeColorInUse.IsEmpty Then ti.ForeColor = _itemAppearance.Normal.ForeColorInUse
            Dim mi As ToolStripMenuItem = TryCast(ti, ToolStripMenuItem)
            If mi IsNot Nothing AndAlso _shortcutText <> "" Then mi.ShortcutKeyDisplayString = _shortcutText
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>A button that stays pressed while Checked; a click toggles it and raises CheckedChanged and ItemClick.</summary>
    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean
        Private _lastLink As BarItemLink

        Public Event CheckedChanged As ItemClickEventHandler

        ''' <summary>
        ''' Stored only: this stub draws no check box before the caption, unlike DevExpress with
        ''' BeforeText; the checked state shows as a pressed button or a checked menu item whatever
        ''' the value.
        ''' </summary>
        Public Property CheckBoxVisibility As CheckBoxVisibility

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                RefreshShown()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, _lastLink))
            End Set
        End Property

        Friend Overrides Sub OnToolItemClick(link As BarItemLink)
            _lastLink = link
            Checked = Not _checked
            RaiseItemClick(link)
        End Sub

        Protected Overrides Sub ShowOn(ti As ToolStripItem)
            MyBase.ShowOn(ti)
            Dim b As ToolStripButton = TryCast(ti, ToolStripButton)
            If b IsNot Nothing Then b.Checked = _checked
            Dim mi As ToolStripMenuItem = TryCast(ti, ToolStripMenuItem)
            If mi IsNot Nothing Then mi.Checked = _checked
        End Sub
    End Class

    ''' <summary>A caption (and image) on a bar; a label on a tool strip.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Friend Overrides Function CreateToolItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            If inMenu Then Return MyBase.CreateToolItem(link, inMenu)
            Return Attach(New ToolStripLabel(), link)
        End Function
    End Class

    Public Class BarSubItemMenuAppearance
        Private ReadOnly _appearanceMenu As New StateAppearances()
        Private ReadOnly _headerItemAppearance As New AppearanceObject()

        Public ReadOnly Property AppearanceMenu As StateAppearances
            Get
                Return _appearanceMenu
            End Get
        End Property

        Public ReadOnly Property HeaderItemAppearance As AppearanceObject
            Get
                Return _headerItemAppearance
            End Get
        End Property
    End Class

    ''' <summary>A drop-down holding the items of its links: a drop-down button on a toolbar, a menu in a menu.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly _links As New LinkPersistInfoCollection()
        Private ReadOnly _menuAppearance As New BarSubItemMenuAppearance()

        Public ReadOnly Property LinksPersistInfo As LinkPersistInfoCollection
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property MenuAppearance As BarSubItemMenuAppearance
            Get
                Return _menuAppearance
            End Get
        End Property

        Friend Overrides Function CreateToolItem(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim dd As ToolStripDropDownItem
            If inMenu Then
                dd = New ToolStripMenuItem()
            Else
                dd = New ToolStripDropDownButton()
            End If
            Attach(dd, link)
            ' Only the menu's Normal font is applied; the other menu states and
            ' HeaderItemAppearance change nothing in this stub, unlike DevExpress.
            Dim menuFont As Font = _menuAppearance.AppearanceMenu.Normal.FontInUse
            If menuFont IsNot Nothing Then dd.DropDown.Font = menuFont
            BarManager.AddLinkItems(dd.DropDownItems, _links, True)
            Return dd
        End Function
    End Class

    ''' <summary>
    ''' Of these options only DrawDragBorder is read, to show or hide the strip's grip; MultiLine,
    ''' UseWholeRow, DrawSizeGrip and the rest change nothing here, while DevExpress lays out and
    ''' draws bars by them.
    ''' </summary>
    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property DrawSizeGrip As Boolean
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A toolbar, main menu or status bar; its BarManager shows it as a tool strip.</summary>
    Public Class Bar
        Inherits Component

        Private ReadOnly _links As New LinkPersistInfoCollection()
        Private ReadOnly _options As New BarOptions()
        Private ReadOnly _barAppearance As New StateAppearances()

        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top

        Public ReadOnly Property LinksPersistInfo As LinkPersistInfoCollection
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property OptionsBar As BarOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property BarAppearance As StateAppearances
            Get
                Return _barAppearance
            End Get
        End Property

        Friend Strip As ToolStrip

        Friend Function CreateStrip(isMainMenu As Boolean, defaultFont As Font) As ToolStrip
            Dim s As ToolStrip = If(isMainMenu, New MenuStrip(), New ToolStrip())
            s.Text = Text
            s.GripStyle = If(_options.DrawDragBorder, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
            s.ImageScalingSize = New Size(32, 32)
            Dim f As Font = _barAppearance.Normal.FontInUse
            If f Is Nothing Then f = defaultFont
            If f IsNot Nothing Then s.Font = f
            Select Case DockStyle
                Case BarDockStyle.Left
                    s.Dock = System.Windows.Forms.DockStyle.Left
                Case BarDockStyle.Right
                    s.Dock = System.Windows.Forms.DockStyle.Right
                Case Else
                    s.Dock = System.Windows.Forms.DockStyle.Top
            End Select
            BarManager.AddLinkItems(s.Items, _links, isMainMenu)
            Strip = s
            Return s
        End Function
    End Class

    ''' <summary>A strip along one side of the form holding the tool strips of the bars docked there.</summary>
    Public Class BarDockControl
        Inherits Panel

        Private _manager As BarManager

        Public Sub New()
            Size = New Size(0, 0)
        End Sub

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.DockControls.Contains(Me) Then value.DockControls.Add(Me)
            End Set
        End Property

        Friend Sub AddStrip(strip As ToolStrip)
            Controls.Add(strip)
            strip.BringToFront()
            AddHandler strip.SizeChanged, Sub() FitToStrips()
        End Sub

        ''' <summary>Takes the room its tool strips need (none when it holds none).</summary>
        Friend Sub FitToStrips()
            Dim vertical As Boolean = (Dock = DockStyle.Left OrElse Dock = DockStyle.Right)
            Dim total As Integer = 0
            For Each c As Control In Controls
                If vertical Then
                    total = Math.Max(total, c.Width)
                Else
                    total += c.Height
                End If
            Next
            If vertical Then
                If Width <> total Then Width = total
            Else
                If Height <> total Then Height = total
            End If
        End Sub
    End Class

    Public Class BarDockControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of BarDockControl)
    End Class

    Public Class BarCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of Bar)
    End Class

    Public Class BarItemCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of BarItem)
    End Class

    Public Class BarManagerCategoryCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of BarManagerCategory)
    End Class

    Public Class RepositoryItemCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of Global.DevExpress.XtraEditors.Repository.RepositoryItem)
    End Class

    Public Class BarManagerOptionsLayout
        Public Property AllowAddNewItems As Boolean = True
    End Class

    ''' <summary>
    ''' Keeps the bars, items and dock controls of a form. At EndInit (the end of InitializeComponent)
    ''' it builds a tool strip for every bar and puts it in the dock control on the bar's side.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _bars As New BarCollection()
        Private ReadOnly _items As New BarItemCollection()
        Private ReadOnly _categories As New BarManagerCategoryCollection()
        Private ReadOnly _dockControls As New BarDockControlCollection()
        Private ReadOnly _repositoryItems As New RepositoryItemCollection()
        Private ReadOnly _optionsLayout As New BarManagerOptionsLayout()
        Private _form As Control
        Private _initializing As Boolean
        Private _built As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As BarCollection
            Get
                Return _bars
            End Get
        End Property

        Public ReadOnly Property Items As BarItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property Categories As BarManagerCategoryCollection
            Get
                Return _categories
            End Get
        End Property

        Public ReadOnly Property DockControls As BarDockControlCollection
            Get
                Return _dockControls
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property

        Public ReadOnly Property OptionsLayout As BarManagerOptionsLayout
            Get
                Return _optionsLayout
            End Get
        End Property

        Public Property Controller As BarAndDockingController
        Public Property DockWindowTabFont As Font
        Public Property HideBarsWhenMerging As Boolean = True
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        ''' <summary>
        ''' StatusBar is stored but Build never reads it, so the status bar is built as an ordinary
        ''' tool strip on its own DockStyle side, whereas DevExpress gives it a status-bar look;
        ''' only MainMenu gets a MenuStrip.
        ''' </summary>
        Public Property StatusBar As Bar

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                If Not _initializing Then Build()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Build()
        End Sub

        ''' <summary>Adds a tool strip item for each link, with a separator before each link that begins a group.</summary>
        Friend Shared Sub AddLinkItems(target As ToolStripItemCollection, links As IEnumerable(Of LinkPersistInfo), inMenu As Boolean)
            For Each info As LinkPersistInfo In links
                If info.Item Is Nothing Then Continue For
                Dim link As New BarItemLink(info)
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(info.Item.CreateToolItem(link, inMenu))
            Next
        End Sub

        Private Function DockControlFor(side As BarDockStyle) As BarDockControl
            Dim wanted As DockStyle
            Select Case side
                Case BarDockStyle.Left : wanted = DockStyle.Left
                Case BarDockStyle.Right : wanted = DockStyle.Right
                Case BarDockStyle.Bottom : wanted = DockStyle.Bottom
                Case Else : wanted = DockStyle.Top
            End Select
            For Each dc As BarDockControl In _dockControls
                If dc.Dock = wanted Then Return dc
            Next
            Dim made As New BarDockControl()
            made.Dock = wanted
            _dockControls.Add(made)
            If _form IsNot Nothing Then _form.Controls.Add(made)
            Return made
        End Function

        Private Sub Build()
            ' Bars are built once: bars, links or a Form set after the first build are not shown,
            ' whereas DevExpress keeps its bars in step with such changes at run time.
            If _built OrElse _form Is Nothing Then Return
            _built = True
            Dim defaultFont As Font = Nothing
            If Controller IsNot Nothing Then defaultFont = Controller.AppearancesBar.ItemsFont
            Dim ordered As New List(Of Bar)(_bars)
            ' DockRow and DockCol only set the order here, and each strip takes a row of its own
            ' across its dock control, while DevExpress puts bars sharing a DockRow side by side,
            ' placed by DockCol.
            ordered.Sort(Function(a, b)
                             If a.DockRow <> b.DockRow Then Return a.DockRow.CompareTo(b.DockRow)
                             Return a.DockCol.CompareTo(b.DockCol)
                         End Function)
            For Each b As Bar In ordered
                ' A bar with DockStyle None is not shown at all in this stub; in DevExpress such a
                ' bar floats.
                If b.DockStyle = BarDockStyle.None Then Continue For
                Dim dc As BarDockControl = DockControlFor(b.DockStyle)
                dc.AddStrip(b.CreateStrip(b Is MainMenu, defaultFont))
            Next
            For Each dc As BarDockControl In _dockControls
                dc.FitToStrips()
            Next
        End Sub
    End Class

    Public Class BarAppearancesBar
        Public Property ItemsFont As Font
    End Class

    Public Class BarAppearancesDocumentManager
        Private ReadOnly _view As New AppearanceObject()

        Public ReadOnly Property View As AppearanceObject
            Get
                Return _view
            End Get
        End Property
    End Class

    Public Class BarPropertiesBar
        Public Property AllowLinkLighting As Boolean = True
    End Class

    Public Class BarPropertiesDocking
        Public Property ViewStyle As Global.DevExpress.XtraBars.Docking2010.Views.DockingViewStyle
    End Class

    ''' <summary>Shared settings of bar managers; ItemsFont is the default font of their bars.</summary>
    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' Of the controller's settings only AppearancesBar.ItemsFont is read, by BarManager.Build
        ''' as the bars' default font; PropertiesBar, PropertiesDocking, the document manager
        ''' appearance and LookAndFeel change nothing here, unlike DevExpress.
        ''' </summary>
        Private ReadOnly _appearancesBar As New BarAppearancesBar()
        Private ReadOnly _appearancesDocumentManager As New BarAppearancesDocumentManager()
        Private ReadOnly _propertiesBar As New BarPropertiesBar()
        Private ReadOnly _propertiesDocking As New BarPropertiesDocking()
        Private ReadOnly _lookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property AppearancesBar As BarAppearancesBar
            Get
                Return _appearancesBar
            End Get
        End Property

        Public ReadOnly Property AppearancesDocumentManager As BarAppearancesDocumentManager
            Get
                Return _appearancesDocumentManager
            End Get
        End Property

        Public ReadOnly Property PropertiesBar As BarPropertiesBar
            Get
                Return _propertiesBar
            End Get
        End Property

        Public ReadOnly Property PropertiesDocking As BarPropertiesDocking
            Get
                Return _propertiesDocking
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As Global.DevExpress.LookAndFeel.UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views

    Public Enum DockingViewStyle
        [Default] = 0
        Light = 1
    End Enum

End Namespace
