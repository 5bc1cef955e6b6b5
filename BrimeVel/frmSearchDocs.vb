' Lets the user search the installed form templates and their own user templates, then creates a
' new document from the chosen one. ShowDocuments loads both template sets with the current state,
' aop and search-text filters, and fills the sortable list. It also stores the sets in myDocuments
' and myUserTemplates, which IsUserTemplate later reads. The state and aop combos and the search
' box each trigger a reload, and changing the state rebuilds the aop choices first. OpenDocument
' finds the selected template on disk and picks a save location: either a user-chosen case path or
' a unique temp file. It then runs the merge dialog, adjusts file attributes and opens the result
' with the shell.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraRichEdit


Imports BranoBexDB

Public Class frmSearchDocs
    ''' <summary>
    ''' Built-in templates from the last ShowDocuments query; replaced on every reload.
    ''' </summary>
    Private myDocuments As New ArrayList
    ''' <summary>
    ''' User templates from the last ShowDocuments query, filtered the same way as myDocuments;
    ''' IsUserTemplate searches only this list, so it reflects the current filters.
    ''' </summary>
    Private myUserTemplates As New ArrayList
    ''' <summary>
    ''' Treats a Document as a user template when some loaded UserTemplate matches it on all five
    ''' fields (file name, form type, aop, state and file type), ignoring case; one differing field
    ''' is enough to return False.
    ''' </summary>
    Private Function IsUserTemplate(ByRef theDocument As Document) As Boolean

        For Each aDoc As UserTemplate In myUserTemplates
            If aDoc.documentFileName.Equals(theDocument.documentFileName, StringComparison.CurrentCultureIgnoreCase) And aDoc.formType.Equals(theDocument.formType, StringComparison.CurrentCultureIgnoreCase) And aDoc.aop.Equals(theDocument.aop, StringComparison.CurrentCultureIgnoreCase) And aDoc.state.Equals(theDocument.state, StringComparison.CurrentCultureIgnoreCase) And aDoc.fileType.Equals(theDocument.fileType, StringComparison.CurrentCultureIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Creates a document from the selected list item in several stages: license check, template
    ''' path, save location, optional message, merge, attribute changes, shell open and analytics.
    ''' Each failure shows a message and stops before the later steps.
    ''' </summary>
    Private Sub OpenDocument()
        If lstDocuments.SelectedItems.Count = 0 Then Exit Sub 'No item is selected
        If Not validproduct Then 'License lapsed or activation needed
            XtraMessageBox.Show("Unable to create the document because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & vbCrLf & "To activate the license for " & My.Application.Info.ProductName & ", click the '" & "Help" & "' menu and choose '" & "Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The Tag holds the Document or UserTemplate object that ShowDocuments attached to the
        ' item.
        Dim theDocument As Document = lstDocuments.SelectedItems(0).Tag
        ' Default extension for the output, used unless the template is a .doc or .xls that is
        ' converted to .docx/.docm or .xlsm below.
        Dim fileExtension As String = "." & theDocument.fileType
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name & "(" & theDocument.state & "/" & theDocument.aop & "/" & theDocument.formType & "/" & theDocument.documentFileName & ")")
        Dim DirectoryPath As String
        ' User templates live under the user's documents folder, while built-in templates live
        ' under the configured DocumentsPath; both then use the same state/aop/formType/file
        ' layout.
        If TypeOf theDocument Is UserTemplate Or IsUserTemplate(theDocument) Then
            Try
                DirectoryPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                DirectoryPath = IO.Path.Combine(DirectoryPath, "BranoBex Document Software")
            Catch ex As IO.DirectoryNotFoundException
                ' The fallback uses the application-data folder directly, without the product
                ' subfolder, before "My Templates" is appended.
                DirectoryPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            DirectoryPath = IO.Path.Combine(DirectoryPath, "My Templates")
        Else
            DirectoryPath = My.Settings.DocumentsPath
        End If
        DirectoryPath = IO.Path.Combine(DirectoryPath, theDocument.state)
        DirectoryPath = IO.Path.Combine(DirectoryPath, theDocument.aop)
        DirectoryPath = IO.Path.Combine(DirectoryPath, theDocument.formType)
        ' For example, state "X", aop "Y", form type "Z" and file "Lease" with type "doc" give
        ' <root>\X\Y\Z\Lease.doc.
        DirectoryPath = IO.Path.Combine(DirectoryPath, theDocument.documentFileName & "." & theDocument.fileType) 'The full path to the file
        If Not My.Computer.FileSystem.FileExists(DirectoryPath) Then
            XtraMessageBox.Show("The template file for the document '" & theDocument.documentFileName & "' could not be found. The area of law for this document may not be installed, or you may need to check for updates to ensure you have all the latest documents.", "Missing Template File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim theTemplate As FileInfo = My.Computer.FileSystem.GetFileInfo(DirectoryPath)
        Dim theDlgResult As System.Windows.Forms.DialogResult
        ' The dialog result decides the flow: Cancel does nothing, Yes lets the user choose where
        ' to save, and any other result writes a uniquely named file in the temp folder.
        Using dlg As New dlgOpenBlankDoc
            theDlgResult = dlg.ShowDialog()
        End Using

        Dim CasePath As String

        If Not theDlgResult = System.Windows.Forms.DialogResult.Cancel Then
            If theDlgResult = System.Windows.Forms.DialogResult.Yes Then
                'Ask for case folder
                Using dlg As New XtraSaveFileDialog
                    Try
                        dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    Catch ex As IO.DirectoryNotFoundException
                        dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                    Catch ex As Exception
                        Throw
                    End Try


                    ' The filter and AddExtension follow the template's own extension, so Word
                    ' templates are offered as .docx, spreadsheets as .xlsm, and anything else as
                    ' .doc/.xls with no automatic extension.
                    If theTemplate.Extension.ToLower = ".doc" Or theTemplate.Extension.ToLower = ".docx" Then
                        dlg.Filter = "BranoBex Documents (*.docx)|*.docx"
                        dlg.AddExtension = True
                    ElseIf theTemplate.Extension.ToLower = ".xls" Or theTemplate.Extension.ToLower = ".xlsm" Then
                        dlg.Filter = "BranoBex Documents (*.xlsm)|*.xlsm"
                        dlg.AddExtension = True
                    Else
                        dlg.Filter = "BranoBex Documents (*.doc,*.xls)|*.doc;*.xls"
                        dlg.AddExtension = False
                    End If
                    ' The default name is the template name plus today's date in month-day-year
                    ' form without zero padding, keeping the template's extension until the
                    ' conversion below.
                    dlg.FileName = theTemplate.Name.Replace(theTemplate.Extension, String.Empty) & String.Format(" ({0}-{1}-{2})", Date.Today.Month, Date.Today.Day, Date.Today.Year) & theTemplate.Extension
                    If dlg.FileName.EndsWith(".doc") Then 'Documents created from the form templates will always be docx
                        ' A .doc that matches a loaded user template becomes .docm, and any other
                        ' .doc becomes .docx.
                        If IsUserTemplate(theDocument) Then
                            fileExtension = ".docm"
                        Else
                            fileExtension = ".docx"
                        End If
                        dlg.FileName = dlg.FileName.Replace(".doc", fileExtension)
                    ElseIf theTemplate.Name.EndsWith(".xls") Then 'Calculators created from the calculator templates will always be xlsm
                        dlg.FileName = dlg.FileName.Replace(".xls", ".xlsm")
                    End If
                    dlg.OverwritePrompt = True
                    dlg.Title = "Save Document As..."

                    dlg.CheckPathExists = True
                    'Set the initial path of this dialog to the path of the currently open case, if any.
                    For Each f As Form In MdiParent.MdiChildren
                        If TypeOf f Is frmCaseDocs Then
                            Dim aCase As TLCase = f.Tag
                            ' A custom1 value longer than one character is used as an explicit
                            ' case folder; otherwise the folder is built as
                            ' CasesPath\state\aop\index.
                            If aCase.custom1.Length > 1 Then
                                dlg.InitialDirectory = aCase.custom1
                            Else
                                CasePath = String.Empty
                                CasePath = IO.Path.Combine(My.Settings.CasesPath, aCase.state)
                                CasePath = IO.Path.Combine(CasePath, aCase.aop)
                                CasePath = IO.Path.Combine(CasePath, aCase.index)
                                dlg.InitialDirectory = CasePath
                            End If

                        End If
                    Next
                    If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

                    ' CasePath now holds the full output path chosen in the dialog, and the merge
                    ' writes to it.
                    CasePath = dlg.FileName
                End Using
            Else
                ' The temp-folder name uses the same dated pattern as the save dialog, and the
                ' extension is then converted the same way.
                CasePath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, theTemplate.Name.Replace(theTemplate.Extension, String.Empty) & String.Format(" ({0}-{1}-{2})", Date.Today.Month, Date.Today.Day, Date.Today.Year) & theTemplate.Extension)
                If CasePath.EndsWith(".doc") Then 'Documents created from the form templates will always be docx
                    If IsUserTemplate(theDocument) Then
                        fileExtension = ".docm"
                    Else
                        fileExtension = ".docx"
                    End If
                    CasePath = IO.Path.ChangeExtension(CasePath, fileExtension)
                ElseIf CasePath.EndsWith(".xls") Then 'Calculators created from the calculator templates will always be xlsm
                    fileExtension = ".xlsm"
                    CasePath = IO.Path.ChangeExtension(CasePath, fileExtension)
                End If
                ' Collisions are retried with " (2)" up to " (100)" before the method gives up.
                ' For example, if the plain name and (2) through (100) all exist, counter reaches
                ' 101 and the error is shown. Suffixed names use fileExtension, so they keep any
                ' .docx/.docm/.xlsm conversion.
                Dim counter As Integer = 2
                Do While My.Computer.FileSystem.FileExists(CasePath)
                    If counter > 100 Then
                        XtraMessageBox.Show(My.Application.Info.ProductName & " could not create a unique name for this document. There are at least 100 other documents with the exact same name. You will need to delete or rename some of these documents before you can create another document with this name.", "Too Many Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    CasePath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp,
                                               theTemplate.Name.Replace(theTemplate.Extension, String.Empty) &
                                                   String.Format(" ({0}-{1}-{2}) ({3})",
                                                                 Date.Today.Month, Date.Today.Day, Date.Today.Year, counter) & fileExtension)
                    counter += 1
                Loop
            End If
            ' The per-document message is shown only when both the global setting and the
            ' document's own flag are on.
            If My.Settings.showMessages AndAlso theDocument.showMessage Then
                Using dlg As New dlgDocMessage
                    dlg.Tag = theDocument
                    dlg.ShowDialog()
                End Using
            End If
            Using dlg As New dlgMergeDocument
                Dim theFirm As New FirmInfo
                theFirm = FirmInfo.GetFirm
                ' The last SetInfo argument is True only when the template path contains
                ' "Correspondence", the firm has a webpage value longer than one character, and
                ' the template is a Word file (.doc, .docx or .docm).
                If theTemplate.FullName.Contains("Correspondence") And theFirm.webpage.Length > 1 And (theTemplate.Extension.ToLower = ".doc" Or theTemplate.Extension.ToLower = ".docx" Or theTemplate.Extension.ToLower = ".docm") Then
                    dlg.SetInfo(theDocument, Nothing, theTemplate.FullName, CasePath, True)
                Else
                    dlg.SetInfo(theDocument, Nothing, theTemplate.FullName, CasePath, False)
                End If

                dlg.ShowDialog()
            End Using
            Dim newfile As FileInfo
            newfile = My.Computer.FileSystem.GetFileInfo(CasePath)
            Try
                ' Clears only the Hidden bit and keeps every other attribute, so the created file
                ' is visible whatever attributes it got when the merge wrote it.
                newfile.Attributes = newfile.Attributes And Not FileAttributes.Hidden
            Catch ex As Security.SecurityException
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of the file you are creating because you do not have permission to change the attributes of the file. Contact your computer administrator and make sure that you have permission to read, write, and change the files in the directory where your case files are saved.", "Error Changing File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As Exception
                Throw
            End Try
            ' Only the No result (the temp-file flow) marks the output read-only; a failure here
            ' is reported but does not stop the file from opening.
            If theDlgResult = System.Windows.Forms.DialogResult.No Then
                Try
                    newfile.Attributes = newfile.Attributes Or FileAttributes.ReadOnly 'Make the file read-only
                Catch ex As Exception
                    XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of the file you are creating due to an error: " & ex.Message, "Error Setting File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            Try
                ' Opens the file with its registered application; a Win32Exception, for example
                ' from a missing file association, is logged and reported, and other exceptions
                ' propagate.
                Process.Start(CasePath)
            Catch ex As System.ComponentModel.Win32Exception
                My.Application.Log.WriteException(ex)
                XtraMessageBox.Show("Windows could not open the document due to an error: " & ex.Message, "Error Opening File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                Throw
            End Try
            Try
                ' An analytics failure is only written to the application log, so it never
                ' interrupts document creation.
                Utilities.LogAnalyticsEvent(Utilities.AnalyticsEvent.CreatedSearchDocument, theDocument, TypeOf theDocument Is UserTemplate Or IsUserTemplate(theDocument))
            Catch ex As Exception
                My.Application.Log.WriteEntry(("Problem sending UX analytics data: " & ex.Message))
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reloads the list from both template sources with the current state and aop combo values and
    ''' the given search text; an empty string is the default search.
    ''' </summary>
    Private Sub ShowDocuments(Optional searchText As String = "")
        Cursor = Cursors.WaitCursor

        lstDocuments.Items.Clear()
        lstDocuments.BeginUpdate()
        ' Detaching the sorter keeps the ListView from re-sorting on each insert; it is reattached
        ' and applied once after all items are added.
        lstDocuments.ListViewItemSorter = Nothing
        myDocuments = Document.GetDocuments(cmbSearchOnlyState.EditValue, cmbSearchOnlyAOP.EditValue, searchText)
        myUserTemplates = UserTemplate.GetDocuments(cmbSearchOnlyState.EditValue, cmbSearchOnlyAOP.EditValue, searchText)
        ' Items are collected first and added with a single AddRange, with built-in documents
        ' ahead of user templates; the final display order comes from the sorter.
        Dim items As New List(Of ListViewItem)
        For Each aDoc As Document In myDocuments
            Dim newItem As New ListViewItem
            newItem.Tag = aDoc
            newItem.Text = aDoc.documentFileName
            ' Subitem order (state, aop, formType) must match the column order that the sorter and
            ' the Load handler's default sort column rely on.
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.state))
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.aop))
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.formType))
            items.Add(newItem)
        Next
        For Each aDoc As UserTemplate In myUserTemplates
            Dim newItem As New ListViewItem
            newItem.Tag = aDoc
            newItem.Text = aDoc.documentFileName
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.state))
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.aop))
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, aDoc.formType))
            items.Add(newItem)
        Next
        lstDocuments.Items.AddRange(items.ToArray)
        For Each col As ColumnHeader In lstDocuments.Columns
            ' With no rows, sizing to content would collapse the columns, so they are sized to
            ' their headers instead.
            If lstDocuments.Items.Count = 0 Then 'If there's no data in the list
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstDocuments.ListViewItemSorter = myListViewSorter
        lstDocuments.Sort()
        lstDocuments.EndUpdate()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Refills the state choices from the installed states and clears the selection. If the value
    ''' changes, its EditValueChanged handler rebuilds the aop list and reloads documents.
    ''' </summary>
    Private Sub RefreshStateList()
        RepositoryItemSearchOnlyState.Items.Clear()
        For Each state As String In DocumentsDB.GetInstalledStates
            RepositoryItemSearchOnlyState.Items.Add(state)
        Next
        If RepositoryItemSearchOnlyState.Items.Count > 0 Then cmbSearchOnlyState.EditValue = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the aop choices for the selected state, or all aops when no state is chosen, and
    ''' keeps the previous aop only if it is still offered.
    ''' </summary>
    Private Sub RefreshAOPList()
        Dim AOPEditValue As Object = Nothing
        If Not cmbSearchOnlyAOP.EditValue Is Nothing Then AOPEditValue = cmbSearchOnlyAOP.EditValue 'Save the AOP value so we can re-select it (if it is still present) later
        RepositoryItemSearchOnlyAOP.Items.Clear()

        If cmbSearchOnlyState.EditValue Is Nothing Then
            For Each aop As String In DocumentsDB.GetDistinctAOPs
                RepositoryItemSearchOnlyAOP.Items.Add(aop)
            Next
        Else 'Populate only those AOPs which have forms in the chosen state
            For Each aop As String In DocumentsDB.GetAOPsByState(cmbSearchOnlyState.EditValue)
                RepositoryItemSearchOnlyAOP.Items.Add(aop)
            Next
        End If
        ' When the new list is empty, the combo's EditValue is left unchanged.
        If RepositoryItemSearchOnlyAOP.Items.Count > 0 Then
            If RepositoryItemSearchOnlyAOP.Items.Contains(AOPEditValue) Then
                cmbSearchOnlyAOP.EditValue = AOPEditValue
            Else
                cmbSearchOnlyAOP.EditValue = Nothing
            End If

        End If
    End Sub

    Private Sub frmSearchDocs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The help file is expected in the program folder named by ProgramPath.
        Me.myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
        ' The default sort column is the last one, formType when the columns follow the subitem
        ' order set in ShowDocuments.
        myListViewSorter.SortColumn = lstDocuments.Columns.Count - 1
        lstDocuments.ListViewItemSorter = myListViewSorter
    End Sub
    ''' <summary>
    ''' Shared sorter whose SortColumn and Order persist across header clicks and reloads, so
    ''' ShowDocuments re-sorts by the user's last choice.
    ''' </summary>
    Private myListViewSorter As New ListViewColumnSorter
    Private Sub lstDocuments_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocuments.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Clicking the current sort column flips its direction; clicking another column changes
        ' only SortColumn and keeps the existing Order.
        If myListViewSorter.SortColumn = e.Column Then
            'Reverse the current sort direction for this column.
            If myListViewSorter.Order = SortOrder.Ascending Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            'Set the column number that is to be sorted; default to ascending. 
            myListViewSorter.SortColumn = e.Column
        End If
        'Perform the sort with these new sort options.
        lstDocuments.Sort()
    End Sub

    Private Sub lstDocuments_DoubleClick(sender As Object, e As EventArgs) Handles lstDocuments.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        OpenDocument()
    End Sub

    ''' <summary>
    ''' The combos and list are filled on Shown rather than Load, so the aop list is built after the
    ''' state list and before the first query.
    ''' </summary>
    Private Sub frmSearchDocs_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RefreshStateList() 'Populate the states
        RefreshAOPList() 'Populate the AOPs
        ShowDocuments()
    End Sub

    Private Sub btnOpenBlankDocument_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnOpenBlankDocument.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        OpenDocument()
    End Sub

    Private Sub txtSearch_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearch.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Clearing the text raises TextChanged, which reloads the list with an empty search.
        If e.Button.Kind = ButtonPredefines.Delete Then txtSearch.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Every text change queries both template sources again with the current combo filters.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ShowDocuments(txtSearch.Text)
    End Sub

    ''' <summary>
    ''' Prints the templates currently shown, in their list order, passing each item's Document or
    ''' UserTemplate object to the report as-is.
    ''' </summary>
    Private Sub btnPrintDocList_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintDocList.ItemClick
        Dim theReport As New DocListReport
        Dim theData As New ArrayList
        For Each item As ListViewItem In lstDocuments.Items
            theData.Add(item.Tag)
        Next
        theReport.DataSource = theData
        theReport.CreateDocument()

        Using frmPreview As New frmPrintPreview
            frmPreview.MyPrintControl.PrintingSystem = theReport.PrintingSystem ' Set the printing document 
            frmPreview.ShowDialog()     'Call the form to show the report 
        End Using
    End Sub
    ''' <summary>
    ''' When only one AOP is selected, apply that filter in the background and re-display the document list automatically.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmbSearchOnlyAOP_EditValueChanged(sender As Object, e As EventArgs) Handles cmbSearchOnlyAOP.EditValueChanged
        ' Passes the current search text so that changing the aop filter does not drop the search.
        ShowDocuments(txtSearch.Text)
    End Sub

    ''' <summary>
    ''' The aop list is rebuilt before the query, so an aop that does not exist in the new state is
    ''' cleared before documents are loaded.
    ''' </summary>
    Private Sub cmbSearchOnlyState_EditValueChanged(sender As Object, e As EventArgs) Handles cmbSearchOnlyState.EditValueChanged
        RefreshAOPList()
        ShowDocuments(txtSearch.Text)
    End Sub

    Private Sub RepositoryItemSearchOnlyAOP_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemSearchOnlyAOP.ButtonClick
        ' Clearing both the editor's SelectedItem and the bar combo's EditValue resets the filter,
        ' and that change raises the EditValueChanged reload.
        If e.Button.Kind = ButtonPredefines.Clear Then
            CType(sender, ComboBoxEdit).SelectedItem = Nothing
            cmbSearchOnlyAOP.EditValue = Nothing
        End If
    End Sub

    Private Sub RepositoryItemSearchOnlyState_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemSearchOnlyState.ButtonClick
        ' Clearing the state also raises cmbSearchOnlyState_EditValueChanged; the explicit
        ' RefreshAOPList call rebuilds the aop list for all states as well.
        If e.Button.Kind = ButtonPredefines.Clear Then
            CType(sender, ComboBoxEdit).SelectedItem = Nothing
            cmbSearchOnlyState.EditValue = Nothing
            RefreshAOPList()
        End If
    End Sub
End Class
