' Shows the user's template files in a sortable list and lets the user create, open, delete,
' import and export them. Each list item keeps its UserTemplate in Tag, and edit, delete and
' export act on the first selected item only. Edit and export both rebuild the file's path from
' the documents folder, "My Templates", the template's state, aop and formType folders, and its
' documentFileName plus fileType. The list is filled when the form is first shown and is refilled
' after a create or a successful import, while delete removes just the one item. Load must assign
' the sorter before any refresh calls Sort.
Imports BranoBexDB
Imports System.IO
Imports DevExpress.XtraEditors
Public Class frmUserTemplates
    ''' <summary>
    ''' Sort state shared by Load, which starts on column 0, ColumnClick, which changes the column
    ''' or direction, and RefreshUserTemplates, which re-sorts with it.
    ''' </summary>
    Private m_listViewSorter As New ListViewColumnSorter

    ''' <summary>
    ''' Blocks creation when the product is not activated, otherwise runs the new-template dialog
    ''' and reloads the list.
    ''' </summary>
    Private Sub NewTemplate()
        If Not validproduct Then
            XtraMessageBox.Show("Unable to create a new user template because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & vbCrLf & "To activate the license for " & My.Application.Info.ProductName & ", click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The dialog result is ignored, so the list is reloaded even when the user cancels.
        Using frmNewTemplate As New dlgNewUserTemplate
            frmNewTemplate.ShowDialog()
        End Using
        RefreshUserTemplates()
    End Sub

    ''' <summary>
    ''' Opens the selected template's file in the program the shell associates with it, after the
    ''' same activation check as creation.
    ''' </summary>
    Private Sub EditTemplate()
        If Not validproduct Then
            XtraMessageBox.Show("Unable to edit the user template because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & vbCrLf & "To activate the license for " & My.Application.Info.ProductName & ", click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' With nothing selected there is no template to open, so the method quietly returns.
        If lstUserTemplates.SelectedItems.Count = 0 Then Exit Sub
        Dim Template As UserTemplate = CType(lstUserTemplates.SelectedItems(0).Tag, UserTemplate)
        Dim fullPath As String
        Try
            fullPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            fullPath = IO.Path.Combine(fullPath, "BranoBex Document Software")
        Catch ex As IO.DirectoryNotFoundException
            ' This fallback uses the application data folder directly, without the "BranoBex
            ' Document Software" subfolder.
            fullPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            ' Any failure other than a missing documents folder stops the edit, because no base
            ' folder is known.
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' For a template with state "X", aop "Y", formType "Z", documentFileName "Lease" and
        ' fileType "doc", the path becomes ...\My Templates\X\Y\Z\Lease.doc.
        fullPath = Path.Combine(fullPath, "My Templates")
        fullPath = Path.Combine(fullPath, Template.state)
        fullPath = Path.Combine(fullPath, Template.aop)
        fullPath = Path.Combine(fullPath, Template.formType)
        fullPath = Path.Combine(fullPath, Template.documentFileName & "." & Template.fileType)
        ' The list comes from stored records, so the file itself may be gone; checking first gives
        ' a clear message instead of an exception from Process.Start.
        If Not My.Computer.FileSystem.FileExists(fullPath) Then
            XtraMessageBox.Show("The selected template file could not be found. The template file is missing from the disk.", "Template File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Passing a document path rather than a program lets the shell pick the application
        ' registered for the .doc or .xls extension.
        Process.Start(fullPath)
    End Sub

    ''' <summary>
    ''' Deletes the selected template only after the confirmation dialog returns Yes.
    ''' </summary>
    Private Sub DeleteTemplate()
        If lstUserTemplates.SelectedItems.Count = 0 Then Exit Sub
        Using frmConfirmDelete As New dlgConfirmDelete
            If frmConfirmDelete.ShowDialog = Windows.Forms.DialogResult.Yes Then
                ' The stored template is deleted before the list item is removed, so if Delete
                ' throws, the item stays visible and the list still matches what is stored.
                CType(lstUserTemplates.SelectedItems(0).Tag, UserTemplate).Delete()
                lstUserTemplates.Items.Remove(lstUserTemplates.SelectedItems(0))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Lets the user pick one .doc or .xls file and hands it to the import dialog, which does the
    ''' actual import.
    ''' </summary>
    Private Sub ImportTemplate()
        Dim fileName As String
        Using dlgSelectTemplate As New XtraOpenFileDialog
            dlgSelectTemplate.CheckPathExists = True
            dlgSelectTemplate.Filter = "BranoBex User Template Files (*.doc, *.xls)|*.doc;*.xls"
            Try
                dlgSelectTemplate.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Catch ex As IO.DirectoryNotFoundException
                dlgSelectTemplate.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            Catch ex As Exception
                ' Any other error from the special-folder lookup is passed on unchanged to the
                ' caller.
                Throw
            End Try
            dlgSelectTemplate.Multiselect = False
            dlgSelectTemplate.Title = "Import User Template"
            ' Cancelling the file picker ends the import before the import dialog is ever created.
            If dlgSelectTemplate.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlgSelectTemplate.FileName
        End Using

        Using dlgImportUT As New dlgImportUserTemplate
            ' The chosen file's full path travels to the import dialog through its Tag property.
            dlgImportUT.Tag = fileName
            ' Only an OK result counts as a finished import, so the list is reloaded only then.
            If dlgImportUT.ShowDialog = Windows.Forms.DialogResult.OK Then
                RefreshUserTemplates() 'The import was successful, refresh the list of user templates in the listview
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies the selected template's file to a folder the user picks, overwriting an existing file
    ''' there only after the user agrees.
    ''' </summary>
    Private Sub ExportTemplate()
        If lstUserTemplates.SelectedItems.Count = 0 Then Exit Sub
        Dim Template As UserTemplate = CType(lstUserTemplates.SelectedItems(0).Tag, UserTemplate)
        Dim fullPath As String
        Try
            fullPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            fullPath = IO.Path.Combine(fullPath, "BranoBex Document Software")
        Catch ex As IO.DirectoryNotFoundException
            fullPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        fullPath = Path.Combine(fullPath, "My Templates")
        fullPath = Path.Combine(fullPath, Template.state)
        fullPath = Path.Combine(fullPath, Template.aop)
        fullPath = Path.Combine(fullPath, Template.formType)
        fullPath = Path.Combine(fullPath, Template.documentFileName & "." & Template.fileType)
        ' GetFileInfo does not require the file to exist; only the file name is taken from it for
        ' the destination.
        Dim fileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fullPath)
        Dim selDir As String
        Using browseDialog As New FolderBrowserDialog
            Try
                browseDialog.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Catch ex As IO.DirectoryNotFoundException
                browseDialog.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            Catch ex As Exception
                Throw
            End Try
            browseDialog.ShowNewFolderButton = True
            browseDialog.Description = "Choose a folder to export this template to."
            If browseDialog.ShowDialog <> DialogResult.OK Then Exit Sub
            ' For a chosen folder C:\Out and a source named Lease.doc, the destination is
            ' C:\Out\Lease.doc.
            selDir = IO.Path.Combine(browseDialog.SelectedPath, fileInfo.Name)
        End Using
        ' OrElse means the replace question is asked only when the destination already exists;
        ' answering No skips the copy and the success message.
        If Not My.Computer.FileSystem.FileExists(selDir) OrElse XtraMessageBox.Show("A custom user template with that file name already exists. Do you want to replace it?", "File Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' OnlyErrorDialogs lets the shell show only its error dialogs, and ThrowException
                ' turns a user cancel into an OperationCanceledException.
                FileIO.FileSystem.CopyFile(fullPath, selDir, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            Catch ex As OperationCanceledException
                ' A cancelled copy is not an error, so the method ends without a message.
                Exit Sub
            Catch ex As IO.PathTooLongException
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not export the template because the resulting file name is too long.", "Path Too Long", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As IO.IOException
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not export the template due to an error: " & ex.Message, "Error Copying File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As UnauthorizedAccessException
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not export the template because you do not have permission to write to that folder.", "Unauthorized Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As Exception
                ' Errors not handled above are passed on to the caller.
                Throw
            End Try

            Dim fileInfo2 As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(selDir)
            Try
                ' The copy keeps the source's file attributes, so the Hidden flag is cleared to
                ' leave the exported file visible; all other attributes are kept.
                fileInfo2.Attributes = fileInfo2.Attributes And Not IO.FileAttributes.Hidden
            Catch ex As System.Security.SecurityException
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not change the attributes of the template you exported because you do not have permission to change the attributes of the file. Contact your computer administrator and make sure that you have permission to read, write, and change the files in the directory where you exported the template.", "Error Changing File Attributes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As Exception
                Throw
            End Try

            ' Reached only when the copy and the attribute change both succeeded.
            XtraMessageBox.Show("User Template successfully exported to '" & selDir & ".'", "Export Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from UserTemplate.GetDocuments, called with three empty strings, showing
    ''' name, state, aop and formType columns and keeping each UserTemplate in its item's Tag.
    ''' </summary>
    Private Sub RefreshUserTemplates()
        Dim userTemplates As New ArrayList
        userTemplates = UserTemplate.GetDocuments("", "", "")
        ' Items are collected first and added in one AddRange inside BeginUpdate/EndUpdate, so the
        ' list redraws once rather than once per template.
        Dim utLVItems As New List(Of ListViewItem)
        Me.Cursor = Cursors.WaitCursor
        lstUserTemplates.BeginUpdate()
        lstUserTemplates.Items.Clear()
        For Each thisDoc As UserTemplate In userTemplates
            Dim lvi As New ListViewItem
            lvi.Tag = thisDoc
            lvi.Text = thisDoc.documentFileName
            lvi.SubItems.Add(New Windows.Forms.ListViewItem.ListViewSubItem(lvi, thisDoc.state))
            lvi.SubItems.Add(New Windows.Forms.ListViewItem.ListViewSubItem(lvi, thisDoc.aop))
            lvi.SubItems.Add(New Windows.Forms.ListViewItem.ListViewSubItem(lvi, thisDoc.formType))
            utLVItems.Add(lvi)
        Next
        lstUserTemplates.Items.AddRange(utLVItems.ToArray)
        ' An empty list has no content to measure, so columns are sized to their headers;
        ' otherwise they fit the widest cell.
        For Each column As ColumnHeader In lstUserTemplates.Columns
            If lstUserTemplates.Items.Count = 0 Then
                column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Re-sorting after the refill keeps the column and direction the user last chose.
        lstUserTemplates.Sort()
        lstUserTemplates.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the window state and size for the next time the form opens.
    ''' </summary>
    Private Sub frmUserTemplates_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A minimized state is never saved, so the form never reopens minimized.
        If Me.WindowState <> FormWindowState.Minimized Then My.Settings.UserTemplateWindowState = Me.WindowState
        ' Size is saved only in the normal state, so the maximized bounds never replace the user's
        ' restored size.
        If Me.WindowState <> FormWindowState.Maximized And Me.WindowState <> FormWindowState.Minimized Then My.Settings.UserTemplateWindowSize = Me.Size
        My.Settings.Save()
    End Sub

    Private Sub frmUserTemplates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

        ' The saved size is used only when not maximized and only when one was stored; an empty
        ' size leaves the designer size.
        Me.WindowState = My.Settings.UserTemplateWindowState
        If Me.WindowState <> FormWindowState.Maximized Then
            If Not My.Settings.UserTemplateWindowSize.IsEmpty Then Me.Size = My.Settings.UserTemplateWindowSize
        End If

        ' The column is set before the sorter is assigned, because assigning ListViewItemSorter
        ' sorts the list at once.
        m_listViewSorter.SortColumn = 0
        lstUserTemplates.ListViewItemSorter = m_listViewSorter
    End Sub

    ''' <summary>
    ''' Clicking the current sort column flips its direction; clicking another column switches to it
    ''' and keeps the current direction.
    ''' </summary>
    Private Sub lstUserTemplates_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstUserTemplates.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine whether the column is the same as the last column clicked.
        If m_listViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If m_listViewSorter.Order = SortOrder.Ascending Then
                m_listViewSorter.Order = SortOrder.Descending
            Else
                m_listViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            m_listViewSorter.SortColumn = e.Column
        End If
        ' Perform the sort with these new sort options.
        lstUserTemplates.Sort()
    End Sub

    Private Sub lstUserTemplates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUserTemplates.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditTemplate()
    End Sub

    ''' <summary>
    ''' Edit and export need a selected item, and delete also stays off while working offline so
    ''' this handler cannot undo what Shown disabled.
    ''' </summary>
    Private Sub lstUserTemplates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUserTemplates.SelectedIndexChanged
        If lstUserTemplates.SelectedItems.Count = 0 Then
            btnEditTemplate.Enabled = False
            btnDeleteTemplate.Enabled = False
            btnExportTemplate.Enabled = False
        Else
            btnEditTemplate.Enabled = True
            btnDeleteTemplate.Enabled = Not My.Settings.WorkOffline
            btnExportTemplate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loading happens here rather than in Load so the window is already visible while the wait
    ''' cursor shows.
    ''' </summary>
    Private Sub frmUserTemplates_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        RefreshUserTemplates()
        ' Working offline turns off every action that changes stored templates: create, import and
        ' both delete commands.
        If My.Settings.WorkOffline Then
            btnNewTemplate.Enabled = False
            btnDeleteTemplate.Enabled = False
            DeleteToolStripMenuItem.Enabled = False
            btnImportTemplate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each handler below logs its own method name and the form name, then hands off to the
    ''' matching action method.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteTemplate()
    End Sub

    Private Sub EditTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTemplateToolStripMenuItem.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditTemplate()
    End Sub

    Private Sub btnNewTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewTemplate.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        NewTemplate()
    End Sub

    Private Sub btnEditTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditTemplate.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditTemplate()
    End Sub

    Private Sub btnDeleteTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteTemplate.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteTemplate()
    End Sub
    ''' <summary>
    ''' Export has no activation or offline check of its own; its button is enabled purely by
    ''' selection.
    ''' </summary>
    Private Sub btnExportTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportTemplate.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ExportTemplate()
    End Sub

    Private Sub btnImportTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportTemplate.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ImportTemplate()
    End Sub
End Class
