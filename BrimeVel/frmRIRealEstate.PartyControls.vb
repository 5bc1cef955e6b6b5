' The form's party tab and two address boxes are wired to helper routines kept elsewhere in the
' class. Party editing revolves around the shared m_currentParty field: every handler that picks,
' creates or converts a party replaces that field, then calls BindPartyFields before ShowParty so
' the controls show the new object. The parties list sorts through myListViewSorter, whose column
' and order are set before Sort is called. Deleting ends with RefreshPartiesList, and most
' handlers first log their own method name together with the form name.
#Region "Option Statements"
Option Explicit On
Option Strict On
#End Region

Imports DevExpress.XtraEditors
Imports BranoBexDB.RealEstate.Common

Partial Public Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "LISTVIEW"
    ''' <summary>
    ''' Clicking the column already sorted flips its direction, while clicking another column always
    ''' starts ascending. For example, column 2 ascending clicked again becomes descending, and a
    ''' later click on column 0 sorts column 0 ascending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = myListViewSorter.SortColumn) Then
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
#End Region

#Region "PARTIES"
    Private Sub btnSaveParty_Click(sender As Object, e As System.EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveParty()
    End Sub

    ''' <summary>
    ''' One confirmation covers the whole selection. Only items whose Tag is a Person are deleted,
    ''' and the rest are skipped without notice.
    ''' </summary>
    Private Sub DeleteParty()
        If (lstParties.SelectedItems.Count = 0) Then Exit Sub
        Using frm As New dlgConfirmDelete()
            ' With more than one item selected, the dialog is put into its multi-item mode before
            ' it is shown.
            If lstParties.SelectedItems.Count > 1 Then frm.multiItems(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                For Each item As ListViewItem In lstParties.SelectedItems
                    If TypeOf (item.Tag) Is Person Then
                        Try
                            CType(item.Tag, Person).Delete()
                        Catch ex As Exception
                            ' The first failure stops the loop after the list is refreshed, so
                            ' parties deleted earlier stay deleted and later ones are left as they
                            ' are.
                            XtraMessageBox.Show("There was an error deleting a party: " & vbNewLine & vbNewLine & ex.Message, _
                            "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' The refresh runs once after the loop, so removed parties disappear from the
                ' list.
                RefreshPartiesList()
            End If
        End Using
    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As System.EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteParty()
    End Sub

    Private Sub cmbName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The "Edit..." glyph button is tested first, so it goes to EditName even if it also has
        ' an image. Any other glyph button with an image is treated as adding an existing party.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not IsNothing(e.Button.Image) Then
            'add new
            Using frm As New dlgChooseParty()
                ' The conversion target is the runtime type of the current m_currentParty, so that
                ' field must hold an object here. The converted party is shown read-only.
                If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso TypeOf (frm.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                    'since person doens't inherit from CommonParty (to keep them separate), and conversion tool works by inheritance..
                    'we have to do a "double conversion"
                    m_currentParty = CType(CType(frm.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType()), Person)
                    'bind data
                    BindPartyFields()
                    'show as read only
                    ShowParty(False)
                End If
            End Using
        End If
    End Sub

    Private Sub cmbName_DoubleClick(sender As Object, e As System.EventArgs) Handles cmbName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    ''' <summary>
    ''' F5 reloads the list and Delete uses the same path as the delete button. Neither key is
    ''' logged.
    ''' </summary>
    Private Sub lstParties_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstParties.SelectedIndexChanged
        ' This event also fires when the previous item is deselected and nothing is selected yet,
        ' and that case is ignored.
        If Me.lstParties.SelectedItems.Count = 0 Then Exit Sub
        ' Pending edits are checked before m_currentParty is replaced. Cancel exits without
        ' rebinding, so the fields keep the unsaved party even though the list selection has
        ' moved.
        If m_currentParty.hasChanged Then
            Dim saveres As System.Windows.Forms.DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?",
                                    "Save Changes?",
                                    MessageBoxButtons.YesNoCancel,
                                    MessageBoxIcon.Question)
            If DialogResult.Cancel = saveres Then
                Exit Sub
            ElseIf DialogResult.Yes = saveres Then
                ' Answering No falls through and drops the unsaved edits.
                SaveParty()
            End If
        End If

        If lstParties.SelectedItems.Count > 0 Then
            ' When several items are selected, only the first is loaded.
            m_currentParty = CType(lstParties.SelectedItems(0).Tag, Person)
            BindPartyFields()
            ShowParty(True)
        End If

    End Sub

    Private Sub btnClearFields_Click(sender As Object, e As System.EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' A new, empty Person replaces the current party and is shown as editable.
        m_currentParty = New Person()
        BindPartyFields()
        ShowParty(True)
    End Sub

    Private Sub cmbName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbName.SelectedIndexChanged
        ' The TypeOf test also rejects Nothing, so selections that are not Person objects leave
        ' the current party alone, and only accepted selections are logged.
        If Not IsNothing(cmbName.SelectedItem) AndAlso TypeOf (cmbName.SelectedItem) Is Person Then
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            m_currentParty = CType(cmbName.SelectedItem, Person)
            BindPartyFields()
            ShowParty(True)
        End If
    End Sub
#End Region

#Region "PROPERTY ADDRESS"
    ''' <summary>
    ''' The button and a double-click both open the same property address editor.
    ''' </summary>
    Private Sub txtPropertyAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPropertyAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub

    Private Sub txtPropertyAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPropertyAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPropertyAddress()
    End Sub
#End Region

#Region "SUBORDINATE HOLDER ADDRESS"
    ''' <summary>
    ''' The button and a double-click both open the same subordinate holder address editor.
    ''' </summary>
    Private Sub txtSubordinateHolderAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSubordinateHolderAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()
    End Sub

    Private Sub txtSubordinateHolderAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtSubordinateHolderAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditSubordinateHolderAddress()
    End Sub
#End Region

End Class
