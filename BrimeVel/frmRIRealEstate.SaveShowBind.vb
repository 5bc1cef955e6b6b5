' Moves data in both directions between the form's controls and the case, deed, financing,
' mortgage, other-mortgage, property and party records. Plain text boxes are tied to record
' properties by two-way bindings that push each edit as it is typed. Dates, times, option buttons,
' address and attorney displays and the party-role checklist are copied by hand in the Show
' routines and read back in the Save routines. The Shown handler binds first, then shows, then
' fills the parties list. Saving a party replaces m_currentParty with a new Person, so the party
' bindings are rebuilt each time.
Imports BranoBexDB
Imports BranoBexDB.RealEstate
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Save, Show and Bind Functions"
    Private Sub SaveParty()

        ' Two checks run before anything is written: at least one role must be ticked, then the
        ' name box must not be empty. Either failure shows a tip on the offending control and
        ' leaves every record untouched.
        If Me.cmbPartyTypes.Properties.Items.GetCheckedValues().Count = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select what this party's role in this case is before" + vbNewLine +
                           "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" + vbNewLine +
                           "you can save.", cmbPartyTypes, 5000)

            Exit Sub

        ElseIf cmbName.Text.Length = 0 Then

            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)

            Exit Sub

        End If

        ' Gender is stored as a code string: "0" female, "1" male, "2" neither. ShowParty maps the
        ' same codes back. When the group is hidden, the party's existing gender is left as it
        ' was.
        If grpPartyGender.Visible Then
            If optFemale.Checked Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
        End If

        ' The date of birth is stored as the picker's display text, and only when the picker is
        ' visible.
        If dtDOB.Visible Then
            m_currentParty.dob = dtDOB.Text
        End If

        ' Links the party to the open case before any row is written.
        m_currentParty.cReference = Me.m_case.index

        ' Runs with the bound SSN, the name value and the case index before any insert or update
        ' happens.
        DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, m_case.index)

        ' Set only when the existing party's own role was unticked and its row deleted. It stops
        ' the attorney step below from linking an attorney to a removed party.
        Dim partyDeleted As Boolean = False
        ' An id of 0 means a new party. One row is inserted per ticked role, reusing the same
        ' object and overwriting reType each time. For example, ticking Buyer and Seller calls
        ' SaveAsNew twice and leaves reType as Seller. A failure exits at once: roles already
        ' saved stay saved, and the attorney step and list refresh are skipped.
        If m_currentParty.id = 0 Then  'Save new party
            For Each itemChecked As CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
                If itemChecked.CheckState = CheckState.Checked Then
                    m_currentParty.reType = itemChecked.Value

                    Try
                        m_currentParty.SaveAsNew()
                    Catch exp As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & exp.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End If
            Next
        Else 'Update existing party
            ' For an existing party, each row holds one role. The checklist item matching that
            ' role decides whether the row is updated or deleted. Any other ticked item becomes a
            ' separate new row copied from this party.
            For Each itemChecked As CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
                If itemChecked.Value = m_currentParty.reType Then
                    If itemChecked.CheckState = CheckState.Checked Then
                        Try
                            m_currentParty.Save()
                        Catch exp As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & exp.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    Else
                        Try
                            ' Unticking the party's current role removes its row rather than
                            ' changing its role.
                            m_currentParty.Delete()
                            partyDeleted = True
                        Catch exp As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem updating the party: " & vbNewLine & vbNewLine & exp.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If
                Else 'add other person records that have now been checked
                    If itemChecked.CheckState = CheckState.Checked Then
                        ' The copy gets the new role and is inserted separately, so the existing
                        ' row for the current role is not overwritten.
                        Dim tempPerson As Common.Person = m_currentParty.ShallowCopy
                        tempPerson.reType = itemChecked.Value
                        Try
                            tempPerson.SaveAsNew()
                        Catch exp As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & exp.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        'Save the attorney record for this party if they are not in my firm
                        If Not Attorney.IsAttorneyInMyFirm(tempPerson.aReference) Then
                            ' The attorney link is written against the new copy's id. Unlike a
                            ' party save failure, a failure here only shows a message, and the
                            ' loop goes on to the remaining roles.
                            Dim tempAttorney = Common.Attorney.GetAttorney(tempPerson.aReference)
                            tempAttorney.case_id = m_case.index
                            tempAttorney.client_id = tempPerson.id
                            Try
                                tempAttorney.Save()
                            Catch exp As Exception
                                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & exp.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If

                    End If
                End If
            Next
        End If

        'Save the attorney record for this party if they are not in my firm
        If Not partyDeleted AndAlso Not Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) Then
            ' For a new party saved under several roles, this links the attorney to whichever id
            ' the last SaveAsNew left on m_currentParty. A failure here is reported, but the
            ' refresh and reset below still run.
            Dim tempAttorney = Common.Attorney.GetAttorney(m_currentParty.aReference)
            tempAttorney.case_id = m_case.index
            tempAttorney.client_id = m_currentParty.id
            Try
                tempAttorney.Save()
            Catch exp As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & exp.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' The form resets after a successful save. The list is reloaded from the database, the
        ' current party is replaced with an empty Person, and the bindings are moved onto it.
        ' ShowParty with its default argument then unticks every role before checking against the
        ' new object.
        Me.RefreshPartiesList()
        m_currentParty = New Common.Person
        BindPartyFields()
        ShowParty()

    End Sub
    ''' <summary>
    ''' Fills the unbound party controls from m_currentParty. The address and attorney boxes are
    ''' display-only strings built here. Passing False keeps any roles already ticked and only adds
    ''' a tick for the party's own reType.
    ''' </summary>
    Private Sub ShowParty(Optional ByVal ResetPartyTypeCheckboxes As Object = True)

        Me.cmbName.Text = m_currentParty.fml
        Me.txtAddress.Text = m_currentParty.AddressString
        ' Looks up the attorney by aReference on every call to get the full name.
        Me.txtAttorney.Text = Common.Attorney.GetAttorney(m_currentParty.aReference).fullName

        If Me.grpPartyGender.Visible Then
            ' Any code other than "0" or "1", including an empty one, selects optNone.
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optNone.Checked = True
            End If
        End If

        If ResetPartyTypeCheckboxes = True Then
            For Each itemChecked As CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
                itemChecked.CheckState = CheckState.Unchecked
            Next
        End If

        For Each itemChecked As CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items

            If itemChecked.Value = m_currentParty.reType Then
                itemChecked.CheckState = CheckState.Checked
            End If
        Next

        If Me.dtDOB.Visible Then
            ' A DOB that is not a valid date clears the picker instead of being passed to it.
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other Bind routines, this one clears first. It runs again each time
    ''' m_currentParty is replaced, and adding a second Text binding to the same control raises an
    ''' error. Binding the new object is what makes later typing update the new party rather than
    ''' the old one.
    ''' </summary>
    Private Sub BindPartyFields()
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "phone", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "ssn", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        txtTaxID.DataBindings.Clear()
        txtTaxID.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "taxID", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' The mortgage, other mortgage and financing records share the same loan fields and are told
    ''' apart only by the fixed reType set here. SaveMortgage always tags its record "Mortgage". No
    ''' exception is caught, so failures reach the caller.
    ''' </summary>
    Private Sub SaveMortgage()
        m_mortgage.loan_date = dtMortgageLoanDate.Text
        m_mortgage.reType = "Mortgage"
        m_mortgage.case_id = m_case.index
        m_mortgage.Save()
    End Sub
    Private Sub ShowMortgage()

        ' The loan date is copied by hand because it lives in a date picker; a value that is not a
        ' date leaves the picker empty.
        If IsDate(m_mortgage.loan_date) Then
            dtMortgageLoanDate.EditValue = m_mortgage.loan_date
        Else
            dtMortgageLoanDate.EditValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' No Clear is done, so this runs once, from the Shown handler. If m_mortgage were later
    ''' replaced, these boxes would keep editing the old object.
    ''' </summary>
    Private Sub BindMortgageFields()
        Me.txtMortgageLoanAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_mortgage, "loan_amount", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMortgageInterestRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_mortgage, "interest_rate", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMortgageTerm.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_mortgage, "term", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMortgageMonthlyPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_mortgage, "monthly_payment", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Same steps as SaveMortgage, but the record is tagged "OtherMortgage" and the date comes from
    ''' the dtFE picker.
    ''' </summary>
    Private Sub SaveOtherMortgage()
        m_otherMortgage.loan_date = dtFEMortgageLoanDate.Text
        m_otherMortgage.reType = "OtherMortgage"
        m_otherMortgage.case_id = m_case.index
        m_otherMortgage.Save()
    End Sub
    Private Sub ShowOtherMortgage()

        ' A loan date that is not a valid date clears the picker.
        If IsDate(m_otherMortgage.loan_date) Then
            dtFEMortgageLoanDate.EditValue = m_otherMortgage.loan_date
        Else
            dtFEMortgageLoanDate.EditValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Bound once from the Shown handler, like the mortgage fields, but to m_otherMortgage.
    ''' </summary>
    Private Sub BindOtherMortgageFields()
        Me.txtFEMortgageLoanAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_otherMortgage, "loan_amount", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFEMortgageInterestRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_otherMortgage, "interest_rate", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFEMortgageTerm.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_otherMortgage, "term", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFEMortgageMonthlyPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_otherMortgage, "monthly_payment", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Tags the record "Financing" and takes the loan date from the subordinate date picker.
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

        ' The holder address is shown as a built string, not bound, so it is display-only here.
        txtSubordinateHolderAddress.Text = m_financing.AddressString

    End Sub
    ''' <summary>
    ''' The holder name is bound here, while the holder address is only displayed by ShowFinancing.
    ''' </summary>
    Private Sub BindFinancingFields()

        Me.txtSubordinateAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_financing, "loan_amount", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSubordinateInterestRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_financing, "interest_rate", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSubordinateTerm.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_financing, "term", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSubordinateMonthlyPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_financing, "monthly_payment", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSubordinateHolderName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_financing, "holder_name", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' After Save, the property's id is copied onto the case. SaveCase must run after this for the
    ''' case row to store the link.
    ''' </summary>
    Private Sub SaveProperty()
        m_property.closingDate = dtPropertyRegClosingDate.Text
        m_property.Save()
        m_case.pReference = m_property.id
    End Sub
    Private Sub ShowProperty()
        txtPropertyAddress.Text = m_property.AddressString

        ' An invalid closing date leaves the picker empty.
        If IsDate(m_property.closingDate) Then
            dtPropertyRegClosingDate.EditValue = m_property.closingDate
        Else
            dtPropertyRegClosingDate.EditValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Bound once from the Shown handler; property instrument input is bound to the property's
    ''' regCert field.
    ''' </summary>
    Private Sub BindPropertyFields()
        Me.txtPropertyParcelName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "name", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "regName", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegBook.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "regBook", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegPage.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "regPage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegInstrument.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "regCert", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "description", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyRegEncumbrances.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "encumbrances", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        Me.txtTitleNum.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titleNum", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTitleDistrict.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titleDistrict", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTitleCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titleCounty", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTitleBook.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titleBook", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTitlePage.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titlePage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTitleDocNum.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_property, "titleDocNum", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Date and time are read from the pickers' display text into separate fields; the case index
    ''' ties the deed to the case.
    ''' </summary>
    Private Sub SaveDeed()
        m_deed.security_instrument_date = dtDeedSecurityInstrument.Text
        m_deed.delivery_date = dtDeedDeliveryDate.Text
        m_deed.delivery_time = dtDeedDeliveryTime.Text
        m_deed.case_id = m_case.index
        m_deed.Save()
    End Sub
    Private Sub ShowDeed()
        ' Each deed date is checked separately, so one invalid date clears only its own picker.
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

        ' The delivery time is assigned without a date check.
        dtDeedDeliveryTime.EditValue = m_deed.delivery_time
    End Sub
    ''' <summary>
    ''' Bound once from the Shown handler, like the other record groups.
    ''' </summary>
    Private Sub BindDeedFields()
        Me.txtDeedPurchasePrice.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_deed, "purchase_price", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDeedCashEquity.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_deed, "cash_equity", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDeedDeposit.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_deed, "deposit", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDeedAdditionalDeposit.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_deed, "additional_deposit", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDeedRecordationLocus.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_deed, "recordation_locus", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub SaveCase()

        ' The case attorney changes only when the combo holds an Attorney object. Otherwise the
        ' stored reference is kept.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
            m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked

        ' A custom folder is kept only when that option is chosen, the path is not empty and the
        ' directory exists at save time. Every other case stores an empty string.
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

        'Show the attorney
        For Each thisAttorney As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            ' Selects the first attorney whose bboNum matches. If none matches, the combo's
            ' selection is left as it was.
            If thisAttorney.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = thisAttorney
                Exit For
            End If
        Next

        'Show the active toggle
        optCaseActive.Checked = m_case.active
        ' Both option buttons are set explicitly rather than relying on the option group to toggle
        ' them.
        optCaseInactive.Checked = Not m_case.active

        'Show the custom case folder
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

    End Sub
    ''' <summary>
    ''' Bound once from the Shown handler, like the other record groups.
    ''' </summary>
    Private Sub BindCaseFields()
        Me.txtCaseName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "caseName", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbCaseCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "county", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCaseDocket.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "docketNo", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database for this case. There is one row per stored record, so a
    ''' person saved under two roles appears twice. Each row's Tag holds its Person object, with the
    ''' role in the second column.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim items As New List(Of ListViewItem)

        Dim thisList As New ArrayList

        thisList = Common.Person.GetPeople(m_case.index)

        For Each Person As Common.Person In thisList
            Dim item As New ListViewItem
            item.Tag = Person
            item.Text = Person.lfm
            item.SubItems.Add(New ListViewItem.ListViewSubItem(item, Person.reType))
            items.Add(item)
        Next

        lstParties.Items.AddRange(items.ToArray())

        'autofit columns
        For Each thisColumn As ColumnHeader In lstParties.Columns
            ' With no rows, columns are sized to their headers so they do not collapse to the
            ' width of empty content.
            If lstParties.Items.Count = 0 Then
                thisColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                thisColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If

        Next

        ' The list is sorted with its own sort settings, inside BeginUpdate/EndUpdate so it
        ' repaints once.
        lstParties.Sort()

        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills the case-attorney combo from the database. When exactly one attorney is returned, it
    ''' is selected automatically.
    ''' </summary>
    Private Sub LoadMyAttorneys()

        Dim aryAttorneys As ArrayList = BranoBexDB.Attorney.GetAttorneys

        cmbCaseAttorney.Properties.Items.Clear()

        cmbCaseAttorney.Properties.Items.AddRange(aryAttorneys)

        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0

    End Sub

#End Region


    ''' <summary>
    ''' The Bind routines run before the Show routines, so bound boxes show record values first and
    ''' the Show routines then fill the unbound controls. This is the single place where the
    ''' non-party bindings are added.
    ''' </summary>
    Private Sub frmRIRealEstate_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Me.BindCaseFields()
        Me.BindDeedFields()
        Me.BindFinancingFields()
        Me.BindPropertyFields()
        Me.BindMortgageFields()
        Me.BindOtherMortgageFields()
        Me.BindPartyFields()

        Me.ShowCase()
        Me.ShowDeed()
        Me.ShowFinancing()
        Me.ShowMortgage()
        Me.ShowOtherMortgage()
        Me.ShowProperty()

        Me.RefreshPartiesList()
    End Sub

End Class
