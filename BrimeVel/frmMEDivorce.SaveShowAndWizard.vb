' Runs the divorce-case wizard form: it copies case, child and party data between the business
' objects and the editors, refreshes the lists and combo boxes, and saves when the user leaves a
' page or exits. The Shown handler first attaches data bindings for simple text fields, then fills
' the child and party lists, then shows the case, because ShowCase and ShowChild select combo
' items by matching against lists that must already be filled. Fields that need conversion or
' lookups (dates, positions, attorney, folder, state) are copied by hand in Show* and Save*
' methods instead of bound. SelectedPageChanging validates and saves as the user moves forward,
' and CancelClick and FinishClick decide whether the case is saved, deleted or kept open.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors

Partial Public Class frmMEDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies m_currentChild into the child editors that are not data-bound; it expects
    ''' RefreshPartiesList to have filled the address and parent combos already, since every
    ''' selection here is found by searching their items.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = m_currentChild.fullName
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
        txtChildAddress.Text = m_currentChild.AddressString

        ' The selection is cleared first so a child whose address matches no party shows nothing,
        ' not the previous child's match.
        cmbSameAddressList.SelectedItem = Nothing
        For Each Party As BranoBexDB.Divorce.Common.Party In cmbSameAddressList.Properties.Items
            ' Empty addresses are skipped, so a child with no address is never matched to a party
            ' that also has none.
            If Party.AddressString.Length > 0 AndAlso Party.AddressString = m_currentChild.AddressString Then
                cmbSameAddressList.SelectedItem = Party
                Exit For
            End If
        Next

        ' Gender codes are "0" for female and "1" for male. Any other value clears both options.
        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If

        ' Dates are stored as strings; anything IsDate rejects, such as an empty string, blanks
        ' the editor instead of being assigned.
        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If

        chkCommonChild.Checked = m_currentChild.CommonBirth
        chkAdultDependant.Checked = m_currentChild.AdultDependent
        cmbBirthMother.SelectedItem = Nothing
        cmbBirthFather.SelectedItem = Nothing

        ' cmbBirthMother only holds parties with gender "0", so a mother reference to any other
        ' party leaves the combo empty.
        For Each Parent As Party In cmbBirthMother.Properties.Items
            If Parent.id = m_currentChild.mRef Then
                cmbBirthMother.SelectedItem = Parent
                Exit For
            End If
        Next

        ' The same applies to fathers, whose combo holds only gender "1" parties.
        For Each Parent As Party In cmbBirthFather.Properties.Items
            If Parent.id = m_currentChild.bfRef Then
                cmbBirthFather.SelectedItem = Parent
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Binds the plain text fields to m_currentChild with OnPropertyChanged, so each keystroke is
    ''' written to the object at once; existing bindings are cleared first so repeated calls replace
    ''' the old binding rather than adding a second one.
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
    ''' Writes the hand-copied case fields from the editors into m_case and saves it; the bound
    ''' fields are already on the object. Exceptions from Save are not caught here, and every caller
    ''' wraps the call in its own Try.
    ''' </summary>
    Private Sub SaveCase()
        With m_case

            ' The attorney reference is changed only when a real Attorney is selected; otherwise
            ' the stored reference is left as it was.
            If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim selectedAttorney As Attorney = cmbCaseAttorney.SelectedItem
                .aReference = selectedAttorney.bboNum
            End If

            .active = optCaseActive.Checked


            If optCasePlaintiff.Checked Then
                .clientPosition = "Plaintiff"
                .nmcPosition = "Defendant"
            ElseIf optCaseDefendant.Checked Then
                .clientPosition = "Defendant"
                .nmcPosition = "Plaintiff"
            Else
                .clientPosition = String.Empty
                .nmcPosition = String.Empty
                .ocReference = String.Empty
            End If

            If optCustomCaseFolder.Checked Then
                ' A custom folder is kept only if it is non-empty and exists on disk at save time;
                ' otherwise custom1 becomes an empty string.
                If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                    .custom1 = txtCustomCaseFolder.Text
                Else
                    .custom1 = String.Empty
                End If
            Else
                .custom1 = String.Empty
            End If

            ' Dates are saved as the editors' display text; ShowCase reads them back through
            ' IsDate.
            .marriedLastDate = Me.dtCaseDLL.Text
            .dateOfMarriage = Me.dtCaseDOM.Text

            ' This depends on SelectedItem, not the bound Text, so with no selected item both
            ' state fields are cleared even if text was typed.
            If Me.cmbCaseMarriageState.SelectedItem Is Nothing Then
                .stateOfMarriage = String.Empty
                .stateOfMarriageFull = String.Empty
            Else
                .stateOfMarriage = Me.cmbCaseMarriageState.SelectedItem
                .stateOfMarriageFull = BranoBexDB.TL2Database.GetFullStateName(.stateOfMarriage)
                ' When the lookup returns an empty string, the abbreviation is used as the full
                ' name too, so with "XX" unknown both fields hold "XX".
                If .stateOfMarriageFull.Length = 0 Then .stateOfMarriageFull = .stateOfMarriage
            End If

            .Save()
        End With

    End Sub

    ''' <summary>
    ''' Fills the editors that SaveCase writes, reversing its mappings; the attorney and
    ''' married-address combos must already hold their items, because matches are searched there.
    ''' </summary>
    Private Sub ShowCase()
        For Each Attorney As Attorney In cmbCaseAttorney.Properties.Items
            If Attorney.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = Attorney
                Exit For
            End If
        Next

        ' Both radio buttons are set explicitly so the pair always reflects the stored flag.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            ' Any stored position other than the two exact strings, including empty, selects the
            ' neither option.
            optCaseNeither.Checked = True
        End If

        ' The custom-folder option is only turned on when the stored path still exists; otherwise
        ' the radio buttons keep their designer state.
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
        ' As in ShowChild, parties with an empty address are excluded from the married-address
        ' match.
        cmbSameAddressMarriedList.SelectedItem = Nothing
        For Each Party As BranoBexDB.Divorce.Common.Party In cmbSameAddressMarriedList.Properties.Items
            If Party.AddressString.Length > 0 AndAlso Party.AddressString = m_case.MarriedAddressString Then
                cmbSameAddressMarriedList.SelectedItem = Party
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Binds the case's plain text fields; unlike BindChildFields it adds without clearing, and it
    ''' is called once from the Shown handler.
    ''' </summary>
    Private Sub BindCaseFields()

        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        ' The marriage state is bound through Text here, while SaveCase overwrites stateOfMarriage
        ' from SelectedItem when saving.
        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCountry.DataBindings.Add(New Binding("Text", m_case, "countryOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub


    ''' <summary>
    ''' Reloads the child list for the current case index; each item's Tag holds its Child object so
    ''' selection handlers can get back the object.
    ''' </summary>
    Private Sub RefreshChildList()

        lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Items are built in a separate list and added in one AddRange inside
        ' BeginUpdate/EndUpdate so the ListView redraws once.
        lstChildren.BeginUpdate()
        Dim toAdd As New List(Of ListViewItem)
        Dim Rows As New ArrayList
        Rows = BranoBexDB.Divorce.Common.Child.GetChildren(m_case.index)

        For Each child As BranoBexDB.Divorce.Common.Child In Rows
            Dim newItem As New ListViewItem
            newItem.Tag = child
            newItem.Text = child.fullName
            toAdd.Add(newItem)
        Next

        lstChildren.Items.AddRange(toAdd.ToArray)

        For Each col As ColumnHeader In lstChildren.Columns
            ' An empty list is sized to its headers, because sizing to content with no rows would
            ' shrink the columns.
            If lstChildren.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sorting follows whatever sort order or comparer the ListView is set up with.
        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads parties for the case and fills the party ListView and every combo that picks a
    ''' party, so they all hold the same Party objects.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        cmbSameAddressList.Properties.Items.Clear()
        cmbBirthFather.Properties.Items.Clear()
        cmbBirthMother.Properties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()
        Dim toAdd As New List(Of ListViewItem)
        Dim Rows As New ArrayList
        Dim Mothers As New ArrayList
        Dim Fathers As New ArrayList

        Rows = BranoBexDB.Divorce.Common.Party.GetParties(m_case.index)

        For Each row As BranoBexDB.Divorce.Common.Party In Rows
            Dim newItem As New ListViewItem
            newItem.Tag = row
            newItem.Text = row.fullName
            ' The second column shows the party's position in the case.
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, row.positionInCase))
            toAdd.Add(newItem)
            ' Only gender "1" and "0" become candidate fathers and mothers; parties with any other
            ' code still appear in the list and the address combos.
            If row.gender = "1" Then
                Fathers.Add(row)
            ElseIf row.gender = "0" Then
                Mothers.Add(row)
            End If
        Next

        lstParties.Items.AddRange(toAdd.ToArray)
        cmbSameAddressList.Properties.Items.Clear()
        cmbSameAddressPartyList.Properties.Items.Clear()
        cmbSameAddressMarriedList.Properties.Items.Clear()
        ' The same ArrayList fills all three address combos, so a party chosen in any of them is
        ' the same object that is stored in the ListView Tag.
        cmbSameAddressList.Properties.Items.AddRange(Rows)
        cmbSameAddressMarriedList.Properties.Items.AddRange(Rows)
        cmbSameAddressPartyList.Properties.Items.AddRange(Rows)

        cmbBirthFather.Properties.Items.AddRange(Fathers)
        cmbBirthMother.Properties.Items.AddRange(Mothers)

        For Each col As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads all attorneys into the case combo; when exactly one exists it is preselected, which
    ''' meets the wizard's attorney requirement without user action.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim Rows As ArrayList = BranoBexDB.Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(Rows)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The child birth-state and marriage-state lists are filled from the same abbreviation source.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(BranoBexDB.TL2Database.GetStateAbbreviations)
    End Sub

    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(BranoBexDB.TL2Database.GetStateAbbreviations)
    End Sub

    ''' <summary>
    ''' Bindings are attached first, then the lists are filled, and ShowCase runs last because it
    ''' matches the married address against the party combo that RefreshPartiesList fills.
    ''' </summary>
    Private Sub frmMEDivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindChildFields()
        BindPartyFields()

        RefreshChildList()
        RefreshPartiesList()
        ShowCase()
    End Sub

    ''' <summary>
    ''' Handles Cancel in two modes: with Tag Nothing the user chooses to save (Yes), delete (No) or
    ''' stay (anything else); with Tag set, a plain Yes/No confirmation only exits or stays.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        If Me.Tag Is Nothing Then
            Dim exitResult As DialogResult
            Using confirmDialog As New dlgConfirmExit()
                exitResult = confirmDialog.ShowDialog
            End Using

            Select Case exitResult

                ' Choosing No deletes the case; a failed delete is logged and reported, but the
                ' wizard still exits.
                Case Windows.Forms.DialogResult.No
                    Try
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                    Exit Sub

                ' Choosing Yes saves; a failed save keeps the wizard open so nothing is lost by
                ' closing.
                Case Windows.Forms.DialogResult.Yes
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message & ControlChars.CrLf & ControlChars.CrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' The default folder is only created once the case has a non-zero index, since
                    ' the path is built from it.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
                    m_cancelClicked = True
                ' Closing the confirmation dialog any other way cancels the Cancel click.
                Case Else
                    e.Cancel = True
                    Exit Sub

            End Select

        Else
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Offers to save a changed child first, where Cancel aborts Finish and No discards the child's
    ''' edits, then saves the case and creates the default folder as CancelClick does.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If m_currentChild.hasChanged Then
            Select Case XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
                Case Windows.Forms.DialogResult.Yes
                    SaveChild()
            End Select
        End If

        Try
            ' A save error is reported and cancels Finish, so the wizard stays open.
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message & ControlChars.CrLf & ControlChars.CrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try


        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()

        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds CasesPath\state\aop\index; with CasesPath "C:\Cases", state "ME", aop "Divorce" and
    ''' index 42 the folder is C:\Cases\ME\Divorce\42.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim CasePath As String = My.Settings.CasesPath
        CasePath = System.IO.Path.Combine(CasePath, m_case.state)
        CasePath = IO.Path.Combine(CasePath, m_case.aop)
        CasePath = IO.Path.Combine(CasePath, m_case.index)
        ' An existing folder is reused; a creation error is only reported and does not undo the
        ' case save that came before it.
        If Not My.Computer.FileSystem.DirectoryExists(CasePath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(CasePath)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates and saves only when moving forward, keyed on the page being left; moving backward
    ''' does nothing.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        Select Case e.Direction
            Case DevExpress.XtraWizard.Direction.Forward
                Select Case e.PrevPage.Name
                    ' Leaving the case page requires a name, an attorney and, if the custom option
                    ' is chosen, an existing folder; the first failing check shows its tip and
                    ' keeps the page.
                    Case Is = "WizardPageCase"
                        If txtCaseName.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Case Name Required"
                            tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                            ' The tip stays for 5000 ms next to the field, and e.Cancel keeps the
                            ' wizard on the case page.
                            tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                            e.Cancel = True
                            Exit Sub
                        End If
                        If cmbCaseAttorney.SelectedItem Is Nothing Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Attorney Required"
                            tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                            tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                            e.Cancel = True
                            Exit Sub
                        End If
                        If optCustomCaseFolder.Checked Then
                            If txtCustomCaseFolder.Text.Length = 0 Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Folder Required"
                                tipWizard.Show("You must select a folder for this case before you can continue." & ControlChars.CrLf & ControlChars.CrLf & _
                                               "If you don't want to use a custom folder for this case, choose the " & ControlChars.CrLf & "'" & optDefaultCaseFolder.Text & "'" & ControlChars.CrLf & "option instead.", txtCustomCaseFolder, 1)
                                ' The folder tips stay 8000 ms, longer than the others, because
                                ' their text is longer and names the default-folder option.
                                tipWizard.Show("You must select a folder for this case before you can continue." & ControlChars.CrLf & ControlChars.CrLf & _
                                               "If you don't want to use a custom folder for this case, choose the " & ControlChars.CrLf & "'" & optDefaultCaseFolder.Text & "'" & ControlChars.CrLf & "option instead.", txtCustomCaseFolder, 8000)
                                e.Cancel = True
                                Exit Sub
                            ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Invalid Folder"
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & ControlChars.CrLf & "select a folder for this case before you can continue." & ControlChars.CrLf & ControlChars.CrLf & _
                                               "If you don't want to use a custom folder for this case, choose the " & ControlChars.CrLf & "'" & optDefaultCaseFolder.Text & "'" & ControlChars.CrLf & "option instead.", txtCustomCaseFolder, 1)
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & ControlChars.CrLf & "select a folder for this case before you can continue." & ControlChars.CrLf & ControlChars.CrLf & _
                                               "If you don't want to use a custom folder for this case, choose the " & ControlChars.CrLf & "'" & optDefaultCaseFolder.Text & "'" & ControlChars.CrLf & "option instead.", txtCustomCaseFolder, 8000)
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If

                        'Do some things to the case object here.
                        m_case.active = optCaseActive.Checked
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            m_case.aReference = (CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)).bboNum
                        End If
                        ' The default option writes "0" here, while SaveCase writes an empty
                        ' string for the same choice; ShowCase treats a value as custom only if it
                        ' names an existing directory.
                        If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                        If optCustomCaseFolder.Checked Then
                            If txtCustomCaseFolder.Text.Length > 0 Then
                                If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                    m_case.custom1 = txtCustomCaseFolder.Text
                                End If
                            End If
                        End If
                        ' Tag being Nothing is the same condition under which Cancel offers to
                        ' delete the case, so the creation date is stamped only in that mode, on
                        ' each forward move from this page.
                        If Me.Tag Is Nothing Then m_case.cCreationDate = Date.Today.ToShortDateString
                        Try
                            ' Save errors are reported and cancel the page change.
                            m_case.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message & ControlChars.CrLf & ControlChars.CrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End Try
                    ' Leaving the parties page saves the party being edited only if it has
                    ' changed; save errors here are not caught by this handler.
                    Case Is = "WizardPageParties"

                        If m_currentParty.hasChanged Then
                            SaveParty()
                        End If


                    ' Leaving the marriage page saves the case, and a failure keeps the wizard on
                    ' that page.
                    Case Is = "WizardPageMarriage"
                        Try
                            SaveCase()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message & ControlChars.CrLf & ControlChars.CrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End Try
                    Case Else

                End Select
            Case DevExpress.XtraWizard.Direction.Backward
            Case Else

        End Select
    End Sub

End Class
