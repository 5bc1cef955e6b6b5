' Shows and saves the update preferences. On load, the radio buttons and reminder checkbox mirror
' My.Settings. OK writes the choices back and persists them with Save. The reminder checkbox is
' visible only while manual updates are selected, and its value is saved only then.
Imports DevExpress.XtraEditors

Public Class dlgUpdateOptions

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        My.Settings.autoUpdates = Me.radioAutomatic.Checked

        ' While automatic updates are chosen the checkbox is hidden, so the stored updateReminder
        ' value stays unchanged.
        If Me.chkUpdateReminder.Visible = True Then
            My.Settings.updateReminder = Me.chkUpdateReminder.Checked
        End If

        My.Settings.Save()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
        ' Setting either radio here raises radioUpdate_CheckedChanged, which sets the same
        ' visibility as these branches.
        If My.Settings.autoUpdates = True Then
            Me.radioAutomatic.Checked = True
            Me.radioNotAutomatic.Checked = False
            Me.chkUpdateReminder.Visible = False
        Else
            Me.radioAutomatic.Checked = False
            Me.radioNotAutomatic.Checked = True
            Me.chkUpdateReminder.Visible = True
        End If
        ' The reminder is loaded in both modes, so switching to manual shows the stored choice.
        Me.chkUpdateReminder.Checked = My.Settings.updateReminder
    End Sub

    Private Sub radioUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles radioAutomatic.CheckedChanged, radioNotAutomatic.CheckedChanged
        ' This handles both radios, so the checkbox's visibility follows whichever one is
        ' currently checked.
        Me.chkUpdateReminder.Visible = Me.radioNotAutomatic.Checked
    End Sub
End Class
