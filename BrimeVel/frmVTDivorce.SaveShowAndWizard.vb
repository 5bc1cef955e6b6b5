' Moves case and child data between the wizard's controls and the m_case and m_currentChild
' objects, and handles the wizard's page changes, Finish and Cancel. When the form is shown, the
' text fields are bound first, then the child and party lists are filled, and then ShowCase copies
' the remaining case values into controls. ShowCase, ShowChild and the attorney check look up
' items that LoadMyAttorneys and RefreshPartiesList place in the combos, so those lists must be
' filled before these run. SaveCase writes back the values that the bindings don't carry and
' persists the case. The page-change, Finish and Cancel handlers call it and set m_cancelClicked
' once the wizard may close.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraWizard
Imports System.Reflection

Partial Public Class frmVTDivorce
    Inherits XtraForm

#Region "Child Page"

    ''' <summary>
    ''' Fills the child page's unbound controls from m_currentChild; SSN and birthplace come through
    ''' BindChildFields instead. The combo matches search items already loaded by
    ''' RefreshPartiesList, so if that list is stale a match is not found and the combo stays empty.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = Me.m_currentChild.fullName
        txtChildAdoptedName.Text = Me.m_currentChild.adoptedFullName


        txtChildAddress.Text = Me.m_currentChild.AddressString
        ' Cleared first so that a child whose address matches no party shows no selection, rather
        ' than keeping the previous child's pick.
        cmbSameAddressList.SelectedItem = Nothing
        For Each party As BranoBexDB.Divorce.Common.Party In cmbSameAddressList.Properties.Items
            ' Parties with an empty address are skipped, so a child with no address is not matched
            ' to the first party that also has none.
            If party.AddressString.Length > 0 Then
                If party.AddressString = m_currentChild.AddressString Then
                    cmbSameAddressList.SelectedItem = party
                    Exit For
                End If
            End If
        Next

        ' Gender "0" is female and "1" is male, the same codes RefreshPartiesList uses. Any other
        ' value clears both option buttons.
        If Me.m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf Me.m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If

        ' A dob that IsDate rejects, such as an empty string, leaves the date editor blank.
        If IsDate(Me.m_currentChild.dob) Then dtChildDOB.EditValue = Me.m_currentChild.dob Else dtChildDOB.EditValue = String.Empty
        chkCommonChild.Checked = m_currentChild.CommonBirth
        chkAdultDependant.Checked = m_currentChild.AdultDependent

        ' Both combos are cleared before searching, so a reference with no matching party shows no
        ' selection. The mother list holds only gender "0" parties and the father list only gender
        ' "1" parties, as RefreshPartiesList loads them.
        cmbBirthMother.SelectedItem = Nothing
        cmbBirthFather.SelectedItem = Nothing
        For Each party As BranoBexDB.Divorce.Common.Party In cmbBirthMother.Properties.Items
            If party.id = m_currentChild.mRef Then
                cmbBirthMother.SelectedItem = party
                Exit For
            End If
        Next
        For Each party As BranoBexDB.Divorce.Common.Party In cmbBirthFather.Properties.Items
            If party.id = m_currentChild.bfRef Then
                cmbBirthFather.SelectedItem = party
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Binds the child's SSN and birthplace controls to the m_currentChild object as it is at call
    ''' time, writing each edit back as the property changes. Call it again whenever m_currentChild
    ''' is replaced, or the controls keep editing the old object.
    ''' </summary>
    Private Sub BindChildFields()
        ' Clearing first is required, because adding a second binding to the same Text property
        ' raises an ArgumentException.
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


#End Region


#Region "Case Page"

    ''' <summary>
    ''' Copies the case and marriage page controls into m_case and saves it. Any exception from Save
    ''' reaches the caller; every caller here shows an error and cancels the wizard action.
    ''' </summary>
    Private Sub SaveCase()
        ' The attorney reference changes only when the selection is an Attorney; otherwise
        ' aReference keeps its earlier value.
        If Not cmbCaseAttorney.SelectedItem Is Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked


        ' The client and other-side positions are always set as opposites. Choosing neither blanks
        ' both and also clears ocReference.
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

        ' A custom folder is stored only if the path is non-empty and exists when saving;
        ' otherwise custom1 is emptied.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        ' Both dates are taken as the editors' display text, so an empty editor saves an empty
        ' string, which ShowCase's IsDate check later shows as blank.
        m_case.marriedLastDate = Me.dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text

        ' The stored value comes from SelectedItem, overwriting whatever the stateOfMarriage
        ' binding wrote from the combo's text.
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            m_case.stateOfMarriage = CType(cmbCaseMarriageState.SelectedItem, String)
            m_case.stateOfMarriageFull = BranoBexDB.TL2Database.GetFullStateName(m_case.stateOfMarriage)
            ' If the lookup returns nothing, the abbreviation also serves as the full name. For
            ' example, a code the lookup doesn't know is stored in both fields.
            If m_case.stateOfMarriageFull.Length = 0 Then m_case.stateOfMarriageFull = m_case.stateOfMarriage
        End If

        m_case.Save()

    End Sub

    ''' <summary>
    ''' Fills the case and marriage page controls from m_case. It is the reverse of SaveCase for the
    ''' values the bindings don't cover.
    ''' </summary>
    Private Sub ShowCase()
        ' The attorney is matched by bboNum. If nothing matches, the combo keeps its current
        ' selection, for example the single attorney that LoadMyAttorneys preselects.
        For Each attorney As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            If attorney.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = attorney
                Exit For
            End If
        Next

        ' Both option buttons are set explicitly so the pair always reflects the stored flag.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            optCaseNeither.Checked = True
        End If

        ' The custom option is checked only if the stored folder still exists. Otherwise the
        ' folder option buttons and txtCustomCaseFolder are left as they are.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        If IsDate(Me.m_case.dateOfMarriage) Then
            dtCaseDOM.EditValue = Me.m_case.dateOfMarriage
        Else
            dtCaseDOM.EditValue = String.Empty
        End If

        If IsDate(Me.m_case.marriedLastDate) Then
            dtCaseDLL.EditValue = Me.m_case.marriedLastDate
        Else
            dtCaseDLL.EditValue = String.Empty
        End If


        txtCaseMarriedLastAddress.Text = Me.m_case.MarriedAddressString
        ' The married address is matched against the party list the same way ShowChild matches the
        ' child's address, skipping parties with an empty address.
        cmbSameAddressMarriedList.SelectedItem = Nothing
        For Each party As BranoBexDB.Divorce.Common.Party In cmbSameAddressMarriedList.Properties.Items
            If party.AddressString.Length > 0 Then
                If party.AddressString = Me.m_case.MarriedAddressString Then
                    cmbSameAddressMarriedList.SelectedItem = party
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Binds the case page's text fields to m_case with immediate write-back. Unlike
    ''' BindChildFields, it doesn't clear existing bindings, so a second call would fail with
    ''' duplicate bindings; it runs once, from the Shown handler.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseDistrict.DataBindings.Add(New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCountry.DataBindings.Add(New Binding("Text", m_case, "countryOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

#End Region

#Region "Scrub Parties and Children"

    ''' <summary>
    ''' Rebuilds the children list from the records returned for the current case index. Each item's
    ''' Tag holds the Child object, so code handling a selection gets the object itself rather than
    ''' just its name.
    ''' </summary>
    Private Sub RefreshChildList()
        lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Items are built in a temporary list and added with one AddRange between BeginUpdate and
        ' EndUpdate, so the list view doesn't redraw once per child.
        lstChildren.BeginUpdate()
        Dim lvwTmp As New List(Of ListViewItem)
        Dim listTmp As New ArrayList
        listTmp = BranoBexDB.Divorce.Common.Child.GetChildren(m_case.index)
        For Each child As BranoBexDB.Divorce.Common.Child In listTmp
            Dim lvwItem As New ListViewItem
            lvwItem.Tag = child
            lvwItem.Text = child.fullName
            lvwTmp.Add(lvwItem)
        Next
        lstChildren.Items.AddRange(lvwTmp.ToArray)
        ' With no rows, columns are sized to their headers, so they don't collapse to nothing;
        ' otherwise they are sized to their content.
        For Each lvwcolumn As ColumnHeader In lstChildren.Columns
            If lstChildren.Items.Count = 0 Then
                lvwcolumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lvwcolumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the party list and fills every combo that ShowChild and ShowCase search: the three
    ''' same-address lists get all parties, and the birth-parent lists get the parties split by
    ''' gender.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()

        cmbSameAddressList.Properties.Items.Clear()
        cmbBirthFather.Properties.Items.Clear()
        cmbBirthMother.Properties.Items.Clear()

        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim lvwTmp As New List(Of ListViewItem)
        Dim listTmp As New ArrayList
        Dim listTmpMom As New ArrayList
        Dim listTmpDad As New ArrayList
        listTmp = BranoBexDB.Divorce.Common.Party.GetParties(m_case.index)
        For Each party As BranoBexDB.Divorce.Common.Party In listTmp
            Dim lvwItem As New ListViewItem
            lvwItem.Tag = party
            lvwItem.Text = party.fullName
            ' The second column shows the party's positionInCase.
            lvwItem.SubItems.Add(New ListViewItem.ListViewSubItem(lvwItem, party.positionInCase))
            lvwTmp.Add(lvwItem)
            ' A party whose gender is neither "1" nor "0" still appears in the list and the
            ' address combos but in neither birth-parent combo.
            If party.gender = "1" Then
                listTmpDad.Add(party)
            ElseIf party.gender = "0" Then
                listTmpMom.Add(party)
            End If
        Next
        lstParties.Items.AddRange(lvwTmp.ToArray)

        cmbSameAddressList.Properties.Items.Clear()
        cmbSameAddressPartyList.Properties.Items.Clear()
        cmbSameAddressMarriedList.Properties.Items.Clear()
        ' The three address combos receive the same Party objects, so a party picked in any of
        ' them is the object held in the list view's Tag.
        cmbSameAddressList.Properties.Items.AddRange(listTmp)
        cmbSameAddressMarriedList.Properties.Items.AddRange(listTmp)
        cmbSameAddressPartyList.Properties.Items.AddRange(listTmp)

        cmbBirthFather.Properties.Items.AddRange(listTmpDad)
        cmbBirthMother.Properties.Items.AddRange(listTmpMom)

        For Each lvwcolumn As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                lvwcolumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lvwcolumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub


#End Region


#Region "Load Lists"

    ''' <summary>
    ''' Replaces the attorney choices with the full list of attorneys.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim attorneys As ArrayList = BranoBexDB.Attorney.GetAttorneys


        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attorneys)


        ' With exactly one attorney it is preselected, so the required-attorney check on the case
        ' page passes without a user choice.
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Clearing first means repeated calls don't duplicate the state abbreviations.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(BranoBexDB.TL2Database.GetStateAbbreviations)

    End Sub


    ''' <summary>
    ''' Gets the same abbreviation list as the child birth-state combo, and SaveCase reads the
    ''' selected item back as a String.
    ''' </summary>
    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(BranoBexDB.TL2Database.GetStateAbbreviations)

    End Sub

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Bindings come first so the controls show the bound values. RefreshPartiesList must run
    ''' before ShowCase, because ShowCase matches the married address against
    ''' cmbSameAddressMarriedList, which that refresh fills.
    ''' </summary>
    Private Sub frmVTDivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        BindCaseFields()
        BindChildFields()
        BindPartyFields()
        RefreshChildList()
        RefreshPartiesList()
        ShowCase()
    End Sub

    ''' <summary>
    ''' A Tag of Nothing marks a case that is new in this wizard. For a new case, No deletes it, Yes
    ''' saves it, and any other answer keeps the wizard open. For an existing case, only a Yes lets
    ''' the wizard close. Setting e.Cancel keeps the wizard open; m_cancelClicked is set whenever
    ''' closing goes ahead.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick

        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)

        'delete case if no tag (new case)
        If Me.Tag Is Nothing Then
            'this is a new case, prompt to keep
            Dim dialog As DialogResult
            ' The dialog is disposed as soon as its result has been read.
            Using confirmExit As New dlgConfirmExit
                dialog = confirmExit.ShowDialog()
            End Using
            If dialog = Windows.Forms.DialogResult.No Then
                Try
                    ' A failed delete is logged and reported, but m_cancelClicked is still set and
                    ' the wizard still closes.
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine _
                                               & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                m_cancelClicked = True
            ElseIf dialog = Windows.Forms.DialogResult.Yes Then
                Try
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine _
                                             & ex.Message & vbNewLine & vbNewLine _
                                             & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A failed save keeps the wizard open so the user can try again, and the
                    ' default folder is not created.
                    e.Cancel = True
                    Exit Sub

                End Try


                ' The default folder is named after the case index, so it is skipped while the
                ' index is 0.
                If Me.optDefaultCaseFolder.Checked And Me.m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If


        Else
            'this is an existing case, prompt to stay
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles unsaved child edits, then saves the case. Cancel on the prompt stops the finish, Yes
    ''' saves the child, and No drops the child's edits. A failed case save keeps the wizard open.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick

        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)

        If Me.m_currentChild.hasChanged Then
            Dim response As DialogResult = XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If response = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf response = DialogResult.Yes Then
                SaveChild()
            End If
        End If
        'save case
        Try
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine _
                                     & ex.Message & vbNewLine & vbNewLine _
                                     & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub

        End Try

        If Me.optDefaultCaseFolder.Checked And Me.m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If
        ' Set on a successful finish as well as on cancel, and always after the case save has
        ' succeeded.
        m_cancelClicked = True
    End Sub


    ''' <summary>
    ''' Builds the default folder path as CasesPath, then state, then aop, then the case index. For
    ''' example, C:\Cases with state VT, aop D and index 42 gives C:\Cases\VT\D\42. CreateDirectory
    ''' also creates any missing parent folders. A failure is only reported, so the caller still
    ''' closes the wizard.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim casesFolder As String = My.Settings.CasesPath
        casesFolder = Path.Combine(casesFolder, m_case.state)
        casesFolder = Path.Combine(casesFolder, m_case.aop)
        casesFolder = Path.Combine(casesFolder, m_case.index)
        If Not My.Computer.FileSystem.DirectoryExists(casesFolder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(casesFolder)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbNewLine & vbNewLine _
                                     & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates and saves only when moving forward; going back never checks or saves anything.
    ''' Leaving the case page checks, in order, the case name, the attorney and the custom folder.
    ''' The first failure shows a tooltip on the field and cancels the move.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

        If e.Direction = Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    'Make sure require data has been entered.
                    'Case Name
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        ' Every tooltip here is shown twice on the same control: first for 1 ms,
                        ' then for the real duration, so only the second showing stays visible.
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If
                    'Atty
                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    'make sure custom folder is selected and defined if option is selected
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine _
                                           & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine _
                                           & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine _
                                           & "select a folder for this case before you can continue." & vbNewLine & vbNewLine _
                                           & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine _
                                          & "select a folder for this case before you can continue." & vbNewLine & vbNewLine _
                                          & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If

                    End If

                    ' Writes only the case page's own values and calls m_case.Save directly
                    ' instead of SaveCase, so the marriage fields are not touched until that page
                    ' is left.
                    m_case.active = optCaseActive.Checked

                    If Not cmbCaseAttorney.SelectedItem Is Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum


                    'set default case folder if option is checked
                    If optDefaultCaseFolder.Checked Then
                        ' The default-folder choice is stored as "0" here, whereas SaveCase writes
                        ' an empty custom1 for it.
                        m_case.custom1 = "0"
                    End If

                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 Then
                            If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                m_case.custom1 = txtCustomCaseFolder.Text
                            End If

                        End If


                    End If


                    ' For a new case, the creation date is rewritten to today's short date each
                    ' time the user moves forward from the case page.
                    If Me.Tag Is Nothing Then m_case.cCreationDate = Date.Today.ToShortDateString

                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine _
                                              & ex.Message & vbNewLine & vbNewLine _
                                              & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A failed save keeps the user on the case page.
                        e.Cancel = True
                    End Try

                Case "WizardPageParties"
                    ' The current party is saved only if it has changed; unchanged parties cause
                    ' no write.
                    If m_currentParty.hasChanged Then
                        Me.SaveParty()
                    End If
                Case "WizardPageMarriage"
                    ' Leaving the marriage page runs the full SaveCase, so the marriage dates,
                    ' state and positions are stored before the next page.
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine _
                                                  & ex.Message & vbNewLine & vbNewLine _
                                                  & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

            End Select

        End If

    End Sub

#End Region


End Class
