' Drives a wizard that creates or edits a general-litigation case (new cases default to MA and
' Massachusetts) and the parties in it. Load decides which TLCase is used: the one passed in Tag
' when editing, otherwise a new one. Shown then binds the controls and fills the case page and the
' party list. Moving forward off the case page validates the case and saves it; party saves take
' their cReference from m_case.index, run a conflict check and reset the editor to a blank Person.
' Cancel, Finish and closing the window share the same exit rules, and m_cancelClicked stops
' FormClosing from asking a second time. Every replacement of m_currentParty is followed by
' BindPartyFields and ShowParty, because the text bindings hold one specific object.
Imports BranoBexDB
Public Class frmMAGenLit
    ''' <summary>
    ''' The case being created or edited. Load swaps in the TLCase from Tag when editing, and the
    ''' case bindings made in Shown attach to whatever instance is here then, so replacing it after
    ''' Shown would leave those bindings on the previous object.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    ''' <summary>
    ''' The party shown in the editor. Phone, ssn and taxID are bound to this exact instance, so
    ''' each time it is replaced BindPartyFields has to run again, or the text boxes keep writing
    ''' into the old object.
    ''' </summary>
    Private m_currentParty As New BranoBexDB.GenLit.MA.Person
    ''' <summary>
    ''' Set once Cancel, Finish or the discard path has already handled leaving the wizard, so
    ''' FormClosing skips its own prompt instead of asking a second time.
    ''' </summary>
    Private m_cancelClicked As Boolean = False

    ''' <summary>
    ''' Sorts lstParties, where column 0 holds the party's lfm and column 1 its glType, as
    ''' RefreshPartiesList fills them.
    ''' </summary>
    Private myListViewSorter As New ListViewColumnSorter()

    ''' <summary>
    ''' Passes the key, name and case id to CheckForConflictsOfInterest and opens the conflicts
    ''' dialog only when at least one entry comes back; an empty result shows nothing.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim conflicts As New System.Collections.ArrayList
        ' The returned list replaces the one created above, and each entry is read as a String by
        ' the loop below, so that is the element type this method expects.
        conflicts = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If conflicts.Count > 0 Then
            Using conflictDlg As New dlgConflicts
                Dim conflictList As New List(Of ListViewItem)
                For Each Item As String In conflicts
                    Dim listItem As New ListViewItem
                    listItem.Text = Item
                    conflictList.Add(listItem)
                Next
                ' Rows are collected first and added in a single AddRange call rather than one Add
                ' per conflict.
                conflictDlg.lstConflicts.Items.AddRange(conflictList.ToArray)

                'Resize our columns as needed.
                For Each col As ColumnHeader In conflictDlg.lstConflicts.Columns
                    If conflictDlg.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next

                'Sort the items.
                conflictDlg.lstConflicts.Sort()

                conflictDlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName

                ' The dialog is modal, so SaveParty does not go on to refresh the list and reset
                ' the editor until the user closes it.
                conflictDlg.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) _
         Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged

        ' Both radio buttons share this handler, so the label and box follow whichever one is now
        ' checked. A typed path is kept while hidden, but SaveCase ignores it unless the custom
        ' option is checked.
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtCustomCaseFolder.ButtonClick

        ' Logs the handler name and form name before acting; the other user-action handlers follow
        ' the same pattern.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        Using FD As New FolderBrowserDialog
            FD.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If FD.ShowDialog() = DialogResult.OK Then
                ' Only a non-empty path that exists on disk is accepted; otherwise the text box
                ' keeps its previous value.
                If FD.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(FD.SelectedPath) Then
                    txtCustomCaseFolder.Text = FD.SelectedPath
                End If
            End If
        End Using
    End Sub

    Private Sub optCaseSuperiorOrDistrict_CheckedChanged(sender As Object, e As EventArgs) _
        Handles optCaseDistrict.CheckedChanged, optCaseSuperior.CheckedChanged

        txtCaseDistrict.Visible = optCaseDistrict.Checked
        ' Hiding the district box also blanks it, so switching to Superior and back starts with an
        ' empty district name, and stale text cannot satisfy the district-name check on the case
        ' page.
        If txtCaseDistrict.Visible = False Then txtCaseDistrict.Text = String.Empty
    End Sub

    Private Sub frmMAGenLit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs only for user-initiated closes that Cancel or Finish have not already handled;
        ' other close reasons, and any close after m_cancelClicked is set, pass straight through.
        If e.CloseReason = CloseReason.UserClosing And m_cancelClicked = False Then
            ' A null Tag means a new case, which may already have been saved by leaving the case
            ' page. Exit therefore offers save (Yes), discard (No) or stay (any other result).
            If Me.Tag Is Nothing Then
                Dim dr As System.Windows.Forms.DialogResult
                Using c As New dlgConfirmExit
                    dr = c.ShowDialog
                End Using
                If dr = Windows.Forms.DialogResult.No Then
                    Try
                        ' Discarding removes the stored case record. A failure is logged and
                        ' shown, but the form still closes because e.Cancel is not set on this
                        ' path.
                        m_case.Delete()
                    Catch errx As Exception
                        My.Application.Log.WriteException(errx)
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & _
                                                errx.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                ElseIf dr = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' SaveCase has no handler of its own, so its exceptions land here; on
                        ' failure the close is cancelled so the user can try again.
                        SaveCase()
                    Catch errx As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                                            errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                                            "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' The default folder is created only when m_case.index is non-zero, because
                    ' the index is the last segment of the folder path.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any other dialog result keeps the form open.
                    e.Cancel = True
                End If
            Else
                ' When editing an existing case nothing is saved or deleted here; only a Yes/No
                ' confirmation guards the close.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub frmMAGenLit_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Assign an instance of our List View Column Sorter to the list view...
        myListViewSorter.SortColumn = 0
        ' The sorter is assigned before any rows are loaded, so the Sort call in
        ' RefreshPartiesList already uses it.
        lstParties.ListViewItemSorter = myListViewSorter
        ' Fills the attorney combo before Shown calls ShowCase, which looks up the case's attorney
        ' among these items.
        LoadMyAttorneys()

        If Me.Tag IsNot Nothing Then
            If TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
                ' Edit mode: the caller passes the existing TLCase in Tag. A Tag of any other type
                ' leaves the new blank case in m_case without the defaults below, while the exit
                ' handlers still take their Tag-is-set path.
                m_case = CType(Me.Tag, BranoBexDB.TLCase)
                ' In the caption, && shows a literal ampersand and &N makes N the mnemonic, so the
                ' button reads "Save & Next >".
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' A new case gets fixed state and aop values; CreateDefaultCaseFolder uses both as
            ' folder names.
            m_case.state = "MA"
            m_case.stateFull = "Massachusetts"
            m_case.aop = "General Litigation"
        End If
    End Sub

    ''' <summary>
    ''' Checks the role and name, copies the radio-button and date values the bindings do not cover
    ''' into m_currentParty, and saves it against the current case. It then stores an outside
    ''' attorney, runs the conflict check, reloads the list and resets the editor to a blank party.
    ''' A failed check or a failed party save returns early and leaves the editor as it was.
    ''' </summary>
    Private Sub SaveParty()
        If optPlaintiff.Checked = False And optDefendant.Checked = False Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            ' Each validation message in this form is shown twice with the same text: first for 1
            ' ms, then for 5000 ms (8000 ms for the folder messages).
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf & _
                           "in this case before you can save.", optPlaintiff, 1)
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf & _
                           "in this case before you can save.", optPlaintiff, 5000)
            Exit Sub
        End If

        ' Only emptiness is checked, so a name made of spaces passes.
        If txtName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 5000)
            Exit Sub
        End If

        ' Gender is stored as a code: Female is "0", Male is "1", and anything else, including
        ' optNone, is "2". ShowParty maps the same codes back.
        If optFemale.Checked Then
            m_currentParty.gender = "0"
        ElseIf optMale.Checked Then
            m_currentParty.gender = "1"
        Else
            m_currentParty.gender = "2"
        End If

        If optPlaintiff.Checked Then
            m_currentParty.glType = "Plaintiff"
        ElseIf optDefendant.Checked Then
            m_currentParty.glType = "Defendant"
        Else
            m_currentParty.glType = String.Empty
        End If

        'Because the datetimepicker doesn't support dates before 1753, we need to do some goofy things when saving a party.
        m_currentParty.dob = dtDOB.Text

        ' Links the party to the case through the case index as text; for example, index 42 is
        ' stored as cReference "42".
        m_currentParty.cReference = CStr(m_case.index)
        Try
            ' A failed save stops here, before the attorney copy, the conflict check and the
            ' reset, so the entered data stays on screen for a retry.
            m_currentParty.Save()
        Catch dberr As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & dberr.Message, "Error Saving Party", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'Now, check if this party is represented by an attorney not in our firm, so we
        'can add them to the attorney's table as well.
        If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) = False Then
            Dim pa As BranoBexDB.GenLit.MA.Attorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(m_currentParty.aReference)
            pa.case_id = CInt(m_case.index)
            ' Read after the party's Save call, so it carries whatever id that call left on the
            ' object.
            pa.client_id = CInt(m_currentParty.id)
            'Now, save this attorney to our table.
            Try
                pa.Save()
            Catch errx As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & errx.Message, _
                                "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Do a conflict check after saving our party.
        If m_currentParty.ssn.Length = 0 And m_currentParty.taxID.Length > 0 Then
            ' Reached only when the SSN is empty and a tax ID exists, so the tax ID becomes the
            ' conflict key. The Else branch sends the SSN text even when both are empty.
            DoConflictCheck(m_currentParty.taxID, m_currentParty.fml, CInt(m_case.index))
        Else
            DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, CInt(m_case.index))
        End If
        ' The list is refreshed first so it shows the party just saved. A fresh Person then
        ' replaces it and is rebound before ShowParty blanks the controls that are not bound.
        RefreshPartiesList()
        m_currentParty = New BranoBexDB.GenLit.MA.Person
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub ShowParty()
        ' Name, address and attorney are not data-bound, so they are pushed into their controls
        ' here. The attorney text is the fullName of the record looked up by aReference.
        txtName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        txtAttorney.Text = BranoBexDB.GenLit.MA.Attorney.GetAttorney(m_currentParty.aReference).fullName

        If m_currentParty.gender = "0" Then
            optFemale.Checked = True
        ElseIf m_currentParty.gender = "1" Then
            optMale.Checked = True
        Else
            optNone.Checked = True
        End If

        ' Any glType other than the two role strings clears both options, and SaveParty will then
        ' refuse to save until one is chosen.
        If m_currentParty.glType = "Plaintiff" Then
            optPlaintiff.Checked = True
        ElseIf m_currentParty.glType = "Defendant" Then
            optDefendant.Checked = True
        Else
            optPlaintiff.Checked = False
            optDefendant.Checked = False
        End If

        'Because the datetimepicker doesn't support dates before 1753, we need to do some goofy things when saving a party.
        If IsDate(m_currentParty.dob) Then
            dtDOB.EditValue = m_currentParty.dob
        Else
            dtDOB.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each binding is cleared before it is re-added because a control cannot hold two bindings for
    ''' the same property. OnPropertyChanged pushes every keystroke into the current Person, which
    ''' is how phone, ssn and taxID reach it without SaveParty copying them.
    ''' </summary>
    Private Sub BindPartyFields()
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged)
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxID.DataBindings.Clear()
        txtTaxID.DataBindings.Add("Text", m_currentParty, "taxID", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>
    ''' Copies the case-page controls that are not data-bound into m_case and saves it. It has no
    ''' error handling of its own, so each caller wraps it in Try and cancels its action on failure.
    ''' </summary>
    Private Sub SaveCase()
        ' An attorney is written only when the selected item is a BranoBexDB.Attorney; with no
        ' selection, the previous aReference is kept.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        'Apply our active status.
        m_case.active = optCaseActive.Checked

        'Check for district court.
        If optCaseDistrict.Checked Then
            ' custom2 carries the district name, and an empty value is what ShowCase reads as a
            ' Superior court case.
            m_case.custom2 = txtCaseDistrict.Text
        Else
            m_case.custom2 = String.Empty
        End If

        ' custom1 carries the custom folder path. It is blanked unless the custom option is
        ' checked and the path still exists at save time.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        m_case.Save()
    End Sub

    Private Sub ShowCase()
        'Set up our attorney.
        For Each att As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            ' Attorneys are matched by bboNum. If none matches, the current selection stays: the
            ' single attorney LoadMyAttorneys preselected, or nothing.
            If att.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = att
                Exit For
            End If
        Next

        'Set our case status.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        'Set our case court type.
        If m_case.custom2.Length > 0 Then
            optCaseDistrict.Checked = True
            txtCaseDistrict.Text = m_case.custom2
        Else
            optCaseSuperior.Checked = True
        End If

        'Set the custom case folder location.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            ' If the saved custom folder no longer exists, the designer default (BranoBex-managed
            ' folder) stays selected.
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub

    ''' <summary>
    ''' Unlike BindPartyFields, these bindings are not cleared first, so this runs only once, from
    ''' Shown.
    ''' </summary>
    Private Sub BindCaseFields()
        'Set up our bindings for the case fields.
        txtCaseName.DataBindings.Add("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbCaseCounty.DataBindings.Add("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCaseDocket.DataBindings.Add("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub RefreshPartiesList()
        ' Clearing drops any selection, and lstParties_SelectedIndexChanged returns at once when
        ' nothing is selected.
        Me.lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Me.lstParties.BeginUpdate()

        Dim lstItemList As New List(Of ListViewItem)
        Dim arr As New ArrayList
        ' Loads each Person stored for this case's index. Each becomes one row whose Tag keeps the
        ' Person, which selection and deletion read back.
        arr = BranoBexDB.GenLit.MA.Person.GetPeople(m_case.index)
        For Each p As BranoBexDB.GenLit.MA.Person In arr
            Dim lItem As New ListViewItem
            lItem.Tag = p
            lItem.Text = p.lfm
            lItem.SubItems.Add(New ListViewItem.ListViewSubItem(lItem, p.glType))
            lstItemList.Add(lItem)
        Next
        Me.lstParties.Items.AddRange(lstItemList.ToArray)

        'Resize our columns as needed.
        For Each col As ColumnHeader In Me.lstParties.Columns
            ' An empty list is sized to its headers so the column captions stay readable;
            ' otherwise the columns fit their contents.
            If Me.lstParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        'Sort the items.
        Me.lstParties.Sort()
        ' EndUpdate comes after Sort so the list repaints once with the sorted rows; the cursor is
        ' restored last.
        Me.lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadMyAttorneys()
        ' Every attorney from GetAttorneys becomes a combo item. When there is exactly one, it is
        ' preselected, so the attorney check on the case page passes without a choice.
        Dim al As ArrayList = BranoBexDB.Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(al)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Bindings are added here rather than in Load, after Load has settled which TLCase m_case is.
    ''' ShowCase then sets the unbound case controls, and RefreshPartiesList loads this case's
    ''' parties.
    ''' </summary>
    Private Sub frmMAGenLit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Add our databindings.
        BindCaseFields()
        BindPartyFields()
        ShowCase()
        RefreshPartiesList()
    End Sub

    ''' <summary>
    ''' Handles the wizard's Cancel button with the same rules as FormClosing, but sets
    ''' m_cancelClicked on each leaving path so a FormClosing raised afterwards does not prompt
    ''' again. Setting e.Cancel keeps the wizard open.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If Me.Tag Is Nothing Then
            Dim dr As System.Windows.Forms.DialogResult
            Using c As New dlgConfirmExit
                dr = c.ShowDialog
            End Using
            If dr = Windows.Forms.DialogResult.No Then
                Try
                    ' No discards the stored case record, and a failure is logged and shown.
                    m_case.Delete()
                Catch errx As Exception
                    My.Application.Log.WriteException(errx)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & _
                                            errx.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
                m_cancelClicked = True
            ElseIf dr = Windows.Forms.DialogResult.Yes Then
                Try
                    SaveCase()
                Catch errx As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                                        errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                                        "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    e.Cancel = True
                    Exit Sub
                End Try

                ' Same folder rule as the other exit paths: nothing is created while m_case.index
                ' is 0.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                ' Set after a successful save so the close that follows skips the FormClosing
                ' prompt.
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        Else
            If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finish first offers to save an edited party, then saves the case, creates the default folder
    ''' if needed and sets m_cancelClicked. A Cancel answer or a failed case save keeps the wizard
    ''' open.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If m_currentParty.hasChanged = True Then
            Dim confirm As System.Windows.Forms.DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Save changes to the current party before exiting?", _
                                                                               "Save Changes?", MessageBoxButtons.YesNoCancel, _
                                                                               MessageBoxIcon.Question)
            If confirm = Windows.Forms.DialogResult.Cancel Then e.Cancel = True : Exit Sub
            ' SaveParty may stop at its own validation without saving; Finish still goes on to
            ' save the case.
            If confirm = Windows.Forms.DialogResult.Yes Then SaveParty()
        End If
        Try
            SaveCase()
        Catch errx As Exception

            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                    errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                    "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub

        End Try
        ' No folder is created while m_case.index is 0.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If
        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds CasesPath\state\aop\index; for example, state "MA", aop "General Litigation" and
    ''' index 42 give &lt;CasesPath&gt;\MA\General Litigation\42. Missing parent folders are created
    ''' too. A creation failure is shown but not rethrown, so the caller still finishes.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim folder As String = My.Settings.CasesPath
        folder = System.IO.Path.Combine(folder, m_case.state)
        folder = System.IO.Path.Combine(folder, m_case.aop)
        folder = System.IO.Path.Combine(folder, CStr(m_case.index))
        If Not My.Computer.FileSystem.DirectoryExists(folder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(folder)
            Catch errx As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & _
                        errx.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks run only when moving forward off the page named WizardPageCase; going back, or
    ''' leaving any other page, is never blocked. Each failed check shows a tooltip on the control
    ''' at fault and sets e.Cancel so the page does not change.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) _
        Handles CaseWizard.SelectedPageChanging
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    ' caseName already reaches m_case through its binding; here only the control
                    ' text is checked, and only for emptiness.
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    If (cmbCaseAttorney.SelectedItem Is Nothing) = True Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    'Now, make sure we've made a selection for a district or superior court case.
                    If optCaseDistrict.Checked = False And optCaseSuperior.Checked = False Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Selection Required"
                        tipWizard.Show("You must select whether this is a district court or superior court" & vbCrLf & _
                                       "case before you can continue.", optCaseSuperior, 1)
                        tipWizard.Show("You must select whether this is a district court or superior court" & vbCrLf & _
                                       "case before you can continue.", optCaseSuperior, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' The district name is required only for District cases; Superior cases keep
                    ' custom2 empty.
                    If optCaseDistrict.Checked And txtCaseDistrict.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "District Name Required"
                        tipWizard.Show("If this is a district court case, you must enter the name of the " & vbCrLf & _
                                       "district before you can continue.", txtCaseDistrict, 1)
                        tipWizard.Show("If this is a district court case, you must enter the name of the " & vbCrLf & _
                                       "district before you can continue.", txtCaseDistrict, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    'Now, make sure we have a custom folder selected if the radio button is checked.
                    If optCustomCaseFolder.Checked Then
                        ' An empty path and a path that does not exist get separate messages. Both
                        ' name the default-folder option by reading its current caption.
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & _
                                           vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & _
                                           "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & _
                                           "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & _
                                           vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & _
                                           "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & _
                                           "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = False Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & _
                                           "select a folder for this case before you can continue." & vbCrLf & vbCrLf & _
                                           "If you don't want to use a custom folder for this case, choose the " & vbCrLf & _
                                           "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & _
                                           "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & _
                                           "select a folder for this case before you can continue." & vbCrLf & vbCrLf & _
                                           "If you don't want to use a custom folder for this case, choose the " & vbCrLf & _
                                           "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & _
                                           "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If

                    End If

                    'Check for our active status.
                    m_case.active = optCaseActive.Checked

                    If (cmbCaseAttorney.SelectedItem Is Nothing) = False Then
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
                    End If

                    'Now, apply our case folder.
                    If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    ' For the default option, custom1 was just set to "0", while SaveCase writes
                    ' String.Empty for the same choice, so the stored value depends on which save
                    ' ran last. A custom path is stored only while it still exists.
                    If optCustomCaseFolder.Checked Then
                        If (txtCustomCaseFolder.Text.Length > 0 AndAlso _
                            My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text)) = True Then
                            m_case.custom1 = txtCustomCaseFolder.Text
                        End If
                    End If

                    'Set our creation date if it's null.
                    If Me.Tag Is Nothing Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)

                    'Saving this case will commit it to the database and should prevent two users
                    'from simultaneously creating cases with the same Case ID.
                    Try
                        ' A failed save cancels the page change. A successful one leaves the case
                        ' stored, and that stored record is what the exit handlers delete when a
                        ' new case is discarded.
                        m_case.Save()
                    Catch errx As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & _
                                errx.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", _
                                "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Edits the current party's address in a dialog. Fields are copied in, copied back only on OK,
    ''' and the address box is refreshed from AddressString either way.
    ''' </summary>
    Private Sub EditAddress()
        Using addressDlg As New dlgAddress
            addressDlg.txtAddress1.Text = m_currentParty.address1
            addressDlg.txtAddress2.Text = m_currentParty.address2
            addressDlg.txtCity.Text = m_currentParty.city
            addressDlg.txtZip.Text = m_currentParty.zip
            addressDlg.txtCounty.Text = m_currentParty.county

            'Select our state.
            For Each s As String In addressDlg.cmbState.Properties.Items
                ' The state combo is matched by exact string. A party state that is not in the
                ' list leaves the combo unselected, and OK then stores an empty state.
                If s = m_currentParty.state Then
                    addressDlg.cmbState.SelectedItem = s
                    Exit For
                End If
            Next

            If addressDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = addressDlg.txtAddress1.Text
                m_currentParty.address2 = addressDlg.txtAddress2.Text
                m_currentParty.city = addressDlg.txtCity.Text
                m_currentParty.zip = addressDlg.txtZip.Text
                m_currentParty.county = addressDlg.txtCounty.Text
                If addressDlg.cmbState.SelectedItem Is Nothing = True Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(addressDlg.cmbState.SelectedItem)
                    m_currentParty.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_currentParty.state)
                    ' An empty lookup result falls back to the abbreviation; for example, a state
                    ' "XX" with no full name stores "XX" in both fields.
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using
        txtAddress.Text = m_currentParty.AddressString
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Opens the party-attorney dialog pre-filled with the party as a pro se default and places the
    ''' party's current attorney in one of four options. On OK it saves an attorney record for the
    ''' chosen option and points aReference at its id. A failed save leaves aReference and the
    ''' attorney box untouched.
    ''' </summary>
    Private Sub EditAttorney()
        'Get our current party attorney.
        Dim att As New BranoBexDB.GenLit.MA.Attorney
        Using dlg As New dlgPartyAttorney
            Dim theParty As BranoBexDB.GenLit.MA.Person = m_currentParty
            ' The default pro se name is the party's fml with ", Pro Se" appended; for example, "A
            ' B" becomes "A B, Pro Se".
            dlg.m_ProSeInfo.name = theParty.fml & ", Pro Se"
            dlg.m_ProSeInfo.address1 = theParty.address1
            dlg.m_ProSeInfo.address2 = theParty.address2
            dlg.m_ProSeInfo.addressString = theParty.AddressString
            dlg.m_ProSeInfo.city = theParty.city
            dlg.m_ProSeInfo.state = theParty.state
            dlg.m_ProSeInfo.stateFull = theParty.stateFull
            dlg.m_ProSeInfo.zip = theParty.zip
            dlg.m_ProSeInfo.phone = theParty.phone

            If txtAttorney.Text.Length > 0 Then
                att = BranoBexDB.GenLit.MA.Attorney.GetAttorney(m_currentParty.aReference)
                If att.id = 0 Then
                    'Since the attorney's id is zero, we didn't return one from the database.
                    dlg.optNone.Checked = True
                ElseIf att.fullName.Contains(m_currentParty.fml) And att.firmName.Length = 0 Then
                    'This is our pro se litigant.
                    dlg.m_ProSeInfo.name = att.fullName
                    ' Pro se is recognised when the stored fullName contains the party's fml and
                    ' the firm is empty, for example "A B, Pro Se" for party "A B". The stored
                    ' details then override the defaults set above.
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

                    dlg.txtOtherName.Text = att.fullName
                    dlg.txtOtherAddress.Text = att.AddressString
                    dlg.txtOtherPhone.Text = att.phone
                    dlg.txtOtherFax.Text = att.fax
                    dlg.txtOtherEmail.Text = att.email
                    dlg.optProSe.Checked = True
                ElseIf att.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(att.bboNum) Then
                    'This is one of our attorneys.
                    For Each a As BranoBexDB.Attorney In dlg.cmbMyAttorneys.Properties.Items
                        ' The firm attorney is found in the dialog's own list by bboNum; without a
                        ' match the option is still checked but no attorney is selected.
                        If a.bboNum = att.bboNum Then
                            dlg.cmbMyAttorneys.SelectedItem = a
                            Exit For
                        End If
                    Next
                    dlg.optMyAttorney.Checked = True
                Else
                    ' Any other attorney is treated as an outside attorney, and its details go
                    ' into the Other fields and the dialog's m_address.
                    dlg.txtOtherBBO.Text = att.bboNum
                    dlg.txtOtherFirm.Text = att.firmName
                    dlg.m_address.address1 = att.address1
                    dlg.m_address.address2 = att.address2
                    dlg.m_address.city = att.city
                    dlg.m_address.zip = att.zip
                    dlg.m_address.state = att.state
                    dlg.m_address.stateFull = att.stateFull
                    dlg.m_address.addressString = att.AddressString
                    dlg.txtOtherName.Text = att.fullName
                    dlg.txtOtherAddress.Text = att.AddressString
                    dlg.txtOtherPhone.Text = att.phone
                    dlg.txtOtherFax.Text = att.fax
                    dlg.txtOtherEmail.Text = att.email
                    dlg.optOtherAttorney.Checked = True
                End If
            End If

            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If dlg.optMyAttorney.Checked Then
                    ' Without a valid firm-attorney selection, the party is left with no attorney
                    ' instead of raising an error.
                    If dlg.cmbMyAttorneys.SelectedItem Is Nothing = False And TypeOf (dlg.cmbMyAttorneys.SelectedItem) Is BranoBexDB.Attorney Then
                        Dim myAtt As BranoBexDB.Attorney = CType(dlg.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        ' Only the name, bboNum and email come from the firm attorney; the firm
                        ' name, address, phone and fax come from the firm record.
                        Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        att.fullName = myAtt.fullName
                        att.bboNum = myAtt.bboNum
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
                        ' client_id and case_id tie this attorney record to the current party and
                        ' the current case.
                        att.client_id = CInt(m_currentParty.id)
                        att.case_id = CInt(m_case.index)
                        Try
                            att.Save()
                        Catch attSaveError As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & _
                                            attSaveError.Message, "Error Saving Attorney", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        ' This runs only after Save succeeded, so the party points to the saved id.
                        m_currentParty.aReference = CStr(att.id)
                    Else
                        att = New BranoBexDB.GenLit.MA.Attorney
                        m_currentParty.aReference = String.Empty
                    End If
                ElseIf dlg.optOtherAttorney.Checked Then
                    ' Outside attorney: name, BBO, firm, phone, fax and email come from the dialog
                    ' fields, and the address from its m_address.
                    att.fullName = dlg.txtOtherName.Text
                    att.bboNum = dlg.txtOtherBBO.Text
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
                    att.client_id = CInt(m_currentParty.id)
                    att.case_id = CInt(m_case.index)
                    Try
                        att.Save()
                    Catch attSaveError As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & _
                                        attSaveError.Message, "Error Saving Attorney", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aReference = CStr(att.id)
                ElseIf dlg.optProSe.Checked Then
                    ' Pro se: BBO and firm are forced empty, which is what the pro se check above
                    ' relies on when the dialog opens again.
                    att.fullName = dlg.txtOtherName.Text
                    att.bboNum = String.Empty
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
                    att.client_id = CInt(m_currentParty.id)
                    att.case_id = CInt(m_case.index)
                    Try
                        att.Save()
                    Catch attSaveError As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & _
                                        attSaveError.Message, "Error Saving Attorney", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aReference = CStr(att.id)
                ElseIf dlg.optNone.Checked Then
                    ' None clears the link, and the attorney box then shows the new Attorney's
                    ' fullName.
                    att = New BranoBexDB.GenLit.MA.Attorney
                    m_currentParty.aReference = String.Empty
                End If

            End If
        End Using
        ' Runs on every way out of the Using block except the early Exit Sub after a failed save.
        txtAttorney.Text = att.fullName
    End Sub

    ''' <summary>
    ''' Edits the first, middle and last names; the name box is refreshed from fml whether or not OK
    ''' was pressed.
    ''' </summary>
    Private Sub EditName()
        Using nameDlg As New dlgName
            nameDlg.txtFirstName.Text = m_currentParty.firstName
            nameDlg.txtMiddleName.Text = m_currentParty.middleName
            nameDlg.txtLastName.Text = m_currentParty.lastName

            If nameDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.firstName = nameDlg.txtFirstName.Text
                m_currentParty.middleName = nameDlg.txtMiddleName.Text
                m_currentParty.lastName = nameDlg.txtLastName.Text
            End If
        End Using
        txtName.Text = m_currentParty.fml
    End Sub

    Private Sub txtAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAttorney()
    End Sub

    ''' <summary>
    ''' Clicking the current sort column flips the direction. Clicking a new column sorts
    ''' ascending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Determine whether the column is the same as the last column clicked.
        If Me.myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If Me.myListViewSorter.Order = SortOrder.Ascending Then
                Me.myListViewSorter.Order = SortOrder.Descending
            Else
                Me.myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            Me.myListViewSorter.SortColumn = e.Column
            Me.myListViewSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstParties.Sort()
    End Sub

    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        SaveParty()

    End Sub

    ''' <summary>
    ''' Deletes every selected row whose Tag is a Person, after one confirmation. The first failure
    ''' stops the remaining deletes, and the list is reloaded to show what is really left.
    ''' m_currentParty is not reset, so the editor keeps showing its party even if that party was
    ''' just deleted.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        Using pcd As New dlgConfirmDelete
            If lstParties.SelectedItems.Count > 1 Then
                ' Tells the confirmation dialog that more than one party is selected.
                pcd.multiItems(True)
            End If
            If pcd.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                For Each itm As ListViewItem In lstParties.SelectedItems
                    If TypeOf (itm.Tag) Is BranoBexDB.GenLit.MA.Person Then
                        Try
                            CType(itm.Tag, BranoBexDB.GenLit.MA.Person).Delete()
                        Catch errx As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & errx.Message, _
                                            "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' The list is rebuilt only after the loop, so SelectedItems does not change while
                ' deleting.
                RefreshPartiesList()
            End If
        End Using
    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub

    Private Sub txtName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Two glyph buttons share this event: the one captioned "Edit..." opens the name dialog,
        ' and any other glyph with an image opens the party search.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            'Pop open our dialog to search for a party.
            Using chooseDlg As New dlgChooseParty()
                If chooseDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Only a CommonParty result is used. It is converted to the same type as
                    ' m_currentParty and replaces the party in the editor.
                    If TypeOf (chooseDlg.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                        m_currentParty = CType(CType(chooseDlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), _
                                  GenLit.MA.Person)
                        ' The role comes from the radio buttons, so a plaintiff or defendant
                        ' choice made before the search is kept.
                        If optPlaintiff.Checked Then
                            m_currentParty.glType = "Plaintiff"
                        ElseIf optDefendant.Checked Then
                            m_currentParty.glType = "Defendant"
                        Else
                            m_currentParty.glType = String.Empty
                        End If

                        'Now, update our form to show the values we've selected.
                        BindPartyFields()
                        ShowParty()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp
        ' F5 reloads the list from the database; Delete removes the selected parties after
        ' confirmation.
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()

        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        ' Ignores events with no selection, such as those raised while the list is cleared or
        ' rebuilt.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        If m_currentParty.hasChanged = True Then
            Dim confirm As System.Windows.Forms.DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", _
                                                                               "Save Changes?", MessageBoxButtons.YesNoCancel, _
                                                                               MessageBoxIcon.Question)
            ' Cancel keeps the current party in the editor even though the list selection has
            ' already moved.
            If confirm = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If confirm = Windows.Forms.DialogResult.Yes Then SaveParty()
        End If
        ' Checked again because SaveParty rebuilds the list, which removes the selection that
        ' raised this event.
        If lstParties.SelectedItems.Count > 0 Then
            ' The row's Tag is the Person loaded by RefreshPartiesList, so once rebound, edits go
            ' straight to that object.
            m_currentParty = CType(lstParties.SelectedItems.Item(0).Tag, BranoBexDB.GenLit.MA.Person)
            BindPartyFields()
            ShowParty()
        End If
    End Sub

    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        'Create a new party and destroy the old one.
        m_currentParty = New BranoBexDB.GenLit.MA.Person
        BindPartyFields()
        ShowParty()
    End Sub
End Class
