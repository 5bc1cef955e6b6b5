' Moves Word and Excel files under the configured documents folder that no longer match any
' database record into an old-forms folder, on a background thread. BeginCleanup starts the
' worker; DoWork loads every document record into AllDocuments, chooses the destination folder,
' then calls CleanupFolder on the documents root, which recurses through every subfolder. Each
' folder's own name and its parent and grandparent names act as category, AOP and state when a
' file is matched against the records. When the run ends, the CleanupHasFinished setting records
' whether it was cancelled.
Imports System.Management
Imports System.IO

Module Cleanup

    'This is responsible for moving all the documents in the documents folder that are 
    'no longer in the database (deleted or updated)...into a "old forms" folder.


    Private AllDocuments As New ArrayList
    ''' <summary>
    ''' Set in DoWork before CleanupFolder runs, so it must not be read earlier.
    ''' </summary>
    Private OldDocsFolder As String = String.Empty

    Friend WithEvents CleanupWorker As New ComponentModel.BackgroundWorker


    Friend Sub BeginCleanup()
        ' A second call while a run is in progress is ignored.
        If Not CleanupWorker.IsBusy Then CleanupWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Linear scan over AllDocuments: a file counts as present only when all five fields match a
    ''' record, ignoring case under the current culture.
    ''' </summary>
    Private Function IsDocInDatabase(theDocName As String, theCategory As String, theAOP As String, theState As String, theFileType As String) As Boolean

        ' FileInfo.Extension keeps the dot, so ".docx" becomes "docx" before it is compared with
        ' fileType.
        theFileType = theFileType.TrimStart(".")

        For Each doc As BranoBexDB.Document In AllDocuments
            If doc.documentFileName.Equals(theDocName, StringComparison.CurrentCultureIgnoreCase) And
               doc.formType.Equals(theCategory, StringComparison.CurrentCultureIgnoreCase) And
               doc.aop.Equals(theAOP, StringComparison.CurrentCultureIgnoreCase) And
               doc.state.Equals(theState, StringComparison.CurrentCultureIgnoreCase) And
               doc.fileType.Equals(theFileType, StringComparison.CurrentCultureIgnoreCase) Then

                Return True

            End If
        Next

        Return False

    End Function


    ''' <summary>
    ''' Category, AOP and state come from the folder path, e.g. Root\TX\Probate\Wills gives category
    ''' Wills, AOP Probate, state TX.
    ''' </summary>
    Private Sub CleanupFolder(theFolderName As String)

        Dim aDirectory As DirectoryInfo
        Dim aState As String = String.Empty
        Dim anAOP As String = String.Empty
        Dim aCategory As String = String.Empty

        aDirectory = My.Computer.FileSystem.GetDirectoryInfo(theFolderName)

        aCategory = aDirectory.Name
        ' Levels that do not exist stay as empty strings.
        If aDirectory.Parent IsNot Nothing Then

            anAOP = aDirectory.Parent.Name
            If aDirectory.Parent.Parent IsNot Nothing Then

                aState = aDirectory.Parent.Parent.Name

            End If

        End If


        For Each fileDoc In aDirectory.GetFiles

            ' StartsWith covers variants such as .doc, .docx, .xls and .xlsx; any other file type
            ' is left in place.
            If (fileDoc.Extension.StartsWith(".doc") Or fileDoc.Extension.StartsWith(".xls")) AndAlso Not IsDocInDatabase(Path.GetFileNameWithoutExtension(fileDoc.FullName), aCategory, anAOP, aState, fileDoc.Extension) Then

                ' The destination is created only when the first file has to be moved.
                If Not My.Computer.FileSystem.DirectoryExists(OldDocsFolder) Then My.Computer.FileSystem.CreateDirectory(OldDocsFolder)
                If My.Computer.FileSystem.FileExists(Path.Combine(OldDocsFolder, fileDoc.Name)) Then

                    Dim aCounter As Integer = 1
                    ' If "a.doc" is already there, "a (1).doc", "a (2).doc" and so on are tried.
                    Dim aNewDocName As String = Path.Combine(OldDocsFolder, Path.GetFileNameWithoutExtension(fileDoc.FullName) & " (" & aCounter & ")" & fileDoc.Extension)

                    Do While My.Computer.FileSystem.FileExists(aNewDocName)
                        aCounter += 1
                        aNewDocName = Path.Combine(OldDocsFolder, Path.GetFileNameWithoutExtension(fileDoc.FullName) & " (" & aCounter & ")" & fileDoc.Extension)
                        ' Once names (1) through (100) are all taken, Exit Sub also skips this
                        ' folder's remaining files and its subfolders; the caller's loop carries
                        ' on.
                        If aCounter > 100 Then
                            My.Application.Log.WriteEntry("Unable to generate unique file name during clean-up phase for file: " & fileDoc.FullName)
                            Exit Sub
                        End If
                    Loop

                    My.Computer.FileSystem.MoveFile(fileDoc.FullName, aNewDocName)

                    'We need to set file as not readonly or it will fail in the future...
                    My.Computer.FileSystem.GetFileInfo(aNewDocName).Attributes = My.Computer.FileSystem.GetFileInfo(aNewDocName).Attributes And Not FileAttributes.ReadOnly

                Else

                    My.Computer.FileSystem.MoveFile(fileDoc.FullName, Path.Combine(OldDocsFolder, fileDoc.Name))

                    'We need to set file as not readonly or it will fail in the future...
                    My.Computer.FileSystem.GetFileInfo(Path.Combine(OldDocsFolder, fileDoc.Name)).Attributes = My.Computer.FileSystem.GetFileInfo(Path.Combine(OldDocsFolder, fileDoc.Name)).Attributes And Not FileAttributes.ReadOnly

                End If

            End If

        Next

        ' Subfolders are handled after the current folder's files, depth first.
        For Each aSubDir In aDirectory.GetDirectories()
            CleanupFolder(aSubDir.FullName)
        Next

    End Sub


    Private Sub CleanupWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CleanupWorker.DoWork

        'We are going to move all docs in the documents folder that are not in the database
        'into a new folder...

        AllDocuments = BranoBexDB.Document.GetDocuments("", "", "")

        Try
            ' SpecialDirectories.MyDocuments throws DirectoryNotFoundException when that folder is
            ' missing, which falls back to the Desktop.
            OldDocsFolder = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Old TurboLaw Forms")
        Catch ex As DirectoryNotFoundException
            OldDocsFolder = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "Old TurboLaw Forms")
        Catch ex As Exception
            Throw
        End Try


        ' Starts the recursion at the root; the root folder's own names act as category, AOP and
        ' state for files placed directly in it.
        CleanupFolder(My.Settings.DocumentsPath)

    End Sub

    Private Sub CleanupWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CleanupWorker.RunWorkerCompleted

        If e.Error IsNot Nothing Then
            Throw e.Error
        End If

        ' CleanupHasFinished is saved as True for any run that was not cancelled and did not raise
        ' an error.
        If e.Cancelled Then
            My.Settings.CleanupHasFinished = False
            My.Settings.Save()
        Else
            My.Settings.CleanupHasFinished = True
            My.Settings.Save()
        End If

    End Sub


End Module
