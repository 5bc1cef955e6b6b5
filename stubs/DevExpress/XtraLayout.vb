' Stand-in for DevExpress.XtraLayout and DevExpress.XtraLayout.Utils (the DevExpress WinForms suite's layout
' control). Own code written from the callers. The controls stay where the designer put them; the layout
' control paints each item's caption beside its control and a frame with caption around each bordered group.
' An item's Visibility hides or shows its control (a group's, all controls inside it) and reads back.
' Sizing, text alignment and customization options are stored.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils

Namespace DevExpress.XtraLayout.Utils

    Public Enum LayoutVisibility
        Always = 0
        Never = 1
        OnlyInCustomization = 2
        OnlyInRuntime = 3
    End Enum

    Public Structure Padding
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer

        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default] = 0
        SupportHorzAlignment = 1
        Custom = 2
    End Enum

    Public Enum TextAlignMode
        AlignInGroups = 0
        AlignInLayoutControl = 1
        AutoSize = 2
        CustomSize = 3
    End Enum

    Public Enum TextAlignModeGroup
        UseParentOptions = 0
        AlignLocal = 1
        AlignWithChildren = 2
        AutoSize = 3
        CustomSize = 4
    End Enum

    Public Enum TextAlignModeItem
        UseParentOptions = 0
        AutoSize = 1
        CustomSize = 2
        AlignLocal = 3
    End Enum

    Public Class OptionsTableLayoutItem
        Public Property RowIndex As Integer
        Public Property ColumnIndex As Integer
    End Class

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle?
    End Class

    Public Class OptionsFocus
        ''' <summary>
        ''' Stored only; DevExpress sets the tab order from the layout when this is True, while this
        ''' stub leaves the tab order as it is.
        ''' </summary>
        Public Property EnableAutoTabOrder As Boolean = True
    End Class

    ''' <summary>Caption options of a layout control.</summary>
    Public Class OptionsItemText
        ''' <summary>
        ''' Caption alignment modes and text-to-control distances, here and on groups and items, are
        ''' stored but not used when captions are painted, unlike DevExpress, which aligns captions
        ''' by them.
        ''' </summary>
        Public Property TextAlignMode As TextAlignMode = TextAlignMode.AlignInLayoutControl
        Public Property TextToControlDistance As Integer
    End Class

    ''' <summary>Caption options of a layout group.</summary>
    Public Class OptionsItemTextGroup
        Public Property TextAlignMode As TextAlignModeGroup = TextAlignModeGroup.UseParentOptions
        Public Property TextToControlDistance As Integer
    End Class

    ''' <summary>A place in a layout: a control's item, an empty space, a splitter or a group.</summary>
    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Private _visibility As LayoutVisibility = LayoutVisibility.Always
        Private ReadOnly _appearanceItemCaption As New AppearanceObject()
        Private ReadOnly _optionsTableLayoutItem As New OptionsTableLayoutItem()

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property CustomizationFormText As String = ""
        ''' <summary>
        ''' Location and Size are stored only: changing them neither moves nor resizes the control,
        ''' and painting uses them just to place group frames, whereas DevExpress arranges the
        ''' controls from the layout.
        ''' </summary>
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property TextVisible As Boolean = True
        Public Property TextLocation As Locations = Locations.Default
        Public Property TextToControlDistance As Integer
        Public Property Padding As Utils.Padding
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType = SizeConstraintsType.Default
        Public Property AllowHotTrack As Boolean = True

        Public ReadOnly Property AppearanceItemCaption As AppearanceObject
            Get
                Return _appearanceItemCaption
            End Get
        End Property

        Public ReadOnly Property OptionsTableLayoutItem As OptionsTableLayoutItem
            Get
                Return _optionsTableLayoutItem
            End Get
        End Property

        ''' <summary>The group that holds this item (Nothing for a layout control's root).</summary>
        Friend Property ParentGroup As LayoutControlGroup

        ''' <summary>The layout control whose Root this is.</summary>
        Friend Property RootOwner As LayoutControl

        Friend ReadOnly Property Owner As LayoutControl
            Get
                Dim item As BaseLayoutItem = Me
                While item.ParentGroup IsNot Nothing
                    item = item.ParentGroup
                End While
                Return item.RootOwner
            End Get
        End Property

        ''' <summary>Never (or OnlyInCustomization) hides the item and what it holds; Always shows it again.</summary>
        Public Property Visibility As LayoutVisibility
            Get
                Return _visibility
            End Get
            Set(value As LayoutVisibility)
                _visibility = value
                ApplyVisibility()
                Dim layout = Owner
                If layout IsNot Nothing Then layout.Invalidate()
            End Set
        End Property

        ''' <summary>True while this item and every group around it are shown.</summary>
        Public ReadOnly Property Visible As Boolean
            Get
                If _visibility = LayoutVisibility.Never OrElse _visibility = LayoutVisibility.OnlyInCustomization Then Return False
                Return ParentGroup Is Nothing OrElse ParentGroup.Visible
            End Get
        End Property

        ''' <summary>Shows or hides the controls this item holds, as Visible says.</summary>
        Friend Overridable Sub ApplyVisibility()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The place of one control, with its caption.</summary>
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Private _control As Control
        Private _hiddenByLayout As Boolean

        Public Property TextAlignMode As TextAlignModeItem = TextAlignModeItem.UseParentOptions

        Public Property Control As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                _control = value
                _hiddenByLayout = False
                ApplyVisibility()
            End Set
        End Property

        ' Hides the control while the item is hidden, and shows again only what it hid itself.
        Friend Overrides Sub ApplyVisibility()
            If _control Is Nothing Then Return
            If Not Visible Then
                If Not _hiddenByLayout Then
                    _hiddenByLayout = True
                    _control.Visible = False
                End If
            ElseIf _hiddenByLayout Then
                _hiddenByLayout = False
                _control.Visible = True
            End If
        End Sub
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem

        Public Sub New()
            TextVisible = False
        End Sub
    End Class

    Public Class SplitterItem
        Inherits BaseLayoutItem

        Public Sub New()
            TextVisible = False
        End Sub
    End Class

    Public Class LayoutGroupItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of BaseLayoutItem)

        Private ReadOnly _group As LayoutControlGroup

        Friend Sub New(group As LayoutControlGroup)
            _group = group
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            item.ParentGroup = _group
            item.ApplyVisibility()
        End Sub
    End Class

    ''' <summary>A group of layout items, drawn with a frame and caption when its borders are visible.</summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Private ReadOnly _items As LayoutGroupItemCollection
        Private ReadOnly _appearanceGroup As New AppearanceObject()
        Private ReadOnly _optionsItemText As New OptionsItemTextGroup()

        Public Sub New()
            _items = New LayoutGroupItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As LayoutGroupItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property AppearanceGroup As AppearanceObject
            Get
                Return _appearanceGroup
            End Get
        End Property

        Public ReadOnly Property OptionsItemText As OptionsItemTextGroup
            Get
                Return _optionsItemText
            End Get
        End Property

        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default

        Friend Overrides Sub ApplyVisibility()
            For Each item In _items
                item.ApplyVisibility()
            Next
        End Sub
    End Class

    ''' <summary>Leaves a layout control's controls where the designer put them: their anchors and docking
    ''' are not applied when the layout control changes size.</summary>
    Friend Class FixedLayoutEngine
        Inherits System.Windows.Forms.Layout.LayoutEngine

        Friend Shared ReadOnly Instance As New FixedLayoutEngine()

        Public Overrides Function Layout(container As Object, layoutEventArgs As LayoutEventArgs) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>A panel that holds the controls of a layout; Root is its top group.</summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Private _root As LayoutControlGroup
        Private ReadOnly _optionsCustomizationForm As New OptionsCustomizationForm()
        Private ReadOnly _optionsFocus As New OptionsFocus()
        Private ReadOnly _optionsItemText As New OptionsItemText()
        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        Private Const GroupHeaderHeight As Integer = 21
        Private Const CaptionGap As Integer = 3

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Overrides ReadOnly Property LayoutEngine As System.Windows.Forms.Layout.LayoutEngine
            Get
                Return FixedLayoutEngine.Instance
            End Get
        End Property

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                If _root IsNot Nothing Then _root.RootOwner = Nothing
                _root = value
                If value IsNot Nothing Then
                    value.RootOwner = Me
                    value.ApplyVisibility()
                End If
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property OptionsCustomizationForm As OptionsCustomizationForm
            Get
                Return _optionsCustomizationForm
            End Get
        End Property

        Public ReadOnly Property OptionsFocus As OptionsFocus
            Get
                Return _optionsFocus
            End Get
        End Property

        Public ReadOnly Property OptionsItemText As OptionsItemText
            Get
                Return _optionsItemText
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        ''' <summary>
        ''' Stored only; no customization form or menu is offered here, whereas DevExpress lets the
        ''' user rearrange the layout at runtime when this is True.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True

        ''' <summary>Writes each item's name, place and visibility to an XML file.</summary>
        Public Sub SaveLayoutToXml(xmlFile As String)
            Dim doc As New XElement("Layout")
            For Each item In AllItems()
                doc.Add(New XElement("Item",
                                     New XAttribute("Name", item.Name),
                                     New XAttribute("X", item.Location.X), New XAttribute("Y", item.Location.Y),
                                     New XAttribute("Width", item.Size.Width), New XAttribute("Height", item.Size.Height)))
            Next
            doc.Save(xmlFile)
        End Sub

        ''' <summary>Reads back the places written by SaveLayoutToXml.</summary>
        Public Sub RestoreLayoutFromXml(xmlFile As String)
            Dim doc = XElement.Load(xmlFile)
            ' Items are matched by name; unnamed items are skipped and, among duplicate names, the
            ' first in tree order gets the place. Only the stored Location and Size change, so the
            ' controls stay where they are, unlike DevExpress, which rearranges them.
            Dim byName = AllItems().Where(Function(i) i.Name.Length > 0).GroupBy(Function(i) i.Name).ToDictionary(Function(g) g.Key, Function(g) g.First())
            For Each element In doc.Elements("Item")
                Dim item As BaseLayoutItem = Nothing
                If byName.TryGetValue(CStr(element.@Name), item) Then
                    item.Location = New Point(CInt(element.@X), CInt(element.@Y))
                    item.Size = New Size(CInt(element.@Width), CInt(element.@Height))
                End If
            Next
            Invalidate()
        End Sub

        Private Function AllItems() As List(Of BaseLayoutItem)
            Dim result As New List(Of BaseLayoutItem)
            If _root IsNot Nothing Then Collect(_root, result)
            Return result
        End Function

        Private Shared Sub Collect(item As BaseLayoutItem, result As List(Of BaseLayoutItem))
            result.Add(item)
            Dim group = TryCast(item, LayoutControlGroup)
            If group Is Nothing Then Return
            For Each child In group.Items
                Collect(child, result)
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _root Is Nothing Then Return
            ' Frames and captions are drawn in system colours with a fixed header height, not with
            ' the DevExpress skin.
            PaintGroup(e.Graphics, _root, New Point(AutoScrollPosition.X, AutoScrollPosition.Y), True)
        End Sub

        ' A group's items are placed from its content origin: the root's padding, or below a bordered group's header.
        Private Sub PaintGroup(g As Graphics, group As LayoutControlGroup, parentOrigin As Point, isRoot As Boolean)
            If Not group.Visible Then Return
            Dim bounds As New Rectangle(parentOrigin.X + group.Location.X, parentOrigin.Y + group.Location.Y, group.Size.Width, group.Size.Height)
            Dim content As Point
            If group.GroupBordersVisible AndAlso Not (isRoot AndAlso Not group.TextVisible) Then
                Dim headerHeight = If(group.TextVisible, GroupHeaderHeight, 2)
                If group.TextVisible Then
                    Using header As New SolidBrush(ControlPaint.Light(SystemColors.Control, 0.1F))
                        g.FillRectangle(header, bounds.X, bounds.Y, bounds.Width, headerHeight)
                    End Using
                    Dim font = If(group.AppearanceGroup.Font, Me.Font)
                    TextRenderer.DrawText(g, group.Text, font, New Rectangle(bounds.X + 6, bounds.Y, bounds.Width - 12, headerHeight), ForeColor,
                                          TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                End If
                ControlPaint.DrawBorder(g, bounds, SystemColors.ControlDark, ButtonBorderStyle.Solid)
                content = New Point(bounds.X + 2 + group.Padding.Left, bounds.Y + headerHeight + group.Padding.Top)
            Else
                content = New Point(bounds.X + group.Padding.Left, bounds.Y + group.Padding.Top)
            End If
            For Each item In group.Items
                Dim child = TryCast(item, LayoutControlGroup)
                If child IsNot Nothing Then
                    PaintGroup(g, child, content, False)
                Else
                    Dim controlItem = TryCast(item, LayoutControlItem)
                    If controlItem IsNot Nothing Then PaintCaption(g, controlItem, group)
                End If
            Next
        End Sub

        ' The caption sits beside the item's control, on the side TextLocation names (left by default).
        Private Sub PaintCaption(g As Graphics, item As LayoutControlItem, group As LayoutControlGroup)
            Dim c = item.Control
            If c Is Nothing OrElse c.Parent IsNot Me OrElse Not c.Visible OrElse Not item.Visible Then Return
            If Not item.TextVisible OrElse String.IsNullOrEmpty(item.Text) Then Return
            Dim font = If(item.AppearanceItemCaption.Font, If(group.AppearanceItemCaption.Font, Me.Font))
            Dim measured = TextRenderer.MeasureText(item.Text, font)
            ' A caption wider than the designer's text size reaches further out; the part under a neighbouring control stays hidden.
            Dim width = Math.Max(item.TextSize.Width, measured.Width)
            Dim height = If(item.TextSize.Height > 0, item.TextSize.Height, measured.Height)
            Dim area As Rectangle
            Dim flags = TextFormatFlags.Left Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Select Case item.TextLocation
                Case Locations.Top
                    area = New Rectangle(c.Left, c.Top - height - CaptionGap, Math.Max(width, c.Width), height + CaptionGap)
                    flags = flags Or TextFormatFlags.Bottom
                Case Locations.Bottom
                    area = New Rectangle(c.Left, c.Bottom + CaptionGap, Math.Max(width, c.Width), height)
                    flags = flags Or TextFormatFlags.Top
                Case Locations.Right
                    area = New Rectangle(c.Right + CaptionGap, c.Top, width, c.Height)
                    flags = flags Or TextFormatFlags.VerticalCenter
                Case Else
                    area = New Rectangle(Math.Max(0, c.Left - CaptionGap - width), c.Top, width, c.Height)
                    flags = flags Or TextFormatFlags.VerticalCenter
            End Select
            TextRenderer.DrawText(g, item.Text, font, area, ForeColor, flags)
        End Sub

        ''' <summary>
        ''' Empty here, so the designer's initialization calls suspend nothing; DevExpress defers
        ''' layout updates between BeginInit and EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
