''' <summary>
''' Modal choice dialog in which each of the three controls logs its click through
''' Utilities.LogUXEvent, sets a distinct DialogResult and closes, so the result tells which option
''' was picked.
''' </summary>
Public Class dlgOpenBlankDoc
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' GetCurrentMethod.Name yields "btnCancel_Click" here, so the log records the handler
        ' itself.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub linkSaveAndOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkSaveAndOpen.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub linkOpenTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkOpenTemp.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' No, unlike Cancel, marks a chosen option rather than backing out.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
