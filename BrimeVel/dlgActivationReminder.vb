''' <summary>
''' Shows a reminder that the product is not activated and hands the user's choice back through
''' DialogResult: Yes to activate now, No to postpone, Cancel to dismiss. Each click handler logs
''' the event by its own method name and the form name, sets the result, then closes. Load fills the
''' help path and the texts with the product name, and Shown swaps in the question icon.
''' </summary>
Public Class dlgActivationReminder

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
    ' The result is set before Close so that a caller using ShowDialog can read it after the
    ' dialog closes.
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub linkRegisterLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkActivateLater.Click
    Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
    Me.DialogResult = Windows.Forms.DialogResult.No
    Me.Close()
  End Sub

  Private Sub linkRegisterNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkActivateNow.Click
    Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
    Me.DialogResult = Windows.Forms.DialogResult.Yes
    Me.Close()
  End Sub

  Private Sub dlgActivationReminder_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
    ' The help file is found under the folder held in the ProgramPath setting.
    Me.myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "TurboLaw.chm")
    Me.lblSubTitle.Text = (My.Application.Info.ProductName & " has not been activated yet.")
    Me.linkActivateNow.Description = "Click here if you have a license for " & My.Application.Info.ProductName & _
        " and want to activate it now."
    Me.linkActivateLater.Description = "Click here if you don't want to activate " & My.Application.Info.ProductName & _
        " right now."
  End Sub

  Private Sub dlgActivationReminder_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
    Me.Icon = System.Drawing.SystemIcons.Question
  End Sub
End Class
