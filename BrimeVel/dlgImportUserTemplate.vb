Imports System.IO
Imports DevExpress.XtraEditors
Imports BranoBexDB

''' <summary>
''' Dialog that files a user's template under a state, area of law and category. The caller must put
''' the source file path in Tag before showing it. The result is OK only after the file has been
''' copied.
''' </summary>
Public Class dlgImportUserTemplate

#Region "Private Methods"

    ''' <summary>
    ''' Imports a new custom user template into BranoBex
    ''' </summary>
    ''' <remarks>Called by btnCreateTemplate_Click</remarks>
    Private Sub ImportTemplate()
        'Requires: That the user has selected a template type, state, and area of law from their respective comboboxes
        'Modifies: Saves the template metadata. Copies the selected file to the appropriate folder under User Documents/BranoBex Document Software/My Templates
        'Effects: Closes the dialog with a result of OK if the template was imported

        'Make sure the user selected an entry in all three combo boxes
        If cmbState.SelectedItem Is Nothing Then
            tipError.ToolTipTitle = "State Required"
            ' The second call keeps the balloon on screen for five seconds.
            tipError.Show("You must select a state in order to import a user template.", cmbState, 1)
            tipError.Show("You must select a state in order to import a user template.", cmbState, 5000)
            Exit Sub
        End If

        If cmbAOP.SelectedItem Is Nothing Then
            tipError.ToolTipTitle = "Area of Law Required"
            tipError.Show("You must select an area of law in order to import a user template.", cmbAOP, 1)
            tipError.Show("You must select an area of law in order to import a user template.", cmbAOP, 5000)
            Exit Sub
        End If

        If cmbCategories.SelectedItem Is Nothing Then
            tipError.ToolTipTitle = "Category Required"
            tipError.Show("You must select a category in order to import a user template.", cmbCategories, 1)
            tipError.Show("You must select a category in order to import a user template.", cmbCategories, 5000)
            Exit Sub
        End If

        Dim newUserTemplate As New UserTemplate
        ' Tag holds the full path of the file being imported. CStr turns a missing Tag into an
        ' empty string, and GetFileInfo then fails.
        Dim filepath As String = CStr(Tag)
        Dim templateFile As FileInfo = My.Computer.FileSystem.GetFileInfo(filepath)
        'Set the state, area of law, and category metadata; it is saved after the copy below
        With newUserTemplate
            .aop = cmbAOP.SelectedItem
            ' Stores the extension without its dot. For example, ".docx" becomes "docx".
            .fileType = templateFile.Extension.Replace(".", "")
            .formType = cmbCategories.SelectedItem
            .state = cmbState.SelectedItem
            ' Strips the extension to get the stored name. For example, "Lease.docx" becomes
            ' "Lease".
            .documentFileName = templateFile.Name.Replace(templateFile.Extension, "")
        End With

        'Try to find the templates directory in the user's Documents folder
        Dim newFilePath As String
        Try
            newFilePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            newFilePath = Path.Combine(newFilePath, "BranoBex Document Software")
        Catch s As DirectoryNotFoundException
            'If the Documents folder doesn't exist for some reason, get the path under roaming
            newFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?",
                                "Template Folder Not Found",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        End Try

        'Build the full new file path
        newFilePath = Path.Combine(newFilePath, "My Templates")
        newFilePath = Path.Combine(newFilePath, newUserTemplate.state)
        newFilePath = Path.Combine(newFilePath, newUserTemplate.aop)
        newFilePath = Path.Combine(newFilePath, newUserTemplate.formType)
        newFilePath = Path.Combine(newFilePath, templateFile.Name)
        'Copy the new file to the custom user template directory
        If My.Computer.FileSystem.FileExists(newFilePath) Then
            ' Answering No leaves the dialog open with the same selections, so the user can pick
            ' another category.
            If XtraMessageBox.Show("A custom user template with that file name already exists. Do you want to replace it?",
                                   "File Already Exists",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If
        Try
            ' With OnlyErrorDialogs and ThrowException, cancelling a Windows error dialog raises
            ' OperationCanceledException, which is caught below and ends the import quietly.
            FileIO.FileSystem.CopyFile(filepath, newFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.ThrowException)
        Catch pathEx As PathTooLongException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file because the resulting file name is too long.",
                                "Path Too Long",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        Catch ioEx As IOException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file due to an error: " & ioEx.Message,
                                "Error Copying File",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        Catch unaEx As UnauthorizedAccessException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file because you do not have permission to write to that folder.",
                                "Unauthorized Access Error",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        Catch c As OperationCanceledException
            Exit Sub
        Catch ex As Exception
            ' Other errors are rethrown unchanged, before the metadata is saved.
            Throw
        End Try

        ' The metadata is saved only after the copy, so no early exit above leaves a record without
        ' its file.
        newUserTemplate.Save()

        'Dismiss the dialog with a result of OK if the document was successfully imported
        DialogResult = DialogResult.OK

        ' Every early exit above leaves the result unset and the dialog open, so OK only ever
        ' follows a completed copy.
        Close()

    End Sub

    Private Sub RefreshAOPs()

        'Requires: A state is selected in the state combobox
        'Modifies: Adds areas of law to the cmbAOPs combobox
        'Effects: Refreshes the cmbAOPs combobox by rescanning the available areas of law. Called upon modification of the cmbState selected index.

        If cmbState.SelectedItem Is Nothing = False Then
            cmbAOP.Properties.Items.BeginUpdate()
            cmbAOP.Properties.Items.Clear()
            cmbAOP.Properties.Items.AddRange(DocumentsDB.GetAOPsByState(cmbState.SelectedItem).ToArray())
            cmbAOP.Properties.Items.EndUpdate()
            If cmbAOP.Properties.Items.Count > 0 Then
                ' Selecting the first entry raises cmbAOP.SelectedIndexChanged, which refreshes
                ' the categories. Changing the state therefore cascades down to both lists.
                cmbAOP.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub RefreshCategories()

        'Requires: A state is selected in the cmbStates combobox
        'Modifies: Adds available categories to the cmbCategories combobox
        'Effects: Refreshes the cmbCategories combobox based on the selected state and area of law

        If cmbState.SelectedItem Is Nothing = False AndAlso cmbAOP.SelectedItem Is Nothing = False Then
            cmbCategories.Properties.Items.BeginUpdate()
            cmbCategories.Properties.Items.Clear()

            ' Categories come from subfolder names on disk, not from the database. Each area of
            ' law returned for a state needs a matching folder under DocumentsPath, or
            ' GetDirectories throws.
            Dim filepath As String = Path.Combine(My.Settings.DocumentsPath, cmbState.SelectedItem)
            filepath = Path.Combine(filepath, cmbAOP.SelectedItem)

            For Each directory As String In My.Computer.FileSystem.GetDirectories(filepath)
                Dim dirinfo As System.IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(directory)
                cmbCategories.Properties.Items.Add(dirinfo.Name)
            Next
            cmbCategories.Properties.Items.EndUpdate()
            If cmbCategories.Properties.Items.Count > 0 Then
                Me.cmbCategories.SelectedIndex = 0
            End If
        End If

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub dlgImportUserTemplate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Requires: Nothing
        'Modifies: Adds values to the cmbState combobox, set to the first value if there's only one entry
        'Effects: Adds installed states to cmbStates when the dialog is shown

        'Get the list of installed states
        cmbState.Properties.Items.AddRange(DocumentsDB.GetInstalledStates.ToArray())
        'Set the selected index to 0 if there's only one state
        If cmbState.Properties.Items.Count = 1 Then
            ' With two or more states nothing is preselected, so the area of law and category
            ' lists stay empty until the user picks a state.
            cmbState.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        'Requires: Nothing
        'Modifies: Nothing
        'Effects: Dismisses the form when the user clicks the Cancel button

        'Log a UX event
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name,
                   Me.Name)

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnCreateTemplate_Click(sender As System.Object, e As System.EventArgs) Handles btnImportTemplate.Click
        'Requires: Nothing
        'Modifies: Nothing
        'Effects: Imports the selected template

        'Log a UX event
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name,
                   Me.Name)

        ImportTemplate()

    End Sub

    Private Sub cmbAOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAOP.SelectedIndexChanged
        'Requires: Nothing
        'Modifies: Calls RefreshCategories()
        'Effects: Refreshes the list of available categories based on the selected state and area of law

        RefreshCategories()

    End Sub

    ''' <summary>
    ''' This handler starts the cascade that refills both the area of law and category lists.
    ''' </summary>
    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged
        'Requires: Nothing
        'Modifies: Calls RefreshAOPs() 
        'Effects: Refreshes the list of available areas of law based on the selected state

        RefreshAOPs()

    End Sub

#End Region

End Class
