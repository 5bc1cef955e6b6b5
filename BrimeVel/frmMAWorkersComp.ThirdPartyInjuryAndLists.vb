' Moves a workers' compensation case's related records between this form's controls and the record
' objects m_insurer, m_thirdParty, m_thirdPartyInsurer, m_vr, m_injury and m_medicalTreatment, and
' fills the name combos with existing records. Each Bind method ties plain text controls two-way
' to one record's properties, so typing updates the object at once. Each Show method pushes what
' the bindings leave out (address strings, option buttons, code combos, dates) into the controls,
' and the matching Save method reads those back before calling the record's Save. Bindings hold
' the object they were given, so a Bind method must run again whenever its record field is
' replaced.
Imports BranoBexDB.WorkersComp.MA

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each control's old bindings are cleared first because Windows Forms refuses a second binding
    ''' to the same Text property. With OnPropertyChanged, m_insurer's properties change on every
    ''' keystroke rather than when the control loses focus.
    ''' </summary>
    Private Sub BindInsurerFields()
        cmbInsurerName.DataBindings.Clear()
        cmbInsurerName.DataBindings.Add(New Binding("Text", m_insurer, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerPhone.DataBindings.Clear()
        txtInsurerPhone.DataBindings.Add(New Binding("Text", m_insurer, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerTaxID.DataBindings.Clear()
        txtInsurerTaxID.DataBindings.Add(New Binding("Text", m_insurer, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerPolicyNumber.DataBindings.Clear()
        txtInsurerPolicyNumber.DataBindings.Add(New Binding("Text", m_insurer, "policyNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerCaseFileNumber.DataBindings.Clear()
        txtInsurerCaseFileNumber.DataBindings.Add(New Binding("Text", m_insurer, "caseFileNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerRepName.DataBindings.Clear()
        txtInsurerRepName.DataBindings.Add(New Binding("Text", m_insurer, "CRname", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerRepPhone.DataBindings.Clear()
        txtInsurerRepPhone.DataBindings.Add(New Binding("Text", m_insurer, "CRphone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtInsurerAttorney.DataBindings.Clear()
        txtInsurerAttorney.DataBindings.Add(New Binding("Text", m_insurer, "aFullName", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' The option buttons become one status string. The three fixed strings must match the Select
    ''' Case labels in ShowThirdParty exactly, or a saved record reloads under Other. For example,
    ''' Other with the text "Employer" is stored as "Employer" and reloads as Other with that text
    ''' restored. Other with the text "Physician" reloads with the Physician option checked instead.
    ''' </summary>
    Private Sub SaveThirdParty()
        If optTPOther.Checked Then
            m_thirdParty.status = txtTPOther.Text
        ElseIf optTPPhysician.Checked Then
            m_thirdParty.status = "Physician"
        ElseIf optTPHospital.Checked Then
            m_thirdParty.status = "Hospital Medical Vendor"
        ElseIf optTPLienHolder.Checked Then
            m_thirdParty.status = "Lien Holder"
        Else
            ' Reached only when no option is checked; Other with an empty box also stores an empty
            ' string, and ShowThirdParty shows both as Other with an empty box.
            m_thirdParty.status = String.Empty
        End If
        ' Ties the record to the case currently loaded in m_case before saving; the index is
        ' converted with CInt.
        m_thirdParty.case_id = CInt(m_case.index)
        m_thirdParty.Save()
        ' The conflict check runs after the save, with the saved third party's name and the case
        ' number and an empty first argument.
        DoConflictCheck(String.Empty, m_thirdParty.name, CInt(m_case.index))
    End Sub
    ''' <summary>
    ''' Name, phone and attorney arrive through BindThirdPartyFields; this covers only the address
    ''' text and the status options. SaveThirdParty does not write txtTPAddress back, so the address
    ''' box is display only here.
    ''' </summary>
    Private Sub ShowThirdParty()
        txtTPAddress.Text = m_thirdParty.AddressString

        Select Case m_thirdParty.status
            Case "Physician"
                optTPPhysician.Checked = True
            Case "Hospital Medical Vendor"
                optTPHospital.Checked = True
            Case "Lien Holder"
                optTPLienHolder.Checked = True
            ' Any status not among the three fixed strings, the empty string included, selects
            ' Other and copies the status into its text box so it survives the next save.
            Case Else
                optTPOther.Checked = True
                txtTPOther.Text = m_thirdParty.status
        End Select
    End Sub
    Private Sub BindThirdPartyFields()
        cmbTPName.DataBindings.Clear()
        cmbTPName.DataBindings.Add(New Binding("Text", m_thirdParty, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPPhone.DataBindings.Clear()
        txtTPPhone.DataBindings.Add(New Binding("Text", m_thirdParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPAttorney.DataBindings.Clear()
        txtTPAttorney.DataBindings.Add(New Binding("Text", m_thirdParty, "aFullName", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' No status mapping applies to this record; like SaveThirdParty, it stamps the case number,
    ''' saves, then runs a conflict check on the saved name.
    ''' </summary>
    Private Sub SaveThirdPartyInsurer()
        m_thirdPartyInsurer.case_id = CInt(m_case.index)
        m_thirdPartyInsurer.Save()
        DoConflictCheck(String.Empty, m_thirdPartyInsurer.name, CInt(m_case.index))
    End Sub
    Private Sub ShowThirdPartyInsurer()
        txtTPIAddress.Text = m_thirdPartyInsurer.AddressString
        txtTPIRepAddress.Text = m_thirdPartyInsurer.CRAddressString
        ' The box is checked only when both addresses are equal and not empty. Two empty addresses
        ' leave it unchecked, and differing addresses leave it in whatever state it already had.
        If txtTPIRepAddress.Text = txtTPIAddress.Text And txtTPIAddress.Text.Length > 0 Then
            chkTPIRepSameAddress.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' The property names (cfNum, pNum) differ from the insurer record's (caseFileNo, policyNo), so
    ''' these strings must follow this record type's members. A misspelled name fails only when the
    ''' binding is created at run time.
    ''' </summary>
    Private Sub BindThirdPartyInsurerFields()
        cmbTPIName.DataBindings.Clear()
        cmbTPIName.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPIPhone.DataBindings.Clear()
        txtTPIPhone.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPICaseFileNumber.DataBindings.Clear()
        txtTPICaseFileNumber.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "cfNum", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPIPolicyNumber.DataBindings.Clear()
        txtTPIPolicyNumber.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "pNum", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPICaseFileNumber.DataBindings.Clear()
        txtTPICaseFileNumber.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "cfNum", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPIRepName.DataBindings.Clear()
        txtTPIRepName.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "CRname", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTPIRepPhone.DataBindings.Clear()
        txtTPIRepPhone.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "CRphone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtTPIAttorney.DataBindings.Clear()
        txtTPIAttorney.DataBindings.Add(New Binding("Text", m_thirdPartyInsurer, "aFullName", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' The referral date is stored as the date editor's display text rather than as a date value.
    ''' No conflict check follows this save.
    ''' </summary>
    Private Sub SaveVR()
        m_vr.referralDate = dtVRReferral.Text
        m_vr.case_id = CInt(m_case.index)
        m_vr.Save()
    End Sub
    Private Sub ShowVR()
        txtVRAddress.Text = m_vr.AddressString
        ' The IsDate guard skips empty or unparsable stored values, leaving the editor's current
        ' value in place.
        If IsDate(m_vr.referralDate) Then
            dtVRReferral.EditValue = m_vr.referralDate
        End If
    End Sub
    Private Sub BindVRFields()
        cmbVRName.DataBindings.Clear()
        cmbVRName.DataBindings.Add(New Binding("Text", m_vr, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtVRPhone.DataBindings.Clear()
        txtVRPhone.DataBindings.Add(New Binding("Text", m_vr, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtVRGoal.DataBindings.Clear()
        txtVRGoal.DataBindings.Add(New Binding("Text", m_vr, "goal", False, DataSourceUpdateMode.OnPropertyChanged))
        txtVRDOTCode.DataBindings.Clear()
        txtVRDOTCode.DataBindings.Add(New Binding("Text", m_vr, "dotCode", False, DataSourceUpdateMode.OnPropertyChanged))
        txtVRSpecialist.DataBindings.Clear()
        txtVRSpecialist.DataBindings.Add(New Binding("Text", m_vr, "specialist", False, DataSourceUpdateMode.OnPropertyChanged))
        txtVRCounselor.DataBindings.Clear()
        txtVRCounselor.DataBindings.Add(New Binding("Text", m_vr, "counselor", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' The return-to-work options are stored as "1", "0" or empty, the same three values ShowInjury
    ''' reads.
    ''' </summary>
    Private Sub SaveInjury()
        If optInjuryReturnYes.Checked Then
            m_injury.returned = "1"
        ElseIf optInjuryReturnNo.Checked Then
            m_injury.returned = "0"
        Else
            m_injury.returned = String.Empty
        End If
        ' The same three-way rule applies to all six code combos. A picked WCCode item stores its
        ' Code, typed text that matches no item is stored as typed (typing 12 stores "12"), and a
        ' blank combo stores an empty string.
        If TypeOf cmbInjuryCodeA.SelectedItem Is WCCode Then
            m_injury.codeA = CType(cmbInjuryCodeA.SelectedItem, WCCode).Code
        ElseIf cmbInjuryCodeA.Text.Length > 0 Then
            m_injury.codeA = cmbInjuryCodeA.Text
        Else
            m_injury.codeA = String.Empty
        End If

        If TypeOf cmbInjuryCodeB.SelectedItem Is WCCode Then
            m_injury.codeB = CType(cmbInjuryCodeB.SelectedItem, WCCode).Code
        ElseIf cmbInjuryCodeB.Text.Length > 0 Then
            m_injury.codeB = cmbInjuryCodeB.Text
        Else
            m_injury.codeB = String.Empty
        End If
        If TypeOf cmbInjuryCodeC.SelectedItem Is WCCode Then
            m_injury.codeC = CType(cmbInjuryCodeC.SelectedItem, WCCode).Code
        ElseIf cmbInjuryCodeC.Text.Length > 0 Then
            m_injury.codeC = cmbInjuryCodeC.Text
        Else
            m_injury.codeC = String.Empty
        End If

        If TypeOf cmbBodyCodeA.SelectedItem Is WCCode Then
            m_injury.partsCodeA = CType(cmbBodyCodeA.SelectedItem, WCCode).Code
        ElseIf cmbBodyCodeA.Text.Length > 0 Then
            m_injury.partsCodeA = cmbBodyCodeA.Text
        Else
            m_injury.partsCodeA = String.Empty
        End If

        If TypeOf cmbBodyCodeB.SelectedItem Is WCCode Then
            m_injury.partsCodeB = CType(cmbBodyCodeB.SelectedItem, WCCode).Code
        ElseIf cmbBodyCodeB.Text.Length > 0 Then
            m_injury.partsCodeB = cmbBodyCodeB.Text
        Else
            m_injury.partsCodeB = String.Empty
        End If

        If TypeOf cmbBodyCodeC.SelectedItem Is WCCode Then
            m_injury.partsCodeC = CType(cmbBodyCodeC.SelectedItem, WCCode).Code
        ElseIf cmbBodyCodeC.Text.Length > 0 Then
            m_injury.partsCodeC = cmbBodyCodeC.Text
        Else
            m_injury.partsCodeC = String.Empty
        End If

        ' Dates are stored as the editors' display text, in the same string form ShowInjury later
        ' tests with IsDate.
        m_injury.occurrenceDate = dtInjuryDate.Text
        m_injury.deathDate = dtInjuryDeath.Text
        m_injury.reportedDate = dtInjuryReported.Text
        m_injury.workDate = dtInjuryWorkRelated.Text
        m_injury.incapacityDay1 = dtInjuryIncapacityFirstDay.Text
        m_injury.incapacityDay5 = dtInjuryIncapacityFifthDay.Text
        m_injury.returnedDate = dtInjuryReturned.Text

        m_injury.Save()
    End Sub
    Private Sub ShowInjury()
        ' "1" checks Yes, "0" checks No, and any other value, empty included, leaves both unchecked.
        If m_injury.returned = "1" Then
            optInjuryReturnYes.Checked = True
        ElseIf m_injury.returned = "0" Then
            optInjuryReturnNo.Checked = True
        Else
            optInjuryReturnYes.Checked = False
            optInjuryReturnNo.Checked = False
        End If

        ' A linear search selects the first item whose Code equals the stored code, so the combo's
        ' list must be filled before this runs. Each item is cast to WCCode by the loop variable,
        ' so any other item type would raise a cast error.
        For Each c As WCCode In cmbInjuryCodeA.Properties.Items
            If c.Code = m_injury.codeA Then
                cmbInjuryCodeA.SelectedItem = c
                Exit For
            End If
        Next
        ' When no item matched, the stored code is shown as plain text, mirroring the free-text
        ' branch in SaveInjury so a typed code survives a save and reload.
        If cmbInjuryCodeA.SelectedItem Is Nothing And m_injury.codeA.Length > 0 Then
            cmbInjuryCodeA.Text = m_injury.codeA
        End If

        For Each c As WCCode In cmbInjuryCodeB.Properties.Items
            If c.Code = m_injury.codeB Then
                cmbInjuryCodeB.SelectedItem = c
                Exit For
            End If
        Next
        ' Same fallback for the second injury code. The B and C combos and the three body-part
        ' combos below repeat the A pattern exactly.
        If cmbInjuryCodeB.SelectedItem Is Nothing And m_injury.codeB.Length > 0 Then
            cmbInjuryCodeB.Text = m_injury.codeB
        End If
        For Each c As WCCode In cmbInjuryCodeC.Properties.Items
            If c.Code = m_injury.codeC Then
                cmbInjuryCodeC.SelectedItem = c
                Exit For
            End If
        Next
        If cmbInjuryCodeC.SelectedItem Is Nothing And m_injury.codeC.Length > 0 Then
            cmbInjuryCodeC.Text = m_injury.codeC
        End If
        For Each c As WCCode In cmbBodyCodeA.Properties.Items
            If c.Code = m_injury.partsCodeA Then
                cmbBodyCodeA.SelectedItem = c
                Exit For
            End If
        Next
        If cmbBodyCodeA.SelectedItem Is Nothing And m_injury.partsCodeA.Length > 0 Then
            cmbBodyCodeA.Text = m_injury.partsCodeA
        End If
        For Each c As WCCode In cmbBodyCodeB.Properties.Items
            If c.Code = m_injury.partsCodeB Then
                cmbBodyCodeB.SelectedItem = c
                Exit For
            End If
        Next
        If cmbBodyCodeB.SelectedItem Is Nothing And m_injury.partsCodeB.Length > 0 Then
            cmbBodyCodeB.Text = m_injury.partsCodeB
        End If
        For Each c As WCCode In cmbBodyCodeC.Properties.Items
            If c.Code = m_injury.partsCodeC Then
                cmbBodyCodeC.SelectedItem = c
                Exit For
            End If
        Next
        If cmbBodyCodeC.SelectedItem Is Nothing And m_injury.partsCodeC.Length > 0 Then
            cmbBodyCodeC.Text = m_injury.partsCodeC
        End If

        ' Each date is applied only when the stored string parses as a date; otherwise that editor
        ' keeps its previous value.
        If IsDate(m_injury.occurrenceDate) Then dtInjuryDate.EditValue = m_injury.occurrenceDate
        If IsDate(m_injury.deathDate) Then dtInjuryDeath.EditValue = m_injury.deathDate
        If IsDate(m_injury.reportedDate) Then dtInjuryReported.EditValue = m_injury.reportedDate
        If IsDate(m_injury.workDate) Then dtInjuryWorkRelated.EditValue = m_injury.workDate
        If IsDate(m_injury.incapacityDay1) Then dtInjuryIncapacityFirstDay.EditValue = m_injury.incapacityDay1
        If IsDate(m_injury.incapacityDay5) Then dtInjuryIncapacityFifthDay.EditValue = m_injury.incapacityDay5
        If IsDate(m_injury.returnedDate) Then dtInjuryReturned.EditValue = m_injury.returnedDate
    End Sub
    ''' <summary>
    ''' Only free-text fields are bound here; codes, dates and the return flag go through ShowInjury
    ''' and SaveInjury instead.
    ''' </summary>
    Private Sub BindInjuryFields()
        txtInjuryType.DataBindings.Clear()
        txtInjuryType.DataBindings.Add(New Binding("Text", m_injury, "type", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjurySource.DataBindings.Clear()
        txtInjurySource.DataBindings.Add(New Binding("Text", m_injury, "source", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjuryBodyParts.DataBindings.Clear()
        txtInjuryBodyParts.DataBindings.Add(New Binding("Text", m_injury, "parts", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjuryWitness1.DataBindings.Clear()
        txtInjuryWitness1.DataBindings.Add(New Binding("Text", m_injury, "witness1", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjuryWitness2.DataBindings.Clear()
        txtInjuryWitness2.DataBindings.Add(New Binding("Text", m_injury, "witness2", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjuryWitness3.DataBindings.Clear()
        txtInjuryWitness3.DataBindings.Add(New Binding("Text", m_injury, "witness3", False, DataSourceUpdateMode.OnPropertyChanged))

        txtInjuryWitness4.DataBindings.Clear()
        txtInjuryWitness4.DataBindings.Add(New Binding("Text", m_injury, "witness4", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub
    ''' <summary>
    ''' Only the record's own Save is called. The address boxes filled by ShowMedicalTreatment are
    ''' not read back here, and no case number is stamped.
    ''' </summary>
    Private Sub SaveMedicalTreatment()
        m_medicalTreatment.Save()
    End Sub
    Private Sub ShowMedicalTreatment()
        txtMTFacilityAddress.Text = m_medicalTreatment.AddressString
        txtMTPhysicianAddress.Text = m_medicalTreatment.PAddressString
        ' The same-address box is checked when the facility and physician addresses match and are
        ' not empty; otherwise it keeps its current state.
        If txtMTFacilityAddress.Text = txtMTPhysicianAddress.Text And txtMTPhysicianAddress.Text.Length > 0 Then
            chkPhysicianUseSameAddress.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Binds only the facility and physician names; both addresses are read-only strings shown by
    ''' ShowMedicalTreatment.
    ''' </summary>
    Private Sub BindMedicalTreatmentFields()
        cmbMTFacilityName.DataBindings.Clear()
        cmbMTFacilityName.DataBindings.Add(New Binding("Text", m_medicalTreatment, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtMTPhysicianName.DataBindings.Clear()
        txtMTPhysicianName.DataBindings.Add(New Binding("Text", m_medicalTreatment, "Pname", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' When exactly one attorney comes back, it is selected automatically, so a single-attorney
    ''' setup needs no pick. With zero or several, the selection is left alone.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim myAttorneys = BranoBexDB.Attorney.GetAttorneys

        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(myAttorneys)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Clearing before AddRange keeps repeated loads from duplicating entries. The same pattern
    ''' follows for insurers, third parties, third-party insurers, vocational rehabilitation and
    ''' medical treatment.
    ''' </summary>
    Private Sub LoadEmployers()
        cmbEmployerName.Properties.Items.Clear()
        cmbEmployerName.Properties.Items.AddRange(Employer.GetAllPeople)
    End Sub
    ''' <summary>
    ''' Fills the insurer name drop-down. Because the combo's Text is bound to m_insurer's name,
    ''' choosing an entry writes that entry's text into the record.
    ''' </summary>
    Private Sub LoadInsurers()
        cmbInsurerName.Properties.Items.Clear()
        cmbInsurerName.Properties.Items.AddRange(Insurer.GetAllInsurers)
    End Sub
    Private Sub LoadThirdParties()
        cmbTPName.Properties.Items.Clear()
        cmbTPName.Properties.Items.AddRange(ThirdParty.GetAllPeople)
    End Sub
    Private Sub LoadThirdPartyInsurers()
        cmbTPIName.Properties.Items.Clear()
        cmbTPIName.Properties.Items.AddRange(ThirdPartyInsurer.GetAllInsurers)
    End Sub
    Private Sub LoadVocationalRehabilitations()
        cmbVRName.Properties.Items.Clear()
        cmbVRName.Properties.Items.AddRange(VocationalRehabilitation.GetAllVRInfo)
    End Sub
    ''' <summary>
    ''' Fills the facility name choices for the medical treatment section from every stored medical
    ''' treatment record.
    ''' </summary>
    Private Sub LoadMedicalTreatments()
        cmbMTFacilityName.Properties.Items.Clear()
        cmbMTFacilityName.Properties.Items.AddRange(MedicalTreatment.GetAllMedicalTreatments)
    End Sub
End Class
