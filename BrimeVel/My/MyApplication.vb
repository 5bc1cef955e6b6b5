Imports DevExpress.XtraEditors


Namespace My
    Partial Friend Class MyApplication
            Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
                ' Logged before any dialog, so a record exists even if the dialog or the report
                ' upload fails.
                EventLog.WriteEntry(My.Application.Info.ProductName, "Application-level Unhandled Exception: " & e.Exception.Message)

                ' Once the main window is made, its own handler (frmMain.OnThreadException, hooked in
                ' frmMain.New) shows the error dialog and acts on it: on .NET Framework that hook takes
                ' the place of this one; under Mono this one runs too and would end the program.
                If My.Application.MainForm IsNot Nothing Then
                    e.ExitApplication = False
                    Exit Sub
                End If

                ' Handle application-level exception

                ' Check if the exception is related to user.config issue, usually after an upgrade to a new release and delete it
                ' Checking for inner exception type is better than checking for class name, which results an ambiguous reference with a namespace
                If Not e.Exception.InnerException Is Nothing And TypeOf e.Exception.InnerException Is System.Configuration.ConfigurationException Then
                    ' Shown before the file is deleted and the app closes, which is why it asks
                    ' the user to reopen the program.
                    DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " has detected a problem with the user settings file (user.config). " & My.Application.Info.ProductName & " will now reset all user settings back to their default values. None of your data will be deleted; this will only reset all user settings/preferences." & vbCrLf & vbCrLf & "Please try opening " & My.Application.Info.ProductName & " again.", "Error Reading User Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Get the path to user.config file
                    Dim strUserConfig As String = DirectCast(e.Exception.InnerException, System.Configuration.ConfigurationException).Filename

                    ' Delete the user.config file if it exists
                    If My.Computer.FileSystem.FileExists(strUserConfig) Then
                        ' If deletion fails the failure is only logged, so the corrupt settings
                        ' file stays in place and the same error can recur on the next start.
                        Try
                            My.Computer.FileSystem.DeleteFile(strUserConfig)
                        Catch ex As Exception
                            EventLog.WriteEntry(My.Application.Info.ProductName, "Could not delete corrupt user.config file: " & strUserConfig)
                        End Try
                    End If

                    ' Close the app
                    Windows.Forms.Application.Exit()
                    Exit Sub
                End If

                ' Otherwise, show an user-friendly message to be submitted to the development team for follow-up as needed
                Dim strMessage As String = "Application-level Exception occured in " & My.Application.Info.ProductName & " version " & My.Application.Info.Version.ToString() & Environment.NewLine & e.Exception.ToString()
                Dim result As DialogResult

                Using dlg As New dlgError
                    ' Includes Exception.ToString(), so the stack trace and inner exceptions are
                    ' shown and sent.
                    dlg.errorMessage = strMessage
                    result = dlg.ShowDialog()
                End Using

                ' Retry and Abort both submit the report; Abort then also exits below. Cancel
                ' exits without sending anything.
                If result = DialogResult.Retry Or result = DialogResult.Abort Then
                    Using myWebClient As New System.Net.WebClient()
                        Dim myParameters As New System.Collections.Specialized.NameValueCollection()

                        myParameters.Add("program", My.Application.Info.ProductName)
                        myParameters.Add("exception", strMessage)
                        myParameters.Add("exception_type", e.Exception.GetType.FullName)

                        ' A failed upload is swallowed so that sending the report cannot throw a
                        ' second exception from inside this handler.
                        Try
                            myWebClient.UploadValues(My.Settings.ErrorReportURL, "POST", myParameters)
                        Catch ex As Exception
                        End Try
                    End Using
                End If

                ' Only Abort and Cancel call Exit here. Retry, and any other dialog result, do
                ' not.
                If result = DialogResult.Abort Or result = DialogResult.Cancel Then
                    Windows.Forms.Application.Exit()
                End If
            End Sub

        ' This event is raised when a second instance is launched when only a single instance is allowed.
        ' The event handler is run in the first instance to handle the event.  By default, the main form of
        ' the application is shown.  This can be intercepted and modified in this method.
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Bring the frmMain to foreground
            e.BringToForeground = True

            ' Makes the main form visible again if it was hidden.
            MainForm.Show()
        End Sub
    End Class
End Namespace
