' Handles the party and attorney section of the divorce case form. It covers choosing counsel for
' a party; deleting, saving, sorting and switching parties in the list; and copying addresses
' between parties, the current child and the marriage. Each handler works on the shared
' m_currentParty, m_currentChild and m_case objects and writes the result back into the matching
' text box. A party's custom5 holds its counsel reference, and EditAttorney,
' optDefendant_CheckedChanged and optPlaintiff_CheckedChanged all read or write it. Switching the
' selected party asks about pending changes before BindPartyFields and ShowParty load the new one.
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common

Partial Public Class frmSCDivorce
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Preloads dlgPartyAttorney from the current party's custom5, shows it, and writes the chosen
	''' counsel back into custom5 and txtAttorney. Preloading runs only when txtAttorney already
	''' shows a name. Otherwise the dialog opens with no option set here, and l_opposingCounsel
	''' stays a fresh object.
	''' </summary>
	Private Sub EditAttorney()

		Dim l_opposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
		Dim l_savedCustom5 As String = m_currentParty.custom5

		Using l_dlg As New dlgPartyAttorney()

			'get the client info
			With m_currentParty
				' The pro se defaults come from the party itself, with ", Pro Se" appended to the
				' name, so "Jane Doe" becomes "Jane Doe, Pro Se". A saved pro se record can
				' replace these defaults below.
				l_dlg.m_ProSeInfo.name = .fullName & ", Pro Se"
				l_dlg.m_ProSeInfo.address1 = .address1
				l_dlg.m_ProSeInfo.address2 = .address2
				l_dlg.m_ProSeInfo.addressString = .AddressString
				l_dlg.m_ProSeInfo.city = .city
				l_dlg.m_ProSeInfo.state = .state
				l_dlg.m_ProSeInfo.stateFull = .stateFull
				l_dlg.m_ProSeInfo.zip = .zip
				l_dlg.m_ProSeInfo.phone = .phone
				l_dlg.m_ProSeInfo.fax = .fax
				l_dlg.m_ProSeInfo.email = .email
			End With

			'check to see if we already have an attorney saved for this party
			If Me.txtAttorney.Text.Length > 0 Then

				' custom5 is read two ways: as a firm attorney's bboNum when IsAttorneyInMyFirm
				' accepts it, and otherwise as the key passed to GetOpposingCounsel. For a firm
				' attorney only the name, bboNum and email are copied, so the address fields keep
				' the new object's values.
				If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) = True Then
					'its one of our attorneys
					Dim l_ourAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_currentParty.custom5)
					l_opposingCounsel.fullName = l_ourAttorney.fullName
					l_opposingCounsel.bboNum = l_ourAttorney.bboNum
					l_opposingCounsel.email = l_ourAttorney.email

				Else
					'its an outside attorney...or a Pro Se Conflict
					l_opposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)

				End If

				' With no counsel or firm attorney found, our client as Defendant and this party on
				' the Defendant side, this falls back to the case's attorney of record. custom5 is rewritten
				' before the dialog opens and restored if the dialog is cancelled.
				If l_opposingCounsel.id = 0 AndAlso m_case.clientPosition = "Defendant" AndAlso Me.optDefendant.Checked AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
					'there is no attorney, check for attorney of record
					Dim l_aor As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
					l_opposingCounsel.fullName = l_aor.fullName
					l_opposingCounsel.bboNum = l_aor.bboNum
					l_opposingCounsel.email = l_aor.email
					m_currentParty.custom5 = l_opposingCounsel.bboNum
				End If


				' The branches are tried in order, so a record whose fullName contains the party's
				' fullName and whose firm is empty counts as pro se even if it has a bboNum. For
				' example, party "Jane Doe" with record "Jane Doe, Pro Se" and no firm selects
				' optProSe. The dialog then shows the saved pro se address instead of the party's
				' own.
				If l_opposingCounsel.fullName.Contains(m_currentParty.fullName) And _
					l_opposingCounsel.firm.Length = 0 Then
					l_dlg.m_ProSeInfo.name = l_opposingCounsel.fullName
					l_dlg.m_ProSeInfo.address1 = l_opposingCounsel.address1
					l_dlg.m_ProSeInfo.address2 = l_opposingCounsel.address2
					l_dlg.m_ProSeInfo.addressString = l_opposingCounsel.AddressString
					l_dlg.m_ProSeInfo.city = l_opposingCounsel.city
					l_dlg.m_ProSeInfo.state = l_opposingCounsel.state
					l_dlg.m_ProSeInfo.stateFull = l_opposingCounsel.stateFull
					l_dlg.m_ProSeInfo.zip = l_opposingCounsel.zip
					l_dlg.m_ProSeInfo.phone = l_opposingCounsel.phone
					l_dlg.m_ProSeInfo.fax = l_opposingCounsel.fax
					l_dlg.m_ProSeInfo.email = l_opposingCounsel.email
					l_dlg.txtOtherName.Text = l_opposingCounsel.fullName
					l_dlg.txtOtherAddress.Text = l_opposingCounsel.AddressString
					l_dlg.txtOtherPhone.Text = l_opposingCounsel.phone
					l_dlg.txtOtherFax.Text = l_opposingCounsel.fax
					l_dlg.txtOtherEmail.Text = l_opposingCounsel.email

					l_dlg.optProSe.Checked = True

				ElseIf l_opposingCounsel.bboNum.Length > 0 And _
				BranoBexDB.Attorney.IsAttorneyInMyFirm(l_opposingCounsel.bboNum) = True Then
					'this is one of our attorneys
					For Each l_Attorney As BranoBexDB.Attorney In l_dlg.cmbMyAttorneys.Properties.Items
						' The firm attorney is matched by bboNum against the dialog's own combo
						' items. If nothing matches, optMyAttorney is still checked, but with no
						' selection.
						If l_Attorney.bboNum = l_opposingCounsel.bboNum Then
							l_dlg.cmbMyAttorneys.SelectedItem = l_Attorney
							Exit For
						End If
					Next
					l_dlg.optMyAttorney.Checked = True
				ElseIf l_opposingCounsel.id = 0 Then
					' A lookup that found no record and got no fallback, leaving id at 0, opens
					' the dialog with optNone.
					l_dlg.optNone.Checked = True
				Else
					'fill by the saved info
					l_dlg.txtOtherBBO.Text = l_opposingCounsel.bboNum
					l_dlg.txtOtherFirm.Text = l_opposingCounsel.firm

					' On OK the outside attorney's address is read back from m_address, not from
					' txtOtherAddress, so both must be filled here.
					l_dlg.m_address.address1 = l_opposingCounsel.address1
					l_dlg.m_address.address2 = l_opposingCounsel.address2
					l_dlg.m_address.city = l_opposingCounsel.city
					l_dlg.m_address.zip = l_opposingCounsel.zip
					l_dlg.m_address.state = l_opposingCounsel.state
					l_dlg.m_address.stateFull = l_opposingCounsel.stateFull
					l_dlg.m_address.addressString = l_opposingCounsel.AddressString

					l_dlg.txtOtherName.Text = l_opposingCounsel.fullName
					l_dlg.txtOtherAddress.Text = l_opposingCounsel.AddressString
					l_dlg.txtOtherPhone.Text = l_opposingCounsel.phone
					l_dlg.txtOtherFax.Text = l_opposingCounsel.fax
					l_dlg.txtOtherEmail.Text = l_opposingCounsel.email

					l_dlg.optOtherAttorney.Checked = True
				End If

			End If

			' Only OK applies changes. On Cancel the party keeps its custom5, and the fallback
			' above is undone.
			If l_dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

				' The checked option decides what custom5 stores. It gets a bboNum for a firm
				' attorney, the saved record's id for outside or pro se counsel, or an empty
				' string for none.
				If l_dlg.optMyAttorney.Checked = True Then
					'get the attorney
					If Not l_dlg.cmbMyAttorneys.SelectedItem Is Nothing And _
						TypeOf l_dlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
						Dim l_attorney As BranoBexDB.Attorney = CType(l_dlg.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
						m_currentParty.custom5 = l_attorney.bboNum
						' Only fullName is set because it feeds txtAttorney at the end. No counsel
						' record is saved for a firm attorney.
						l_opposingCounsel.fullName = l_attorney.fullName
					Else
						' With optMyAttorney checked but no attorney picked, the party ends up
						' with no counsel. This matches optNone, except that ocReference is left
						' alone.
						l_opposingCounsel = New Divorce.Common.OpposingCounsel()
						m_currentParty.custom5 = String.Empty
					End If

				ElseIf l_dlg.optOtherAttorney.Checked = True Then
					l_opposingCounsel.fullName = l_dlg.txtOtherName.Text
					l_opposingCounsel.bboNum = l_dlg.txtOtherBBO.Text
					l_opposingCounsel.email = l_dlg.txtOtherEmail.Text
					l_opposingCounsel.firm = l_dlg.txtOtherFirm.Text
					l_opposingCounsel.address1 = l_dlg.m_address.address1
					l_opposingCounsel.address2 = l_dlg.m_address.address2
					l_opposingCounsel.city = l_dlg.m_address.city
					l_opposingCounsel.zip = l_dlg.m_address.zip
					l_opposingCounsel.state = l_dlg.m_address.state
					l_opposingCounsel.stateFull = l_dlg.m_address.stateFull
					l_opposingCounsel.phone = l_dlg.txtOtherPhone.Text
					l_opposingCounsel.fax = l_dlg.txtOtherFax.Text
					l_opposingCounsel.client_id = m_currentParty.id
					l_opposingCounsel.case_id = m_case.index

					' A failed save is reported and not rethrown, and the method returns before
					' custom5 is assigned from id below.
					Try
						l_opposingCounsel.Save()
					Catch ex As Exception
						DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End Try

					' custom5 takes the id the record has after Save, converted to a string. The
					' next EditAttorney call passes it to GetOpposingCounsel.
					m_currentParty.custom5 = l_opposingCounsel.id

				ElseIf l_dlg.optProSe.Checked = True Then
					' Pro se keeps the typed name, phone, fax and email, but takes the address
					' from m_ProSeInfo. It blanks bboNum and firm, so the next preload lands in
					' the pro se branch again while the name still contains the party's name.
					l_opposingCounsel.fullName = l_dlg.txtOtherName.Text
					l_opposingCounsel.bboNum = String.Empty
					l_opposingCounsel.email = l_dlg.txtOtherEmail.Text
					l_opposingCounsel.firm = String.Empty
					l_opposingCounsel.address1 = l_dlg.m_ProSeInfo.address1
					l_opposingCounsel.address2 = l_dlg.m_ProSeInfo.address2
					l_opposingCounsel.city = l_dlg.m_ProSeInfo.city
					l_opposingCounsel.zip = l_dlg.m_ProSeInfo.zip
					l_opposingCounsel.state = l_dlg.m_ProSeInfo.state
					l_opposingCounsel.stateFull = l_dlg.m_ProSeInfo.stateFull
					l_opposingCounsel.phone = l_dlg.txtOtherPhone.Text
					l_opposingCounsel.fax = l_dlg.txtOtherFax.Text
					l_opposingCounsel.client_id = m_currentParty.id
					l_opposingCounsel.case_id = m_case.index

					Try
						l_opposingCounsel.Save()
					Catch ex As Exception
						DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End Try

					m_currentParty.custom5 = l_opposingCounsel.id

				ElseIf l_dlg.optNone.Checked = True Then
					l_opposingCounsel = New Divorce.Common.OpposingCounsel()
					m_currentParty.custom5 = String.Empty
					' The case's ocReference is cleared only when this party's positionInCase
					' equals the case's nmcPosition.
					If m_case.nmcPosition = m_currentParty.positionInCase Then
						m_case.ocReference = String.Empty
					End If
				End If

			Else
				m_currentParty.custom5 = l_savedCustom5
			End If

		End Using

		' This also runs after Cancel, showing the name found during preloading. After a failed
		' save the method has already returned, so the box is left unchanged.
		Me.txtAttorney.Text = l_opposingCounsel.fullName

	End Sub
	Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		' Replaces the current party with a new Party, then rebinds and redisplays the fields.
		' Nothing is deleted or saved.
		m_currentParty = New Divorce.Common.Party
		BindPartyFields()
		ShowParty()
	End Sub


	Private Sub btnDeleteParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteParty.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		DeleteParty()
	End Sub
	''' <summary>
	''' After one confirmation, deletes every selected list item whose Tag is a Party and skips any
	''' other item. On the first failed Delete it reports the error, refreshes and stops. Parties
	''' deleted earlier in the loop stay deleted, and later ones are not tried.
	''' </summary>
	Private Sub DeleteParty()

		If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub

		Using l_dlg As New dlgConfirmDelete
			' multiItems(True) is set before the dialog is shown, whenever more than one item is
			' selected.
			If Me.lstParties.SelectedItems.Count > 1 Then l_dlg.multiItems(True)
			If l_dlg.ShowDialog = Windows.Forms.DialogResult.Yes Then
				For Each l_Item As ListViewItem In Me.lstParties.SelectedItems
					If TypeOf l_Item.Tag Is Divorce.Common.Party Then
						Try
							CType(l_Item.Tag, Divorce.Common.Party).Delete()
						Catch ex As Exception
							DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbNewLine & vbNewLine & _
																 ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
							RefreshPartiesList()
							Exit Sub
						End Try
					End If
				Next

				' Refreshes once after the loop so the list drops the deleted rows.
				RefreshPartiesList()

			End If
		End Using

	End Sub
	Private Sub btnSaveParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveParty.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		SaveParty()

	End Sub
	Private Sub lstParties_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		' Clicking the column already sorted flips the order. Clicking another column keeps the
		' current order and changes only the column. For example, if the list is sorted ascending
		' on column 0, clicking column 2 sorts it ascending and a second click sorts it
		' descending.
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

		' F5 reloads the list, and Delete runs the same confirmed delete as the button.
		If e.KeyCode = Keys.F5 Then
			RefreshPartiesList()
		ElseIf e.KeyCode = Keys.Delete Then
			DeleteParty()
		End If

	End Sub

	Private Sub lstParties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
		' The event also fires when the selection is cleared, so an empty selection is ignored and
		' the current party stays loaded.
		If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub

		If m_currentParty.hasChanged Then
			Dim l_msgResult As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", _
																							   "Save Changes?", MessageBoxButtons.YesNoCancel, _
																							   MessageBoxIcon.Question)
			' Cancel leaves m_currentParty and the fields as they were. No falls straight through
			' and loads the newly selected party.
			If l_msgResult = Windows.Forms.DialogResult.Cancel Then
				Exit Sub
			ElseIf l_msgResult = Windows.Forms.DialogResult.Yes Then
				SaveParty()
			End If
		End If

		' The selection is checked again because SaveParty may run in between. Only the first
		' selected item is loaded.
		If Me.lstParties.SelectedItems.Count > 0 Then
			m_currentParty = CType(Me.lstParties.SelectedItems(0).Tag, Divorce.Common.Party)

			BindPartyFields()

			ShowParty()

		End If
	End Sub

	Private Sub chkCommonChild_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCommonChild.CheckedChanged
		If Me.chkCommonChild.Checked Then

			' A birth parent is preselected only when its combo has exactly one candidate. With
			' two or more, the choice is left to the user.
			If Me.cmbBirthFather.Properties.Items.Count = 1 Then Me.cmbBirthFather.SelectedItem = Me.cmbBirthFather.Properties.Items(0)
			If Me.cmbBirthMother.Properties.Items.Count = 1 Then Me.cmbBirthMother.SelectedItem = Me.cmbBirthMother.Properties.Items(0)

		End If
	End Sub
	Private Sub cmbBirthFather_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthFather.ButtonClick
		' The Right-kind button clears the selection, and other buttons are ignored. The same
		' pattern is used by the other combo ButtonClick handlers below.
		If e.Button.Kind = ButtonPredefines.Right Then Me.cmbBirthFather.SelectedItem = Nothing
	End Sub

	Private Sub cmbBirthMother_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbBirthMother.ButtonClick
		If e.Button.Kind = ButtonPredefines.Right Then Me.cmbBirthMother.SelectedItem = Nothing
	End Sub

	Private Sub txtChildAdoptedName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAdoptedName.ButtonClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		' Only the glyph button captioned "Edit..." opens the editor. Any other glyph button on
		' this edit does nothing here.
		If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
			EditChildAdoptedName()
		End If
	End Sub

	Private Sub txtChildAdoptedName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChildAdoptedName.DoubleClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)

		EditChildAdoptedName()
	End Sub

	Private Sub cmbSameAddressList_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressList.ButtonClick
		If e.Button.Kind = ButtonPredefines.Right Then Me.cmbSameAddressList.SelectedItem = Nothing
	End Sub

	Private Sub cmbSameAddressList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSameAddressList.SelectedIndexChanged
		' Copies the chosen party's address lines, city, state, stateFull and zip into the current
		' child, but not county. The copy is skipped when AddressString already matches, so
		' picking a party who lives at the child's address changes nothing.
		If TypeOf Me.cmbSameAddressList.SelectedItem Is Divorce.Common.Party Then
			Dim l_otherParty As Divorce.Common.Party = CType(Me.cmbSameAddressList.SelectedItem, Divorce.Common.Party)
			If l_otherParty.AddressString <> m_currentChild.AddressString Then

				With m_currentChild
					.address1 = l_otherParty.address1
					.address2 = l_otherParty.address2
					.city = l_otherParty.city
					.state = l_otherParty.state
					.stateFull = l_otherParty.stateFull
					.zip = l_otherParty.zip
				End With

				Me.txtChildAddress.Text = m_currentChild.AddressString
			End If
		End If
	End Sub

	Private Sub cmbSameAddressMarriedList_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressMarriedList.ButtonClick
		If e.Button.Kind = ButtonPredefines.Right Then Me.cmbSameAddressMarriedList.SelectedItem = Nothing

	End Sub

	Private Sub cmbSameAddressPartyList_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbSameAddressPartyList.ButtonClick
		If e.Button.Kind = ButtonPredefines.Right Then Me.cmbSameAddressPartyList.SelectedItem = Nothing
	End Sub

	Private Sub cmbSameAddressMarriedList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSameAddressMarriedList.SelectedIndexChanged
		If TypeOf Me.cmbSameAddressMarriedList.SelectedItem Is Divorce.Common.Party Then
			Dim l_otherParty As Divorce.Common.Party = CType(Me.cmbSameAddressMarriedList.SelectedItem, Divorce.Common.Party)

			' Unlike the child copy, this fills the case's married address and includes county.
			If l_otherParty.AddressString <> m_case.MarriedAddressString Then

				With m_case
					.marriedAddress1 = l_otherParty.address1
					.marriedAddress2 = l_otherParty.address2
					.marriedCity = l_otherParty.city
					.marriedState = l_otherParty.state
					.marriedStateFull = l_otherParty.stateFull
					.marriedCounty = l_otherParty.county
					.marriedZip = l_otherParty.zip
				End With

				Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
			End If
		End If
	End Sub

	Private Sub cmbSameAddressPartyList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSameAddressPartyList.SelectedIndexChanged
		If TypeOf Me.cmbSameAddressPartyList.SelectedItem Is Divorce.Common.Party Then
			Dim l_otherParty As Divorce.Common.Party = CType(Me.cmbSameAddressPartyList.SelectedItem, Divorce.Common.Party)

			' The same copy for the current party, county included. txtAddress is then refreshed
			' from AddressString.
			If l_otherParty.AddressString <> m_currentParty.AddressString Then

				With m_currentParty
					.address1 = l_otherParty.address1
					.address2 = l_otherParty.address2
					.city = l_otherParty.city
					.state = l_otherParty.state
					.stateFull = l_otherParty.stateFull
					.county = l_otherParty.county
					.zip = l_otherParty.zip
				End With

				Me.txtAddress.Text = m_currentParty.AddressString
			End If
		End If
	End Sub

	Private Sub optDefendant_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDefendant.CheckedChanged

		' Only unsaved parties (id 0) get a default, and a saved party's custom5 is never touched
		' here. When the client is Defendant and this option is checked, custom5 takes the
		' selected case attorney's bboNum. CheckedChanged also fires on uncheck, which clears
		' custom5 and txtAttorney for an unsaved party.
		If m_case.clientPosition = "Defendant" And Me.optDefendant.Checked And m_currentParty.id = 0 Then
			' If cmbCaseAttorney has no Attorney selected, custom5 keeps whatever value it had.
			If TypeOf Me.cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
				Dim l_attorney As BranoBexDB.Attorney = CType(Me.cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)
				m_currentParty.custom5 = l_attorney.bboNum
				Me.txtAttorney.Text = m_currentParty.AttorneyDisplayName
			End If

		ElseIf m_currentParty.id = 0 Then
			m_currentParty.custom5 = String.Empty
			Me.txtAttorney.Text = String.Empty

		End If

	End Sub

	Private Sub optPlaintiff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPlaintiff.CheckedChanged
		' Mirrors optDefendant_CheckedChanged for the Plaintiff side. For example, take a
		' Plaintiff client, a new party and a case attorney with bboNum X selected. Checking
		' Plaintiff sets custom5 to X, and unchecking it clears custom5 and txtAttorney again.
		If m_case.clientPosition = "Plaintiff" And Me.optPlaintiff.Checked And m_currentParty.id = 0 Then
			If TypeOf Me.cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
				Dim l_attorney As BranoBexDB.Attorney = CType(Me.cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)
				m_currentParty.custom5 = l_attorney.bboNum
				Me.txtAttorney.Text = m_currentParty.AttorneyDisplayName
			End If
		ElseIf m_currentParty.id = 0 Then
			m_currentParty.custom5 = String.Empty
			Me.txtAttorney.Text = String.Empty
		End If
	End Sub

End Class
