' A dialog that, once shown, checks the documents from Document.GetDocuments for duplicates on a
' background worker and deletes them. Two documents are duplicates when their aop, state,
' formType, documentFileName and fileType all match; the first one the outer loop reaches is kept.
' The worker reports progress to the progress bar and checks for cancellation as it goes. When it
' finishes, the dialog closes with OK, or with Cancel if the run was cancelled.
Imports DevExpress.XtraEditors
Imports BranoBexDB

Public Class dlgDeleteDuplicates

    Private Sub BeginDuplicateSearch()
        ' RunWorkerAsync throws if the worker is already running, so a second start is skipped.
        If Not DuplicateWorker.IsBusy Then
            DuplicateWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub DuplicateWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles DuplicateWorker.DoWork
        Dim documents As New ArrayList
        Try
            documents = Document.GetDocuments("", "", "")
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not check for duplicates because there was an error while getting the list of installed documents:" & ControlChars.NewLine & ex.Message, "Error Checking for Duplicates", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Marks the run as cancelled, so RunWorkerCompleted closes the dialog with Cancel.
            e.Cancel = True
            Exit Sub
        End Try
        'Compare each document with the other documents in the list
        Dim iDone As Integer = 0
        ' Documents are added here only after a successful Delete. A failed delete leaves that
        ' document open to being matched again.
        Dim deletedDocs As New ArrayList
        ' Every ordered pair is compared, so n documents take n×(n−1) comparisons. With A, B and C
        ' equal, outer A deletes B and C, and the deletedDocs checks then skip every later pair.
        For Each doc As Document In documents
            For Each compareDoc As Document In documents
                If Not doc.Equals(compareDoc) Then
                    If doc.aop = compareDoc.aop And
                        doc.state = compareDoc.state And
                        doc.formType = compareDoc.formType And
                        doc.documentFileName = compareDoc.documentFileName And
                        doc.fileType = compareDoc.fileType And
                        Not deletedDocs.Contains(doc) And
                        Not deletedDocs.Contains(compareDoc) Then
                        'They're equal except for the id, so delete the duplicate
                        Try
                            compareDoc.Delete()
                            deletedDocs.Add(compareDoc)
                        Catch duplicateException As Exception
                            XtraMessageBox.Show("There was an error deleting duplicate document '" & compareDoc.documentFileName & "'." & ControlChars.NewLine & "The error was:" & ControlChars.NewLine & duplicateException.Message, "Error deleting duplicate document", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                    ' Checking after each comparison lets a cancel stop the run partway through an
                    ' outer document.
                    If DuplicateWorker.CancellationPending Then
                        Exit Sub
                    End If
                End If
            Next
            If DuplicateWorker.CancellationPending Then
                Exit Sub
            End If
            iDone += 1
            ' The / operator gives a Double, which is converted to Integer. For example, 1 of 3
            ' gives 33.3, which becomes 33, and 4 of 4 gives 100.
            DuplicateWorker.ReportProgress((iDone / documents.Count) * 100)
        Next
    End Sub

    Private Sub DuplicateWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles DuplicateWorker.ProgressChanged
        Me.ProgressDuplicate.EditValue = e.ProgressPercentage
    End Sub

    Private Sub DuplicateWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DuplicateWorker.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            ' Exceptions from DoWork arrive in e.Error and are rethrown here.
            Throw e.Error
        End If
        If e.Cancelled Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub dlgDeleteDuplicates_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BeginDuplicateSearch()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' This only requests a stop; DoWork exits at its next cancellation check.
        If DuplicateWorker.IsBusy And Not DuplicateWorker.CancellationPending Then
            DuplicateWorker.CancelAsync()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
