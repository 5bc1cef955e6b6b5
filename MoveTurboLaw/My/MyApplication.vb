' Handles exceptions that no other code caught: it logs the message to the event log, shows the
' full report in an error dialog, and acts on the button the user picks. Retry and Abort post the
' report to the configured URL, then Abort and Cancel quit.
Imports System.Net
Imports System.Collections.Specialized
Imports Microsoft.VisualBasic.ApplicationServices
Imports MoveTurboLaw

Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

        ' log the exception
        EventLog.WriteEntry(My.Application.Info.ProductName, _
                            "Unhandled Exception: " & e.Exception.Message)

        ' show an error dialog
        Dim dialog As New dlgError
        Dim result As DialogResult
        Dim error_report As String

        ' The report ends with the exception's full ToString text, so it carries the stack trace
        ' as well as the message.
        error_report = "Application-level Exception occured in " & My.Application.Info.Description & _
                       " version " & My.Application.Info.Version.ToString & System.Environment.NewLine & _
                       e.Exception.ToString

        dialog.errorMessage = error_report
        result = dialog.ShowDialog()
        dialog.Dispose()

        ' submit error report if requested
        If result = Windows.Forms.DialogResult.Retry _
            Or result = Windows.Forms.DialogResult.Abort Then
            Using client = New WebClient
                Dim fields = New NameValueCollection
                fields.Add("program", My.Application.Info.ProductName)
                fields.Add("exception", error_report)
                fields.Add("exception_type", e.Exception.GetType().FullName)

                ' Upload errors are swallowed so that a failed report cannot raise another
                ' exception inside this handler.
                Try
                    client.UploadValues( _
                        My.Settings.ErrorReportURL, "POST", fields)
                Catch ex As Exception
                End Try
            End Using
        End If

        If result = Windows.Forms.DialogResult.Abort _
            Or result = Windows.Forms.DialogResult.Cancel Then
            ' exit immediately
            System.Windows.Forms.Application.Exit()
        Else
            ' Any result other than Abort or Cancel, Retry included, keeps the application running
            ' after the exception.
            e.ExitApplication = False
        End If
    End Sub
End Class
End Namespace
