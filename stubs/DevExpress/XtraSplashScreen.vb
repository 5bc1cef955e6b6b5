' Stand-in for DevExpress.XtraSplashScreen (the DevExpress WinForms suite's splash screen manager).
' Own code written from the callers: the manager is made in the main form's InitializeComponent with the
' splash form's type; it shows a splash form of that type at once and closes it when the main form is
' first shown (or goes away without being shown). Fade effects are not drawn.

Imports System.ComponentModel

Namespace DevExpress.XtraSplashScreen

    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly _parentForm As Form
        Private ReadOnly _splashFormType As Type
        Private _splash As Form

        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            _parentForm = parentForm
            _splashFormType = splashFormType
            If parentForm Is Nothing OrElse splashFormType Is Nothing Then Return
            _splash = DirectCast(Activator.CreateInstance(splashFormType), Form)
            _splash.StartPosition = FormStartPosition.CenterScreen
            _splash.ShowInTaskbar = False
            _splash.Show()
            ' Mono paints a shown window from the message loop, which first runs when the main form shows.
            Application.DoEvents()
            _splash.Refresh()
            AddHandler parentForm.Shown, AddressOf CloseSplash
            AddHandler parentForm.HandleDestroyed, AddressOf CloseSplash
            AddHandler parentForm.Disposed, AddressOf CloseSplash
        End Sub

        Private Sub CloseSplash(sender As Object, e As EventArgs)
            RemoveHandler _parentForm.Shown, AddressOf CloseSplash
            RemoveHandler _parentForm.HandleDestroyed, AddressOf CloseSplash
            RemoveHandler _parentForm.Disposed, AddressOf CloseSplash
            If _splash IsNot Nothing AndAlso Not _splash.IsDisposed Then
                _splash.Close()
                _splash.Dispose()
            End If
            _splash = Nothing
        End Sub
    End Class

End Namespace
