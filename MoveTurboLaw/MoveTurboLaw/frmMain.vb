' Drives a wizard that moves the application's data from one computer to another. On the old
' machine it gathers case files, the document templates in use, two SQLite settings databases and
' the main database into one zip file. On the new machine it backs up the local database, unpacks
' the zip into matching local folders and resets each case's custom1 value. Forward page changes
' start one of two BackgroundWorkers and pass the chosen file path as the argument; each DoWork,
' along with the zip library's event handlers, reports through ReportProgress. A worker signals
' failure by putting an exception in e.Result, which its RunWorkerCompleted handler checks to
' either show the last page or close the form.
Imports System.ComponentModel
Imports Mono.Data.Sqlite
Imports System.IO
Imports System.Security
Imports DevExpress.XtraEditors
Imports Ionic.Zip
Imports BranoBexDB

Namespace MoveTurboLaw
''' <summary>
''' The form keeps no fields of its own; file paths pass between steps through the browse editors'
''' Text and the workers' arguments.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' F1 opens the about box modally, and Using disposes it once it closes; keys typed inside
    ''' child controls reach this handler only when the form's KeyPreview is set.
    ''' </summary>
    Private Sub frmMain_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Using aboutForm As New frmAbout
                aboutForm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Matches running processes by the name turbolaw, without the .exe extension; a count above
    ''' zero means at least one instance is open.
    ''' </summary>
    Private Function IsTurboLawRunning() As Boolean
        If Process.GetProcessesByName("turbolaw").Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The zip library calls this on the create worker's thread when adding an entry fails during
    ''' Save, and the user's choice decides what happens to that entry. Abort both cancels and sets
    ''' Throw, so Save raises and the Catch in CreateMigrationWorker_DoWork stores the exception in
    ''' e.Result.
    ''' </summary>
    Private Sub MigrateSaveErrorHandler(ByVal sender As Object, ByVal e As Ionic.Zip.ZipErrorEventArgs)

        'There was a problem with the backup because of a file

        Select Case XtraMessageBox.Show("There was a problem adding the file: " & e.FileName & vbCrLf &
                                        "The error was: " & e.Exception.Message,
                                        "Error Adding File", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
            Case DialogResult.Abort
                'Abort
                e.Cancel = True
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Throw

            Case DialogResult.Retry
                'Try again
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Retry

            Case DialogResult.Ignore
                'Ignore and continue
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Skip

            ' Any other dialog result only cancels and leaves the entry's error action as it was.
            Case Else
                'Abort if something has gone horribly wrong
                e.Cancel = True

        End Select
    End Sub

    ''' <summary>
    ''' Uses the same Abort/Retry/Ignore mapping as MigrateSaveErrorHandler, but for
    ''' ExtractMigrationWorker_DoWork; Throw makes the failing Extract call raise into that method's
    ''' outer Catch.
    ''' </summary>
    Private Sub MigrateExtractErrorHandler(ByVal sender As Object, ByVal e As Ionic.Zip.ZipErrorEventArgs)

        'There was a problem with the backup because of a file

        Select Case XtraMessageBox.Show("There was a problem extracting the file " & e.FileName & vbCrLf &
                                        "The error was: " & e.Exception.Message,
                                        "Error Extracting File", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
            Case DialogResult.Abort
                'Abort
                e.Cancel = True
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Throw

            Case DialogResult.Retry
                'Try again
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Retry

            Case DialogResult.Ignore
                'Ignore and continue
                e.CurrentEntry.ZipErrorAction = ZipErrorAction.Skip

            Case Else
                'Abort if something has gone horribly wrong
                e.Cancel = True

        End Select
    End Sub

    ''' <summary>
    ''' Runs on the create worker's thread during migrateZip.Save(); it only calls ReportProgress,
    ''' which passes the values to CreateMigrationWorker_ProgressChanged on the UI thread. Only the
    ''' start of saving and the moment before each entry is written get reported.
    ''' </summary>
    Sub MigrateSaveProgress(ByVal sender As Object, ByVal e As SaveProgressEventArgs)
        'Update progress while the zip file is being saved
        If e.EventType = ZipProgressEventType.Saving_Started Then

            'Saving has started - report the name of the archive being saved.
            'UserState lets you pass a string up to the UI thread.
            'You should NOT update the progress bar here!
            CreateMigrationWorker.ReportProgress(0, String.Format("Saving: {0}", e.ArchiveName))
        ElseIf e.EventType = ZipProgressEventType.Saving_BeforeWriteEntry Then

            'Getting ready to save a file.
            'Calculate e.EntriesSaved / e.EntriesTotal to see how far along the process it is,
            'then multiply by 100 to get the percent complete.
            'You should NOT update the progress bar here!

            Dim progressbar1 As Integer
            ' The guard keeps an empty archive from dividing by zero, in which case progressbar1
            ' stays 0. With 5 of 20 entries saved, 5 / 20 * 100 gives 25.
            If e.EntriesTotal > 0 Then
                progressbar1 = CInt((e.EntriesSaved / e.EntriesTotal) * 100)
            End If
            CreateMigrationWorker.ReportProgress(progressbar1, String.Format("Saving: {0}", e.CurrentEntry.FileName))
        End If
    End Sub
    ''' <summary>
    ''' Fires while AddDirectory and AddFile register entries; each added entry reports 0 with its
    ''' name, so the bar stays at 0 while the status label shows the names.
    ''' </summary>
    Private Sub MigrateAddProgressHandler(ByVal sender As Object, ByVal e As Ionic.Zip.AddProgressEventArgs)
        'Show that each file is being added
        Select Case e.EventType
            Case ZipProgressEventType.Adding_AfterAddEntry
                CreateMigrationWorker.ReportProgress(0, String.Format("Adding: {0}", e.CurrentEntry.FileName))
        End Select
    End Sub

    ''' <summary>
    ''' Runs on the extract worker's thread; only the start-of-extract-all event is reported, with
    ''' the destination path as the status text.
    ''' </summary>
    Sub MigrateExtractProgress(ByVal sender As Object, ByVal e As Ionic.Zip.ExtractProgressEventArgs)
        'Report the progress of extracting

        Select Case e.EventType

            Case ZipProgressEventType.Extracting_BeforeExtractAll
                'Getting ready to extract all files - report where they are being extracted to
                ExtractMigrationWorker.ReportProgress(0, String.Format("Restoring to: {0}", e.ExtractLocation))

        End Select

    End Sub

    ''' <summary>
    ''' Tells whether extracting entryName under baseFolder stays inside baseFolder once '..' parts
    ''' and separators are resolved; ExtractMigrationWorker_DoWork skips, without a message, any
    ''' entry that fails this test.
    ''' </summary>
    Private Function IsEntryInsideFolder(ByVal entryName As String, ByVal baseFolder As String) As Boolean
        ' Trimming any trailing separators and then adding exactly one keeps a sibling such as
        ' C:\TLData from matching the base C:\TL, because the prefix compared is C:\TL\.
        Dim fullBase As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' With base C:\TL, entry Cases/12/a.doc resolves to C:\TL\Cases\12\a.doc and passes; entry
        ' ../x.doc resolves to C:\x.doc and fails.
        Dim fullTarget As String = Path.GetFullPath(Path.Combine(baseFolder, entryName))
        ' The ordinal, case-ignoring comparison follows Windows' case-insensitive file paths.
        Return fullTarget.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Builds DocumentsPath\state\aop\formType\documentFileName.fileType; for example state NC, aop
    ''' WC, formType F1, name letter and type doc give DocumentsPath\NC\WC\F1\letter.doc. An empty
    ''' formType is skipped by Path.Combine, and neither ByRef argument is changed.
    ''' </summary>
    Private Function GetTemplatePath(ByRef thisTemplate As UserTemplate, ByRef DocumentsPath As String) As String
        Return Path.Combine(Path.Combine(Path.Combine(Path.Combine(DocumentsPath,
                                                                   thisTemplate.state),
                                                      thisTemplate.aop),
                                         thisTemplate.formType),
                            thisTemplate.documentFileName & "." & thisTemplate.fileType)
    End Function

    ''' <summary>
    ''' Skin registration comes before InitializeComponent so the bonus skins are available when the
    ''' designer settings are applied; EnableFormSkins then lets the form's own frame use the skin.
    ''' </summary>
    Public Sub New()

        ' Enable skins
        DevExpress.UserSkins.BonusSkins.Register()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    ''' <summary>
    ''' Shown fires after Load, so this reminder appears only once the form is visible; it does not
    ''' block the wizard.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If IsTurboLawRunning() Then
            XtraMessageBox.Show("Reminder: make sure that TurboLaw is closed before you use the Migration Wizard.", "Close TurboLaw Reminder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Probes the old settings through Utilities.GetOldSetting. An empty version value only warns,
    ''' while each kind of exception shows its own message and closes the form.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Test for the presence of TurboLaw by getting a value from settings file
        Try
            If Utilities.GetOldSetting("tlver").Length = 0 Then
                XtraMessageBox.Show("TurboLaw does not appear to be installed on this computer, or TurboLaw's" & vbCrLf &
                                    "settings could not be found. Please make sure TurboLaw is installed before" & vbCrLf &
                                    "attempting to use the Migration Wizard, or contact TurboLaw Technical Support.",
                                    "TurboLaw not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As SecurityException
            'TL registry key not accessible - probably denied at the HKCU level (no permissions).
            XtraMessageBox.Show("The Migration Wizard could not read TurboLaw's settings because" & vbCrLf &
                                "you do not have permission to read from the registry. Check with" & vbCrLf &
                                "your system administrator for help with this error. The migration" & vbCrLf &
                                "wizard will now close.", "Unable to read Windows Registry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Each failure branch closes the form, which ends the wizard.
            Me.Close()
        Catch ex As ArgumentException
            'TL registry key not found
            XtraMessageBox.Show("TurboLaw does not appear to be installed on this computer." & vbCrLf & vbCrLf &
                                "If TurboLaw is not installed, there is nothing for the Migration" & vbCrLf &
                                "Wizard to do. The Migration Wizard will now exit.",
                                "TurboLaw not found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
        Catch ex As Exception
            XtraMessageBox.Show("There was an unexpected problem starting the Migration Wizard." & vbCrLf &
                                "Please contact TurboLaw Technical Support at support@migrationhelp.example" & vbCrLf &
                                "or (800) 555-0199 and report the following information:" & vbCrLf &
                                vbCrLf &
                                ex.Message & vbCrLf &
                                vbCrLf &
                                "The Migration Wizard will now close.",
                                "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Advances one page from the current one, entering the path that creates a migration file.
    ''' </summary>
    Private Sub clnkStartMigration_Click(sender As Object, e As EventArgs) Handles clnkStartMigration.Click
        Me.myWizardControl.SelectedPageIndex += 1
    End Sub

    ''' <summary>
    ''' Jumps straight to page index 3; moving forward from there reaches index 4, which starts the
    ''' extract worker in myWizardControl_SelectedPageChanged.
    ''' </summary>
    Private Sub clnkFinishMigration_Click(sender As Object, e As EventArgs) Handles clnkFinishMigration.Click
        Me.myWizardControl.SelectedPageIndex = 3
    End Sub

    ''' <summary>
    ''' Picks where the migration zip will be written. Next on PageSaveFile is enabled only after a
    ''' path is chosen, and cancelling the dialog disables it again even if a path was chosen
    ''' earlier.
    ''' </summary>
    Private Sub ButtonEditBrowse_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEditBrowse.ButtonClick
        Using saveFileDialogMigrate As New XtraSaveFileDialog
            saveFileDialogMigrate.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            saveFileDialogMigrate.AddExtension = True
            saveFileDialogMigrate.Filter = "TurboLaw Migration Files (*.zip)|*.zip"
            saveFileDialogMigrate.FileName = "TurboLaw Migration File.zip"

            ' ButtonEditBrowse.Text is what myWizardControl_SelectedPageChanged later passes to
            ' the create worker as its output path.
            If saveFileDialogMigrate.ShowDialog = DialogResult.OK Then
                ButtonEditBrowse.Text = saveFileDialogMigrate.FileName
                Me.PageSaveFile.AllowNext = True
            Else
                Me.PageSaveFile.AllowNext = False
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Requests a stop from each busy worker, then closes the form without waiting. CancelAsync
    ''' only sets CancellationPending, and the checks keep a second request from being made.
    ''' </summary>
    Private Sub myWizardControl_CancelClick(sender As Object, e As CancelEventArgs) Handles myWizardControl.CancelClick
        If CreateMigrationWorker.IsBusy And Not CreateMigrationWorker.CancellationPending Then
            CreateMigrationWorker.CancelAsync()
        End If
        If ExtractMigrationWorker.IsBusy And Not ExtractMigrationWorker.CancellationPending Then
            ExtractMigrationWorker.CancelAsync()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the migration zip to restore. Next on PageOpenMigration follows the dialog result, and
    ''' the path is read from ButtonEditOpen.Text when the extract worker starts.
    ''' </summary>
    Private Sub ButtonEditOpen_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEditOpen.ButtonClick
        Using openFileDialogMigrate As New XtraOpenFileDialog
            openFileDialogMigrate.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            openFileDialogMigrate.Filter = "TurboLaw Migration Files (*.zip)|*.zip"

            If openFileDialogMigrate.ShowDialog = DialogResult.OK Then
                ButtonEditOpen.Text = openFileDialogMigrate.FileName
                Me.PageOpenMigration.AllowNext = True
            Else
                Me.PageOpenMigration.AllowNext = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It reads the old settings, copies each case's custom1 folder into
    ''' the standard cases folder, and then zips the cases, the templates in use, the two SQLite
    ''' files and the main database into the path given as the argument. On failure it shows a
    ''' message, stores the exception in e.Result and returns; a template-folder failure sets
    ''' e.Cancel instead.
    ''' </summary>
    Private Sub CreateMigrationWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles CreateMigrationWorker.DoWork
        Dim conn As New SqliteConnection
        Dim tlDatabaseFile As String
        Dim tlSavedCasesFolder As String
        Dim tlSavedDocsFolder As String
        Dim tlFavoriteDocsSQLiteFile As String
        Dim tlUserTemplatesSQLiteFile As String
        Dim TLTemplatesPath As String

        ' The argument is ButtonEditBrowse.Text, passed in so the worker thread never reads the
        ' control itself.
        Dim localPath As String = String.Empty
        If e.Argument IsNot Nothing Then
            localPath = CStr(e.Argument)
        End If

        CreateMigrationWorker.ReportProgress(0, "Reading TurboLaw Settings...")
        'Get TurboLaw Vars (case files, docs path, etc.) from registry
        tlSavedCasesFolder = Utilities.GetOldSetting("CasesPath")
        tlSavedDocsFolder = Utilities.GetOldSetting("DocumentsPath")
        tlDatabaseFile = Utilities.GetOldSetting("databaseFileName")
        'Get favoritedocs.sqlite
        tlFavoriteDocsSQLiteFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' The favourites database sits under ApplicationData\BranoBex\BranoBex\ plus a version
        ' folder; ExtractMigrationWorker_DoWork builds the same folder as the restore target.
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "BranoBex")
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "BranoBex")
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "5.0.4.478")
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "favoritedocs.sqlite")

        'Get usertemplates.sqlite
        tlUserTemplatesSQLiteFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "BranoBex")
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "BranoBex")
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "5.0.4.478")
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "usertemplates.sqlite")

        'Figure out where the templates are saved
        Dim movedCases As Integer
        Dim totalCases As Integer
        ' Only a missing My Documents folder falls back to the per-user application data path; any
        ' other error stops the run.
        Try
            TLTemplatesPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            TLTemplatesPath = Path.Combine(TLTemplatesPath, "BranoBex Document Software")
        Catch ex As DirectoryNotFoundException
            'MyDocuments folder wasn't found - use AppData/Local instead
            TLTemplatesPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files " &
                                "are located - perhaps the folder has been moved or deleted?" & vbCrLf & vbCrLf &
                                "The backup was not completed. The backup will now exit.",
                                "Template Folder Not Found",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' e.Cancel makes RunWorkerCompleted see Cancelled, which it treats as failure and
            ' closes the wizard.
            e.Cancel = True
            Exit Sub
        End Try

        'We use the "My Templates" folder path for both migrate and restore
        TLTemplatesPath = Path.Combine(TLTemplatesPath, "My Templates")

        ' The 50 only moves the bar; the case loop below starts again from 0.
        CreateMigrationWorker.ReportProgress(50, "Connecting to TurboLaw's database...")

        'Open TurboLaw's database
        Try
            ' Each Catch gives its own message for an open failure, and InvalidOperationException
            ' is shown as the database being already open.
            TL2Database.OpenDatabase(tlDatabaseFile)
        Catch ex As InvalidOperationException
            XtraMessageBox.Show("The TurboLaw database could not be opened because it is already open." & vbCrLf &
                                "Close TurboLaw or any other programs that may be accessing the TurboLaw" & vbCrLf &
                                "database and try running the Migration Wizard again.",
                                    "Could not open database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Storing the exception in e.Result, instead of rethrowing it, is how this worker
            ' signals failure to CreateMigrationWorker_RunWorkerCompleted.
            e.Result = ex
            Exit Sub
        Catch ex As SqliteException
            XtraMessageBox.Show("The TurboLaw database could not be opened because of a connection problem." & vbCrLf &
                                "The specific problem was: " & ex.Message,
                                    "Could not open database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show("There was a serious problem that prevented the migration utility from opening" & vbCrLf &
                                "the TurboLaw database. The problem was:" & vbCrLf &
                                vbCrLf &
                                ex.Message & vbCrLf &
                                vbCrLf &
                                "Please contact TurboLaw Technical Support at support@migrationhelp.example" & vbCrLf &
                                "or (800) 555-0199 and report the following information:" & vbCrLf &
                                vbCrLf &
                                ex.Message & vbCrLf &
                                vbCrLf &
                                "The Migration Wizard will now close.",
                                    "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        End Try

        ' The cases are counted first so the loop can report a percentage; with no cases the loop
        ' body never runs, so there is no division by zero.
        totalCases = TLCase.GetCases(True, "").Count
        CreateMigrationWorker.ReportProgress(0, "Processing case info...")

        'Migrate case information
        For Each currentCase As TLCase In TLCase.GetCases(True, "")
            Try
                movedCases += 1       'increment progress counter
                ' VB's '/' divides as Double and the Integer assignment rounds: with 3 cases this
                ' gives 33, 67 and 100, and the 100 switches the UI to the marquee bar.
                Dim percentComplete As Integer = (movedCases / totalCases) * 100
                'Report progress: set progress bar value
                CreateMigrationWorker.ReportProgress(percentComplete)

                'Make subfolder if doesn't exist & copy all files
                'String should be like: "%custom1%\&state&\&aop&\&index&"
                'Like:                  "C\Cases\NC\WC\1504"
                If currentCase.custom1 <> "0" And currentCase.custom1 <> "" Then
                    ' Only cases whose custom1 holds a folder path, meaning neither '0' nor empty,
                    ' are copied. Their files go to CasesPath\state\aop\index and so travel in the
                    ' zip's Cases folder, which pairs with the restore resetting custom1 to '0'
                    ' for every case.
                    Dim newcaseFolder As String
                    newcaseFolder = My.Computer.FileSystem.CombinePath(tlSavedCasesFolder,
                                                                       currentCase.state & "\" &
                                                                       currentCase.aop & "\" &
                                                                       currentCase.index)
                    'Create folder
                    If Not My.Computer.FileSystem.DirectoryExists(newcaseFolder) Then
                        Try
                            My.Computer.FileSystem.CreateDirectory(newcaseFolder)
                        Catch ex As Exception
                            XtraMessageBox.Show("The Migration Wizard could not create the following folder:" & vbCrLf & vbCrLf &
                                                newcaseFolder & vbCrLf & vbCrLf &
                                                "The error encountered was: " & ex.Message & vbCrLf &
                                                "The Migration Wizard will now exit.",
                                                "Could not create folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Result = ex
                            ' A folder that cannot be created ends the whole run, not just this
                            ' case.
                            Exit Sub
                        End Try
                    End If

                    'Copy all files to new folder
                    If My.Computer.FileSystem.DirectoryExists(currentCase.custom1) Then
                        Try
                            For Each foundfile As String In My.Computer.FileSystem.GetFiles(currentCase.custom1)
                                ' Files already in the target folder are kept, not overwritten, so
                                ' a second run does not replace earlier copies. Only the top level
                                ' of the custom1 folder is copied, because this GetFiles call is
                                ' not recursive.
                                If Not My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CombinePath(newcaseFolder, My.Computer.FileSystem.GetFileInfo(foundfile).Name)) Then
                                    My.Computer.FileSystem.CopyFile(foundfile, My.Computer.FileSystem.CombinePath(newcaseFolder, My.Computer.FileSystem.GetFileInfo(foundfile).Name), False)
                                End If
                            Next
                        Catch ex As Exception
                            XtraMessageBox.Show("The Migration Wizard was unable to copy your TurboLaw case files" & vbCrLf &
                                                "to a temporary location so they could be migrated. The error was:" & vbCrLf &
                                                vbCrLf &
                                                ex.Message & vbCrLf &
                                                vbCrLf &
                                                "Because of this, the Migration Wizard is unable to continue and" & vbCrLf &
                                                "will now exit.",
                                                    "Error copying files", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Result = ex
                            Exit Sub
                        End Try
                    End If
                End If
            Catch ex As Exception
                ' Any other error while handling a case aborts the whole run instead of skipping
                ' that case.
                XtraMessageBox.Show("The Migration Wizard was unable to read your TurboLaw case information." & vbCrLf &
                                    "The error was: " & ex.Message & vbCrLf &
                                    "The Migration Wizard will now exit.",
                                        "Error reading database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Result = ex
                Exit Sub
            End Try
        Next

        'Now, the current case files are copied into the cases folder.
        'Begin building the zip file

        CreateMigrationWorker.ReportProgress(0, "Compressing migration file...")

        Dim tempTurboLawTemplatePath As String
        Try
            'Create a zip file
            Using migrateZip As New Ionic.Zip.ZipFile(localPath)

                'Add progress reporting handlers
                AddHandler migrateZip.AddProgress, AddressOf Me.MigrateAddProgressHandler
                ' The handlers are attached before any AddDirectory or AddFile call so that
                ' adding, saving and per-entry errors all get reported.
                AddHandler migrateZip.SaveProgress, AddressOf Me.MigrateSaveProgress
                AddHandler migrateZip.ZipError, AddressOf Me.MigrateSaveErrorHandler

                'Add all case files (to relative folder)
                migrateZip.AddDirectory(tlSavedCasesFolder, "Cases\")

                'Add all "currently used" document templates
                'document's state, aop, parentformtype(optional), filetype, and filename
                For Each tlTemplate As UserTemplate In UserTemplate.GetDocuments("", "", "")
                    ' Each template in use is looked for under My Templates, and missing files are
                    ' skipped. Found ones are stored in the zip under My
                    ' Templates\state\aop\formType\, matching the disk layout, so extracting into
                    ' the parent folder rebuilds it.
                    tempTurboLawTemplatePath = GetTemplatePath(tlTemplate, TLTemplatesPath)
                    If My.Computer.FileSystem.FileExists(tempTurboLawTemplatePath) Then

                        migrateZip.AddFile(tempTurboLawTemplatePath,
                                            "My Templates\" & tlTemplate.state & "\" &
                                            tlTemplate.aop & "\" &
                                            tlTemplate.formType & "\")
                    End If
                Next

                'Close TL database - done reading from DB presumably
                If TL2Database.ConnectionState = ConnectionState.Open Then
                    ' AddFile only records a path and the file contents are read during Save,
                    ' which therefore runs after the database connection is closed here.
                    TL2Database.CloseDatabase()
                End If

                'Add "favoritedocs.sqlite" to the zip file
                If My.Computer.FileSystem.FileExists(tlFavoriteDocsSQLiteFile) Then
                    ' The two SQLite files and the database go to the archive root, where the
                    ' extract side recognises them by name. A missing SQLite file is simply left
                    ' out, while the database is always added, and a missing database ends in the
                    ' Catch below.
                    migrateZip.AddFile(tlFavoriteDocsSQLiteFile, "")
                End If

                'Add "usertemplates.sqlite" to the zip file
                If My.Computer.FileSystem.FileExists(tlUserTemplatesSQLiteFile) Then
                    migrateZip.AddFile(tlUserTemplatesSQLiteFile, "")
                End If

                'Add database to zip file
                migrateZip.AddFile(tlDatabaseFile, "")

                'Save the settings, database, and documents into a .zip file
                migrateZip.Save()

            End Using

        Catch ex As Exception
            ' This also catches Save errors, including those that MigrateSaveErrorHandler's Abort
            ' makes throw.
            XtraMessageBox.Show("The Migration Wizard encountered an error when creating the migration file." & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf &
                                "The Migration was not completed. The Migration Wizard will now exit.",
                                "Error creating migration file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        Finally
            'Close TL database if not already closed
            If TL2Database.ConnectionState = ConnectionState.Open Then
                ' Runs on every exit from the Try, including the error path, so the database is
                ' closed even when the zip step fails.
                TL2Database.CloseDatabase()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Finish only closes the form; all work is done by the time the last page is shown.
    ''' </summary>
    Private Sub myWizardControl_FinishClick(sender As Object, e As CancelEventArgs) Handles myWizardControl.FinishClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Workers start only on forward moves, so stepping back onto page 2 or 4 does not run a job
    ''' again. Changing the page order means updating these indexes and the 3 in
    ''' clnkFinishMigration_Click.
    ''' </summary>
    Private Sub myWizardControl_SelectedPageChanged(sender As Object, e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles myWizardControl.SelectedPageChanged
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Select Case myWizardControl.SelectedPageIndex
                ' The save path chosen on PageSaveFile is passed as the worker argument.
                Case 2
                    'Begin making the migration file
                    CreateMigrationWorker.RunWorkerAsync(ButtonEditBrowse.Text)
                Case 4
                    'Begin migration (extract zip file to new computer)
                    ExtractMigrationWorker.RunWorkerAsync(ButtonEditOpen.Text)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' A report of exactly 100, as sent by the last case in the loop, swaps the position bar for
    ''' the marquee bar. Any later report below 100, such as the 0 sent before compressing, brings
    ''' the position bar back.
    ''' </summary>
    Private Sub CreateMigrationWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles CreateMigrationWorker.ProgressChanged
        If e.ProgressPercentage = 100 Then
            Me.myCreateProgressBar.Visible = False
            Me.myCreateMarqueeProgressBar.Visible = True
        Else
            Me.myCreateProgressBar.Visible = True
            Me.myCreateMarqueeProgressBar.Visible = False
            Me.myCreateProgressBar.Position = e.ProgressPercentage
        End If

        ' Reports that carry only a percentage leave the status text unchanged.
        If e.UserState IsNot Nothing Then
            Me.lblCreateStatus.Text = CStr(e.UserState)
        End If
    End Sub

    Private Sub CreateMigrationWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles CreateMigrationWorker.RunWorkerCompleted
        ' DoWork stores its exception in e.Result when it stops on an error. A cancelled run or one
        ' that threw has no Result to read and closes the wizard too. Nothing is read as success.
        If e.Error Is Nothing AndAlso Not e.Cancelled AndAlso e.Result Is Nothing Then
            'Move forward to completion page
            lblFinishText.Text = "The migration file has been created and saved to:" & vbCrLf & vbCrLf &
            ButtonEditBrowse.Text & vbCrLf & vbCrLf &
                "Copy this file to your new computer and run the Migration Wizard there to finish the migration."
            ' Jumps to the last page whatever its index, reusing lblFinishText for both the create
            ' result and the restore result.
            myWizardControl.SelectedPageIndex = myWizardControl.Pages.Count - 1 'Last page
        Else
            Me.Close() 'backup not successful - exit wizard
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread on the new computer. It checks that the database file, its folder,
    ''' the documents folder and the migration zip all exist, copies the current database to a dated
    ''' backup, and extracts each zip entry to a folder chosen by its name. It then sets custom1 to
    ''' '0' for every case in the extracted database. Failures store an exception in e.Result so
    ''' that ExtractMigrationWorker_RunWorkerCompleted closes the wizard.
    ''' </summary>
    Private Sub ExtractMigrationWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles ExtractMigrationWorker.DoWork
        'Get the tl database file name and documents path from registry
        Dim tlDatabaseFileName As String = Utilities.GetOldSetting("databaseFileName")
        Dim tlDocumentsFolder As String = Utilities.GetOldSetting("DocumentsPath")
        Dim tlFavoriteDocsSQLiteFile As String
        Dim tlUserTemplatesSQLiteFile As String
        'Get favoritedocs.sqlite
        tlFavoriteDocsSQLiteFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' Unlike the create side, no file name is appended, so these two variables hold the folder
        ' the SQLite files are extracted into; root entries keep their own names.
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "BranoBex")
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "BranoBex")
        tlFavoriteDocsSQLiteFile = Path.Combine(tlFavoriteDocsSQLiteFile, "5.0.4.478")

        'Get usertemplates.sqlite
        tlUserTemplatesSQLiteFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "BranoBex")
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "BranoBex")
        tlUserTemplatesSQLiteFile = Path.Combine(tlUserTemplatesSQLiteFile, "5.0.4.478")

        'Figure out where the templates are saved
        Dim TLTemplatesPath As String
        ' This is the same template-folder lookup as the create worker, but without the My
        ' Templates suffix, because the zip entries already begin with My Templates/.
        Try
            TLTemplatesPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            TLTemplatesPath = Path.Combine(TLTemplatesPath, "BranoBex Document Software")
        Catch ex As DirectoryNotFoundException
            'MyDocuments folder wasn't found - use AppData/Local instead
            TLTemplatesPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files " &
                                "are located - perhaps the folder has been moved or deleted?" & vbCrLf & vbCrLf &
                                "The backup was not completed. The backup will now exit.",
                                "Template Folder Not Found",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' e.Cancel makes ExtractMigrationWorker_RunWorkerCompleted see a cancelled run and
            ' close the wizard.
            e.Cancel = True
            Exit Sub
        End Try

        'Check that the tl database file exists
        If Not My.Computer.FileSystem.FileExists(tlDatabaseFileName) Then
            XtraMessageBox.Show("The TurboLaw database file was not found on this computer." & vbCrLf &
                                "TurboLaw may not be properly installed. The Migration" & vbCrLf &
                                "Wizard will now close.",
                                    "TurboLaw Database not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This FileNotFoundException is only a failure marker for RunWorkerCompleted and is
            ' never thrown.
            e.Result = New FileNotFoundException("The file '" & tlDatabaseFileName & "' was not found.")
            Exit Sub
        End If

        'Get the correct folder for TL settings from the db file name
        Dim tlFolder As String = My.Computer.FileSystem.GetFileInfo(tlDatabaseFileName).DirectoryName
        ' tlFolder is the directory of the configured database; the backup and every entry not
        ' routed elsewhere below are written there.
        If Not My.Computer.FileSystem.DirectoryExists(tlFolder) Then
            XtraMessageBox.Show("The folder where TurboLaw should be installed on this computer" & vbCrLf &
                                "does not seem to exist. TurboLaw may not be properly installed." & vbCrLf &
                                "The Migration Wizard will now close.",
                                    "TurboLaw folder not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = New FileNotFoundException("The path '" & tlFolder & "' was not found.")
            Exit Sub
        End If

        'Check the TL documents path for existence
        If Not My.Computer.FileSystem.DirectoryExists(tlDocumentsFolder) Then
            ' The documents folder is only checked for existence here, because templates are
            ' restored under TLTemplatesPath.
            XtraMessageBox.Show("The folder where TurboLaw's document templates should be installed" & vbCrLf &
                                "on this computer does not seem to exist. TurboLaw may not be properly" & vbCrLf &
                                "installed. The Migration Wizard will now close.",
                                    "TurboLaw Documents folder not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = New FileNotFoundException("The path '" & tlDocumentsFolder & "' was not found.")
            Exit Sub
        End If

        'Make sure the input file exists
        Dim localMigrationFile As String
        ' The argument is ButtonEditOpen.Text, passed in by myWizardControl_SelectedPageChanged.
        localMigrationFile = CStr(e.Argument)
        If Not My.Computer.FileSystem.FileExists(localMigrationFile) Then
            XtraMessageBox.Show("The migration file specified cannot be found. If this file was on" & vbCrLf &
                                "a removable disk, you must keep the disk in (or connected to) your" & vbCrLf &
                                "computer until the Migration Wizard is complete." & vbCrLf &
                                vbCrLf &
                                "The Migration Wizard will now close.",
                                    "Migration file not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = New FileNotFoundException("Migration file '" & localMigrationFile & "' was not found.")
            Exit Sub
        End If

        'MAKE A BACKUP OF CURRENT LOCAL TL DATABASE
        Try
            ' Extraction overwrites files without asking, so the current database is copied first.
            ' The name carries today's short date with '/' replaced by '-', since '/' cannot
            ' appear in a file name. If that name exists, a number is added; for example, with the
            ' plain name and number 2 both taken, the copy is named Backup 3.
            Dim backupNumber As Integer = 1
            Dim backupFileName As String = Path.Combine(tlFolder, "TurboLaw Database Backup (" & System.DateTime.Today.ToShortDateString.Replace("/", "-") & ").mdb")
            While My.Computer.FileSystem.FileExists(backupFileName)
                backupNumber += 1
                backupFileName = Path.Combine(tlFolder, "TurboLaw Database Backup " & backupNumber & " (" & System.DateTime.Today.ToShortDateString.Replace("/", "-") & ").mdb")
            End While
            ' CopyFile does not overwrite here, but the loop above has already picked a name that
            ' is not in use.
            My.Computer.FileSystem.CopyFile(tlDatabaseFileName, backupFileName)
        Catch ex As Exception
            XtraMessageBox.Show("The Migration Wizard tried to make a backup copy of the current TurboLaw" & vbCrLf &
                                "database before replacing it with the one from your migration file, but" & vbCrLf &
                                "couldn't do it because of a problem:" & vbCrLf &
                                vbCrLf &
                                ex.Message,
                                    "Unable to copy file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        End Try

        'Extract the migration .ZIP file
        Try
            'Get the zip file
            Using tlMigrationFile As ZipFile = ZipFile.Read(localMigrationFile)
                'Add progress reporting handlers
                AddHandler tlMigrationFile.ExtractProgress, AddressOf Me.MigrateExtractProgress
                ' An archive with no branobex.mdb entry is rejected before any file is written.
                AddHandler tlMigrationFile.ZipError, AddressOf Me.MigrateExtractErrorHandler
                'Check if the backup file is valid (branobex.mdb present)

                If tlMigrationFile.Item("branobex.mdb") Is Nothing Then
                    'File is not a TurboLaw migration file (branobex.mdb not present)
                    XtraMessageBox.Show("The file specified is not a TurboLaw migration file. (It does not contain" & vbCrLf &
                                        "the TurboLaw database.)" & vbCrLf &
                                        vbCrLf &
                                        "Please try again with a ZIP file made by the TurboLaw Migration Wizard." & vbCrLf &
                                        "The Migration Wizard will now close.",
                                            "Not a migration file", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Result = New FileNotFoundException("Migration file '" & localMigrationFile & "' is not a TurboLaw Migration File (no branobex.mdb found).")
                    Exit Sub
                End If

                'Extract everything into TL main/doc folders
                Dim currentEntry As Integer = 0
                For Each tlZipEntry As ZipEntry In tlMigrationFile
                    ' The percentage is the entry's position over the entry count; for example,
                    ' the 3rd of 12 entries reports 25, and the entry name becomes the status
                    ' text.
                    currentEntry += 1   'enumerate files
                    'Update progress
                    ExtractMigrationWorker.ReportProgress(CInt(currentEntry / tlMigrationFile.Count * 100), tlZipEntry.FileName)

                    Dim targetFolder As String
                    ' Entries are routed by name. Docs/ and My Templates/ entries go under the
                    ' templates folder, the two SQLite files go to their AppData folder, and
                    ' everything else, including branobex.mdb and the Cases/ tree, goes to the
                    ' database folder. Extract keeps each entry's relative path under the chosen
                    ' folder.
                    If tlZipEntry.FileName.StartsWith("Docs/") Then
                        targetFolder = TLTemplatesPath
                    ElseIf tlZipEntry.FileName.StartsWith("My Templates/") Then
                        targetFolder = TLTemplatesPath
                    ElseIf tlZipEntry.FileName.EndsWith("favoritedocs.sqlite") Then
                        targetFolder = tlFavoriteDocsSQLiteFile
                    ElseIf tlZipEntry.FileName.EndsWith("usertemplates.sqlite") Then
                        targetFolder = tlUserTemplatesSQLiteFile
                    Else
                        'Extract all other files to local TL folder
                        targetFolder = tlFolder
                    End If

                    ' Entries whose resolved path would leave the chosen folder are skipped
                    ' without a message, and they still count toward the progress shown.
                    If IsEntryInsideFolder(tlZipEntry.FileName, targetFolder) Then
                        ' Existing files, including the current database, are replaced without
                        ' asking; the backup made above is the only copy of the old database.
                        tlZipEntry.Extract(targetFolder, ExtractExistingFileAction.OverwriteSilently)
                    End If
                Next

            End Using

        Catch ex As PathTooLongException
            ' Path-length failures get their own explanation. Either branch ends the run with the
            ' exception in e.Result, possibly after some entries have already been written.
            XtraMessageBox.Show("There was a problem reading from the migration file - one of the file names would result in " & vbCrLf &
                                "a total path & file name length greater than 256, which is the maximum supported by Windows." & vbCrLf &
                                "The Migration Wizard will now close. You may need to complete this migration manually.",
                                    "Error extracting from Migration file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem reading the migration file: " & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf &
                                "The Migration Wizard will now close.",
                                    "Error reading migration file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        End Try

        'Open migrated database to fix Custom1 paths
        Dim tlDBConnection As New SqliteConnection("Data Source=" & My.Computer.FileSystem.CombinePath(tlFolder, "branobex.mdb"))

        ' This opens the branobex.mdb just extracted into the database folder, not the file named
        ' in the settings.
        Try
            tlDBConnection.Open()
        Catch ex As Exception
            XtraMessageBox.Show("The Migration Wizard could not open your migrated TurboLaw database - TurboLaw may not work properly." & vbCrLf &
                                "The error was: " & ex.Message & vbCrLf &
                                "The Migration Wizard will now close.",
                            "Error opening TurboLaw database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Result = ex
            Exit Sub
        End Try

        'Set all Custom1 values to 0 for all cases
        Using TLCom As New SqliteCommand("UPDATE CaseInfo SET custom1='0'", tlDBConnection)
            ' custom1 = '0' marks a case as having no alternate folder, matching the create
            ' worker's test; those files were copied into the standard cases folder before
            ' zipping.
            Try
                TLCom.ExecuteNonQuery()
            Catch ex As Exception
                ' A failed update only warns: e.Result stays Nothing, so the run still reaches the
                ' finish page.
                XtraMessageBox.Show("The Migration Wizard could not update your TurboLaw database to match its migrated location." & vbCrLf &
                                    "Because of this, you may have to reset the 'Alternate Case Folder' option on some (or all)" & vbCrLf &
                                    "of your cases in TurboLaw." & vbCrLf &
                                    vbCrLf &
                                    "The problem was:" & ex.Message,
                                    "Unable to reset Alternate Case Folder options", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
        ' Closing releases the extracted database file before the worker ends.
        If tlDBConnection.State = ConnectionState.Open Then
            tlDBConnection.Close()
        End If

    End Sub

    Private Sub ExtractMigrationWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles ExtractMigrationWorker.ProgressChanged
        ' Every extract report carries a string, so UserState is always text here, either an entry
        ' name or the restore destination.
        Me.myMigrateProgressBar.EditValue = e.ProgressPercentage
        lblMigratingStatus.Text = CStr(e.UserState)
    End Sub

    ''' <summary>
    ''' Uses the same success test as the create side: no exception, no cancellation and no
    ''' exception left in e.Result.
    ''' </summary>
    Private Sub ExtractMigrationWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles ExtractMigrationWorker.RunWorkerCompleted
        If e.Error Is Nothing AndAlso Not e.Cancelled AndAlso e.Result Is Nothing Then
            'Finish Page
            lblFinishText.Text = "The migration is complete!" & vbCrLf & vbCrLf &
            "Your TurboLaw data (database, documents, and files) has been successfully migrated to this computer." & vbCrLf & vbCrLf &
            "You can now close the Migration Wizard and use TurboLaw normally."
            myWizardControl.SelectedPageIndex = myWizardControl.Pages.Count - 1 'last page
        Else
            Me.Close() 'exit wizard
        End If
    End Sub

    ''' <summary>
    ''' Going back from PageOpenMigration returns to PageStart instead of the page before it in
    ''' order.
    ''' </summary>
    Private Sub myWizardControl_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles myWizardControl.SelectedPageChanging
        If e.Direction = DevExpress.XtraWizard.Direction.Backward Then
            If e.PrevPage.Name = "PageOpenMigration" Then
                e.Page = PageStart
            End If
        End If

    End Sub

End Class
End Namespace
