' This part of the form moves data between its editor controls and the case, deed, financing,
' property, mortgage, other-mortgage and party records held in fields. Each kind of record has
' three routines. A Bind routine ties text boxes to record properties so they update as the user
' types. A Show routine copies the values the bindings leave out (dates, addresses, radio options,
' checked roles) into the controls. A Save routine copies those values back, stamps the case index
' and persists the record. On Shown every Bind routine runs first, then the Show routines, then
' the party list is filled. SaveParty ends by swapping in a fresh Person and rebinding, so the
' party panel is empty for the next entry.
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB.RealEstate
Imports BranoBexDB.RealEstate.Common

Partial Public Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ' Methods

#Region "Party Functions"
    ' Saves the current party (creating a new record if the ID field is 0)
    Private Sub SaveParty()
        ' No record is touched until both checks pass: at least one role must be checked in the
        ' party-type list, and the name must not be empty.
        If CType(cmbPartyTypes.Properties.Items.GetCheckedValues(), List(Of Object)).Count = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            ' The tip is shown first with a 1 ms duration and then again with 5000 ms, and the
            ' second call leaves it up for five seconds.
            tipWizard.Show("You must select what this party's role in this case is before" & vbCrLf & "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" & vbCrLf & "you can save.", cmbPartyTypes, 5000)
            Exit Sub
        End If
        ' Only the length is tested, so a name made only of spaces passes the check.
        If cmbName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)
            Exit Sub
        End If

        'Update the party from the form
        If grpPartyGender.Visible Then
            ' Gender is stored as a code: "0" for female, "1" for male and "2" for neither.
            ' ShowParty reads the same codes back and shows any value other than "0" or "1" as
            ' optNone.
            If optFemale.Checked Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
        End If
        ' The date of birth is taken from the control only while the control is visible; otherwise
        ' the record keeps whatever dob it already had.
        If dtDOB.Visible Then
            m_currentParty.dob = dtDOB.Text
        End If
        ' cReference links the party to the case, and RefreshPartiesList later finds the party
        ' through this link.
        m_currentParty.cReference = m_case.index

        'Do a conflict check
        DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, m_case.index)

        'Get the party types
        Dim partyDeleted As Boolean = False
        ' A new party (id 0) becomes one record per checked role. The same m_currentParty is saved
        ' again with each role in turn, so checking roles A and B gives two records. If a save
        ' fails the routine stops, but records already saved for earlier roles remain.
        If m_currentParty.id = 0 Then
            For Each item As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If item.CheckState = CheckState.Checked Then
                    m_currentParty.reType = item.Value
                    Try
                        m_currentParty.SaveAsNew()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End If
            Next
        Else
            ' An existing party record carries a single reType, and each list item is compared
            ' with it. If the matching item is still checked, the record is updated. If it was
            ' unchecked, the record is deleted. Every other checked item adds a new record for
            ' that role.
            For Each pt As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If pt.Value = m_currentParty.reType Then
                    If pt.CheckState = CheckState.Checked Then
                        'just save this party
                        Try
                            m_currentParty.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    Else
                        'Delete this party
                        Try
                            m_currentParty.Delete()
                            partyDeleted = True
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem updating the party: " & vbCrLf & vbCrLf & ex.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If
                Else
                    If pt.CheckState = CheckState.Checked Then
                        Dim newp As Common.Person
                        ' Each extra checked role gets its own record, built from the current
                        ' party's values and saved as new under that role.
                        newp = m_currentParty.ShallowCopy
                        newp.reType = pt.Value
                        Try
                            newp.SaveAsNew()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' When the party's attorney is outside the firm, the attorney record is
                        ' tied to this case and to the new record's id. A failure here only shows
                        ' a message and the loop goes on, unlike the party save failures, which
                        ' end the routine.
                        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(newp.aReference) Then
                            Dim at As Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(newp.aReference)
                            at.case_id = m_case.index
                            at.client_id = newp.id
                            Try
                                at.Save()
                            Catch ex As Exception
                                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                End If
            Next
        End If

        'Save the first party's attorney
        If Not partyDeleted AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) Then
            ' This step is skipped when the record was deleted, because client_id would then point
            ' at a removed party. For a new party with several roles, m_currentParty.id is read
            ' after the last SaveAsNew in the loop.
            Dim at As Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)
            at.case_id = m_case.index
            at.client_id = m_currentParty.id
            Try
                at.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Refresh the list
        RefreshPartiesList()

        'create a new party and clear the form
        m_currentParty = New BranoBexDB.RealEstate.Common.Person
        ' The old bindings still point at the previous Person, so they are rebuilt against the new
        ' object before the form is reshown.
        BindPartyFields()
        ShowParty()
    End Sub

    ' Shows the current party
    Private Sub ShowParty(Optional ResetPartyTypeCheckboxes As Object = True)
        ' Name, address and attorney are not data-bound, so they are copied in here, and the
        ' attorney name is looked up again from aReference on each call.
        cmbName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        txtAttorney.Text = Common.Attorney.GetAttorney(m_currentParty.aReference).fullName
        If grpPartyGender.Visible Then
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optNone.Checked = True
            End If
        End If
        ' The parameter is typed Object with a default of True. When False is passed, roles that
        ' are already checked stay checked and this party's role is added to them.
        If ResetPartyTypeCheckboxes = True Then
            For Each p As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                p.CheckState = CheckState.Unchecked
            Next
        End If
        ' Only the item whose value equals the record's reType is checked. A record with a reType
        ' that matches no item leaves the list unchanged.
        For Each p As CheckedListBoxItem In cmbPartyTypes.Properties.Items
            If p.Value = m_currentParty.reType Then
                p.CheckState = CheckState.Checked
            End If
        Next
        If dtDOB.Visible Then
            ' IsDate guards the editor: an empty or unparsable dob clears the date field instead
            ' of assigning text that cannot be read as a date.
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If
    End Sub

    ' Binds the fields on the panel of the current party
    Private Sub BindPartyFields()
        ' The party bindings are cleared before being added because this routine runs again after
        ' each save with a new Person. Adding a second binding to the same Text property would
        ' make WinForms throw.
        txtPhone.DataBindings.Clear()
        ' With OnPropertyChanged the record's property changes as the user types, so SaveParty
        ' does not need to copy phone, SSN or tax ID itself.
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTaxID.DataBindings.Clear()
        txtTaxID.DataBindings.Add(New Binding("Text", m_currentParty, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Mortgage Functions"
    ' Saves the current mortgage
    Private Sub SaveMortgage()
        'Update the mortgage from the form
        m_mortgage.loan_date = dtMortgageLoanDate.Text
        ' The fixed reType marks this loan record as the main mortgage. The other loan panels save
        ' theirs as "OtherMortgage" and "Financing".
        m_mortgage.reType = "Mortgage"
        m_mortgage.case_id = m_case.index
        ' No Try block is used here, so any failure in Save reaches the caller.
        m_mortgage.Save()
    End Sub

    ' Shows the current mortgage
    Private Sub ShowMortgage()
        ' An unparsable or empty loan date clears the editor instead of being assigned to it.
        If IsDate(m_mortgage.loan_date) Then
            dtMortgageLoanDate.EditValue = m_mortgage.loan_date
        Else
            dtMortgageLoanDate.EditValue = String.Empty
        End If
    End Sub

    ' Binds the fields on the panel of the current mortgage
    Private Sub BindMortgageFields()
        ' These bindings are never cleared, so this routine is meant to run once per form, which
        ' happens on Shown.
        txtMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_mortgage, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageInterestRate.DataBindings.Add(New Binding("Text", m_mortgage, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageTerm.DataBindings.Add(New Binding("Text", m_mortgage, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_mortgage, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Other Mortgage Funcions"
    ' Saves the current other mortgage
    Private Sub SaveOtherMortgage()
        'Update the other mortgage from the form
        m_otherMortgage.loan_date = dtFEMortgageLoanDate.Text
        ' The reType is set on every save, so the record is always stored as the other mortgage
        ' whatever value it held before.
        m_otherMortgage.reType = "OtherMortgage"
        m_otherMortgage.case_id = m_case.index
        m_otherMortgage.Save()
    End Sub

    ' Shows the current other mortgage
    Private Sub ShowOtherMortgage()
        ' The same IsDate guard as the main mortgage: an invalid stored date shows as an empty
        ' editor.
        If IsDate(m_otherMortgage.loan_date) Then
            dtFEMortgageLoanDate.EditValue = m_otherMortgage.loan_date
        Else
            dtFEMortgageLoanDate.EditValue = String.Empty
        End If
    End Sub

    ' Binds the fields on the panel of the other mortgage
    Private Sub BindOtherMortgageFields()
        ' The other-mortgage text boxes follow the main mortgage layout but are bound to
        ' m_otherMortgage. They are added without clearing, so this routine also runs once.
        txtFEMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_otherMortgage, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageInterestRate.DataBindings.Add(New Binding("Text", m_otherMortgage, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageTerm.DataBindings.Add(New Binding("Text", m_otherMortgage, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_otherMortgage, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Financing Functions"
    ' Saves the current financing
    Private Sub SaveFinancing()
        'Update the financing from the form
        m_financing.loan_date = dtSubordinateDate.Text
        ' The financing record is tagged "Financing" and linked to the case before it is saved.
        m_financing.reType = "Financing"
        m_financing.case_id = m_case.index
        m_financing.Save()
    End Sub

    ' Shows the current financing
    Private Sub ShowFinancing()
        If IsDate(m_financing.loan_date) Then
            dtSubordinateDate.EditValue = m_financing.loan_date
        Else
            dtSubordinateDate.EditValue = String.Empty
        End If
        ' The holder address is not bound. It is shown read-only from the string the record
        ' assembles, while the holder name is bound below.
        txtSubordinateHolderAddress.Text = m_financing.AddressString
    End Sub

    ' Binds the fields on the panel of the financing
    Private Sub BindFinancingFields()
        ' These bindings are added without clearing, so a second call would bind the same
        ' properties twice.
        txtSubordinateAmount.DataBindings.Add(New Binding("Text", m_financing, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateInterestRate.DataBindings.Add(New Binding("Text", m_financing, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateTerm.DataBindings.Add(New Binding("Text", m_financing, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateMonthlyPayment.DataBindings.Add(New Binding("Text", m_financing, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateHolderName.DataBindings.Add(New Binding("Text", m_financing, "holder_name", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Property Functions"
    ' Saves the current property
    Private Sub SaveProperty()
        'Update the property from the form
        m_property.closingDate = dtPropertyRegClosingDate.Text
        ' The property is saved before its id is copied, so a new property has its id by then.
        ' pReference is set only on the in-memory case, and SaveCase must run afterwards to store
        ' the link.
        m_property.Save()
        m_case.pReference = m_property.id
    End Sub

    ' Shows the current property
    Private Sub ShowProperty()
        txtPropertyAddress.Text = m_property.AddressString
        If IsDate(m_property.closingDate) Then
            dtPropertyRegClosingDate.EditValue = m_property.closingDate
        Else
            dtPropertyRegClosingDate.EditValue = String.Empty
        End If
    End Sub

    ' Binds the fields on the panel of the current property
    Private Sub BindPropertyFields()
        ' Parcel, registry and title fields update the property as the user types; only the
        ' closing date and address are handled in Show and Save.
        txtPropertyParcelName.DataBindings.Add(New Binding("Text", m_property, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegName.DataBindings.Add(New Binding("Text", m_property, "regName", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegBook.DataBindings.Add(New Binding("Text", m_property, "regBook", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegPage.DataBindings.Add(New Binding("Text", m_property, "regPage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegInstrument.DataBindings.Add(New Binding("Text", m_property, "regCert", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegDescription.DataBindings.Add(New Binding("Text", m_property, "description", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegEncumbrances.DataBindings.Add(New Binding("Text", m_property, "encumbrances", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitleNum.DataBindings.Add(New Binding("Text", m_property, "titleNum", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitleDistrict.DataBindings.Add(New Binding("Text", m_property, "titleDistrict", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitleCounty.DataBindings.Add(New Binding("Text", m_property, "titleCounty", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitleBook.DataBindings.Add(New Binding("Text", m_property, "titleBook", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitlePage.DataBindings.Add(New Binding("Text", m_property, "titlePage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTitleDocNum.DataBindings.Add(New Binding("Text", m_property, "titleDocNum", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Deed Functions"
    ' Saves the current deed
    Private Sub SaveDeed()
        'Update the deed from the form
        m_deed.security_instrument_date = dtDeedSecurityInstrument.Text
        ' Both dates and the delivery time are copied as the editors' display text.
        m_deed.delivery_date = dtDeedDeliveryDate.Text
        m_deed.delivery_time = dtDeedDeliveryTime.Text
        m_deed.case_id = m_case.index
        m_deed.Save()
    End Sub

    ' Shows the current deed
    Private Sub ShowDeed()
        ' Each date is checked on its own, so a bad security-instrument date does not clear a
        ' valid delivery date.
        If IsDate(m_deed.security_instrument_date) Then
            dtDeedSecurityInstrument.EditValue = m_deed.security_instrument_date
        Else
            dtDeedSecurityInstrument.EditValue = String.Empty
        End If

        If IsDate(m_deed.delivery_date) Then
            dtDeedDeliveryDate.EditValue = m_deed.delivery_date
        Else
            dtDeedDeliveryDate.EditValue = String.Empty
        End If

        ' The delivery time is assigned without an IsDate check, unlike the two dates above.
        dtDeedDeliveryTime.EditValue = m_deed.delivery_time
    End Sub

    ' Binds the fields on the panel of the deed
    Private Sub BindDeedFields()
        ' Purchase price, deposits and recordation locus are bound directly, so SaveDeed persists
        ' whatever was typed without copying these fields.
        txtDeedPurchasePrice.DataBindings.Add(New Binding("Text", m_deed, "purchase_price", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedCashEquity.DataBindings.Add(New Binding("Text", m_deed, "cash_equity", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedDeposit.DataBindings.Add(New Binding("Text", m_deed, "deposit", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedAdditionalDeposit.DataBindings.Add(New Binding("Text", m_deed, "additional_deposit", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedRecordationLocus.DataBindings.Add(New Binding("Text", m_deed, "recordation_locus", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Case Functions"
    ' Saves the current case
    Private Sub SaveCase()
        'Update the case from the form
        If Not cmbCaseAttorney.SelectedItem Is Nothing And TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
            ' The attorney is stored by bboNum and changes only when the selection is an Attorney.
            ' With no selection, the case keeps its existing aReference.
            m_case.aReference = (TryCast(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)).bboNum
        End If
        m_case.active = optCaseActive.Checked
        ' custom1 keeps a folder path only when the custom-folder option is chosen, the text is
        ' non-empty and the folder exists. In every other case it is cleared, so a missing folder
        ' is saved as empty.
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

    ' Shows the current case
    Private Sub ShowCase()
        ' The attorney is matched by bboNum against the items already in the combo box, so they
        ' must be loaded before Shown fires. If nothing matches, the current selection is left as
        ' it is.
        For Each a As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            If a.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next
        ' Both radio buttons are set explicitly so that each one reflects the active flag.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active
        ' The custom-folder option is turned on only for a stored path whose folder still exists.
        ' Otherwise the option and the text box keep their current state.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub

    ' Binds the fields on the panel of the current case
    Private Sub BindCaseFields()
        ' Case name, county and docket number update m_case directly; SaveCase handles only the
        ' attorney, the status and the folder.
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

    ' Refresh the parties list
    Private Sub RefreshPartiesList()
        ' The list is rebuilt from scratch each time, and the rows are added in a single AddRange
        ' between BeginUpdate and EndUpdate.
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()
        Dim listItems As New List(Of ListViewItem)
        Dim PeopleList As New ArrayList
        ' GetPeople returns the case's party records, and the result replaces the empty ArrayList
        ' created just above.
        PeopleList = Person.GetPeople(m_case.index)
        For Each party As Person In PeopleList
            Dim lvi As ListViewItem = New ListViewItem
            lvi.Tag = party
            lvi.Text = party.lfm
            ' There is one row per party record, and the second column shows its role. A person
            ' saved with two roles therefore appears on two rows.
            lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, party.reType))
            listItems.Add(lvi)
        Next
        lstParties.Items.AddRange(listItems.ToArray)
        For Each header As ColumnHeader In lstParties.Columns
            ' With no rows, columns size to their headers; otherwise they size to their content,
            ' so an empty list does not collapse its columns.
            If lstParties.Items.Count = 0 Then
                header.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                header.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sort orders the rows according to the ListView's own Sorting setting.
        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ' Function to load the attorneys of my firm into the combobox for case attorney
    Private Sub LoadMyAttorneys()
        Dim al As ArrayList = BranoBexDB.Attorney.GetAttorneys()
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(al)
        ' If the firm has exactly one attorney, it is selected automatically.
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub

    ' Function that runs when the form is shown
    Private Sub frmMARealEstate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' All bindings are set up before any Show routine runs, and each Bind except the party one
        ' runs only here.
        BindCaseFields()
        BindDeedFields()
        BindFinancingFields()
        BindPropertyFields()
        BindMortgageFields()
        BindOtherMortgageFields()
        BindPartyFields()
        ShowCase()
        ShowDeed()
        ShowFinancing()
        ShowMortgage()
        ShowOtherMortgage()
        ShowProperty()
        RefreshPartiesList()
    End Sub

End Class
