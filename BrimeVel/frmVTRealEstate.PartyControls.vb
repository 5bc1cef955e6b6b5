' Runs the party section of the real-estate form. Clicking a column header sorts the party list.
' Selecting a list item or a combo entry, choosing a party from the chooser dialog, or clearing
' the fields replaces m_currentParty and then calls BindPartyFields followed by ShowParty. Buttons
' and keys save, delete or reload parties, and deletions finish by reloading the list through
' RefreshPartiesList. The name, attorney and address boxes pass their button clicks and double
' clicks on to their edit routines.
Imports DevExpress.XtraEditors
Imports BranoBexDB.RealEstate.Common
Imports BranoBexDB.RealEstate.Trust.Providers
Imports Vista_Api
Partial Public Class frmVTRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Contacts"


	Private Sub lstParties_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' Clicking the column that is already sorted reverses the direction. Clicking another
		' column moves the sort key and keeps the direction. For example, if column 0 is
		' ascending, clicking it makes it descending, and then clicking column 2 sorts column 2
		' descending.
		If myListViewSorter.SortColumn = e.Column Then
			' Change direction of sort
			If myListViewSorter.Order = SortOrder.Ascending Then
				myListViewSorter.Order = SortOrder.Descending
			Else
				myListViewSorter.Order = SortOrder.Ascending
			End If
		Else
			myListViewSorter.SortColumn = e.Column
		End If

		Me.lstParties.Sort()
	End Sub

	Private Sub btnSaveParty_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		SaveParty()
	End Sub

	Private Sub DeleteParty()
		' With nothing selected, no confirmation is shown and nothing is deleted.
		If Me.lstParties.SelectedItems.Count = 0 Then
			Exit Sub
		End If

		Using d As New dlgConfirmDelete
			' The dialog is told when more than one party is selected.
			If Me.lstParties.SelectedItems.Count > 1 Then
				d.multiItems(True)
			End If
			' Any answer other than Yes cancels, and the Using block disposes the dialog on both
			' paths.
			If d.ShowDialog() <> Windows.Forms.DialogResult.Yes Then
				Exit Sub
			End If
		End Using

		' Only items whose Tag is a Person are deleted, and other items are skipped. On the first
		' failure the error is shown and the list is reloaded, and the remaining selected items
		' are not attempted.
		For Each p As ListViewItem In Me.lstParties.SelectedItems
			If TypeOf p.Tag Is Person Then
				Try
					DirectCast(p.Tag, Person).Delete()
				Catch ex As Exception
					XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message,
							"Error Deleting Party",
							MessageBoxButtons.OK, MessageBoxIcon.Error)
					Me.RefreshPartiesList()
					Exit Sub
				End Try
			End If
		Next

		' The reload drops the deleted parties from the list.
		Me.RefreshPartiesList()

	End Sub

	Private Sub btnDeleteParty_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		DeleteParty()
	End Sub

	Private Sub cmbName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' Two glyph buttons are told apart here. The one captioned "Edit..." opens the name
		' editor, and any other glyph button with an image opens the party chooser.
		If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
			EditName()
		ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
			Using d As New dlgChooseParty()
				If d.ShowDialog = Windows.Forms.DialogResult.OK AndAlso
					TypeOf d.Tag Is BranoBexDB.TLCommon.CommonParty Then

					' The chosen party is converted to the runtime type of the current party, so
					' m_currentParty must not be Nothing here, because GetType is called on it.
					m_currentParty = DirectCast(DirectCast(d.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Person)
					BindPartyFields()
					ShowParty(False)
				End If
			End Using
		End If

	End Sub

	Private Sub cmbName_DoubleClick(sender As Object, e As System.EventArgs) Handles cmbName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		EditName()
	End Sub

	Private Sub txtAttorney_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAttorney.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		EditAttorney()
	End Sub

	Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp
		' The Delete key goes through the same confirmation path as the delete button.
		If e.KeyCode = Keys.F5 Then
			Me.RefreshPartiesList()
		ElseIf e.KeyCode = Keys.Delete Then
			DeleteParty()
		End If
	End Sub

	Private Sub lstParties_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstParties.SelectedIndexChanged
		' An empty selection is ignored, so the fields keep showing the current party.
		If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub

		' check to see if we need to save changes
		If m_currentParty.hasChanged Then
			Dim dr As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?",
										  "Save Changes?",
										  MessageBoxButtons.YesNoCancel,
										  MessageBoxIcon.Question)
			' Cancel returns before the new item is loaded.
			If dr = Windows.Forms.DialogResult.Cancel Then
				' just exit out 
				' leave the list index where it was
				Exit Sub
			ElseIf dr = Windows.Forms.DialogResult.Yes Then
				' Yes saves the pending changes first. No lets them be discarded when
				' m_currentParty is replaced below.
				SaveParty()
			End If
		End If

		' set the list view back to what we're working on
		If Me.lstParties.SelectedItems.Count > 0 Then
			' The selected item's Tag becomes the current party, and that party's fields are bound
			' and shown.
			m_currentParty = Me.lstParties.SelectedItems(0).Tag
			BindPartyFields()
			ShowParty(True)
		End If

	End Sub

	Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
		' A blank Person replaces the current party without the save prompt used when switching in
		' the list.
		m_currentParty = New Person
		BindPartyFields()
		ShowParty(True)
	End Sub

	Private Sub cmbName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbName.SelectedIndexChanged
		' A selection that is Nothing or not a Person is ignored before logging, so only real
		' party picks are logged and loaded.
		If cmbName.SelectedItem Is Nothing OrElse Not TypeOf cmbName.SelectedItem Is Person Then
			Exit Sub
		End If

        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		m_currentParty = cmbName.SelectedItem
		BindPartyFields()
		ShowParty(True)

	End Sub

    ''' <summary>
    ''' The button and the double click open the same property address editor.
    ''' </summary>
    Private Sub txtPropertyAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPropertyAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub

    Private Sub txtPropertyAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtPropertyAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub

    ''' <summary>
    ''' The holder address box follows the same pattern, with both gestures opening its editor.
    ''' </summary>
    Private Sub txtSubordinateHolderAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSubordinateHolderAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()
    End Sub

    Private Sub txtSubordinateHolderAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtSubordinateHolderAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()
    End Sub

#End Region


End Class
