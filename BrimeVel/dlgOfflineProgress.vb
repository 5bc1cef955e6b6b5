' Switches the application between working offline and online on a background worker, and picks
' the direction from the WorkOffline setting. Going online, it pushes the local case and custom
' folders back to the network locations. Going offline, it copies the network case folders, the
' database and the custom folders under the user's application-data "local" folder. Shown starts
' the worker and DoWork runs the switch, while ProgressChanged drives the label and bars and
' RunWorkerCompleted reports the outcome and closes the dialog. The CasesPath, databaseFileName
' and WorkOffline settings change only at the end of a run that was not cancelled.
Imports System.ComponentModel
Imports BranoBexDB
Public Class dlgOfflineProgress
    Private m_localCaseFolder As String
    Private m_localCustomFolder As String
    Private m_localDatabase As String
    ''' <summary>
    ''' Each key names a subfolder under the local "Custom" folder and each value is the matching
    ''' network folder path; for example, key 42 maps to ...\local\Custom\42.
    ''' </summary>
    Private m_customCaseFolders As New Dictionary(Of Long, String)
    ''' <summary>
    ''' When this list holds as many cases as totalCaseCount, going offline copies the whole case
    ''' tree instead of one folder per case.
    ''' </summary>
    Private m_casesToSync As New List(Of TLCase)
    Private m_totalCaseCount As Integer

    ''' <summary>
    ''' The worker reads these properties once Shown fires, so the caller has to set them before
    ''' showing the dialog.
    ''' </summary>
    Public Property customCaseFolders As Dictionary(Of Long, String)
        Set(value As Dictionary(Of Long, String))
            m_customCaseFolders = value
        End Set
        Get
            Return m_customCaseFolders
        End Get
    End Property
    Public Property casesToSync As List(Of TLCase)
        Set(value As List(Of TLCase))
            m_casesToSync = value
        End Set
        Get
            Return m_casesToSync
        End Get
    End Property
    Public Property totalCaseCount As Integer
        Set(value As Integer)
            m_totalCaseCount = value
        End Set
        Get
            Return m_totalCaseCount
        End Get
    End Property

    Private Sub dlgOfflineProgress_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        ' WorkOffline being True means the application is currently offline, so this run goes back
        ' online.
        If My.Settings.WorkOffline = True Then
            lblStatus.Text = "Preparing BranoBex to work online..."
        Else
            lblStatus.Text = "Preparing BranoBex to work offline - please wait, this may take a few minutes..."
        End If

        ' RunWorkerAsync throws if the worker is already running, so it is only started when idle
        ' and no cancel is pending.
        If Not SyncWorker.IsBusy And Not SyncWorker.CancellationPending Then
            SyncWorker.RunWorkerAsync()
        End If

    End Sub

    Private Sub SyncWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker.DoWork

        ' Any exception from either direction is caught here and turned into e.Cancel, so
        ' RunWorkerCompleted treats it as a cancellation and leaves the settings unchanged.
        If My.Settings.WorkOffline = True Then
            '
            '   Write My.Settings.WorkOffline as False
            '
            Try
                WorkOnline(e)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was an unexpected problem while switching " & My.Application.Info.ProductName & " to work online:" & vbCrLf & ex.Message & vbCrLf & "The file sync could not be completed. None of your settings have been changed.", _
                        "Error while switching to 'work online'", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End Try

        Else
            '
            '   Write My.Settings.WorkOffline as True
            '
            Try
                WorkOffline(e)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was an unexpected problem while switching " & My.Application.Info.ProductName & " to work offline:" & vbCrLf & ex.Message & vbCrLf & "The file sync process could not be completed. None of your settings have been changed.", _
                        "Error while switching to 'work offline'", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Pushes one folder level from source to destination, handles name clashes according to
    ''' ConflictOption, copies destination-only subfolders back into the source and then recurses
    ''' into each source subfolder. Cancellation travels through e.Cancel so that every level of the
    ''' recursion stops.
    ''' </summary>
    Private Sub SynchronizeDirectoryTrees(sourceDirectory As String, destinationDirectory As String, ByRef e As DoWorkEventArgs)

        SyncWorker.ReportProgress(0, "Synchronizing case files...")
        If SyncWorker.CancellationPending Then e.Cancel = True
        If e.Cancel Then Return

        If Not My.Computer.FileSystem.DirectoryExists(sourceDirectory) Then
            ' no need to sync if the local directory doesn't exist (i.e. no local cases in this category)
            My.Application.Log.WriteEntry("SynchronizeDirectoryTrees: Source directory '" & sourceDirectory & "' does not exist, so can't sync!")
            Return
        End If

        If Not My.Computer.FileSystem.DirectoryExists(destinationDirectory) Then
            ' if the network directory doesn't exist yet, just copy everything over from the local directory
            Try
                ' The destination does not exist yet, so the whole source tree is copied in one
                ' call and no file comparison is needed.
                My.Computer.FileSystem.CopyDirectory(sourceDirectory, destinationDirectory)
            Catch ex As Exception
                My.Application.Log.WriteEntry("Error copying folder " & sourceDirectory & " to " & destinationDirectory)
                My.Application.Log.WriteException(ex)
            End Try
            Return
        End If

        Dim localFileList As New ArrayList
        Dim networkFileList As New ArrayList

        ' Both listings cover only the files at this level; subfolders are handled after the file
        ' loop.
        For Each filePath As String In My.Computer.FileSystem.GetFiles(destinationDirectory)
            networkFileList.Add(My.Computer.FileSystem.GetFileInfo(filePath))
        Next

        For Each filePath As String In My.Computer.FileSystem.GetFiles(sourceDirectory)
            localFileList.Add(My.Computer.FileSystem.GetFileInfo(filePath))
        Next

        ''  check each local file against each network file; if it exists in the network folder and the file has been changed,
        '   sync it. If it doesn't exist in the network folder, copy it.

        Dim counter As Integer = 0

        ' Each local file is matched by name against every network file, so the work grows as
        ' local count times network count.
        For Each localFile As IO.FileInfo In localFileList

            Dim fileIsNew As Boolean = True

            For Each networkFile As IO.FileInfo In networkFileList

                If e.Cancel Then Return

                ' Files that exist only in the destination are not copied to the source here; only
                ' destination-only folders are.
                If localFile.Name = networkFile.Name Then

                    fileIsNew = False

                    ' if the two files are not identical...
                    If localFile.Length = networkFile.Length And localFile.LastWriteTime = networkFile.LastWriteTime Then
                        ' identical files need no sync

                    Else
                        ' With "overwriteOlder" the newer LastWriteTime wins in either direction.
                        If My.Settings.ConflictOption = "overwriteOlder" Then

                            If localFile.LastWriteTime > networkFile.LastWriteTime Then
                                Try
                                    My.Computer.FileSystem.CopyFile(localFile.FullName, networkFile.FullName, True) ' overwrite the older network file with the newer local file
                                Catch ex As Exception
                                    My.Application.Log.WriteEntry("Error copying file " & localFile.FullName & " to " & networkFile.FullName)
                                    My.Application.Log.WriteException(ex)
                                End Try

                            ElseIf localFile.LastWriteTime < networkFile.LastWriteTime Then
                                Try
                                    My.Computer.FileSystem.CopyFile(networkFile.FullName, localFile.FullName, True) ' overwrite the older local file with the newer network file
                                Catch ex As Exception
                                    My.Application.Log.WriteEntry("Error copying file " & networkFile.FullName & " to " & localFile.FullName)
                                    My.Application.Log.WriteException(ex)
                                End Try

                            Else
                                ' datestamps are the same but the size has changed
                                If localFile.Length <> networkFile.Length Then
                                    ' When the timestamps match but the sizes differ, the local
                                    ' file is copied over the network one with the shell dialogs,
                                    ' so the user may be asked before anything is replaced.
                                    ' DoNothing keeps a user cancel from throwing.
                                    FileIO.FileSystem.CopyFile(localFile.FullName, networkFile.FullName, _
                                                                    FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                                End If
                            End If

                        ElseIf My.Settings.ConflictOption = "createDuplicate" Then
                            ' Numbering starts at 2 and climbs until a free name is found, so an
                            ' existing "brief (2).docx" gives "brief (3).docx".
                            Dim dupNum As Integer = 2
                            ' The number goes before the extension, so for brief.docx the first
                            ' candidate is "brief (2).docx".
                            Dim dupName As String = IO.Path.Combine(destinationDirectory, IO.Path.GetFileNameWithoutExtension(localFile.Name) & " (" & dupNum & ")" & localFile.Extension)
                            While My.Computer.FileSystem.FileExists(dupName)
                                dupNum += 1
                                dupName = IO.Path.Combine(destinationDirectory, IO.Path.GetFileNameWithoutExtension(localFile.Name) & " (" & dupNum & ")" & localFile.Extension)
                                ' Stops the search after 100 attempts so that the loop cannot run
                                ' forever.
                                If dupNum > 100 Then
                                    My.Application.Log.WriteEntry("Unable to make duplicate file name: " & dupName)
                                    Exit While
                                End If
                            End While

                            Try
                                ' this copy always happens; the network file will never be overwritten
                                My.Computer.FileSystem.CopyFile(localFile.FullName, dupName, False)
                            Catch ex As Exception
                                My.Application.Log.WriteEntry("Error copying file " & localFile.FullName & " to " & dupName)
                                My.Application.Log.WriteException(ex)
                            End Try

                        Else
                            ' here it is ask
                            FileIO.FileSystem.CopyFile(localFile.FullName, networkFile.FullName, _
                                                            FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                        End If

                    End If

                End If

            Next

            ' No network file had the same name, so the local file is copied under its own name
            ' into the destination.
            If fileIsNew Then

                Try
                    ' copy the file to the network folder
                    My.Computer.FileSystem.CopyFile(localFile.FullName, IO.Path.Combine(destinationDirectory, localFile.Name))
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error copying file " & localFile.FullName & " to " & IO.Path.Combine(destinationDirectory, localFile.Name))
                    My.Application.Log.WriteException(ex)
                End Try

            End If

            ' The percentage is taken before counter is incremented. For 4 files it reports 0, 25,
            ' 50 and 75, and the 0 makes ProgressChanged show the marquee.
            SyncWorker.ReportProgress(CInt((counter / localFileList.Count) * 100), "Synchronizing: " & localFile.FullName)
            counter += 1

            ' Cancel requests are checked once per file, and the check before it only looks at
            ' e.Cancel.
            If SyncWorker.CancellationPending Then e.Cancel = True
            If e.Cancel Then Return

        Next

        ' Now grab any folders present in the destination directory and create them in the local directory if they don't exist.
        For Each directoryPath As String In My.Computer.FileSystem.GetDirectories(destinationDirectory)

            Dim nDirectory As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(directoryPath)

            ' A folder that exists only on the network side is copied whole into the source
            ' without overwriting. The recursion below then visits it as a matched pair.
            If Not My.Computer.FileSystem.DirectoryExists(IO.Path.Combine(sourceDirectory, nDirectory.Name)) Then
                Try
                    My.Computer.FileSystem.CopyDirectory(directoryPath, IO.Path.Combine(sourceDirectory, nDirectory.Name), False)
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error copying folder " & directoryPath & " to " & IO.Path.Combine(sourceDirectory, nDirectory.Name))
                    My.Application.Log.WriteException(ex)
                End Try
            End If

            If e.Cancel Then Return

        Next

        ' Now run through the local directory and do the same thing tree by tree.
        For Each directoryPath As String In My.Computer.FileSystem.GetDirectories(sourceDirectory)
            Dim sourceDir = My.Computer.FileSystem.GetDirectoryInfo(directoryPath)

            ' A destination subfolder that does not exist yet is handled by the full-copy branch
            ' at the top of the recursive call.
            SynchronizeDirectoryTrees(directoryPath, IO.Path.Combine(destinationDirectory, sourceDir.Name), e)

            If e.Cancel Then Return
        Next

    End Sub

    ''' <summary>
    ''' Before going back online, the local copies are synced to the network, and the settings are
    ''' pointed at the network folder and database again.
    ''' </summary>
    Private Sub WorkOnline(ByRef e As DoWorkEventArgs)
        ' While offline, CasesPath points at the local case folder, so that folder is used as the
        ' sync source.
        m_localCaseFolder = My.Settings.CasesPath
        Dim localStorageDirectory As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "local")
        m_localCustomFolder = IO.Path.Combine(localStorageDirectory, "Custom")

        '   sync files between network and local directories
        If Not e.Cancel Then

            ' kill everything if you can't find the network database and folder
            If My.Computer.FileSystem.DirectoryExists(My.Settings.MasterCaseFolder) = False Then
                Throw New IO.DirectoryNotFoundException("The network BranoBex Case Folder could not be found - perhaps you are not connected to your network?" & vbCrLf & "BranoBex will be unable to continue switching back to 'online' mode.")
            End If

            If My.Computer.FileSystem.FileExists(My.Settings.MasterDatabase) = False Then
                Throw New IO.FileNotFoundException("The network BranoBex database could not be found - perhaps you are not connected to your network?" & vbCrLf & "BranoBex will be unable to continue switching back to 'online' mode.")
            End If

            'CASE FILES
            SynchronizeDirectoryTrees(m_localCaseFolder, My.Settings.MasterCaseFolder, e)

            ' Each local custom folder, named by its key, is synced to the network folder stored
            ' as its value.
            For Each folder In customCaseFolders
                ' look at the master folder, find the one that matches the local folder, and sync with that.
                Dim localCustomFilePath As String = IO.Path.Combine(m_localCustomFolder, folder.Key)
                SynchronizeDirectoryTrees(localCustomFilePath, folder.Value, e)

                If e.Cancel Then Return
            Next


            If SyncWorker.CancellationPending Then e.Cancel = True
            If e.Cancel Then Return

            My.Application.Log.WriteEntry("Done switching to online mode!")

            ' This is reached only when nothing was cancelled, and it restores the saved network
            ' paths as the working ones.
            My.Settings.CasesPath = My.Settings.MasterCaseFolder
            SaveOldSetting("CasesPath", My.Settings.CasesPath)

            My.Settings.databaseFileName = My.Settings.MasterDatabase
            SaveOldSetting("databaseFileName", My.Settings.databaseFileName)

            My.Settings.WorkOffline = False
            My.Settings.Save()

        End If
    End Sub

    ''' <summary>
    ''' Before going offline, fresh local copies of the case folders, the database and the custom
    ''' folders are built. The settings are switched to them only if the run was not cancelled.
    ''' </summary>
    Private Sub WorkOffline(ByRef e As DoWorkEventArgs)
        Dim localStorageDirectory As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "local")
        If Not My.Computer.FileSystem.DirectoryExists(localStorageDirectory) Then
            My.Computer.FileSystem.CreateDirectory(localStorageDirectory)
        End If

        m_localCaseFolder = IO.Path.Combine(localStorageDirectory, "Cases")

        ' The old local case folder is deleted first, so the local copy holds only what is copied
        ' in this run.
        If My.Computer.FileSystem.DirectoryExists(m_localCaseFolder) Then
            My.Computer.FileSystem.DeleteDirectory(m_localCaseFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If

        SyncWorker.ReportProgress(0, "Copying case folders to local storage...")
        ' When every case is selected, one copy of the whole CasesPath tree replaces the per-case
        ' loop.
        If casesToSync.Count = totalCaseCount Then
            Try
                ' With AllDialogs, a user cancel in the shell dialog raises
                ' OperationCanceledException. That case is logged and reported, and the switch
                ' goes on. Any other exception is rethrown to DoWork.
                My.Computer.FileSystem.CopyDirectory(My.Settings.CasesPath, m_localCaseFolder, FileIO.UIOption.AllDialogs)
            Catch ex As OperationCanceledException
                My.Application.Log.WriteEntry("Problem copying case files to local storage")
                My.Application.Log.WriteException(ex)
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem copying some of your case files to your computer. Some of your case files may not be available offline.",
                                                            "Problem Copying Case Files", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Catch ex As Exception
                Throw
            End Try
        Else
            For Each iCase As TLCase In casesToSync
                ' Only cases whose custom1 has at most one character are copied here; their
                ' folders sit at state\aop\index under the case root.
                If iCase.custom1.Length <= 1 Then
                    ' For example, state "A", aop "B" and index "C" give CasesPath\A\B\C, and the
                    ' local path mirrors that under the local Cases folder.
                    Dim masterCaseFolderPath As String = IO.Path.Combine(My.Settings.CasesPath, iCase.state)
                    masterCaseFolderPath = IO.Path.Combine(masterCaseFolderPath, iCase.aop)
                    masterCaseFolderPath = IO.Path.Combine(masterCaseFolderPath, iCase.index)

                    Dim localCaseFolderPath As String = IO.Path.Combine(m_localCaseFolder, iCase.state)
                    localCaseFolderPath = IO.Path.Combine(localCaseFolderPath, iCase.aop)
                    localCaseFolderPath = IO.Path.Combine(localCaseFolderPath, iCase.index)

                    ' Cases that have no folder on the network are skipped without any message.
                    If My.Computer.FileSystem.DirectoryExists(masterCaseFolderPath) Then

                        If Not My.Computer.FileSystem.DirectoryExists(localCaseFolderPath) Then
                            Try
                                My.Computer.FileSystem.CreateDirectory(localCaseFolderPath)
                            Catch ex As Exception
                                My.Application.Log.WriteEntry("Problem creating local case file folder")
                                My.Application.Log.WriteException(ex)
                                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating folders on your computer for some of your cases. Some of your case files may not be available offline.",
                                                                        "Problem Creating Case Folders", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            End Try
                        End If

                        Try
                            My.Computer.FileSystem.CopyDirectory(masterCaseFolderPath, localCaseFolderPath, FileIO.UIOption.AllDialogs)
                        Catch ex As OperationCanceledException
                            My.Application.Log.WriteEntry("Problem copying case files to local storage")
                            My.Application.Log.WriteException(ex)
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem copying some of your case files to your computer. Some of your case files may not be available offline.",
                                                                        "Problem Copying Case Files", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                End If

                ' Cancel is checked after each case, so a cancel stops the run before the database
                ' is copied and before any settings change.
                If SyncWorker.CancellationPending Then e.Cancel = True
                If e.Cancel Then Return
            Next
        End If

        SyncWorker.ReportProgress(0, "Copying database to local storage...")
        m_localDatabase = IO.Path.Combine(localStorageDirectory, "branobex.mdb")
        ' The network database is copied over any local copy left from an earlier switch.
        My.Computer.FileSystem.CopyFile(My.Settings.databaseFileName, m_localDatabase, True)

        m_localCustomFolder = IO.Path.Combine(localStorageDirectory, "Custom")

        ' The Custom folder is deleted and created again, so each custom folder below is copied
        ' fresh.
        If My.Computer.FileSystem.DirectoryExists(m_localCustomFolder) Then
            My.Computer.FileSystem.DeleteDirectory(m_localCustomFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(m_localCustomFolder)

        SyncWorker.ReportProgress(0, "Copying custom case folders to local storage...")

        Dim customCounter As Integer = 0
        Dim customPercentDone As Integer = 0
        For Each folder As KeyValuePair(Of Long, String) In customCaseFolders
            Dim localCustomFilePath As String = IO.Path.Combine(m_localCustomFolder, folder.Key)
            ' The percentage is taken before the increment; with 4 folders it reports 0, 25, 50
            ' and 75.
            customPercentDone = CType((customCounter / customCaseFolders.Count) * 100, Integer)
            SyncWorker.ReportProgress(customPercentDone, "Copying custom case folders to local storage...")
            customCounter += 1
            If Not My.Computer.FileSystem.DirectoryExists(localCustomFilePath) Then
                Try
                    My.Computer.FileSystem.CopyDirectory(folder.Value, localCustomFilePath, FileIO.UIOption.AllDialogs)
                Catch ex As OperationCanceledException
                    My.Application.Log.WriteEntry("Problem copying custom case files to local storage")
                    My.Application.Log.WriteEntry("Problem was copying '" & folder.Value & "' to '" & localCustomFilePath & "'")
                    My.Application.Log.WriteException(ex)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem copying some of your custom case files to your computer. Some of your case files may not be available offline.",
                                                                    "Problem Copying Custom Case Files", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Catch ex As Exception
                    Throw
                End Try

                If SyncWorker.CancellationPending Then e.Cancel = True
                If e.Cancel Then Return
            End If
        Next

        ' The network paths are saved before the cancel check, so they are recorded even when the
        ' run is cancelled here. WorkOnline later reads them as the sync targets.
        My.Settings.MasterCaseFolder = My.Settings.CasesPath
        My.Settings.MasterDatabase = My.Settings.databaseFileName
        My.Settings.Save()

        If SyncWorker.CancellationPending Then e.Cancel = True
        ' Only a run that was not cancelled moves CasesPath and databaseFileName to the local
        ' copies and sets WorkOffline.
        If Not e.Cancel Then
            My.Application.Log.WriteEntry("Done switching to work offline mode!")
            My.Settings.CasesPath = m_localCaseFolder
            SaveOldSetting("CasesPath", My.Settings.CasesPath)
            My.Settings.databaseFileName = m_localDatabase
            SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
            My.Settings.WorkOffline = True
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' A percentage of 0 shows the marquee for steps of unknown length; any other value shows the
    ''' determinate bar at that value.
    ''' </summary>
    Private Sub SyncWorker_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles SyncWorker.ProgressChanged

        ' UserState carries the status text passed to each ReportProgress call.
        lblStatus.Text = e.UserState
        If e.ProgressPercentage = 0 Then
            SyncProgressMarquee.Visible = True
            SyncProgress.Visible = False
        Else
            SyncProgressMarquee.Visible = False
            SyncProgress.Visible = True
            SyncProgress.EditValue = e.ProgressPercentage
        End If

    End Sub

    ''' <summary>
    ''' A cancel set by DoWork, whether from the user or from a caught exception, arrives here as
    ''' Cancelled.
    ''' </summary>
    Private Sub SyncWorker_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SyncWorker.RunWorkerCompleted

        If e.Error IsNot Nothing Then
            Throw e.Error
        ElseIf e.Cancelled = True Then
            DevExpress.XtraEditors.XtraMessageBox.Show("The file sync procedure was canceled; no settings have been changed.", _
                                                       "File Sync Canceled", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        Else
            ' The setting has already been flipped by the worker, so it now names the mode just
            ' entered.
            If My.Settings.WorkOffline = True Then
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " is now working offline." & vbCrLf & "It is now safe to disconnect your computer from the network.", _
                                                           "Working Offline", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " is now online and reconnected to your network database.", _
                                                           "Working Online", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Asks the worker to stop and closes the dialog at once. The worker only stops at its next
    ''' CancellationPending check.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' CancelAsync is requested only once and only while the worker is running.
        If SyncWorker.IsBusy And Not SyncWorker.CancellationPending Then
            SyncWorker.CancelAsync()
        End If

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
