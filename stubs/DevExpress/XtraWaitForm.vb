' Stand-in for DevExpress.XtraWaitForm (the DevExpress WinForms suite's wait indicator panel). Own code written
' from the callers: a moving progress bar with a caption and a description line.

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraWaitForm

    Public Class ProgressPanel
        Inherits UserControl

        Private ReadOnly _bar As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .MarqueeAnimationSpeed = 50}
        Private ReadOnly _caption As New Label With {.AutoSize = False, .UseMnemonic = False, .TextAlign = ContentAlignment.BottomLeft}
        Private ReadOnly _description As New Label With {.AutoSize = False, .UseMnemonic = False, .TextAlign = ContentAlignment.TopLeft}
        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceCaption As New AppearanceObject()
        Private ReadOnly _appearanceDescription As New AppearanceObject()
        ''' <summary>
        ''' Only stored; nothing reads it. Skin settings therefore leave this panel's look
        ''' unchanged, unlike the DevExpress panel, which paints itself with its skin.
        ''' </summary>
        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        Public Sub New()
            Controls.Add(_bar)
            Controls.Add(_caption)
            Controls.Add(_description)
            AddHandler _appearance.Changed,
                Sub(s, e)
                    If _appearance.Font IsNot Nothing Then Font = _appearance.Font
                    If _appearance.BackColor <> Color.Empty Then BackColor = _appearance.BackColor
                End Sub
            ' Only the caption and description fonts are taken from their appearances, and their
            ' colors are ignored. DevExpress applies those appearance colors too.
            AddHandler _appearanceCaption.Changed, Sub(s, e) If _appearanceCaption.Font IsNot Nothing Then _caption.Font = _appearanceCaption.Font
            AddHandler _appearanceDescription.Changed, Sub(s, e) If _appearanceDescription.Font IsNot Nothing Then _description.Font = _appearanceDescription.Font
            Size = New Size(246, 66)
        End Sub

        Public Property Caption As String
            Get
                Return _caption.Text
            End Get
            Set(value As String)
                _caption.Text = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description.Text
            End Get
            Set(value As String)
                _description.Text = value
            End Set
        End Property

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

        Public ReadOnly Property AppearanceDescription As AppearanceObject
            Get
                Return _appearanceDescription
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim barWidth = Math.Min(48, Math.Max(16, ClientSize.Width \ 5))
            _bar.Bounds = New Rectangle(6, (ClientSize.Height - 12) \ 2, barWidth, 12)
            Dim textLeft = _bar.Right + 8
            Dim half = ClientSize.Height \ 2
            _caption.Bounds = New Rectangle(textLeft, 0, Math.Max(1, ClientSize.Width - textLeft), half)
            _description.Bounds = New Rectangle(textLeft, half, Math.Max(1, ClientSize.Width - textLeft), ClientSize.Height - half)
        End Sub
    End Class

End Namespace
