' Warns the user that their Updates and Support subscription is about to expire or has expired,
' using the expiration date taken from the stored registration code. On show, the dialog closes at
' once if there is no code. Otherwise it picks a message from the remaining days and selects the
' first reminder interval. OK saves the chosen interval and today's date to settings, then closes.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgReminder

    Private Sub dlgReminder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = System.Drawing.SystemIcons.Warning
        Dim sRegistrationCode As String = Utilities.GetRegistrationCode()
        ' With no registration code the dialog closes before any text or settings are touched.
        If sRegistrationCode.Length = 0 Then
            Me.Close()
            Exit Sub
        End If

        Dim dExpirationDate As DateTime = TurboLawCode.extractDateFromCode(sRegistrationCode)
        ' DateDiff counts day boundaries from today to the expiration date. For example, expiring
        ' two days from today gives 2 and the plural message, while today or earlier gives 0 or
        ' less.
        Dim iDaysTilExpire As Integer = DateDiff(DateInterval.Day, DateTime.Today, dExpirationDate)     'remaining days on subscription
        If iDaysTilExpire > 1 Then
            lblReminder.Text = "This is a reminder that your subscription for Updates and Support will expire in " & iDaysTilExpire & " days. " & _
                "If you wish to continue to receive updates, as well as technical support, you must renew your subscription."
        ElseIf iDaysTilExpire = 1 Then
            lblReminder.Text = "This is a reminder that your subscription for Updates and Support will expire in " & iDaysTilExpire & " day. " & _
                "If you wish to continue to receive updates, as well as technical support, you must renew your subscription."
        Else    'expired subscription?
            ' This branch also covers a result of 0, so a subscription that ends today is reported
            ' as expired.
            picWarning.Visible = True
            lblReminder.Text = "This is a reminder that your subscription for Updates and Support has expired. " & _
                "You will not be able to obtain product updates, document updates, or technical support until you renew your subscription."
        End If

        ' Setting SelectedIndex raises SelectedIndexChanged, which sets the day/days label. The
        ' guard skips this when the list is empty.
        If cmbRemindInterval.Items.Count > 0 Then
            cmbRemindInterval.SelectedIndex = 0
        End If
    End Sub

    Private Sub linkBranoBex_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkBranoBex.LinkClicked
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)

        Try
            System.Diagnostics.Process.Start("http://www.productsite.example")
        Catch win32Ex As Win32Exception
            XtraMessageBox.Show("BranoBex could not open the URL: " + "http://www.productsite.example" + " due to the following error:" + vbNewLine + win32Ex.Message, "Error Opening URL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Only Win32Exception gets a message box; any other exception is rethrown unchanged.
            Throw
        End Try
    End Sub

    Private Sub cmbRemindInterval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRemindInterval.SelectedIndexChanged
        If cmbRemindInterval.SelectedItem Is Nothing Then
            Return
        Else
            ' Items are converted to Integer here, so only a value of exactly 1 gets the singular
            ' wording.
            If CType(cmbRemindInterval.SelectedItem, Integer) = 1 Then
                lblRemind2.Text = "day."
            Else
                lblRemind2.Text = "days."
            End If
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' With nothing selected, the stored interval keeps its previous value, but the date below
        ' is still saved.
        If cmbRemindInterval.SelectedItem Is Nothing Then
        Else
            My.Settings.reminderInterval = CType(cmbRemindInterval.SelectedItem, Integer)
        End If

        My.Settings.lastReminderDate = Date.Today

        Me.Close()
    End Sub
End Class
