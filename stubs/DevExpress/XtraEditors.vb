' A small stand-in for the DevExpress WinForms controls, built on standard Windows Forms controls:
' DevExpress.XtraEditors (form, panels, labels, buttons, check boxes, combo boxes, list box) with its
' Controls and Repository namespaces. Each property keeps its value and shows it; events come from the
' underlying Windows Forms control when the user acts.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' Holds four of the DevExpress image locations; the DevExpress enum also has others, such as
    ''' MiddleRight and BottomCenter, which this stub does not define.
    ''' </summary>
    Public Enum ImageLocation
        [Default] = 0
        TopCenter = 1
        MiddleLeft = 2
        MiddleCenter = 3
    End Enum

    ''' <summary>
    ''' The DevExpress enum also has a Horizontal mode, which this stub does not define.
    ''' </summary>
    Public Enum LabelAutoSizeMode
        [Default] = 0
        None = 1
        Vertical = 2
    End Enum

    ''' <summary>The icon settings of an XtraForm; they go to the form's own Icon and ShowIcon.</summary>
    Public Class FormIconOptions
        Private ReadOnly _form As Form

        Friend Sub New(form As Form)
            _form = form
        End Sub

        Public Property Icon As Icon
            Get
                Return _form.Icon
            End Get
            Set(value As Icon)
                _form.Icon = value
            End Set
        End Property

        Public Property ShowIcon As Boolean
            Get
                Return _form.ShowIcon
            End Get
            Set(value As Boolean)
                _form.ShowIcon = value
            End Set
        End Property
    End Class

    Public Class XtraForm
        Inherits Form

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _iconOptions As FormIconOptions
        ''' <summary>
        ''' This look-and-feel object is only held and handed out, and nothing in this stub applies
        ''' its settings to the form. In DevExpress, it chooses the skin and style the form is drawn
        ''' with.
        ''' </summary>
        Private ReadOnly _lookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel()

        Public Sub New()
            _iconOptions = New FormIconOptions(Me)
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        ''' <summary>
        ''' Only stored: nothing in this stub reads it, so the form always keeps its standard
        ''' Windows frame. In DevExpress, this setting decides whether the form's title bar and
        ''' border are skinned.
        ''' </summary>
        Public Property AllowFormSkin As Boolean = True

        ''' <summary>
        ''' Hiding a modal form ends its ShowDialog. Mono enables the other windows again only when
        ''' a DialogResult ends the dialog, so hiding one sets it.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Visible AndAlso Modal AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
        End Sub

        Private Shared ReadOnly _keptBrowsers As New List(Of WebBrowser)
        Private _disposeAfterDialog As Boolean

        ''' <summary>
        ''' Mono's web browser without an engine keeps one state for all its instances, and
        ''' disposing any of them breaks the others; so under Mono a form's web browsers are taken
        ''' off it and kept rather than disposed with it. Disposing a modal form ends its ShowDialog:
        ''' Mono leaves a dialog's loop only while the form still has its window, so the form is
        ''' hidden with a DialogResult here and disposed when ShowDialog returns.
        ''' </summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Modal Then
                If DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
                Hide()
                _disposeAfterDialog = True
                Exit Sub
            End If
            If disposing AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then KeepWebBrowsers(Me)
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function ShowDialog() As DialogResult
            Dim result As DialogResult = MyBase.ShowDialog()
            If _disposeAfterDialog Then
                _disposeAfterDialog = False
                Dispose()
            End If
            Return result
        End Function

        Private Shared Sub KeepWebBrowsers(oParent As Control)
            For Each oControl As Control In New List(Of Control)(oParent.Controls.Cast(Of Control))
                If TypeOf oControl Is WebBrowser Then
                    oParent.Controls.Remove(oControl)
                    _keptBrowsers.Add(DirectCast(oControl, WebBrowser))
                Else
                    KeepWebBrowsers(oControl)
                End If
            Next
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property IconOptions As FormIconOptions
            Get
                Return _iconOptions
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As Global.DevExpress.LookAndFeel.UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()

        Public Sub New()
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with a border and a caption bar showing its Text.</summary>
    Public Class GroupControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceCaption As New AppearanceObject()

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            AddHandler _appearance.Changed, Sub()
                                                _appearance.ApplyTo(Me)
                                                UpdateCaptionPadding()
                                            End Sub
            AddHandler _appearanceCaption.Changed, Sub() UpdateCaptionPadding()
            UpdateCaptionPadding()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearanceCaption As AppearanceObject
            Get
                Return _appearanceCaption
            End Get
        End Property

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property CaptionFont As Font
            Get
                If _appearanceCaption.FontInUse IsNot Nothing Then Return _appearanceCaption.FontInUse
                Return Font
            End Get
        End Property

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return CaptionFont.Height + 6
            End Get
        End Property

        Private Sub UpdateCaptionPadding()
            Padding = New Padding(2, CaptionHeight, 2, 2)
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateCaptionPadding()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim band As New Rectangle(0, 0, Width - 1, CaptionHeight - 1)
            Using b As New SolidBrush(SystemColors.Control)
                e.Graphics.FillRectangle(b, band)
            End Using
            Dim fore As Color = If(_appearanceCaption.ForeColorInUse.IsEmpty, ForeColor, _appearanceCaption.ForeColorInUse)
            TextRenderer.DrawText(e.Graphics, Text, CaptionFont, New Rectangle(4, 0, Width - 8, CaptionHeight), fore,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, CaptionHeight - 1, Width - 1, CaptionHeight - 1)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraScrollableControl
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _lookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel()

        Public Sub New()
            AutoScroll = True
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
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

    Public Class LabelControl
        Inherits Label

        Private ReadOnly _appearance As New AppearanceObject()
        Private _autoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default

        Public Sub New()
            AutoSize = True
            AddHandler _appearance.Changed, Sub()
                                                _appearance.ApplyTo(Me)
                                                UpdateSizing()
                                            End Sub
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>Default sizes to the text; None keeps the set size; Vertical keeps the width and fits the height.</summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                UpdateSizing()
            End Set
        End Property

        Private Sub UpdateSizing()
            AutoSize = (_autoSizeMode = LabelAutoSizeMode.Default AndAlso Not _appearance.WrapsText)
            FitHeight()
        End Sub

        Private Sub FitHeight()
            If _autoSizeMode = LabelAutoSizeMode.Vertical AndAlso Width > 0 Then
                Dim h As Integer = GetPreferredSize(New Size(Width, 0)).Height
                If h > 0 AndAlso h <> Height Then Height = h
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub
    End Class

    Public Class HyperlinkLabelControl
        Inherits LinkLabel

        Private ReadOnly _appearance As New AppearanceObject()

        Public Sub New()
            AutoSize = True
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
    End Class

    Public Class SimpleButtonImageOptions
        Inherits ImageOptions

        Private _location As ImageLocation

        Public Property Location As ImageLocation
            Get
                Return _location
            End Get
            Set(value As ImageLocation)
                _location = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceHovered As New AppearanceObject()
        Private ReadOnly _appearancePressed As New AppearanceObject()
        Private ReadOnly _imageOptions As New SimpleButtonImageOptions()
        Private _buttonStyle As BorderStyles
        Private _toolTip As String = ""
        Private _toolTipShower As ToolTip
        Private _hovered, _pressed As Boolean

        Public Sub New()
            AddHandler _appearance.Changed, Sub() ShowAppearance()
            AddHandler _appearanceHovered.Changed, Sub() ShowAppearance()
            AddHandler _appearancePressed.Changed, Sub() ShowAppearance()
            AddHandler _imageOptions.Changed, Sub() ShowImage()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearanceHovered As AppearanceObject
            Get
                Return _appearanceHovered
            End Get
        End Property

        Public ReadOnly Property AppearancePressed As AppearanceObject
            Get
                Return _appearancePressed
            End Get
        End Property

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        ''' <summary>UltraFlat draws the button flat.</summary>
        Public Property ButtonStyle As BorderStyles
            Get
                Return _buttonStyle
            End Get
            Set(value As BorderStyles)
                _buttonStyle = value
                FlatStyle = If(value = BorderStyles.UltraFlat, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _toolTipShower Is Nothing Then _toolTipShower = New ToolTip()
                _toolTipShower.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub ShowImage()
            Image = _imageOptions.Image
            Select Case _imageOptions.Location
                Case ImageLocation.TopCenter
                    ImageAlign = ContentAlignment.TopCenter
                    TextAlign = ContentAlignment.BottomCenter
                    TextImageRelation = TextImageRelation.ImageAboveText
                Case ImageLocation.MiddleLeft
                    ImageAlign = ContentAlignment.MiddleLeft
                    TextAlign = ContentAlignment.MiddleCenter
                    TextImageRelation = TextImageRelation.ImageBeforeText
                Case Else
                    ImageAlign = ContentAlignment.MiddleCenter
                    TextAlign = ContentAlignment.MiddleCenter
                    TextImageRelation = If(_imageOptions.Location = ImageLocation.MiddleCenter, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
            End Select
        End Sub

        ''' <summary>Shows the normal appearance, with the hovered or pressed one over it while the mouse is on or down.</summary>
        Private Sub ShowAppearance()
            Dim state As AppearanceObject = Nothing
            If _pressed Then
                state = _appearancePressed
            ElseIf _hovered Then
                state = _appearanceHovered
            End If
            Dim f As Font = _appearance.FontInUse
            Dim fc As Color = _appearance.ForeColorInUse
            If state IsNot Nothing Then
                If state.FontInUse IsNot Nothing Then f = state.FontInUse
                If Not state.ForeColorInUse.IsEmpty Then fc = state.ForeColorInUse
            End If
            If f IsNot Nothing Then Font = f
            If Not fc.IsEmpty Then ForeColor = fc
            If Not _appearance.BackColorInUse.IsEmpty Then BackColor = _appearance.BackColorInUse
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hovered = True
            ShowAppearance()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hovered = False
            _pressed = False
            ShowAppearance()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(mevent As MouseEventArgs)
            _pressed = True
            ShowAppearance()
            MyBase.OnMouseDown(mevent)
        End Sub

        Protected Overrides Sub OnMouseUp(mevent As MouseEventArgs)
            _pressed = False
            ShowAppearance()
            MyBase.OnMouseUp(mevent)
        End Sub
    End Class

    ''' <summary>
    ''' A check box. With Properties.CheckStyle = Radio it draws a radio mark. With a RadioGroupIndex set,
    ''' checking it unchecks the other CheckEdits on the same parent with the same RadioGroupIndex.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As RepositoryItemCheckEdit

        Public Sub New()
            _properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso CBool(value)
            End Set
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Return _properties.CheckStyle = CheckStyles.Radio
            End Get
        End Property

        ''' <summary>A RadioGroupIndex of 0 or more makes the edit one of a group of which one is checked.</summary>
        Private ReadOnly Property InGroup As Boolean
            Get
                Return _properties.RadioGroupIndex >= 0
            End Get
        End Property

        Friend Sub StyleChanged()
            AutoCheck = Not InGroup
            Invalidate()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If InGroup AndAlso Not Checked Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso InGroup AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckEdit = TryCast(c, CheckEdit)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.InGroup AndAlso
                       other.Properties.RadioGroupIndex = _properties.RadioGroupIndex Then
                        other.Checked = False
                    End If
                Next
            End If
            ' Values the designer code sets are not user actions: no CheckedChanged then.
            If _properties.IsLoading Then
                Invalidate()
            Else
                MyBase.OnCheckedChanged(e)
            End If
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            If Not IsRadio Then
                MyBase.OnPaint(pevent)
                Return
            End If
            Dim g As Graphics = pevent.Graphics
            g.Clear(If(Parent IsNot Nothing AndAlso BackColor = Color.Transparent, Parent.BackColor, BackColor))
            Dim box As Integer = 13
            Dim top As Integer = Math.Max(0, (Height - box) \ 2)
            ControlPaint.DrawRadioButton(g, New Rectangle(1, top, box, box),
                                         If(Checked, ButtonState.Checked, ButtonState.Normal) Or If(Enabled, ButtonState.Normal, ButtonState.Inactive))
            TextRenderer.DrawText(g, Text, Font, New Rectangle(box + 4, 0, Width - box - 4, Height),
                                  If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A drop-down list that also takes typed text; Properties.Items are its items.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly _properties As RepositoryItemComboBox

        Public Sub New()
            _properties = New RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ComboBox.ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Private _followingText As Boolean

        ' As in DevExpress's editor, text that no item holds leaves nothing selected, so picking
        ' any item afterwards is a change; the selection follows the text without raising one.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If SelectedIndex >= 0 AndAlso FindStringExact(value) < 0 Then
                    _followingText = True
                    SelectedIndex = -1
                    _followingText = False
                End If
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If Not _followingText Then MyBase.OnSelectedIndexChanged(e)
        End Sub
    End Class

    ''' <summary>A one-line text editor.</summary>
    Public Class TextEdit
        Inherits TextBox
    End Class

    ''' <summary>A colour picker editor; the program only declares variables of this type.</summary>
    Public Class ColorEdit
        Inherits Control
    End Class

    ''' <summary>An entry of an ImageListBoxControl: a value and the index of its image.</summary>
    Public Class ImageListBoxItem
        Public Sub New(value As Object, imageIndex As Integer)
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        ''' <summary>
        ''' Value and ImageIndex are Friend here, so code outside this assembly cannot read an
        ''' item's value back. DevExpress's ImageListBoxItem exposes Value publicly.
        ''' </summary>
        Friend ReadOnly Value As Object
        Friend ReadOnly ImageIndex As Integer

        Public Overrides Function ToString() As String
            If Value Is Nothing Then Return ""
            Return Value.ToString()
        End Function
    End Class

    Public Class ImageListBoxItemCollection
        Private ReadOnly _owner As ImageListBoxControl

        Friend Sub New(owner As ImageListBoxControl)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ImageListBoxItem
            Get
                Return CType(_owner.BaseItems(index), ImageListBoxItem)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.BaseItems.Count
            End Get
        End Property

        Public Function Add(value As Object) As Integer
            Return Add(value, -1)
        End Function

        Public Function Add(value As Object, imageIndex As Integer) As Integer
            Return _owner.BaseItems.Add(New ImageListBoxItem(value, imageIndex))
        End Function

        Public Sub Clear()
            _owner.BaseItems.Clear()
        End Sub
    End Class

    ''' <summary>A list box whose entries show an image from ImageList before their text.</summary>
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _items As ImageListBoxItemCollection
        Private _imageList As ImageCollection
        Private _sortOrder As SortOrder = SortOrder.None

        Public Sub New()
            _items = New ImageListBoxItemCollection(Me)
            DrawMode = DrawMode.OwnerDrawFixed
            AddHandler _appearance.Changed, Sub()
                                                _appearance.ApplyTo(Me)
                                                UpdateItemHeight()
                                            End Sub
            UpdateItemHeight()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ListBox.ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public Property ImageList As ImageCollection
            Get
                Return _imageList
            End Get
            Set(value As ImageCollection)
                _imageList = value
                UpdateItemHeight()
                Invalidate()
            End Set
        End Property

        Public Property SortOrder As SortOrder
            Get
                Return _sortOrder
            End Get
            Set(value As SortOrder)
                _sortOrder = value
                ' Any order other than None maps to ListBox.Sorted, which always sorts ascending,
                ' so Descending also gives an ascending list here. DevExpress sorts such a list in
                ' descending order.
                Sorted = (value <> SortOrder.None)
            End Set
        End Property

        Private Function ImageAt(index As Integer) As Image
            If _imageList Is Nothing OrElse index < 0 OrElse index >= _imageList.Images.Count Then Return Nothing
            Return _imageList.Images(index)
        End Function

        Private Sub UpdateItemHeight()
            Dim h As Integer = Font.Height + 2
            If _imageList IsNot Nothing AndAlso _imageList.Images.Count > 0 Then
                h = Math.Max(h, Math.Min(64, _imageList.Images(0).Height) + 2)
            End If
            ItemHeight = Math.Min(255, h)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateItemHeight()
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < MyBase.Items.Count Then
                Dim entry As Object = MyBase.Items(e.Index)
                Dim x As Integer = e.Bounds.Left + 2
                Dim entryItem As ImageListBoxItem = TryCast(entry, ImageListBoxItem)
                Dim img As Image = If(entryItem Is Nothing, Nothing, ImageAt(entryItem.ImageIndex))
                If img IsNot Nothing Then
                    Dim side As Integer = Math.Min(e.Bounds.Height - 2, img.Height)
                    Dim w As Integer = If(img.Height = 0, side, CInt(img.Width * side / img.Height))
                    e.Graphics.DrawImage(img, New Rectangle(x, e.Bounds.Top + (e.Bounds.Height - side) \ 2, w, side))
                    x += w + 4
                End If
                Dim fore As Color = If((e.State And DrawItemState.Selected) = DrawItemState.Selected, SystemColors.HighlightText, ForeColor)
                TextRenderer.DrawText(e.Graphics, entry.ToString(), Font, New Rectangle(x, e.Bounds.Top, e.Bounds.Right - x, e.Bounds.Height), fore,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
            e.DrawFocusRectangle()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' Only Default and UltraFlat exist here; the DevExpress enum has further styles, such as
    ''' NoBorder, Simple and Style3D.
    ''' </summary>
    Public Enum BorderStyles
        [Default] = 0
        UltraFlat = 1
    End Enum

    ''' <summary>
    ''' Only Combo and Down exist here; the DevExpress enum has many more predefined button kinds,
    ''' such as Ellipsis, Close and Search.
    ''' </summary>
    Public Enum ButtonPredefines
        Combo = 0
        Down = 1
    End Enum

    ''' <summary>
    ''' Only Standard and Radio exist here; the DevExpress enum also has other check styles, such as
    ''' UserDefined.
    ''' </summary>
    Public Enum CheckStyles
        Standard = 0
        Radio = 1
    End Enum

    ''' <summary>A button of a button editor; kept, not drawn (the combo shows its own arrow).</summary>
    Public Class EditorButton
        ''' <summary>
        ''' The kind is kept but no member exposes it, unlike DevExpress's EditorButton, whose Kind
        ''' property reads it back.
        ''' </summary>
        Private ReadOnly _kind As ButtonPredefines

        Protected Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            _kind = kind
        End Sub

    End Class

    Public Class EditorButtonCollection
        Inherits Global.DevExpress.Utils.ItemCollection(Of EditorButton)
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor, kept by value.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _initCount As Integer

        ''' <summary>
        ''' Only stored: nothing in this stub reads it, so editors keep whatever height they are
        ''' given. In DevExpress, it lets an editor size its height to fit its font.
        ''' </summary>
        Public Property AutoHeight As Boolean = True
        Public Property Name As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
        End Sub

        ''' <summary>True between BeginInit and EndInit (while the designer code sets the editor up).</summary>
        Friend ReadOnly Property IsLoading As Boolean
            Get
                Return _initCount > 0
            End Get
        End Property
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItem

        Private ReadOnly _buttons As New EditorButtonCollection()

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property
    End Class

    Public Class RepositoryItemSearchControl
        Inherits RepositoryItem

        Private ReadOnly _buttons As New EditorButtonCollection()

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property
    End Class

    Public Class ClearButton
        Inherits EditorButton
    End Class

    Public Class SearchButton
        Inherits EditorButton
    End Class

    ''' <summary>The Properties of a CheckEdit: caption, font, radio style.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private ReadOnly _owner As CheckEdit
        Private ReadOnly _appearance As New AppearanceObject()
        Private _checkStyle As CheckStyles
        Private _radioGroupIndex As Integer = -1

        Friend Sub New(owner As CheckEdit)
            _owner = owner
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(_owner)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property CheckStyle As CheckStyles
            Get
                Return _checkStyle
            End Get
            Set(value As CheckStyles)
                _checkStyle = value
                _owner.StyleChanged()
            End Set
        End Property

        Public Property RadioGroupIndex As Integer
            Get
                Return _radioGroupIndex
            End Get
            Set(value As Integer)
                _radioGroupIndex = value
                _owner.StyleChanged()
            End Set
        End Property
    End Class

    ''' <summary>The Properties of a ComboBoxEdit: its items, fonts and buttons.</summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Private ReadOnly _owner As ComboBoxEdit
        Private ReadOnly _appearance As New AppearanceObject()
        ''' <summary>
        ''' Only _appearance is hooked to the combo box. This appearance and the four below it are
        ''' kept, but changing them shows nothing. DevExpress applies them to the drop-down list and
        ''' to the disabled, focused and item states.
        ''' </summary>
        Private ReadOnly _appearanceDropDown As New AppearanceObject()
        Private ReadOnly _appearanceDisabled As New AppearanceObject()
        Private ReadOnly _appearanceFocused As New AppearanceObject()
        Private ReadOnly _appearanceItemDisabled As New AppearanceObject()
        Private ReadOnly _appearanceItemSelected As New AppearanceObject()
        Private ReadOnly _buttons As New EditorButtonCollection()

        Friend Sub New(owner As ComboBoxEdit)
            _owner = owner
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(_owner)
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _owner.BaseItems
            End Get
        End Property

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearanceDropDown As AppearanceObject
            Get
                Return _appearanceDropDown
            End Get
        End Property

        Public ReadOnly Property AppearanceDisabled As AppearanceObject
            Get
                Return _appearanceDisabled
            End Get
        End Property

        Public ReadOnly Property AppearanceFocused As AppearanceObject
            Get
                Return _appearanceFocused
            End Get
        End Property

        Public ReadOnly Property AppearanceItemDisabled As AppearanceObject
            Get
                Return _appearanceItemDisabled
            End Get
        End Property

        Public ReadOnly Property AppearanceItemSelected As AppearanceObject
            Get
                Return _appearanceItemSelected
            End Get
        End Property

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property
    End Class

End Namespace
