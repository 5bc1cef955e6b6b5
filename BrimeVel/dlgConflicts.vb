Public Class dlgConflicts

    ' The caller fills lstConflicts with the parties that TL2Database.CheckForConflictsOfInterest
    ' found and sets lblHeading; this only shows them.

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.Close()
    End Sub

    Private Sub dlgConflicts_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = SystemIcons.Warning
    End Sub

End Class
