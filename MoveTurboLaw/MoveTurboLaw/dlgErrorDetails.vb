Namespace MoveTurboLaw
''' <summary>
''' Shows the full error report that dlgError would send. The caller puts the text into txtError
''' before showing the dialog.
''' </summary>
Class dlgErrorDetails
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
