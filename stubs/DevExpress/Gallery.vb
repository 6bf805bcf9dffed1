' A small stand-in for the DevExpress WinForms controls, built on standard Windows Forms controls:
' the gallery of DevExpress.XtraBars.Ribbon. A GalleryControl lists its groups (a caption line each)
' and their items (toggle buttons with image and caption) in a scrolling flow panel. Clicking an item
' checks it (single-check mode unchecks the others), raising ItemCheckedChanged, then ItemClick.
Imports System.Collections.Generic
Imports System.Linq
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing

Namespace DevExpress.XtraBars.Ribbon.Gallery

    Public Enum ItemCheckMode
        None = 0
        SingleCheck = 1
    End Enum

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class GalleryItemClickEventArgs
        Inherits EventArgs

        Public Sub New(gallery As GalleryControlGallery, item As GalleryItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As GalleryItem
    End Class

    Public Class GalleryItemEventArgs
        Inherits EventArgs

        Public Sub New(gallery As GalleryControlGallery, item As GalleryItem)
            Me.Gallery = gallery
            Me.Item = item
        End Sub

        Public ReadOnly Property Gallery As GalleryControlGallery
        Public ReadOnly Property Item As GalleryItem
    End Class

    Public Delegate Sub GalleryItemClickEventHandler(sender As Object, e As GalleryItemClickEventArgs)
    Public Delegate Sub GalleryItemEventHandler(sender As Object, e As GalleryItemEventArgs)

    ''' <summary>An image with a caption (and description and tag) in a gallery group.</summary>
    Public Class GalleryItem
        Private ReadOnly _appearanceCaption As New StateAppearances()
        Private _checked As Boolean
        Friend Group As GalleryItemGroup
        Friend View As CheckBox

        Public Sub New()
            AddHandler _appearanceCaption.Changed, Sub() ShowState()
        End Sub

        Public Sub New(image As Image, caption As String, description As String)
            Me.New()
            Me.Image = image
            Me.Caption = caption
            Me.Description = description
        End Sub

        ''' <summary>A copy of another item: image, caption, description and tag.</summary>
        Public Sub New(source As GalleryItem)
            Me.New(source.Image, source.Caption, source.Description)
            Tag = source.Tag
        End Sub

        Public Property Image As Image
        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Tag As Object

        Public ReadOnly Property GalleryGroup As GalleryItemGroup
            Get
                Return Group
            End Get
        End Property

        Public ReadOnly Property AppearanceCaption As StateAppearances
            Get
                Return _appearanceCaption
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                ShowState()
                Dim g As GalleryControlGallery = If(Group Is Nothing, Nothing, Group.Gallery)
                If g IsNot Nothing Then g.OnItemCheckedChanged(Me)
            End Set
        End Property

        ''' <summary>Shows caption font and colour (the item's own over the gallery's) and the checked state.</summary>
        Friend Sub ShowState(Optional hovered As Boolean = False)
            If View Is Nothing Then Return
            Dim g As GalleryControlGallery = If(Group Is Nothing, Nothing, Group.Gallery)
            Dim parts As New List(Of AppearanceObject)
            If g IsNot Nothing Then
                parts.Add(g.Appearance.ItemCaptionAppearance.Normal)
                If hovered Then parts.Add(g.Appearance.ItemCaptionAppearance.Hovered)
            End If
            parts.Add(_appearanceCaption.Normal)
            If hovered Then parts.Add(_appearanceCaption.Hovered)
            Dim f As Font = Nothing
            Dim fc As Color = Color.Empty
            For Each a As AppearanceObject In parts
                If a.FontInUse IsNot Nothing Then f = a.FontInUse
                If Not a.ForeColorInUse.IsEmpty Then fc = a.ForeColorInUse
            Next
            If f IsNot Nothing Then View.Font = f
            If _checked Then
                View.BackColor = SystemColors.Highlight
                View.ForeColor = If(fc.IsEmpty, SystemColors.HighlightText, fc)
            Else
                View.BackColor = SystemColors.Control
                View.ForeColor = If(fc.IsEmpty OrElse fc.ToArgb() = Color.White.ToArgb(), SystemColors.ControlText, fc)
            End If
            If View.Checked <> _checked Then View.Checked = _checked
        End Sub
    End Class

    Public Class GalleryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GalleryItem)

        Private ReadOnly _group As GalleryItemGroup

        Friend Sub New(group As GalleryItemGroup)
            _group = group
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GalleryItem)
            item.Group = _group
            MyBase.InsertItem(index, item)
            _group.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Group = Nothing
            MyBase.RemoveItem(index)
            _group.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each i As GalleryItem In Me
                i.Group = Nothing
            Next
            MyBase.ClearItems()
            _group.Changed()
        End Sub
    End Class

    Public Class GalleryItemGroup
        Private ReadOnly _items As GalleryItemCollection
        Private _caption As String = ""
        Friend Gallery As GalleryControlGallery

        Public Sub New()
            _items = New GalleryItemCollection(Me)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property Items As GalleryItemCollection
            Get
                Return _items
            End Get
        End Property

        Friend Sub Changed()
            If Gallery IsNot Nothing Then Gallery.Changed()
        End Sub
    End Class

    Public Class GalleryItemGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of GalleryItemGroup)

        Private ReadOnly _gallery As GalleryControlGallery

        Friend Sub New(gallery As GalleryControlGallery)
            _gallery = gallery
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GalleryItemGroup)
            item.Gallery = _gallery
            MyBase.InsertItem(index, item)
            _gallery.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Gallery = Nothing
            MyBase.RemoveItem(index)
            _gallery.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each g As GalleryItemGroup In Me
                g.Gallery = Nothing
            Next
            MyBase.ClearItems()
            _gallery.Changed()
        End Sub
    End Class

    Public Class GalleryAppearances
        Private ReadOnly _filterPanelCaption As New AppearanceObject()
        Private ReadOnly _groupCaption As New AppearanceObject()
        Private ReadOnly _itemCaptionAppearance As New StateAppearances()

        Public ReadOnly Property FilterPanelCaption As AppearanceObject
            Get
                Return _filterPanelCaption
            End Get
        End Property

        Public ReadOnly Property GroupCaption As AppearanceObject
            Get
                Return _groupCaption
            End Get
        End Property

        Public ReadOnly Property ItemCaptionAppearance As StateAppearances
            Get
                Return _itemCaptionAppearance
            End Get
        End Property
    End Class

    ''' <summary>The gallery of a GalleryControl: its groups, item settings and events.</summary>
    Public Class GalleryControlGallery
        Private ReadOnly _owner As GalleryControl
        Private ReadOnly _groups As GalleryItemGroupCollection
        Private ReadOnly _appearance As New GalleryAppearances()
        Private _imageSize As Size = New Size(64, 64)
        Private _showItemText As Boolean = True
        Private _itemImageLayout As ImageLayoutMode

        Public Event ItemClick As GalleryItemClickEventHandler
        Public Event ItemCheckedChanged As GalleryItemEventHandler

        Friend Sub New(owner As GalleryControl)
            _owner = owner
            _groups = New GalleryItemGroupCollection(Me)
        End Sub

        Public ReadOnly Property Appearance As GalleryAppearances
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property Groups As GalleryItemGroupCollection
            Get
                Return _groups
            End Get
        End Property

        Public Property ItemCheckMode As Global.DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode

        Public Property ImageSize As Size
            Get
                Return _imageSize
            End Get
            Set(value As Size)
                _imageSize = value
                Changed()
            End Set
        End Property

        Public Property ShowItemText As Boolean
            Get
                Return _showItemText
            End Get
            Set(value As Boolean)
                _showItemText = value
                Changed()
            End Set
        End Property

        Public Property ItemImageLayout As ImageLayoutMode
            Get
                Return _itemImageLayout
            End Get
            Set(value As ImageLayoutMode)
                _itemImageLayout = value
                Changed()
            End Set
        End Property

        Public Function GetCheckedItems() As List(Of GalleryItem)
            Dim result As New List(Of GalleryItem)
            For Each g As GalleryItemGroup In _groups
                For Each i As GalleryItem In g.Items
                    If i.Checked Then result.Add(i)
                Next
            Next
            Return result
        End Function

        Friend Sub Changed()
            _owner.RebuildView()
        End Sub

        Friend Sub OnItemCheckedChanged(item As GalleryItem)
            RaiseEvent ItemCheckedChanged(Me, New GalleryItemEventArgs(Me, item))
        End Sub

        ''' <summary>A click on an item: check it (unchecking the others in single-check mode), then ItemClick.</summary>
        Friend Sub OnItemViewClick(item As GalleryItem)
            If ItemCheckMode = Global.DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck Then
                For Each other As GalleryItem In GetCheckedItems()
                    If other IsNot item Then other.Checked = False
                Next
                item.Checked = True
            End If
            item.ShowState(True)
            RaiseEvent ItemClick(Me, New GalleryItemClickEventArgs(Me, item))
        End Sub
    End Class

    ''' <summary>The scrolling area in which a GalleryControl lays out its groups and items.</summary>
    Public Class GalleryControlClient
        Inherits FlowLayoutPanel

        Private _galleryControl As GalleryControl

        Public Sub New()
            AutoScroll = True
            FlowDirection = FlowDirection.LeftToRight
            WrapContents = True
        End Sub

        Public Property GalleryControl As GalleryControl
            Get
                Return _galleryControl
            End Get
            Set(value As GalleryControl)
                _galleryControl = value
                If value IsNot Nothing Then value.UseClient(Me)
            End Set
        End Property
    End Class

    ''' <summary>Shows a gallery: a caption line per group followed by its items as image buttons.</summary>
    Public Class GalleryControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _gallery As GalleryControlGallery
        Private _client As GalleryControlClient
        Private _initializing As Boolean

        Public Sub New()
            _gallery = New GalleryControlGallery(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Gallery As GalleryControlGallery
            Get
                Return _gallery
            End Get
        End Property

        Friend Sub UseClient(client As GalleryControlClient)
            _client = client
            client.Dock = DockStyle.Fill
            If Not Controls.Contains(client) Then Controls.Add(client)
            RebuildView()
        End Sub

        Private Function Client() As GalleryControlClient
            If _client Is Nothing Then
                Dim c As New GalleryControlClient()
                c.GalleryControl = Me
            End If
            Return _client
        End Function

        Private Function Thumbnail(img As Image) As Image
            If img Is Nothing Then Return Nothing
            Dim box As Size = _gallery.ImageSize
            If box.Width <= 0 OrElse box.Height <= 0 Then Return img
            Dim scale As Double = 1.0
            If _gallery.ItemImageLayout = ImageLayoutMode.ZoomInside OrElse img.Width > box.Width OrElse img.Height > box.Height Then
                scale = Math.Min(box.Width / CDbl(img.Width), box.Height / CDbl(img.Height))
            End If
            Dim w As Integer = Math.Max(1, CInt(img.Width * scale))
            Dim h As Integer = Math.Max(1, CInt(img.Height * scale))
            Dim bmp As New Bitmap(box.Width, box.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(img, (box.Width - w) \ 2, (box.Height - h) \ 2, w, h)
            End Using
            Return bmp
        End Function

        ''' <summary>Lays out the groups and items again after they change.</summary>
        Friend Sub RebuildView()
            If _initializing Then Return
            Dim c As GalleryControlClient = Client()
            c.SuspendLayout()
            For Each old As Control In New List(Of Control)(c.Controls.Cast(Of Control)())
                c.Controls.Remove(old)
                old.Dispose()
            Next
            For Each grp As GalleryItemGroup In _gallery.Groups
                Dim caption As New Label()
                caption.AutoSize = False
                caption.Text = grp.Caption
                _gallery.Appearance.GroupCaption.ApplyTo(caption)
                caption.Height = caption.Font.Height + 8
                ' only as wide as its text: a wider line would widen the scrolling area and the rows with it
                caption.Width = TextRenderer.MeasureText(caption.Text, caption.Font).Width + 8
                caption.TextAlign = ContentAlignment.MiddleLeft
                c.Controls.Add(caption)
                c.SetFlowBreak(caption, True)
                For Each item As GalleryItem In grp.Items
                    Dim v As New CheckBox()
                    v.Appearance = Appearance.Button
                    v.AutoCheck = False
                    v.FlatStyle = FlatStyle.Flat
                    v.Image = Thumbnail(item.Image)
                    v.Text = If(_gallery.ShowItemText, item.Caption, "")
                    v.TextImageRelation = TextImageRelation.ImageAboveText
                    v.ImageAlign = ContentAlignment.TopCenter
                    v.TextAlign = ContentAlignment.BottomCenter
                    v.Tag = item
                    item.View = v
                    item.ShowState()
                    Dim textHeight As Integer = If(_gallery.ShowItemText, v.Font.Height * 2 + 4, 0)
                    v.Size = New Size(_gallery.ImageSize.Width + 12, _gallery.ImageSize.Height + textHeight + 12)
                    Dim captured As GalleryItem = item
                    AddHandler v.Click, Sub() _gallery.OnItemViewClick(captured)
                    AddHandler v.MouseEnter, Sub() captured.ShowState(True)
                    AddHandler v.MouseLeave, Sub() captured.ShowState(False)
                    c.Controls.Add(v)
                Next
                If c.Controls.Count > 0 Then c.SetFlowBreak(c.Controls(c.Controls.Count - 1), True)
            Next
            c.ResumeLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RebuildView()
        End Sub
    End Class

End Namespace
