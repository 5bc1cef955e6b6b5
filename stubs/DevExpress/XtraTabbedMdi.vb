' Stand-in for DevExpress.XtraTabbedMdi (the DevExpress WinForms suite's tabbed MDI manager).
' Own code written from the callers: once MdiParent is set, every MDI child of that form fills the MDI area
' and gets a tab (a button on a strip above the MDI area, showing the child's Text and the page Image);
' a tab click activates its child, the strip's close button closes the active child. PageAdded is raised
' for each new child. Header appearances are stored and otherwise ignored.

Imports System.ComponentModel

Namespace DevExpress.XtraTabbedMdi

    ''' <summary>The tab of one MDI child.</summary>
    Public Class XtraMdiTabPage
        Private ReadOnly _mdiChild As Form
        Private _image As Image

        Friend ReadOnly Button As New ToolStripButton()

        Friend Sub New(mdiChild As Form)
            _mdiChild = mdiChild
            Button.Text = mdiChild.Text
        End Sub

        Public ReadOnly Property MdiChild As Form
            Get
                Return _mdiChild
            End Get
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Button.Image = value
            End Set
        End Property
    End Class

    Public Class MdiTabPageEventArgs
        Inherits EventArgs

        Private ReadOnly _page As XtraMdiTabPage

        Public Sub New(page As XtraMdiTabPage)
            _page = page
        End Sub

        Public ReadOnly Property Page As XtraMdiTabPage
            Get
                Return _page
            End Get
        End Property
    End Class

    Public Delegate Sub MdiTabPageEventHandler(sender As Object, e As MdiTabPageEventArgs)

    ''' <summary>Shows the MDI children of MdiParent as tabs.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _appearancePage As New DevExpress.XtraTab.PageAppearance()
        Private ReadOnly _pages As New List(Of XtraMdiTabPage)()
        Private ReadOnly _strip As New ToolStrip()
        Private ReadOnly _closeButton As New ToolStripButton("×")
        Private _mdiParent As Form
        Private _client As MdiClient

        Public Event PageAdded As MdiTabPageEventHandler

        Public Sub New()
            _strip.GripStyle = ToolStripGripStyle.Hidden
            _strip.Dock = DockStyle.Top
            _strip.Visible = False
            _closeButton.Alignment = ToolStripItemAlignment.Right
            _closeButton.ToolTipText = "Close"
            AddHandler _closeButton.Click, AddressOf CloseButton_Click
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property AppearancePage As DevExpress.XtraTab.PageAppearance
            Get
                Return _appearancePage
            End Get
        End Property

        Public Property ClosePageButtonShowMode As DevExpress.XtraTab.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.Default

        ''' <summary>The MDI container whose children become tabs.</summary>
        Public Property MdiParent As Form
            Get
                Return _mdiParent
            End Get
            Set(value As Form)
                If value Is _mdiParent Then Return
                If _mdiParent IsNot Nothing Then
                    RemoveHandler _mdiParent.ControlAdded, AddressOf Parent_ControlAdded
                    RemoveHandler _mdiParent.MdiChildActivate, AddressOf Parent_MdiChildActivate
                End If
                _mdiParent = value
                If value Is Nothing Then Return
                AddHandler value.ControlAdded, AddressOf Parent_ControlAdded
                AddHandler value.MdiChildActivate, AddressOf Parent_MdiChildActivate
                For Each c As Control In value.Controls
                    If TypeOf c Is MdiClient Then AttachClient(DirectCast(c, MdiClient))
                Next
            End Set
        End Property

        ' The MDI area appears when the form becomes an MDI container (IsMdiContainer = True).
        Private Sub Parent_ControlAdded(sender As Object, e As ControlEventArgs)
            If TypeOf e.Control Is MdiClient Then AttachClient(DirectCast(e.Control, MdiClient))
        End Sub

        Private Sub AttachClient(client As MdiClient)
            If client Is _client Then Return
            _client = client
            AddHandler client.ControlAdded, AddressOf Client_ControlAdded
            AddHandler client.ControlRemoved, AddressOf Client_ControlRemoved
            If _strip.Parent IsNot _mdiParent Then _mdiParent.Controls.Add(_strip)
            ' Docking goes from the back of the z-order to the front: the strip docks just above the MDI area.
            _strip.BringToFront()
            client.BringToFront()
            For Each c As Control In client.Controls
                If TypeOf c Is Form Then ChildAdded(DirectCast(c, Form))
            Next
        End Sub

        Private Sub Client_ControlAdded(sender As Object, e As ControlEventArgs)
            If TypeOf e.Control Is Form Then ChildAdded(DirectCast(e.Control, Form))
        End Sub

        Private Sub Client_ControlRemoved(sender As Object, e As ControlEventArgs)
            Dim page = _pages.FirstOrDefault(Function(p) p.MdiChild Is e.Control)
            If page Is Nothing Then Return
            _pages.Remove(page)
            UpdateStrip()
            page.Button.Dispose()
        End Sub

        Private Sub ChildAdded(child As Form)
            If _pages.Any(Function(p) p.MdiChild Is child) Then Return
            Dim page As New XtraMdiTabPage(child)
            _pages.Add(page)
            child.FormBorderStyle = FormBorderStyle.None
            child.WindowState = FormWindowState.Maximized
            AddHandler page.Button.Click, Sub(s, e) child.Activate()
            AddHandler child.TextChanged, Sub(s, e) page.Button.Text = child.Text
            RaiseEvent PageAdded(Me, New MdiTabPageEventArgs(page))
            UpdateStrip()
        End Sub

        ' The active child fills the MDI area.
        Private Sub Parent_MdiChildActivate(sender As Object, e As EventArgs)
            Dim active = _mdiParent.ActiveMdiChild
            If active IsNot Nothing AndAlso active.WindowState <> FormWindowState.Maximized Then
                active.WindowState = FormWindowState.Maximized
            End If
            UpdateStrip()
        End Sub

        ''' <summary>One tab button per child in the order they came, the active child's checked.</summary>
        Private Sub UpdateStrip()
            Dim active = If(_mdiParent Is Nothing, Nothing, _mdiParent.ActiveMdiChild)
            _strip.SuspendLayout()
            _strip.Items.Clear()
            For Each p In _pages
                p.Button.Checked = p.MdiChild Is active
                _strip.Items.Add(p.Button)
            Next
            _strip.Items.Add(_closeButton)
            _strip.ResumeLayout()
            _strip.Visible = _pages.Count > 0
        End Sub

        Private Sub CloseButton_Click(sender As Object, e As EventArgs)
            Dim active = If(_mdiParent Is Nothing, Nothing, _mdiParent.ActiveMdiChild)
            If active IsNot Nothing Then active.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
