' Stand-in for DevExpress.XtraWizard (the DevExpress WinForms suite's wizard control and its pages).
' Own code written from the callers: one page shows at a time, in the order of Pages.AddRange, with
' Back / Next (Finish on the last page) / Cancel buttons; page changes raise SelectedPageChanging (which
' may cancel or redirect) and SelectedPageChanged. Finish and Cancel raise FinishClick / CancelClick and,
' unless a handler cancels or has already closed the form, close the form that holds the wizard.
' WizardStyle and appearances are stored and otherwise ignored.

Imports System.ComponentModel

Namespace DevExpress.XtraWizard

    Public Enum Direction
        Forward = 0
        Backward = 1
    End Enum

    Public Enum WizardStyle
        Wizard97 = 0
        WizardAero = 1
    End Enum

    Public Class WizardPageEventArgs
        Inherits EventArgs

        Private _page As BaseWizardPage

        Public Sub New(page As BaseWizardPage)
            _page = page
        End Sub

        Public Property Page As BaseWizardPage
            Get
                Return _page
            End Get
            Protected Set(value As BaseWizardPage)
                _page = value
            End Set
        End Property
    End Class

    Public Class WizardPageChangedEventArgs
        Inherits WizardPageEventArgs

        Private ReadOnly _prevPage As BaseWizardPage
        Private ReadOnly _direction As Direction

        Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
            MyBase.New(page)
            _prevPage = prevPage
            _direction = direction
        End Sub

        ''' <summary>The page that was shown before the change.</summary>
        Public ReadOnly Property PrevPage As BaseWizardPage
            Get
                Return _prevPage
            End Get
        End Property

        Public ReadOnly Property Direction As Direction
            Get
                Return _direction
            End Get
        End Property
    End Class

    ''' <summary>Raised before a page change. Cancel keeps the current page; setting Page shows another page instead.</summary>
    Public Class WizardPageChangingEventArgs
        Inherits WizardPageChangedEventArgs

        Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
            MyBase.New(prevPage, page, direction)
        End Sub

        Public Property Cancel As Boolean

        Public Shadows Property Page As BaseWizardPage
            Get
                Return MyBase.Page
            End Get
            Set(value As BaseWizardPage)
                MyBase.Page = value
            End Set
        End Property
    End Class

    Public Delegate Sub WizardPageChangingEventHandler(sender As Object, e As WizardPageChangingEventArgs)
    Public Delegate Sub WizardPageChangedEventHandler(sender As Object, e As WizardPageChangedEventArgs)

    Public Class WizardAppearanceCollection
        ''' <summary>
        ''' Only stored; no page reads it, whereas in DevExpress Appearance.Page styles the wizard's
        ''' pages.
        ''' </summary>
        Private ReadOnly _page As New DevExpress.Utils.AppearanceObject()

        Public ReadOnly Property Page As DevExpress.Utils.AppearanceObject
            Get
                Return _page
            End Get
        End Property
    End Class

    ''' <summary>One page of a wizard: a panel whose Text is the page title.</summary>
    <ToolboxItem(False)>
    Public Class BaseWizardPage
        Inherits Panel

        Private _allowNext As Boolean = True
        Private _allowBack As Boolean = True
        Private _allowFinish As Boolean = True

        Friend Owner As WizardControl

        Public Property AllowNext As Boolean
            Get
                Return _allowNext
            End Get
            Set(value As Boolean)
                _allowNext = value
                NotifyOwner()
            End Set
        End Property

        Public Property AllowBack As Boolean
            Get
                Return _allowBack
            End Get
            Set(value As Boolean)
                _allowBack = value
                NotifyOwner()
            End Set
        End Property

        Public Property AllowFinish As Boolean
            Get
                Return _allowFinish
            End Get
            Set(value As Boolean)
                _allowFinish = value
                NotifyOwner()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            NotifyOwner()
        End Sub

        Private Sub NotifyOwner()
            If Owner IsNot Nothing Then
                Owner.UpdateChrome()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' These subclasses add nothing to a plain page, so a welcome page looks like an interior page,
    ''' with the same header, title and margins. DevExpress instead draws welcome and completion
    ''' pages as exterior pages without that header.
    ''' </summary>
    <ToolboxItem(False)>
    Public Class WelcomeWizardPage
        Inherits BaseWizardPage
    End Class

    <ToolboxItem(False)>
    Public Class WizardPage
        Inherits BaseWizardPage
    End Class

    ''' <summary>
    ''' Apart from counting as the last page in IsLastPage, a completion page looks like an interior
    ''' page, unlike the DevExpress exterior completion page.
    ''' </summary>
    <ToolboxItem(False)>
    Public Class CompletionWizardPage
        Inherits BaseWizardPage
    End Class

    ''' <summary>The wizard's pages in navigation order. Adding a page also places it on the wizard.</summary>
    Public Class WizardPageCollection
        Inherits DevExpress.Utils.RangeCollection(Of BaseWizardPage)

        Private ReadOnly _owner As WizardControl

        Friend Sub New(owner As WizardControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseWizardPage)
            MyBase.InsertItem(index, item)
            _owner.PageAdded(item)
        End Sub
    End Class

    ''' <summary>A wizard: a title, the selected page and a row of Back / Next / Finish / Cancel buttons.</summary>
    Public Class WizardControl
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 64
        Private Const FooterHeight As Integer = 48
        Private Const PageMargin As Integer = 12

        Private ReadOnly _pages As WizardPageCollection
        Private ReadOnly _appearance As New WizardAppearanceCollection()
        Private ReadOnly _header As New Panel()
        Private ReadOnly _caption As New Label()
        Private ReadOnly _title As New Label()
        Private ReadOnly _footer As New Panel()
        Private ReadOnly _btnBack As New Button()
        Private ReadOnly _btnNext As New Button()
        Private ReadOnly _btnCancel As New Button()
        Private _selected As BaseWizardPage
        Private _nextText As String = "&Next >"
        Private _finishText As String = "&Finish"
        Private _cancelText As String = "Cancel"
        Private _formCloseSeen As Boolean

        Public Event SelectedPageChanging As WizardPageChangingEventHandler
        Public Event SelectedPageChanged As WizardPageChangedEventHandler
        Public Event FinishClick As CancelEventHandler
        Public Event CancelClick As CancelEventHandler

        Public Sub New()
            _pages = New WizardPageCollection(Me)

            _caption.AutoSize = False
            _caption.SetBounds(PageMargin, 6, 400, 18)
            _title.AutoSize = False
            _title.SetBounds(PageMargin, 26, 400, 32)
            _header.Controls.Add(_caption)
            _header.Controls.Add(_title)
            _header.BackColor = SystemColors.Window

            _btnBack.Text = "< &Back"
            For Each b In New Button() {_btnBack, _btnNext, _btnCancel}
                b.AutoSize = True
                b.MinimumSize = New Size(88, 28)
                b.UseVisualStyleBackColor = True
                _footer.Controls.Add(b)
            Next
            AddHandler _btnBack.Click, AddressOf BackButton_Click
            AddHandler _btnNext.Click, AddressOf NextButton_Click
            AddHandler _btnCancel.Click, AddressOf CancelButton_Click
            AddHandler _footer.Resize, Sub(s, e) LayoutButtons()

            Controls.Add(_header)
            Controls.Add(_footer)
            UpdateFonts()
            UpdateChrome()
        End Sub

#Region "Properties"

        Public ReadOnly Property Pages As WizardPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property Appearance As WizardAppearanceCollection
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>
        ''' Only stored: Wizard97 and WizardAero give the same layout and buttons here, whereas
        ''' DevExpress lays the two styles out differently.
        ''' </summary>
        Public Property WizardStyle As WizardStyle = WizardStyle.Wizard97

        ''' <summary>When set, the wizard's Cancel button is the form's CancelButton (Esc presses it).</summary>
        Public Property UseCancelButton As Boolean = True

        Public Property NextText As String
            Get
                Return _nextText
            End Get
            Set(value As String)
                _nextText = value
                UpdateChrome()
            End Set
        End Property

        Public Property FinishText As String
            Get
                Return _finishText
            End Get
            Set(value As String)
                _finishText = value
                UpdateChrome()
            End Set
        End Property

        Public Property CancelText As String
            Get
                Return _cancelText
            End Get
            Set(value As String)
                _cancelText = value
                UpdateChrome()
            End Set
        End Property

        Public Property SelectedPage As BaseWizardPage
            Get
                Return _selected
            End Get
            Set(value As BaseWizardPage)
                If value Is Nothing OrElse Not _pages.Contains(value) Then Return
                ChangePage(value, DirectionTo(_pages.IndexOf(value)))
            End Set
        End Property

        Public Property SelectedPageIndex As Integer
            Get
                Return _pages.IndexOf(_selected)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= _pages.Count Then Return
                ChangePage(_pages(value), DirectionTo(value))
            End Set
        End Property

#End Region

        ''' <summary>Moves to the next page, whether or not the page allows Next.</summary>
        Public Sub SetNextPage()
            Dim index = SelectedPageIndex
            If index + 1 < _pages.Count Then
                ChangePage(_pages(index + 1), Direction.Forward)
            End If
        End Sub

        Private Function DirectionTo(index As Integer) As Direction
            Return If(index >= SelectedPageIndex, Direction.Forward, Direction.Backward)
        End Function

        ''' <summary>Raises SelectedPageChanging, shows the page it settles on and raises SelectedPageChanged.</summary>
        Private Function ChangePage(target As BaseWizardPage, direction As Direction) As Boolean
            If target Is Nothing OrElse target Is _selected Then Return False
            Dim prev = _selected
            Dim changing As New WizardPageChangingEventArgs(prev, target, direction)
            RaiseEvent SelectedPageChanging(Me, changing)
            If changing.Cancel OrElse changing.Page Is Nothing OrElse changing.Page Is prev Then Return False
            target = changing.Page
            ShowPage(target)
            RaiseEvent SelectedPageChanged(Me, New WizardPageChangedEventArgs(prev, target, direction))
            Return True
        End Function

        Private Sub ShowPage(page As BaseWizardPage)
            _selected = page
            For Each c As Control In Controls
                If TypeOf c Is BaseWizardPage Then
                    c.Visible = c Is page
                End If
            Next
            UpdateChrome()
            LayoutParts()
        End Sub

        Friend Sub PageAdded(page As BaseWizardPage)
            page.Owner = Me
            If Not Controls.Contains(page) Then
                Controls.Add(page)
            End If
            If _selected Is Nothing Then
                _selected = _pages(0)
            End If
            page.Visible = page Is _selected
            UpdateChrome()
            LayoutParts()
        End Sub

        Private Function IsLastPage() As Boolean
            Dim index = SelectedPageIndex
            Return index >= 0 AndAlso (index = _pages.Count - 1 OrElse TypeOf _selected Is CompletionWizardPage)
        End Function

        ''' <summary>Title and buttons follow the selected page and its Allow* settings.</summary>
        Friend Sub UpdateChrome()
            _caption.Text = Text
            If _selected Is Nothing Then
                _title.Text = ""
                _btnBack.Enabled = False
                _btnNext.Text = _nextText
                _btnNext.Enabled = False
                _btnCancel.Text = _cancelText
            Else
                _title.Text = _selected.Text
                _btnBack.Enabled = SelectedPageIndex > 0 AndAlso _selected.AllowBack
                If IsLastPage() Then
                    _btnNext.Text = _finishText
                    _btnNext.Enabled = _selected.AllowFinish
                Else
                    _btnNext.Text = _nextText
                    _btnNext.Enabled = _selected.AllowNext
                End If
                _btnCancel.Text = _cancelText
            End If
            ' Mono leaves a clicked Next that the new page disables as the active control, framed as if it could be pressed.
            If Not _btnNext.Enabled AndAlso _btnNext.GetContainerControl()?.ActiveControl Is _btnNext Then Focus()
            LayoutButtons()
        End Sub

        Private Sub UpdateFonts()
            _caption.Font = Font
            _title.Font = New Font(Font.FontFamily, Font.Size + 4, FontStyle.Bold)
        End Sub

        Private Sub LayoutButtons()
            Dim x = _footer.ClientSize.Width - PageMargin
            For Each b In New Button() {_btnCancel, _btnNext, _btnBack}
                Dim w = Math.Max(88, b.GetPreferredSize(Size.Empty).Width)
                x -= w
                b.SetBounds(x, (FooterHeight - 28) \ 2, w, 28)
                x -= 8
            Next
        End Sub

        ''' <summary>Header at the top, buttons at the bottom, the pages in between.</summary>
        Private Sub LayoutParts()
            Dim w = ClientSize.Width
            Dim h = ClientSize.Height
            _header.SetBounds(0, 0, w, HeaderHeight)
            _caption.Width = Math.Max(0, w - 24)
            _title.Width = Math.Max(0, w - 24)
            _footer.SetBounds(0, Math.Max(HeaderHeight, h - FooterHeight), w, FooterHeight)
            For Each c As Control In Controls
                If TypeOf c Is BaseWizardPage Then
                    c.SetBounds(PageMargin, HeaderHeight + PageMargin \ 2, Math.Max(0, w - 2 * PageMargin), Math.Max(0, h - HeaderHeight - FooterHeight - PageMargin))
                End If
            Next
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            LayoutParts()
            MyBase.OnLayout(levent)
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            LayoutParts()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            LayoutParts()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is BaseWizardPage Then
                DirectCast(e.Control, BaseWizardPage).Owner = Me
                e.Control.Visible = e.Control Is _selected
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            UpdateChrome()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateFonts()
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            Dim form = FindForm()
            If UseCancelButton AndAlso form IsNot Nothing AndAlso form.CancelButton Is Nothing Then
                form.CancelButton = _btnCancel
                ' Mono gives a form's CancelButton DialogResult Cancel, which would close the form before CancelClick.
                _btnCancel.DialogResult = DialogResult.None
            End If
        End Sub

        Private Sub BackButton_Click(sender As Object, e As EventArgs)
            Dim index = SelectedPageIndex
            If index > 0 Then
                ChangePage(_pages(index - 1), Direction.Backward)
            End If
        End Sub

        Private Sub NextButton_Click(sender As Object, e As EventArgs)
            If IsLastPage() Then
                CloseWith(True)
            Else
                ChangePage(_pages(SelectedPageIndex + 1), Direction.Forward)
            End If
        End Sub

        Private Sub CancelButton_Click(sender As Object, e As EventArgs)
            CloseWith(False)
        End Sub

        ''' <summary>
        ''' Raises FinishClick or CancelClick. Unless a handler sets Cancel, the form holding the wizard is closed;
        ''' a handler that already asked the form to close (Me.Close()) is not followed by a second close.
        ''' </summary>
        Private Sub CloseWith(finish As Boolean)
            Dim args As New CancelEventArgs()
            Dim form = FindForm()
            _formCloseSeen = False
            If form IsNot Nothing Then AddHandler form.FormClosing, AddressOf Form_FormClosing
            Try
                If finish Then
                    RaiseEvent FinishClick(Me, args)
                Else
                    RaiseEvent CancelClick(Me, args)
                End If
            Finally
                If form IsNot Nothing Then RemoveHandler form.FormClosing, AddressOf Form_FormClosing
            End Try
            If Not args.Cancel AndAlso Not _formCloseSeen AndAlso form IsNot Nothing AndAlso Not form.IsDisposed Then
                form.Close()
            End If
        End Sub

        Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs)
            _formCloseSeen = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            UpdateChrome()
            LayoutParts()
        End Sub
    End Class

End Namespace
