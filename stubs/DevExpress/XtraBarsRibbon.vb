' Stand-in for DevExpress.XtraBars.Ribbon (the DevExpress WinForms suite's ribbon, ribbon form, application
' menu and ribbon status bar). Own code written from the callers. The ribbon is two ToolStrips: a top row with
' the application button (its drop-down is the application menu), the quick access links and one tab button
' per page, and below it the selected page's groups, each a caption followed by large buttons for its links
' and, where shown, a caption button. Clicks go to the bar items (see XtraBars.vb). Styles, merge settings
' and galleries are stored and otherwise ignored; a child form's ribbon stays on the child form.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonControlStyle
        [Default] = 0
        Office2007 = 1
        Office2010 = 2
        Office2013 = 3
    End Enum

    Public Enum RibbonMdiMergeStyle
        [Default] = 0
        Always = 1
        OnlyWhenMaximized = 2
        Never = 3
    End Enum

    ''' <summary>
    ''' These arguments carry nothing in this stub, unlike DevExpress, whose
    ''' RibbonPageGroupEventArgs gives the group through PageGroup; here a CaptionButtonClick
    ''' handler gets the group only as sender.
    ''' </summary>
    Public Class RibbonPageGroupEventArgs
        Inherits EventArgs

    End Class

    Public Delegate Sub RibbonPageGroupEventHandler(sender As Object, e As RibbonPageGroupEventArgs)

    ''' <summary>A form with a ribbon at the top and a ribbon status bar at the bottom.</summary>
    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm

        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

    Public Class GalleryItemGroup
        Public Property Caption As String = ""
    End Class

    Public Class GalleryItemGroupCollection
        Inherits DevExpress.Utils.RangeCollection(Of GalleryItemGroup)
    End Class

    Public Class InRibbonGallery
        Private ReadOnly _groups As New GalleryItemGroupCollection()

        Public ReadOnly Property Groups As GalleryItemGroupCollection
            Get
                Return _groups
            End Get
        End Property
    End Class

    ''' <summary>A tab of the ribbon.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class RibbonPage
        Inherits Component

        Private ReadOnly _groups As RibbonPageGroupCollection
        Private _text As String = ""

        Friend RibbonCore As RibbonControl

        Public Sub New()
            _groups = New RibbonPageGroupCollection(Me)
        End Sub

        Public Property Name As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property Groups As RibbonPageGroupCollection
            Get
                Return _groups
            End Get
        End Property

        Friend Sub Changed()
            If RibbonCore IsNot Nothing Then RibbonCore.RequestRebuild()
        End Sub
    End Class

    ''' <summary>A captioned group of links on a ribbon page.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class RibbonPageGroup
        Inherits Component

        Private ReadOnly _itemLinks As New BarItemLinkCollection()
        Private _text As String = ""
        Private _captionButtonVisible As DefaultBoolean = DefaultBoolean.Default
        Private _showCaptionButton As Boolean = True

        Friend PageCore As RibbonPage

        Public Event CaptionButtonClick As RibbonPageGroupEventHandler

        Public Sub New()
            AddHandler _itemLinks.Changed, Sub(s, e) Changed()
        End Sub

        Public Property Name As String = ""
        Public Property MergeOrder As Integer

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public Property CaptionButtonVisible As DefaultBoolean
            Get
                Return _captionButtonVisible
            End Get
            Set(value As DefaultBoolean)
                _captionButtonVisible = value
                Changed()
            End Set
        End Property

        Public Property ShowCaptionButton As Boolean
            Get
                Return _showCaptionButton
            End Get
            Set(value As Boolean)
                _showCaptionButton = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property CaptionButtonShown As Boolean
            Get
                Return _showCaptionButton AndAlso _captionButtonVisible <> DefaultBoolean.False
            End Get
        End Property

        Friend Sub OnCaptionButtonClick()
            RaiseEvent CaptionButtonClick(Me, New RibbonPageGroupEventArgs())
        End Sub

        Private Sub Changed()
            If PageCore IsNot Nothing Then PageCore.Changed()
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits DevExpress.Utils.RangeCollection(Of RibbonPage)

        Private ReadOnly _owner As RibbonControl

        Friend Sub New(owner As RibbonControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            item.RibbonCore = _owner
            _owner.PagesChanged()
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits DevExpress.Utils.RangeCollection(Of RibbonPageGroup)

        Private ReadOnly _owner As RibbonPage

        Friend Sub New(owner As RibbonPage)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageGroup)
            MyBase.InsertItem(index, item)
            item.PageCore = _owner
            _owner.Changed()
        End Sub
    End Class

    ''' <summary>The menu that drops down from the ribbon's application button.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _itemLinks As New BarItemLinkCollection()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public Property MenuDrawMode As MenuDrawMode = MenuDrawMode.Default
        Public Property Ribbon As RibbonControl

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The ribbon: a row with the application button, quick access links and page tabs, above the
    ''' selected page's groups.</summary>
    <ToolboxItem(False)>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private Const MinBodyHeight As Integer = 78

        Private ReadOnly _header As New ToolStrip()
        Private ReadOnly _body As New ToolStrip()
        Private ReadOnly _manager As New BarManager()
        Private ReadOnly _pages As RibbonPageCollection
        Private ReadOnly _quickLinks As New BarItemLinkCollection()
        Private ReadOnly _repositoryItems As New RepositoryItemCollection()
        Private ReadOnly _expandCollapseItem As New BarButtonItem()
        Private ReadOnly _searchEditItem As New BarEditItem()
        Private _selectedPage As RibbonPage
        Private _applicationMenu As ApplicationMenu
        Private _applicationButtonText As String = "File"
        Private _applicationButton As ToolStripDropDownButton
        Private _initCount As Integer
        Private _groupFont As Font

        Public Sub New()
            _pages = New RibbonPageCollection(Me)
            _groupFont = New Font(_body.Font.FontFamily, 7.0!)
            _header.GripStyle = ToolStripGripStyle.Hidden
            _header.Dock = DockStyle.Top
            _body.GripStyle = ToolStripGripStyle.Hidden
            _body.Dock = DockStyle.Fill
            _body.ImageScalingSize = New Size(32, 32)
            _body.AutoSize = False
            _body.LayoutStyle = ToolStripLayoutStyle.Flow
            Controls.Add(_body)
            Controls.Add(_header)
            Dock = DockStyle.Top
            AddHandler _quickLinks.Changed, Sub(s, e) RequestRebuild()
            Rebuild()
        End Sub

#Region "Properties"

        ''' <summary>The bar manager the ribbon's items belong to (items made at run time go on it).</summary>
        Public ReadOnly Property Manager As BarManager
            Get
                Return _manager
            End Get
        End Property

        Public ReadOnly Property Items As BarItems
            Get
                Return _manager.Items
            End Get
        End Property

        Public ReadOnly Property Pages As RibbonPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property QuickToolbarItemLinks As BarItemLinkCollection
            Get
                Return _quickLinks
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property

        Public ReadOnly Property ExpandCollapseItem As BarButtonItem
            Get
                Return _expandCollapseItem
            End Get
        End Property

        Public ReadOnly Property SearchEditItem As BarEditItem
            Get
                Return _searchEditItem
            End Get
        End Property

        Public Property MaxItemId As Integer
        Public Property RibbonStyle As RibbonControlStyle = RibbonControlStyle.Default
        Public Property MdiMergeStyle As RibbonMdiMergeStyle = RibbonMdiMergeStyle.Default
        Public Property StatusBar As RibbonStatusBar

        Public Property ApplicationButtonDropDownControl As ApplicationMenu
            Get
                Return _applicationMenu
            End Get
            Set(value As ApplicationMenu)
                _applicationMenu = value
                RequestRebuild()
            End Set
        End Property

        Public Property ApplicationButtonText As String
            Get
                Return _applicationButtonText
            End Get
            Set(value As String)
                _applicationButtonText = If(value, "")
                RequestRebuild()
            End Set
        End Property

        ''' <summary>The page whose groups are shown. A page of another ribbon (a child form's) is selected there.</summary>
        Public Property SelectedPage As RibbonPage
            Get
                Return _selectedPage
            End Get
            Set(value As RibbonPage)
                If value IsNot Nothing AndAlso value.RibbonCore IsNot Nothing AndAlso value.RibbonCore IsNot Me Then
                    value.RibbonCore.SelectedPage = value
                    Return
                End If
                _selectedPage = value
                RequestRebuild()
            End Set
        End Property

#End Region

        Friend Sub PagesChanged()
            If _selectedPage Is Nothing AndAlso _pages.Count > 0 Then _selectedPage = _pages(0)
            RequestRebuild()
        End Sub

        Friend Sub RequestRebuild()
            If _initCount = 0 Then Rebuild()
        End Sub

        ''' <summary>Remakes both rows from the pages, groups and links.</summary>
        Private Sub Rebuild()
            _header.SuspendLayout()
            _body.SuspendLayout()

            If _applicationButton IsNot Nothing AndAlso _applicationButton.Tag IsNot Nothing Then
                DirectCast(_applicationButton.Tag, BarItemLinkCollection).Unbind(_applicationButton.DropDownItems)
            End If
            _applicationButton = Nothing
            BarItemLinkCollection.Release(_header.Items)
            If _applicationMenu IsNot Nothing Then
                _applicationButton = New ToolStripDropDownButton(If(_applicationButtonText.Length > 0, _applicationButtonText, "File"))
                _applicationButton.Font = New Font(_header.Font, FontStyle.Bold)
                _applicationButton.Tag = _applicationMenu.ItemLinks
                _applicationMenu.ItemLinks.Bind(_applicationButton.DropDownItems, LinkHostKind.Menu)
                _header.Items.Add(_applicationButton)
            End If
            If _quickLinks.Count > 0 Then
                _quickLinks.AppendTo(_header.Items, LinkHostKind.Bar)
                _header.Items.Add(New ToolStripSeparator())
            End If
            For Each page In _pages
                Dim tab As New ToolStripButton(page.Text) With {.Checked = page Is _selectedPage}
                Dim target = page
                AddHandler tab.Click, Sub(s, e) SelectedPage = target
                _header.Items.Add(tab)
            Next

            BarItemLinkCollection.Release(_body.Items)
            If _selectedPage IsNot Nothing Then
                Dim first = True
                For Each group In _selectedPage.Groups
                    If Not first Then _body.Items.Add(New ToolStripSeparator())
                    first = False
                    _body.Items.Add(New ToolStripLabel(group.Text) With {.ForeColor = SystemColors.GrayText, .Font = _groupFont})
                    group.ItemLinks.AppendTo(_body.Items, LinkHostKind.Ribbon)
                    If group.CaptionButtonShown Then
                        Dim captionButton As New ToolStripButton(ChrW(&H2198)) With {.ToolTipText = group.Text, .AutoToolTip = False}
                        Dim target = group
                        AddHandler captionButton.Click, Sub(s, e) target.OnCaptionButtonClick()
                        _body.Items.Add(captionButton)
                    End If
                Next
            End If

            _body.ResumeLayout()
            _header.ResumeLayout()
            Height = RowsHeight(Width)
        End Sub

        ''' <summary>The height both rows need at a width: the groups' buttons wrap onto more lines when narrow.</summary>
        Private Function RowsHeight(width As Integer) As Integer
            Dim body = _body.GetPreferredSize(New Size(Math.Max(1, width), 0)).Height
            Return _header.PreferredSize.Height + Math.Max(MinBodyHeight, body)
        End Function

        ' The ribbon's height follows its rows, whatever size the designer gave it.
        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            If _header IsNot Nothing Then height = RowsHeight(width)
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initCount = Math.Max(0, _initCount - 1)
            If _initCount = 0 Then Rebuild()
        End Sub
    End Class

    ''' <summary>The status bar of a ribbon form: a StatusStrip showing its links.</summary>
    <ToolboxItem(False)>
    Public Class RibbonStatusBar
        Inherits StatusStrip

        Private ReadOnly _itemLinks As New BarItemLinkCollection()

        Public Sub New()
            _itemLinks.Bind(Items, LinkHostKind.Bar)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public Property Ribbon As RibbonControl
    End Class

End Namespace
