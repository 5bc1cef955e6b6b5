' Edits the children and parties of a divorce case on this form. Each Edit* method opens a modal
' name or address dialog filled from m_case, m_currentChild or m_currentParty and copies the
' values back only when the dialog returns OK. It then always refreshes the summary text box from
' the object's composed string. The children list handlers sort by column, delete the selected
' children and switch the current child after offering to save. The party-chooser buttons replace
' m_currentChild or m_currentParty with a converted copy of the chosen party, so BindChildFields
' or BindPartyFields must run before ShowChild or ShowParty to move the bindings to the new
' object.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports BranoBexDB
Imports BranoBexDB.Divorce
Imports BranoBexDB.Divorce.Common

Partial Public Class frmVTDivorce
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Updates the marriage address fields
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EditMarriageAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_case.marriedAddress1
            dlg.txtAddress2.Text = m_case.marriedAddress2
            dlg.txtCity.Text = m_case.marriedCity
            dlg.txtZip.Text = m_case.marriedZip
            dlg.txtCounty.Text = m_case.marriedCounty
            ' Preselects the combo entry whose string equals the stored state code. When no entry
            ' matches, for example when the code is empty, the combo's selection is left as the
            ' dialog set it.
            For Each state As String In dlg.cmbState.Properties.Items
                If state = m_case.marriedState Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            ' Values are copied back only on OK, so Cancel leaves m_case unchanged.
            If dlg.ShowDialog() = DialogResult.OK Then
                m_case.marriedAddress1 = dlg.txtAddress1.Text
                m_case.marriedAddress2 = dlg.txtAddress2.Text
                m_case.marriedCity = dlg.txtCity.Text
                m_case.marriedZip = dlg.txtZip.Text
                m_case.marriedCounty = dlg.txtCounty.Text
                ' With no state chosen, the code and the full name are both cleared so they never
                ' disagree.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty
                Else
                    m_case.marriedState = CType(dlg.cmbState.SelectedItem, String)
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                    ' When the lookup yields an empty string, the full name falls back to the code
                    ' itself. An entry with no full name therefore stores the same text in both
                    ' fields.
                    If m_case.marriedStateFull.Length = 0 Then m_case.marriedStateFull = m_case.marriedState
                End If
            End If
        End Using

        ' This runs after the dialog closes whether it was accepted or cancelled, so the box
        ' always shows MarriedAddressString as it now stands.
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub
    ''' <summary>
    ''' Updates the child address fields
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_currentChild.address1
            dlg.txtAddress2.Text = m_currentChild.address2
            dlg.txtCity.Text = m_currentChild.city
            dlg.txtZip.Text = m_currentChild.zip

            For Each state As String In dlg.cmbState.Properties.Items
                If state = m_currentChild.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            ' Child addresses never read or write a county, so the county row is hidden and cannot
            ' collect input that would be discarded.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.address1 = dlg.txtAddress1.Text
                m_currentChild.address2 = dlg.txtAddress2.Text
                m_currentChild.city = dlg.txtCity.Text
                m_currentChild.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    m_currentChild.state = CType(dlg.cmbState.SelectedItem, String)
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    If m_currentChild.stateFull.Length = 0 Then m_currentChild.stateFull = m_currentChild.state
                End If
            End If
        End Using

        txtChildAddress.Text = m_currentChild.AddressString
    End Sub


    ''' <summary>
    ''' Both the button and a double-click open the same child address editor.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChildAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditChildAddress()
    End Sub

    Private Sub EditChildName()
        Using dlg As New dlgName
            dlg.txtFirstName.Text = m_currentChild.firstName
            dlg.txtMiddleName.Text = m_currentChild.middleName
            dlg.txtLastName.Text = m_currentChild.lastName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.firstName = dlg.txtFirstName.Text
                m_currentChild.middleName = dlg.txtMiddleName.Text
                m_currentChild.lastName = dlg.txtLastName.Text
            End If
        End Using

        ' The box is refreshed from fullName even after Cancel, which keeps it in step with the
        ' child object.
        txtChildName.Text = m_currentChild.fullName
    End Sub
    Private Sub EditChildAdoptedName()
        Using dlg As New dlgName
            ' The generic name dialog is given a different title and prompt so it can collect the
            ' post-adoption name.
            dlg.Text = "Adopted Name"
            dlg.lblTitle.Text = "Enter the name to be used after adoption"
            dlg.txtFirstName.Text = m_currentChild.adoptedFirstName
            dlg.txtMiddleName.Text = m_currentChild.adoptedMiddleName
            dlg.txtLastName.Text = m_currentChild.adoptedLastName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.adoptedFirstName = dlg.txtFirstName.Text
                m_currentChild.adoptedMiddleName = dlg.txtMiddleName.Text
                m_currentChild.adoptedLastName = dlg.txtLastName.Text

                ' When all three adopted parts are empty, adoptedFullName is cleared explicitly so
                ' the box below shows nothing. Otherwise its value is whatever the Child object
                ' holds.
                If m_currentChild.adoptedFirstName.Length = 0 And m_currentChild.adoptedMiddleName.Length = 0 And m_currentChild.adoptedLastName.Length = 0 Then
                    m_currentChild.adoptedFullName = String.Empty
                End If
            End If
        End Using

        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
    End Sub

    ''' <summary>
    ''' Clicking the sorted column again flips the order, and clicking a new column keeps the
    ''' current order. For example, column 2 ascending clicked again becomes descending, and
    ''' clicking column 0 next sorts column 0 still descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Determine whether the column is the same as the last column clicked.
        If childListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (childListViewSorter.Order = SortOrder.Ascending) Then
                childListViewSorter.Order = SortOrder.Descending
            Else
                childListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            childListViewSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        lstChildren.Sort()
    End Sub
    Private Sub btnSaveChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChild.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        SaveChild()
    End Sub


    ''' <summary>
    ''' With nothing selected this does nothing. With more than one item selected, the confirmation
    ''' dialog is switched to its multi-item form.
    ''' </summary>
    Private Sub DeleteChild()
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        Using dlg As New dlgConfirmDelete
            If lstChildren.SelectedItems.Count > 1 Then
                dlg.multiItems(True)
            End If
            If dlg.ShowDialog = DialogResult.Yes Then
                ' Items whose Tag is not a Child are skipped. Children are deleted one at a time,
                ' so on the first failure those already deleted stay deleted, the rest are
                ' untouched, and the list is rebuilt before returning.
                For Each item As ListViewItem In lstChildren.SelectedItems
                    If TypeOf (item.Tag) Is Child Then
                        Try
                            CType(item.Tag, Child).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a child: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' The list is rebuilt from the data after a successful pass so removed rows
                ' disappear.
                RefreshChildList()
            End If
        End Using
    End Sub

    Private Sub btnDeleteChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteChild.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        DeleteChild()
    End Sub

    Private Sub txtChildName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' A Glyph button captioned "Edit..." opens the name editor. Any other Glyph button with an
        ' image opens the party chooser. The caption test comes first, so an Edit button that also
        ' has an image still edits.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog = DialogResult.OK Then
                    If TypeOf (dlg.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                        Dim party As BranoBexDB.TLCommon.CommonParty = CType(dlg.Tag, BranoBexDB.TLCommon.CommonParty)
                        ' The chosen party is converted to the current child's runtime type and
                        ' replaces m_currentChild. Bindings are then rebuilt before the fields are
                        ' shown so they point at the new object.
                        m_currentChild = CType(party.ConvertTo(m_currentChild.GetType()), Child)
                        BindChildFields()
                        ShowChild()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChildName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditChildName()
    End Sub

    ''' <summary>
    ''' F5 reloads the list and Delete removes the selected children. Neither key is logged here.
    ''' </summary>
    Private Sub lstChildren_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    ''' <summary>
    ''' The event also fires when the selection empties, and that case is ignored. If the current
    ''' child has unsaved changes, Yes saves first, No drops them by loading the new child, and
    ''' Cancel returns with the current child still in the fields.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstChildren.SelectedIndexChanged
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        If m_currentChild.hasChanged Then
            Dim res As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If res = Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If
        End If

        ' The selection is checked again after the prompt and save before item 0 is read. With
        ' several rows selected, the first selected row becomes the current child.
        If lstChildren.SelectedItems.Count > 0 Then
            m_currentChild = CType(lstChildren.SelectedItems(0).Tag, Child)
            BindChildFields()
            ShowChild()
        End If
    End Sub

    Private Sub btnClearChildFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearChildFields.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' A blank Child replaces the current one, and the three combos are cleared because they
        ' are not driven by the bindings.
        m_currentChild = New Child
        cmbBirthFather.SelectedItem = Nothing
        cmbBirthMother.SelectedItem = Nothing
        cmbSameAddressList.SelectedItem = Nothing

        BindChildFields()
        ShowChild()
    End Sub

    ''' <summary>
    ''' One handler serves all three options. Because it rebuilds the positions from the current
    ''' Checked states, the order in which the unchecked and checked buttons raise their events does
    ''' not matter.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCaseNeither.CheckedChanged, optCaseDefendant.CheckedChanged, optCasePlaintiff.CheckedChanged

        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            ' The other party always gets the opposite position to the client.
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else 'Both of them were un-checked or something, anyway, let's reset...
            ' Neither option checked clears both positions and also the ocReference value.
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If
    End Sub

    Private Sub cmbCaseMarriageState_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        ' Only the Clear button empties the selection. Other buttons pass through without logging.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbChildBirthState_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog = DialogResult.OK Then
                    If TypeOf (dlg.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                        Dim party As BranoBexDB.TLCommon.CommonParty = CType(dlg.Tag, BranoBexDB.TLCommon.CommonParty)
                        ' The chosen party is converted to the current party's runtime type and
                        ' replaces m_currentParty. Its positionInCase is then overwritten from the
                        ' form's plaintiff/defendant options, so the chosen side is kept.
                        m_currentParty = CType(party.ConvertTo(m_currentParty.GetType()), Divorce.Common.Party)
                        If optPlaintiff.Checked Then
                            m_currentParty.positionInCase = "Plaintiff"
                        ElseIf optDefendant.Checked Then
                            m_currentParty.positionInCase = "Defendant"
                        Else
                            m_currentParty.positionInCase = String.Empty
                        End If
                        BindPartyFields()
                        ShowParty()
                    End If
                End If
            End Using
        End If
    End Sub
    Private Sub txtName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditName()
    End Sub
    ''' <summary>
    ''' This function updates the code for the editing of the name. To be used by both client and general contacts
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EditName()
        Using dlg As New dlgName
            ' Unlike the child name editor, the party editor shows the maiden name row.
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            dlg.txtFirstName.Text = m_currentParty.firstName
            dlg.txtMiddleName.Text = m_currentParty.middleName
            dlg.txtLastName.Text = m_currentParty.lastName
            dlg.txtMaidenName.Text = m_currentParty.maidenName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentParty.firstName = dlg.txtFirstName.Text
                m_currentParty.middleName = dlg.txtMiddleName.Text
                m_currentParty.lastName = dlg.txtLastName.Text
                m_currentParty.maidenName = dlg.txtMaidenName.Text
            End If
        End Using

        txtName.Text = m_currentParty.fullName
    End Sub
    ''' <summary>
    ''' Displays the client information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowParty()
        txtName.Text = m_currentParty.fullName
        txtAddress.Text = m_currentParty.AddressString
        ' The same-address combo is reset and then set to the first other party whose non-empty
        ' AddressString equals this one. If two parties share an address, each shows the other.
        ' Parties with blank addresses, and the party itself via Equals, never match.
        cmbSameAddressPartyList.SelectedItem = Nothing
        For Each party As Divorce.Common.Party In cmbSameAddressPartyList.Properties.Items
            If party.AddressString.Length > 0 AndAlso (party.AddressString = m_currentParty.AddressString And Not party.Equals(m_currentParty)) Then
                cmbSameAddressPartyList.SelectedItem = party
                Exit For
            End If
        Next
        txtAttorney.Text = m_currentParty.AttorneyDisplayName
        ' Gender is stored as text, with "0" for female and "1" for male. Any other value unchecks
        ' both options.
        If m_currentParty.gender = "0" Then
            optFemale.Checked = True
        ElseIf m_currentParty.gender = "1" Then
            optMale.Checked = True
        Else
            optFemale.Checked = False
            optMale.Checked = False
        End If

        ' Any position other than Plaintiff or Defendant leaves both options unchecked.
        If m_currentParty.positionInCase = "Plaintiff" Then
            optPlaintiff.Checked = True
        ElseIf m_currentParty.positionInCase = "Defendant" Then
            optDefendant.Checked = True
        Else
            optPlaintiff.Checked = False
            optDefendant.Checked = False
        End If

        ' The date is only placed in the editor when IsDate accepts it. Otherwise the editor is
        ' blanked rather than given text it cannot parse.
        If IsDate(m_currentParty.dob) Then
            dtDOB.EditValue = m_currentParty.dob
        Else
            dtDOB.EditValue = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Bind the client information to the controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindPartyFields()
        ' Each control is unbound before binding again, because a second "Text" binding on the
        ' same control raises an error. The bindings capture the current m_currentParty instance,
        ' so this must run again whenever that field is replaced. OnPropertyChanged writes each
        ' edit to the party as it is typed.
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFax.DataBindings.Clear()
        txtFax.DataBindings.Add(New Binding("Text", m_currentParty, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    Private Sub txtAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditAddress()
    End Sub
    ''' <summary>
    ''' Updates the client address fields
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EditAddress()
        ' Works like the marriage address editor but on the current party, including the county
        ' and the rule that the full state name falls back to the code.
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_currentParty.address1
            dlg.txtAddress2.Text = m_currentParty.address2
            dlg.txtCity.Text = m_currentParty.city
            dlg.txtZip.Text = m_currentParty.zip
            dlg.txtCounty.Text = m_currentParty.county
            For Each state As String In dlg.cmbState.Properties.Items
                If state = m_currentParty.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentParty.address1 = dlg.txtAddress1.Text
                m_currentParty.address2 = dlg.txtAddress2.Text
                m_currentParty.city = dlg.txtCity.Text
                m_currentParty.zip = dlg.txtZip.Text
                m_currentParty.county = dlg.txtCounty.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CType(dlg.cmbState.SelectedItem, String)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using

        txtAddress.Text = m_currentParty.AddressString
    End Sub

    ''' <summary>
    ''' The attorney box's button opens the attorney editor and logs the click first.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditAttorney()
    End Sub

End Class
