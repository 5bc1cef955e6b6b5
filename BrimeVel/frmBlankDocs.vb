' Shows the blank document templates for one state and aop pair, grouped by formType, and lets the
' user create a new document from a template or mark templates as favorites. The Shown handler
' reads an AOPInfo from Tag, loads installed documents and user templates into one list, and fills
' the category combo. Changing the category then rebuilds the list view. OpenDocument resolves the
' template file, asks where the copy should go, and hands source and destination to
' dlgMergeDocument. It then adjusts file attributes and launches the result. Favorite status is
' kept in each list item's ImageIndex (0 means favorite), which the context menu logic reads back.
Imports BranoBexDB
Imports System.ComponentModel
Public Class frmBlankDocs
    ''' <summary>
    ''' Replaced in the Shown handler by the AOPInfo passed in Tag; its state and aop select both
    ''' the document set and the favorites to look up.
    ''' </summary>
    Dim m_aopInfo As AOPInfo = New AOPInfo()
    ''' <summary>
    ''' One sorter instance is shared by the Shown handler, the column-click handler and
    ''' RefreshDocuments, so the chosen column and order survive list rebuilds.
    ''' </summary>
    Dim documentListSorter As ListViewColumnSorter = New ListViewColumnSorter()
    ''' <summary>
    ''' After Shown this holds both installed documents and user templates, since the templates are
    ''' appended to it.
    ''' </summary>
    Dim myDocuments As New ArrayList
    ''' <summary>
    ''' Kept as a separate list so IsUserTemplate can tell whether a plain Document record, such as
    ''' one loaded from favorites, refers to a user template.
    ''' </summary>
    Dim myUserTemplates As New ArrayList

#Region "Ribbon Functions"

    ''' <summary>
    ''' The ribbon buttons depend only on whether anything is selected; favorite status is applied
    ''' to the context menu by RefreshNewDocsContextMenu instead.
    ''' </summary>
    Private Sub UpdateRibbonStatus()
        If lstDocuments.SelectedItems.Count = 0 Then
            btnOpenBlankDoc.Enabled = False
            btnFavoriteBlankDoc.Enabled = False
            btnRemoveFavorite.Enabled = False
        Else
            btnOpenBlankDoc.Enabled = True
            btnFavoriteBlankDoc.Enabled = True
            btnRemoveFavorite.Enabled = True
        End If
    End Sub

#End Region

#Region "Document and List View Functions"

    ''' <summary>
    ''' Matches on all five identifying fields with culture-aware, case-insensitive comparison. This
    ''' is needed because a Document rebuilt from the favorites store is not a UserTemplate instance
    ''' even when it names one. An empty template list returns False.
    ''' </summary>
    Private Function IsUserTemplate(ByRef theDocument As Document) As Boolean
        For Each aTemplate As UserTemplate In myUserTemplates
            If aTemplate.documentFileName.Equals(theDocument.documentFileName, StringComparison.CurrentCultureIgnoreCase) And
                aTemplate.formType.Equals(theDocument.formType, StringComparison.CurrentCultureIgnoreCase) And
                aTemplate.aop.Equals(theDocument.aop, StringComparison.CurrentCultureIgnoreCase) And
                aTemplate.state.Equals(theDocument.state, StringComparison.CurrentCultureIgnoreCase) And
                aTemplate.fileType.Equals(theDocument.fileType, StringComparison.CurrentCultureIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Pipeline: license check, selection check, template path resolution, destination choice (save
    ''' dialog or temp folder), optional message, merge dialog, attribute changes, launch, then
    ''' analytics. Any early Return leaves no file created.
    ''' </summary>
    Private Sub OpenDocument()
        ' The license gate runs before anything else, so an unlicensed product never touches the
        ' file system.
        If Not Licensing.validproduct Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to create the document because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & vbNewLine & _
            "To activate the license for " & My.Application.Info.ProductName & ", click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If lstDocuments.SelectedItems.Count = 0 Then
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "No Document Selected"
            tipError.Show("Please select a document first.", lstDocuments, 1)
            tipError.Show("Please select a document first.", lstDocuments, 5000)
            Return
        End If
        ' Only the first selected row is used; its Tag is the Document that RefreshDocuments
        ' stored, which in the Favorites view is the favorites record rather than the entry in
        ' myDocuments.
        Dim theDocument As Document = CType(lstDocuments.SelectedItems.Item(0).Tag, Document)
        ' Starts as the template's own extension and is overwritten when .doc or .xls is
        ' converted. The temp-name loop below builds retry names from it.
        Dim fileExt As String = "." & theDocument.fileType
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name & "(" & theDocument.state & "/" & theDocument.aop & "/" & theDocument.formType & "/" & theDocument.documentFileName & ")")
        Dim sourcePath As String
        Dim sourceFile As System.IO.FileInfo
        ' Both tests are needed: entries from myDocuments are UserTemplate instances, while
        ' favorites entries are plain Documents that only IsUserTemplate can recognise.
        If TypeOf theDocument Is UserTemplate Or IsUserTemplate(theDocument) Then
            ' User templates live under My Documents\BranoBex Document Software\My Templates. If
            ' My Documents is missing, the application data folder is used instead.
            Try
                sourcePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                sourcePath = System.IO.Path.Combine(sourcePath, "BranoBex Document Software")
            Catch ex As System.IO.DirectoryNotFoundException
                sourcePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            sourcePath = System.IO.Path.Combine(sourcePath, "My Templates")
        Else
            sourcePath = My.Settings.DocumentsPath
        End If
        ' Templates are laid out as root\state\aop\formType\name.fileType. For example, state TX,
        ' aop Family, formType Letters, name Intro and type doc give
        ' root\TX\Family\Letters\Intro.doc.
        sourcePath = System.IO.Path.Combine(sourcePath, theDocument.state)
        sourcePath = System.IO.Path.Combine(sourcePath, theDocument.aop)
        sourcePath = System.IO.Path.Combine(sourcePath, theDocument.formType)
        sourcePath = System.IO.Path.Combine(sourcePath, theDocument.documentFileName & "." & theDocument.fileType)

        ' A missing template stops here, before the user is asked anything.
        If Not My.Computer.FileSystem.FileExists(sourcePath) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("The template file for the document '" & theDocument.documentFileName & "' could not be found. The area of law for this document may not be installed, or you may need to check for updates to ensure you have all the latest documents.", "Missing Template File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Else
            sourceFile = My.Computer.FileSystem.GetFileInfo(sourcePath)
        End If

        Dim blankDocDialogResult As System.Windows.Forms.DialogResult
        ' Cancel aborts, Yes goes to a save dialog, and any other result creates the copy in the
        ' temp folder; a No result also makes that copy read-only further down.
        Using theDialog As New dlgOpenBlankDoc
            blankDocDialogResult = theDialog.ShowDialog()
        End Using

        Dim destPath As String
        Select Case blankDocDialogResult
            Case Windows.Forms.DialogResult.Cancel
                Return
            Case Windows.Forms.DialogResult.Yes
                'Save Document
                Using dialogSaveAs As New DevExpress.XtraEditors.XtraSaveFileDialog
                    Try
                        ' Falls back to the desktop when My Documents is missing; any other
                        ' failure propagates to the caller.
                        dialogSaveAs.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    Catch ex As System.IO.DirectoryNotFoundException
                        dialogSaveAs.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                    Catch ex As Exception
                        Throw
                    End Try
                    ' The filter follows the template type: .doc or .docx offers .docx, .xls or
                    ' .xlsm offers .xlsm, and anything else offers .doc and .xls without an
                    ' automatic extension.
                    If sourceFile.Extension.ToLower = ".doc" Or sourceFile.Extension.ToLower = ".docx" Then
                        dialogSaveAs.Filter = "BranoBex Documents (*.docx)|*.docx"
                        dialogSaveAs.AddExtension = True
                    ElseIf sourceFile.Extension.ToLower = ".xls" Or sourceFile.Extension.ToLower = ".xlsm" Then
                        dialogSaveAs.Filter = "BranoBex Documents (*.xlsm)|*.xlsm"
                        dialogSaveAs.AddExtension = True
                    Else
                        dialogSaveAs.Filter = "BranoBex Documents (*.doc,*.xls)|*.doc;*.xls"
                        dialogSaveAs.AddExtension = False
                    End If
                    ' The suggested name appends today's date as month-day-year without leading
                    ' zeros, so Intro.doc becomes Intro (m-d-yyyy).doc before the extension is
                    ' converted.
                    dialogSaveAs.FileName = sourceFile.Name.Replace(sourceFile.Extension, String.Empty) & String.Format(" ({0}-{1}-{2})", DateTime.Today.Month, DateTime.Today.Day, DateTime.Today.Year) & sourceFile.Extension
                    ' Word 97 templates are saved as .docm when they are user templates and as
                    ' .docx otherwise; an .xls source is saved as .xlsm.
                    If dialogSaveAs.FileName.EndsWith(".doc") Then
                        If IsUserTemplate(theDocument) Then
                            fileExt = ".docm"
                        Else
                            fileExt = ".docx"
                        End If
                        dialogSaveAs.FileName = dialogSaveAs.FileName.Replace(".doc", fileExt)
                    Else
                        If sourceFile.Name.EndsWith(".xls") Then dialogSaveAs.FileName = dialogSaveAs.FileName.Replace(".xls", ".xlsm")
                    End If
                    dialogSaveAs.OverwritePrompt = True
                    dialogSaveAs.Title = "Save Document As..."
                    dialogSaveAs.CheckPathExists = True
                    ' The form must be an MDI child, because MdiParent is dereferenced here. Each
                    ' open case form overrides the initial folder, so with several open the last
                    ' one in MdiChildren wins. A custom1 longer than one character is used as-is;
                    ' otherwise the folder is CasesPath\state\aop\index.
                    For Each theForm As Form In Me.MdiParent.MdiChildren
                        If TypeOf theForm Is frmCaseDocs Then
                            Dim formCase As TLCase = CType(theForm.Tag, TLCase)
                            If formCase.custom1.Length > 1 Then
                                dialogSaveAs.InitialDirectory = formCase.custom1
                            Else
                                Dim sPath As String = String.Empty
                                sPath = System.IO.Path.Combine(My.Settings.CasesPath, formCase.state)
                                sPath = System.IO.Path.Combine(sPath, formCase.aop)
                                sPath = System.IO.Path.Combine(sPath, formCase.index)
                                dialogSaveAs.InitialDirectory = sPath
                            End If
                        End If
                    Next
                    ' Cancelling the save dialog abandons the whole operation.
                    If (dialogSaveAs.ShowDialog = Windows.Forms.DialogResult.Cancel) Then Return
                    destPath = dialogSaveAs.FileName
                End Using
            Case Else
                ' The non-saving path writes to the user's temp folder with the same dated name.
                destPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, sourceFile.Name.Replace(sourceFile.Extension, String.Empty) & String.Format(" ({0}-{1}-{2})", DateTime.Today.Month, DateTime.Today.Day, DateTime.Today.Year) & sourceFile.Extension)
                If destPath.EndsWith(".doc") Then
                    If IsUserTemplate(theDocument) Then
                        fileExt = ".docm"
                    Else
                        fileExt = ".docx"
                    End If
                    ' ChangeExtension swaps only the final extension, with the same .docm/.docx
                    ' choice as the save path.
                    destPath = IO.Path.ChangeExtension(destPath, fileExt)
                Else
                    If destPath.EndsWith(".xls") Then
                        fileExt = ".xlsm"
                        destPath = IO.Path.ChangeExtension(destPath, fileExt)
                    End If
                End If
                ' Retries start at 2: Intro (d).docx taken gives Intro (d) (2).docx, and so on up
                ' to (100). When copyCount reaches 101 the user is told and nothing is created.
                Dim copyCount = 2
                Do While My.Computer.FileSystem.FileExists(destPath)
                    If copyCount > 100 Then
                        DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not create a unique name for this document. There are at least 100 other documents with the exact same name. You will need to delete or rename some of these documents before you can create another document with this name.", "Too Many Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                    ' Uses fileExt, which here holds the converted extension or the template's
                    ' original one, so retries keep the same file type as the first candidate.
                    destPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, sourceFile.Name.Replace(sourceFile.Extension, String.Empty) & String.Format(" ({0}-{1}-{2}) ({3})", DateTime.Today.Month, DateTime.Today.Day, DateTime.Today.Year, copyCount) & fileExt)
                    copyCount += 1
                Loop
        End Select
        ' The per-document message appears only when both the global setting and the document's
        ' own flag allow it.
        If My.Settings.showMessages AndAlso theDocument.showMessage Then
            Using tempMessageForm As New dlgDocMessage
                tempMessageForm.Tag = theDocument
                tempMessageForm.ShowDialog()
            End Using
        End If

        ' After this dialog closes, the code treats destPath as the created file and applies
        ' attributes and launches it.
        Using theForm As New dlgMergeDocument
            Dim theFirm As New FirmInfo
            theFirm = FirmInfo.GetFirm
            ' The last SetInfo argument is True only for Word-type files whose full path contains
            ' Correspondence, and only when the firm's webpage is longer than one character.
            If sourceFile.FullName.Contains("Correspondence") And theFirm.webpage.Length > 1 _
            And (sourceFile.Extension.ToLower = ".doc" Or sourceFile.Extension.ToLower = ".docx" Or sourceFile.Extension.ToLower = ".docm") Then
                theForm.SetInfo(theDocument, Nothing, sourceFile.FullName, destPath, True)
            Else
                theForm.SetInfo(theDocument, Nothing, sourceFile.FullName, destPath, False)
            End If
            theForm.ShowDialog()
        End Using

        Dim destFile As System.IO.FileInfo
        destFile = My.Computer.FileSystem.GetFileInfo(destPath)
        Try
            ' And Not clears only the Hidden bit and keeps the other attributes. For example,
            ' Hidden plus Archive becomes Archive. A permission failure aborts before launch,
            ' while other errors are only logged and the launch still happens.
            destFile.Attributes = destFile.Attributes And (Not IO.FileAttributes.Hidden)
        Catch seEx As Security.SecurityException
            DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of the file you are creating because you do not have permission to change the attributes of the file. Contact your computer administrator and make sure that you have permission to read, write, and change the files in the directory where your case files are saved.", "Error Changing File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Catch ex As Exception
            My.Application.Log.WriteEntry(String.Format("Unable to change attributes on file '{0}' due to exception: {1}", destFile.FullName, ex.Message))
            My.Application.Log.WriteException(ex)

        End Try
        ' Temp copies made without saving are marked read-only; files the user saved through the
        ' dialog stay writable.
        If blankDocDialogResult = Windows.Forms.DialogResult.No Then
            Try
                destFile.Attributes = destFile.Attributes Or IO.FileAttributes.ReadOnly
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of the file you are creating due to an error: " & ex.Message, "Error Setting File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Try
            ' Starting the path opens it with the application associated with its extension. A
            ' Win32Exception, such as no association, is reported to the user, and other
            ' exceptions propagate.
            System.Diagnostics.Process.Start(destPath)
        Catch ex As System.ComponentModel.Win32Exception
            My.Application.Log.WriteException(ex)
            DevExpress.XtraEditors.XtraMessageBox.Show("Windows could not open the document due to an error: " & ex.Message, "Error Opening File", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Throw
        End Try
        Try
            ' Analytics failures are only logged, so they never affect the document already
            ' opened.
            Utilities.LogAnalyticsEvent(Utilities.AnalyticsEvent.CreatedBlankDocument, theDocument, TypeOf theDocument Is UserTemplate Or IsUserTemplate(theDocument))
        Catch ex As Exception
            My.Application.Log.WriteEntry("Problem sending UX analytics data: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Categories are the distinct formType values in first-seen order from myDocuments, followed
    ''' by the Favorites entry, which is always added last. Selecting index 0 raises
    ''' SelectedIndexChanged and so fills the list; with no documents, Favorites is the only item
    ''' and gets selected.
    ''' </summary>
    Private Sub RefreshCategories()
        cmbDocCategory.Properties.Items.Clear()
        cmbDocCategory.Properties.Items.BeginUpdate()
        For Each theDocument As Document In myDocuments
            If Not cmbDocCategory.Properties.Items.Contains(theDocument.formType) Then
                cmbDocCategory.Properties.Items.Add(theDocument.formType)
            End If
        Next
        cmbDocCategory.Properties.Items.Add("* Favorites")
        cmbDocCategory.Properties.Items.EndUpdate()
        If cmbDocCategory.Properties.Items.Count > 0 Then cmbDocCategory.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Two modes. The Favorites view walks the stored favorites and keeps only those still present
    ''' in myDocuments with an existing file, marking each as favorite. A category view walks
    ''' myDocuments filtered by formType and marks the ones found in favorites. Items whose template
    ''' file is missing are left out in both modes.
    ''' </summary>
    Private Sub RefreshDocuments()
        If cmbDocCategory.SelectedItem Is Nothing Then Return
        If cmbDocCategory.SelectedItem Is Nothing Then Return
        lstDocuments.BeginUpdate()
        lstDocuments.Items.Clear()
        Dim newListViewItemsList As New List(Of System.Windows.Forms.ListViewItem)
        If cmbDocCategory.SelectedItem = "* Favorites" Then
            For Each theDocument As Document In FavoriteDocs.GetFavorites(m_aopInfo.state, m_aopInfo.aop)
                Dim FoundMatch As Boolean = False
                For Each aDocument As Document In myDocuments
                    If theDocument.state = aDocument.state And
                        theDocument.aop = aDocument.aop And
                        theDocument.formType = aDocument.formType And
                        theDocument.documentFileName = aDocument.documentFileName Then
                        FoundMatch = True
                        Exit For
                    End If
                Next
                ' Favorites that no longer match a loaded document, for example one no longer
                ' installed, are skipped.
                If Not FoundMatch Then
                    Continue For
                End If

                Dim sourcePath As String
                ' IsUserTemplate is used here because favorites records are plain Documents,
                ' unlike the UserTemplate instances checked in the other branch.
                If IsUserTemplate(theDocument) Then
                    Try
                        sourcePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                        sourcePath = System.IO.Path.Combine(sourcePath, "BranoBex Document Software")
                    Catch ex As System.IO.DirectoryNotFoundException
                        sourcePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try
                    sourcePath = System.IO.Path.Combine(sourcePath, "My Templates")
                Else
                    sourcePath = My.Settings.DocumentsPath
                End If
                sourcePath = System.IO.Path.Combine(sourcePath, theDocument.state)
                sourcePath = System.IO.Path.Combine(sourcePath, theDocument.aop)
                sourcePath = System.IO.Path.Combine(sourcePath, theDocument.formType)
                sourcePath = System.IO.Path.Combine(sourcePath, theDocument.documentFileName & "." & theDocument.fileType)

                If My.Computer.FileSystem.FileExists(sourcePath) Then
                    Dim myItem As New ListViewItem
                    myItem.Tag = theDocument
                    myItem.Text = theDocument.documentFileName
                    myItem.ImageIndex = 0
                    newListViewItemsList.Add(myItem)
                End If
            Next
        Else
            ' Favorites are fetched once before the loop rather than once per document.
            Dim myFavorites As ArrayList = FavoriteDocs.GetFavorites(m_aopInfo.state, m_aopInfo.aop)
            For Each theDocument As Document In myDocuments
                If theDocument.formType = cmbDocCategory.SelectedItem Then
                    Dim sourcePath As String
                    If TypeOf theDocument Is UserTemplate Then
                        Try
                            sourcePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                            sourcePath = System.IO.Path.Combine(sourcePath, "BranoBex Document Software")
                        Catch ex As System.IO.DirectoryNotFoundException
                            sourcePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End Try
                        sourcePath = System.IO.Path.Combine(sourcePath, "My Templates")
                    Else
                        sourcePath = My.Settings.DocumentsPath
                    End If
                    sourcePath = System.IO.Path.Combine(sourcePath, theDocument.state)
                    sourcePath = System.IO.Path.Combine(sourcePath, theDocument.aop)
                    sourcePath = System.IO.Path.Combine(sourcePath, theDocument.formType)
                    sourcePath = System.IO.Path.Combine(sourcePath, theDocument.documentFileName & "." & theDocument.fileType)
                    If My.Computer.FileSystem.FileExists(sourcePath) Then
                        Dim myItem As New ListViewItem
                        myItem.Tag = theDocument
                        myItem.Text = theDocument.documentFileName
                        ' New ListViewItems default to no image, so only matched favorites get
                        ' image 0, which later drives the Add and Remove menu state.
                        For Each favorite As Document In myFavorites
                            If favorite.aop = theDocument.aop And
                                favorite.state = theDocument.state And
                                favorite.formType = theDocument.formType And
                                favorite.documentFileName = theDocument.documentFileName Then
                                myItem.ImageIndex = 0
                                Exit For
                            End If
                        Next
                        newListViewItemsList.Add(myItem)
                    End If
                End If
            Next
        End If
        ' Items are added in one batch inside BeginUpdate, then columns fit the header when the
        ' list is empty and fit the content otherwise.
        lstDocuments.Items.AddRange(newListViewItemsList.ToArray)
        For Each theColumn As System.Windows.Forms.ColumnHeader In lstDocuments.Columns
            If lstDocuments.Items.Count = 0 Then
                theColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                theColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sorting uses the column and order currently held by documentListSorter.
        lstDocuments.Sort()
        lstDocuments.EndUpdate()
    End Sub

    ''' <summary>
    ''' Saves the selection, then sets its image to 0 so RefreshNewDocsContextMenu immediately
    ''' treats it as a favorite. Errors are shown, and the menu is refreshed in either case.
    ''' </summary>
    Private Sub AddToFavorites()
        If lstDocuments.SelectedItems.Count = 0 Then
            Return
        End If
        Try
            If TypeOf (lstDocuments.SelectedItems(0).Tag) Is Document Then
                FavoriteDocs.SaveToFavorites(CType(lstDocuments.SelectedItems(0).Tag, Document))
                lstDocuments.SelectedItems(0).ImageIndex = 0
            End If
            If Not cmbDocCategory.Properties.Items.Contains("* Favorites") Then
                cmbDocCategory.Properties.Items.Add("* Favorites")
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem adding that form to your favorites. The error was: " & vbNewLine & ex.Message, "Error Saving To Favorites", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RefreshNewDocsContextMenu()
    End Sub

    ''' <summary>
    ''' ImageIndex 0 acts as the favorite flag; in the Favorites view every row counts as removable.
    ''' If the combo has no selection, the menu items keep their previous state.
    ''' </summary>
    Private Sub RefreshNewDocsContextMenu()
        If lstDocuments.SelectedItems.Count > 0 Then
            btnOpenBlankDoc.Enabled = True
            If cmbDocCategory.SelectedItem IsNot Nothing Then
                If cmbDocCategory.SelectedItem = "* Favorites" Then
                    AddToFavoritesToolStripMenuItem.Enabled = False
                    RemoveFromFavoritesToolStripMenuItem.Enabled = True
                ElseIf lstDocuments.SelectedItems.Item(0).ImageIndex = 0 Then
                    AddToFavoritesToolStripMenuItem.Enabled = False
                    RemoveFromFavoritesToolStripMenuItem.Enabled = True
                Else
                    AddToFavoritesToolStripMenuItem.Enabled = True
                    RemoveFromFavoritesToolStripMenuItem.Enabled = False
                End If
            End If
        Else
            btnOpenBlankDoc.Enabled = False
            AddToFavoritesToolStripMenuItem.Enabled = False
            RemoveFromFavoritesToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the favorite image to -1; in the Favorites view the row is also removed, because it
    ''' no longer belongs there.
    ''' </summary>
    Private Sub RemoveFromFavorites()
        If lstDocuments.SelectedItems.Count = 0 Then
            Return
        End If

        Try
            If TypeOf (lstDocuments.SelectedItems(0).Tag) Is Document Then
                FavoriteDocs.RemoveFromFavorites(CType(lstDocuments.SelectedItems(0).Tag, Document))
                lstDocuments.SelectedItems(0).ImageIndex = -1
                If cmbDocCategory.SelectedItem = "* Favorites" Then
                    lstDocuments.Items.Remove(lstDocuments.SelectedItems(0))
                End If
                lstDocuments.Refresh()
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem removing that form from your favorites. The error was: " & vbNewLine & ex.Message, "Error Removing From Favorites", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RefreshNewDocsContextMenu()
    End Sub

#End Region

#Region "Form and Control Event Handlers"

    ''' <summary>
    ''' The help file is expected in the program folder given by the ProgramPath setting.
    ''' </summary>
    Private Sub frmBlankDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    ''' <summary>
    ''' Loading happens on Shown, so the caller must set Tag to an AOPInfo before showing the form.
    ''' Without one the list stays empty and the ribbon buttons end up disabled.
    ''' </summary>
    Private Sub frmBlankDocs_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        documentListSorter.SortColumn = 0
        lstDocuments.ListViewItemSorter = documentListSorter
        If TypeOf (Me.Tag) Is AOPInfo Then
            m_aopInfo = CType(Me.Tag, AOPInfo)
            Me.Text = "Documents (" & m_aopInfo.state & "/" & m_aopInfo.aop & ")"
            myDocuments = Document.GetDocuments(m_aopInfo.state, m_aopInfo.aop, "")
            myUserTemplates = UserTemplate.GetDocuments(m_aopInfo.state, m_aopInfo.aop, "")
            ' Appending templates lets user templates appear in the same formType categories as
            ' installed documents.
            myDocuments.AddRange(myUserTemplates)
            RefreshCategories()
        End If
        UpdateRibbonStatus()
    End Sub

    Private Sub lstDocuments_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocuments.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Clicking the current sort column flips its order; clicking another column switches to it
        ' and keeps the existing order.
        If documentListSorter.SortColumn = e.Column Then
            If documentListSorter.Order = SortOrder.Ascending Then
                documentListSorter.Order = SortOrder.Descending
            Else
                documentListSorter.Order = SortOrder.Ascending
            End If
        Else
            documentListSorter.SortColumn = e.Column
        End If
        lstDocuments.Sort()
    End Sub

    ''' <summary>
    ''' Double-click and the ribbon Open button both go through OpenDocument, so its checks apply to
    ''' both.
    ''' </summary>
    Private Sub lstDocuments_DoubleClick(sender As Object, e As EventArgs) Handles lstDocuments.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        OpenDocument()
    End Sub

    ''' <summary>
    ''' Both menus are resynchronised on every selection change, including when the selection is
    ''' cleared.
    ''' </summary>
    Private Sub lstDocuments_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDocuments.SelectedIndexChanged
        RefreshNewDocsContextMenu()
        UpdateRibbonStatus()
    End Sub

#End Region

#Region "Ribbon Event Handlers"

    Private Sub btnOpenBlankDoc_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenBlankDoc.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        OpenDocument()
    End Sub

    ''' <summary>
    ''' Every category change rebuilds the list from scratch.
    ''' </summary>
    Private Sub cmbDocCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocCategory.SelectedIndexChanged
        RefreshDocuments()
    End Sub

    ''' <summary>
    ''' Unlike the context menu path, where AddToFavorites silently returns on an empty selection,
    ''' the ribbon tells the user to select a document first.
    ''' </summary>
    Private Sub btnFavoriteBlankDoc_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFavoriteBlankDoc.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If lstDocuments.SelectedItems.Count = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("You need to select a document before you can add it to your Favorites.", "No Document Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            AddToFavorites()
        End If
    End Sub

    Private Sub AddToFavoritesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToFavoritesToolStripMenuItem.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        AddToFavorites()
    End Sub

    ''' <summary>
    ''' The context menu and ribbon removal commands share RemoveFromFavorites.
    ''' </summary>
    Private Sub RemoveFromFavoritesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveFromFavoritesToolStripMenuItem.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        RemoveFromFavorites()
    End Sub

    ''' <summary>
    ''' Logged separately from the menu item so the two entry points can be told apart in UX events.
    ''' </summary>
    Private Sub btnRemoveFavorite_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemoveFavorite.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        RemoveFromFavorites()
    End Sub

#End Region

End Class
