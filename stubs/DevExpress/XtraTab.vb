' Stand-in for DevExpress.XtraTab (the DevExpress WinForms suite's tab control and pages). Own code written
' from the callers, over the WinForms TabControl / TabPage. PageVisible hides a page's tab and shows it again in
' its place; appearances and page images are stored.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    ''' <summary>
    ''' This stub defines only two members, whereas DevExpress's ClosePageButtonShowMode has further
    ''' values, for example for showing close buttons in every tab header.
    ''' </summary>
    Public Enum ClosePageButtonShowMode
        [Default] = 0
        InActiveTabPageHeader = 1
    End Enum

    ''' <summary>The looks of a tab page's header, active header and client area.</summary>
    Public Class PageAppearance
        Private ReadOnly _header As New AppearanceObject()
        Private ReadOnly _headerActive As New AppearanceObject()
        Private ReadOnly _pageClient As New AppearanceObject()

        Public ReadOnly Property Header As AppearanceObject
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property HeaderActive As AppearanceObject
            Get
                Return _headerActive
            End Get
        End Property

        Public ReadOnly Property PageClient As AppearanceObject
            Get
                Return _pageClient
            End Get
        End Property
    End Class

    Public Class XtraTabPageImageOptions
        Public Property Image As Image
        Public Property Padding As Padding
    End Class

    ''' <summary>A tab page; PageVisible False takes its tab out of the control until set True again.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private ReadOnly _appearance As New PageAppearance()
        Private ReadOnly _imageOptions As New XtraTabPageImageOptions()
        Private _pageVisible As Boolean = True

        Friend Property OwnerControl As XtraTabControl

        Public Shadows ReadOnly Property Appearance As PageAppearance
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As XtraTabPageImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                If _pageVisible = value Then Return
                _pageVisible = value
                If OwnerControl IsNot Nothing Then OwnerControl.ShowPages()
            End Set
        End Property
    End Class

    ''' <summary>All pages of a tab control, shown or not, in their order.</summary>
    Public Class XtraTabPageCollection
        Inherits DevExpress.Utils.RangeCollection(Of XtraTabPage)

        Private ReadOnly _owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.OwnerControl = _owner
            _owner.ShowPages()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).OwnerControl = Nothing
            MyBase.RemoveItem(index)
            _owner.ShowPages()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each page In Me
                page.OwnerControl = Nothing
            Next
            MyBase.ClearItems()
            _owner.ShowPages()
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _pages As XtraTabPageCollection
        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearancePage As New PageAppearance()
        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Shadows ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearancePage As PageAppearance
            Get
                Return _appearancePage
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        ''' <summary>Makes the shown tabs the visible pages, in collection order.</summary>
        Friend Sub ShowPages()
            Dim selected = SelectedTab
            Dim shown = _pages.Where(Function(p) p.PageVisible).ToList()
            For Each page In MyBase.TabPages.Cast(Of TabPage)().ToList()
                If Not shown.Contains(TryCast(page, XtraTabPage)) Then MyBase.TabPages.Remove(page)
            Next
            For i = 0 To shown.Count - 1
                Dim at = MyBase.TabPages.IndexOf(shown(i))
                If at = i Then Continue For
                If at >= 0 Then MyBase.TabPages.Remove(shown(i))
                MyBase.TabPages.Insert(i, shown(i))
            Next
            If selected IsNot Nothing AndAlso MyBase.TabPages.Contains(selected) Then
                SelectedTab = selected
            ElseIf SelectedIndex >= 0 Then
                ' Mono keeps the removed selected page's index, and the page moved there stays hidden: select it afresh.
                Dim index = SelectedIndex
                SelectedIndex = -1
                SelectedIndex = index
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
