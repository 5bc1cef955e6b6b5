' Runs the case-setup wizard on this form and the editors on its case, parties, marriage and child
' pages. Leaving the case page forward checks the required fields, copies them into m_case and
' saves it, and a failed check or save keeps the wizard on that page. Name and address editing
' goes through modal dialogs: values are copied in from the current record (m_case, m_currentParty
' or m_currentChild), copied back only on OK, and the display text box is then refreshed. When
' another record replaces m_currentParty or m_currentChild, the code rebinds the controls
' (BindPartyFields or BindChildFields) and then refreshes the display (ShowParty or ShowChild).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports DevExpress.XtraWizard
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports Vista_Api

Partial Public Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Wizard Page Flow"
    ''' <summary>
    ''' Checks and saves run only on forward moves, and each Case is chosen by the page being left
    ''' (PrevPage.Name). Setting e.Cancel keeps the wizard on that page. Backward moves and pages
    ''' not listed pass through with no check and no save.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    ' The required checks run in a fixed order: case name, then attorney, then
                    ' custom folder. The first failure shows a tooltip anchored to that control
                    ' and returns, so later checks and the save are skipped.
                    If Me.txtCaseName.Text.Length = 0 Then
                        'Display tooltip notifying user that this field is rquired.
                        Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                        Me.tipWizard.ToolTipTitle = "Case Name Required"
                        Me.tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 1)
                        ' The second Show call, with 5000 ms, is the one that sets how long the
                        ' tip stays visible.
                        Me.tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 5000)

                        ' Exit Sub matters here: it stops the case from being saved, and stops
                        ' m_case from getting values from a page that failed its check.
                        e.Cancel = True
                        Exit Sub

                    End If

                    If Me.cmbCaseAttorney.SelectedItem Is Nothing Then
                        'Display tooltip notifying user that this field is rquired.
                        Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                        Me.tipWizard.ToolTipTitle = "Attorney Required"
                        Me.tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 1)
                        Me.tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 5000)

                        e.Cancel = True
                        Exit Sub

                    End If

                    ' The folder is checked only when the custom option is chosen. An empty box
                    ' and a path that is not an existing directory each get their own message.
                    ' Both messages name the default-folder option by its current label and are
                    ' shown for 8000 ms.
                    If Me.optCustomCaseFolder.Checked Then
                        If Me.txtCustomCaseFolder.Text.Length = 0 Then
                            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                            Me.tipWizard.ToolTipTitle = "Folder Required"
                            Me.tipWizard.Show("You must select a folder for this case before you can continue." + System.Environment.NewLine + System.Environment.NewLine + "If you don't want to use a custom folder for this case, choose the " + System.Environment.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + System.Environment.NewLine + "option instead.", Me.txtCustomCaseFolder, 1)
                            Me.tipWizard.Show("You must select a folder for this case before you can continue." + System.Environment.NewLine + System.Environment.NewLine + "If you don't want to use a custom folder for this case, choose the " + System.Environment.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + System.Environment.NewLine + "option instead.", Me.txtCustomCaseFolder, 8000)

                            e.Cancel = True
                            Exit Sub
                        Else
                            ' DirectoryExists returns False for a path that is typed but does not
                            ' name an existing directory, so such a path is rejected here and
                            ' never reaches custom1.
                            If Not My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then
                                Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                                Me.tipWizard.ToolTipTitle = "Invalid Folder"
                                Me.tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + System.Environment.NewLine + "select a folder for this case before you can continue." + System.Environment.NewLine + System.Environment.NewLine + "If you don't want to use a custom folder for this case, choose the " + System.Environment.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + System.Environment.NewLine + "option instead.", Me.txtCustomCaseFolder, 1)
                                Me.tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + System.Environment.NewLine + "select a folder for this case before you can continue." + System.Environment.NewLine + System.Environment.NewLine + "If you don't want to use a custom folder for this case, choose the " + System.Environment.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + System.Environment.NewLine + "option instead.", Me.txtCustomCaseFolder, 8000)

                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If

                    ' Validation has passed by this point, so every value copied into m_case below
                    ' comes from controls that were just checked.
                    m_case.active = Me.optCaseActive.Checked

                    'get attorney selection.
                    If Me.cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        ' The case stores the selected Attorney's bboNum, not the combo item
                        ' itself.
                        m_case.aReference = CType(Me.cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    End If

                    'get folder pref
                    If Me.optDefaultCaseFolder.Checked Then
                        ' custom1 holds the folder preference: "0" means the default folder, and
                        ' any other value is the custom path. For example, with the default option
                        ' the value is "0"; with the custom option and an existing folder D:\Cases
                        ' it is "D:\Cases".
                        m_case.custom1 = "0"
                    End If

                    If Me.optCustomCaseFolder.Checked Then
                        If Me.txtCustomCaseFolder.Text.Length > 0 Then
                            If My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then
                                m_case.custom1 = Me.txtCustomCaseFolder.Text
                            End If
                        End If
                    End If

                    ' The creation date is stamped only when the form's Tag is Nothing. When Tag
                    ' is set, cCreationDate keeps the value it already has.
                    If Me.Tag Is Nothing Then
                        'Set creation date.
                        m_case.cCreationDate = Date.Today.ToShortDateString
                    End If

                    ' A failed save is reported and cancels the page change.
                    Try
                        ' The save runs on every forward move off this page, so going back and
                        ' forward again saves the case again.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + System.Environment.NewLine + System.Environment.NewLine + ex.Message + System.Environment.NewLine + System.Environment.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                Case "WizardPageParties"
                    ' An unchanged party skips the save, and this branch never cancels the page
                    ' change.
                    If m_currentParty.hasChanged Then
                        SaveParty()
                    End If


                Case "WizardPageMarriage"
                    Try
                        ' As on the case page, a save error is reported and keeps the wizard on
                        ' the marriage page.
                        SaveCase()

                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + System.Environment.NewLine + System.Environment.NewLine + ex.Message + System.Environment.NewLine + System.Environment.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                Case Else

            End Select

        Else
            Select Case e.Direction
                Case Direction.Backward

                Case Else

            End Select

        End If
    End Sub
#End Region

#Region "Case Page"
    ''' <summary>
    ''' This one handler serves all three position radio buttons. Plaintiff sets the client to
    ''' "Plaintiff" and nmcPosition to "Defendant". Defendant sets the reverse. Neither clears both
    ''' fields.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As Object, e As EventArgs) Handles optCaseNeither.CheckedChanged, optCaseDefendant.CheckedChanged, optCasePlaintiff.CheckedChanged
        If Me.optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"

        ElseIf Me.optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"

        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            ' ocReference is cleared only when neither position is chosen; the other two branches
            ' leave it as it is.
            m_case.ocReference = String.Empty

        End If
    End Sub
#End Region

#Region "Marriage Page"

    ''' <summary>
    ''' The dialog is filled from m_case, and the values are written back only on OK. The text box
    ''' is refreshed after the dialog closes, even on Cancel.
    ''' </summary>
    Private Sub EditMarriageAddress()
        'show the dlgaddress dialog box.
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_case.marriedAddress1
            addressDialog.txtAddress2.Text = m_case.marriedAddress2
            addressDialog.txtCity.Text = m_case.marriedCity
            addressDialog.txtZip.Text = m_case.marriedZip
            addressDialog.txtCounty.Text = m_case.marriedCounty

            ' The state is preselected only when an item equals the stored abbreviation exactly.
            ' If nothing matches, the combo starts with no selection, and pressing OK without
            ' choosing a state clears the stored state.
            For Each stateAbberviation As String In addressDialog.cmbState.Properties.Items
                If stateAbberviation = m_case.marriedState Then
                    addressDialog.cmbState.SelectedItem = stateAbberviation
                    Exit For
                End If
            Next

            If addressDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'set values
                m_case.marriedAddress1 = addressDialog.txtAddress1.Text
                m_case.marriedAddress2 = addressDialog.txtAddress2.Text
                m_case.marriedCity = addressDialog.txtCity.Text
                m_case.marriedZip = addressDialog.txtZip.Text
                m_case.marriedCounty = addressDialog.txtCounty.Text

                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty

                Else
                    m_case.marriedState = CType(addressDialog.cmbState.SelectedItem, String)
                    ' When the lookup returns an empty name, the full name falls back to the
                    ' abbreviation. For example, an abbreviation the lookup doesn't know ends up
                    ' in both marriedState and marriedStateFull.
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)

                    If m_case.marriedStateFull.Length = 0 Then
                        m_case.marriedStateFull = m_case.marriedState
                    End If
                End If
            End If
        End Using

        'update the text box
        Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        ' The button click and the double-click both log the event under the handler's own method
        ' name and open the same editor.
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditMarriageAddress()
    End Sub

    Private Sub cmbCaseMarriageState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        ' Only the Delete-kind button clears the selected state; the combo's other buttons are
        ' ignored here.
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

            Me.cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

#End Region

#Region "Child Page"
    ''' <summary>
    ''' Works like the marriage address editor but writes to m_currentChild and its AddressString.
    ''' </summary>
    Private Sub EditChildAddress()
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_currentChild.address1
            addressDialog.txtAddress2.Text = m_currentChild.address2
            addressDialog.txtCity.Text = m_currentChild.city
            addressDialog.txtZip.Text = m_currentChild.zip

            For Each stateAbberviation As String In addressDialog.cmbState.Properties.Items
                If stateAbberviation = m_currentChild.state Then
                    addressDialog.cmbState.SelectedItem = stateAbberviation
                    Exit For
                End If
            Next

            ' The county row is hidden, and county is neither loaded nor saved for a child.
            addressDialog.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If addressDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'set values
                m_currentChild.address1 = addressDialog.txtAddress1.Text
                m_currentChild.address2 = addressDialog.txtAddress2.Text
                m_currentChild.city = addressDialog.txtCity.Text
                m_currentChild.zip = addressDialog.txtZip.Text

                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty

                Else
                    m_currentChild.state = CType(addressDialog.cmbState.SelectedItem, String)
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)

                    If m_currentChild.stateFull.Length = 0 Then
                        m_currentChild.stateFull = m_currentChild.state
                    End If
                End If
            End If
        End Using

        'update the text box
        Me.txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    Private Sub txtChildAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditChildAddress()
    End Sub

    ''' <summary>
    ''' The three name parts are written back only on OK. The text box then shows the child's
    ''' fullName either way.
    ''' </summary>
    Private Sub EditChildName()
        Using nameDialog As New dlgName
            nameDialog.txtFirstName.Text = m_currentChild.firstName
            nameDialog.txtMiddleName.Text = m_currentChild.middleName
            nameDialog.txtLastName.Text = m_currentChild.lastName

            If nameDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentChild.firstName = nameDialog.txtFirstName.Text
                m_currentChild.middleName = nameDialog.txtMiddleName.Text
                m_currentChild.lastName = nameDialog.txtLastName.Text
            End If
        End Using

        Me.txtChildName.Text = m_currentChild.fullName
    End Sub

    ''' <summary>
    ''' Reuses the name dialog with a new title and prompt, so that it edits the adopted-name
    ''' fields.
    ''' </summary>
    Private Sub EditChildAdoptedName()
        Using nameDialog As New dlgName
            nameDialog.Text = "Adopted Name"
            nameDialog.lblTitle.Text = "Enter the name to be used after adoption"

            nameDialog.txtFirstName.Text = m_currentChild.adoptedFirstName
            nameDialog.txtMiddleName.Text = m_currentChild.adoptedMiddleName
            nameDialog.txtLastName.Text = m_currentChild.adoptedLastName

            If nameDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentChild.adoptedFirstName = nameDialog.txtFirstName.Text
                m_currentChild.adoptedMiddleName = nameDialog.txtMiddleName.Text
                m_currentChild.adoptedLastName = nameDialog.txtLastName.Text

                ' When all three adopted parts are empty after OK, adoptedFullName is set to empty
                ' explicitly. For example, "", "" and "" give an empty adopted full name.
                ' Otherwise adoptedFullName is not assigned here.
                If m_currentChild.adoptedFirstName.Length = 0 And m_currentChild.adoptedMiddleName.Length = 0 And m_currentChild.adoptedLastName.Length = 0 Then
                    m_currentChild.adoptedFullName = String.Empty
                End If
            End If
        End Using

        Me.txtChildAdoptedName.Text = m_currentChild.adoptedFullName
    End Sub

    ''' <summary>
    ''' Clicking the column that is already sorted flips the order. Clicking a different column
    ''' makes it the sort column and keeps the current order. For example, with column 1 ascending,
    ''' clicking column 1 gives descending; clicking column 2 then sorts column 2 descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstChildren.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        If Me.childListViewSorter.SortColumn = e.Column Then
            If Me.childListViewSorter.Order = Windows.Forms.SortOrder.Ascending Then
                Me.childListViewSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                Me.childListViewSorter.Order = Windows.Forms.SortOrder.Ascending
            End If

        Else
            Me.childListViewSorter.SortColumn = e.Column

        End If

        Me.lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(sender As Object, e As EventArgs) Handles btnSaveChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        Me.SaveChild()
    End Sub

    Private Sub DeleteChild()
        ' The selected count is converted to Boolean, so any selection counts as True and zero
        ' selections do nothing.
        If Me.lstChildren.SelectedItems.Count Then

            'first show the dialog to confirm the deletion.
            Using confirmDeleteDialog As New dlgConfirmDelete
                If Me.lstChildren.SelectedItems.Count > 1 Then
                    ' True is passed only when more than one child is selected.
                    confirmDeleteDialog.multiItems(True)
                End If

                If confirmDeleteDialog.ShowDialog = Windows.Forms.DialogResult.Yes Then

                    ' The selected children are deleted one at a time, and items whose Tag is not
                    ' a Child are skipped. At the first failure the error is shown, the list is
                    ' refreshed and the loop stops. Children already deleted stay deleted, and the
                    ' remaining ones are not attempted.
                    For Each item As ListViewItem In Me.lstChildren.SelectedItems
                        If TypeOf item.Tag Is Child Then
                            Try
                                DirectCast(item.Tag, Child).Delete()
                            Catch ex As Exception
                                XtraMessageBox.Show("There was an error deleting a child: " + System.Environment.NewLine + System.Environment.NewLine + ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Me.RefreshChildList()

                                Exit Sub

                            End Try
                        End If
                    Next

                    ' The list is refreshed once, after every deletion has succeeded.
                    Me.RefreshChildList()

                End If

            End Using
        End If
    End Sub

    Private Sub btnDeleteChild_Click(sender As Object, e As EventArgs) Handles btnDeleteChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        Me.DeleteChild()
    End Sub

    Private Sub txtChildName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        ' The two glyph buttons are told apart first by the caption "Edit...", which opens the
        ' name editor. Any other glyph button that has an image opens the party picker. Because of
        ' this order, an "Edit..." button with an image still opens the name editor.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()

        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            'show the choose party dialog.
            Using choosePartyDialog As New dlgChooseParty
                If choosePartyDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'load the party
                    If TypeOf choosePartyDialog.Tag Is TLCommon.CommonParty Then
                        ' The picked CommonParty is converted to the runtime type of
                        ' m_currentChild and replaces it. The controls are then rebound to the new
                        ' object before the display is refreshed.
                        m_currentChild = DirectCast(DirectCast(choosePartyDialog.Tag, TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), Child)

                        Me.BindChildFields()

                        Me.ShowChild()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditChildName()
    End Sub

    Private Sub lstChildren_KeyUp(sender As Object, e As KeyEventArgs) Handles lstChildren.KeyUp
        ' F5 refreshes the list, and the Delete key goes through the same confirmation path as the
        ' delete button.
        If e.KeyCode = Keys.F5 Then
            Me.RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            Me.DeleteChild()
        End If
    End Sub

    Private Sub lstChildren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstChildren.SelectedIndexChanged
        ' An event with no selection is ignored. If the current child has changes, Yes saves them,
        ' No drops them and switches, and Cancel returns and leaves m_currentChild as it is.
        If Me.lstChildren.SelectedItems.Count Then
            If m_currentChild.hasChanged Then
                Dim result As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If result = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub

                ElseIf result = Windows.Forms.DialogResult.Yes Then
                    Me.SaveChild()

                End If
            End If

            ' The count is checked again because SaveChild may run between the first check and
            ' this one.
            If Me.lstChildren.SelectedItems.Count > 0 Then
                ' With several rows selected, only the first one becomes the current child.
                m_currentChild = DirectCast(Me.lstChildren.SelectedItems(0).Tag, Child)
                Me.BindChildFields()
                Me.ShowChild()

            End If
        End If
    End Sub

    Private Sub btnClearChildFields_Click(sender As Object, e As EventArgs) Handles btnClearChildFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        ' A new empty Child replaces the current one. The three combos are cleared here so they
        ' don't keep the previous child's choices.
        m_currentChild = New Child
        Me.cmbBirthFather.SelectedItem = Nothing
        Me.cmbBirthMother.SelectedItem = Nothing
        Me.cmbSameAddressList.SelectedItem = Nothing
        Me.BindChildFields()
        Me.ShowChild()
    End Sub

    Private Sub cmbChildBirthState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

            Me.cmbChildBirthState.SelectedItem = Nothing

        End If
    End Sub
#End Region

#Region "Parties Page"
    ''' <summary>
    ''' Same button pattern as the child name field, but for m_currentParty.
    ''' </summary>
    Private Sub txtName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()

        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            'show the choose party dialog.
            Using choosePartyDialog As New dlgChooseParty
                If choosePartyDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'load the party
                    If TypeOf choosePartyDialog.Tag Is TLCommon.CommonParty Then
                        ' The picked party's positionInCase is taken from the radio buttons on
                        ' this page, and is empty when neither is checked.
                        m_currentParty = DirectCast(DirectCast(choosePartyDialog.Tag, TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Divorce.Common.Party)

                        If Me.optPlaintiff.Checked Then
                            m_currentParty.positionInCase = "Plaintiff"
                        ElseIf Me.optDefendant.Checked Then
                            m_currentParty.positionInCase = "Defendant"
                        Else
                            m_currentParty.positionInCase = String.Empty
                        End If

                        Me.BindPartyFields()

                        Me.ShowParty()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditName()
    End Sub

    Private Sub EditName()
        Using nameDialog As New dlgName
            ' The maiden-name row is shown only in this party name editor.
            nameDialog.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            nameDialog.txtFirstName.Text = m_currentParty.firstName
            nameDialog.txtMiddleName.Text = m_currentParty.middleName
            nameDialog.txtLastName.Text = m_currentParty.lastName
            nameDialog.txtMaidenName.Text = m_currentParty.maidenName

            If nameDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.firstName = nameDialog.txtFirstName.Text
                m_currentParty.middleName = nameDialog.txtMiddleName.Text
                m_currentParty.lastName = nameDialog.txtLastName.Text
                m_currentParty.maidenName = nameDialog.txtMaidenName.Text
            End If
        End Using

        Me.txtName.Text = m_currentParty.fullName
    End Sub

    ''' <summary>
    ''' Copies m_currentParty into the controls that are not data-bound; phone, fax, SSN and email
    ''' come from BindPartyFields instead.
    ''' </summary>
    Private Sub ShowParty()
        Me.txtName.Text = m_currentParty.fullName
        Me.txtAddress.Text = m_currentParty.AddressString
        Me.cmbSameAddressPartyList.SelectedItem = Nothing
        ' Selects the first other party whose AddressString is non-empty and equal to the current
        ' party's. Blank addresses are never matched, so two parties with empty addresses are not
        ' linked.
        For Each recipient As Divorce.Common.Party In Me.cmbSameAddressPartyList.Properties.Items
            'if this party has the same address as the current party and isn't the current party, select it in the same address combo.
            If recipient.AddressString.Length > 0 Then
                ' Equals keeps the current party from matching itself.
                If recipient.AddressString = m_currentParty.AddressString And Not recipient.Equals(m_currentParty) Then
                    Me.cmbSameAddressPartyList.SelectedItem = recipient
                    Exit For
                End If
            End If
        Next

        Me.txtAttorney.Text = m_currentParty.AttorneyDisplayName

        ' Gender "0" checks Female and "1" checks Male. Any other value, including empty, unchecks
        ' both.
        If m_currentParty.gender = "0" Then
            Me.optFemale.Checked = True

        ElseIf m_currentParty.gender = "1" Then
            Me.optMale.Checked = True

        Else
            Me.optFemale.Checked = False
            Me.optMale.Checked = False

        End If

        If m_currentParty.positionInCase = "Plaintiff" Then
            Me.optPlaintiff.Checked = True

        ElseIf m_currentParty.positionInCase = "Defendant" Then
            Me.optDefendant.Checked = True

        Else
            Me.optPlaintiff.Checked = False
            Me.optDefendant.Checked = False

        End If

        ' A dob that IsDate rejects shows as an empty date editor.
        If IsDate(m_currentParty.dob) Then
            Me.dtDOB.EditValue = m_currentParty.dob
        Else
            Me.dtDOB.EditValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each control's bindings are cleared before a new one is added. WinForms does not allow two
    ''' bindings on the same Text property, and clearing also drops the link to the previous party.
    ''' With OnPropertyChanged, the party's value is written back on every change to the text.
    ''' </summary>
    Private Sub BindPartyFields()
        Me.txtPhone.DataBindings.Clear()
        Me.txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        Me.txtFax.DataBindings.Clear()
        Me.txtFax.DataBindings.Add(New Binding("Text", m_currentParty, "fax", False, DataSourceUpdateMode.OnPropertyChanged))

        Me.txtSSN.DataBindings.Clear()
        Me.txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        Me.txtEmail.DataBindings.Clear()
        Me.txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    'control events
    Private Sub txtAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditAddress()
    End Sub

    ''' <summary>
    ''' Same copy-in, copy-back-on-OK pattern as the other address editors, including county.
    ''' txtAddress is refreshed from AddressString on both OK and Cancel.
    ''' </summary>
    Private Sub EditAddress()
        'show the dlgaddress dialog box.
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_currentParty.address1
            addressDialog.txtAddress2.Text = m_currentParty.address2
            addressDialog.txtCity.Text = m_currentParty.city
            addressDialog.txtZip.Text = m_currentParty.zip
            addressDialog.txtCounty.Text = m_currentParty.county

            For Each stateAbberviation As String In addressDialog.cmbState.Properties.Items
                If stateAbberviation = m_currentParty.state Then
                    addressDialog.cmbState.SelectedItem = stateAbberviation
                    Exit For
                End If
            Next

            If addressDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'set values
                m_currentParty.address1 = addressDialog.txtAddress1.Text
                m_currentParty.address2 = addressDialog.txtAddress2.Text
                m_currentParty.city = addressDialog.txtCity.Text
                m_currentParty.zip = addressDialog.txtZip.Text
                m_currentParty.county = addressDialog.txtCounty.Text

                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty

                Else
                    m_currentParty.state = CType(addressDialog.cmbState.SelectedItem, String)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)

                    If m_currentParty.stateFull.Length = 0 Then
                        m_currentParty.stateFull = m_currentParty.state
                    End If
                End If
            End If
        End Using

        'update the text box
        Me.txtAddress.Text = m_currentParty.AddressString
    End Sub

    Private Sub txtAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        ' Logs the click before opening the attorney editor.
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        EditAttorney()
    End Sub
#End Region
End Class
