' Stand-in for DevExpress.XtraEditors.Controls (the DevExpress WinForms suite's editor buttons, list items,
' item collections, event arguments and editor enums). Own code written from the callers.
' The collections tell their editors about every change, so what code puts in them shows at once.

Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Combo = 1
        DropDown = 2
        Ellipsis = 3
        Delete = 4
        Close = 5
        Right = 6
        Left = 7
        Up = 8
        Down = 9
        Clear = 10
        Search = 11
    End Enum

    Public Enum CheckStyles
        [Default] = 0
        Radio = 1
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum ProgressViewStyle
        Solid = 0
        Broken = 1
    End Enum

    Public Class EditorButtonImageOptions
        Public Property Image As Image
        Public Property EnableTransparency As Boolean = True
    End Class

    ''' <summary>A button shown at the side of a button editor; Kind, Caption and Image tell the buttons apart.</summary>
    Public Class EditorButton
        Private _kind As ButtonPredefines
        Private _caption As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Private _image As Image
        Private ReadOnly _imageOptions As EditorButtonImageOptions

        Friend Event Changed As EventHandler

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            _kind = kind
            _imageOptions = New EditorButtonImageOptions()
        End Sub

        Public Sub New(imageOptions As EditorButtonImageOptions, kind As ButtonPredefines, superTip As SuperToolTip)
            _kind = kind
            _imageOptions = If(imageOptions, New EditorButtonImageOptions())
            Me.SuperTip = superTip
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions)
            _kind = kind
            _caption = If(caption, "")
            Me.Width = width
            _enabled = enabled
            _visible = visible
            Me.IsLeft = isLeft
            _imageOptions = If(imageOptions, New EditorButtonImageOptions())
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       appearanceHovered As SerializableAppearanceObject, appearancePressed As SerializableAppearanceObject,
                       appearanceDisabled As SerializableAppearanceObject, toolTip As String, tag As Object, superTip As SuperToolTip,
                       toolTipAnchor As ToolTipAnchor)
            ' The appearance arguments are taken and dropped in this stub, unlike DevExpress's
            ' EditorButton, which keeps them in its Appearance, AppearanceHovered,
            ' AppearancePressed and AppearanceDisabled properties.
            Me.New(kind, caption, width, enabled, visible, isLeft, imageOptions)
            Me.Shortcut = shortcut
            Me.ToolTip = toolTip
            Me.Tag = tag
            Me.SuperTip = superTip
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       toolTip As String, tag As Object, superTip As SuperToolTip, enableImageTransparency As Boolean)
            ' This stub ignores imageLocation, appearance and enableImageTransparency, while
            ' DevExpress's EditorButton keeps them as its Appearance and as its image's location
            ' and transparency.
            Me.New(kind, caption, width, enabled, visible, isLeft, CType(Nothing, EditorButtonImageOptions))
            _image = image
            Me.Shortcut = shortcut
            Me.ToolTip = toolTip
            Me.Tag = tag
            Me.SuperTip = superTip
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       appearanceHovered As SerializableAppearanceObject, appearancePressed As SerializableAppearanceObject,
                       appearanceDisabled As SerializableAppearanceObject, toolTip As String, tag As Object, superTip As SuperToolTip,
                       enableImageTransparency As Boolean)
            Me.New(kind, caption, width, enabled, visible, isLeft, imageLocation, image, shortcut, appearance, toolTip, tag, superTip,
                   enableImageTransparency)
        End Sub

        Public Property Kind As ButtonPredefines
            Get
                Return _kind
            End Get
            Set(value As ButtonPredefines)
                _kind = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                If _enabled = value Then Return
                _enabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The button's picture, given directly or through its image options.</summary>
        Public Property Image As Image
            Get
                If _image IsNot Nothing Then Return _image
                Return _imageOptions.Image
            End Get
            Set(value As Image)
                _image = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property ImageOptions As EditorButtonImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public Property Width As Integer = -1
        Public Property IsLeft As Boolean
        Public Property Shortcut As KeyShortcut
        Public Property ToolTip As String
        Public Property Tag As Object
        Public Property SuperTip As SuperToolTip
    End Class

    Public Class EditorButtonCollection
        Inherits DevExpress.Utils.RangeCollection(Of EditorButton)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnButtonChanged
            OnButtonChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            RemoveHandler Me(index).Changed, AddressOf OnButtonChanged
            MyBase.SetItem(index, item)
            AddHandler item.Changed, AddressOf OnButtonChanged
            OnButtonChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnButtonChanged
            MyBase.RemoveItem(index)
            OnButtonChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b In Me
                RemoveHandler b.Changed, AddressOf OnButtonChanged
            Next
            MyBase.ClearItems()
            OnButtonChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnButtonChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Private ReadOnly _button As EditorButton

        Public Sub New(button As EditorButton)
            _button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
            Get
                Return _button
            End Get
        End Property
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    ''' <summary>The items of a combo box: any objects, shown by their ToString.</summary>
    Public Class ComboBoxItemCollection
        Inherits Collection(Of Object)

        Private _updateCount As Integer
        Private _pending As Boolean
        Private _sorted As Boolean

        ''' <summary>Raised after every change; additions made between BeginUpdate and EndUpdate are told once, at EndUpdate.</summary>
        Friend Event Changed As EventHandler

        Public Sub AddRange(items As Object())
            If items Is Nothing Then Return
            For Each entry In items
                Add(entry)
            Next
        End Sub

        Public Sub AddRange(items As IEnumerable)
            If items Is Nothing Then Return
            For Each entry In items
                Add(entry)
            Next
        End Sub

        Public Sub BeginUpdate()
            _updateCount += 1
        End Sub

        Public Sub EndUpdate()
            If _updateCount > 0 Then _updateCount -= 1
            If _updateCount = 0 AndAlso _pending Then
                _pending = False
                RaiseEvent Changed(Me, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>Keeps the items in display-text order (RepositoryItemComboBox.Sorted).</summary>
        Friend Property Sorted As Boolean
            Get
                Return _sorted
            End Get
            Set(value As Boolean)
                If _sorted = value Then Return
                _sorted = value
                If value AndAlso Count > 1 Then
                    Dim ordered = Items.OrderBy(Function(o) DisplayText(o), StringComparer.CurrentCultureIgnoreCase).ToList()
                    Items.Clear()
                    For Each o In ordered
                        Items.Add(o)
                    Next
                    RaiseEvent Changed(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Friend Shared Function DisplayText(item As Object) As String
            If item Is Nothing Then Return ""
            Return If(item.ToString(), "")
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            If _sorted Then
                index = 0
                Dim text = DisplayText(item)
                While index < Count AndAlso String.Compare(DisplayText(Me(index)), text, StringComparison.CurrentCultureIgnoreCase) <= 0
                    index += 1
                End While
            End If
            MyBase.InsertItem(index, item)
            If _updateCount > 0 Then
                _pending = True
            Else
                RaiseEvent Changed(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _pending = False
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>An item of a checked list: a value, the text shown for it and its check state.</summary>
    Public Class CheckedListBoxItem
        Private _checkState As CheckState = CheckState.Unchecked
        Private _value As Object
        Private _description As String

        Friend Event CheckStateChanged As EventHandler

        Public Sub New(value As Object)
            _value = value
        End Sub

        Public Sub New(value As Object, description As String)
            _value = value
            _description = description
        End Sub

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        ''' <summary>The text shown; the value's text when none was given.</summary>
        Public Property Description As String
            Get
                If _description IsNot Nothing Then Return _description
                If _value Is Nothing Then Return ""
                Return _value.ToString()
            End Get
            Set(value As String)
                _description = value
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return _checkState
            End Get
            Set(value As CheckState)
                If _checkState = value Then Return
                _checkState = value
                RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class CheckedListBoxItemCollection
        Inherits Collection(Of CheckedListBoxItem)

        ''' <summary>Items were added, removed or replaced.</summary>
        Friend Event ListChanged As EventHandler
        ''' <summary>An item's check state changed (sender is the item).</summary>
        Friend Event ItemCheckStateChanged As EventHandler

        ''' <summary>Adds CheckedListBoxItems as they are and wraps any other value in one.</summary>
        Public Sub AddRange(items As Object())
            If items Is Nothing Then Return
            For Each entry In items
                Dim listItem = TryCast(entry, CheckedListBoxItem)
                Add(If(listItem, New CheckedListBoxItem(entry)))
            Next
        End Sub

        ''' <summary>The values of the checked items, in list order.</summary>
        Public Function GetCheckedValues() As List(Of Object)
            Return (From i In Me Where i.CheckState = CheckState.Checked Select i.Value).ToList()
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As CheckedListBoxItem)
            MyBase.InsertItem(index, item)
            AddHandler item.CheckStateChanged, AddressOf OnItemCheckStateChanged
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As CheckedListBoxItem)
            RemoveHandler Me(index).CheckStateChanged, AddressOf OnItemCheckStateChanged
            MyBase.SetItem(index, item)
            AddHandler item.CheckStateChanged, AddressOf OnItemCheckStateChanged
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).CheckStateChanged, AddressOf OnItemCheckStateChanged
            MyBase.RemoveItem(index)
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each i In Me
                RemoveHandler i.CheckStateChanged, AddressOf OnItemCheckStateChanged
            Next
            MyBase.ClearItems()
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnItemCheckStateChanged(sender As Object, e As EventArgs)
            RaiseEvent ItemCheckStateChanged(sender, e)
        End Sub
    End Class

    ''' <summary>The items of a list box control.</summary>
    Public Class ListBoxItemCollection
        ''' <summary>
        ''' This stub offers only AddRange on the list box's own items, unlike DevExpress's
        ''' ListBoxItemCollection, which also has Add, Remove, indexing and the other members of a
        ''' list.
        ''' </summary>
        Private ReadOnly _list As ListBox.ObjectCollection

        Friend Sub New(list As ListBox.ObjectCollection)
            _list = list
        End Sub

        Public Sub AddRange(items As Object())
            _list.AddRange(items)
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String = ""
    End Class

    Public Class RadioGroupItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of RadioGroupItem)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadioGroupItem)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Which item of a checked list the user checked or unchecked, and its new state.</summary>
    Public Class ItemCheckEventArgs
        Inherits EventArgs

        Private ReadOnly _index As Integer
        Private ReadOnly _state As CheckState

        Public Sub New(index As Integer, state As CheckState)
            _index = index
            _state = state
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Public ReadOnly Property State As CheckState
            Get
                Return _state
            End Get
        End Property
    End Class

    Public Delegate Sub ItemCheckEventHandler(sender As Object, e As ItemCheckEventArgs)

End Namespace
