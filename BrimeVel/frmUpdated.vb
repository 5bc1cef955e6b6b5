' Shows a list of updated files that the caller hands over through the form's Tag, and offers a
' link to the saved update history file. The list is filled when the form is first shown, and the
' OK button closes the form.
Imports System.IO

Friend Class frmUpdated
    Private Sub frmUpdated_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Tag must hold an ArrayList before the form is shown; Nothing or any other type leaves
        ' the list empty.
        If TypeOf Me.Tag Is ArrayList Then
            Dim al As ArrayList = DirectCast(Me.Tag, ArrayList)
            Me.lstUpdated.Items.AddRange(al.ToArray)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub lnkHistory_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHistory.LinkClicked
        ' The history file sits in the current user's application data folder, under the name kept
        ' in settings.
        Dim sHistory As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, My.Settings.UpdateHistoryFileName)
        If My.Computer.FileSystem.FileExists(sHistory) Then
            ' Starting a file path opens it with whatever program is associated with its
            ' extension.
            Process.Start(sHistory)
        Else
            ' A missing file is treated as there being no recorded history yet.
            DevExpress.XtraEditors.XtraMessageBox.Show("There is no history of files updated prior to today." & ControlChars.NewLine & ControlChars.NewLine & _
                                    "TurboLaw Update only started keeping a history of updated files" & ControlChars.NewLine & _
                                    "starting with version 2.72, so any updates prior to that would" & ControlChars.NewLine & _
                                    "not be recorded.", "No Update history", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


End Class
