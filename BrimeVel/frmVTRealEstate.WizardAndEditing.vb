' Drives the real estate case wizard's cancel, finish and page-change handling, and the dialogs
' that edit addresses, names and attorneys on the records the form holds. A forward move off the
' case page checks its inputs and saves m_case. A forward move off the property page saves the
' property, deed, mortgage, other mortgage and financing records. Finish, and a Yes on cancel for
' a new case, go through SaveCase and may then create a default folder under
' My.Settings.CasesPath. A Nothing Tag marks a new case, and cancelling it asks whether to keep or
' delete the records already saved while paging. Each Edit method copies fields from a member
' object into a dialog, writes them back only on OK, and refreshes its display box either way.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports System.ComponentModel
Imports System.Reflection
Imports LEAP.Analytics.Google
Imports BranoBexDB

Partial Public Class frmVTRealEstate
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' The two branches differ. For a new case (Tag is Nothing), dlgConfirmExit answers No to
	''' delete every stored record, Yes to save and exit, or anything else to stay. For an existing
	''' case there is only a Yes/No confirmation, and nothing is saved or deleted. m_cancelClicked
	''' is set only when the wizard is allowed to close.
	''' </summary>
	Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
		LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
		If Tag Is Nothing Then
			'prompt first about saving changes

			Dim userResp As DialogResult
			Using dlg As New dlgConfirmExit
				userResp = dlg.ShowDialog
			End Using

			If userResp = DialogResult.No Then
				' The six Delete calls share one Try, so if one throws, the calls after it do not
				' run. The error is shown and m_cancelClicked is still set, so the wizard closes
				' anyway.
				Try
					m_case.Delete()
					m_deed.Delete()
					m_property.Delete()
					m_mortgage.Delete()
					m_otherMortgage.Delete()
					m_financing.Delete()
				Catch ex As Exception
					My.Application.Log.WriteException(ex)
					XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
				m_cancelClicked = True
			ElseIf userResp = DialogResult.Yes Then
				'Just save the case, and exit
				Try
					SaveCase()
				Catch ex As Exception
					XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
					' Cancelling the close keeps the wizard open so the user can retry. Exit Sub
					' also skips the folder creation and the close flag.
					e.Cancel = True
					Exit Sub
				End Try

				'Then create the default case folder (if applicable)
				If optDefaultCaseFolder.Checked And m_case.index <> Nothing Then
					CreateDefaultCaseFolder()
				End If
				m_cancelClicked = True

			Else
				' Any other dialog result, such as closing the confirm dialog without choosing,
				' keeps the wizard open.
				e.Cancel = True
			End If
		Else
			If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				m_cancelClicked = True
			Else
				e.Cancel = True
			End If
		End If
	End Sub

	''' <summary>
	''' Finish first offers to save unsaved changes to the party being edited. Cancel stops the
	''' finish, Yes saves the party, and No drops those edits but still saves the case.
	''' </summary>
	Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
		LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
		If m_currentParty.hasChanged Then
			Dim userResp As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
			If userResp = DialogResult.Cancel Then
				e.Cancel = True
				Return
			ElseIf userResp = vbYes Then
				SaveParty()
			End If
		End If

		Try
			SaveCase()
		Catch ex As Exception
			XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
			e.Cancel = True
			Return
		End Try

		'Then create the default case folder (if applicable)
		If optDefaultCaseFolder.Checked And m_case.index <> Nothing Then
			CreateDefaultCaseFolder()
		End If

		' Finish sets the same flag as a confirmed Cancel, once SaveCase succeeded.
		m_cancelClicked = True
	End Sub
	''' <summary>
	''' Builds CasesPath\state\aop\index from the case. For example, state "NY", aop "A" and index
	''' "42" give CasesPath\NY\A\42. CreateDirectory also makes any missing parent folders. A
	''' failure is only reported, so Finish or Cancel still completes.
	''' </summary>
	Private Sub CreateDefaultCaseFolder()
		Dim folderPath As String = My.Settings.CasesPath
		folderPath = IO.Path.Combine(folderPath, m_case.state)
		folderPath = IO.Path.Combine(folderPath, m_case.aop)
		folderPath = IO.Path.Combine(folderPath, m_case.index)
		If My.Computer.FileSystem.DirectoryExists(folderPath) = False Then
			Try
				My.Computer.FileSystem.CreateDirectory(folderPath)
			Catch ex As Exception
				XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub
	''' <summary>
	''' Only forward moves are checked or saved. Moving backward passes through with no saving.
	''' </summary>
	Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

		If e.Direction = Direction.Forward Then
			Select Case e.PrevPage.Name
				' Checks run in order: case name, attorney, and then, for a custom folder, a
				' non-empty path followed by an existing directory. The first failure shows a tip
				' at the offending control and cancels the move, so nothing is saved until every
				' check passes.
				Case "WizardPageCase"
					If txtCaseName.Text.Length = 0 Then
						tipWizard.ToolTipIcon = ToolTipIcon.Info
						tipWizard.ToolTipTitle = "Case Name Required"
						tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
						tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
						e.Cancel = True
						Exit Sub
					ElseIf cmbCaseAttorney.SelectedItem Is Nothing Then
						tipWizard.ToolTipIcon = ToolTipIcon.Info
						tipWizard.ToolTipTitle = "Attorney Required"
						tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
						tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
						e.Cancel = True
						Exit Sub
					Else
						If optCustomCaseFolder.Checked Then
							If txtCustomCaseFolder.Text.Length = 0 Then
								tipWizard.ToolTipIcon = ToolTipIcon.Info
								tipWizard.ToolTipTitle = "Folder Required"
								tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf &
											   "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
								tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf &
											   "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
								e.Cancel = True
								Exit Sub
							ElseIf My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = False Then
								tipWizard.ToolTipIcon = ToolTipIcon.Info
								tipWizard.ToolTipTitle = "Invalid Folder"
								tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf &
											   "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
								tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf &
											   "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
								e.Cancel = True
								Exit Sub
							End If
						End If

						' Past this point all checks have passed. The page's values are copied
						' into m_case before it is saved.
						m_case.active = optCaseActive.Checked
						' aReference stores the attorney's bboNum, not an object id. The cast
						' assumes the combo holds only BranoBexDB.Attorney items.
						If cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
						' custom1 holds "0" for the default folder or the custom folder path. The
						' path is stored only if the directory still exists.
						If optDefaultCaseFolder.Checked Then
							m_case.custom1 = "0"
						End If
						If optCustomCaseFolder.Checked Then
							If txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
								m_case.custom1 = txtCustomCaseFolder.Text
							End If
						End If
						' The creation date is stamped only for a new case, so editing an existing
						' case keeps its original date. It is stored as a culture-formatted short
						' date string.
						If Me.Tag Is Nothing Then
							m_case.cCreationDate = DateTime.Today.ToShortDateString
						End If

						' A failed save is reported and cancels the page change.
						Try
							' The case is saved on every forward move from this page. A new case
							' is therefore already stored when Cancel later offers to delete it.
							m_case.Save()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
							e.Cancel = True
						End Try
					End If
				' Each of the five saves has its own Try, so a failure is reported and the later
				' saves still run. Unlike the case page, a failure here does not cancel the page
				' change.
				Case "WizardPageProperty"
					Try
						SaveProperty()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the property information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Property", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
					Try
						SaveDeed()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the deed information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Deed", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try

					Try
						SaveMortgage()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the mortgage information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try

					Try
						SaveOtherMortgage()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the first/existing mortgage information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving First/Existing Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
					Try
						SaveFinancing()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the subordinate financing information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Subordinate Financing", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
			End Select

		Else
			'user is going backwards, just take them to the previous page
			Select Case e.Direction
			End Select
		End If
	End Sub
	''' <summary>
	''' Edits the subordinate financing holder's address and hides the unit-number field, which this
	''' path never reads or writes. The state is preselected by an exact string match against the
	''' combo's items. A stored state not in the list leaves the combo unselected.
	''' </summary>
	Private Sub EditSubordinateHolderAddress()
		Using dlg As New dlgAddress
			dlg.txtAddress1.Text = m_financing.holder_address1
			dlg.txtAddress2.Text = m_financing.holder_address_2
			dlg.txtCity.Text = m_financing.holder_city
			dlg.txtCounty.Text = m_financing.holder_county
			dlg.txtZip.Text = m_financing.holder_zip

			For Each item As String In dlg.cmbState.Properties.Items
				If item = m_financing.holder_state Then
					dlg.cmbState.SelectedItem = item
					Exit For
				End If
			Next
			dlg.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

			If dlg.ShowDialog = DialogResult.OK Then
				m_financing.holder_address1 = dlg.txtAddress1.Text
				m_financing.holder_address_2 = dlg.txtAddress2.Text
				m_financing.holder_city = dlg.txtCity.Text
				m_financing.holder_county = dlg.txtCounty.Text
				m_financing.holder_zip = dlg.txtZip.Text
				' With no state chosen, both state fields are cleared. Otherwise the full name is
				' looked up, and the code falls back to the abbreviation when the lookup returns
				' an empty string. For example, a code with no match gives stateFull equal to that
				' code.
				If dlg.cmbState.SelectedItem Is Nothing Then
					m_financing.holder_state = String.Empty
					m_financing.holder_stateFull = String.Empty
				Else
					m_financing.holder_state = CStr(dlg.cmbState.SelectedItem)
					m_financing.holder_stateFull = TL2Database.GetFullStateName(m_financing.holder_state)
					If m_financing.holder_stateFull.Length = 0 Then
						m_financing.holder_stateFull = m_financing.holder_state
					End If
				End If
			End If
		End Using

		' Refreshed even when the dialog is cancelled, so the box always shows the stored object's
		' address.
		txtSubordinateHolderAddress.Text = m_financing.AddressString
	End Sub
	''' <summary>
	''' Same flow as the holder address, but the unit-number field is shown and saved to the
	''' property.
	''' </summary>
	Private Sub EditPropertyAddress()
		Using dlg As New dlgAddress
			dlg.txtAddress1.Text = m_property.address1
			dlg.txtAddress2.Text = m_property.address2
			dlg.txtUnitNum.Text = m_property.unitNum
			dlg.txtCity.Text = m_property.city
			dlg.txtCounty.Text = m_property.county
			dlg.txtZip.Text = m_property.zip

			For Each item As String In dlg.cmbState.Properties.Items
				If item = m_property.state Then
					dlg.cmbState.SelectedItem = item
					Exit For
				End If
			Next
			dlg.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

			If dlg.ShowDialog = DialogResult.OK Then
				m_property.address1 = dlg.txtAddress1.Text
				m_property.address2 = dlg.txtAddress2.Text
				m_property.unitNum = dlg.txtUnitNum.Text
				m_property.city = dlg.txtCity.Text
				m_property.county = dlg.txtCounty.Text
				m_property.zip = dlg.txtZip.Text
				If dlg.cmbState.SelectedItem Is Nothing Then
					m_property.state = String.Empty
					m_property.stateFull = String.Empty
				Else
					m_property.state = CStr(dlg.cmbState.SelectedItem)
					m_property.stateFull = TL2Database.GetFullStateName(m_property.state)
					If m_property.stateFull.Length = 0 Then
						m_property.stateFull = m_property.state
					End If
				End If
			End If
		End Using

		txtPropertyAddress.Text = m_property.AddressString
	End Sub
	''' <summary>
	''' Edits the current party's address. Unit-number visibility is not set here, so the dialog's
	''' own default applies and unitNum is neither filled nor read.
	''' </summary>
	Private Sub EditAddress()
		Using dlg As New dlgAddress
			dlg.txtAddress1.Text = m_currentParty.address1
			dlg.txtAddress2.Text = m_currentParty.address2
			dlg.txtCity.Text = m_currentParty.city
			dlg.txtCounty.Text = m_currentParty.county
			dlg.txtZip.Text = m_currentParty.zip

			For Each item As String In dlg.cmbState.Properties.Items
				If item = m_currentParty.state Then
					dlg.cmbState.SelectedItem = item
					Exit For
				End If
			Next

			If dlg.ShowDialog = DialogResult.OK Then
				m_currentParty.address1 = dlg.txtAddress1.Text
				m_currentParty.address2 = dlg.txtAddress2.Text
				m_currentParty.city = dlg.txtCity.Text
				m_currentParty.county = dlg.txtCounty.Text
				m_currentParty.zip = dlg.txtZip.Text
				If dlg.cmbState.SelectedItem Is Nothing Then
					m_currentParty.state = String.Empty
					m_currentParty.stateFull = String.Empty
				Else
					m_currentParty.state = CStr(dlg.cmbState.SelectedItem)
					m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
					If m_currentParty.stateFull.Length = 0 Then
						m_currentParty.stateFull = m_currentParty.state
					End If
				End If
			End If
		End Using

		txtAddress.Text = m_currentParty.AddressString
	End Sub
	''' <summary>
	''' The button and a double-click on the box open the same editor.
	''' </summary>
	Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
		LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
		EditAddress()
	End Sub

	Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
		LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
		EditAddress()
	End Sub

	''' <summary>
	''' att starts as a new, empty Attorney, and the pro se fields are prefilled from the party.
	''' When txtAttorney has text, the party's linked attorney is loaded, and the dialog opens in
	''' one of four modes. No id means None. A name containing the party's fml with no firm means
	''' Pro Se. A non-empty bboNum in this firm means My Attorney. Anything else means Other.
	''' </summary>
	Private Sub EditAttorney()
		Dim att As New BranoBexDB.RealEstate.Common.Attorney

		Using dlg As New dlgPartyAttorney
			Dim currentParty As BranoBexDB.RealEstate.Common.Person = m_currentParty

			With dlg.m_ProSeInfo
				.name = currentParty.fml & ", Pro Se"
				.address1 = currentParty.address1
				.address2 = currentParty.address2
				.addressString = currentParty.AddressString
				.city = currentParty.city
				.state = currentParty.state
				.stateFull = currentParty.stateFull
				.zip = currentParty.zip
				.phone = currentParty.phone
			End With

			If txtAttorney.Text.Length > 0 Then
				att = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)
				If att.id = Nothing Then
					dlg.optNone.Checked = True
				ElseIf att.fullName.Contains(m_currentParty.fml) And att.firmName.Length = 0 Then
					'Pro se attorney is party's name
					With dlg.m_ProSeInfo
						.name = att.fullName
						.address1 = att.address1
						.address2 = att.address2
						.addressString = att.AddressString
						.city = att.city
						.state = att.state
						.stateFull = att.stateFull
						.zip = att.zip
						.phone = att.phone
						.fax = att.fax
						.email = att.email
					End With
					dlg.txtOtherName.Text = att.fullName
					dlg.txtOtherAddress.Text = att.AddressString
					dlg.txtOtherPhone.Text = att.phone
					dlg.txtOtherFax.Text = att.fax
					dlg.txtOtherEmail.Text = att.email
					dlg.optProSe.Checked = True
				ElseIf att.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(att.bboNum) Then
					'Check to see if the attorney is in my firm and set the firm to "my firm"
					For Each item As BranoBexDB.Attorney In dlg.cmbMyAttorneys.Properties.Items
						' Picks the firm attorney whose bboNum matches the loaded one. If none
						' match, the combo stays unselected while My Attorney is still checked.
						If item.bboNum = att.bboNum Then
							dlg.cmbMyAttorneys.SelectedItem = item
							Exit For
						End If
					Next
					dlg.optMyAttorney.Checked = True
				Else
					'Other attorney has been selected 
					dlg.txtOtherBBO.Text = att.bboNum
					dlg.txtOtherFirm.Text = att.firmName
					dlg.m_address.address1 = att.address1
					dlg.m_address.address2 = att.address2
					dlg.m_address.city = att.city
					dlg.m_address.zip = att.zip
					dlg.m_address.state = att.state
					dlg.m_address.stateFull = att.stateFull
					dlg.m_address.addressString = att.AddressString
					dlg.txtOtherName.Text = att.fullName
					dlg.txtOtherAddress.Text = att.AddressString
					dlg.txtOtherPhone.Text = att.phone
					dlg.txtOtherFax.Text = att.fax
					dlg.txtOtherEmail.Text = att.email
					dlg.optOtherAttorney.Checked = True
				End If
			End If
			' On OK, each option fills att, links it to the party and case through client_id and
			' case_id, saves it, and stores the new att.id in the party's aReference. For My
			' Attorney, the name, bboNum and email come from the chosen attorney, while the
			' address, phone and fax come from the firm record.
			If dlg.ShowDialog = DialogResult.OK Then
				If dlg.optMyAttorney.Checked Then
					If dlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
						Dim selectedAtt As BranoBexDB.Attorney = CType(dlg.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
						Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
						att.fullName = selectedAtt.fullName
						att.bboNum = selectedAtt.bboNum
						att.email = selectedAtt.email
						att.firmName = firm.name
						att.address1 = firm.address1
						att.address2 = firm.address2
						att.city = firm.city
						att.zip = firm.zip
						att.state = firm.state
						att.stateFull = firm.stateFull
						att.phone = firm.phone
						att.fax = firm.fax
						att.client_id = m_currentParty.id
						att.case_id = m_case.index

						Try
							att.Save()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
							' Leaving here on a failed save skips both the aReference update and
							' the txtAttorney refresh. The party keeps its previous link.
							Exit Sub
						End Try

						m_currentParty.aReference = att.id
					Else
						' With My Attorney checked but nothing valid chosen, the result is the
						' same as None: the link is cleared and the box goes blank.
						att = New BranoBexDB.RealEstate.Common.Attorney
						m_currentParty.aReference = String.Empty
					End If
				ElseIf dlg.optOtherAttorney.Checked Then
					att.fullName = dlg.txtOtherName.Text
					att.bboNum = dlg.txtOtherBBO.Text
					att.email = dlg.txtOtherEmail.Text
					att.firmName = dlg.txtOtherFirm.Text
					att.address1 = dlg.m_address.address1
					att.address2 = dlg.m_address.address2
					att.city = dlg.m_address.city
					att.zip = dlg.m_address.zip
					att.state = dlg.m_address.state
					att.stateFull = dlg.m_address.stateFull
					att.phone = dlg.txtOtherPhone.Text
					att.fax = dlg.txtOtherFax.Text
					att.client_id = m_currentParty.id
					att.case_id = m_case.index
					Try
						att.Save()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End Try

					m_currentParty.aReference = att.id
				ElseIf dlg.optProSe.Checked Then
					att.fullName = dlg.txtOtherName.Text
					' Pro se records are saved with an empty bboNum and firm. The empty firm is
					' what lets the load step above recognise the record as Pro Se the next time.
					att.bboNum = String.Empty
					att.email = dlg.txtOtherEmail.Text
					att.firmName = String.Empty
					att.address1 = dlg.m_ProSeInfo.address1
					att.address2 = dlg.m_ProSeInfo.address2
					att.city = dlg.m_ProSeInfo.city
					att.zip = dlg.m_ProSeInfo.zip
					att.state = dlg.m_ProSeInfo.state
					att.stateFull = dlg.m_ProSeInfo.stateFull
					att.phone = dlg.txtOtherPhone.Text
					att.fax = dlg.txtOtherFax.Text
					att.client_id = m_currentParty.id
					att.case_id = m_case.index
					Try
						att.Save()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End Try
					m_currentParty.aReference = att.id
				ElseIf dlg.optNone.Checked Then
					' Choosing None clears the party's link. The attorney record saved earlier is
					' not deleted here.
					att = New BranoBexDB.RealEstate.Common.Attorney
					m_currentParty.aReference = String.Empty
				End If
			End If
		End Using

		' After OK this shows the chosen attorney. After Cancel it shows the attorney loaded at
		' the start, or att's empty initial name if none was loaded.
		txtAttorney.Text = att.fullName
	End Sub

	''' <summary>
	''' Edits only the party's first, middle and last names. The other fields are untouched.
	''' </summary>
	Private Sub EditName()
		Using dlg As New dlgName
			dlg.txtFirstName.Text = m_currentParty.firstName
			dlg.txtMiddleName.Text = m_currentParty.middleName
			dlg.txtLastName.Text = m_currentParty.lastName
			If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				m_currentParty.firstName = dlg.txtFirstName.Text
				m_currentParty.middleName = dlg.txtMiddleName.Text
				m_currentParty.lastName = dlg.txtLastName.Text
			End If
		End Using

		' cmbName shows the party's fml, refreshed even after Cancel so it matches the stored
		' names.
		cmbName.Text = m_currentParty.fml
	End Sub

	Private Sub txtAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
		LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
		EditAttorney()
	End Sub

End Class
