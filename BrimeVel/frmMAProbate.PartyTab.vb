' Implements the party tab of the probate form: dialogs edit the current party's name and
' attorney, the parties list view is sorted, deleted from and selected from, and the party panel
' reacts to its controls. All of it works on the shared m_currentParty. Selecting a list row, a
' name combo item, a chosen common party or a cleared record replaces m_currentParty, then calls
' BindPartyFields and ShowParty in that order. EditAttorney loads the attorney linked by the
' party's aRef, preselects a dialog option from that record, and on OK saves a record and writes
' its id back into aRef.
Imports DevExpress.XtraEditors

Partial Public Class frmMAProbate
    Inherits DevExpress.XtraEditors.XtraForm


#Region "    Party Tab"


#Region "  Edit Details"


    ''' <summary>
    ''' Builds the dialog's pro se defaults from the party, then classifies any linked attorney into
    ''' one of four options. After OK, the My, Other and Pro Se paths fill the same attorney object,
    ''' tag it with the party and case, save it and link it through aRef. The None path and an empty
    ''' My selection unlink it by setting aRef to 0.
    ''' </summary>
    Private Sub EditAttorney()
        Dim attorney As New BranoBexDB.Probate.Common.Attorney
        Using dlg As New dlgPartyAttorney
            'default the "pro se" listing to information from the party
            With m_currentParty
                ' For example, a party whose fml is "John Q Smith" gets the default name "John Q
                ' Smith, Pro Se", which is the shape the test below recognises when the record is
                ' loaded again.
                dlg.m_ProSeInfo.name = .fml & ", Pro Se"
                dlg.m_ProSeInfo.address1 = .address1
                dlg.m_ProSeInfo.address2 = .address2
                dlg.m_ProSeInfo.addressString = .AddressString
                dlg.m_ProSeInfo.city = .city
                dlg.m_ProSeInfo.state = .state
                dlg.m_ProSeInfo.stateFull = .stateFull
                dlg.m_ProSeInfo.zip = .zip
                dlg.m_ProSeInfo.phone = .phone
            End With


            ' With an empty attorney box nothing is loaded, so attorney stays a new blank record
            ' and this code presets none of the dialog's options.
            If txtAttorney.Text.Length > 0 Then
                attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(m_currentParty.aRef)

                ' A loaded record with id 0 is treated as no attorney and presets the None option.
                If attorney.id = 0 Then
                    dlg.optNone.Checked = True
                ElseIf attorney.fullName.Contains(m_currentParty.fml) And attorney.firmName.Length = 0 Then
                    With dlg.m_ProSeInfo
                        .name = attorney.fullName
                        .address1 = attorney.address1
                        .address2 = attorney.address2
                        .addressString = attorney.AddressString
                        .city = attorney.city
                        .state = attorney.state
                        .stateFull = attorney.stateFull
                        .zip = attorney.zip
                        .phone = attorney.phone
                        .fax = attorney.fax
                        .email = attorney.email
                    End With
                    dlg.txtOtherName.Text = attorney.fullName
                    dlg.txtOtherAddress.Text = attorney.AddressString
                    dlg.txtOtherPhone.Text = attorney.phone
                    dlg.txtOtherFax.Text = attorney.fax
                    dlg.txtOtherEmail.Text = attorney.email
                    dlg.optProSe.Checked = True
                ElseIf attorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(attorney.bboNum) Then
                    ' The combo holds BranoBexDB.Attorney items while the loaded record is a
                    ' Probate attorney, so the match is made on BBO number rather than on the
                    ' object.
                    For Each x As BranoBexDB.Attorney In dlg.cmbMyAttorneys.Properties.Items
                        ' When no combo item has a matching BBO number, the combo keeps whatever
                        ' selection it had, but the My Attorney option is still checked.
                        If x.bboNum = attorney.bboNum Then
                            dlg.cmbMyAttorneys.SelectedItem = x
                            Exit For
                        End If
                    Next
                    dlg.optMyAttorney.Checked = True
                Else
                    ' Any remaining record is shown as an outside attorney. Its address goes into
                    ' the dialog's m_address, not into the pro se info.
                    dlg.txtOtherBBO.Text = attorney.bboNum
                    dlg.txtOtherFirm.Text = attorney.firmName
                    With dlg.m_address
                        .address1 = attorney.address1
                        .address2 = attorney.address2
                        .city = attorney.city
                        .zip = attorney.zip
                        .state = attorney.state
                        .stateFull = attorney.stateFull
                        .addressString = attorney.AddressString
                    End With
                    dlg.txtOtherName.Text = attorney.fullName
                    dlg.txtOtherAddress.Text = attorney.AddressString
                    dlg.txtOtherPhone.Text = attorney.phone
                    dlg.txtOtherFax.Text = attorney.fax
                    dlg.txtOtherEmail.Text = attorney.email
                    dlg.optOtherAttorney.Checked = True
                End If
            End If


            ' If the dialog is cancelled, aRef is left alone, and the text box is refilled at the
            ' end from the loaded record's name, which is blank when nothing was loaded.
            If dlg.ShowDialog() = DialogResult.OK Then

                If dlg.optMyAttorney.Checked Then
                    ' A save happens only when the selection really is a BranoBexDB.Attorney.
                    ' Otherwise the path behaves like None: it clears aRef and blanks the text
                    ' box.
                    If dlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim myAttorney As BranoBexDB.Attorney = DirectCast(dlg.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                        attorney.fullName = myAttorney.fullName
                        attorney.bboNum = myAttorney.bboNum
                        attorney.email = myAttorney.email
                        ' Name, BBO number and email come from the chosen attorney, while the firm
                        ' name, address, phone and fax all come from the single firm record
                        ' returned by GetFirm.
                        attorney.firmName = firm.name
                        attorney.address1 = firm.address1
                        attorney.address2 = firm.address2
                        attorney.city = firm.city
                        attorney.zip = firm.zip
                        attorney.state = firm.state
                        attorney.stateFull = firm.stateFull
                        attorney.phone = firm.phone
                        attorney.fax = firm.fax

                        ' Every saving path sets client_id and case_id, so the stored record
                        ' belongs to this party in this case.
                        attorney.client_id = m_currentParty.id
                        attorney.case_id = m_case.index
                        Try
                            attorney.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Leaving here skips the last line of the method, so both aRef and the
                            ' attorney text box keep their earlier values after a failed save.
                            Exit Sub
                        End Try
                        ' The id is read only after Save succeeds, so aRef points at the record
                        ' that was just saved.
                        m_currentParty.aRef = attorney.id
                    Else
                        ' Swapping in a blank record makes the last line of the method clear the
                        ' attorney text box.
                        attorney = New BranoBexDB.Probate.Common.Attorney
                        m_currentParty.aRef = 0
                    End If

                ElseIf dlg.optOtherAttorney.Checked Then
                    attorney.fullName = dlg.txtOtherName.Text
                    attorney.bboNum = dlg.txtOtherBBO.Text
                    attorney.email = dlg.txtOtherEmail.Text
                    attorney.firmName = dlg.txtOtherFirm.Text
                    attorney.address1 = dlg.m_address.address1
                    attorney.address2 = dlg.m_address.address2
                    attorney.city = dlg.m_address.city
                    attorney.zip = dlg.m_address.zip
                    attorney.state = dlg.m_address.state
                    attorney.stateFull = dlg.m_address.stateFull
                    attorney.phone = dlg.txtOtherPhone.Text
                    attorney.fax = dlg.txtOtherFax.Text

                    attorney.client_id = m_currentParty.id
                    attorney.case_id = m_case.index
                    Try
                        attorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aRef = attorney.id

                ElseIf dlg.optProSe.Checked Then
                    ' The pro se name, phone, fax and email are read from the Other text boxes,
                    ' which the load step fills for pro se records, and the address is read from
                    ' m_ProSeInfo. Blanking the BBO number and firm lets the record pass the pro
                    ' se test next time, provided its name still contains the party's fml.
                    attorney.fullName = dlg.txtOtherName.Text
                    attorney.bboNum = String.Empty
                    attorney.email = dlg.txtOtherEmail.Text
                    attorney.firmName = String.Empty
                    attorney.address1 = dlg.m_ProSeInfo.address1
                    attorney.address2 = dlg.m_ProSeInfo.address2
                    attorney.city = dlg.m_ProSeInfo.city
                    attorney.zip = dlg.m_ProSeInfo.zip
                    attorney.state = dlg.m_ProSeInfo.state
                    attorney.stateFull = dlg.m_ProSeInfo.stateFull
                    attorney.phone = dlg.txtOtherPhone.Text
                    attorney.fax = dlg.txtOtherFax.Text

                    attorney.client_id = m_currentParty.id
                    attorney.case_id = m_case.index
                    Try
                        attorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aRef = attorney.id

                ElseIf dlg.optNone.Checked Then
                    attorney = New BranoBexDB.Probate.Common.Attorney
                    m_currentParty.aRef = 0
                End If

            End If
        End Using

        ' The text shows the name of whichever record the chosen path left in attorney, or an
        ' empty string for a new blank record.
        txtAttorney.Text = attorney.fullName
    End Sub

    ''' <summary>
    ''' Name parts are written back only on OK. The combo text is refreshed from fml either way, so
    ''' a cancelled edit still resyncs the displayed name.
    ''' </summary>
    Private Sub EditName()

        Using dlg As New dlgName
            dlg.txtFirstName.Text = m_currentParty.firstName
            dlg.txtMiddleName.Text = m_currentParty.middleName
            dlg.txtLastName.Text = m_currentParty.lastName


            If dlg.ShowDialog = DialogResult.OK Then
                m_currentParty.firstName = dlg.txtFirstName.Text
                m_currentParty.middleName = dlg.txtMiddleName.Text
                m_currentParty.lastName = dlg.txtLastName.Text
            End If
        End Using

        cmbName.Text = m_currentParty.fml

    End Sub


#End Region


#Region "  ListView"


    Private Sub txtAttorney_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditAttorney()
    End Sub


    ''' <summary>
    ''' The first click on a column sorts it ascending, and each further click on that same column
    ''' flips the order. For example, clicking column 2 three times gives ascending, then
    ''' descending, then ascending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Determine whether the column is the same as the last column clicked.
        If myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (myListViewSorter.Order = SortOrder.Ascending) Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            myListViewSorter.SortColumn = e.Column
            myListViewSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstParties.Sort()

    End Sub

    Private Sub btnSaveParty_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        SaveParty()
    End Sub

    ''' <summary>
    ''' Each selected row whose Tag is a Person is deleted, and rows with other tags are skipped.
    ''' The first failed delete stops the loop, so rows already deleted stay deleted and later rows
    ''' are left untouched.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Exit Sub


        Using dlg As New dlgConfirmDelete
            ' With more than one row selected, the confirmation dialog is switched to its
            ' multi-item form.
            If lstParties.SelectedItems.Count > 1 Then dlg.multiItems(True)
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                For Each i As ListViewItem In lstParties.SelectedItems
                    If TypeOf i.Tag Is BranoBexDB.Probate.Common.Person Then
                        Try
                            DirectCast(i.Tag, BranoBexDB.Probate.Common.Person).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' The list is refreshed on failure as well, so it reflects the deletes
                            ' that did succeed before the error.
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                RefreshPartiesList()
            End If
        End Using

    End Sub

    Private Sub btnDeleteParty_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        DeleteParty()
    End Sub


#End Region


#Region "  Party Panel"


    Private Sub cmbName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Both buttons are Glyph buttons, so they are told apart by caption and image. Because the
        ' caption is checked first, a button captioned "Edit..." opens the name editor even if it
        ' also has an image.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog = DialogResult.OK Then
                    If TypeOf dlg.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' The chosen common party is converted to the runtime type of the current
                        ' party and becomes the current party. This path passes False to
                        ' ShowParty, while the list, combo and clear paths pass True.
                        m_currentParty = DirectCast(DirectCast(dlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), BranoBexDB.Probate.Common.Person)
                        BindPartyFields()
                        ShowParty(False)
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub cmbName_DoubleClick(sender As Object, e As System.EventArgs) Handles cmbName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditAttorney()
    End Sub


    Private Sub lstParties_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        ' Delete removes the selected parties and F5 reloads the list; all other keys are ignored.
        If e.KeyCode = Keys.Delete Then
            DeleteParty()
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstParties.SelectedIndexChanged
        If lstParties.SelectedItems.Count = 0 Then Exit Sub


        ' The save prompt appears only when the current party reports changes. Cancel exits
        ' without loading the new row and without restoring the previous list selection.
        If m_currentParty.hasChanged Then
            Dim saveChangesResponse As Windows.Forms.DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If saveChangesResponse = DialogResult.Cancel Then
                Exit Sub
            ElseIf saveChangesResponse = DialogResult.Yes Then
                SaveParty()
            End If
        End If


        ' The selection is checked again after the prompt and the optional SaveParty call, before
        ' item 0 is indexed.
        If lstParties.SelectedItems.Count <= 0 Then Exit Sub

        ' With several rows selected, only the first selected row becomes the current party.
        m_currentParty = DirectCast(lstParties.SelectedItems(0).Tag, BranoBexDB.Probate.Common.Person)

        BindPartyFields()


        ShowParty(True)
    End Sub


    Private Sub btnClearFields_Click(sender As System.Object, e As System.EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' A new blank Person replaces the current party directly, without the unsaved-changes
        ' prompt that list selection shows.
        m_currentParty = New BranoBexDB.Probate.Common.Person

        BindPartyFields()


        ShowParty(True)

    End Sub


    Private Sub cmbName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbName.SelectedIndexChanged
        ' Items that are not a Person, including a missing selection, are ignored before anything
        ' is logged, so only real party picks replace the current party.
        If cmbName.SelectedItem Is Nothing OrElse Not TypeOf cmbName.SelectedItem Is BranoBexDB.Probate.Common.Person Then Exit Sub
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        m_currentParty = DirectCast(cmbName.SelectedItem, BranoBexDB.Probate.Common.Person)


        BindPartyFields()

        ShowParty(True)
    End Sub


    Private Sub txtDomiciledAt_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles txtDomiciledAt.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditDomiciledAddress()
    End Sub

    Private Sub cmbPartyTypes_EditValueChanged(sender As Object, e As EventArgs) Handles cmbPartyTypes.EditValueChanged
        ' Every item is scanned, but only the one described as "Decedent" has an effect. Its
        ' checked state shows or hides the decedent dates group, the domicile address, the
        ' same-domicile checkbox and the aliases, all together.
        For Each item As Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
            If item.Description = "Decedent" Then
                If item.CheckState = CheckState.Checked Then
                    DecedentDatesGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    DomiciledAtLayoutItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    DomicileSameControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                    AliasesControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Else
                    DecedentDatesGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    DomiciledAtLayoutItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    DomicileSameControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                    AliasesControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                End If
            End If

        Next
    End Sub

    Private Sub chkDomicileSame_CheckedChanged(sender As Object, e As EventArgs) Handles chkDomicileSame.CheckedChanged
        ' Checking the box copies the residential address, county included, into the domicile
        ' fields and shows the resulting domicile string. Unchecking it leaves the copied values
        ' in place.
        If chkDomicileSame.CheckState = CheckState.Checked Then
            With m_currentParty
                .domAddress1 = .address1
                .domAddress2 = .address2
                .domCity = .city
                .domState = .state
                .domStateFull = .stateFull
                .domCounty = .county
                .domZip = .zip
                txtDomiciledAt.Text = .DomAddressString
            End With
        End If
    End Sub

#End Region


#End Region

End Class
