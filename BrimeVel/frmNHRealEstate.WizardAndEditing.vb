' Runs the case wizard's Cancel, Finish and page-change events, and opens the dialogs that edit
' addresses, names and attorneys on the form's in-memory records. Those records are m_case,
' m_deed, m_property, m_mortgage, m_otherMortgage, m_financing and m_currentParty, and every
' handler here reads or writes them directly. Leaving the case page forward validates the inputs
' and saves m_case. Leaving the property page forward saves the other five records one at a time.
' Cancel and Finish save or delete those records and set m_cancelClicked only on the paths that
' let the wizard close. When Me.Tag is Nothing, the code stamps a creation date and offers to
' delete the records on exit.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraWizard
Imports BranoBexDB

Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Setting e.Cancel keeps the wizard open. m_cancelClicked is set only on the paths that let it
    ''' close, so callers can read that flag after the wizard ends.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' With no Tag, dlgConfirmExit offers three outcomes: No discards the saved records, Yes
        ' saves the case, and any other result keeps the wizard open.
        If Me.Tag Is Nothing Then
            Dim dlgResult As DialogResult
            ' The result is captured inside the Using block so it is still available after the
            ' dialog is disposed.
            Using dlg As New dlgConfirmExit
                dlgResult = dlg.ShowDialog()
            End Using
            If dlgResult = DialogResult.No Then
                ' All six deletes share one Try, so an exception in one skips the deletes after
                ' it. m_cancelClicked is still set afterwards, and the wizard closes.
                Try
                    m_case.Delete()
                    m_deed.Delete()
                    m_property.Delete()
                    m_mortgage.Delete()
                    m_otherMortgage.Delete()
                    m_financing.Delete()
                Catch ex As Exception
                    ' The exception is written to the application log before the user sees the
                    ' message.
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" + vbNewLine + vbNewLine + ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
            ElseIf dlgResult = DialogResult.Yes Then
                Try
                    ' If SaveCase throws, the close is cancelled and the folder step below is not
                    ' reached.
                    Me.SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try
                ' The default folder is created only when the default-folder option is chosen and
                ' the case has a nonzero index. Both operands of And are evaluated.
                If (optDefaultCaseFolder.Checked And (m_case.index <> 0)) Then Me.CreateDefaultCaseFolder()
                m_cancelClicked = True
            Else
                ' Covers any result other than Yes or No, for example the dialog being dismissed.
                e.Cancel = True
            End If
        Else
            ' With a Tag set, the user only confirms the exit here, and nothing is saved or
            ' deleted.
            Dim dlgResult As DialogResult = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgResult = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishing runs in this order: offer to save the current party, save the case, then create
    ''' the default folder. A failure at the party prompt or at the case save keeps the wizard open.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        'save the current party
        If m_currentParty.hasChanged Then
            ' Cancel aborts the finish. Yes saves the party first. No continues, and the party's
            ' unsaved edits are not saved.
            Dim frmClosingResult As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If frmClosingResult = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf frmClosingResult = DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' A save error is reported and the wizard stays open, so the folder step is skipped and the
        ' user can try again.
        Try
            Me.SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        ' Uses the same condition as the Cancel handler's Yes path, so both exits create the
        ' folder the same way.
        If (optDefaultCaseFolder.Checked And (m_case.index <> 0)) Then
            Me.CreateDefaultCaseFolder()
        End If
        ' This flag is also set on a successful finish, not just on cancel.
        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds the path CasesPath\state\aop\index. For example, CasesPath "D:\Cases", state "S1",
    ''' aop "A1" and index 42 give "D:\Cases\S1\A1\42". My.Computer.FileSystem.CreateDirectory also
    ''' creates any missing parent folders. A failure is shown to the user and not rethrown, so the
    ''' calling handler goes on to close the wizard.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim CasePath As String = My.Settings.CasesPath
        CasePath = System.IO.Path.Combine(CasePath, m_case.state)
        CasePath = System.IO.Path.Combine(CasePath, m_case.aop)
        CasePath = System.IO.Path.Combine(CasePath, CStr(m_case.index))
        If Not My.Computer.FileSystem.DirectoryExists(CasePath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(CasePath)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " + vbNewLine + vbNewLine + ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only forward moves are checked. Moving back leaves every page unvalidated and unsaved.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = Direction.Forward Then
            ' Branches on the page being left, so its inputs are validated and saved before the
            ' next page is shown.
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    'validate info
                    If txtCaseName.Text.Length = 0 Then
                        ' Each failed check sets the tooltip's icon and title, shows the tip on
                        ' the offending control, cancels the move and exits. Later checks run only
                        ' after earlier ones pass.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' An attorney must be selected in the combo box before the wizard can
                    ' continue.
                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' The folder text is checked only when the custom-folder option is chosen.
                    ' Emptiness is checked before existence, so an empty box gets the "Folder
                    ' Required" tip and not "Invalid Folder".
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbNewLine + vbNewLine + _
                                           "If you don't want to use a custom folder for this case, choose the " + vbNewLine + _
                                           "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + _
                                           "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbNewLine + vbNewLine + _
                                           "If you don't want to use a custom folder for this case, choose the " + vbNewLine + _
                                           "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + _
                                           "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = False Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbNewLine + _
                                           "select a folder for this case before you can continue." + vbNewLine + vbNewLine + _
                                           "If you don't want to use a custom folder for this case, choose the " + vbNewLine + _
                                           "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + _
                                           "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbNewLine + _
                                           "select a folder for this case before you can continue." + vbNewLine + vbNewLine + _
                                           "If you don't want to use a custom folder for this case, choose the " + vbNewLine + _
                                           "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + _
                                           "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                    'save info to the DB
                    m_case.active = optCaseActive.Checked
                    ' For the case, aReference holds the selected Attorney's bboNum. EditAttorney
                    ' stores a saved attorney id in the party's aReference instead.
                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum

                    ' custom1 holds either "0" for the default folder or the custom folder's path.
                    ' The checks above guarantee that the path exists when it is stored.
                    If optDefaultCaseFolder.Checked Then
                        m_case.custom1 = "0"
                    End If

                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 Then
                            If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                m_case.custom1 = txtCustomCaseFolder.Text
                            End If
                        End If
                    End If

                    ' The creation date is stamped only when Tag is Nothing. Converting through
                    ' the short-date string leaves today's date with no time part.
                    If Me.Tag Is Nothing Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)

                    ' A failed save shows a message and cancels the page change, so the wizard
                    ' stays on the case page until the case is saved.
                    Try
                        ' This runs every time the page is left forward, so going back and then
                        ' forward again saves m_case again.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
                ' Each save has its own Try, so one failure does not stop the rest. Unlike the
                ' case page, these errors do not set e.Cancel, and the wizard still moves to the
                ' next page.
                Case "WizardPageProperty"
                    Try
                        SaveProperty()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the property information:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Property", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Try
                        SaveDeed()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the deed information:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Deed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Try
                        SaveMortgage()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the mortgage information:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Try
                        SaveOtherMortgage()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the first/existing mortgage information:" + vbNewLine + vbNewLine + ex.Message, "Error Saving First/Existing Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    Try
                        SaveFinancing()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the subordinate financing information:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Subordinate Financing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills dlgAddress from the financing holder fields and hides the unit-number row. On OK
    ''' it copies the values back. On any other result m_financing stays unchanged.
    ''' </summary>
    Private Sub EditSubordinateHolderAddress()
        Using AddressControl As New dlgAddress
            AddressControl.txtAddress1.Text = m_financing.holder_address1
            AddressControl.txtAddress2.Text = m_financing.holder_address_2
            AddressControl.txtCity.Text = m_financing.holder_city
            AddressControl.txtCounty.Text = m_financing.holder_county
            AddressControl.txtZip.Text = m_financing.holder_zip

            ' Selects the state item whose text equals the stored value. If nothing matches, no
            ' state is selected.
            For Each item As String In AddressControl.cmbState.Properties.Items
                If item = m_financing.holder_state Then
                    AddressControl.cmbState.SelectedItem = item
                    Exit For
                End If
            Next

            AddressControl.UnitNumControlItem.Visibility = LayoutVisibility.Never

            If AddressControl.ShowDialog() = DialogResult.OK Then
                m_financing.holder_address1 = AddressControl.txtAddress1.Text
                m_financing.holder_address_2 = AddressControl.txtAddress2.Text
                m_financing.holder_city = AddressControl.txtCity.Text
                m_financing.holder_county = AddressControl.txtCounty.Text
                m_financing.holder_zip = AddressControl.txtZip.Text
                ' If no state is chosen, both the abbreviation and the full name are cleared
                ' together.
                If AddressControl.cmbState.SelectedItem Is Nothing Then
                    m_financing.holder_state = String.Empty
                    m_financing.holder_stateFull = String.Empty
                Else
                    m_financing.holder_state = CStr(AddressControl.cmbState.SelectedItem)
                    ' GetFullStateName turns the abbreviation into a full name. If it returns an
                    ' empty string, the abbreviation is used for both, so stateFull is never left
                    ' blank while a state is chosen.
                    m_financing.holder_stateFull = TL2Database.GetFullStateName(m_financing.holder_state)
                    If m_financing.holder_stateFull.Length = 0 Then m_financing.holder_stateFull = m_financing.holder_state
                End If
            End If
        End Using
        ' The text box is refreshed from AddressString whether or not the dialog was accepted.
        txtSubordinateHolderAddress.Text = m_financing.AddressString
    End Sub

    ''' <summary>
    ''' Works the same way as the holder editor, but for m_property, and it also loads and saves the
    ''' unit number.
    ''' </summary>
    Private Sub EditPropertyAddress()
        Using AddressControl As New dlgAddress
            AddressControl.txtAddress1.Text = m_property.address1
            AddressControl.txtAddress2.Text = m_property.address2
            AddressControl.txtUnitNum.Text = m_property.unitNum
            AddressControl.txtCity.Text = m_property.city
            AddressControl.txtCounty.Text = m_property.county
            AddressControl.txtZip.Text = m_property.zip

            For Each item As String In AddressControl.cmbState.Properties.Items
                If item = m_property.state Then
                    AddressControl.cmbState.SelectedItem = item
                    Exit For
                End If
            Next

            ' The unit-number row is shown here because a property address includes a unit number.
            AddressControl.UnitNumControlItem.Visibility = LayoutVisibility.Always

            If AddressControl.ShowDialog() = DialogResult.OK Then
                m_property.address1 = AddressControl.txtAddress1.Text
                m_property.address2 = AddressControl.txtAddress2.Text
                m_property.unitNum = AddressControl.txtUnitNum.Text
                m_property.city = AddressControl.txtCity.Text
                m_property.county = AddressControl.txtCounty.Text
                m_property.zip = AddressControl.txtZip.Text
                If AddressControl.cmbState.SelectedItem Is Nothing Then
                    m_property.state = String.Empty
                    m_property.stateFull = String.Empty
                Else
                    m_property.state = CStr(AddressControl.cmbState.SelectedItem)
                    m_property.stateFull = TL2Database.GetFullStateName(m_property.state)
                    ' Same fallback as the holder editor: if the full-name lookup comes back
                    ' empty, stateFull takes the abbreviation.
                    If m_property.stateFull.Length = 0 Then m_property.stateFull = m_property.state
                End If
            End If
        End Using
        txtPropertyAddress.Text = m_property.AddressString
    End Sub

    ''' <summary>
    ''' Edits the current party's address. The visibility of UnitNumControlItem is not set here, so
    ''' the dialog's own default applies, and the unit number is not copied in either direction.
    ''' </summary>
    Private Sub EditAddress()
        Using AddressControl As New dlgAddress
            AddressControl.txtAddress1.Text = m_currentParty.address1
            AddressControl.txtAddress2.Text = m_currentParty.address2
            AddressControl.txtCity.Text = m_currentParty.city
            AddressControl.txtCounty.Text = m_currentParty.county
            AddressControl.txtZip.Text = m_currentParty.zip

            For Each item As String In AddressControl.cmbState.Properties.Items
                If item = m_currentParty.state Then
                    AddressControl.cmbState.SelectedItem = item
                    Exit For
                End If
            Next

            If AddressControl.ShowDialog() = DialogResult.OK Then
                m_currentParty.address1 = AddressControl.txtAddress1.Text
                m_currentParty.address2 = AddressControl.txtAddress2.Text
                m_currentParty.city = AddressControl.txtCity.Text
                m_currentParty.county = AddressControl.txtCounty.Text
                m_currentParty.zip = AddressControl.txtZip.Text
                If AddressControl.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(AddressControl.cmbState.SelectedItem)
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    ' Same fallback as the other editors when the full state name lookup returns
                    ' an empty string.
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using

        ' Refreshed after the dialog closes, whatever the result.
        txtAddress.Text = m_currentParty.AddressString
    End Sub

    ''' <summary>
    ''' The button and a double-click both open the same address editor. Each logs the handler name
    ''' and the form name first.
    ''' </summary>
    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Prepares dlgPartyAttorney, then applies the user's choice to att and
    ''' m_currentParty.aReference. Every choice except None saves att and stores its id as a string
    ''' in aReference. The text box shows att.fullName at the end.
    ''' </summary>
    Private Sub EditAttorney()
        'open dialog with attorney info
        'fill in default info
        Dim att As New RealEstate.Common.Attorney

        Using attorneyControl As New dlgPartyAttorney
            With m_currentParty
                ' Pro-se defaults come from the party itself. For example, fml "X Y" gives the
                ' name "X Y, Pro Se".
                attorneyControl.m_ProSeInfo.name = .fml + ", Pro Se"
                attorneyControl.m_ProSeInfo.address1 = .address1
                attorneyControl.m_ProSeInfo.address2 = .address2
                attorneyControl.m_ProSeInfo.addressString = .AddressString
                attorneyControl.m_ProSeInfo.city = .city
                attorneyControl.m_ProSeInfo.state = .state
                attorneyControl.m_ProSeInfo.stateFull = .stateFull
                attorneyControl.m_ProSeInfo.zip = .zip
                attorneyControl.m_ProSeInfo.phone = .phone
            End With

            ' An existing attorney is looked up by the party's aReference only when txtAttorney
            ' shows text. The loaded record decides which option starts out checked.
            If txtAttorney.Text.Length > 0 Then
                att = RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)
                ' An id of 0 means the lookup found no record, so the dialog starts on None.
                If att.id = 0 Then
                    attorneyControl.optNone.Checked = True
                ElseIf att.fullName.Contains(m_currentParty.fml) And att.firmName.Length = 0 Then
                    With attorneyControl
                        .m_ProSeInfo.name = att.fullName
                        .m_ProSeInfo.address1 = att.address1
                        .m_ProSeInfo.address2 = att.address2
                        .m_ProSeInfo.addressString = att.AddressString
                        .m_ProSeInfo.city = att.city
                        .m_ProSeInfo.state = att.state
                        .m_ProSeInfo.stateFull = att.stateFull
                        .m_ProSeInfo.zip = att.zip
                        .m_ProSeInfo.phone = att.phone
                        .m_ProSeInfo.fax = att.fax
                        .m_ProSeInfo.email = att.email
                        .txtOtherName.Text = att.fullName
                        .txtOtherAddress.Text = att.AddressString
                        .txtOtherPhone.Text = att.phone
                        .txtOtherFax.Text = att.fax
                        .txtOtherEmail.Text = att.email
                        .optProSe.Checked = True
                    End With
                ElseIf att.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(att.bboNum) Then
                    ' Selects the firm attorney with the same bboNum. If none matches, the
                    ' selection is left as is, but the my-attorney option is still checked.
                    For Each item As Attorney In attorneyControl.cmbMyAttorneys.Properties.Items
                        If item.bboNum = att.bboNum Then
                            attorneyControl.cmbMyAttorneys.SelectedItem = item
                            Exit For
                        End If
                    Next
                    attorneyControl.optMyAttorney.Checked = True
                Else
                    With attorneyControl
                        .txtOtherBBO.Text = att.bboNum
                        .txtOtherFirm.Text = att.firmName
                        .m_address.address1 = att.address1
                        .m_address.address2 = att.address2
                        .m_address.city = att.city
                        .m_address.zip = att.zip
                        .m_address.state = att.state
                        .m_address.stateFull = att.stateFull
                        .m_address.addressString = att.AddressString
                        .txtOtherName.Text = att.fullName
                        .txtOtherAddress.Text = att.AddressString
                        .txtOtherPhone.Text = att.phone
                        .txtOtherFax.Text = att.fax
                        .txtOtherEmail.Text = att.email
                        .optOtherAttorney.Checked = True
                    End With
                End If
            End If

            ' On Cancel nothing is saved. att still holds whatever was loaded, so the text box
            ' below shows that name.
            If attorneyControl.ShowDialog() = DialogResult.OK Then
                If attorneyControl.optMyAttorney.Checked Then
                    ' Both checks are evaluated, and TypeOf on Nothing yields False. If no
                    ' Attorney is selected, the party's attorney is cleared.
                    If attorneyControl.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf attorneyControl.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim selectedAttorney As Attorney = CType(attorneyControl.cmbMyAttorneys.SelectedItem, Attorney)
                        ' Only the name, bboNum and email come from the selected attorney. The
                        ' firm name, address, phone and fax come from FirmInfo.GetFirm.
                        Dim firm As FirmInfo = FirmInfo.GetFirm
                        With att
                            .fullName = selectedAttorney.fullName
                            .bboNum = selectedAttorney.bboNum
                            .email = selectedAttorney.email
                            .firmName = firm.name
                            .address1 = firm.address1
                            .address2 = firm.address2
                            .city = firm.city
                            .zip = firm.zip
                            .state = firm.state
                            .stateFull = firm.stateFull
                            .phone = firm.phone
                            .fax = firm.fax
                            ' The saved attorney row is linked to both the current party and the
                            ' case.
                            .client_id = CInt(m_currentParty.id)
                            .case_id = CInt(m_case.index)
                            Try
                                .Save()
                            Catch ex As Exception
                                ' A failed save exits before aReference and txtAttorney are
                                ' updated, so both keep their earlier values.
                                XtraMessageBox.Show("There was a problem saving the selected attorney:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try
                            ' aReference takes the id att holds after a successful Save; a failed
                            ' Save stops the method first.
                            m_currentParty.aReference = CStr(.id)
                        End With
                    Else
                        att = New RealEstate.Common.Attorney
                        m_currentParty.aReference = String.Empty
                    End If
                ElseIf attorneyControl.optOtherAttorney.Checked Then
                    ' A free-form attorney takes its fields from the dialog's text boxes and its
                    ' address from the dialog's m_address.
                    With att
                        .fullName = attorneyControl.txtOtherName.Text
                        .bboNum = attorneyControl.txtOtherBBO.Text
                        .email = attorneyControl.txtOtherEmail.Text
                        .firmName = attorneyControl.txtOtherFirm.Text
                        .address1 = attorneyControl.m_address.address1
                        .address2 = attorneyControl.m_address.address2
                        .city = attorneyControl.m_address.city
                        .zip = attorneyControl.m_address.zip
                        .state = attorneyControl.m_address.state
                        .stateFull = attorneyControl.m_address.stateFull
                        .phone = attorneyControl.txtOtherPhone.Text
                        .fax = attorneyControl.txtOtherFax.Text
                        .client_id = CInt(m_currentParty.id)
                        .case_id = CInt(m_case.index)
                        Try
                            .Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        ' The link is updated only after Save returns without an exception.
                        m_currentParty.aReference = CStr(.id)
                    End With
                ElseIf attorneyControl.optProSe.Checked Then
                    ' Pro se clears bboNum and firmName and takes the address from m_ProSeInfo,
                    ' which was filled from the party or from the loaded record.
                    With att
                        .fullName = attorneyControl.txtOtherName.Text
                        .bboNum = String.Empty
                        .email = attorneyControl.txtOtherEmail.Text
                        .firmName = String.Empty
                        .address1 = attorneyControl.m_ProSeInfo.address1
                        .address2 = attorneyControl.m_ProSeInfo.address2
                        .city = attorneyControl.m_ProSeInfo.city
                        .zip = attorneyControl.m_ProSeInfo.zip
                        .state = attorneyControl.m_ProSeInfo.state
                        .stateFull = attorneyControl.m_ProSeInfo.stateFull
                        .phone = attorneyControl.txtOtherPhone.Text
                        .fax = attorneyControl.txtOtherFax.Text
                        .client_id = CInt(m_currentParty.id)
                        .case_id = CInt(m_case.index)
                        Try
                            .Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" + vbNewLine + vbNewLine + ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        m_currentParty.aReference = CStr(.id)
                    End With
                ElseIf attorneyControl.optNone.Checked Then
                    ' A new Attorney is assigned so the text box below shows that blank record's
                    ' name and not the old one.
                    att = New RealEstate.Common.Attorney
                    m_currentParty.aReference = String.Empty
                End If
            End If
        End Using

        ' Runs after every path that does not exit early, including Cancel.
        txtAttorney.Text = att.fullName
    End Sub

    ''' <summary>
    ''' Copies the three name parts back only on OK. The combo box is then set to the party's fml,
    ''' so it also resets any text the user typed into it.
    ''' </summary>
    Private Sub EditName()
        Using nameControl As New dlgName()
            nameControl.txtFirstName.Text = m_currentParty.firstName
            nameControl.txtMiddleName.Text = m_currentParty.middleName
            nameControl.txtLastName.Text = m_currentParty.lastName

            If nameControl.ShowDialog = DialogResult.OK Then
                m_currentParty.firstName = nameControl.txtFirstName.Text
                m_currentParty.middleName = nameControl.txtMiddleName.Text
                m_currentParty.lastName = nameControl.txtLastName.Text
            End If
        End Using
        cmbName.Text = m_currentParty.fml
    End Sub

    ''' <summary>
    ''' Logs the event and opens the attorney editor for the current party.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

End Class
