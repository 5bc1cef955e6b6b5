Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Activation and the licence checks, Check for updates, document library maintenance and the
''' account checks, through the program's own forms and modules against the server stand-ins
''' (stubs/Servers) on a free loopback port. The trial is in force: no licence number is ever given
''' by the licence stand-in.
''' </summary>
Public Class LicensingUpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, named with a fresh GUID so instances never
    ''' share files; it holds the served update files, the local document library and the database,
    ''' and Dispose deletes all of it recursively.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "lic-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The server is rooted here, so a file written under "documents/" or "program/" in this folder
    ''' answers the URLs that the constructor points the update settings at.
    ''' </summary>
    Private ReadOnly m_updates As String = Path.Combine(m_folder, "updates")
    ''' <summary>
    ''' This becomes the local document library through DocumentsPath; update and cleanup tests
    ''' compare or move the files written under it.
    ''' </summary>
    Private ReadOnly m_docs As String = Path.Combine(m_folder, "Documents")
    ''' <summary>
    ''' The server writes one line per request it handles into this writer; tests assert on that
    ''' text (for example "validate.php refused") to learn what reached the server.
    ''' </summary>
    Private ReadOnly m_serverLog As New StringWriter
    Private ReadOnly m_server As Servers.Host
    ''' <summary>
    ''' The trial start date lives in the program's global app-data folder, not in m_folder, so
    ''' Dispose has to delete it separately or later tests would inherit this test's trial age.
    ''' </summary>
    Private ReadOnly m_firstRunFile As String = Path.Combine(Utilities.GetTurboLawGlobalAppDataFolder(), "frd.dat")
    ''' <summary>
    ''' Holds the original value of every setting the constructor overwrites, keyed by setting name,
    ''' so that Dispose can put each one back.
    ''' </summary>
    Private ReadOnly m_savedSettings As New Dictionary(Of String, Object)

    ''' <summary>
    ''' The server must exist before the settings loop, because each URL is built from its BaseUrl.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(m_updates)
        ' Port 0 lets the server take any free loopback port; BaseUrl then carries that port, so
        ' no test relies on a fixed port.
        m_server = New Servers.Host(0, m_updates, m_serverLog)
        ' Each entry is "SettingName relative/path", split at its single space: the first part
        ' names the setting and the second is appended to BaseUrl, so "StatusURL
        ' subscription/status.php" sets StatusURL to BaseUrl & "subscription/status.php". Neither
        ' part may contain a space.
        For Each setting As String In {"LicenseServerURL license-management/", "StatusURL subscription/status.php", "BillingStatusURL billing/status.php",
                                       "UpdateCheckURL updates/documents.txt", "UpdateWebRoot updates/documents/",
                                       "UpdateProgramCheckURL updates/program/version.txt", "ProgramUpdateURL updates/program/branobex_update.exe",
                                       "ErrorReportURL error-reporting/submit.php", "UXReportURL uxreporting/submit.php"}
            ' The old value is saved before it is overwritten; reversing these two lines would
            ' save the server URL instead and leave it behind after Dispose.
            m_savedSettings(setting.Split(" "c)(0)) = BrimeVel.My.Settings(setting.Split(" "c)(0))
            BrimeVel.My.Settings(setting.Split(" "c)(0)) = m_server.BaseUrl & setting.Split(" "c)(1)
        Next
        ' DocumentsPath is a folder rather than a URL, so it is saved and set outside the loop,
        ' with the trailing backslash described in the comment below.
        m_savedSettings("DocumentsPath") = BrimeVel.My.Settings.DocumentsPath
        BrimeVel.My.Settings.DocumentsPath = m_docs & "\" ' as LoadSettings leaves it
        ' A zero-length file at the database path is handed to OpenDatabase, so each test's
        ' documents start from a file of its own rather than one shared with other tests.
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
        Utilities.isFirstRun() ' dit.dat: the starts below are not the first
        ' Ten days into the trial; the start-up check then leaves the product valid (StartTests)
        File.WriteAllText(m_firstRunFile, Date.Today.AddDays(-10).ToString)
        ' validproduct is shared static state, and the expired-trial test leaves it False, so each
        ' test sets it again before running.
        Licensing.validproduct = True
    End Sub

    ''' <summary>
    ''' Handlers are cleared first, then settings restored, then the server stopped and the database
    ''' closed, so that the files they use can be deleted last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program adds licence handlers and never removes them; those of disposed forms go here.
        For Each field As String In {"ActivationCompleteEvent", "ValidationCompleteEvent"}
            ' Sets the hidden backing delegate field of each Shared event (VB names it
            ' "<Event>Event") to Nothing through reflection, which drops every handler at once,
            ' including those of forms already disposed.
            GetType(Licensing).GetField(field, BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        Next
        For Each saved As KeyValuePair(Of String, Object) In m_savedSettings
            BrimeVel.My.Settings(saved.Key) = saved.Value
        Next
        ' The server is stopped before the folder it serves from is deleted.
        m_server.Dispose()
        ' The database is closed before Directory.Delete, so that the database file inside
        ' m_folder is released first.
        TL2Database.ForceCloseDatabase()
        ' This file sits outside m_folder, so the recursive delete below would not remove it.
        File.Delete(m_firstRunFile)
        Directory.Delete(m_folder, True)
    End Sub

#Region "Helpers"

    ''' <summary>Runs the message loop until done (the workers' completions arrive through it).</summary>
    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        ' The wait is capped at 60 seconds, so a completion that never comes fails the test here
        ' instead of hanging it.
        Dim limit As Date = Date.Now.AddSeconds(60)
        ' Background workers post their completion events to the UI thread, so those events only
        ' run while DoEvents processes the queue; the 20 ms sleep keeps the loop from spinning at
        ' full speed.
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' done is checked once more after the loop, so a completion that lands right at the
        ' deadline still passes; a timeout fails here.
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' Creates the parent folders, writes the text, then backdates the last-write time by daysOld
    ''' days (10 gives now minus 10 days), so that update tests can choose which copy is newer. It
    ''' returns the path for later assertions.
    ''' </summary>
    Private Shared Function WriteFile(ByVal file As String, ByVal text As String, ByVal daysOld As Integer) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
        IO.File.SetLastWriteTime(file, Date.Now.AddDays(-daysOld))
        Return file
    End Function

    Private Shared Function Docs(ByVal state As String, ByVal aop As String) As String()
        ' Names are sorted with the default string comparer, so expectations can be written in
        ' order whatever order the rows were saved in; duplicate names stay in the result, which
        ' the duplicate and reinstall tests rely on.
        Return Document.GetDocuments(state, aop, "").Cast(Of Document).Select(Function(d) d.documentFileName).OrderBy(Function(n) n).ToArray()
    End Function

    Private Shared Sub AddDoc(ByVal state As String, ByVal aop As String, ByVal name As String)
        ' Every call saves a new row, so calling it twice with the same name yields two documents
        ' with that name.
        Call New Document With {.state = state, .aop = aop, .formType = "Pleadings", .documentFileName = name, .fileType = "docx"}.SaveAsNew()
    End Sub

    ''' <summary>A module file: an SQLite file with a DocumentInfo table, one row per "state aop name".</summary>
    Private Shared Sub MakeModule(ByVal file As String, ParamArray rows As String())
        ' SQLite creates a missing database file but not its folder, so the folder is made first.
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using c As New SqliteConnection("Data Source=" & file & ";Version=3;")
            c.Open()
            ' Only state, area and name vary per row; the other columns are filled with constants
            ' in the INSERT below.
            Call New SqliteCommand("CREATE TABLE DocumentInfo (state TEXT, aop TEXT, formType TEXT, documentFileName TEXT, fileType TEXT, pc INTEGER, message TEXT, showMessage INTEGER)", c).ExecuteNonQuery()
            ' Each row is split at spaces into state, area and file name, so "MA Divorce
            ' Complaint" becomes state MA, area Divorce and name Complaint; names with spaces
            ' cannot be given this way.
            For Each row As String In rows
                Dim cmd As New SqliteCommand("INSERT INTO DocumentInfo VALUES (@s, @a, 'Pleadings', @n, 'docx', 0, '', 0)", c)
                cmd.Parameters.AddWithValue("@s", row.Split(" "c)(0))
                cmd.Parameters.AddWithValue("@a", row.Split(" "c)(1))
                cmd.Parameters.AddWithValue("@n", row.Split(" "c)(2))
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub

#End Region

#Region "Licence"

    ''' <summary>
    ''' A number enables Next and the server refuses it, yet the trial and its validity survive.
    ''' </summary>
    <Fact>
    Public Sub Activate_ANumberEnablesNext_TheServersRefusalOnTheFinishPage_TrialStays()
        Using dlg As New dlgActivate
            dlg.Show()
            ' The dialog is only ready once the wizard's cancel button reads "Continue Trial", so
            ' the test waits for that before checking the days-left text.
            Pump(Function() dlg.ActivationWizard.CancelText = "Continue Trial")
            Assert.Contains("20 days left", dlg.lblActivate.Text)
            ' Both a non-numeric entry and an empty one must leave Next disabled; only a numeric
            ' entry such as "12345" enables it.
            For Each entry As String In {"twelve", ""}
                dlg.txtLicenseNumber.Text = entry
                Assert.False(dlg.ActivationWizardStart.AllowNext)
            Next
            dlg.txtLicenseNumber.Text = "12345"
            Assert.True(dlg.ActivationWizardStart.AllowNext)
            ' Moving to the next page starts activation with the server, whose refusal puts the
            ' wizard on its finish page.
            dlg.ActivationWizard.SetNextPage()
            Pump(Function() dlg.ActivationWizard.SelectedPage Is dlg.ActivationWizardFinish)
            Assert.Equal("Activation Denied", dlg.ActivationWizardFinish.Text)
        End Using
        ' Checked after the dialog is disposed, once the request has certainly been logged.
        Assert.Contains("activate.php refused for license '12345'", m_serverLog.ToString())
        ' A refusal keeps the trial in force: the flag set in the constructor stays True and no
        ' licence number is stored.
        Assert.True(Licensing.validproduct)
        Assert.Equal(0, BrimeVel.My.Settings.LicenseNumber)
    End Sub

    <Fact>
    Public Sub AfterTheTrial_StartUpAndPeriodicChecks_KeepTheProductBlocked_StatusBarAndAboutSaySo()
        ' Backdates the trial start to one day past MaxDaysWithoutActivation, so the start-up
        ' check sees the trial as over.
        File.WriteAllText(m_firstRunFile, Date.Today.AddDays(-(BrimeVel.My.Settings.MaxDaysWithoutActivation + 1)).ToString)
        Using main As New frmMain
            ' Both answers are arranged before the check runs, because the activation dialog and
            ' the message box open while it is running.
            WhenShown(Of dlgActivate)(Sub(d) d.Close()) ' no number is entered
            WhenShown(Of Form)(Sub(box) box.Close(), "MessageBoxForm") ' "has not been activated"
            Run(main, "CheckLicenseStatus")
            Assert.False(Licensing.validproduct)
            ' 600000 ms is a 10-minute period for the recurring licence check.
            Assert.Equal(600000, main.tmrLicenseCheck.Interval)

            ' The timer's Tick handler is called directly instead of waiting 10 minutes for it to
            ' fire.
            Run(main, "tmrLicenseCheck_Tick", main, EventArgs.Empty)
            ' Validation is refused, so is the automatic re-activation that follows it
            Pump(Function() main.TLStatusBarText.Caption.EndsWith("(License Not Activated)") AndAlso Not Licensing.activationWorker.IsBusy)
            Assert.Contains("validate.php refused", m_serverLog.ToString())
            ' After validation is refused, the product stays blocked and the trial stays expired.
            Assert.False(Licensing.validproduct)
            Assert.True(Utilities.IsExpired(True))
        End Using
        ' The About dialog reads the same shared licence state after the main form is gone, so it
        ' shows the not-activated text.
        Using about As New dlgAbout
            about.Show()
            Assert.EndsWith("(Not Activated)", about.lblVersion.Text)
            Assert.Equal("No License Number Entered", about.lblLicenseStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AccountChecks_NotASubscriber_PastDueShowsTheWarning()
        ' For this number the account check reports subscription type 0.
        Assert.Equal(0, Utilities.GetSubscriptionType("(617) 555-0123"))
        Dim message As String = Nothing
        Using main As New frmMain
            WhenShown(Of dlgPastDueWarning)(Sub(d)
                                                 message = d.lblMessage.Text
                                                 d.Close()
                                             End Sub)
            ' The worker runs with the same number; its completion opens the past-due dialog
            ' through the message loop, so the test pumps until the handler has captured the
            ' dialog's text.
            main.AccountCheckWorker.RunWorkerAsync("(617) 555-0123")
            Pump(Function() message IsNot Nothing)
        End Using
        ' The text was copied before the dialog closed, so it can still be checked after the main
        ' form is disposed.
        Assert.Contains("billing-6175550123@example.com is past due", message)
    End Sub

    <Fact>
    Public Sub ErrorReportAndUxLog_AreSentToTheReportAddresses()
        ' The UX log sits in the current user's application-data folder; the worker deletes it
        ' after sending, which is what the pump waits for.
        Dim uxLog As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "uxdata.log")
        File.WriteAllText(uxLog, "event")
        Using main As New frmMain
            main.UXReportWorker.RunWorkerAsync()
            Pump(Function() Not File.Exists(uxLog)) ' sent, then deleted by the worker
            ' SendErrorReport is a non-public Shared method, so it is invoked through reflection
            ' with no target and no arguments; its post arrives later, so the server log is
            ' polled.
            main.GetType().GetMethod("SendErrorReport", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
            Pump(Function() m_serverLog.ToString().Contains("/error-reporting/submit.php"))
        End Using
        ' Both posts are checked against the server log once the main form has been disposed.
        Assert.Contains("POST received at /uxreporting/submit.php", m_serverLog.ToString())
        Assert.False(File.Exists(uxLog)) ' deleted once sent
    End Sub

#End Region

#Region "Updates"

    <Fact>
    Public Sub UpdateCheck_InTheTrial_OffersANewerProgramOnly_NoDocuments()
        ' The listing holds a document older and one newer than this computer's copies
        WriteFile(Path.Combine(m_updates, "documents/MA/Divorce/Pleadings/Older.docx"), "server", 10)
        ' The server copy of Newer is 0 days old against a 5-day-old local copy, while the server
        ' copy of Older is 10 days old against a 1-day-old local copy.
        WriteFile(Path.Combine(m_updates, "documents/MA/Divorce/Pleadings/Newer.docx"), "server", 0)
        WriteFile(Path.Combine(m_docs, "MA/Divorce/Pleadings/Older.docx"), "local", 1)
        WriteFile(Path.Combine(m_docs, "MA/Divorce/Pleadings/Newer.docx"), "local", 5)
        Dim offered As New List(Of String)
        For Each version As String In {"0.0.1", "99.0.1.2"}
            WriteFile(Path.Combine(m_updates, "program/version.txt"), version, 0)
            Dim result As RunWorkerCompletedEventArgs = Nothing
            ' The handler only records the completion's arguments; it is added before the run and
            ' removed after it, so the second pass is not seen by the first pass's handler on this
            ' shared worker.
            Dim done As RunWorkerCompletedEventHandler = Sub(s, e) result = e
            AddHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, done
            UpdateUtils.UpdateCheckWorker.RunWorkerAsync()
            Pump(Function() result IsNot Nothing)
            RemoveHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, done
            ' The worker's Result is an ArrayList of offer strings, and the offers of both passes
            ' are gathered here.
            offered.AddRange(CType(result.Result, ArrayList).Cast(Of String))
        Next
        Assert.EndsWith(" Program Update - Version 99.01 (Build 2)", Assert.Single(offered))
        ' The document listing is never fetched, so neither document is compared or offered.
        Assert.DoesNotContain("updates: listing sent", m_serverLog.ToString())
    End Sub

    <Fact>
    Public Sub CheckForUpdates_DownloadsTheNewerProgram_AndShowsWhatChanged()
        WriteFile(Path.Combine(m_updates, "program/version.txt"), "99.0.0.0", 0)
        WriteFile(Path.Combine(m_updates, "program/branobex_update.exe"), "installer", 0)
        ' An installer already left in the application-data folder must be replaced by the
        ' downloaded one, which the assertion after the Using checks by its contents.
        Dim installer As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
        File.WriteAllText(installer, "an earlier update")
        Dim changed As String() = Nothing
        Using update As New frmUpdate
            update.Show()
            ' The wizard reaches UpdatesPage only after the background check has completed.
            Pump(Function() update.UpdateWizardControl.SelectedPage Is update.UpdatesPage)
            ' Moving on downloads the installer; the finish page appears once the download is
            ' done.
            update.UpdateWizardControl.SetNextPage()
            Pump(Function() update.UpdateWizardControl.SelectedPage Is update.UpdateFinishPage)
            Assert.Equal("Update ready to be installed", update.UpdateFinishPage.Text)
            ' Arranged before the click, because the "what changed" form opens during the click
            ' handler.
            WhenShown(Of frmUpdated)(Sub(f)
                                         changed = CType(f.lstUpdated, ListBox).Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
                                         f.Close()
                                     End Sub)
            Run(update, "lnkViewUpdated_Click", update.lnkViewUpdated, EventArgs.Empty)
        End Using
        Assert.Equal("installer", File.ReadAllText(installer))
        File.Delete(installer) ' else the next start launches it
        ' Only the program update is listed as changed.
        Assert.Contains("Program Update - Version 99.0", Assert.Single(changed))
    End Sub

    <Fact>
    Public Sub LocalDocuments_AreNamedAsTheUpdateListingNamesThem()
        WriteFile(Path.Combine(m_docs, "MA/Divorce/Pleadings/Complaint.docx"), "local", 0)
        Dim local As New Dictionary(Of String, Date)
        ' The file is written with forward slashes, yet the key is relative to DocumentsPath and
        ' joined with backslashes, which is the form the update listing's names are expected to
        ' take.
        UpdateUtils.CreateLocalFileDictionary(local, BrimeVel.My.Settings.DocumentsPath, New DoWorkEventArgs(Nothing))
        Assert.Equal({"MA\Divorce\Pleadings\Complaint.docx"}, local.Keys)
    End Sub

#End Region

#Region "Document library"

    ''' <summary>
    ''' The first module holds a Divorce row and a Probate row. Each of the two runs replaces the
    ''' Divorce documents, leaving only Complaint, but only adds to Probate, so the old probate form
    ''' stays and Petition appears twice.
    ''' </summary>
    <Fact>
    Public Sub ReinstallAllDocuments_AModuleHoldingTwoAreas_ReplacesOnlyTheFirstAreasDocuments()
        AddDoc("MA", "Divorce", "Old divorce form")
        AddDoc("MA", "Probate", "Old probate form")
        MakeModule(Path.Combine(m_docs, "MA/Divorce/Tools/divorce.mdb"), "MA Divorce Complaint", "MA Probate Petition")
        ' This module has the same file name as the database opened in the constructor; its
        ' "Skipped" row never appears in the results.
        MakeModule(Path.Combine(m_docs, "MA/Divorce/Tools/branobex.mdb"), "MA Divorce Skipped")
        ' Running the dialog twice shows that Divorce documents are replaced rather than piled up,
        ' while Probate rows accumulate.
        For run As Integer = 1 To 2
            Using dlg As New dlgInstallModules
                Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            End Using
        Next
        Assert.Equal({"Complaint"}, Docs("MA", "Divorce"))
        Assert.Equal({"Old probate form", "Petition", "Petition"}, Docs("MA", "Probate"))
    End Sub

    <Fact>
    Public Sub InstallModule_CancelledWhileReading_KeepsTheOldDocuments()
        AddDoc("MA", "Divorce", "Old divorce form")
        Dim file As String = Path.Combine(m_docs, "MA/Divorce/Tools/divorce.mdb")
        MakeModule(file, "MA Divorce Complaint", "MA Divorce Answer")
        Using worker As New BackgroundWorker With {.WorkerSupportsCancellation = True}
            ' With cancellation supported, CancelAsync sets CancellationPending even though the
            ' worker never runs, so InstallModule finds a cancellation already pending when it
            ' begins reading.
            worker.CancelAsync()
            Utilities.InstallModule(file, worker)
        End Using
        Assert.Equal({"Old divorce form"}, Docs("MA", "Divorce"))
    End Sub

    <Fact>
    Public Sub DeleteDuplicates_KeepsOneOfEach()
        ' Two identical Complaint rows and one Answer row; the dialog must reduce Complaint to a
        ' single row and leave Answer alone.
        AddDoc("MA", "Divorce", "Complaint")
        AddDoc("MA", "Divorce", "Complaint")
        AddDoc("MA", "Divorce", "Answer")
        Using dlg As New dlgDeleteDuplicates
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        End Using
        Assert.Equal({"Answer", "Complaint"}, Docs("MA", "Divorce"))
    End Sub

    <Fact>
    Public Sub CleanUpOldDocuments_MovesFilesNoLongerInstalled()
        AddDoc("MA", "Divorce", "Complaint")
        ' Complaint has a document row, so its file must stay; Withdrawn.docx has none, so it is
        ' the one file moved.
        Dim kept As String = WriteFile(Path.Combine(m_docs, "MA/Divorce/Pleadings/Complaint.docx"), "x", 0)
        WriteFile(Path.Combine(m_docs, "MA/Divorce/Pleadings/Withdrawn.docx"), "x", 0)
        Dim oldForms As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Old TurboLaw Forms")
        ' The old-forms folder is emptied beforehand, so the file-list assertion sees only what
        ' this run moved.
        If Directory.Exists(oldForms) Then Directory.Delete(oldForms, True)
        Using dlg As New dlgCleanup
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        End Using
        Assert.True(File.Exists(kept))
        Assert.Equal({"Withdrawn.docx"}, Directory.GetFiles(oldForms).Select(Function(f) Path.GetFileName(f)))
        ' The dialog records that clean-up has finished in the settings.
        Assert.True(BrimeVel.My.Settings.CleanupHasFinished)
    End Sub

#End Region

End Class
