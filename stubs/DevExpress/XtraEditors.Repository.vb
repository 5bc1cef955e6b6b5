' Stand-in for DevExpress.XtraEditors.Repository and DevExpress.XtraEditors.Mask (the DevExpress WinForms
' suite's editor settings objects, reached through each editor's Properties). Own code written from the callers.
' A repository item tells the editors that use it about every change; appearances are stored.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Mask

    ''' <summary>
    ''' Only None and Simple exist in this stub, while the DevExpress enum also has other mask
    ''' kinds, such as Numeric, DateTime and RegEx.
    ''' </summary>
    Public Enum MaskType
        None = 0
        Simple = 1
    End Enum

    ''' <summary>An editor's input mask. Only Simple masks (0 9 L A a C &amp; and literals) are applied.</summary>
    Public Class MaskProperties
        Private _editMask As String = ""
        Private _maskType As MaskType = MaskType.None

        Friend Event Changed As EventHandler

        Public Property EditMask As String
            Get
                Return _editMask
            End Get
            Set(value As String)
                _editMask = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property MaskType As MaskType
            Get
                Return _maskType
            End Get
            Set(value As MaskType)
                _maskType = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Friend ReadOnly Property IsSimple As Boolean
            Get
                Return _maskType = MaskType.Simple AndAlso _editMask.Length > 0
            End Get
        End Property

        ''' <summary>Puts the text's characters into the mask's places, literals between them.</summary>
        Friend Function Apply(text As String) As String
            If Not IsSimple OrElse String.IsNullOrEmpty(text) Then Return If(text, "")
            Dim places As New List(Of KeyValuePair(Of Char, Boolean)) ' character, is a place
            Dim i = 0
            While i < _editMask.Length
                Dim c = _editMask(i)
                If c = "\"c AndAlso i + 1 < _editMask.Length Then
                    places.Add(New KeyValuePair(Of Char, Boolean)(_editMask(i + 1), False))
                    i += 2
                    Continue While
                End If
                places.Add(New KeyValuePair(Of Char, Boolean)(c, "09#LlAaC&?".IndexOf(c) >= 0))
                i += 1
            End While
            Dim literals = places.Where(Function(p) Not p.Value).Select(Function(p) p.Key).ToList()
            Dim input = text.Where(Function(ch) Not literals.Contains(ch)).ToList()
            Dim result As New System.Text.StringBuilder()
            Dim pending As New System.Text.StringBuilder()
            Dim n = 0
            For Each p In places
                If n >= input.Count Then Exit For
                If Not p.Value Then
                    pending.Append(p.Key)
                    Continue For
                End If
                While n < input.Count AndAlso Not Fits(p.Key, input(n))
                    n += 1
                End While
                If n >= input.Count Then Exit For
                result.Append(pending.ToString()).Append(input(n))
                pending.Clear()
                n += 1
            Next
            Return result.ToString()
        End Function

        Private Shared Function Fits(place As Char, c As Char) As Boolean
            Select Case place
                Case "0"c, "9"c, "#"c
                    Return Char.IsDigit(c)
                Case "L"c, "l"c, "?"c
                    Return Char.IsLetter(c)
                Case "A"c, "a"c
                    Return Char.IsLetterOrDigit(c)
                Case Else
                    Return Not Char.IsControl(c)
            End Select
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings shared by an editor (its Properties); editors listen to PropertiesChanged.</summary>
    Public MustInherit Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceDisabled As New AppearanceObject()
        Private ReadOnly _appearanceFocused As New AppearanceObject()
        Private ReadOnly _appearanceReadOnly As New AppearanceObject()
        Private ReadOnly _lookAndFeel As New UserLookAndFeel()
        Private _readOnly As Boolean

        Friend Event PropertiesChanged As EventHandler

        Public Event EditValueChanged As EventHandler

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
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

        Public ReadOnly Property AppearanceReadOnly As AppearanceObject
            Get
                Return _appearanceReadOnly
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>Makes an editor that shows and edits with these settings (for editors hosted by bars).</summary>
        Public Overridable Function CreateEditor() As Control
            Return Nothing
        End Function

        Protected Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseEditValueChanged(editor As Object, e As EventArgs)
            RaiseEvent EditValueChanged(editor, e)
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub. In DevExpress they hold back change
        ''' notifications until EndInit. Here every setter that calls OnPropertiesChanged notifies
        ''' editors at once, even during designer initialization.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ReadOnly _mask As New MaskProperties()

        Public Sub New()
            AddHandler _mask.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Mask As MaskProperties
            Get
                Return _mask
            End Get
        End Property

        ''' <summary>
        ''' Setting NullText, NullValuePrompt or NullValuePromptShowForEmptyValue raises no
        ''' PropertiesChanged in this stub, so editors already open keep their old prompt. In
        ''' DevExpress, changing these settings updates the editors that use the item.
        ''' </summary>
        Public Property NullText As String = ""
        Public Property NullValuePrompt As String = ""
        Public Property NullValuePromptShowForEmptyValue As Boolean

        Public Overrides Function CreateEditor() As Control
            Return New TextEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Public Overrides Function CreateEditor() As Control
            Return New MemoEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private ReadOnly _buttons As New EditorButtonCollection()
        Private _textEditStyle As TextEditStyles = TextEditStyles.Standard

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public Sub New()
            AddHandler _buttons.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Friend Sub RaiseButtonClick(editor As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(editor, e)
        End Sub

        Friend Sub RaiseButtonPressed(editor As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(editor, e)
        End Sub

        Public Overrides Function CreateEditor() As Control
            Return New ButtonEdit(Me)
        End Function
    End Class

    ''' <summary>
    ''' This stub adds nothing to RepositoryItemButtonEdit, so CreateEditor gives a ButtonEdit. The
    ''' DevExpress item makes a TimeEdit and has its own time settings.
    ''' </summary>
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public MustInherit Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Private ReadOnly _appearanceDropDown As New AppearanceObject()

        Public ReadOnly Property AppearanceDropDown As AppearanceObject
            Get
                Return _appearanceDropDown
            End Get
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly _items As New ComboBoxItemCollection()
        Private _dropDownRows As Integer = 7

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>Keeps Items in display-text order.</summary>
        Public Property Sorted As Boolean
            Get
                Return _items.Sorted
            End Get
            Set(value As Boolean)
                _items.Sorted = value
            End Set
        End Property

        Public Property DropDownRows As Integer
            Get
                Return _dropDownRows
            End Get
            Set(value As Integer)
                _dropDownRows = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Return New ComboBoxEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Private ReadOnly _calendarTimeProperties As New RepositoryItemTimeEdit()
        Private ReadOnly _displayFormat As New FormatInfo()
        Private ReadOnly _editFormat As New FormatInfo()

        Public ReadOnly Property CalendarTimeProperties As RepositoryItemTimeEdit
            Get
                Return _calendarTimeProperties
            End Get
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _displayFormat
            End Get
        End Property

        Public ReadOnly Property EditFormat As FormatInfo
            Get
                Return _editFormat
            End Get
        End Property

        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default

        Public Overrides Function CreateEditor() As Control
            Return New DateEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemPopupBase

        Private ReadOnly _items As New CheckedListBoxItemCollection()

        Public ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property SelectAllItemVisible As Boolean = True
        Public Property DropDownRows As Integer = 7

        Public Overrides Function CreateEditor() As Control
            Return New CheckedComboBoxEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""
        Private _checkStyle As CheckStyles = CheckStyles.Default
        Private _radioGroupIndex As Integer = -1

        ''' <summary>The check box's text (CheckEdit.Text).</summary>
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property CheckStyle As CheckStyles
            Get
                Return _checkStyle
            End Get
            Set(value As CheckStyles)
                _checkStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>Check editors in one parent with the same index (0 or more) act as one radio group.</summary>
        Public Property RadioGroupIndex As Integer
            Get
                Return _radioGroupIndex
            End Get
            Set(value As Integer)
                _radioGroupIndex = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Return New CheckEdit(Me)
        End Function
    End Class

    ''' <summary>
    ''' This class has no CreateEditor override, so it inherits the base one, which returns Nothing
    ''' in this stub. The DevExpress item makes a RadioGroup editor.
    ''' </summary>
    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Private ReadOnly _items As New RadioGroupItemCollection()
        Private _columns As Integer

        Public Sub New()
            AddHandler _items.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property Columns As Integer
            Get
                Return _columns
            End Get
            Set(value As Integer)
                _columns = value
                OnPropertiesChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property ShowTitle As Boolean
        Public Property ProgressViewStyle As ProgressViewStyle = ProgressViewStyle.Solid

        Public Overrides Function CreateEditor() As Control
            Return New ProgressBarControl(Me)
        End Function
    End Class

    Public Class RepositoryItemMarqueeProgressBar
        Inherits RepositoryItem

        Public Overrides Function CreateEditor() As Control
            Return New MarqueeProgressBarControl(Me)
        End Function
    End Class

    ''' <summary>The repository items a bar manager or ribbon keeps for its edit items.</summary>
    Public Class RepositoryItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of RepositoryItem)
    End Class

End Namespace
