' Drives the party controls of the real estate form: sorting and keyboard actions on the parties
' list, saving, deleting, clearing and choosing a party, and opening the name, attorney and
' address editors. The field m_currentParty holds the party being edited, and every handler that
' replaces it calls BindPartyFields and then ShowParty, so the fields match the new object.
' Deletion and the F5 key reload the list through RefreshPartiesList. Most handlers log the event
' through LogUXEvent with the method and form names before doing their work.
Imports GemBox.Document
Imports BranoBexDB

Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Clicking the sorted column again flips its direction, and clicking another column starts
    ''' ascending. For example, clicking column 2 twice gives ascending, then descending, and
    ''' clicking column 0 next sorts column 0 ascending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Determine if clicked column is already the column that is being sorted.
        If myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (myListViewSorter.Order = SortOrder.Ascending) Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            myListViewSorter.SortColumn = e.Column
            myListViewSorter.Order = SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        Me.lstParties.Sort()
    End Sub

    Private Sub btnSaveParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveParty()
    End Sub



    Private Sub DeleteParty()
        ' The selected count is used as a Boolean, so nothing happens when no item is selected.
        If lstParties.SelectedItems.Count Then
            Using dlgConfirmDelete As New dlgConfirmDelete()
                ' The dialog is told when more than one item is being deleted.
                If (lstParties.SelectedItems.Count > 1) Then
                    dlgConfirmDelete.multiItems(True)
                End If
                If dlgConfirmDelete.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    For Each partyItem As ListViewItem In lstParties.SelectedItems
                        ' Only items tagged with a Person are deleted, and any other tag is
                        ' skipped without a message.
                        If TypeOf (partyItem.Tag) Is BranoBexDB.RealEstate.Common.Person Then
                            Try
                                CType(partyItem.Tag, BranoBexDB.RealEstate.Common.Person).Delete()
                            Catch ex As Exception
                                ' The first failure stops the loop, so later selected items are
                                ' not deleted. Parties deleted before it stay deleted, and the
                                ' list is reloaded to show that state.
                                DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                RefreshPartiesList()
                                Exit Sub
                            End Try
                        End If
                    Next
                    ' The list is reloaded once after all deletions succeed, not after each one.
                    RefreshPartiesList()
                End If
            End Using
        End If
    End Sub

    Private Sub btnDeleteParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteParty.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteParty()
    End Sub

    Private Sub cmbName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Two glyph buttons are told apart: the one captioned "Edit..." opens the name editor, and
        ' any other glyph button with an image opens the party chooser.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlgChoose As New dlgChooseParty
                If dlgChoose.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If TypeOf (dlgChoose.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                        ' The chosen party is converted to the runtime type of the current party,
                        ' so m_currentParty must not be Nothing here. The converted object
                        ' replaces the current party.
                        m_currentParty = DirectCast(CType(dlgChoose.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), BranoBexDB.RealEstate.Common.Person)
                        BindPartyFields()
                        ShowParty(False)

                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub cmbName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttorney.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstParties_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        ' The keyboard shortcuts reuse the refresh and delete paths, and they are not logged.
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
        If lstParties.SelectedItems.Count Then
            ' Unsaved changes prompt before switching. Cancel exits and keeps the current party
            ' and its fields, and No discards the changes.
            If m_currentParty.hasChanged Then
                Dim res As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If res = DialogResult.Cancel Then Exit Sub
                If res = DialogResult.Yes Then
                    SaveParty()
                End If
            End If
            ' The count is checked again after the optional save, and the first selected item's
            ' Tag becomes the current party.
            If lstParties.SelectedItems.Count > 0 Then
                m_currentParty = lstParties.SelectedItems(0).Tag
                BindPartyFields()
                ShowParty(True)
            End If

        End If
    End Sub

    Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' A new, empty Person replaces the current party, so any unsaved edits to the previous one
        ' are dropped without a prompt.
        m_currentParty = New BranoBexDB.RealEstate.Common.Person
        BindPartyFields()
        ShowParty(True)
    End Sub

    Private Sub cmbName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbName.SelectedIndexChanged
        ' Only Person selections switch the party, so other items in the name list are ignored and
        ' not logged.
        If Not cmbName.SelectedItem Is Nothing AndAlso TypeOf (cmbName.SelectedItem) Is BranoBexDB.RealEstate.Common.Person Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            m_currentParty = cmbName.SelectedItem
            BindPartyFields()
            ShowParty(True)
        End If
    End Sub

    Private Sub txtPropertyAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPropertyAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The button and a double-click both open the same property address editor.
        EditPropertyAddress()
    End Sub

    Private Sub txtPropertyAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPropertyAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub

    Private Sub txtSubordinateHolderAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSubordinateHolderAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The button and a double-click both open the same subordinate holder address editor.
        EditSubordinateHolderAddress()
    End Sub

    Private Sub txtSubordinateHolderAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubordinateHolderAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()
    End Sub


End Class
