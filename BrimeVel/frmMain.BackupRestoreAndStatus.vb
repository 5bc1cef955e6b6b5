Imports BranoBexDB
Imports DevExpress.XtraEditors

Partial Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Backs up cases and the database into two dated zip files. The database must be closed during
    ''' the backup and is reopened on every path that gets past the folder checks.
    ''' </summary>
    Private Sub BackupBranoBex()
        'Backups can't be made while working offline.
        If My.Settings.WorkOffline = True Then
            XtraMessageBox.Show(My.Application.Info.ProductName & " cannot perform a backup while working offline. Please reconnect to your network database before attempting to back up " & My.Application.Info.ProductName & ".", "Can't Backup While Offline", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'Get ALL cases once and store in an array.
        Dim casesList As ArrayList = TLCase.GetCases(True, "")

        'This array holds just the valid TLCase objects.
        Dim validCases As New ArrayList

        'This array holds those TLCases that are FROM TL1.
        Dim invalidCases As New ArrayList
        For Each c As TLCase In casesList

            ' Any case whose custom1 holds more than one character is reported as invalid, but it
            ' is still part of the backup. This split only feeds the warning below.
            If c.custom1.Length > 1 Then
                invalidCases.Add(c)
            Else
                validCases.Add(c)
            End If
        Next

        'We do NOT want to alert the user every time if one or more of his files is missing its GUID - this can be wasteful of time.  Better to warn him once before making a backup, so that he'll be aware of any potential data loss.
        If invalidCases.Count > 0 Then
            ' The result of the warning dialog is not checked, so the backup continues whatever
            ' the user clicks.
            Using b As New dlgBackupWarning
                'The Tag holds the list of invalid cases for reporting to the user.
                b.Tag = invalidCases
                b.ShowDialog()
            End Using
        End If

        'Prompt the user for the backup folder and abort if none is selected.
        Dim backupFolder As String
        Using f As New FolderBrowserDialog
            f.Description = "Choose the folder where you'd like to save the backup files."
            f.ShowNewFolderButton = True
            f.SelectedPath = My.Settings.lastBUFolder
            If f.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            Else
                backupFolder = f.SelectedPath
            End If
        End Using

        'Double-check that this folder exists.
        If My.Computer.FileSystem.DirectoryExists(backupFolder) = False Then
            XtraMessageBox.Show("The folder you selected for the backup does not exist - please choose a different folder.", "Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If  'If backupFolder... = False.

        'Close any open forms.
        Dim aForm As Form
        ' MdiChildren returns an array snapshot, so closing forms inside the loop does not disturb
        ' the iteration. Every child is closed before the database is released.
        For Each aForm In Me.MdiChildren
            aForm.Close()
        Next

        'Grab the list of user templates before closing the database.
        Dim myUserTemplates As ArrayList = UserTemplate.GetDocuments("", "", "")

        'Release the TurboLaw.mdb database file so that it can be backed up.
        TL2Database.ForceCloseDatabase()

        'Build the full path and filenames for backups.
        Dim casesBackupFile As String = System.IO.Path.Combine(backupFolder, String.Format("TurboLaw Cases Backup ({0}-{1}-{2}).zip", Date.Today.Month, Date.Today.Day, Date.Today.Year))
        Dim databaseBackupFile As String = System.IO.Path.Combine(backupFolder, String.Format("TurboLaw Database Backup ({0}-{1}-{2}).zip", Date.Today.Month, Date.Today.Day, Date.Today.Year))

        'Warn the user if a backup already exists with a current date.
        If My.Computer.FileSystem.FileExists(casesBackupFile) Or My.Computer.FileSystem.FileExists(databaseBackupFile) Then
            XtraMessageBox.Show("A backup file already exists in that location with today's date. " & _
                            "You may have already backed up TurboLaw once today. " & _
                            "If you need to backup again today, either choose a different location for your backup, or " & _
                            "delete the previous backup.", _
                            "Backup File Already Exists", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            'Re-open the database.
            Try
                TL2Database.OpenDatabase(My.Settings.databaseFileName)
            Catch exOpenFile As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine & My.Settings.databaseFileName & vbNewLine & "The problem was: " & exOpenFile.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'close database
                TL2Database.ForceCloseDatabase()
            End Try

            'Perform a check & repair here to make sure the file is ok.
            If TL2Database.DatabaseReady = True Then
                'Check the database for required structures & repair if necessary.
                Try
                    TL2Database.CheckDatabase()
                Catch ex As Exception
                    XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & _
                     "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End Try

                Dim frmNav As New frmNav

                'Set this form's Parent
                frmNav.MdiParent = Me

                'Show it.
                frmNav.Show()

            End If
            Exit Sub
        End If

        'Run the backup inside a progress dialog.
        Using f As New dlgBackupProgress
            'pass the archive filename
            f.casesBackupFile = casesBackupFile
            f.databaseBackupFile = databaseBackupFile
            f.myUserTemplates = myUserTemplates

            'Perform the backup inside the dialog.
            If f.ShowDialog() = DialogResult.Cancel Then
                XtraMessageBox.Show(My.Application.Info.ProductName & " backup was not completed.", "Backup Not Completed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                'backup was completed ok
                My.Settings.lastBackupDate = Date.Today
                My.Settings.lastBUFolder = backupFolder

                XtraMessageBox.Show("Your backup has been saved to the folder:" & vbNewLine & _
                         backupFolder & vbNewLine & _
                         "Please note that the backup consists of two (2) files, both of which have today's date in their name." & vbNewLine & vbNewLine & _
                         "You will be reminded to backup again in " & CStr(My.Settings.BackupReminderInterval) & " day(s).", _
                         "Backup Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End Using

        'Open the database.
        Try
            ' This runs whether the backup completed or was cancelled. If opening fails, the
            ' database is force-closed again, and the block below acts only when DatabaseReady is
            ' True.
            TL2Database.OpenDatabase(My.Settings.databaseFileName)
        Catch exOpenFile As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine & My.Settings.databaseFileName & vbNewLine & "The problem was: " & exOpenFile.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'close database
            TL2Database.ForceCloseDatabase()
        End Try

        'Update status bar.
        RefreshStatusBar()


        'Perform a check & repair here to make sure the file is ok.
        If TL2Database.DatabaseReady = True Then

            'Check the database for required structures & repair if necessary.
            Try
                TL2Database.CheckDatabase()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & _
                 "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try

            Dim fdb As New frmNav

            'Set this form's Parent
            fdb.MdiParent = Me

            fdb.Show()

        End If
    End Sub

    ''' <summary>
    ''' Allows the user to select a previous backup set and restore that set to a folder.
    ''' </summary>
    Private Sub RestoreBranoBex()
        'Prompt the user for the backup folder and abort if none is selected.
        Dim sourceFolder As String
        Using f As New FolderBrowserDialog
            f.Description = "Select the folder where your backup files are saved."
            f.ShowNewFolderButton = True
            f.SelectedPath = My.Settings.lastBUFolder
            If f.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            Else
                sourceFolder = f.SelectedPath
            End If
        End Using

        'Double-check that this folder exists.
        If My.Computer.FileSystem.DirectoryExists(sourceFolder) = False Then
            XtraMessageBox.Show("The folder you selected does not exist - please choose a different folder.", "Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If  'If backupFolder... = False.

        'Inspect the folder for archive files. This is to provide a list to the presenter, so that the user can choose which archive set from which to recover.
        Dim backupDateStrings As New ArrayList
        For Each casesArchive As String In My.Computer.FileSystem.GetFiles(sourceFolder, FileIO.SearchOption.SearchTopLevelOnly, "TurboLaw Cases Backup*.zip")
            'Get the file date from the file's last write time, add to a list string if not already present. 
            Dim thisCasesArchive As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(casesArchive)
            ' The listed date is read from the archive's name, so the file names rebuilt below from
            ' the chosen date match what the backup wrote. LastWriteTime is used only when the name
            ' holds no date.
            Dim casesArchiveDateString As String = GetBackupDateString(casesArchive, thisCasesArchive)
            ' Cases and database archives written on the same day give the same string, so each
            ' backup set is listed once.
            If Not backupDateStrings.Contains(casesArchiveDateString) Then backupDateStrings.Add(casesArchiveDateString)
        Next
        For Each dbArchive As String In My.Computer.FileSystem.GetFiles(sourceFolder, FileIO.SearchOption.SearchTopLevelOnly, "TurboLaw Database Backup*.zip")
            Dim thisDBArchive As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(dbArchive)
            Dim dbArchiveDateString As String = GetBackupDateString(dbArchive, thisDBArchive)
            If Not backupDateStrings.Contains(dbArchiveDateString) Then backupDateStrings.Add(dbArchiveDateString)
        Next

        'Prompt the user to select one of the backup dates.
        Dim selectedDateString As String
        Using f As New dlgSelectBackup
            'Populate the listbox with string candidates.
            f.lstBackupDates.Items.AddRange(backupDateStrings.ToArray)
            If f.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            Else
                'Get the chosen date string from the form.
                selectedDateString = CStr(f.Tag)
            End If
        End Using

        'Get the full filenames of the archives.
        Dim casesBackupFile As String = System.IO.Path.Combine(sourceFolder, "TurboLaw Cases Backup (" & selectedDateString & ").zip")
        Dim databaseBackupFile As String = System.IO.Path.Combine(sourceFolder, "TurboLaw Database Backup (" & selectedDateString & ").zip")

        'Make sure that both files exist. These checks are necessary, because we break them out into two (2) files. If either got corrupted, we won't want to restore.
        If My.Computer.FileSystem.FileExists(casesBackupFile) = False Then
            My.Application.Log.WriteEntry("Missing backup file; cannot restore from: " & casesBackupFile)
            XtraMessageBox.Show("The 'Cases' backup file is missing from this set of backup files. " & My.Application.Info.ProductName & " cannot restore from this backup. The restore will now exit.", "Missing Backup File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(databaseBackupFile) = False Then
            My.Application.Log.WriteEntry("Missing backup file; cannot restore from: " & databaseBackupFile)
            XtraMessageBox.Show("The 'Database' backup file is missing from this set of backup files. " & My.Application.Info.ProductName & " cannot restore from this backup. The restore will now exit.", "Missing Backup File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'prompt for where the user would like to restore these backups

        Dim restoreFolder As String
        Using f As New dlgChooseRestoreLocation
            Dim result As DialogResult = f.ShowDialog

            ' Yes restores into a folder named after the application under My Documents, and No
            ' lets the user browse. Any other result abandons the restore.
            If result = DialogResult.Yes Then
                Try
                    restoreFolder = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title)
                Catch ex As System.IO.DirectoryNotFoundException
                    ' SpecialDirectories.MyDocuments throws DirectoryNotFoundException when that
                    ' folder cannot be resolved, so the Desktop is used instead. Any other
                    ' exception is rethrown unchanged.
                    restoreFolder = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, My.Application.Info.Title)
                Catch ex As Exception
                    Throw
                End Try

            ElseIf result = DialogResult.No Then
                'Prompt the user for the backup folder and abort if none is selected.
                Using f1 As New FolderBrowserDialog
                    f1.Description = "Select the folder to restore TurboLaw to."
                    f1.ShowNewFolderButton = True
                    If f1.ShowDialog = DialogResult.Cancel Then
                        Exit Sub
                    Else
                        restoreFolder = f1.SelectedPath
                        If restoreFolder.Length = 0 Then
                            XtraMessageBox.Show(My.Application.Info.ProductName & " cannot be restored to that folder.", "Invalid Restore Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                End Using
            Else
                Exit Sub
            End If
        End Using

        'Warn the user if a TurboLaw installation already exists here.
        If My.Computer.FileSystem.FileExists(System.IO.Path.Combine(restoreFolder, "branobex.mdb")) Or My.Computer.FileSystem.DirectoryExists(System.IO.Path.Combine(restoreFolder, "Cases")) Then
            Select Case XtraMessageBox.Show("The folder you've selected to restore to already contains some " & My.Application.Info.ProductName & " data - do you want to overwrite this data and replace it with the files from your backup?", "Overwrite Existing Files?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    Exit Sub
                Case DialogResult.No
                    Exit Sub
            End Select
        End If

        'Close any open forms.
        Dim aForm As Form
        For Each aForm In Me.MdiChildren
            aForm.Close()
        Next

        'Release the TurboLaw.mdb database file so that it can be overwritten by the restore.
        TL2Database.ForceCloseDatabase()

        'Run the restore inside a progress dialog.
        Using f As New dlgRestoreProgress
            'pass the archive filename
            f.casesBackupFile = casesBackupFile
            f.databaseBackupFile = databaseBackupFile
            f.restoreFolder = restoreFolder

            'Perform the restore inside the dialog.
            If f.ShowDialog() = DialogResult.Cancel Then
                'restore was cancelled, so skip the settings below
            Else
                'restore completed successfully, so set some options

                'This next part is important - changes the default database path to the new folder.
                My.Settings.databaseFileName = System.IO.Path.Combine(restoreFolder, "branobex.mdb")
                ' The new path is also written through Utilities.SaveOldSetting under the key
                ' "databaseFileName", so both stores point at the restored file.
                Utilities.SaveOldSetting("databaseFileName", My.Settings.databaseFileName)

                'This is less important, but adds a little convenience.  It sets the user up with a new CasesPath, which will be overshadowed if a case already exists at the old location, overwise, this should be an empty folder and the user will be prompted to select a new one.
                My.Settings.CasesPath = System.IO.Path.Combine(restoreFolder, "Cases")

                XtraMessageBox.Show(My.Application.Info.ProductName & " restored successfully!", "Restore Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using

        'Open the database.
        Try
            ' After a cancel, databaseFileName is unchanged, so the previously used database is
            ' reopened.
            TL2Database.OpenDatabase(My.Settings.databaseFileName)
        Catch exOpenFile As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine & My.Settings.databaseFileName & vbNewLine & "The problem was: " & exOpenFile.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'close database
            TL2Database.ForceCloseDatabase()
        End Try

        'Update status bar.
        RefreshStatusBar()


        'Perform a check & repair here to make sure the file is ok.
        If TL2Database.DatabaseReady = True Then

            'Check the database for required structures & repair if necessary.
            Try
                TL2Database.CheckDatabase()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & _
                 "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try

            Dim frmNav As New frmNav

            'Set this form's Parent
            frmNav.MdiParent = Me

            'Show it.
            frmNav.Show()

        End If
    End Sub

    ''' <summary>
    ''' Closes all child forms, runs the network wizard, then reopens the database and refreshes the
    ''' status bar and menus.
    ''' </summary>
    Private Sub ShowNetworkWizard()

        'Close any open forms.
        Dim aForm As Form
        For Each aForm In Me.MdiChildren
            aForm.Close()
        Next

        Using frm As New frmNetwork
            frm.ShowDialog(Me)
        End Using

        'Open the database.
        Try
            ' This opens whatever databaseFileName holds once the network wizard has closed.
            TL2Database.OpenDatabase(My.Settings.databaseFileName)
        Catch exOpenFile As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine & My.Settings.databaseFileName & vbNewLine & "The problem was: " & exOpenFile.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'close database
            TL2Database.ForceCloseDatabase()
        End Try

        'Update status bar.
        RefreshStatusBar()

        'Update menu status
        MenuStatusUpdate()

        'Perform a version check here to see if the database needs to be updated.
        If TL2Database.DatabaseReady = True Then
            'Update the database if necessary.
            Dim theSearchVersion As New System.Version(1, 0, 0, 0)
            Dim theVersion As New System.Version(1, 0, 0, 1)
            theSearchVersion = TL2Database.GetDatabaseVersion()

            'Check the database for required structures & repair if necessary.
            Try
                ' The structure check runs before the version test, so a repair can happen even
                ' when no update is offered.
                TL2Database.CheckDatabase()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & _
                 "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try

            If theSearchVersion < theVersion Then
                'Set database version # after the update dialog.
                Using f As dlgDatabaseUpdate = New dlgDatabaseUpdate
                    If f.ShowDialog = DialogResult.OK Then
                        ' The version is stamped only when the update dialog returns OK. Otherwise
                        ' the same database is offered the update again the next time this wizard
                        ' runs.
                        TL2Database.SetDatabaseVersion(theVersion)
                    End If
                End Using
            End If

            Dim frmNav As New frmNav

            'Set this form's Parent
            frmNav.MdiParent = Me

            'Show it.
            frmNav.Show()

            ' A database is added to the recent list only when it opened and is ready.
            AddToMRUList(My.Settings.databaseFileName)
        End If
    End Sub

    Private Sub ShowUserTemplates()

        Dim child As New Form
        Dim childExists As Boolean = False

        For Each listChild As Form In Me.MdiChildren
            If TypeOf listChild Is frmUserTemplates Then
                child = listChild
                childExists = True
                Exit For
            End If
        Next

        If childExists = True Then
            child.BringToFront()
        Else
            child = New frmUserTemplates
            child.MdiParent = Me
            child.Show()
        End If

        ' The cast holds because child is always either the found frmUserTemplates or a new one.
        ' The ribbon switches to that form's page.
        Me.TLRibbonControl.SelectedPage = CType(child, frmUserTemplates).RibbonPageUserTemplate

    End Sub

    Private Function GetBackupDateString(archivePath As String, archiveInfo As IO.FileInfo) As String
        Dim archiveName As String = System.IO.Path.GetFileNameWithoutExtension(archivePath)
        Dim openAt As Integer = archiveName.LastIndexOf("("c)
        Dim closeAt As Integer = archiveName.LastIndexOf(")"c)
        If openAt >= 0 AndAlso closeAt > openAt + 1 Then
            Return archiveName.Substring(openAt + 1, closeAt - openAt - 1)
        End If
        Return String.Format("{0}-{1}-{2}", archiveInfo.LastWriteTime.Month, archiveInfo.LastWriteTime.Day, archiveInfo.LastWriteTime.Year)
    End Function

    Private Sub ShowUpdatesAndSupportReminder()
        Using f As New dlgReminder
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ShowWelcomeWizard()
        'Show in a dialog.
        Using frm As New frmWelcome()
            frm.ShowDialog(Me)
        End Using

    End Sub

    ''' <summary>
    ''' Every database-dependent button follows DatabaseReady. btnWorkOffline stays enabled and its
    ''' caption names the mode the user would switch to.
    ''' </summary>
    Public Sub MenuStatusUpdate()
        'Handles the case where the database is NOT first opened from frmSplash - i.e. where the menu command must open the database.
        'Evaluate the ReadyState property to see if we can even access the database.
        If TL2Database.DatabaseReady = True Then
            'Set Welcome Wizard Menu
            Me.btnWelcomeWizard.Enabled = True

            'Set BackupTurboLaw Menu
            Me.btnBackupBranoBex.Enabled = True
            Me.btnRepairDatabase.Enabled = True
            Me.btnDeleteDuplicateDocs.Enabled = True
            Me.btnReinstallAllDocs.Enabled = True
            Me.btnCleanupOldDocs.Enabled = True
            Me.btnSearchDocs.Enabled = True

            'Set New Consultation List menu
            Me.btnConsultationList.Enabled = True

            Me.btnUserTemplates.Enabled = True

        Else
            'Set Welcome Wizard Menu
            Me.btnWelcomeWizard.Enabled = False

            'Set BackupTurboLaw Menu
            Me.btnBackupBranoBex.Enabled = False
            Me.btnRepairDatabase.Enabled = False
            Me.btnDeleteDuplicateDocs.Enabled = False
            Me.btnReinstallAllDocs.Enabled = False
            Me.btnCleanupOldDocs.Enabled = False

            Me.btnSearchDocs.Enabled = False

            'Set New Consultation List menu
            Me.btnConsultationList.Enabled = False

            Me.btnUserTemplates.Enabled = False

        End If

        If My.Settings.WorkOffline Then
            Me.btnWorkOffline.Caption = "Work Online"
        Else
            Me.btnWorkOffline.Caption = "Work Offline"
        End If


    End Sub

    ''' <summary>
    ''' The status text is the product, the version, and optional build, licence and offline
    ''' suffixes, in that order.
    ''' </summary>
    Public Sub RefreshStatusBar()
        Dim strStatus As String = My.Application.Info.ProductName
        ' Major and Minor are joined with a dot but Build follows Minor with no separator, so
        ' version 2.1.5 is shown as "Version 2.15" and 2.11.5 as "Version 2.115".
        strStatus &= String.Format(" Version {0}.{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        ' Any ReleaseLevel other than "Release" adds the revision and the level, for example " -
        ' Build 42 (Beta)".
        If My.Settings.ReleaseLevel <> "Release" Then strStatus &= " - Build " & CStr(My.Application.Info.Version.Revision) & " (" & My.Settings.ReleaseLevel & ")"
        ' And evaluates both sides, so IsRegistered is called even when a licence number is set.
        ' "Not Activated" and "Not Validated" never appear together, and IsExpired is only checked
        ' when the first test fails.
        If My.Settings.LicenseNumber = 0 And (Utilities.IsRegistered = False) Then
            strStatus &= " (License Not Activated)"
        ElseIf Utilities.IsExpired(True) = True Then
            strStatus &= " (License Not Validated)"
        End If
        If My.Settings.WorkOffline Then
            strStatus &= " (Offline)"
        End If
        Me.TLStatusBarText.Caption = strStatus

    End Sub

    ''' <summary>
    ''' Rebuilds the Open Recent submenu from DatabaseMRUList, with the newest entry first.
    ''' </summary>
    Private Sub RefreshMRUList()
        Dim newButton As DevExpress.XtraBars.BarButtonItem
        Dim oldItems As New System.Collections.Generic.List(Of DevExpress.XtraBars.BarItem)
        For Each oldLink As DevExpress.XtraBars.BarItemLink In Me.BarOpenRecentItem.ItemLinks
            oldItems.Add(oldLink.Item)
        Next
        Me.BarOpenRecentItem.ClearLinks()
        For Each oldItem As DevExpress.XtraBars.BarItem In oldItems
            RemoveHandler oldItem.ItemClick, AddressOf OpenRecentDatabase_ItemClick
            oldItem.Dispose()
        Next
        ' The setting is Nothing until a list has been saved, so an empty collection is created
        ' before Count is read.
        If My.Settings.DatabaseMRUList Is Nothing Then
            My.Settings.DatabaseMRUList = New System.Collections.Specialized.StringCollection
        End If
        Dim i As Integer = 1
        Dim thisItem As String
        For i = 1 To My.Settings.DatabaseMRUList.Count
            ' Newest entries are stored at the end of the list, so this walks it backwards. With 3
            ' entries, i = 1 reads index 2, and that entry is labelled "1".
            thisItem = My.Settings.DatabaseMRUList(My.Settings.DatabaseMRUList.Count - i)

            ' Each button is created on the ribbon's own bar manager. The Tag keeps the bare path
            ' without the number prefix for the click handler.
            newButton = New DevExpress.XtraBars.BarButtonItem(Me.TLRibbonControl.Manager, CStr(i) & " " & thisItem)
            newButton.Tag = thisItem
            newButton.Glyph = My.Resources.db_16
            newButton.LargeGlyph = My.Resources.db_32
            AddHandler newButton.ItemClick, AddressOf OpenRecentDatabase_ItemClick
            Me.BarOpenRecentItem.AddItem(newButton)
        Next

    End Sub

    ''' <summary>
    ''' Moves or adds a path to the newest end of the recent list, trims it to MaxMRUListCount,
    ''' saves it, and redraws the menu.
    ''' </summary>
    Private Sub AddToMRUList(newItem As String)
        If My.Settings.DatabaseMRUList Is Nothing Then
            My.Settings.DatabaseMRUList = New System.Collections.Specialized.StringCollection
        End If
        ' An empty path is ignored, and nothing is saved or refreshed.
        If newItem.Length > 0 Then
            ' Removing and re-adding moves an existing path to the end, the newest slot, so it
            ' never appears twice. The match is case-sensitive, so paths differing only in case
            ' are kept as separate entries.
            If My.Settings.DatabaseMRUList.Contains(newItem) Then
                My.Settings.DatabaseMRUList.Remove(newItem)
            End If
            My.Settings.DatabaseMRUList.Add(newItem)
            'Trim the list down
            While My.Settings.DatabaseMRUList.Count > My.Settings.MaxMRUListCount
                My.Settings.DatabaseMRUList.RemoveAt(0)
            End While
            ' Save persists every user setting, not only the recent list.
            My.Settings.Save()
            RefreshMRUList()
        End If
    End Sub

End Class
