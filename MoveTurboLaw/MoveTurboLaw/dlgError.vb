Namespace MoveTurboLaw
''' <summary>
''' The caller reads DialogResult to learn two choices at once: whether to exit or continue, and
''' whether to report the error.
''' </summary>
Class dlgError
    Private m_errorMessage As String 'This is the full error message to be displayed in the error details form.
    ''' <summary>
    ''' Sets the complete error message to be displayed in the details. It does not have to be user-friendly.
    ''' </summary>
    Public WriteOnly Property errorMessage() As String
        Set(value As String)
            Try
                'The error message to display
                m_errorMessage = value

            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Abort means exit and report, Cancel means exit without reporting; this replaces the
    ''' designer's fixed Cancel.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If chkSendData.Checked = True Then
            Me.DialogResult = DialogResult.Abort
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Retry means continue and report, OK means continue without reporting. Escape also ends up
    ''' here because btnContinue is the form's CancelButton.
    ''' </summary>
    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        If chkSendData.Checked = True Then
            Me.DialogResult = DialogResult.Retry
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub lnkDetails_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDetails.LinkClicked
        Try
            'show the error details
            Using errorMsg As New dlgErrorDetails()
            ' If errorMessage was never set, the details box shows empty text.
            errorMsg.txtError.Text = m_errorMessage
            errorMsg.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show("The details could not be displayed because of this error:" & vbNewLine & ex.Message, "Error Displaying Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lnkPolicy_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPolicy.LinkClicked
        MessageBox.Show("The Migration Wizard ONLY sends information on the error to Evlabex Software Corporation." &
                        vbNewLine & "To see the exact information that will be sent, click 'Show me the details of this error'." &
                        vbNewLine & vbNewLine & "NO personal information is sent along with the error message.", "What information is sent?", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
End Namespace
