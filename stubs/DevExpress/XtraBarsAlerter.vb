' Stand-in for DevExpress.XtraBars.Alerter (the DevExpress WinForms suite's pop-up alert windows).
' Own code written from the callers: Show opens a small window at the bottom right of the screen with the
' image, caption and text; BeforeFormShow is raised before it appears, a click on it raises AlertClick,
' and it closes after AutoFormDelay milliseconds (reason TimeUp) or from its close button (reason
' UserClosing), raising FormClosing first, whose Cancel keeps it open. Caption appearance is only used
' for the caption's image.

Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Alerter

    Public Enum AlertFormCloseReason
        UserClosing = 0
        TimeUp = 1
    End Enum

    Public Class AlertFormEventArgs
        Inherits EventArgs

        Private ReadOnly _alertForm As AlertForm

        Public Sub New(alertForm As AlertForm)
            _alertForm = alertForm
        End Sub

        Public ReadOnly Property AlertForm As AlertForm
            Get
                Return _alertForm
            End Get
        End Property
    End Class

    Public Class AlertClickEventArgs
        Inherits AlertFormEventArgs

        Public Sub New(alertForm As AlertForm)
            MyBase.New(alertForm)
        End Sub
    End Class

    Public Class AlertFormClosingEventArgs
        Inherits AlertFormEventArgs

        Private ReadOnly _closeReason As AlertFormCloseReason

        Public Sub New(alertForm As AlertForm, closeReason As AlertFormCloseReason)
            MyBase.New(alertForm)
            _closeReason = closeReason
        End Sub

        Public Property Cancel As Boolean

        Public ReadOnly Property CloseReason As AlertFormCloseReason
            Get
                Return _closeReason
            End Get
        End Property
    End Class

    Public Delegate Sub AlertClickEventHandler(sender As Object, e As AlertClickEventArgs)
    Public Delegate Sub AlertFormEventHandler(sender As Object, e As AlertFormEventArgs)
    Public Delegate Sub AlertFormClosingEventHandler(sender As Object, e As AlertFormClosingEventArgs)

    ''' <summary>The small window that shows one alert.</summary>
    Public Class AlertForm
        Inherits Form

        Private ReadOnly _control As AlertControl
        Private ReadOnly _timer As New Timer()
        Private _closeReason As AlertFormCloseReason = AlertFormCloseReason.UserClosing

        Friend Sub New(control As AlertControl, caption As String, text As String, image As Image)
            _control = control
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.Manual
            BackColor = SystemColors.Info
            ForeColor = SystemColors.InfoText
            Size = New Size(340, 96)
            Me.Text = caption

            Dim picture As New PictureBox With {.Image = image, .SizeMode = PictureBoxSizeMode.CenterImage, .Bounds = New Rectangle(8, 8, 40, 80)}
            Dim captionLabel As New Label With {.Text = caption, .Font = New Font(Font, FontStyle.Bold), .AutoSize = False,
                                                .Bounds = New Rectangle(56, 8, 250, 20), .UseMnemonic = False}
            If control.AppearanceCaption.Image IsNot Nothing Then
                captionLabel.Image = control.AppearanceCaption.Image
                captionLabel.ImageAlign = ContentAlignment.MiddleLeft
                captionLabel.Padding = New Padding(control.AppearanceCaption.Image.Width + 2, 0, 0, 0)
            End If
            Dim textLabel As New Label With {.Text = text, .AutoSize = False, .Bounds = New Rectangle(56, 30, 276, 60), .UseMnemonic = False}
            Dim closeButton As New Label With {.Text = "×", .Bounds = New Rectangle(312, 4, 20, 20), .TextAlign = ContentAlignment.MiddleCenter,
                                               .Cursor = Cursors.Hand}
            AddHandler closeButton.Click, Sub(s, e) Close()
            For Each c As Control In New Control() {picture, captionLabel, textLabel}
                AddHandler c.Click, AddressOf Alert_Click
                Controls.Add(c)
            Next
            AddHandler Click, AddressOf Alert_Click
            Controls.Add(closeButton)
            closeButton.BringToFront()

            _timer.Interval = Math.Max(1, control.AutoFormDelay)
            AddHandler _timer.Tick, AddressOf Timer_Tick
        End Sub

        ''' <summary>How opaque the window is, from 0 to 1.</summary>
        Public Property OpacityLevel As Double
            Get
                Return Opacity
            End Get
            Set(value As Double)
                Opacity = value
            End Set
        End Property

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Sub StartTimer()
            _timer.Start()
        End Sub

        Private Sub Alert_Click(sender As Object, e As EventArgs)
            _control.OnAlertClick(Me)
        End Sub

        Private Sub Timer_Tick(sender As Object, e As EventArgs)
            _timer.Stop()
            _closeReason = AlertFormCloseReason.TimeUp
            Try
                Close()
            Finally
                _closeReason = AlertFormCloseReason.UserClosing
            End Try
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            If e.Cancel Then Return
            Dim args As New AlertFormClosingEventArgs(Me, _closeReason)
            _control.OnFormClosing(args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            _timer.Stop()
            _control.AlertClosed(Me)
            MyBase.OnFormClosed(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Shows alerts: small windows that close by themselves after AutoFormDelay milliseconds.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class AlertControl
        Inherits Component

        Private ReadOnly _appearanceCaption As New AppearanceObject()
        Private ReadOnly _open As New List(Of AlertForm)()

        Public Event AlertClick As AlertClickEventHandler
        Public Event BeforeFormShow As AlertFormEventHandler
        Public Event FormClosing As AlertFormClosingEventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property AppearanceCaption As AppearanceObject
            Get
                Return _appearanceCaption
            End Get
        End Property

        Public Property AutoFormDelay As Integer = 7000

        ''' <summary>Opens an alert at the bottom right of the owner's screen, above any alerts still open.</summary>
        Public Sub Show(owner As Form, caption As String, text As String, image As Image)
            Dim alert As New AlertForm(Me, caption, text, image)
            Dim area = If(owner IsNot Nothing, Screen.FromControl(owner), Screen.PrimaryScreen).WorkingArea
            Dim above = _open.Sum(Function(f) f.Height + 8)
            alert.Location = New Point(area.Right - alert.Width - 8, area.Bottom - alert.Height - 8 - above)
            RaiseEvent BeforeFormShow(Me, New AlertFormEventArgs(alert))
            _open.Add(alert)
            alert.Show(owner)
            alert.StartTimer()
        End Sub

        Friend Sub OnAlertClick(alert As AlertForm)
            RaiseEvent AlertClick(Me, New AlertClickEventArgs(alert))
        End Sub

        Friend Sub OnFormClosing(e As AlertFormClosingEventArgs)
            RaiseEvent FormClosing(Me, e)
        End Sub

        Friend Sub AlertClosed(alert As AlertForm)
            _open.Remove(alert)
        End Sub
    End Class

End Namespace
