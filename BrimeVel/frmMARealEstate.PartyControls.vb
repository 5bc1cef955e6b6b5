' Handles the party list and party fields on the real-estate form: column sorting, deleting,
' selecting, clearing and picking parties, and opening the name, attorney and address editors.
' Each list item carries its party object in Tag. The shared state is m_currentParty. Selecting
' from the list, clearing, choosing from the name combo and picking from the party chooser all
' replace it, then call BindPartyFields and then ShowParty. myListViewSorter keeps the sort column
' and direction between header clicks, and deletions refresh the list from RefreshPartiesList
' afterwards.
Imports BranoBexDB
Imports BranoBexDB.RealEstate
Imports LawDB = BranoBexDB.RealEstate
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Parties Code"

    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Determine whether the column is the same as the last column clicked.
        If myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If myListViewSorter.Order = SortOrder.Ascending Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted, ascending by default.
            myListViewSorter.SortColumn = e.Column
            myListViewSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lstParties.Sort()
    End Sub

    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveParty()
    End Sub
    Private Sub DeleteParty()
        ' With nothing selected, no confirmation dialog is shown.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgConfirmDelete()
            ' Tells the dialog that several items will be deleted, so it can word the prompt for
            ' more than one item.
            If lstParties.SelectedItems.Count > 1 Then
                dlg.multiItems(True)
            End If
            If dlg.ShowDialog() = DialogResult.Yes Then
                For Each lvi As ListViewItem In lstParties.SelectedItems
                    ' Only items whose Tag is a Person are deleted, and other tag types are
                    ' skipped without notice.
                    If TypeOf lvi.Tag Is RealEstate.Common.Person Then
                        ' The first failed delete stops the loop. Parties deleted earlier in the
                        ' loop stay deleted, and the refresh makes the list show them as gone.
                        Try
                            CType(lvi.Tag, RealEstate.Common.Person).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' Items are deleted through their Person objects, not removed from the ListView,
                ' so the list must be reloaded to drop them.
                RefreshPartiesList()
            End If
        End Using

    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteParty()
    End Sub

    Private Sub cmbName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The glyph button captioned "Edit..." opens the name editor. Any other glyph button that
        ' has an image opens the party chooser instead.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And (e.Button.Image IsNot Nothing) Then
            ' .. for the select from parties
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog <> DialogResult.OK Then Exit Sub

                ' The chooser returns its pick in Tag. ConvertTo uses the runtime type of the
                ' current party, so m_currentParty must not be Nothing and keeps its concrete
                ' type.
                If TypeOf dlg.Tag Is BranoBexDB.TLCommon.CommonParty Then
                    m_currentParty = CType(dlg.Tag, TLCommon.CommonParty).ConvertTo(m_currentParty.GetType)
                    BindPartyFields()
                    ShowParty(False)
                End If
            End Using

        End If
    End Sub

    Private Sub cmbName_DoubleClick(sender As Object, e As EventArgs) Handles cmbName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp
        ' F5 reloads the list, and Delete behaves like the delete button.
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        Dim dlgResult As DialogResult
        ' This event also fires when the selection is cleared, so an empty selection leaves the
        ' current party and its fields alone.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        ' Unsaved edits prompt first. Cancel keeps the current party bound, No discards the edits,
        ' and Yes saves before switching.
        If m_currentParty.hasChanged Then
            dlgResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If dlgResult = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf dlgResult = System.Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If

        If lstParties.SelectedItems.Count > 0 Then
            ' When several items are selected, only the first one becomes the current party.
            m_currentParty = lstParties.SelectedItems(0).Tag
            BindPartyFields()
            ShowParty(True)
        End If

    End Sub

    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' A fresh empty Person replaces the current party without checking for unsaved changes.
        m_currentParty = New RealEstate.Common.Person
        BindPartyFields()
        ShowParty(True)
    End Sub

    Private Sub cmbName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbName.SelectedIndexChanged
        ' Only Person items switch the current party, and the event is logged only in that case.
        If Not cmbName.SelectedItem Is Nothing Then
            If TypeOf cmbName.SelectedItem Is RealEstate.Common.Person Then

                Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                m_currentParty = cmbName.SelectedItem
                BindPartyFields()
                ShowParty(True)

            End If
        End If
    End Sub

    Private Sub txtPropertyAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPropertyAddress.ButtonClick
        ' The button and a double-click both route to the same property address editor.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()

    End Sub
    Private Sub txtPropertyAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtPropertyAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub

    Private Sub txtSubordinateHolderAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtSubordinateHolderAddress.ButtonClick
        ' The button and a double-click both open the same subordinate holder address editor.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()

    End Sub
    Private Sub txtSubordinateHolderAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtSubordinateHolderAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()

    End Sub

#End Region


End Class
