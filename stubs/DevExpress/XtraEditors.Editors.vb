' Stand-in for the editors of DevExpress.XtraEditors (the DevExpress WinForms suite's TextEdit, ButtonEdit,
' MemoEdit, ComboBoxEdit, DateEdit, CheckedComboBoxEdit, CheckEdit, RadioGroup, list boxes and progress bars).
' Own code written from the callers, each editor over the nearest System.Windows.Forms control:
' Text / EditValue / Checked read back what was set or typed and raise their change events on every change,
' so WinForms data bindings on Text and Checked work; editor buttons raise ButtonClick with the button.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>Shows a control in a drop-down under an editor.</summary>
    Friend NotInheritable Class PopupHost
        Private Sub New()
        End Sub

        Friend Shared Function Show(owner As Control, content As Control) As ToolStripDropDown
            Dim host As New ToolStripControlHost(content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
            host.Size = content.Size
            Dim dropDown As New ToolStripDropDown With {.Padding = Padding.Empty}
            dropDown.Items.Add(host)
            AddHandler dropDown.Closed, Sub(s, e) owner.BeginInvoke(New MethodInvoker(AddressOf dropDown.Dispose))
            dropDown.Show(owner, New Point(0, owner.Height))
            Return dropDown
        End Function
    End Class

    ''' <summary>One editor button as shown: a push button that draws its caption or picture.</summary>
    Friend Class EditorButtonView
        Inherits Control

        Private _pressed As Boolean

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Image As Image

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ControlPaint.DrawButton(e.Graphics, ClientRectangle, If(Not Enabled, ButtonState.Inactive, If(_pressed, ButtonState.Pushed, ButtonState.Normal)))
            If Image IsNot Nothing Then
                Dim x = If(Text.Length > 0, 3, (Width - Image.Width) \ 2)
                e.Graphics.DrawImage(Image, x, (Height - Image.Height) \ 2, Image.Width, Image.Height)
            End If
            If Text.Length > 0 Then
                Dim area = ClientRectangle
                If Image IsNot Nothing Then area = New Rectangle(Image.Width + 4, 0, Math.Max(1, Width - Image.Width - 4), Height)
                TextRenderer.DrawText(e.Graphics, Text, Font, area, If(Enabled, ForeColor, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine)
            End If
        End Sub
    End Class

    ''' <summary>An editor made of an inner WinForms control and, for button editors, a strip of editor buttons.</summary>
    <ToolboxItem(False)>
    Public MustInherit Class BaseEdit
        Inherits UserControl

        Private ReadOnly _properties As RepositoryItem
        Private ReadOnly _buttons As New Dictionary(Of EditorButton, EditorButtonView)
        Private _inner As Control
        Private _lastClick As Date
        Private _lastDoubleClick As Date

        Public Event EditValueChanged As EventHandler
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Protected Sub New(properties As RepositoryItem)
            _properties = properties
            AddHandler properties.PropertiesChanged, Sub(s, e) OnPropertiesChanged()
            AddHandler properties.Appearance.Changed, Sub(s, e) ApplyAppearance()
            Size = New Size(100, 20)
            ApplyAppearance()
        End Sub

        Protected ReadOnly Property PropertiesCore As RepositoryItem
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>The control that shows the value.</summary>
        Protected ReadOnly Property InnerControl As Control
            Get
                Return _inner
            End Get
        End Property

        Public MustOverride Property EditValue As Object

        Public Property [ReadOnly] As Boolean
            Get
                Return _properties.ReadOnly
            End Get
            Set(value As Boolean)
                _properties.ReadOnly = value
            End Set
        End Property

        ''' <summary>
        ''' StyleController, SuperTip and MenuManager only store what is assigned, and nothing in
        ''' this stub reads them back. No style controller's appearance is applied, no super tooltip
        ''' appears on hover, and no menu manager supplies the editor's menus. In DevExpress, each
        ''' of these takes effect on the editor.
        ''' </summary>
        Public Property StyleController As Object
        Public Property SuperTip As SuperToolTip
        Public Property MenuManager As Object

        Protected Sub SetInnerControl(inner As Control)
            _inner = inner
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            AddHandler inner.Click, AddressOf InnerClick
            AddHandler inner.MouseClick, AddressOf InnerClick
            AddHandler inner.DoubleClick, AddressOf InnerDoubleClick
            AddHandler inner.MouseDoubleClick, AddressOf InnerDoubleClick
            RefreshButtons()
        End Sub

        ' The inner control raises both Click and MouseClick (likewise for double clicks); pass each click on once.
        Private Sub InnerClick(sender As Object, e As EventArgs)
            If (Date.UtcNow - _lastClick).TotalMilliseconds < 100 Then Return
            _lastClick = Date.UtcNow
            OnClick(EventArgs.Empty)
        End Sub

        Private Sub InnerDoubleClick(sender As Object, e As EventArgs)
            If (Date.UtcNow - _lastDoubleClick).TotalMilliseconds < 100 Then Return
            _lastDoubleClick = Date.UtcNow
            OnDoubleClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnPropertiesChanged()
            RefreshButtons()
        End Sub

        ' Focus given to the editor goes to the control that shows the value.
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If _inner IsNot Nothing AndAlso _inner.CanFocus Then _inner.Focus()
        End Sub

        Private Sub ApplyAppearance()
            If _properties.Appearance.Font IsNot Nothing Then Font = _properties.Appearance.Font
        End Sub

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
            _properties.RaiseEditValueChanged(Me, e)
        End Sub

        ''' <summary>True for the button the inner control already draws (a combo box's own arrow).</summary>
        Protected Overridable Function IsBuiltInButton(button As EditorButton) As Boolean
            Return False
        End Function

        ''' <summary>Shows the visible editor buttons at the right, in collection order.</summary>
        Protected Sub RefreshButtons()
            If _inner Is Nothing Then Return
            Dim buttonProperties = TryCast(_properties, RepositoryItemButtonEdit)
            Dim wanted As New List(Of EditorButton)
            If buttonProperties IsNot Nothing Then
                Dim builtInSeen = False
                For Each b In buttonProperties.Buttons
                    If Not builtInSeen AndAlso IsBuiltInButton(b) Then
                        builtInSeen = True
                        Continue For
                    End If
                    wanted.Add(b)
                Next
            End If
            For Each stale In _buttons.Keys.Where(Function(b) Not wanted.Contains(b)).ToList()
                Controls.Remove(_buttons(stale))
                _buttons(stale).Dispose()
                _buttons.Remove(stale)
            Next
            Dim index = 1
            For Each b In wanted
                Dim shown As EditorButtonView = Nothing
                If Not _buttons.TryGetValue(b, shown) Then
                    shown = New EditorButtonView With {.Dock = DockStyle.Right, .Tag = b}
                    Dim target = b
                    AddHandler shown.Click, Sub(s, e) OnEditorButtonClick(target)
                    AddHandler shown.MouseDown, Sub(s, e) OnEditorButtonPressed(target)
                    _buttons.Add(b, shown)
                    Controls.Add(shown)
                End If
                Dim caption = If(b.Caption.Length > 0, b.Caption, If(b.Image Is Nothing, GlyphText(b.Kind), ""))
                shown.Text = caption
                shown.Image = b.Image
                shown.Invalidate()
                shown.Enabled = b.Enabled
                shown.Visible = b.Visible
                shown.Dock = If(b.IsLeft, DockStyle.Left, DockStyle.Right)
                Dim width = b.Width
                If width <= 0 Then
                    width = 20
                    If caption.Length > 0 Then width = Math.Max(width, TextRenderer.MeasureText(caption, Font).Width + 12)
                    If b.Image IsNot Nothing Then width = If(caption.Length > 0, width + b.Image.Width + 4, Math.Max(width, b.Image.Width + 8))
                End If
                shown.Width = width
                Controls.SetChildIndex(shown, index)
                index += 1
            Next
            Controls.SetChildIndex(_inner, 0)
        End Sub

        Private Shared Function GlyphText(kind As ButtonPredefines) As String
            Select Case kind
                Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Down
                    Return "v"
                Case ButtonPredefines.Up
                    Return "^"
                Case ButtonPredefines.Right
                    Return ">"
                Case ButtonPredefines.Left
                    Return "<"
                Case ButtonPredefines.Ellipsis
                    Return "..."
                Case ButtonPredefines.Delete, ButtonPredefines.Close, ButtonPredefines.Clear
                    Return "X"
                Case ButtonPredefines.Search
                    Return "?"
                Case Else
                    Return ""
            End Select
        End Function

        Protected Overridable Sub OnEditorButtonClick(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonClick(Me, e)
            Dim buttonProperties = TryCast(_properties, RepositoryItemButtonEdit)
            If buttonProperties IsNot Nothing Then buttonProperties.RaiseButtonClick(Me, e)
        End Sub

        Private Sub OnEditorButtonPressed(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonPressed(Me, e)
            Dim buttonProperties = TryCast(_properties, RepositoryItemButtonEdit)
            If buttonProperties IsNot Nothing Then buttonProperties.RaiseButtonPressed(Me, e)
        End Sub

        ''' <summary>A popup editor's first button opens its popup, whatever glyph it is given.</summary>
        Protected Function IsPopupButton(button As EditorButton) As Boolean
            Return DirectCast(_properties, RepositoryItemButtonEdit).Buttons.IndexOf(button) = 0
        End Function
    End Class

    ''' <summary>A one-line text editor over a TextBox; EditValue is its text.</summary>
    Public Class TextEdit
        Inherits BaseEdit

        Friend WithEvents Box As TextBox
        Private _formatting As Boolean

        Public Sub New()
            Me.New(New RepositoryItemTextEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemTextEdit)
            MyBase.New(properties)
            Box = New TextBox()
            SetInnerControl(Box)
            ApplyProperties()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(PropertiesCore, RepositoryItemTextEdit)
            End Get
        End Property

        <Browsable(True), Bindable(True)>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = Properties.Mask.Apply(If(value, ""))
            End Set
        End Property

        ''' <summary>
        ''' EditValue here always reads back as the shown string. A number set in comes back as its
        ''' text, and Nothing or DBNull come back as an empty string. DevExpress TextEdit keeps the
        ''' object that was assigned to EditValue.
        ''' </summary>
        Public Overrides Property EditValue As Object
            Get
                Return Box.Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value))
            End Set
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            ApplyProperties()
        End Sub

        Protected Overridable Sub ApplyProperties()
            Dim textLocked = False
            Dim buttonProperties = TryCast(Properties, RepositoryItemButtonEdit)
            If buttonProperties IsNot Nothing Then textLocked = buttonProperties.TextEditStyle <> TextEditStyles.Standard
            Box.ReadOnly = Properties.ReadOnly OrElse textLocked
            If Properties.Mask.IsSimple Then Box.Text = Properties.Mask.Apply(Box.Text)
        End Sub

        Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
            If _formatting Then Return
            If Properties.Mask.IsSimple Then
                Dim masked = Properties.Mask.Apply(Box.Text)
                If masked <> Box.Text Then
                    _formatting = True
                    Box.Text = masked
                    Box.SelectionStart = masked.Length
                    _formatting = False
                End If
            End If
            OnBoxTextChanged(e)
        End Sub

        ''' <summary>The shown text changed: raises TextChanged and EditValueChanged.</summary>
        Protected Overridable Sub OnBoxTextChanged(e As EventArgs)
            OnTextChanged(e)
            OnEditValueChanged(e)
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Me.New(New RepositoryItemMemoEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemMemoEdit)
            MyBase.New(properties)
            Box.Multiline = True
            Box.AcceptsReturn = True
            Box.WordWrap = True
            Box.ScrollBars = ScrollBars.Vertical
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(PropertiesCore, RepositoryItemMemoEdit)
            End Get
        End Property

        Public Property UseOptimizedRendering As Boolean
    End Class

    ''' <summary>A text editor with editor buttons; a click on a button raises ButtonClick with that button.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemButtonEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(PropertiesCore, RepositoryItemButtonEdit)
            End Get
        End Property
    End Class

    ''' <summary>A date editor: EditValue is Nothing or a DateTime, Text the date as shown (empty when none).</summary>
    Public Class DateEdit
        Inherits ButtonEdit

        Private _value As Object
        Private _showing As Boolean

        Public Sub New()
            Me.New(New RepositoryItemDateEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemDateEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(PropertiesCore, RepositoryItemDateEdit)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetValue(ToDate(value))
            End Set
        End Property

        <Browsable(True), Bindable(True)>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                SetValue(ToDate(value))
            End Set
        End Property

        Private Shared Function ToDate(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is Date Then Return value
            Dim text = Convert.ToString(value).Trim()
            If text.Length = 0 OrElse Not IsDate(text) Then Return Nothing
            Return CDate(text)
        End Function

        Private Sub SetValue(value As Object)
            Dim changed = Not Object.Equals(value, _value)
            _value = value
            ShowValue()
            If changed Then OnEditValueChanged(EventArgs.Empty)
        End Sub

        Private Sub ShowValue()
            Dim shown = ""
            If _value IsNot Nothing Then
                Dim format = Properties.DisplayFormat.FormatString
                shown = CDate(_value).ToString(If(String.IsNullOrEmpty(format), "d", format))
            End If
            _showing = True
            Box.Text = shown
            _showing = False
        End Sub

        ' Typing changes only the text; the value follows when the text is committed (Enter or leaving the editor).
        Protected Overrides Sub OnBoxTextChanged(e As EventArgs)
            OnTextChanged(e)
        End Sub

        Private Sub Commit()
            Dim typed = Box.Text.Trim()
            If typed.Length = 0 Then
                SetValue(Nothing)
            ElseIf IsDate(typed) Then
                SetValue(CDate(typed))
            Else
                ShowValue()
            End If
        End Sub

        Private Sub Box_Leave(sender As Object, e As EventArgs) Handles Box.Leave
            Commit()
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs) Handles Box.KeyDown
            If e.KeyCode = Keys.Enter Then Commit()
        End Sub

        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            If IsPopupButton(button) AndAlso Not Properties.ReadOnly Then ShowCalendar()
            MyBase.OnEditorButtonClick(button)
        End Sub

        Private Sub ShowCalendar()
            Dim calendar As New MonthCalendar With {.MaxSelectionCount = 1}
            If _value IsNot Nothing Then calendar.SetDate(CDate(_value))
            Dim dropDown = PopupHost.Show(Me, calendar)
            AddHandler calendar.DateSelected,
                Sub(s, e)
                    Dim time = If(_value Is Nothing, TimeSpan.Zero, CDate(_value).TimeOfDay)
                    SetValue(e.Start.Date + time)
                    dropDown.Close()
                End Sub
        End Sub
    End Class

    ''' <summary>A drop-down of check boxes; EditValue is the checked values joined by ", ".</summary>
    Public Class CheckedComboBoxEdit
        Inherits ButtonEdit

        Private _value As String = ""
        Private _applying As Boolean

        Public Sub New()
            Me.New(New RepositoryItemCheckedComboBoxEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemCheckedComboBoxEdit)
            MyBase.New(properties)
            AddHandler properties.Items.ListChanged, Sub(s, e) UpdateFromItems()
            AddHandler properties.Items.ItemCheckStateChanged, Sub(s, e) UpdateFromItems()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
            Get
                Return DirectCast(PropertiesCore, RepositoryItemCheckedComboBoxEdit)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            Box.ReadOnly = True
        End Sub

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                Dim wanted = If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value)).
                    Split(","c).Select(Function(v) v.Trim()).Where(Function(v) v.Length > 0).ToList()
                _applying = True
                For Each item In Properties.Items
                    item.CheckState = If(wanted.Contains(ValueText(item)), CheckState.Checked, CheckState.Unchecked)
                Next
                _applying = False
                UpdateFromItems()
            End Set
        End Property

        Private Shared Function ValueText(item As CheckedListBoxItem) As String
            Return If(item.Value Is Nothing, item.Description, item.Value.ToString())
        End Function

        Private Sub UpdateFromItems()
            If _applying Then Return
            Dim checkedItems = Properties.Items.Where(Function(i) i.CheckState = CheckState.Checked).ToList()
            Box.Text = String.Join(", ", checkedItems.Select(Function(i) i.Description))
            Dim value = String.Join(", ", checkedItems.Select(Function(i) ValueText(i)))
            If value <> _value Then
                _value = value
                OnEditValueChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnBoxTextChanged(e As EventArgs)
            OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEditorButtonClick(button As EditorButton)
            If IsPopupButton(button) AndAlso Not Properties.ReadOnly Then ShowList()
            MyBase.OnEditorButtonClick(button)
        End Sub

        Private Sub ShowList()
            Dim list As New CheckedListBox With {.CheckOnClick = True, .IntegralHeight = False, .BorderStyle = BorderStyle.None, .Font = Font}
            For Each item In Properties.Items
                list.Items.Add(item.Description, item.CheckState)
            Next
            Dim rows = Math.Max(1, Math.Min(Properties.Items.Count, Math.Max(Properties.DropDownRows, 1)))
            list.Size = New Size(Math.Max(Width, 120), rows * list.ItemHeight + 6)
            AddHandler list.ItemCheck, Sub(s, e) Properties.Items(e.Index).CheckState = e.NewValue
            PopupHost.Show(Me, list)
        End Sub
    End Class

    ''' <summary>A combo box whose Properties.Items hold any objects. SelectedItem / SelectedIndex / Text / EditValue
    ''' are settable; SelectedIndexChanged is raised whenever the selected position changes, by the user or by code.</summary>
    Public Class ComboBoxEdit
        Inherits BaseEdit

        Private WithEvents Combo As ComboBox
        Private _value As Object
        Private _lastIndex As Integer = -1
        Private _syncing As Boolean

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemComboBox())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemComboBox)
            MyBase.New(properties)
            Combo = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .IntegralHeight = False}
            SetInnerControl(Combo)
            AddHandler properties.Items.Changed, Sub(s, e) OnItemsChanged()
            ApplyProperties()
            RefreshList()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(PropertiesCore, RepositoryItemComboBox)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetValue(value, True)
            End Set
        End Property

        ''' <summary>The shown text: the value's text, or what was typed.</summary>
        <Browsable(True), Bindable(True)>
        Public Overrides Property Text As String
            Get
                Return ComboBoxItemCollection.DisplayText(_value)
            End Get
            Set(value As String)
                SetValue(If(value, ""), True)
            End Set
        End Property

        ''' <summary>The position in Properties.Items of the item equal to the value, or -1.</summary>
        Public Property SelectedIndex As Integer
            Get
                Return IndexOfValue(_value)
            End Get
            Set(value As Integer)
                If value < 0 Then
                    SetValue(Nothing, True)
                ElseIf value < Properties.Items.Count Then
                    SetValue(Properties.Items(value), True)
                End If
            End Set
        End Property

        ''' <summary>The selected item; a value not in the list (typed or set by code) reads back as itself.</summary>
        Public Property SelectedItem As Object
            Get
                Dim index = IndexOfValue(_value)
                If index >= 0 Then Return Properties.Items(index)
                Return _value
            End Get
            Set(value As Object)
                SetValue(value, True)
            End Set
        End Property

        Private Function IndexOfValue(value As Object) As Integer
            If value Is Nothing Then Return -1
            For i = 0 To Properties.Items.Count - 1
                If Object.Equals(Properties.Items(i), value) Then Return i
            Next
            Return -1
        End Function

        Private Sub SetValue(value As Object, updateView As Boolean)
            If TypeOf value Is DBNull Then value = Nothing
            If Object.Equals(value, _value) Then Return
            Dim oldText = Text
            _value = value
            If updateView Then ShowValue()
            OnEditValueChanged(EventArgs.Empty)
            If Text <> oldText Then OnTextChanged(EventArgs.Empty)
            CheckIndexChanged()
        End Sub

        Private Sub CheckIndexChanged()
            Dim index = IndexOfValue(_value)
            If index = _lastIndex Then Return
            _lastIndex = index
            OnSelectedIndexChanged(EventArgs.Empty)
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnSelectedIndexChanged(e As EventArgs)
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        ' Clearing or removing the selected item clears the selection; the list shown follows Properties.Items.
        Private Sub OnItemsChanged()
            RefreshList()
            If _lastIndex >= 0 AndAlso IndexOfValue(_value) < 0 Then
                SetValue(Nothing, True)
            Else
                CheckIndexChanged()
            End If
        End Sub

        Private Sub RefreshList()
            _syncing = True
            Combo.BeginUpdate()
            Combo.Items.Clear()
            For Each item In Properties.Items
                Combo.Items.Add(If(item, ""))
            Next
            Combo.EndUpdate()
            _syncing = False
            ShowValue()
        End Sub

        Private Sub ShowValue()
            _syncing = True
            Dim index = IndexOfValue(_value)
            If index >= 0 AndAlso index < Combo.Items.Count Then
                Combo.SelectedIndex = index
            Else
                Combo.SelectedIndex = -1
                Combo.Text = Text
            End If
            _syncing = False
        End Sub

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            ApplyProperties()
        End Sub

        Private Sub ApplyProperties()
            Combo.Enabled = Not Properties.ReadOnly
            Combo.MaxDropDownItems = Math.Max(1, Properties.DropDownRows)
        End Sub

        Protected Overrides Function IsBuiltInButton(button As EditorButton) As Boolean
            Return button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.DropDown
        End Function

        Private Sub Combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo.SelectedIndexChanged
            If _syncing OrElse Combo.SelectedIndex < 0 OrElse Combo.SelectedIndex >= Properties.Items.Count Then Return
            SetValue(Properties.Items(Combo.SelectedIndex), False)
        End Sub

        Private Sub Combo_TextChanged(sender As Object, e As EventArgs) Handles Combo.TextChanged
            If _syncing Then Return
            If Combo.SelectedIndex >= 0 AndAlso Combo.Text = Combo.GetItemText(Combo.SelectedItem) Then Return
            SetValue(Combo.Text, False)
        End Sub

        ' With TextEditStyle DisableTextEditor the value can only be picked from the list.
        Private Sub Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Combo.KeyPress
            If Properties.TextEditStyle <> TextEditStyles.Standard Then e.Handled = True
        End Sub

        Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs) Handles Combo.KeyDown
            If Properties.TextEditStyle <> TextEditStyles.Standard AndAlso (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back) Then
                e.SuppressKeyPress = True
                e.Handled = True
            End If
        End Sub

        Private Sub Combo_MouseDown(sender As Object, e As MouseEventArgs) Handles Combo.MouseDown
            If Properties.TextEditStyle <> TextEditStyles.Standard AndAlso Not Combo.DroppedDown Then Combo.DroppedDown = True
        End Sub
    End Class

    ''' <summary>A check box whose caption is Properties.Caption. Check editors with the same
    ''' Properties.RadioGroupIndex (0 or more) in one parent act as a radio group.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As RepositoryItemCheckEdit

        Public Sub New()
            Me.New(New RepositoryItemCheckEdit())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemCheckEdit)
            _properties = properties
            AddHandler properties.PropertiesChanged, Sub(s, e) ApplyProperties()
            AddHandler properties.Appearance.Changed, Sub(s, e) ApplyProperties()
            ApplyProperties()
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

        ''' <summary>
        ''' As on BaseEdit, these three are stored only and have no effect here, unlike DevExpress,
        ''' where the style controller, super tooltip and menu manager are used by the editor.
        ''' </summary>
        Public Property StyleController As Object
        Public Property SuperTip As SuperToolTip
        Public Property MenuManager As Object

        Private Sub ApplyProperties()
            MyBase.Text = _properties.Caption
            If _properties.Appearance.Font IsNot Nothing Then Font = _properties.Appearance.Font
        End Sub

        Private ReadOnly Property InRadioGroup As Boolean
            Get
                Return _properties.RadioGroupIndex >= 0
            End Get
        End Property

        ' Checking one of a radio group first unchecks the others, each raising its CheckedChanged.
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso InRadioGroup AndAlso Parent IsNot Nothing Then
                For Each sibling In Parent.Controls.OfType(Of CheckEdit)()
                    If sibling IsNot Me AndAlso sibling.Checked AndAlso sibling.Properties.RadioGroupIndex = _properties.RadioGroupIndex Then
                        sibling.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        ' A radio-style editor draws a round glyph before its caption in place of the check box.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If _properties.CheckStyle <> CheckStyles.Radio Then
                MyBase.OnPaint(e)
                Return
            End If
            ControlPaint.DrawRadioButton(e.Graphics, New Rectangle(0, (Height - 13) \ 2, 13, 13),
                                         If(Checked, ButtonState.Checked, ButtonState.Normal) Or If(Enabled, ButtonState.Normal, ButtonState.Inactive))
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(17, 0, Math.Max(0, Width - 17), Height), If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or
                                  If(_properties.Appearance.TextOptions.WordWrap = WordWrap.Wrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine))
        End Sub

        ' A click on the checked member of a radio group leaves it checked.
        Protected Overrides Sub OnClick(e As EventArgs)
            If InRadioGroup AndAlso Checked AndAlso AutoCheck Then
                AutoCheck = False
                MyBase.OnClick(e)
                AutoCheck = True
            Else
                MyBase.OnClick(e)
            End If
        End Sub
    End Class

    ''' <summary>A group of radio buttons made from Properties.Items; SelectedIndex is -1 until one is chosen.</summary>
    Public Class RadioGroup
        Inherits Panel

        Private ReadOnly _properties As New RepositoryItemRadioGroup()
        Private ReadOnly _radios As New List(Of RadioButton)
        Private _selectedIndex As Integer = -1

        Public Sub New()
            AddHandler _properties.PropertiesChanged, Sub(s, e) RebuildButtons()
            AddHandler _properties.Appearance.Changed, Sub(s, e) ApplyAppearance()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _properties
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= _radios.Count Then value = -1
                If value = _selectedIndex Then Return
                _selectedIndex = value
                For i = 0 To _radios.Count - 1
                    _radios(i).Checked = (i = value)
                Next
            End Set
        End Property

        Private Sub ApplyAppearance()
            If _properties.Appearance.Font IsNot Nothing Then Font = _properties.Appearance.Font
            If _properties.Appearance.BackColor <> Color.Empty Then BackColor = _properties.Appearance.BackColor
        End Sub

        Private Sub RebuildButtons()
            For Each r In _radios
                Controls.Remove(r)
                r.Dispose()
            Next
            _radios.Clear()
            For i = 0 To _properties.Items.Count - 1
                Dim index = i
                Dim radio As New RadioButton With {.Text = _properties.Items(i).Description, .AutoCheck = True, .Checked = (i = _selectedIndex)}
                AddHandler radio.CheckedChanged, Sub(s, e) If radio.Checked Then SelectedIndex = index
                _radios.Add(radio)
                Controls.Add(radio)
            Next
            LayoutButtons()
        End Sub

        Protected Overrides Sub OnResize(eventargs As EventArgs)
            MyBase.OnResize(eventargs)
            LayoutButtons()
        End Sub

        Private Sub LayoutButtons()
            If _radios.Count = 0 Then Return
            Dim columns = If(_properties.Columns > 0, _properties.Columns, 1)
            Dim rows = CInt(Math.Ceiling(_radios.Count / columns))
            Dim cellWidth = Math.Max(1, (ClientSize.Width - 4) \ columns)
            Dim cellHeight = Math.Max(1, (ClientSize.Height - 4) \ rows)
            For i = 0 To _radios.Count - 1
                _radios(i).Bounds = New Rectangle(2 + (i Mod columns) * cellWidth, 2 + (i \ columns) * cellHeight, cellWidth, cellHeight)
            Next
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly _items As ListBoxItemCollection

        Public Sub New()
            _items = New ListBoxItemCollection(MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As ListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>Ascending or Descending sorts the list by text.</summary>
        Public Property SortOrder As SortOrder
            Get
                Return If(Sorted, SortOrder.Ascending, SortOrder.None)
            End Get
            Set(value As SortOrder)
                Sorted = value <> SortOrder.None
            End Set
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub. In DevExpress, BeginInit defers the
        ''' control's initialization until EndInit is called.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A checked list whose Items are CheckedListBoxItems; ItemCheck tells of the user's checks.</summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private ReadOnly _items As New CheckedListBoxItemCollection()
        Private ReadOnly _appearance As New AppearanceObject()
        Private _syncing As Boolean

        Public Shadows Event ItemCheck As DevExpress.XtraEditors.Controls.ItemCheckEventHandler

        Public Sub New()
            CheckOnClick = True
            AddHandler _items.ListChanged, Sub(s, e) RefreshList()
            AddHandler _items.ItemCheckStateChanged, AddressOf OnItemCheckStateChanged
            AddHandler _appearance.Changed, Sub(s, e) If _appearance.Font IsNot Nothing Then Font = _appearance.Font
        End Sub

        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Private Sub RefreshList()
            _syncing = True
            BeginUpdate()
            MyBase.Items.Clear()
            For Each item In _items
                MyBase.Items.Add(item, item.CheckState)
            Next
            EndUpdate()
            _syncing = False
        End Sub

        Private Sub OnItemCheckStateChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            Dim index = _items.IndexOf(DirectCast(sender, CheckedListBoxItem))
            If index < 0 OrElse index >= MyBase.Items.Count Then Return
            _syncing = True
            SetItemCheckState(index, _items(index).CheckState)
            _syncing = False
        End Sub

        Protected Overrides Sub OnItemCheck(ice As System.Windows.Forms.ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            If _syncing OrElse ice.Index < 0 OrElse ice.Index >= _items.Count Then Return
            _syncing = True
            _items(ice.Index).CheckState = ice.NewValue
            _syncing = False
            RaiseEvent ItemCheck(Me, New DevExpress.XtraEditors.Controls.ItemCheckEventArgs(ice.Index, ice.NewValue))
        End Sub

        ''' <summary>
        ''' As in ListBoxControl, these are empty here, so nothing is deferred between BeginInit and
        ''' EndInit, unlike the DevExpress control.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A progress bar; EditValue and Position set its value (0 to 100).</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar

        Private ReadOnly _properties As RepositoryItemProgressBar

        Public Sub New()
            Me.New(New RepositoryItemProgressBar())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemProgressBar)
            _properties = properties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Position = If(value Is Nothing OrElse TypeOf value Is DBNull, 0, CInt(value))
            End Set
        End Property

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property

        Public Property StyleController As Object
    End Class

    ''' <summary>A progress bar that shows activity without a value.</summary>
    Public Class MarqueeProgressBarControl
        Inherits ProgressBar

        Private ReadOnly _properties As RepositoryItemMarqueeProgressBar

        Public Sub New()
            Me.New(New RepositoryItemMarqueeProgressBar())
        End Sub

        Protected Friend Sub New(properties As RepositoryItemMarqueeProgressBar)
            _properties = properties
            Style = ProgressBarStyle.Marquee
            MarqueeAnimationSpeed = 50
        End Sub

        Public ReadOnly Property Properties As RepositoryItemMarqueeProgressBar
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
        Public Property StyleController As Object
    End Class

End Namespace
