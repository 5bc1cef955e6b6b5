' Runs a case-creation wizard and a party editor on the same form, using two shared objects:
' m_case for the case and m_currentParty for the party now shown. Moving forward off the case page
' validates its controls in a fixed order, copies them into m_case and saves it. Finishing the
' wizard offers to save unsaved party changes, saves the case and can then create a default case
' folder. Name, address and attorney are edited in modal dialogs that write back into
' m_currentParty and then refresh the matching text box. Attorney records are saved right away,
' keyed by the party id and m_case.index as they stand. Picking a party from the list or name
' combo, or clearing the fields, replaces m_currentParty and then calls BindPartyFields followed
' by ShowParty(True).
Option Explicit On

Imports DevExpress.XtraEditors
Imports BranoBexDB
Imports System.ComponentModel

Partial Class frmMAPI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles Finish in three stages, and any stage can keep the wizard open by setting e.Cancel.
    ''' First it handles unsaved party changes, then it saves the case, and last it makes the
    ''' default folder.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick

        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Cancel stops the finish and leaves the party unsaved. Yes saves the party first. No goes
        ' on and drops the party changes.
        If m_currentParty.hasChanged Then
            Dim result As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?",
                                                             "Save Changes?",
                                                             MessageBoxButtons.YesNoCancel,
                                                             MessageBoxIcon.Question)

            If result = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveParty()
            End If
        End If

        Try
            ' A failed case save shows the error and cancels Finish. The folder step and the flag
            ' below are then skipped, so the wizard stays open and the user can try again.
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine &
                                ex.Message & vbNewLine & vbNewLine &
                                "Your case may not have been fully saved.",
                                "Error Saving Case",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' The default folder is created only after SaveCase succeeded above. It is skipped while index
        ' is 0, so no folder named "0" is made.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If

        ' This flag is set only after the save succeeded.
        m_cancelClicked = True

    End Sub

    ''' <summary>
    ''' Builds &lt;CasesPath&gt;\state\aop\index from m_case. For example, state "MA", aop "PI" and
    ''' index 42 give &lt;CasesPath&gt;\MA\PI\42.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()

        Dim casefolder As String = My.Settings.CasesPath
        casefolder = IO.Path.Combine(casefolder, m_case.state)
        casefolder = IO.Path.Combine(casefolder, m_case.aop)
        casefolder = IO.Path.Combine(casefolder, CStr(m_case.index))

        ' An existing folder is reused without any message. My.Computer.FileSystem.CreateDirectory
        ' also creates any missing parent folders on the path.
        If Not My.Computer.FileSystem.DirectoryExists(casefolder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(casefolder)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbNewLine & vbNewLine &
                                    ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Validates only forward moves that leave WizardPageCase. Moving back, or leaving any other
    ''' page, is never checked and never saves the case.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then

            Select Case e.PrevPage.Name

                Case Is = "WizardPageCase"

                    ' Each check that fails sets the tip's icon and title, shows the message on
                    ' the control at fault, cancels the page change and exits. Only the first
                    ' failure is reported. Show is called twice: first for 1 ms, then for the real
                    ' duration, and the later call sets how long the tip stays up.
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Both options unchecked means no court type has been chosen yet.
                    If optCaseDistrict.Checked = False And optCaseSuperior.Checked = False Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Selection Required"
                        tipWizard.Show("You must select whether this is a district court or superior court" & vbNewLine &
                                                "case before you can continue.", optCaseSuperior, 1)
                        tipWizard.Show("You must select whether this is a district court or superior court" & vbNewLine &
                                                "case before you can continue.", optCaseSuperior, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' A district name is needed only for district court. A superior court case
                    ' passes with txtCaseDistrict empty.
                    If optCaseDistrict.Checked = True And txtCaseDistrict.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "District Name Required"
                        tipWizard.Show("If this is a district court case, you must enter the name of the " & vbNewLine &
                                       "district before you can continue.", txtCaseDistrict, 1)
                        tipWizard.Show("If this is a district court case, you must enter the name of the " & vbNewLine &
                                       "district before you can continue.", txtCaseDistrict, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' A custom folder must be non-empty and must already exist. These tips stay up
                    ' for 8000 ms because the message is longer and names the default-folder
                    ' option by its own caption.
                    If optCustomCaseFolder.Checked = True Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder for this case, choose the " & vbNewLine &
                                           "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine &
                                           "option instead.",
                                           txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine &
                                           "If you don't want to use a custom folder for this case, choose the " & vbNewLine &
                                           "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine &
                                           "option instead.",
                                           txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        Else
                            ' DirectoryExists returns False for a malformed path as well as a
                            ' missing one, so both cases get the same "Invalid Folder" tip.
                            If Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Invalid Folder"
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine &
                                               "select a folder for this case before you can continue." & vbNewLine & vbNewLine &
                                               "If you don't want to use a custom folder for this case, choose the " & vbNewLine &
                                               "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine &
                                               "option instead.",
                                               txtCustomCaseFolder, 1)
                                tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine &
                                               "select a folder for this case before you can continue." & vbNewLine & vbNewLine &
                                               "If you don't want to use a custom folder for this case, choose the " & vbNewLine &
                                               "'" & Me.optDefaultCaseFolder.Text & "'" & vbNewLine &
                                               "option instead.",
                                               txtCustomCaseFolder, 8000)
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If

                    ' Every check has passed by this point, so the control values are copied into
                    ' m_case before it is saved.
                    m_case.active = optCaseActive.Checked

                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        ' The case stores the attorney's bboNum rather than the attorney object.
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    End If

                    If optDefaultCaseFolder.Checked = True Then
                        ' custom1 holds "0" when the default folder is used, or the chosen path
                        ' when a custom folder is used. Earlier validation makes sure the custom
                        ' branch below runs whenever its option is checked.
                        m_case.custom1 = "0"
                    End If

                    If optCustomCaseFolder.Checked AndAlso
                    txtCustomCaseFolder.Text.Length > 0 AndAlso
                    My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then

                        m_case.custom1 = txtCustomCaseFolder.Text
                    End If

                    ' The creation date is stamped only while the form's Tag is Nothing. Otherwise
                    ' the value already in m_case is kept. Converting today's short date string
                    ' back with CDate gives today at midnight.
                    If Me.Tag Is Nothing Then
                        m_case.cCreationDate = CDate(System.DateTime.Today.ToShortDateString)
                    End If

                    ' The case is saved on every forward move from this page, including after
                    ' coming back to it. A failed save is reported and cancels the page change.
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine &
                                            ex.Message & vbNewLine & vbNewLine &
                                            "Your case may not have been fully saved.",
                                            "Error Saving Case",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Loads the party's address into dlgAddress and copies it back only on OK. The address text
    ''' box is refreshed from the party either way.
    ''' </summary>
    Private Sub EditAddress()

        Using dialog As New dlgAddress

            dialog.txtAddress1.Text = m_currentParty.address1
            dialog.txtAddress2.Text = m_currentParty.address2
            dialog.txtCity.Text = m_currentParty.city
            dialog.txtZip.Text = m_currentParty.zip
            ' The state is picked by exact string match against the combo's items. A stored state
            ' that matches no item leaves the combo empty, and on OK that empty selection clears
            ' both state fields.
            For Each item As String In dialog.cmbState.Properties.Items
                If item = m_currentParty.state Then
                    dialog.cmbState.SelectedItem = item
                    Exit For
                End If
            Next
            ' The county field is hidden because a party address here has no county.
            dialog.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = dialog.txtAddress1.Text
                m_currentParty.address2 = dialog.txtAddress2.Text
                m_currentParty.city = dialog.txtCity.Text
                m_currentParty.zip = dialog.txtZip.Text
                If dialog.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(dialog.cmbState.SelectedItem)
                    ' A state with no full name from the lookup falls back to its code. For
                    ' example, if GetFullStateName("XX") returns "", then stateFull becomes "XX".
                    m_currentParty.stateFull = TL2Database.GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then
                        m_currentParty.stateFull = m_currentParty.state
                    End If
                End If
            End If

        End Using

        txtAddress.Text = m_currentParty.AddressString

    End Sub

    Private Sub txtAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Prepares dlgPartyAttorney from the party's current attorney, then builds, saves and links an
    ''' attorney record based on the option chosen. txtAttorney is set from currentAttorney at the
    ''' end, which is the loaded or blank record if the dialog is cancelled.
    ''' </summary>
    Private Sub EditAttorney()

        'One place to store whatever attorney we're hacking around with during this exercise
        Dim currentAttorney As New BranoBexDB.PersonalInjury.MA.Attorney

        Using dialog As New dlgPartyAttorney

            'Get the info of the client so we can display it as an "attorney" if the user wants to represent themselves
            With m_currentParty
                ' Pro se defaults are built from the party's own name and contact details, so the
                ' dialog can offer "<name>, Pro Se" even when no attorney is linked yet.
                dialog.m_ProSeInfo.name = .fml & ", Pro Se"
                dialog.m_ProSeInfo.address1 = .address1
                dialog.m_ProSeInfo.address2 = .address2
                dialog.m_ProSeInfo.addressString = .AddressString
                dialog.m_ProSeInfo.city = .city
                dialog.m_ProSeInfo.state = .state
                dialog.m_ProSeInfo.stateFull = .stateFull
                dialog.m_ProSeInfo.zip = .zip
                dialog.m_ProSeInfo.phone = .phone
            End With

            ' An attorney is loaded only when txtAttorney shows a name. Otherwise currentAttorney
            ' stays a blank record and the dialog opens with none of the options below set here.
            If txtAttorney.Text.Length > 0 Then

                'Figure out what type of attorney we're dealing with.
                currentAttorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(m_currentParty.aReference)

                'Are we representing ourselves pro se?
                If currentAttorney.id = 0 Then
                    dialog.optNone.Checked = True

                ElseIf currentAttorney.fullName.Contains(m_currentParty.fml) And currentAttorney.firmName.Length = 0 Then
                    dialog.m_ProSeInfo.name = currentAttorney.fullName
                    dialog.m_ProSeInfo.address1 = currentAttorney.address1
                    dialog.m_ProSeInfo.address2 = currentAttorney.address2
                    dialog.m_ProSeInfo.addressString = currentAttorney.AddressString
                    dialog.m_ProSeInfo.city = currentAttorney.city
                    dialog.m_ProSeInfo.state = currentAttorney.state
                    dialog.m_ProSeInfo.stateFull = currentAttorney.stateFull
                    dialog.m_ProSeInfo.zip = currentAttorney.zip
                    dialog.m_ProSeInfo.phone = currentAttorney.phone
                    dialog.m_ProSeInfo.fax = currentAttorney.fax
                    dialog.m_ProSeInfo.email = currentAttorney.email

                    dialog.txtOtherName.Text = currentAttorney.fullName
                    dialog.txtOtherAddress.Text = currentAttorney.AddressString
                    dialog.txtOtherPhone.Text = currentAttorney.phone
                    dialog.txtOtherFax.Text = currentAttorney.fax
                    dialog.txtOtherEmail.Text = currentAttorney.email

                    dialog.optProSe.Checked = True

                ElseIf currentAttorney.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(currentAttorney.bboNum) Then
                    For Each firmAttorney As Attorney In dialog.cmbMyAttorneys.Properties.Items
                        If firmAttorney.bboNum = currentAttorney.bboNum Then
                            dialog.cmbMyAttorneys.SelectedItem = firmAttorney
                            Exit For
                        End If
                    Next
                    dialog.optMyAttorney.Checked = True

                Else 'Default to a custom attorney
                    dialog.txtOtherBBO.Text = currentAttorney.bboNum
                    dialog.txtOtherFirm.Text = currentAttorney.firmName
                    dialog.m_address.address1 = currentAttorney.address1
                    dialog.m_address.address2 = currentAttorney.address2
                    dialog.m_address.city = currentAttorney.city
                    dialog.m_address.zip = currentAttorney.zip
                    dialog.m_address.state = currentAttorney.state
                    dialog.m_address.stateFull = currentAttorney.stateFull
                    dialog.m_address.addressString = currentAttorney.AddressString

                    dialog.txtOtherName.Text = currentAttorney.fullName
                    dialog.txtOtherAddress.Text = currentAttorney.AddressString
                    dialog.txtOtherPhone.Text = currentAttorney.phone
                    dialog.txtOtherFax.Text = currentAttorney.fax
                    dialog.txtOtherEmail.Text = currentAttorney.email

                    dialog.optOtherAttorney.Checked = True

                End If

            End If

            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                If dialog.optMyAttorney.Checked Then
                    ' Only the name, BBO and email come from the chosen firm attorney. The firm
                    ' name, address, phone and fax come from FirmInfo. If no attorney is selected,
                    ' this branch behaves like choosing none.
                    If dialog.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dialog.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim oa As Attorney = CType(dialog.cmbMyAttorneys.SelectedItem, Attorney)
                        Dim fi As FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                        currentAttorney.fullName = oa.fullName
                        currentAttorney.bboNum = oa.bboNum
                        currentAttorney.email = oa.email

                        currentAttorney.firmName = fi.name
                        currentAttorney.address1 = fi.address1
                        currentAttorney.address2 = fi.address2
                        currentAttorney.city = fi.city
                        currentAttorney.zip = fi.zip
                        currentAttorney.state = fi.state
                        currentAttorney.stateFull = fi.stateFull
                        currentAttorney.phone = fi.phone
                        currentAttorney.fax = fi.fax

                        ' Each saved attorney record is tied to this party and this case through
                        ' client_id and case_id.
                        currentAttorney.client_id = CInt(m_currentParty.id)
                        currentAttorney.case_id = CInt(m_case.index)

                        ' If Save fails, the method exits before aReference and txtAttorney are
                        ' updated, so the party keeps its previous attorney link and the text box
                        ' keeps its old name.
                        Try
                            currentAttorney.Save()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine &
                                            ex.Message,
                                            "Error Saving Attorney",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' aReference is set from id only when Save succeeded above.
                        m_currentParty.aReference = CStr(currentAttorney.id)
                    Else
                        currentAttorney = New BranoBexDB.PersonalInjury.MA.Attorney
                        m_currentParty.aReference = String.Empty
                    End If

                ElseIf dialog.optOtherAttorney.Checked Then
                    ' When an attorney was loaded above, this branch fills in and saves that same
                    ' object. Otherwise it fills in the blank one.
                    currentAttorney.fullName = dialog.txtOtherName.Text
                    currentAttorney.bboNum = dialog.txtOtherBBO.Text
                    currentAttorney.email = dialog.txtOtherEmail.Text
                    currentAttorney.firmName = dialog.txtOtherFirm.Text
                    currentAttorney.address1 = dialog.m_address.address1
                    currentAttorney.address2 = dialog.m_address.address2
                    currentAttorney.city = dialog.m_address.city
                    currentAttorney.zip = dialog.m_address.zip
                    currentAttorney.state = dialog.m_address.state
                    currentAttorney.stateFull = dialog.m_address.stateFull
                    currentAttorney.phone = dialog.txtOtherPhone.Text
                    currentAttorney.fax = dialog.txtOtherFax.Text

                    currentAttorney.client_id = CInt(m_currentParty.id)
                    currentAttorney.case_id = CInt(m_case.index)

                    Try
                        currentAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine &
                                            ex.Message,
                                            "Error Saving Attorney",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_currentParty.aReference = CStr(currentAttorney.id)

                ElseIf dialog.optProSe.Checked Then
                    ' A pro se record saves an empty BBO and firm, which is what the pro se test
                    ' above relies on. The name, phone, fax and email come from the editable
                    ' fields, and the address comes from m_ProSeInfo.
                    currentAttorney.fullName = dialog.txtOtherName.Text
                    currentAttorney.bboNum = String.Empty
                    currentAttorney.email = dialog.txtOtherEmail.Text
                    currentAttorney.firmName = String.Empty
                    currentAttorney.address1 = dialog.m_ProSeInfo.address1
                    currentAttorney.address2 = dialog.m_ProSeInfo.address2
                    currentAttorney.city = dialog.m_ProSeInfo.city
                    currentAttorney.zip = dialog.m_ProSeInfo.zip
                    currentAttorney.state = dialog.m_ProSeInfo.state
                    currentAttorney.stateFull = dialog.m_ProSeInfo.stateFull
                    currentAttorney.phone = dialog.txtOtherPhone.Text
                    currentAttorney.fax = dialog.txtOtherFax.Text

                    currentAttorney.client_id = CInt(m_currentParty.id)
                    currentAttorney.case_id = CInt(m_case.index)

                    Try
                        currentAttorney.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine &
                                            ex.Message,
                                            "Error Saving Attorney",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    m_currentParty.aReference = CStr(currentAttorney.id)

                ElseIf dialog.optNone.Checked Then
                    ' Choosing none only clears the party's link. No attorney record is deleted
                    ' here.
                    currentAttorney = New BranoBexDB.PersonalInjury.MA.Attorney
                    m_currentParty.aReference = String.Empty

                End If

            End If

        End Using

        txtAttorney.Text = currentAttorney.fullName

    End Sub

    ''' <summary>
    ''' Copies the three name parts in and out of dlgName. Cancel leaves the party unchanged, but
    ''' cmbName is still reset to the party's fml either way.
    ''' </summary>
    Private Sub EditName()

        Using dialog As New dlgName

            dialog.txtFirstName.Text = m_currentParty.firstName
            dialog.txtMiddleName.Text = m_currentParty.middleName
            dialog.txtLastName.Text = m_currentParty.lastName

            If dialog.ShowDialog = DialogResult.OK Then
                m_currentParty.firstName = dialog.txtFirstName.Text
                m_currentParty.middleName = dialog.txtMiddleName.Text
                m_currentParty.lastName = dialog.txtLastName.Text
            End If

        End Using

        cmbName.Text = m_currentParty.fml

    End Sub

    Private Sub txtAttorney_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAttorney.ButtonClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        ' myListViewSorter keeps the sort column and direction between clicks. Clicking the same
        ' column again toggles the direction, and a new column always starts ascending.
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        'First check if the column clicked was different.
        If myListViewSorter.SortColumn = e.Column Then
            ' ...if it's the same, reverse the sort direction.
            If myListViewSorter.Order = SortOrder.Ascending Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' .. if it's different column, set it to be sorted on this column, ascending.
            myListViewSorter.SortColumn = e.Column
            myListViewSorter.Order = SortOrder.Ascending
        End If
        ' Sort the ListView using the ListViewColumnSorter.
        lstParties.Sort()
    End Sub

    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveParty()
    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected. dlgConfirmDelete switches to its multi-item form when
    ''' more than one row is selected.
    ''' </summary>
    Private Sub DeleteParty()

        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        Using dialog As New dlgConfirmDelete
            If lstParties.SelectedItems.Count > 1 Then dialog.multiItems(True)
            If dialog.ShowDialog = DialogResult.Yes Then
                ' Only rows tagged with a Person are deleted, and any other row is skipped. On the
                ' first failure the list is refreshed and the loop stops, so parties already
                ' deleted stay deleted and the remaining ones are not attempted.
                For Each li As ListViewItem In lstParties.SelectedItems
                    If TypeOf li.Tag Is BranoBexDB.PersonalInjury.MA.Person Then
                        Try
                            CType(li.Tag, BranoBexDB.PersonalInjury.MA.Person).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " & vbNewLine & vbNewLine &
                                                       ex.Message,
                                                       "Error Deleting Party",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
                            RefreshPartiesList()
                            Exit Sub
                        End Try

                    End If
                Next
                ' The list is rebuilt once, after every selected party has been deleted.
                RefreshPartiesList()
            End If
        End Using

    End Sub


    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteParty()
    End Sub

    ''' <summary>
    ''' Each button is told apart by its kind plus its caption or image. The glyph button captioned
    ''' "Edit..." opens the name editor. A glyph button with an image opens the party chooser. Any
    ''' other button does nothing.
    ''' </summary>
    Private Sub cmbName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbName.ButtonClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
            Exit Sub
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dialog As New dlgChooseParty
                If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The chooser returns its pick in dialog.Tag as a CommonParty. It is converted
                    ' to m_currentParty's runtime type and given the party type selected in
                    ' cmbPartyTypes before it is bound to the fields.
                    If TypeOf dialog.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_currentParty = CType(CType(dialog.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentParty.GetType), BranoBexDB.PersonalInjury.MA.Person)
                        If cmbPartyTypes.SelectedItem IsNot Nothing Then
                            m_currentParty.pType = cmbPartyTypes.SelectedItem.ToString
                        End If
                        BindPartyFields()
                        ShowParty(True)
                        Exit Sub
                    End If
                End If
            End Using
            Exit Sub
        End If

    End Sub

    Private Sub cmbName_DoubleClick(sender As Object, e As EventArgs) Handles cmbName.DoubleClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtAttorney.DoubleClick
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    ''' <summary>
    ''' F5 reloads the party list. Delete runs the same confirmed delete as the Delete button.
    ''' </summary>
    Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp

        If e.KeyCode = Keys.F5 Then
            RefreshPartiesList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteParty()
        End If

    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged

        ' SelectedIndexChanged also fires when the selection is cleared, and that case is ignored.
        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        'Check the current party for changes before moving on.
        If m_currentParty.hasChanged Then
            Dim result As Windows.Forms.DialogResult =
                XtraMessageBox.Show("Do you want to save your changes before switching parties?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = DialogResult.Cancel Then
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveParty()
            End If
        End If

        ' The selection is read again after the prompt and any SaveParty call. Only the first
        ' selected row is loaded into the editor.
        If lstParties.SelectedItems.Count > 0 Then

            'Load the fields with the new party's information.
            m_currentParty = CType(lstParties.SelectedItems(0).Tag, BranoBexDB.PersonalInjury.MA.Person)

            BindPartyFields()
            ShowParty(True)

        End If

    End Sub

    ''' <summary>
    ''' Starts a blank Person in the editor and drops the previous object from m_currentParty.
    ''' </summary>
    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        m_currentParty = New BranoBexDB.PersonalInjury.MA.Person
        BindPartyFields()
        ShowParty(True)
    End Sub

    Private Sub cmbName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbName.SelectedIndexChanged

        ' Only items that are Person objects load a party, so typed text or other item types leave
        ' the current party in place. The click is logged only when a party is loaded.
        If cmbName.SelectedItem IsNot Nothing Then
            If TypeOf cmbName.SelectedItem Is BranoBexDB.PersonalInjury.MA.Person Then
                Call Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                m_currentParty = CType(cmbName.SelectedItem, BranoBexDB.PersonalInjury.MA.Person)
                ' The loaded party is given the party type currently selected in cmbPartyTypes,
                ' replacing its own pType before the fields are bound.
                If cmbPartyTypes.SelectedItem IsNot Nothing Then
                    m_currentParty.pType = cmbPartyTypes.SelectedItem.ToString
                End If
                BindPartyFields()
                ShowParty(True)
            End If
        End If

    End Sub

    Private Sub cmbPartyTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPartyTypes.SelectedIndexChanged
        ' Shows or hides the fields for the chosen party type. Nothing changes while no type is
        ' selected.
        If cmbPartyTypes.SelectedItem IsNot Nothing Then
            ShowHideFields(cmbPartyTypes.SelectedItem.ToString)
        End If
    End Sub

End Class
