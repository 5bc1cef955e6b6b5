Imports BranoBexDB
Imports System.ComponentModel
Imports DevExpress.XtraEditors

''' <summary>
''' Shown starts the copy on TemplateUpdateWorker, and the dialog stays open until the worker
''' finishes.
''' </summary>
Public Class dlgUserTemplateUpdate

    Private Sub TemplateUpdateWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles TemplateUpdateWorker.DoWork
        ' Every BranoBex database includes a list of document types that create the dropdowns and other options
        ' However, in an effort to reduce structural complexity of project files, these templates themselves are 
        ' no longer stored in the database from the BranoBex community (only user templates, or previous 
        ' projects from older versions, can be stored within the database).
        ' This moves the user templates to a different base path. Specific to the user, they will be in
        ' %USER%\My Documents\BranoBex Document Software\My Templates
        ' We will create that path, and move all of the user's templates to that location so they maintain
        ' access in the same way that they always have.

        Dim IterationValue As Integer = UserTemplate.GetDocuments("", "", "").Count
        ' Progress is reported before the count goes up, so with 4 templates the reports are 0,
        ' 25, 50 and 75. With no templates the loop never runs, so there is no division by zero.
        Dim UpdateIterator As Integer = 0

        For Each ut As UserTemplate In UserTemplate.GetDocuments("", "", "")
            ' Our current source
            Dim SourceDoc As String = My.Settings.DocumentsPath
            ' The source is DocumentsPath\state\aop\formType\name.fileType. The target below uses
            ' the same subfolders under My Templates.
            SourceDoc = IO.Path.Combine(SourceDoc, ut.state)
            SourceDoc = IO.Path.Combine(SourceDoc, ut.aop)
            SourceDoc = IO.Path.Combine(SourceDoc, ut.formType)
            SourceDoc = IO.Path.Combine(SourceDoc, ut.documentFileName & "." & ut.fileType)

            ' Only executes if the template exists at the original source.
            If My.Computer.FileSystem.FileExists(SourceDoc) Then
                ' Build target
                Dim TargetDoc As String
                ' If My Documents cannot be found, the user's application data folder is used as
                ' the base instead.
                Try
                    TargetDoc = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    TargetDoc = IO.Path.Combine(TargetDoc, "BranoBex Document Software")
                Catch ex As System.IO.DirectoryNotFoundException
                    TargetDoc = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                Catch ex As Exception
                    XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try
                TargetDoc = IO.Path.Combine(TargetDoc, "My Templates")
                TargetDoc = IO.Path.Combine(TargetDoc, ut.state)
                TargetDoc = IO.Path.Combine(TargetDoc, ut.aop)
                TargetDoc = IO.Path.Combine(TargetDoc, ut.formType)
                ' A failure to create the folder is only logged. The copy is still attempted, and
                ' if it fails, that is logged too.
                If My.Computer.FileSystem.DirectoryExists(TargetDoc) = False Then
                    Try
                        My.Computer.FileSystem.CreateDirectory(TargetDoc)
                    Catch ex As Exception
                        My.Application.Log.WriteEntry("Could not create directory for user template: " & TargetDoc)
                        My.Application.Log.WriteException(ex)
                    End Try
                End If
                TargetDoc = IO.Path.Combine(TargetDoc, ut.documentFileName & "." & ut.fileType)

                ' CopyFile without overwrite throws when the target already exists. That is logged
                ' and the loop moves on, so a file that was already copied is never replaced.
                Try
                    ' Copy in lieu of move, just in case we need the export utility later. Once In the clear
                    ' it makes sense to remove the original, but for now I think we just want to avoid any potential issues.
                    My.Computer.FileSystem.CopyFile(SourceDoc, TargetDoc)
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Could not copy user template from '" & SourceDoc & "' to '" & TargetDoc & "'")
                    My.Application.Log.WriteException(ex)
                End Try
            End If


            ' Report to the progress bar
            TemplateUpdateWorker.ReportProgress(CInt(UpdateIterator / IterationValue * 100))
            UpdateIterator += 1

            If e.Cancel Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' This runs on the UI thread, so it can update the bar. Zero is filtered out here.
    ''' </summary>
    Private Sub TemplateUpdateWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles TemplateUpdateWorker.ProgressChanged
        ' Sent by the worker thread as progress is made
        If e.ProgressPercentage > 0 And e.ProgressPercentage < 101 Then myProgressBar.EditValue = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' The relocated flag is saved only when there was no error and no cancel. The dialog closes
    ''' with OK either way.
    ''' </summary>
    Private Sub TemplateUpdateWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TemplateUpdateWorker.RunWorkerCompleted
        ' Sent by the worker thread upon completion.
        If e.Error Is Nothing And e.Cancelled = False Then
            My.Settings.UserTemplatesRelocated = True
            My.Settings.Save()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgUserTemplateUpdate_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' This blocks closing while the copy runs. RunWorkerCompleted closes the form once IsBusy
        ' is false.
        If TemplateUpdateWorker.IsBusy Then
            ' Raise flag, as "True", to cancel the form close
            e.Cancel = True
        End If
    End Sub

    Private Sub dlgUserTemplateUpdate_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' RunWorkerAsync throws if the worker is already running.
        If Not TemplateUpdateWorker.IsBusy Then
            TemplateUpdateWorker.RunWorkerAsync()
        End If
    End Sub
End Class
