' A dialog that creates a user template from an existing document. The user picks a state, then an
' aop, then a category, and each choice refills the next combo box. Selecting an entry in a combo
' box sets index 0 on the next one, so one pick can set off every refill down the chain.
' CreateTemplate copies the selected document's file into a per-user "My Templates" folder under a
' new name, saves a UserTemplate record, opens the copy and refreshes the list. The list holds
' both Document and UserTemplate objects.
Imports System.IO
Imports BranoBexDB
Imports DevExpress.XtraEditors

Public Class dlgNewUserTemplate
    ''' <summary>
    ''' Assigned as the list's sorter in the Shown handler with column 0, so each lstDocuments.Sort
    ''' call orders items by file name.
    ''' </summary>
    Private documentListSorter As New ListViewColumnSorter
    ''' <summary>
    ''' Replaced on each RefreshDocuments call, and filled with documents and user templates alike.
    ''' </summary>
    Private m_documents As ArrayList = New ArrayList

    ''' <summary>
    ''' Checks that an item is selected, that a name is entered and that the name is unique. It then
    ''' builds the target path, copies the file, saves the record and reloads the list. Any failed
    ''' check shows a message and exits before the record is saved.
    ''' </summary>
    Private Sub CreateTemplate()
        If lstDocuments.SelectedItems.Count = 0 Then
            tipError.ToolTipIcon = ToolTipIcon.Error
            tipError.ToolTipTitle = "Selection Required"
            tipError.Show("You must select an existing document to base your template on before you can create it.", lstDocuments, 1)
            tipError.Show("You must select an existing document to base your template on before you can create it.", lstDocuments, 5000)
            Exit Sub
        End If

        ' Length is tested before trimming, so a name made only of spaces passes here and becomes
        ' empty after Trim below.
        If txtTemplateName.Text.Length = 0 Then
            tipError.ToolTipIcon = ToolTipIcon.Error
            tipError.ToolTipTitle = "Name Required"
            tipError.Show("You must enter a unique name for your template before you can create it.", txtTemplateName, 1)
            tipError.Show("You must enter a unique name for your template before you can create it.", txtTemplateName, 5000)
            Exit Sub
        End If

        ' Names are compared without regard to case, and only against the items now listed, which
        ' share the target state, aop and category. For example, " lease " matches a listed
        ' "Lease".
        For Each item As ListViewItem In lstDocuments.Items
            If CType(item.Tag, Document).documentFileName.ToLower = txtTemplateName.Text.Trim.ToLower Then
                tipError.ToolTipIcon = ToolTipIcon.Error
                tipError.ToolTipTitle = "Unique Name Required"
                tipError.Show("There is already a document with that name - please enter a unique name for your template.", txtTemplateName, 1)
                tipError.Show("There is already a document with that name - please enter a unique name for your template.", txtTemplateName, 5000)
                Exit Sub
            End If
        Next

        ' The new record copies all the source metadata shown here, and only the file name
        ' differs.
        Dim newDoc As New UserTemplate
        Dim sourceDocument As Document = lstDocuments.SelectedItems(0).Tag

        newDoc.aop = sourceDocument.aop
        newDoc.fileType = sourceDocument.fileType
        newDoc.formType = sourceDocument.formType
        newDoc.message = sourceDocument.message
        newDoc.pc = sourceDocument.pc
        newDoc.showMessage = sourceDocument.showMessage
        newDoc.state = sourceDocument.state
        newDoc.documentFileName = txtTemplateName.Text.Trim

        ' Source layout is DocumentsPath\state\aop\formType\name.fileType, for example
        ' DocumentsPath\S\A\F\Lease.docx.
        Dim sourceFilePath As String = Path.Combine(My.Settings.DocumentsPath, sourceDocument.state)
        sourceFilePath = Path.Combine(sourceFilePath, sourceDocument.aop)
        sourceFilePath = Path.Combine(sourceFilePath, sourceDocument.formType)
        sourceFilePath = Path.Combine(sourceFilePath, sourceDocument.documentFileName & "." & sourceDocument.fileType)

        Dim newFilePath As String
        ' A DirectoryNotFoundException falls back to the application data folder without the
        ' product subfolder. Any other error aborts.
        Try
            newFilePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            newFilePath = Path.Combine(newFilePath, "BranoBex Document Software")
        Catch ex As DirectoryNotFoundException
            newFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the folder where the template files are located - perhaps the folder has been moved or deleted?", "Template Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


        ' The target mirrors the source hierarchy under "My Templates", and the folder is created
        ' when it is missing.
        newFilePath = Path.Combine(newFilePath, "My Templates")
        newFilePath = Path.Combine(newFilePath, newDoc.state)
        newFilePath = Path.Combine(newFilePath, newDoc.aop)
        newFilePath = Path.Combine(newFilePath, newDoc.formType)
        If Not My.Computer.FileSystem.DirectoryExists(newFilePath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(newFilePath)
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the folder for your template file - the specific error was: " & ex.Message, "Can't Create User Template Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If

        newFilePath = Path.Combine(newFilePath, newDoc.documentFileName & "." & newDoc.fileType)

        ' This check runs after the target folder is created, so a missing source can leave an
        ' empty folder behind.
        If Not My.Computer.FileSystem.FileExists(sourceFilePath) Then
            XtraMessageBox.Show("The original template file '" & sourceDocument.documentFileName & "' could not be found." & vbCrLf & vbCrLf & _
                            "If you have re-installed " & My.Application.Info.ProductName & " then your template file may not have been installed." & vbCrLf & _
                            My.Application.Info.ProductName & " cannot create a user template based on this file.", "Original Template File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            ' Overwrite is set to True, so a file already at the target path is replaced.
            My.Computer.FileSystem.CopyFile(sourceFilePath, newFilePath, True)
        Catch ex As PathTooLongException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file because the resulting file name is too long.", "Path Too Long", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As IOException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file due to an error: " & ex.Message, "Error Copying File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As UnauthorizedAccessException
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not create the file because you do not have permission to write to that folder.", "Unauthorized Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            ' Errors other than the three above are rethrown to the click handler.
            Throw
        End Try

        ' The record is saved only after the file has been copied, so an exit above leaves no
        ' record behind.
        newDoc.Save()

        ' Starting a process on the file path opens the copy in the application associated with
        ' its file type.
        Process.Start(newFilePath)

        ' Reloading picks up the new template and clears the name box.
        RefreshDocuments()
    End Sub

    ''' <summary>
    ''' Fills the aop list for the selected state from DocumentsDB. Selecting the first entry fires
    ''' cmbAOP_SelectedIndexChanged, which refills the categories.
    ''' </summary>
    Private Sub RefreshAOPs()
        If cmbState.SelectedItem Is Nothing Then
            Exit Sub
        End If

        cmbAOP.Properties.Items.BeginUpdate()
        cmbAOP.Properties.Items.Clear()
        cmbAOP.Properties.Items.AddRange(DocumentsDB.GetAOPsByState(CStr(cmbState.SelectedItem)).ToArray())

        cmbAOP.Properties.Items.EndUpdate()

        If cmbAOP.Properties.Items.Count > 0 Then cmbAOP.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Categories come from the subfolder names on disk under DocumentsPath\state\aop, not from the
    ''' database.
    ''' </summary>
    Private Sub RefreshCategories()
        If (cmbState.SelectedItem Is Nothing OrElse cmbAOP.SelectedItem Is Nothing) Then Exit Sub

        cmbCategories.Properties.Items.BeginUpdate()
        cmbCategories.Properties.Items.Clear()

        Dim targetPath As String = Path.Combine(My.Settings.DocumentsPath, CType(cmbState.SelectedItem, String))
        targetPath = Path.Combine(targetPath, CType(cmbAOP.SelectedItem, String))

        For Each categoryPath As String In My.Computer.FileSystem.GetDirectories(targetPath)
            Dim di As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(categoryPath)

            cmbCategories.Properties.Items.Add(di.Name)
        Next

        cmbCategories.Properties.Items.EndUpdate()

        ' Selecting the first category triggers RefreshDocuments.
        If cmbCategories.Properties.Items.Count > 0 Then cmbCategories.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Needs all three selections. Every document and user template is loaded with empty filter
    ''' arguments, then filtered in memory by the selected state, aop and category.
    ''' </summary>
    Private Sub RefreshDocuments()
        If (cmbState.SelectedItem Is Nothing OrElse cmbAOP.SelectedItem Is Nothing OrElse cmbCategories.SelectedItem Is Nothing) Then Exit Sub

        ' Cleared so that a name suggested for an earlier selection is not kept.
        txtTemplateName.Text = String.Empty

        m_documents = Document.GetDocuments("", "", "")
        m_documents.AddRange(UserTemplate.GetDocuments("", "", ""))

        Dim targetPath As String = Path.Combine(Path.Combine(Path.Combine(My.Settings.DocumentsPath, CType(cmbState.SelectedItem, String)), CType(cmbAOP.SelectedItem, String)), CType(cmbCategories.SelectedItem, String))

        lstDocuments.BeginUpdate()
        lstDocuments.Items.Clear()

        Dim viewItems As New List(Of ListViewItem)
        For Each d As Document In m_documents
            If d.state = cmbState.SelectedItem And d.aop = cmbAOP.SelectedItem And d.formType = cmbCategories.SelectedItem Then
                Dim newItem As New ListViewItem
                newItem.Tag = d
                newItem.Text = d.documentFileName

                viewItems.Add(newItem)
            End If
        Next
        lstDocuments.Items.AddRange(viewItems.ToArray)

        ' An empty list sizes its columns to the headers so they stay readable; otherwise the
        ' columns fit their content.
        For Each colHead As ColumnHeader In lstDocuments.Columns
            If lstDocuments.Items.Count = 0 Then
                colHead.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHead.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstDocuments.Sort()
        lstDocuments.EndUpdate()

    End Sub

    Private Sub dlgNewUserTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Points the help provider at the help file in the program folder.
        myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub dlgNewUserTemplate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The sorter is set before any items load, so the first list is already sorted.
        documentListSorter.SortColumn = 0
        lstDocuments.ListViewItemSorter = documentListSorter
        cmbState.Properties.Items.AddRange(DocumentsDB.GetInstalledStates().ToArray)
        ' Only a single installed state is selected automatically, which starts the whole cascade.
        ' With several states, nothing loads until the user picks one.
        If cmbState.Properties.Items.Count = 1 Then cmbState.SelectedIndex = 0
    End Sub

    Private Sub lstDocuments_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDocuments.SelectedIndexChanged
        If lstDocuments.SelectedItems.Count = 0 Then Exit Sub

        Dim selectedDoc As Document = lstDocuments.SelectedItems(0).Tag
        ' Suggests a name based on the source, for example "Lease" becomes "Lease (Customized)".
        ' The suggestion still has to pass the uniqueness check.
        txtTemplateName.Text = selectedDoc.documentFileName & " (Customized)"
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Logs the handler's method name together with the form name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.Close()
    End Sub

    Private Sub btnCreateTemplate_Click(sender As Object, e As EventArgs) Handles btnCreateTemplate.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        CreateTemplate()
    End Sub

    Private Sub cmbAOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAOP.SelectedIndexChanged
        RefreshCategories()
    End Sub

    Private Sub cmbCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategories.SelectedIndexChanged
        RefreshDocuments()
    End Sub

    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged
        RefreshAOPs()
    End Sub
End Class
