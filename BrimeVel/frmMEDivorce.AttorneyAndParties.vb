' Handles the divorce form's party list, the attorney of the party being edited, and copying one
' party's address into a child, the case's married address or the current party. EditAttorney
' fills the party-attorney dialog from m_currentParty and the record that custom5 points to. Once
' the dialog closes, it writes the choice back to custom5 and txtAttorney. custom5 holds either a
' firm attorney's BBO number or the id of a saved counsel record, and
' BranoBexDB.Attorney.IsAttorneyInMyFirm decides which lookup applies. The list handlers change
' m_currentParty and then call BindPartyFields before ShowParty to reload the editors.
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports System.Reflection.MethodBase
Imports BranoBexDB.Divorce.Common

Partial Public Class frmMEDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Methods "
    ''' <summary>
    ''' Works in three phases: it seeds the dialog's pro se defaults, loads the existing attorney
    ''' and preselects an option, then commits only on OK. The closing assignment to txtAttorney
    ''' sits after the Using block, so it runs on every path except the two save-failure exits.
    ''' </summary>
    Private Sub EditAttorney()
        ' Holds whatever attorney is loaded or built below. It stays a fresh blank record when
        ' txtAttorney is empty, so the dialog then opens without any preselected option.
        Dim addAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
        Using frmPA As New dlgPartyAttorney
            ' Pro se defaults always start as the party's own contact details with ", Pro Se"
            ' added to the name, for example "Jane Doe, Pro Se". A saved pro se record may
            ' overwrite them further down.
            With m_currentParty
                frmPA.m_ProSeInfo.name = .fullName & ", Pro Se"
                frmPA.m_ProSeInfo.address1 = .address1
                frmPA.m_ProSeInfo.address2 = .address2
                frmPA.m_ProSeInfo.addressString = .AddressString
                frmPA.m_ProSeInfo.city = .city
                frmPA.m_ProSeInfo.state = .state
                frmPA.m_ProSeInfo.stateFull = .stateFull
                frmPA.m_ProSeInfo.zip = .zip
                frmPA.m_ProSeInfo.phone = .phone
                frmPA.m_ProSeInfo.fax = .fax
                frmPA.m_ProSeInfo.email = .email
            End With

            ' An existing attorney is looked up only when the form already shows one. custom5 is
            ' read as a BBO number if it matches a firm attorney, and otherwise as a saved counsel
            ' key.
            If txtAttorney.Text.Length > 0 Then
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    ' Only name, BBO number and email are copied from the firm attorney, because
                    ' the firm branch below needs nothing else.
                    Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_currentParty.custom5)
                    addAttorney.fullName = tempAttorney.fullName
                    addAttorney.bboNum = tempAttorney.bboNum
                    addAttorney.email = tempAttorney.email
                Else
                    addAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
                End If

                ' When the party has no firm attorney, no saved counsel record was found (id 0)
                ' and the client is the defendant, the case attorney is used instead, and that
                ' attorney's BBO number is written to custom5. This runs before the dialog
                ' opens, so custom5 keeps it even if the dialog is cancelled.
                If addAttorney.id = 0 AndAlso m_case.clientPosition = "Defendant" AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    ' m_case.aReference is used as the key for the case's attorney.
                    Dim ctliAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                    addAttorney.fullName = ctliAttorney.fullName
                    addAttorney.bboNum = ctliAttorney.bboNum
                    addAttorney.email = ctliAttorney.email
                    m_currentParty.custom5 = addAttorney.bboNum
                End If

                ' Pro se detection: a counsel record with no firm whose name contains the party's
                ' name, for example "Jane Doe, Pro Se" for party "Jane Doe". The pro se save path
                ' below stores an empty firm so that this test matches when the dialog is
                ' reopened. The plain And evaluates both sides.
                If addAttorney.fullName.Contains(m_currentParty.fullName) And addAttorney.firm.Length = 0 Then
                    frmPA.m_ProSeInfo.name = addAttorney.fullName
                    frmPA.m_ProSeInfo.address1 = addAttorney.address1
                    frmPA.m_ProSeInfo.address2 = addAttorney.address2
                    frmPA.m_ProSeInfo.addressString = addAttorney.AddressString
                    frmPA.m_ProSeInfo.city = addAttorney.city
                    frmPA.m_ProSeInfo.state = addAttorney.state
                    frmPA.m_ProSeInfo.stateFull = addAttorney.stateFull
                    frmPA.m_ProSeInfo.zip = addAttorney.zip
                    frmPA.m_ProSeInfo.phone = addAttorney.phone
                    frmPA.m_ProSeInfo.fax = addAttorney.fax
                    frmPA.m_ProSeInfo.email = addAttorney.email

                    ' The "Other" text boxes are shared by the outside-attorney and pro se
                    ' options, so pro se fills them as well.
                    frmPA.txtOtherName.Text = addAttorney.fullName
                    frmPA.txtOtherAddress.Text = addAttorney.AddressString
                    frmPA.txtOtherPhone.Text = addAttorney.phone
                    frmPA.txtOtherFax.Text = addAttorney.fax
                    frmPA.txtOtherEmail.Text = addAttorney.email
                    frmPA.optProSe.Checked = True
                Else
                    ' For a firm attorney, the dialog's combo is matched by BBO number. If no item
                    ' matches, the combo keeps its default selection, but the firm option is still
                    ' checked.
                    If addAttorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(addAttorney.bboNum) Then
                        For Each tempAttorney As BranoBexDB.Attorney In frmPA.cmbMyAttorneys.Properties.Items
                            If tempAttorney.bboNum = addAttorney.bboNum Then
                                frmPA.cmbMyAttorneys.SelectedItem = tempAttorney
                                Exit For
                            End If
                        Next

                        frmPA.optMyAttorney.Checked = True
                    ElseIf addAttorney.id = 0 Then
                        ' A counsel id of 0 means no saved record, so the dialog opens on "None".
                        frmPA.optNone.Checked = True
                    Else
                        ' An outside attorney's address goes into the dialog's m_address, and the
                        ' OK path reads it back from there. The display text box gets the combined
                        ' AddressString.
                        frmPA.txtOtherBBO.Text = addAttorney.bboNum
                        frmPA.txtOtherFirm.Text = addAttorney.firm
                        frmPA.m_address.address1 = addAttorney.address1
                        frmPA.m_address.address2 = addAttorney.address2
                        frmPA.m_address.city = addAttorney.city
                        frmPA.m_address.zip = addAttorney.zip
                        frmPA.m_address.state = addAttorney.state
                        frmPA.m_address.stateFull = addAttorney.stateFull
                        frmPA.m_address.addressString = addAttorney.AddressString

                        frmPA.txtOtherName.Text = addAttorney.fullName
                        frmPA.txtOtherAddress.Text = addAttorney.AddressString
                        frmPA.txtOtherPhone.Text = addAttorney.phone
                        frmPA.txtOtherFax.Text = addAttorney.fax
                        frmPA.txtOtherEmail.Text = addAttorney.email
                        frmPA.optOtherAttorney.Checked = True
                    End If
                End If
            End If

            ' Nothing is committed unless the dialog returns OK. Apart from the defendant fallback
            ' above, custom5 changes only inside this block.
            If frmPA.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmPA.optMyAttorney.Checked Then
                    ' A firm attorney is not saved as a counsel record. custom5 gets the BBO
                    ' number, and only fullName is set so txtAttorney can show it. With no
                    ' selection the attorney is cleared.
                    If frmPA.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf (frmPA.cmbMyAttorneys.SelectedItem) Is BranoBexDB.Attorney Then
                        Dim selectedAttorney As BranoBexDB.Attorney = CType(frmPA.cmbMyAttorneys.SelectedItem, Attorney)
                        m_currentParty.custom5 = selectedAttorney.bboNum
                        addAttorney.fullName = selectedAttorney.fullName
                    Else
                        addAttorney = New Divorce.Common.OpposingCounsel
                        m_currentParty.custom5 = String.Empty
                    End If
                ElseIf frmPA.optOtherAttorney.Checked Then
                    ' An outside attorney is rebuilt from the dialog, tied to this party's id and
                    ' the case index, then saved. custom5 takes the record's id as it stands after
                    ' Save. On failure the method exits before custom5 or txtAttorney change, and
                    ' leaving the Using block still disposes the dialog.
                    addAttorney.fullName = frmPA.txtOtherName.Text
                    addAttorney.bboNum = frmPA.txtOtherBBO.Text
                    addAttorney.email = frmPA.txtOtherEmail.Text
                    addAttorney.firm = frmPA.txtOtherFirm.Text
                    addAttorney.address1 = frmPA.m_address.address1
                    addAttorney.address2 = frmPA.m_address.address2
                    addAttorney.city = frmPA.m_address.city
                    addAttorney.zip = frmPA.m_address.zip
                    addAttorney.state = frmPA.m_address.state
                    addAttorney.stateFull = frmPA.m_address.stateFull
                    addAttorney.phone = frmPA.txtOtherPhone.Text
                    addAttorney.fax = frmPA.txtOtherFax.Text
                    addAttorney.client_id = CInt(m_currentParty.id)
                    addAttorney.case_id = CInt(m_case.index)
                    Try
                        addAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.custom5 = addAttorney.id
                ElseIf frmPA.optProSe.Checked Then
                    ' Pro se saves a counsel record with an empty BBO number and firm, and takes
                    ' the address from m_ProSeInfo rather than m_address. It otherwise mirrors the
                    ' outside-attorney save, including the early exit on failure.
                    addAttorney.fullName = frmPA.txtOtherName.Text
                    addAttorney.bboNum = String.Empty
                    addAttorney.email = frmPA.txtOtherEmail.Text
                    addAttorney.firm = String.Empty
                    addAttorney.address1 = frmPA.m_ProSeInfo.address1
                    addAttorney.address2 = frmPA.m_ProSeInfo.address2
                    addAttorney.city = frmPA.m_ProSeInfo.city
                    addAttorney.zip = frmPA.m_ProSeInfo.zip
                    addAttorney.state = frmPA.m_ProSeInfo.state
                    addAttorney.stateFull = frmPA.m_ProSeInfo.stateFull
                    addAttorney.phone = frmPA.txtOtherPhone.Text
                    addAttorney.fax = frmPA.txtOtherFax.Text
                    addAttorney.client_id = CInt(m_currentParty.id)
                    addAttorney.case_id = CInt(m_case.index)
                    Try
                        addAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.custom5 = addAttorney.id
                ElseIf frmPA.optNone.Checked Then
                    ' "None" clears the party's attorney. It also clears the case's ocReference,
                    ' but only when this party's positionInCase equals m_case.nmcPosition.
                    addAttorney = New Divorce.Common.OpposingCounsel
                    m_currentParty.custom5 = String.Empty
                    If m_case.nmcPosition = m_currentParty.positionInCase Then m_case.ocReference = String.Empty
                End If

            End If
        End Using
        ' After a cancel this still rewrites the box with the loaded attorney's name, which may be
        ' the case attorney picked by the defendant fallback.
        txtAttorney.Text = addAttorney.fullName
    End Sub
#End Region

    ''' <summary>
    ''' Replaces the party being edited with a new blank Party and rebinds the editors without
    ''' asking to save. The previous object is left as it was.
    ''' </summary>
    Private Sub btnClearFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)
        m_currentParty = New BranoBexDB.Divorce.Common.Party
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub btnDeleteParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub

    ''' <summary>
    ''' One confirmation covers every selected item, and items whose Tag is not a Party are skipped.
    ''' Deletion stops at the first failure, and parties already deleted stay deleted. The list is
    ''' refreshed on both the success and the failure path.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        Using frmConfirm As New dlgConfirmDelete
            ' The confirmation dialog is switched to its multi-item mode when more than one party
            ' is selected.
            If lstParties.SelectedItems.Count > 1 Then frmConfirm.multiItems(True)
            If frmConfirm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                For Each lstItem As ListViewItem In lstParties.SelectedItems
                    If TypeOf (lstItem.Tag) Is BranoBexDB.Divorce.Common.Party Then
                        Try
                            DirectCast(lstItem.Tag, BranoBexDB.Divorce.Common.Party).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " & vbNewLine & vbNewLine & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                RefreshPartiesList()
            End If
        End Using
    End Sub

    Private Sub btnSaveParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)
        SaveParty()
    End Sub

    Private Sub lstParties_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)

        ' Clicking the current sort column flips its order. Clicking another column switches to it
        ' but keeps the current order. For example, column 2 ascending becomes descending on a
        ' second click, and clicking column 3 then sorts column 3 descending.
        If partyListViewSorter.SortColumn = e.Column Then
            If partyListViewSorter.Order = SortOrder.Ascending Then
                partyListViewSorter.Order = SortOrder.Descending
            Else
                partyListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            partyListViewSorter.SortColumn = e.Column
        End If

        Me.lstParties.Sort()
    End Sub

    Private Sub lstParties_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        ' F5 reloads the list. Delete goes through the same confirmed delete as the button, but
        ' unlike the button it logs no UX event.
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
        ' Fires for deselection as well, so an empty selection is ignored.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        ' Unsaved edits prompt first. Cancel leaves the current party loaded, Yes saves before
        ' switching, and No switches without saving.
        If m_currentParty.hasChanged Then
            Dim SaveResult As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If SaveResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf SaveResult = Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' The selection is checked again after the prompt, and only the first selected item is
        ' loaded.
        If lstParties.SelectedItems.Count > 0 Then
            m_currentParty = CType(lstParties.SelectedItems(0).Tag, Divorce.Common.Party)
            BindPartyFields()
            ShowParty()
        End If
    End Sub

    Private Sub chkCommonChild_CheckedChanged(sender As Object, e As EventArgs) Handles chkCommonChild.CheckedChanged
        ' When a birth-parent combo offers exactly one candidate, checking "common child" selects
        ' it. With zero or several candidates the combo is left alone.
        If chkCommonChild.Checked Then
            If cmbBirthFather.Properties.Items.Count = 1 Then cmbBirthFather.SelectedItem = cmbBirthFather.Properties.Items.Item(0)
            If cmbBirthMother.Properties.Items.Count = 1 Then cmbBirthMother.SelectedItem = cmbBirthMother.Properties.Items.Item(0)
        End If
    End Sub

    Private Sub cmbBirthFather_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthFather.ButtonClick
        ' The combo's delete button clears its selection. The same pattern is used by the other
        ' address combos below.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbBirthFather.SelectedItem = Nothing
    End Sub

    Private Sub cmbBirthMother_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthMother.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbBirthMother.SelectedItem = Nothing
    End Sub

    Private Sub txtChildAdoptedName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAdoptedName.ButtonClick
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)
        ' Only the ellipsis button captioned "Edit..." opens the editor. Double-clicking the box
        ' opens it too.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And e.Button.Caption = "Edit..." Then EditChildAdoptedName()
    End Sub

    Private Sub txtChildAdoptedName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAdoptedName.DoubleClick
        Utilities.LogUXEvent(GetCurrentMethod.Name, Me.Name)
        EditChildAdoptedName()
    End Sub

    Private Sub cmbSameAddressList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbSameAddressList.SelectedItem = Nothing
    End Sub

    Private Sub cmbSameAddressList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressList.SelectedIndexChanged
        ' Clearing the combo sets SelectedItem to Nothing, and this type test makes that a no-op.
        If TypeOf (cmbSameAddressList.SelectedItem) IsNot Divorce.Common.Party Then Exit Sub
        Dim selectedParty As Divorce.Common.Party = CType(cmbSameAddressList.SelectedItem, Divorce.Common.Party)
        ' Copying is skipped when the combined address strings already match, so a reselection
        ' does not overwrite the fields. Unlike the two handlers below, county is not copied for a
        ' child.
        If selectedParty.AddressString = m_currentChild.AddressString Then Exit Sub
        With m_currentChild
            .address1 = selectedParty.address1
            .address2 = selectedParty.address2
            .city = selectedParty.city
            .state = selectedParty.state
            .stateFull = selectedParty.stateFull
            .zip = selectedParty.zip
        End With
        ' The text box is rebuilt from the updated record rather than from the selected party.
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    Private Sub cmbSameAddressMarriedList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressMarriedList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbSameAddressMarriedList.SelectedItem = Nothing
    End Sub

    Private Sub cmbSameAddressPartyList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressPartyList.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbSameAddressPartyList.SelectedItem = Nothing
    End Sub

    Private Sub cmbSameAddressMarriedList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressMarriedList.SelectedIndexChanged
        If TypeOf (cmbSameAddressMarriedList.SelectedItem) IsNot Divorce.Common.Party Then Exit Sub
        Dim selectedParty As Divorce.Common.Party = CType(cmbSameAddressMarriedList.SelectedItem, Divorce.Common.Party)
        ' The chosen party's address, including county, becomes the case's last married address
        ' unless it already matches.
        If selectedParty.AddressString = m_case.MarriedAddressString Then
            Exit Sub
        Else
            With m_case
                .marriedAddress1 = selectedParty.address1
                .marriedAddress2 = selectedParty.address2
                .marriedCity = selectedParty.city
                .marriedState = selectedParty.state
                .marriedStateFull = selectedParty.stateFull
                .marriedCounty = selectedParty.county
                .marriedZip = selectedParty.zip
            End With
            txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
        End If
    End Sub

    Private Sub cmbSameAddressPartyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressPartyList.SelectedIndexChanged
        If TypeOf (cmbSameAddressPartyList.SelectedItem) IsNot Divorce.Common.Party Then Exit Sub
        Dim selectedParty As Divorce.Common.Party = CType(cmbSameAddressPartyList.SelectedItem, Divorce.Common.Party)
        ' The current party's address is copied from another party, including county, unless the
        ' combined strings already match.
        If selectedParty.AddressString = m_currentParty.AddressString Then
            Exit Sub
        Else
            With m_currentParty
                .address1 = selectedParty.address1
                .address2 = selectedParty.address2
                .city = selectedParty.city
                .state = selectedParty.state
                .stateFull = selectedParty.stateFull
                .county = selectedParty.county
                .zip = selectedParty.zip
            End With
            txtAddress.Text = m_currentParty.AddressString
        End If

    End Sub

    ''' <summary>
    ''' Applies only to a new, unsaved party (id 0); saved parties keep their attorney. When this
    ''' party is set as defendant and the client is the defendant, the case attorney's BBO number
    ''' goes into custom5. Any other change for a new party, including unchecking, clears the
    ''' attorney.
    ''' </summary>
    Private Sub optDefendant_CheckedChanged(sender As Object, e As EventArgs) Handles optDefendant.CheckedChanged
        If optDefendant.Checked AndAlso m_case.clientPosition = "Defendant" And m_currentParty.id = 0 Then
            If TypeOf (cmbCaseAttorney.SelectedItem) Is Attorney Then
                Dim selectedAttorney As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                m_currentParty.custom5 = selectedAttorney.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        ElseIf m_currentParty.id = 0 Then
            m_currentParty.custom5 = String.Empty
            txtAttorney.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the defendant handler for the plaintiff side. The two handlers fire in turn when
    ''' the position switches, because one option unchecks as the other checks.
    ''' </summary>
    Private Sub optPlaintiff_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiff.CheckedChanged
        If optPlaintiff.Checked AndAlso m_case.clientPosition = "Plaintiff" And m_currentParty.id = 0 Then
            If TypeOf (cmbCaseAttorney.SelectedItem) Is Attorney Then
                Dim selectedAttorney As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                m_currentParty.custom5 = selectedAttorney.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        ElseIf m_currentParty.id = 0 Then
            m_currentParty.custom5 = String.Empty
            txtAttorney.Text = String.Empty
        End If
    End Sub
End Class
