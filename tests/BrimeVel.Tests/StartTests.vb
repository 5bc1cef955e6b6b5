Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports BranoBexDB
Imports BrimeVel
Imports Xunit

''' <summary>Gives the run a clean home folder (test.runsettings sets HOME to it).</summary>
Public Class CleanHome
    Public Sub New()
        Dim home As String = Environment.GetEnvironmentVariable("HOME")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        Directory.CreateDirectory(home)
    End Sub
End Class

''' <summary>
''' The start of the main program and its licence trial, through the program's own code. One class,
''' so the tests run one after another on the program's shared settings and database.
''' </summary>
Public Class StartTests
    Implements IClassFixture(Of CleanHome)

    Private Shared Sub RaiseLoad(ByVal form As Form)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FirstStart_DefaultSettings_OpenANewDatabaseInTheUsersDocuments()
        Using main As New frmMain
            ' frmMain_Load: settings upgrade, LoadSettings, skin, then the database is opened
            RaiseLoad(main)
        End Using
        Dim dataFolder As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex")
        Assert.True(TL2Database.DatabaseReady)
        Assert.Equal(Path.Combine(dataFolder, "branobex.mdb"), TL2Database.DatabaseFileName)
        Assert.Equal(Path.Combine(dataFolder, "Cases") & "\", BrimeVel.My.Settings.CasesPath)
        Assert.Empty(TLCase.GetCases(True, ""))
    End Sub

    <Fact>
    Public Sub Trial_InForceUntilTrialPeriod_ThenExpired()
        Dim firstRunFile As String = Path.Combine(Utilities.GetTurboLawGlobalAppDataFolder(), "frd.dat")
        File.WriteAllText(firstRunFile, Date.Today.AddDays(-(BrimeVel.My.Settings.TrialPeriod - 1)).ToString)
        Assert.False(Utilities.IsExpired(True))
        File.WriteAllText(firstRunFile, Date.Today.AddDays(-BrimeVel.My.Settings.TrialPeriod).ToString)
        Assert.True(Utilities.IsExpired(True))
        File.Delete(firstRunFile)
    End Sub

    <Fact>
    Public Sub RefusedActivation_LeavesTheTrialState()
        ' The start-up check on a first run: no licence number, so the trial makes the product valid
        Using main As New frmMain
            main.GetType().GetMethod("CheckLicenseStatus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
        End Using
        Assert.True(Licensing.validproduct)

        ' dlgActivate's Next: the licence server (a setting, on this machine) does not activate it
        Dim result As Licensing.ActivationResult = Licensing.ActivationResult.Success
        Using finished As New ManualResetEvent(False)
            Dim handler As Licensing.ActivationCompleteEventHandler = Sub(r)
                                                                          result = r
                                                                          finished.Set()
                                                                      End Sub
            AddHandler Licensing.ActivationComplete, handler
            Licensing.activationWorker.RunWorkerAsync("12345")
            Assert.True(finished.WaitOne(60000))
            RemoveHandler Licensing.ActivationComplete, handler
        End Using
        Assert.NotEqual(Licensing.ActivationResult.Success, result)
        Assert.True(Licensing.validproduct)
        Assert.False(BrimeVel.My.Settings.Activated)
        Assert.Equal(0, BrimeVel.My.Settings.LicenseNumber)
        Assert.False(File.Exists(Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "sz.dat")))
    End Sub

End Class
