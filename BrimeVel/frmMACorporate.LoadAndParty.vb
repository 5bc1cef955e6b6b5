' Runs the load, close, party and corporation steps of the Massachusetts corporate-filing case
' wizard. On load, a new case (Tag is Nothing) gets state, practice-area and jurisdiction
' defaults, while a TLCase passed in Tag is adopted and its corporation fetched through
' cReference. Each party is checked for required input, saved once per checked role, and
' conflict-checked by name. The parties list is then refreshed, and a blank Party is bound and
' shown. The shared fields m_case, m_corporation and m_currentParty carry state between these
' steps and the close handler, which saves or discards a new case.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports BranoBexDB.Corporate.MA
Imports BranoBexDB


Partial Public Class frmMACorporate
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Asks the database for conflicts on the SSN, name and case, and opens the dialog only when at
	''' least one comes back; each returned element becomes the text of one list row.
	''' </summary>
	Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Integer)

		Dim theConflicts As New ArrayList
		theConflicts = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
		If theConflicts.Count > 0 Then
			Using frmConflicts As New dlgConflicts
				Dim lvList As New List(Of ListViewItem)

				For Each ele In theConflicts
					Dim thisItem As New ListViewItem
					thisItem.Text = ele
					lvList.Add(thisItem)
				Next
				frmConflicts.lstConflicts.Items.AddRange(lvList.ToArray)
				' Columns fit their content when rows exist, and their header text otherwise.
				For Each col As ColumnHeader In frmConflicts.lstConflicts.Columns
					If frmConflicts.lstConflicts.Items.Count = 0 Then
						col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
					Else
						col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
					End If
				Next
				frmConflicts.lstConflicts.Sort()
				frmConflicts.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
				frmConflicts.ShowDialog()
			End Using


		End If
	End Sub

	''' <summary>
	''' One handler serves both radio buttons, so the custom-folder label and box are visible
	''' exactly while the custom option is checked.
	''' </summary>
	Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
		lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
		txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
	End Sub

	Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		Using theDialog As New FolderBrowserDialog
			theDialog.Description = "Select the folder where you'd like to have BranoBex save your documents."
			If theDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
				' A path is accepted only if it is non-empty and exists; otherwise the text box
				' keeps its previous value.
				If theDialog.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(theDialog.SelectedPath) Then
					txtCustomCaseFolder.Text = theDialog.SelectedPath
				End If
			End If
		End Using

	End Sub

	''' <summary>
	''' Only closes started by the user are intercepted, and none after m_cancelClicked is set. For
	''' a new case (Tag is Nothing), No deletes the temporary case, Yes saves it, and any other
	''' answer keeps the form open. Editing an existing case needs only a yes/no confirmation.
	''' </summary>
	Private Sub frmMACorporate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If e.CloseReason = CloseReason.UserClosing Then
			If Not m_cancelClicked Then
				If Me.Tag Is Nothing Then
					Dim theDialogResult As DialogResult
					Using frmExitConfirm As New dlgConfirmExit
						theDialogResult = frmExitConfirm.ShowDialog
					End Using
					If theDialogResult = Windows.Forms.DialogResult.No Then
						Try
							m_case.Delete()
						Catch ex As Exception
							My.Application.Log.WriteException(ex)
							XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & ex.Message, "Error Deleting Temporary Objects",
												MessageBoxButtons.OK, MessageBoxIcon.Error)
						End Try
						' Marks the case as abandoned, and e.Cancel stays False so the form
						' closes.
						m_cancelClicked = True
						Exit Sub
					ElseIf theDialogResult = Windows.Forms.DialogResult.Yes Then
						Try
							SaveCase()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine &
												"Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
							' A failed save keeps the form open so the user can retry instead of
							' losing the case.
							e.Cancel = True
							Exit Sub
						End Try
						' The folder is created only when the case has a nonzero index.
						If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
							CreateDefaultCaseFolder()
						End If
					Else
						e.Cancel = True
						Exit Sub
					End If
				Else
					If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit",
										MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
						e.Cancel = True
						Exit Sub
					End If
				End If
			End If
		End If


	End Sub

	Private Sub frmMACorporate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' Sorts by the first column, set before any parties are loaded into the list.
		myListViewSorter.SortColumn = 0
		lstParties.ListViewItemSorter = myListViewSorter
		LoadMyAttorneys()
		If Me.Tag Is Nothing Then
			m_case.state = "MA"
			m_case.stateFull = "Massachusetts"
			m_case.aop = "Corporate Filings"
			m_corporation.jurisdiction = "Massachusetts"
		Else
			If TypeOf (Me.Tag) Is TLCase Then
				m_case = CType(Me.Tag, TLCase)
				m_corporation = Corporation.GetCorporation(m_case.cReference)
				' "&&" shows a literal ampersand and "&N" makes N the access key, so the button
				' reads "Save & Next >".
				CaseWizard.NextText = "Save && &Next >"
				Me.Text = "Edit Case - " & m_case.caseName
			End If
		End If



	End Sub

	Private Sub SaveParty()
		' Each validation failure shows a tooltip beside the offending control and stops before
		' anything is written.
		If cmbPartyTypes.Properties.Items.GetCheckedValues.Count = 0 Then
			tipWizard.ToolTipIcon = ToolTipIcon.Info
			tipWizard.ToolTipTitle = "Selection Required"
			tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 1)
			tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 5000)
			Exit Sub
		End If

		If txtName.Text.Length = 0 Then
			tipWizard.ToolTipIcon = ToolTipIcon.Info
			tipWizard.ToolTipTitle = "Name Required"
			tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 1)
			tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 5000)
			Exit Sub
		End If

		' The term expiration is stored only while its editor is visible.
		If dtTermExpiration.Visible Then
			m_currentParty.termExpirationDate = dtTermExpiration.Text
		End If

		' Ties the party to the current case through the case index.
		m_currentParty.cRef = m_case.index

		' An id of 0 means an unsaved party: one new record is written per checked role, reusing
		' m_currentParty with coType changed each time. For example, with Director and Clerk
		' checked, SaveAsNew runs twice. A failure exits after the earlier roles are already
		' stored.
		If m_currentParty.id = 0 Then
			For Each chk As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
				If chk.CheckState = CheckState.Checked Then
					m_currentParty.coType = chk.Description
					Try
						m_currentParty.SaveAsNew()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End Try
				End If
			Next
		Else
			' For a stored party, its own role is saved if still checked and deleted if unchecked.
			' Every other checked role is saved as a shallow copy, so a President who now also has
			' Treasurer checked gains a second record with coType Treasurer.
			For Each chk As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
				If chk.Description = m_currentParty.coType Then
					If chk.CheckState = CheckState.Checked Then
						Try
							m_currentParty.Save()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
							Exit Sub
						End Try
					Else
						Try
							m_currentParty.Delete()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem updating the party: " & vbNewLine & vbNewLine & ex.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
							Exit Sub
						End Try
					End If
				Else
					If chk.CheckState = CheckState.Checked Then
						Dim newParty As Party = m_currentParty.ShallowCopy
						newParty.coType = chk.Description
						Try
							newParty.SaveAsNew()
						Catch ex As Exception
							XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
							Exit Sub
						End Try
					End If
				End If
			Next
		End If

		' The conflict check matches on name only, because the SSN is passed empty.
		DoConflictCheck(String.Empty, m_currentParty.fullName, CInt(m_case.index))

		RefreshPartiesList()


		' A fresh Party replaces the saved one, and rebinding and showing it clears the form for
		' the next entry.
		m_currentParty = New Party

		BindPartyFields()

		ShowParty()

	End Sub

	''' <summary>
	''' The flag is an Object defaulting to True. When it is true, every role is unchecked first,
	''' and then any role whose description equals the party's coType is checked.
	''' </summary>
	Private Sub ShowParty(Optional ResetPartyTypeCheckboxes As Object = True)

		txtName.Text = m_currentParty.fullName
		txtAddress.Text = m_currentParty.AddressString
		txtPOAddress.Text = m_currentParty.POAddressString
		' The same-address box is checked only when both addresses match and are non-empty, so two
		' blank addresses leave it unchecked.
		If txtAddress.Text = txtPOAddress.Text And txtAddress.Text.Length > 0 Then
			chkPOSameAddress.Checked = True
		Else
			chkPOSameAddress.Checked = False
		End If

		If ResetPartyTypeCheckboxes = True Then
			For Each chk As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
				chk.CheckState = CheckState.Unchecked
			Next
		End If
		For Each chk As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
			If chk.Description = m_currentParty.coType Then
				chk.CheckState = CheckState.Checked
			End If
		Next

		If dtTermExpiration.Visible Then
			' A value that is not a date clears the editor instead of raising an error.
			If IsDate(m_currentParty.termExpirationDate) Then
				dtTermExpiration.EditValue = m_currentParty.termExpirationDate
			Else
				dtTermExpiration.EditValue = String.Empty
			End If
		End If


	End Sub

	Private Sub BindPartyFields()
		' Clearing first avoids a second binding on Text, which WinForms rejects, and points the
		' box at the current Party; OnPropertyChanged pushes each keystroke into fullName.
		txtName.DataBindings.Clear()
		txtName.DataBindings.Add(New Binding("Text", m_currentParty,
						   "fullName", False, DataSourceUpdateMode.OnPropertyChanged))
	End Sub

	''' <summary>
	''' The corporation must be saved before its id is copied into cReference, which load later uses
	''' to fetch it back.
	''' </summary>
	Private Sub SaveCorporation()
		m_corporation.publiclyTraded = optPublicYes.Checked
		m_corporation.Save()
		m_case.cReference = m_corporation.id
	End Sub

	''' <summary>
	''' Mirrors SaveCorporation for the public flag and shows both addresses as formatted strings.
	''' </summary>
	Private Sub ShowCorporation()
		optPublicYes.Checked = m_corporation.publiclyTraded
		txtCorpAddress.Text = m_corporation.AddressString
		txtCorpContactAddress.Text = m_corporation.ContactAddressString
	End Sub

End Class
