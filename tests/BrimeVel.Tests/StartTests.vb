Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports BranoBexDB
Imports BrimeVel
Imports Xunit

''' <summary>
''' The start of the main program and its licence trial, through the program's own code. The run's
''' home folder is its own (test.runsettings sets HOME); each test first puts back the state of a
''' machine where the program has not run yet, as far as the test needs it.
''' </summary>
Public Class StartTests

    Public Sub New()
        Directory.CreateDirectory(Environment.GetEnvironmentVariable("HOME"))
    End Sub

    ''' <summary>A computer with no licence number, not activated, on its first start.</summary>
    Private Shared Sub NoLicenceFirstStart()
        BrimeVel.My.Settings.LicenseNumber = 0
        BrimeVel.My.Settings.Activated = False
        For Each fileName As String In {"sz.dat", "dit.dat"}
            File.Delete(Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, fileName))
        Next
    End Sub

    <Fact>
    Public Sub FirstStart_DefaultSettings_OpenANewDatabaseInTheUsersDocuments()
        ' nothing saved yet: the paths at their defaults, no legacy registry values, no data folder
        For Each name As String In {"DocumentsPath", "CasesPath", "databaseFileName"}
            BrimeVel.My.Settings(name) = String.Empty
            Utilities.SaveOldSetting(name, String.Empty)
        Next
        BrimeVel.My.Settings.Save() ' the start's settings upgrade reads back what an earlier run saved
        Dim dataFolder As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex")
        If Directory.Exists(dataFolder) Then Directory.Delete(dataFolder, True)

        Using main As New frmMain
            ' frmMain_Load: settings upgrade, LoadSettings, skin, then the database is opened
            GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {EventArgs.Empty})
        End Using
        Assert.True(TL2Database.DatabaseReady)
        Assert.Equal(Path.Combine(dataFolder, "branobex.mdb"), TL2Database.DatabaseFileName)
        Assert.Equal(Path.Combine(dataFolder, "Cases") & "\", BrimeVel.My.Settings.CasesPath)
        Assert.Empty(TLCase.GetCases(True, ""))
        Assert.True(Directory.Exists(Path.Combine(dataFolder, "Documents")))
        ' Database > Backup right after the first start: the Cases folder is there to zip
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.OK
        Using backup As New dlgBackupProgress With {.casesBackupFile = Path.Combine(dataFolder, "c.zip"), .databaseBackupFile = Path.Combine(dataFolder, "d.zip")}
            Dim result As DialogResult = backup.ShowDialog()
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
            Assert.Equal(DialogResult.OK, result)
        End Using
    End Sub

    <Fact>
    Public Sub Trial_InForceUntilTrialPeriod_ThenExpired()
        NoLicenceFirstStart()
        Dim firstRunFile As String = Path.Combine(Utilities.GetTurboLawGlobalAppDataFolder(), "frd.dat")
        File.WriteAllText(firstRunFile, Date.Today.AddDays(-(BrimeVel.My.Settings.TrialPeriod - 1)).ToString)
        Assert.False(Utilities.IsExpired(True))
        File.WriteAllText(firstRunFile, Date.Today.AddDays(-BrimeVel.My.Settings.TrialPeriod).ToString)
        Assert.True(Utilities.IsExpired(True))
        File.Delete(firstRunFile)
    End Sub

    <Fact>
    Public Sub RefusedActivation_LeavesTheTrialState()
        NoLicenceFirstStart()
        ' The start-up check: no licence number, so the trial makes the product valid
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
            ' no message loop here: the worker reports on a pool thread
            SynchronizationContext.SetSynchronizationContext(Nothing)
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
