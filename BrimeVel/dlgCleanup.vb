' When the dialog is shown, it starts the shared cleanup worker and waits for it to finish. It
' then reports any error, saves whether the cleanup finished, and closes with OK only on success.
Imports System.ComponentModel

Public Class dlgCleanup
    Private Sub dlgCleanup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The handler is attached before the cleanup starts, so a quick completion cannot fire
        ' before this dialog is listening.
        AddHandler Cleanup.CleanupWorker.RunWorkerCompleted, AddressOf CleanupWorker_RunWorkerCompleted
        Cleanup.BeginCleanup()
    End Sub

    Private Sub CleanupWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem during the cleanup: " & e.Error.Message & vbCrLf & "You may need to run the cleanup again. If you continue to receive this error, please contact BranoBex Technical Support.", "Error During Cleanup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            My.Application.Log.WriteEntry("Error during cleanup:")
            My.Application.Log.WriteException(e.Error)

            ' An error leaves CleanupHasFinished unchanged, while a cancel sets it False, but the
            ' caller gets Cancel in both cases.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        ElseIf e.Cancelled Then
            My.Settings.CleanupHasFinished = False
            ' The flag is saved right away so it persists beyond the current session.
            My.Settings.Save()
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Else
            My.Settings.CleanupHasFinished = True
            My.Settings.Save()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
