''' <summary>
''' Works like dlgName: each button logs its handler and form name through Utilities.LogUXEvent,
''' then sets DialogResult to Cancel or OK and closes, so ShowDialog returns that choice to the
''' caller.
''' </summary>
Public Class dlgSingleName

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' The caller reads txtName back after OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
