' Runs the party side of a divorce case form: opens the attorney dialog for a party, saves or
' clears the choice, deletes parties, switches between them, and copies addresses between parties,
' children and the case. The form keeps the party being edited in m_currentParty, the child in
' m_currentChild and the case in m_case, and these handlers read and change those objects
' directly. A party's custom5 holds either a firm attorney's bar number or the id of a saved
' opposing-counsel record, and EditAttorney decides which by asking whether the value belongs to a
' firm attorney. Loading a different party always runs BindPartyFields before ShowParty, and
' switching through the list first offers to save unsaved changes.
Partial Public Class frmVTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Party Methods "

    ''' <summary>
    ''' Prefills the dialog from the party's current attorney, shows it, then writes the chosen
    ''' option back to custom5 and txtAttorney; a failed counsel save exits early and leaves
    ''' txtAttorney as it was.
    ''' </summary>
    Private Sub EditAttorney()

        ' Starts as an empty record; if txtAttorney is blank it stays that way until the dialog
        ' result replaces it.
        Dim theOppCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel

        Using dataDlg As New dlgPartyAttorney

            ' The Pro Se defaults come from the party itself, with ", Pro Se" added to the full
            ' name, so the Pro Se option has sensible values even when no attorney was ever
            ' chosen.
            With m_currentParty
                dataDlg.m_ProSeInfo.name = .fullName + ", Pro Se"
                dataDlg.m_ProSeInfo.address1 = .address1
                dataDlg.m_ProSeInfo.address2 = .address2
                dataDlg.m_ProSeInfo.addressString = .AddressString
                dataDlg.m_ProSeInfo.city = .city
                dataDlg.m_ProSeInfo.state = .state
                dataDlg.m_ProSeInfo.stateFull = .stateFull
                dataDlg.m_ProSeInfo.zip = .zip
                dataDlg.m_ProSeInfo.phone = .phone
                dataDlg.m_ProSeInfo.fax = .fax
                dataDlg.m_ProSeInfo.email = .email
            End With

            ' Prefilling happens only when the attorney box shows text; with it empty the dialog
            ' opens with no option chosen by this method.
            If txtAttorney.Text.Length > 0 Then
                ' custom5 is read two ways: as a firm attorney's bar number if the firm knows it,
                ' otherwise as a key for an opposing-counsel record.
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    Dim attorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_currentParty.custom5)
                    ' Only name, bar number and email are copied from the firm attorney, so the
                    ' counsel object's id stays as it was on the new record.
                    theOppCounsel.fullName = attorney.fullName
                    theOppCounsel.bboNum = attorney.bboNum
                    theOppCounsel.email = attorney.email
                Else
                    theOppCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
                End If

                ' No counsel record, no firm attorney in custom5 and a Defendant client: the
                ' attorney named by m_case.aReference is loaded and custom5 is rewritten. That
                ' happens before the dialog opens, so it holds even if the dialog is cancelled.
                If theOppCounsel.id = 0 AndAlso m_case.clientPosition = "Defendant" AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    ' The fallback attorney comes from the case's aReference value rather than
                    ' from the party.
                    Dim aleAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                    theOppCounsel.fullName = aleAttorney.fullName
                    theOppCounsel.bboNum = aleAttorney.bboNum
                    theOppCounsel.email = aleAttorney.email
                    ' custom5 now holds the bar number, so the next lookup treats this party as
                    ' represented by that attorney.
                    m_currentParty.custom5 = theOppCounsel.bboNum
                End If

                ' Pro Se is recognised when the counsel name contains the party's name and no firm
                ' is set; for example a record saved by the Pro Se branch below with the name "X,
                ' Pro Se" matches a party named "X".
                If theOppCounsel.fullName.Contains(m_currentParty.fullName) And theOppCounsel.firm.Length = 0 Then
                    'ProSe
                    dataDlg.m_ProSeInfo.name = theOppCounsel.fullName
                    ' These values replace the party-based Pro Se defaults set above with what was
                    ' saved on the counsel record.
                    dataDlg.m_ProSeInfo.address1 = theOppCounsel.address1
                    dataDlg.m_ProSeInfo.address2 = theOppCounsel.address2
                    dataDlg.m_ProSeInfo.addressString = theOppCounsel.AddressString
                    dataDlg.m_ProSeInfo.city = theOppCounsel.city
                    dataDlg.m_ProSeInfo.state = theOppCounsel.state
                    dataDlg.m_ProSeInfo.stateFull = theOppCounsel.stateFull
                    dataDlg.m_ProSeInfo.zip = theOppCounsel.zip
                    dataDlg.m_ProSeInfo.phone = theOppCounsel.phone
                    dataDlg.m_ProSeInfo.fax = theOppCounsel.fax
                    dataDlg.m_ProSeInfo.email = theOppCounsel.email

                    dataDlg.txtOtherName.Text = theOppCounsel.fullName
                    dataDlg.txtOtherAddress.Text = theOppCounsel.AddressString
                    dataDlg.txtOtherPhone.Text = theOppCounsel.phone
                    dataDlg.txtOtherFax.Text = theOppCounsel.fax
                    dataDlg.txtOtherEmail.Text = theOppCounsel.email
                    dataDlg.optProSe.Checked = True
                ElseIf theOppCounsel.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(theOppCounsel.bboNum) Then
                    'My Attorney
                    For Each attorney As BranoBexDB.Attorney In dataDlg.cmbMyAttorneys.Properties.Items
                        ' Matching is by bar number; if no combo item matches, the selection is
                        ' left untouched although the option is still checked.
                        If attorney.bboNum = theOppCounsel.bboNum Then
                            dataDlg.cmbMyAttorneys.SelectedItem = attorney
                            Exit For
                        End If
                    Next
                    ' The option is checked even when no combo entry matched the bar number.
                    dataDlg.optMyAttorney.Checked = True
                ElseIf theOppCounsel.id = 0 Then
                    'No attorney
                    dataDlg.optNone.Checked = True
                Else
                    'Someone else
                    dataDlg.txtOtherBBO.Text = theOppCounsel.bboNum
                    dataDlg.txtOtherFirm.Text = theOppCounsel.firm
                    ' The address parts go into the dialog's m_address so the OK branch can read
                    ' them back field by field.
                    dataDlg.m_address.address1 = theOppCounsel.address1
                    dataDlg.m_address.address2 = theOppCounsel.address2
                    dataDlg.m_address.city = theOppCounsel.city
                    dataDlg.m_address.zip = theOppCounsel.zip
                    dataDlg.m_address.state = theOppCounsel.state
                    dataDlg.m_address.stateFull = theOppCounsel.stateFull
                    dataDlg.m_address.addressString = theOppCounsel.AddressString
                    dataDlg.txtOtherName.Text = theOppCounsel.fullName
                    dataDlg.txtOtherAddress.Text = theOppCounsel.AddressString
                    dataDlg.txtOtherPhone.Text = theOppCounsel.phone
                    dataDlg.txtOtherFax.Text = theOppCounsel.fax
                    dataDlg.txtOtherEmail.Text = theOppCounsel.email
                    dataDlg.optOtherAttorney.Checked = True
                End If
            End If

            ' Only OK changes the party here; any other result skips straight to updating
            ' txtAttorney from the prefilled counsel.
            If dataDlg.ShowDialog() = DialogResult.OK Then
                If dataDlg.optMyAttorney.Checked Then
                    ' With no attorney picked in the combo, the party's attorney is cleared
                    ' instead of keeping an old value.
                    If dataDlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dataDlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim attorney As BranoBexDB.Attorney = dataDlg.cmbMyAttorneys.SelectedItem
                        m_currentParty.custom5 = attorney.bboNum
                        ' Only the name is set, for the text box update at the end; firm attorneys
                        ' are stored by bar number in custom5 and no counsel record is saved.
                        theOppCounsel.fullName = attorney.fullName
                    Else
                        theOppCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                        m_currentParty.custom5 = String.Empty
                    End If
                ElseIf dataDlg.optOtherAttorney.Checked Then
                    ' Everything typed for the outside attorney is copied, and client_id and
                    ' case_id tie the saved record to this party and case.
                    theOppCounsel.fullName = dataDlg.txtOtherName.Text
                    theOppCounsel.bboNum = dataDlg.txtOtherBBO.Text
                    theOppCounsel.email = dataDlg.txtOtherEmail.Text
                    theOppCounsel.firm = dataDlg.txtOtherFirm.Text
                    theOppCounsel.address1 = dataDlg.m_address.address1
                    theOppCounsel.address2 = dataDlg.m_address.address2
                    theOppCounsel.city = dataDlg.m_address.city
                    theOppCounsel.zip = dataDlg.m_address.zip
                    theOppCounsel.state = dataDlg.m_address.state
                    theOppCounsel.stateFull = dataDlg.m_address.stateFull
                    theOppCounsel.phone = dataDlg.txtOtherPhone.Text
                    theOppCounsel.fax = dataDlg.txtOtherFax.Text
                    theOppCounsel.client_id = m_currentParty.id
                    theOppCounsel.case_id = m_case.index

                    ' On a failed save the method stops, so custom5 and txtAttorney keep their
                    ' earlier values.
                    Try
                        theOppCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" + vbCrLf + vbCrLf + ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Exit Sub
                    End Try

                    ' custom5 takes the counsel id only after a successful save.
                    m_currentParty.custom5 = theOppCounsel.id
                ElseIf dataDlg.optProSe.Checked Then
                    ' Bar number and firm are emptied, which is what lets the Pro Se test near the
                    ' top recognise this record next time.
                    theOppCounsel.fullName = dataDlg.txtOtherName.Text
                    theOppCounsel.bboNum = String.Empty
                    theOppCounsel.email = dataDlg.txtOtherEmail.Text
                    theOppCounsel.firm = String.Empty
                    ' Address parts come from m_ProSeInfo, which started as the party's own
                    ' address unless the dialog changed it.
                    theOppCounsel.address1 = dataDlg.m_ProSeInfo.address1
                    theOppCounsel.address2 = dataDlg.m_ProSeInfo.address2
                    theOppCounsel.city = dataDlg.m_ProSeInfo.city
                    theOppCounsel.zip = dataDlg.m_ProSeInfo.zip
                    theOppCounsel.state = dataDlg.m_ProSeInfo.state
                    theOppCounsel.stateFull = dataDlg.m_ProSeInfo.stateFull
                    theOppCounsel.phone = dataDlg.txtOtherPhone.Text
                    theOppCounsel.fax = dataDlg.txtOtherFax.Text
                    theOppCounsel.client_id = m_currentParty.id
                    theOppCounsel.case_id = m_case.index

                    ' Same failure handling as the outside attorney branch: message, then exit
                    ' with custom5 unchanged.
                    Try
                        theOppCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" + vbCrLf + vbCrLf + ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Exit Sub
                    End Try

                    ' custom5 stores the saved counsel id, the key read back by GetOpposingCounsel
                    ' on the next edit.
                    m_currentParty.custom5 = theOppCounsel.id
                ElseIf dataDlg.optNone.Checked Then
                    ' Choosing none clears the party's link; the case's ocReference is also
                    ' cleared, but only when this party's position equals the case's nmcPosition.
                    theOppCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                    m_currentParty.custom5 = String.Empty
                    If m_case.nmcPosition = m_currentParty.positionInCase Then
                        m_case.ocReference = String.Empty
                    End If
                End If

            End If

        End Using

        ' Runs for every dialog result that does not exit early, so a cancelled dialog still shows
        ' the prefilled counsel's name.
        txtAttorney.Text = theOppCounsel.fullName

    End Sub

#End Region

#Region " Child Methods "

#End Region

#Region " Widget Methods "
    ''' <summary>
    ''' Replaces the edited party with a new object and redraws the fields; unlike switching in the
    ''' list, no save prompt is shown.
    ''' </summary>
    Private Sub btnClearFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' The previous object is dropped from the form but not deleted; it is only replaced as the
        ' current party.
        m_currentParty = New BranoBexDB.Divorce.Common.Party

        BindPartyFields()
        ShowParty()

    End Sub

    Private Sub btnDeleteParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteParty()
    End Sub

    ''' <summary>
    ''' Shared by the delete button and the Delete key; nothing happens with an empty selection.
    ''' </summary>
    Private Sub DeleteParty()

        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        Using confirmDlg As New dlgConfirmDelete
            ' The dialog is told when several items are selected, so one confirmation covers all
            ' of them.
            If lstParties.SelectedItems.Count > 1 Then confirmDlg.multiItems(True)
            If confirmDlg.ShowDialog() = DialogResult.Yes Then
                ' Items whose Tag is not a Party are skipped without error.
                For Each li As ListViewItem In lstParties.SelectedItems
                    If TypeOf li.Tag Is BranoBexDB.Divorce.Common.Party Then
                        Try
                            CType(li.Tag, BranoBexDB.Divorce.Common.Party).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " + vbCrLf + vbCrLf + ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' Refreshing after the loop keeps the list from showing parties that no longer
                ' exist.
                RefreshPartiesList()
            End If
        End Using
    End Sub

    Private Sub btnSaveParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveParty()
    End Sub

    Private Sub lstParties_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Clicking the sorted column flips the order; clicking another column keeps the current
        ' order and only changes the column.
        With partyListViewSorter
            If .SortColumn = e.Column Then
                If .Order = SortOrder.Ascending Then
                    .Order = SortOrder.Descending
                Else
                    .Order = SortOrder.Ascending
                End If
            Else
                .SortColumn = e.Column
            End If
        End With

        Me.lstParties.Sort()

    End Sub

    ''' <summary>
    ''' F5 reloads the list and Delete goes through the same confirmation as the delete button.
    ''' </summary>
    Private Sub lstParties_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged

        ' Selection changes fire when the selection is cleared too, and those are ignored.
        If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub
        If m_currentParty.hasChanged Then
            ' Yes saves before switching, No discards the pending edits, and Cancel keeps the
            ' current party in the fields while the list keeps its new selection.
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    SaveParty()
                Case DialogResult.No
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The selection is checked again because the prompt and save run before the switch.
        If Me.lstParties.SelectedItems.Count > 0 Then
            ' Only the first selected item is loaded when several are selected.
            m_currentParty = CType(Me.lstParties.SelectedItems(0).Tag, BranoBexDB.Divorce.Common.Party)
            BindPartyFields()
            ShowParty()
        End If
    End Sub

    Private Sub chkCommonChild_CheckedChanged(sender As Object, e As EventArgs) Handles chkCommonChild.CheckedChanged

        ' When a common child is marked and a parent list holds exactly one candidate, that
        ' candidate is picked automatically; with zero or several the choice is left alone.
        If chkCommonChild.Checked Then

            If Me.cmbBirthFather.Properties.Items.Count = 1 Then
                cmbBirthFather.SelectedItem = Me.cmbBirthFather.Properties.Items(0)
            End If

            If Me.cmbBirthMother.Properties.Items.Count = 1 Then
                cmbBirthMother.SelectedItem = Me.cmbBirthMother.Properties.Items(0)
            End If
        End If

    End Sub


    Private Sub cmbBirthFather_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthFather.ButtonClick
        ' The Delete button clears the selection; the related selection handler then sees no Party
        ' and leaves existing data as it is.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            cmbBirthFather.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbBirthMother_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthMother.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            cmbBirthMother.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both the Edit... ellipsis button and a double click open the same adopted-name editor.
    ''' </summary>
    Private Sub txtChildAdoptedName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAdoptedName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And e.Button.Caption = "Edit..." Then
            EditChildAdoptedName()
        End If
    End Sub

    Private Sub txtChildAdoptedName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAdoptedName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditChildAdoptedName()
    End Sub

    Private Sub cmbSameAddressList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            cmbSameAddressList.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen party's address onto the current child; nothing happens when the address
    ''' strings already match or when the selection was cleared.
    ''' </summary>
    Private Sub cmbSameAddressList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressList.SelectedIndexChanged

        If TypeOf Me.cmbSameAddressList.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
            Dim Party As BranoBexDB.Divorce.Common.Party = cmbSameAddressList.SelectedItem
            ' Comparing the full address strings avoids rewriting the child and its text box when
            ' nothing differs.
            If Party.AddressString <> m_currentChild.AddressString Then
                With m_currentChild
                    .address1 = Party.address1
                    .address2 = Party.address2
                    .city = Party.city
                    .state = Party.state
                    .stateFull = Party.stateFull
                    .zip = Party.zip
                End With
                txtChildAddress.Text = m_currentChild.AddressString
            End If
        End If
    End Sub

    Private Sub cmbSameAddressMarriedList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressMarriedList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            cmbSameAddressMarriedList.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbSameAddressPartyList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressPartyList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            cmbSameAddressPartyList.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies a party's address into the case's married address, including county, and refreshes
    ''' its text box.
    ''' </summary>
    Private Sub cmbSameAddressMarriedList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressMarriedList.SelectedIndexChanged
        If TypeOf Me.cmbSameAddressMarriedList.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
            Dim Party As BranoBexDB.Divorce.Common.Party = cmbSameAddressMarriedList.SelectedItem
            If Party.AddressString <> m_case.MarriedAddressString Then
                With m_case
                    .marriedAddress1 = Party.address1
                    .marriedAddress2 = Party.address2
                    .marriedCity = Party.city
                    .marriedState = Party.state
                    .marriedStateFull = Party.stateFull
                    .marriedCounty = Party.county
                    .marriedZip = Party.zip
                End With
                txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies another party's address into the party being edited, county included, and refreshes
    ''' the address box.
    ''' </summary>
    Private Sub cmbSameAddressPartyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressPartyList.SelectedIndexChanged
        If TypeOf Me.cmbSameAddressPartyList.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
            Dim Party As BranoBexDB.Divorce.Common.Party = cmbSameAddressPartyList.SelectedItem
            If Party.AddressString <> m_currentParty.AddressString Then
                With m_currentParty
                    .address1 = Party.address1
                    .address2 = Party.address2
                    .city = Party.city
                    .state = Party.state
                    .stateFull = Party.stateFull
                    .county = Party.county
                    .zip = Party.zip
                End With
                txtAddress.Text = m_currentParty.AddressString
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sets the new party's attorney from the case attorney combo so a party on the client's side
    ''' starts with the firm's attorney.
    ''' </summary>
    Private Sub optDefendant_CheckedChanged(sender As Object, e As EventArgs) Handles optDefendant.CheckedChanged
        ' Only a new, unsaved party (id 0) gets a default attorney. When the client sits on this
        ' side and this option is checked, the case's selected attorney becomes the default.
        If m_case.clientPosition = "Defendant" And optDefendant.Checked And m_currentParty.id = 0 Then
            ' If no attorney is selected in the case combo, custom5 and the text box are left
            ' unchanged.
            If TypeOf Me.cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim Attorney As BranoBexDB.Attorney = cmbCaseAttorney.SelectedItem
                m_currentParty.custom5 = Attorney.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        ElseIf m_currentParty.id = 0 Then
            m_currentParty.custom5 = String.Empty
            txtAttorney.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the Defendant handler for a client on the Plaintiff side: an unsaved party gets
    ''' the case attorney's bar number, otherwise its attorney is cleared.
    ''' </summary>
    Private Sub optPlaintiff_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiff.CheckedChanged
        If m_case.clientPosition = "Plaintiff" And optPlaintiff.Checked And m_currentParty.id = 0 Then
            If TypeOf Me.cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim Attorney As BranoBexDB.Attorney = cmbCaseAttorney.SelectedItem
                m_currentParty.custom5 = Attorney.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        ElseIf m_currentParty.id = 0 Then
            m_currentParty.custom5 = String.Empty
            txtAttorney.Text = String.Empty
        End If
    End Sub

#End Region


End Class
