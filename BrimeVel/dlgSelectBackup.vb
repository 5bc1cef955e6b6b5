''' <summary>
''' Lets the user pick one entry from the backup list and hands that item back to the caller through
''' the form's Tag with DialogResult OK. Cancel, or OK with nothing selected, closes with
''' DialogResult Cancel. Selection changes enable OK only while an item is selected.
''' </summary>
Public Class dlgSelectBackup

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lstBackupDates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBackupDates.SelectedIndexChanged
        ' Clearing the selection disables OK, so confirming needs a chosen item.
        If lstBackupDates.SelectedItem Is Nothing Then
            btnOK.Enabled = False
            Exit Sub
        End If
        btnOK.Enabled = True
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' With no selection, OK is treated exactly like Cancel, so the caller never gets OK with
        ' an empty Tag.
        If lstBackupDates.SelectedItem Is Nothing Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        ' Tag holds the selected list item itself, and the caller should read it only when the
        ' result is OK.
        Me.Tag = lstBackupDates.SelectedItem
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub dlgSelectBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub
End Class
