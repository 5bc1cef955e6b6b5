' Searches the documents folder for module databases in the background and installs each one,
' showing progress in a dialog that closes itself when the work ends. When the dialog is shown,
' the worker starts. FindModuleFiles fills the shared file list first, and only then does DoWork
' install the files. The worker's completion sets the dialog result: OK on success, Abort on error
' or cancellation. Cancel asks the worker to stop and closes the dialog at once.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraEditors
Public Class dlgInstallModules
    ''' <summary>
    ''' Full paths of found databases, filled during the search and read by the install loop, both
    ''' on the worker thread.
    ''' </summary>
    Dim moduleDatabaseFileNames As New ArrayList

#Region "Worker"
    Private Sub BeginModuleSearch()
        ' Keeps a second call from starting the worker while it is running.
        If Not ModuleWorker.IsBusy Then
            ModuleWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub dlgInstallModules_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BeginModuleSearch()
    End Sub

    Private Sub ModuleWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ModuleWorker.DoWork
        Dim bw As BackgroundWorker = CType(sender, BackgroundWorker)
        ' The whole search finishes before any install, so progress reflects installs only.
        FindModuleFiles(My.Settings.DocumentsPath)
        If Not bw.CancellationPending Then
            Dim x As Integer = 0
            For Each databaseFileName As String In moduleDatabaseFileNames
                If bw.CancellationPending Then
                    Exit Sub
                Else
                    Try
                        Utilities.InstallModule(databaseFileName, bw)
                    Catch ex2 As Exception
                        ' Answering No sets e.Cancel, so RunWorkerCompleted sees Cancelled and
                        ' returns Abort. Yes skips the failed file but still counts it for
                        ' progress.
                        If XtraMessageBox.Show("There was an error loading the documents from the file:" & vbCrLf & databaseFileName & vbCrLf & vbCrLf & ex2.Message & vbCrLf & vbCrLf & "Do you want to continue?", "Error Loading Documents", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.No Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    End Try
                    x = x + 1
                    ' With 3 files, after the second the bar shows CInt(2 / 3 * 100) = 67.
                    bw.ReportProgress(CInt((x / moduleDatabaseFileNames.Count) * 100))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks the folder tree depth first and collects mdb files only from folders named tools,
    ''' compared case-insensitively, skipping names that contain the excluded text.
    ''' </summary>
    Private Sub FindModuleFiles(ByVal thisFolderName As String)
        Dim thisFolder As System.IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(thisFolderName)

        'in a Tools folder, look at all the files. We are looking for MDB module databases.
        If thisFolder.Name.ToLower = "tools" Then
            For Each thisFile As System.IO.FileInfo In thisFolder.GetFiles("*.mdb")
                If Not thisFile.Name.ToLower.Contains("branobex") Then
                    moduleDatabaseFileNames.Add(thisFile.FullName)
                End If
                If ModuleWorker.CancellationPending Then
                    Exit Sub
                End If
            Next
        End If

        'dig deeper
        For Each subfolder In thisFolder.GetDirectories()
            ' Cancellation is checked after each whole subtree returns.
            FindModuleFiles(subfolder.FullName)    'RECURSION
            If ModuleWorker.CancellationPending Then
                Exit Sub
            End If
        Next
    End Sub

    Private Sub ModuleWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ModuleWorker.ProgressChanged
        ProgressDocument.EditValue = e.ProgressPercentage
    End Sub

    Private Sub ModuleWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ModuleWorker.RunWorkerCompleted
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            DialogResult = Windows.Forms.DialogResult.Abort
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Asks for cancellation only once, and only while the worker is running.
        If ModuleWorker.IsBusy And Not ModuleWorker.CancellationPending Then
            ModuleWorker.CancelAsync()
        End If
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region
End Class
