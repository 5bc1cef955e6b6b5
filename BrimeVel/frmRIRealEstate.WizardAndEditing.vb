' Runs the case wizard's closing, page-change and editing steps, working on the form's m_case,
' m_property, m_deed, m_mortgage, m_otherMortgage, m_financing and m_currentParty objects. Moving
' forward off the case page checks the inputs and saves m_case. Leaving the property page saves
' the property-page objects. Cancel and Finish either save or delete those objects, and set
' m_cancelClicked once the close is allowed. The Tag property tells a wizard opened from the menu
' (Tag is Nothing) from one opened with a Tag. The address, attorney and name editors load a modal
' dialog from an object, copy the values back only on OK, and then refresh the matching text box
' from the object.
Imports BranoBexDB
Imports BranoBexDB.RealEstate.Common
Imports DevExpress.XtraEditors

Partial Public Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Member Vars"
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Handles Cancel in two ways, depending on Tag. A wizard with no Tag asks whether to save,
    ''' discard or stay. A wizard with a Tag only asks for a Yes/No confirmation. Setting e.Cancel
    ''' keeps the wizard open. Setting m_cancelClicked marks that the close went ahead.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        ' The method name comes from reflection, so the logged event is the handler's own name,
        ' here CaseWizard_CancelClick.
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If Tag Is Nothing Then
            'Since this form was opened from the menu we have to delete the filler objects we created.
            Dim result As System.Windows.Forms.DialogResult
            ' The Using block disposes the dialog as soon as its result has been read.
            Using confirmExit As New dlgConfirmExit
                result = confirmExit.ShowDialog()
            End Using
            ' No means discard. The six objects are deleted in one Try, so if one Delete throws,
            ' the ones after it in the list are not attempted.
            If result = Windows.Forms.DialogResult.No Then
                'Delete the fillers we created.
                Try
                    m_case.Delete()
                    m_deed.Delete()
                    m_property.Delete()
                    m_mortgage.Delete()
                    m_otherMortgage.Delete()
                    m_financing.Delete()
                Catch ex As System.Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show(("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf) + ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' This runs even when a Delete failed, so the wizard still closes after the error
                ' message.
                m_cancelClicked = True
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                Try
                    ' If the save fails, e.Cancel keeps the wizard open and the folder step is
                    ' skipped.
                    SaveCase()
                Catch ex As System.Exception
                    XtraMessageBox.Show(("There was a problem saving your case:" + vbCrLf & vbCrLf) & ex.Message + vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try
                ' The index is the last segment of the default folder path, so no folder is made
                ' while it is 0.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
                m_cancelClicked = True
            Else
                ' Any result other than Yes or No, for example closing the confirm dialog, leaves
                ' the wizard open with nothing saved or deleted.
                e.Cancel = True
            End If
        Else
            ' With a Tag set, cancelling neither saves nor deletes anything; the user only
            ' confirms leaving.
            If (XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finish first deals with unsaved edits to the current party. Cancel stops the finish, Yes
    ''' saves the party, and No drops the party edits but still saves the case.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If m_currentParty.hasChanged Then
            Dim prompt As Windows.Forms.DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If prompt = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf prompt = Windows.Forms.DialogResult.Yes Then
                ' The party is saved before SaveCase, so the case save runs after the party's
                ' changes are written.
                SaveParty()
            End If
        End If
        Try
            SaveCase()
        Catch ex As System.Exception
            XtraMessageBox.Show(("There was a problem saving your case:" + vbCrLf & vbCrLf) & ex.Message + vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        ' A save error cancels Finish above, so the folder step and close follow only a
        ' successful save. The folder is skipped while m_case.index is 0.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
        ' Finish sets the same m_cancelClicked flag as Cancel, marking that the close was allowed.
        m_cancelClicked = True
    End Sub
    ''' <summary>
    ''' Builds the folder path as CasesPath\state\aop\index from m_case. For example, CasesPath
    ''' "C:\Cases", state "MA", aop "Purchase" and index 42 give "C:\Cases\MA\Purchase\42".
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim default_Path As String = My.Settings.CasesPath
        ' Path.Combine returns the first path unchanged when the second is empty, so an empty
        ' state or aop drops that level: an empty state above gives "C:\Cases\Purchase\42".
        default_Path = IO.Path.Combine(default_Path, m_case.state)
        default_Path = IO.Path.Combine(default_Path, m_case.aop)
        ' The numeric index is converted to its string form here and becomes the last segment of
        ' the path.
        default_Path = IO.Path.Combine(default_Path, m_case.index)

        ' An existing folder is left as it is. A failure is only reported, so the caller's close
        ' still goes ahead.
        If Not My.Computer.FileSystem.DirectoryExists(default_Path) Then
            Try
                My.Computer.FileSystem.CreateDirectory(default_Path)
            Catch ex As System.Exception
                XtraMessageBox.Show(("There was a problem creating the default folder for your case: " + vbCrLf & vbCrLf) + ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Only forward moves are checked. The page being left, e.PrevPage, is chosen by its Name
    ''' string, so renaming a wizard page would make its checks and saves stop running without any
    ''' error.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Select Case e.PrevPage.Name
                ' Checks the case name, then the attorney, then the custom folder. The first
                ' failure shows a tip on its field, cancels the page change and returns, so only
                ' one tip shows at a time.
                Case "WizardPageCase"
                    'Validate input on the case page
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        ' The tip is anchored to the field that failed. The second Show call keeps
                        ' it visible for 5000 ms.
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' A custom folder must be both non-empty and an existing directory. The
                    ' default-folder option skips these checks.
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbCrLf & vbCrLf + "If you don't want to use a custom folder for this case, choose the " + vbCrLf & "'" + optDefaultCaseFolder.Text + "'" + vbCrLf + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbCrLf & vbCrLf + "If you don't want to use a custom folder for this case, choose the " + vbCrLf & "'" + optDefaultCaseFolder.Text + "'" + vbCrLf + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbCrLf + "select a folder for this case before you can continue." + vbCrLf & vbCrLf + "If you don't want to use a custom folder for this case, choose the " + vbCrLf & "'" + optDefaultCaseFolder.Text + "'" + vbCrLf + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbCrLf + "select a folder for this case before you can continue." + vbCrLf & vbCrLf + "If you don't want to use a custom folder for this case, choose the " + vbCrLf & "'" + optDefaultCaseFolder.Text + "'" + vbCrLf + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                    'Update the Case object.
                    m_case.active = optCaseActive.Checked

                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        ' The case stores the attorney's bboNum in aReference. A party's
                        ' aReference stores an attorney id, so the two references cannot be
                        ' swapped. The cast throws if the selected item is not a
                        ' BranoBexDB.Attorney.
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
                    End If

                    'figure out what kind of case folder stuff to do
                    If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    ' custom1 holds "0" for the default folder or the chosen path for a custom
                    ' one. These checks match the validation above, so by this point the folder is
                    ' known to exist.
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 Then
                            If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                m_case.custom1 = txtCustomCaseFolder.Text
                            End If
                        End If
                    End If

                    ' Only a wizard opened without a Tag stamps the creation date. The date is
                    ' stored as a short date string in the current culture's format.
                    If Tag Is Nothing Then m_case.cCreationDate = DateTime.Today.ToShortDateString

                    'Save the Case object.
                    Try
                        ' A failed save is reported and cancels the page change.
                        m_case.Save()
                    Catch ex As System.Exception
                        ' Cancelling keeps the user on the case page so that the save can be
                        ' retried.
                        XtraMessageBox.Show(("There was a problem saving your case:" + vbCrLf & vbCrLf) & ex.Message + vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' Saves the property, deed, mortgage, other mortgage and financing in that order.
                ' Each save has its own Try, so one failure does not stop the later saves, and
                ' unlike the case page, a failure here does not cancel the page change.
                Case "WizardPageProperty"
                    'Save property.
                    Try
                        SaveProperty()
                    Catch ex As System.Exception
                        XtraMessageBox.Show("There was a problem saving the property information:" + vbCrLf & vbCrLf & ex.Message, "Error Saving Property", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'Save deed.
                    Try
                        SaveDeed()
                    Catch ex As System.Exception
                        XtraMessageBox.Show("There was a problem saving the deed information:" + vbCrLf & vbCrLf & ex.Message, "Error Saving Deed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'Save mortgage.
                    Try
                        SaveMortgage()
                    Catch ex As System.Exception
                        XtraMessageBox.Show("There was a problem saving the mortgage information:" + vbCrLf & vbCrLf & ex.Message, "Error Saving Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'Save other mortgage.
                    Try
                        SaveOtherMortgage()
                    Catch ex As System.Exception
                        XtraMessageBox.Show("There was a problem saving the first/existing mortgage information:" + vbCrLf & vbCrLf & ex.Message, "Error Saving First/Existing Mortgage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try


                    'Save financing.
                    Try
                        SaveFinancing()
                    Catch ex As System.Exception
                        XtraMessageBox.Show("There was a problem saving the subordinate financing information:" + vbCrLf & vbCrLf & ex.Message, "Error Saving Subordinate Financing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        ElseIf e.Direction = DevExpress.XtraWizard.Direction.Backward Then
        End If
    End Sub
    ''' <summary>
    ''' Edits the subordinate holder's address through the shared address dialog, with the
    ''' unit-number row hidden because the holder has no unit field. Values are copied back to
    ''' m_financing only on OK.
    ''' </summary>
    Private Sub EditSubordinateHolderAddress()
        Using addressEditor As New dlgAddress
            addressEditor.txtAddress1.Text = m_financing.holder_address1
            addressEditor.txtAddress2.Text = m_financing.holder_address_2
            addressEditor.txtCity.Text = m_financing.holder_city
            addressEditor.txtCounty.Text = m_financing.holder_county
            addressEditor.txtZip.Text = m_financing.holder_zip

            ' Selects the combo item equal to the stored state. If nothing matches, for example
            ' with an empty state, the combo keeps its default selection.
            For Each state As String In addressEditor.cmbState.Properties.Items
                If state = m_financing.holder_state Then
                    addressEditor.cmbState.SelectedItem = state
                    Exit For
                End If
            Next state
            addressEditor.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If addressEditor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                m_financing.holder_address1 = addressEditor.txtAddress1.Text
                m_financing.holder_address_2 = addressEditor.txtAddress2.Text
                m_financing.holder_city = addressEditor.txtCity.Text
                m_financing.holder_county = addressEditor.txtCounty.Text
                m_financing.holder_zip = addressEditor.txtZip.Text
                If addressEditor.cmbState.SelectedItem Is Nothing Then
                    m_financing.holder_state = String.Empty
                    m_financing.holder_stateFull = String.Empty
                Else
                    m_financing.holder_state = addressEditor.cmbState.SelectedItem
                    ' The full state name is looked up from the abbreviation. If the lookup
                    ' returns an empty string, the abbreviation itself is stored as the full name.
                    m_financing.holder_stateFull = TL2Database.GetFullStateName(m_financing.holder_state)
                    If m_financing.holder_stateFull.Length = 0 Then m_financing.holder_stateFull = m_financing.holder_state
                End If
            End If
        End Using
        ' This runs on Cancel too, so the box always shows the object's current address string.
        txtSubordinateHolderAddress.Text = m_financing.AddressString()
    End Sub
    ''' <summary>
    ''' Same flow as the holder editor, but for m_property, with the unit-number row shown and
    ''' unitNum copied both ways.
    ''' </summary>
    Private Sub EditPropertyAddress()
        Using addressEditor As New dlgAddress
            addressEditor.txtAddress1.Text = m_property.address1
            addressEditor.txtAddress2.Text = m_property.address2
            addressEditor.txtUnitNum.Text = m_property.unitNum
            addressEditor.txtCity.Text = m_property.city
            addressEditor.txtCounty.Text = m_property.county
            addressEditor.txtZip.Text = m_property.zip

            For Each state As String In addressEditor.cmbState.Properties.Items
                If state = m_property.state Then
                    addressEditor.cmbState.SelectedItem = state
                    Exit For
                End If
            Next state
            ' The property is the only caller here that sets the unit row to Always. The party
            ' editor does not set it, so the dialog's own default applies there.
            addressEditor.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            If addressEditor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                m_property.address1 = addressEditor.txtAddress1.Text
                m_property.address2 = addressEditor.txtAddress2.Text
                m_property.unitNum = addressEditor.txtUnitNum.Text
                m_property.city = addressEditor.txtCity.Text
                m_property.county = addressEditor.txtCounty.Text
                m_property.zip = addressEditor.txtZip.Text
                If addressEditor.cmbState.SelectedItem Is Nothing Then
                    m_property.state = String.Empty
                    m_property.stateFull = String.Empty
                Else
                    m_property.state = addressEditor.cmbState.SelectedItem
                    m_property.stateFull = TL2Database.GetFullStateName(m_property.state)
                    If m_property.stateFull.Length = 0 Then m_property.stateFull = m_property.state
                End If
            End If
        End Using
        txtPropertyAddress.Text = m_property.AddressString()
    End Sub
    ''' <summary>
    ''' Edits the current party's address in the same way, without a unit number. The result is
    ''' written to m_currentParty only on OK.
    ''' </summary>
    Private Sub EditAddress()
        Using addressEditor As New dlgAddress
            addressEditor.txtAddress1.Text = m_currentParty.address1
            addressEditor.txtAddress2.Text = m_currentParty.address2
            addressEditor.txtCity.Text = m_currentParty.city
            addressEditor.txtCounty.Text = m_currentParty.county
            addressEditor.txtZip.Text = m_currentParty.zip

            For Each state As String In addressEditor.cmbState.Properties.Items
                If state = m_currentParty.state Then
                    addressEditor.cmbState.SelectedItem = state
                    Exit For
                End If
            Next state

            If addressEditor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = addressEditor.txtAddress1.Text
                m_currentParty.address2 = addressEditor.txtAddress2.Text
                m_currentParty.city = addressEditor.txtCity.Text
                m_currentParty.county = addressEditor.txtCounty.Text
                m_currentParty.zip = addressEditor.txtZip.Text
                If addressEditor.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = addressEditor.cmbState.SelectedItem
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                End If
            End If
        End Using
        ' Refreshes the box from the party even after Cancel.
        txtAddress.Text = m_currentParty.AddressString()
    End Sub
    ''' <summary>
    ''' The button and the double-click on the address box both open the same editor.
    ''' </summary>
    Private Sub txtAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub
    Private Sub txtAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub
    ''' <summary>
    ''' Loads the party's current attorney into a dialog that offers four choices: none, pro se, a
    ''' firm attorney, or another attorney. On OK it writes an attorney record and stores the id of
    ''' that record in the party's aReference.
    ''' </summary>
    Private Sub EditAttorney()
        Dim m_atty As New BranoBexDB.RealEstate.Common.Attorney
        Using editor As New dlgPartyAttorney
            With m_currentParty
                ' The pro se fields are first filled from the party, with the name built as the
                ' party's fml plus ", Pro Se". This makes a saved pro se record's name contain the
                ' party's fml.
                editor.m_ProSeInfo.name = .fml & ", Pro Se"
                editor.m_ProSeInfo.address1 = .address1
                editor.m_ProSeInfo.address2 = .address2
                editor.m_ProSeInfo.addressString = .AddressString
                editor.m_ProSeInfo.city = .city
                editor.m_ProSeInfo.state = .state
                editor.m_ProSeInfo.stateFull = .stateFull
                editor.m_ProSeInfo.zip = .zip
                editor.m_ProSeInfo.phone = .phone
            End With

            ' An empty attorney box skips the lookup, so the dialog opens with its default option
            ' and m_atty stays a new instance.
            If txtAttorney.Text.Length > 0 Then
                m_atty = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(m_currentParty.aReference)
                ' An id of 0 means the lookup found no record for the party's aReference.
                If m_atty.id = 0 Then
                    'Something's wrong. Reset the atty to "none."
                    editor.optNone.Checked = True
                ElseIf m_atty.fullName.Contains(m_currentParty.fml) And m_atty.firmName.Length = 0 Then
                    editor.m_ProSeInfo.name = m_atty.fullName
                    editor.m_ProSeInfo.address1 = m_atty.address1
                    editor.m_ProSeInfo.address2 = m_atty.address2
                    editor.m_ProSeInfo.addressString = m_atty.AddressString
                    editor.m_ProSeInfo.city = m_atty.city
                    editor.m_ProSeInfo.state = m_atty.state
                    editor.m_ProSeInfo.stateFull = m_atty.stateFull
                    editor.m_ProSeInfo.zip = m_atty.zip
                    editor.m_ProSeInfo.phone = m_atty.phone
                    editor.m_ProSeInfo.fax = m_atty.fax
                    editor.m_ProSeInfo.email = m_atty.email
                    editor.txtOtherName.Text = m_atty.fullName
                    editor.txtOtherAddress.Text = m_atty.AddressString
                    editor.txtOtherPhone.Text = m_atty.phone
                    editor.txtOtherFax.Text = m_atty.fax
                    editor.txtOtherEmail.Text = m_atty.email

                    editor.optProSe.Checked = True
                ElseIf m_atty.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(m_atty.bboNum) Then
                    For Each firmAttorney As BranoBexDB.Attorney In editor.cmbMyAttorneys.Properties.Items
                        If firmAttorney.bboNum = m_atty.bboNum Then
                            editor.cmbMyAttorneys.SelectedItem = firmAttorney
                            Exit For
                        End If
                    Next firmAttorney
                    editor.optMyAttorney.Checked = True
                Else
                    ' Any other record is shown as another attorney, with its address kept in
                    ' editor.m_address for the dialog to edit.
                    editor.txtOtherBBO.Text = m_atty.bboNum
                    editor.txtOtherFirm.Text = m_atty.firmName
                    editor.m_address.address1 = m_atty.address1
                    editor.m_address.address2 = m_atty.address2
                    editor.m_address.city = m_atty.city
                    editor.m_address.zip = m_atty.zip
                    editor.m_address.state = m_atty.state
                    editor.m_address.stateFull = m_atty.stateFull
                    editor.m_address.addressString = m_atty.AddressString
                    editor.txtOtherName.Text = m_atty.fullName
                    editor.txtOtherAddress.Text = m_atty.AddressString
                    editor.txtOtherPhone.Text = m_atty.phone
                    editor.txtOtherFax.Text = m_atty.fax
                    editor.txtOtherEmail.Text = m_atty.email
                    editor.optOtherAttorney.Checked = True
                End If

            End If

            If editor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                'extract info from the editor.
                If editor.optMyAttorney.Checked Then
                    ' Choosing "my attorney" with nothing selected, or with a selection that is
                    ' not an Attorney, is treated the same as choosing none.
                    If editor.cmbMyAttorneys.SelectedItem Is Nothing Or Not TypeOf editor.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        m_atty = New BranoBexDB.RealEstate.Common.Attorney
                        m_currentParty.aReference = String.Empty 'This case isn't using an attorney.
                    Else
                        Dim firmAttorney As BranoBexDB.Attorney = CType(editor.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        ' For a firm attorney, the name, bboNum and email come from the firm
                        ' attorney's entry, while the firm name, address, phone and fax come from
                        ' FirmInfo.
                        Dim firm As FirmInfo = FirmInfo.GetFirm
                        m_atty.fullName = firmAttorney.fullName
                        m_atty.bboNum = firmAttorney.bboNum
                        m_atty.email = firmAttorney.email
                        m_atty.firmName = firm.name
                        m_atty.address1 = firm.address1
                        m_atty.address2 = firm.address2
                        m_atty.city = firm.city
                        m_atty.zip = firm.zip
                        m_atty.state = firm.state
                        m_atty.stateFull = firm.stateFull
                        m_atty.phone = firm.phone
                        m_atty.fax = firm.fax
                        ' m_atty is still the record loaded above, or the new instance when none
                        ' was loaded. Its fields are overwritten in place before Save. CInt throws
                        ' if the party id or the case index cannot be converted to an Integer.
                        m_atty.client_id = CInt(m_currentParty.id)
                        m_atty.case_id = CInt(m_case.index)
                        'save the attorney.
                        Try
                            m_atty.Save()
                        Catch ex As System.Exception
                            XtraMessageBox.Show(("There was a problem saving the selected attorney:" + vbCrLf & vbCrLf) & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Exit Sub also skips the refresh at the end, so the attorney box
                            ' keeps its previous text after a failed save.
                            Exit Sub
                        End Try
                        ' This is assigned only after Save succeeded; a failed Save stops the
                        ' method first.
                        m_currentParty.aReference = m_atty.id
                    End If
                ElseIf editor.optOtherAttorney.Checked Then
                    ' For another attorney, the text fields come from the dialog and the address
                    ' comes from editor.m_address.
                    m_atty.fullName = editor.txtOtherName.Text
                    m_atty.bboNum = editor.txtOtherBBO.Text
                    m_atty.email = editor.txtOtherEmail.Text
                    m_atty.firmName = editor.txtOtherFirm.Text
                    m_atty.address1 = editor.m_address.address1
                    m_atty.address2 = editor.m_address.address2
                    m_atty.city = editor.m_address.city
                    m_atty.zip = editor.m_address.zip
                    m_atty.state = editor.m_address.state
                    m_atty.stateFull = editor.m_address.stateFull
                    m_atty.phone = editor.txtOtherPhone.Text
                    m_atty.fax = editor.txtOtherFax.Text
                    m_atty.client_id = CInt(m_currentParty.id)
                    m_atty.case_id = CInt(m_case.index)
                    'save the attorney.
                    Try
                        m_atty.Save()
                    Catch ex As System.Exception
                        XtraMessageBox.Show(("There was a problem saving the selected attorney:" + vbCrLf & vbCrLf) & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' As above, the id is assigned only after Save succeeded.
                    m_currentParty.aReference = m_atty.id
                ElseIf editor.optProSe.Checked Then
                    ' For pro se, the address comes from m_ProSeInfo, which was filled from the
                    ' party or from an earlier pro se record. The name, phone and fax come from
                    ' the dialog's other-attorney boxes.
                    m_atty.fullName = editor.txtOtherName.Text
                    m_atty.bboNum = String.Empty 'If this is a proSe party, 
                    'then we don't need to track a bbo.
                    m_atty.email = editor.txtOtherEmail.Text
                    m_atty.firmName = String.Empty 'If this is a proSe party,
                    'then there isn't any firm.
                    m_atty.address1 = editor.m_ProSeInfo.address1
                    m_atty.address2 = editor.m_ProSeInfo.address2
                    m_atty.city = editor.m_ProSeInfo.city
                    m_atty.zip = editor.m_ProSeInfo.zip
                    m_atty.state = editor.m_ProSeInfo.state
                    m_atty.stateFull = editor.m_ProSeInfo.stateFull
                    m_atty.phone = editor.txtOtherPhone.Text
                    m_atty.fax = editor.txtOtherFax.Text
                    m_atty.client_id = CInt(m_currentParty.id)
                    m_atty.case_id = CInt(m_case.index)
                    'save the attorney.
                    Try
                        m_atty.Save()
                    Catch ex As System.Exception
                        XtraMessageBox.Show(("There was a problem saving the selected attorney:" + vbCrLf & vbCrLf) & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' As above, the id is assigned only after Save succeeded.
                    m_currentParty.aReference = m_atty.id
                ElseIf editor.optNone.Checked Then
                    ' Choosing none replaces m_atty with a new instance and clears the party's
                    ' reference, so the box then shows that new object's name.
                    m_atty = New BranoBexDB.RealEstate.Common.Attorney
                    m_currentParty.aReference = String.Empty 'This case isn't
                    'using an attorney.
                End If
            End If
        End Using
        ' This also runs after Cancel. It then shows the name of whatever m_atty holds: the loaded
        ' record, or the new instance if nothing was loaded.
        txtAttorney.Text = m_atty.fullName
    End Sub
    ''' <summary>
    ''' Copies the party's first, middle and last names to and from the name dialog. Values are
    ''' written back only on OK.
    ''' </summary>
    Private Sub EditName()
        Using editor As New dlgName
            editor.txtFirstName.Text = m_currentParty.firstName
            editor.txtMiddleName.Text = m_currentParty.middleName
            editor.txtLastName.Text = m_currentParty.lastName

            If editor.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.firstName = editor.txtFirstName.Text
                m_currentParty.middleName = editor.txtMiddleName.Text
                m_currentParty.lastName = editor.txtLastName.Text
            End If
        End Using

        ' cmbName shows the party's fml, which is refreshed whether or not the dialog was
        ' confirmed.
        cmbName.Text = m_currentParty.fml
    End Sub
    ''' <summary>
    ''' Only the button opens the attorney editor; no double-click handler for the attorney box
    ''' appears here.
    ''' </summary>
    Private Sub txtAttorney_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditAttorney()
    End Sub
#End Region
End Class
