' Shows a modal editor for one party record and keeps every edit on the myParty field until the
' user saves. The Shown handler takes the party from Tag, fills the controls, and disables fields
' according to the party's source object type. The name and address sub-dialogs write into myParty
' straight away. Save then copies the remaining controls into myParty, pushes the values to the
' source object and saves it. Tag must hold the party before the form is shown, because Shown
' reads it only once.
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB

Public Class dlgEditParty
    ''' <summary>
    ''' Working party for the whole dialog; it stays a blank new party unless Tag holds a
    ''' CommonParty when the form is shown.
    ''' </summary>
    Dim myParty As TLCommon.CommonParty = New TLCommon.CommonParty

    Private Sub dlgEditParty_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If TypeOf Tag Is TLCommon.CommonParty Then
            ' Edits go to the result of Clone rather than to the Tag object itself.
            myParty = CType(CType(Tag, TLCommon.CommonParty).Clone, TLCommon.CommonParty)
        End If

        With myParty
            txtCase.Text = TLCase.GetCase(.case_id).caseName
            txtRole.Text = .role

            txtName.Text = .nameFML
            txtAddress.Text = .AddressString

            txtSSN.Text = .ssn
            txtHomePhone.Text = .home_phone
            txtWorkPhone.Text = .work_phone
            txtCellPhone.Text = .cell_phone
            txtEmail.Text = .email

            ' Any dob that IsDate rejects clears the date editor instead of being shown.
            If IsDate(.dob) Then dtDOB.EditValue = .dob Else dtDOB.EditValue = String.Empty

            ' Gender codes map "0" to female and "1" to male, and every other value goes to N/A;
            ' for example, the "-1" that Save writes reloads as chkNA.
            Select Case .gender
                Case "0"
                    chkFemale.Checked = True
                Case "1"
                    chkMale.Checked = True
                Case Else
                    chkNA.Checked = True
            End Select
        End With

        'We need to disable some fields depending on the source object type.

        If Not myParty.SourceObject Is Nothing Then
        ' Select Case on a Type compares for exact type equality, so a subclass of a listed type
        ' does not match its base's case and falls into Case Else.
        Select Case myParty.SourceObject.GetType

            ' Criminal persons keep every field enabled.
            Case GetType(Criminal.MA.Person)

            Case GetType(Divorce.Common.Child)
                txtHomePhone.Enabled = False
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False
                txtEmail.Enabled = False

            Case GetType(Divorce.Common.Party)
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(GenLit.MA.Person)
                txtHomePhone.Enabled = False
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(PersonalInjury.MA.Person)
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(Probate.Common.Person)
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(RealEstate.Common.Person)
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False


            Case GetType(WorkersComp.MA.Employee)
                txtWorkPhone.Enabled = False
                txtCellPhone.Enabled = False

            ' Employer-like parties have gender forced to N/A, which overrides the gender loaded
            ' above, so saving will write "-1".
            Case GetType(WorkersComp.MA.Employer)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Checked = True
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False


            Case GetType(WorkersComp.MA.Insurer)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Checked = True
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(WorkersComp.MA.ThirdParty)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Checked = True
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(WorkersComp.MA.ThirdPartyInsurer)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Checked = True
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False

            Case GetType(WorkersComp.MA.VocationalRehabilitation)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Checked = True
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False

            ' Corporate parties disable all three gender boxes without changing which one is
            ' checked, so the loaded gender is saved unchanged.
            Case GetType(Corporate.MA.Party)
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Enabled = False
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False
                txtHomePhone.Enabled = False

            ' Consultation parties can still edit their name, work phone and gender-free basics,
            ' but address and date of birth are locked too.
            Case GetType(ConsultationData)
                txtAddress.Enabled = False
                chkMale.Enabled = False
                chkFemale.Enabled = False
                chkNA.Enabled = False
                txtSSN.Enabled = False
                txtHomePhone.Enabled = False
                txtCellPhone.Enabled = False
                txtEmail.Enabled = False
                dtDOB.Enabled = False

            ' Any other source type stops the Shown handler with an exception before the user can
            ' edit.
            Case Else
                Throw New InvalidCastException("Unable to update source object type '" & myParty.SourceObject.GetType.Name & "'.")
        End Select
        End If

    End Sub

#Region " Event handlers for when the user clicks on a field to edit it "

    Private Sub txtName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Only the glyph button captioned "Edit..." opens the name editor; other buttons on the
        ' control do nothing here.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then EditName()
    End Sub

    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditName()
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    ''' <summary>
    ''' Opens the address dialog prefilled from myParty and copies its fields back only on OK;
    ''' Cancel leaves myParty untouched.
    ''' </summary>
    Private Sub EditAddress()
        Using frm As New dlgAddress
            With frm
                .txtAddress1.Text = myParty.address1
                .txtAddress2.Text = myParty.address2
                .txtCity.Text = myParty.city
                .txtCounty.Text = myParty.county
                .txtZip.Text = myParty.zip

                ' The state is chosen only on an exact string match with a combo item; with no
                ' match, the combo keeps its default selection.
                For Each state As String In .cmbState.Properties.Items
                    If state = myParty.state Then
                        .cmbState.SelectedItem = state
                        Exit For
                    End If
                Next


                If frm.ShowDialog = DialogResult.OK Then
                    myParty.address1 = .txtAddress1.Text
                    myParty.address2 = .txtAddress2.Text
                    myParty.city = .txtCity.Text
                    myParty.county = .txtCounty.Text
                    myParty.zip = .txtZip.Text
                    ' With no state selected, both the state code and its full name are cleared so
                    ' they stay consistent.
                    If .cmbState.SelectedItem Is Nothing Then
                        myParty.state = String.Empty
                        myParty.stateFull = String.Empty
                    Else
                        myParty.state = CStr(.cmbState.SelectedItem)
                        myParty.stateFull = TL2Database.GetFullStateName(myParty.state)
                        ' Falls back to the stored code when the lookup returns an empty name; for
                        ' example, "XX" with no match gives stateFull "XX".
                        If myParty.stateFull.Length = 0 Then myParty.stateFull = myParty.state
                    End If
                End If

            End With
        End Using
        ' Refreshes the display after both OK and Cancel, because the address text is derived from
        ' myParty.
        txtAddress.Text = myParty.AddressString
    End Sub

    Private Sub EditName()
        ' A party with a full name but no first, middle or last part is edited as a single name;
        ' for example, empty parts with nameFML "Acme" open dlgSingleName.
        If myParty.firstName.Length = 0 And myParty.middleName.Length = 0 And myParty.lastName.Length = 0 And myParty.nameFML.Length > 0 Then
            Using frm As New dlgSingleName
                With frm
                    .txtName.Text = myParty.nameFML
                    If frm.ShowDialog = DialogResult.OK Then
                        myParty.nameFML = .txtName.Text
                    End If
                End With
            End Using
        Else
            Using frm As New dlgName
                With frm
                    .txtFirstName.Text = myParty.firstName
                    .txtMiddleName.Text = myParty.middleName
                    .txtLastName.Text = myParty.lastName
                    If frm.ShowDialog = DialogResult.OK Then
                        myParty.firstName = .txtFirstName.Text
                        myParty.middleName = .txtMiddleName.Text
                        myParty.lastName = .txtLastName.Text
                    End If
                End With
            End Using
        End If

        ' Both branches end by showing nameFML.
        txtName.Text = myParty.nameFML

    End Sub

#End Region

    ''' <summary>
    ''' Cancelling discards only this dialog's changes, because the source object is updated and
    ''' saved only in btnSave_Click.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Name and address are already in myParty from their sub-dialogs, so this handler copies only
    ''' the directly edited controls.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        'Update our local party object with the values contained in the app.
        With myParty
            ' Stores the editor's display text, so an empty editor gives an empty dob, which Shown
            ' later treats as no date.
            .dob = dtDOB.Text
            .ssn = txtSSN.Text
            .home_phone = txtHomePhone.Text
            .work_phone = txtWorkPhone.Text
            .cell_phone = txtCellPhone.Text
            .email = txtEmail.Text

            ' This is the inverse of the mapping in Shown, with N/A stored as "-1".
            If chkFemale.Checked Then
                .gender = "0"
            ElseIf chkMale.Checked Then
                .gender = "1"
            Else
                .gender = "-1"
            End If

        End With

        'Update the source object with the data contained in the local party object.
        If Not myParty.SourceObject Is Nothing Then
            ' UpdateSource must run before Save, so the source object persists the new values
            ' rather than the old ones.
            myParty.UpdateSource()

            'Pass along the save call to the source object.
            myParty.SourceObject.Save()
        End If


        ' Returns OK whether or not a source object was present to save.
        DialogResult = DialogResult.OK
    End Sub

End Class
