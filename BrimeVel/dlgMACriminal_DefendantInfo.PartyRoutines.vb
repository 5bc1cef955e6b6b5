' Moves data between this dialog's controls and its party records: the current party, the mother,
' the father and the children. Bind routines attach two-way bindings that write each control edit
' into the held object, Show routines copy the values that are not bound (radio choices, dates,
' names, addresses) into controls, and Save routines copy them back and persist. The mother and
' father are linked to the party through mRef and fRef, taken from their ids after they are saved,
' and children get the party's id in pRef and its cRef. Name and address edits go through modal
' dialogs that write into the held object. Delete handlers confirm first, then swap in a blank
' MA.Person and rebind.
Imports BranoBexDB
Imports BranoBexDB.Criminal
Imports DevExpress.XtraEditors

Partial Public Class dlgMACriminal_DefendantInfo
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Form Functions"

    ''' <summary>
    ''' Every binding uses OnPropertyChanged, so each change in a control is pushed straight into
    ''' m_currentParty. Unlike the mother and father routines, this one never clears existing
    ''' bindings, and DataBindings.Add throws when the property already has a binding, so it can run
    ''' only once for these controls.
    ''' </summary>
    Private Sub BindCurrentPartyFields()

        ' When the Personal Info tab is hidden, these five controls stay unbound, so their values
        ' are neither shown nor written back.
        If TabPersonalInfo.PageVisible Then
            txtPlaceOfBirth.DataBindings.Add(New Binding("Text", m_currentParty, "pob", False, DataSourceUpdateMode.OnPropertyChanged))
            chkDSS.DataBindings.Add(New Binding("Checked", m_currentParty, "dss", False, DataSourceUpdateMode.OnPropertyChanged))
            chkChildSupport.DataBindings.Add(New Binding("Checked", m_currentParty, "childSupport", False, DataSourceUpdateMode.OnPropertyChanged))
            chkIsJuvenile.DataBindings.Add(New Binding("Checked", m_currentParty, "isJuvinile", False, DataSourceUpdateMode.OnPropertyChanged))
            txtSiblingNames.DataBindings.Add(New Binding("Text", m_currentParty, "siblings", False, DataSourceUpdateMode.OnPropertyChanged))
        End If

        txtMaritalStatus.DataBindings.Add(New Binding("Text", m_currentParty, "maritalStatus", False, DataSourceUpdateMode.OnPropertyChanged))

        txtHeight.DataBindings.Add(New Binding("Text", m_currentParty, "height", False, DataSourceUpdateMode.OnPropertyChanged))
        txtWeight.DataBindings.Add(New Binding("Text", m_currentParty, "weight", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEyes.DataBindings.Add(New Binding("Text", m_currentParty, "eyes", False, DataSourceUpdateMode.OnPropertyChanged))
        txtHair.DataBindings.Add(New Binding("Text", m_currentParty, "hair", False, DataSourceUpdateMode.OnPropertyChanged))
        txtRace.DataBindings.Add(New Binding("Text", m_currentParty, "race", False, DataSourceUpdateMode.OnPropertyChanged))
        txtComplexion.DataBindings.Add(New Binding("Text", m_currentParty, "complexion", False, DataSourceUpdateMode.OnPropertyChanged))
        txtClothing.DataBindings.Add(New Binding("Text", m_currentParty, "clothing", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFeaturesMarks.DataBindings.Add(New Binding("Text", m_currentParty, "features_marks", False, DataSourceUpdateMode.OnPropertyChanged))
        txtLicenseNumber.DataBindings.Add(New Binding("Text", m_currentParty, "DLNumber", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbLicenseState.DataBindings.Add(New Binding("Text", m_currentParty, "DLState", False, DataSourceUpdateMode.OnPropertyChanged))

        txtHealthInsuranceName.DataBindings.Add(New Binding("Text", m_currentParty, "health_insurance", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSchool.DataBindings.Add(New Binding("Text", m_currentParty, "school", False, DataSourceUpdateMode.OnPropertyChanged))
        txtGrade.DataBindings.Add(New Binding("Text", m_currentParty, "grade", False, DataSourceUpdateMode.OnPropertyChanged))

        chkSpecialEducation.DataBindings.Add(New Binding("Checked", m_currentParty, "special_ed", False, DataSourceUpdateMode.OnPropertyChanged))

        chkCurrentlyEnrolled.DataBindings.Add(New Binding("Checked", m_currentParty, "enrolled", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Fills only the controls that bindings cannot handle: string fields that map to radio
    ''' buttons, and dates that need a validity check before they go into the date editors.
    ''' </summary>
    Private Sub ShowCurrentParty()
        With (m_currentParty)

            ' Only the exact string "United States" selects the US option. Anything else,
            ' including an empty value, selects Other and shows the stored text, so a party with a
            ' blank citizenship opens with Other selected and an empty text box.
            If .citizenship = "United States" Then
                optUSCitizen.Checked = True
            Else
                optOtherCitizen.Checked = True
                txtOtherCitizen.Text = .citizenship
            End If

            ' Values other than these three leave all three radio buttons as they were. The court
            ' box is filled only for Past and Present.
            Select Case .restraining_order
                Case "No"
                    optNoRestrainingOrder.Checked = True
                Case "Past"
                    optYesPastRestrainingOrder.Checked = True
                    txtCourt.Text = .restraining_order_court
                Case "Present"
                    optYesCurrentRestrainingOrder.Checked = True
                    txtCourt.Text = .restraining_order_court
            End Select

            '###### Personal Information ######
            If TabPersonalInfo.PageVisible Then

                'dateEdit controls for dates
                If IsDate(.dob) Then
                    ' IsDate lets only parsable strings reach the editor. A blank or unparsable
                    ' value, for example "", takes the Else branch and clears the editor instead.
                    dtDOB.EditValue = .dob
                Else
                    dtDOB.EditValue = String.Empty
                End If

                If IsDate(.dom) Then
                    dtDOM.EditValue = .dom
                Else
                    dtDOM.EditValue = String.Empty
                End If

                If IsDate(.dos) Then
                    dtDOS.EditValue = .dos
                Else
                    dtDOS.EditValue = String.Empty
                End If

                If IsDate(.dod) Then
                    dtDOD.EditValue = .dod
                Else
                    dtDOD.EditValue = String.Empty
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirrors ShowCurrentParty by turning radio states and date texts back into strings, then
    ''' persists the party. A save error is shown to the user and not rethrown, so the caller
    ''' carries on either way.
    ''' </summary>
    Private Sub SaveCurrentParty()
        With (m_currentParty)

            'citizenship
            If optUSCitizen.Checked Then
                ' Round-trips with the check in ShowCurrentParty, which looks for this exact
                ' string.
                .citizenship = "United States"
            Else
                .citizenship = txtOtherCitizen.Text
            End If

            'Restraining order
            If optNoRestrainingOrder.Checked Then
                .restraining_order = "No"
                ' The court is cleared for No, so a court name typed earlier is not kept with a
                ' "No" answer.
                .restraining_order_court = String.Empty
            ElseIf optYesPastRestrainingOrder.Checked Then
                .restraining_order = "Past"
                .restraining_order_court = txtCourt.Text
            ElseIf optYesCurrentRestrainingOrder.Checked Then
                .restraining_order = "Present"
                .restraining_order_court = txtCourt.Text
            Else
                ' With no option checked the value becomes empty. ShowCurrentParty matches no case
                ' for that, so all three options are left unchanged on the next show.
                .restraining_order = String.Empty
                .restraining_order_court = String.Empty
            End If

            '###### Personal Information ######
            If TabPersonalInfo.PageVisible Then

                ' Dates are taken from the editors' display text. An empty editor stores an empty
                ' string, which IsDate rejects the next time the party is shown.
                .dob = dtDOB.Text
                .dom = dtDOM.Text
                .dos = dtDOS.Text
                .dod = dtDOD.Text

            End If
        End With
        Try
            ' Called after every copy above, so the bound values and the copied values are saved
            ' together.
            m_currentParty.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the party: " + vbCrLf + vbCrLf + ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each binding is cleared before it is added because this runs again after DeleteMother
    ''' replaces m_mother. Without Clear, Add would throw on the second binding, and the old
    ''' bindings would still point at the deleted object.
    ''' </summary>
    Private Sub BindMotherFields()
        chkMotherLegalGuardian.DataBindings.Clear()
        chkMotherLegalGuardian.DataBindings.Add(New Binding("Checked", m_mother, "isGuardian", False, DataSourceUpdateMode.OnPropertyChanged))

        txtMotherHomePhone.DataBindings.Clear()
        txtMotherHomePhone.DataBindings.Add(New Binding("Text", m_mother, "homePhone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtMotherWorkPhone.DataBindings.Clear()
        txtMotherWorkPhone.DataBindings.Add(New Binding("Text", m_mother, "workPhone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtMotherCellPhone.DataBindings.Clear()
        txtMotherCellPhone.DataBindings.Add(New Binding("Text", m_mother, "cellPhone", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' The same-address box is set by an exact string comparison of the two formatted addresses. It
    ''' is recomputed on every show, never stored.
    ''' </summary>
    Private Sub ShowMother()
        txtMotherName.Text = m_mother.nameFML
        txtMotherAddress.Text = m_mother.AddressString

        If m_mother.AddressString = m_currentParty.AddressString Then
            chkMotherSameAddress.Checked = True
        Else
            chkMotherSameAddress.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A blank name box means there is no mother to keep. Nothing is saved and mRef is left as it
    ''' was. cRef and pType are set just before each save, so the mother always carries the party's
    ''' current cRef.
    ''' </summary>
    Private Sub SaveMother()
        'Check if we're actually creating a blank mother before things get "saved"
        If txtMotherName.Text.Length = 0 Then Exit Sub

        m_mother.cRef = m_currentParty.cRef
        m_mother.pType = "Mother"

        Try
            ' mRef is assigned only after this call succeeds. Because this routine never saves the
            ' party, the new mRef reaches storage only when m_currentParty is saved afterwards.
            m_mother.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the mother: " + vbCrLf + vbCrLf + ex.Message, "Error Saving Mother", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning here keeps mRef from being pointed at an id that was not saved.
            Exit Sub
        End Try

        'With IDs saved, set up mRef
        m_currentParty.mRef = CStr(m_mother.id)
    End Sub

    ''' <summary>
    ''' Bound to SimpleButton1. On a failed delete it returns with m_mother and its bindings
    ''' untouched. On success it clears mRef in memory only, creates a blank person, rebinds and
    ''' reshows, so every mother control ends up showing the empty object.
    ''' </summary>
    Private Sub DeleteMother() Handles SimpleButton1.Click
        'Confirm
        Using dlg As New dlgConfirmDelete
            If dlg.ShowDialog = Windows.Forms.DialogResult.Yes Then
                'Delete the mother
                Try
                    m_mother.Delete()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem deleting the mother:" + vbCrLf + vbCrLf + ex.Message, "Error Deleting Mother", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                'Deletion succeeded, create a new mother for data-bound fields
                m_currentParty.mRef = String.Empty
                ' The new object must exist before BindMotherFields runs, because bindings attach
                ' to whatever m_mother refers to at that moment.
                m_mother = New MA.Person

                'Re-bind fields
                BindMotherFields()

                'Update UI
                ShowMother()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same pattern as BindMotherFields: clear, then add. It is safe to call again after
    ''' DeleteFather swaps m_father.
    ''' </summary>
    Private Sub BindFatherFields()
        chkFatherLegalGuardian.DataBindings.Clear()
        chkFatherLegalGuardian.DataBindings.Add(New Binding("Checked", m_father, "isGuardian", False, DataSourceUpdateMode.OnPropertyChanged))

        txtFatherHomePhone.DataBindings.Clear()
        txtFatherHomePhone.DataBindings.Add(New Binding("Text", m_father, "homePhone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtFatherWorkPhone.DataBindings.Clear()
        txtFatherWorkPhone.DataBindings.Add(New Binding("Text", m_father, "workPhone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtFatherCellPhone.DataBindings.Clear()
        txtFatherCellPhone.DataBindings.Add(New Binding("Text", m_father, "cellPhone", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Same comparison as ShowMother: an exact string match of the formatted addresses decides the
    ''' checkbox.
    ''' </summary>
    Private Sub ShowFather()
        txtFatherName.Text = m_father.nameFML
        txtFatherAddress.Text = m_father.AddressString

        If m_father.AddressString = m_currentParty.AddressString Then
            chkFatherSameAddress.Checked = True
        Else
            chkFatherSameAddress.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A blank name skips the save and leaves fRef unchanged. fRef is set on the party in memory
    ''' only after a successful save.
    ''' </summary>
    Private Sub SaveFather()
        'Check if we're actually creating a blank father before things get "saved"
        If txtFatherName.Text.Length = 0 Then Exit Sub

        m_father.cRef = m_currentParty.cRef
        m_father.pType = "Father"

        Try
            m_father.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the father: " + vbCrLf + vbCrLf + ex.Message, "Error Saving Father", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'With IDs saved, set up fRef
        m_currentParty.fRef = CStr(m_father.id)
    End Sub

    ''' <summary>
    ''' Bound to SimpleButton2. It mirrors DeleteMother: confirm, delete, clear fRef, then replace
    ''' m_father with a blank person before rebinding and reshowing.
    ''' </summary>
    Private Sub DeleteFather() Handles SimpleButton2.Click
        'Confirm
        Using dlg As New dlgConfirmDelete
            If dlg.ShowDialog = Windows.Forms.DialogResult.Yes Then
                'Delete the father
                Try
                    m_father.Delete()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem deleting the father:" + vbCrLf + vbCrLf + ex.Message, "Error Deleting Father", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                'Deletion succeeded, create a new father for data-bound fields
                m_currentParty.fRef = String.Empty
                m_father = New MA.Person

                'Re-bind fields
                BindFatherFields()

                'Update UI
                ShowFather()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' When the addresses differ but reside_with_client is set, the party's address fields are
    ''' copied into the child object itself, not just onto the screen. The copy is stored only when
    ''' SaveChild runs.
    ''' </summary>
    Private Sub ShowCurrentChild()
        txtChildName.Text = m_currentChild.nameFML

        If m_currentChild.AddressString = m_currentParty.AddressString Then
            chkChildSameAddress.Checked = True
        Else
            'Check if the child lives with the client and takes the client's address
            If m_currentChild.reside_with_client Then
                m_currentChild.address1 = m_currentParty.address1
                m_currentChild.address2 = m_currentParty.address2
                m_currentChild.city = m_currentParty.city
                m_currentChild.state = m_currentParty.state
                m_currentChild.stateFull = m_currentParty.stateFull
                m_currentChild.zip = m_currentParty.zip
                chkChildSameAddress.Checked = True
            Else
                chkChildSameAddress.Checked = False
            End If

        End If

        ' Set after the branch, so an address copied from the party is the one displayed.
        txtChildAddress.Text = m_currentChild.AddressString

    End Sub

    ''' <summary>
    ''' Needs a name and shows a tooltip instead of saving when there is none. After a successful
    ''' save it rebuilds the list and starts a blank child, so the form is always editing either a
    ''' new child or nothing.
    ''' </summary>
    Private Sub SaveChild()
        'Check if we're actually creating a blank child before things get "saved"
        If txtChildName.Text.Length = 0 Then
            ' The hint is anchored to the name box. Nothing is saved and the current child stays
            ' as it is.
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
            Exit Sub
        End If

        m_currentChild.pType = "Child"
        m_currentChild.pRef = CStr(m_currentParty.id)
        m_currentChild.cRef = m_currentParty.cRef

        ' reside_with_client is recomputed from the addresses rather than kept. A child flagged as
        ' living with the client whose address differs is brought into line by ShowCurrentChild,
        ' so it stays flagged. A child whose address was edited away from the party's loses the
        ' flag.
        If m_currentChild.AddressString = m_currentParty.AddressString Then
            m_currentChild.reside_with_client = True
        Else
            m_currentChild.reside_with_client = False
        End If

        Try
            m_currentChild.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the child: " + vbCrLf + vbCrLf + ex.Message, "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Refreshed before m_currentChild is replaced; the list is rebuilt from stored records,
        ' not from the object in memory.
        RefreshChildList()

        'Create a blank child to be filled out
        m_currentChild = New MA.Person

        'Update UI
        ShowCurrentChild()

    End Sub

    ''' <summary>
    ''' Does nothing when nothing is selected. Items whose Tag is not an MA.Person are skipped.
    ''' Children are deleted one at a time, and the first failure stops the loop: children already
    ''' deleted stay deleted and the rest are not tried.
    ''' </summary>
    Private Sub DeleteChildren()

        'Make sure we have selected children
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub

        'Confirm
        Using dlg As New dlgConfirmDelete
            ' The confirm dialog is switched to its multi-item form only when more than one child
            ' is selected.
            If lstChildren.SelectedItems.Count > 1 Then dlg.multiItems(True)
            If dlg.ShowDialog = Windows.Forms.DialogResult.Yes Then

                For Each selItem As ListViewItem In lstChildren.SelectedItems

                    If TypeOf selItem.Tag Is MA.Person Then

                        'Delete the child
                        Try
                            ' Tag holds the MA.Person that RefreshChildList stored, so the record
                            ' is deleted without another lookup.
                            DirectCast(selItem.Tag, MA.Person).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a child: " + vbCrLf + vbCrLf + ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Refreshed before leaving, so the list drops the children removed
                            ' before the failure.
                            RefreshChildList()
                            Exit Sub
                        End Try
                    End If

                Next

                'Finished deleting children, refresh the list
                RefreshChildList()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Does nothing while the Children tab is hidden, so the list keeps its old items. It loads
    ''' every person for the party's cRef and keeps only children. CLng on an empty or non-numeric
    ''' cRef throws InvalidCastException; Finally still ends the update and restores the cursor, but
    ''' the exception propagates to the caller.
    ''' </summary>
    Private Sub RefreshChildList()

        If Not TabChildren.PageVisible Then Exit Sub

        'Clear the view
        lstChildren.Items.Clear()
        ' The wait cursor and BeginUpdate are both undone in Finally, so even a failed load leaves
        ' neither in place.
        Me.Cursor = Cursors.WaitCursor
        lstChildren.BeginUpdate()
        Try

        'Get the children
        Dim itemList As New List(Of ListViewItem)
        Dim people As New ArrayList
        ' The New ArrayList on the line above is replaced here by the list GetPeople returns.
        people = MA.Person.GetPeople(CLng(m_currentParty.cRef))
        'Get just the children
        For Each psn As MA.Person In people
            ' An exact match on the same "Child" value that SaveChild writes.
            If psn.pType = "Child" Then
                'Make a listview item
                Dim lvItem As New ListViewItem
                ' DeleteChildren reads the person back from Tag.
                lvItem.Tag = psn
                lvItem.Text = psn.nameLFM
                itemList.Add(lvItem)
            End If
        Next
        ' Added in one batch instead of one item at a time.
        lstChildren.Items.AddRange(itemList.ToArray)

        'Size the columns
        For Each hdr As ColumnHeader In lstChildren.Columns
            ' With no items there is no content to measure, so columns are sized to their headers
            ' instead.
            If lstChildren.Items.Count = 0 Then
                hdr.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                hdr.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        'Sort the list
        lstChildren.Sort()

        Finally
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dialog starts with the current parts. Only OK writes them back, and the name box is
    ''' refreshed either way. Because SaveMother checks this box, setting a name here is what lets
    ''' the mother be saved.
    ''' </summary>
    Private Sub EditMotherName()
        Using dlg As New dlgName
            'Fill in mother's name
            dlg.txtFirstName.Text = m_mother.firstName
            dlg.txtMiddleName.Text = m_mother.middleName
            dlg.txtLastName.Text = m_mother.lastName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_mother.firstName = dlg.txtFirstName.Text
                m_mother.middleName = dlg.txtMiddleName.Text
                m_mother.lastName = dlg.txtLastName.Text
            End If
        End Using
        txtMotherName.Text = m_mother.nameFML
    End Sub

    ''' <summary>
    ''' Same flow as EditMotherName, for the father. On Cancel the box is simply redrawn from the
    ''' unchanged object.
    ''' </summary>
    Private Sub EditFatherName()
        Using dlg As New dlgName
            'Fill in father's name
            dlg.txtFirstName.Text = m_father.firstName
            dlg.txtMiddleName.Text = m_father.middleName
            dlg.txtLastName.Text = m_father.lastName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_father.firstName = dlg.txtFirstName.Text
                m_father.middleName = dlg.txtMiddleName.Text
                m_father.lastName = dlg.txtLastName.Text
            End If
        End Using
        txtFatherName.Text = m_father.nameFML
    End Sub

    ''' <summary>
    ''' Same flow for the child. The new name stays in memory until SaveChild, which refuses to save
    ''' while this box is empty.
    ''' </summary>
    Private Sub EditChildName()
        Using dlg As New dlgName
            'Fill in child's name
            dlg.txtFirstName.Text = m_currentChild.firstName
            dlg.txtMiddleName.Text = m_currentChild.middleName
            dlg.txtLastName.Text = m_currentChild.lastName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.firstName = dlg.txtFirstName.Text
                m_currentChild.middleName = dlg.txtMiddleName.Text
                m_currentChild.lastName = dlg.txtLastName.Text
            End If
        End Using
        txtChildName.Text = m_currentChild.nameFML
    End Sub

    ''' <summary>
    ''' The stored state is matched against the combo items by exact string, so a value not in the
    ''' list gets no selection from this loop. On OK, when no item is selected, state and stateFull
    ''' are both written back empty.
    ''' </summary>
    Private Sub EditMotherAddress()
        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_mother.address1
            dlg.txtAddress2.Text = m_mother.address2
            dlg.txtCity.Text = m_mother.city
            dlg.txtZip.Text = m_mother.zip

            For Each st As String In dlg.cmbState.Properties.Items
                If st = m_mother.state Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next
            ' The county row is hidden, and no county value is read back from the dialog.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog() = DialogResult.OK Then
                m_mother.address1 = dlg.txtAddress1.Text
                m_mother.address2 = dlg.txtAddress2.Text
                m_mother.city = dlg.txtCity.Text
                m_mother.zip = dlg.txtZip.Text
                ' When a state is chosen, stateFull falls back to the abbreviation if the lookup
                ' returns an empty string, so it is never blank while state is set.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_mother.state = String.Empty
                    m_mother.stateFull = String.Empty
                Else
                    'Save abreviated state name
                    m_mother.state = CStr(dlg.cmbState.SelectedItem)
                    'Now grab the full state name using the abbreviated
                    m_mother.stateFull = TL2Database.GetFullStateName(m_mother.state)
                    'If "Full State Name" returns an empty string, update the full state name with the abreviated
                    If m_mother.stateFull.Length = 0 Then m_mother.stateFull = m_mother.state
                End If
            End If

        End Using

        ' The display is refreshed even after Cancel. The same-address checkbox is not recomputed
        ' here; that happens only in ShowMother.
        txtMotherAddress.Text = m_mother.AddressString
    End Sub

    ''' <summary>
    ''' Same as EditMotherAddress, for the father: prefill the dialog, match the state by exact
    ''' string, write back only on OK.
    ''' </summary>
    Private Sub EditFatherAddress()
        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_father.address1
            dlg.txtAddress2.Text = m_father.address2
            dlg.txtCity.Text = m_father.city
            dlg.txtZip.Text = m_father.zip

            For Each st As String In dlg.cmbState.Properties.Items
                If st = m_father.state Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next
            ' The county row is hidden here too, and no county value is read back.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog() = DialogResult.OK Then
                m_father.address1 = dlg.txtAddress1.Text
                m_father.address2 = dlg.txtAddress2.Text
                m_father.city = dlg.txtCity.Text
                m_father.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_father.state = String.Empty
                    m_father.stateFull = String.Empty
                Else
                    'Save abreviated state name
                    m_father.state = CStr(dlg.cmbState.SelectedItem)
                    'Now grab the full state name using the abbreviated
                    m_father.stateFull = TL2Database.GetFullStateName(m_father.state)
                    'If "Full State Name" returns an empty string, update the full state name with the abreviated
                    If m_father.stateFull.Length = 0 Then m_father.stateFull = m_father.state
                End If
            End If

        End Using

        ' Only the address box is updated. The same-address checkbox waits for the next
        ' ShowFather.
        txtFatherAddress.Text = m_father.AddressString
    End Sub

    ''' <summary>
    ''' Same flow as the other address editors. The child's reside_with_client flag is left alone
    ''' here; SaveChild recomputes it from the new address.
    ''' </summary>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_currentChild.address1
            dlg.txtAddress2.Text = m_currentChild.address2
            dlg.txtCity.Text = m_currentChild.city
            dlg.txtZip.Text = m_currentChild.zip

            For Each st As String In dlg.cmbState.Properties.Items
                If st = m_currentChild.state Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next
            ' The county row is hidden and no county value is read back.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.address1 = dlg.txtAddress1.Text
                m_currentChild.address2 = dlg.txtAddress2.Text
                m_currentChild.city = dlg.txtCity.Text
                m_currentChild.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    'Save abreviated state name
                    m_currentChild.state = CStr(dlg.cmbState.SelectedItem)
                    'Now grab the full state name using the abbreviated
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    'If "Full State Name" returns an empty string, update the full state name with the abreviated
                    If m_currentChild.stateFull.Length = 0 Then m_currentChild.stateFull = m_currentChild.state
                End If
            End If

        End Using

        ' The same-address checkbox is left as it was until ShowCurrentChild runs again.
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Sets the cancel flag before closing, and runs none of the Save routines. Edits already
    ''' pushed into the objects by bindings stay in memory and are not persisted by this handler.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_cancelClicked = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
