' Edits a divorce party's attorney, manages the party list, and copies addresses between parties,
' children and the case. It works on the form's shared state: m_currentParty, m_currentChild and
' m_case. A party's custom5 holds one of three things: a firm attorney's bboNum, the id of a saved
' opposing or pro se counsel record, or an empty string. EditAttorney reads that field to preset a
' dialog and writes it back on OK. Switching parties prompts to save before m_currentParty is
' replaced, then BindPartyFields and ShowParty are called in that order.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Presets dlgPartyAttorney from custom5 and chooses one of four options: pro se, firm
    ''' attorney, other attorney, or none. On OK it stores the choice back into custom5 and may save
    ''' a counsel record. It ends by showing the chosen counsel's name in txtAttorney, and that step
    ''' runs even when the dialog is cancelled.
    ''' </summary>
    Private Sub EditAttorney()
        Dim opposingAttorney As New Divorce.Common.OpposingCounsel
        Using dlg As New dlgPartyAttorney

            ' The pro se defaults are taken from the party's own record, and the name gets a
            ' suffix, so a party named "Smith" is offered as "Smith, Pro Se".
            With m_currentParty
                dlg.m_ProSeInfo.name = .fullName & ", Pro Se"
                dlg.m_ProSeInfo.address1 = .address1
                dlg.m_ProSeInfo.address2 = .address2
                dlg.m_ProSeInfo.addressString = .AddressString
                dlg.m_ProSeInfo.city = .city
                dlg.m_ProSeInfo.state = .state
                dlg.m_ProSeInfo.stateFull = .stateFull
                dlg.m_ProSeInfo.zip = .zip
                dlg.m_ProSeInfo.phone = .phone
                dlg.m_ProSeInfo.fax = .fax
                dlg.m_ProSeInfo.email = .email
            End With

            ' The stored attorney is looked up only when the text box already shows one. When it
            ' is empty, this code presets no option.
            If Me.txtAttorney.Text.Length > 0 Then
                ' custom5 is first tested as a firm attorney's bboNum. Only a firm attorney's
                ' name, bboNum and email are copied, so the counsel object keeps id 0.
                If Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    Dim att = Attorney.GetAttorney(m_currentParty.custom5)
                    opposingAttorney.fullName = att.fullName
                    opposingAttorney.bboNum = att.bboNum
                    opposingAttorney.email = att.email
                Else
                    ' When custom5 is not a firm bboNum, it is treated as the key of an opposing
                    ' counsel record.
                    opposingAttorney = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
                End If

                ' If no counsel record was found, custom5 holds no firm attorney and the client is
                ' the Respondent, the case attorney is used and its bboNum is written to custom5.
                ' This changes the party even if the dialog is then cancelled.
                If opposingAttorney.id = 0 AndAlso m_case.clientPosition = "Respondent" AndAlso Not Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                    Dim a = Attorney.GetAttorney(m_case.aReference)
                    opposingAttorney.fullName = a.fullName
                    opposingAttorney.bboNum = a.bboNum
                    opposingAttorney.email = a.email
                    m_currentParty.custom5 = opposingAttorney.bboNum
                End If

                ' A stored record counts as pro se when its name contains the party's full name
                ' and it has no firm. For example, "Smith, Pro Se" contains "Smith". The dialog's
                ' pro se fields are then replaced with that saved record.
                If opposingAttorney.fullName.Contains(m_currentParty.fullName) And opposingAttorney.firm.Length = 0 Then
                    dlg.m_ProSeInfo.name = opposingAttorney.fullName
                    dlg.m_ProSeInfo.address1 = opposingAttorney.address1
                    dlg.m_ProSeInfo.address2 = opposingAttorney.address2
                    dlg.m_ProSeInfo.addressString = opposingAttorney.AddressString
                    dlg.m_ProSeInfo.city = opposingAttorney.city
                    dlg.m_ProSeInfo.state = opposingAttorney.state
                    dlg.m_ProSeInfo.stateFull = opposingAttorney.stateFull
                    dlg.m_ProSeInfo.zip = opposingAttorney.zip
                    dlg.m_ProSeInfo.phone = opposingAttorney.phone
                    dlg.m_ProSeInfo.fax = opposingAttorney.fax
                    dlg.m_ProSeInfo.email = opposingAttorney.email

                    dlg.txtOtherName.Text = opposingAttorney.fullName
                    dlg.txtOtherAddress.Text = opposingAttorney.AddressString
                    dlg.txtOtherPhone.Text = opposingAttorney.phone
                    dlg.txtOtherFax.Text = opposingAttorney.fax
                    dlg.txtOtherEmail.Text = opposingAttorney.email

                    dlg.optProSe.Checked = True

                ElseIf opposingAttorney.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(opposingAttorney.bboNum) Then
                    For Each att As Attorney In dlg.cmbMyAttorneys.Properties.Items
                        If att.bboNum = opposingAttorney.bboNum Then
                            dlg.cmbMyAttorneys.SelectedItem = att
                            Exit For
                        End If
                    Next
                    dlg.optMyAttorney.Checked = True

                ElseIf opposingAttorney.id = 0 Then
                    dlg.optNone.Checked = True
                Else
                    dlg.txtOtherBBO.Text = opposingAttorney.bboNum
                    dlg.txtOtherFirm.Text = opposingAttorney.firm
                    ' The address is kept in dlg.m_address, not only in the text box, because the
                    ' other-attorney branch after OK reads the address back from m_address.
                    dlg.m_address.address1 = opposingAttorney.address1
                    dlg.m_address.address2 = opposingAttorney.address2
                    dlg.m_address.city = opposingAttorney.city
                    dlg.m_address.zip = opposingAttorney.zip
                    dlg.m_address.state = opposingAttorney.state
                    dlg.m_address.stateFull = opposingAttorney.stateFull
                    dlg.m_address.addressString = opposingAttorney.AddressString

                    dlg.txtOtherName.Text = opposingAttorney.fullName
                    dlg.txtOtherAddress.Text = opposingAttorney.AddressString
                    dlg.txtOtherPhone.Text = opposingAttorney.phone
                    dlg.txtOtherFax.Text = opposingAttorney.fax
                    dlg.txtOtherEmail.Text = opposingAttorney.email

                    dlg.optOtherAttorney.Checked = True

                End If
            End If

            ' Only OK writes results back. Cancel leaves custom5 unchanged, apart from any
            ' Respondent default applied above.
            If dlg.ShowDialog = DialogResult.OK Then
                If dlg.optMyAttorney.Checked Then
                    ' When no Attorney object is selected, the link is cleared and a new empty
                    ' counsel object supplies the displayed name.
                    If dlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlg.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim att As Attorney = dlg.cmbMyAttorneys.SelectedItem
                        m_currentParty.custom5 = att.bboNum
                        ' Only fullName is set here, because this object is used just for the
                        ' txtAttorney display at the end. No counsel record is saved for firm
                        ' attorneys.
                        opposingAttorney.fullName = att.fullName
                    Else
                        opposingAttorney = New Divorce.Common.OpposingCounsel
                        m_currentParty.custom5 = String.Empty
                    End If

                ElseIf dlg.optOtherAttorney.Checked Then
                    ' The object loaded earlier is reused, so any id it carried stays on it when
                    ' Save runs. It is tied to the current party and case through client_id and
                    ' case_id.
                    opposingAttorney.fullName = dlg.txtOtherName.Text
                    opposingAttorney.bboNum = dlg.txtOtherBBO.Text
                    opposingAttorney.email = dlg.txtOtherEmail.Text
                    opposingAttorney.firm = dlg.txtOtherFirm.Text
                    opposingAttorney.address1 = dlg.m_address.address1
                    opposingAttorney.address2 = dlg.m_address.address2
                    opposingAttorney.city = dlg.m_address.city
                    opposingAttorney.zip = dlg.m_address.zip
                    opposingAttorney.state = dlg.m_address.state
                    opposingAttorney.stateFull = dlg.m_address.stateFull
                    opposingAttorney.phone = dlg.txtOtherPhone.Text
                    opposingAttorney.fax = dlg.txtOtherFax.Text
                    opposingAttorney.client_id = m_currentParty.id
                    opposingAttorney.case_id = m_case.index

                    ' If saving fails, the method exits at once, before custom5 is set and before
                    ' txtAttorney is refreshed.
                    Try
                        opposingAttorney.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    ' For this option custom5 gets the saved record's id, not a bboNum. The
                    ' IsAttorneyInMyFirm check at the top of this method tells the two formats
                    ' apart next time.
                    m_currentParty.custom5 = opposingAttorney.id

                ElseIf dlg.optProSe.Checked Then
                    ' The name and contact fields come from the text boxes, and the address comes
                    ' from m_ProSeInfo. bboNum and firm are blanked, and the empty firm is one of
                    ' the two conditions that makes this record load back as pro se.
                    opposingAttorney.fullName = dlg.txtOtherName.Text
                    opposingAttorney.bboNum = String.Empty
                    opposingAttorney.email = dlg.txtOtherEmail.Text
                    opposingAttorney.firm = String.Empty
                    opposingAttorney.address1 = dlg.m_ProSeInfo.address1
                    opposingAttorney.address2 = dlg.m_ProSeInfo.address2
                    opposingAttorney.city = dlg.m_ProSeInfo.city
                    opposingAttorney.zip = dlg.m_ProSeInfo.zip
                    opposingAttorney.state = dlg.m_ProSeInfo.state
                    opposingAttorney.stateFull = dlg.m_ProSeInfo.stateFull
                    opposingAttorney.phone = dlg.txtOtherPhone.Text
                    opposingAttorney.fax = dlg.txtOtherFax.Text
                    opposingAttorney.client_id = m_currentParty.id
                    opposingAttorney.case_id = m_case.index

                    Try
                        ' A failed save shows a message and leaves the party's custom5 as it was.
                        opposingAttorney.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    m_currentParty.custom5 = opposingAttorney.id

                ElseIf dlg.optNone.Checked Then
                    ' None clears the party's link. When this party holds the case's nmcPosition,
                    ' the case's ocReference is cleared as well.
                    opposingAttorney = New Divorce.Common.OpposingCounsel
                    m_currentParty.custom5 = String.Empty
                    If m_case.nmcPosition = m_currentParty.positionInCase Then m_case.ocReference = String.Empty
                End If
            End If
        End Using

        ' Shows the counsel name left by whichever branch ran, or the looked-up name if the dialog
        ' was cancelled.
        Me.txtAttorney.Text = opposingAttorney.fullName
    End Sub

    ''' <summary>
    ''' Replaces the current party with a blank one without a save prompt, so unsaved edits to the
    ''' previous party are dropped.
    ''' </summary>
    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        m_currentParty = New Divorce.Common.Party
        BindPartyFields()
        ShowParty()
    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected. After a single confirmation, each selected row whose
    ''' Tag is a Party is deleted in list order.
    ''' </summary>
    Private Sub DeleteParty()
        If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgConfirmDelete
            ' Switches the confirmation dialog to its multiple-item form when more than one row is
            ' selected.
            If lstParties.SelectedItems.Count > 1 Then dlg.multiItems(True)
            If dlg.ShowDialog = DialogResult.Yes Then
                For Each lvItem As ListViewItem In lstParties.SelectedItems
                    If TypeOf lvItem.Tag Is Divorce.Common.Party Then
                        ' On the first failed delete, the error is shown, the list is refreshed
                        ' and the loop stops. Earlier rows stay deleted and later rows are
                        ' skipped.
                        Try
                            CType(lvItem.Tag, Divorce.Common.Party).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                RefreshPartiesList()
            End If
        End Using
    End Sub

    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        SaveParty()
    End Sub

    ''' <summary>
    ''' Clicking the sorted column again flips the order. Clicking a new column changes only the
    ''' column and keeps the current order. For example, clicking column 2 while it is sorted
    ''' ascending gives descending, and then clicking column 3 sorts column 3 descending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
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

    ''' <summary>
    ''' F5 reloads the party list, and Delete goes through the same confirmation path as the delete
    ''' button.
    ''' </summary>
    Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    ''' <summary>
    ''' This event also fires when the selection is cleared, which the first check ignores. If the
    ''' user chooses Cancel at the save prompt, the previous party stays bound even though the list
    ''' selection has already moved.
    ''' </summary>
    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub
        If m_currentParty.hasChanged Then
            Dim result = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If result = Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' The selection is checked again because the prompt and SaveParty run between the first
        ' check and this point.
        If Me.lstParties.SelectedItems.Count > 0 Then
            ' The row's Tag object itself becomes the current party, so later edits change the
            ' object held by the list row.
            m_currentParty = lstParties.SelectedItems(0).Tag
            BindPartyFields()
            ShowParty()
        End If
    End Sub

    ''' <summary>
    ''' Checking the box fills in a birth parent automatically only when that combo has exactly one
    ''' candidate. With zero or several candidates, the choice is left to the user.
    ''' </summary>
    Private Sub chkCommonChild_CheckedChanged(sender As Object, e As EventArgs) Handles chkCommonChild.CheckedChanged
        If chkCommonChild.Checked Then
            If cmbBirthFather.Properties.Items.Count = 1 Then cmbBirthFather.SelectedItem = cmbBirthFather.Properties.Items(0)
            If cmbBirthMother.Properties.Items.Count = 1 Then cmbBirthMother.SelectedItem = cmbBirthMother.Properties.Items(0)
        End If
    End Sub

    Private Sub cmbBirthFather_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthFather.ButtonClick
        ' The clear button on each of these combos empties the selection, and the matching
        ' SelectedIndexChanged handler ignores a selection that is not a Party.
        If e.Button.Kind = ButtonPredefines.Delete Then cmbBirthFather.SelectedItem = Nothing
    End Sub

    Private Sub cmbBirthMother_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthMother.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then cmbBirthMother.SelectedItem = Nothing
    End Sub

    Private Sub txtChildAdoptedName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAdoptedName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Only a glyph button captioned "Edit..." opens the editor. Any other button on this field
        ' is ignored.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildAdoptedName()
        End If
    End Sub

    Private Sub txtChildAdoptedName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAdoptedName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildAdoptedName()
    End Sub

    Private Sub cmbSameAddressList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then cmbSameAddressList.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Copies the chosen party's address into the current child, but only when the formatted
    ''' address strings differ. County is not copied here, although the married and party handlers
    ''' below do copy it.
    ''' </summary>
    Private Sub cmbSameAddressList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressList.SelectedIndexChanged
        If TypeOf cmbSameAddressList.SelectedItem Is Party Then
            Dim p As Party = cmbSameAddressList.SelectedItem
            If p.AddressString <> m_currentChild.AddressString Then
                With m_currentChild
                    .address1 = p.address1
                    .address2 = p.address2
                    .city = p.city
                    .state = p.state
                    .stateFull = p.stateFull
                    .zip = p.zip
                End With
                Me.txtChildAddress.Text = m_currentChild.AddressString
            End If
        End If
    End Sub

    Private Sub cmbSameAddressMarriedList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressMarriedList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then cmbSameAddressMarriedList.SelectedItem = Nothing
    End Sub

    Private Sub cmbSameAddressPartyList_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressPartyList.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then cmbSameAddressPartyList.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Copies the chosen party's address, including county, into the case's married-last address
    ''' fields and refreshes the displayed string.
    ''' </summary>
    Private Sub cmbSameAddressMarriedList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressMarriedList.SelectedIndexChanged
        If TypeOf cmbSameAddressMarriedList.SelectedItem Is Party Then
            Dim p As Party = cmbSameAddressMarriedList.SelectedItem
            If p.AddressString <> m_case.MarriedAddressString Then
                With m_case
                    .marriedAddress1 = p.address1
                    .marriedAddress2 = p.address2
                    .marriedCity = p.city
                    .marriedState = p.state
                    .marriedStateFull = p.stateFull
                    .marriedCounty = p.county
                    .marriedZip = p.zip
                End With
                Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen party's address, including county, into the current party and refreshes
    ''' the address box.
    ''' </summary>
    Private Sub cmbSameAddressPartyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSameAddressPartyList.SelectedIndexChanged
        If TypeOf cmbSameAddressPartyList.SelectedItem Is Party Then
            Dim p As Party = cmbSameAddressPartyList.SelectedItem
            If p.AddressString <> m_currentParty.AddressString Then
                With m_currentParty
                    .address1 = p.address1
                    .address2 = p.address2
                    .city = p.city
                    .state = p.state
                    .stateFull = p.stateFull
                    .county = p.county
                    .zip = p.zip
                End With
                Me.txtAddress.Text = m_currentParty.AddressString
            End If
        End If
    End Sub

    Private Sub optRespondent_CheckedChanged(sender As Object, e As EventArgs) Handles optRespondent.CheckedChanged
        ' For an unsaved party, the case attorney is suggested when the client is the Respondent.
        ' This handler runs on both checking and unchecking, so it also tests this option's state.
        If m_case.clientPosition = "Respondent" And optRespondent.Checked And m_currentParty.id = 0 Then
            ' The suggestion applies only when the case attorney combo holds an Attorney. It
            ' stores that attorney's bboNum, the same format EditAttorney uses for firm attorneys.
            If TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
                Dim att As Attorney = cmbCaseAttorney.SelectedItem
                m_currentParty.custom5 = att.bboNum
                Me.txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        Else
            ' In every other case, an unsaved party's link and display are cleared. A saved
            ' party's attorney is never changed here.
            If m_currentParty.id = 0 Then m_currentParty.custom5 = String.Empty
            If m_currentParty.id = 0 Then Me.txtAttorney.Text = String.Empty
        End If
    End Sub

    Private Sub optPetitioner_CheckedChanged(sender As Object, e As EventArgs) Handles optPetitioner.CheckedChanged
        ' Mirrors the Respondent handler: an unsaved party gets the case attorney when the client
        ' is the Petitioner and this option is being checked. Otherwise an unsaved party's
        ' attorney link is cleared.
        If m_case.clientPosition = "Petitioner" And optPetitioner.Checked And m_currentParty.id = 0 Then
            If TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
                Dim att As Attorney = cmbCaseAttorney.SelectedItem
                m_currentParty.custom5 = att.bboNum
                Me.txtAttorney.Text = m_currentParty.AttorneyDisplayName
            End If
        Else
            If m_currentParty.id = 0 Then m_currentParty.custom5 = String.Empty
            If m_currentParty.id = 0 Then Me.txtAttorney.Text = String.Empty
        End If
    End Sub

End Class
