' Runs a two-part backup on a background worker as soon as the dialog appears. It first zips the
' cases folder into casesBackupFile. It then zips the database file, the optional favorites and
' user-template SQLite files, and each user template file found on disk into databaseBackupFile.
' DotNetZip's add, save and error events go to handlers that call BackupWorker.ReportProgress, and
' ProgressChanged updates the label and progress bars on the UI thread. Callers must set both file
' paths and myUserTemplates before showing the dialog, which closes itself with OK or Cancel
' depending on how the worker ended.
Imports BranoBexDB
Imports Ionic.Zip
Imports DevExpress.XtraEditors

Public Class dlgBackupProgress
    Private m_casesBackupFile As String
    Private m_databaseBackupFile As String
    ''' <summary>
    ''' Iterated in DoWork as UserTemplate, so every item must be a UserTemplate or the loop's cast
    ''' fails. Left empty, no template files are added.
    ''' </summary>
    Private m_userTemplates As New ArrayList

    Public Property casesBackupFile() As String
        Get
            Return m_casesBackupFile
        End Get
        Set(ByVal value As String)
            m_casesBackupFile = value
        End Set
    End Property

    Public Property databaseBackupFile() As String
        Get
            Return m_databaseBackupFile
        End Get
        Set(ByVal value As String)
            m_databaseBackupFile = value
        End Set
    End Property

    Public Property myUserTemplates() As ArrayList
        Get
            Return m_userTemplates
        End Get
        Set(ByVal value As ArrayList)
            m_userTemplates = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on the worker thread, because the failing Save or Add happens inside DoWork. Abort sets
    ''' the entry to Throw, so the library raises an exception that DoWork catches and turns into a
    ''' cancelled backup. Retry tries the same entry again, and Ignore leaves that file out of the
    ''' archive.
    ''' </summary>
    Private Sub ZipErrorHandler(ByVal sender As Object, ByVal e As ZipErrorEventArgs)
        My.Application.Log.WriteEntry("Error backing up file: " & e.FileName)
        My.Application.Log.WriteException(e.Exception)
        Select Case (DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem adding the file " & e.FileName & " to the backup." & vbCrLf &
                                                                "The specific error was: " & e.Exception.Message, "Error Backing Up File",
                                                                MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error))
            Case Windows.Forms.DialogResult.Abort
                e.Cancel = True
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Throw
            Case Windows.Forms.DialogResult.Retry
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Retry
            Case Windows.Forms.DialogResult.Ignore
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Skip
            ' Any other dialog result, such as closing the message box, stops the save as Abort
            ' does but without forcing a throw.
            Case Else
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' The percentage is entries saved over entries total, so 3 of 12 entries gives CInt(0.25 *
    ''' 100) = 25. When EntriesTotal is 0, or at Saving_Started, the value sent is 0, which
    ''' ProgressChanged shows as a marquee rather than a bar.
    ''' </summary>
    Private Sub BackupSaveProgressHandler(ByVal sender As Object, ByVal e As SaveProgressEventArgs)
        If (e.EventType = ZipProgressEventType.Saving_Started) Then
            BackupWorker.ReportProgress(0, String.Format("Saving: {0}", e.ArchiveName))
        ElseIf (e.EventType = ZipProgressEventType.Saving_BeforeWriteEntry) Then
            Dim percentComplete As Integer
            If (e.EntriesTotal > 0) Then
                percentComplete = CInt(CDbl(e.EntriesSaved) / CDbl(e.EntriesTotal) * 100)
            End If
            BackupWorker.ReportProgress(percentComplete, String.Format("Saving: {0}", e.CurrentEntry.FileName))
        End If
    End Sub

    ''' <summary>
    ''' Adding entries always reports 0 percent, so the marquee stays visible while files are being
    ''' collected.
    ''' </summary>
    Private Sub BackupAddProgressHandler(ByVal sender As Object, ByVal e As AddProgressEventArgs)
        Select Case e.EventType
            Case ZipProgressEventType.Adding_AfterAddEntry
                BackupWorker.ReportProgress(0, String.Format("Adding: {0}", e.CurrentEntry.FileName))
        End Select
    End Sub

    ''' <summary>
    ''' Starting in Shown rather than Load lets the dialog paint before work begins. The guard stops
    ''' a second run if Shown fires again.
    ''' </summary>
    Private Sub dlgBackupProgress_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Not BackupWorker.IsBusy And Not BackupWorker.CancellationPending Then
            BackupWorker.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' The cases archive must finish before the database archive starts. Any exception in the first
    ''' part exits before the second part is attempted, and setting e.Cancel makes
    ''' RunWorkerCompleted see Cancelled.
    ''' </summary>
    Private Sub BackupWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackupWorker.DoWork
        'back up all the case files
        Try
            Using zipCases As New Ionic.Zip.ZipFile(casesBackupFile)
                AddHandler zipCases.AddProgress, AddressOf Me.BackupAddProgressHandler
                AddHandler zipCases.SaveProgress, AddressOf Me.BackupSaveProgressHandler
                AddHandler zipCases.ZipError, AddressOf Me.ZipErrorHandler
                ' Adds the whole cases folder, including subfolders, under a "Cases\" root inside
                ' the archive.
                zipCases.AddDirectory(My.Settings.CasesPath, "Cases\")
                ' Cancellation is only noticed here, between adding and saving. Exiting inside the
                ' Using block disposes the zip without writing it.
                If BackupWorker.CancellationPending Then e.Cancel = True
                If (e.Cancel) Then Exit Sub
                zipCases.Save()
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered an error when creating the backup file." & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf &
                                "The backup was not completed. The backup will now exit.", "Error creating backup file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        'back up the database file
        If Not e.Cancel Then
            Try
                Using zipDatabase As New Ionic.Zip.ZipFile(Me.databaseBackupFile)
                    AddHandler zipDatabase.AddProgress, AddressOf Me.BackupAddProgressHandler
                    AddHandler zipDatabase.SaveProgress, AddressOf Me.BackupSaveProgressHandler
                    AddHandler zipDatabase.ZipError, AddressOf Me.ZipErrorHandler
                    ' An empty directory argument places the file at the root of the archive.
                    zipDatabase.AddFile(My.Settings.databaseFileName, "")

                    'back up the user's favorite docs
                    If My.Computer.FileSystem.FileExists(
                    System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "favoritedocs.sqlite")) Then
                        zipDatabase.AddFile(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData,
                                                                   "favoritedocs.sqlite"), "")
                    End If

                    'back up the user's custom organizer templates
                    If My.Computer.FileSystem.FileExists(
                    System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "usertemplates.sqlite")) Then
                        zipDatabase.AddFile(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData,
                                                                   "usertemplates.sqlite"), "")
                    End If

                    'back up any custom templates that the user may have
                    Dim templateFolder As String
                    Dim mTemplatePath As String

                    ' If looking up My Documents throws DirectoryNotFoundException, template paths
                    ' are based on the application data folder instead. Any other exception ends
                    ' the backup as cancelled, before the database archive is saved.
                    Try 'they may not have a template folder if they've never created a template; if that's the case, then don't back anything up
                        templateFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                        templateFolder = System.IO.Path.Combine(templateFolder, "BranoBex Document Software")
                    Catch dirEx As System.IO.DirectoryNotFoundException
                        templateFolder = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                    Catch ex As Exception
                        XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?" & vbCrLf & vbCrLf &
                                            "The backup was not completed. The backup will now exit.", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    'don't like the following, but for the purpose of just getting this functionality done...
                    templateFolder = System.IO.Path.Combine(templateFolder, "My Templates")

                    ' GetTemplatePath maps each template to its file under templateFolder.
                    ' Templates whose file does not exist are skipped silently, so the backup
                    ' still completes.
                    For Each template As UserTemplate In myUserTemplates
                        mTemplatePath = GetTemplatePath(template, templateFolder)
                        If My.Computer.FileSystem.FileExists(mTemplatePath) Then
                            ' Entries are grouped by state, aop and formType. For example, a
                            ' template with state "CA", aop "Civil" and formType "Motion" is
                            ' stored under "My Templates\CA\Civil\Motion\".
                            zipDatabase.AddFile(mTemplatePath, "My Templates\" & template.state & "\" & template.aop & "\" & template.formType & "\")
                        End If
                    Next

                    ' This is the same single cancellation checkpoint as for the cases archive,
                    ' placed just before the save.
                    If BackupWorker.CancellationPending Then e.Cancel = True
                    If (e.Cancel) Then Exit Sub
                    zipDatabase.Save()
                End Using
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " encountered an error when creating the backup file." & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf &
                                "The backup was not completed. The backup will now exit.", "Error creating backup file", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A percentage of 0 means progress is unknown and shows the marquee.
    ''' Any other value shows the determinate bar with that value, which the save handler keeps
    ''' between 1 and 100.
    ''' </summary>
    Private Sub BackupWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackupWorker.ProgressChanged
        lblStatus.Text = CStr(e.UserState)
        If e.ProgressPercentage = 0 Then
            BackupProgress.Visible = False
            BackupProgressMarquee.Visible = True
        Else
            BackupProgress.Visible = True
            BackupProgressMarquee.Visible = False
            BackupProgress.EditValue = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Errors that escaped DoWork are rethrown here on the UI thread. Otherwise, the worker's
    ''' cancelled flag decides between the Cancel and OK dialog results.
    ''' </summary>
    Private Sub BackupWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackupWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            Throw e.Error
        Else
            If e.Cancelled Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only requests cancellation and then closes the dialog without waiting for the worker. DoWork
    ''' notices the request only at its checkpoints before each Save.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If BackupWorker.IsBusy And Not BackupWorker.CancellationPending Then
            BackupWorker.CancelAsync()
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
