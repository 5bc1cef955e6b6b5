' Holds the load, close and party-save logic of a multi-step divorce case form. Load attaches list
' sorters, fills pick lists and either adopts a TLCase from Tag for editing or stamps state and
' court defaults on m_case. Closing asks for confirmation and saves or deletes m_case, using
' m_cancelClicked to let later closes pass. SaveParty validates the party fields, saves
' m_currentParty and its opposing counsel, runs a conflict check when an SSN is present, and then
' replaces the party with a blank one.
Imports System.ComponentModel
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports BranoBexDB
Imports BrimeVel.DevX_Extensions
Partial Public Class frmSCDivorce
    Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Opens the dialog only when the lookup returns at least one match, with one list row per
	''' returned string.
	''' </summary>
	Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
		Dim results As ArrayList = New ArrayList
		' The empty ArrayList made above is replaced by the list the lookup returns.
		results = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
		If results.Count > 0 Then
			Using dlg As New dlgConflicts
				Dim lvitems As List(Of ListViewItem) = New List(Of ListViewItem)
				For Each conflict As String In results
					Dim lvitem As New ListViewItem
					lvitem.Text = conflict
					lvitems.Add(lvitem)
				Next
				dlg.lstConflicts.Items.AddRange(lvitems.ToArray)
				' Each column is sized to its contents when there are rows, or to its header text
				' when there are none.
				For Each col As ColumnHeader In dlg.lstConflicts.Columns
					If dlg.lstConflicts.Items.Count = 0 Then
						col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
					Else
						col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
					End If
				Next
				dlg.lstConflicts.Sort()
				dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
				dlg.ShowDialog()

			End Using
		End If
	End Sub

	''' <summary>
	''' Both options share one handler, so the custom folder label and box are visible only while
	''' the custom option is checked.
	''' </summary>
	Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
		Me.lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
		Me.txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
	End Sub

	Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
		LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
		Using dlg As New FolderBrowserDialog
			dlg.Description = "Select the folder where you'd like to have TurboLaw save your documents."
			If dlg.ShowDialog = DialogResult.OK Then
				' A path is taken only if it is non-empty and the folder exists on disk.
				If dlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(dlg.SelectedPath) Then
					txtCustomCaseFolder.Text = dlg.SelectedPath
				End If
			End If
		End Using
	End Sub

	Private Sub frmSCDivorce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		' Only closes started by the user are confirmed, and once m_cancelClicked is set the form
		' closes without any prompt.
		If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
			' A Nothing Tag means a new case, which is the same branch in which Load sets the
			' state and court defaults.
			If Me.Tag Is Nothing Then
				Dim dlgr As DialogResult
				Using dlg As New dlgConfirmExit
					dlgr = dlg.ShowDialog
				End Using
				' No discards the case; m_cancelClicked is set even if the delete fails, so the
				' close still goes ahead.
				If dlgr = DialogResult.No Then
					Try
						m_case.Delete()
					Catch ex As Exception
						My.Application.Log.WriteException(ex)
						XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & ControlChars.NewLine _
											 & ControlChars.NewLine & ex.Message, "Error Deleting Temporary Objects",
							 MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
					m_cancelClicked = True
				ElseIf dlgr = DialogResult.Yes Then
					' Yes saves the case; if saving throws, the close is cancelled so the user
					' keeps the form and can try again.
					Try
						SaveCase()
					Catch ex As Exception
						XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.NewLine & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ControlChars.NewLine & "Your case may not have been fully saved.", "Error Saving Case",
							 MessageBoxButtons.OK, MessageBoxIcon.Error)
						e.Cancel = True
						Exit Sub
					End Try
					' This runs only when SaveCase did not throw; the
					' folder is created only once the case has a nonzero index.
					If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
						CreateDefaultCaseFolder()
					End If
				Else
					' Any other result, such as Cancel, keeps the form open.
					e.Cancel = True
				End If
			Else
				' When editing an existing case, a plain yes/no prompt decides whether to close.
				If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
					e.Cancel = True
				End If
			End If
		End If
	End Sub

	Private Sub frmSCDivorce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Both list views start out sorted on their first column.
		childListViewSorter.SortColumn = 0
		lstChildren.ListViewItemSorter = childListViewSorter
		partyListViewSorter.SortColumn = 0
		lstParties.ListViewItemSorter = partyListViewSorter
		LoadMyAttorneys()
		LoadChildBirthStateList()
		LoadPlaceOfMarriageStateList()
		If Me.Tag IsNot Nothing Then
			' A Tag that is not a TLCase leaves m_case and the form caption as they are.
			If TypeOf Me.Tag Is TLCase Then
				'this is for the case wizard

				m_case = DirectCast(Me.Tag, TLCase)
				' The doubled ampersand shows a literal "&", and "&N" makes N the access key.
				CaseWizard.NextText = "Save && &Next >"
				Me.Text = "Edit Case - " & m_case.caseName
			End If
		Else
			m_case.state = "SC"
			m_case.stateFull = "South Carolina"
			m_case.aop = "Family Court"
		End If
	End Sub

	Private Sub SaveParty()
		If Not optPlaintiff.Checked And Not optDefendant.Checked Then
			tipWizard.ToolTipIcon = ToolTipIcon.Info
			tipWizard.ToolTipTitle = "Selection Required"
			' The tip is shown twice, first for 1 ms and then for 5000 ms.
			tipWizard.Show("You must select whether this party is a plaintiff or defendant" & ControlChars.NewLine & "in this case before you can save.", optPlaintiff, 1)
			tipWizard.Show("You must select whether this party is a plaintiff or defendant" & ControlChars.NewLine & "in this case before you can save.", optPlaintiff, 5000)
			Exit Sub
		End If

		If txtName.Text.Length = 0 Then
			tipWizard.ToolTipIcon = ToolTipIcon.Info
			tipWizard.ToolTipTitle = "Name Required"
			tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 1)
			tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 5000)
			Exit Sub
		End If

		' Female is stored as "0", male as "1", and "2" if neither option is checked.
		If optFemale.Checked Then
			m_currentParty.gender = "0"
		ElseIf optMale.Checked Then
			m_currentParty.gender = "1"
		Else
			m_currentParty.gender = "2"
		End If
		If optPlaintiff.Checked Then
			m_currentParty.positionInCase = "Plaintiff"
		ElseIf optDefendant.Checked Then
			m_currentParty.positionInCase = "Defendant"
		Else
			m_currentParty.positionInCase = String.Empty
		End If
		m_currentParty.dob = dtDOB.Text
		' Links the party to the current case through the case index.
		m_currentParty.caseReference = m_case.index
		Try
			m_currentParty.Save()
		Catch ex As Exception
			XtraMessageBox.Show("There was a problem saving the party: " & ControlChars.NewLine & ControlChars.NewLine _
								 & ex.Message, "Error Saving Party",
								 MessageBoxButtons.OK, MessageBoxIcon.Error)
			' A failed save stops here, so the entered fields stay in place and no counsel save or
			' conflict check runs.
			Exit Sub
		End Try

		' If custom5 does not name an attorney in this firm, an opposing counsel record is linked
		' to this case and to the party id set by the save above; a failure here is reported, but
		' the method goes on.
		If Not Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
			Dim aop As Divorce.Common.OpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
			aop.case_id = CInt(m_case.index)
			aop.client_id = CInt(m_currentParty.id)
			Try
				aop.Save()
			Catch ex As Exception
				XtraMessageBox.Show("There was a problem saving the attorney for the party: " & ControlChars.NewLine & ControlChars.NewLine _
								 & ex.Message, "Error Saving Attorney",
								 MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

		' The conflict check runs only when an SSN has been entered.
		If m_currentParty.ssn.Length > 0 Then
			DoConflictCheck(m_currentParty.ssn, m_currentParty.fullName, CInt(m_case.index))
		End If
		RefreshPartiesList()

		' A blank party is bound and shown for the next entry, and hasChanged is cleared last so
		' the new form starts unchanged.
		m_currentParty = New BranoBexDB.Divorce.Common.Party
		BindPartyFields()
		ShowParty()
		m_currentParty.hasChanged = False
	End Sub

End Class
