Public Class dlgUxReporting

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveChoice(True)
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveChoice(False)
    End Sub

    ''' <summary>
    ''' Records the answer, so the question is asked only once; dlgOptions can change it later.
    ''' </summary>
    Private Sub SaveChoice(ByVal enable As Boolean)
        My.Settings.EnableUXReporting = enable
        My.Settings.UXPromptShown = True
        My.Settings.Save()
        Me.DialogResult = If(enable, DialogResult.Yes, DialogResult.No)
        Me.Close()
    End Sub

End Class
