' Handles the wizard pages of the divorce case form. Moving forward validates the case page, saves
' the case, and saves the party or case data from later pages. The rest edits the marriage address
' and the current party and child through modal name and address dialogs, and manages the child
' list. All handlers share three objects: m_case, m_currentParty and m_currentChild. Each editor
' copies one object's values into a dialog, writes them back only when the dialog returns OK, and
' then always refreshes the summary text box. Whenever the current party or child object is
' replaced, its Bind…Fields method runs before its Show… method, so the bound text boxes and the
' displayed fields follow the new object.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports BranoBexDB

Partial Public Class frmSCDivorce

    ''' <summary>
    ''' Runs before every page change. e.PrevPage.Name says which page is being left, and setting
    ''' e.Cancel to True keeps the wizard on that page. Only forward moves are checked. Leaving the
    ''' case page validates it and then saves m_case. Leaving the parties page saves the current
    ''' party only if it has changed. Leaving the marriage page calls SaveCase. Pages with any other
    ''' name pass through without validation or saving.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        Select Case e.Direction
            Case DevExpress.XtraWizard.Direction.Forward
                ' The wizard is moving forwards.
                Select Case e.PrevPage.Name
                    ' The checks run in a fixed order: case name, then attorney, then custom
                    ' folder. Only the first failure is reported, and each failure cancels the
                    ' move and exits before anything is saved.
                    Case "WizardPageCase"
                        ' The user is leaving the case name/attorney page.
                        If txtCaseName.Text.Length = 0 Then
                            ' Each tip is shown twice on the same control, first for 1 millisecond
                            ' and then for the time the user needs to read it. Only the second
                            ' call's duration (5000 ms here, 8000 ms for the longer folder
                            ' messages) decides how long the tip stays on screen.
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
                        ElseIf optCustomCaseFolder.Checked Then
                            ' The folder is checked only when the custom-folder option is checked.
                            ' An empty path and a path that does not exist on disk get different
                            ' messages, and both messages name the default-folder option as the
                            ' alternative.
                            If txtCustomCaseFolder.Text.Length = 0 Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Folder Required"
                                tipWizard.Show("You must select a folder for this case before you can continue." + vbCrLf + vbCrLf +
                                               "If you don't want to use a custom folder for this case, choose the " + vbCrLf +
                                               "'" + optDefaultCaseFolder.Text + "'" + vbCrLf +
                                               "option instead.", txtCustomCaseFolder, 1)
                                tipWizard.Show("You must select a folder for this case before you can continue." + vbCrLf + vbCrLf +
                                                "If you don't want to use a custom folder for this case, choose the " + vbCrLf +
                                                "'" + optDefaultCaseFolder.Text + "'" + vbCrLf +
                                                "option instead.", txtCustomCaseFolder, 8000)
                                e.Cancel = True
                                Exit Sub
                            ElseIf My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = False Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Invalid Folder"
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbCrLf +
                                               "select a folder for this case before you can continue." + vbCrLf + vbCrLf +
                                               "If you don't want to use a custom folder for this case, choose the " + vbCrLf +
                                               "'" + optDefaultCaseFolder.Text + "'" + vbCrLf +
                                               "option instead.", txtCustomCaseFolder, 1)
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbCrLf +
                                               "select a folder for this case before you can continue." + vbCrLf + vbCrLf +
                                               "If you don't want to use a custom folder for this case, choose the " + vbCrLf +
                                               "'" + optDefaultCaseFolder.Text + "'" + vbCrLf +
                                               "option instead.", txtCustomCaseFolder, 8000)
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                        ' Save the case data.
                        m_case.active = optCaseActive.Checked
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                        ' custom1 holds either the string "0" for the default folder or the custom
                        ' folder path. The path is only written after the same empty and existence
                        ' checks that validation used, so a folder deleted in between leaves
                        ' custom1 unchanged.
                        If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                        If optCustomCaseFolder.Checked Then
                            If txtCustomCaseFolder.Text.Length > 0 Then
                                If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                    m_case.custom1 = txtCustomCaseFolder.Text
                                End If
                            End If
                        End If
                        ' The creation date is stamped with today's short date string only when
                        ' the form's Tag is Nothing. Otherwise the date already on m_case is kept.
                        If Tag Is Nothing Then m_case.cCreationDate = Date.Today.ToShortDateString
                        ' A failed save shows a message and cancels the page change.
                        Try
                            ' Any exception from Save is shown to the user and cancels the move,
                            ' so the wizard stays on the case page where the user can retry.
                            m_case.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving your case:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End Try
                    Case "WizardPageParties"
                        ' The user is leaving the parties page.
                        If m_currentParty.hasChanged Then SaveParty()
                    Case "WizardPageMarriage"
                        ' The user is leaving the divorce data page.
                        Try
                            ' As above, a failed save cancels the page change.
                            SaveCase()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving your case:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End Try
                End Select
            ' Moving backward needs no validation and saves nothing, so no code runs for that
            ' direction.
            Case DevExpress.XtraWizard.Direction.Backward
                ' The wizard is moving backwards.

        End Select
    End Sub

    ''' <summary>
    ''' Edits the last shared marriage address stored directly on m_case; the county is included. If
    ''' the user cancels, m_case is left untouched, but the summary text box is still rebuilt from
    ''' MarriedAddressString.
    ''' </summary>
    Private Sub EditMarriageAddress()
        ' Show the address dialog.
        Using f As New dlgAddress
            f.txtAddress1.Text = m_case.marriedAddress1
            f.txtAddress2.Text = m_case.marriedAddress2
            f.txtCity.Text = m_case.marriedCity
            f.txtZip.Text = m_case.marriedZip
            f.txtCounty.Text = m_case.marriedCounty
            ' Select the appropriate state in the dropdown.
            For Each state As String In f.cmbState.Properties.Items
                If state = m_case.marriedState Then
                    f.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            If f.ShowDialog = DialogResult.OK Then
                m_case.marriedAddress1 = f.txtAddress1.Text
                m_case.marriedAddress2 = f.txtAddress2.Text
                m_case.marriedCity = f.txtCity.Text
                m_case.marriedZip = f.txtZip.Text
                m_case.marriedCounty = f.txtCounty.Text
                ' Clearing the state dropdown empties both the short and the full state name, so
                ' the two never disagree.
                If f.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty
                Else
                    m_case.marriedState = f.cmbState.SelectedItem
                    ' Looks up the full state name from the short one. If the lookup returns an
                    ' empty string, the short value is stored as the full name too; for example, a
                    ' state of "MA" with no match gives stateFull "MA".
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                    If m_case.marriedStateFull.Length = 0 Then m_case.marriedStateFull = m_case.marriedState
                End If
            End If
        End Using
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub

    ''' <summary>
    ''' Same flow as the marriage address editor, but it reads and writes m_currentChild and hides
    ''' the county field. The child's county is therefore never read or written here.
    ''' </summary>
    Private Sub EditChildAddress()
        ' Show the address dialog.
        Using f As New dlgAddress
            f.txtAddress1.Text = m_currentChild.address1
            f.txtAddress2.Text = m_currentChild.address2
            f.txtCity.Text = m_currentChild.city
            f.txtZip.Text = m_currentChild.zip
            ' Select the appropriate state in the dropdown.
            For Each state As String In f.cmbState.Properties.Items
                If state = m_currentChild.state Then
                    f.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            ' Divorce doesn't use the county.
            f.CountyLayoutControlItem.Visibility = LayoutVisibility.Never
            If f.ShowDialog = DialogResult.OK Then
                m_currentChild.address1 = f.txtAddress1.Text
                m_currentChild.address2 = f.txtAddress2.Text
                m_currentChild.city = f.txtCity.Text
                m_currentChild.zip = f.txtZip.Text
                If f.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    m_currentChild.state = f.cmbState.SelectedItem
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    If m_currentChild.stateFull.Length = 0 Then m_currentChild.stateFull = m_currentChild.state
                End If
            End If
        End Using
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    Private Sub txtChildAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        ' Every user-triggered handler logs its own method name and the form's Name before doing
        ' its work.
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditChildAddress()
    End Sub

    ''' <summary>
    ''' Copies the child's three name parts into the dialog and back again on OK. The text box then
    ''' shows fullName, computed by the Child object.
    ''' </summary>
    Private Sub EditChildName()
        ' Show the name dialog.
        Using f As New dlgName
            f.txtFirstName.Text = m_currentChild.firstName
            f.txtMiddleName.Text = m_currentChild.middleName
            f.txtLastName.Text = m_currentChild.lastName
            If f.ShowDialog = DialogResult.OK Then
                m_currentChild.firstName = f.txtFirstName.Text
                m_currentChild.middleName = f.txtMiddleName.Text
                m_currentChild.lastName = f.txtLastName.Text
            End If
        End Using
        txtChildName.Text = m_currentChild.fullName
    End Sub

    ''' <summary>
    ''' Reuses the name dialog with its own caption and prompt to edit the adopted name parts.
    ''' </summary>
    Private Sub EditChildAdoptedName()
        ' Show the name dialog.
        Using f As New dlgName
            f.Text = "Adopted Name"
            f.lblTitle.Text = "Enter the name to be used after adoption"
            f.txtFirstName.Text = m_currentChild.adoptedFirstName
            f.txtMiddleName.Text = m_currentChild.adoptedMiddleName
            f.txtLastName.Text = m_currentChild.adoptedLastName
            If f.ShowDialog = DialogResult.OK Then
                m_currentChild.adoptedFirstName = f.txtFirstName.Text
                m_currentChild.adoptedMiddleName = f.txtMiddleName.Text
                m_currentChild.adoptedLastName = f.txtLastName.Text
                ' The VB And operator evaluates all three length checks. adoptedFullName is reset
                ' to empty only when every part is empty. Otherwise this method leaves
                ' adoptedFullName as the Child object holds it, and that value is what the text
                ' box shows.
                If m_currentChild.adoptedFirstName.Length = 0 And
                        m_currentChild.adoptedMiddleName.Length = 0 And
                        m_currentChild.adoptedLastName.Length = 0 Then
                    m_currentChild.adoptedFullName = String.Empty
                End If
            End If
        End Using
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
    End Sub

    ''' <summary>
    ''' Clicking the same column again flips the sort order, while clicking a new column sorts it
    ''' ascending. For example, clicking column 2 three times gives ascending, then descending, then
    ''' ascending. The comparison itself is done by childListViewSorter, which lstChildren.Sort
    ''' uses.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        ' Determine whether the column is the same as the last column clicked.
        If childListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If childListViewSorter.Order = SortOrder.Ascending Then
                childListViewSorter.Order = SortOrder.Descending
            Else
                childListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default 
            ' to ascending.
            childListViewSorter.SortColumn = e.Column
            childListViewSorter.Order = SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(sender As Object, e As EventArgs) Handles btnSaveChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        SaveChild()
    End Sub

    ''' <summary>
    ''' Deletes every selected child after a single confirmation. The dialog switches to its
    ''' multiple-item wording when more than one row is selected. With no selection the method
    ''' returns before any dialog appears.
    ''' </summary>
    Private Sub DeleteChild()
        If lstChildren.SelectedItems.Count = 0 Then
            ' No children are selected in the list.
            Exit Sub
        End If
        Using f As New dlgConfirmDelete
            If lstChildren.SelectedItems.Count > 1 Then f.multiItems(True)
            If f.ShowDialog = Windows.Forms.DialogResult.Yes Then
                ' Delete the currently selected child.
                For Each child As ListViewItem In lstChildren.SelectedItems
                    ' Rows whose Tag is not a Child are skipped silently.
                    If TypeOf child.Tag Is Divorce.Common.Child Then
                        Try
                            CType(child.Tag, Divorce.Common.Child).Delete()
                        Catch ex As Exception
                            ' The first failure stops the loop. Children later in the selection
                            ' are not attempted, and the list is reloaded before exiting so it
                            ' shows whatever the store now holds.
                            XtraMessageBox.Show("There was an error deleting a child: " + vbCrLf + vbCrLf + ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' Refresh the child list.
                RefreshChildList()
            End If
        End Using
    End Sub

    Private Sub btnDeleteChild_Click(sender As Object, e As EventArgs) Handles btnDeleteChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        DeleteChild()
    End Sub

    Private Sub txtChildName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        ' The editor has more than one glyph button. The one captioned "Edit..." opens the name
        ' dialog. Any other glyph button that has an image opens the names database picker, and
        ' buttons that match neither test do nothing.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            ' The user clicked the Names Database button.
            Using f As New dlgChooseParty
                ' The picked record is used only when the dialog returns OK and its Tag holds a
                ' CommonParty. The record is then converted to the runtime type of the current
                ' child object, and the result replaces m_currentChild.
                If f.ShowDialog = DialogResult.OK AndAlso TypeOf (f.Tag) Is TLCommon.CommonParty Then
                    m_currentChild = CType(CType(f.Tag, TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), Divorce.Common.Child)
                    ' Rebinds before redisplaying, so the bound text boxes stop writing into the
                    ' replaced child and start writing into the new one.
                    BindChildFields()
                    ShowChild()
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditChildName()
    End Sub

    Private Sub lstChildren_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp
        ' F5 reloads the child list and Delete runs the same confirmed delete as the button; all
        ' other keys are ignored.
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    ''' <summary>
    ''' Switches the fields to the first selected child. While the selection changes, the list can
    ''' briefly have no selected item, and the early exit covers that case.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstChildren.SelectedIndexChanged
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        If m_currentChild.hasChanged Then
            ' Yes saves the old child before switching and No discards its changes. Cancel exits
            ' with m_currentChild and the fields unchanged, even though the list selection has
            ' already moved.
            Dim result As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveChild()
            End If
        End If
        ' The selection count is checked again after SaveChild has run, so the first selected
        ' item's Tag is read only while an item is still selected.
        If lstChildren.SelectedItems.Count > 0 Then
            m_currentChild = CType(lstChildren.SelectedItems.Item(0).Tag, Divorce.Common.Child)
            BindChildFields()
            ShowChild()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the current child with a new empty Child. The parent and same-address dropdowns are
    ''' cleared, because they are not driven by the child object's bindings.
    ''' </summary>
    Private Sub btnClearChildFields_Click(sender As System.Object, e As System.EventArgs) Handles btnClearChildFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        ' Start a new child.
        m_currentChild = New Divorce.Common.Child
        cmbBirthFather.SelectedItem = Nothing
        cmbBirthMother.SelectedItem = Nothing
        cmbSameAddressList.SelectedItem = Nothing
        BindChildFields()
        ShowChild()
    End Sub

    ''' <summary>
    ''' All three radio buttons share this handler, and it reads only their checked state, so the
    ''' result matches whichever button ends up checked. Plaintiff and Defendant set opposite
    ''' positions for the client and the other side. Neither clears both positions and also empties
    ''' ocReference.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCasePlaintiff.CheckedChanged, optCaseDefendant.CheckedChanged, optCaseNeither.CheckedChanged
        ' Set the position of the parties in the case.
        If optCasePlaintiff.Checked = True Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked = True Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If
    End Sub

    Private Sub cmbCaseMarriageState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        ' Only a button whose Kind equals the value 2 converted to ButtonPredefines clears the
        ' state selection; other buttons on the editor are ignored here.
        If e.Button.Kind = CType(2, ButtonPredefines) Then
            Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbChildBirthState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = CType(2, ButtonPredefines) Then
            Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditMarriageAddress()
    End Sub

    ''' <summary>
    ''' Same button dispatch as the child name editor, but a picked record replaces m_currentParty
    ''' instead.
    ''' </summary>
    Private Sub txtName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            ' The user clicked the Names Database button.
            Using f As New dlgChooseParty
                If f.ShowDialog = DialogResult.OK AndAlso TypeOf (f.Tag) Is TLCommon.CommonParty Then
                    m_currentParty = CType(CType(f.Tag, TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Divorce.Common.Party)
                    ' The converted party takes its case position from the radio buttons currently
                    ' checked, so the position chosen on the page survives the replacement. With
                    ' neither button checked, the position is empty.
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
            End Using
        End If
    End Sub

    Private Sub txtName_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditName()
    End Sub

    ''' <summary>
    ''' Parties, unlike children, show and edit a maiden name, so that layout item is made visible
    ''' first. Cancelling changes nothing, but the name text box is still refreshed from fullName.
    ''' </summary>
    Private Sub EditName()
        Using f As New dlgName
            f.LayoutControlMaidenName.Visibility = LayoutVisibility.Always
            f.txtFirstName.Text = m_currentParty.firstName
            f.txtMiddleName.Text = m_currentParty.middleName
            f.txtLastName.Text = m_currentParty.lastName
            f.txtMaidenName.Text = m_currentParty.maidenName
            If f.ShowDialog = DialogResult.OK Then
                m_currentParty.firstName = f.txtFirstName.Text
                m_currentParty.middleName = f.txtMiddleName.Text
                m_currentParty.lastName = f.txtLastName.Text
                m_currentParty.maidenName = f.txtMaidenName.Text
            End If
        End Using
        txtName.Text = m_currentParty.fullName
    End Sub

    ''' <summary>
    ''' Copies m_currentParty into the non-bound controls. Party objects are matched by value here,
    ''' not through bindings.
    ''' </summary>
    Private Sub ShowParty()
        txtName.Text = m_currentParty.fullName
        txtAddress.Text = m_currentParty.AddressString
        ' The same-address dropdown is first cleared, then set to the first other party whose
        ' non-empty address string equals this party's. Matching is exact string equality, and
        ' Equals keeps the party from matching itself.
        cmbSameAddressPartyList.SelectedItem = Nothing
        For Each p As Divorce.Common.Party In cmbSameAddressPartyList.Properties.Items
            If p.AddressString.Length > 0 AndAlso (p.AddressString = m_currentParty.AddressString And Not p.Equals(m_currentParty)) Then
                cmbSameAddressPartyList.SelectedItem = p
                Exit For
            End If
        Next
        txtAttorney.Text = m_currentParty.AttorneyDisplayName
        ' gender "0" checks Female and "1" checks Male. Any other value unchecks both buttons.
        If m_currentParty.gender = "0" Then
            optFemale.Checked = True
        ElseIf m_currentParty.gender = "1" Then
            optMale.Checked = True
        Else
            optFemale.Checked = False
            optMale.Checked = False
        End If
        If m_currentParty.positionInCase = "Plaintiff" Then
            optPlaintiff.Checked = True
        ElseIf m_currentParty.positionInCase = "Defendant" Then
            optDefendant.Checked = True
        Else
            optPlaintiff.Checked = False
            optDefendant.Checked = False
        End If
        ' Only a value that IsDate accepts reaches the date editor; anything else leaves it blank.
        If IsDate(m_currentParty.dob) Then
            dtDOB.EditValue = m_currentParty.dob
        Else
            dtDOB.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each text box's bindings are cleared before a new one is added, because WinForms rejects a
    ''' second binding to the same "Text" property. Clearing also detaches the box from the previous
    ''' party object. OnPropertyChanged writes every edit straight into the party's property without
    ''' waiting for the box to lose focus.
    ''' </summary>
    Private Sub BindPartyFields()
        ' Bind the text boxes to the party object.
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFax.DataBindings.Clear()
        txtFax.DataBindings.Add(New Binding("Text", m_currentParty, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Same flow as the marriage address editor, including the county, but it reads and writes
    ''' m_currentParty. The address text box is refreshed afterwards even when the dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub EditAddress()
        ' Show the address dialog.
        Using f As New dlgAddress
            f.txtAddress1.Text = m_currentParty.address1
            f.txtAddress2.Text = m_currentParty.address2
            f.txtCity.Text = m_currentParty.city
            f.txtZip.Text = m_currentParty.zip
            f.txtCounty.Text = m_currentParty.county
            ' Select the appropriate state in the dropdown.
            For Each state As String In f.cmbState.Properties.Items
                If state = m_currentParty.state Then
                    f.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            If f.ShowDialog = DialogResult.OK Then
                m_currentParty.address1 = f.txtAddress1.Text
                m_currentParty.address2 = f.txtAddress2.Text
                m_currentParty.city = f.txtCity.Text
                m_currentParty.zip = f.txtZip.Text
                m_currentParty.county = f.txtCounty.Text
                If f.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = f.cmbState.SelectedItem
                    ' Stores the full state name from the lookup, or falls back to the short name
                    ' when the lookup returns an empty string.
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using
        txtAddress.Text = m_currentParty.AddressString
    End Sub

    ''' <summary>
    ''' Logs the click and then edits the current party's attorney through EditAttorney.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)
        EditAttorney()
    End Sub

End Class
