' A partial form class that moves workers' compensation case data between the wizard's controls
' and the database record objects held in the m_ fields. Load fills the lookup lists, then either
' fetches every related record through the references stored on the TLCase passed in Tag, or
' stamps Massachusetts and Workers Compensation onto a new case. Show methods copy record values
' into option buttons and editors, Bind methods attach two-way text bindings, and Save methods
' read the controls back, link the record to m_case.index, save it and run a conflict check. The
' closing handler decides whether a new case is kept or its records deleted.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraWizard
Imports System.Reflection
Imports BranoBexDB.TL2Database
Imports System.ComponentModel
Imports DevExpress.XtraLayout
Imports BranoBexDB

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks the database for parties matching the given SSN or tax ID and name, excluding nothing
    ''' itself; the dialog is shown only when at least one match comes back, with each returned
    ''' string as one list row.
    ''' </summary>
    Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Int32)
        Dim results As System.Collections.ArrayList = New System.Collections.ArrayList
        results = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If results.Count > 0 Then
            Using frm = New dlgConflicts
                Dim lstConfItems As New List(Of System.Windows.Forms.ListViewItem)
                For Each r As String In results
                    Dim li As New ListViewItem
                    li.Text = r
                    lstConfItems.Add(li)
                Next

                frm.lstConflicts.Items.AddRange(lstConfItems.ToArray)
                ' Columns are sized to their content when rows exist, and to the header text when
                ' the list is empty.
                For Each hdr As ColumnHeader In frm.lstConflicts.Columns
                    If frm.lstConflicts.Items.Count = 0 Then
                        hdr.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        hdr.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                ' Sorting runs after the columns are sized, so it changes only row order, not
                ' widths.
                frm.lstConflicts.Sort()
                frm.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName


                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Shared by both folder options, so the custom-folder label and box show only while the custom
    ''' option is checked and hide again when the default option is chosen.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCustomCaseFolder.CheckedChanged, optDefaultCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    ''' <summary>
    ''' Logs the click, then lets the user pick a folder; a cancelled dialog, an empty path or a
    ''' path that no longer exists leaves the current text unchanged.
    ''' </summary>
    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Using fld = New FolderBrowserDialog
            fld.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If fld.ShowDialog = DialogResult.OK Then
                If fld.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(fld.SelectedPath) Then
                    txtCustomCaseFolder.Text = fld.SelectedPath
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Prompts only when the user closes the window and the discard path has not already run. Tag
    ''' is Nothing for a new case, so the three-way confirmation applies to new cases and a plain
    ''' yes/no to edited ones.
    ''' </summary>
    Private Sub frmMAWorkersComp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then

            If Me.Tag Is Nothing Then
                Dim exitConf As DialogResult
                Using diag = New dlgConfirmExit
                    exitConf = diag.ShowDialog
                End Using

                ' Choosing No discards the new case: every related record is deleted in the listed
                ' order and the form is allowed to close.
                If exitConf = DialogResult.No Then
                    Try
                        Try
                            ' If one Delete throws, the records after it in this list are not
                            ' attempted; the error is logged and shown, but the form still closes.
                            m_case.Delete()
                            m_dia.Delete()
                            m_employee.Delete()
                            m_employer.Delete()
                            m_insurer.Delete()
                            m_medicalTreatment.Delete()
                            m_thirdParty.Delete()
                            m_thirdPartyInsurer.Delete()
                            m_vr.Delete()
                            m_injury.Delete()
                        Catch ex As Exception
                            My.Application.Log.WriteException(ex)
                            XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Setting the flag makes any later FormClosing for this form skip the prompts,
                    ' because the check at the top tests it.
                    m_cancelClicked = True
                    Exit Sub
                ElseIf exitConf = DialogResult.Yes Then
                    Try
                        Me.SaveCase()
                    Catch ex As Exception
                        ' A failed save keeps the form open.
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf &
                                            ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' The default case folder is created only when the default option is chosen
                    ' and the saved case has a nonzero index; otherwise the form simply closes.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        Me.CreateDefaultCaseFolder()
                        Exit Sub
                    End If
                Else
                    ' Any other dialog result, such as closing the confirmation box, cancels the
                    ' close and keeps the wizard open.
                    e.Cancel = True
                End If

            Else
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

#Region "Form Load"


    ''' <summary>
    ''' The code lists and lookup combos are filled before any record is read, so that later
    ''' attorney and industry-code matching has items to search.
    ''' </summary>
    Private Sub frmMAWorkersComp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.LoadBodyCodes()
        Me.LoadIndustryCodes()
        Me.LoadInjuryCodes()

        Me.LoadEmployers()
        Me.LoadInsurers()
        Me.LoadThirdParties()
        Me.LoadThirdPartyInsurers()
        Me.LoadVocationalRehabilitations()
        Me.LoadMedicalTreatments()
        Me.LoadMyAttorneys()

        ' A TLCase in Tag means edit mode. Each related record is fetched through its own
        ' reference field on that case, and the Next button becomes a save-and-advance button. The
        ' doubled ampersand shows a literal ampersand and the single one marks N as the mnemonic.
        If Me.Tag IsNot Nothing Then
            ' A non-Nothing Tag of any other type loads no records and also skips the new-case
            ' defaults below.
            If TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
                Me.m_case = CType(Me.Tag, BranoBexDB.TLCase)
                Me.m_dia = BranoBexDB.WorkersComp.MA.DIA.GetDIA(m_case.dReference)
                Me.m_employee = BranoBexDB.WorkersComp.MA.Employee.GetPerson(m_case.eReference)
                Me.m_employer = BranoBexDB.WorkersComp.MA.Employer.GetPerson(m_case.rReference)
                Me.m_injury = BranoBexDB.WorkersComp.MA.Injury.GetInjury(m_case.jReference)
                Me.m_insurer = BranoBexDB.WorkersComp.MA.Insurer.GetInsurer(m_case.cReference)
                Me.m_medicalTreatment = BranoBexDB.WorkersComp.MA.MedicalTreatment.GetMedicalTreatment(m_case.mReference)
                Me.m_thirdParty = BranoBexDB.WorkersComp.MA.ThirdParty.GetParty(m_case.tReference)
                Me.m_thirdPartyInsurer = BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetInsurer(m_case.iReference)
                Me.m_vr = BranoBexDB.WorkersComp.MA.VocationalRehabilitation.GetVRInfo(m_case.vReference)
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' New-case path; m_case must already hold an object here, because only its state and
            ' area-of-practice fields are set.
            Me.m_case.state = "MA"
            Me.m_case.stateFull = "Massachusetts"
            Me.m_case.aop = "Workers Compensation"
        End If
    End Sub
#End Region

#Region "Employee"
    ''' <summary>
    ''' Gender is stored as "1" for male, "0" for female and an empty string when neither option is
    ''' checked. The average weekly wage comes from whichever box matches the checked option, and
    ''' the two flags are stored as the strings "True" and "False". Dates are saved as the editors'
    ''' display text. The record is saved before the conflict check, which searches by SSN and full
    ''' name.
    ''' </summary>
    Private Sub SaveEmployee()
        If Me.optEmployeeMale.Checked Then
            m_employee.gender = "1"
        ElseIf Me.optEmployeeFemale.Checked Then
            m_employee.gender = "0"
        Else
            m_employee.gender = String.Empty
        End If

        If Me.optEmployeeSingle.Checked Then
            m_employee.maritalStatus = "single"
        ElseIf Me.optEmployeeMarried.Checked Then
            m_employee.maritalStatus = "married"
        Else
            m_employee.maritalStatus = String.Empty
        End If

        If Me.optEmployeeActual.Checked Then
            m_employee.aww = Me.txtEmployeeActual.Text
            m_employee.awwActual = "True"
            m_employee.awwEstimated = "False"
        ElseIf Me.optEmployeeEstimated.Checked Then
            m_employee.aww = Me.txtEmployeeEstimated.Text
            m_employee.awwEstimated = "True"
            m_employee.awwActual = "False"
        Else
            m_employee.aww = String.Empty
            m_employee.awwActual = "False"
            m_employee.awwEstimated = "False"
        End If

        m_employee.dob = dtEmployeeDOB.Text
        m_employee.hireDate = dtEmployeeDateHired.Text
        ' Links the employee to the case by the case's current index, so the case should have its
        ' index before this runs.
        m_employee.case_id = m_case.index
        m_employee.Save()

        DoConflictCheck(m_employee.ssn, m_employee.nameFML, m_case.index)

    End Sub

    ''' <summary>
    ''' The mapping is not symmetric with SaveEmployee. Only "0" selects Female, only "single"
    ''' selects Single and only "True" selects Actual. For example, a stored gender of "" shows
    ''' Male, and a later save then stores "1".
    ''' </summary>
    Private Sub ShowEmployee()
        Me.txtEmployeeName.Text = m_employee.nameFML
        Me.txtEmployeeAddress.Text = m_employee.AddressString

        If m_employee.gender = "0" Then
            Me.optEmployeeFemale.Checked = True
        Else
            Me.optEmployeeMale.Checked = True
        End If

        If m_employee.maritalStatus = "single" Then
            Me.optEmployeeSingle.Checked = True
        Else
            Me.optEmployeeMarried.Checked = True
        End If

        If m_employee.awwActual = "True" Then
            Me.optEmployeeActual.Checked = True
            Me.txtEmployeeActual.Text = m_employee.aww
        Else
            Me.optEmployeeEstimated.Checked = True
            Me.txtEmployeeEstimated.Text = m_employee.aww
        End If

        ' Dates that do not parse leave the editor's previous value in place instead of clearing
        ' it.
        If IsDate(m_employee.hireDate) Then
            Me.dtEmployeeDateHired.EditValue = m_employee.hireDate
        End If
        If IsDate(m_employee.dob) Then
            Me.dtEmployeeDOB.EditValue = m_employee.dob
        End If

    End Sub

    ''' <summary>
    ''' Clearing first lets this run more than once, since WinForms refuses a second binding on the
    ''' same control property. OnPropertyChanged pushes each keystroke into m_employee immediately.
    ''' The hire-date editor is cleared but not rebound, so its value moves only through
    ''' ShowEmployee and SaveEmployee.
    ''' </summary>
    Private Sub BindEmployeeFields()
        ' bind enter fields to employee object values
        Me.txtEmployeePhone.DataBindings.Clear()
        Me.txtEmployeeJobTitle.DataBindings.Clear()
        Me.txtEmployeeSSN.DataBindings.Clear()
        Me.txtEmployeeDependants.DataBindings.Clear()
        Me.dtEmployeeDateHired.DataBindings.Clear()
        Me.txtEmployeeEducation.DataBindings.Clear()
        Me.txtEmployeeAttorney.DataBindings.Clear()


        Me.txtEmployeePhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployeeJobTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "title", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployeeSSN.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployeeDependants.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "dependentsNo", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployeeEducation.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "education", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployeeAttorney.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employee, "aFullName", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

#End Region

#Region "Case"
    ''' <summary>
    ''' The attorney reference is replaced only when the selected item is an Attorney; with no
    ''' selection, the previous aReference is kept.
    ''' </summary>
    Private Sub SaveCase()
        If Me.cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (Me.cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            m_case.aReference = CType(Me.cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        m_case.active = Me.optCaseActive.Checked

        ' These position strings must match the Case labels in ShowCase exactly, or a reloaded
        ' case shows no position checked.
        If Me.optEmployee.Checked Then
            m_case.clientPosition = "Employee"
        ElseIf Me.optEmployer.Checked Then
            m_case.clientPosition = "Employer"
        ElseIf Me.optInsurer.Checked Then
            m_case.clientPosition = "Insurer"
        ElseIf Me.optThirdParty.Checked Then
            m_case.clientPosition = "Third Party"
        ElseIf Me.optThirdPartyInsurer.Checked Then
            m_case.clientPosition = "Third Party Insurer"
        Else
            m_case.clientPosition = String.Empty
        End If

        ' custom1 keeps the custom folder only if it exists at save time; a typed path to a
        ' missing folder is saved as empty, so the case falls back to the default folder.
        If Me.optCustomCaseFolder.Checked Then
            If Me.txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then
                m_case.custom1 = Me.txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        m_case.Save()
    End Sub

    ''' <summary>
    ''' Selects the attorney whose bboNum equals the case's aReference; when none matches, the
    ''' combo's selection is left as it was.
    ''' </summary>
    Private Sub ShowCase()

        For Each a As Attorney In Me.cmbCaseAttorney.Properties.Items
            If a.bboNum = m_case.aReference Then
                Me.cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next


        Me.optCaseActive.Checked = m_case.active
        Me.optCaseInactive.Checked = Not m_case.active
        ' An empty or unrecognised position changes no option button.
        Select Case m_case.clientPosition
            Case "Employee"
                Me.optEmployee.Checked = True
            Case "Employer"
                Me.optEmployer.Checked = True
            Case "Insurer"
                Me.optInsurer.Checked = True
            Case "Third Party"
                Me.optThirdParty.Checked = True

            Case "Third Party Insurer"
                Me.optThirdPartyInsurer.Checked = True

        End Select

        ' The custom option is selected only when the stored folder still exists on disk;
        ' otherwise the folder options are left untouched.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            Me.optCustomCaseFolder.Checked = True
            Me.txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub
    ''' <summary>
    ''' Binds the case name two-way, so typing in the box updates m_case.caseName as each change is
    ''' made.
    ''' </summary>
    Private Sub BindCaseFields()
        Me.txtCaseName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "DIA"
    ''' <summary>
    ''' Binds the DIA number, subsequent number and region directly to m_dia; no separate save step
    ''' reads these boxes.
    ''' </summary>
    Private Sub BindDIAFields()
        Me.txtDIANumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_dia, "num", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDIANumberSubsequent.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_dia, "numSub", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDIARegion.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_dia, "region", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region
#Region "Employer"
    ''' <summary>
    ''' Other is tested first and stores the free text typed beside it; the four fixed types store
    ''' their label, matching the Case labels in ShowEmployer.
    ''' </summary>
    Private Sub SaveEmployer()
        If Me.optEmployerOther.Checked Then
            m_employer.businessType = Me.txtEmployerOther.Text
        ElseIf Me.optEmployerService.Checked Then
            m_employer.businessType = "Service"
        ElseIf Me.optEmployerWholesale.Checked Then
            m_employer.businessType = "Wholesale"
        ElseIf Me.optEmployerManufacturing.Checked Then
            m_employer.businessType = "Manufacturing"
        ElseIf Me.optEmployerRetail.Checked Then
            m_employer.businessType = "Retail"
        Else
            m_employer.businessType = String.Empty
        End If

        ' Prefers the code of a selected list entry, falls back to text typed into the combo, and
        ' stores empty when both are absent.
        If TypeOf (Me.cmbEmployerIndustryCode.SelectedItem) Is WCCode Then
            m_employer.industryCode = CType(Me.cmbEmployerIndustryCode.SelectedItem, WCCode).Code
        ElseIf Me.cmbEmployerIndustryCode.Text.Length > 0 Then
            m_employer.industryCode = Me.cmbEmployerIndustryCode.Text
        Else
            m_employer.industryCode = String.Empty
        End If

        ' When the employer is not self-insured, the SI number is blanked so a stale number is not
        ' kept.
        If optEmployerYes.Checked Then
            m_employer.selfInsured = "1"
            m_employer.siNum = Me.txtEmployerSINumber.Text
        Else
            m_employer.selfInsured = "0"
            m_employer.siNum = String.Empty
        End If

        m_employer.case_id = m_case.index
        m_employer.Save()

        ' The employer's conflict check uses its tax ID in place of an SSN.
        DoConflictCheck(m_employer.taxID, m_employer.name, m_case.index)
    End Sub

    ''' <summary>
    ''' Any business type other than the four fixed labels, including an empty string, selects Other
    ''' and copies the stored text into its box.
    ''' </summary>
    Private Sub ShowEmployer()
        Me.txtEmployerAddress.Text = m_employer.AddressString
        Select Case m_employer.businessType
            Case "Service"
                Me.optEmployerService.Checked = True
            Case "Wholesale"
                Me.optEmployerWholesale.Checked = True
            Case "Manufacturing"
                Me.optEmployerManufacturing.Checked = True
            Case "Retail"
                Me.optEmployerRetail.Checked = True
            Case Else
                Me.optEmployerOther.Checked = True
                Me.txtEmployerOther.Text = m_employer.businessType
        End Select

        ' Matches the stored industry code against the loaded WCCode items; a code not in the list
        ' is shown as plain combo text so a later save keeps it through the text fallback.
        For Each c As WCCode In Me.cmbEmployerIndustryCode.Properties.Items
            If c.Code = m_employer.industryCode Then
                Me.cmbEmployerIndustryCode.SelectedItem = c
                Exit For
            End If
        Next

        If Me.cmbEmployerIndustryCode.SelectedItem Is Nothing And m_employer.industryCode.Length > 0 Then
            Me.cmbEmployerIndustryCode.Text = m_employer.industryCode
        End If


        ' Anything other than "1" shows No with an empty SI number, mirroring what SaveEmployer
        ' writes.
        If m_employer.selfInsured = "1" Then
            Me.optEmployerYes.Checked = True
            Me.txtEmployerSINumber.Text = m_employer.siNum
        Else
            Me.optEmployerNo.Checked = True
            Me.txtEmployerSINumber.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each binding is cleared just before it is added, so rebinding after m_employer is replaced
    ''' points the controls at the new object.
    ''' </summary>
    Private Sub BindEmployerFields()
        ' bind enter fields to employer object values
        Me.cmbEmployerName.DataBindings.Clear()
        Me.cmbEmployerName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employer, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployerPhone.DataBindings.Clear()
        Me.txtEmployerPhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employer, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployerTaxID.DataBindings.Clear()
        Me.txtEmployerTaxID.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employer, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployerSINumber.DataBindings.Clear()
        Me.txtEmployerSINumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employer, "siNum", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmployerAttorney.DataBindings.Clear()
        Me.txtEmployerAttorney.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_employer, "aFullName", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

#End Region

#Region "Insurer"
    ''' <summary>
    ''' The first-report flag is stored as "1" or "0", and the received date as the editor's display
    ''' text.
    ''' </summary>
    Private Sub SaveInsurer()
        If Me.chkInsurerReceivedFirstReport.Checked Then
            m_insurer.report = "1"
        Else
            m_insurer.report = "0"
        End If
        m_insurer.reportDate = Me.dtInsurerReceived.Text
        m_insurer.case_id = m_case.index
        m_insurer.Save()

        DoConflictCheck(m_insurer.taxID, m_insurer.name, m_case.index)
    End Sub

    ''' <summary>
    ''' The same-address box is checked only when both address strings are equal and non-empty; this
    ''' method never clears it.
    ''' </summary>
    Private Sub ShowInsurer()

        Me.txtInsurerAddress.Text = m_insurer.AddressString
        Me.txtInsurerRepAddress.Text = m_insurer.CRAddressString
        If Me.txtInsurerRepAddress.Text = Me.txtInsurerAddress.Text And Me.txtInsurerAddress.Text.Length > 0 Then Me.chkInsurerRepSameAddress.Checked = True

        If m_insurer.report = "1" Then
            Me.chkInsurerReceivedFirstReport.Checked = True
        Else
            Me.chkInsurerReceivedFirstReport.Checked = False
        End If

        ' A report date that does not parse leaves the date editor unchanged.
        If IsDate(m_insurer.reportDate) Then
            Me.dtInsurerReceived.EditValue = m_insurer.reportDate
        End If
    End Sub

#End Region
End Class
