' Moves data between one real estate case's business objects (the case, its property, deed,
' mortgage, other mortgage, financing and the party being edited) and the editors on this form.
' Each object has a Bind method that data-binds its text fields with OnPropertyChanged, so typing
' updates the object at once. A Show method copies the unbound values (dates, addresses, radio
' buttons, checked roles) into the controls, and a Save method copies those values back, adds the
' case index and calls the object's Save. The Shown handler binds everything, then shows
' everything. SaveParty writes one party record per checked role, links outside attorneys, and
' then resets the editor to a blank person.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports BranoBexDB.RealEstate

Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveParty()

        ' validation
        If cmbPartyTypes.Properties.Items.GetCheckedValues().Count = 0 Then
            ' Role check comes first; when it passes, a name is still required. Either failure
            ' shows a balloon on the offending control and leaves without writing anything.
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select what this party's role in this case is before" & vbCrLf &
                           "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" & vbCrLf &
                           "you can save.", cmbPartyTypes, 5000)
            Exit Sub
        Else
            If cmbName.Text.Length = 0 Then
                tipWizard.ToolTipIcon = ToolTipIcon.Info
                tipWizard.ToolTipTitle = "Name Required"
                tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
                tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)
                Exit Sub
            End If
        End If


        ' party gender
        If grpPartyGender.Visible = True Then
            If optFemale.Checked = True Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked = True Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
        End If

        ' The date of birth editor is not data-bound, so its text is copied here; a hidden editor
        ' leaves dob as it was.
        If dtDOB.Visible = True Then
            m_currentParty.dob = dtDOB.Text
        End If

        ' Ties the party to this case by storing the case index as text.
        m_currentParty.cReference = CStr(m_case.index)

        Dim lngTest As Long
        ' An id of 0 means the party has not been stored yet; this decides between the new-record
        ' branch and the update branch below.
        lngTest = m_currentParty.id


        ' Runs on the party's values as they are now, including the SSN that arrived through the
        ' text box binding, before any record is written.
        DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, m_case.index)

        ' now, iterate through the checked and unchecked items in the party type
        ' listbox to add or remove checked and unchecked items
        Dim partyDeleted As Boolean = False
        ' For a new party, the same object is saved once per checked role, with reType switched
        ' before each call. With Buyer and Seller checked, that is two SaveAsNew calls, and the
        ' object ends holding the last checked role. Unchecked roles are ignored here, and a
        ' failed save stops the whole method.
        If lngTest = 0 Then

            Dim liPartyType As CheckedListBoxItem
            For Each liPartyType In cmbPartyTypes.Properties.Items
                If liPartyType.CheckState = CheckState.Checked Then
                    m_currentParty.reType = liPartyType.Value

                    ' save new or resave changes to current party with new party type
                    Try
                        m_currentParty.SaveAsNew()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf &
                                            ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                End If
            Next liPartyType
        Else
            Dim liPartyType As CheckedListBoxItem
            For Each liPartyType In cmbPartyTypes.Properties.Items
                ' The item matching the party's stored role decides that record's fate: kept and
                ' resaved if still checked, deleted if unchecked.
                If liPartyType.Value = m_currentParty.reType Then
                    ' if type is checked, then update it
                    If liPartyType.CheckState = CheckState.Checked Then
                        ' save new or resave changes to current party
                        Try
                            m_currentParty.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf &
                                                ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    Else
                        ' if not checked then delete
                        Try
                            m_currentParty.Delete()
                            ' Remembered so that the attorney link after the loop is skipped for a
                            ' party that no longer exists.
                            partyDeleted = True
                        Catch ex As Exception

                            XtraMessageBox.Show("There was a problem updating the party: " & vbCrLf & vbCrLf &
                                                ex.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If
                Else
                    ' Any other checked role gets its own record: a shallow copy of the party with
                    ' that role, saved as new. Roles that are unchecked and not the stored one are
                    ' left alone.
                    If liPartyType.CheckState = CheckState.Checked Then
                        ' save copy in other party case
                        Dim p As Common.Person
                        p = m_currentParty.ShallowCopy
                        p.reType = liPartyType.Value
                        Try
                            p.SaveAsNew()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf &
                                                ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' Attorneys outside the firm get an attorney record pointing at this case
                        ' and at the copy's id, read after SaveAsNew. A failure here is reported
                        ' but does not stop the loop.
                        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(p.aReference) Then
                            Dim a As Common.Attorney
                            a = Common.Attorney.GetAttorney(p.aReference)
                            a.case_id = m_case.index
                            a.client_id = p.id
                            Try
                                a.Save()
                            Catch ex As Exception
                                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf &
                                                ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                End If
            Next liPartyType
        End If


        ' Does the same attorney linking for the edited party itself, unless it was just deleted.
        ' Like the copy case, a failure only shows a message, so the list refresh and reset below
        ' still happen.
        If Not partyDeleted AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) Then
            Dim a As Common.Attorney
            a = Common.Attorney.GetAttorney(m_currentParty.aReference)
            a.case_id = m_case.index
            a.client_id = m_currentParty.id
            Try
                a.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf &
                                    ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If


        ' refresh parties display
        RefreshPartiesList()

        ' Starts a blank party after saving. The bindings must be rebuilt because they still refer
        ' to the previous object, and ShowParty then clears the checked roles and the other
        ' displayed fields.
        m_currentParty = New Common.Person
        BindPartyFields()
        ShowParty()

    End Sub

    ''' <summary>
    ''' Fills the unbound party controls from m_currentParty. When ResetPartyTypeCheckboxes is
    ''' False, existing checks stay and only the party's own role is added.
    ''' </summary>
    Private Sub ShowParty(Optional ByVal ResetPartyTypeCheckboxes As Object = True)
        cmbName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        ' The attorney text box shows the full name that GetAttorney returns for the party's
        ' attorney reference.
        txtAttorney.Text = Common.Attorney.GetAttorney(m_currentParty.aReference).fullName()

        ' Reverse of the gender codes written in SaveParty; any value other than "0" or "1"
        ' selects the neither option.
        If grpPartyGender.Visible = True Then
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optNone.Checked = True
            End If
        End If

        If ResetPartyTypeCheckboxes = True Then
            Dim liPartyType As CheckedListBoxItem
            For Each liPartyType In cmbPartyTypes.Properties.Items
                liPartyType.CheckState = CheckState.Unchecked
            Next liPartyType
        End If
        Dim liPartyType2 As CheckedListBoxItem
        ' Checks the single item whose value equals the party's stored role.
        For Each liPartyType2 In cmbPartyTypes.Properties.Items
            If liPartyType2.Value = m_currentParty.reType Then
                liPartyType2.CheckState = CheckState.Checked
            End If
        Next liPartyType2


        If dtDOB.Visible = True Then
            ' A dob that is not a date, such as an empty string, clears the editor instead of
            ' being assigned.
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other Bind methods, this one clears first, because SaveParty calls it again for
    ''' each new Person and a control accepts only one binding per property.
    ''' </summary>
    Private Sub BindPartyFields()
        txtPhone.DataBindings.Clear()

        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        txtTaxID.DataBindings.Clear()
        txtTaxID.DataBindings.Add(New Binding("Text", m_currentParty, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub


#Region " Mortgage form "
    ''' <summary>
    ''' Loan date is not data-bound, so it is copied from the editor's text. The reType label
    ''' "Mortgage" keeps this record apart from the other mortgage and the financing, which share
    ''' the same fields.
    ''' </summary>
    Private Sub SaveMortgage()
        ' bind current mortgage object to new mortgage form information
        m_mortgage.loan_date = dtMortgageLoanDate.Text    'Loan Date
        m_mortgage.reType = "Mortgage"    'Mortgage Type
        m_mortgage.case_id = m_case.index  'Mortgage case id
        m_mortgage.Save()    'Save Mortgage.

    End Sub
    ''' <summary>
    ''' Same date guard as the party: non-date text leaves the editor empty.
    ''' </summary>
    Private Sub ShowMortgage()
        If IsDate(m_mortgage.loan_date) Then
            dtMortgageLoanDate.EditValue = m_mortgage.loan_date
        Else
            dtMortgageLoanDate.EditValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Binds the remaining mortgage fields with no Clear. It is meant to run once, from the Shown
    ''' handler.
    ''' </summary>
    Private Sub BindMortgageFields()
        txtMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_mortgage, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageInterestRate.DataBindings.Add(New Binding("Text", m_mortgage, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageTerm.DataBindings.Add(New Binding("Text", m_mortgage, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_mortgage, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region


#Region "Other Mortgage form "
    ''' <summary>
    ''' Same pattern as SaveMortgage, but uses the FE editors and the "OtherMortgage" label.
    ''' </summary>
    Private Sub SaveOtherMortgage()
        ' bind current mortgage object to new mortgage form information
        m_otherMortgage.loan_date = dtFEMortgageLoanDate.Text    'Loan Date
        m_otherMortgage.reType = "OtherMortgage"    'Mortgage Type
        m_otherMortgage.case_id = m_case.index  'Mortgage case id
        m_otherMortgage.Save()    'Save Mortgage.

    End Sub

    Private Sub ShowOtherMortgage()
        If IsDate(m_otherMortgage.loan_date) Then
            dtFEMortgageLoanDate.EditValue = m_otherMortgage.loan_date
        Else
            dtFEMortgageLoanDate.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Binds the FE text boxes to m_otherMortgage; like the other binders, it runs once from the
    ''' Shown handler.
    ''' </summary>
    Private Sub BindOtherMortgageFields()
        txtFEMortgageLoanAmount.DataBindings.Add(New Binding("Text", m_otherMortgage, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageInterestRate.DataBindings.Add(New Binding("Text", m_otherMortgage, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageTerm.DataBindings.Add(New Binding("Text", m_otherMortgage, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFEMortgageMonthlyPayment.DataBindings.Add(New Binding("Text", m_otherMortgage, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region " Financing form "
    ''' <summary>
    ''' Financing follows the mortgage pattern with the "Financing" label. Its date comes from the
    ''' subordinate date editor.
    ''' </summary>
    Private Sub SaveFinancing()
        ' bind current mortgage object to new mortgage form information
        m_financing.loan_date = dtSubordinateDate.Text    'Loan Date
        m_financing.reType = "Financing"    'Mortgage Type
        m_financing.case_id = m_case.index  'Mortgage case id
        m_financing.Save()    'Save Mortgage.


    End Sub

    Private Sub ShowFinancing()
        If IsDate(m_financing.loan_date) Then
            dtSubordinateDate.EditValue = m_financing.loan_date
        Else
            dtSubordinateDate.EditValue = String.Empty
        End If

        ' The holder address is shown as read-only text built by the object; only the holder name
        ' is bound.
        txtSubordinateHolderAddress.Text = m_financing.AddressString

    End Sub

    Private Sub BindFinancingFields()
        txtSubordinateAmount.DataBindings.Add(New Binding("Text", m_financing, "loan_amount", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateInterestRate.DataBindings.Add(New Binding("Text", m_financing, "interest_rate", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateTerm.DataBindings.Add(New Binding("Text", m_financing, "term", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateMonthlyPayment.DataBindings.Add(New Binding("Text", m_financing, "monthly_payment", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSubordinateHolderName.DataBindings.Add(New Binding("Text", m_financing, "holder_name", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

#End Region


#Region " Property form "

    ''' <summary>
    ''' Closing date is copied from the editor text before saving, since it is not bound.
    ''' </summary>
    Private Sub SaveProperty()
        m_property.closingDate = dtPropertyRegClosingDate.Text
        m_property.Save()

        ' select the new property reference
        m_case.pReference = CStr(m_property.id)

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
    ''' Binds the registry fields and the title fields of the property; runs once from the Shown
    ''' handler.
    ''' </summary>
    Private Sub BindPropertyFields()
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


#Region " Deed form "

    ''' <summary>
    ''' The three deed dates and times are copied as editor text; the money and locus fields arrive
    ''' through bindings.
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

        If IsDate(m_deed.delivery_date) Then
            dtDeedDeliveryDate.EditValue = m_deed.delivery_date
        Else
            dtDeedDeliveryDate.EditValue = String.Empty
        End If

        ' Delivery time is assigned without the IsDate guard that the two dates use.
        dtDeedDeliveryTime.EditValue = m_deed.delivery_time
    End Sub

    Private Sub BindDeedFields()
        txtDeedPurchasePrice.DataBindings.Add(New Binding("Text", m_deed, "purchase_price", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedCashEquity.DataBindings.Add(New Binding("Text", m_deed, "cash_equity", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedDeposit.DataBindings.Add(New Binding("Text", m_deed, "deposit", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedAdditionalDeposit.DataBindings.Add(New Binding("Text", m_deed, "additional_deposit", False, DataSourceUpdateMode.OnPropertyChanged))
        txtDeedRecordationLocus.DataBindings.Add(New Binding("Text", m_deed, "recordation_locus", False, DataSourceUpdateMode.OnPropertyChanged))


    End Sub
#End Region


#Region " Case form "


    ''' <summary>
    ''' The case attorney changes only when the selected item is a BranoBexDB.Attorney; otherwise
    ''' the stored reference is kept.
    ''' </summary>
    Private Sub SaveCase()
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If
        m_case.active = optCaseActive.Checked

        ' custom1 holds a custom folder only when the custom option is chosen, the text is
        ' non-empty and the directory exists now. A path to a removed folder is stored as empty.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text()) Then
                m_case.custom1 = txtCustomCaseFolder.Text()
            Else
                ' if custom folder isn't valid, dont save it as custom!
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        m_case.Save()


    End Sub

    ''' <summary>
    ''' Can select only an attorney already loaded into the combo box, for example by
    ''' LoadMyAttorneys. When no bboNum matches, the selection is left unchanged.
    ''' </summary>
    Private Sub ShowCase()
        ' need to find the attorney in the combobox
        For Each a As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            If a.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next

        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        ' if custom case folder points to valid folder
        ' then set radio to custom folder specified
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

    End Sub

    ''' <summary>
    ''' Binds the case name, county, docket number and court; runs once from the Shown handler.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCourtName.DataBindings.Add(New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

#End Region


#Region " Common "
    ''' <summary>
    ''' Rebuilds the party list from storage for this case. Items are collected first and added in
    ''' one AddRange between BeginUpdate and EndUpdate to avoid a repaint per row.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim newItems As New List(Of ListViewItem)
        Dim liPerson As New ArrayList
        liPerson = Common.Person.GetPeople(m_case.index)

        For Each p As Common.Person In liPerson
            Dim newItem As New ListViewItem
            ' The Person is kept in Tag so a selected row can give back its object. A person
            ' stored under two roles appears as two rows, each showing its own reType.
            newItem.Tag = p
            newItem.Text = p.lfm
            newItem.SubItems.Add(New ListViewItem.ListViewSubItem(newItem, p.reType))
            newItems.Add(newItem)
        Next
        lstParties.Items.AddRange(newItems.ToArray)

        For Each ch As ColumnHeader In lstParties.Columns
            ' With no rows, sizing to content would shrink columns to nothing, so header width is
            ' used instead.
            If lstParties.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next ch

        ' Ordering follows the list view's own sort settings.
        lstParties.Sort()

        lstParties.EndUpdate()
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Replaces the combo box items with the attorneys from GetAttorneys.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim al As ArrayList
        al = BranoBexDB.Attorney.GetAttorneys

        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(al)

        ' no need to load other attorneys because
        ' the combo box is now auto-filled.

        ' if only one attorney, select it by default
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0

    End Sub
#End Region


    ''' <summary>
    ''' Shown is raised only the first time the form is displayed, which keeps the Bind methods that
    ''' do not clear to a single call each. Binding comes before the Show calls, so bound values
    ''' already appear when the unbound ones are filled in.
    ''' </summary>
    Private Sub frmNHRealEstate_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        BindCaseFields()
        BindDeedFields()
        BindFinancingFields()
        BindPropertyFields()
        BindMortgageFields()
        BindOtherMortgageFields()
        BindPartyFields()

        ' this function sets the data-bound display parameters to
        ' what they are in the bound object
        ShowCase()
        ShowDeed()
        ShowFinancing()
        ShowMortgage()
        ShowOtherMortgage()
        ShowProperty()
        RefreshPartiesList()

    End Sub
End Class
