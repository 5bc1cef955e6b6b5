' Restores a backup by running the extraction on a BackgroundWorker that starts when the dialog is
' first shown, and reports progress in a status label. The worker first unpacks the whole cases
' archive into restoreFolder. It then walks the database archive and sends each recognized entry
' to a folder chosen by its name. Each entry path is checked against its destination before
' anything is written. The completion handler turns the worker's outcome into the dialog result,
' and the three path properties must be set before the dialog is shown.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports Ionic.Zip

Public Class dlgRestoreProgress
    Public Property casesBackupFile As String
    Public Property databaseBackupFile As String
    Public Property restoreFolder As String

    ''' <summary>
    ''' The zip library raises this during extraction; only the before-extract-all event is
    ''' forwarded, with percentage 0, which ProgressChanged shows as the marquee rather than the
    ''' bar.
    ''' </summary>
    Public Sub RestoreExtractProgress(ByVal sender As Object, ByVal e As Ionic.Zip.ExtractProgressEventArgs)
        If e.EventType = ZipProgressEventType.Extracting_BeforeExtractAll Then
            RestoreWorker.ReportProgress(0, String.Format("Restoring to: {0}", e.ExtractLocation))
        End If
    End Sub

    Private Sub dlgRestoreProgress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' RunWorkerAsync throws if the worker is already busy, so this guard stops a second start.
        If (Not Me.RestoreWorker.IsBusy) And (Not Me.RestoreWorker.CancellationPending) Then
            RestoreWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub RestoreWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles RestoreWorker.DoWork
        Try
            Using zip As ZipFile = New ZipFile(casesBackupFile)
                AddHandler zip.ExtractProgress, AddressOf RestoreExtractProgress
                ' Every entry is checked before ExtractAll runs, so one unsafe name throws into
                ' the Catch and nothing from this archive is written.
                For Each entry As ZipEntry In zip
                    EnsureEntryInsideFolder(restoreFolder, entry.FileName)
                Next
                zip.ExtractAll(restoreFolder, ExtractExistingFileAction.OverwriteSilently)
                If e.Cancel Then
                    Exit Sub
                End If
            End Using
        Catch ex As Exception
            ' Setting e.Cancel makes RunWorkerCompleted see Cancelled, so the dialog closes with
            ' Cancel and the database archive is never opened.
            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered an error when extracting from the restore file." & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "The restore was not completed. The restore will now exit.", "Error extracting from backup file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        If Not e.Cancel Then
            Dim templateFolder As System.IO.DirectoryInfo

            Try
                ' Docs entries are extracted into the parent of this folder. For example, with
                ' DocumentsPath C:\Data\Docs, the entry Docs/a.dot lands at C:\Data\Docs\a.dot.
                templateFolder = My.Computer.FileSystem.GetDirectoryInfo(My.Settings.DocumentsPath)
                Dim profileTemplatePath As String

                Try
                    ' Entries under My Templates/ go to a subfolder of the user's Documents, or to
                    ' the per-user application data folder if Documents cannot be found.
                    profileTemplatePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    profileTemplatePath = IO.Path.Combine(profileTemplatePath, "BranoBex Document Software")
                Catch ex As System.IO.DirectoryNotFoundException
                    profileTemplatePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                Catch ex As Exception
                    XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?" & vbCrLf & vbCrLf & "The backup was not completed. The backup will now exit.", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try

                Using zipDatabase As ZipFile = New ZipFile(databaseBackupFile)
                    AddHandler zipDatabase.ExtractProgress, AddressOf RestoreExtractProgress

                    ' The tests run in this order and the first match wins, so Docs/branobex.mdb
                    ' goes to restoreFolder. Entries matching no test are not extracted.
                    For Each e_Current As ZipEntry In zipDatabase
                        If e_Current.FileName.EndsWith("branobex.mdb") Then
                            EnsureEntryInsideFolder(restoreFolder, e_Current.FileName)
                            e_Current.Extract(restoreFolder, ExtractExistingFileAction.OverwriteSilently)
                        ElseIf e_Current.FileName.StartsWith("Docs/") Then
                            EnsureEntryInsideFolder(templateFolder.Parent.FullName, e_Current.FileName)
                            e_Current.Extract(templateFolder.Parent.FullName, ExtractExistingFileAction.OverwriteSilently)
                            ' This flag is reset whenever a Docs entry is restored.
                            My.Settings.UserTemplatesRelocated = False
                        ElseIf e_Current.FileName.StartsWith("My Templates/") Then
                            EnsureEntryInsideFolder(profileTemplatePath, e_Current.FileName)
                            e_Current.Extract(profileTemplatePath, ExtractExistingFileAction.OverwriteSilently)
                        ElseIf e_Current.FileName.EndsWith("usertemplates.sqlite") Then
                            EnsureEntryInsideFolder(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, e_Current.FileName)
                            e_Current.Extract(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ExtractExistingFileAction.OverwriteSilently)
                        ElseIf e_Current.FileName.EndsWith("favoritedocs.sqlite") Then
                            EnsureEntryInsideFolder(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, e_Current.FileName)
                            e_Current.Extract(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ExtractExistingFileAction.OverwriteSilently)
                        End If
                    Next

                    If e.Cancel Then
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " encountered an error when extracting from the restore file." & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "The restore was not completed. The restore will now exit.", "Error extracting from backup file", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Throws an IOException if entryName, resolved against folder, falls outside it; an empty or
    ''' null folder means the current directory. For example, folder C:\R and entry ../x.txt resolve
    ''' to C:\x.txt, which does not start with C:\R\, so it throws. The trailing separator added to
    ''' the base stops C:\Rx from passing as inside C:\R.
    ''' </summary>
    Private Shared Sub EnsureEntryInsideFolder(ByVal folder As String, ByVal entryName As String)
        Dim sep As String = IO.Path.DirectorySeparatorChar.ToString()
        Dim baseFull As String = IO.Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
        If Not baseFull.EndsWith(sep) Then
            baseFull &= sep
        End If
        ' Zip names use forward slashes. Leading separators are trimmed so that a rooted name such
        ' as /a.txt is combined under the base instead of replacing it.
        Dim relative As String = entryName.Replace("/"c, IO.Path.DirectorySeparatorChar).TrimStart(IO.Path.DirectorySeparatorChar)
        Dim target As String = IO.Path.GetFullPath(IO.Path.Combine(baseFull, relative))
        ' The comparison ignores case, matching how Windows paths compare.
        If Not target.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException(String.Format("The entry ""{0}"" would be extracted outside the folder ""{1}"".", entryName, folder))
        End If
    End Sub

    Private Sub RestoreWorker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles RestoreWorker.ProgressChanged
        lblStatus.Text = CType(e.UserState, String)
        ' Percentage 0 marks work of unknown length, so the marquee is shown. Any other value
        ' drives the determinate bar.
        If e.ProgressPercentage = 0 Then
            RestoreProgress.Visible = False
            RestoreProgressMarquee.Visible = True
        Else
            RestoreProgress.Visible = True
            RestoreProgressMarquee.Visible = False
            RestoreProgress.EditValue = e.ProgressPercentage
        End If
    End Sub

    Private Sub RestoreWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles RestoreWorker.RunWorkerCompleted
        ' Cancelled is true when DoWork set e.Cancel after showing its error message. Both that
        ' outcome and success close the dialog, with Cancel or OK.
        If e.Error IsNot Nothing Then
            Throw e.Error
        ElseIf e.Cancelled Then
            DialogResult = DialogResult.Cancel
            Me.Close()
        Else
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Cancellation is requested only while the worker is running. The dialog then closes at
        ' once, without waiting for the worker to stop.
        If Me.RestoreWorker.IsBusy And (Not Me.RestoreWorker.CancellationPending) Then
            Me.RestoreWorker.CancelAsync()
        End If
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
