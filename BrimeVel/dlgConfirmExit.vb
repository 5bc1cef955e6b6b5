''' <summary>
''' Asks how to exit and returns the choice as DialogResult: Cancel, No or Yes. Each button logs its
''' click before closing, and the caller reads the result once the dialog closes.
''' </summary>
Public Class dlgConfirmExit

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnNoDelete_Click(sender As Object, e As EventArgs) Handles btnExitNoSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Despite its name, this handler is wired to btnExitNoSave. No means exit without saving.
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnSaveAndExit.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Wired to btnSaveAndExit; Yes means save and then exit.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub dlgConfirmExit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = SystemIcons.Question
        ' Keyboard focus starts on Cancel rather than on either exit button.
        Me.btnCancel.Focus()
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
    End Sub
End Class
