' Edits the probate form's current party and the case's file-number list. Selecting a row in
' lstParties, picking a Person in cmbName, choosing a party through dlgChooseParty or clearing the
' fields each replace the shared m_currentParty and then call BindPartyFields and ShowParty. The
' name and attorney dialogs read from and write back into that same object. Attorney and
' case-file-number records are tied to the open case through m_case.index. Each delete asks for
' one confirmation, then calls Delete on every tagged list item and refreshes the list.
Imports DevExpress.XtraEditors
Imports BranoBexDB
Imports BranoBexDB.Probate.Common
Imports BranoBexDB.Probate.RI

Partial Public Class frmRIProbate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the attorney dialog preloaded from the party's stored attorney, then rebuilds
    ''' partyAttorney from whichever option was chosen, saves it and points m_currentParty.aRef at
    ''' its id. A failed save leaves both aRef and txtAttorney unchanged, because the sub exits
    ''' before either is updated.
    ''' </summary>
    Private Sub EditAttorney()
        ' Stays a blank instance when txtAttorney is empty. Otherwise it is replaced by the stored
        ' record, and the OK branches write onto that same object, so any id it carried is still
        ' on it when Save is called.
        Dim partyAttorney As New BranoBexDB.Probate.Common.Attorney

        Using dlgAttorney As New dlgPartyAttorney
            ' Pro Se defaults come from the party's own details, so a party whose fml is X is
            ' offered the name "X, Pro Se". Fax and email are not filled here.
            With m_currentParty
                dlgAttorney.m_ProSeInfo.name = .fml & ", Pro Se"
                dlgAttorney.m_ProSeInfo.address1 = .address1
                dlgAttorney.m_ProSeInfo.address2 = .address2
                dlgAttorney.m_ProSeInfo.addressString = .AddressString
                dlgAttorney.m_ProSeInfo.city = .city
                dlgAttorney.m_ProSeInfo.state = .state
                dlgAttorney.m_ProSeInfo.stateFull = .stateFull
                dlgAttorney.m_ProSeInfo.zip = .zip
                dlgAttorney.m_ProSeInfo.phone = .phone
            End With

            ' The stored attorney is looked up only when the text box shows something. An empty
            ' box opens the dialog with no option preselected by this code.
            If txtAttorney.Text.Length > 0 Then

                partyAttorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(m_currentParty.aRef)
                ' An id of 0 means the lookup found no attorney, so None is preselected.
                If partyAttorney.id = 0 Then
                    dlgAttorney.optNone.Checked = True
                ElseIf partyAttorney.fullName.Contains(m_currentParty.fml) And partyAttorney.firmName.Length = 0 Then
                    ' A stored attorney is taken to be Pro Se when its full name contains the
                    ' party's fml and it has no firm name. Its saved values, including fax and
                    ' email, then replace the defaults set above.
                    dlgAttorney.m_ProSeInfo.name = partyAttorney.fullName
                    dlgAttorney.m_ProSeInfo.address1 = partyAttorney.address1
                    dlgAttorney.m_ProSeInfo.address2 = partyAttorney.address2
                    dlgAttorney.m_ProSeInfo.addressString = partyAttorney.AddressString
                    dlgAttorney.m_ProSeInfo.city = partyAttorney.city
                    dlgAttorney.m_ProSeInfo.state = partyAttorney.state
                    dlgAttorney.m_ProSeInfo.stateFull = partyAttorney.stateFull
                    dlgAttorney.m_ProSeInfo.zip = partyAttorney.zip
                    dlgAttorney.m_ProSeInfo.phone = partyAttorney.phone
                    dlgAttorney.m_ProSeInfo.fax = partyAttorney.fax
                    dlgAttorney.m_ProSeInfo.email = partyAttorney.email

                    ' The "other" text boxes are filled as well, because the Pro Se branch below
                    ' reads name, email, phone and fax back from them.
                    dlgAttorney.txtOtherName.Text = partyAttorney.fullName
                    dlgAttorney.txtOtherAddress.Text = partyAttorney.AddressString
                    dlgAttorney.txtOtherPhone.Text = partyAttorney.phone
                    dlgAttorney.txtOtherFax.Text = partyAttorney.fax
                    dlgAttorney.txtOtherEmail.Text = partyAttorney.email

                    dlgAttorney.optProSe.Checked = True
                ElseIf partyAttorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(partyAttorney.bboNum) Then
                    ' The attorney counts as a firm attorney when it has a BBO number that
                    ' IsAttorneyInMyFirm accepts. The combo entry with the same BBO number is
                    ' selected. If none matches, no item is selected here, but the option is still
                    ' checked.
                    For Each at As BranoBexDB.Attorney In dlgAttorney.cmbMyAttorneys.Properties.Items
                        If at.bboNum = partyAttorney.bboNum Then
                            dlgAttorney.cmbMyAttorneys.SelectedItem = at
                            Exit For
                        End If
                    Next

                    dlgAttorney.optMyAttorney.Checked = True
                Else
                    ' Any other attorney is shown as "other". Its address goes into m_address,
                    ' which is where the OK branch reads the address back from.
                    dlgAttorney.txtOtherBBO.Text = partyAttorney.bboNum
                    dlgAttorney.txtOtherFirm.Text = partyAttorney.firmName
                    dlgAttorney.m_address.address1 = partyAttorney.address1
                    dlgAttorney.m_address.address2 = partyAttorney.address2
                    dlgAttorney.m_address.city = partyAttorney.city
                    dlgAttorney.m_address.zip = partyAttorney.zip
                    dlgAttorney.m_address.state = partyAttorney.state
                    dlgAttorney.m_address.stateFull = partyAttorney.stateFull
                    dlgAttorney.m_address.addressString = partyAttorney.AddressString

                    dlgAttorney.txtOtherName.Text = partyAttorney.fullName
                    dlgAttorney.txtOtherAddress.Text = partyAttorney.AddressString
                    dlgAttorney.txtOtherPhone.Text = partyAttorney.phone
                    dlgAttorney.txtOtherFax.Text = partyAttorney.fax
                    dlgAttorney.txtOtherEmail.Text = partyAttorney.email

                    dlgAttorney.optOtherAttorney.Checked = True
                End If




            End If
            ' Only OK changes anything. Each branch sets client_id and case_id so the saved
            ' attorney is linked to this party and this case.
            If dlgAttorney.ShowDialog = DialogResult.OK Then
                If dlgAttorney.optMyAttorney.Checked Then
                    ' The firm option is honoured only when a real Attorney item is selected.
                    ' Otherwise it falls through to the same result as None.
                    If Not dlgAttorney.cmbMyAttorneys.SelectedItem Is Nothing And TypeOf dlgAttorney.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim atty As BranoBexDB.Attorney = dlgAttorney.cmbMyAttorneys.SelectedItem
                        ' From the chosen attorney only name, BBO number and email are used. Firm
                        ' name, address, phone and fax all come from FirmInfo.GetFirm.
                        Dim firm As FirmInfo = FirmInfo.GetFirm

                        partyAttorney.fullName = atty.fullName
                        partyAttorney.bboNum = atty.bboNum
                        partyAttorney.email = atty.email
                        partyAttorney.firmName = firm.name
                        partyAttorney.address1 = firm.address1
                        partyAttorney.address2 = firm.address2
                        partyAttorney.city = firm.city
                        partyAttorney.zip = firm.zip
                        partyAttorney.state = firm.state
                        partyAttorney.stateFull = firm.stateFull
                        partyAttorney.phone = firm.phone
                        partyAttorney.fax = firm.fax

                        partyAttorney.client_id = m_currentParty.id
                        partyAttorney.case_id = m_case.index

                        ' On failure the error is shown and the sub exits, so aRef keeps its
                        ' earlier value and txtAttorney is not refreshed.
                        Try
                            partyAttorney.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        ' The id is read after Save, so it reflects whatever id Save leaves on the
                        ' object.
                        m_currentParty.aRef = partyAttorney.id
                    Else
                        ' A fresh instance makes the text box show a blank name. Only the party's
                        ' reference is cleared; no Delete is called.
                        partyAttorney = New BranoBexDB.Probate.Common.Attorney
                        m_currentParty.aRef = Nothing
                    End If
                ElseIf dlgAttorney.optOtherAttorney.Checked Then
                    ' Every field is taken from the dialog, so values loaded earlier are
                    ' overwritten even when the user left them blank.
                    partyAttorney.fullName = dlgAttorney.txtOtherName.Text
                    partyAttorney.bboNum = dlgAttorney.txtOtherBBO.Text
                    partyAttorney.email = dlgAttorney.txtOtherEmail.Text
                    partyAttorney.firmName = dlgAttorney.txtOtherFirm.Text
                    partyAttorney.address1 = dlgAttorney.m_address.address1
                    partyAttorney.address2 = dlgAttorney.m_address.address2
                    partyAttorney.city = dlgAttorney.m_address.city
                    partyAttorney.zip = dlgAttorney.m_address.zip
                    partyAttorney.state = dlgAttorney.m_address.state
                    partyAttorney.stateFull = dlgAttorney.m_address.stateFull
                    partyAttorney.phone = dlgAttorney.txtOtherPhone.Text
                    partyAttorney.fax = dlgAttorney.txtOtherFax.Text

                    partyAttorney.client_id = m_currentParty.id
                    partyAttorney.case_id = m_case.index

                    Try
                        partyAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aRef = partyAttorney.id

                ElseIf dlgAttorney.optProSe.Checked Then
                    ' Name, email, phone and fax come from the "other" text boxes, but the address
                    ' comes from m_ProSeInfo. Firm name is cleared, which keeps the Pro Se test
                    ' above true the next time the dialog opens, as long as the name still
                    ' contains the party's fml.
                    partyAttorney.fullName = dlgAttorney.txtOtherName.Text
                    partyAttorney.bboNum = String.Empty
                    partyAttorney.email = dlgAttorney.txtOtherEmail.Text
                    partyAttorney.firmName = String.Empty
                    partyAttorney.address1 = dlgAttorney.m_ProSeInfo.address1
                    partyAttorney.address2 = dlgAttorney.m_ProSeInfo.address2
                    partyAttorney.city = dlgAttorney.m_ProSeInfo.city
                    partyAttorney.zip = dlgAttorney.m_ProSeInfo.zip
                    partyAttorney.state = dlgAttorney.m_ProSeInfo.state
                    partyAttorney.stateFull = dlgAttorney.m_ProSeInfo.stateFull
                    partyAttorney.phone = dlgAttorney.txtOtherPhone.Text
                    partyAttorney.fax = dlgAttorney.txtOtherFax.Text

                    partyAttorney.client_id = m_currentParty.id
                    partyAttorney.case_id = m_case.index

                    Try
                        partyAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aRef = partyAttorney.id
                ElseIf dlgAttorney.optNone.Checked Then
                    ' As with an empty firm selection, only the reference is dropped; the stored
                    ' attorney record is not deleted here.
                    partyAttorney = New BranoBexDB.Probate.Common.Attorney
                    m_currentParty.aRef = Nothing
                End If
            Else
                'do nothing

            End If
        End Using

        ' Also runs after Cancel. It then shows the loaded attorney's name, or the blank
        ' instance's name when nothing was loaded.
        txtAttorney.Text = partyAttorney.fullName
    End Sub

    ''' <summary>
    ''' Edits first, middle and last name in a dialog and copies them back only on OK.
    ''' </summary>
    Private Sub EditName()
        Using dlgName As New dlgName
            With m_currentParty
                dlgName.txtFirstName.Text = .firstName
                dlgName.txtMiddleName.Text = .middleName
                dlgName.txtLastName.Text = .lastName
            End With

            If dlgName.ShowDialog = Windows.Forms.DialogResult.OK Then
                With m_currentParty
                    .firstName = dlgName.txtFirstName.Text
                    .middleName = dlgName.txtMiddleName.Text
                    .lastName = dlgName.txtLastName.Text
                End With
            End If
        End Using
        ' Runs whether or not the dialog was accepted, so the combo always shows the party's
        ' current fml.
        cmbName.Text = m_currentParty.fml
    End Sub
    ''' <summary>
    ''' The attorney field's button and its double-click both open the same editor.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        EditAttorney()
    End Sub
#Region "Other Parties"
    ''' <summary>
    ''' Clicking the sorted column flips the direction. Clicking another column keeps the current
    ''' direction: after a descending sort on column 0, clicking column 2 sorts column 2 descending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])

        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = myListViewSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (myListViewSorter.Order = SortOrder.Ascending) Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            myListViewSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        lstParties.Sort()
    End Sub
    ''' <summary>
    ''' Saving is delegated to SaveParty, which is also used when switching parties.
    ''' </summary>
    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        SaveParty()

    End Sub
    ''' <summary>
    ''' One confirmation covers the whole selection. Items whose Tag is not a Person are skipped
    ''' without a message.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        Using dlgConfirmDelete As New dlgConfirmDelete
            If lstParties.SelectedItems.Count > 1 Then
                ' Switches the confirmation dialog to its wording for several items.
                dlgConfirmDelete.multiItems(True)
            End If
            If dlgConfirmDelete.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
                For Each item As ListViewItem In lstParties.SelectedItems
                    If TypeOf item.Tag Is Person Then

                        Try
                            DirectCast(item.Tag, Person).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Refreshes before leaving so rows already deleted in this loop drop
                            ' out of the list. The remaining selected rows are not attempted.
                            RefreshPartiesList()
                            Exit Sub
                        End Try

                    End If
                Next

                ' A single refresh after the loop, since the list items still hold the deleted
                ' objects until it is rebuilt.
                RefreshPartiesList()

            End If
        End Using
    End Sub
    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        DeleteParty()
    End Sub

    ''' <summary>
    ''' Two glyph buttons are told apart by caption and image: the one captioned "Edit..." edits the
    ''' name, and any other glyph with an image picks an existing party.
    ''' </summary>
    Private Sub cmbName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlgChoose As New dlgChooseParty
                If dlgChoose.ShowDialog = DialogResult.OK Then
                    If TypeOf dlgChoose.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' The chosen common party is converted to the runtime type of the current
                        ' party and cast to Person. ShowParty then gets False here, while the
                        ' other selection paths pass True.
                        m_currentParty = DirectCast(DirectCast(dlgChoose.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Person)
                        BindPartyFields()
                        ShowParty(False)
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub cmbName_DoubleClick(sender As Object, e As System.EventArgs) Handles cmbName.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtAttorney.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        EditAttorney()
    End Sub

    ''' <summary>
    ''' F5 reloads the list and Delete removes the selected parties. No UX event is logged for keys.
    ''' </summary>
    Private Sub lstParties_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstParties.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If
    End Sub

    Private Sub lstParties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstParties.SelectedIndexChanged
        ' Deselecting also raises this event; with nothing selected there is nothing to load.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub
        If m_currentParty.hasChanged Then
            ' Yes saves first, No discards the edits by loading the new party, and Cancel leaves
            ' m_currentParty and the fields as they were.
            Dim cont As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If cont = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf cont = Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If
        ' The selection is read again after the prompt and any save.
        If lstParties.SelectedItems.Count > 0 Then
            ' The Tag is assigned without a type check, so every row's Tag must be a Person.
            m_currentParty = lstParties.SelectedItems(0).Tag

            BindPartyFields()
            ShowParty(True)
        End If

    End Sub
    ''' <summary>
    ''' A new Person gives blank fields for entering another party.
    ''' </summary>
    Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        m_currentParty = New Person
        BindPartyFields()
        ShowParty(True)
    End Sub

    Private Sub cmbName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbName.SelectedIndexChanged
        ' Items that are not Person objects are ignored, so nothing is logged and the current
        ' party is kept.
        If cmbName.SelectedItem Is Nothing Then Exit Sub
        If Not TypeOf cmbName.SelectedItem Is Person Then Exit Sub
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        m_currentParty = cmbName.SelectedItem
        BindPartyFields()
        ShowParty(True)
    End Sub

#End Region
    ''' <summary>
    ''' The add button runs the same save path as the rest of the case-file-number code.
    ''' </summary>
    Private Sub btnAddCaseFileNumber_Click(sender As Object, e As EventArgs) Handles btnAddCaseFileNumber.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        SaveCaseFileNumber()
    End Sub

    Private Sub SaveCaseFileNumber()
        ' An empty entry gets an info tooltip on the text box instead of a save. The second Show
        ' keeps it up for 5000 ms.
        If txtCaseFileNumber.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Case File Number Required"
            tipWizard.Show("You must enter a case file number before you can add it to this case.", txtCaseFileNumber, 1)
            tipWizard.Show("You must enter a case file number before you can add it to this case.", txtCaseFileNumber, 5000)
            Exit Sub
        End If


        ' Each add creates a new record linked to the open case through cRef.
        Dim cf As New CaseFileNumber
        cf.fileNum = txtCaseFileNumber.Text
        cf.cRef = m_case.index

        Try
            cf.Save()
        Catch ex As Exception
            ' The error is shown, but the code still goes on to clear the text box and refresh the
            ' list.
            XtraMessageBox.Show("There was a problem saving the case file number:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Case File Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Clearing the box lets the next number be typed straight away.
        txtCaseFileNumber.Text = String.Empty

        RefreshCaseFileNumbers()

    End Sub

#Region "Case File Numbers"
    ''' <summary>
    ''' Same toggle as the parties list, using its own sorter so each list keeps its own column and
    ''' direction.
    ''' </summary>
    Private Sub lstCaseFileNumbers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstCaseFileNumbers.ColumnClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = caseNumberListViewSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (caseNumberListViewSorter.Order = SortOrder.Ascending) Then
                caseNumberListViewSorter.Order = SortOrder.Descending
            Else
                caseNumberListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            caseNumberListViewSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        lstCaseFileNumbers.Sort()
    End Sub
    ''' <summary>
    ''' Mirrors DeleteParty: one confirmation, items not tagged CaseFileNumber are skipped, and it
    ''' stops at the first failure.
    ''' </summary>
    Private Sub DeleteCaseFileNumber()
        If lstCaseFileNumbers.SelectedItems.Count = 0 Then Exit Sub
        Using dlgConfirmDelete As New dlgConfirmDelete
            If lstCaseFileNumbers.SelectedItems.Count > 1 Then
                dlgConfirmDelete.multiItems(True)
            End If
            If dlgConfirmDelete.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
                For Each item As ListViewItem In lstCaseFileNumbers.SelectedItems
                    If TypeOf item.Tag Is CaseFileNumber Then

                        Try
                            DirectCast(item.Tag, CaseFileNumber).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a case file number: " & vbCrLf & vbCrLf & ex.Message, "Error Deleting Case File Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Refreshes so numbers already deleted in this loop disappear before
                            ' exiting.
                            RefreshCaseFileNumbers()
                            Exit Sub
                        End Try

                    End If
                Next

                RefreshCaseFileNumbers()

            End If
        End Using
    End Sub
    ''' <summary>
    ''' F5 reloads the numbers and Delete removes the selected ones.
    ''' </summary>
    Private Sub lstCaseFileNumbers_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstCaseFileNumbers.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshCaseFileNumbers()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteCaseFileNumber()
        End If
    End Sub
    ''' <summary>
    ''' The button uses the same delete path as the Delete key.
    ''' </summary>
    Private Sub btnDeleteCaseFileNumber_Click(sender As Object, e As EventArgs) Handles btnDeleteCaseFileNumber.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, [Name])
        DeleteCaseFileNumber()
    End Sub
#End Region
    ''' <summary>
    ''' Shows the decedent tab group only while the item described "Decedent" is checked. If no item
    ''' has that description, the visibility is left as it was.
    ''' </summary>
    Private Sub cmbPartyTypes_EditValueChanged(sender As Object, e As EventArgs) Handles cmbPartyTypes.EditValueChanged
        For Each cItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
            If cItem.Description = "Decedent" Then
                If cItem.CheckState = CheckState.Checked Then
                    DecedentInfoTabGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Else
                    DecedentInfoTabGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                End If
            End If
        Next
    End Sub

End Class
