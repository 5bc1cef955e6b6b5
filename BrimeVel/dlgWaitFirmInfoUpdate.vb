Public Class dlgWaitFirmInfoUpdate

    Private Sub dlgWaitFirmInfoUpdate_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The caller shows this modelessly and then works on the same thread, so paint it now.
        If Me.Visible Then Me.Refresh()
    End Sub

End Class
