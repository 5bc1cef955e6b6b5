Imports BranoBexDB.WorkersComp.MA

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the attorney dialog preloaded with the employee's current choice. On OK, it writes the
    ''' chosen attorney into m_employee's attorney fields, then shows the stored name in the text
    ''' box.
    ''' </summary>
    Private Sub EditEmployeeAttorney()
        ' All reads of the dialog's controls stay inside this block, before Using disposes the
        ' dialog.
        Using attorneyDlg As New dlgPartyAttorney
            ' The pro se record is filled from the employee's own fields on every opening, so the
            ' branches below only need to overwrite it when a pro se record is already stored.
            With m_employee
                ' Pro se defaults come from the employee's own details, so choosing pro se on a
                ' record with no attorney fills in the employee's name, address and phone. The
                ' name gets a ", Pro Se" suffix: "A B C" becomes "A B C, Pro Se". Fax and email
                ' are not set here.
                attorneyDlg.m_ProSeInfo.name = .nameFML & ", Pro Se"
                attorneyDlg.m_ProSeInfo.address1 = .address1
                attorneyDlg.m_ProSeInfo.address2 = .address2
                ' Both the separate address parts and the formatted AddressString are copied, so
                ' the dialog's pro se record holds the same address in both forms.
                attorneyDlg.m_ProSeInfo.addressString = .AddressString
                attorneyDlg.m_ProSeInfo.city = .city
                attorneyDlg.m_ProSeInfo.state = .state
                attorneyDlg.m_ProSeInfo.stateFull = .stateFull
                attorneyDlg.m_ProSeInfo.zip = .zip
                ' On OK the pro se branch below reads the phone from txtOtherPhone, and takes only
                ' the address parts from m_ProSeInfo.
                attorneyDlg.m_ProSeInfo.phone = .phone
            End With

            ' Preselection happens only when the text box shows a name. Otherwise the dialog opens
            ' with its own default option plus the pro se defaults above.
            If txtEmployeeAttorney.Text.Length > 0 Then
                ' Reached when the text box shows something but no attorney name is stored.
                If m_employee.aFullName.Length = 0 Then
                    ' The pro se defaults above stay in place but are not selected. Pressing OK
                    ' with none still checked empties all twelve attorney fields.
                    attorneyDlg.optNone.Checked = True
                ElseIf (m_employee.aFullName.Contains(m_employee.nameFML) And m_employee.aFirm.Length = 0) Then
                    ' Replaces the defaults above with the stored values, so the dialog shows what
                    ' was saved rather than the employee's current details.
                    attorneyDlg.m_ProSeInfo.name = m_employee.aFullName
                    ' This branch is taken when the stored name contains nameFML as a substring
                    ' and no firm is stored, as with "A B C, Pro Se" for employee "A B C". An
                    ' empty nameFML is contained in every string, so in that case any firmless
                    ' name qualifies.
                    attorneyDlg.m_ProSeInfo.address1 = m_employee.aAddress1
                    attorneyDlg.m_ProSeInfo.address2 = m_employee.aAddress2
                    attorneyDlg.m_ProSeInfo.addressString = m_employee.AttorneyAddressString
                    attorneyDlg.m_ProSeInfo.city = m_employee.aCity
                    attorneyDlg.m_ProSeInfo.state = m_employee.aState
                    attorneyDlg.m_ProSeInfo.stateFull = m_employee.aStateFull
                    attorneyDlg.m_ProSeInfo.zip = m_employee.aZip
                    attorneyDlg.m_ProSeInfo.phone = m_employee.aPhone
                    attorneyDlg.m_ProSeInfo.fax = m_employee.aFax
                    attorneyDlg.m_ProSeInfo.email = m_employee.aEmail

                    ' The text boxes are filled as well as m_ProSeInfo because, on OK, the pro se
                    ' write-back takes name, phone, fax and email from these boxes and only the
                    ' address from m_ProSeInfo.
                    attorneyDlg.txtOtherName.Text = m_employee.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_employee.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_employee.aPhone
                    attorneyDlg.txtOtherFax.Text = m_employee.aFax
                    attorneyDlg.txtOtherEmail.Text = m_employee.aEmail

                    attorneyDlg.optProSe.Checked = True
                ElseIf (m_employee.aBBONum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(m_employee.aBBONum)) Then
                    ' For Each with As casts each list item to Attorney, so the list must hold
                    ' only Attorney objects.
                    For Each atty As BranoBexDB.Attorney In attorneyDlg.cmbMyAttorneys.Properties.Items
                        ' bboNum is compared as a string with =. If no list item matches, the list
                        ' keeps whatever selection it opened with, while my-attorney is still
                        ' checked below.
                        If atty.bboNum = m_employee.aBBONum Then
                            attorneyDlg.cmbMyAttorneys.SelectedItem = atty
                            Exit For
                        End If
                    Next
                    ' When the loop found no match, pressing OK under my-attorney stores whichever
                    ' Attorney the list has selected, or clears every field if nothing is
                    ' selected.
                    attorneyDlg.optMyAttorney.Checked = True
                Else
                    'select other
                    attorneyDlg.txtOtherBBO.Text = m_employee.aBBONum
                    ' Anything stored that is neither empty, pro se nor in-firm opens as an
                    ' outside attorney, including a BBO number the firm no longer lists.
                    attorneyDlg.txtOtherFirm.Text = m_employee.aFirm
                    ' m_address holds the structured address that is written back on OK.
                    ' txtOtherAddress only shows the formatted string and is not read back here.
                    attorneyDlg.m_address.address1 = m_employee.aAddress1
                    attorneyDlg.m_address.address2 = m_employee.aAddress2
                    attorneyDlg.m_address.city = m_employee.aCity
                    attorneyDlg.m_address.zip = m_employee.aZip
                    attorneyDlg.m_address.state = m_employee.aState
                    attorneyDlg.m_address.stateFull = m_employee.aStateFull
                    ' addressString is the formatted text. The outside-attorney write-back reads
                    ' only the parts, address1 through stateFull, from m_address and not this
                    ' string.
                    attorneyDlg.m_address.addressString = m_employee.AttorneyAddressString

                    ' The text boxes carry the non-address values, which are exactly the ones the
                    ' outside-attorney write-back reads from them on OK.
                    attorneyDlg.txtOtherName.Text = m_employee.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_employee.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_employee.aPhone
                    attorneyDlg.txtOtherFax.Text = m_employee.aFax
                    attorneyDlg.txtOtherEmail.Text = m_employee.aEmail
                    ' This branch is the fallback for any stored record that the three tests above
                    ' reject, so every such record opens with the outside option checked.
                    attorneyDlg.optOtherAttorney.Checked = True
                End If
            End If

            ' Only OK writes back. Cancel or closing the dialog leaves m_employee unchanged.
            If attorneyDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The options are tested in the order my-attorney, outside, pro se, none, and only
                ' the first one found checked decides what is written to m_employee.
                If attorneyDlg.optMyAttorney.Checked Then
                    ' Choosing my-attorney without an Attorney selected in the list clears every
                    ' attorney field, the same result as choosing none.
                    If attorneyDlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf attorneyDlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        ' The TypeOf test above makes this assignment from the list's Object item
                        ' succeed. VB's And evaluates both sides there, and TypeOf on Nothing is
                        ' already False.
                        Dim atty As BranoBexDB.Attorney = attorneyDlg.cmbMyAttorneys.SelectedItem
                        ' Only name, BBO number and email belong to the chosen attorney. Firm
                        ' name, address, phone and fax are always taken from the firm record, so
                        ' every in-firm attorney is stored with the firm's contact details.
                        Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        ' Nine of the twelve fields come from myFirm and three from atty. A later
                        ' opening finds this record through the in-firm BBO test, unless the firm
                        ' name is empty and the attorney name contains nameFML, which would be
                        ' read as pro se first.
                        With m_employee
                            .aFullName = atty.fullName
                            .aBBONum = atty.bboNum
                            .aEmail = atty.email
                            .aFirm = myFirm.name
                            .aAddress1 = myFirm.address1
                            .aAddress2 = myFirm.address2
                            .aCity = myFirm.city
                            .aZip = myFirm.zip
                            .aState = myFirm.state
                            .aStateFull = myFirm.stateFull
                            .aPhone = myFirm.phone
                            .aFax = myFirm.fax
                        End With
                    Else
                        With m_employee
                            ' All twelve attorney fields are emptied, so the text box set after
                            ' the dialog ends up empty and the next opening skips preselection
                            ' altogether.
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                ElseIf attorneyDlg.optOtherAttorney.Checked Then
                    ' For an outside attorney, the address fields come from m_address and
                    ' everything else comes from the text boxes.
                    With m_employee
                        ' Name, BBO number, email, firm, phone and fax come straight from the
                        ' dialog's boxes, so whatever was typed, including an empty string,
                        ' replaces the stored value.
                        .aFullName = attorneyDlg.txtOtherName.Text
                        ' If the typed BBO number belongs to the firm, the next opening shows this
                        ' record under my-attorney, because the in-firm test runs before the
                        ' outside fallback, unless the pro se test matches first.
                        .aBBONum = attorneyDlg.txtOtherBBO.Text
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        .aFirm = attorneyDlg.txtOtherFirm.Text
                        ' Only the six structured parts are copied from m_address. The formatted
                        ' address string is not written in this block.
                        .aAddress1 = attorneyDlg.m_address.address1
                        .aAddress2 = attorneyDlg.m_address.address2
                        .aCity = attorneyDlg.m_address.city
                        .aZip = attorneyDlg.m_address.zip
                        .aState = attorneyDlg.m_address.state
                        .aStateFull = attorneyDlg.m_address.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                ElseIf attorneyDlg.optProSe.Checked Then
                    ' Pro se clears the BBO number and firm, which keeps the record in the shape
                    ' the pro se test above looks for when the dialog is opened again. The address
                    ' comes from m_ProSeInfo, while name, phone, fax and email come from the
                    ' dialog's text boxes.
                    With m_employee
                        ' For the next opening to take the pro se branch, this name must be
                        ' non-empty and contain nameFML, with the firm kept empty. Otherwise the
                        ' record reopens as an outside attorney.
                        .aFullName = attorneyDlg.txtOtherName.Text
                        .aBBONum = String.Empty
                        ' Email is read from txtOtherEmail rather than from m_ProSeInfo.email,
                        ' even though the preselection branch above fills both.
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        .aFirm = String.Empty
                        .aAddress1 = attorneyDlg.m_ProSeInfo.address1
                        .aAddress2 = attorneyDlg.m_ProSeInfo.address2
                        .aCity = attorneyDlg.m_ProSeInfo.city
                        .aZip = attorneyDlg.m_ProSeInfo.zip
                        .aState = attorneyDlg.m_ProSeInfo.state
                        .aStateFull = attorneyDlg.m_ProSeInfo.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                Else
                    ' If no option is checked, the record is left as it was.
                    If attorneyDlg.optNone.Checked Then
                        ' These twelve assignments match the cleared branch under my-attorney, so
                        ' none and an empty my-attorney choice leave the record in the same state.
                        With m_employee
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                End If
            End If
        End Using
        ' Runs whether the dialog was accepted or cancelled, so the text box always ends up
        ' showing the stored name. An empty name leaves it empty, and the next opening then skips
        ' preselection.
        txtEmployeeAttorney.Text = m_employee.aFullName
    End Sub

    ''' <summary>
    ''' Logs the click under this handler's name and the form name before opening the dialog.
    ''' </summary>
    Private Sub txtEmployeeAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEmployeeAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditEmployeeAttorney()
    End Sub


    ''' <summary>
    ''' Same flow as EditEmployeeAttorney, but the pro se default name and the pro se test use the
    ''' employer's name rather than nameFML.
    ''' </summary>
    Private Sub EditEmployerAttorney()
        ' A new dialog is built and disposed on each call, so nothing chosen in one opening
        ' carries over to the next except through m_employer's fields.
        Using attorneyDlg As New dlgPartyAttorney

            With m_employer
                ' The employer's single name field is used, so an employer named "A B C" gets the
                ' default "A B C, Pro Se".
                attorneyDlg.m_ProSeInfo.name = .name & ", Pro Se"
                attorneyDlg.m_ProSeInfo.address1 = .address1
                attorneyDlg.m_ProSeInfo.address2 = .address2
                attorneyDlg.m_ProSeInfo.addressString = .AddressString
                attorneyDlg.m_ProSeInfo.city = .city
                attorneyDlg.m_ProSeInfo.state = .state
                attorneyDlg.m_ProSeInfo.stateFull = .stateFull
                attorneyDlg.m_ProSeInfo.zip = .zip
                attorneyDlg.m_ProSeInfo.phone = .phone
            End With

            ' txtEmployerAttorney is bound to m_employer.aFullName with OnPropertyChanged in
            ' BindEmployerFields, so typing in it changes aFullName directly, before this dialog
            ' opens.
            If txtEmployerAttorney.Text.Length > 0 Then
                If m_employer.aFullName.Length = 0 Then
                    attorneyDlg.optNone.Checked = True
                ElseIf (m_employer.aFullName.Contains(m_employer.name) And m_employer.aFirm.Length = 0) Then
                    ' Reached when the stored name contains m_employer.name and no firm is stored.
                    ' If the employer name is empty, Contains returns True for any name, so every
                    ' firmless record opens as pro se.
                    attorneyDlg.m_ProSeInfo.name = m_employer.aFullName
                    attorneyDlg.m_ProSeInfo.address1 = m_employer.aAddress1
                    attorneyDlg.m_ProSeInfo.address2 = m_employer.aAddress2
                    attorneyDlg.m_ProSeInfo.addressString = m_employer.AttorneyAddressString
                    attorneyDlg.m_ProSeInfo.city = m_employer.aCity
                    attorneyDlg.m_ProSeInfo.state = m_employer.aState
                    attorneyDlg.m_ProSeInfo.stateFull = m_employer.aStateFull
                    attorneyDlg.m_ProSeInfo.zip = m_employer.aZip
                    attorneyDlg.m_ProSeInfo.phone = m_employer.aPhone
                    attorneyDlg.m_ProSeInfo.fax = m_employer.aFax
                    attorneyDlg.m_ProSeInfo.email = m_employer.aEmail

                    ' As for the employee, these boxes matter because the pro se write-back reads
                    ' name, phone, fax and email from them and not from m_ProSeInfo.
                    attorneyDlg.txtOtherName.Text = m_employer.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_employer.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_employer.aPhone
                    attorneyDlg.txtOtherFax.Text = m_employer.aFax
                    attorneyDlg.txtOtherEmail.Text = m_employer.aEmail

                    attorneyDlg.optProSe.Checked = True
                ElseIf (m_employer.aBBONum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(m_employer.aBBONum)) Then
                    ' Only the first item whose bboNum equals the stored one is selected; any
                    ' later item with the same number is ignored.
                    For Each atty As BranoBexDB.Attorney In attorneyDlg.cmbMyAttorneys.Properties.Items
                        If atty.bboNum = m_employer.aBBONum Then
                            attorneyDlg.cmbMyAttorneys.SelectedItem = atty
                            Exit For
                        End If
                    Next
                    ' My-attorney is checked even when the loop found no matching item, so OK then
                    ' depends on whatever the list has selected.
                    attorneyDlg.optMyAttorney.Checked = True
                Else
                    'select other
                    attorneyDlg.txtOtherBBO.Text = m_employer.aBBONum
                    ' Firm and BBO number are shown so that an outside attorney round-trips, since
                    ' OK writes both straight back from these boxes.
                    attorneyDlg.txtOtherFirm.Text = m_employer.aFirm
                    attorneyDlg.m_address.address1 = m_employer.aAddress1
                    attorneyDlg.m_address.address2 = m_employer.aAddress2
                    attorneyDlg.m_address.city = m_employer.aCity
                    attorneyDlg.m_address.zip = m_employer.aZip
                    attorneyDlg.m_address.state = m_employer.aState
                    attorneyDlg.m_address.stateFull = m_employer.aStateFull
                    ' m_address receives the stored parts and the formatted string, but the
                    ' write-back on OK reads only the parts.
                    attorneyDlg.m_address.addressString = m_employer.AttorneyAddressString

                    attorneyDlg.txtOtherName.Text = m_employer.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_employer.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_employer.aPhone
                    attorneyDlg.txtOtherFax.Text = m_employer.aFax
                    attorneyDlg.txtOtherEmail.Text = m_employer.aEmail
                    attorneyDlg.optOtherAttorney.Checked = True
                End If
            End If

            ' Only OK writes to m_employer. Any other result goes straight to resetting the text
            ' box from aFullName.
            If attorneyDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If attorneyDlg.optMyAttorney.Checked Then
                    If attorneyDlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf attorneyDlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim atty As BranoBexDB.Attorney = attorneyDlg.cmbMyAttorneys.SelectedItem
                        ' GetFirm is called at OK time, so each OK stores the firm's current
                        ' details and overwrites those saved by an earlier choice.
                        Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        With m_employer
                            .aFullName = atty.fullName
                            .aBBONum = atty.bboNum
                            .aEmail = atty.email
                            .aFirm = myFirm.name
                            .aAddress1 = myFirm.address1
                            .aAddress2 = myFirm.address2
                            .aCity = myFirm.city
                            .aZip = myFirm.zip
                            .aState = myFirm.state
                            .aStateFull = myFirm.stateFull
                            .aPhone = myFirm.phone
                            .aFax = myFirm.fax
                        End With
                    Else
                        With m_employer
                            ' Clearing here gives the same record as the none option, with all
                            ' twelve attorney fields empty.
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                ElseIf attorneyDlg.optOtherAttorney.Checked Then
                    With m_employer
                        .aFullName = attorneyDlg.txtOtherName.Text
                        .aBBONum = attorneyDlg.txtOtherBBO.Text
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        ' An empty firm typed here, together with a name that contains the
                        ' employer's name, makes the next opening treat the record as pro se
                        ' rather than as an outside attorney.
                        .aFirm = attorneyDlg.txtOtherFirm.Text
                        .aAddress1 = attorneyDlg.m_address.address1
                        .aAddress2 = attorneyDlg.m_address.address2
                        .aCity = attorneyDlg.m_address.city
                        .aZip = attorneyDlg.m_address.zip
                        .aState = attorneyDlg.m_address.state
                        .aStateFull = attorneyDlg.m_address.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                ElseIf attorneyDlg.optProSe.Checked Then
                    ' Here the BBO number and firm are cleared. The
                    ' next opening treats the record as pro se only if the firm is empty and the
                    ' name still contains the employer's name.
                    With m_employer
                        .aFullName = attorneyDlg.txtOtherName.Text
                        .aBBONum = String.Empty
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        .aFirm = String.Empty
                        ' The address parts come from m_ProSeInfo, which this call filled either
                        ' from the employer's own address or from the stored pro se address.
                        .aAddress1 = attorneyDlg.m_ProSeInfo.address1
                        .aAddress2 = attorneyDlg.m_ProSeInfo.address2
                        .aCity = attorneyDlg.m_ProSeInfo.city
                        .aZip = attorneyDlg.m_ProSeInfo.zip
                        .aState = attorneyDlg.m_ProSeInfo.state
                        .aStateFull = attorneyDlg.m_ProSeInfo.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                Else
                    ' Reaching this test means none of the first three options was checked. If
                    ' optNone is unchecked too, m_employer keeps every attorney field.
                    If attorneyDlg.optNone.Checked Then
                        With m_employer
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                End If
            End If
        End Using
        ' Runs on every path, including Cancel, after the dialog is disposed, so the box always
        ' ends up showing m_employer.aFullName.
        txtEmployerAttorney.Text = m_employer.aFullName
    End Sub

    Private Sub txtEmployerAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEmployerAttorney.ButtonClick
        ' GetCurrentMethod yields this handler's own name and Name is the form's, so log entries
        ' tell the three attorney buttons apart.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditEmployerAttorney()
    End Sub

    ''' <summary>
    ''' Same flow as EditEmployeeAttorney, but the pro se default name and the pro se test use the
    ''' insurer's name rather than nameFML.
    ''' </summary>
    Private Sub EditInsurerAttorney()
        Using attorneyDlg As New dlgPartyAttorney

            ' The insurer's own name and address seed the pro se defaults, so an insurer named "A
            ' B C" gets "A B C, Pro Se".
            With m_insurer
                attorneyDlg.m_ProSeInfo.name = .name & ", Pro Se"
                attorneyDlg.m_ProSeInfo.address1 = .address1
                attorneyDlg.m_ProSeInfo.address2 = .address2
                attorneyDlg.m_ProSeInfo.addressString = .AddressString
                attorneyDlg.m_ProSeInfo.city = .city
                attorneyDlg.m_ProSeInfo.state = .state
                attorneyDlg.m_ProSeInfo.stateFull = .stateFull
                attorneyDlg.m_ProSeInfo.zip = .zip
                attorneyDlg.m_ProSeInfo.phone = .phone
            End With

            ' The box's text is set from aFullName at the end of every call, so after the first
            ' opening it mirrors the stored name.
            If txtInsurerAttorney.Text.Length > 0 Then
                If m_insurer.aFullName.Length = 0 Then
                    attorneyDlg.optNone.Checked = True
                ElseIf (m_insurer.aFullName.Contains(m_insurer.name) And m_insurer.aFirm.Length = 0) Then
                    ' Reached when aFullName contains m_insurer.name and aFirm is empty. For an
                    ' insurer with an empty name, every firmless record qualifies.
                    attorneyDlg.m_ProSeInfo.name = m_insurer.aFullName
                    attorneyDlg.m_ProSeInfo.address1 = m_insurer.aAddress1
                    attorneyDlg.m_ProSeInfo.address2 = m_insurer.aAddress2
                    attorneyDlg.m_ProSeInfo.addressString = m_insurer.AttorneyAddressString
                    attorneyDlg.m_ProSeInfo.city = m_insurer.aCity
                    attorneyDlg.m_ProSeInfo.state = m_insurer.aState
                    attorneyDlg.m_ProSeInfo.stateFull = m_insurer.aStateFull
                    attorneyDlg.m_ProSeInfo.zip = m_insurer.aZip
                    attorneyDlg.m_ProSeInfo.phone = m_insurer.aPhone
                    attorneyDlg.m_ProSeInfo.fax = m_insurer.aFax
                    attorneyDlg.m_ProSeInfo.email = m_insurer.aEmail

                    attorneyDlg.txtOtherName.Text = m_insurer.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_insurer.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_insurer.aPhone
                    attorneyDlg.txtOtherFax.Text = m_insurer.aFax
                    attorneyDlg.txtOtherEmail.Text = m_insurer.aEmail

                    attorneyDlg.optProSe.Checked = True
                ElseIf (m_insurer.aBBONum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(m_insurer.aBBONum)) Then
                    For Each atty As BranoBexDB.Attorney In attorneyDlg.cmbMyAttorneys.Properties.Items
                        If atty.bboNum = m_insurer.aBBONum Then
                            attorneyDlg.cmbMyAttorneys.SelectedItem = atty
                            Exit For
                        End If
                    Next
                    ' My-attorney is checked whether or not the loop found a matching list item.
                    attorneyDlg.optMyAttorney.Checked = True
                Else
                    'select other
                    attorneyDlg.txtOtherBBO.Text = m_insurer.aBBONum
                    attorneyDlg.txtOtherFirm.Text = m_insurer.aFirm
                    attorneyDlg.m_address.address1 = m_insurer.aAddress1
                    attorneyDlg.m_address.address2 = m_insurer.aAddress2
                    attorneyDlg.m_address.city = m_insurer.aCity
                    attorneyDlg.m_address.zip = m_insurer.aZip
                    attorneyDlg.m_address.state = m_insurer.aState
                    attorneyDlg.m_address.stateFull = m_insurer.aStateFull
                    attorneyDlg.m_address.addressString = m_insurer.AttorneyAddressString

                    attorneyDlg.txtOtherName.Text = m_insurer.aFullName
                    attorneyDlg.txtOtherAddress.Text = m_insurer.AttorneyAddressString
                    attorneyDlg.txtOtherPhone.Text = m_insurer.aPhone
                    attorneyDlg.txtOtherFax.Text = m_insurer.aFax
                    attorneyDlg.txtOtherEmail.Text = m_insurer.aEmail
                    attorneyDlg.optOtherAttorney.Checked = True
                End If
            End If

            ' OK is the only result that writes to m_insurer. Cancel leaves every attorney field
            ' as it was.
            If attorneyDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If attorneyDlg.optMyAttorney.Checked Then
                    If attorneyDlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf attorneyDlg.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim atty As BranoBexDB.Attorney = attorneyDlg.cmbMyAttorneys.SelectedItem
                        ' myFirm supplies the firm name, address, phone and fax, while the chosen
                        ' attorney supplies only name, BBO number and email.
                        Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        With m_insurer
                            .aFullName = atty.fullName
                            .aBBONum = atty.bboNum
                            .aEmail = atty.email
                            .aFirm = myFirm.name
                            .aAddress1 = myFirm.address1
                            .aAddress2 = myFirm.address2
                            .aCity = myFirm.city
                            .aZip = myFirm.zip
                            .aState = myFirm.state
                            .aStateFull = myFirm.stateFull
                            .aPhone = myFirm.phone
                            .aFax = myFirm.fax
                        End With
                    Else
                        With m_insurer
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                ElseIf attorneyDlg.optOtherAttorney.Checked Then
                    With m_insurer
                        ' The outside attorney's values are written as they appear in the dialog,
                        ' so an empty box clears the matching stored field.
                        .aFullName = attorneyDlg.txtOtherName.Text
                        .aBBONum = attorneyDlg.txtOtherBBO.Text
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        .aFirm = attorneyDlg.txtOtherFirm.Text
                        .aAddress1 = attorneyDlg.m_address.address1
                        .aAddress2 = attorneyDlg.m_address.address2
                        .aCity = attorneyDlg.m_address.city
                        .aZip = attorneyDlg.m_address.zip
                        .aState = attorneyDlg.m_address.state
                        .aStateFull = attorneyDlg.m_address.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                ElseIf attorneyDlg.optProSe.Checked Then
                    ' Here the BBO number and firm are cleared. The
                    ' next opening treats the record as pro se only if the firm is empty and the
                    ' name still contains the insurer's name.
                    With m_insurer
                        .aFullName = attorneyDlg.txtOtherName.Text
                        .aBBONum = String.Empty
                        ' If the typed name no longer contains the insurer's name, the empty BBO
                        ' number fails the in-firm test and the record reopens as an outside
                        ' attorney.
                        .aEmail = attorneyDlg.txtOtherEmail.Text
                        .aFirm = String.Empty
                        .aAddress1 = attorneyDlg.m_ProSeInfo.address1
                        .aAddress2 = attorneyDlg.m_ProSeInfo.address2
                        .aCity = attorneyDlg.m_ProSeInfo.city
                        .aZip = attorneyDlg.m_ProSeInfo.zip
                        .aState = attorneyDlg.m_ProSeInfo.state
                        .aStateFull = attorneyDlg.m_ProSeInfo.stateFull
                        .aPhone = attorneyDlg.txtOtherPhone.Text
                        .aFax = attorneyDlg.txtOtherFax.Text
                    End With
                Else
                    ' If none is unchecked as well, m_insurer keeps all of its attorney fields.
                    If attorneyDlg.optNone.Checked Then
                        With m_insurer
                            .aFullName = String.Empty
                            .aBBONum = String.Empty
                            .aEmail = String.Empty
                            .aFirm = String.Empty
                            .aAddress1 = String.Empty
                            .aAddress2 = String.Empty
                            .aCity = String.Empty
                            .aZip = String.Empty
                            .aState = String.Empty
                            .aStateFull = String.Empty
                            .aPhone = String.Empty
                            .aFax = String.Empty
                        End With
                    End If
                End If
            End If
        End Using
        ' A name cleared by none, or by an empty my-attorney choice, leaves the box empty, and the
        ' next call then skips preselection.
        txtInsurerAttorney.Text = m_insurer.aFullName
    End Sub

    Private Sub txtInsurerAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtInsurerAttorney.ButtonClick
        ' Logging comes before the dialog, so a click is recorded even if the dialog then throws.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditInsurerAttorney()
    End Sub

End Class
