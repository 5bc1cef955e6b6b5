' Drives the save, display and exit steps of a divorce-case wizard, moving values between the
' form's controls and two objects: m_case, the case being built, and m_currentChild, the child
' being edited. Some fields are two-way bound to those objects through BindCaseFields and
' BindChildFields, while the rest are copied by hand: the Show methods copy object values to
' controls, and the Save methods copy them back and persist. The Shown handler sets up the
' bindings and fills the lists before ShowCase runs, because ShowCase selects items from those
' lists. The Cancel and Finish handlers save or delete the case, may create its default folder,
' and set m_cancelClicked on every path that lets the wizard close.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports BranoBexDB
Partial Public Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies the unbound child controls into m_currentChild and saves it, then resets the page to
    ''' a fresh empty child. Nothing is saved without a name.
    ''' </summary>
    Private Sub SaveChild()
        'A name must be entered before saving
        If txtChildName.Text.Length = 0 Then
            ' The tooltip is anchored to the name box so the user sees which field is missing;
            ' nothing is written to the child on this path.
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
        Else
            ' Gender is stored as text: "0" for female, "1" for male and "-1" when neither option
            ' is checked. ShowChild and RefreshPartiesList read the same codes.
            If optChildFemale.Checked Then
                m_currentChild.gender = "0"
            ElseIf optChildMale.Checked Then
                m_currentChild.gender = "1"
            Else
                m_currentChild.gender = "-1"
            End If

            ' The date is kept as the editor's text. ShowChild restores it only if IsDate accepts
            ' it, so unparsable text comes back as an empty editor.
            m_currentChild.dob = dtChildDOB.Text

            If cmbChildBirthState.SelectedItem Is Nothing Then
                m_currentChild.stateOfBirth = String.Empty
                m_currentChild.stateOfBirthFull = String.Empty
            Else
                ' The short state value comes from the selected item, overriding whatever the
                ' bound Text wrote into stateOfBirth.
                m_currentChild.stateOfBirth = cmbChildBirthState.SelectedItem
                m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
                ' If the lookup finds no full name for the abbreviation, the abbreviation itself
                ' is stored as the full name, so the full field is never left empty when a state
                ' was chosen.
                If m_currentChild.stateOfBirthFull.Length = 0 Then m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
            End If

            m_currentChild.CommonBirth = chkCommonChild.Checked

            ' TypeOf is False for Nothing as well as for any other item type, so an empty combo
            ' stores 0 as the parent reference.
            If TypeOf cmbBirthFather.SelectedItem Is Divorce.Common.Party Then
                m_currentChild.bfRef = (DirectCast(cmbBirthFather.SelectedItem, BranoBexDB.Divorce.Common.Party).id)
            Else
                m_currentChild.bfRef = 0
            End If

            If TypeOf cmbBirthMother.SelectedItem Is Divorce.Common.Party Then
                m_currentChild.mRef = (DirectCast(cmbBirthMother.SelectedItem, BranoBexDB.Divorce.Common.Party).id)
            Else
                m_currentChild.mRef = 0
            End If

            m_currentChild.AdultDependent = chkAdultDependant.Checked
            ' Ties the child to the current case by its index. This is the same key
            ' RefreshChildList uses to load the case's children.
            m_currentChild.caseReference = m_case.index

            Try
                ' A failed save shows the error and returns before the reset below, so the user's
                ' entries stay on screen to be corrected and saved again.
                m_currentChild.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the child: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                                                           "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' After a successful save, the list is reloaded to show the new child, and the
            ' conflict check runs on the saved child's SSN, name and case index before the object
            ' is replaced.
            RefreshChildList()
            DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))

            ' A new Child replaces the saved one. BindChildFields has to run after this line so
            ' the bound text boxes point at the new object and not the saved one. ShowChild then
            ' clears the unbound controls.
            m_currentChild = New Divorce.Common.Child
            cmbBirthFather.SelectedItem = Nothing
            cmbBirthMother.SelectedItem = Nothing
            BindChildFields()
            ShowChild()

        End If
    End Sub
    ''' <summary>
    ''' Copies m_currentChild into the unbound controls, mirroring the assignments in SaveChild.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = m_currentChild.fullName
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
        txtChildAddress.Text = m_currentChild.AddressString
        cmbSameAddressList.SelectedItem = Nothing
        ' Preselects the first party whose address text equals the child's. The length check stops
        ' an empty address from matching a party that has no address.
        For Each parent As Divorce.Common.Party In cmbSameAddressList.Properties.Items
            If parent.AddressString.Length > 0 AndAlso parent.AddressString = m_currentChild.AddressString Then
                cmbSameAddressList.SelectedItem = parent
                Exit For
            End If
        Next
        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            ' Unchecking both options shows the "-1" or unknown gender, so the next SaveChild
            ' stores "-1" again.
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If
        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If
        chkCommonChild.Checked = m_currentChild.CommonBirth
        chkAdultDependant.Checked = m_currentChild.AdultDependent
        ' Both parent combos are cleared first, so a reference of 0, or an id that no listed party
        ' has, leaves them blank.
        cmbBirthMother.SelectedItem = Nothing
        cmbBirthFather.SelectedItem = Nothing
        For Each party As Divorce.Common.Party In cmbBirthMother.Properties.Items
            If party.id = m_currentChild.mRef Then
                cmbBirthMother.SelectedItem = party
                Exit For
            End If
        Next
        For Each party As Divorce.Common.Party In cmbBirthFather.Properties.Items
            If party.id = m_currentChild.bfRef Then
                cmbBirthFather.SelectedItem = party
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Binds the child text fields to m_currentChild so each keystroke updates the object
    ''' (OnPropertyChanged). Each control's bindings are cleared first because WinForms refuses a
    ''' second binding on the same Text property, and this method runs again after every save.
    ''' </summary>
    Private Sub BindChildFields()
        txtChildSSN.DataBindings.Clear()
        txtChildSSN.DataBindings.Add(New Binding("Text", m_currentChild, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCity.DataBindings.Clear()
        txtChildBirthCity.DataBindings.Add(New Binding("Text", m_currentChild, "cityOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCounty.DataBindings.Clear()
        txtChildBirthCounty.DataBindings.Add(New Binding("Text", m_currentChild, "countyOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbChildBirthState.DataBindings.Clear()
        cmbChildBirthState.DataBindings.Add(New Binding("Text", m_currentChild, "stateOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCountry.DataBindings.Clear()
        txtChildBirthCountry.DataBindings.Add(New Binding("Text", m_currentChild, "countryOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Copies the unbound case controls into m_case and saves it. Exceptions from Save are not
    ''' caught here; both wizard handlers catch them and keep the wizard open.
    ''' </summary>
    Private Sub SaveCase()
        ' The case stores the attorney's bboNum. When no Attorney is selected, the previous
        ' reference is kept unchanged.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is Attorney Then m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, Attorney).bboNum


        m_case.active = optCaseActive.Checked

        ' The other side's position is always the opposite of the client's. Choosing neither
        ' clears both positions and ocReference.
        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

        If optCustomCaseFolder.Checked Then
            ' A custom folder is stored only if its text is non-empty and the directory exists at
            ' save time; otherwise custom1 is cleared, so the default folder logic applies.
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        m_case.marriedLastDate = dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            ' Same abbreviation and full-name handling as the child's birth state, with the
            ' abbreviation as the fallback full name.
            m_case.stateOfMarriage = cmbCaseMarriageState.SelectedItem
            m_case.stateOfMarriageFull = TL2Database.GetFullStateName(m_case.stateOfMarriage)
            If m_case.stateOfMarriageFull.Length = 0 Then m_case.stateOfMarriageFull = m_case.stateOfMarriage
        End If

        m_case.Save()
    End Sub
    ''' <summary>
    ''' Loads m_case into the unbound controls, the reverse of SaveCase.
    ''' </summary>
    Private Sub ShowCase()
        ' Attorneys are matched on bboNum. If none matches, the combo keeps its current selection,
        ' which LoadMyAttorneys sets when only one attorney exists.
        For Each atty As Attorney In cmbCaseAttorney.Properties.Items
            If atty.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = atty
                Exit For
            End If
        Next

        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        ' Any position other than the two known strings, including empty, shows as "neither".
        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            optCaseNeither.Checked = True
        End If

        ' A stored folder that no longer exists on disk is ignored, and the folder options keep
        ' their current state.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        If IsDate(m_case.dateOfMarriage) Then
            dtCaseDOM.EditValue = m_case.dateOfMarriage
        Else
            dtCaseDOM.EditValue = String.Empty
        End If

        If IsDate(m_case.marriedLastDate) Then
            dtCaseDLL.EditValue = m_case.marriedLastDate
        Else
            dtCaseDLL.EditValue = String.Empty
        End If

        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
        cmbSameAddressMarriedList.SelectedItem = Nothing
        ' Preselects the party living at the marriage address, with the same empty-address guard
        ' as in ShowChild. This needs cmbSameAddressMarriedList to be filled first by
        ' RefreshPartiesList.
        For Each parent As Divorce.Common.Party In cmbSameAddressMarriedList.Properties.Items
            If parent.AddressString.Length > 0 AndAlso parent.AddressString = m_case.MarriedAddressString Then
                cmbSameAddressMarriedList.SelectedItem = parent
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Unlike BindChildFields, this does not clear existing bindings, so it must run only once per
    ''' form. The Shown handler is its only caller here.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseDistrict.DataBindings.Add(New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCourtTown.DataBindings.Add(New Binding("Text", m_case, "custom4", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCountry.DataBindings.Add(New Binding("Text", m_case, "countryOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Rebuilds the children list for the current case. The rows are added in one batch inside
    ''' BeginUpdate and EndUpdate, so the list repaints once.
    ''' </summary>
    Private Sub RefreshChildList()
        lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstChildren.BeginUpdate()

        Dim items As New List(Of ListViewItem)
        Dim list As New ArrayList()

        list = Divorce.Common.Child.GetChildren(m_case.index)
        For Each child As Divorce.Common.Child In list
            Dim item As New ListViewItem
            ' The Child object travels with its row in Tag.
            item.Tag = child
            item.Text = child.fullName
            items.Add(item)
        Next

        lstChildren.Items.AddRange(items.ToArray)

        For Each column As ColumnHeader In lstChildren.Columns
            ' With no rows, columns are sized to their headers, because sizing to empty content
            ' would shrink them to nothing.
            If lstChildren.Items.Count = 0 Then
                column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads the case's parties into the parties list and into every combo that chooses a party,
    ''' clearing each one first so repeated calls do not duplicate items.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        cmbSameAddressList.Properties.Items.Clear()
        cmbBirthFather.Properties.Items.Clear()
        cmbBirthMother.Properties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim items As New List(Of ListViewItem)
        Dim list As New ArrayList
        Dim femaleList As New ArrayList
        Dim maleList As New ArrayList
        list = Divorce.Common.Party.GetParties(m_case.index)
        ' A single pass builds the list rows (name plus position in case) and sorts parties by
        ' gender. For example, a party with gender "-1" appears in the list and in the address
        ' combos but in neither birth-parent combo.
        For Each party As Divorce.Common.Party In list
            Dim item As New ListViewItem
            item.Tag = party
            item.Text = party.fullName
            item.SubItems.Add(New ListViewItem.ListViewSubItem(item, party.positionInCase))
            items.Add(item)
            If party.gender = "1" Then ' 1 for Male
                maleList.Add(party)
            ElseIf party.gender = "0" Then ' 0 for female
                femaleList.Add(party)
            End If


        Next
        lstParties.Items.AddRange(items.ToArray)

        cmbSameAddressList.Properties.Items.Clear()
        cmbSameAddressPartyList.Properties.Items.Clear()
        cmbSameAddressMarriedList.Properties.Items.Clear()
        ' The same full party list feeds all three same-address combos. Fathers are drawn only
        ' from male parties and mothers only from female parties.
        cmbSameAddressList.Properties.Items.AddRange(list)
        cmbSameAddressMarriedList.Properties.Items.AddRange(list)
        cmbSameAddressPartyList.Properties.Items.AddRange(list)
        cmbBirthFather.Properties.Items.AddRange(maleList)
        cmbBirthMother.Properties.Items.AddRange(femaleList)

        For Each column As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the attorney combo and preselects the attorney when exactly one exists. With zero or
    ''' several, nothing is selected.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim list As ArrayList = Attorney.GetAttorneys()

        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(list)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' The birth-state and marriage-state combos are filled from the same list of abbreviations,
    ''' which SaveChild and SaveCase pass to GetFullStateName.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub
    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub

    ''' <summary>
    ''' The order matters: bindings are set up and the party lists filled before ShowCase, which
    ''' selects the married-address party from those lists. The attorney combo must already hold its
    ''' items for ShowCase to select one.
    ''' </summary>
    Private Sub frmCTDivorce_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BindCaseFields()
        BindChildFields()
        BindPartyFields()
        RefreshChildList()
        RefreshPartiesList()
        ShowCase()
    End Sub

    ''' <summary>
    ''' Decides whether cancelling closes the wizard; setting e.Cancel keeps it open. When Tag is
    ''' Nothing, the user may either discard or keep the case; otherwise a plain yes/no confirmation
    ''' is shown and nothing is saved or deleted.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        If Me.Tag Is Nothing Then
            Dim result As Windows.Forms.DialogResult
            Using dlg As New dlgConfirmExit
                result = dlg.ShowDialog
            End Using

            ' "No" discards the case. A failed delete is logged and reported, but the wizard still
            ' closes.
            If result = Windows.Forms.DialogResult.No Then
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & ControlChars.NewLine & _
                                ControlChars.NewLine & _
                                ex.Message, "Error Deleting Temporary Objects", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
                Exit Sub
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                Try
                    SaveCase()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.NewLine & _
                                                       ControlChars.NewLine & _
                                                       ex.Message & ControlChars.NewLine & _
                                                       ControlChars.NewLine & "Your case may not have been fully saved.", _
                                                       "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try

                ' The default folder is named after the case index, so it is created only when the
                ' case has a non-zero index.
                If optDefaultCaseFolder.Checked And (m_case.index <> 0) Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        Else
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finishing may first save the current child. Choosing Cancel in the prompt aborts the finish,
    ''' choosing No discards the child's edits, and choosing Yes runs SaveChild, which may show its
    ''' own name prompt or error.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        If m_currentChild.hasChanged Then
            Dim result As DialogResult = XtraMessageBox.Show("Save changes to the current child before exiting?", _
                                            "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If

        End If

        ' A failed case save cancels the finish, so the user can try again without losing the
        ' form.
        Try
            SaveCase()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.NewLine & _
                                                       ControlChars.NewLine & _
                                                       ex.Message & ControlChars.NewLine & _
                                                       ControlChars.NewLine & "Your case may not have been fully saved.", _
                                                       "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' Creates the default folder only for a case with a non-zero index and only when the
        ' default folder option is chosen, the same rule used on cancel.
        If optDefaultCaseFolder.Checked And (m_case.index <> 0) Then
            CreateDefaultCaseFolder()
        End If

        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds the path CasesPath\state\aop\index; for example, case index 42 gives a last segment
    ''' of "42". If the folder already exists, nothing happens.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim folderName As String
        folderName = My.Settings.CasesPath
        folderName = IO.Path.Combine(folderName, m_case.state)
        folderName = IO.Path.Combine(folderName, m_case.aop)
        folderName = IO.Path.Combine(folderName, CStr(m_case.index))
        If Not My.Computer.FileSystem.DirectoryExists(folderName) Then
            Try
                ' CreateDirectory also creates any missing parent folders. A failure is only
                ' reported; the caller carries on and closes the wizard.
                My.Computer.FileSystem.CreateDirectory(folderName)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating the default folder for your case: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                                                           "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub
End Class
