' This warning dialog closes with OK and shows the system exclamation icon once displayed. Its
' link logs the click and opens an account web page in the default handler, showing an error
' message if the shell cannot launch it.
Imports System.ComponentModel

Friend Class dlgPastDueWarning
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgPastDueWarning_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = SystemIcons.Exclamation
    End Sub

    Private Sub lnkLogin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLogin.LinkClicked
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Try
            System.Diagnostics.Process.Start("https://account.vendor.example/")
        Catch ex As Win32Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("BranoBex could not open the URL: https://account.vendor.example/" & vbCrLf & "due to the following error: " & ex.Message & vbCrLf & "Please try visiting www.vendor.example in your browser instead.", "Error Opening URL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Any other exception propagates to the caller with its original stack trace, because
            ' a bare Throw keeps it.
            Throw
        End Try
    End Sub
End Class
