' Moves data between the real estate form's controls and its case, party, property, deed and loan
' objects. Text, phone and amount boxes are tied to those objects through WinForms bindings that
' write on every change. Dates, radio buttons, the attorney combo and the checked party roles are
' copied by hand in the paired Show and Save methods. The Shown handler binds each section once,
' then fills the unbound controls and the party list. SaveParty checks the input, writes one party
' record per checked role, links an attorney from outside the firm to the case, and then resets
' the party panel to a blank person.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB

Partial Public Class frmVTRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Nothing is written unless at least one role is checked and a name is typed; either failure
    ''' shows a balloon tip on the offending control and returns.
    ''' </summary>
    Private Sub SaveParty()
        Dim checkedTypes = cmbPartyTypes.Properties.Items.GetCheckedValues
        Dim types As List(Of Object) = checkedTypes
        If types.Count = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            ' The tip is shown twice on the same control, first for 1 ms and then for 5000 ms, so
            ' it stays visible for five seconds.
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine _
                           & "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine _
                           & "you can save.", cmbPartyTypes, 5000)
            Return
        ElseIf cmbName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)
            Return
        End If

        ' Gender is stored as a string code: "0" for female, "1" for male and "2" when neither
        ' option is checked. The controls are read only while the gender group is visible, so a
        ' hidden group leaves the stored value untouched.
        If grpPartyGender.Visible = True Then
            If optFemale.Checked = True Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked = True Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
        End If

        ' The date editor is not data-bound, so its displayed text is copied into dob by hand.
        If dtDOB.Visible = True Then
            m_currentParty.dob = dtDOB.Text
        End If

        ' Ties the party to the open case by the case's index before any record is written.
        m_currentParty.cReference = m_case.index

        Dim Person As RealEstate.Common.Person
        Dim partyDeleted As Boolean = False
        ' Runs with the party's SSN, full name and case index before anything is saved, so it sees
        ' the values entered on the form.
        DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, m_case.index)

        'match to party type
        If m_currentParty.id = 0 Then 'new make a new person and save it
            ' A new party gets one SaveAsNew call per checked role on the same object, with reType
            ' changed before each call. With Buyer and Seller both checked, SaveAsNew runs twice
            ' and m_currentParty ends holding the last checked type. A failure stops the loop, and
            ' any roles already saved stay saved.
            For Each li As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If li.CheckState = CheckState.Checked Then
                    m_currentParty.reType = li.Value

                    Try
                        m_currentParty.SaveAsNew()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine _
                                            & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                        Return
                    End Try

                End If
            Next
        Else
            ' For an existing party, each role item falls into one of three cases. The item equal
            ' to the record's own reType is saved if still checked, or deleted if unchecked. Any
            ' other checked item becomes an extra record for the same person. Unchecked items that
            ' are not the record's own type are skipped.
            For Each li As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If li.Value = m_currentParty.reType Then 'type hasn't changed
                    If li.CheckState = CheckState.Checked Then
                        Try
                            m_currentParty.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine _
                                            & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                            Return
                        End Try

                    Else 'they need to delete this type of role for this case party
                        ' Unchecking the party's own role removes that record. The attorney link
                        ' below is then skipped for it.
                        Try
                            m_currentParty.Delete()
                            partyDeleted = True
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem updating the party: " & vbNewLine _
                                        & vbNewLine & ex.Message, "Error Updating Party", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                            Return
                        End Try

                    End If
                ElseIf li.CheckState = CheckState.Checked Then 'double parties
                    ' An extra role is saved as a separate record by copying the party and
                    ' changing only reType, so the stored party itself keeps its original type.
                    Person = m_currentParty.ShallowCopy
                    Person.reType = li.Value
                    Try
                        Person.SaveAsNew()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine _
                                            & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                        Return
                    End Try

                    ' Each extra-role record whose attorney is outside the firm gets its own link,
                    ' with case_id set to the case and client_id set to the copy's id. A failure
                    ' here only shows a message; the loop goes on with the remaining roles.
                    If Attorney.IsAttorneyInMyFirm(Person.aReference) = False Then
                        Dim myAtty As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(Person.aReference)
                        myAtty.case_id = m_case.index
                        myAtty.client_id = Person.id
                        Try
                            myAtty.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine _
                                                & vbNewLine & ex.Message, "Error Saving Attorney",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Error)
                        End Try
                    End If
                End If
            Next
        End If

        ' The same outside-attorney link is made for m_currentParty itself, using whatever id it
        ' holds after the save above. It is skipped when its role was just deleted. An attorney in
        ' the firm gets no link record from this step.
        If Not partyDeleted AndAlso Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) = False Then
            Dim myAtty As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)
            myAtty.case_id = m_case.index
            myAtty.client_id = m_currentParty.id
            Try
                myAtty.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine _
                                    & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try
        End If

        ' After a save the list is reloaded from storage and the panel starts over with a blank
        ' Person. BindPartyFields must run again because the old bindings still point at the
        ' previous object.
        RefreshPartiesList()
        m_currentParty = New RealEstate.Common.Person
        Call BindPartyFields()
        Call ShowParty()
    End Sub

    ''' <summary>
    ''' Copies the unbound party values into the form. The attorney box shows the full name that
    ''' GetAttorney returns for the party's aReference.
    ''' </summary>
    Private Sub ShowParty(Optional ResetPartyTypeCheckboxes As Object = True)
        cmbName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        txtAttorney.Text = RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference).fullName
        If grpPartyGender.Visible = True Then
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optNone.Checked = True
            End If
        End If
        ' If ResetPartyTypeCheckboxes is False, checks already set by the user stay on, and the
        ' party's own type is checked in addition to them.
        If ResetPartyTypeCheckboxes = True Then
            For Each li As CheckedListBoxItem In cmbPartyTypes.Properties.Items
                li.CheckState = CheckState.Unchecked
            Next
        End If
        For Each li As CheckedListBoxItem In cmbPartyTypes.Properties.Items
            ' Only the item whose value equals the party's single reType is checked, so a new
            ' blank party leaves every role unchecked after the reset.
            If li.Value = m_currentParty.reType Then 'type hasn't changed
                li.CheckState = CheckState.Checked
            End If
        Next

        If dtDOB.Visible = True Then
            ' A stored dob that is not a valid date shows as an empty editor rather than being
            ' passed to the date control.
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If


    End Sub

    ''' <summary>
    ''' This is the only bind method that clears first, because it runs again after each party save.
    ''' WinForms throws if a second Text binding is added to the same control. With
    ''' OnPropertyChanged, each keystroke is written straight into m_currentParty.
    ''' </summary>
    Private Sub BindPartyFields()
        'bind
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False,
                                                 DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False,
                                                 DataSourceUpdateMode.OnPropertyChanged))
        txtTaxID.DataBindings.Clear()
        txtTaxID.DataBindings.Add(New Binding("Text", m_currentParty, "taxID", False,
                                                 DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Loan amounts, rate, term and payment already reach m_mortgage through bindings, so only the
    ''' unbound loan date is copied here. The fixed reType "Mortgage" keeps this record apart from
    ''' the "OtherMortgage" and "Financing" records of the same case.
    ''' </summary>
    Private Sub SaveMortgage()
        m_mortgage.loan_date = dtMortgageLoanDate.Text
        m_mortgage.reType = "Mortgage"
        m_mortgage.case_id = m_case.index
        m_mortgage.Save()
    End Sub

    ''' <summary>
    ''' A loan_date that IsDate rejects leaves the date editor empty.
    ''' </summary>
    Private Sub ShowMortgage()
        If IsDate(m_mortgage.loan_date) Then
            dtMortgageLoanDate.EditValue = m_mortgage.loan_date
        Else
            dtMortgageLoanDate.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Adds bindings without clearing, so it must run only once per form; a second call would throw
    ''' for duplicate Text bindings.
    ''' </summary>
    Private Sub BindMortgageFields()
        'bind
        txtMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_mortgage, "loan_amount", False,
                                                           DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageInterestRate.DataBindings.Add(New Binding("Text", m_mortgage, "interest_rate", False,
                                                             DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageTerm.DataBindings.Add(New Binding("Text", m_mortgage, "term", False,
                                                     DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_mortgage, "monthly_payment", False,
                                                               DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Same pattern as SaveMortgage, but it reads the FE date editor and tags the record
    ''' "OtherMortgage".
    ''' </summary>
    Private Sub SaveOtherMortgage()
        m_otherMortgage.loan_date = dtFEMortgageLoanDate.Text
        m_otherMortgage.reType = "OtherMortgage"
        m_otherMortgage.case_id = m_case.index
        m_otherMortgage.Save()
    End Sub

    Private Sub ShowOtherMortgage()
        If IsDate(m_otherMortgage.loan_date) Then
            dtFEMortgageLoanDate.EditValue = m_otherMortgage.loan_date
        Else
            dtFEMortgageLoanDate.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Runs once from the Shown handler; like the other non-party bind methods, it does not clear
    ''' existing bindings.
    ''' </summary>
    Private Sub BindOtherMortgageFields()
        'bind
        txtFEMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_otherMortgage, "loan_amount", False,
                                                             DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageInterestRate.DataBindings.Add(New Binding("Text", m_otherMortgage, "interest_rate", False,
                                                               DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageTerm.DataBindings.Add(New Binding("Text", m_otherMortgage, "term", False,
                                                       DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_otherMortgage, "monthly_payment", False,
                                                                 DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' The subordinate financing record takes its date from dtSubordinateDate and is tagged
    ''' "Financing" under the current case.
    ''' </summary>
    Private Sub SaveFinancing()
        m_financing.loan_date = dtSubordinateDate.Text
        m_financing.reType = "Financing"
        m_financing.case_id = m_case.index
        m_financing.Save()
    End Sub

    Private Sub ShowFinancing()
        If IsDate(m_financing.loan_date) Then
            dtSubordinateDate.EditValue = m_financing.loan_date
        Else
            dtSubordinateDate.EditValue = String.Empty
        End If

        ' The holder address is shown as read-only text built by AddressString, while the holder
        ' name is bound separately below.
        txtSubordinateHolderAddress.Text = m_financing.AddressString
    End Sub

    Private Sub BindFinancingFields()
        txtSubordinateAmount.DataBindings.Add(New Binding("Text", m_financing, "loan_amount", False,
                                                          DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateInterestRate.DataBindings.Add(New Binding("Text", m_financing, "interest_rate", False,
                                                                DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateTerm.DataBindings.Add(New Binding("Text", m_financing, "term", False,
                                                        DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateMonthlyPayment.DataBindings.Add(New Binding("Text", m_financing, "monthly_payment", False,
                                                                  DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateHolderName.DataBindings.Add(New Binding("Text", m_financing, "holder_name", False,
                                                              DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' The property id is read only after Save, so it is the id the save leaves on m_property. Only
    ''' the field on m_case is set here; no save is called on the case itself.
    ''' </summary>
    Private Sub SaveProperty()
        m_property.closingDate = dtPropertyRegClosingDate.Text
        m_property.Save()
        m_case.pReference = m_property.id
    End Sub

    Private Sub ShowProperty()
        txtPropertyAddress.Text = m_property.AddressString
        If IsDate(m_property.closingDate) Then
            dtPropertyRegClosingDate.EditValue = m_property.closingDate
        Else
            dtPropertyRegClosingDate.EditValue = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Binds the parcel, registry and title fields; the regCert field feeds the instrument box.
    ''' Only the closing date and address are handled by hand.
    ''' </summary>
    Private Sub BindPropertyFields()
        'bind
        txtPropertyParcelName.DataBindings.Add(New Binding("Text", m_property, "name", False,
                                                           DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegName.DataBindings.Add(New Binding("Text", m_property, "regName", False,
                                                        DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegBook.DataBindings.Add(New Binding("Text", m_property, "regBook", False,
                                                        DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegPage.DataBindings.Add(New Binding("Text", m_property, "regPage", False,
                                                        DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegInstrument.DataBindings.Add(New Binding("Text", m_property, "regCert", False,
                                                              DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegDescription.DataBindings.Add(New Binding("Text", m_property, "description", False,
                                                               DataSourceUpdateMode.OnPropertyChanged))
        txtPropertyRegEncumbrances.DataBindings.Add(New Binding("Text", m_property, "encumbrances", False,
                                                                DataSourceUpdateMode.OnPropertyChanged))

        txtTitleNum.DataBindings.Add(New Binding("Text", m_property, "titleNum", False,
                                                 DataSourceUpdateMode.OnPropertyChanged))
        txtTitleDistrict.DataBindings.Add(New Binding("Text", m_property, "titleDistrict", False,
                                                      DataSourceUpdateMode.OnPropertyChanged))
        txtTitleCounty.DataBindings.Add(New Binding("Text", m_property, "titleCounty", False,
                                                    DataSourceUpdateMode.OnPropertyChanged))
        txtTitleBook.DataBindings.Add(New Binding("Text", m_property, "titleBook", False,
                                                  DataSourceUpdateMode.OnPropertyChanged))
        txtTitlePage.DataBindings.Add(New Binding("Text", m_property, "titlePage", False,
                                                  DataSourceUpdateMode.OnPropertyChanged))
        txtTitleDocNum.DataBindings.Add(New Binding("Text", m_property, "titleDocNum", False,
                                                    DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' The security instrument date, delivery date and delivery time are copied from their editors'
    ''' text; price and deposit fields arrive through bindings.
    ''' </summary>
    Private Sub SaveDeed()
        m_deed.security_instrument_date = dtDeedSecurityInstrument.Text
        m_deed.delivery_date = dtDeedDeliveryDate.Text
        m_deed.delivery_time = dtDeedDeliveryTime.Text
        m_deed.case_id = m_case.index
        m_deed.Save()
    End Sub

    Private Sub ShowDeed()
        If IsDate(m_deed.security_instrument_date) Then
            dtDeedSecurityInstrument.EditValue = m_deed.security_instrument_date
        Else
            dtDeedSecurityInstrument.EditValue = String.Empty
        End If

        ' The two deed dates are checked with IsDate, but delivery_time is assigned without that
        ' check.
        If IsDate(m_deed.delivery_date) Then
            dtDeedDeliveryDate.EditValue = m_deed.delivery_date
        Else
            dtDeedDeliveryDate.EditValue = String.Empty
        End If

        dtDeedDeliveryTime.EditValue = m_deed.delivery_time
    End Sub

    Private Sub BindDeedFields()
        txtDeedPurchasePrice.DataBindings.Add(New Binding("Text", m_deed, "purchase_price", False,
                                                          DataSourceUpdateMode.OnPropertyChanged))
        txtDeedCashEquity.DataBindings.Add(New Binding("Text", m_deed, "cash_equity", False,
                                                       DataSourceUpdateMode.OnPropertyChanged))
        txtDeedDeposit.DataBindings.Add(New Binding("Text", m_deed, "deposit", False,
                                                    DataSourceUpdateMode.OnPropertyChanged))
        txtDeedAdditionalDeposit.DataBindings.Add(New Binding("Text", m_deed, "additional_deposit", False,
                                                              DataSourceUpdateMode.OnPropertyChanged))
        txtDeedRecordationLocus.DataBindings.Add(New Binding("Text", m_deed, "recordation_locus", False,
                                                             DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' The case attorney changes only when the combo's selection is an Attorney object; otherwise
    ''' aReference keeps its previous value. The case stores the attorney's bboNum, not the object.
    ''' </summary>
    Private Sub SaveCase()
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked

        ' A custom folder is kept only when its option is checked and the path is non-empty and
        ' exists at save time; in every other case custom1 is cleared.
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

    ''' <summary>
    ''' Selects the combo entry whose bboNum matches the stored aReference. With no match, the
    ''' current selection stays, so an attorney can show only if the combo was already filled, for
    ''' example by LoadMyAttorneys.
    ''' </summary>
    Private Sub ShowCase()
        For Each li As Attorney In cmbCaseAttorney.Properties.Items
            If li.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = li
                Exit For
            End If
        Next

        ' Both option buttons are set explicitly from the active flag.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        ' The custom-folder option is turned on only when the saved path still exists; otherwise
        ' the option and text box are left as they were.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub

    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False,
                                                 DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False,
                                                   DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False,
                                                   DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Rebuilds the list from GetPeople for the case index. There is one row per stored record, so
    ''' a person with two roles appears twice. Each row keeps its Person object in Tag, with the
    ''' name in lfm order and the role as a subitem.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor

        ' BeginUpdate and EndUpdate suppress repainting while the rows are added and the columns
        ' resized.
        lstParties.BeginUpdate()
        Dim lItem As ListViewItem
        Dim lItems As New List(Of ListViewItem)
        Dim partyArray As New ArrayList
        partyArray = RealEstate.Common.Person.GetPeople(m_case.index)

        For Each p As RealEstate.Common.Person In partyArray
            lItem = New ListViewItem
            lItem.Tag = p
            lItem.Text = p.lfm
            lItem.SubItems.Add(New ListViewItem.ListViewSubItem(lItem, p.reType))
            lItems.Add(lItem)
        Next
        lstParties.Items.AddRange(lItems.ToArray)

        For Each hdr As ColumnHeader In lstParties.Columns
            ' An empty list sizes columns to their header text, and a filled one sizes them to the
            ' widest cell.
            If lstParties.Items.Count = 0 Then
                hdr.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                hdr.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If

        Next

        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces the combo items with every attorney from GetAttorneys; when exactly one is returned
    ''' it is preselected, so SaveCase would store it.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim myAttys As ArrayList = Attorney.GetAttorneys

        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(myAttys)

        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            'only one, so make it default
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Each section's bindings are made once here, before its values are shown. The m_* objects
    ''' must already exist when the form is first shown, because each Binding holds the object it
    ''' was given.
    ''' </summary>
    Private Sub frmVTRealEstate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call BindCaseFields()
        Call BindDeedFields()
        Call BindFinancingFields()
        Call BindPropertyFields()
        Call BindMortgageFields()
        Call BindOtherMortgageFields()
        Call BindPartyFields()
        Call ShowCase()
        Call ShowDeed()
        Call ShowFinancing()
        Call ShowMortgage()
        Call ShowOtherMortgage()
        Call ShowProperty()
        Call RefreshPartiesList()
    End Sub
End Class
