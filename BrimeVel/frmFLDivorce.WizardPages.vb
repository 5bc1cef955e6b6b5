' Handles a case wizard's page changes and the editors on its case, party, marriage and children
' pages. When the user moves forward, the page being left is checked and its data is copied into
' m_case or the current party and saved; when the user moves back, nothing is checked or saved.
' The name and address dialogs are filled from m_case, m_currentParty or m_currentChild, and their
' values are copied back only when the user presses OK. After either result, the matching display
' text box is rebuilt from the object. Whenever m_currentParty or m_currentChild is replaced with
' a different object, the matching Bind…Fields and Show… pair must run next, so that the bound
' controls and the display text follow the new object.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters
Imports System.Reflection
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Imports BranoBexDB

Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' The previous page's control Name decides which checks and saves run. Each failed check sets
    ''' e.Cancel and returns right away, so later checks never run and m_case is left untouched. A
    ''' backward move skips all of this, so values typed on a page are stored only when that page is
    ''' later left going forward.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As System.Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        'If we're going backwards, don't let the user get hung up on a required field error message and force them forward
        If e.Direction = Direction.Backward Then
            'This SHOULD let the user go backwards freely - we'll still have to store the values when moving forward
        ElseIf e.Direction = Direction.Forward Then
            'This is if we're moving forward - we'll attempt to save the information to the case or party objects
            Select Case CType(e.PrevPage, Control).Name
                Case "WizardPageCase"
                    'Verify that required information is valid
                    'Case name isn't null
                    If txtCaseName.Text.Length = 0 Then
                        ' Each warning sets the icon and title first and then calls Show twice,
                        ' first with a 1 ms duration and then with 5000 ms. The second call is the
                        ' one that leaves the message on screen.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        ' The tip is anchored to the field that failed, which points the user at
                        ' the control to fix.
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If
                    'An attorney is selected
                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If
                    'Custom folder - if a custom folder is selected, it actually exists
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            ' The message text includes optDefaultCaseFolder.Text at run time, so
                            ' it always names the default option with its current caption. This
                            ' tip stays up for 8000 ms because the message is longer than the
                            ' others.
                            tipWizard.Show("You must select a folder for this case before you can continue." &
                                           vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder " &
                                           "for this case, choose the " & vbNewLine & "'" &
                                           optDefaultCaseFolder.Text & "'" &
                                           vbCrLf & "option instead." _
                                           , txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." &
                                           vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder " &
                                           "for this case, choose the " & vbNewLine & "'" &
                                           optDefaultCaseFolder.Text & "'" &
                                           vbCrLf & "option instead." _
                                           , txtCustomCaseFolder, 8000)

                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid " &
                                            "or does not exist. You must " & vbNewLine &
                                            "select a folder for this case " &
                                            "before you can continue." &
                                           vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder " &
                                           "for this case, choose the " & vbNewLine & "'" &
                                           optDefaultCaseFolder.Text & "'" &
                                           vbCrLf & "option instead." _
                                           , txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid " &
                                            "or does not exist. You must " & vbNewLine &
                                            "select a folder for this case " &
                                            "before you can continue." &
                                           vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder " &
                                           "for this case, choose the " & vbNewLine & "'" &
                                           optDefaultCaseFolder.Text & "'" &
                                           vbCrLf & "option instead." _
                                           , txtCustomCaseFolder, 8000)

                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    'Store case information in the case object
                    m_case.active = optCaseActive.Checked

                    ' The attorney check above has already passed, so the Else branch is the one
                    ' taken. bboNum from the selected Attorney becomes the case's aReference.
                    If Me.cmbCaseAttorney.SelectedItem Is Nothing Then
                    Else
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum

                    End If

                    ' custom1 holds either the marker "0" for the default folder or the full
                    ' custom path. Because the custom path was already validated, exactly one of
                    ' these two assignments takes effect.
                    If optDefaultCaseFolder.Checked Then
                        m_case.custom1 = "0" 'use default case folder
                    End If
                    If optCustomCaseFolder.Checked AndAlso txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                        m_case.custom1 = txtCustomCaseFolder.Text
                    End If

                    ' The creation date is stamped only when the form's Tag is Nothing. When Tag
                    ' holds anything, the existing date is kept. The date is stored as a string in
                    ' the current culture's short-date format.
                    If Me.Tag Is Nothing Then
                        m_case.cCreationDate = Date.Today.ToShortDateString
                    End If

                    ' A failed save shows a message and cancels the page change.
                    Try
                        ' The values assigned above stay on m_case even if Save throws, so a retry
                        ' of the forward move saves them again.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine &
                            ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' The party is saved only when hasChanged is set, so leaving the page without
                ' edits writes nothing. There is no Try here, so an exception from SaveParty does
                ' not set e.Cancel.
                Case "WizardPageParties"
                    'Verify that required information is valid
                    If m_currentParty.hasChanged Then
                        'The user has made changes to the current party since the last save - save it and rebind all the panels
                        SaveParty()

                    End If
                ' As with the case page, a save error is reported and cancels the page change.
                Case "WizardPageMarriage"
                    Try
                        ' Leaving the marriage page calls SaveCase, not m_case.Save as the case
                        ' page does.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine &
                            ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
                ' Leaving the children or financials page runs no check and no save; children are
                ' saved through btnSaveChild instead.
                Case "WizardPageChildren"
                Case "WizardPageFinancials"
            End Select

        End If
    End Sub
    ''' <summary>
    ''' The dialog is pre-filled from m_case's married-address fields. For example, with
    ''' marriedState "FL", the loop selects the combo item equal to "FL". If no item matches
    ''' exactly, the state combo stays empty.
    ''' </summary>
    Private Sub EditMarriageAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_case.marriedAddress1
            dlg.txtAddress2.Text = m_case.marriedAddress2
            dlg.txtCity.Text = m_case.marriedCity
            dlg.txtZip.Text = m_case.marriedZip
            dlg.txtCounty.Text = m_case.marriedCounty
            For Each item As String In dlg.cmbState.Properties.Items
                If item = m_case.marriedState Then
                    dlg.cmbState.SelectedItem = item
                    Exit For
                End If
            Next
            ' Only OK copies the dialog back. Any other result leaves m_case as it was, but the
            ' text box below is still refreshed.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_case.marriedAddress1 = dlg.txtAddress1.Text
                m_case.marriedAddress2 = dlg.txtAddress2.Text
                m_case.marriedCity = dlg.txtCity.Text
                m_case.marriedZip = dlg.txtZip.Text
                m_case.marriedCounty = dlg.txtCounty.Text
                ' An empty state selection clears both the abbreviation and the full name, so the
                ' two never disagree.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty
                Else
                    m_case.marriedState = CStr(dlg.cmbState.SelectedItem)
                    ' If GetFullStateName returns an empty string for the abbreviation, the
                    ' abbreviation itself is stored as the full name. So stateFull is never empty
                    ' when a state is chosen.
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                    If m_case.marriedStateFull.Length = 0 Then
                        m_case.marriedStateFull = m_case.marriedState
                    End If
                End If
            End If
        End Using
        ' This runs after the Using block for every dialog result, so the text box always shows
        ' m_case's current MarriedAddressString.
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub
    ''' <summary>
    ''' This follows the same fill-and-copy pattern as EditMarriageAddress but for m_currentChild.
    ''' The county row is hidden, and no county is read or written.
    ''' </summary>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_currentChild.address1
            dlg.txtAddress2.Text = m_currentChild.address2
            dlg.txtCity.Text = m_currentChild.city
            dlg.txtZip.Text = m_currentChild.zip
            For Each item As String In dlg.cmbState.Properties.Items
                If item = m_currentChild.state Then
                    dlg.cmbState.SelectedItem = item
                    Exit For
                End If
            Next
            ' Hiding the layout item hides the county editor, so the user cannot enter a value
            ' that would never be stored.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentChild.address1 = dlg.txtAddress1.Text
                m_currentChild.address2 = dlg.txtAddress2.Text
                m_currentChild.city = dlg.txtCity.Text
                m_currentChild.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    m_currentChild.state = CStr(dlg.cmbState.SelectedItem)
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    If m_currentChild.stateFull.Length = 0 Then
                        m_currentChild.stateFull = m_currentChild.state
                    End If
                End If
            End If
        End Using
        ' The child text box is refreshed from AddressString whatever the dialog result was.
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    ''' <summary>
    ''' Each UI handler passes its own method name (from reflection) and the form's Name to
    ''' Utilities.LogUXEvent before doing its work.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtChildAddress.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditChildAddress()
    End Sub
    ''' <summary>
    ''' Only the three name parts are written back; fullName is read afterwards to refresh
    ''' txtChildName.
    ''' </summary>
    Private Sub EditChildName()
        Using dlg As New dlgName
            dlg.txtFirstName.Text = m_currentChild.firstName
            dlg.txtMiddleName.Text = m_currentChild.middleName
            dlg.txtLastName.Text = m_currentChild.lastName
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentChild.firstName = dlg.txtFirstName.Text
                m_currentChild.middleName = dlg.txtMiddleName.Text
                m_currentChild.lastName = dlg.txtLastName.Text
                'Bindings should take care of the fullname and attorneyDisplay name vales automatically - no sense in doing it manually here.
            End If
        End Using
        txtChildName.Text = m_currentChild.fullName
    End Sub
    ''' <summary>
    ''' This reuses the name dialog with a different caption and title, working on the child's
    ''' adopted-name fields rather than the birth name.
    ''' </summary>
    Private Sub EditChildAdoptedName()
        Using dlg As New dlgName
            dlg.Text = "Adopted Name"
            dlg.lblTitle.Text = "Enter the name to be used after adoption"
            dlg.txtFirstName.Text = m_currentChild.adoptedFirstName
            dlg.txtMiddleName.Text = m_currentChild.adoptedMiddleName
            dlg.txtLastName.Text = m_currentChild.adoptedLastName
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentChild.adoptedFirstName = dlg.txtFirstName.Text
                m_currentChild.adoptedMiddleName = dlg.txtMiddleName.Text
                m_currentChild.adoptedLastName = dlg.txtLastName.Text
                'Bindings should take care of the fullname and attorneyDisplay name vales automatically - no sense in doing it manually here.
                If m_currentChild.adoptedFirstName.Length = 0 And m_currentChild.adoptedMiddleName.Length = 0 And m_currentChild.adoptedLastName.Length = 0 Then
                    m_currentChild.adoptedFullName = String.Empty
                End If
            End If
        End Using
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
    End Sub

    ''' <summary>
    ''' Clicking the current sort column flips its order. Clicking a different column changes only
    ''' the column and keeps the order. For example, if column 0 is ascending, a click on 0 makes it
    ''' descending, and a later click on 2 sorts column 2 descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        If childListViewSorter.SortColumn = e.Column Then
            If childListViewSorter.Order = Windows.Forms.SortOrder.Ascending Then
                childListViewSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                childListViewSorter.Order = Windows.Forms.SortOrder.Ascending
            End If
        Else
            childListViewSorter.SortColumn = e.Column
        End If
        ' Sort is called explicitly after the sorter's settings change so that the list reorders
        ' using them.
        lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveChild.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        SaveChild()
    End Sub
    ''' <summary>
    ''' Returns at once when nothing is selected. The confirm dialog switches to its multi-item form
    ''' when more than one child is selected.
    ''' </summary>
    Private Sub DeleteChild()
        If lstChildren.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        'Confirm
        Using dlg As New dlgConfirmDelete
            If lstChildren.SelectedItems.Count > 1 Then
                dlg.multiItems(True)
            End If
            If dlg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                ' Items whose Tag is not a Child are skipped. Children are deleted in selection
                ' order, and the list is refreshed once after the loop, not inside it.
                For Each item As ListViewItem In lstChildren.SelectedItems
                    If TypeOf item.Tag Is Divorce.Common.Child Then
                        Try
                            CType(item.Tag, Divorce.Common.Child).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a child: " & vbNewLine & vbNewLine &
                                ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Exit Sub
                        End Try
                    End If
                Next
                RefreshChildList()
            End If
        End Using
    End Sub

    Private Sub btnDeleteChild_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteChild.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        DeleteChild()
    End Sub

    Private Sub txtChildName_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        ' The button is identified by its Kind and Caption: the Glyph button captioned "Edit..."
        ' edits the name, and any other Glyph button with an image opens the party chooser. And
        ' evaluates both sides of each test.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            'Available People
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog() = DialogResult.OK Then
                    If TypeOf dlg.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        'Is there any way at all for me to program this worse?
                        m_currentChild = CType(CType(dlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), BranoBexDB.Divorce.Common.Child)
                        ' Binding must be redone before ShowChild so that the controls write to
                        ' the new object rather than the replaced one.
                        BindChildFields()
                        ShowChild()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(sender As Object, e As System.EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditChildName()
    End Sub


    ''' <summary>
    ''' F5 reloads the child list, and Delete runs the same confirm-and-delete path as the delete
    ''' button.
    ''' </summary>
    Private Sub lstChildren_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    Private Sub lstChildren_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstChildren.SelectedIndexChanged
        ' This event also fires when the selection is cleared; that case returns before any
        ' prompt.
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        If m_currentChild.hasChanged = True Then
            Dim res = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Cancel returns without switching, so m_currentChild and its bound fields stay on the
            ' previous child. No switches without saving, and Yes saves before switching.
            If res = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            If res = System.Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If
        End If

        If lstChildren.SelectedItems.Count > 0 Then
            ' Only the first selected item becomes current when several are selected; its Tag is
            ' cast to Child without a type check.
            m_currentChild = CType(lstChildren.SelectedItems(0).Tag, Divorce.Common.Child)
            BindChildFields()
            ShowChild()
        End If
    End Sub

    ''' <summary>
    ''' This starts a fresh child without asking about unsaved changes on the current one. The three
    ''' party combos are cleared so that no earlier choice is shown against the empty child.
    ''' </summary>
    Private Sub btnClearChildFields_Click(sender As System.Object, e As System.EventArgs) Handles btnClearChildFields.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        m_currentChild = New Divorce.Common.Child()
        Me.cmbBirthFather.SelectedItem = Nothing
        Me.cmbBirthMother.SelectedItem = Nothing
        Me.cmbSameAddressList.SelectedItem = Nothing
        BindChildFields()
        ShowChild()
    End Sub

    ''' <summary>
    ''' All three option buttons share this handler, so one click can run it once for the button
    ''' losing its check and once for the one gaining it. Both runs end with the same result.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCaseNeither.CheckedChanged, optCaseRespondent.CheckedChanged, optCasePetitioner.CheckedChanged
        ' The client and nmc positions are always set as opposites: Petitioner pairs with
        ' Respondent and the reverse.
        If optCasePetitioner.Checked Then
            m_case.clientPosition = "Petitioner"
            m_case.nmcPosition = "Respondent"
        ElseIf optCaseRespondent.Checked Then
            m_case.clientPosition = "Respondent"
            m_case.nmcPosition = "Petitioner"
        Else
            ' Neither side clears both positions and also ocReference.
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If
    End Sub

    Private Sub cmbCaseMarriageState_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        ' Only the Delete button clears the state and is logged; other button kinds are ignored.
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbChildBirthState_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtName_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        ' This mirrors txtChildName_ButtonClick but replaces m_currentParty.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            'Available People
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If TypeOf dlg.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        'Is there any way at all for me to program this worse?
                        m_currentParty = CType(CType(dlg.Tag, TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), Divorce.Common.Party)
                        'ConvertTo doesn't fire the selected changed event, even though we have actually made a destructive change to the object. Force party management
                        If optPetitioner.Checked Then
                            m_currentParty.positionInCase = "Petitioner"
                        ElseIf optRespondent.Checked Then
                            m_currentParty.positionInCase = "Respondent"
                        Else
                            m_currentParty.positionInCase = String.Empty
                        End If
                        ' Rebinding comes before ShowParty so that phone, fax, SSN and email write
                        ' to the converted object.
                        BindPartyFields()
                        ShowParty()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtName_DoubleClick(sender As Object, e As System.EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditName()
    End Sub


    ''' <summary>
    ''' The maiden-name row is made visible because only parties use it; the child dialogs leave it
    ''' in the dialog's own state.
    ''' </summary>
    Private Sub EditName()
        Using dlg As New dlgName
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            dlg.txtFirstName.Text = m_currentParty.firstName
            dlg.txtMiddleName.Text = m_currentParty.middleName
            dlg.txtLastName.Text = m_currentParty.lastName
            dlg.txtMaidenName.Text = m_currentParty.maidenName
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentParty.firstName = dlg.txtFirstName.Text
                m_currentParty.middleName = dlg.txtMiddleName.Text
                m_currentParty.lastName = dlg.txtLastName.Text
                m_currentParty.maidenName = dlg.txtMaidenName.Text
                'Bindings should take care of the fullname and attorneyDisplay name vales automatically - no sense in doing it manually here.
            End If
        End Using
        txtName.Text = m_currentParty.fullName
    End Sub

    ''' <summary>
    ''' This pushes m_currentParty into the unbound controls; the bound text boxes are handled by
    ''' BindPartyFields.
    ''' </summary>
    Private Sub ShowParty()
        txtName.Text = m_currentParty.fullName
        txtAddress.Text = m_currentParty.AddressString
        ' The combo is cleared first and then set to the first other party whose non-empty
        ' AddressString equals this party's. For example, a party with an empty address never
        ' matches, and a party matching only itself is excluded by Equals.
        cmbSameAddressPartyList.SelectedItem = Nothing
        For Each item As BranoBexDB.Divorce.Common.Party In cmbSameAddressPartyList.Properties.Items
            If item.AddressString.Length > 0 AndAlso (item.AddressString = m_currentParty.AddressString And Not item.Equals(m_currentParty)) Then
                cmbSameAddressPartyList.SelectedItem = item
                Exit For
            End If
        Next
        txtAttorney.Text = m_currentParty.AttorneyDisplayName
        ' Gender "0" checks Female and "1" checks Male. Any other value, including empty, unchecks
        ' both.
        If m_currentParty.gender = "0" Then
            optFemale.Checked = True
            'Catch gender=3 - a huge problem with imported records
        ElseIf m_currentParty.gender = "1" Then
            optMale.Checked = True
        Else
            optFemale.Checked = False
            optMale.Checked = False
        End If

        ' Any position other than the two exact strings unchecks both option buttons.
        If m_currentParty.positionInCase = "Petitioner" Then
            optPetitioner.Checked = True
        ElseIf m_currentParty.positionInCase = "Respondent" Then
            optRespondent.Checked = True
        Else
            optPetitioner.Checked = False
            optRespondent.Checked = False
        End If

        ' A dob that IsDate accepts is given to the date editor as is. Anything else sets the
        ' editor to an empty string.
        If IsDate(m_currentParty.dob) Then
            dtDOB.EditValue = m_currentParty.dob
        Else
            dtDOB.EditValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Each editor's bindings are cleared before the new binding is added. WinForms throws when a
    ''' second binding targets the same control property, and without the clear the controls would
    ''' stay tied to a replaced party. OnPropertyChanged writes to the party on each change of Text,
    ''' not on validation.
    ''' </summary>
    Private Sub BindPartyFields()
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFax.DataBindings.Clear()
        txtFax.DataBindings.Add(New Binding("Text", m_currentParty, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text", m_currentParty, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub
    Private Sub txtAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditAddress()
    End Sub
    Private Sub txtAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditAddress()
    End Sub


    ''' <summary>
    ''' This uses the same fill, copy-on-OK and state fallback steps as EditMarriageAddress,
    ''' including county, for m_currentParty.
    ''' </summary>
    Private Sub EditAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_currentParty.address1
            dlg.txtAddress2.Text = m_currentParty.address2
            dlg.txtCity.Text = m_currentParty.city
            dlg.txtZip.Text = m_currentParty.zip
            dlg.txtCounty.Text = m_currentParty.county
            For Each item As String In dlg.cmbState.Properties.Items
                If item = m_currentParty.state Then
                    dlg.cmbState.SelectedItem = item
                    Exit For
                End If
            Next
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = dlg.txtAddress1.Text
                m_currentParty.address2 = dlg.txtAddress2.Text
                m_currentParty.city = dlg.txtCity.Text
                m_currentParty.zip = dlg.txtZip.Text
                m_currentParty.county = dlg.txtCounty.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(dlg.cmbState.SelectedItem)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    ' As above, an empty lookup result falls back to the abbreviation, so
                    ' stateFull is empty only when no state is selected.
                    If m_currentParty.stateFull.Length = 0 Then
                        m_currentParty.stateFull = m_currentParty.state
                    End If
                End If

            End If
        End Using
        ' txtAddress is refreshed after any dialog result. Other parties with the same address are
        ' matched only when ShowParty runs.
        txtAddress.Text = m_currentParty.AddressString
    End Sub
    ''' <summary>
    ''' Logs the click, then hands off to EditAttorney.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod.Name, Name)
        EditAttorney()
    End Sub


End Class
