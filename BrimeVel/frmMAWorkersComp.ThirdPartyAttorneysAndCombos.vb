' Lets the user edit the attorney of the third party and of the third-party insurer, edit the
' employee's name, pick parties into the form's employee, employer, insurer, third-party insurer,
' third party and vocational rehabilitation entities, and copy addresses into the representative
' and physician fields. Each editor follows the same path: it loads the form-level m_ entity into
' a modal dialog, writes the dialog's values back only on OK, then refreshes the display text box
' from the entity. Party pickers replace the whole m_ entity and then call the matching
' Bind...Fields and Show... pair in that order. Combo selections also reset id to 0 and clear some
' case-specific fields.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports BranoBexDB.WorkersComp.MA

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Attorney Helper Functions"
    ''' <summary>
    ''' Pre-fills the dialog's pro se block from the third party's own contact data. When
    ''' txtTPAttorney has text, it sorts the stored attorney into one of four options (none, pro se,
    ''' my firm's attorney, other attorney) and preselects that option. After the dialog closes with
    ''' OK, it writes the chosen option's fields back into m_thirdParty. EditTPIAttorney repeats
    ''' this logic for m_thirdPartyInsurer, so a change to one usually needs the same change in the
    ''' other.
    ''' </summary>
    Private Sub EditTPAttorney()
        ' All reads from C's controls and fields happen inside this Using block, before the dialog
        ' is disposed.
        Using C As New dlgPartyAttorney
            With m_thirdParty
                ' This is the default pro se identity. For example, a party name "X" becomes "X,
                ' Pro Se". Fax and email are not set here, so they start empty unless the pro se
                ' branch below fills them.
                C.m_ProSeInfo.name = .name & ", Pro Se"
                C.m_ProSeInfo.address1 = .address1
                C.m_ProSeInfo.address2 = .address2
                C.m_ProSeInfo.addressString = .AddressString
                C.m_ProSeInfo.city = .city
                C.m_ProSeInfo.state = .state
                C.m_ProSeInfo.stateFull = .stateFull
                C.m_ProSeInfo.zip = .zip
                C.m_ProSeInfo.phone = .phone
            End With
            If txtTPAttorney.Text.Length > 0 Then
                ' The order of checks decides the case: an empty name means none, then pro se,
                ' then this firm's attorney, and anything else counts as other. Pro se is chosen
                ' when aFullName contains the party name and aFirm is empty. For example, name
                ' "X", aFullName "X, Pro Se" and aFirm "" gives pro se. Because
                ' String.Contains("") is true, an empty party name makes any firm-less attorney
                ' count as pro se.
                If m_thirdParty.aFullName.Length = 0 Then
                    'none
                    C.optNone.Checked = True
                ElseIf m_thirdParty.aFullName.Contains(m_thirdParty.name) And
                        m_thirdParty.aFirm.Length = 0 Then
                    'pro se
                    C.m_ProSeInfo.name = m_thirdParty.aFullName
                    ' Overwrites the defaults set above with the saved pro se data, including fax
                    ' and email. Reopening the dialog therefore shows what was last saved, not the
                    ' party's current address.
                    C.m_ProSeInfo.address1 = m_thirdParty.aAddress1
                    C.m_ProSeInfo.address2 = m_thirdParty.aAddress2
                    C.m_ProSeInfo.addressString = m_thirdParty.AttorneyAddressString
                    C.m_ProSeInfo.city = m_thirdParty.aCity
                    C.m_ProSeInfo.state = m_thirdParty.aState
                    C.m_ProSeInfo.stateFull = m_thirdParty.aStateFull
                    C.m_ProSeInfo.zip = m_thirdParty.aZip
                    C.m_ProSeInfo.phone = m_thirdParty.aPhone
                    C.m_ProSeInfo.fax = m_thirdParty.aFax
                    C.m_ProSeInfo.email = m_thirdParty.aEmail

                    ' The Other text boxes serve the pro se option too. On OK, name, phone, fax
                    ' and email are read back from these boxes.
                    C.txtOtherName.Text = m_thirdParty.aFullName
                    C.txtOtherAddress.Text = m_thirdParty.AttorneyAddressString
                    C.txtOtherPhone.Text = m_thirdParty.aPhone
                    C.txtOtherFax.Text = m_thirdParty.aFax
                    C.txtOtherEmail.Text = m_thirdParty.aEmail
                    C.optProSe.Checked = True
                ElseIf m_thirdParty.aBBONum.Length > 0 And
                        BranoBexDB.Attorney.IsAttorneyInMyFirm(m_thirdParty.aBBONum) Then
                    'my attorney
                    For Each aAttorney As BranoBexDB.Attorney In C.cmbMyAttorneys.Properties.Items
                        If aAttorney.bboNum = m_thirdParty.aBBONum Then
                            C.cmbMyAttorneys.SelectedItem = aAttorney
                            Exit For
                        End If
                    Next
                    C.optMyAttorney.Checked = True
                Else
                    'other attorney
                    C.txtOtherBBO.Text = m_thirdParty.aBBONum
                    C.txtOtherFirm.Text = m_thirdParty.aFirm

                    C.m_address.address1 = m_thirdParty.aAddress1
                    C.m_address.address2 = m_thirdParty.aAddress2
                    C.m_address.city = m_thirdParty.aCity
                    C.m_address.zip = m_thirdParty.aZip
                    C.m_address.state = m_thirdParty.aState
                    C.m_address.stateFull = m_thirdParty.aStateFull
                    C.m_address.addressString = m_thirdParty.AttorneyAddressString

                    C.txtOtherName.Text = m_thirdParty.aFullName
                    C.txtOtherAddress.Text = m_thirdParty.AttorneyAddressString
                    C.txtOtherPhone.Text = m_thirdParty.aPhone
                    C.txtOtherFax.Text = m_thirdParty.aFax
                    C.txtOtherEmail.Text = m_thirdParty.aEmail

                    C.optOtherAttorney.Checked = True
                End If
            End If
            ' Only OK writes back. Cancel leaves m_thirdParty untouched, and so does OK with no
            ' option checked.
            If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                If C.optMyAttorney.Checked Then
                    ' VB's And evaluates both operands. TypeOf on Nothing yields False, so the
                    ' test still passes only for a real Attorney item.
                    If C.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf C.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim aAttorney As BranoBexDB.Attorney = C.cmbMyAttorneys.SelectedItem
                        ' In the my-attorney case, name, BBO number and email come from the chosen
                        ' attorney. Firm name, address, phone and fax all come from the firm
                        ' record returned by GetFirm.
                        Dim aFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        With m_thirdParty
                            .aFullName = aAttorney.fullName
                            .aBBONum = aAttorney.bboNum
                            .aEmail = aAttorney.email
                            .aFirm = aFirm.name
                            .aAddress1 = aFirm.address1
                            .aAddress2 = aFirm.address2
                            .aCity = aFirm.city
                            .aZip = aFirm.zip
                            .aState = aFirm.state
                            .aStateFull = aFirm.stateFull
                            .aPhone = aFirm.phone
                            .aFax = aFirm.fax
                        End With
                    Else
                        ' My-attorney was chosen with no attorney selected, so all twelve attorney
                        ' fields are cleared, the same as the None option.
                        With m_thirdParty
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
                ElseIf C.optOtherAttorney.Checked Then
                    ' Name, BBO number, email, firm, phone and fax come from the text boxes. The
                    ' address comes from m_address.
                    With m_thirdParty
                        .aFullName = C.txtOtherName.Text
                        .aBBONum = C.txtOtherBBO.Text
                        .aEmail = C.txtOtherEmail.Text
                        .aFirm = C.txtOtherFirm.Text

                        .aAddress1 = C.m_address.address1
                        .aAddress2 = C.m_address.address2
                        .aCity = C.m_address.city
                        .aZip = C.m_address.zip
                        .aState = C.m_address.state
                        .aStateFull = C.m_address.stateFull

                        .aPhone = C.txtOtherPhone.Text
                        .aFax = C.txtOtherFax.Text
                    End With
                ElseIf C.optProSe.Checked Then
                    With m_thirdParty
                        .aFullName = C.txtOtherName.Text
                        .aBBONum = String.Empty
                        .aEmail = C.txtOtherEmail.Text
                        .aFirm = String.Empty

                        .aAddress1 = C.m_ProSeInfo.address1
                        .aAddress2 = C.m_ProSeInfo.address2
                        .aCity = C.m_ProSeInfo.city
                        .aZip = C.m_ProSeInfo.zip
                        .aState = C.m_ProSeInfo.state
                        .aStateFull = C.m_ProSeInfo.stateFull

                        .aPhone = C.txtOtherPhone.Text
                        .aFax = C.txtOtherFax.Text
                    End With
                ElseIf C.optNone.Checked Then
                    ' Clears all twelve attorney fields. aFullName becomes empty, which empties
                    ' txtTPAttorney below and makes the next open skip preselection.
                    With m_thirdParty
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
        End Using
        ' Runs after the Using on both OK and cancel, so the box always reflects
        ' m_thirdParty.aFullName.
        txtTPAttorney.Text = m_thirdParty.aFullName
    End Sub
    ''' <summary>
    ''' Any button of the button edit opens the attorney editor. Each handler logs its own method
    ''' name and the form name via reflection before acting.
    ''' </summary>
    Private Sub txtTPAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtTPAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditTPAttorney()
    End Sub
    ''' <summary>
    ''' Same flow as EditTPAttorney, applied to m_thirdPartyInsurer and txtTPIAttorney. The pro se
    ''' default here is built from the insurer's name and address.
    ''' </summary>
    Private Sub EditTPIAttorney()
        Using C As New dlgPartyAttorney
            With m_thirdPartyInsurer
                C.m_ProSeInfo.name = .name & ", Pro Se"
                C.m_ProSeInfo.address1 = .address1
                C.m_ProSeInfo.address2 = .address2
                C.m_ProSeInfo.addressString = .AddressString
                C.m_ProSeInfo.city = .city
                C.m_ProSeInfo.state = .state
                C.m_ProSeInfo.stateFull = .stateFull
                C.m_ProSeInfo.zip = .zip
                C.m_ProSeInfo.phone = .phone
            End With
            If txtTPIAttorney.Text.Length > 0 Then
                If m_thirdPartyInsurer.aFullName.Length = 0 Then
                    'none
                    C.optNone.Checked = True
                ElseIf m_thirdPartyInsurer.aFullName.Contains(m_thirdPartyInsurer.name) And
                        m_thirdPartyInsurer.aFirm.Length = 0 Then
                    'pro se
                    C.m_ProSeInfo.name = m_thirdPartyInsurer.aFullName
                    C.m_ProSeInfo.address1 = m_thirdPartyInsurer.aAddress1
                    C.m_ProSeInfo.address2 = m_thirdPartyInsurer.aAddress2
                    C.m_ProSeInfo.addressString = m_thirdPartyInsurer.AttorneyAddressString
                    C.m_ProSeInfo.city = m_thirdPartyInsurer.aCity
                    C.m_ProSeInfo.state = m_thirdPartyInsurer.aState
                    C.m_ProSeInfo.stateFull = m_thirdPartyInsurer.aStateFull
                    C.m_ProSeInfo.zip = m_thirdPartyInsurer.aZip
                    C.m_ProSeInfo.phone = m_thirdPartyInsurer.aPhone
                    C.m_ProSeInfo.fax = m_thirdPartyInsurer.aFax
                    C.m_ProSeInfo.email = m_thirdPartyInsurer.aEmail

                    C.txtOtherName.Text = m_thirdPartyInsurer.aFullName
                    C.txtOtherAddress.Text = m_thirdPartyInsurer.AttorneyAddressString
                    C.txtOtherPhone.Text = m_thirdPartyInsurer.aPhone
                    C.txtOtherFax.Text = m_thirdPartyInsurer.aFax
                    C.txtOtherEmail.Text = m_thirdPartyInsurer.aEmail
                    C.optProSe.Checked = True
                ElseIf m_thirdPartyInsurer.aBBONum.Length > 0 And
                        BranoBexDB.Attorney.IsAttorneyInMyFirm(m_thirdPartyInsurer.aBBONum) Then
                    'my attorney
                    For Each aAttorney As BranoBexDB.Attorney In C.cmbMyAttorneys.Properties.Items
                        If aAttorney.bboNum = m_thirdPartyInsurer.aBBONum Then
                            C.cmbMyAttorneys.SelectedItem = aAttorney
                            Exit For
                        End If
                    Next
                    C.optMyAttorney.Checked = True
                Else
                    'other attorney
                    C.txtOtherBBO.Text = m_thirdPartyInsurer.aBBONum
                    C.txtOtherFirm.Text = m_thirdPartyInsurer.aFirm

                    C.m_address.address1 = m_thirdPartyInsurer.aAddress1
                    C.m_address.address2 = m_thirdPartyInsurer.aAddress2
                    C.m_address.city = m_thirdPartyInsurer.aCity
                    C.m_address.zip = m_thirdPartyInsurer.aZip
                    C.m_address.state = m_thirdPartyInsurer.aState
                    C.m_address.stateFull = m_thirdPartyInsurer.aStateFull
                    C.m_address.addressString = m_thirdPartyInsurer.AttorneyAddressString

                    C.txtOtherName.Text = m_thirdPartyInsurer.aFullName
                    C.txtOtherAddress.Text = m_thirdPartyInsurer.AttorneyAddressString
                    C.txtOtherPhone.Text = m_thirdPartyInsurer.aPhone
                    C.txtOtherFax.Text = m_thirdPartyInsurer.aFax
                    C.txtOtherEmail.Text = m_thirdPartyInsurer.aEmail

                    C.optOtherAttorney.Checked = True
                End If
            End If
            If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                If C.optMyAttorney.Checked Then
                    ' The same rule as the third-party case: firm contact data comes from GetFirm,
                    ' and name, BBO number and email come from the attorney.
                    If C.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf C.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim aAttorney As BranoBexDB.Attorney = C.cmbMyAttorneys.SelectedItem
                        Dim aFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                        With m_thirdPartyInsurer
                            .aFullName = aAttorney.fullName
                            .aBBONum = aAttorney.bboNum
                            .aEmail = aAttorney.email
                            .aFirm = aFirm.name
                            .aAddress1 = aFirm.address1
                            .aAddress2 = aFirm.address2
                            .aCity = aFirm.city
                            .aZip = aFirm.zip
                            .aState = aFirm.state
                            .aStateFull = aFirm.stateFull
                            .aPhone = aFirm.phone
                            .aFax = aFirm.fax
                        End With
                    Else
                        With m_thirdPartyInsurer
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
                ElseIf C.optOtherAttorney.Checked Then
                    With m_thirdPartyInsurer
                        .aFullName = C.txtOtherName.Text
                        .aBBONum = C.txtOtherBBO.Text
                        .aEmail = C.txtOtherEmail.Text
                        .aFirm = C.txtOtherFirm.Text

                        .aAddress1 = C.m_address.address1
                        .aAddress2 = C.m_address.address2
                        .aCity = C.m_address.city
                        .aZip = C.m_address.zip
                        .aState = C.m_address.state
                        .aStateFull = C.m_address.stateFull

                        .aPhone = C.txtOtherPhone.Text
                        .aFax = C.txtOtherFax.Text
                    End With
                ElseIf C.optProSe.Checked Then
                    With m_thirdPartyInsurer
                        ' Pro se clears BBO number and firm, so the pro se test recognizes this
                        ' attorney on the next open.
                        .aFullName = C.txtOtherName.Text
                        .aBBONum = String.Empty
                        .aEmail = C.txtOtherEmail.Text
                        .aFirm = String.Empty

                        .aAddress1 = C.m_ProSeInfo.address1
                        .aAddress2 = C.m_ProSeInfo.address2
                        .aCity = C.m_ProSeInfo.city
                        .aZip = C.m_ProSeInfo.zip
                        .aState = C.m_ProSeInfo.state
                        .aStateFull = C.m_ProSeInfo.stateFull

                        .aPhone = C.txtOtherPhone.Text
                        .aFax = C.txtOtherFax.Text
                    End With
                ElseIf C.optNone.Checked Then
                    With m_thirdPartyInsurer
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
        End Using
        ' Refreshes the box on both OK and cancel. An empty aFullName leaves it blank, and the
        ' next open then skips preselection.
        txtTPIAttorney.Text = m_thirdPartyInsurer.aFullName
    End Sub
    Private Sub txtTPIAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtTPIAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditTPIAttorney()
    End Sub
#End Region

#Region "Name Edit Helper Functions"
    ''' <summary>
    ''' Copies the three name parts into dlgName and writes all three back only on OK. The display
    ''' box is then refreshed from nameFML on either result.
    ''' </summary>
    Private Sub EditEmployeeName()
        Using C As New dlgName
            C.txtFirstName.Text = m_employee.firstName
            C.txtMiddleName.Text = m_employee.middleName
            C.txtLastName.Text = m_employee.lastName
            If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_employee.firstName = C.txtFirstName.Text
                m_employee.middleName = C.txtMiddleName.Text
                m_employee.lastName = C.txtLastName.Text
            End If
        End Using
        txtEmployeeName.Text = m_employee.nameFML
    End Sub
#End Region

#Region "Combo Edit Helpers"
    ''' <summary>
    ''' Buttons are told apart by kind and caption or image. A Glyph button captioned "Edit..."
    ''' opens the name editor. Any other Glyph button with an image opens the party chooser. Because
    ''' the caption is tested first, a button with both caption and image goes to the name editor.
    ''' Other button kinds do nothing.
    ''' </summary>
    Private Sub txtEmployeeName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtEmployeeName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditEmployeeName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The chosen party arrives in the dialog's Tag. If OK returns anything other
                    ' than a CommonParty, the employee is left as it was.
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' GetType is called on the current m_employee, so m_employee must not be
                        ' Nothing here. The converted object replaces it entirely, and then the
                        ' fields are rebound and redisplayed.
                        m_employee = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_employee.GetType()), BranoBexDB.WorkersComp.MA.Employee)
                        BindEmployeeFields()
                        ShowEmployee()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Double-click skips the button dispatch and always opens the name editor.
    ''' </summary>
    Private Sub txtEmployeeName_DoubleClick(sender As Object, e As EventArgs) Handles txtEmployeeName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditEmployeeName()
    End Sub
    ''' <summary>
    ''' Only image Glyph buttons are handled. The chosen party is converted to the current
    ''' employer's runtime type before it replaces m_employer.
    ''' </summary>
    Private Sub cmbEmployerName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbEmployerName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_employer = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_employer.GetType()), BranoBexDB.WorkersComp.MA.Employer)
                        BindEmployerFields()
                        ShowEmployer()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Selection changes are not logged, unlike button clicks. Items of any other type are ignored.
    ''' The ShallowCopy result becomes m_employer, with its id set to 0.
    ''' </summary>
    Private Sub cmbEmployerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEmployerName.SelectedIndexChanged
        If cmbEmployerName.SelectedItem IsNot Nothing AndAlso TypeOf cmbEmployerName.SelectedItem Is BranoBexDB.WorkersComp.MA.Employer Then
            m_employer = DirectCast(cmbEmployerName.SelectedItem, BranoBexDB.WorkersComp.MA.Employer).ShallowCopy
            m_employer.id = 0
            BindEmployerFields()
            ShowEmployer()
        End If
    End Sub
    ''' <summary>
    ''' Same chooser flow as the employer, converting to the insurer's runtime type and then
    ''' rebinding and redisplaying.
    ''' </summary>
    Private Sub cmbInsurerName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbInsurerName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_insurer = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_insurer.GetType()), BranoBexDB.WorkersComp.MA.Insurer)
                        BindInsurerFields()
                        ShowInsurer()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Besides resetting id to 0, report and reportDate are emptied. A picked insurer therefore
    ''' starts with no report data on this form.
    ''' </summary>
    Private Sub cmbInsurerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbInsurerName.SelectedIndexChanged
        If cmbInsurerName.SelectedItem IsNot Nothing AndAlso TypeOf cmbInsurerName.SelectedItem Is BranoBexDB.WorkersComp.MA.Insurer Then
            m_insurer = DirectCast(cmbInsurerName.SelectedItem, BranoBexDB.WorkersComp.MA.Insurer).ShallowCopy
            m_insurer.id = 0
            m_insurer.report = String.Empty
            m_insurer.reportDate = String.Empty
            BindInsurerFields()
            ShowInsurer()
        End If
    End Sub
    ''' <summary>
    ''' Replaces m_medicalTreatment with the ShallowCopy of the selected facility and sets its id to
    ''' 0. No other treatment fields are cleared.
    ''' </summary>
    Private Sub cmbMTFacilityName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMTFacilityName.SelectedIndexChanged
        If cmbMTFacilityName.SelectedItem IsNot Nothing AndAlso TypeOf cmbMTFacilityName.SelectedItem Is BranoBexDB.WorkersComp.MA.MedicalTreatment Then
            m_medicalTreatment = DirectCast(cmbMTFacilityName.SelectedItem, BranoBexDB.WorkersComp.MA.MedicalTreatment).ShallowCopy
            m_medicalTreatment.id = 0
            BindMedicalTreatmentFields()
            ShowMedicalTreatment()
        End If
    End Sub
    ''' <summary>
    ''' Same chooser flow, converting to the third-party insurer's runtime type. The attorney fields
    ''' on the new object come from the conversion, and txtTPIAttorney is not refreshed here.
    ''' </summary>
    Private Sub cmbTPIName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbTPIName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_thirdPartyInsurer = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_thirdPartyInsurer.GetType()), BranoBexDB.WorkersComp.MA.ThirdPartyInsurer)
                        BindThirdPartyInsurerFields()
                        ShowThirdPartyInsurer()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Besides id, cfNum and pNum are emptied on the new m_thirdPartyInsurer.
    ''' </summary>
    Private Sub cmbTPIName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTPIName.SelectedIndexChanged
        If cmbTPIName.SelectedItem IsNot Nothing AndAlso TypeOf cmbTPIName.SelectedItem Is BranoBexDB.WorkersComp.MA.ThirdPartyInsurer Then
            m_thirdPartyInsurer = DirectCast(cmbTPIName.SelectedItem, BranoBexDB.WorkersComp.MA.ThirdPartyInsurer).ShallowCopy
            m_thirdPartyInsurer.id = 0
            m_thirdPartyInsurer.cfNum = String.Empty
            m_thirdPartyInsurer.pNum = String.Empty
            BindThirdPartyInsurerFields()
            ShowThirdPartyInsurer()
        End If
    End Sub
    ''' <summary>
    ''' Same chooser flow for the third party, using m_thirdParty's runtime type.
    ''' </summary>
    Private Sub cmbTPName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbTPName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_thirdParty = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_thirdParty.GetType()), BranoBexDB.WorkersComp.MA.ThirdParty)
                        BindThirdPartyFields()
                        ShowThirdParty()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Only id is reset here. The selected third party's other fields, including its attorney
    ''' fields, carry over.
    ''' </summary>
    Private Sub cmbTPName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTPName.SelectedIndexChanged
        If cmbTPName.SelectedItem IsNot Nothing AndAlso TypeOf cmbTPName.SelectedItem Is BranoBexDB.WorkersComp.MA.ThirdParty Then
            m_thirdParty = DirectCast(cmbTPName.SelectedItem, BranoBexDB.WorkersComp.MA.ThirdParty).ShallowCopy
            m_thirdParty.id = 0
            BindThirdPartyFields()
            ShowThirdParty()
        End If
    End Sub
    ''' <summary>
    ''' Same chooser flow for vocational rehabilitation, converting to m_vr's runtime type.
    ''' </summary>
    Private Sub cmbVRName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbVRName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using C As New dlgChooseParty
                If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf C.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_vr = CType(DirectCast(C.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_vr.GetType()), BranoBexDB.WorkersComp.MA.VocationalRehabilitation)
                        BindVRFields()
                        ShowVR()
                    End If
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Resets id and empties goal, dotCode, specialist, counselor and referralDate. The rest of the
    ''' selected record carries over into m_vr.
    ''' </summary>
    Private Sub cmbVRName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVRName.SelectedIndexChanged
        If cmbVRName.SelectedItem IsNot Nothing AndAlso TypeOf cmbVRName.SelectedItem Is BranoBexDB.WorkersComp.MA.VocationalRehabilitation Then
            m_vr = DirectCast(cmbVRName.SelectedItem, BranoBexDB.WorkersComp.MA.VocationalRehabilitation).ShallowCopy
            m_vr.id = 0
            m_vr.goal = String.Empty
            m_vr.dotCode = String.Empty
            m_vr.specialist = String.Empty
            m_vr.counselor = String.Empty
            m_vr.referralDate = String.Empty
            BindVRFields()
            ShowVR()
        End If
    End Sub
#End Region

#Region "Checkbox Copy Helpers"
    ''' <summary>
    ''' Only the change to checked acts. It copies the facility address once into the physician
    ''' address fields and shows the formatted physician address. Unchecking restores nothing, and
    ''' later facility edits are not copied.
    ''' </summary>
    Private Sub chkPhysicianUseSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkPhysicianUseSameAddress.CheckedChanged
        If chkPhysicianUseSameAddress.Checked Then
            With m_medicalTreatment
                .Paddress1 = .address1
                .Paddress2 = .address2
                .Pcity = .city
                .Pstate = .state
                .PstateFull = .stateFull
                .Pzip = .zip
                txtMTPhysicianAddress.Text = .PAddressString
            End With
        End If
    End Sub
    ''' <summary>
    ''' A one-time copy of the insurer's address into the claim-representative fields when the box
    ''' becomes checked. Unchecking leaves the copied values in place.
    ''' </summary>
    Private Sub chkInsurerRepSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkInsurerRepSameAddress.CheckedChanged
        If chkInsurerRepSameAddress.Checked Then
            With m_insurer
                .CRaddress1 = .address1
                .CRaddress2 = .address2
                .CRcity = .city
                .CRstate = .state
                .CRstateFull = .stateFull
                .CRzip = .zip
                txtInsurerRepAddress.Text = .CRAddressString
            End With
        End If
    End Sub
    ''' <summary>
    ''' The same one-time copy for the third-party insurer's representative, shown in
    ''' txtTPIRepAddress.
    ''' </summary>
    Private Sub chkTPIRepSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkTPIRepSameAddress.CheckedChanged
        If chkTPIRepSameAddress.Checked Then
            With m_thirdPartyInsurer
                .CRaddress1 = .address1
                .CRaddress2 = .address2
                .CRcity = .city
                .CRstate = .state
                .CRstateFull = .stateFull
                .CRzip = .zip
                txtTPIRepAddress.Text = .CRAddressString
            End With
        End If
    End Sub
#End Region

#Region "Dialog Launchers - DoubleClick"

    ''' <summary>
    ''' Each double-click launcher logs the event and then opens the matching attorney editor.
    ''' </summary>
    Private Sub txtEmployeeAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtEmployeeAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditEmployeeAttorney()
    End Sub
    Private Sub txtEmployerAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtEmployerAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditEmployerAttorney()
    End Sub
    Private Sub txtInsurerAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtInsurerAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditInsurerAttorney()
    End Sub
    Private Sub txtTPAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtTPAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditTPAttorney()
    End Sub
#End Region

End Class
