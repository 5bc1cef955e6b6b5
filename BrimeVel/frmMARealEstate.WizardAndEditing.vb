' Handles the case wizard's Cancel, Finish and forward page moves, and the modal dialogs that edit
' addresses, names and attorneys for the case, its property, its subordinate financing and the
' current party. Finish, and the save choice on Cancel, both call SaveCase and then may create a
' default folder from the case's state, aop and index. Discarding on Cancel deletes the temporary
' records instead. Leaving the case page forward validates its input, copies it into m_case and
' saves it. Each edit helper loads a member object into a dialog, writes back only on OK, then
' refreshes a summary text box from that object.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraWizard
Imports BranoBexDB
Imports BranoBexDB.RealEstate.Common

Partial Public Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles the wizard's Cancel button. When Tag is Nothing, the user chooses to discard, save
    ''' or stay; this is the same condition under which the case page stamps a creation date. With a
    ''' Tag set, only a yes/no confirmation is asked. Setting e.Cancel keeps the wizard open.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick

        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        If Me.Tag Is Nothing Then

            Dim confirmationResult As DialogResult

            ' The Using block disposes the dialog once its result has been read. Only Yes and No
            ' are acted on below.
            Using confirmationDialog As New dlgConfirmExit
                confirmationResult = confirmationDialog.ShowDialog()
            End Using

            ' No discards the work by deleting each temporary object in the order case, deed,
            ' property, mortgage, other mortgage, financing. They share one Try, so an exception
            ' stops the remaining deletes. The error is only logged and shown, and m_cancelClicked
            ' is still set with e.Cancel left alone, so the wizard closes anyway.
            If confirmationResult = Windows.Forms.DialogResult.No Then
                Try
                    m_case.Delete()
                    m_deed.Delete()
                    m_property.Delete()
                    m_mortgage.Delete()
                    m_otherMortgage.Delete()
                    m_financing.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
            ElseIf confirmationResult = Windows.Forms.DialogResult.Yes Then
                Try
                    ' Yes saves the case as Finish does. A save failure keeps the wizard open and
                    ' skips both the folder creation and m_cancelClicked.
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try

                ' An index of 0 means the case has no saved number, so no folder is created.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True

            Else
                ' Any other result from the confirmation dialog keeps the wizard open with nothing
                ' saved or deleted.
                e.Cancel = True
            End If
        Else
            ' With a Tag set, exiting asks only for confirmation, and nothing is saved or deleted
            ' on this path.
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles Finish. It offers to save pending party edits, saves the whole case, creates the
    ''' default folder when that option is chosen, then marks the wizard as done.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick

        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Cancel aborts the finish entirely and Yes saves the party first. No continues to the
        ' case save with the party edits left unsaved.
        If m_currentParty.hasChanged Then
            Dim saveResult As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If saveResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf saveResult = Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' A save error is reported and cancels the finish, so the wizard stays open.
        Try
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' Same rule as on cancel: the folder is built only once the case has a non-zero index,
        ' because the index is the last level of the folder path.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If

        ' Reached only after a successful save, on the same terms as the save path of Cancel.
        m_cancelClicked = True

    End Sub

    ''' <summary>
    ''' Builds CasesPath\state\aop\index and creates it if missing. For example, state MA, aop X and
    ''' index 42 give CasesPath\MA\X\42, and CreateDirectory also creates any missing parent levels.
    ''' A failure is reported but not rethrown, so callers carry on and the case stays saved without
    ''' its folder.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim newCasePath As String = My.Settings.CasesPath
        newCasePath = IO.Path.Combine(newCasePath, m_case.state)
        newCasePath = IO.Path.Combine(newCasePath, m_case.aop)
        newCasePath = IO.Path.Combine(newCasePath, CStr(m_case.index))

        ' An existing folder is left as it is, so finishing again for the same case does nothing
        ' here.
        If My.Computer.FileSystem.DirectoryExists(newCasePath) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(newCasePath)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbNewLine & vbNewLine & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates and saves as the user moves forward; moving back does no validation or saving.
    ''' Pages are matched by their control Name, so renaming a wizard page in the designer stops its
    ''' case here from running.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

        If e.Direction = Direction.Forward Then
            Select Case CType(e.PrevPage, BaseWizardPage).Name
                Case "WizardPageCase"
                    ' Checks run in a fixed order (case name, then attorney, then custom folder)
                    ' and stop at the first failure, so the user sees one tooltip at a time. Each
                    ' failure sets e.Cancel to stay on the page.
                    If Me.txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        ' The tip is shown twice with the same text, first for 1 ms and then for
                        ' 5000 ms. The second call sets how long it stays up.
                        tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    ElseIf Me.cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    ElseIf Me.optCustomCaseFolder.Checked Then
                        If Me.txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", Me.txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", Me.txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) = False Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine & "select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", Me.txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine & "select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", Me.txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                    ' All checks passed. From here the page's inputs are copied into m_case before
                    ' it is saved.
                    m_case.active = optCaseActive.Checked

                    ' The attorney is stored by its bboNum. The validation above already
                    ' guarantees a selection at this point.
                    If Me.cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(Me.cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum

                    ' custom1 holds the folder choice: "0" for the default folder, or the custom
                    ' folder path. The path is written only if it is non-empty and exists, which
                    ' the validation above has already ensured.
                    If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    If optCustomCaseFolder.Checked Then
                        If Me.txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then
                            m_case.custom1 = Me.txtCustomCaseFolder.Text
                        End If
                    End If


                    ' The creation date is stamped only when Tag is Nothing, so re-saving a case
                    ' opened with a Tag keeps its original date. Round-tripping Today through
                    ' ToShortDateString and CDate yields today's date with no time part.
                    If Me.Tag Is Nothing Then
                        m_case.cCreationDate = CDate(Date.Today.ToShortDateString)
                    End If

                    Try
                        ' This runs on every forward move off the case page, so going back and
                        ' forward again saves the case again. A failed save is reported and cancels
                        ' the page change.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
                Case "WizardPageProperty"
                    ' Each of the five saves has its own Try, so a failure is reported and the
                    ' rest still run. Unlike the case page, no failure here sets e.Cancel, so the
                    ' wizard moves on even if a record was not saved.
                    Try
                        SaveProperty()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the property information:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Property", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Try
                        SaveDeed()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the deed information:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Deed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Try
                        SaveMortgage()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the mortgage information:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Try
                        SaveOtherMortgage()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the first/existing mortgage information:" & vbNewLine & vbNewLine & ex.Message, "Error Saving First/Existing Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Try
                        SaveFinancing()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the subordinate financing information:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Subordinate Financing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Edits the subordinate financing holder's address through dlgAddress. Fields are copied into
    ''' the dialog and written back only on OK. The summary text box is refreshed from AddressString
    ''' afterward in either case.
    ''' </summary>
    Private Sub EditSubordinateHolderAddress()
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_financing.holder_address1
            addressDialog.txtAddress2.Text = m_financing.holder_address_2
            addressDialog.txtCity.Text = m_financing.holder_city
            addressDialog.txtCounty.Text = m_financing.holder_county
            addressDialog.txtZip.Text = m_financing.holder_zip

            ' Preselects the state by exact string match against the dialog's list. A stored value
            ' that is empty or not in the list leaves the dialog's selection as it was.
            For Each stateItem As String In addressDialog.cmbState.Properties.Items
                If stateItem = m_financing.holder_state Then
                    addressDialog.cmbState.SelectedItem = stateItem
                    Exit For
                End If
            Next

            ' The holder address has no unit number, so that row is hidden; EditPropertyAddress
            ' shows it.
            addressDialog.UnitNumControlItem.Visibility = LayoutVisibility.Never
            Dim diagResult As DialogResult = addressDialog.ShowDialog()
            If diagResult = Windows.Forms.DialogResult.OK Then
                m_financing.holder_address1 = addressDialog.txtAddress1.Text
                m_financing.holder_address_2 = addressDialog.txtAddress2.Text
                m_financing.holder_city = addressDialog.txtCity.Text
                m_financing.holder_county = addressDialog.txtCounty.Text
                m_financing.holder_zip = addressDialog.txtZip.Text

                ' No selected state clears both the abbreviation and the full name. Otherwise the
                ' full name is looked up, and an empty result falls back to the abbreviation, so
                ' stateFull is not left empty when a state is set.
                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_financing.holder_state = String.Empty
                    m_financing.holder_stateFull = String.Empty
                Else
                    m_financing.holder_state = CType(addressDialog.cmbState.SelectedItem, String)
                    m_financing.holder_stateFull = TL2Database.GetFullStateName(m_financing.holder_state)
                    If m_financing.holder_stateFull.Length = 0 Then m_financing.holder_stateFull = m_financing.holder_state
                End If
            End If
        End Using
        ' Runs after the Using block on both OK and cancel, so whatever is in the box is replaced
        ' by m_financing's current address.
        Me.txtSubordinateHolderAddress.Text = m_financing.AddressString
    End Sub

    ''' <summary>
    ''' Same flow as EditSubordinateHolderAddress, applied to m_property, with the unit number row
    ''' shown, loaded and read back.
    ''' </summary>
    Private Sub EditPropertyAddress()
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_property.address1
            addressDialog.txtAddress2.Text = m_property.address2
            addressDialog.txtUnitNum.Text = m_property.unitNum
            addressDialog.txtCity.Text = m_property.city
            addressDialog.txtCounty.Text = m_property.county
            addressDialog.txtZip.Text = m_property.zip

            For Each stateItem As String In addressDialog.cmbState.Properties.Items
                If stateItem = m_property.state Then
                    addressDialog.cmbState.SelectedItem = stateItem
                    Exit For
                End If
            Next

            addressDialog.UnitNumControlItem.Visibility = LayoutVisibility.Always
            Dim diagResult As DialogResult = addressDialog.ShowDialog()
            If diagResult = Windows.Forms.DialogResult.OK Then
                m_property.address1 = addressDialog.txtAddress1.Text
                m_property.address2 = addressDialog.txtAddress2.Text
                m_property.unitNum = addressDialog.txtUnitNum.Text
                m_property.city = addressDialog.txtCity.Text
                m_property.county = addressDialog.txtCounty.Text
                m_property.zip = addressDialog.txtZip.Text

                ' State handling matches the holder address: an empty selection clears both
                ' fields, and an empty full-name lookup falls back to the abbreviation.
                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_property.state = String.Empty
                    m_property.stateFull = String.Empty
                Else
                    m_property.state = CType(addressDialog.cmbState.SelectedItem, String)
                    m_property.stateFull = TL2Database.GetFullStateName(m_property.state)
                    If m_property.stateFull.Length = 0 Then m_property.stateFull = m_property.state
                End If
            End If
        End Using
        Me.txtPropertyAddress.Text = m_property.AddressString
    End Sub

    ''' <summary>
    ''' Same flow for the current party's address. The unit number row's visibility is not set here,
    ''' so it keeps the dialog's own setting, and the party's unit number is neither loaded nor
    ''' written.
    ''' </summary>
    Private Sub EditAddress()
        Using addressDialog As New dlgAddress
            addressDialog.txtAddress1.Text = m_currentParty.address1
            addressDialog.txtAddress2.Text = m_currentParty.address2
            addressDialog.txtCity.Text = m_currentParty.city
            addressDialog.txtCounty.Text = m_currentParty.county
            addressDialog.txtZip.Text = m_currentParty.zip

            For Each stateItem As String In addressDialog.cmbState.Properties.Items
                If stateItem = m_currentParty.state Then
                    addressDialog.cmbState.SelectedItem = stateItem
                    Exit For
                End If
            Next

            Dim diagResult As DialogResult = addressDialog.ShowDialog()
            If diagResult = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = addressDialog.txtAddress1.Text
                m_currentParty.address2 = addressDialog.txtAddress2.Text
                m_currentParty.city = addressDialog.txtCity.Text
                m_currentParty.county = addressDialog.txtCounty.Text
                m_currentParty.zip = addressDialog.txtZip.Text

                If addressDialog.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CType(addressDialog.cmbState.SelectedItem, String)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using
        Me.txtAddress.Text = m_currentParty.AddressString
    End Sub

    ''' <summary>
    ''' The text box's button and a double-click both open the same address editor.
    ''' </summary>
    Private Sub txtAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Edits the current party's attorney. It loads the record referenced by
    ''' m_currentParty.aReference and preselects the matching dialog option. On OK it saves an
    ''' Attorney record tied to the party and case and stores that record's id in aReference. The
    ''' text box shows partyAttorney.fullName at the end.
    ''' </summary>
    Private Sub EditAttorney()
        Dim partyAttorney As New BranoBexDB.RealEstate.Common.Attorney

        Using attDialog As New dlgPartyAttorney

            ' m_ProSeInfo is always preloaded from the party itself, with ", Pro Se" appended to
            ' the name, so the pro se option has details even when no attorney is on file. The pro
            ' se branch below replaces them with the stored record.
            Dim prose As Person = m_currentParty

            With attDialog.m_ProSeInfo
                .name = prose.fml & ", Pro Se"
                .address1 = prose.address1
                .address2 = prose.address2
                .addressString = prose.AddressString
                .city = prose.city
                .state = prose.state
                .stateFull = prose.stateFull
                .zip = prose.zip
                .phone = prose.phone
            End With

            ' An existing attorney is loaded only when the text box already shows a name.
            ' Otherwise the dialog opens with its default option and partyAttorney stays a new
            ' object.
            If Me.txtAttorney.Text.Length > 0 Then
                ' The id check below treats a returned id of 0 as no stored attorney.
                partyAttorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)

                If partyAttorney.id = 0 Then
                    ' If we don't have an attorney reference, set the appropriate option.
                    attDialog.optNone.Checked = True
                ElseIf partyAttorney.fullName.Contains(m_currentParty.fml) And partyAttorney.firmName.Length = 0 Then
                    ' If the attorney reference has no firm name and contains the party name, it's probably pro se.

                    With attDialog.m_ProSeInfo
                        .name = partyAttorney.fullName
                        .address1 = partyAttorney.address1
                        .address2 = partyAttorney.address2
                        .addressString = partyAttorney.AddressString
                        .city = partyAttorney.city
                        .state = partyAttorney.state
                        .stateFull = partyAttorney.stateFull
                        .zip = partyAttorney.zip
                        .phone = partyAttorney.phone
                        .fax = partyAttorney.fax
                        .email = partyAttorney.email
                    End With

                    With attDialog
                        .txtOtherName.Text = partyAttorney.fullName
                        .txtOtherAddress.Text = partyAttorney.AddressString
                        .txtOtherPhone.Text = partyAttorney.phone
                        .txtOtherFax.Text = partyAttorney.fax
                        .txtOtherEmail.Text = partyAttorney.email
                        .optProSe.Checked = True
                    End With

                ElseIf partyAttorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(partyAttorney.bboNum) Then
                    ' If the attorney reference has a BBO number and matches an attorney in my firm, set that attorney as selected.

                    For Each att As BranoBexDB.Attorney In attDialog.cmbMyAttorneys.Properties.Items
                        ' Matching is by bboNum because the combo holds BranoBexDB.Attorney items,
                        ' while partyAttorney is the RealEstate.Common type. If no item matches,
                        ' optMyAttorney is still checked with nothing selected.
                        If att.bboNum = partyAttorney.bboNum Then
                            attDialog.cmbMyAttorneys.SelectedItem = att
                            Exit For
                        End If
                    Next

                    attDialog.optMyAttorney.Checked = True
                Else
                    ' Any other stored attorney is shown as an outside attorney. The address is
                    ' also copied into m_address, which is where the OK branch reads it from.
                    With attDialog
                        .txtOtherBBO.Text = partyAttorney.bboNum
                        .txtOtherFirm.Text = partyAttorney.firmName

                        .m_address.address1 = partyAttorney.address1
                        .m_address.address2 = partyAttorney.address2
                        .m_address.city = partyAttorney.city
                        .m_address.zip = partyAttorney.zip
                        .m_address.state = partyAttorney.state
                        .m_address.stateFull = partyAttorney.stateFull
                        .m_address.addressString = partyAttorney.AddressString

                        .txtOtherName.Text = partyAttorney.fullName
                        .txtOtherAddress.Text = partyAttorney.AddressString
                        .txtOtherPhone.Text = partyAttorney.phone
                        .txtOtherFax.Text = partyAttorney.fax
                        .txtOtherEmail.Text = partyAttorney.email

                        .optOtherAttorney.Checked = True
                    End With
                End If
            End If


            ' Any result other than OK changes nothing, and the text box is reset to the loaded
            ' attorney's name.
            Dim dlgResult As DialogResult = attDialog.ShowDialog()
            If dlgResult = Windows.Forms.DialogResult.OK Then
                ' Each option builds partyAttorney in place. When a record was loaded above, its
                ' fields are overwritten on that same object before Save.
                If attDialog.optMyAttorney.Checked Then

                    ' A selection that is Nothing or not a BranoBexDB.Attorney falls to the Else
                    ' branch, which clears the party's attorney as optNone does.
                    If attDialog.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf attDialog.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim some_attorney As BranoBexDB.Attorney = CType(attDialog.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        ' The chosen attorney supplies the name, bboNum and email. The address,
                        ' phone and fax come from the firm record, so every in-firm attorney gets
                        ' the firm's contact details.
                        Dim my_firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                        partyAttorney.fullName = some_attorney.fullName
                        partyAttorney.bboNum = some_attorney.bboNum
                        partyAttorney.email = some_attorney.email

                        partyAttorney.firmName = my_firm.name
                        partyAttorney.address1 = my_firm.address1
                        partyAttorney.address2 = my_firm.address2
                        partyAttorney.city = my_firm.city
                        partyAttorney.zip = my_firm.zip
                        partyAttorney.state = my_firm.state
                        partyAttorney.stateFull = my_firm.stateFull
                        partyAttorney.phone = my_firm.phone
                        partyAttorney.fax = my_firm.fax

                        ' The record is tied to both the party and the case, with both ids
                        ' converted to Integer by CInt.
                        partyAttorney.client_id = CInt(m_currentParty.id)
                        partyAttorney.case_id = CInt(m_case.index)

                        ' A save failure exits before aReference and the text box are updated, so
                        ' the party keeps its previous reference and the box keeps its previous
                        ' text.
                        Try
                            partyAttorney.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' aReference takes partyAttorney.id only after Save succeeded.
                        m_currentParty.aReference = CStr(partyAttorney.id)
                    Else
                        partyAttorney = New BranoBexDB.RealEstate.Common.Attorney
                        m_currentParty.aReference = String.Empty
                    End If
                ElseIf attDialog.optOtherAttorney.Checked Then
                    ' For an outside attorney, the name, bboNum, firm, phone, fax and email come
                    ' from the dialog's text boxes, and the address comes from its m_address
                    ' object.
                    partyAttorney.fullName = attDialog.txtOtherName.Text
                    partyAttorney.bboNum = attDialog.txtOtherBBO.Text
                    partyAttorney.email = attDialog.txtOtherEmail.Text

                    partyAttorney.firmName = attDialog.txtOtherFirm.Text
                    partyAttorney.address1 = attDialog.m_address.address1
                    partyAttorney.address2 = attDialog.m_address.address2
                    partyAttorney.city = attDialog.m_address.city
                    partyAttorney.zip = attDialog.m_address.zip
                    partyAttorney.state = attDialog.m_address.state
                    partyAttorney.stateFull = attDialog.m_address.stateFull
                    partyAttorney.phone = attDialog.txtOtherPhone.Text
                    partyAttorney.fax = attDialog.txtOtherFax.Text

                    partyAttorney.client_id = CInt(m_currentParty.id)
                    partyAttorney.case_id = CInt(m_case.index)

                    Try
                        partyAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    m_currentParty.aReference = CStr(partyAttorney.id)

                ElseIf attDialog.optProSe.Checked Then
                    ' Pro se records store an empty bboNum and firmName. An empty firmName plus a
                    ' name containing the party's fml is what the loading code above uses to
                    ' recognize pro se on the next edit. The address comes from m_ProSeInfo.
                    partyAttorney.fullName = attDialog.txtOtherName.Text
                    partyAttorney.bboNum = String.Empty
                    partyAttorney.email = attDialog.txtOtherEmail.Text
                    partyAttorney.firmName = String.Empty
                    partyAttorney.address1 = attDialog.m_ProSeInfo.address1
                    partyAttorney.address2 = attDialog.m_ProSeInfo.address2
                    partyAttorney.city = attDialog.m_ProSeInfo.city
                    partyAttorney.zip = attDialog.m_ProSeInfo.zip
                    partyAttorney.state = attDialog.m_ProSeInfo.state
                    partyAttorney.stateFull = attDialog.m_ProSeInfo.stateFull
                    partyAttorney.phone = attDialog.txtOtherPhone.Text
                    partyAttorney.fax = attDialog.txtOtherFax.Text

                    partyAttorney.client_id = CInt(m_currentParty.id)
                    partyAttorney.case_id = CInt(m_case.index)

                    Try
                        partyAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    m_currentParty.aReference = CStr(partyAttorney.id)
                ElseIf attDialog.optNone.Checked Then
                    ' None drops any loaded record in memory and clears aReference. No stored
                    ' Attorney record is deleted here.
                    partyAttorney = New BranoBexDB.RealEstate.Common.Attorney
                    m_currentParty.aReference = String.Empty
                End If
            End If
        End Using
        ' Reached on every path except a failed save, including cancel, so after a cancel the box
        ' shows the loaded attorney's name.
        Me.txtAttorney.Text = partyAttorney.fullName
    End Sub

    ''' <summary>
    ''' Edits the current party's first, middle and last names. Only OK writes them back, and
    ''' cmbName is refreshed from fml either way.
    ''' </summary>
    Private Sub EditName()
        Using nameDialog As New dlgName
            nameDialog.txtFirstName.Text = m_currentParty.firstName
            nameDialog.txtMiddleName.Text = m_currentParty.middleName
            nameDialog.txtLastName.Text = m_currentParty.lastName

            Dim diagResult As DialogResult = nameDialog.ShowDialog()
            If diagResult = Windows.Forms.DialogResult.OK Then
                m_currentParty.firstName = nameDialog.txtFirstName.Text
                m_currentParty.middleName = nameDialog.txtMiddleName.Text
                m_currentParty.lastName = nameDialog.txtLastName.Text
            End If
        End Using
        Me.cmbName.Text = m_currentParty.fml
    End Sub

    ''' <summary>
    ''' The text box's button opens the attorney editor for the current party.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAttorney()
    End Sub

End Class
