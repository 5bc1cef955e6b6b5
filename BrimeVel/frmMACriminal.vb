Imports BranoBexDB
Imports BranoBexDB.Criminal

''' <summary>
''' The case interview for MA / Criminal Law: the case, its defendants (with their personal
''' information, parents and children through dlgMACriminal_DefendantInfo), then its plaintiffs
''' and witnesses. Everyone is a Criminal.MA.Person of the case (cRef = case index), told apart by
''' pType; each may have a Criminal.MA.Attorney (aRef = attorney id, side = the person's pType).
''' </summary>
Public Class frmMACriminal
    ''' <summary>
    ''' For a new case this blank TLCase is the one saved. When the form is opened with a TLCase in
    ''' Tag, Load replaces it before any binding is made.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    ''' <summary>The defendant or co-defendant on the Defendants page.</summary>
    Private m_currentDefendant As New Criminal.MA.Person
    ''' <summary>The plaintiff or witness on the last page.</summary>
    Private m_currentParty As New Criminal.MA.Person
    ''' <summary>Set once Cancel or Finish has dealt with closing, so FormClosing does not ask again.</summary>
    Private m_cancelClicked As Boolean = False

    ''' <summary>
    ''' Each list has its own sorter, so sorting the defendants never changes the column or order of
    ''' the plaintiffs and witnesses list.
    ''' </summary>
    Private myDefendantSorter As New ListViewColumnSorter()
    Private myPartySorter As New ListViewColumnSorter()

#Region "Case"

    ''' <summary>
    ''' Column 0 holds the name (see FillPeopleList), so both lists start sorted by name. The
    ''' sorters are attached before any rows are added. The attorneys are loaded here, before Shown
    ''' runs ShowCase, which looks for the case's attorney among the combo items.
    ''' </summary>
    Private Sub frmMACriminal_Load(sender As Object, e As EventArgs) Handles Me.Load
        myDefendantSorter.SortColumn = 0
        lstDefendants.ListViewItemSorter = myDefendantSorter
        myPartySorter.SortColumn = 0
        lstParties.ListViewItemSorter = myPartySorter
        LoadMyAttorneys()

        ' A Tag holding a TLCase puts the form in edit mode. A Tag of any other type leaves the
        ' blank case as it is, without the state and area of practice preset below.
        If Me.Tag IsNot Nothing Then
            If TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
                m_case = CType(Me.Tag, BranoBexDB.TLCase)
                ' In control text "&&" shows a literal ampersand and "&N" makes N the mnemonic, so
                ' the button reads "Save & Next >" with Alt+N. Moving forward from the case page
                ' saves the case.
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' These preset values are also folder names: CreateDefaultCaseFolder builds
            ' CasesPath\MA\Criminal Law\<index> from state and aop.
            m_case.state = "MA"
            m_case.stateFull = "Massachusetts"
            m_case.aop = "Criminal Law"
        End If
    End Sub

    ''' <summary>Binding happens here, after Load took the case from Tag.</summary>
    Private Sub frmMACriminal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Bindings are made before the Show calls fill the unbound controls. The lists come last:
        ' they query people by m_case.index, which is whatever index the case carries at this
        ' point.
        BindCaseFields()
        BindDefendantFields()
        BindPartyFields()
        ShowCase()
        ShowDefendant()
        ShowParty()
        RefreshDefendantsList()
        RefreshPartiesList()
    End Sub

    Private Sub LoadMyAttorneys()
        ' The combo is cleared first, so calling this again does not duplicate the items. With
        ' exactly one attorney it is preselected, and the case page's "Attorney Required" check
        ' passes without a choice.
        Dim al As ArrayList = BranoBexDB.Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(al)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub

    ''' <summary>These bindings are never cleared, so this may run only once per form.</summary>
    Private Sub BindCaseFields()
        ' OnPropertyChanged writes every keystroke straight into m_case, so SaveCase and the
        ' page-change checks see the typed text even while focus stays in the box.
        txtCaseName.DataBindings.Add("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbCaseCounty.DataBindings.Add("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCaseDocket.DataBindings.Add("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCaseStatusCode.DataBindings.Add("Text", m_case, "custom2", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCaseTypeIssue.DataBindings.Add("Text", m_case, "custom3", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>
    ''' The court is kept in custom4 as MACriminalMerge reads it ("Superior", "District", "Boston
    ''' Municipal" or "Juvenile"); any other value shows as Superior Court.
    ''' </summary>
    Private Sub ShowCase()
        ' The case stores the attorney's BBO number in aReference. If no item matches, the combo
        ' keeps what LoadMyAttorneys set: the single attorney, or nothing.
        For Each att As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            If att.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = att
                Exit For
            End If
        Next

        ' Both radios are set explicitly, so the pair always agrees with m_case.active.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        Select Case m_case.custom4
            Case "District"
                optCaseDistrict.Checked = True
            Case "Boston Municipal"
                optCaseBostonMunicipal.Checked = True
            Case "Juvenile"
                optCaseJuvenile.Checked = True
            Case Else
                optCaseSuperior.Checked = True
        End Select
        txtCaseDivision.Text = m_case.division

        ' A saved custom folder is shown only while it still exists on disk. Otherwise the folder
        ' options are left as they are and custom1 is not shown.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub

    ''' <summary>
    ''' This can throw; Cancel, Finish and FormClosing each catch the error and report it. custom1
    ''' holds the custom folder path (empty for the default folder).
    ''' </summary>
    Private Sub SaveCase()
        ' With nothing selected, aReference keeps its previous value rather than being cleared.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked

        ' The branches mirror ShowCase in the same order. Superior is the fallback, so custom4
        ' always holds one of the four court names after a save.
        If optCaseDistrict.Checked Then
            m_case.custom4 = "District"
        ElseIf optCaseBostonMunicipal.Checked Then
            m_case.custom4 = "Boston Municipal"
        ElseIf optCaseJuvenile.Checked Then
            m_case.custom4 = "Juvenile"
        Else
            m_case.custom4 = "Superior"
        End If
        ' Only District and Juvenile courts have a division; the merge ignores it for the others.
        If optCaseDistrict.Checked Or optCaseJuvenile.Checked Then
            m_case.division = txtCaseDivision.Text
        Else
            m_case.division = String.Empty
        End If

        ' A custom folder that is empty or no longer exists is stored as an empty custom1, the
        ' same as choosing the default folder.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        ' From here on, m_case.index is the value the people pages store in cRef, and the value
        ' CreateDefaultCaseFolder uses as the folder name.
        m_case.Save()
    End Sub

    ''' <summary>
    ''' One handler serves both radios, so the label and box follow the custom option whichever
    ''' radio raised the event.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) _
         Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtCustomCaseFolder.ButtonClick
        ' The log entry records the handler's own method name and the form name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Using FD As New FolderBrowserDialog
            FD.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If FD.ShowDialog() = DialogResult.OK Then
                ' Only a non-empty path to an existing folder is accepted. Otherwise the box keeps
                ' its earlier text.
                If FD.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(FD.SelectedPath) Then
                    txtCustomCaseFolder.Text = FD.SelectedPath
                End If
            End If
        End Using
    End Sub

    ''' <summary>The division shows for District and Juvenile courts; hiding it clears it.</summary>
    Private Sub optCaseCourt_CheckedChanged(sender As Object, e As EventArgs) _
        Handles optCaseSuperior.CheckedChanged, optCaseDistrict.CheckedChanged, optCaseBostonMunicipal.CheckedChanged, optCaseJuvenile.CheckedChanged
        ' A court change hides the division for Superior and Boston Municipal. The visibility set
        ' here is what the page-change check tests.
        txtCaseDivision.Visible = optCaseDistrict.Checked Or optCaseJuvenile.Checked
        lblCaseDivision.Visible = txtCaseDivision.Visible
        ' Clearing the box on hide means that switching back to District or Juvenile shows an
        ' empty box, so the "Division Required" check asks for the division again.
        If txtCaseDivision.Visible = False Then txtCaseDivision.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The tip is first shown for 1 ms and then for 5000 ms against the same control, so the
    ''' visible tip stays up for five seconds.
    ''' </summary>
    Private Sub ShowTip(ByVal title As String, ByVal message As String, ByVal target As Control)
        tipWizard.ToolTipIcon = ToolTipIcon.Info
        tipWizard.ToolTipTitle = title
        tipWizard.Show(message, target, 1)
        tipWizard.Show(message, target, 5000)
    End Sub

    ''' <summary>
    ''' Only moving forward from the case page is checked. The case is saved there, so the people
    ''' entered on the next pages have a case index to point to.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) _
        Handles CaseWizard.SelectedPageChanging
        ' The checks run in order, and only the first failure shows its tip and cancels the page
        ' change. Going back, and moving between the later pages, are never checked.
        If e.Direction = DevExpress.XtraWizard.Direction.Forward And e.PrevPage Is WizardPageCase Then
            If txtCaseName.Text.Length = 0 Then
                ShowTip("Case Name Required", "You must enter a name for your case before you can continue.", txtCaseName)
                e.Cancel = True
                Exit Sub
            End If
            If cmbCaseAttorney.SelectedItem Is Nothing Then
                ShowTip("Attorney Required", "You must select an attorney for this case before you can continue.", cmbCaseAttorney)
                e.Cancel = True
                Exit Sub
            End If
            If txtCaseDivision.Visible And txtCaseDivision.Text.Length = 0 Then
                ShowTip("Division Required", "For a district or juvenile court case, you must enter the name of the" & vbCrLf & _
                        "division before you can continue.", txtCaseDivision)
                e.Cancel = True
                Exit Sub
            End If
            ' This repeats the folder rule in SaveCase. Without it, a missing folder would be
            ' saved silently as an empty custom1 instead of being reported.
            If optCustomCaseFolder.Checked And (txtCustomCaseFolder.Text.Length = 0 OrElse My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = False) Then
                ShowTip("Folder Required", "You must select an existing folder for this case before you can continue." & vbCrLf & vbCrLf & _
                        "If you don't want to use a custom folder for this case, choose the " & vbCrLf & _
                        "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder)
                e.Cancel = True
                Exit Sub
            End If

            ' The creation date is set only for a new case that has not been saved yet. Once index
            ' is non-zero, later passes through the case page leave the date alone. CDate of the
            ' short date string gives today at midnight.
            If Me.Tag Is Nothing And m_case.index = 0 Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)
            Try
                SaveCase()
            Catch errx As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                        errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                        "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Cancelling keeps the user on the case page, so the people pages are not reached
                ' with an unsaved case.
                e.Cancel = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the case fields are saved here. A defendant or party still being edited on its page is
    ''' stored only by its own Save button.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Try
            SaveCase()
        Catch errx As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                    errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                    "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        ' The default folder is named after the case index, so it is created only after a
        ' successful save and only when an index exists.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If
        ' The flag stops the FormClosing that follows Finish from asking the user to confirm
        ' again.
        m_cancelClicked = True
    End Sub

    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' When ConfirmExit refuses, the wizard stays open and the flag stays False, so a later
        ' close from the title bar still asks.
        e.Cancel = Not ConfirmExit()
        m_cancelClicked = Not e.Cancel
    End Sub

    Private Sub frmMACriminal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for other reasons, such as a system shutdown, go through without asking. A close
        ' that Cancel or Finish already handled is skipped through m_cancelClicked.
        If e.CloseReason = CloseReason.UserClosing And m_cancelClicked = False Then
            e.Cancel = Not ConfirmExit()
        End If
    End Sub

    ''' <summary>
    ''' A new case (null Tag) asks through dlgConfirmExit: No deletes the partly saved case, Yes
    ''' saves it, anything else stays. An edited case, saved page by page, only asks to confirm.
    ''' True when the wizard may close.
    ''' </summary>
    Private Function ConfirmExit() As Boolean
        ' Any dialog result other than No or Yes (for example Cancel) falls through to Return
        ' False, and the wizard stays open.
        If Me.Tag Is Nothing Then
            Dim dr As System.Windows.Forms.DialogResult
            Using c As New dlgConfirmExit
                dr = c.ShowDialog
            End Using
            If dr = Windows.Forms.DialogResult.No Then
                Try
                    ' Index 0 means the case was never saved, so there is nothing to delete. A
                    ' failed delete is logged and reported, but the wizard still closes.
                    If m_case.index <> 0 Then m_case.Delete()
                Catch errx As Exception
                    My.Application.Log.WriteException(errx)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & _
                                            errx.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                Return True
            ElseIf dr = Windows.Forms.DialogResult.Yes Then
                Try
                    SaveCase()
                Catch errx As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                                        errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                                        "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A failed save keeps the wizard open so the user can try again or choose No.
                    Return False
                End Try
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                Return True
            End If
            Return False
        End If
        ' An edited case is saved each time the case page is left, so closing only needs a Yes/No
        ' confirmation.
        Return DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
    End Function

    ''' <summary>The default folder is CasesPath\MA\Criminal Law\case index.</summary>
    Private Sub CreateDefaultCaseFolder()
        ' Example: with index 42 the folder is CasesPath\MA\Criminal Law\42, built piece by piece
        ' with Path.Combine.
        Dim folder As String = My.Settings.CasesPath
        folder = System.IO.Path.Combine(folder, m_case.state)
        folder = System.IO.Path.Combine(folder, m_case.aop)
        folder = System.IO.Path.Combine(folder, CStr(m_case.index))
        ' An existing folder is left as it is. A failure to create it is reported but not
        ' rethrown, so Finish and ConfirmExit still let the wizard close.
        If Not My.Computer.FileSystem.DirectoryExists(folder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(folder)
            Catch errx As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & _
                        errx.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        ' The database returns one string per conflicting party. The dialog opens only when there
        ' is at least one, and each string becomes a single-column row.
        Dim conflicts As System.Collections.ArrayList = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If conflicts.Count > 0 Then
            Using conflictDlg As New dlgConflicts
                Dim conflictList As New List(Of ListViewItem)
                For Each Item As String In conflicts
                    conflictList.Add(New ListViewItem(Item))
                Next
                conflictDlg.lstConflicts.Items.AddRange(conflictList.ToArray)
                For Each col As ColumnHeader In conflictDlg.lstConflicts.Columns
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                Next
                ' Rows are sorted only after the columns are sized, and the heading names the
                ' person who was just saved.
                conflictDlg.lstConflicts.Sort()
                conflictDlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                conflictDlg.ShowDialog()
            End Using
        End If
    End Sub

#End Region

#Region "People (shared by both party pages)"

    ''' <summary>The people of the case whose pType is one of roles, as list rows (name, role).</summary>
    Private Sub FillPeopleList(ByVal lst As ListView, ByVal ParamArray roles() As String)
        ' The rows are rebuilt from the database each time, so each Tag is a freshly loaded
        ' Person. Array.IndexOf needs an exact, case-sensitive match of pType, so any pType not in
        ' roles, such as Child, is left out.
        lst.Items.Clear()
        lst.BeginUpdate()
        Dim lstItemList As New List(Of ListViewItem)
        For Each p As Criminal.MA.Person In Criminal.MA.Person.GetPeople(m_case.index)
            If Array.IndexOf(roles, p.pType) >= 0 Then
                Dim lItem As New ListViewItem(p.nameLFM)
                lItem.Tag = p
                lItem.SubItems.Add(p.pType)
                lstItemList.Add(lItem)
            End If
        Next
        ' The rows are added in one AddRange call inside BeginUpdate/EndUpdate, so the list
        ' redraws once instead of once per row.
        lst.Items.AddRange(lstItemList.ToArray)
        ' An empty list is sized by its headers, because sizing by content with no rows would
        ' shrink the columns to almost nothing.
        For Each col As ColumnHeader In lst.Columns
            If lst.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sort uses the ListViewColumnSorter attached in Load, so the column and order the user
        ' chose survive a refresh.
        lst.Sort()
        lst.EndUpdate()
    End Sub

    ''' <summary>Gender codes as the merge reads them: "0" female, "1" male, "2" N/A.</summary>
    Private Shared Function GenderCode(ByVal female As Boolean, ByVal male As Boolean) As String
        ' Female wins if both flags are set. Example: GenderCode(False, True) = "1", and
        ' GenderCode(False, False) = "2".
        If female Then Return "0"
        If male Then Return "1"
        Return "2"
    End Function

    ''' <summary>
    ''' Saves the person with the case and then the person's attorney, which learns its client,
    ''' its side (the person's role) and the title typed beside it. False when the save failed.
    ''' </summary>
    Private Function StorePerson(ByVal thePerson As Criminal.MA.Person, ByVal attorneyTitle As String) As Boolean
        ' cRef is rewritten on every save, so the person always points at the current case index
        ' as text, for example "42". When Save throws, False leaves the page unchanged so the user
        ' can retry.
        thePerson.cRef = CStr(m_case.index)
        Try
            thePerson.Save()
        Catch dberr As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & dberr.Message, "Error Saving Party", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' An id of 0 means the person has no attorney row, and nothing more is saved. The attorney
        ' is saved after the person because client_id needs the person's id, which a new person
        ' may only have after Save.
        Dim pa As Criminal.MA.Attorney = Criminal.MA.Attorney.GetAttorney(thePerson.aRef)
        If pa.id <> 0 Then
            pa.client_id = thePerson.id
            pa.side = thePerson.pType
            pa.title = attorneyTitle
            Try
                pa.Save()
            Catch errx As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & errx.Message, _
                                "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' True is returned even when the attorney save failed, because the person itself was
        ' stored.
        Return True
    End Function

    ''' <summary>Deletes the people selected in lst, each with the children and parents entered for it.</summary>
    Private Sub DeletePeople(ByVal lst As ListView)
        ' With no selection, the confirm dialog is never shown.
        If lst.SelectedItems.Count = 0 Then Exit Sub
        Using pcd As New dlgConfirmDelete
            ' multiItems(True) tells the confirm dialog that more than one row is selected.
            If lst.SelectedItems.Count > 1 Then pcd.multiItems(True)
            If pcd.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                ' All people of the case are loaded once, before the loop. Relatives are the
                ' children whose pRef is the person's id and the people whose ids match its mRef
                ' or fRef. Example: for person 12 with mRef "15", person 15 and each Child with
                ' pRef "12" are deleted before person 12.
                Dim people As ArrayList = Criminal.MA.Person.GetPeople(m_case.index)
                For Each itm As ListViewItem In lst.SelectedItems
                    Dim p As Criminal.MA.Person = CType(itm.Tag, Criminal.MA.Person)
                    Try
                        For Each relative As Criminal.MA.Person In people
                            If (relative.pType = "Child" And relative.pRef = CStr(p.id)) Or _
                               (relative.id <> 0 And (CStr(relative.id) = p.mRef Or CStr(relative.id) = p.fRef)) Then relative.Delete()
                        Next
                        p.Delete()
                    Catch errx As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & errx.Message, _
                                        "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' The first failure stops the loop. Rows deleted before it stay deleted,
                        ' and the rest of the selection is kept.
                        Exit For
                    End Try
                Next
            End If
        End Using
    End Sub

    ''' <summary>Name through dlgName; True on OK. The maiden name shows only for the defendant page.</summary>
    Private Function EditName(ByVal thePerson As Criminal.MA.Person, ByVal withMaidenName As Boolean) As Boolean
        ' On anything but OK the person is untouched and False is returned. The callers refresh
        ' the name box either way.
        Using nameDlg As New dlgName
            nameDlg.txtFirstName.Text = thePerson.firstName
            nameDlg.txtMiddleName.Text = thePerson.middleName
            nameDlg.txtLastName.Text = thePerson.lastName
            nameDlg.txtMaidenName.Text = thePerson.maidenName
            ' When the maiden name row is hidden, its text is also not copied back, so an existing
            ' maidenName survives edits made from the party page.
            nameDlg.LayoutControlMaidenName.Visibility = If(withMaidenName, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
            If nameDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                thePerson.firstName = nameDlg.txtFirstName.Text
                thePerson.middleName = nameDlg.txtMiddleName.Text
                thePerson.lastName = nameDlg.txtLastName.Text
                If withMaidenName Then thePerson.maidenName = nameDlg.txtMaidenName.Text
                Return True
            End If
        End Using
        Return False
    End Function

    ''' <summary>A party chosen from the other cases through dlgChooseParty, or Nothing.</summary>
    Private Function ChooseParty() As Criminal.MA.Person
        Using chooseDlg As New dlgChooseParty()
            ' The dialog hands back a CommonParty in its Tag, which ConvertTo turns into a
            ' Criminal.MA.Person. Any other Tag, or a result other than OK, gives Nothing.
            If chooseDlg.ShowDialog = Windows.Forms.DialogResult.OK AndAlso TypeOf (chooseDlg.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                Return CType(CType(chooseDlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(GetType(Criminal.MA.Person)), Criminal.MA.Person)
            End If
        End Using
        Return Nothing
    End Function

    Private Sub EditAddress(ByVal thePerson As Criminal.MA.Person)
        Using addressDlg As New dlgAddress
            addressDlg.txtAddress1.Text = thePerson.address1
            addressDlg.txtAddress2.Text = thePerson.address2
            addressDlg.txtCity.Text = thePerson.city
            addressDlg.txtZip.Text = thePerson.zip
            addressDlg.txtCounty.Text = thePerson.county
            ' The state is chosen only when the stored text exactly matches a list item. If
            ' nothing matches and the user picks no state, OK clears the stored state.
            For Each s As String In addressDlg.cmbState.Properties.Items
                If s = thePerson.state Then
                    addressDlg.cmbState.SelectedItem = s
                    Exit For
                End If
            Next
            If addressDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                thePerson.address1 = addressDlg.txtAddress1.Text
                thePerson.address2 = addressDlg.txtAddress2.Text
                thePerson.city = addressDlg.txtCity.Text
                thePerson.zip = addressDlg.txtZip.Text
                thePerson.county = addressDlg.txtCounty.Text
                If addressDlg.cmbState.SelectedItem Is Nothing Then
                    thePerson.state = String.Empty
                    thePerson.stateFull = String.Empty
                Else
                    ' stateFull comes from the database lookup and falls back to the abbreviation
                    ' when the lookup returns an empty string.
                    thePerson.state = CStr(addressDlg.cmbState.SelectedItem)
                    thePerson.stateFull = BranoBexDB.TL2Database.GetFullStateName(thePerson.state)
                    If thePerson.stateFull.Length = 0 Then thePerson.stateFull = thePerson.state
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The criminal attorney record keeps first, middle and last names: a full name is split at its
    ''' first and last spaces, so nameFML gives the name back as entered.
    ''' </summary>
    Private Shared Sub SetAttorneyName(ByVal att As Criminal.MA.Attorney, ByVal fullName As String)
        ' RemoveEmptyEntries ignores repeated spaces. Example: "John Q Public Jr" gives first
        ' "John", middle "Q Public" and last "Jr". A single word sets only the first name, and a
        ' blank name clears all three.
        Dim words() As String = fullName.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        att.firstName = String.Empty
        att.middleName = String.Empty
        att.lastName = String.Empty
        If words.Length > 0 Then att.firstName = words(0)
        If words.Length > 1 Then att.lastName = words(words.Length - 1)
        If words.Length > 2 Then att.middleName = String.Join(" ", words, 1, words.Length - 2)
    End Sub

    ''' <summary>
    ''' The person's representation through dlgPartyAttorney; the attorney row is saved at once and
    ''' the person keeps its id in aRef. Returns the attorney's name to show.
    ''' </summary>
    Private Function EditAttorney(ByVal thePerson As Criminal.MA.Person) As String
        ' The existing row is loaded and edited, so a changed attorney keeps the same id. When
        ' aRef names no row, the id is 0 and Save below creates a new one.
        Dim att As Criminal.MA.Attorney = Criminal.MA.Attorney.GetAttorney(thePerson.aRef)
        Using dlg As New dlgPartyAttorney
            ' These pro se defaults are built from the party and are kept unless the saved
            ' attorney turns out to be the party's own pro se entry.
            dlg.m_ProSeInfo.name = thePerson.nameFML & ", Pro Se"
            dlg.m_ProSeInfo.address1 = thePerson.address1
            dlg.m_ProSeInfo.address2 = thePerson.address2
            dlg.m_ProSeInfo.addressString = thePerson.AddressString
            dlg.m_ProSeInfo.city = thePerson.city
            dlg.m_ProSeInfo.state = thePerson.state
            dlg.m_ProSeInfo.stateFull = thePerson.stateFull
            dlg.m_ProSeInfo.zip = thePerson.zip
            dlg.m_ProSeInfo.phone = thePerson.homePhone

            ' The saved attorney is classified as in the other wizards: id 0 is none; a name
            ' containing the party's name with no firm is pro se; a BBO number of our firm is one
            ' of our attorneys; anything else is an outside attorney.
            If att.id = 0 Then
                dlg.optNone.Checked = True
            ElseIf att.nameFML.Contains(thePerson.nameFML) And att.firmName.Length = 0 Then
                dlg.m_ProSeInfo.name = att.nameFML
                dlg.m_ProSeInfo.address1 = att.address1
                dlg.m_ProSeInfo.address2 = att.address2
                dlg.m_ProSeInfo.addressString = att.AddressString
                dlg.m_ProSeInfo.city = att.city
                dlg.m_ProSeInfo.state = att.state
                dlg.m_ProSeInfo.stateFull = att.stateFull
                dlg.m_ProSeInfo.zip = att.zip
                dlg.m_ProSeInfo.phone = att.phone
                dlg.m_ProSeInfo.fax = att.fax
                dlg.m_ProSeInfo.email = att.email
                dlg.txtOtherName.Text = att.nameFML
                dlg.txtOtherAddress.Text = att.AddressString
                dlg.txtOtherPhone.Text = att.phone
                dlg.txtOtherFax.Text = att.fax
                dlg.txtOtherEmail.Text = att.email
                dlg.optProSe.Checked = True
            ElseIf att.bbo.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(att.bbo) Then
                For Each a As BranoBexDB.Attorney In dlg.cmbMyAttorneys.Properties.Items
                    If a.bboNum = att.bbo Then
                        dlg.cmbMyAttorneys.SelectedItem = a
                        Exit For
                    End If
                Next
                dlg.optMyAttorney.Checked = True
            Else
                dlg.txtOtherBBO.Text = att.bbo
                dlg.txtOtherFirm.Text = att.firmName
                dlg.m_address.address1 = att.address1
                dlg.m_address.address2 = att.address2
                dlg.m_address.city = att.city
                dlg.m_address.zip = att.zip
                dlg.m_address.state = att.state
                dlg.m_address.stateFull = att.stateFull
                dlg.m_address.addressString = att.AddressString
                dlg.txtOtherName.Text = att.nameFML
                dlg.txtOtherAddress.Text = att.AddressString
                dlg.txtOtherPhone.Text = att.phone
                dlg.txtOtherFax.Text = att.fax
                dlg.txtOtherEmail.Text = att.email
                dlg.optOtherAttorney.Checked = True
            End If

            ' Any result other than OK saves nothing and returns the name already on record.
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return att.nameFML

            ' For one of our attorneys, the name, BBO number and email come from the attorney
            ' record, while the address, phone and fax come from the firm record.
            If dlg.optMyAttorney.Checked And TypeOf (dlg.cmbMyAttorneys.SelectedItem) Is BranoBexDB.Attorney Then
                Dim myAtt As BranoBexDB.Attorney = CType(dlg.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                SetAttorneyName(att, myAtt.fullName)
                att.bbo = myAtt.bboNum
                att.email = myAtt.email
                att.firmName = myFirm.name
                att.address1 = myFirm.address1
                att.address2 = myFirm.address2
                att.city = myFirm.city
                att.zip = myFirm.zip
                att.state = myFirm.state
                att.stateFull = myFirm.stateFull
                att.phone = myFirm.phone
                att.fax = myFirm.fax
            ElseIf dlg.optOtherAttorney.Checked Then
                SetAttorneyName(att, dlg.txtOtherName.Text)
                att.bbo = dlg.txtOtherBBO.Text
                att.email = dlg.txtOtherEmail.Text
                att.firmName = dlg.txtOtherFirm.Text
                att.address1 = dlg.m_address.address1
                att.address2 = dlg.m_address.address2
                att.city = dlg.m_address.city
                att.zip = dlg.m_address.zip
                att.state = dlg.m_address.state
                att.stateFull = dlg.m_address.stateFull
                att.phone = dlg.txtOtherPhone.Text
                att.fax = dlg.txtOtherFax.Text
            ElseIf dlg.optProSe.Checked Then
                SetAttorneyName(att, dlg.txtOtherName.Text)
                att.bbo = String.Empty
                att.email = dlg.txtOtherEmail.Text
                att.firmName = String.Empty
                att.address1 = dlg.m_ProSeInfo.address1
                att.address2 = dlg.m_ProSeInfo.address2
                att.city = dlg.m_ProSeInfo.city
                att.zip = dlg.m_ProSeInfo.zip
                att.state = dlg.m_ProSeInfo.state
                att.stateFull = dlg.m_ProSeInfo.stateFull
                att.phone = dlg.txtOtherPhone.Text
                att.fax = dlg.txtOtherFax.Text
            Else
                ' None (or My Attorney with nobody chosen) only clears the reference.
                thePerson.aRef = String.Empty
                Return String.Empty
            End If
        End Using

        ' For a person that has not been saved yet, id may still be 0 here. StorePerson sets
        ' client_id again after the person is saved.
        att.client_id = thePerson.id
        att.side = thePerson.pType
        Try
            att.Save()
        Catch attSaveError As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & _
                            attSaveError.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If the save fails, aRef is left unchanged, and the name shown is the one of the
            ' attorney it already points to.
            Return Criminal.MA.Attorney.GetAttorney(thePerson.aRef).nameFML
        End Try
        ' aRef is set only after Save, because a new attorney row gets its id there. The person
        ' itself is not saved here; its new aRef is stored by the next StorePerson.
        thePerson.aRef = CStr(att.id)
        Return att.nameFML
    End Function

    ''' <summary>
    ''' Clicking the sorted column again flips the order; clicking a different column keeps the
    ''' current order. Example: ascending on column 0, a click on 0 gives descending, then a click
    ''' on 1 sorts column 1 descending.
    ''' </summary>
    Private Shared Sub SortColumn(ByVal lst As ListView, ByVal sorter As ListViewColumnSorter, ByVal column As Integer)
        If sorter.SortColumn = column Then
            sorter.Order = If(sorter.Order = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
        Else
            sorter.SortColumn = column
        End If
        lst.Sort()
    End Sub

#End Region

#Region "Defendants"

    Private Sub BindDefendantFields()
        ' Each binding is cleared before it is added again: adding a second "Text" binding to the
        ' same control throws, and the old binding would keep writing into the previous Person
        ' object.
        txtDefSSN.DataBindings.Clear()
        txtDefSSN.DataBindings.Add("Text", m_currentDefendant, "ssn", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDefHomePhone.DataBindings.Clear()
        txtDefHomePhone.DataBindings.Add("Text", m_currentDefendant, "homePhone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDefWorkPhone.DataBindings.Clear()
        txtDefWorkPhone.DataBindings.Add("Text", m_currentDefendant, "workPhone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDefCellPhone.DataBindings.Clear()
        txtDefCellPhone.DataBindings.Add("Text", m_currentDefendant, "cellPhone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDefEmployment.DataBindings.Clear()
        txtDefEmployment.DataBindings.Add("Text", m_currentDefendant, "employment", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDefProbationOfficer.DataBindings.Clear()
        txtDefProbationOfficer.DataBindings.Add("Text", m_currentDefendant, "probation_officer", False, DataSourceUpdateMode.OnPropertyChanged)
        chkDefGreenCard.DataBindings.Clear()
        chkDefGreenCard.DataBindings.Add("Checked", m_currentDefendant, "greencard", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>
    ''' The name, address and attorney are not bound. They are shown from the object here and
    ''' changed only through their dialogs, each of which refreshes its box afterwards.
    ''' </summary>
    Private Sub ShowDefendant()
        txtDefName.Text = m_currentDefendant.nameFML
        txtDefAddress.Text = m_currentDefendant.AddressString
        Dim att As Criminal.MA.Attorney = Criminal.MA.Attorney.GetAttorney(m_currentDefendant.aRef)
        txtDefAttorney.Text = att.nameFML
        txtDefAttorneyTitle.Text = att.title
        ' Any pType other than "Co-Defendant", including the empty one of a new Person, shows as
        ' Defendant.
        optCoDefendant.Checked = (m_currentDefendant.pType = "Co-Defendant")
        optDefendant.Checked = Not optCoDefendant.Checked
        optDefFemale.Checked = (m_currentDefendant.gender = "0")
        optDefMale.Checked = (m_currentDefendant.gender = "1")
        optDefNone.Checked = Not (optDefFemale.Checked Or optDefMale.Checked)
    End Sub

    ''' <summary>Saves the defendant on the page without clearing it; False when it has no name or the save failed.</summary>
    Private Function StoreDefendant() As Boolean
        ' txtDefName is filled only from EditName or ChooseParty, so an empty box means no name
        ' was entered.
        If txtDefName.Text.Length = 0 Then
            ShowTip("Name Required", "You need to enter at least a name for the defendant before you can save.", txtDefName)
            Return False
        End If
        ' Role and gender are not bound, so they are read from the radios at save time.
        m_currentDefendant.pType = If(optCoDefendant.Checked, "Co-Defendant", "Defendant")
        m_currentDefendant.gender = GenderCode(optDefFemale.Checked, optDefMale.Checked)
        Return StorePerson(m_currentDefendant, txtDefAttorneyTitle.Text)
    End Function

    Private Sub SaveDefendant()
        If Not StoreDefendant() Then Exit Sub
        ' The conflict check runs only after a successful save, using the saved SSN and name
        ' together with the case index.
        DoConflictCheck(m_currentDefendant.ssn, m_currentDefendant.nameFML, CInt(m_case.index))
        RefreshDefendantsList()
        ' The new object must be created before BindDefendantFields, so the bindings move to it
        ' before ShowDefendant clears the page.
        m_currentDefendant = New Criminal.MA.Person
        BindDefendantFields()
        ShowDefendant()
    End Sub

    Private Sub RefreshDefendantsList()
        FillPeopleList(lstDefendants, "Defendant", "Co-Defendant")
    End Sub

    ''' <summary>
    ''' The defendant is saved first: the dialog files parents and children under the defendant's
    ''' id and the case index, and saves the defendant itself on OK.
    ''' </summary>
    Private Sub btnDefendantInfo_Click(sender As Object, e As EventArgs) Handles btnDefendantInfo.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The defendant must be stored first, so it has an id before the dialog opens. If storing
        ' fails, the dialog never opens. The list is refreshed afterwards because the dialog saves
        ' the defendant on OK.
        If Not StoreDefendant() Then Exit Sub
        Using dlg As New dlgMACriminal_DefendantInfo
            dlg.Tag = m_currentDefendant
            dlg.ShowDialog()
        End Using
        RefreshDefendantsList()
    End Sub

    Private Sub btnSaveDefendant_Click(sender As Object, e As EventArgs) Handles btnSaveDefendant.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        SaveDefendant()
    End Sub

    Private Sub btnClearDefendant_Click(sender As Object, e As EventArgs) Handles btnClearDefendant.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Clearing deletes nothing. Unsaved edits to a selected defendant remain only in that
        ' object, and the next list refresh reloads it from the database.
        m_currentDefendant = New Criminal.MA.Person
        BindDefendantFields()
        ShowDefendant()
    End Sub

    Private Sub btnDeleteDefendant_Click(sender As Object, e As EventArgs) Handles btnDeleteDefendant.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeletePeople(lstDefendants)
        RefreshDefendantsList()
    End Sub

    Private Sub lstDefendants_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDefendants.SelectedIndexChanged
        If lstDefendants.SelectedItems.Count = 0 Then Exit Sub
        ' With several rows selected, the first one becomes current. Its bound fields write
        ' straight into the Tag object, but nothing is stored until Save.
        m_currentDefendant = CType(lstDefendants.SelectedItems.Item(0).Tag, Criminal.MA.Person)
        BindDefendantFields()
        ShowDefendant()
    End Sub

    Private Sub lstDefendants_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDefendants.ColumnClick
        SortColumn(lstDefendants, myDefendantSorter, e.Column)
    End Sub

    Private Sub txtDefName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The name box has two kinds of buttons: the one captioned "Edit..." edits the name, and a
        ' button with an image picks a party from another case.
        If e.Button.Caption = "Edit..." Then
            EditName(m_currentDefendant, True)
            txtDefName.Text = m_currentDefendant.nameFML
        ElseIf e.Button.Image IsNot Nothing Then
            ' The chosen party replaces the one on the page and takes the role chosen there.
            Dim chosen As Criminal.MA.Person = ChooseParty()
            If chosen IsNot Nothing Then
                chosen.pType = If(optCoDefendant.Checked, "Co-Defendant", "Defendant")
                m_currentDefendant = chosen
                BindDefendantFields()
                ShowDefendant()
            End If
        End If
    End Sub

    Private Sub txtDefName_DoubleClick(sender As Object, e As EventArgs) Handles txtDefName.DoubleClick
        EditName(m_currentDefendant, True)
        txtDefName.Text = m_currentDefendant.nameFML
    End Sub

    Private Sub txtDefAddress_Edit(sender As Object, e As EventArgs) Handles txtDefAddress.ButtonClick, txtDefAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress(m_currentDefendant)
        txtDefAddress.Text = m_currentDefendant.AddressString
    End Sub

    Private Sub txtDefAttorney_Edit(sender As Object, e As EventArgs) Handles txtDefAttorney.ButtonClick, txtDefAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The role is set before EditAttorney because the attorney's side is copied from pType.
        m_currentDefendant.pType = If(optCoDefendant.Checked, "Co-Defendant", "Defendant")
        txtDefAttorney.Text = EditAttorney(m_currentDefendant)
    End Sub

#End Region

#Region "Plaintiffs and witnesses"

    Private Sub BindPartyFields()
        txtHomePhone.DataBindings.Clear()
        ' Only the phones are bound on this page. The role and gender are read from the radios in
        ' SaveParty.
        txtHomePhone.DataBindings.Add("Text", m_currentParty, "homePhone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtWorkPhone.DataBindings.Clear()
        txtWorkPhone.DataBindings.Add("Text", m_currentParty, "workPhone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCellPhone.DataBindings.Clear()
        txtCellPhone.DataBindings.Add("Text", m_currentParty, "cellPhone", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>An unknown role clears both role radios, so the user must choose again before saving.</summary>
    Private Sub ShowParty()
        txtName.Text = m_currentParty.nameFML
        txtAddress.Text = m_currentParty.AddressString
        Dim att As Criminal.MA.Attorney = Criminal.MA.Attorney.GetAttorney(m_currentParty.aRef)
        txtAttorney.Text = att.nameFML
        txtAttorneyTitle.Text = att.title
        ' A new Person has an empty pType, so both role radios start unchecked.
        optPlaintiff.Checked = (m_currentParty.pType = "Plaintiff")
        optWitness.Checked = (m_currentParty.pType = "Witness")
        optFemale.Checked = (m_currentParty.gender = "0")
        optMale.Checked = (m_currentParty.gender = "1")
        optNone.Checked = Not (optFemale.Checked Or optMale.Checked)
    End Sub

    Private Function PartyRole() As String
        ' Plaintiff is tested first. An empty string means no role radio is checked, and SaveParty
        ' treats that as missing.
        If optPlaintiff.Checked Then Return "Plaintiff"
        If optWitness.Checked Then Return "Witness"
        Return String.Empty
    End Function

    Private Sub SaveParty()
        ' The role is checked before the name, so a party missing both is told about the role
        ' first.
        If PartyRole.Length = 0 Then
            ShowTip("Selection Required", "You must select whether this party is a plaintiff or a witness" & vbCrLf & _
                    "in this case before you can save.", optPlaintiff)
            Exit Sub
        End If
        If txtName.Text.Length = 0 Then
            ShowTip("Name Required", "You need to enter at least a name for the party before you can save.", txtName)
            Exit Sub
        End If
        m_currentParty.pType = PartyRole()
        m_currentParty.gender = GenderCode(optFemale.Checked, optMale.Checked)
        ' A failed store exits before the conflict check and keeps the page as it is, so nothing
        ' is lost.
        If Not StorePerson(m_currentParty, txtAttorneyTitle.Text) Then Exit Sub
        DoConflictCheck(m_currentParty.ssn, m_currentParty.nameFML, CInt(m_case.index))
        RefreshPartiesList()
        ' As with the defendants, the new object is bound before ShowParty clears the page for the
        ' next entry.
        m_currentParty = New Criminal.MA.Person
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub RefreshPartiesList()
        FillPeopleList(lstParties, "Plaintiff", "Witness")
    End Sub

    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        SaveParty()
    End Sub

    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_currentParty = New Criminal.MA.Person
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeletePeople(lstParties)
        RefreshPartiesList()
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        ' As with the defendants, the first selected row becomes current, and bound phone edits go
        ' straight into that object.
        m_currentParty = CType(lstParties.SelectedItems.Item(0).Tag, Criminal.MA.Person)
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        SortColumn(lstParties, myPartySorter, e.Column)
    End Sub

    Private Sub txtName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Caption = "Edit..." Then
            EditName(m_currentParty, False)
            txtName.Text = m_currentParty.nameFML
        ElseIf e.Button.Image IsNot Nothing Then
            Dim chosen As Criminal.MA.Person = ChooseParty()
            If chosen IsNot Nothing Then
                ' The chosen party takes the role checked on the page. With no role checked it
                ' gets an empty pType, and ShowParty then leaves both role radios cleared.
                chosen.pType = PartyRole()
                m_currentParty = chosen
                BindPartyFields()
                ShowParty()
            End If
        End If
    End Sub

    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        EditName(m_currentParty, False)
        txtName.Text = m_currentParty.nameFML
    End Sub

    Private Sub txtAddress_Edit(sender As Object, e As EventArgs) Handles txtAddress.ButtonClick, txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress(m_currentParty)
        txtAddress.Text = m_currentParty.AddressString
    End Sub

    Private Sub txtAttorney_Edit(sender As Object, e As EventArgs) Handles txtAttorney.ButtonClick, txtAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' The attorney's side is copied from pType, so the current role is set first. It may be
        ' empty when no role radio is checked.
        m_currentParty.pType = PartyRole()
        txtAttorney.Text = EditAttorney(m_currentParty)
    End Sub

#End Region

End Class
