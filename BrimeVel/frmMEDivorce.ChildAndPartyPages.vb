' Holds the child, party, marriage-address and client-position handlers of the divorce case form,
' all working on the shared fields m_case, m_currentChild and m_currentParty. Each Edit method
' copies the current object's values into a modal dlgAddress or dlgName, writes them back only
' when the dialog returns OK, and then refreshes the display text box whether or not OK was
' pressed. Selecting a child in lstChildren or choosing a party from dlgChooseParty replaces the
' current object, then calls the matching Bind and Show methods so the controls follow the new
' instance. Button-click and double-click handlers log the UI event and then route to the same
' editor, so both gestures behave the same.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmMEDivorce
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Address/Name Form"


    ''' <summary>
    ''' Edits the case's last marital address through dlgAddress, including county. If the dialog is
    ''' cancelled, m_case is left untouched.
    ''' </summary>
    Private Sub EditMarriageAddress()


        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_case.marriedAddress1
            dlg.txtAddress2.Text = m_case.marriedAddress2
            dlg.txtCity.Text = m_case.marriedCity
            dlg.txtZip.Text = m_case.marriedZip

            dlg.txtCounty.Text = m_case.marriedCounty

            'select the correct state
            For Each st As String In dlg.cmbState.Properties.Items
                ' Pre-selects the stored state by string equality. If nothing matches, for example
                ' when the stored state is empty, the loop selects nothing and the combo keeps
                ' whatever selection the dialog already had.
                If st = m_case.marriedState Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next

            If dlg.ShowDialog = DialogResult.OK Then

                m_case.marriedAddress1 = dlg.txtAddress1.Text
                m_case.marriedAddress2 = dlg.txtAddress2.Text
                m_case.marriedCity = dlg.txtCity.Text
                m_case.marriedZip = dlg.txtZip.Text

                m_case.marriedCounty = dlg.txtCounty.Text

                ' Clearing the state also clears the full name, so the abbreviation and the full
                ' name are never left out of step.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty
                Else
                    m_case.marriedState = CStr(dlg.cmbState.SelectedItem)
                    ' The full name is looked up from the abbreviation. When the lookup returns an
                    ' empty string, the next line copies the abbreviation itself into the
                    ' full-name field, so marriedStateFull is empty only when marriedState is
                    ' empty.
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                    'in case we don't have a full state name, use the state
                    If m_case.marriedStateFull.Length = 0 Then m_case.marriedStateFull = m_case.marriedState
                End If

            End If

        End Using

        ' Runs after the dialog is disposed, on both OK and Cancel, so the text box always shows
        ' what m_case now holds.
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString


    End Sub

    ''' <summary>
    ''' Same flow as the marriage address but on m_currentChild. County is neither loaded nor saved
    ''' for a child.
    ''' </summary>
    Private Sub EditChildAddress()


        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_currentChild.address1
            dlg.txtAddress2.Text = m_currentChild.address2
            dlg.txtCity.Text = m_currentChild.city
            dlg.txtZip.Text = m_currentChild.zip

            'select the correct state
            For Each st As String In dlg.cmbState.Properties.Items
                If st = m_currentChild.state Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next

            ' The county row is hidden because this method never writes a county back to the
            ' child.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog = DialogResult.OK Then

                m_currentChild.address1 = dlg.txtAddress1.Text
                m_currentChild.address2 = dlg.txtAddress2.Text
                m_currentChild.city = dlg.txtCity.Text
                m_currentChild.zip = dlg.txtZip.Text

                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    m_currentChild.state = CStr(dlg.cmbState.SelectedItem)
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    'in case we don't have a full state name, use the state
                    If m_currentChild.stateFull.Length = 0 Then m_currentChild.stateFull = m_currentChild.state
                End If

            End If

        End Using

        ' Refreshed after the dialog closes on OK or Cancel, from the child's AddressString.
        txtChildAddress.Text = m_currentChild.AddressString

    End Sub

    ''' <summary>
    ''' The button click and the double-click below both open the same child address editor.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditChildAddress()

    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildAddress.DoubleClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditChildAddress()

    End Sub

    ''' <summary>
    ''' Edits the child's first, middle and last names. The values are written back only on OK.
    ''' </summary>
    Private Sub EditChildName()

        Using dlg As New dlgName

            'NOTE these are UI fields on the party form, handled differently than other dialogs
            dlg.txtFirstName.Text = m_currentChild.firstName
            dlg.txtMiddleName.Text = m_currentChild.middleName
            dlg.txtLastName.Text = m_currentChild.lastName

            If dlg.ShowDialog = DialogResult.OK Then

                m_currentChild.firstName = dlg.txtFirstName.Text
                m_currentChild.middleName = dlg.txtMiddleName.Text
                m_currentChild.lastName = dlg.txtLastName.Text

            End If

        End Using

        ' Shows fullName after the dialog closes, so a cancelled edit redisplays the unchanged
        ' name.
        txtChildName.Text = m_currentChild.fullName

    End Sub


    ''' <summary>
    ''' Reuses dlgName with a retitled caption and prompt so it can edit the child's name after
    ''' adoption.
    ''' </summary>
    Private Sub EditChildAdoptedName()

        Using dlg As New dlgName

            dlg.Text = "Adopted Name"
            dlg.lblTitle.Text = "Enter the name to be used after adoption"

            'NOTE these are UI fields on the party form, handled differently than other dialogs
            dlg.txtFirstName.Text = m_currentChild.adoptedFirstName
            dlg.txtMiddleName.Text = m_currentChild.adoptedMiddleName
            dlg.txtLastName.Text = m_currentChild.adoptedLastName

            If dlg.ShowDialog = DialogResult.OK Then

                m_currentChild.adoptedFirstName = dlg.txtFirstName.Text
                m_currentChild.adoptedMiddleName = dlg.txtMiddleName.Text
                m_currentChild.adoptedLastName = dlg.txtLastName.Text

                ' When all three parts are blank, adoptedFullName is reset explicitly. Otherwise
                ' this method does not assign adoptedFullName, so the text box below shows
                ' whatever the Child object holds for it.
                If (m_currentChild.adoptedFirstName.Length = 0 And m_currentChild.adoptedMiddleName.Length = 0 And m_currentChild.adoptedLastName.Length = 0) Then
                    m_currentChild.adoptedFullName = String.Empty
                End If

            End If

        End Using

        txtChildAdoptedName.Text = m_currentChild.adoptedFullName

    End Sub

    ''' <summary>
    ''' Clicking the column already being sorted flips its direction. Clicking another column sorts
    ''' it ascending. For example, clicking column 2 twice sorts it ascending and then descending,
    ''' and clicking column 0 afterwards sorts column 0 ascending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        'Determine if clicked column is already the column that is being sorted.
        If (e.Column = Me.childListViewSorter.SortColumn) Then
            'Reverse the current sort direction for this column.
            If (Me.childListViewSorter.Order = SortOrder.Ascending) Then
                Me.childListViewSorter.Order = SortOrder.Descending
            Else
                Me.childListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            'Set the column number that is to be sorted; default to ascending.
            Me.childListViewSorter.SortColumn = e.Column
            Me.childListViewSorter.Order = SortOrder.Ascending
        End If
        'Perform the sort with these new sort options.
        Me.lstChildren.Sort()

    End Sub

    ''' <summary>
    ''' Saving is delegated to SaveChild, which is also called when the user switches children with
    ''' unsaved changes.
    ''' </summary>
    Private Sub btnSaveChild_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveChild.Click

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        SaveChild()
    End Sub


    ''' <summary>
    ''' Deletes every selected child after one confirmation. With no selection it returns before
    ''' showing the dialog.
    ''' </summary>
    Private Sub DeleteChild()

        If lstChildren.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgConfirmDelete()

            ' With more than one item selected, the confirmation dialog is switched to its
            ' multi-item wording.
            If lstChildren.SelectedItems.Count > 1 Then dlg.multiItems(True)

            If dlg.ShowDialog = DialogResult.Yes Then

                For Each itm As ListViewItem In lstChildren.SelectedItems
                    ' Items whose Tag is not a Child are skipped without error.
                    If TypeOf (itm.Tag) Is Child Then

                        ' The first failed delete shows the error, reloads the list and stops.
                        ' Children deleted before the failure stay deleted, and later selected
                        ' items are not attempted.
                        Try
                            DirectCast(itm.Tag, Child).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a child: " + vbCrLf + vbCrLf + ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Exit Sub
                        End Try

                    End If
                Next

                ' Reloads the list only after every selected child has been processed.
                RefreshChildList()

            End If

        End Using

    End Sub

    Private Sub btnDeleteChild_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteChild.Click

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        DeleteChild()

    End Sub

    Private Sub txtChildName_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        ' A Glyph button captioned "Edit..." opens the name editor. Any other Glyph button with an
        ' image opens the party chooser. Glyph buttons without an image, such as the slider
        ' buttons, fall through and do nothing.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then

            EditChildName()

        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then

            ' the Delete Party and Edit Buttons are Glyph based and have a specific Image reference; 
            ' the slider buttons are Glyph-based but have a null image reference.  
            ' NOTE: we're not checking Caption any more because... they want to localize everything
            ' and that wasn't working right

            Using dlg As New dlgChooseParty

                ' On OK, a CommonParty in the dialog's Tag is converted to the current child's
                ' runtime type and replaces m_currentChild. No save prompt is shown here, unlike
                ' when a different child is selected in the list.
                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    'the dialog returns a party object that has been instantiated and persisted
                    If TypeOf (dlg.Tag) Is TLCommon.CommonParty Then

                        'NOTE: this is the only way we have to get goodies like marriage data into the party
                        m_currentChild = CType(DirectCast(dlg.Tag, TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), Child)

                        'this will update address information as well as "same address" combo, load attorney etc.
                        BindChildFields()
                        ' Bindings are rebuilt before display so the controls read from the new
                        ' object rather than the replaced one.
                        ShowChild()

                    End If

                End If

            End Using

        End If

    End Sub

    Private Sub txtChildName_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildName.DoubleClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditChildName()

    End Sub

    ''' <summary>
    ''' F5 reloads the child list. The Delete key goes through the same confirmation as the delete
    ''' button.
    ''' </summary>
    Private Sub lstChildren_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp

        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If

    End Sub

    ''' <summary>
    ''' Events fired while the list briefly has no selection are ignored, so the current child is
    ''' only swapped when an item is actually selected.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstChildren.SelectedIndexChanged

        If lstChildren.SelectedItems.Count = 0 Then Exit Sub

        ' If the loaded child has unsaved edits, the user can save them, discard them or cancel.
        ' Cancel returns before m_currentChild is replaced, so the edited child stays loaded in
        ' the fields.
        If m_currentChild.hasChanged Then

            Dim result As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf result = System.Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If

        End If

        If lstChildren.SelectedItems.Count > 0 Then

            ' Only the first selected item is loaded when several are selected. Its Tag must be a
            ' Child or Nothing for this cast to succeed.
            m_currentChild = CType(lstChildren.SelectedItems(0).Tag, Child)
            BindChildFields()
            ShowChild()

        End If

    End Sub


    ''' <summary>
    ''' Starts a blank child. The three combos are cleared before rebinding so that selections from
    ''' the previous child do not carry over.
    ''' </summary>
    Private Sub btnClearChildFields_Click(sender As System.Object, e As System.EventArgs) Handles btnClearChildFields.Click

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        m_currentChild = New Child
        cmbBirthFather.SelectedItem = Nothing
        cmbBirthMother.SelectedItem = Nothing
        cmbSameAddressList.SelectedItem = Nothing

        BindChildFields()
        ShowChild()

    End Sub


    ''' <summary>
    ''' One handler for all three position options. It fires for the button being unchecked as well
    ''' as the one being checked, but the result depends only on which option is checked, so
    ''' repeated calls give the same state.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As System.Object, e As System.EventArgs) _
    Handles optCaseNeither.CheckedChanged, optCaseDefendant.CheckedChanged, optCasePlaintiff.CheckedChanged

        ' The opposing party's position always mirrors the client's. For example, Plaintiff gives
        ' nmcPosition "Defendant".
        If optCasePlaintiff.Checked = True Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked = True Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else
            ' "Neither" clears both positions and also ocReference.
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

    End Sub


    ''' <summary>
    ''' Only the Delete-kind button clears the marriage state. Other buttons, such as the dropdown,
    ''' are ignored and not logged.
    ''' </summary>
    Private Sub cmbCaseMarriageState_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick

        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            'delete the state
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the marriage state: only the Delete button clears the child's birth state.
    ''' </summary>
    Private Sub cmbChildBirthState_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick

        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            'delete the state
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If

    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditMarriageAddress()

    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditMarriageAddress()

    End Sub

    ''' <summary>
    ''' Party counterpart of the child name button handler, with the same Glyph, caption and image
    ''' rules for telling the buttons apart.
    ''' </summary>
    Private Sub txtName_ButtonClick(sender As System.Object, e As ButtonPressedEventArgs) Handles txtName.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then

            EditName()

        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then

            ' the Delete Party and Edit Buttons are Glyph based and have a specific Image reference; 
            ' the slider buttons are Glyph-based but have a null image reference.  
            ' NOTE: we're not checking Caption any more because... they want to localize everything
            ' and that wasn't working right

            Using dlg As New dlgChooseParty

                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    'the dialog returns a party object that has been instantiated and persisted

                    If TypeOf (dlg.Tag) Is TLCommon.CommonParty Then

                        'NOTE: this is the only way we have to get goodies like marriage data into the party
                        m_currentParty = CType(DirectCast(dlg.Tag, TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Party)

                        'put the right party in the right position.
                        If optPlaintiff.Checked Then
                            ' The position comes from the party-page option buttons, checked in
                            ' order, so Plaintiff wins if both are somehow checked.
                            m_currentParty.positionInCase = "Plaintiff"
                        ElseIf optDefendant.Checked Then
                            m_currentParty.positionInCase = "Defendant"
                        Else 'uh, wait a minute... the user shouldn't be able to add a party until they assign a position
                            m_currentParty.positionInCase = String.Empty
                        End If

                        'this will update address information as well as "same address" combo, load attorney etc.
                        BindPartyFields()
                        ShowParty()

                    End If

                End If

            End Using

        End If

    End Sub

    Private Sub txtName_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtName.DoubleClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditName()

    End Sub

    ''' <summary>
    ''' Edits the current party's name parts, including the maiden name. Values are written back
    ''' only on OK.
    ''' </summary>
    Private Sub EditName()

        Using dlg As New dlgName
            ' this is a Divorce-specific dialog that includes a "maiden name" control.
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            'NOTE these are UI fields on the party form, handled differently than other dialogs
            dlg.txtFirstName.Text = m_currentParty.firstName
            dlg.txtMiddleName.Text = m_currentParty.middleName
            dlg.txtLastName.Text = m_currentParty.lastName
            dlg.txtMaidenName.Text = m_currentParty.maidenName

            If dlg.ShowDialog = DialogResult.OK Then
                m_currentParty.firstName = dlg.txtFirstName.Text
                m_currentParty.middleName = dlg.txtMiddleName.Text
                m_currentParty.lastName = dlg.txtLastName.Text
                m_currentParty.maidenName = dlg.txtMaidenName.Text
            End If

        End Using

        ' Refreshed from fullName whether the dialog was accepted or cancelled.
        txtName.Text = m_currentParty.fullName

    End Sub

    ''' <summary>
    ''' Pushes m_currentParty into the unbound display controls. The text fields phone, fax, SSN and
    ''' email are handled separately by BindPartyFields.
    ''' </summary>
    Private Sub ShowParty()

        txtName.Text = m_currentParty.fullName
        txtAddress.Text = m_currentParty.AddressString

        ' Cleared first, so the combo stays empty when no other party shares the address.
        cmbSameAddressPartyList.SelectedItem = Nothing

        'Attempt to mimic the Child version
        For Each p As Divorce.Common.Party In cmbSameAddressPartyList.Properties.Items

            ' Picks the first other party whose non-empty AddressString exactly equals the current
            ' one. For example, two parties with identical address strings show each other in the
            ' combo. An empty address never matches, and Equals stops the party from matching
            ' itself.
            If p.AddressString.Length > 0 AndAlso (p.AddressString = m_currentParty.AddressString And Not p.Equals(m_currentParty)) Then

                cmbSameAddressPartyList.SelectedItem = p

                Exit For

            End If

        Next

        txtAttorney.Text = m_currentParty.AttorneyDisplayName

        ' Gender is stored as a string code: "0" checks Female and "1" checks Male. Any other
        ' value, including empty, unchecks both.
        If m_currentParty.gender = "0" Then
            optFemale.Checked = True
        ElseIf m_currentParty.gender = "1" Then
            optMale.Checked = True
        Else
            optFemale.Checked = False
            optMale.Checked = False
        End If


        ' Any position other than "Plaintiff" or "Defendant", including empty, leaves both
        ' position options unchecked.
        If m_currentParty.positionInCase = "Plaintiff" Then
            optPlaintiff.Checked = True
        ElseIf m_currentParty.positionInCase = "Defendant" Then
            optDefendant.Checked = True
        Else
            optPlaintiff.Checked = False
            optDefendant.Checked = False
        End If

        ' Only a value that IsDate accepts reaches the date editor. Anything else blanks it
        ' instead of risking a parse error.
        If IsDate(m_currentParty.dob) Then
            dtDOB.EditValue = m_currentParty.dob
        Else
            dtDOB.EditValue = String.Empty
        End If


    End Sub


    ''' <summary>
    ''' Rebinds the text fields to the current party object. Each Clear is needed because WinForms
    ''' refuses a second binding to the same control property, and without it the old binding would
    ''' also keep writing into the previous party.
    ''' </summary>
    Private Sub BindPartyFields()

        txtPhone.DataBindings.Clear()
        ' OnPropertyChanged writes every keystroke straight into the party object, not just when
        ' the control loses focus.
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFax.DataBindings.Clear()
        txtFax.DataBindings.Add(New Binding("Text", m_currentParty, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub


    Private Sub txtAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditAddress()

    End Sub

    Private Sub txtAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtAddress.DoubleClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditAddress()

    End Sub

    ''' <summary>
    ''' Edits the current party's address, including county, using the same load, write-back-on-OK
    ''' and state rules as the marriage address.
    ''' </summary>
    Private Sub EditAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_currentParty.address1
            dlg.txtAddress2.Text = m_currentParty.address2
            dlg.txtCity.Text = m_currentParty.city
            dlg.txtZip.Text = m_currentParty.zip

            dlg.txtCounty.Text = m_currentParty.county

            'select the correct state
            For Each st As String In dlg.cmbState.Properties.Items
                If st = m_currentParty.state Then
                    dlg.cmbState.SelectedItem = st
                    Exit For
                End If
            Next

            If dlg.ShowDialog = DialogResult.OK Then

                m_currentParty.address1 = dlg.txtAddress1.Text
                m_currentParty.address2 = dlg.txtAddress2.Text
                m_currentParty.city = dlg.txtCity.Text
                m_currentParty.zip = dlg.txtZip.Text

                m_currentParty.county = dlg.txtCounty.Text

                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(dlg.cmbState.SelectedItem)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    'in case we don't have a full state name, use the state
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If

            End If

        End Using

        ' Refreshed after the dialog closes on OK or Cancel.
        txtAddress.Text = m_currentParty.AddressString

    End Sub


    ''' <summary>
    ''' Unlike the name box, this handler does not check the button kind, so every button on the
    ''' attorney box opens the attorney editor.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

        EditAttorney()

    End Sub

#End Region

End Class
