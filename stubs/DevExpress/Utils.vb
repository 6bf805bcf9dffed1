' A small stand-in for the DevExpress WinForms controls, built on standard Windows Forms controls:
' DevExpress.Utils (appearances, image collection), DevExpress.Utils.Animation, DevExpress.Utils.Drawing
' and DevExpress.LookAndFeel. Skins and look-and-feel calls are accepted and change nothing.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing

Namespace DevExpress.Utils

    ''' <summary>
    ''' DevExpress's DefaultBoolean also has a False member, which this stub leaves out, so only
    ''' Default and True can be set.
    ''' </summary>
    Public Enum DefaultBoolean
        [Default] = 0
        [True] = 1
    End Enum

    ''' <summary>
    ''' DevExpress's WordWrap also has NoWrap; this stub has only Default and Wrap, and WrapsText
    ''' counts anything but Wrap as not wrapping.
    ''' </summary>
    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
    End Enum

    ''' <summary>Which of an appearance's settings are in force.</summary>
    Public Class AppearanceOptions
        Private ReadOnly _owner As AppearanceObject
        Private _useFont, _useForeColor, _useBackColor, _useTextOptions As Boolean

        Friend Sub New(owner As AppearanceObject)
            _owner = owner
        End Sub

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
                _owner.OnChanged()
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _useForeColor
            End Get
            Set(value As Boolean)
                _useForeColor = value
                _owner.OnChanged()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
                _owner.OnChanged()
            End Set
        End Property

        Public Property UseTextOptions As Boolean
            Get
                Return _useTextOptions
            End Get
            Set(value As Boolean)
                _useTextOptions = value
                _owner.OnChanged()
            End Set
        End Property
    End Class

    Public Class TextOptions
        Private ReadOnly _owner As AppearanceObject
        Private _wordWrap As WordWrap

        Friend Sub New(owner As AppearanceObject)
            _owner = owner
        End Sub

        Public Property WordWrap As WordWrap
            Get
                Return _wordWrap
            End Get
            Set(value As WordWrap)
                _wordWrap = value
                _owner.Options.UseTextOptions = True
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Font and colours for one part of a control. Setting a value also switches its Use... option
    ''' on; the owning control is told through Changed and shows the value.
    ''' </summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty
        Private ReadOnly _options As AppearanceOptions
        Private ReadOnly _textOptions As TextOptions

        Public Event Changed As EventHandler

        Public Sub New()
            _options = New AppearanceOptions(Me)
            _textOptions = New TextOptions(Me)
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                _options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                _options.UseForeColor = Not value.IsEmpty
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                _options.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _textOptions
            End Get
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The font in force, or Nothing.</summary>
        Friend ReadOnly Property FontInUse As Font
            Get
                If _options.UseFont Then Return _font
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property ForeColorInUse As Color
            Get
                If _options.UseForeColor Then Return _foreColor
                Return Color.Empty
            End Get
        End Property

        Friend ReadOnly Property BackColorInUse As Color
            Get
                If _options.UseBackColor Then Return _backColor
                Return Color.Empty
            End Get
        End Property

        Friend ReadOnly Property WrapsText As Boolean
            Get
                Return _options.UseTextOptions AndAlso _textOptions.WordWrap = WordWrap.Wrap
            End Get
        End Property

        ''' <summary>Puts the font and colours in force on a control.</summary>
        Friend Sub ApplyTo(target As System.Windows.Forms.Control)
            If FontInUse IsNot Nothing Then target.Font = FontInUse
            If Not ForeColorInUse.IsEmpty Then target.ForeColor = ForeColorInUse
            If Not BackColorInUse.IsEmpty Then target.BackColor = BackColorInUse
        End Sub

        Friend Sub ApplyTo(target As System.Windows.Forms.ToolStripItem)
            If FontInUse IsNot Nothing Then target.Font = FontInUse
            If Not ForeColorInUse.IsEmpty Then target.ForeColor = ForeColorInUse
            If Not BackColorInUse.IsEmpty Then target.BackColor = BackColorInUse
        End Sub
    End Class

    ''' <summary>Appearances of an element in its normal, hovered, pressed and disabled states.</summary>
    Public Class StateAppearances
        Private ReadOnly _normal As New AppearanceObject()
        Private ReadOnly _hovered As New AppearanceObject()
        Private ReadOnly _pressed As New AppearanceObject()
        Private ReadOnly _disabled As New AppearanceObject()

        Public Event Changed As EventHandler

        Public Sub New()
            AddHandler _normal.Changed, AddressOf PartChanged
            AddHandler _hovered.Changed, AddressOf PartChanged
            AddHandler _pressed.Changed, AddressOf PartChanged
            AddHandler _disabled.Changed, AddressOf PartChanged
        End Sub

        Private Sub PartChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Normal As AppearanceObject
            Get
                Return _normal
            End Get
        End Property

        Public ReadOnly Property Hovered As AppearanceObject
            Get
                Return _hovered
            End Get
        End Property

        Public ReadOnly Property Pressed As AppearanceObject
            Get
                Return _pressed
            End Get
        End Property

        Public ReadOnly Property Disabled As AppearanceObject
            Get
                Return _disabled
            End Get
        End Property
    End Class

    ''' <summary>The image shown on an item or control.</summary>
    Public Class ImageOptions
        Private _image As Image

        Public Event Changed As EventHandler

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                OnChanged()
            End Set
        End Property

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' The images of an ImageCollection as kept in a form's resources: a plain serializable list.
    ''' </summary>
    <Serializable>
    Public Class ImageCollectionStreamer
        Public Images As New List(Of Image)
    End Class

    ''' <summary>The images held by an ImageCollection, each with an optional key name.</summary>
    Public Class ImageCollectionImages
        Private ReadOnly _images As New List(Of Image)
        Private ReadOnly _keys As New List(Of String)

        Default Public ReadOnly Property Item(index As Integer) As Image
            Get
                Return _images(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _images.Count
            End Get
        End Property

        ''' <summary>
        ''' The key name is kept, yet this stub offers no lookup of an image by its name, which
        ''' DevExpress's image collection also allows.
        ''' </summary>
        Public Sub SetKeyName(index As Integer, name As String)
            _keys(index) = name
        End Sub

        Friend Sub Load(images As IEnumerable(Of Image))
            _images.Clear()
            _keys.Clear()
            For Each img As Image In images
                _images.Add(img)
                _keys.Add("")
            Next
        End Sub

        Friend Function ToList() As List(Of Image)
            Return New List(Of Image)(_images)
        End Function
    End Class

    ''' <summary>Holds a list of images and hands them out by index.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _images As New ImageCollectionImages()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageCollectionImages
            Get
                Return _images
            End Get
        End Property

        ''' <summary>Setting it loads the streamer's images into the collection.</summary>
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim s As New ImageCollectionStreamer()
                s.Images = _images.ToList()
                Return s
            End Get
            Set(value As ImageCollectionStreamer)
                If value Is Nothing OrElse value.Images Is Nothing Then
                    _images.Load(New Image() {})
                Else
                    _images.Load(value.Images)
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The collections the designers fill with AddRange.</summary>
    Public Class ItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(items As T())
            For Each item As T In items
                Add(item)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Drawing

    ''' <summary>
    ''' DevExpress's ImageLayoutMode has many more layouts, such as stretching and aligned
    ''' placements; this stub keeps only Default and ZoomInside.
    ''' </summary>
    Public Enum ImageLayoutMode
        [Default] = 0
        ZoomInside = 1
    End Enum

End Namespace

Namespace DevExpress.Utils.Animation

    ''' <summary>A slide-and-fade page transition. Transitions are accepted and not played.</summary>
    Public Class SlideFadeTransition
    End Class

    Public Class ControlTransition
        Public Property AllowTransition As DefaultBoolean
    End Class

    Public Class Transition
        Inherits ControlTransition

        Public Property TransitionType As SlideFadeTransition
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>A skin choice: kept, and changes nothing on screen.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component

        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property
    End Class

End Namespace
