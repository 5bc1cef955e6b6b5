' Handles the user events of the case navigator form: restoring layout, sort and filter settings
' at startup, clicks and keys on the case list and ribbon, a search box that filters the list,
' exporting all parties to CSV, and the linked state and AOP pickers. Most handlers log the event
' through LogUXEvent and then call form methods such as WorkCase, EditCase, DeleteCase,
' CaseListRefresh and UpdateRibbonStatus. State shared between handlers lives in My.Settings (sort
' column and order, the inactive-case toggle, the last state and AOP choice) and in
' myListViewSorter, which Shown attaches to lstCases before the first refresh. The search box, the
' show-inactive toggle and the show-only combo each end in CaseListRefresh, passing either the
' search text or an empty string.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports BranoBexDB
Imports System.Windows.Forms.ListView

Partial Friend Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Declarations"

#End Region

#Region "Form Initialization"

    Private Sub frmNav_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btnShowInactiveCases.Down = My.Settings.ShowInactiveCases

        ' A layout file that is corrupt or unreadable is only logged, so the form still opens with
        ' its designer layout; if no file exists in the user's application data folder, the
        ' restore is skipped.
        Try
            If My.Computer.FileSystem.FileExists(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "CasesLayout.xml")) Then
                CasesLayout.RestoreLayoutFromXml(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "CasesLayout.xml"))
            End If
        Catch eX As Exception
            My.Application.Log.WriteEntry("Unable to load Cases window layout")
            My.Application.Log.WriteException(eX)
        End Try

        ' The sorter gets its saved column and order and is attached before CaseListRefresh, so
        ' the first fill of the list already appears in the order the user last chose.
        myListViewSorter.SortColumn = My.Settings.CaseSortColumn
        myListViewSorter.Order = My.Settings.CaseSortOrder
        lstCases.ListViewItemSorter = myListViewSorter
        CaseListRefresh("")
        UpdateRibbonStatus()

        ' In offline mode, creating, editing and deleting are disabled on the ribbon and the
        ' context menu, while working on a case and viewing its info stay available.
        If My.Settings.WorkOffline = True Then
            btnNewCase.Enabled = False
            btnEditCase.Enabled = False
            btnDeleteCase.Enabled = False

            EditCaseToolStripMenuItem.Enabled = False
            DeleteCaseToolStripMenuItem.Enabled = False
        End If

    End Sub

#End Region

#Region "Listview Control"

    ''' <summary>
    ''' Clicking the sorted column flips its order, and clicking another column keeps the current
    ''' order. Example: column 2 ascending, click 2 gives column 2 descending, then click 3 gives
    ''' column 3 still descending. Both values are saved so the next Shown restores them.
    ''' </summary>
    Private Sub lstCases_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstCases.ColumnClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If Me.myListViewSorter.SortColumn = e.Column Then
            If Me.myListViewSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                Me.myListViewSorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                Me.myListViewSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            Me.myListViewSorter.SortColumn = e.Column
        End If

        ' After the If, SortColumn always equals e.Column, so saving e.Column stores the same
        ' column the sorter now uses.
        My.Settings.CaseSortColumn = e.Column
        My.Settings.CaseSortOrder = myListViewSorter.Order

        Me.lstCases.Sort()
    End Sub

    ''' <summary>
    ''' A double-click does the same as the Work On Case menu item and ribbon button.
    ''' </summary>
    Private Sub lstCases_DoubleClick(sender As Object, e As System.EventArgs) Handles lstCases.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        WorkCase()
    End Sub

    Private Sub WorkOnCaseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles WorkOnCaseToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        WorkCase()
    End Sub

    Private Sub EditCaseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EditCaseToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditCase()
    End Sub

    Private Sub DeleteCaseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DeleteCaseToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteCase()
    End Sub

    ''' <summary>
    ''' Delete and Enter only act when neither Ctrl nor Alt is held (Shift is allowed), and F5
    ''' refreshes with any modifiers. F5 passes an empty filter even when the search box has text,
    ''' and these key actions are not passed to LogUXEvent the way clicks are.
    ''' </summary>
    Private Sub lstCases_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstCases.KeyUp
        If e.KeyCode = Keys.Delete And (Not e.Control And Not e.Alt) Then
            DeleteCase()
        ElseIf e.KeyCode = Keys.Enter And (Not e.Control And Not e.Alt) Then
            WorkCase()
        ElseIf e.KeyCode = Keys.F5 Then
            CaseListRefresh("")
        End If
    End Sub

    Private Sub CaseInformationToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CaseInformationToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ShowCaseInfo()
    End Sub

    Private Sub CaseNotesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CaseNotesToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ShowCaseNotes()
    End Sub

    Private Sub txtSearch_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtSearch.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Only the Delete (clear) button does anything here, and a click on the Search glyph is
        ' ignored. Clearing empties the text, swaps the buttons back to the Search glyph and
        ' reloads the unfiltered list.
        If e.Button.Kind = ButtonPredefines.Delete Then
            txtSearch.EditValue = Nothing

            For Each b As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
                If b.Kind = ButtonPredefines.Delete Then
                    b.Visible = False
                End If
                If b.Kind = ButtonPredefines.Search Then
                    b.Visible = True
                End If
            Next

            CaseListRefresh("")
        End If
    End Sub

    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        ' The list is refiltered on every change of text, so typing "Sm" refreshes twice, first
        ' with "S" and then with "Sm". While text is present, the clear button is shown in place
        ' of the search glyph.
        If txtSearch.Text.Length > 0 Then
            For Each b As EditorButton In txtSearch.Properties.Buttons
                If b.Kind = ButtonPredefines.Delete Then
                    b.Visible = True
                End If
                If b.Kind = ButtonPredefines.Search Then
                    b.Visible = False
                End If
            Next
            CaseListRefresh(txtSearch.Text)
        Else
            ' Empty text is reset to Nothing so the editor holds no value, and the buttons return
            ' to the idle search state before the full list is reloaded.
            txtSearch.EditValue = Nothing

            For Each b As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
                If b.Kind = ButtonPredefines.Delete Then
                    b.Visible = False
                End If
                If b.Kind = ButtonPredefines.Search Then
                    b.Visible = True
                End If
            Next

            CaseListRefresh("")
        End If

    End Sub

#End Region

#Region "Toolbar Buttons"

    Private Sub AllCasesListToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AllCasesListToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        PrintCaseList()
    End Sub

    Private Sub SelectedCaseDetailsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SelectedCaseDetailsToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        PrintCaseDetails()
    End Sub

    Private Sub btnEditCase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditCase.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditCase()
    End Sub

    Private Sub mnuPrintAllCases_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrintAllCases.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        PrintCaseList()
    End Sub

    Private Sub btnWorkOnCase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWorkOnCase.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        WorkCase()
    End Sub

    ''' <summary>
    ''' The toggle is persisted first and the list is then reloaded. The reload passes an empty
    ''' search string whatever the search box holds.
    ''' </summary>
    Private Sub btnShowInactiveCases_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnShowInactiveCases.DownChanged
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        My.Settings.ShowInactiveCases = btnShowInactiveCases.Down
        CaseListRefresh("")
    End Sub

    ''' <summary>
    ''' Both the bar item and its repository editor are wired up, so a change made through either
    ''' one reloads the list.
    ''' </summary>
    Private Sub cmbShowOnly_EditValueChanged(sender As Object, e As EventArgs) Handles cmbShowOnly.EditValueChanged, RepositoryItemCmbShowOnly.EditValueChanged
        CaseListRefresh("")
    End Sub

    ''' <summary>
    ''' The clear button resets both the in-place editor that raised the event and the bar item's
    ''' EditValue. The EditValue change then reaches cmbShowOnly_EditValueChanged, which reloads the
    ''' list.
    ''' </summary>
    Private Sub RepositoryItemCmbShowOnly_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemCmbShowOnly.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            DirectCast(sender, ComboBoxEdit).SelectedItem = Nothing
            cmbShowOnly.EditValue = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The export runs in order: pick a target file, load every party, write a header row, write
    ''' one row per party, then report the result. The file name is copied out before the dialog is
    ''' disposed at End Using.
    ''' </summary>
    Private Sub btnExportParties_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportParties.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Dim exportFile As String
        Using export As New XtraSaveFileDialog
            ' If the Documents folder cannot be found, the dialog starts on the Desktop instead,
            ' and any other failure is rethrown.
            Try
                export.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Catch ex As DirectoryNotFoundException
                export.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            Catch eX As Exception
                Throw
            End Try
            export.Title = "Export parties"
            export.Filter = "Comma-separated values (*.csv)|*.csv"
            export.FileName = "parties.csv"
            export.AddExtension = True
            export.CheckPathExists = True
            export.OverwritePrompt = True
            ' Only Cancel ends the export here, and that happens before any database query or file
            ' write.
            If export.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            exportFile = export.FileName
        End Using

        Dim Parties As New ArrayList
        ' The result is an untyped ArrayList, and each element is cast to CommonParty in the loop
        ' below. A wrong element type therefore throws inside the Try and is reported as an export
        ' problem.
        Parties = BranoBexDB.TL2Database.GetAllParties()

        ' With no parties, no file is created, even though the user has already chosen a target.
        If Parties.Count = 0 Then
            XtraMessageBox.Show("There are no clients to export.", "No Clients",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Any failure while writing is shown to the user and logged, and the partly written file
        ' stays on disk. The user already confirmed any overwrite in the dialog.
        Try
            Const EndSeparator As String = ","
            ' Opening with append set to False truncates an existing file before writing.
            Using exportStream As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(exportFile, False)
            ' The header has 16 quoted column names separated by commas, with no trailing comma
            ' before the line break. Each data row below writes the same 16 fields in the same
            ' order.
            exportStream.Write(""""c)
            exportStream.Write("Full Name")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("First Name")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Middle Name")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Last Name")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Maiden Name")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Full Name (Last, First Middle)")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Street Address 1")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Street Address 2")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("City")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("County")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("State")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("State (Full Name)")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Zip")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("SSN")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Gender")
            exportStream.Write(""""c)
            exportStream.Write(EndSeparator)
            exportStream.Write(""""c)
            exportStream.Write("Date of Birth")
            exportStream.Write(""""c)
            exportStream.WriteLine()

            ' Each of the first ten text fields goes through CsvQuoted before being wrapped in
            ' quotes. The state, full state, zip, SSN and date of birth values are written
            ' directly between the quotes.
            For Each party As BranoBexDB.TLCommon.CommonParty In Parties
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.nameFML))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.firstName))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.middleName))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.lastName))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.maidenName))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.nameLFM))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.address1))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.address2))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.city))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(CsvQuoted(party.county))
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(party.state)
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(party.stateFull)
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(party.zip)
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(party.ssn)
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                ' Gender is stored as a code: "1" is written as Male, "0" as Female, and any other
                ' value, such as an empty one, as N/A.
                If party.gender = "1" Then
                    exportStream.Write("Male")
                ElseIf party.gender = "0" Then
                    exportStream.Write("Female")
                Else
                    exportStream.Write("N/A")
                End If
                exportStream.Write(""""c)
                exportStream.Write(EndSeparator)
                exportStream.Write(""""c)
                exportStream.Write(party.dob)
                exportStream.Write(""""c)
                exportStream.WriteLine()
            Next
            exportStream.Close()
            End Using
        Catch eX As Exception
            ' After a failure the method returns, so the success message below is never shown for
            ' an incomplete export.
            XtraMessageBox.Show(My.Application.Info.ProductName & " encountered a problem while exporting clients:" & vbNewLine & eX.Message & vbNewLine & "The export may not have been completed properly.", "Export Problem",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            My.Application.Log.WriteEntry("Problem exporting clients to CSV")
            My.Application.Log.WriteException(eX)
            Exit Sub
        End Try
        XtraMessageBox.Show("Parties sucessfully exported to:" & vbNewLine & exportFile, "Export Complete",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Doubles any double quote inside a field so it stays within its quoted CSV column.
    ''' </summary>
    Private Shared Function CsvQuoted(value As String) As String
        ' Nothing is passed straight through, and writing a null string adds no characters, so the
        ' column becomes an empty quoted field. Example: She said "hi" becomes She said ""hi"",
        ' and after wrapping it is written as "She said ""hi""".
        If value Is Nothing Then Return value
        Return value.Replace("""", """""")
    End Function

    ''' <summary>
    ''' Each change of selection recomputes which ribbon commands are enabled. This handler is not
    ''' logged, unlike the click handlers.
    ''' </summary>
    Private Sub lstCases_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCases.SelectedIndexChanged
        UpdateRibbonStatus()
    End Sub

    Private Sub btnCaseInfo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCaseInfo.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ShowCaseInfo()
    End Sub

    Private Sub btnCaseNotes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCaseNotes.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ShowCaseNotes()
    End Sub

    Private Sub btnNewCase_Click(sender As Object, e As EventArgs) Handles btnNewCase.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        StartNewCase()
    End Sub

    Private Sub btnBlankForm_Click(sender As Object, e As EventArgs) Handles btnBlankForm.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ShowBlankEmptyForms()
    End Sub
#End Region

#Region "Beta - Document Controls"

    ''' <summary>
    ''' Choosing a state reloads the AOP list for that state. The last AOP chosen is reselected if
    ''' the new list contains it, otherwise the first item is selected, and an empty list leaves no
    ''' selection. Setting the selection raises cmbAOP_SelectedIndexChanged, so the fallback to the
    ''' first item also becomes the new saved choice.
    ''' </summary>
    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged
        If cmbState.SelectedItem IsNot Nothing Then
            ' The items are cleared before AddRange so the AOPs of earlier states do not pile up
            ' in the list.
            cmbAOP.Properties.Items.Clear()
            cmbAOP.Properties.Items.AddRange(DocumentsDB.GetAOPsByState(CStr(cmbState.SelectedItem)).ToArray)
            If cmbAOP.Properties.Items.Count > 0 Then
                ' An empty saved value means no AOP has been chosen before, so the first item is
                ' used.
                If My.Settings.lastAOPSel.Length = 0 Then
                    cmbAOP.SelectedIndex = 0
                Else
                    If cmbAOP.Properties.Items.Contains(My.Settings.lastAOPSel) Then
                        cmbAOP.SelectedItem = My.Settings.lastAOPSel
                    Else
                        cmbAOP.SelectedIndex = 0
                    End If
                End If
            End If
            ' The state is saved only after the AOP list has been rebuilt for it.
            If cmbState.SelectedItem IsNot Nothing Then
                My.Settings.lastStateSel = CStr(cmbState.SelectedItem)
            End If
        End If
    End Sub

    Private Sub btnDeleteCase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteCase.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteCase()
    End Sub

    Private Sub cmbAOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAOP.SelectedIndexChanged
        If cmbAOP.SelectedItem IsNot Nothing Then
            My.Settings.lastAOPSel = CStr(cmbAOP.SelectedItem)
        End If
    End Sub

    Private Sub mnuPrintSelectedCase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrintSelectedCase.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        PrintCaseDetails()
    End Sub

#End Region

End Class
