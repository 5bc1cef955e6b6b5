' Stand-in for DevExpress.XtraEditors (the DevExpress WinForms suite's forms, message box, file dialogs, labels,
' buttons, group and panel controls). Own code written from the callers, each type over the nearest
' System.Windows.Forms type. The editors are in XtraEditors.Editors.vb.

Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        MiddleCenter = 1
        MiddleLeft = 2
    End Enum

    Public Enum LabelAutoSizeMode
        [Default] = 0
        None = 1
        Horizontal = 2
        Vertical = 3
    End Enum

    Public Class FormIconOptions
        Private ReadOnly _form As Form

        Friend Sub New(form As Form)
            _form = form
        End Sub

        Public Property Icon As Icon
            Get
                Return _form.Icon
            End Get
            Set(value As Icon)
                _form.Icon = value
            End Set
        End Property
    End Class

    ''' <summary>A form; skin and appearance settings are stored.</summary>
    Public Class XtraForm
        Inherits Form

        ''' <summary>
        ''' Appearance and LookAndFeel are only kept here and nothing applies them to the form,
        ''' whereas DevExpress paints the form with its skin and appearance settings.
        ''' </summary>
        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _lookAndFeel As New UserLookAndFeel()
        Private ReadOnly _iconOptions As FormIconOptions

        Public Sub New()
            _iconOptions = New FormIconOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        Public ReadOnly Property IconOptions As FormIconOptions
            Get
                Return _iconOptions
            End Get
        End Property
    End Class

    ''' <summary>A modal message box that returns the user's choice.</summary>
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        ''' <summary>When set (by tests), answers in place of the user: it gets the text, caption, buttons and icon.</summary>
        Public Shared Property Answerer As Func(Of String, String, MessageBoxButtons, MessageBoxIcon, DialogResult)

        ''' <summary>
        ''' Without an Answerer this shows the plain WinForms MessageBox, not the skinned DevExpress
        ''' message box; Answerer itself is this stub's own hook and has no DevExpress counterpart.
        ''' </summary>
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Dim answer = Answerer
            If answer IsNot Nothing Then Return answer(text, caption, buttons, icon)
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    ''' <summary>The stand-in's own base of the wrapped WinForms file dialogs: what open and save share.</summary>
    Public MustInherit Class FileDialogComponent(Of TDialog As {FileDialog, New})
        Inherits Component

        Protected ReadOnly _dialog As New TDialog()

        Public Property FileName As String
            Get
                Return _dialog.FileName
            End Get
            Set(value As String)
                _dialog.FileName = value
            End Set
        End Property

        Public Property Filter As String
            Get
                Return _dialog.Filter
            End Get
            Set(value As String)
                _dialog.Filter = value
            End Set
        End Property

        Public Property InitialDirectory As String
            Get
                Return _dialog.InitialDirectory
            End Get
            Set(value As String)
                _dialog.InitialDirectory = value
            End Set
        End Property

        Public Property Title As String
            Get
                Return _dialog.Title
            End Get
            Set(value As String)
                _dialog.Title = value
            End Set
        End Property

        Public Property CheckPathExists As Boolean
            Get
                Return _dialog.CheckPathExists
            End Get
            Set(value As Boolean)
                _dialog.CheckPathExists = value
            End Set
        End Property

        ''' <summary>
        ''' Shows the standard WinForms dialog, whereas the DevExpress file dialogs are skinned
        ''' forms of their own.
        ''' </summary>
        Public Function ShowDialog() As DialogResult
            Return _dialog.ShowDialog()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _dialog.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The WinForms open-file dialog, wrapped.</summary>
    Public Class XtraOpenFileDialog
        Inherits FileDialogComponent(Of OpenFileDialog)

        Public Property Multiselect As Boolean
            Get
                Return _dialog.Multiselect
            End Get
            Set(value As Boolean)
                _dialog.Multiselect = value
            End Set
        End Property

        Public Property CheckFileExists As Boolean
            Get
                Return _dialog.CheckFileExists
            End Get
            Set(value As Boolean)
                _dialog.CheckFileExists = value
            End Set
        End Property
    End Class

    ''' <summary>The WinForms save-file dialog, wrapped.</summary>
    Public Class XtraSaveFileDialog
        Inherits FileDialogComponent(Of SaveFileDialog)

        Public Property AddExtension As Boolean
            Get
                Return _dialog.AddExtension
            End Get
            Set(value As Boolean)
                _dialog.AddExtension = value
            End Set
        End Property

        Public Property OverwritePrompt As Boolean
            Get
                Return _dialog.OverwritePrompt
            End Get
            Set(value As Boolean)
                _dialog.OverwritePrompt = value
            End Set
        End Property
    End Class

    ''' <summary>A label. By default it sizes itself to its text; with AutoSizeMode Vertical it keeps its width and its height follows the wrapped text; with None it keeps the designer's size.
    ''' With AllowHtmlString, simple tags are left out of what is shown (line-break tags break the line).</summary>
    Public Class LabelControl
        Inherits Label

        Private ReadOnly _appearance As New AppearanceObject()
        Private _autoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default
        Private _allowHtmlString As Boolean
        Private _stripping As Boolean
        Private _fitting As Boolean

        Public Sub New()
            UseMnemonic = False
            AddHandler _appearance.Changed, AddressOf ApplyAppearance
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>
        ''' Stored only; DevExpress takes appearance settings from the style controller, while this
        ''' stub ignores it.
        ''' </summary>
        Public Property StyleController As Object

        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                FitHeight()
            End Set
        End Property

        Public Property AllowHtmlString As Boolean
            Get
                Return _allowHtmlString
            End Get
            Set(value As Boolean)
                _allowHtmlString = value
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' With AllowHtmlString the tags are dropped and the plain text is written back into Text,
        ''' so Text no longer holds the markup; DevExpress keeps Text as set and renders the tags as
        ''' formatting.
        ''' </summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If _allowHtmlString AndAlso Not _stripping Then
                Dim shown = Regex.Replace(Text, "<br\s*/?>", Environment.NewLine, RegexOptions.IgnoreCase)
                shown = Regex.Replace(shown, "</?[a-zA-Z][^>]*>", "")
                If shown <> Text Then
                    _stripping = True
                    Text = shown
                    _stripping = False
                    Return
                End If
            End If
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        ''' <summary>
        ''' Only the font, the colours and top or bottom vertical alignment are copied; horizontal
        ''' alignment, centred vertical alignment and other appearance settings have no effect here,
        ''' unlike DevExpress.
        ''' </summary>
        Private Sub ApplyAppearance(sender As Object, e As EventArgs)
            If _appearance.Font IsNot Nothing Then Font = _appearance.Font
            If _appearance.ForeColor <> Color.Empty Then ForeColor = _appearance.ForeColor
            If _appearance.BackColor <> Color.Empty Then BackColor = _appearance.BackColor
            Select Case _appearance.TextOptions.VAlignment
                Case VertAlignment.Top
                    TextAlign = ContentAlignment.TopLeft
                Case VertAlignment.Bottom
                    TextAlign = ContentAlignment.BottomLeft
            End Select
            FitHeight()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            FitHeight()
        End Sub

        ' Default and Horizontal: the size follows the text's lines (the label sizes itself, as Mono applies AutoSize
        ' only in some parents' layouts); Vertical: the height follows the wrapped text at the label's width.
        Private Sub FitHeight()
            If _autoSizeMode = LabelAutoSizeMode.None OrElse _fitting OrElse Width <= 0 AndAlso _autoSizeMode = LabelAutoSizeMode.Vertical Then Return
            _fitting = True
            If _autoSizeMode = LabelAutoSizeMode.Vertical Then
                Dim measured = TextRenderer.MeasureText(Text, Font, New Size(Width - Padding.Horizontal, Integer.MaxValue),
                                                        TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
                Height = Math.Max(measured.Height + Padding.Vertical, Font.Height)
            Else
                Size = PreferredSize
            End If
            _fitting = False
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Private ReadOnly _button As SimpleButton

        Friend Sub New(button As SimpleButton)
            _button = button
        End Sub

        Public Property Image As Image
            Get
                Return _button.Image
            End Get
            Set(value As Image)
                _button.Image = value
            End Set
        End Property
    End Class

    ''' <summary>A push button (a WinForms Button, so it serves as a form's AcceptButton / CancelButton).</summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _imageOptions As SimpleButtonImageOptions
        Private _imageLocation As ImageLocation = ImageLocation.Default

        Public Sub New()
            _imageOptions = New SimpleButtonImageOptions(Me)
            ' Only the appearance font reaches the button, whereas DevExpress also applies colours
            ' and other appearance settings.
            AddHandler _appearance.Changed, Sub(s, e) If _appearance.Font IsNot Nothing Then Font = _appearance.Font
            ApplyImageLocation()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public Property ImageLocation As ImageLocation
            Get
                Return _imageLocation
            End Get
            Set(value As ImageLocation)
                _imageLocation = value
                ApplyImageLocation()
            End Set
        End Property

        Public Property StyleController As Object
        ''' <summary>
        ''' SuperTip is stored but no tooltip is shown, whereas DevExpress shows it when the pointer
        ''' rests on the button.
        ''' </summary>
        Public Property SuperTip As SuperToolTip

        Public Shadows Property Image As Image
            Get
                Return MyBase.Image
            End Get
            Set(value As Image)
                MyBase.Image = value
                ApplyImageLocation()
            End Set
        End Property

        Private Sub ApplyImageLocation()
            If Image Is Nothing Then
                ImageAlign = ContentAlignment.MiddleCenter
                TextImageRelation = TextImageRelation.Overlay
            ElseIf _imageLocation = ImageLocation.MiddleCenter Then
                ImageAlign = ContentAlignment.MiddleCenter
                TextImageRelation = TextImageRelation.Overlay
            Else
                ImageAlign = ContentAlignment.MiddleLeft
                TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    ''' <summary>A group box with a caption.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceCaption As New AppearanceObject()
        Private _showCaption As Boolean = True

        Public Sub New()
            AddHandler _appearance.Changed, Sub(s, e) If _appearance.Font IsNot Nothing Then Font = _appearance.Font
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearanceCaption As AppearanceObject
            Get
                Return _appearanceCaption
            End Get
        End Property

        Public Property CaptionLocation As Locations = Locations.Default

        ''' <summary>False shows the group without its caption.</summary>
        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                ' Text is cleared here, and OnTextChanged keeps it empty, so the caption text does
                ' not come back when ShowCaption is set True again; DevExpress hides the caption
                ' but keeps Text.
                _showCaption = value
                If Not value Then Text = ""
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _showCaption AndAlso Text <> "" Then
                Text = ""
                Return
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
