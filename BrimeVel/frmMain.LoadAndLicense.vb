Imports System.IO
Imports BranoBexDB
Imports System.Net
Imports DevExpress.XtraEditors

Partial Friend Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Switches to the chosen recent database: closes every child window, makes sure a Cases folder
    ''' sits beside the file, and opens it, falling back to the previous database and paths if the
    ''' open fails. Whichever database ends up open is then written to both settings stores, and the
    ''' status bar and menus are refreshed; the check, the version update and the navigation window
    ''' follow only when the database is ready.
    ''' </summary>
    Private Sub OpenRecentDatabase_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The current method name and this form's name are passed so the logged event names the
        ' handler that ran.
        Call LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The recent-files menu items carry the full database path in their Tag, which is read as
        ' a string on the next line.
        Dim myButtonItem As DevExpress.XtraBars.BarButtonItem = TryCast(e.Item, DevExpress.XtraBars.BarButtonItem)
        Dim FileInfo = My.Computer.FileSystem.GetFileInfo(CType(myButtonItem.Tag, String))
        Dim newDBFile, oldDBFile, newCasesPath, oldCasesPath As String
        ' The child windows are closed before the switch so that no open form keeps working
        ' against the database being replaced.
        For Each child In Me.MdiChildren
            child.Close()
        Next
        newDBFile = FileInfo.FullName
        ' The Cases folder is always a sibling of the database file, e.g. a database in C:\Data
        ' gives C:\Data\Cases.
        newCasesPath = Path.Combine(FileInfo.Directory.FullName, "Cases")
        ' The current file and Cases path are kept so they can be restored if the new database
        ' cannot be opened or shown.
        oldDBFile = My.Settings.databaseFileName
        oldCasesPath = My.Settings.CasesPath
        'Check for cases folder.
        If My.Computer.FileSystem.DirectoryExists(newCasesPath) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(newCasesPath)
            Catch ex As Exception
                XtraMessageBox.Show("Unable to open the database - missing 'Cases' folder could not be created at '" & newCasesPath & ".'", "Unable to Open Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here leaves the child windows closed and the stored database and Cases
                ' settings as they were.
                Exit Sub
            End Try

        End If
        Try
            TL2Database.OpenDatabase(newDBFile)
            ' A file is added to the recent list only after OpenDatabase returns without an
            ' exception.
            Call AddToMRUList(newDBFile)
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbCrLf & newDBFile & vbCrLf & _
                      "The problem was: " & ex.Message _
                      , "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'OK, switch back
            Call TL2Database.OpenDatabase(oldDBFile)
            ' Pointing the new variables back at the old values means the settings written below
            ' stay unchanged after a failed switch.
            newDBFile = oldDBFile
            newCasesPath = oldCasesPath
        End Try
        ' Each path is kept in My.Settings and also written through SaveOldSetting, so both stores
        ' hold the same database and Cases folder.
        My.Settings.databaseFileName = newDBFile
        My.Settings.CasesPath = newCasesPath
        Call SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
        Call SaveOldSetting("CasesPath", My.Settings.CasesPath)
        Call RefreshStatusBar()
        Call MenuStatusUpdate()
        ' The database check, the version update and the navigation window all need an open, ready
        ' database.
        If TL2Database.DatabaseReady Then

            Dim OldDBVer As New System.Version(1, 0, 0, 0)
            Dim NewDBVer As New System.Version(1, 0, 0, 1)
            OldDBVer = TL2Database.GetDatabaseVersion()
            Try
                ' A failed check only shows a warning; the version test and the navigation window
                ' still follow.
                TL2Database.CheckDatabase()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & _
                                ex.Message & vbCrLf & vbCrLf & _
                                "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

            If OldDBVer < NewDBVer Then
                Using myDBUpdater As New dlgDatabaseUpdate
                    If myDBUpdater.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The version is stamped only when the dialog returns OK, so cancelling
                        ' leaves the old version and the dialog appears again on the next open.
                        Call TL2Database.SetDatabaseVersion(NewDBVer)
                    End If
                End Using
            End If
            ' If the navigation window cannot be shown for the new database, the settings and the
            ' open database roll back to the previous file, and a navigation window is opened for
            ' that file instead.
            Try

                Dim myChildForm As New frmNav()
                myChildForm.MdiParent = Me
                myChildForm.Show()
            Catch ex As Exception
                'Do a rollback
                My.Settings.databaseFileName = oldDBFile
                My.Settings.CasesPath = oldCasesPath
                Call SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
                Call SaveOldSetting("CasesPath", My.Settings.CasesPath)
                Call TL2Database.OpenDatabase(oldDBFile)
                Dim myChildForm As New frmNav()
                myChildForm.MdiParent = Me
                myChildForm.Show()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' On close, the database is closed first, and then paths, the program version, the skin and
    ''' the window placement are saved. My.Settings.Save at the end writes everything that was set
    ''' here in one go.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Call TL2Database.CloseDatabase()

        Call SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
        Call SaveOldSetting("CasesPath", My.Settings.CasesPath)
        Call SaveOldSetting("DocumentsPath", My.Settings.DocumentsPath)
        Call SaveOldSetting("ProgramPath", My.Settings.ProgramPath)
        ' The version is written as Major, a dot, then Minor and Build run together, e.g. version
        ' 5.2.7 gives "5.27".
        Call SaveOldSetting("tlver", String.Format("{0}.{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build))

        'Save the skin and the main window state
        My.Settings.MySkinName = MainDefaultLookAndFeel.LookAndFeel.ActiveSkinName
        ' A minimized state is never stored, so the window does not start minimized next time.
        If Me.WindowState <> FormWindowState.Minimized Then
            My.Settings.MainWindowState = Me.WindowState
        End If

        'Save the main screen size
        If Me.WindowState <> FormWindowState.Maximized And Me.WindowState <> FormWindowState.Minimized Then
            ' Size and location are recorded only in the normal state, so they keep the restored
            ' bounds rather than those of a maximized window.
            My.Settings.MainWindowSize = Me.Size
            My.Settings.MainWindowLocation = Me.Location

        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Each setting that is empty, or holds the Date default, in My.Settings is read from the older
    ''' store through GetOldSetting, and a fixed default is used if that is empty too. Several of
    ''' the results are written back with SaveOldSetting so both stores agree.
    ''' </summary>
    Private Sub LoadSettings()
        'Read the settings from the XML file.  If it's blank, then they could be in the
        'old .ini file
        'So, check the .ini doc for values.

        If My.Settings.DocumentsPath.Length = 0 Then

            ' The older store is tried first; the default folder under My Documents is used only
            ' if that value is empty as well.
            My.Settings.DocumentsPath = GetOldSetting("DocumentsPath")
            If My.Settings.DocumentsPath.Length = 0 Then My.Settings.DocumentsPath = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title), "Documents")
            ' Trailing backslashes are trimmed and exactly one is added back, e.g. "C:\Docs\\"
            ' becomes "C:\Docs\".
            My.Settings.DocumentsPath = My.Settings.DocumentsPath.TrimEnd("\"c) & "\"
            Call SaveOldSetting("DocumentsPath", My.Settings.DocumentsPath)

        ElseIf My.Settings.DocumentsPath.EndsWith("\") = False Then
            ' A stored path without a trailing backslash gets one, and the corrected value is also
            ' written to the older store.
            My.Settings.DocumentsPath = My.Settings.DocumentsPath & "\"
            Call SaveOldSetting("DocumentsPath", My.Settings.DocumentsPath)
        End If

        If My.Settings.CasesPath.Length = 0 Then
            My.Settings.CasesPath = GetOldSetting("CasesPath")
            If My.Settings.CasesPath.Length = 0 Then My.Settings.CasesPath = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title), "Cases")
            ' The same trimming as for DocumentsPath leaves a single trailing backslash.
            My.Settings.CasesPath = My.Settings.CasesPath.TrimEnd("\"c) & "\"
            Call SaveOldSetting("CasesPath", My.Settings.CasesPath)
        End If
        If My.Settings.lastAOPSel.Length = 0 Then
            My.Settings.lastAOPSel = GetOldSetting("lastAOPSel")
        End If
        If My.Settings.lastStateSel.Length = 0 Then
            My.Settings.lastStateSel = GetOldSetting("lastStateSel")
        End If
        If My.Settings.ConflictOption.Length = 0 Then
            My.Settings.ConflictOption = GetOldSetting("ConflictOption")
        End If
        If My.Settings.lastBUFolder.Length = 0 Then
            My.Settings.lastBUFolder = GetOldSetting("lastBUFolder")
            If My.Settings.lastBUFolder.Length = 0 Then
                Try
                    ' If My Documents cannot be found, the root of the first drive is used
                    ' instead. Any other exception is passed on to the caller.
                    My.Settings.lastBUFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                Catch ex As System.IO.DirectoryNotFoundException
                    My.Application.Log.WriteEntry("Warning: 'My Documents' folder not found or not accessible.")
                    My.Settings.lastBUFolder = My.Computer.FileSystem.Drives(0).RootDirectory.FullName
                Catch ex As Exception
                    Throw
                End Try
            End If

        End If
        ' A date literal with only a time is the Date default value, so this test means the
        ' setting has never been set.
        If My.Settings.lastBackupDate = #12:00:00 AM# Then
            Dim readBackupDate As String = GetOldSetting("backup")
            ' IsDate is checked before CType, so an unreadable old value gives today's date
            ' instead of an exception.
            If IsDate(readBackupDate) Then
                My.Settings.lastBackupDate = CType(readBackupDate, Date)
            Else
                My.Settings.lastBackupDate = Today
            End If

        End If
        If My.Settings.lastReminderDate = #12:00:00 AM# Then
            Dim readReminderDate As String = GetOldSetting("lastReminderDate")
            If IsDate(readReminderDate) Then
                My.Settings.lastReminderDate = CType(readReminderDate, Date)
            Else
                My.Settings.lastReminderDate = Today
            End If
        End If
        ' This date has no fallback in the older store; it starts at today.
        If My.Settings.lastAccountCheckDate = #12:00:00 AM# Then
            My.Settings.lastAccountCheckDate = Today
        End If
        If My.Settings.ProgramPath.Length = 0 Then
            'Read old (INI file) values
            My.Settings.ProgramPath = GetOldSetting("ProgramPath")
            If My.Settings.ProgramPath.Length = 0 Then
                My.Settings.ProgramPath = My.Application.Info.DirectoryPath
            Else
                ' An older ProgramPath is kept only while that folder still exists; otherwise the
                ' folder of the running program is used.
                If My.Computer.FileSystem.DirectoryExists(My.Settings.ProgramPath) = False Then
                    My.Settings.ProgramPath = My.Application.Info.DirectoryPath
                End If
            End If
            Call SaveOldSetting("ProgramPath", My.Settings.ProgramPath)
        End If
        If My.Settings.MasterCaseFolder.Length = 0 Then
            My.Settings.MasterCaseFolder = GetOldSetting("masterCaseFolder")
        End If
        If My.Settings.MasterDatabase.Length = 0 Then
            My.Settings.MasterDatabase = GetOldSetting("masterDatabase")
        End If
        ' When neither store names a database, a new empty file is created in the default data
        ' folder and opened.
        If My.Settings.databaseFileName.Length = 0 Then
            My.Settings.databaseFileName = GetOldSetting("databaseFileName")
            If My.Settings.databaseFileName.Length = 0 Then
                'Nothing installed yet: a new, empty database in the stand-alone data folder (as frmNetwork uses)
                My.Settings.databaseFileName = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title), "branobex.mdb")
                ' This depends on DocumentsPath and CasesPath having been filled earlier in this
                ' method. CreateDirectory does nothing for folders that already exist.
                My.Computer.FileSystem.CreateDirectory(Path.GetDirectoryName(My.Settings.databaseFileName))
                My.Computer.FileSystem.CreateDirectory(My.Settings.DocumentsPath)
                My.Computer.FileSystem.CreateDirectory(My.Settings.CasesPath)
                ' Appending an empty byte array creates a zero-length file, or leaves an existing
                ' file's content untouched.
                My.Computer.FileSystem.WriteAllBytes(My.Settings.databaseFileName, New Byte() {}, True)
                TL2Database.OpenDatabase(My.Settings.databaseFileName)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Startup runs in a fixed order: a one-time settings upgrade, LoadSettings, the skin, and a
    ''' pending update that may end the program. Only after that are the recent list filled and the
    ''' saved database opened and checked.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "branobex.chm")

        'This should run on versions 5.0.4.478 and later
        If My.Settings.CallUpgrade = True Then
            ' Before the settings are upgraded, the most recently written user.config from another
            ' version folder is looked for and copied next to the current one.
            Try
                'Client application and user settings stored in 'user.config' 
                'Build file path 
                Dim objConfig As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal)

                ' FilePath points at the user.config file itself. Its Parent is the version
                ' folder, the next Parent is the per-assembly folder, and the third Parent is the
                ' folder that holds every per-assembly folder.
                Dim apppath As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(objConfig.FilePath)

                Dim basepath As IO.DirectoryInfo = apppath.Parent.Parent.Parent   'Local_Settings\{AssemblyName}  (for each version)\user.config 
                ' FoundFile starts as the current user.config, and latestWrite starts at the Date
                ' default, so any existing file from another version wins the first comparison.
                Dim FoundFile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(apppath.FullName)
                Dim CfgPath As String
                Dim latestWrite As Date
                ' Every folder whose name starts with the assembly name is searched, skipping
                ' .vshost folders, and inside each one every version folder except the current
                ' version's.
                For Each fldr As IO.DirectoryInfo In basepath.GetDirectories(My.Application.Info.AssemblyName & "*", IO.SearchOption.TopDirectoryOnly)
                    If Not fldr.FullName.Contains(".vshost") Then

                        For Each childFldr As IO.DirectoryInfo In fldr.GetDirectories
                            If childFldr.FullName <> apppath.Parent.FullName Then
                                For Each cfgfile As FileInfo In childFldr.GetFiles("user.config", SearchOption.TopDirectoryOnly)
                                    If cfgfile.LastWriteTime > latestWrite Then
                                        latestWrite = cfgfile.LastWriteTime
                                        FoundFile = cfgfile
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
                ' This is true only when a user.config from another folder was found.
                If FoundFile.FullName <> apppath.FullName Then
                    'Copy settings from FoundFile
                    CfgPath = FoundFile.Directory.Name
                    ' The copy goes to a folder of the same version name under the current
                    ' assembly folder. It is made only when that folder does not exist yet, so an
                    ' existing folder is never overwritten.
                    Dim destDir As String = Path.Combine(apppath.Parent.Parent.FullName, CfgPath)
                    Try
                        If My.Computer.FileSystem.DirectoryExists(destDir) = False Then
                            My.Application.Log.WriteEntry("Creating folder: " & destDir)
                            My.Computer.FileSystem.CreateDirectory(destDir)
                            My.Application.Log.WriteEntry("Copying previous config file to: " & Path.Combine(destDir, "user.config"))
                            FoundFile.CopyTo(Path.Combine(destDir, "user.config"), True)
                        End If
                    Catch ex As Exception
                        My.Application.Log.WriteEntry("Unable to upgrade user.config")
                        My.Application.Log.WriteException(ex)
                    End Try


                End If
            Catch ex As Exception
                'Nothing stored with previous version
                My.Application.Log.WriteEntry("Error finding previous user.config to upgrade")
                My.Application.Log.WriteException(ex)
            End Try
            ' Upgrade runs whether or not a file was copied. Clearing CallUpgrade and saving makes
            ' this block run only once.
            My.Settings.Upgrade()
            My.Settings.CallUpgrade = False
            My.Settings.Save()

        End If
        Call LoadSettings()

        ' On two fixed calendar days the saved skin name is replaced. Because the active skin is
        ' saved on close, the replacement stays after that day.
        If Today.Month = 12 And Today.Day = 25 Then
            My.Settings.MySkinName = "Xmas 2008 Blue"
        ElseIf Today.Month = 7 And Today.Day = 4 Then
            My.Settings.MySkinName = "Summer 2008"
        End If

        MainDefaultLookAndFeel.LookAndFeel.SetSkinStyle(My.Settings.MySkinName)


        'Initialize Skins into the Gallery dropdown
        DevExpress.XtraBars.Helpers.SkinHelper.InitSkinGallery(SkinsGalleryItem, True)

        'check for pending update
        If My.Settings.UpdateWaiting And My.Settings.autoUpdates And My.Settings.AutoProgramUpdate Then
            ' The flag is cleared and saved before the installer starts, so a missing or failing
            ' installer is not retried at every start.
            My.Settings.UpdateWaiting = False
            My.Settings.Save()
            'Launch the updater and exit (update handled at next startup...)
            Dim updateFile As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
            ' If the installer file is missing, startup simply continues as normal.
            If My.Computer.FileSystem.FileExists(updateFile) Then
                'run the update!

                Dim UpdateCheckProcess As New System.Diagnostics.Process
                Try
                    UpdateCheckProcess.StartInfo.UseShellExecute = True
                    UpdateCheckProcess.StartInfo.FileName = updateFile
                    UpdateCheckProcess.StartInfo.Arguments = "/S" 'Means Silent Mode
                    UpdateCheckProcess.Start()
                Catch ex As Exception
                    XtraMessageBox.Show("There was an error launching the update:" & vbCrLf & ex.Message, "Error Launching Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                ' After the installer starts, the program exits, and Exit Sub skips opening the
                ' database.
                Application.Exit()
                Exit Sub
            End If
        End If

        ' The recent list is filled before the saved database is opened, whatever the result of
        ' the open.
        Call RefreshMRUList()
        If My.Settings.databaseFileName.Length > 0 Then
            If My.Computer.FileSystem.FileExists(My.Settings.databaseFileName) Then
                Try
                    TL2Database.OpenDatabase(My.Settings.databaseFileName)
                Catch ex As Exception

                    XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbCrLf & My.Settings.databaseFileName & vbCrLf & vbCrLf & _
                                        "The problem was: " & ex.Message & vbCrLf & vbCrLf & _
                                        "Your database may be damaged, corrupted, or in the wrong format.", "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' After a failed open the database is force-closed, and the DatabaseReady test
                    ' below then decides whether the checks run.
                    Call TL2Database.ForceCloseDatabase()
                End Try
                If TL2Database.DatabaseReady Then
                    Dim OldDBVer As New System.Version(1, 0, 0, 0)
                    Dim NewDBVer As New System.Version(1, 0, 0, 1)
                    ' The version comparison and the update dialog work the same way as when a
                    ' recent database is opened.
                    OldDBVer = TL2Database.GetDatabaseVersion()
                    Try
                        TL2Database.CheckDatabase()
                    Catch ex As Exception
                        XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & _
                                        ex.Message & vbCrLf & vbCrLf & _
                                        "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try

                    If OldDBVer < NewDBVer Then
                        Using myDBUpdater As New dlgDatabaseUpdate
                            If myDBUpdater.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                Call TL2Database.SetDatabaseVersion(NewDBVer)
                            End If
                        End Using
                    End If
                End If

            Else
                ' Only a message is shown; the setting is left unchanged, so the same message
                ' appears at the next start if the file is still missing.
                XtraMessageBox.Show("The database file '" & My.Settings.databaseFileName & "'" & vbCrLf & _
                                    "could not be found." & vbCrLf & vbCrLf & _
                                    "Perhaps the file has been moved or deleted?", _
                                    "Database File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Asks the license server for a license number, using the firm's phone number passed through
    ''' FormatCustomerID as the id. A numeric reply is saved as the license, and a reply starting
    ''' with "E" is logged as an error. Any other reply is logged as invalid.
    ''' </summary>
    Private Sub GetLicenseNumber()
        'We know the user is registered, but we don't know the license.
        'Find out what the license is, from the license server against their phone number
        'Their phone number is on file (database) in the firm table.
        If My.Computer.Network.IsAvailable = True And TL2Database.DatabaseReady = True Then
            Dim firm As FirmInfo = FirmInfo.GetFirm()
            If firm.phone.Length > 0 Then
                Dim myid As String = FormatCustomerID(firm.phone)
                Dim request As HttpWebRequest = DirectCast(WebRequest.Create(My.Settings.LicenseServerURL & "auto_convert_license.php?id=" & myid), HttpWebRequest)
                ' 60000 ms is one minute; GetResponse blocks the calling thread for up to that
                ' long.
                request.Timeout = 60000
                Try
                    Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                    Dim reader As New StreamReader(response.GetResponseStream())
                    Dim str As String = reader.ReadToEnd()

                    ' Only a reply that IsNumeric accepts, e.g. "12345", is converted with CInt
                    ' and stored.
                    If IsNumeric(str) Then
                        My.Application.Log.WriteEntry("Successfully converted registration to license - " & str)
                        My.Settings.LicenseNumber = CInt(str)
                        My.Settings.Save()
                        ' The older registration values are cleared once a license number has been
                        ' saved.
                        Call SaveOldSetting("myCode", String.Empty)
                        Call SaveOldSetting("myKey", String.Empty)
                        Licensing.validproduct = True
                        ' The activation worker gets the new license number as its argument.
                        Licensing.activationWorker.RunWorkerAsync(My.Settings.LicenseNumber)
                    Else
                        If str.StartsWith("E") Then
                            My.Application.Log.WriteEntry("License conversion error: " & str)
                        Else
                            My.Application.Log.WriteEntry("Invalid response from license server (convert license): " & str)
                        End If
                    End If
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error during license conversion")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets Licensing.validproduct from the license file in the application data folder, the stored
    ''' license number, the activation flag and the grace period after the first run. An activated
    ''' copy with network access is validated online through a background worker, and an invalid
    ''' result starts a recurring timer.
    ''' </summary>
    Private Sub CheckLicenseStatus()
        'New Activation scheme
        'Try to see if we have an sz.dat 

        Dim sz_loc As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "sz.dat")

        ' The file's presence alone marks the product valid; its first line, if numeric, fills a
        ' missing license number and marks it activated.
        If System.IO.File.Exists(sz_loc) Then
            Licensing.validproduct = True
            If My.Settings.LicenseNumber = 0 Then
                'The file exists, but we haven't loaded the settings yet - we should fix that.
                Try
                    Dim szFile As System.IO.StreamReader
                    Dim serial As String = String.Empty
                    szFile = File.OpenText(sz_loc)
                    ' An empty file leaves serial empty, so IsNumeric fails and nothing is stored.
                    If Not szFile.EndOfStream Then serial = szFile.ReadLine
                    szFile.Close()
                    If IsNumeric(serial) Then
                        My.Settings.LicenseNumber = CInt(serial)
                        My.Settings.Activated = True
                    End If
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Unable to read license number from file")
                    My.Application.Log.WriteException(ex)

                End Try
            End If
        Else
            'Check for validity without it (same as before - if we don't have a license number,
            'we can't check)
            If My.Settings.LicenseNumber = 0 Then
                ' Without the file, a zero license number counts as valid at this point and any
                ' other number does not. The later checks can change this.
                Licensing.validproduct = True
            Else
                Licensing.validproduct = False
            End If
        End If

        'See if this is the first run, if not, we can check activation - but it probably
        'hasn't happened all the way.  So, we'll continue to check for validity
        If isFirstRun() = False Then
            'No license number or activation at all?  See if we're registered or can convert...
            'If we haven't directly activated, we may be registered already and can 
            'convert to a license number...
            If My.Settings.LicenseNumber = 0 Or My.Settings.Activated = False Then
                ' When the license number or activation is missing, registered users go through
                ' the server conversion and everyone else sees the activation dialog.
                If IsRegistered() = True Then
                    'Great, that means we can use TL2Database
                    Call GetLicenseNumber()
                Else
                    Dim act = New dlgActivate()
                    act.ShowDialog()
                End If
            End If
            If My.Settings.Activated = False Then

                ' The days since the first run are compared with the limit. For example, a first
                ' run 40 days ago with a limit of 30 gives 40 > 30, so validity then rests on
                ' registration; at exactly 30 days the product is still valid.
                If CInt(DateDiff(DateInterval.Day, GetFirstRunDate(), Today)) > My.Settings.MaxDaysWithoutActivation Then
                    If IsRegistered() = True Then
                        Licensing.validproduct = True
                    Else
                        Licensing.validproduct = False
                    End If
                Else
                    Licensing.validproduct = True
                End If
            Else
                'Activated!
                'Now that it's activated, we want to check activation online
                If My.Computer.Network.IsAvailable = True And My.Settings.LicenseNumber <> 0 Then
                    ' The validation result arrives later through ValidationComplete; this method
                    ' returns without waiting for it.
                    AddHandler Licensing.ValidationComplete, AddressOf Me.ValidationComplete
                    Licensing.validationWorker.RunWorkerAsync()
                Else
                    'No internet? 

                    'Activation happens online...
                    'At the very least - we'll defer any problems until next startup, optimistically.
                    Licensing.validproduct = True
                End If

            End If
        End If
        If Not Licensing.validproduct Then
            ' 600000 ms is ten minutes. The timer is only switched on here, never off.
            tmrLicenseCheck.Enabled = True
            tmrLicenseCheck.Interval = 600000
        End If
        ' The activation message appears only when the product is invalid and has not been
        ' activated.
        If Licensing.validproduct = False AndAlso My.Settings.Activated = False Then
            MessageBox.Show(My.Application.Info.ProductName & " has not been activated. You must activate with a license number in order to continue using this program." & Chr(13) & Chr(10) & _
                            "Some features will be disabled until you activate. To activate, click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & "'.", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Class
