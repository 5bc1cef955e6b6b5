' Stand-in for DevExpress.Utils (the DevExpress WinForms suite's shared utility types: appearances,
' super tool tips, key shortcuts, format info and the alignment enums). Own code written from the callers.
' Appearance and tool tip values are stored and otherwise ignored. DevExpress.Utils.Taskbar is in Taskbar.vb.

Namespace DevExpress.Utils

    ''' <summary>The stand-in's own base of its item collections: AddRange, as the designer code calls it, adds each item.</summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Class RangeCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(items As T())
            For Each entry In items
                Add(entry)
            Next
        End Sub
    End Class

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
        NoWrap = 2
    End Enum

    Public Enum Locations
        [Default] = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
    End Enum

    Public Enum ToolTipAnchor
        [Default] = 0
        [Object] = 1
        Cursor = 2
    End Enum

    ''' <summary>Which of an appearance's values are meant to be used.</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseImage As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property WordWrap As WordWrap = WordWrap.Default
        Public Property VAlignment As VertAlignment = VertAlignment.Default
    End Class

    ''' <summary>Look of a control or part of one. Values are stored; owners may apply them and listen to Changed.</summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty
        Private ReadOnly _options As New AppearanceOptions()
        Private ReadOnly _textOptions As New TextOptions()

        Friend Event Changed As EventHandler

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Image As Image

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
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>Display or edit format of a value.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType = FormatType.None
    End Class

    ''' <summary>A key combination for an editor button; stored only.</summary>
    Public Class KeyShortcut
        Private ReadOnly _key As Keys

        Public Sub New(key As Keys)
            _key = key
        End Sub
    End Class

    Public Structure PointFloat
        Public Property X As Single
        Public Property Y As Single

        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    Public Class ToolTipItemImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>One line of a super tool tip.</summary>
    Public Class ToolTipItem
        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _imageOptions As New ToolTipItemImageOptions()

        Public Property Text As String = ""
        Public Property LeftIndent As Integer
        Public Property Image As Image

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As ToolTipItemImageOptions
            Get
                Return _imageOptions
            End Get
        End Property
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ToolTipItem)
    End Class

    ''' <summary>A tool tip made of a title and text lines; ToString gives its plain text.</summary>
    Public Class SuperToolTip
        Private ReadOnly _items As New ToolTipItemCollection()

        Public ReadOnly Property Items As ToolTipItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return String.Join(Environment.NewLine, _items.Select(Function(i) i.Text))
        End Function
    End Class

End Namespace
