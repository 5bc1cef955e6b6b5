' Handles the parties part of the divorce case form: picking a party's attorney, deleting and
' switching parties in the list, sorting it, and copying addresses between parties, the current
' child and the marriage record. EditAttorney fills a party-attorney dialog from the current party
' and the counsel reference in its custom5 field. It then writes the user's choice back to the
' party and saves new opposing-counsel records. The handlers share the form fields m_currentParty,
' m_currentChild and m_case, change them in place and show the results in text boxes. Whenever the
' current party is replaced, BindPartyFields runs before ShowParty.
Imports BranoBexDB
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports BrimeVel.ExtensionMethods

Partial Public Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub EditAttorney()
        ' Starts as an empty record. If txtAttorney is blank, none of the prefill below runs, so
        ' after a cancelled dialog the attorney text box is set from this blank record.
        Dim newOpposingCounsel As New Divorce.Common.OpposingCounsel
        Using dlgAttorney As New dlgPartyAttorney
            ' The pro se defaults always come from the party itself. The name gets a ", Pro Se"
            ' suffix, so for a party named "Jane Doe" the dialog offers "Jane Doe, Pro Se".
            With m_currentParty
                dlgAttorney.m_ProSeInfo.name = .fullName & ", Pro Se"
                dlgAttorney.m_ProSeInfo.address1 = .address1
                dlgAttorney.m_ProSeInfo.address2 = .address2
                dlgAttorney.m_ProSeInfo.addressString = .AddressString
                dlgAttorney.m_ProSeInfo.city = .city
                dlgAttorney.m_ProSeInfo.state = .state
                dlgAttorney.m_ProSeInfo.stateFull = .stateFull
                dlgAttorney.m_ProSeInfo.zip = .zip
                dlgAttorney.m_ProSeInfo.phone = .phone
                dlgAttorney.m_ProSeInfo.fax = .fax
                dlgAttorney.m_ProSeInfo.email = .email
            End With
            If txtAttorney.Text.Length > 0 Then

                ' custom5 holds either a firm attorney's bar number or an opposing-counsel
                ' reference. A firm attorney only has name, bar number and email copied, so its id
                ' stays as a new record's.
                If Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    Dim selectedAttorney As Attorney = Attorney.GetAttorney(m_currentParty.custom5)
                    newOpposingCounsel.fullName = selectedAttorney.fullName
                    newOpposingCounsel.bboNum = selectedAttorney.bboNum
                    newOpposingCounsel.email = selectedAttorney.email

                Else
                    newOpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
                End If

                ' For a defendant client with no counsel found under custom5, the case's own
                ' attorney reference is loaded instead. Its bar number is stored back into
                ' custom5, which changes the party even if the dialog is later cancelled.
                If newOpposingCounsel.id = 0 AndAlso m_case.clientPosition = "Defendant" AndAlso Not Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    'if counsel for case hasn't been selected, load their info. 
                    Dim selectedAttorney As Attorney = Attorney.GetAttorney(m_case.aReference)
                    newOpposingCounsel.fullName = selectedAttorney.fullName
                    newOpposingCounsel.bboNum = selectedAttorney.bboNum
                    newOpposingCounsel.email = selectedAttorney.email

                    m_currentParty.custom5 = newOpposingCounsel.bboNum
                End If
                ' Pro se is recognised by the counsel name containing the party's full name with
                ' no firm. "Jane Doe, Pro Se" with an empty firm matches, but the same name with a
                ' firm set falls through to the other branches. Both sides of And are always
                ' evaluated.
                If newOpposingCounsel.fullName.Contains(m_currentParty.fullName) And newOpposingCounsel.firm.Length = 0 Then
                    'pro se attorney
                    dlgAttorney.m_ProSeInfo.name = newOpposingCounsel.fullName
                    dlgAttorney.m_ProSeInfo.address1 = newOpposingCounsel.address1
                    dlgAttorney.m_ProSeInfo.address2 = newOpposingCounsel.address2
                    dlgAttorney.m_ProSeInfo.addressString = newOpposingCounsel.AddressString
                    dlgAttorney.m_ProSeInfo.city = newOpposingCounsel.city
                    dlgAttorney.m_ProSeInfo.state = newOpposingCounsel.state
                    dlgAttorney.m_ProSeInfo.stateFull = newOpposingCounsel.stateFull
                    dlgAttorney.m_ProSeInfo.zip = newOpposingCounsel.zip
                    dlgAttorney.m_ProSeInfo.phone = newOpposingCounsel.phone
                    dlgAttorney.m_ProSeInfo.fax = newOpposingCounsel.fax
                    dlgAttorney.m_ProSeInfo.email = newOpposingCounsel.email
                    dlgAttorney.txtOtherName.Text = newOpposingCounsel.fullName
                    dlgAttorney.txtOtherAddress.Text = newOpposingCounsel.AddressString
                    dlgAttorney.txtOtherPhone.Text = newOpposingCounsel.phone
                    dlgAttorney.txtOtherFax.Text = newOpposingCounsel.fax
                    dlgAttorney.txtOtherEmail.Text = newOpposingCounsel.email
                    dlgAttorney.optProSe.Checked = True
                ElseIf newOpposingCounsel.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(newOpposingCounsel.bboNum) Then
                    For Each firmAttorney As Attorney In dlgAttorney.cmbMyAttorneys.Properties.Items
                        If firmAttorney.bboNum = newOpposingCounsel.bboNum Then
                            dlgAttorney.cmbMyAttorneys.SelectedItem = firmAttorney
                            Exit For
                        End If
                    Next
                    dlgAttorney.optMyAttorney.Checked = True
                Else
                    ' A counsel with id 0 was never saved, so the dialog opens with no attorney
                    ' selected. Otherwise all stored contact and address fields are copied into
                    ' the dialog's other-attorney controls.
                    If newOpposingCounsel.id = 0 Then
                        dlgAttorney.optNone.Checked = True
                    Else
                        dlgAttorney.txtOtherBBO.Text = newOpposingCounsel.bboNum
                        dlgAttorney.txtOtherFirm.Text = newOpposingCounsel.firm
                        dlgAttorney.m_address.address1 = newOpposingCounsel.address1
                        dlgAttorney.m_address.address2 = newOpposingCounsel.address2
                        dlgAttorney.m_address.city = newOpposingCounsel.city
                        dlgAttorney.m_address.zip = newOpposingCounsel.zip
                        dlgAttorney.m_address.state = newOpposingCounsel.state
                        dlgAttorney.m_address.stateFull = newOpposingCounsel.stateFull
                        dlgAttorney.m_address.addressString = newOpposingCounsel.AddressString
                        dlgAttorney.txtOtherName.Text = newOpposingCounsel.fullName
                        dlgAttorney.txtOtherAddress.Text = newOpposingCounsel.AddressString
                        dlgAttorney.txtOtherPhone.Text = newOpposingCounsel.phone
                        dlgAttorney.txtOtherFax.Text = newOpposingCounsel.fax
                        dlgAttorney.txtOtherEmail.Text = newOpposingCounsel.email
                        dlgAttorney.optOtherAttorney.Checked = True
                    End If
                End If
            End If
            ' Any result other than OK leaves the party unchanged from this point, but txtAttorney
            ' is still refreshed after the Using block.
            If dlgAttorney.ShowDialog = DialogResult.OK Then
                If dlgAttorney.optMyAttorney.Checked Then
                    'New Attorney = MyAttorney
                    If dlgAttorney.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlgAttorney.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim ma As Attorney = CType(dlgAttorney.cmbMyAttorneys.SelectedItem, Attorney)
                        m_currentParty.custom5 = ma.bboNum
                        newOpposingCounsel.fullName = ma.fullName
                    Else
                        'error - no attorney selected (combobox maybe didn't load)
                        newOpposingCounsel = New Divorce.Common.OpposingCounsel
                        m_currentParty.custom5 = String.Empty
                    End If
                ElseIf dlgAttorney.optOtherAttorney.Checked Then
                    'new Attorney = Other Attorney
                    newOpposingCounsel.fullName = dlgAttorney.txtOtherName.Text
                    newOpposingCounsel.bboNum = dlgAttorney.txtOtherBBO.Text
                    newOpposingCounsel.email = dlgAttorney.txtOtherEmail.Text
                    newOpposingCounsel.firm = dlgAttorney.txtOtherFirm.Text
                    newOpposingCounsel.address1 = dlgAttorney.m_address.address1
                    newOpposingCounsel.address2 = dlgAttorney.m_address.address2
                    newOpposingCounsel.city = dlgAttorney.m_address.city
                    newOpposingCounsel.zip = dlgAttorney.m_address.zip
                    newOpposingCounsel.state = dlgAttorney.m_address.state
                    newOpposingCounsel.stateFull = dlgAttorney.m_address.stateFull
                    newOpposingCounsel.phone = dlgAttorney.txtOtherPhone.Text
                    newOpposingCounsel.fax = dlgAttorney.txtOtherFax.Text
                    ' Links the counsel record to the party and the case before saving. After a
                    ' successful Save the record's id, not a bar number, goes into custom5.
                    newOpposingCounsel.client_id = CInt(m_currentParty.id)
                    newOpposingCounsel.case_id = CInt(m_case.index)

                    ' A failed save is reported but not rethrown. The edit then ends without
                    ' reaching the custom5 assignment below.
                    Try
                        newOpposingCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try
                    m_currentParty.custom5 = newOpposingCounsel.id
                ElseIf dlgAttorney.optProSe.Checked Then
                    'new attorney = Pro Se
                    newOpposingCounsel.fullName = dlgAttorney.txtOtherName.Text
                    ' Bar number and firm are blanked on purpose. An empty firm, together with the
                    ' party's name, is what makes the pro se branch above recognise this record on
                    ' the next edit.
                    newOpposingCounsel.bboNum = String.Empty
                    newOpposingCounsel.email = dlgAttorney.txtOtherEmail.Text
                    newOpposingCounsel.firm = String.Empty
                    newOpposingCounsel.address1 = dlgAttorney.m_ProSeInfo.address1
                    newOpposingCounsel.address2 = dlgAttorney.m_ProSeInfo.address2
                    newOpposingCounsel.city = dlgAttorney.m_ProSeInfo.city
                    newOpposingCounsel.zip = dlgAttorney.m_ProSeInfo.zip
                    newOpposingCounsel.state = dlgAttorney.m_ProSeInfo.state
                    newOpposingCounsel.stateFull = dlgAttorney.m_ProSeInfo.stateFull
                    newOpposingCounsel.phone = dlgAttorney.txtOtherPhone.Text
                    newOpposingCounsel.fax = dlgAttorney.txtOtherFax.Text
                    newOpposingCounsel.client_id = CInt(m_currentParty.id)
                    newOpposingCounsel.case_id = CInt(m_case.index)

                    ' Same failure handling as the other-attorney branch. The Return still
                    ' disposes the dialog through Using and skips the txtAttorney update, so the
                    ' text box keeps its old value.
                    Try
                        newOpposingCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try
                    m_currentParty.custom5 = newOpposingCounsel.id
                ElseIf dlgAttorney.optNone.Checked Then
                    ' Choosing no attorney clears custom5. The case-level ocReference is cleared
                    ' as well when this party holds the case's nmcPosition, so the case no longer
                    ' points at this party's counsel.
                    newOpposingCounsel = New Divorce.Common.OpposingCounsel
                    m_currentParty.custom5 = String.Empty
                    If m_case.nmcPosition = m_currentParty.positionInCase Then
                        m_case.ocReference = String.Empty
                    End If
                End If

            End If
        End Using
        ' Runs after every dialog outcome except a failed save, showing the name of whatever
        ' counsel record the choice left behind.
        txtAttorney.Text = newOpposingCounsel.fullName
    End Sub
    Private Sub btnClearFields_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearFields.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Replaces the current party with a fresh record rather than clearing fields one by one.
        ' Rebinding before ShowParty keeps the editors tied to the new object.
        m_currentParty = New Divorce.Common.Party
        BindPartyFields()
        ShowParty()

    End Sub

    Private Sub btnDeleteParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub
    Private Sub DeleteParty()
        ' Does nothing when no row is selected. When several are selected, the confirm dialog is
        ' switched to its multi-item wording.
        If lstParties.SelectedItems.Count = 0 Then Return
        Using deleteChildDialog As New dlgConfirmDelete
            If lstParties.SelectedItems.Count > 1 Then
                deleteChildDialog.multiItems(True)
            End If
            If deleteChildDialog.ShowDialog = DialogResult.Yes Then
                ' Deletes the parties in selection order, and rows whose Tag is not a Party are
                ' skipped. If one delete throws, parties already deleted stay deleted and the rest
                ' are not tried. The list is still reloaded so it matches the stored data.
                For Each partyItem As ListViewItem In lstParties.SelectedItems
                    If TypeOf partyItem.Tag Is Divorce.Common.Party Then
                        Try
                            CType(partyItem.Tag, Divorce.Common.Party).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Return
                        End Try
                    End If
                Next
                RefreshPartiesList()

            End If
        End Using
    End Sub

    Private Sub btnSaveParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        SaveParty()

    End Sub

    Private Sub lstParties_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Clicking the sorted column again flips between ascending and descending. Clicking a new
        ' column keeps the current direction and only changes the column, so Sort must be called
        ' to re-apply the sorter.
        If partyListViewSorter.SortColumn = e.Column Then
            If partyListViewSorter.Order = SortOrder.Ascending Then
                partyListViewSorter.Order = SortOrder.Descending
            Else
                partyListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            partyListViewSorter.SortColumn = e.Column
        End If
        lstParties.Sort()
    End Sub
    Private Sub lstParties_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstParties.KeyUp
        ' F5 reloads the list. Delete goes through DeleteParty, so the confirmation dialog still
        ' appears.
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub
    Private Sub lstParties_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstParties.SelectedIndexChanged
        ' The event also fires when the selection is cleared, and that case is ignored. Cancel at
        ' the prompt returns with the new row highlighted while the form still shows the old
        ' party. No discards the edits.
        If lstParties.SelectedItems.Count = 0 Then Return
        If m_currentParty.hasChanged Then
            Dim d = XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If d = DialogResult.Cancel Then
                Return
            ElseIf d = DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' The count is checked again before reading item 0 because SaveParty runs in between. With
        ' a multi-row selection only the first selected row becomes the current party.
        If lstParties.SelectedItems.Count > 0 Then
            m_currentParty = CType(lstParties.SelectedItems(0).Tag, Divorce.Common.Party)
            BindPartyFields()
            ShowParty()
        End If


    End Sub

    Private Sub chkCommonChild_CheckedChanged(sender As Object, e As EventArgs) Handles chkCommonChild.CheckedChanged
        ' When the child is marked common, each birth-parent combo with exactly one entry gets
        ' that entry selected. With zero or several entries it is left alone, and unchecking
        ' changes nothing.
        If chkCommonChild.Checked Then
            If cmbBirthFather.Properties.Items.Count = 1 Then
                cmbBirthFather.SelectedItem = cmbBirthFather.Properties.Items(0)
            End If
            If cmbBirthMother.Properties.Items.Count = 1 Then
                cmbBirthMother.SelectedItem = cmbBirthMother.Properties.Items(0)
            End If
        End If
    End Sub

    Private Sub cmbBirthFather_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbBirthFather.ButtonClick
        ' The right-kind button acts as a clear button: it empties the selection without touching
        ' the party data.
        If e.Button.Kind = ButtonPredefines.Right Then
            cmbBirthFather.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbBirthMother_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbBirthMother.ButtonClick
        If e.Button.Kind = ButtonPredefines.Right Then
            cmbBirthMother.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtChildAdoptedName_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtChildAdoptedName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Both conditions must hold, so other glyph buttons on this editor do not open the
        ' adopted-name editor. A double-click opens it without any check.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildAdoptedName()
        End If
    End Sub

    Private Sub txtChildAdoptedName_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtChildAdoptedName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditChildAdoptedName()
    End Sub

    Private Sub cmbSameAddressList_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbSameAddressList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Right Then
            cmbSameAddressList.SelectedItem = Nothing
        End If

    End Sub

    Private Sub cmbSameAddressList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressList.SelectedIndexChanged
        ' The TypeOf test makes a cleared selection a no-op, so clearing the combo leaves the
        ' copied address in place. The copy is skipped when the composed address strings already
        ' match.
        If TypeOf cmbSameAddressList.SelectedItem Is Divorce.Common.Party Then
            Dim RespondentOCR As Divorce.Common.Party = CType(cmbSameAddressList.SelectedItem, Divorce.Common.Party)
            If RespondentOCR.AddressString <> m_currentChild.AddressString Then
                With m_currentChild
                    .address1 = RespondentOCR.address1
                    .address2 = RespondentOCR.address2
                    .city = RespondentOCR.city
                    .state = RespondentOCR.state
                    .stateFull = RespondentOCR.stateFull
                    .zip = RespondentOCR.zip

                End With
                Me.txtChildAddress.Text = m_currentChild.AddressString
            End If
        End If
    End Sub

    Private Sub cmbSameAddressMarriedList_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbSameAddressMarriedList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Right Then
            cmbSameAddressMarriedList.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbSameAddressPartyList_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbSameAddressPartyList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Right Then
            cmbSameAddressPartyList.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbSameAddressMarriedList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressMarriedList.SelectedIndexChanged
        If TypeOf cmbSameAddressMarriedList.SelectedItem Is Divorce.Common.Party Then
            Dim RespondentOCR As Divorce.Common.Party = CType(cmbSameAddressMarriedList.SelectedItem, Divorce.Common.Party)
            ' Copies the chosen party's address into the case's married-address fields, county
            ' included, and redisplays the composed married address.
            If RespondentOCR.AddressString <> m_case.MarriedAddressString Then
                With m_case
                    .marriedAddress1 = RespondentOCR.address1
                    .marriedAddress2 = RespondentOCR.address2
                    .marriedCity = RespondentOCR.city
                    .marriedState = RespondentOCR.state
                    .marriedStateFull = RespondentOCR.stateFull
                    .marriedCounty = RespondentOCR.county
                    .marriedZip = RespondentOCR.zip

                End With
                Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
            End If
        End If
    End Sub

    Private Sub cmbSameAddressPartyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressPartyList.SelectedIndexChanged
        If TypeOf cmbSameAddressPartyList.SelectedItem Is Divorce.Common.Party Then
            Dim RespondentOCR As Divorce.Common.Party = CType(cmbSameAddressPartyList.SelectedItem, Divorce.Common.Party)
            ' Overwrites the current party's address, county included, with the chosen party's
            ' address when the composed strings differ, then redisplays it.
            If RespondentOCR.AddressString <> m_currentParty.AddressString Then
                With m_currentParty
                    .address1 = RespondentOCR.address1
                    .address2 = RespondentOCR.address2
                    .city = RespondentOCR.city
                    .state = RespondentOCR.state
                    .stateFull = RespondentOCR.stateFull
                    .county = RespondentOCR.county
                    .zip = RespondentOCR.zip

                End With
                Me.txtAddress.Text = m_currentParty.AddressString
            End If
        End If
    End Sub

    Private Sub optDefendant_CheckedChanged(sender As Object, e As EventArgs) Handles optDefendant.CheckedChanged
        ' Fires both when this option becomes checked and when it becomes unchecked. It tests the
        ' case's client position and this option's state. Only a new, unsaved party (id 0) is
        ' affected: it gets the case attorney from cmbCaseAttorney, or has the attorney
        ' cleared.
        If m_case.clientPosition = "Defendant" And optDefendant.Checked And m_currentParty.id = 0 Then
            ' Only an Attorney item in the case-attorney combo is used. With nothing selected,
            ' custom5 keeps its value and the text box shows whatever it already had.
            If TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
                Dim attny As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                m_currentParty.custom5 = attny.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        Else
            ' Saved parties (non-zero id) keep their attorney however the position option changes.
            ' Only unsaved ones are cleared.
            If m_currentParty.id = 0 Then m_currentParty.custom5 = String.Empty
            If m_currentParty.id = 0 Then txtAttorney.Text = String.Empty
        End If
    End Sub

    Private Sub optPlaintiff_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiff.CheckedChanged
        ' Mirrors the defendant handler for plaintiff clients. A new party placed on the client's
        ' side gets the case attorney, and any other change clears the new party's attorney.
        If m_case.clientPosition = "Plaintiff" And optPlaintiff.Checked And m_currentParty.id = 0 Then
            If TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
                Dim attny As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                m_currentParty.custom5 = attny.bboNum
                txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        Else
            If m_currentParty.id = 0 Then m_currentParty.custom5 = String.Empty
            If m_currentParty.id = 0 Then txtAttorney.Text = String.Empty
        End If
    End Sub

End Class
