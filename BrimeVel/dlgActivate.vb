' Runs license activation through a wizard dialog. When the dialog is shown, it fills in the saved
' license number or reports the trial days left. Next on the start page is enabled only while the
' entered text is numeric. Entering the activating page starts the shared activation worker with
' that text and subscribes to its completion event. That event sets the finish page's image and
' wording, then moves the wizard there.
Imports DevExpress.XtraWizard

Public Class dlgActivate

    Private Sub ActivationWizard_SelectedPageChanged(ByVal sender As Object, ByVal e As WizardPageChangedEventArgs) Handles ActivationWizard.SelectedPageChanged

        If e.Page.Name = ActivationWizardActivating.Name Then
            ActivationWizard.CancelText = "Cancel"
            ' The worker starts only when it is not already busy, so revisiting this page during a
            ' running activation does not launch a second run.
            If Not Licensing.activationWorker.IsBusy Then
                AddHandler Licensing.ActivationComplete, AddressOf ActivationCompleted
                Licensing.activationWorker.RunWorkerAsync(txtLicenseNumber.Text)
            End If
        ElseIf e.Page.Name = ActivationWizardFinish.Name Then
            ActivationWizard.CancelText = "Cancel"
        End If

    End Sub

    Private Sub dlgActivate_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Help is looked up in a file under the configured program path.
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "TurboLaw.chm")

    End Sub

    Private Sub dlgActivate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim iTrialDays As Integer
        Dim iDaysLeft As Integer

        ' A stored number of zero means no license has been saved, so the trial countdown is shown
        ' instead.
        If My.Settings.LicenseNumber <> 0 Then
            txtLicenseNumber.Text = CStr(My.Settings.LicenseNumber)
        Else
            iTrialDays = CInt(DateDiff(DateInterval.Day, Utilities.GetFirstRunDate(), Date.Today))

            ' With a maximum of 30 days and a first run 29 days ago, 1 day is left and the
            ' singular wording is used. At 0 or fewer days, the label and button keep their
            ' designer text.
            iDaysLeft = My.Settings.MaxDaysWithoutActivation - iTrialDays

            If iDaysLeft > 0 Then

                If iDaysLeft = 1 Then
                    lblActivate.Text = String.Format("If you have a license number you can enter it below to activate TurboLaw." & vbCrLf & vbCrLf & "Otherwise, click 'Continue Trial' to continue using TurboLaw as a trial." & vbCrLf & "(You have {0} day left in your trial period.)", iDaysLeft)
                Else
                    lblActivate.Text = String.Format("If you have a license number you can enter it below to activate TurboLaw." & vbCrLf & vbCrLf & "Otherwise, click 'Continue Trial' to continue using TurboLaw as a trial." & vbCrLf & "(You have {0} days left in your trial period.)", iDaysLeft)
                End If
                ActivationWizard.CancelText = "Continue Trial"
            End If
        End If

    End Sub

    Private Sub ActivationCompleted(ByVal activationResults As Licensing.ActivationResult)

        ' Any result other than the three named ones falls through to a generic error message.
        Select Case activationResults
            Case Licensing.ActivationResult.Denied
                picFinish.Image = My.Resources.button_cancel_32
                ActivationWizardFinish.Text = "Activation Denied"
                lblFinishText.Text = "Your license could not be activated - either the license has been revoked or the license number is incorrect." & vbCrLf & vbCrLf & "Please check to make sure you are using the correct license number and that your account has not been suspended."
            Case Licensing.ActivationResult.Failure
                picFinish.Image = My.Resources.button_cancel_32
                ActivationWizardFinish.Text = "Activation Failed"
                lblFinishText.Text = "Your license could not be activated due to an error. Please contact TurboLaw tech support."
            Case Licensing.ActivationResult.Success
                picFinish.Image = My.Resources.agt_action_success_32
                ActivationWizardFinish.Text = "Activation Completed"
                lblFinishText.Text = "Your license has been activated successfully."
            Case Else
                picFinish.Image = My.Resources.button_cancel_32
                ActivationWizardFinish.Text = "Activation Error"
                lblFinishText.Text = "Your license could not be activated due to an error. Please contact TurboLaw tech support."
        End Select

        ' The finish page is selected only after its image and text are set, so it appears already
        ' showing the result.
        ActivationWizard.SelectedPage = ActivationWizardFinish

    End Sub

    Private Sub txtLicenseNumber_TextChanged(sender As Object, e As EventArgs) Handles txtLicenseNumber.TextChanged

        ' Empty text is not numeric, so clearing the box disables Next.
        ActivationWizardStart.AllowNext = IsNumeric(txtLicenseNumber.Text)

    End Sub

End Class
