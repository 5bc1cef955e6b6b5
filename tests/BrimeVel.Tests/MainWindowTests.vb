Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>
''' The main window's database, backup, network, firm and options jobs and the case navigator,
''' through the program's own forms and ribbon items on a database of their own under the run's home
''' folder (where the folder dialogs reach it). Message boxes are answered through
''' XtraMessageBox.Answerer and their captions recorded; modal forms are answered by a timer while the
''' code under test waits in them.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Settings that the constructor or any test changes. The constructor saves their values and
    ''' Dispose writes them back, so each test starts from the same settings and leaves them as it
    ''' found them. A setting a test changes but that is missing here carries over into the tests
    ''' that follow.
    ''' </summary>
    Private Shared ReadOnly Kept As String() = {"databaseFileName", "CasesPath", "lastBUFolder", "lastBackupDate", "tlNetwork",
        "WorkOffline", "NetworkPath", "MasterDatabase", "MasterCaseFolder", "ProgramPath", "BackupReminderInterval", "ShowInactiveCases",
        "CaseSortColumn", "CaseSortOrder", "autoUpdates", "updateReminder", "MySkinName", "ConflictOption"}
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own folder. The GUID in
    ''' "N" format is 32 hex digits without hyphens, so runs never share a folder.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "mw-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The database the constructor opens. Tests compare the open file and the settings against it
    ''' to show that a failed or refused job left it in place.
    ''' </summary>
    Private ReadOnly m_db As String = Path.Combine(m_folder, "branobex.mdb")
    ''' <summary>
    ''' Setting name to its value before the test, filled from Kept in the constructor.
    ''' </summary>
    Private ReadOnly m_kept As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Every timer made by WhenShown or a test. Dispose disposes them all, so a timer whose form
    ''' never came stops firing once the test is over.
    ''' </summary>
    Private ReadOnly m_timers As New List(Of Timer)
    ''' <summary>
    ''' Message box captions in the order the boxes were shown. Tests assert either the whole list,
    ''' which proves no other box appeared, or only its last entry.
    ''' </summary>
    Private ReadOnly m_messages As New List(Of String)

    ''' <summary>
    ''' The order matters. The settings point at the test folder before AddCase builds case folders
    ''' under CasesPath. The zero-byte database file exists before it is opened. The records are
    ''' saved only after it is open. The first case is active and the second inactive, so the
    ''' navigator's inactive filter has something to hide.
    ''' </summary>
    Public Sub New()
        For Each name As String In Kept
            m_kept(name) = BrimeVel.My.Settings(name)
        Next
        ' Network and offline are off, inactive cases are hidden, and the sort is column 0
        ' ascending, so list contents and order in the navigator tests start from a known state.
        BrimeVel.My.Settings.CasesPath = Path.Combine(m_folder, "Cases")
        BrimeVel.My.Settings.databaseFileName = m_db
        BrimeVel.My.Settings.tlNetwork = False
        BrimeVel.My.Settings.WorkOffline = False
        BrimeVel.My.Settings.ShowInactiveCases = False
        BrimeVel.My.Settings.CaseSortColumn = 0
        BrimeVel.My.Settings.CaseSortOrder = SortOrder.Ascending
        Directory.CreateDirectory(BrimeVel.My.Settings.CasesPath)
        ' Writes an empty byte array, creating a zero-length file or truncating an existing one.
        File.WriteAllBytes(m_db, {})
        TL2Database.OpenDatabase(m_db)
        ' The attorney's bboNum matches the aReference given to both cases in AddCase.
        Call New Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
        ' The tests rely on this case getting index 1 and the next one index 2: GetCase(1), the
        ' "1" case folder and the case_id/cReference values below.
        AddCase("Smith v. Jones", "General Litigation", True)
        AddCase("Adams v. Acme", "Personal Injury", False)
        ' Every box is answered without showing. An OK-only box gets OK, and any other button set
        ' gets Yes, so each confirmation is accepted. A test that needs another answer replaces
        ' Answerer, and Dispose clears it.
        XtraMessageBox.Answerer = Function(text, caption, buttons, icon)
                                      m_messages.Add(caption)
                                      Return If(buttons = MessageBoxButtons.OK, DialogResult.OK, DialogResult.Yes)
                                  End Function
    End Sub

    ''' <summary>
    ''' The answerer is cleared and the timers stopped before the database closes, so no late tick
    ''' or box acts on a closed database. The database is closed before the folder that holds its
    ''' file is deleted. The recursive delete also removes the case folders and backups made inside
    ''' m_folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        XtraMessageBox.Answerer = Nothing
        m_timers.ForEach(Sub(t) t.Dispose())
        TL2Database.ForceCloseDatabase()
        For Each name As String In Kept
            BrimeVel.My.Settings(name) = m_kept(name)
        Next
        Directory.Delete(m_folder, True)
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' c.index is read after Save, which assigns it. The folder follows CasesPath\state\aop\index,
    ''' the layout the backup, restore and network tests read files from.
    ''' </summary>
    Private Shared Sub AddCase(ByVal name As String, ByVal aop As String, ByVal active As Boolean)
        Dim c As New TLCase With {.caseName = name, .state = "MA", .aop = aop, .active = active, .aReference = "555", .cCreationDate = Date.Today}
        c.Save()
        Directory.CreateDirectory(Path.Combine(BrimeVel.My.Settings.CasesPath, "MA", aop, CStr(c.index)))
    End Sub

    ''' <summary>
    ''' The main window, shown without its start-up work (its Load and Shown: StartTests has those) and
    ''' with its error dialog unhooked, so that an exception fails the test instead.
    ''' </summary>
    Private Shared Function NewMain() As frmMain
        ' A new window, not the My.Forms default instance.
        Dim main As New frmMain
        ' The handlers are private instance methods, so both flags are needed to find them.
        Dim f As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' CreateDelegate builds a delegate on the same target and method as the one the form
        ' attached, and RemoveHandler removes a delegate that compares equal. If a handler were
        ' renamed, GetMethod would return Nothing and CreateDelegate would throw, failing every
        ' test at once.
        RemoveHandler Application.ThreadException, DirectCast([Delegate].CreateDelegate(GetType(Threading.ThreadExceptionEventHandler), main, GetType(frmMain).GetMethod("OnThreadException", f)), Threading.ThreadExceptionEventHandler)
        RemoveHandler main.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), main, GetType(frmMain).GetMethod("frmMain_Load", f)), EventHandler)
        RemoveHandler main.Shown, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), main, GetType(frmMain).GetMethod("frmMain_Shown", f)), EventHandler)
        ' Show, not ShowDialog, so the call returns and the test drives the window through its
        ' ribbon buttons.
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Runs act on the next visible form that matches (a modal dialog opened by the code under test);
    ''' one that never comes fails the test rather than leaving it waiting.
    ''' </summary>
    Private Sub WhenShown(Of T As Form)(ByVal act As Action(Of T), Optional ByVal match As Func(Of T, Boolean) = Nothing)
        ' A WinForms timer ticks on the UI thread. While the code under test waits in a
        ' ShowDialog, that dialog's message loop keeps delivering ticks, so the form can be acted
        ' on from inside the wait. WhenShown must therefore be called before the click that opens
        ' the dialog.
        Dim tmr As New Timer With {.Interval = 100}
        ' After about 60 s with no matching form, the wait ends with a timeout and the test cannot
        ' hang.
        Dim limit As Date = Date.Now.AddSeconds(60)
        m_timers.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 ' The Visible check skips forms that are closed but still listed
                                 ' in OpenForms. The match narrows the search when several open
                                 ' forms share a type, as with Form in the dialog helpers.
                                 Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (match Is Nothing OrElse match(x)))
                                 ' Stop comes before Throw, so the timeout is raised once and not
                                 ' on every later tick.
                                 If f Is Nothing AndAlso Date.Now > limit Then tmr.Stop() : Throw New TimeoutException(GetType(T).Name & " was not shown")
                                 If f Is Nothing Then Return
                                 ' Stopping before act matters. act may click a button that opens
                                 ' another modal dialog and blocks in it, and a running timer
                                 ' would call act again on the same form from inside that wait.
                                 tmr.Stop()
                                 act(f)
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Accepts the next folder dialog with the folder it opened on.</summary>
    Private Sub AcceptFolderDialog()
        ' A visible form with a button captioned "Make New Folder" is taken to be the folder
        ' dialog. OK accepts the folder it opened on, which is why tests set lastBUFolder or
        ' CasesPath first.
        WhenShown(Of Form)(Sub(f) Buttons(f).First(Function(b) b.Text = "OK").PerformClick(),
                           Function(f) Buttons(f).Any(Function(b) b.Text = "Make New Folder"))
    End Sub

    ''' <summary>Answers the next file dialog with this file.</summary>
    Private Sub AnswerFileDialog(ByVal fileName As String)
        WhenShown(Of Form)(Sub(f)
                               ' The file-name box is the first editable (DropDown) combo. Its
                               ' text is set, and then whichever of Open or Save the dialog has is
                               ' clicked.
                               Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                               Buttons(f).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                           End Sub, Function(f) f.GetType.DeclaringType Is GetType(CommonDialog) AndAlso Descendants(f).OfType(Of ComboBox).Any())
    End Sub

    ''' <summary>
    ''' Depth-first, each control before its children. The sequence is lazy, so it reflects the
    ''' controls at the moment it is enumerated.
    ''' </summary>
    Private Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    Private Shared Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        Return Descendants(c).OfType(Of Button)
    End Function

    ''' <summary>Lets a newly shown window raise Shown (it fills its lists there).</summary>
    Private Shared Sub Settle()
        ' Ten rounds of DoEvents with 10 ms sleeps take about 100 ms. That gives posted messages,
        ' such as a new form's Shown, a chance to run. It is a pause, not a guarantee.
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Private Shared Sub Finish(ByVal wizard As Form)
        ' The ampersand marks the mnemonic in the caption, so the match must include it.
        Buttons(wizard).First(Function(b) b.Text = "&Finish").PerformClick()
    End Sub

    Private Shared Function Names(ByVal list As ListView) As String()
        ' Item texts in display order, so an Assert.Equal on the array also checks the sort.
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    Private Shared Sub SelectItem(ByVal list As ListView, ByVal text As String)
        ' Clearing first leaves exactly one selected item. The prefix match takes the first item
        ' starting with text and throws if there is none.
        list.SelectedItems.Clear()
        list.Items.Cast(Of ListViewItem).First(Function(i) i.Text.StartsWith(text)).Selected = True
    End Sub

    Private Shared Function Nav(ByVal main As frmMain) As frmNav
        ' Settle lets a navigator just opened by a click fill its list. Single throws on zero or
        ' several navigators, so this also checks that a job did not open a second one.
        Settle()
        Return main.MdiChildren.OfType(Of frmNav).Single
    End Function

    Private Shared Function Stamp() As String
        ' Month-day-year without zero padding, so 1 March 2020 gives "(3-1-2020).zip". This is the
        ' naming the listing test writes by hand.
        Return String.Format("({0}-{1}-{2}).zip", Date.Today.Month, Date.Today.Day, Date.Today.Year)
    End Function

#End Region

#Region "Backup and restore"

    <Fact>
    Public Sub Backup_WritesTheTwoDatedZips_AndRestoreOpensTheRestoredDatabase()
        ' The backup folder. The memo file inside case 1's folder lets the round trip be checked
        ' by content.
        Dim bk As String = Path.Combine(m_folder, "bk")
        Directory.CreateDirectory(bk)
        File.WriteAllText(Path.Combine(m_folder, "Cases", "MA", "General Litigation", "1", "memo.txt"), "memo")
        ' The folder dialog opens on lastBUFolder, so AcceptFolderDialog chooses this folder.
        BrimeVel.My.Settings.lastBUFolder = bk
        Using main As frmMain = NewMain()
            ' The reminder date of an older install is read back at start; a backup sets it to today
            BrimeVel.My.Settings.lastBackupDate = Nothing
            Utilities.SaveOldSetting("backup", "3/1/2020")
            Run(main, "LoadSettings")
            ' A VB date literal is always month/day/year, so this is 1 March 2020 whatever the
            ' culture.
            Assert.Equal(#3/1/2020#, BrimeVel.My.Settings.lastBackupDate)
            ' Blanked so neither the backup below nor a later test reads the old date back.
            Utilities.SaveOldSetting("backup", "")

            AcceptFolderDialog()
            ' The click returns only after the folder dialog was answered and the backup ran.
            main.btnBackupBranoBex.PerformClick()
            Assert.Equal(Date.Today, BrimeVel.My.Settings.lastBackupDate)
            Using zip As New Ionic.Zip.ZipFile(Path.Combine(bk, "TurboLaw Cases Backup " & Stamp()))
                ' Only the start and the end of the entry path are checked. Whatever lies between
                ' "Cases/" and "/MA" is left open.
                Assert.Contains(zip.EntryFileNames, Function(n) n.StartsWith("Cases/") AndAlso n.EndsWith("/MA/General Litigation/1/memo.txt"))
            End Using
            Using zip As New Ionic.Zip.ZipFile(Path.Combine(bk, "TurboLaw Database Backup " & Stamp()))
                Assert.Contains("branobex.mdb", zip.EntryFileNames)
                Assert.Contains("usertemplates.sqlite", zip.EntryFileNames)
            End Using
            ' The backup leaves the database open.
            Assert.True(TL2Database.DatabaseReady)

            ' A case deleted after the backup is back once the set is restored (to My Documents\BranoBex)
            TLCase.GetCase(1).Delete()
            ' Three answers are queued before the click, one per dialog the restore opens in turn.
            ' Each timer waits for its own form, so the order they are queued in does not matter.
            ' Index 0 is the only set in the folder.
            AcceptFolderDialog()
            WhenShown(Of dlgSelectBackup)(Sub(d)
                                              d.lstBackupDates.SelectedIndex = 0
                                              d.btnOK.PerformClick()
                                          End Sub)
            WhenShown(Of dlgChooseRestoreLocation)(Sub(d) d.linkRestoreDefault.PerformClick())
            main.btnRestoreBranoBex.PerformClick()
            Dim restored As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex")
            ' The open database and the saved setting both move to the restored copy.
            Assert.Equal(Path.Combine(restored, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.Equal(TL2Database.DatabaseFileName, BrimeVel.My.Settings.databaseFileName)
            ' GetCases(True, "") is read here as including inactive cases, so both names must be
            ' present, sorted to ignore list order.
            Assert.Equal({"Adams v. Acme", "Smith v. Jones"}, TLCase.GetCases(True, "").Cast(Of TLCase).Select(Function(c) c.caseName).OrderBy(Function(n) n))
            Assert.Equal("memo", File.ReadAllText(Path.Combine(restored, "Cases", "MA", "General Litigation", "1", "memo.txt")))
            Assert.Equal("Restore Complete", m_messages.Last)
            ' The restore leaves exactly one navigator.
            Assert.Equal(1, main.MdiChildren.OfType(Of frmNav).Count)
        End Using
    End Sub

    <Fact>
    Public Sub Restore_OfASetWithoutItsDatabaseZip_IsRefused()
        Dim bk As String = Path.Combine(m_folder, "bk")
        Directory.CreateDirectory(bk)
        ' A cases zip with no matching database zip of the same date.
        Using zip As New Ionic.Zip.ZipFile
            zip.AddDirectory(Path.Combine(m_folder, "Cases"), "Cases")
            zip.Save(Path.Combine(bk, "TurboLaw Cases Backup " & Stamp()))
        End Using
        BrimeVel.My.Settings.lastBUFolder = bk
        Using main As frmMain = NewMain()
            AcceptFolderDialog()
            WhenShown(Of dlgSelectBackup)(Sub(d)
                                              d.lstBackupDates.SelectedIndex = 0
                                              d.btnOK.PerformClick()
                                          End Sub)
            ' No restore-location answer is queued. The refusal comes before that dialog, and a
            ' dialog that did open would have nothing to close it.
            main.btnRestoreBranoBex.PerformClick()
        End Using
        ' The exact list proves the refusal was the only box, including while the window closed at
        ' the end of Using.
        Assert.Equal({"Missing Backup File"}, m_messages)
        Assert.Equal(m_db, TL2Database.DatabaseFileName)
        Assert.Equal(m_db, BrimeVel.My.Settings.databaseFileName)
    End Sub

    <Fact>
    Public Sub Restore_ListsASetByTheDateInItsNames_NotByTheFilesWriteDate()
        Dim bk As String = Path.Combine(m_folder, "bk")
        Directory.CreateDirectory(bk)
        For Each kind As String In {"Cases", "Database"}
            ' The content is not a zip. Listing reads only the file names, and Cancel below stops
            ' before any file is opened.
            File.WriteAllText(Path.Combine(bk, "TurboLaw " & kind & " Backup (3-1-2020).zip"), "zip") ' copied today
        Next
        BrimeVel.My.Settings.lastBUFolder = bk
        Dim listed As String() = Nothing
        Using main As frmMain = NewMain()
            AcceptFolderDialog()
            WhenShown(Of dlgSelectBackup)(Sub(d)
                                              listed = d.lstBackupDates.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray
                                              d.btnCancel.PerformClick()
                                          End Sub)
            main.btnRestoreBranoBex.PerformClick()
        End Using
        ' Only one entry, taken from the names. The files' write date, today, is not listed.
        Assert.Equal({"3-1-2020"}, listed)
    End Sub

    <Fact>
    Public Sub RestoreProgress_Cancel_ClosesTheDialogAtOnce()
        Dim notAZip As String = Path.Combine(m_folder, "cases.zip")
        ' The worker fails on this file and shows an error box on its own thread, through the same
        ' Answerer.
        File.WriteAllText(notAZip, "no zip")
        Dim result As DialogResult
        Using gate As New Threading.ManualResetEventSlim
            ' The worker waits in its error message while Cancel is clicked
            XtraMessageBox.Answerer = Function(text, caption, buttons, icon)
                                          ' The box stays open until the UI has clicked Cancel.
                                          ' The 30 s bound releases the worker even if Set is
                                          ' never reached.
                                          gate.Wait(30000)
                                          Return DialogResult.OK
                                      End Function
            Using d As New dlgRestoreProgress With {.casesBackupFile = notAZip, .databaseBackupFile = notAZip, .restoreFolder = m_folder}
                WhenShown(Of dlgRestoreProgress)(Sub(f)
                                                     f.btnCancel.PerformClick()
                                                     ' DialogResult is read straight after the click
                                                     ' while the worker is still blocked, so Cancel must
                                                     ' close the dialog without waiting for the worker.
                                                     result = f.DialogResult
                                                     gate.Set()
                                                 End Sub)
                d.ShowDialog()
                ' The dialog is disposed only after the worker has finished. Settle pumps messages
                ' so the worker's completion, which runs on the UI thread, can be delivered.
                While d.RestoreWorker.IsBusy
                    Settle()
                End While
            End Using
        End Using
        Assert.Equal(DialogResult.Cancel, result)
    End Sub

#End Region

#Region "Databases and network"

    <Fact>
    Public Sub OpenDatabase_SwitchesFromTheOpenOne_RecentListRepairAndStatus()
        ' A second valid database holding one case of its own, and a file at bad that is text, not
        ' a database.
        Dim other As String = Path.Combine(m_folder, "other", "branobex.mdb")
        Dim bad As String = Path.Combine(m_folder, "bad", "branobex.mdb")
        Directory.CreateDirectory(Path.GetDirectoryName(bad))
        File.WriteAllText(bad, "no database")
        Directory.CreateDirectory(Path.GetDirectoryName(other))
        File.WriteAllBytes(other, {})
        TL2Database.OpenDatabase(other)
        Call New TLCase With {.caseName = "Other case", .state = "MA", .aop = "Personal Injury", .cCreationDate = Date.Today}.Save()
        ' Back on the test database, so the window starts on m_db and the switches below can be
        ' told apart.
        TL2Database.OpenDatabase(m_db)
        Using main As frmMain = NewMain()
            ' Puts m_db in the recent list so it is there to go back to.
            Run(main, "AddToMRUList", m_db)
            ' Opens the navigator, which must follow each switch.
            main.btnCases.PerformClick()
            ' A file that is no database: the open one stays
            AnswerFileDialog(bad)
            main.btnOpenDatabase.PerformClick()
            Assert.Equal({"Error Opening Database"}, m_messages)
            ' Both the open file and the setting stay on m_db after the failed open.
            Assert.Equal(m_db, TL2Database.DatabaseFileName)
            Assert.Equal(m_db, BrimeVel.My.Settings.databaseFileName)

            AnswerFileDialog(other)
            main.btnOpenDatabase.PerformClick()
            Assert.Equal(other, TL2Database.DatabaseFileName)
            ' The path is also written to the old-style setting store.
            Assert.Equal(other, Utilities.GetOldSetting("databaseFileName"))
            ' CasesPath follows the database: m_folder\other\branobex.mdb gives
            ' m_folder\other\Cases.
            Assert.Equal(Path.Combine(m_folder, "other", "Cases"), BrimeVel.My.Settings.CasesPath)
            Assert.Equal({"Other case"}, Names(Nav(main).lstCases))

            ' The recent list goes back to the first, newest first
            Dim recent As BarItem() = main.BarOpenRecentItem.ItemLinks.Cast(Of BarItemLink).Select(Function(l) l.Item).ToArray
            ' Each recent item keeps its path in Tag. The newest is first, so the file just opened
            ' comes before m_db.
            Assert.Equal({other, m_db}, recent.Take(2).Select(Function(i) CStr(i.Tag)))
            recent(1).PerformClick()
            Assert.Equal(m_db, TL2Database.DatabaseFileName)
            ' Only the active case shows, since inactive cases are still hidden.
            Assert.Equal({"Smith v. Jones"}, Names(Nav(main).lstCases))
            ' A recent file that fails (here one deleted since) leaves the settings (and so Status below) on the open one
            File.Delete(bad)
            ' bad becomes the newest entry, so ItemLinks(0) below opens it.
            Run(main, "AddToMRUList", bad)
            main.BarOpenRecentItem.ItemLinks(0).Item.PerformClick()
            Assert.Equal({"Error Opening Database", "Error Opening Database"}, m_messages)
            ' The failed open leaves no file behind.
            Assert.False(File.Exists(bad))

            ' Repair runs on m_db, the database still open.
            main.btnRepairDatabase.PerformClick()
            Assert.Equal("Repair/Verify Complete", m_messages.Last)
            Dim status As String = Nothing
            WhenShown(Of dlgDBInfo)(Sub(d)
                                        status = d.txtInfo.Text
                                        d.btnClose.PerformClick()
                                    End Sub)
            main.btnStatus.PerformClick()
            Assert.Contains("Database is currently OPEN", status)
            ' The status text names m_db, showing the failed recent open changed neither the open
            ' file nor the settings.
            Assert.Contains("Database file name: " & m_db, status)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigureForNetwork_WorkOfflineAndOnline_ThenStandAlone()
        Dim net As String = Path.Combine(m_folder, "net")
        Dim refused As Boolean
        Directory.CreateDirectory(net)
        Using main As frmMain = NewMain()
            ' One act does both tries. The first Finish with a missing folder must leave the
            ' wizard open, and refused records that before the second try.
            WhenShown(Of frmNetwork)(Sub(w)
                                         w.linkNetwork.PerformClick()
                                         w.txtFolder.Text = Path.Combine(m_folder, "missing") ' no such folder: Finish refuses
                                         Finish(w)
                                         refused = w.Visible
                                         w.txtFolder.Text = net
                                         w.chkCopyFiles.Checked = True
                                         Finish(w)
                                     End Sub)
            main.btnConfigureForNetwork.PerformClick()
            Assert.True(refused)
            ' The database now lives in the network folder, and the case folders were copied
            ' there.
            Assert.Equal(Path.Combine(net, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.True(BrimeVel.My.Settings.tlNetwork)
            Assert.True(Directory.Exists(Path.Combine(net, "Cases", "MA", "General Litigation", "1")))

            ' Offline with the first case only: a local copy of the database and of that case's folder
            Dim memo As String = Path.Combine("Cases", "MA", "General Litigation", "1", "memo.txt")
            ' Written to the network copy of case 1's folder, so going offline has a document to
            ' copy.
            File.WriteAllText(Path.Combine(net, memo), "memo")
            WhenShown(Of dlgChooseCases)(Sub(d)
                                             ' Only the first case is checked, so only its folder
                                             ' may be copied locally.
                                             d.lstCases.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Smith v. Jones").Checked = True
                                             d.btnContinue.PerformClick()
                                         End Sub)
            main.btnWorkOffline.PerformClick()
            Assert.True(BrimeVel.My.Settings.WorkOffline)
            ' The fixed offline location under the user's application data folder.
            Dim local As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "local")
            Assert.Equal(Path.Combine(local, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.True(Directory.Exists(Path.Combine(local, "Cases", "MA", "General Litigation", "1")))
            ' The unchecked case (index 2) has no local folder.
            Assert.False(Directory.Exists(Path.Combine(local, "Cases", "MA", "Personal Injury", "2")))
            ' A document changed offline replaces the network one when going back online ("ask" copies it)
            File.WriteAllText(Path.Combine(local, memo), "offline memo")
            BrimeVel.My.Settings.ConflictOption = "ask"
            main.btnWorkOffline.PerformClick()
            Assert.False(BrimeVel.My.Settings.WorkOffline)
            Assert.Equal(Path.Combine(net, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.Equal("offline memo", File.ReadAllText(Path.Combine(net, memo)))
            ' The exact list shows that going online raised no box through the answerer beyond
            ' these two.
            Assert.Equal({"Working Offline", "Working Online"}, m_messages)

            ' Stand-alone goes back to the data folder in My Documents
            Dim standAlone As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex")
            ' The test prepares the data folder with a Cases folder and a copy of the current
            ' database, so the stand-alone switch has a database to open.
            Directory.CreateDirectory(Path.Combine(standAlone, "Cases"))
            File.Copy(Path.Combine(net, "branobex.mdb"), Path.Combine(standAlone, "branobex.mdb"), True)
            WhenShown(Of frmNetwork)(Sub(w) w.linkStandAlone.PerformClick())
            main.btnConfigureForNetwork.PerformClick()
            Assert.False(BrimeVel.My.Settings.tlNetwork)
            Assert.Equal(Path.Combine(standAlone, "branobex.mdb"), TL2Database.DatabaseFileName)
        End Using
    End Sub

#End Region

#Region "Firm, parties and consultations"

    <Fact>
    Public Sub MyFirmAndWelcomeWizard_SaveTheFirmAndItsAttorneys()
        ' A case-level attorney in case 1 with the firm attorney's name and number. The last
        ' assertion shows it gets the firm's name once the firm is saved.
        Call New GenLit.MA.Attorney With {.fullName = "Ann Lee", .bboNum = "555", .case_id = 1}.Save()
        Dim noBboRefused, noBboAddDisabled As Boolean
        Using main As frmMain = NewMain()
            ' My Firm opens as an MDI child, not as a dialog, so it is found among MdiChildren
            ' after Settle.
            main.btnMyFirm.PerformClick()
            Settle()
            Dim firm As frmMyFirm = main.MdiChildren.OfType(Of frmMyFirm).Single
            firm.txtFirmName.Text = "Lee & Park"
            firm.txtFirmCity.Text = "Boston"
            firm.cmbFirmState.SelectedItem = "MA"
            firm.btnSaveFirm.PerformClick()
            WhenShown(Of dlgAttorney)(Sub(d)
                                          d.txtAttorneyName.Text = "Bo Park"
                                          ' DialogResult None means the dialog stayed open, so the
                                          ' save was refused.
                                          d.btnSave.PerformClick() ' no BBO number: not saved
                                          noBboRefused = d.DialogResult = DialogResult.None
                                          d.txtAttorneyBBO.Text = "777"
                                          d.btnSave.PerformClick()
                                      End Sub)
            firm.btnAddAttorney.PerformClick()
            ' Entries read "name (number)", sorted because list order is not checked.
            Assert.Equal({"Ann Lee (555)", "Bo Park (777)"}, Names(firm.lstAttorneys).OrderBy(Function(n) n))

            WhenShown(Of frmWelcome)(Sub(w)
                                         w.txtAttorneyName.Text = "Cy Young"
                                         ' With no number entered yet, Add is disabled.
                                         noBboAddDisabled = Not w.btnAddAttorney.Enabled
                                         w.txtAttorneyBBO.Text = "888"
                                         w.btnAddAttorney.PerformClick()
                                         ' Pages are moved by index: 1 is the firm page and 2 the
                                         ' page with the update choice.
                                         w.WelcomeWizardControl.SelectedPageIndex = 1 ' the firm page
                                         w.txtFirmZip.Text = "02110"
                                         w.WelcomeWizardControl.SelectedPageIndex = 2
                                         w.radioNotAutomatic.Checked = True
                                         Finish(w)
                                     End Sub)
            main.btnWelcomeWizard.PerformClick()
        End Using
        Assert.True(noBboRefused)
        Assert.True(noBboAddDisabled)
        Dim saved As FirmInfo = FirmInfo.GetFirm
        ' The state chosen as "MA" is stored with its full name as well.
        Assert.Equal({"Lee & Park", "Boston", "Massachusetts", "02110"}, {saved.name, saved.city, saved.stateFull, saved.zip})
        ' The first attorney, the one from the dialog and the one from the wizard.
        Assert.Equal(3, Attorney.GetAttorneys.Count)
        ' Set by the wizard's not-automatic choice.
        Assert.False(BrimeVel.My.Settings.autoUpdates)
        ' The firm's attorney in a case gets the firm's name and address
        Assert.Equal("Lee & Park", CType(GenLit.MA.Attorney.GetAttorneys(0), GenLit.MA.Attorney).firmName)
    End Sub

    <Fact>
    Public Sub ManageParties_EditsAPartyAndAnAttorney_AndBlanksAWorkersCompAttorney()
        ' cReference "1" places the person in case 1.
        Call New GenLit.MA.Person With {.firstName = "John", .lastName = "Smith", .glType = "Plaintiff", .cReference = "1"}.Save()
        ' A workers' comp employee in case 2 whose attorney is held in fields of the employee
        ' record.
        Dim employee As New WorkersComp.MA.Employee With {.firstName = "Eve", .lastName = "Stone", .aFullName = "Carl Counsel", .aFirm = "C & C", .case_id = 2}
        employee.Save()
        Using main As frmMain = NewMain()
            main.btnManageParties.PerformClick()
            Settle()
            Dim parties As frmParties = main.MdiChildren.OfType(Of frmParties).Single
            ' The list shows persons as "Last, First" and that attorney as an entry of its own.
            Assert.Equal({"Carl Counsel", "Smith, John", "Stone, Eve"}, Names(parties.lstParties).OrderBy(Function(n) n))

            SelectItem(parties.lstParties, "Smith, John")
            WhenShown(Of dlgEditParty)(Sub(d)
                                           d.txtSSN.Text = "123-45-6789"
                                           d.btnSave.PerformClick()
                                       End Sub)
            parties.btnEditParty.PerformClick()
            ' Selecting the attorney entry makes the same Edit button open the attorney dialog,
            ' not the party dialog.
            SelectItem(parties.lstParties, "Carl Counsel")
            WhenShown(Of dlgEditAttorney)(Sub(d)
                                              d.txtName.Text = "Carla Counsel"
                                              d.btnSave.PerformClick()
                                          End Sub)
            parties.btnEditParty.PerformClick()
            ' Renaming the attorney writes back into the employee's aFullName.
            Assert.Equal("Carla Counsel", WorkersComp.MA.Employee.GetPerson(employee.id).aFullName)

            ' Deleting a workers' comp attorney blanks it; the employee keeps her own name
            SelectItem(parties.lstParties, "Carla Counsel")
            WhenShown(Of dlgConfirmDelete)(Sub(d) d.btnDelete.PerformClick())
            parties.btnDeleteParty.PerformClick()
            ' After the delete the list keeps both persons and loses only the attorney entry.
            Assert.Equal({"Smith, John", "Stone, Eve"}, Names(parties.lstParties).OrderBy(Function(n) n))
        End Using
        Dim stored As WorkersComp.MA.Employee = WorkersComp.MA.Employee.GetPerson(employee.id)
        Assert.Equal({"", "Eve", "Stone"}, {stored.aFullName, stored.firstName, stored.lastName})
        ' The SSN entered in the party dialog was saved to case 1's person.
        Assert.Equal("123-45-6789", CType(GenLit.MA.Person.GetPeople(1)(0), GenLit.MA.Person).ssn)
    End Sub

    <Fact>
    Public Sub ManageParties_DeletingAWorkersCompParty_BlanksItAndKeepsItsAttorney()
        ' As above but with no firm: deleting the employee, not her attorney.
        Dim employee As New WorkersComp.MA.Employee With {.firstName = "Eve", .lastName = "Stone", .aFullName = "Carl Counsel", .case_id = 2}
        employee.Save()
        Using main As frmMain = NewMain()
            main.btnManageParties.PerformClick()
            Settle()
            Dim parties As frmParties = main.MdiChildren.OfType(Of frmParties).Single
            SelectItem(parties.lstParties, "Stone, Eve")
            WhenShown(Of dlgConfirmDelete)(Sub(d) d.btnDelete.PerformClick())
            parties.btnDeleteParty.PerformClick()
            ' The attorney entry remains, since the record still holds the attorney's name.
            Assert.Equal({"Carl Counsel"}, Names(parties.lstParties))
        End Using
        ' The delete confirmation is its own dialog, so no message box was shown at all.
        Assert.Empty(m_messages)
        Dim stored As WorkersComp.MA.Employee = WorkersComp.MA.Employee.GetPerson(employee.id)
        ' The employee's names are blanked, but the record survives with its attorney.
        Assert.Equal({"", "", "Carl Counsel"}, {stored.firstName, stored.lastName, stored.aFullName})
    End Sub

    <Fact>
    Public Sub ConsultationList_AddsWithNameAndSsnOnly_AndRemoves()
        Using main As frmMain = NewMain()
            WhenShown(Of dlgConsultationList)(Sub(d)
                                                  d.txtName.Text = "Carl Green"
                                                  ' Add needs both a name and an SSN.
                                                  d.btnAdd.PerformClick() ' no SSN: not added
                                                  d.txtSSN.Text = "111-22-3333"
                                                  d.btnAdd.PerformClick()
                                                  d.txtName.Text = "Dana White"
                                                  d.txtSSN.Text = "444-55-6666"
                                                  d.btnAdd.PerformClick()
                                                  SelectItem(d.lstConsult, "Carl Green")
                                                  ' A nested wait inside act works because the outer
                                                  ' timer stopped before act. The new timer ticks
                                                  ' inside the confirm dialog that btnRemove opens.
                                                  WhenShown(Of dlgConfirmDelete)(Sub(c) c.btnDelete.PerformClick())
                                                  d.btnRemove.PerformClick()
                                                  d.btnClose.PerformClick()
                                              End Sub)
            main.btnConsultationList.PerformClick()
        End Using
        ' Only the second entry remains, showing both the refused add and the removal.
        Assert.Equal({"Dana White 444-55-6666"}, ConsultationData.GetConsultations.Cast(Of ConsultationData).Select(Function(c) c.name & " " & c.ssn))
    End Sub

#End Region

#Region "Options, help and exit"

    <Fact>
    Public Sub OptionsUpdateOptionsAboutAndTexts_ThenExitSavesTheSettings()
        Dim version As String = Nothing
        Using main As frmMain = NewMain()
            Dim handle As IntPtr = main.Handle
            ' Options: a pre-printed letterhead and the reminder; Cancel keeps them, and a changed skin is applied
            WhenShown(Of dlgOptions)(Sub(d)
                                         ' The letterhead space is later read back from FirmInfo's
                                         ' webpage field as the text "1.25".
                                         d.radioPrePrintedLetterhead.Checked = True
                                         d.udLetterheadSpace.Value = 1.25D
                                         d.udBackupReminderInterval.Value = 14
                                         d.btnOK.PerformClick()
                                     End Sub)
            main.btnOptionsSettings.PerformClick()
            ' Changed between the two dialogs, so the cancelled dialog is what applies the skin.
            BrimeVel.My.Settings.MySkinName = "Blue"
            WhenShown(Of dlgOptions)(Sub(d)
                                         d.radioNoLetterhead.Checked = True
                                         d.udBackupReminderInterval.Value = 3
                                         d.btnCancel.PerformClick()
                                     End Sub)
            main.btnOptionsSettings.PerformClick()
            ' Cancel kept the first dialog's letterhead and interval.
            Assert.Equal("1.25", FirmInfo.GetFirm.webpage)
            Assert.Equal(14, BrimeVel.My.Settings.BackupReminderInterval)
            Assert.Equal("Blue", main.MainDefaultLookAndFeel.LookAndFeel.SkinName)

            ' Update options, reached by the Updates group's caption button
            BrimeVel.My.Settings.autoUpdates = True
            WhenShown(Of dlgUpdateOptions)(Sub(d)
                                               d.radioNotAutomatic.Checked = True
                                               d.chkUpdateReminder.Checked = False
                                               d.btnOK.PerformClick()
                                           End Sub)
            ' The ribbon group's caption button handler is called directly, as the button cannot
            ' be clicked like a bar item.
            Run(main.RibbonPageGroupUpdates, "OnCaptionButtonClick")
            Assert.False(BrimeVel.My.Settings.autoUpdates)
            Assert.False(BrimeVel.My.Settings.updateReminder)

            WhenShown(Of dlgAbout)(Sub(d)
                                       version = d.lblVersion.Text
                                       d.btnOK.PerformClick()
                                   End Sub)
            main.btnAbout.PerformClick()
            ' Setting a My.Forms default instance to Nothing disposes it, so a later use builds a
            ' fresh one.
            BrimeVel.My.Forms.dlgAbout = Nothing

            ' What's New and the licence from the program folder (shipped next to the program); a missing file is reported
            BrimeVel.My.Settings.ProgramPath = m_folder
            main.btnWhatsNew.PerformClick()
            Assert.Equal("File Not Found", m_messages.Last)
            ' The test run's own folder, which holds the shipped files.
            BrimeVel.My.Settings.ProgramPath = AppDomain.CurrentDomain.BaseDirectory
            main.btnWhatsNew.PerformClick()
            main.btnLicenseAgreement.PerformClick()
            Assert.Equal({"What's New: What's New in BranoBex", "License Agreement: BranoBex License Agreement"},
                         main.MdiChildren.OfType(Of frmText).Select(Function(t) t.Text & ": " & t.rtxtText.Lines(0)))

            ' Exit closes the database, records the database file in the old setting and saves the
            ' settings.
            main.btnExit.PerformClick()
        End Using
        Assert.StartsWith("Version ", version)
        Assert.False(TL2Database.DatabaseReady)
        Assert.Equal(m_db, Utilities.GetOldSetting("databaseFileName"))
        ' Reload replaces the in-memory values with the saved ones, so these assertions prove the
        ' values were stored and not only set.
        BrimeVel.My.Settings.Reload()
        Assert.Equal("Blue", BrimeVel.My.Settings.MySkinName)
        Assert.Equal(14, BrimeVel.My.Settings.BackupReminderInterval)
    End Sub

    <Fact>
    Public Sub AnErrorOnTheWindowThread_TryToContinue_GoesOn_WithTheMainWindowsDialogAlone()
        Dim shown As New List(Of String)
        ' Unlike WhenShown, this timer keeps running and answers every error dialog that is
        ' visible and not yet answered. m_timers lets Dispose stop it.
        Dim tmr As New Timer With {.Interval = 100}
        m_timers.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 For Each d As MoveTurboLaw.dlgError In Application.OpenForms.OfType(Of MoveTurboLaw.dlgError).Where(Function(f) f.Visible AndAlso f.DialogResult = DialogResult.None).ToList
                                     ' The dialog's private message text is read by name.
                                     shown.Add(CStr(Priv(d, "m_errorMessage")))
                                     d.chkSendData.Checked = False
                                     d.btnContinue.PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        ' Built through the application's own start, not NewMain, so the window keeps its error
        ' handler.
        Run(BrimeVel.My.Application, "OnCreateMainForm") ' the start makes the main window, which hooks its error dialog
        Dim main As frmMain = BrimeVel.My.Forms.frmMain
        ' Application.OnThreadException raises ThreadException to its handlers as an unhandled
        ' UI-thread exception would.
        Application.OnThreadException(New ComponentModel.Win32Exception(2)) ' as Process.Start of a document fails
        Assert.NotEmpty(shown)
        ' No message from the application-level handler appeared, so only the main window's own
        ' dialog handled the error.
        Assert.DoesNotContain(shown, Function(m) m.StartsWith("Application-level"))
        ' Continuing leaves the window open.
        Assert.False(main.IsDisposed)
    End Sub

#End Region

#Region "Case navigator"

    <Fact>
    Public Sub CaseNavigator_ListsFiltersSearchesAndSorts_AndSavesCaseInfoAndNotes()
        Dim emptyNameRefused As Boolean
        Using main As frmMain = NewMain()
            main.btnCases.PerformClick()
            Dim cases As frmNav = Nav(main)
            ' At the start only the active case shows.
            Assert.Equal({"Smith v. Jones"}, Names(cases.lstCases))
            cases.btnShowInactiveCases.PerformClick()
            Assert.Equal({"Adams v. Acme", "Smith v. Jones"}, Names(cases.lstCases))
            ' Clicking the sorted column again reverses it. Ascending Adams, Smith becomes
            ' descending Smith, Adams.
            Run(cases, "lstCases_ColumnClick", cases.lstCases, New ColumnClickEventArgs(0))
            Assert.Equal({"Smith v. Jones", "Adams v. Acme"}, Names(cases.lstCases))
            cases.txtSearch.EditValue = "acme"
            ' The search ignores case: "acme" finds "Adams v. Acme".
            Assert.Equal({"Adams v. Acme"}, Names(cases.lstCases))
            cases.txtSearch.EditValue = Nothing
            ' Filters to one area of practice.
            cases.cmbShowOnly.EditValue = New FilterItem("General Litigation", FilterItem.FilterItemType.AOP)
            Assert.Equal({"Smith v. Jones"}, Names(cases.lstCases))
            ' The filter's clear button shows every case again
            Using editor As New ComboBoxEdit
                ' Buttons(1) is the combo's clear button. A throwaway editor stands in as the
                ' sender.
                Run(cases, "RepositoryItemCmbShowOnly_ButtonClick", editor, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(cases.RepositoryItemCmbShowOnly.Buttons(1)))
            End Using
            Assert.Equal(2, cases.lstCases.Items.Count)

            SelectItem(cases.lstCases, "Smith")
            WhenShown(Of dlgCaseInfo)(Sub(d)
                                          d.txtCaseName.Text = ""
                                          d.btnSave.PerformClick() ' no name: not saved
                                          ' DialogResult None means the dialog stayed open, so the
                                          ' empty name was refused.
                                          emptyNameRefused = d.DialogResult = DialogResult.None
                                          d.txtCaseName.Text = "Smith v. Jones Inc."
                                          d.radioInactive.Checked = True
                                          d.btnSave.PerformClick()
                                      End Sub)
            cases.btnCaseInfo.PerformClick()
            ' The renamed case stays listed, though now inactive, because inactive cases are
            ' shown. The descending order still holds.
            Assert.Equal({"Smith v. Jones Inc.", "Adams v. Acme"}, Names(cases.lstCases))

            SelectItem(cases.lstCases, "Smith")
            WhenShown(Of dlgCaseNotes)(Sub(d)
                                           d.txtNotes.Text = "Called the client."
                                           d.BarButtonTimestamp.PerformClick()
                                           d.btnSave.PerformClick()
                                       End Sub)
            cases.btnCaseNotes.PerformClick()
        End Using
        Assert.True(emptyNameRefused)
        Dim saved As TLCase = TLCase.GetCase(1)
        ' Making the case inactive also set its close date to today.
        Assert.Equal({"Smith v. Jones Inc.", "False", Date.Today.ToShortDateString}, {saved.caseName, CStr(saved.active), CDate(saved.close_date).ToShortDateString})
        Assert.EndsWith("Called the client.", saved.notes)
        ' The timestamp goes on the first line of the notes, and the typed text ends them.
        Assert.True(IsDate(saved.notes.Split(CChar(vbLf))(0).Trim))
    End Sub

    <Fact>
    Public Sub CaseNavigator_ExportsANameWithQuotesAsOneCsvField()
        ' In VB a doubled quote inside a literal is one quote, so the first name is John "Jack".
        Call New GenLit.MA.Person With {.firstName = "John ""Jack""", .lastName = "Smith", .glType = "Plaintiff", .cReference = "1"}.Save()
        Dim csv As String = Path.Combine(m_folder, "parties.csv")
        Using main As frmMain = NewMain()
            main.btnCases.PerformClick()
            Dim cases As frmNav = Nav(main)
            AnswerFileDialog(csv)
            cases.btnExportParties.PerformClick()
        End Using
        ' Each field is quoted, with inner quotes doubled. The full name, the first name and an
        ' empty third field open the first data line, after the header.
        Assert.StartsWith("""John """"Jack"""" Smith"",""John """"Jack"""""",""""", File.ReadAllLines(csv)(1))
    End Sub

    <Fact>
    Public Sub CaseNavigator_ExportsPartiesToCsv_AndDeletesOnlyAConfirmedCase()
        Call New GenLit.MA.Person With {.firstName = "John", .lastName = "Smith", .glType = "Plaintiff", .cReference = "1", .gender = "1"}.Save()
        Dim csv As String = Path.Combine(m_folder, "parties.csv")
        Using main As frmMain = NewMain()
            main.btnCases.PerformClick()
            Dim cases As frmNav = Nav(main)
            AnswerFileDialog(csv)
            cases.btnExportParties.PerformClick()
            Dim lines As String() = File.ReadAllLines(csv)
            Assert.Equal(2, lines.Length)
            ' Every field is quoted, so splitting on quote-comma-quote gives one piece per field:
            ' 16 columns.
            Assert.Equal(16, lines(0).Split({""","""}, StringSplitOptions.None).Length)
            Assert.StartsWith("""John Smith"",""John"",""""", lines(1))
            ' Gender code "1" is exported as the word Male.
            Assert.Contains("""Male""", lines(1))

            SelectItem(cases.lstCases, "Smith")
            WhenShown(Of dlgConfirmDeleteCase)(Sub(d)
                                                   d.txtConfirm.Text = "no" ' not "yes": nothing is deleted
                                                   d.btnDelete.PerformClick()
                                               End Sub)
            cases.btnDeleteCase.PerformClick()
            Assert.Equal("Smith v. Jones", TLCase.GetCase(1).caseName)
            WhenShown(Of dlgConfirmDeleteCase)(Sub(d)
                                                   ' "Yes" is accepted where "no" was refused, so the
                                                   ' check does not depend on case for this word.
                                                   d.txtConfirm.Text = "Yes"
                                                   d.btnDelete.PerformClick()
                                               End Sub)
            cases.btnDeleteCase.PerformClick()
            ' The list is empty after the delete because the other case is inactive and still
            ' hidden.
            Assert.Empty(Names(cases.lstCases))
        End Using
        ' Only two boxes appeared. The refused delete showed none.
        Assert.Equal({"Export Complete", "Case Deleted"}, m_messages)
        Assert.Equal(1, TLCase.GetCases(True, "").Count)
        ' Deleting the case also removed the people in it.
        Assert.Empty(GenLit.MA.Person.GetPeople(1))
    End Sub

#End Region

End Class
