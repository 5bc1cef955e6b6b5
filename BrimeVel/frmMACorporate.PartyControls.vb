' Handles the party controls on the corporate form: picking a party from a dialog, switching
' parties from the list or the name combo, clearing, deleting, and opening the address editors.
' Each handler here that replaces m_currentParty then calls BindPartyFields and then ShowParty.
' Only a party chosen through dlgChooseParty passes False to ShowParty; all the others pass True.
' The address boxes route both their button and a double-click to the same editor, and the PO
' checkbox copies the office address onto the PO fields.
Imports BranoBexDB.Corporate.MA
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmMACorporate
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub btnDeleteParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteParty.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		DeleteParty()
	End Sub

	Private Sub cmbName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
			' Show the dialog box to choose a party.
			Using choosePartyDialog As New dlgChooseParty()
				' A cancelled dialog, or one whose Tag is not a CommonParty, leaves the current
				' party untouched.
				If choosePartyDialog.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso (TypeOf choosePartyDialog.Tag Is BranoBexDB.TLCommon.CommonParty) Then
					' The conversion targets the runtime type of the current party, so
					' m_currentParty must not be Nothing when this runs.
					Me.m_currentParty = CType(CType(choosePartyDialog.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(Me.m_currentParty.GetType), BranoBexDB.Corporate.MA.Party)

					BindPartyFields()
					ShowParty(False)
				End If
			End Using
		End If
	End Sub

	Private Sub lstParties_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
		' F5 reloads the list, and the Delete key runs the same deletion as the delete button.
		If e.KeyCode = Windows.Forms.Keys.F5 Then
			RefreshPartiesList()
		ElseIf e.KeyCode = Windows.Forms.Keys.Delete Then
			DeleteParty()
		End If
	End Sub

	Private Sub lstParties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
		' If this happens before the form it initialized, just exit.
		If lstParties.SelectedItems.Count = 0 Then Return

		' If the party has changed since the user selected it, asked them if they want to save the current party first.
		If Me.m_currentParty.hasChanged Then
			Dim choice As System.Windows.Forms.DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

			' On Cancel, the edits stay on screen even though the list selection has already
			' moved; on No, the edits are dropped when the new party replaces the current one.
			If choice = Windows.Forms.DialogResult.Cancel Then Exit Sub
			If choice = Windows.Forms.DialogResult.Yes Then SaveParty()
		End If

		If lstParties.SelectedItems.Count > 0 Then
			' Each list item's Tag must hold a Corporate.MA.Party, or the cast fails.
			Me.m_currentParty = CType(lstParties.SelectedItems(0).Tag, BranoBexDB.Corporate.MA.Party)
			BindPartyFields()
			ShowParty(True)
		End If
	End Sub

	Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' Starts a fresh, empty party object in place of the current one.
		m_currentParty = New BranoBexDB.Corporate.MA.Party()
		BindPartyFields()
		ShowParty(True)
	End Sub

	Private Sub cmbName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.SelectedIndexChanged
		' The combo can hold items that are not parties; only a Party changes the current party
		' and gets logged.
		If txtName.SelectedItem IsNot Nothing AndAlso TypeOf (txtName.SelectedItem) Is BranoBexDB.Corporate.MA.Party Then
			Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
			m_currentParty = CType(txtName.SelectedItem, BranoBexDB.Corporate.MA.Party)
			BindPartyFields()
			ShowParty(True)
		End If
	End Sub

    Private Sub txtCorpAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCorpAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditCorporationAddress()
    End Sub

    Private Sub txtCorpAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCorpAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditCorporationAddress()
    End Sub

    Private Sub txtCorpContactAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCorpContactAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditCorporateContactAddress()
    End Sub

    Private Sub txtCorpContactAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCorpContactAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditCorporateContactAddress()
    End Sub

	Private Sub chkPOSameAddress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPOSameAddress.CheckedChanged
		' Sync the office address to the PO address.
		If chkPOSameAddress.Checked Then
			' Copies once, at the moment the box is checked; later edits to the office address are
			' not mirrored, and unchecking leaves the copied PO values in place.
			With Me.m_currentParty
				.POaddress1 = .address1
                .POaddress2 = .address2
				.POcity = .city
				.POstate = .state
				.POstateFull = .stateFull
				.POcounty = .county
				.POzip = .zip
                ' The PO text box is refreshed by hand, because the fields above are set on the
                ' object and not through the control.
                txtPOAddress.Text = .POAddressString
            End With
		End If
    End Sub

    Private Sub txtPOAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPOAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditPOAddress()
    End Sub

    Private Sub txtPOAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtPOAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        EditPOAddress()
    End Sub

End Class
