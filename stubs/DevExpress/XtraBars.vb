' Stand-in for DevExpress.XtraBars (the DevExpress WinForms suite's bar manager, bars, bar items and popup menus).
' Own code written from the callers. A bar item is a command; each place that shows it (a link: on a bar, in a
' ribbon group, in a menu, on the status bar) is a ToolStrip item made from it, so its Caption, Enabled,
' Visibility, Down and images show wherever it is linked, and a click on any of them raises ItemClick with the
' item. Check buttons flip Down (raising DownChanged) before ItemClick. Bars are ToolStrips placed in the
' manager's dock controls; popup menus drop down from the buttons that name them. Customization options,
' category ids and paint styles are stored and otherwise ignored.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Enum BarButtonStyle
        [Default] = 0
        Check = 1
        DropDown = 2
    End Enum

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionGlyph = 2
        CaptionInMenu = 3
    End Enum

    Public Enum BarLinkUserDefines
        None = 0
        PaintStyle = 1
    End Enum

    Public Enum MenuDrawMode
        [Default] = 0
        SmallImagesText = 1
        LargeImagesText = 2
    End Enum

    ''' <summary>Where a link is shown: in a drop-down menu, on a bar or status bar, or in a ribbon group (large buttons).</summary>
    Friend Enum LinkHostKind
        Menu = 0
        Bar = 1
        Ribbon = 2
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>
    ''' The arguments carry only the clicked item. In DevExpress, ItemClickEventArgs also carries
    ''' the link that was clicked.
    ''' </summary>
    Public Class ItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly _item As BarItem

        Public Sub New(item As BarItem)
            _item = item
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Class BarItemImageOptions
        Private ReadOnly _owner As BarItem
        Private _image As Image
        Private _largeImage As Image

        Friend Sub New(owner As BarItem)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _owner.RefreshVisuals()
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _largeImage
            End Get
            Set(value As Image)
                _largeImage = value
                _owner.RefreshVisuals()
            End Set
        End Property
    End Class

#Region "Items"

    ''' <summary>A command shown by its links. The ToolStrip items made for the links follow its settings.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _alignment As BarItemLinkAlignment = BarItemLinkAlignment.Default
        Private _superTip As SuperToolTip
        Private _manager As BarManager
        Private ReadOnly _imageOptions As BarItemImageOptions

        ' The ToolStrip items now showing this item, and the links they show.
        Friend ReadOnly Visuals As New List(Of ToolStripItem)()
        Friend ReadOnly Links As New List(Of BarItemLink)()
        ' Drop-downs of visuals that show another link collection (sub menus, popup menus).
        Private ReadOnly _boundDropDowns As New Dictionary(Of ToolStripItem, BarItemLinkCollection)()

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            _imageOptions = New BarItemImageOptions(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property CategoryGuid As Guid
        Public Property Tag As Object
        Public Property PaintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.Items.Contains(Me) Then
                    value.Items.Add(Me)
                End If
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RefreshVisuals()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RefreshVisuals()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                RefreshVisuals()
            End Set
        End Property

        Public Property Alignment As BarItemLinkAlignment
            Get
                Return _alignment
            End Get
            Set(value As BarItemLinkAlignment)
                _alignment = value
                RefreshVisuals()
            End Set
        End Property

        ''' <summary>Shown as the plain-text tool tip of the item's links.</summary>
        Public Property SuperTip As SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As SuperToolTip)
                _superTip = value
                RefreshVisuals()
            End Set
        End Property

        Public ReadOnly Property ImageOptions As BarItemImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public Property Glyph As Image
            Get
                Return _imageOptions.Image
            End Get
            Set(value As Image)
                _imageOptions.Image = value
            End Set
        End Property

        Public Property LargeGlyph As Image
            Get
                Return _imageOptions.LargeImage
            End Get
            Set(value As Image)
                _imageOptions.LargeImage = value
            End Set
        End Property

        ''' <summary>Clicks the item as a user would (a check button changes Down first).</summary>
        Public Sub PerformClick()
            OnClick()
        End Sub

        Friend Overridable Sub OnClick()
            RaiseItemClick()
        End Sub

        Protected Sub RaiseItemClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Overridable Function CreateLink() As BarItemLink
            Return New BarItemLink(Me)
        End Function

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        ''' <summary>Makes the ToolStrip item that shows one link of this item.</summary>
        Friend Function CreateVisual(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            Dim v = CreateVisualCore(link, kind)
            v.Tag = link
            If kind = LinkHostKind.Ribbon AndAlso Not TypeOf v Is ToolStripControlHost Then
                v.TextImageRelation = TextImageRelation.ImageAboveText
                v.ImageScaling = ToolStripItemImageScaling.None
                v.AutoToolTip = False
            End If
            Visuals.Add(v)
            UpdateVisual(v)
            Return v
        End Function

        Friend Overridable Function CreateVisualCore(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            Dim v As ToolStripItem
            If kind = LinkHostKind.Menu Then
                v = New ToolStripMenuItem()
            Else
                v = New ToolStripButton()
            End If
            AddHandler v.Click, Sub(s, e) OnClick()
            Return v
        End Function

        ''' <summary>Lets a drop-down visual show the links of another collection (kept up to date by it).</summary>
        Friend Sub BindDropDown(v As ToolStripDropDownItem, links As BarItemLinkCollection)
            _boundDropDowns(v) = links
            links.Bind(v.DropDownItems, LinkHostKind.Menu)
        End Sub

        ''' <summary>Forgets a visual that its owner has removed.</summary>
        Friend Sub ReleaseVisual(v As ToolStripItem)
            Visuals.Remove(v)
            Dim links As BarItemLinkCollection = Nothing
            If _boundDropDowns.TryGetValue(v, links) Then
                _boundDropDowns.Remove(v)
                links.Unbind(DirectCast(v, ToolStripDropDownItem).DropDownItems)
            End If
        End Sub

        Friend Sub RefreshVisuals()
            For Each v In Visuals.ToArray()
                UpdateVisual(v)
            Next
        End Sub

        Friend Overridable Sub UpdateVisual(v As ToolStripItem)
            v.Text = _caption
            v.Enabled = _enabled
            v.Available = IsShown
            v.Alignment = If(_alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            v.ToolTipText = If(_superTip Is Nothing, "", _superTip.ToString())
            If v.TextImageRelation = TextImageRelation.ImageAboveText Then
                v.Image = If(_imageOptions.LargeImage, _imageOptions.Image)
            Else
                v.Image = If(_imageOptions.Image, _imageOptions.LargeImage)
            End If
        End Sub

        ''' <summary>Rebuilds every place that shows this item (its kind of ToolStrip item has changed).</summary>
        Protected Sub RefreshLinks()
            For Each l In Links.ToArray()
                If l.Owner IsNot Nothing Then l.Owner.Refresh()
            Next
        End Sub
    End Class

    ''' <summary>A button; with ButtonStyle Check it stays down or up (Down), with a DropDownControl it drops down a popup menu.</summary>
    Public Class BarButtonItem
        Inherits BarItem

        Private _buttonStyle As BarButtonStyle = BarButtonStyle.Default
        Private _down As Boolean
        Private _actAsDropDown As Boolean
        Private _dropDownControl As PopupMenu

        Public Event DownChanged As ItemClickEventHandler

        Public Sub New()
        End Sub

        ''' <summary>An item made at run time on a bar manager (or a ribbon's Manager).</summary>
        Public Sub New(manager As BarManager, caption As String)
            Me.Caption = caption
            Me.Manager = manager
        End Sub

        Public Property ButtonStyle As BarButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(value As BarButtonStyle)
                _buttonStyle = value
                RefreshLinks()
            End Set
        End Property

        Public Property ActAsDropDown As Boolean
            Get
                Return _actAsDropDown
            End Get
            Set(value As Boolean)
                _actAsDropDown = value
                RefreshLinks()
            End Set
        End Property

        Public Property DropDownControl As PopupMenu
            Get
                Return _dropDownControl
            End Get
            Set(value As PopupMenu)
                _dropDownControl = value
                RefreshLinks()
            End Set
        End Property

        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                SetDown(value)
            End Set
        End Property

        Private Sub SetDown(value As Boolean)
            If value = _down Then Return
            _down = value
            RefreshVisuals()
            RaiseEvent DownChanged(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Overrides Sub OnClick()
            If _buttonStyle = BarButtonStyle.Check Then
                SetDown(Not _down)
            End If
            RaiseItemClick()
        End Sub

        Friend Overrides Function CreateLink() As BarItemLink
            Return New BarButtonItemLink(Me)
        End Function

        Friend Overrides Function CreateVisualCore(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            ' This stub builds a drop-down whenever DropDownControl is set, whatever ButtonStyle
            ' is. In DevExpress, a button drops down its DropDownControl only when ButtonStyle is
            ' DropDown.
            If _dropDownControl IsNot Nothing Then
                Dim d As ToolStripDropDownItem
                If kind = LinkHostKind.Menu Then
                    d = New ToolStripMenuItem()
                ElseIf _actAsDropDown Then
                    d = New ToolStripDropDownButton()
                Else
                    Dim split As New ToolStripSplitButton()
                    AddHandler split.ButtonClick, Sub(s, e) OnClick()
                    d = split
                End If
                BindDropDown(d, _dropDownControl.ItemLinks)
                Return d
            End If
            Return MyBase.CreateVisualCore(link, kind)
        End Function

        Friend Overrides Sub UpdateVisual(v As ToolStripItem)
            MyBase.UpdateVisual(v)
            Dim checkedDown = _buttonStyle = BarButtonStyle.Check AndAlso _down
            If TypeOf v Is ToolStripButton Then
                DirectCast(v, ToolStripButton).Checked = checkedDown
            ElseIf TypeOf v Is ToolStripMenuItem Then
                DirectCast(v, ToolStripMenuItem).Checked = checkedDown
            End If
        End Sub
    End Class

    ''' <summary>A sub menu: its links drop down from it.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly _itemLinks As New BarItemLinkCollection()
        Private ReadOnly _linksPersistInfo As LinksInfo

        Public Sub New()
            _linksPersistInfo = New LinksInfo(_itemLinks)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _linksPersistInfo
            End Get
        End Property

        Public Function AddItem(item As BarItem) As BarItemLink
            Return _itemLinks.Add(item)
        End Function

        Public Sub ClearLinks()
            _itemLinks.Clear()
        End Sub

        Friend Overrides Function CreateVisualCore(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            Dim d As ToolStripDropDownItem
            If kind = LinkHostKind.Menu Then
                d = New ToolStripMenuItem()
            Else
                d = New ToolStripDropDownButton()
            End If
            BindDropDown(d, _itemLinks)
            Return d
        End Function
    End Class

    ''' <summary>A caption (status text) that is not a button.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Friend Overrides Function CreateVisualCore(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            If kind = LinkHostKind.Menu Then Return MyBase.CreateVisualCore(link, kind)
            Dim label As New ToolStripLabel()
            AddHandler label.Click, Sub(s, e) OnClick()
            Return label
        End Function
    End Class

    ''' <summary>An editor on a bar: Edit names the repository item the editor is made from; EditValue is its value.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _edit As RepositoryItem
        Private _editValue As Object
        Private _editWidth As Integer = 100

        Public Event EditValueChanged As EventHandler

        Public Property CaptionAlignment As HorzAlignment = HorzAlignment.Default

        Public Property Edit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value
                RefreshVisuals()
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                RefreshVisuals()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditWidth As Integer
            Get
                Return _editWidth
            End Get
            Set(value As Integer)
                _editWidth = value
                RefreshVisuals()
            End Set
        End Property

        Friend Overrides Function CreateVisualCore(link As BarItemLink, kind As LinkHostKind) As ToolStripItem
            Dim panel As New BarEditHost(Me)
            Dim host As New ToolStripControlHost(panel) With {.AutoSize = False}
            panel.Host = host
            Return host
        End Function

        Friend Overrides Sub UpdateVisual(v As ToolStripItem)
            Dim panel = DirectCast(DirectCast(v, ToolStripControlHost).Control, BarEditHost)
            v.Enabled = Enabled
            v.Available = IsShown
            ' Mono leaves a hosted control on screen when its host is made unavailable.
            panel.Visible = IsShown
            v.Alignment = If(Alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            v.ToolTipText = If(SuperTip Is Nothing, "", SuperTip.ToString())
            panel.Sync()
        End Sub
    End Class

    ''' <summary>What a bar edit item shows: its caption and an editor made from its repository item.</summary>
    Friend Class BarEditHost
        Inherits Panel

        Private ReadOnly _item As BarEditItem
        Private ReadOnly _label As New Label()
        Private _editor As Control
        Private _editorFor As RepositoryItem
        Private _syncing As Boolean

        Friend Host As ToolStripControlHost

        Friend Sub New(item As BarEditItem)
            _item = item
            BackColor = Color.Transparent
            _label.AutoSize = True
            _label.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(_label)
        End Sub

        ''' <summary>Shows the item's caption, editor (remade when Edit changes) and value.</summary>
        Friend Sub Sync()
            _label.Text = _item.Caption
            _label.Visible = _item.Caption.Length > 0
            If _editor Is Nothing OrElse _editorFor IsNot _item.Edit Then
                If _editor IsNot Nothing Then
                    Controls.Remove(_editor)
                    _editor.Dispose()
                End If
                _editorFor = _item.Edit
                _editor = If(_item.Edit Is Nothing, Nothing, _item.Edit.CreateEditor())
                If _editor Is Nothing Then _editor = New TextBox() With {.ReadOnly = True}
                If TypeOf _editor Is BaseEdit Then
                    AddHandler DirectCast(_editor, BaseEdit).EditValueChanged, AddressOf Editor_EditValueChanged
                End If
                Controls.Add(_editor)
            End If
            _syncing = True
            Try
                SetEditorValue(_item.EditValue)
            Finally
                _syncing = False
            End Try
            ArrangeParts()
        End Sub

        ''' <summary>Caption, then the editor EditWidth wide; done again when the font (from the bar) changes.</summary>
        Private Sub ArrangeParts()
            If _editor Is Nothing Then Return
            Dim h = Math.Max(22, _editor.Height)
            Dim x = 2
            If _item.Caption.Length > 0 Then
                Dim labelSize = _label.GetPreferredSize(Size.Empty)
                _label.SetBounds(x, (h - labelSize.Height) \ 2, labelSize.Width, labelSize.Height)
                x += labelSize.Width + 4
            End If
            _editor.SetBounds(x, (h - _editor.Height) \ 2, Math.Max(20, _item.EditWidth), _editor.Height)
            Size = New Size(x + _editor.Width + 2, h)
            If Host IsNot Nothing Then Host.Size = Size
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ArrangeParts()
        End Sub

        Private Sub SetEditorValue(value As Object)
            If TypeOf _editor Is BaseEdit Then
                DirectCast(_editor, BaseEdit).EditValue = value
            ElseIf TypeOf _editor Is ProgressBarControl Then
                DirectCast(_editor, ProgressBarControl).EditValue = value
            ElseIf TypeOf _editor Is MarqueeProgressBarControl Then
                DirectCast(_editor, MarqueeProgressBarControl).EditValue = value
            Else
                _editor.Text = If(value Is Nothing, "", value.ToString())
            End If
        End Sub

        ' A value picked or typed in the editor becomes the item's EditValue.
        Private Sub Editor_EditValueChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            _item.EditValue = DirectCast(sender, BaseEdit).EditValue
        End Sub
    End Class

    ''' <summary>A gallery of choices on a ribbon; shown as a button with its caption.</summary>
    Public Class RibbonGalleryBarItem
        Inherits BarItem

        Private ReadOnly _gallery As New Global.DevExpress.XtraBars.Ribbon.InRibbonGallery()

        Public ReadOnly Property Gallery As Global.DevExpress.XtraBars.Ribbon.InRibbonGallery
            Get
                Return _gallery
            End Get
        End Property
    End Class

    ''' <summary>Placed on forms by the designer; nothing to do here.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class FormAssistant
        Inherits Component
    End Class

#End Region

#Region "Links"

    ''' <summary>One place an item is shown.</summary>
    Public Class BarItemLink
        Private ReadOnly _item As BarItem
        Private _beginGroup As Boolean

        Friend Owner As BarItemLinkCollection

        Friend Sub New(item As BarItem)
            _item = item
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property

        ''' <summary>A separator comes before this link.</summary>
        Public Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
            Set(value As Boolean)
                _beginGroup = value
                If Owner IsNot Nothing Then Owner.Refresh()
            End Set
        End Property

        Friend Sub SetBeginGroup(value As Boolean)
            _beginGroup = value
        End Sub
    End Class

    Public Class BarButtonItemLink
        Inherits BarItemLink

        Friend Sub New(item As BarButtonItem)
            MyBase.New(item)
        End Sub
    End Class

    ''' <summary>
    ''' The links of a bar, menu, group or status bar. ToolStrip item collections bound to it are refilled
    ''' whenever links are added or cleared or an item's kind of button changes.
    ''' </summary>
    Public Class BarItemLinkCollection
        Implements IEnumerable(Of BarItemLink)

        Private ReadOnly _links As New List(Of BarItemLink)()
        Private ReadOnly _targets As New List(Of KeyValuePair(Of ToolStripItemCollection, LinkHostKind))()

        Friend Event Changed As EventHandler

        Public Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function

        Public Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim link = item.CreateLink()
            link.SetBeginGroup(beginGroup)
            link.Owner = Me
            _links.Add(link)
            item.Links.Add(link)
            Refresh()
            Return link
        End Function

        Public Sub Clear()
            For Each link In _links
                link.Item.Links.Remove(link)
                link.Owner = Nothing
            Next
            _links.Clear()
            Refresh()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _links.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of BarItemLink) Implements IEnumerable(Of BarItemLink).GetEnumerator
            Return _links.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _links.GetEnumerator()
        End Function

        Friend Sub Bind(target As ToolStripItemCollection, kind As LinkHostKind)
            _targets.Add(New KeyValuePair(Of ToolStripItemCollection, LinkHostKind)(target, kind))
            AppendTo(target, kind)
        End Sub

        Friend Sub Unbind(target As ToolStripItemCollection)
            _targets.RemoveAll(Function(t) t.Key Is target)
            Release(target)
        End Sub

        ''' <summary>Refills the bound ToolStrip items and tells the owner.</summary>
        Friend Sub Refresh()
            For Each t In _targets.ToArray()
                Release(t.Key)
                AppendTo(t.Key, t.Value)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Adds a ToolStrip item for each link (and separators before group starts).</summary>
        Friend Sub AppendTo(target As ToolStripItemCollection, kind As LinkHostKind)
            Dim first = True
            For Each link In _links
                If link.BeginGroup AndAlso Not first Then target.Add(New ToolStripSeparator())
                target.Add(link.Item.CreateVisual(link, kind))
                first = False
            Next
        End Sub

        ''' <summary>Empties a ToolStrip item collection, letting the items forget the visuals in it.</summary>
        Friend Shared Sub Release(target As ToolStripItemCollection)
            Dim released = target.Cast(Of ToolStripItem)().ToArray()
            For Each v In released
                Dim link = TryCast(v.Tag, BarItemLink)
                If link IsNot Nothing Then link.Item.ReleaseVisual(v)
            Next
            target.Clear()
            DisposeWhenIdle(released)
        End Sub

        Private Shared ReadOnly _toDispose As New List(Of ToolStripItem)()
        Private Shared _idleHooked As Boolean

        ' Removed ToolStrip items (and the editors they host) are disposed on the UI thread once the current
        ' message is done: the click that removed them may still be running, and Mono's finalizers must not
        ' dispose hosted controls on their own thread.
        Private Shared Sub DisposeWhenIdle(items As IEnumerable(Of ToolStripItem))
            _toDispose.AddRange(items)
            If Not _idleHooked Then
                _idleHooked = True
                AddHandler Application.Idle, AddressOf DisposeReleased
            End If
        End Sub

        Private Shared Sub DisposeReleased(sender As Object, e As EventArgs)
            If _toDispose.Count = 0 Then Return
            Dim items = _toDispose.ToArray()
            _toDispose.Clear()
            For Each v In items
                If v.Owner Is Nothing Then v.Dispose()
            Next
        End Sub
    End Class

    ''' <summary>A link as the designer writes it: the item and whether a group starts with it.</summary>
    Public Class LinkPersistInfo
        Private ReadOnly _item As BarItem
        Private ReadOnly _beginGroup As Boolean

        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            _item = item
            _beginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' The user-define flags and paintStyle are dropped, so the link keeps only its item. In
        ''' DevExpress, a link made this way keeps its own paint style.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.New(item, False)
        End Sub

        ''' <summary>
        ''' Of these values, only item and beginGroup are kept; caption, visible, mostRecentlyUsed,
        ''' width and paintStyle are ignored. In DevExpress, the user-define flags make these the
        ''' link's own settings in place of the item's.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, visible As Boolean, beginGroup As Boolean,
                       mostRecentlyUsed As Boolean, width As Integer, extra As Object, paintStyle As BarItemPaintStyle)
            Me.New(item, beginGroup)
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property

        Public ReadOnly Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
        End Property
    End Class

    ''' <summary>The designer's list of links; each one added becomes a link of the owner.</summary>
    Public Class LinksInfo
        Inherits DevExpress.Utils.RangeCollection(Of LinkPersistInfo)

        Private ReadOnly _links As BarItemLinkCollection

        Friend Sub New(links As BarItemLinkCollection)
            _links = links
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            _links.Add(item.Item, item.BeginGroup)
        End Sub
    End Class

#End Region

#Region "Manager, bars, dock controls, popup menus"

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A tool bar: a ToolStrip with the bar's links, in the manager's dock control for its DockStyle
    ''' or in its StandaloneBarDockControl.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class Bar
        Inherits Component

        Private ReadOnly _itemLinks As New BarItemLinkCollection()
        Private ReadOnly _linksPersistInfo As LinksInfo
        Private ReadOnly _options As New BarOptions()
        Private ReadOnly _strip As New ToolStrip()
        Private _dockStyle As BarDockStyle = BarDockStyle.Top
        Private _standalone As StandaloneBarDockControl
        Friend ManagerCore As BarManager

        Public Sub New()
            _linksPersistInfo = New LinksInfo(_itemLinks)
            _strip.GripStyle = ToolStripGripStyle.Hidden
            _strip.Dock = System.Windows.Forms.DockStyle.Fill
            _itemLinks.Bind(_strip.Items, LinkHostKind.Bar)
        End Sub

        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property FloatLocation As Point

        Public Property Text As String
            Get
                Return _strip.Text
            End Get
            Set(value As String)
                _strip.Text = value
            End Set
        End Property

        Public ReadOnly Property Manager As BarManager
            Get
                Return ManagerCore
            End Get
        End Property

        Public ReadOnly Property OptionsBar As BarOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _linksPersistInfo
            End Get
        End Property

        Public Property DockStyle As BarDockStyle
            Get
                Return _dockStyle
            End Get
            Set(value As BarDockStyle)
                _dockStyle = value
                Place()
            End Set
        End Property

        Public Property StandaloneBarDockControl As StandaloneBarDockControl
            Get
                Return _standalone
            End Get
            Set(value As StandaloneBarDockControl)
                _standalone = value
                Place()
            End Set
        End Property

        ''' <summary>Puts the bar's ToolStrip into the dock control it belongs in (once the manager is initialized).</summary>
        Friend Sub Place()
            If ManagerCore Is Nothing OrElse ManagerCore.Initializing Then Return
            Dim host As Control = Nothing
            If _dockStyle = BarDockStyle.Standalone Then
                host = _standalone
            Else
                Dim wanted = DockFor(_dockStyle)
                For Each dc In ManagerCore.DockControls
                    If Not TypeOf dc Is StandaloneBarDockControl AndAlso dc.Dock = wanted Then
                        host = dc
                        Exit For
                    End If
                Next
            End If
            If host Is Nothing OrElse _strip.Parent Is host Then Return
            If _strip.Parent IsNot Nothing Then _strip.Parent.Controls.Remove(_strip)
            If _dockStyle = BarDockStyle.Left OrElse _dockStyle = BarDockStyle.Right Then
                _strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            End If
            host.Controls.Add(_strip)
            Dim preferred = _strip.PreferredSize
            If _strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow Then
                If host.Width < preferred.Width Then host.Width = preferred.Width
            ElseIf host.Height < preferred.Height Then
                host.Height = preferred.Height
            End If
        End Sub

        Private Shared Function DockFor(style As BarDockStyle) As System.Windows.Forms.DockStyle
            Select Case style
                Case BarDockStyle.Left
                    Return System.Windows.Forms.DockStyle.Left
                Case BarDockStyle.Right
                    Return System.Windows.Forms.DockStyle.Right
                Case BarDockStyle.Bottom
                    Return System.Windows.Forms.DockStyle.Bottom
                ' BarDockStyle.None also lands here, so a bar set to None is docked in the top
                ' dock control. In DevExpress, None makes the bar float at its FloatLocation.
                Case Else
                    Return System.Windows.Forms.DockStyle.Top
            End Select
        End Function
    End Class

    Public Class Bars
        Inherits DevExpress.Utils.RangeCollection(Of Bar)

        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Bar)
            MyBase.InsertItem(index, item)
            item.ManagerCore = _owner
            item.Place()
        End Sub
    End Class

    Public Class BarItems
        Inherits DevExpress.Utils.RangeCollection(Of BarItem)

        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            If item.Manager Is Nothing Then item.Manager = _owner
        End Sub
    End Class

    Public Class BarDockControls
        Inherits System.Collections.ObjectModel.Collection(Of BarDockControl)

        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarDockControl)
            MyBase.InsertItem(index, item)
            If item.Manager Is Nothing Then item.Manager = _owner
            For Each b In _owner.Bars
                b.Place()
            Next
        End Sub
    End Class

    ''' <summary>Holds the bars, items and dock controls of one form.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _bars As Bars
        Private ReadOnly _dockControls As BarDockControls
        Private ReadOnly _items As BarItems
        Private _initCount As Integer

        Public Sub New()
            _bars = New Bars(Me)
            _dockControls = New BarDockControls(Me)
            _items = New BarItems(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As Bars
            Get
                Return _bars
            End Get
        End Property

        Public ReadOnly Property DockControls As BarDockControls
            Get
                Return _dockControls
            End Get
        End Property

        Public ReadOnly Property Items As BarItems
            Get
                Return _items
            End Get
        End Property

        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return _initCount > 0
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initCount = Math.Max(0, _initCount - 1)
            If _initCount = 0 Then
                For Each b In _bars
                    b.Place()
                Next
            End If
        End Sub
    End Class

    ''' <summary>An edge of the form where bars are docked.</summary>
    <ToolboxItem(False)>
    Public Class BarDockControl
        Inherits Control

        Public Property Manager As BarManager
    End Class

    ''' <summary>A place anywhere on a form that holds bars docked "standalone".</summary>
    <ToolboxItem(False)>
    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    ''' <summary>A menu of links that drops down from the buttons whose DropDownControl it is.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _itemLinks As New BarItemLinkCollection()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public Property Ribbon As Global.DevExpress.XtraBars.Ribbon.RibbonControl

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public Function AddItem(item As BarItem) As BarItemLink
            Return _itemLinks.Add(item)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

#End Region

End Namespace
