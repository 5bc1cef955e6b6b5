' Shows one case's document templates and the files in its case folder, and creates new documents
' from those templates. SetCase reads the case from Tag, loads built-in and user templates for the
' case's state and aop, picks the case folder, and then fills the category combo and the file
' list; choosing a category rebuilds the document list. OpenDocument builds the template path,
' picks a unique dated target name in the current folder, runs any dialogs the state and aop call
' for, and passes both paths to the merge dialog. m_currentFolder is the state shared by
' navigation, drag and drop, deletion and RefreshFiles. RefreshFiles starts IconWorker, whose
' completion handler gives each listed item its icon.
Imports System.IO
Public Class frmCaseDocs
    ''' <summary>
    ''' Replaced in SetCase only when Tag holds a TLCase. The party dialogs, the pre-trial wizard
    ''' and the merge dialog all receive this same object.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    ''' <summary>
    ''' Folder shown in the file list. SetCase, OpenFile on a folder item and the address-bar
    ''' buttons change it; RefreshFiles, GetFolders, IconWorker, dropped files and new document
    ''' targets all read it.
    ''' </summary>
    Private m_currentFolder As String

    ''' <summary>
    ''' Built-in documents followed by the user templates for the case's state and aop.
    ''' RefreshCategories takes its form types from this list, and RefreshDocuments filters it.
    ''' </summary>
    Private myDocuments As New ArrayList
    ''' <summary>
    ''' User templates only. IsUserTemplate matches against this list by field values, so it also
    ''' recognises a Document that carries the same state, aop, formType, name and fileType as a
    ''' user template.
    ''' </summary>
    Private myUserTemplates As New ArrayList

    ''' <summary>
    ''' SortColumn is set to 0 and the sorters are attached to the lists on Shown; the column-click
    ''' handlers change column and order.
    ''' </summary>
    Private documentListSorter As New ListViewColumnSorter
    Private fileListSorter As New ListViewColumnSorter

    ''' <summary>
    ''' Document buttons need a selected template and file buttons need a selected file or folder.
    ''' Shown and both SelectedIndexChanged handlers call this.
    ''' </summary>
    Private Sub UpdateRibbonStatus()
        If Me.lstDocuments.SelectedItems.Count = 0 Then
            Me.btnCreateNewDoc.Enabled = False
            Me.btnFavorite.Enabled = False
            Me.btnRemoveFavorite.Enabled = False
        Else
            Me.btnCreateNewDoc.Enabled = True
            Me.btnFavorite.Enabled = True
            Me.btnRemoveFavorite.Enabled = True
        End If

        If Me.lstFiles.SelectedItems.Count = 0 Then
            Me.btnOpenSaved.Enabled = False
            Me.btnDeleteFile.Enabled = False
        Else
            Me.btnOpenSaved.Enabled = True
            Me.btnDeleteFile.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs from the timer's single tick. The date is saved before the tip shows, so the tip
    ''' appears at most once per calendar day, and only while the favorites count is zero.
    ''' </summary>
    Private Sub ShowFavoritesTip()
        ' show the user how to add favorites through the right popup menu
        If Not Date.Compare(My.Settings.LastFavoritesHintDate, Date.Today) = 0 Then
            ' we haven't shown the user this hint yet today...
            If BranoBexDB.FavoriteDocs.GetFavoritesCount = 0 Then
                ' and the user doesn't have any favorites yet - show the hint.
                My.Settings.LastFavoritesHintDate = Date.Today
                ' Both Show calls point the tip at the category combo. The second call, with a
                ' 6500 ms duration, sets how long the tip stays up.
                tipFavorites.ToolTipTitle = "Did you know?"
                tipFavorites.Show("You can add documents that you use frequently to your Favorites by clicking the " & vbCrLf & _
                                  "'Favorite Document' button on the ribbon above or by right-clicking a document.", Me.cmbDocCategory, 1)
                tipFavorites.Show("You can add documents that you use frequently to your Favorites by clicking the " & vbCrLf & _
                                  "'Favorite Document' button on the ribbon above or by right-clicking a document.", Me.cmbDocCategory, 6500)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes one item per subdirectory of m_currentFolder. The DirectoryInfo goes in Tag, whereas
    ''' file items carry a path string, and DeleteFile, OpenFile and ItemDrag use that Tag type to
    ''' tell folders from files.
    ''' </summary>
    Private Function GetFolders() As List(Of ListViewItem)
        Dim folderInfo As IO.DirectoryInfo
        Dim folderitem As ListViewItem
        Dim folderList As New List(Of ListViewItem)
        For Each folder As String In My.Computer.FileSystem.GetDirectories(m_currentFolder)
            folderInfo = My.Computer.FileSystem.GetDirectoryInfo(folder)
            folderitem = New ListViewItem
            With folderitem
                .Text = folderInfo.Name
                ' Group order comes from the designer: index 0 holds folders and index 1 holds
                ' files. IconWorker_RunWorkerCompleted also detects folders by membership in group
                ' 0.
                .Group = Me.lstFiles.Groups(0) ' should be the folders group
                .ImageKey = "folder"
                .Tag = folderInfo
            End With
            folderList.Add(folderitem)
        Next

        Return folderList
    End Function

    ''' <summary>
    ''' Acts only on the first selected item, even when several are selected.
    ''' </summary>
    Private Sub DeleteFile()
        If Me.lstFiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If TypeOf Me.lstFiles.SelectedItems.Item(0).Tag Is IO.DirectoryInfo Then
            ' delete the entire directory...
            Dim theFolder As System.IO.DirectoryInfo = DirectCast(Me.lstFiles.SelectedItems.Item(0).Tag, System.IO.DirectoryInfo)
            Try
                ' AllDialogs lets the shell show its confirmation and progress UI, and
                ' UICancelOption.DoNothing makes a user cancel return quietly instead of throwing.
                ' Deleted items go to the Recycle Bin.
                My.Computer.FileSystem.DeleteDirectory(theFolder.FullName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not delete the folder '" & theFolder.Name & "'; the error was:" & vbCrLf & ex.Message, "Error Deleting Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                ' File items keep their full path in Tag, as set in RefreshFiles.
                My.Computer.FileSystem.DeleteFile(CStr(Me.lstFiles.SelectedItems.Item(0).Tag), Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not delete the file '" & Me.lstFiles.SelectedItems.Item(0).ToString & "'; the error was:" & vbCrLf & ex.Message, "Error Deleting File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Runs whether the delete succeeded, failed or was cancelled, so the list always matches
        ' what is on disk.
        RefreshFiles()
    End Sub

    ''' <summary>
    ''' Creates a new case document from the selected template. Every early exit happens before the
    ''' merge dialog, so a cancelled or failed step leaves no new file behind.
    ''' </summary>
    Private Sub OpenDocument()
        If Me.lstDocuments.SelectedItems.Count = 0 Then Exit Sub
        If Not validproduct Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to create the document because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & _
                                              vbCrLf & "To activate the license for " & My.Application.Info.ProductName & ", click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim theDoc As BranoBexDB.Document
        ' Items in the document list always carry a Document (or a UserTemplate) in Tag;
        ' RefreshDocuments sets it.
        theDoc = DirectCast(Me.lstDocuments.SelectedItems(0).Tag, BranoBexDB.Document)
        ' Logs the method name and the template's state/aop/formType/name.
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name & "(" & theDoc.state & "/" & theDoc.aop & "/" & theDoc.formType & "/" & theDoc.documentFileName & ")")
        Dim thePath As String                       ' path for template doc to use
        Dim theTargetPath As String                 ' new path to save generated document to
        ' Keeps .doc unless the target name ends in .doc; the numbered retries below reuse
        ' whatever value this ends up with.
        Dim fileExt As String = ".doc"
        ' User templates live under the user's Documents in "BranoBex Document Software\My
        ' Templates", and built-in templates under DocumentsPath. Below either root the path is
        ' state\aop\formType\name.fileType. RefreshDocuments builds the same path and must stay in
        ' step with this.
        If TypeOf theDoc Is BranoBexDB.UserTemplate Or IsUserTemplate(theDoc) Then
            ' If the Documents folder cannot be found, user templates are looked up under the
            ' user's application data folder instead. Any other error aborts the whole operation.
            Try
                thePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                thePath = System.IO.Path.Combine(thePath, "BranoBex Document Software")
            Catch ex As System.IO.DirectoryNotFoundException
                thePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Example: state "RI", aop "Probate Law", formType "Petitions", name "Petition" and
            ' fileType "doc" give the user-template root \My Templates\RI\Probate
            ' Law\Petitions\Petition.doc.
            thePath = System.IO.Path.Combine(thePath, "My Templates")
        Else
            thePath = My.Settings.DocumentsPath
        End If
        ' keep going down the folder structure
        thePath = System.IO.Path.Combine(thePath, theDoc.state)
        thePath = System.IO.Path.Combine(thePath, theDoc.aop)
        thePath = System.IO.Path.Combine(thePath, theDoc.formType)
        thePath = System.IO.Path.Combine(thePath, theDoc.documentFileName & "." & theDoc.fileType)
        ' Checked before any dialog is shown, so a missing template never leads the user through
        ' the party screens.
        If Not My.Computer.FileSystem.FileExists(thePath) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("The template file for the document '" & theDoc.documentFileName & "' could not be found. The area of law for this document may not be installed, or you may need to check for updates to ensure you have all the latest documents.", "Missing Template File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Target name is the template name plus today's date as (month-day-year), without zero
        ' padding, and the template's extension, placed in the folder currently shown rather than
        ' the case root.
        theTargetPath = System.IO.Path.Combine(Me.m_currentFolder, theDoc.documentFileName & String.Format(" ({0}-{1}-{2})", Date.Today.Month, Date.Today.Day, Date.Today.Year) & "." & theDoc.fileType)
        ' Only the target name changes extension: .docm when the template matches a user template,
        ' .docx otherwise. The template path keeps its own extension, and other file types pass
        ' through unchanged.
        If theTargetPath.EndsWith(".doc") Then
            ' replace with docx/docm
            If IsUserTemplate(theDoc) Then
                fileExt = ".docm"
            Else
                fileExt = ".docx"
            End If
            theTargetPath = System.IO.Path.ChangeExtension(theTargetPath, fileExt)
        End If

        ' Numbering starts at 2, so the first clash yields "Name (date) (2).ext". With counters 2
        ' through 100 there are 100 candidate names in all, counting the unnumbered one; the
        ' routine gives up when counter reaches 101 and the name still exists.
        Dim counter As Integer = 2
        While My.Computer.FileSystem.FileExists(theTargetPath)
            If counter > 100 Then
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not create a unique name for this document. There are at least 100 other documents with the exact same name. You will need to delete or rename some of these documents before you can create another document with this name.", "Too Many Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Adds the counter after the date, then applies the same .doc replacement with the
            ' fileExt chosen above.
            theTargetPath = System.IO.Path.Combine(Me.m_currentFolder, theDoc.documentFileName & String.Format(" ({0}-{1}-{2}) ({3})", Date.Today.Month, Date.Today.Day, Date.Today.Year, counter) & "." & theDoc.fileType)
            If theTargetPath.EndsWith(".doc") Then
                ' replace with docx/docm
                theTargetPath = System.IO.Path.ChangeExtension(theTargetPath, fileExt)

            End If
            counter = counter + 1

        End While
        ' Now show the InfoMessage if the setting is enabled...
        If My.Settings.showMessages Then
            ' Shown only when both the global setting and the document's own flag are set. The
            ' dialog gets the document through Tag, and its result does not stop creation.
            If theDoc.showMessage Then
                ' show the dialog...
                Using msgDlg As New dlgDocMessage
                    msgDlg.Tag = theDoc
                    msgDlg.ShowDialog()
                End Using
            End If
        End If

        ' if the doc is the Divorce doc, then we need to do this now
        If theDoc.state = "MA" And theDoc.aop = "Divorce and Family Law" Then
            ' This dialog runs for these documents whatever the pc flag says, and before any party
            ' chooser. Cancel aborts.
            Using divorceDlg As New dlgMADivorce_PP
                divorceDlg.Tag = m_case
                If divorceDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
            End Using
        End If
        ' The party chooser is picked by testing state and aop in order, and the first match wins.
        ' For example, an MA "Divorce and Family Law" document with pc set shows dlgMADivorce_PP
        ' above and then dlgCommonDivorce_PC, because the earlier branches test other aop values.
        ' Each chooser receives m_case through Tag, and Cancel stops creation.
        If theDoc.pc Then
            ' this one needs a party dialog...
            If theDoc.state = "MA" And theDoc.aop = "General Litigation" Then
                Using genLitDlg As New dlgMAGenLit_PC
                    genLitDlg.Tag = m_case
                    If genLitDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            ElseIf theDoc.state = "MA" And theDoc.aop = "Personal Injury" Then
                Using piDlg As New dlgMAPI_PC
                    piDlg.Tag = m_case
                    If piDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            ElseIf theDoc.state = "MA" And theDoc.aop = "Criminal Law" Then
                Using criminalDlg As New dlgMACriminal_PC
                    criminalDlg.Tag = m_case
                    If criminalDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            ElseIf theDoc.aop = "Real Estate" Then
                Using reDlg As New dlgCommonRealEstate_PC
                    reDlg.Tag = m_case
                    If reDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            ElseIf theDoc.aop = "Family Law" Or theDoc.aop = "Divorce and Family Law" Or theDoc.aop = "Domestic Relations" Or theDoc.aop = "Family Matters" Or theDoc.aop = "Family Court" Then
                Using divorceDlg As New dlgCommonDivorce_PC
                    divorceDlg.Tag = m_case
                    If divorceDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            ElseIf theDoc.aop = "Probate Law" Then
                ' Within Probate Law, RI has its own dialog and every other state uses the common
                ' one.
                If theDoc.state = "RI" Then
                    Using riProbateDlg As New dlgRIProbate_PC
                        riProbateDlg.Tag = m_case
                        If riProbateDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                    End Using
                Else
                    Using probateDlg As New dlgCommonProbate_PC
                        probateDlg.Tag = m_case
                        If probateDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                    End Using
                End If
            ElseIf theDoc.state = "MA" And theDoc.aop = "Corporate Filings" Then
                Using corpDlg As New dlgMACorporate_PC
                    corpDlg.Tag = m_case
                    If corpDlg.ShowDialog = DialogResult.Cancel Then Exit Sub
                End Using
            Else
                ' An unmatched combination only informs the user; creation still continues to the
                ' merge without a party chooser.
                DevExpress.XtraEditors.XtraMessageBox.Show("BranoBex may need to be updated to fill in this document correctly." & vbCrLf & "Please be sure to check for and install any BranoBex program updates" & vbCrLf & "which may be available.", "Missing Party Chooser", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' Runs after any party chooser. The wizard gets the case through its m_case field rather
        ' than Tag, and Cancel aborts.
        If theDoc.state = "MA" And theDoc.aop = "Divorce and Family Law" And theDoc.documentFileName = "Pre-Trial Memorandum" Then
            ' show the special screen...
            Using PreTrialMemoWiz As New frmPreTrialMemoWizard
                PreTrialMemoWiz.m_case = Me.m_case
                If PreTrialMemoWiz.ShowDialog = DialogResult.Cancel Then Exit Sub
            End Using
        End If
        ' now show the merge dialog...
        Using mergeDoc As New dlgMergeDocument
            ' Receives the template path and the unique target path worked out above.
            mergeDoc.SetInfo(theDoc, Me.m_case, thePath, theTargetPath, False)    ' NO - False - user may not have Word installed
            ' The dialog's result is not checked; analytics and the window change happen however
            ' it closed.
            mergeDoc.ShowDialog()
            Try
                ' The third argument repeats the user-template test used to choose the template
                ' root. A failed send is only logged.
                LogAnalyticsEvent(AnalyticsEvent.CreatedCaseDocument, theDoc, TypeOf theDoc Is BranoBexDB.UserTemplate Or IsUserTemplate(theDoc))
            Catch ex As Exception
                My.Application.Log.WriteEntry("Problem sending UX analytics data: " & ex.Message)
            End Try

            ' we are done, send the main window to the back...
            Try
                ' If the form has no MDI parent, this throws, and the error is only logged.
                Me.MdiParent.SendToBack()   ' send to back and activate the window below
            Catch ex As Exception
                My.Application.Log.WriteEntry("Error sending main window to the background")
                My.Application.Log.WriteException(ex)
            End Try
        End Using
        ' Relists the folder so the newly merged file shows up.
        RefreshFiles()
    End Sub

    ''' <summary>
    ''' Folder items navigate into the folder and reload the list; file items open through the
    ''' shell.
    ''' </summary>
    Private Sub OpenFile()    ' open the file using the file association
        If Me.lstFiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If TypeOf Me.lstFiles.SelectedItems.Item(0).Tag Is IO.DirectoryInfo Then
            Dim theFolder As System.IO.DirectoryInfo = DirectCast(Me.lstFiles.SelectedItems.Item(0).Tag, System.IO.DirectoryInfo)
            ' The folder may have been removed since the list was built.
            If Not My.Computer.FileSystem.DirectoryExists(theFolder.FullName) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("The folder '" & theFolder.Name & "' could not be found.", "Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' navigate to this folder.
            Me.m_currentFolder = theFolder.FullName
            RefreshFiles()
            Exit Sub
        End If
        ' A vanished file also triggers a refresh so the stale item disappears.
        If Not My.Computer.FileSystem.FileExists(CStr(Me.lstFiles.SelectedItems.Item(0).Tag)) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Could not open the file '" & Me.lstFiles.SelectedItems.Item(0).Tag & "'." & vbCrLf & "The file could not be found. It may have been moved, renamed, or deleted.", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RefreshFiles()
            Exit Sub
        End If

        Try
            ' Tag holds the full path string. Only Win32Exception is caught here, which is what
            ' the shell raises when no program is associated or the launch fails.
            Process.Start(Me.lstFiles.SelectedItems.Item(0).Tag)
        Catch ex As ComponentModel.Win32Exception
            My.Application.Log.WriteException(ex)
            DevExpress.XtraEditors.XtraMessageBox.Show("Windows could not open the file due to an error: " & ex.Message, "Error Opening File", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point that reloads everything for the case in Tag; Shown calls it. If Tag holds
    ''' no TLCase, the current m_case is kept.
    ''' </summary>
    Public Sub SetCase()
        If TypeOf Me.Tag Is BranoBexDB.TLCase Then
            Me.m_case = DirectCast(Me.Tag, BranoBexDB.TLCase)
        End If
        Me.Text = m_case.caseName & " (" & m_case.state & "/" & m_case.aop & ")"
        ' User templates are fetched twice: one copy is appended to myDocuments for listing, and
        ' the other is kept in myUserTemplates for IsUserTemplate.
        Me.myDocuments = BranoBexDB.Document.GetDocuments(Me.m_case.state, Me.m_case.aop, "")
        Me.myDocuments.AddRange(BranoBexDB.UserTemplate.GetDocuments(Me.m_case.state, Me.m_case.aop, ""))
        Me.myUserTemplates = BranoBexDB.UserTemplate.GetDocuments(Me.m_case.state, Me.m_case.aop, "")
        ' A custom1 longer than one character selects a custom folder. Offline, the folder is
        ' AppData\local\Custom\index; online, it is custom1 itself. Otherwise the default is
        ' CasesPath\state\aop\index, for example CasesPath\MA\Probate Law\42 for index 42.
        If Me.m_case.custom1.Length > 1 Then
            ' there's a custom folder...
            If My.Settings.WorkOffline Then
                m_currentFolder = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "local")
                m_currentFolder = System.IO.Path.Combine(m_currentFolder, "Custom")
                m_currentFolder = System.IO.Path.Combine(m_currentFolder, CStr(Me.m_case.index))
            Else
                m_currentFolder = m_case.custom1
            End If
        Else
            Me.m_currentFolder = System.IO.Path.Combine(My.Settings.CasesPath, Me.m_case.state)
            Me.m_currentFolder = System.IO.Path.Combine(m_currentFolder, Me.m_case.aop)
            Me.m_currentFolder = System.IO.Path.Combine(m_currentFolder, CStr(Me.m_case.index))
        End If
        ' RefreshCategories sets SelectedIndex to 0, which raises
        ' cmbDocCategory_SelectedIndexChanged and so fills the document list.
        RefreshCategories()
        ' update the file view with the new folder contents...
        RefreshFiles()
    End Sub
    ''' <summary>
    ''' Rebuilds the file list for m_currentFolder, folders first and then files. If the folder is
    ''' missing, the form closes.
    ''' </summary>
    Private Sub RefreshFiles()
        Me.txtAddress.Text = m_currentFolder
        Dim fileList As New List(Of ListViewItem)
        If My.Computer.FileSystem.DirectoryExists(m_currentFolder) Then
            Dim folderList As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(m_currentFolder)
            For Each theFile As String In folderList
                Try
                    Dim fileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(theFile)
                    ' Skips names starting with "~$" (Office owner/lock files) and names starting
                    ' with ".".
                    If fileInfo.Name.StartsWith("~$") Or fileInfo.Name.StartsWith(".") Then Continue For
                    Dim newFile As New ListViewItem
                    ' The full path goes in Tag; OpenFile, DeleteFile, ItemDrag and the icon
                    ' handler read it back as a string.
                    newFile.Tag = theFile
                    newFile.Text = fileInfo.Name
                    newFile.Group = Me.lstFiles.Groups(1) ' should be the files group
                    fileList.Add(newFile)
                Catch ioex As IndexOutOfRangeException
                    My.Application.Log.WriteEntry("Problem getting file info for: " & theFile)
                    My.Application.Log.WriteException(ioex)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem getting file information for '" & theFile & "'." & vbCrLf & My.Application.Info.ProductName & " will be unable to show this file. If you continue to receive this" & vbCrLf & "message, try renaming the file or contact technical support.", "Error Getting File Info (IndexOutOfRange)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    Throw
                End Try
            Next
        Else
            ' Applies to every call, including navigation to a folder that has since gone, so a
            ' missing folder always closes the form.
            DevExpress.XtraEditors.XtraMessageBox.Show("The folder for this case does not appear to exist. The folder was:" & vbCrLf & m_currentFolder & vbCrLf & My.Application.Info.ProductName & " will be unable to work on this case." & vbCrLf & "Please edit this case to select a different folder or to have a folder created automatically.", "Case Folder Missing", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        Me.lstFiles.BeginUpdate()

        Me.lstFiles.Items.Clear()
        ' GetFolders enumerates the directory again, separately from the file scan above.
        Me.lstFiles.Items.AddRange(Me.GetFolders.ToArray) ' show folders first
        Me.lstFiles.Items.AddRange(fileList.ToArray)

        ' Columns fit the header text when the list is empty and fit the content otherwise.
        For Each col As ColumnHeader In Me.lstFiles.Columns
            If Me.lstFiles.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Uses fileListSorter once Shown has attached it; the first call comes from SetCase,
        ' before that assignment.
        Me.lstFiles.Sort()
        Me.lstFiles.EndUpdate()
        Me.Cursor = Cursors.Default
        ' If an icon run is still in progress, this call does not start another one.
        If Me.IconWorker.IsBusy = False And Me.IconWorker.CancellationPending = False Then
            Me.IconWorker.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Lists each distinct formType once, in the order first seen in myDocuments, then always
    ''' appends "* Favorites" last. Because of that, the count is at least 1 and index 0 always
    ''' exists: it is the first form type, or Favorites when there are no documents.
    ''' </summary>
    Private Sub RefreshCategories()
        Me.cmbDocCategory.Properties.Items.BeginUpdate()
        Me.cmbDocCategory.Properties.Items.Clear()
        For Each theDoc As BranoBexDB.Document In Me.myDocuments
            If Me.cmbDocCategory.Properties.Items.Contains(theDoc.formType) Then
                Continue For        ' already have that one
            End If
            Me.cmbDocCategory.Properties.Items.Add(theDoc.formType)
        Next
        Me.cmbDocCategory.Properties.Items.Add("* Favorites")
        Me.cmbDocCategory.Properties.Items.EndUpdate()
        If Me.cmbDocCategory.Properties.Items.Count > 0 Then
            Me.cmbDocCategory.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the document list for the selected category. ImageIndex 0 marks an item as a
    ''' favorite, and RefreshNewDocsContextMenu relies on that mark.
    ''' </summary>
    Private Sub RefreshDocuments()
        If Me.cmbDocCategory.SelectedItem Is Nothing Then Exit Sub

        Me.lstDocuments.BeginUpdate()
        Me.lstDocuments.Items.Clear()
        Dim documentList As New List(Of ListViewItem)

        ' In favorites mode, a stored favorite is listed only if a document with the same state,
        ' aop, formType, name and fileType (exact, case-sensitive comparison) is still in
        ' myDocuments and its template file exists.
        If Me.cmbDocCategory.SelectedItem = "* Favorites" Then
            For Each theFav As BranoBexDB.Document In BranoBexDB.FavoriteDocs.GetFavorites(Me.m_case.state, Me.m_case.aop)
                Dim stillExists As Boolean = False
                For Each theDoc As BranoBexDB.Document In Me.myDocuments
                    If theFav.state = theDoc.state And theFav.aop = theDoc.aop And theFav.formType = theDoc.formType And theFav.documentFileName = theDoc.documentFileName And theFav.fileType = theDoc.fileType Then
                        stillExists = True
                        Exit For
                    End If
                Next
                If stillExists Then
                    Dim theFile As String
                    ' Favorites are tested with IsUserTemplate, because a stored favorite is a
                    ' Document and not a UserTemplate instance.
                    If IsUserTemplate(theFav) Then
                        Try
                            theFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                            theFile = System.IO.Path.Combine(theFile, "BranoBex Document Software")
                        Catch ex As System.IO.DirectoryNotFoundException
                            theFile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        theFile = System.IO.Path.Combine(theFile, "My Templates")
                    Else
                        theFile = My.Settings.DocumentsPath
                    End If
                    theFile = System.IO.Path.Combine(theFile, theFav.state)
                    theFile = System.IO.Path.Combine(theFile, theFav.aop)
                    theFile = System.IO.Path.Combine(theFile, theFav.formType)
                    theFile = System.IO.Path.Combine(theFile, theFav.documentFileName & "." & theFav.fileType)
                    ' A favorite whose template file is gone is left out of the list without any
                    ' message.
                    If My.Computer.FileSystem.FileExists(theFile) Then
                        Dim newDoc As New ListViewItem
                        newDoc.Tag = theFav
                        newDoc.Text = theFav.documentFileName
                        newDoc.ImageIndex = 0
                        documentList.Add(newDoc)
                    End If

                End If
            Next

        Else
            ' Loaded once so every listed document can be checked for favorite status without
            ' another lookup.
            Dim myFavorites As ArrayList = BranoBexDB.FavoriteDocs.GetFavorites(Me.m_case.state, Me.m_case.aop)
            For Each theDoc As BranoBexDB.Document In Me.myDocuments
                ' Keeps only the documents whose formType equals the selected category text.
                If theDoc.formType = Me.cmbDocCategory.SelectedItem Then
                    Dim theFile As String
                    ' Here the TypeOf test is enough, because the user templates in myDocuments
                    ' are UserTemplate instances.
                    If TypeOf theDoc Is BranoBexDB.UserTemplate Then
                        Try
                            theFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                            theFile = System.IO.Path.Combine(theFile, "BranoBex Document Software")
                        Catch ex As System.IO.DirectoryNotFoundException
                            theFile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        theFile = System.IO.Path.Combine(theFile, "My Templates")
                    Else
                        theFile = My.Settings.DocumentsPath
                    End If
                    theFile = System.IO.Path.Combine(theFile, theDoc.state)
                    theFile = System.IO.Path.Combine(theFile, theDoc.aop)
                    theFile = System.IO.Path.Combine(theFile, theDoc.formType)
                    theFile = System.IO.Path.Combine(theFile, theDoc.documentFileName & "." & theDoc.fileType)
                    If My.Computer.FileSystem.FileExists(theFile) Then
                        Dim newDoc As New ListViewItem
                        newDoc.Tag = theDoc
                        newDoc.Text = theDoc.documentFileName
                        ' Items that match a favorite on all five fields get image 0; other items
                        ' keep the default image index.
                        For Each theFav As BranoBexDB.Document In myFavorites
                            If theFav.aop = theDoc.aop And theFav.state = theDoc.state And theFav.formType = theDoc.formType And theFav.documentFileName = theDoc.documentFileName And theFav.fileType = theDoc.fileType Then
                                newDoc.ImageIndex = 0
                                Exit For
                            End If
                        Next
                        documentList.Add(newDoc)
                    End If
                End If
            Next
        End If
        Me.lstDocuments.Items.AddRange(documentList.ToArray)

        For Each col As ColumnHeader In Me.lstDocuments.Columns
            If Me.lstDocuments.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sorted with documentListSorter, so the current column and order are kept.
        Me.lstDocuments.Sort()
        Me.lstDocuments.EndUpdate()
    End Sub

    ''' <summary>
    ''' True when any user template matches on name, formType, aop, state and fileType, compared
    ''' case-insensitively under the current culture. RefreshDocuments compares favorites with exact
    ''' case instead. The parameter is passed ByRef but never changed.
    ''' </summary>
    Private Function IsUserTemplate(ByRef theDocument As BranoBexDB.Document) As Boolean
        For Each theTemplate As BranoBexDB.UserTemplate In Me.myUserTemplates
            If theTemplate.documentFileName.Equals(theDocument.documentFileName, StringComparison.CurrentCultureIgnoreCase) And theTemplate.formType.Equals(theDocument.formType, StringComparison.CurrentCultureIgnoreCase) And theTemplate.aop.Equals(theDocument.aop, StringComparison.CurrentCultureIgnoreCase) And theTemplate.state.Equals(theDocument.state, StringComparison.CurrentCultureIgnoreCase) And theTemplate.fileType.Equals(theDocument.fileType, StringComparison.CurrentCultureIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function
    Private Sub frmCaseDocs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Points F1 help at the help file in the program folder.
        Me.myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub frmCaseDocs_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs before the sorters are attached, so the first fill is done without them.
        SetCase() ' update the form with the current case info
        Me.documentListSorter.SortColumn = 0
        Me.fileListSorter.SortColumn = 0
        Me.lstDocuments.ListViewItemSorter = Me.documentListSorter
        Me.lstFiles.ListViewItemSorter = Me.fileListSorter
        ' Major version 5 or below covers XP and Server 2003.
        If Environment.OSVersion.Version.Major <= 5 Then
            Me.lstFiles.ShowGroups = False  ' Windows XP/2003 does not support groups on a list view
        End If
        UpdateRibbonStatus()
        ' The tip is tried once, on the timer's first tick, after the form is up.
        Me.favoriteTipTimer.Start()
    End Sub

    ''' <summary>
    ''' Clicking the current sort column flips ascending and descending. Clicking another column
    ''' keeps the current order; for example, sorted descending on column 0, a click on column 1
    ''' sorts column 1 descending.
    ''' </summary>
    Private Sub lstDocuments_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocuments.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If Me.documentListSorter.SortColumn = e.Column Then
            If Me.documentListSorter.Order = SortOrder.Ascending Then
                Me.documentListSorter.Order = SortOrder.Descending
            Else
                Me.documentListSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.documentListSorter.SortColumn = e.Column
        End If
        Me.lstDocuments.Sort()
    End Sub

    ''' <summary>
    ''' Same toggle rules as the document list, applied to fileListSorter.
    ''' </summary>
    Private Sub lstFiles_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstFiles.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If Me.fileListSorter.SortColumn = e.Column Then
            If Me.fileListSorter.Order = SortOrder.Ascending Then
                Me.fileListSorter.Order = SortOrder.Descending
            Else
                Me.fileListSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.fileListSorter.SortColumn = e.Column
        End If
        Me.lstFiles.Sort()
    End Sub

    Private Sub lstFiles_DoubleClick(sender As Object, e As EventArgs) Handles lstFiles.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        OpenFile()
    End Sub
    Private Sub lstDocuments_DoubleClick(sender As Object, e As EventArgs) Handles lstDocuments.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        OpenDocument()
    End Sub

    Private Sub lstDocuments_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDocuments.SelectedIndexChanged
        RefreshNewDocsContextMenu()
        UpdateRibbonStatus()
    End Sub
    ''' <summary>
    ''' In the Favorites view every item is already a favorite, so only Remove is enabled.
    ''' Elsewhere, image 0 on the selected item decides which of the two menu items is enabled.
    ''' </summary>
    Private Sub RefreshNewDocsContextMenu()
        ' enable or disable the context menu items based on whether a document has been selected
        If Me.lstDocuments.SelectedItems.Count > 0 Then
            Me.btnCreateNewDoc.Enabled = True   ' ribbon
            ' With no category selected, both favorites menu items keep their previous state.
            If Not Me.cmbDocCategory.SelectedItem Is Nothing Then
                If Me.cmbDocCategory.SelectedItem = "* Favorites" Then
                    ' we are showing favorites
                    AddToFavoritesToolStripMenuItem.Enabled = False
                    RemoveFromFavoritesToolStripMenuItem.Enabled = True
                ElseIf Me.lstDocuments.SelectedItems(0).ImageIndex = 0 Then
                    ' disable the Add to Favorites item because this one has already been added
                    AddToFavoritesToolStripMenuItem.Enabled = False
                    RemoveFromFavoritesToolStripMenuItem.Enabled = True
                Else
                    ' disable remove from favorites
                    AddToFavoritesToolStripMenuItem.Enabled = True
                    RemoveFromFavoritesToolStripMenuItem.Enabled = False
                End If
            End If
        Else
            Me.btnCreateNewDoc.Enabled = False  ' ribbon
            ' disable all
            AddToFavoritesToolStripMenuItem.Enabled = False
            RemoveFromFavoritesToolStripMenuItem.Enabled = False
        End If
    End Sub

#Region "Drag and Drop Support - Dropping Items"


    ''' <summary>
    ''' Copies every dropped path into m_currentFolder under its own name, then reloads the list
    ''' once after all the copies.
    ''' </summary>
    Private Sub lstFiles_DragDrop(sender As Object, e As DragEventArgs) Handles lstFiles.DragDrop
        Dim fileList As ArrayList
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' if dropping files
            fileList = New ArrayList
            fileList.AddRange(CType(e.Data.GetData(DataFormats.FileDrop), ICollection))
            Me.Cursor = Cursors.WaitCursor
            For Each theFile As String In fileList
                Dim fileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(theFile)
                ' determine target path
                ' drop the files into the existing folder...
                Dim fullTarget As String = System.IO.Path.Combine(Me.m_currentFolder, fileInfo.Name)
                ' Dropping a file onto the folder it already sits in is skipped, since source and
                ' target are the same.
                If Not fileInfo.FullName = fullTarget Then
                    ' AllDialogs lets the shell ask about overwrites and show progress, and a
                    ' cancel is ignored.
                    FileIO.FileSystem.CopyFile(fileInfo.FullName, fullTarget, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                End If
            Next
            Me.RefreshFiles()   ' after copy, reload the list of files
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Only file-drop data is accepted; anything else keeps the default effect, so the drop is
    ''' refused.
    ''' </summary>
    Private Sub lstFiles_DragEnter(sender As Object, e As DragEventArgs) Handles lstFiles.DragEnter
        ' determine what action should be performed...
        If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub
    ''' <summary>
    ''' Puts every selected item into the drag data, folders by their full path and files by their
    ''' Tag path, and offers copy only.
    ''' </summary>
    Private Sub lstFiles_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstFiles.ItemDrag
        Dim draggedFiles As New System.Collections.Specialized.StringCollection
        For Each item As ListViewItem In Me.lstFiles.SelectedItems
            If TypeOf item.Tag Is System.IO.DirectoryInfo Then
                draggedFiles.Add(DirectCast(item.Tag, System.IO.DirectoryInfo).FullName)
            Else
                draggedFiles.Add(CType(item.Tag, String))
            End If
        Next
        Dim theData As New DataObject
        theData.SetFileDropList(draggedFiles)
        Me.lstFiles.DoDragDrop(theData, DragDropEffects.Copy)
    End Sub
#End Region

#Region "Delete Key Support"
    Private Sub lstFiles_KeyUp(sender As Object, e As KeyEventArgs) Handles lstFiles.KeyUp
        ' Delete works alone or with Shift, but not with Ctrl or Alt. F5 reloads the folder.
        If e.KeyCode = Keys.Delete And Not e.Control And Not e.Alt Then
            DeleteFile()
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshFiles()
        End If
    End Sub
#End Region

#Region "Selected Item changed event"
    Private Sub lstFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFiles.SelectedIndexChanged
        ' Keeps the Open and Delete buttons in step with the file selection.
        UpdateRibbonStatus()
    End Sub
#End Region


    ''' <summary>
    ''' Runs on the worker thread and fills savedImageList with one shell icon per file extension
    ''' found in m_currentFolder, keyed by the extension. The "folder" image comes from resources
    ''' and is added only once.
    ''' </summary>
    Private Sub IconWorker_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles IconWorker.DoWork
        If Not Me.savedImageList.Images.ContainsKey("folder") Then
            Me.savedImageList.Images.Add("folder", My.Resources.folder_yellow_icon)
        End If
        ' get file specific icons
        For Each theFile As String In My.Computer.FileSystem.GetFiles(Me.m_currentFolder)
            ' load custom icons for any file not listed here (listed by extension)
            Try
                Dim fileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(theFile)
                Dim theIcon As Icon = System.Drawing.SystemIcons.WinLogo
                ' Icons are cached per extension, so a file whose extension already has an icon is
                ' not queried again, across folders too.
                If Me.savedImageList.Images.ContainsKey(fileInfo.Extension) Then Continue For  ' don't need to get this icon again...
                Dim myImageInfo As New OSIcon.WinAPI.Shell32.SHFILEINFO()
                theIcon = OSIcon.IconReader.GetFileIcon(fileInfo.FullName, OSIcon.IconReader.IconSize.Small, False, myImageInfo)

                ' When the shell returns no icon, the WinLogo system icon is stored under that
                ' extension instead.
                If Not theIcon Is Nothing Then
                    Me.savedImageList.Images.Add(fileInfo.Extension, theIcon)
                Else
                    theIcon = System.Drawing.SystemIcons.WinLogo
                    Me.savedImageList.Images.Add(fileInfo.Extension, theIcon)
                End If

            Catch ex As Exception
                My.Application.Log.WriteEntry("Error reading icons for files")
                My.Application.Log.WriteException(ex)
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes. Folders get the "folder" key through their membership in group
    ''' 0, and files get the extension of their Tag path, which matches the keys DoWork added.
    ''' </summary>
    Private Sub IconWorker_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles IconWorker.RunWorkerCompleted
        Me.lstFiles.SmallImageList = Me.savedImageList
        For Each lvi As ListViewItem In Me.lstFiles.Items
            If Me.lstFiles.Groups(0).Items.Contains(lvi) Then
                ' this is a folder
                lvi.ImageKey = "folder"
            Else
                lvi.ImageKey = My.Computer.FileSystem.GetFileInfo(CType(lvi.Tag, String)).Extension
            End If
        Next

    End Sub

    Private Sub DeleteFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteFileToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteFile()
    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenFileToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        OpenFile()
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The Up button moves to the parent folder, with no stop at the case root. The glyph
        ' button returns to the case folder, worked out the same way as in SetCase.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Up Then
            ' go up one folder if possible
            Dim theDir As System.IO.DirectoryInfo
            theDir = My.Computer.FileSystem.GetDirectoryInfo(Me.m_currentFolder)
            ' Parent is Nothing at a drive root, and then nothing changes.
            If Not theDir.Parent Is Nothing Then
                ' we have a valid parent folder, go up.
                Me.m_currentFolder = theDir.Parent.FullName
                RefreshFiles()
            End If
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then
            ' go to the main case directory
            If Me.m_case.custom1.Length > 1 Then
                ' there's a custom folder; when working offline, its local copy, as in SetCase...
                Me.m_currentFolder = If(My.Settings.WorkOffline, System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "local", "Custom", CStr(Me.m_case.index)), Me.m_case.custom1)
            Else
                ' Default case folder, built as in SetCase.
                Me.m_currentFolder = System.IO.Path.Combine(My.Settings.CasesPath, Me.m_case.state)
                Me.m_currentFolder = System.IO.Path.Combine(m_currentFolder, Me.m_case.aop)
                Me.m_currentFolder = System.IO.Path.Combine(m_currentFolder, CStr(Me.m_case.index))
            End If
            ' If the case folder is missing, RefreshFiles closes the form.
            RefreshFiles()
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The context-menu item is enabled only when a document is selected (see
    ''' RefreshNewDocsContextMenu).
    ''' </summary>
    Private Sub AddToFavoritesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToFavoritesToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        AddToFavorites()
    End Sub

    Private Sub RemoveFromFavoritesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveFromFavoritesToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        RemoveFromFavorites()
    End Sub
    ''' <summary>
    ''' Saves the first selected document as a favorite and marks it with image 0. On error it shows
    ''' a message; either way, the menu state is refreshed afterwards.
    ''' </summary>
    Private Sub AddToFavorites()
        If Me.lstDocuments.SelectedItems.Count = 0 Then Exit Sub
        Try
            If TypeOf Me.lstDocuments.SelectedItems.Item(0).Tag Is BranoBexDB.Document Then
                BranoBexDB.FavoriteDocs.SaveToFavorites(DirectCast(Me.lstDocuments.SelectedItems.Item(0).Tag, BranoBexDB.Document))
                Me.lstDocuments.SelectedItems(0).ImageIndex = 0
            End If
            ' RefreshCategories always adds "* Favorites", so this check normally finds the entry
            ' already there.
            If Not Me.cmbDocCategory.Properties.Items.Contains("* Favorites") Then
                Me.cmbDocCategory.Properties.Items.Add("* Favorites")
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem adding that form to your favorites. The error was: " & vbCrLf & ex.Message, "Error Saving To Favorites", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RefreshNewDocsContextMenu()
    End Sub

    ''' <summary>
    ''' Removes the favorite and clears the item's image. In the Favorites view the item is also
    ''' taken out of the list, because that list shows only favorites.
    ''' </summary>
    Private Sub RemoveFromFavorites()
        If Me.lstDocuments.SelectedItems.Count = 0 Then Exit Sub
        Try
            If TypeOf Me.lstDocuments.SelectedItems.Item(0).Tag Is BranoBexDB.Document Then
                BranoBexDB.FavoriteDocs.RemoveFromFavorites(DirectCast(Me.lstDocuments.SelectedItems.Item(0).Tag, BranoBexDB.Document))
                Me.lstDocuments.SelectedItems(0).ImageIndex = -1 'no image
                If Me.cmbDocCategory.SelectedItem = "* Favorites" Then
                    ' remove from the view if we are showing favorites
                    Me.lstDocuments.Items.Remove(Me.lstDocuments.SelectedItems(0))
                End If
                Me.lstDocuments.Refresh()
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem removing that form from your favorites. The error was: " & vbCrLf & ex.Message, "Error Removing From Favorites", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RefreshNewDocsContextMenu()
    End Sub

    ''' <summary>
    ''' Unlike the context-menu item, the ribbon button explains that a selection is needed instead
    ''' of doing nothing.
    ''' </summary>
    Private Sub btnFavorite_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFavorite.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If Me.lstDocuments.SelectedItems.Count = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("You need to select a document before you can add it to your Favorites.", "No Document Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        AddToFavorites()
    End Sub

    Private Sub btnCreateNewDoc_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCreateNewDoc.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        OpenDocument()
    End Sub

    Private Sub btnOpenSaved_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenSaved.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        OpenFile()
    End Sub

    Private Sub btnOpenFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenFolder.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The folder path is quoted so paths with spaces reach Explorer as a single argument.
        Process.Start("explorer.exe", """" & Me.m_currentFolder & """")
    End Sub

    Private Sub btnRefreshDocs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefreshDocs.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Reloads the file list only; the document templates are not reloaded.
        RefreshFiles()
    End Sub

    Private Sub btnDeleteFile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteFile.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteFile()
    End Sub

    Private Sub cmbDocCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocCategory.SelectedIndexChanged
        ' Fires when SetCase and RefreshCategories set the first category and whenever the user
        ' picks a different one.
        RefreshDocuments()
    End Sub

    Private Sub btnRemoveFavorite_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemoveFavorite.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        RemoveFromFavorites()
    End Sub

    Private Sub favoriteTipTimer_Tick(sender As Object, e As EventArgs) Handles favoriteTipTimer.Tick
        ShowFavoritesTip()
        ' Stopping after the first tick makes the tip check run once per opening of the form.
        Me.favoriteTipTimer.Stop()
    End Sub
End Class
