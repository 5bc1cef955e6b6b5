Imports DevExpress.XtraEditors
Imports BranoBexDB

''' <summary>
''' Checks for and downloads document and program updates in the background, using three
''' BackgroundWorkers that share this module's fields. StartUpdateProcess loads the installed AOPs
''' and customer ID. It then starts UpdateCheckWorker directly when a license number is set, or
''' otherwise starts SubscriptionWorker, whose completion handler starts UpdateCheckWorker only for
''' a current subscription. UpdateCheckWorker reads name/date pairs from the server and compares
''' them with the last-write times of files under DocumentsPath. It also compares a server version
''' with the running one, and returns the list of needed entries and sets newUpdateURL when the
''' program is newer. DoUpdateWorker takes such a list as its argument, downloads each document
''' file, and then fetches the program installer if newUpdateURL is non-empty.
''' </summary>
Module UpdateUtils
    Friend WithEvents DoUpdateWorker As New System.ComponentModel.BackgroundWorker
    Friend WithEvents UpdateCheckWorker As New System.ComponentModel.BackgroundWorker
    Friend WithEvents SubscriptionWorker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Reset to empty at the start of every update check and set to ProgramUpdateURL only when the
    ''' server reports a newer program version; DoUpdateWorker downloads the installer only while
    ''' this is non-empty, so a check must run before a download in order to pick up a program
    ''' update.
    ''' </summary>
    Friend newUpdateURL As String = String.Empty
    ''' <summary>
    ''' Holds AOPInfo objects loaded by StartUpdateProcess when the database is ready; it stays an
    ''' empty list otherwise, in which case IsInMyAOPs returns False for every document.
    ''' </summary>
    Friend myAOPs As New ArrayList
    ''' <summary>
    ''' Filled from the firm's phone number in StartUpdateProcess and passed to the subscription
    ''' check; it stays empty if the database was not ready.
    ''' </summary>
    Friend myCustomerID As String = String.Empty

    ''' <summary>
    ''' Replaces theSearchText only when it occurs at index 0: ("Documents\TX\a.doc", "Documents\",
    ''' "") gives "TX\a.doc", while "X\Documents\a.doc" is returned unchanged because the match is
    ''' at index 2. No return type is declared, so callers receive an Object and convert it with
    ''' CStr.
    ''' </summary>
    Friend Function ReplaceAtBeginning(ByVal theString As String, ByVal theSearchText As String, ByVal theReplaceText As String)
        Dim result As Integer = theString.IndexOf(theSearchText)

        If result = 0 Then
            Return theReplaceText + theString.Substring(result + theSearchText.Length)
        Else
            Return theString
        End If
    End Function

    ''' <summary>
    ''' Walks rootFolder recursively and adds every non-empty file to the same dictionary that is
    ''' passed down through each level and finally returned. Keys are paths relative to
    ''' DocumentsPath, and values are last-write times. The caller creates the dictionary with a
    ''' case-insensitive comparer so keys match server names regardless of case. A repeated key
    ''' would make Add throw.
    ''' </summary>
    Friend Function CreateLocalFileDictionary(ByRef myLocalFiles As Dictionary(Of String, Date), ByVal rootFolder As String, ByRef e As System.ComponentModel.DoWorkEventArgs) As Dictionary(Of String, Date)
        Dim myFolder As System.IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(rootFolder)

        Try
            For Each foundFile As System.IO.FileInfo In myFolder.GetFiles()
                ' Cancellation is checked before each file and before each subfolder, so a
                ' cancelled scan returns whatever entries were collected up to that point.
                If e.Cancel Then Return myLocalFiles

                ' Zero-length files are left out, so they look missing to the comparison and are
                ' downloaded again.
                If foundFile.Length > 0 Then
                    ' Keys match the server's names only when DocumentsPath ends with a separator:
                    ' with C:\Docs\ the file C:\Docs\TX\A\f.doc becomes TX\A\f.doc, whereas with
                    ' C:\Docs the key would keep a leading backslash.
                    Dim myFileName As String = foundFile.FullName.Replace(IO.Path.GetFullPath(My.Settings.DocumentsPath), String.Empty).Replace(IO.Path.DirectorySeparatorChar, "\"c)
                    myLocalFiles.Add(myFileName, foundFile.LastWriteTime)
                End If
            Next
        Catch pathTooLong As System.IO.PathTooLongException
            ' PathTooLongException derives from IOException, so this catch must come before the
            ' IOException handler; that ordering lets it propagate to the worker instead of being
            ' shown as a data error.
            Throw
        Catch ioe As System.IO.IOException
            ' After this message the method still scans the subfolders; files of this folder that
            ' were not added count as missing and are queued for download.
            XtraMessageBox.Show("BranoBex Update encountered a data consistency error when reading" & vbCrLf & _
                                "information about what files are currently on your computer." & vbCrLf & _
                                "Because of this, BranoBex Update may be unable to" & vbCrLf & _
                                "retrieve all available updates at this time. Please try again later.", "Data Error (Cyclic Redundancy Check)", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Catch ex As Exception
            Throw
        End Try

        Try
            For Each subDir As System.IO.DirectoryInfo In myFolder.GetDirectories
                If e.Cancel Then Return myLocalFiles
                ' Recursion fills the shared dictionary in place; the return value is ignored
                ' here.
                CreateLocalFileDictionary(myLocalFiles, subDir.FullName, e)
            Next
        Catch ioe As System.IO.IOException
            ' A failure listing subfolders is reported once, and the entries gathered so far are
            ' kept and returned.
            XtraMessageBox.Show("BranoBex Update encountered an error when checking documents to see" & vbCrLf & _
                                "if they need to be updated. The error was: " & vbCrLf & vbCrLf & _
                                ioe.Message & vbCrLf & vbCrLf & _
                                "A folder may be missing or the drive on which BranoBex is installed" & vbCrLf & _
                                "may be experiencing problems." & vbCrLf & vbCrLf & _
                                "BranoBex Update will attempt to continue, but you may not receive" & vbCrLf & _
                                "all updates because of this error.", "Error Checking Local Files", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Catch ex As Exception
            Throw
        End Try

        Return myLocalFiles
    End Function

    ''' <summary>
    ''' Splits a relative document path on backslashes. With more than three parts, the first part
    ''' becomes the state and the second becomes the aop: "TX\Dallas\Forms\a.doc" gives TX and
    ''' Dallas. "TX\Dallas\a.doc" has only three parts, so both fields keep their defaults.
    ''' </summary>
    Friend Function GetDocumentAOPInfo(ByVal theDocFileName As String) As AOPInfo
        Dim theAOPInfo As New AOPInfo
        Dim fileNameSplit As String() = theDocFileName.Split("\")

        If fileNameSplit.Length > 3 Then
            theAOPInfo.state = fileNameSplit(0)
            theAOPInfo.aop = fileNameSplit(1)
        End If

        Return theAOPInfo
    End Function

    ''' <summary>
    ''' Linear scan of myAOPs, and a match needs both state and aop to be equal.
    ''' </summary>
    Friend Function IsInMyAOPs(ByVal theDocAOPInfo As AOPInfo) As Boolean
        For Each anAOP As AOPInfo In myAOPs
            If anAOP.state = theDocAOPInfo.state And anAOP.aop = theDocAOPInfo.aop Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Returns False only when no network is detected and the user answers No. Otherwise it returns
    ''' True after starting one worker, or after finding that worker already busy. Database values
    ''' are loaded first so myCustomerID is set before SubscriptionWorker reads it.
    ''' </summary>
    Friend Function StartUpdateProcess()

        If TL2Database.DatabaseReady Then
            myAOPs = DocumentsDB.GetInstalledAOPObjects
            myCustomerID = Utilities.FormatCustomerID(BranoBexDB.FirmInfo.GetFirm.phone)
        End If

        ' Guarantees the setting is a collection rather than Nothing before any later use reads
        ' it.
        If My.Settings.IgnoreAOPs Is Nothing Then My.Settings.IgnoreAOPs = New System.Collections.Specialized.StringCollection

        If My.Computer.Network.IsAvailable = False Then
            If XtraMessageBox.Show("BranoBex Update did not detect an Internet connection on this computer." & vbCrLf & _
                                    "Do you still want to try and check for updates?", "Internet Connection Not Detected", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        ' These flags must be set before the workers run: BackgroundWorker throws
        ' InvalidOperationException on CancelAsync without WorkerSupportsCancellation and on
        ' ReportProgress without WorkerReportsProgress.
        SubscriptionWorker.WorkerSupportsCancellation = True
        UpdateCheckWorker.WorkerSupportsCancellation = True
        DoUpdateWorker.WorkerSupportsCancellation = True
        DoUpdateWorker.WorkerReportsProgress = True

        ' A non-zero license number skips the subscription check and goes straight to the file
        ' comparison.
        If My.Settings.LicenseNumber <> 0 Then
            If Not UpdateCheckWorker.IsBusy Then UpdateCheckWorker.RunWorkerAsync()
        Else
            ' With no license number, the subscription status decides whether the update check
            ' runs at all.
            If Not SubscriptionWorker.IsBusy Then SubscriptionWorker.RunWorkerAsync()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Stops updates by calling StopAutomaticUpdate through frmMain's default instance and closing
    ''' any open update form.
    ''' </summary>
    Friend Sub StopUpdateProcess()
        For Each myForm As Form In My.Application.OpenForms
            If TypeOf myForm Is frmMain Then
                frmMain.StopAutomaticUpdate()
            ElseIf TypeOf myForm Is frmUpdate Then
                myForm.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Processes each entry of the argument list in turn: it skips the program entry, checks path
    ''' length, clears attributes, deletes the local copy, downloads the new one, installs .mdb
    ''' files, hides the file and reports progress. After the loop it fetches the program installer
    ''' when newUpdateURL is set.
    ''' </summary>
    Private Sub DoUpdateWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DoUpdateWorker.DoWork
        Dim fileIndex As Integer = 0
        Dim percentComplete As Integer
        Dim filesToUpdate As ArrayList = CType(e.Argument, ArrayList)

        ' Unregistered, unlicensed copies skip the whole document loop but still reach the program
        ' installer step below.
        If IsRegistered() OrElse (validproduct And My.Settings.LicenseNumber <> 0) Then
            For Each newFile As String In filesToUpdate
                ' The program update entry added by the check is display text rather than a path,
                ' so it is not downloaded here; the installer is handled after the loop through
                ' newUpdateURL.
                If Not newFile.Contains("BranoBex Program Update") Then
                    ' For example, a 40-character DocumentsPath plus a 216-character name totals
                    ' 256, so that file is logged, shown and skipped without advancing fileIndex.
                    If My.Settings.DocumentsPath.Length + newFile.Length > 255 Then
                        My.Application.Log.WriteEntry("File name too long: " & My.Settings.DocumentsPath & newFile)
                        XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a file name that is too long:" & vbCrLf & vbCrLf & _
                               My.Settings.DocumentsPath & newFile & vbCrLf & vbCrLf & _
                               "This file's name exceeds the Windows limit of 255 characters long and cannot be updated." & _
                               " This file will be skipped for now. Please report this problem to BranoBex Tech Support.", "File Name Too Long", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Continue For
                    End If

                    Dim updateFileFullPath As String = My.Computer.FileSystem.CombinePath(My.Settings.DocumentsPath, newFile)

                    If My.Computer.FileSystem.FileExists(updateFileFullPath) Then
                        Dim myFI As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(updateFileFullPath)
                        Try
                            ' Clearing attributes lets the delete below succeed on files left
                            ' read-only or hidden, including the Hidden attribute this method sets
                            ' at the end of each download.
                            myFI.Attributes = IO.FileAttributes.Normal
                        Catch securityPermission As System.Security.SecurityException
                            XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of a file needing updating" & vbCrLf & _
                                   "because you do not have permission to change the attributes of the file." & vbCrLf & _
                                   "Contact your computer administrator and make sure that you have permission" & vbCrLf & _
                                   "to read, write, and change the files in the directory where BranoBex is" & vbCrLf & _
                                   "installed on this computer." & vbCrLf & vbCrLf & _
                                   "Because of this error, the update cannot continue.", _
                                   "Error Changing File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Setting Cancel before returning makes RunWorkerCompleted report the
                            ' run as cancelled; e.Result is never assigned on this path.
                            e.Cancel = True
                            Return
                        Catch ex As Exception
                            Throw
                        End Try
                    End If

                    ' Turns the relative path into URL form, for example "TX\Forms\a§1.doc"
                    ' becomes "TX/Forms/a%A71.doc". It is appended directly to UpdateWebRoot, so
                    ' that setting must supply its own trailing slash.
                    newFile = newFile.Replace("\", "/")
                    newFile = newFile.Replace("§", "%A7")
                    Dim newFileLocation As String = My.Settings.UpdateWebRoot & newFile

                    Try
                        Dim aFile As New System.Net.WebClient
                        Dim aProxy As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy
                        aProxy.Credentials = System.Net.CredentialCache.DefaultCredentials
                        aFile.Proxy = aProxy

                        ' Creates any missing parent folders so the download has somewhere to
                        ' write.
                        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.GetFileInfo(updateFileFullPath).DirectoryName) Then
                            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.GetFileInfo(updateFileFullPath).DirectoryName)
                        End If

                        ' A failed delete is reported and logged, and the download is still
                        ' attempted over the existing file.
                        If My.Computer.FileSystem.FileExists(updateFileFullPath) Then
                            Try
                                My.Computer.FileSystem.DeleteFile(updateFileFullPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                            Catch newEx As Exception
                                XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a problem when trying to delete a file before downloading a new version of it: " & vbCrLf & vbCrLf & _
                                                    updateFileFullPath & vbCrLf & vbCrLf & _
                                                    My.Application.Info.ProductName & " will try to continue updating, but if you continue to experience this error you may not have permission to update certain program files on your computer and you should contact your computer administrator or BranoBex Tech Support for help.", "Error Deleting File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                My.Application.Log.WriteEntry("Unable to delete file: " & updateFileFullPath)
                                My.Application.Log.WriteException(newEx)
                            End Try
                        End If

                        ' DownloadFile blocks the worker thread until the whole file has arrived.
                        aFile.DownloadFile(newFileLocation, updateFileFullPath)

                    Catch webEx As System.Net.WebException
                        ' The two messages differ only in adding the inner exception's text when
                        ' there is one; in both cases the file is skipped and the loop continues.
                        If webEx.InnerException Is Nothing Then
                            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a problem while trying to download this file:" & vbCrLf & vbCrLf & _
                                                newFileLocation & vbCrLf & vbCrLf & _
                                                "The error was: " & webEx.Message & vbCrLf & _
                                                "BranoBex Update will now skip this file and move on to the next one (if any). " & _
                                                "If you continue to experience this error, something may be blocking BranoBex Update from downloading files and you should contact your computer administrator or BranoBex Tech Support for help.", "Error Downloading File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a problem while trying to download this file:" & vbCrLf & vbCrLf & _
                                                newFileLocation & vbCrLf & vbCrLf & _
                                                "The error was: " & webEx.Message & vbCrLf & _
                                                "(Additional info: " & webEx.InnerException.Message & ")" & vbCrLf & _
                                                "BranoBex Update will now skip this file and move on to the next one (if any). " & _
                                                "If you continue to experience this error, something may be blocking BranoBex Update from downloading files and you should contact your computer administrator or BranoBex Tech Support for help.", "Error Downloading File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        My.Application.Log.WriteEntry("Unable to download file: " & newFileLocation)
                        My.Application.Log.WriteException(webEx)
                    Catch ex As Exception
                        Throw
                    End Try

                    ' Database modules are handed to InstallModule as soon as they are written,
                    ' before progress is reported.
                    If My.Computer.FileSystem.GetFileInfo(updateFileFullPath).Extension = ".mdb" Then
                        InstallModule(updateFileFullPath, Nothing)
                    End If

                    ' Hidden replaces all other attributes, and this is the state the attribute
                    ' reset above undoes on the next update.
                    If My.Computer.FileSystem.FileExists(updateFileFullPath) Then My.Computer.FileSystem.GetFileInfo(updateFileFullPath).Attributes = IO.FileAttributes.Hidden

                    fileIndex += 1
                    ' Integer percentage of list entries done; the third of eight gives CInt(37.5)
                    ' = 38. Skipped entries still count in the denominator, so a list of eight
                    ' with one program entry tops out at 7/8, which is 88.
                    percentComplete = CInt((fileIndex / filesToUpdate.Count) * 100)
                    DoUpdateWorker.ReportProgress(percentComplete, My.Computer.FileSystem.GetFileInfo(updateFileFullPath).Name)
                End If
            Next
        End If

        ' The result is the same list that was passed in, whether or not each file succeeded.
        e.Result = filesToUpdate

        If newUpdateURL.Length > 0 Then
            ' The installer always goes to the same file name in the user's application data
            ' folder, so an earlier copy is deleted first.
            Dim newFile As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
            percentComplete = 100
            ' Progress is pinned at 100 and the message replaces the file name while the possibly
            ' large installer downloads.
            DoUpdateWorker.ReportProgress(percentComplete, My.Application.Info.ProductName & " Program Update - This may take a few minutes, please wait.")

            Try
                ' If the old installer cannot be deleted, the error is shown and logged and the
                ' download still proceeds.
                If My.Computer.FileSystem.FileExists(newFile) Then
                    Try
                        My.Computer.FileSystem.DeleteFile(newFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                    Catch ex As Exception
                        XtraMessageBox.Show(My.Application.Info.ProductName & " could not delete the previous update file: " & newFile & "." & vbCrLf & _
                                            "The error was: " & ex.Message, "Error Removing Previous Update File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        My.Application.Log.WriteEntry("Unable to delete file: " & newFile)
                        My.Application.Log.WriteException(ex)
                    End Try
                End If

                Dim aFile As New System.Net.WebClient
                Dim aProxy As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy
                aProxy.Credentials = System.Net.CredentialCache.DefaultCredentials
                aFile.Proxy = aProxy
                aFile.DownloadFile(newUpdateURL, newFile)
            Catch webEx As System.Net.WebException
                XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a problem while trying to download the program update." & vbCrLf & _
                                    "The error was: " & webEx.Message & vbCrLf & _
                                    "The update will now skip this file and move on to the next one (if any)." & vbCrLf & _
                                    "If you continue to experience this error, something may be blocking " & My.Application.Info.ProductName & "from downloading files and you should contact your computer administrator or BranoBex Tech Support for help.", "Error Downloading File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the subscription lookup off the UI thread for the customer ID gathered in
    ''' StartUpdateProcess.
    ''' </summary>
    Private Sub SubscriptionWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SubscriptionWorker.DoWork
        e.Result = GetSubscriptionStatus(myCustomerID)
    End Sub

    ''' <summary>
    ''' A current subscription starts the update check, and anything else stops the update process.
    ''' In both cases frmMain's own subscription worker is then started if idle. Reading e.Result
    ''' rethrows any exception that DoWork raised.
    ''' </summary>
    Private Sub SubscriptionWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SubscriptionWorker.RunWorkerCompleted
        If TypeOf e.Result Is SubscriptionInfo Then
            If DirectCast(e.Result, SubscriptionInfo).IsCurrent Then
                If Not UpdateCheckWorker.IsBusy Then UpdateCheckWorker.RunWorkerAsync()
            Else
                StopUpdateProcess()
            End If

            For Each myMainForm As Form In My.Application.OpenForms
                If TypeOf myMainForm Is frmMain Then
                    If Not DirectCast(myMainForm, frmMain).SubscriptionCheckWorker.IsBusy Then DirectCast(myMainForm, frmMain).SubscriptionCheckWorker.RunWorkerAsync()
                End If
            Next
        Else
            ' Any result that is not a SubscriptionInfo is treated as fatal, and its type name
            ' goes into the message.
            Throw New ApplicationException(My.Application.Info.ProductName & " encountered a problem while checking your Updates and Support Subscription status and cannot continue." & vbCrLf & "The subscription worker thread returned an object of type: " & e.Result.GetType.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of needed updates in two phases. First it compares the server's document
    ''' list with local files, which happens only for registered or licensed copies. Then it
    ''' compares the server's program version with the running one. e.Result is left as Nothing when
    ''' there is no network, on cancellation, or on a connection failure.
    ''' </summary>
    Private Sub UpdateCheckWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UpdateCheckWorker.DoWork
        ' Cleared first so a program update URL left from an earlier check cannot trigger an
        ' installer download after this one.
        newUpdateURL = String.Empty

        If My.Computer.Network.IsAvailable Then
            Dim aWebRequest As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(My.Settings.UpdateCheckURL)
            aWebRequest.Timeout = My.Settings.DefaultTimeout
            Dim aProxy As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy
            aProxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            aWebRequest.Proxy = aProxy
            aWebRequest.PreAuthenticate = True
            Dim aWebResponse As System.Net.HttpWebResponse
            Dim aStreamReader As System.IO.StreamReader
            Dim updatesNeeded As New ArrayList
            Dim filename As String
            Dim lastDate As Date

            If IsRegistered() OrElse (validproduct And My.Settings.LicenseNumber <> 0) Then
                ' Keys are names with the leading "Documents\" removed, so they line up with
                ' CreateLocalFileDictionary's relative keys.
                Dim myUpdateFiles As Dictionary(Of String, Date) 'A dictionary of filenames and dates to compare to local files.

                Try
                    ' A failed connection returns with Nothing so the caller can tell the check
                    ' failed.
                    aWebResponse = aWebRequest.GetResponse
                Catch webEx As System.Net.WebException
                    XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the update server." & vbCrLf & _
                                        "The problem was: " & webEx.Message, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ''set result equal to nothing so that the main form can determine that an error happened and it's no longer busy
                    e.Result = Nothing
                    Return
                Catch socketEX As System.Net.Sockets.SocketException
                    XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the update server." & vbCrLf & vbCrLf & _
                                        "A software firewall program may be blocking " & My.Application.Info.ProductName & ", or there may be too many programs attempting to connect to the Internet all at once." & vbCrLf & vbCrLf & _
                                        "The specific problem was: " & socketEX.Message & vbCrLf & vbCrLf & _
                                        "Please check to make sure a software firewall is not blocking " & My.Application.Info.ProductName & ", or try checking for updates again later.", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ''set result equal to nothing so that the main form can determine that an error happened and it's no longer busy
                    e.Result = Nothing
                    Return
                Catch ex As Exception
                    Throw
                End Try

                aStreamReader = New System.IO.StreamReader(aWebResponse.GetResponseStream)
                myUpdateFiles = New Dictionary(Of String, Date)

                ' The response alternates lines: a file name, then its date, for example
                ' "Documents\TX\Dallas\f.doc" followed by a date line. Reading stops at the end of
                ' the stream or at the first read error.
                While Not aStreamReader.EndOfStream
                    ' Exit Sub here leaves e.Result unset, the same outcome as the other early
                    ' exits.
                    If e.Cancel Then Exit Sub

                    Try
                        filename = aStreamReader.ReadLine
                    Catch webEx As System.Net.WebException
                        XtraMessageBox.Show("The connection to the Update server has been lost due to a timeout or other connection problem. " & My.Application.Info.ProductName & " will try to continue, but may not be able to retrieve all available updates." & _
                                             vbCrLf & vbCrLf & _
                                             "Please try to check for updates again later to receive any updates that may have been missed.", "Connection Error (Timeout)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While
                    Catch ioe As System.IO.IOException
                        XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a data consistency error when reading the information returned from the update server about what updates are available. Because of this, " & My.Application.Info.ProductName & " may be unable to retrieve all available updates at this time. Please try again later.", "Data Error (Cyclic Redundancy Check)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While
                    Catch ex As Exception
                        Throw
                    End Try

                    ' A trailing name without a date line is dropped.
                    If aStreamReader.EndOfStream Then
                        Exit While
                    Else
                        Try
                            ' Assigning the line to a Date converts it implicitly, so text that is
                            ' not a date raises InvalidCastException and stops reading with the
                            ' entries gathered so far.
                            lastDate = aStreamReader.ReadLine
                        Catch webEx As System.Net.WebException
                            XtraMessageBox.Show("The connection to the Update server has been lost due to a timeout or other connection problem. " & My.Application.Info.ProductName & " will try to continue, but may not be able to retrieve all available updates." & _
                                                 vbCrLf & vbCrLf & _
                                                 "Please try to check for updates again later to receive any updates that may have been missed.", "Connection Error (Timeout)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit While
                        Catch ioe As System.IO.IOException
                            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a data consistency error when reading the information returned from the update server about what updates are available. Because of this, " & My.Application.Info.ProductName & " may be unable to retrieve all updates at this time. Please try again later.", "Data Error (Cyclic Redundancy Check)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit While
                        Catch invalidCastEx As System.InvalidCastException
                            XtraMessageBox.Show(My.Application.Info.ProductName & " received an invalid response from the update server. This may be caused by web filtering or proxy software on your computer, or it may be a problem with the update server." & vbCrLf & vbCrLf & _
                                                "Please try checking for updates again later. If you continue to receive this error, please contact BranoBex tech support.", "Invalid Response", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit While
                        Catch ex As Exception
                            ' Any other failure while reading the date also ends the read quietly,
                            ' keeping the entries already added.
                            Exit While
                        End Try
                        ' Only entries under the Documents folder are compared. Add is outside the
                        ' Try blocks, so a name listed twice throws and ends the worker.
                        If filename.StartsWith("Documents") Then
                            filename = CStr(ReplaceAtBeginning(filename, "Documents\", String.Empty))
                            myUpdateFiles.Add(filename, lastDate)
                        End If
                    End If
                End While

                ' The case-insensitive comparer lets "tx\a.doc" on disk match "TX\a.doc" from the
                ' server.
                Dim myLocalFiles As New Dictionary(Of String, Date)(StringComparer.CurrentCultureIgnoreCase)
                myLocalFiles = CreateLocalFileDictionary(myLocalFiles, My.Settings.DocumentsPath, e)

                ' A server file is needed when it is missing locally or when its server date is
                ' later than the local last-write time; an equal or earlier date leaves it out.
                For Each aFile As KeyValuePair(Of String, Date) In myUpdateFiles
                    If e.Cancel Then Return
                    If myLocalFiles.ContainsKey(aFile.Key) Then
                        If aFile.Value > myLocalFiles.Item(aFile.Key) Then
                            updatesNeeded.Add(aFile.Key)
                        End If
                    Else
                        updatesNeeded.Add(aFile.Key)
                    End If
                Next
            End If

            ' The program version check runs for every copy, including unregistered ones, reusing
            ' the same request, proxy and reader variables.
            aWebRequest = System.Net.HttpWebRequest.Create(My.Settings.UpdateProgramCheckURL)
            aWebRequest.Timeout = My.Settings.DefaultTimeout
            aProxy = System.Net.WebRequest.GetSystemWebProxy
            aProxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            aWebRequest.Proxy = aProxy
            aWebRequest.PreAuthenticate = True

            Try
                aWebResponse = aWebRequest.GetResponse
            Catch webEx As System.Net.WebException
                XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the update server." & vbCrLf & vbCrLf & _
                                    "The problem was: " & webEx.Message, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ''set result equal to nothing so that the main form can determine that an error happened and it's no longer busy
                e.Result = Nothing
                Return
            Catch socketEX As System.Net.Sockets.SocketException
                XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the update server." & vbCrLf & vbCrLf & _
                                    "A software firewall program may be blocking " & My.Application.Info.ProductName & ", or there may be too many programs attempting to connect to the Internet all at once." & vbCrLf & vbCrLf & _
                                    "The specific problem was: " & socketEX.Message & vbCrLf & vbCrLf & _
                                    "Please check to make sure a software firewall is not blocking " & My.Application.Info.ProductName & ", or try checking for updates again later.", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ''set result equal to nothing so that the main form can determine that an error happened and it's no longer busy
                e.Result = Nothing
                Return
            Catch ex As Exception
                Throw
            End Try

            aStreamReader = New System.IO.StreamReader(aWebResponse.GetResponseStream)

            ' Only the first line of this response is read, as the version string.
            If Not aStreamReader.EndOfStream Then
                Dim newUpdateVersion As String

                Try
                    newUpdateVersion = aStreamReader.ReadLine
                Catch ioe As System.IO.IOException
                    XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to check for a new version of BranoBex." & vbCrLf & _
                                        "The error was: " & ioe.Message & vbCrLf & _
                                        "Please try checking for updates again later.", "Error Checking for New Version", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Falling back to an empty string skips the version comparison below.
                    newUpdateVersion = String.Empty
                Catch ex As Exception
                    Throw
                End Try

                If newUpdateVersion.Length > 0 Then
                    Try
                        Dim newVersion As New Version(newUpdateVersion)
                        ' Compares with the running assembly's version, so only a strictly higher
                        ' server version sets newUpdateURL.
                        If newVersion > My.Application.Info.Version Then
                            newUpdateURL = My.Settings.ProgramUpdateURL
                            updatesNeeded.Add(My.Application.Info.ProductName & " Program Update - Version " & String.Format("{0}.{1}{2} (Build {3})", newVersion.Major, newVersion.Minor, newVersion.Build, newVersion.Revision))
                        End If
                    Catch invalidCastEx As System.InvalidCastException
                        XtraMessageBox.Show(My.Application.Info.ProductName & " received an invalid response when checking for program updates." & vbCrLf & vbCrLf & _
                                            "Please make sure you do not have a firewall or other Internet filtering device that might be blocking, interfering, or redirecting " & My.Application.Info.ProductName & "'s requests.", "Error Checking For Update - Invalid Response", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Catch ex As Exception
                        Throw
                    End Try

                End If
            End If

            aWebRequest = Nothing
            aWebResponse.Close()
            aWebResponse = Nothing
            ' The list has the shape DoUpdateWorker_DoWork takes as its argument: relative
            ' document paths plus, possibly, the program entry that its loop skips.
            e.Result = updatesNeeded
        End If
    End Sub
End Module
