Imports System.IO
Imports BrimeVel
Imports Xunit

''' <summary>Rules of the DevExpress stand-in that a job of the program rests on, through the program's own forms.</summary>
Public Class StandInRuleTests

    ' A label with the default AutoSizeMode grows to its text, here inside a layout control: the trial
    ' offer set at run time has four lines, the last one telling the days left.
    <Fact>
    Public Sub ActivateDialog_TrialOffer_ShowsEveryLineDownToTheDaysLeft()
        Dim firstRunFile As String = Path.Combine(Utilities.GetTurboLawGlobalAppDataFolder(), "frd.dat")
        File.WriteAllText(firstRunFile, Date.Today.ToString)
        BrimeVel.My.Settings.LicenseNumber = 0
        Try
            Using dlg As New dlgActivate
                dlg.Show()
                Assert.EndsWith("days left in your trial period.)", dlg.lblActivate.Text)
                Assert.True(dlg.lblActivate.Height >= 4 * dlg.lblActivate.Font.Height)
            End Using
        Finally
            File.Delete(firstRunFile)
        End Try
    End Sub

End Class
