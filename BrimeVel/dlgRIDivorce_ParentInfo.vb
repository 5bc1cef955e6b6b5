''' <summary>
''' A dialog that edits one parent record, m_thisParent. The record can be filled by copying the
''' plaintiff's or defendant's details, by converting a party picked in dlgChooseParty, or through
''' the name and address sub-dialogs. SSN, phone and email boxes are data-bound to m_thisParent,
''' while name, address and date of birth are pushed into their controls by ShowParent. For that
''' reason BindParentFields and ShowParent run as a pair whenever m_thisParent's contents or
''' identity change. When Tag holds a Child, the address can be copied from it. Saving writes the
''' date of birth back, calls Save on the party and closes with OK only if Save does not throw.
''' </summary>
Public Class dlgRIDivorce_ParentInfo
    ''' <summary>
    ''' Read only when a radio option is checked, so the caller must fill these before the user
    ''' picks Plaintiff or Defendant; left unset they copy empty New parties.
    ''' </summary>
    Public m_plaintiff As New BranoBexDB.Divorce.Common.Party
    Public m_defendant As New BranoBexDB.Divorce.Common.Party
    ''' <summary>
    ''' The party chooser can reassign this field, so a caller should read it after the dialog
    ''' closes instead of keeping an earlier reference.
    ''' </summary>
    Public m_thisParent As New BranoBexDB.Divorce.Common.Party
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires for both the radio being cleared and the one being set, and only the checked one acts.
    ''' Values are copied into the existing m_thisParent rather than sharing the reference, so later
    ''' edits here never change the plaintiff or defendant objects. Checking optElse copies nothing
    ''' and keeps the current values.
    ''' </summary>
    Private Sub optParent_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiff.CheckedChanged, optElse.CheckedChanged, optDefendant.CheckedChanged
        If optPlaintiff.Checked Then
            With m_plaintiff
                m_thisParent.firstName = .firstName
                m_thisParent.middleName = .middleName
                m_thisParent.lastName = .lastName
                m_thisParent.maidenName = .maidenName

                m_thisParent.address1 = .address1
                m_thisParent.address2 = .address2
                m_thisParent.city = .city
                m_thisParent.county = .county
                m_thisParent.state = .state
                m_thisParent.stateFull = .stateFull
                m_thisParent.zip = .zip


                m_thisParent.ssn = .ssn
                m_thisParent.phone = .phone
                m_thisParent.email = .email

                m_thisParent.dob = .dob
            End With
            ' Rebinding makes the SSN, phone and email boxes re-read the values just copied.
            BindParentFields()
            ShowParent()
        ElseIf optDefendant.Checked Then
            With m_defendant
                m_thisParent.firstName = .firstName
                m_thisParent.middleName = .middleName
                m_thisParent.lastName = .lastName
                m_thisParent.maidenName = .maidenName

                m_thisParent.address1 = .address1
                m_thisParent.address2 = .address2
                m_thisParent.city = .city
                m_thisParent.county = .county
                m_thisParent.state = .state
                m_thisParent.stateFull = .stateFull
                m_thisParent.zip = .zip


                m_thisParent.ssn = .ssn
                m_thisParent.phone = .phone
                m_thisParent.email = .email

                m_thisParent.dob = .dob
            End With
            BindParentFields()
            ShowParent()
        End If

    End Sub

    ''' <summary>
    ''' Each Clear is required because WinForms throws when a second binding targets the same Text
    ''' property. OnPropertyChanged pushes every keystroke straight into m_thisParent, so btnSave
    ''' never copies these three fields.
    ''' </summary>
    Private Sub BindParentFields()
        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New Binding("Text",
                                                m_thisParent, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text",
                                                m_thisParent, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text",
                                                m_thisParent, "email", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    Private Sub ShowParent()
        txtName.Text = m_thisParent.fullName
        txtAddress.Text = m_thisParent.AddressString
        ' A dob that is not a valid date leaves the picker blank instead of failing on assignment.
        If IsDate(m_thisParent.dob) Then
            dtDOB.EditValue = m_thisParent.dob
        Else
            dtDOB.EditValue = String.Empty
        End If


        ' Only sets the box, never clears it. Setting it raises
        ' chkSameAddressAsChild_CheckedChanged, which recopies the child's matching address.
        If TypeOf Me.Tag Is BranoBexDB.Divorce.Common.Child Then
            With CType(Me.Tag, BranoBexDB.Divorce.Common.Child)
                If txtAddress.Text = .AddressString Then
                    chkSameAddressAsChild.Checked = True
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs on Shown so that fields and Tag set by the caller before ShowDialog are already in
    ''' place.
    ''' </summary>
    Private Sub dlgRIDivorce_ParentInfo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        BindParentFields()
        ShowParent()
    End Sub

    Private Sub chkSameAddressAsChild_CheckedChanged(sender As Object, e As EventArgs) Handles chkSameAddressAsChild.CheckedChanged
        ' Clearing the box does not restore the earlier address. County is not copied, so the
        ' parent keeps its own county.
        If chkSameAddressAsChild.Checked Then
            If TypeOf Me.Tag Is BranoBexDB.Divorce.Common.Child Then
                With CType(Me.Tag, BranoBexDB.Divorce.Common.Child)
                    m_thisParent.address1 = .address1
                    m_thisParent.address2 = .address2
                    m_thisParent.city = .city
                    m_thisParent.state = .state
                    m_thisParent.stateFull = .stateFull
                    m_thisParent.zip = .zip
                End With
                txtAddress.Text = m_thisParent.AddressString
            End If
        End If
    End Sub


    Private Sub EditParentName()
        Using dlg As New dlgName()
            dlg.txtFirstName.Text = m_thisParent.firstName
            dlg.txtMiddleName.Text = m_thisParent.middleName
            dlg.txtLastName.Text = m_thisParent.lastName

            If dlg.ShowDialog = DialogResult.OK Then
                m_thisParent.firstName = dlg.txtFirstName.Text
                m_thisParent.middleName = dlg.txtMiddleName.Text
                m_thisParent.lastName = dlg.txtLastName.Text
            End If
        End Using
        ' Refreshed even after Cancel, which simply redisplays the unchanged name.
        txtName.Text = m_thisParent.fullName
    End Sub

    Private Sub EditParentAddress()
        Using dlg As New dlgAddress()
            dlg.txtAddress1.Text = m_thisParent.address1
            dlg.txtAddress2.Text = m_thisParent.address2
            dlg.txtCity.Text = m_thisParent.city
            dlg.txtZip.Text = m_thisParent.zip
            dlg.txtCounty.Text = m_thisParent.county

            ' Preselects the combo item equal to the stored abbreviation. With no match nothing is
            ' selected, and pressing OK then clears both state fields.
            For Each state As String In dlg.cmbState.Properties.Items
                If state = m_thisParent.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next state

            If dlg.ShowDialog = DialogResult.OK Then
                m_thisParent.address1 = dlg.txtAddress1.Text
                m_thisParent.address2 = dlg.txtAddress2.Text
                m_thisParent.city = dlg.txtCity.Text
                m_thisParent.zip = dlg.txtZip.Text
                m_thisParent.county = dlg.txtCounty.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_thisParent.state = String.Empty
                    m_thisParent.stateFull = String.Empty
                Else
                    m_thisParent.state = CStr(dlg.cmbState.SelectedItem)
                    m_thisParent.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_thisParent.state)
                    ' When the lookup returns an empty name, the abbreviation is also used as
                    ' stateFull, so AddressString still shows a state.
                    If m_thisParent.stateFull.Length = 0 Then
                        m_thisParent.stateFull = m_thisParent.state
                    End If
                End If
            End If
        End Using
        txtAddress.Text = m_thisParent.AddressString
    End Sub


    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditParentAddress()
    End Sub


    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditParentAddress()
    End Sub

    Private Sub txtName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Two glyph buttons share this handler. The one captioned "Edit..." opens the name editor,
        ' and any other glyph with an image opens the party chooser. The caption test comes first,
        ' so an "Edit..." button with an image still edits the name.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditParentName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlg As New dlgChooseParty()
                If dlg.ShowDialog() = DialogResult.OK Then
                    If TypeOf (dlg.Tag) Is BranoBexDB.TLCommon.CommonParty Then
                        ' Replaces m_thisParent with a new Party converted from the chosen
                        ' CommonParty. The old bindings still point at the previous object, so
                        ' they are rebuilt next.
                        m_thisParent = CType(CType(dlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_thisParent.GetType), BranoBexDB.Divorce.Common.Party)
                        BindParentFields()
                        ShowParent()
                    End If
                End If
            End Using
        End If
    End Sub


    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditParentName()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The name is the only required field. The save is refused while the name box is empty.
        If txtName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You must enter at least a name for this parent before you can save.", txtName, 1)
            ' The second call keeps the tip visible for 5000 milliseconds.
            tipWizard.Show("You must enter at least a name for this parent before you can save.", txtName, 5000)
        Else
            ' Takes the picker's text, which is empty when no date was chosen, because dob is
            ' stored as text.
            m_thisParent.dob = dtDOB.Text

            Try
                ' On failure the message is shown and the dialog stays open with no DialogResult
                ' set, so the user can correct and retry or cancel.
                m_thisParent.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the parent: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Parent", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


End Class
