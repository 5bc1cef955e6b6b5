''' <summary>
''' Lets the user pick an attorney from a list loaded from the database and returns the choice
''' through the form's Tag. When the dialog is shown, it installs a shared column sorter set to
''' column 0 ascending and then fills the list. Each row keeps its attorney object in its own Tag,
''' and selecting a row copies that object to the form's Tag for the caller to read after OK. OK,
''' Cancel and double-click set DialogResult and close the form. Typing in the search box reloads
''' the full list and then removes rows whose name lacks the typed text.
''' </summary>
Public Class dlgChooseAttorney

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub dlgChooseAttorney_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		' The sorter must be set up and assigned before RefreshPartyList so that the Sort call at
		' the end of the refresh orders rows by the name column.
		myListViewSorter.SortColumn = 0
		myListViewSorter.Order = SortOrder.Ascending

		Me.lstParties.ListViewItemSorter = myListViewSorter
		RefreshPartyList()
	End Sub

	''' <summary>
	''' Holds the sort column and direction for both the Shown and ColumnClick handlers, so the
	''' user's sort choice survives every reload.
	''' </summary>
	Private myListViewSorter As New ListViewColumnSorter()
	Private Sub RefreshPartyList()
		Me.lstParties.Items.Clear()
		Me.Cursor = Cursors.WaitCursor
		Me.lstParties.BeginUpdate()

		Dim attorneys As New ArrayList
		attorneys = BranoBexDB.TL2Database.GetAllAttorneys()

		Dim lvis As New List(Of ListViewItem)
		For Each caAttorney As BranoBexDB.TLCommon.CommonAttorney In attorneys
			' Attorneys with an empty name are skipped; a Nothing name would throw here because
			' Length is read directly.
			If caAttorney.nameFML.Length > 0 Then
				Dim lvi As New System.Windows.Forms.ListViewItem()

				lvi.Tag = caAttorney

				lvi.Text = caAttorney.nameFML
				' Subitems go in column order (name, firm, address), matching the column indexes
				' the sorter receives from ColumnClick.
				lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, caAttorney.firmName))
				lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, caAttorney.AddressString))

				lvis.Add(lvi)
			End If
		Next
		Me.lstParties.Items.AddRange(lvis.ToArray())

		For Each ch As ColumnHeader In Me.lstParties.Columns
			' An empty list is sized to its headers, because sizing to content with no rows leaves
			' nothing to measure.
			If Me.lstParties.Items.Count = 0 Then
				ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
			Else
				ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
			End If
		Next
		Me.lstParties.Sort()

		Me.Cursor = Cursors.Default
		Me.lstParties.EndUpdate()
	End Sub

	Private Sub lstParties_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' Clicking the current column flips the direction, while clicking another column keeps the
		' direction; from column 0 ascending, clicking 0 gives descending, then clicking 1 sorts
		' column 1 descending.
		If myListViewSorter.SortColumn = e.Column Then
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

	Private Sub lstParties_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstParties.DoubleClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' The result comes from the Tag set by SelectedIndexChanged, so double-clicking empty
		' space can return OK with a Tag of Nothing.
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub lstParties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
		If Me.lstParties.SelectedItems.Count = 0 Then
			Me.Tag = Nothing
		Else
			' Only the first selected row is returned.
			Me.Tag = Me.lstParties.SelectedItems(0).Tag
		End If
	End Sub

	Private Sub txtSearch_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearch.ButtonClick
		Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

		' Only the clear button acts here; clicking the search glyph does nothing.
		If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then
			'Clear the TextEdit
			txtSearch.EditValue = Nothing

			For Each button As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
				'Hide the clear button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then button.Visible = False
				'Show the search glyph button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then button.Visible = True
			Next

			RefreshPartyList()
		End If
	End Sub

	Private Sub txtSearch_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.EditValueChanged
		' Filtering reloads the list and removes the items that do not match, so a shorter text
		' brings back the items it matches.
		If Me.txtSearch.Text.Length > 0 Then
			For Each button As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
				'Show the clear button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then button.Visible = True
				'Hide the search glyph button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then button.Visible = False
			Next

			'Simple iteration through the listview - not the greatest search, but will show users results as they type
			RefreshPartyList()
			For Each listElement As ListViewItem In Me.lstParties.Items
				' Matches a case-insensitive substring of the name column only, so "smi" keeps
				' "John Smith", but firm and address text are never searched.
				If listElement.Text.IndexOf(Me.txtSearch.Text, StringComparison.CurrentCultureIgnoreCase) < 0 Then
					'Doesn't match criteria - remove it from the list
					listElement.Remove()
				End If
			Next
		Else
			txtSearch.EditValue = Nothing

			For Each button As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
				'Hide the clear button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then button.Visible = False
				'Show the search glyph button
				If button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then button.Visible = True
			Next

			RefreshPartyList()
		End If
	End Sub
End Class
